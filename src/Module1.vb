' Gives a RichTextBox a one-item context menu whose caption follows My.Settings.Sprache: Copy for
' english and Kopieren for deutsch. The opening handler enables the item only while text is
' selected. The click handler dispatches on the item's Tag to the matching RichTextBox operation.
Imports System
Imports System.ComponentModel

Imports System.Convert
Imports System.Net.WebRequestMethods

Module Module1

    Sub AddContextMenu(ByVal rtb As RichTextBox)
        ' Each call builds a new ContextMenuStrip with both handlers attached and replaces the
        ' box's current menu.
        Dim contextMenu As New ContextMenuStrip

        ' CancelEventHandler to handle opening
        AddHandler contextMenu.Opening, AddressOf ContextMenuOpening

        If My.Settings.Sprache = ("english") Then
            ' Add the items
            contextMenu.Items.Add("Copy").Tag = "Copy"
        End If

        If My.Settings.Sprache = ("deutsch") Then
            contextMenu.Items.Add("Kopieren").Tag = "Kopieren"
        End If


        ' ItemClicked event for handling the menu clicking
        AddHandler contextMenu.ItemClicked, AddressOf ContextMenuItemClicked

        rtb.ContextMenuStrip = contextMenu

    End Sub


    Private Sub ContextMenuOpening(ByVal sender As Object, ByVal e As CancelEventArgs)
        Dim cms As ContextMenuStrip = DirectCast(sender, ContextMenuStrip)
        ' SourceControl is the box the menu was opened on, so one pair of handlers serves every
        ' box set up here.
        Dim rtb As RichTextBox = DirectCast(cms.SourceControl, RichTextBox)

        ' Items(0) is the single item AddContextMenu adds. With no selection, SelectionLength is 0
        ' and the item is greyed out.
        cms.Items(0).Enabled = rtb.SelectionLength > 0

    End Sub

    Private Sub ContextMenuItemClicked(ByVal sender As Object, ByVal e As ToolStripItemClickedEventArgs)
        Dim cms As ContextMenuStrip = DirectCast(sender, ContextMenuStrip)
        Dim rtb As RichTextBox = DirectCast(cms.SourceControl, RichTextBox)

        ' AddContextMenu tags items only with Copy or Kopieren, so menus built there reach only
        ' the copy branch.
        If e.ClickedItem.Tag Is "Paste" Then
            rtb.Paste()
        ElseIf e.ClickedItem.Tag Is "Cut" Then
            rtb.Cut()
        ElseIf (e.ClickedItem.Tag Is "Kopieren") Or (e.ClickedItem.Tag Is "Copy") Then
            rtb.Copy()
        ElseIf e.ClickedItem.Tag Is "Delete" Then
            rtb.SelectedText = ""
        ElseIf e.ClickedItem.Tag Is "Undo" Then
            rtb.Undo()
        ElseIf e.ClickedItem.Tag Is "Redo" Then
            rtb.Redo()
        End If
    End Sub

End Module
