' Reads and writes INI entries through the Windows profile-string functions, and lets text be
' dragged onto six input controls of the form. Each control has a DragEnter handler that allows a
' drop only as a copy and only when the payload carries text. A matching DragDrop handler then
' replaces the control's whole text with that payload. FocusStreamName brings the form up before
' putting the cursor into the stream-name box.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so methods of this class can handle the process's events through Handles
    ''' clauses.
    ''' </summary>
    Private WithEvents RecordProcess As Process
    Private Property QualityFromStream As String
    Private Property QualityFromRecord As String
    Private Property FileFormat As String
#Region "INI"

    Function INI_ReadValueFromFile(ByVal strSection As String, ByVal strKey As String, ByVal strDefault As String, ByVal strFile As String) As String 'strSection = Zone (z.B. Profile, Application, ...), strKey = Key der in der Zone zu finden ist
        ' The API fills this 1024-character buffer and returns how many characters it copied, so
        ' the Substring keeps only the real value. For example, a stored value "abc" gives retVal
        ' 3 and returns "abc". A missing key yields strDefault instead, and a longer value comes
        ' back cut to fit the buffer.
        Dim tempVal As String = Space(1024)
        Dim retVal As Integer
        retVal = GetPrivateProfileString(strSection, strKey, strDefault, tempVal, tempVal.Length, strFile)
        Return tempVal.Substring(0, retVal)
    End Function

    Function INI_WriteValueToFile(ByVal strSection As String, ByVal strKey As String, ByVal strValue As String, ByVal strFile As String) As Boolean
        Dim retVal As Integer
        retVal = WritePrivateProfileString(strSection, strKey, strValue, strFile)
        ' WritePrivateProfileString returns zero on failure and any other value on success, so the
        ' result maps directly to a Boolean.
        If retVal = 0 Then
            Return False
        Else
            Return True
        End If
    End Function

#End Region



    Private Sub FocusStreamName()
        ' Show comes first because a hidden form's control cannot take focus.
        Me.Show()
        cbStreamName.Focus()
    End Sub


#Region "dragndrop stuff"

    Private Sub cbStreamName_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles cbStreamName.DragEnter
        ' The Copy set here is always overwritten by the check below. Only text payloads may be
        ' dropped; None makes the drop be refused.
        e.Effect = DragDropEffects.Copy
        If (e.Data.GetDataPresent(DataFormats.Text)) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub cbStreamName_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles cbStreamName.DragDrop
        ' Because DragEnter rejects non-text data, text is present here, and it replaces rather
        ' than appends to the box's contents.
        cbStreamName.Text = e.Data.GetData(DataFormats.Text).ToString()
    End Sub

    ''' <summary>
    ''' The record-name box follows the same accept-text-only rule as the stream-name box.
    ''' </summary>
    Private Sub cbRecordName_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles cbRecordName.DragEnter
        e.Effect = DragDropEffects.Copy
        If (e.Data.GetDataPresent(DataFormats.Text)) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub cbRecordName_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles cbRecordName.DragDrop
        cbRecordName.Text = e.Data.GetData(DataFormats.Text).ToString()
    End Sub

    ''' <summary>
    ''' The favorites box uses the identical copy-only, text-only check.
    ''' </summary>
    Private Sub tbUserFavorites_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tbUserFavorites.DragEnter
        e.Effect = DragDropEffects.Copy
        If (e.Data.GetDataPresent(DataFormats.Text)) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub tbUserFavorites_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tbUserFavorites.DragDrop
        tbUserFavorites.Text = e.Data.GetData(DataFormats.Text).ToString()
    End Sub

    ''' <summary>
    ''' The three Spiel favorites fields (string, URL, title) each repeat this check and their own
    ''' drop handler.
    ''' </summary>
    Private Sub tbSpielFavoritenString_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tbSpielFavoritenString.DragEnter
        e.Effect = DragDropEffects.Copy
        If (e.Data.GetDataPresent(DataFormats.Text)) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub tbSpielFavoritenString_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tbSpielFavoritenString.DragDrop
        tbSpielFavoritenString.Text = e.Data.GetData(DataFormats.Text).ToString()
    End Sub

    Private Sub tbSpielFavoritenUrl_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tbSpielFavoritenUrl.DragEnter
        e.Effect = DragDropEffects.Copy
        If (e.Data.GetDataPresent(DataFormats.Text)) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub tbSpielFavoritenUrl_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tbSpielFavoritenUrl.DragDrop
        tbSpielFavoritenUrl.Text = e.Data.GetData(DataFormats.Text).ToString()
    End Sub

    Private Sub tbSpielFavoritenTitel_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tbSpielFavoritenTitel.DragEnter
        e.Effect = DragDropEffects.Copy
        If (e.Data.GetDataPresent(DataFormats.Text)) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' The dropped text overwrites the title field completely, as in every other drop handler here.
    ''' </summary>
    Private Sub tbSpielFavoritenTitel_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tbSpielFavoritenTitel.DragDrop
        tbSpielFavoritenTitel.Text = e.Data.GetData(DataFormats.Text).ToString()
    End Sub

#End Region

End Class
