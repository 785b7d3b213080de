' Keeps a user list of favorite names and records the paths of external programs picked through a
' file dialog. Adding or removing a favorite changes lbUserFavoritesList, rebuilds favorites.txt
' from that list, then reloads the file into the four name pickers. The list box is therefore the
' source, and the file and pickers are copies rebuilt after every change. The path buttons share
' the ofdPathTo dialog, show the chosen file in a text box, and store it through
' INI_WriteValueToFile, My.Settings or the xstreamloaderrc file. Messages follow
' My.Settings.Sprache and are shown in English or German.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

''' <summary>
''' Adds the trimmed text of tbUserFavorites as a favorite unless the list already holds it, and an
''' empty box does nothing. Unlike the star buttons, a duplicate only shows the message, and the
''' file and pickers are still rebuilt afterwards.
''' </summary>
Private Sub btnAddUserFavorits_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddUserFavorits.Click
Dim text As String = tbUserFavorites.Text
    If tbUserFavorites.Text = String.Empty Then
        Return
    End If
        
    text = tbUserFavorites.Text.Replace(" ", "")
    text = Trim(tbUserFavorites.Text)
        
    ' Contains matches stored strings exactly and case-sensitively, so "Abc" and "abc" count as
    ' two different favorites.
    If lbUserFavoritesList.Items.Contains(text) Then
        ' Any Sprache value other than "english" gets the German text.
        If My.Settings.Sprache = "english" Then
            MsgBox("Favorite already exist.")
            Else
            MsgBox("Favorit bereits vorhanden.")
            End If
    Else
        lbUserFavoritesList.Items.Add(text)
        tbUserFavorites.Clear()
    End If
    
    Dim filename As String = Application.StartupPath & ".\favorites.txt"
    ' Deleting first and then appending each item rebuilds the file from scratch. File.Delete
    ' raises no error when the file is missing, so the very first save also works. With items "a"
    ' and "b", the file ends as "a", newline, "b", newline.
    IO.File.Delete(Application.StartupPath & ".\favorites.txt")
    ' If the list is empty, this loop writes nothing and the file no longer exists after the
    ' delete. Every read below then fails and all four pickers stay cleared.
    For Each item As String In lbUserFavoritesList.Items
        ' Each call opens the file in append mode and creates it on the first pass.
        My.Computer.FileSystem.WriteAllText(filename, item & vbNewLine, True)
    Next
    
    ' Reads use the file just written in the program folder.
    ' Each picker has its own Try so that a failed read leaves only that picker empty. Clear has
    ' already run before the read, and the other pickers are still tried.
    Try
        cbStreamName.Items.Clear()
        cbStreamName.Items.AddRange(System.IO.File.ReadAllLines(filename))
    Catch ex As Exception
    End Try
    
    Try
        cbRecordName.Items.Clear()
        cbRecordName.Items.AddRange(System.IO.File.ReadAllLines(filename))
    Catch ex As Exception
    End Try
    
    Try
        cbAufnahmeID.Items.Clear()
        cbAufnahmeID.Items.AddRange(System.IO.File.ReadAllLines(filename))
    Catch ex As Exception
    End Try
    
    Try
        cbRecordNameOnlineCheck.Items.Clear()
        cbRecordNameOnlineCheck.Items.AddRange(System.IO.File.ReadAllLines(filename))           
    Catch ex As Exception
    End Try
    
    End Sub
    
''' <summary>
''' Enter adds the name like the add button. This path shows only the German message.
''' </summary>
Private Sub tbUserFavorites_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbUserFavorites.KeyDown
    ' KeyData includes modifier bits, so only a plain Enter matches and Shift+Enter or Ctrl+Enter
    ' is ignored.
    If e.KeyData = Keys.Enter Then
        dim text as String = tbUserFavorites.Text
        If tbUserFavorites.Text = String.Empty Then
            Return
        End If
        tbUserFavorites.Multiline = True
        text = tbUserFavorites.Text.Replace(" ", "")
        text = Trim(tbUserFavorites.Text)
        ' Collapses doubled line breaks into single ones, so "a", CRLF, CRLF, "b" becomes "a",
        ' CRLF, "b" before the duplicate check.
        text = Replace(text, vbNewLine & vbNewLine, vbNewLine)
        
    ' Here the file and pickers are rebuilt only inside the Else branch, so a duplicate leaves
    ' them exactly as they were.
    If lbUserFavoritesList.Items.Contains(text) Then
        MsgBox("bereits vorhanden")
    Else
        lbUserFavoritesList.Items.Add(text)
        tbUserFavorites.Clear()

    Dim filename As String = Application.StartupPath & ".\favorites.txt"
    IO.File.Delete(Application.StartupPath & ".\favorites.txt")
    For Each item As String In lbUserFavoritesList.Items
        My.Computer.FileSystem.WriteAllText(filename, item & vbNewLine, True)
    Next

    Try
        cbStreamName.Items.Clear()
        cbStreamName.Items.AddRange(System.IO.File.ReadAllLines(filename))
    Catch ex As Exception
    End Try
    
    Try
        cbRecordName.Items.Clear()
        cbRecordName.Items.AddRange(System.IO.File.ReadAllLines(filename))
    Catch ex As Exception
    End Try
    
    Try
        cbAufnahmeID.Items.Clear()
        cbAufnahmeID.Items.AddRange(System.IO.File.ReadAllLines(filename))
    Catch ex As Exception
    End Try

    Try
        cbRecordNameOnlineCheck.Items.Clear()
        cbRecordNameOnlineCheck.Items.AddRange(System.IO.File.ReadAllLines(filename))
    Catch ex As Exception
    End Try
    End If
           
    End If	
End Sub

''' <summary>
''' Saves the text currently shown in cbStreamName as a favorite, without touching tbUserFavorites.
''' A duplicate returns before any file work. Otherwise the list, file and pickers are rebuilt, and
''' cbStreamName then opens its drop-down so the new entry is visible.
''' </summary>
Private Sub btnStarFavoritsStream_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStarFavoritsStream.Click
Dim text As String = cbStreamName.Text
    If cbStreamName.Text = String.Empty Then
        Return
    End If
        
    text = cbStreamName.Text.Replace(" ", "")
    text = Trim(cbStreamName.Text)
        
    If lbUserFavoritesList.Items.Contains(text) Then
        If My.Settings.Sprache = "english" Then
            MsgBox("Favorite already exist.")
            Else
            MsgBox("Favorit bereits vorhanden.")
        End If
        Return
    End If
        
    lbUserFavoritesList.Items.Add(text)
    
    Dim filename As String = Application.StartupPath & ".\favorites.txt"
    IO.File.Delete(Application.StartupPath & ".\favorites.txt")
    
    For Each item As String In lbUserFavoritesList.Items
        My.Computer.FileSystem.WriteAllText(filename, item & vbNewLine, True)
    Next
    
    Try
        cbStreamName.Items.Clear()
        cbStreamName.Items.AddRange(System.IO.File.ReadAllLines(filename))
        ' The drop-down opens inside the Try, so it stays closed if reading the file fails.
        cbStreamName.DroppedDown = True
    Catch ex As Exception
    End Try
    
    Try
        cbRecordName.Items.Clear()
        cbRecordName.Items.AddRange(System.IO.File.ReadAllLines(filename))
    Catch ex As Exception
    End Try
    
    Try
        cbAufnahmeID.Items.Clear()
        cbAufnahmeID.Items.AddRange(System.IO.File.ReadAllLines(filename))
    Catch ex As Exception
    End Try

    Try
        cbRecordNameOnlineCheck.Items.Clear()
        cbRecordNameOnlineCheck.Items.AddRange(System.IO.File.ReadAllLines(filename))           
    Catch ex As Exception
    End Try
    
End Sub
    
''' <summary>
''' Same flow as the stream star button but reads cbRecordName, which is also the picker whose
''' drop-down is opened at the end.
''' </summary>
Private Sub btnStarFavoritsRecord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStarFavoritsRecord.Click
Dim text As String = cbRecordName.Text
    If cbRecordName.Text = String.Empty Then
        Return
    End If
        
    text = cbRecordName.Text.Replace(" ", "")
    text = Trim(cbRecordName.Text)
        
    If lbUserFavoritesList.Items.Contains(text) Then
        If My.Settings.Sprache = "english" Then
            MsgBox("Favorite already exist.")
            Else
            MsgBox("Favorit bereits vorhanden.")
        End If
        Return
    End If
        
    lbUserFavoritesList.Items.Add(text)
    
    Dim filename As String = Application.StartupPath & ".\favorites.txt"
    IO.File.Delete(Application.StartupPath & ".\favorites.txt")
    
    For Each item As String In lbUserFavoritesList.Items
        My.Computer.FileSystem.WriteAllText(filename, item & vbNewLine, True)
    Next
    
    Try
        cbStreamName.Items.Clear()
        cbStreamName.Items.AddRange(System.IO.File.ReadAllLines(filename))
    Catch ex As Exception
    End Try
    
    Try
        cbRecordName.Items.Clear()
        cbRecordName.Items.AddRange(System.IO.File.ReadAllLines(filename))
        ' Opens only when the reload succeeded, because it follows the read inside the same Try.
        cbRecordName.DroppedDown = True
    Catch ex As Exception
    End Try
    
    Try
        cbAufnahmeID.Items.Clear()
        cbAufnahmeID.Items.AddRange(System.IO.File.ReadAllLines(filename))
    Catch ex As Exception
    End Try

    Try
        cbRecordNameOnlineCheck.Items.Clear()
        cbRecordNameOnlineCheck.Items.AddRange(System.IO.File.ReadAllLines(filename))           
    Catch ex As Exception
    End Try
    
End Sub

''' <summary>
''' Clears only the list box selection and the input box. The favorites and favorites.txt are
''' unchanged.
''' </summary>
Private Sub btnResetSelectedFavorits_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetSelectedFavorits.Click	
    lbUserFavoritesList.SelectedItems.Clear()
    tbUserFavorites.Clear()	
End Sub
	
''' <summary>
''' The prompt and the branch follow Sprache, and only "english" and "deutsch" are handled. Any
''' other value makes this button do nothing. Answering No in either language also leaves everything
''' unchanged.
''' </summary>
Private Sub btnDeleteFavorits_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteFavorits.Click 		
    If My.Settings.Sprache = "english" Then
        If MsgBox("Delete selected?", MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
            ' Selected items are copied to a separate list first, because removing from Items
            ' while enumerating SelectedItems would alter the collection being walked.
            Dim listA As New List(Of Object)
            
            For Each itemA In lbUserFavoritesList.SelectedItems
                listA.Add(itemA)
            Next
            For Each itemA In listA
                lbUserFavoritesList.Items.Remove(itemA)
            Next
            
            Dim filename As String = Application.StartupPath & ".\favorites.txt"
            ' Same rebuild as when adding. Deleting every favorite leaves no file, so all four
            ' pickers end up empty.
            IO.File.Delete(Application.StartupPath & ".\favorites.txt")
            
            For Each item As String In lbUserFavoritesList.Items
                My.Computer.FileSystem.WriteAllText(filename, item & vbNewLine, True)
            Next
            
            Try
                cbStreamName.Items.Clear()
                cbStreamName.Items.AddRange(System.IO.File.ReadAllLines(filename))
            Catch ex As Exception
            End Try
            
            Try
                cbRecordName.Items.Clear()
                cbRecordName.Items.AddRange(System.IO.File.ReadAllLines(filename))
            Catch ex As Exception
            End Try
            
            Try
                cbAufnahmeID.Items.Clear()
                cbAufnahmeID.Items.AddRange(System.IO.File.ReadAllLines(filename))
            Catch ex As Exception
            End Try

            Try
                cbRecordNameOnlineCheck.Items.Clear()
                cbRecordNameOnlineCheck.Items.AddRange(System.IO.File.ReadAllLines(filename))           
            Catch ex As Exception
            End Try
        Else
        End If
    Else        
    
        If My.Settings.Sprache = "deutsch" Then
            ' Runs the same removal and rebuild as the English branch after the German prompt.
            If MsgBox("Ausgewählte löschen?", MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
            
            Dim listA As New List(Of Object)
            
            For Each itemA In lbUserFavoritesList.SelectedItems
                listA.Add(itemA)
            Next
            For Each itemA In listA
                lbUserFavoritesList.Items.Remove(itemA)
            Next
                
            Dim filename As String = Application.StartupPath & ".\favorites.txt"
            IO.File.Delete(Application.StartupPath & ".\favorites.txt")
            
            For Each item As String In lbUserFavoritesList.Items
                My.Computer.FileSystem.WriteAllText(filename, item & vbNewLine, True)
            Next
            
            Try
                cbStreamName.Items.Clear()
                cbStreamName.Items.AddRange(System.IO.File.ReadAllLines(filename))
            Catch ex As Exception
            End Try
            
            Try
                cbRecordName.Items.Clear()
                cbRecordName.Items.AddRange(System.IO.File.ReadAllLines(filename))
            Catch ex As Exception
            End Try
            
            Try
                cbAufnahmeID.Items.Clear()
                cbAufnahmeID.Items.AddRange(System.IO.File.ReadAllLines(filename))
            Catch ex As Exception
            End Try

            Try
                cbRecordNameOnlineCheck.Items.Clear()
                cbRecordNameOnlineCheck.Items.AddRange(System.IO.File.ReadAllLines(filename))           
            Catch ex As Exception
            End Try
                
            Else
                'nothing
            End If
        End If
    End If
End Sub

''' <summary>
''' Copies the double-clicked favorite into tbUserFavorites. The list itself is unchanged.
''' </summary>
Private Sub lbUserFavoritesList_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbUserFavoritesList.DoubleClick
    tbUserFavorites.Clear()
    tbUserFavorites.Text = lbUserFavoritesList.SelectedItem
End Sub
	
''' <summary>
''' Lets the user pick a player executable, then rewrites xstreamloaderrc with three lines: the
''' player path, the rtmpdump path from tbrtmpdumpPath and an HTTP header carrying clientId. Cancel
''' leaves everything unchanged, and any exception is shown as full text in a message box.
''' </summary>
Private Sub btnAddVideoPlayerPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddVideoPlayerPath.Click
    Try
        With ofdPathTo
        .FileName = ""
        .Title = "EXE"
        .Filter = "EXE|*.exe"
        Dim Dia As DialogResult
        Dia = .ShowDialog()
        If (Dia = DialogResult.Cancel) Then Exit Sub
        ' The body runs once for each selected file. The text box ends with the last file, and the
        ' config file is rewritten on every pass.
        For Each strFileName As String In .FileNames
            tbVideoPlayerPath.Text = strFileName
        

        Dim clientId As String = "YOUR_CLIENT_ID"
        
        Dim filename As String = Application.StartupPath & ".\xstreamloaderrc"
            ' Deleting before appending makes the file hold only the current values instead of
            ' growing with each pick.
            IO.File.Delete(Application.StartupPath & ".\xstreamloaderrc")
        ' Iterating a String yields its characters, so the text is appended one character per
        ' call. The result is "player=<path>", newline, "rtmpdump=<path>", newline, then
        ' "http-header=Client-ID=" plus clientId with no trailing newline.
        For Each item As String In "player=" & tbVideoPlayerPath.Text & vbNewLine & "rtmpdump=" & tbrtmpdumpPath.Text & vbNewLine & "http-header=Client-ID=" & clientId 
            My.Computer.FileSystem.WriteAllText(filename, item, True)
        Next
        Next
        End With

    Catch ex As Exception
        MsgBox(ex.ToString)
    End Try

End Sub
	
''' <summary>
''' Same dialog flow for a browser executable. The chosen path is passed to INI_WriteValueToFile
''' with "Browser", "browser" and ".\config.ini".
''' </summary>
Private Sub btnAddBrowserPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddBrowserPath.Click

    Try
        With ofdPathTo
        .FileName = ""
        .Title = "EXE"
        .Filter = "EXE|*.exe"
        Dim Dia As DialogResult
        Dia = .ShowDialog()
        If (Dia = DialogResult.Cancel) Then Exit Sub
        For Each strFileName As String In .FileNames
            tbBrowserPath.Text = strFileName

        INI_WriteValueToFile("Browser", "browser", tbBrowserPath.Text, ".\config.ini")
            
        Next
        End With

    Catch ex As Exception
        MsgBox(ex.ToString)
    End Try
    
End Sub
	
''' <summary>
''' Same dialog flow. The path is also kept in My.Settings.Settings_LivestreamerPath, and the stream
''' engine is then chosen from the file name.
''' </summary>
Private Sub btnAddLivestreamerPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddLivestreamerPath.Click

    Try
        With ofdPathTo
        .FileName = ""
        .Title = "EXE"
        .Filter = "EXE|*.exe"
        Dim Dia As DialogResult
        Dia = .ShowDialog()
        If (Dia = DialogResult.Cancel) Then Exit Sub
        For Each strFileName As String In .FileNames
            tbLivestreamerPath.Text = strFileName

        INI_WriteValueToFile("Livestreamer", "livestreamer", tbLivestreamerPath.Text, ".\config.ini")
            
        My.Settings.Settings_LivestreamerPath = tbLivestreamerPath.Text   
            
        Next
        End With

    Catch ex As Exception
        MsgBox(ex.ToString)
    End Try

    ' Cancel leaves the Sub from inside the Try, so this check is skipped then. It still runs
    ' after an exception was caught and shown.
    Dim tb As String = tbLivestreamerPath.Text
    ' The leading * stands in for the first letter, so "Livestreamer.exe" and "livestreamer.exe"
    ' both match. For example, "C:\sl\streamlink.exe" sets "streamlink". A name matching neither
    ' pattern leaves StreamEngine as it was.
    If tb Like "*ivestreamer.exe*" Then
    My.Settings.StreamEngine = "livestreamer"
    End If
    If tb Like "*treamlink.exe*" Then
    My.Settings.StreamEngine = "streamlink"
    End If

End Sub

''' <summary>
''' Same dialog flow for youtube-dl. The path goes to config.ini through INI_WriteValueToFile and
''' into My.Settings.Settings_YoutubeDLPath.
''' </summary>
Private Sub btnAddYoutubeDLPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddYoutubeDLPath.Click
    Try
        With ofdPathTo
        .FileName = ""
        .Title = "EXE"
        .Filter = "EXE|*.exe"
        Dim Dia As DialogResult
        Dia = .ShowDialog()
        If (Dia = DialogResult.Cancel) Then Exit Sub
        For Each strFileName As String In .FileNames
            tbYoutubeDLPath.Text = strFileName

        INI_WriteValueToFile("Youtube-DL", "youtube-dl", tbYoutubeDLPath.Text, ".\config.ini")
        
        My.Settings.Settings_YoutubeDLPath = tbYoutubeDLPath.Text     
            
        Next
        End With

    Catch ex As Exception
        MsgBox(ex.ToString)
    End Try
    
    End Sub
    
''' <summary>
''' Mirrors the check box in two places: INI_WriteValueToFile receives "true" or "false", and
''' My.Settings.livestreamerrc holds "--config livestreamerrc " when checked or an empty string when
''' not. The option text keeps its trailing space, and unchecking replaces it with nothing. The
''' event also fires when code sets Checked, so both stores are rewritten then too.
''' </summary>
Private Sub ckBoxLoadlivestreamerrc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckBoxLoadlivestreamerrc.CheckedChanged
    If ckBoxLoadlivestreamerrc.Checked = True Then
    INI_WriteValueToFile("livestreamerrc", "livestreamerrc", "true", ".\config.ini")
    End If
    
    If ckBoxLoadlivestreamerrc.Checked = True Then
    My.Settings.livestreamerrc = "--config livestreamerrc "
    End If
    
    If ckBoxLoadlivestreamerrc.Checked = False Then
    INI_WriteValueToFile("livestreamerrc", "livestreamerrc", "false", ".\config.ini")
    End If
    
    If ckBoxLoadlivestreamerrc.Checked = False Then
    My.Settings.livestreamerrc = ""
    End If
End Sub

End Class
