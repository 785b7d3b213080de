' Event handlers for the settings, help and game-favorites controls of the main form, plus an
' update check and a stream-info lookup that fills three labels. Almost every handler branches on
' My.Settings.Sprache: "english" and "deutsch" pick the message text or help page, and any other
' value usually means no message, no page and sometimes no save. Settings go to config.ini through
' INI_WriteValueToFile, and one handler rewrites a separate rc file in the program folder. The
' favorites list view is saved by SaveListViewItems after every add or delete and read back by
' LoadListViewItems, so both must agree on the record layout.
Imports System.Net
Imports System.ComponentModel
Imports System.Text.RegularExpressions
Imports System.IO


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub btnAddrtmpdumpPath_Click(sender As Object, e As EventArgs) Handles btnAddrtmpdumpPath.Click

        Try

            ' Cancel leaves the path box and the rc file untouched, because the Exit Sub comes
            ' before any change.
            With ofdPathTo
                .FileName = ""
                .Title = "EXE"
                .Filter = "EXE|*.exe"

                Dim dr As DialogResult = .ShowDialog
                If dr = DialogResult.Cancel Then Exit Sub
                Dim filenames = ofdPathTo.FileNames
                ' The loop runs once per returned file name. Each pass rewrites the rc file, so
                ' with several names the last one decides what is stored.
                For i = 0 To filenames.Length - 1
                    Dim FullPath As String = filenames(i)

                    tbrtmpdumpPath.Text = FullPath

                    ' The client ID is a fixed literal that goes into the header line of the rc
                    ' file.
                    Dim clientId As String = "YOUR_TWITCH_CLIENT_ID"
                    Dim savepath As String = Application.StartupPath & ".\xstreamloaderrc"

                    ' The old file is removed first because the write below appends. Without the
                    ' delete, each click would stack another copy of the three settings.
                    ' File.Delete does not throw when the file is missing.
                    File.Delete(Application.StartupPath & ".\xstreamloaderrc")

                    ' Three CRLF-separated key=value lines: the player path from its own text box,
                    ' the newly chosen executable, and the header line carrying the client ID.
                    Dim rcText As String = "player=" & tbVideoPlayerPath.Text & vbCrLf & "rtmpdump=" & tbrtmpdumpPath.Text & vbCrLf & "http-header=Client-ID=" & clientId
                    ' Iterating the string yields one character per pass, and each is appended
                    ' with append=True, so the file ends up holding the whole text in order.
                    For Each sChar As String In rcText
                        My.Computer.FileSystem.WriteAllText(savepath, sChar, True)
                    Next
                Next

            End With

        Catch ex As Exception
            ' Any failure, such as a dialog or file error, is shown as the full exception text,
            ' and the handler ends without rethrowing.
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub btnSaveRecordPath_Click(sender As Object, e As EventArgs) Handles btnSaveRecordPath.Click

        Try

            Dim fbd As New FolderBrowserDialog
            If fbd.ShowDialog() = DialogResult.OK Then

                ' Appends the platform's trailing separator, for example "D:\Rec" becomes "D:\Rec\" on Windows.
                tbSaveRecordPath.Text = fbd.SelectedPath & Path.DirectorySeparatorChar

                ' InStr is 1-based and returns 0 when no space is found, so any non-zero value
                ' means the chosen path contains a space.
                Dim Gefunden As Integer = InStr(1, tbSaveRecordPath.Text, " ", CompareMethod.Binary)

                ' The path is cleared only for the two known languages. With any other language
                ' value, a path with spaces is kept and stored.
                If Gefunden <> 0 And My.Settings.Sprache = "english" Then
                    tbSaveRecordPath.Text = ""
                    MsgBox("Please select a folder without spaces in name!", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Warning")
                End If
                ' Same check as above with the German message. Both Ifs test Gefunden, so at most
                ' one of them fires for a given language.
                If Gefunden <> 0 And My.Settings.Sprache = "deutsch" Then
                    tbSaveRecordPath.Text = ""
                    MsgBox("Bitte einen Ordner ohne Leerzeichen im Namen auswählen!", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Warnung")
                End If

            End If

            'Eintrag in config.ini
            INI_WriteValueToFile("RecordPath", "path", tbSaveRecordPath.Text, ".\config.ini")

        Catch ex As Exception

            ' The INI write sits outside the OK branch, so it also runs after Cancel. It then
            ' stores whatever the box holds, which may be the old path or an empty string after a
            ' rejected folder.
            MsgBox(ex.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Opens the language-specific start page through the shell's default handler; other language
    ''' values open nothing.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        If My.Settings.Sprache = "english" Then
            System.Diagnostics.Process.Start("https://www.videohelper.example/en")
        End If

        If My.Settings.Sprache = "deutsch" Then
            System.Diagnostics.Process.Start("https://www.videohelper.example")
        End If

    End Sub
    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked

        ' Passes a mail URI to the shell, which hands it to the default mail program, if one is
        ' registered.
        System.Diagnostics.Process.Start("mailto://support@videohelper.example")

    End Sub

    ''' <summary>
    ''' Same pattern as the other help links: each language jumps to its own anchor in the FAQ.
    ''' </summary>
    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked

        If My.Settings.Sprache = "english" Then
            System.Diagnostics.Process.Start("https://www.videohelper.example/en/faq.html#livestreamerrc")
        End If

        If My.Settings.Sprache = "deutsch" Then
            System.Diagnostics.Process.Start("https://www.videohelper.example/faq.html#livestreamerrc")
        End If

    End Sub

    Private Sub LinkLabel6_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel6.LinkClicked

        If My.Settings.Sprache = "english" Then
            System.Diagnostics.Process.Start("https://www.videohelper.example/en/faq.html#ocr")
        End If

        If My.Settings.Sprache = "deutsch" Then
            System.Diagnostics.Process.Start("https://www.videohelper.example/faq.html#ocr")
        End If

    End Sub

    ''' <summary>
    ''' The English and German anchors differ in wording, so each branch carries its own fragment.
    ''' </summary>
    Private Sub LinkLabel4_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked

        If My.Settings.Sprache = "english" Then
            System.Diagnostics.Process.Start("https://www.videohelper.example/en/faq.html#favorites")
        End If

        If My.Settings.Sprache = "deutsch" Then
            System.Diagnostics.Process.Start("https://www.videohelper.example/faq.html#favoriten")
        End If

    End Sub

    Private Sub LinkLabel5_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked

        If My.Settings.Sprache = "english" Then
            System.Diagnostics.Process.Start("https://www.videohelper.example/en/faq.html#game_favorites")
        End If

        If My.Settings.Sprache = "deutsch" Then
            System.Diagnostics.Process.Start("https://www.videohelper.example/faq.html#spiel_favoriten")
        End If

    End Sub

    ''' <summary>
    ''' The whole check is duplicated per language, and only the message texts differ. With any
    ''' other language value the button does nothing.
    ''' </summary>
    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click

        If My.Settings.Sprache = "english" Then
            Try

                Dim thisVersion As String = My.Settings.thisVersion
                Dim url As String = "https://www.videohelper.example/update/current_version.txt"
                Dim request = DirectCast(WebRequest.Create(url), HttpWebRequest)
                ' GetResponse blocks the UI thread until the server answers. Failures are handled
                ' by the bare Catch below.
                Dim response = DirectCast(request.GetResponse(), HttpWebResponse)
                Dim reader As New System.IO.StreamReader(response.GetResponseStream())
                Dim Content As String = reader.ReadToEnd().Trim()

                ' The versions are compared part by part as numbers, so "1.10" comes after "1.9".
                ' The server text is used without surrounding white space or line breaks.
                If New Version(Content) = New Version(thisVersion) Then
                    MsgBox("Current version is installed.", MsgBoxStyle.Information, "No Update available")
                End If

                ' An installed version newer than the server's gets the same "up to date" message
                ' as an equal one.
                If New Version(Content) < New Version(thisVersion) Then
                    MsgBox("Current version is installed.", MsgBoxStyle.Information, "No Update available")
                End If

                If New Version(Content) > New Version(thisVersion) Then
                    ' The download starts only after a Yes. The updater is launched, and the form
                    ' is closed so the running program exits.
                    If MsgBox("A new version is available!" & vbCrLf & vbCrLf & "Version: " & Content & vbCrLf & vbCrLf & " Download Update?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Try

                            Dim executeFile As String
                            ' The updater sits in the program folder, wherever the program was
                            ' started from.
                            executeFile = Application.StartupPath & ".\Updater.exe"
                            Diagnostics.Process.Start(executeFile)
                            Me.Close()

                        Catch ex As Exception
                            MsgBox("The file 'Updater.exe' could not be started!" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Error")
                        End Try


                    End If
                End If

                ' The response is closed only on the path without an exception.
                If response IsNot Nothing Then response.Close()

            Catch
                ' The bare Catch also takes a server text that Version cannot parse, for example
                ' an empty reply, so that case shows the connection-failure message too.
                MsgBox("Connection to server failed!", MsgBoxStyle.Critical, "Please check network or firewall")
            End Try
        End If

        If My.Settings.Sprache = "deutsch" Then
            Try

                Dim thisVersion As String = My.Settings.thisVersion
                Dim url As String = "https://www.videohelper.example/update/current_version.txt"
                Dim request = DirectCast(WebRequest.Create(url), HttpWebRequest)
                Dim response = DirectCast(request.GetResponse(), HttpWebResponse)
                Dim reader As New System.IO.StreamReader(response.GetResponseStream())
                Dim Content As String = reader.ReadToEnd().Trim()

                ' Same three-way comparison as the English branch: equal or lower shows "up to
                ' date", higher offers the updater.
                If New Version(Content) = New Version(thisVersion) Then
                    MsgBox("Aktuelle Version ist installiert.", MsgBoxStyle.Information, "Kein Update vorhanden")
                End If

                If New Version(Content) < New Version(thisVersion) Then
                    MsgBox("Aktuelle Version ist installiert.", MsgBoxStyle.Information, "Kein Update vorhanden")
                End If

                If New Version(Content) > New Version(thisVersion) Then
                    If MsgBox("Eine neue Version ist verfügbar!" & vbCrLf & vbCrLf & "Version: " & Content & vbCrLf & vbCrLf & " Update runterladen?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                        Try
                            Dim executeFile As String
                            executeFile = Application.StartupPath & ".\Updater.exe"
                            Diagnostics.Process.Start(executeFile)
                            Me.Close()
                        Catch ex As Exception
                            MsgBox("Die Datei 'Updater.exe' konnte nicht gestartet werden!" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Fehler")
                        End Try

                    End If
                End If

                If response IsNot Nothing Then response.Close()

            Catch
                MsgBox("Verbindung zum Server fehlgeschlagen!", MsgBoxStyle.Critical, "Netzwerk oder Firewall prüfen")
            End Try
        End If


    End Sub

    ''' <summary>
    ''' Reads records written by SaveListViewItems. Each record is one string for the item text plus
    ''' one per remaining column, so with 4 columns it reads 4 length-prefixed strings. The loop
    ''' stops at end of stream, which requires the saved subitem count to match the current column
    ''' count.
    ''' </summary>
    Private Sub LoadListViewItems(ByVal lv As ListView, ByVal path As String)
        Dim item As ListViewItem
        Using reader As New BinaryReader(File.Open(path, FileMode.Open, FileAccess.Read))
            While reader.BaseStream.Position < reader.BaseStream.Length
                item = lv.Items.Add(reader.ReadString)
                ' Starts at 1 because column 0 is the item's own text, already read above.
                For i As Integer = 1 To lv.Columns.Count - 1
                    item.SubItems.Add(reader.ReadString)
                Next
            End While
        End Using
    End Sub
    ''' <summary>
    ''' The edit button stays disabled until the list has been clicked at least once.
    ''' </summary>
    Private Sub ListView1_Click(sender As Object, e As EventArgs) Handles ListView1.Click
        btnSpielFavoritenEdit.Enabled = True
    End Sub

    Private Sub btnSpielFavoritenEdit_Click(sender As Object, e As EventArgs) Handles btnSpielFavoritenEdit.Click

        Dim SelektedTitel As String
        Dim SelektedPlattform As String
        Dim SelektedUrl As String
        Dim SelektedString As String
        ' FocusedItem is Nothing if no item has focus, for example after it was deleted; then
        ' nothing is filled in. Indexes 0 to 3 follow the add order: title, platform, URL, search
        ' text.
        If ListView1.FocusedItem Is Nothing Then Exit Sub
        SelektedTitel = ListView1.FocusedItem.SubItems(0).Text
        SelektedPlattform = ListView1.FocusedItem.SubItems(1).Text
        SelektedUrl = ListView1.FocusedItem.SubItems(2).Text
        SelektedString = ListView1.FocusedItem.SubItems(3).Text

        tbSpielFavoritenTitel.Text = SelektedTitel
        cbSpielFavoritenPlattform.Text = SelektedPlattform
        tbSpielFavoritenUrl.Text = SelektedUrl
        tbSpielFavoritenString.Text = SelektedString

    End Sub
    ''' <summary>
    ''' FileMode.Create truncates or creates the file, so every call rewrites the whole list.
    ''' BinaryWriter.Write(String) stores a length prefix followed by the text, which
    ''' BinaryReader.ReadString reads back. Subitem 0 is the item text itself, so each item writes
    ''' its text followed by its remaining subitems.
    ''' </summary>
    Private Sub SaveListViewItems(ByVal lv As ListView, ByVal path As String)
        Using writer As New BinaryWriter(File.Open(path, FileMode.Create, FileAccess.Write))
            For Each item As ListViewItem In lv.Items
                For Each subItem As ListViewItem.ListViewSubItem In item.SubItems
                    writer.Write(subItem.Text)
                Next
            Next
        End Using
    End Sub
    Private Sub btnSpielFavoritenAdd_Click(sender As Object, e As EventArgs) Handles btnSpielFavoritenAdd.Click

        ' Search text, platform and URL must be non-empty; the title may be empty. Or does not
        ' short-circuit, but all three operands are plain text checks.
        If tbSpielFavoritenString.Text = String.Empty _
                Or cbSpielFavoritenPlattform.Text = String.Empty _
                Or tbSpielFavoritenUrl.Text = String.Empty Then
            Exit Sub
        End If

        ' The subitems are added in the order title, platform, URL, search text. The edit handler
        ' and the double-click handler read them by index in this same order.
        With ListView1.Items.Add(tbSpielFavoritenTitel.Text)

            .SubItems.Add(cbSpielFavoritenPlattform.Text)
            .SubItems.Add(tbSpielFavoritenUrl.Text)
            .SubItems.Add(tbSpielFavoritenString.Text)

        End With
        ' Both branches save to the same file. With any other language the item is shown but not
        ' saved.
        If My.Settings.Sprache = "english" Then
            SaveListViewItems(ListView1, Application.StartupPath & "\favorites_games.txt")
        ElseIf My.Settings.Sprache = "deutsch" Then
            SaveListViewItems(ListView1, Application.StartupPath & "\favorites_games.txt")
        End If
    End Sub

    Private Sub btnSpielFavoritenDelete_Click(sender As Object, e As EventArgs) Handles btnSpielFavoritenDelete.Click
        ' SelectedItems.Count - 1 is -1 when nothing is selected, which ends the handler early.
        Dim i As Integer = ListView1.SelectedItems.Count - 1
        If i = -1 Then Exit Sub

        If My.Settings.Sprache = "english" Then
            If MsgBox("Delete selected?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' The selection is copied into a separate list first because removing an item from
                ' Items also removes it from SelectedItems, which would change the collection
                ' being enumerated.
                Dim selected As New List(Of Object)
                For Each item As Object In ListView1.SelectedItems
                    selected.Add(item)
                Next
                For Each item As Object In selected
                    ListView1.Items.Remove(item)
                Next
            End If
            ' The list is saved even when the user answers No, which rewrites the file with
            ' unchanged contents.
            SaveListViewItems(ListView1, Application.StartupPath & "\favorites_games.txt")
        ElseIf My.Settings.Sprache = "deutsch" Then
            If MsgBox("Ausgewählte löschen?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Dim selected As New List(Of Object)
                For Each item As Object In ListView1.SelectedItems

                    selected.Add(item)
                Next
                For Each item As Object In selected
                    ListView1.Items.Remove(item)
                Next
            End If
            ' Same save as the English branch, again run whether or not anything was removed.
            SaveListViewItems(ListView1, Application.StartupPath & "\favorites_games.txt")
        End If
    End Sub

    Private Sub btnSpielFavoritenReset_Click(sender As Object, e As EventArgs) Handles btnSpielFavoritenReset.Click
        tbSpielFavoritenTitel.Clear()
        tbSpielFavoritenString.Clear()
        cbSpielFavoritenPlattform.Text = ""
        ' The URL box is reset to a scheme prefix rather than emptied, so the add handler's URL
        ' check passes unless the user clears it.
        tbSpielFavoritenUrl.Text = "http://"
        ListView1.SelectedItems.Clear()
    End Sub
    Private Sub ListView1_DoubleClick(sender As Object, e As EventArgs) Handles ListView1.DoubleClick

        Dim MyListview As ListView = DirectCast(sender, ListView)

        Dim ziel As String
        Dim stream As String
        Dim browserpath As String

        ' The browser path comes from config.ini, with the settings text box passed as the third
        ' argument. An empty result means no browser is configured, and the double-click does
        ' nothing.
        browserpath = INI_ReadValueFromFile("Browser", "browser", tbBrowserPath.Text, ".\config.ini")

        If browserpath = String.Empty Then
        Else


            ' Like "*" matches any string, including an empty one, so this condition is true
            ' whenever a focused item exists.
            If MyListview.FocusedItem.SubItems(1).Text Like "*" Then


                stream = MyListview.FocusedItem.SubItems(3).Text
                ' The target is the base URL in column 2 followed directly by the search text in
                ' column 3. For example, a base ending in "/game/" plus "Chess" yields
                ' ".../game/Chess", which is passed to the browser as its argument.
                ziel = MyListview.FocusedItem.SubItems(2).Text & stream

                Dim p As New Process
                p.StartInfo.FileName = browserpath

                p.StartInfo.Arguments = ziel

                ' Only Win32Exception is caught, which Process.Start raises when the executable
                ' cannot be found or started; it gets a language-specific hint.
                Try
                    p.StartInfo.WorkingDirectory = ("")
                    p.Start()
                Catch ex As Win32Exception

                    If My.Settings.Sprache = "english" Then
                        MsgBox("The Browser could not be found!" & vbCrLf & vbCrLf & "Please check settings.", MsgBoxStyle.Information, "Error")
                    End If

                    If My.Settings.Sprache = "deutsch" Then
                        MsgBox("Der Browser konnte nicht gefunden werden!" & vbCrLf & vbCrLf & "Bitte Einstellungen überprüfen.", MsgBoxStyle.Information, "Fehler")
                    End If

                End Try

            End If

        End If
    End Sub
    Private Sub cbSpielFavoritenPlattform_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSpielFavoritenPlattform.SelectedIndexChanged

        ' The exact platform text picks a base URL ending in a slash, ready for the search text to
        ' be appended. Any other text clears the URL box, which then blocks Add until a URL is
        ' typed.
        If cbSpielFavoritenPlattform.Text = "Gaming.Youtube" Then
            tbSpielFavoritenUrl.Text = "https://gaming.youtube.com/game/"
        Else
            If cbSpielFavoritenPlattform.Text = "Smashcast" Then
                tbSpielFavoritenUrl.Text = "https://www.smashcast.tv/games/"
            Else
                If cbSpielFavoritenPlattform.Text = "Twitch" Then
                    tbSpielFavoritenUrl.Text = "https://www.twitch.tv/directory/game/"
                Else
                    tbSpielFavoritenUrl.Text = ""
                End If
            End If
        End If

    End Sub
    Private Sub ckBoxsetForeground_CheckedChanged(sender As Object, e As EventArgs) Handles ckBoxsetForeground.CheckedChanged

        ' Keeps the window above other windows and records the choice as the string "true" or
        ' "false" under the docking key.
        If ckBoxsetForeground.Checked = True Then
            Me.TopMost = True

            'Eintrag in config.ini
            INI_WriteValueToFile("docking", "docking", "true", ".\config.ini")

        Else
            Me.TopMost = False

            'Eintrag in config.ini
            INI_WriteValueToFile("docking", "docking", "false", ".\config.ini")
        End If

    End Sub

    Private Sub cbLanguage_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbLanguage.SelectedIndexChanged

        ' Updates the in-memory setting and config.ini right away, but My.Settings is not saved
        ' here.
        My.Settings.Sprache = cbLanguage.Text

        'Eintrag in config.ini
        INI_WriteValueToFile("language", "language", cbLanguage.Text, ".\config.ini")

    End Sub


    Private Sub cbLanguage_DropDownClosed(sender As Object, e As EventArgs) Handles cbLanguage.DropDownClosed

        ' The setting is saved before Application.Restart so the new instance starts with the
        ' chosen language. The restart happens even if the same language was picked again.
        My.Settings.Sprache = cbLanguage.Text

        My.Settings.Save()
        My.Settings.Reload()
        Application.Restart()

    End Sub

    ''' <summary>
    ''' Looks up the stream stored in My.Settings.letzteIDSmashcast on a web endpoint and fills the
    ''' title, description and viewer labels from the reply. Only WebException is caught and
    ''' ignored, so other errors reach the caller.
    ''' </summary>
    Public Sub CheckInfoSmashcast()

        ' Retrieve Informations
        Dim shStreamID As String = My.Settings.letzteIDSmashcast
        Dim thisVersion As String = My.Settings.thisVersion

        ' Removes every bracketed run of letters, digits, underscores and spaces. For example
        ' "name [HD]" becomes "name " (the space before the bracket stays); if only bracketed text
        ' was stored, the ID becomes empty and the lookup is skipped.
        shStreamID = Regex.Replace(shStreamID, "\[[\d\w\s]*\]", "", RegexOptions.IgnoreCase)

        If shStreamID = String.Empty Then
            Exit Sub
        End If

        Try

            ' The stream ID and the program version are appended unencoded as query values.
            Dim request = DirectCast(WebRequest.Create("https://www.videohelper.example/api/smashcast.php?streamid=" & shStreamID & "&v=" & thisVersion), HttpWebRequest)
            Dim response = DirectCast(request.GetResponse(), HttpWebResponse)
            Dim reader As New System.IO.StreamReader(response.GetResponseStream())
            Dim Content As String = reader.ReadToEnd()
            response.Close()

            ' The pattern is greedy and "." does not cross line breaks, so the capture runs from
            ' the div's opening tag to the last closing div on that line. With no match, the group
            ' yields an empty string rather than Nothing.
            Dim titleRegex As New Regex("\<div id=\""gametitle\""\>(?<string>(.*))\<\/div\>")
            Dim title As String = titleRegex.Match(Content).Groups("string").ToString()

            Dim descRegex As New Regex("\<div id=\""description\""\>(?<string>(.*))\<\/div\>")
            Dim desc As String = descRegex.Match(Content).Groups("string").ToString()

            Dim viewerRegex As New Regex("\<div id=\""viewer\""\>(?<string>(.*))\<\/div\>")
            Dim viewer As String = viewerRegex.Match(Content).Groups("string").ToString()

            Dim statusRegex As New Regex("\<div id=\""status\""\>(?<string>(.*))\<\/div\>")
            Dim status As String = statusRegex.Match(Content).Groups("string").ToString()

            ' String Replacing
            title = title.Replace("&amp;", "+")
            ' Only the title is decoded; description and status are shown as received. "&amp;" is
            ' replaced first and becomes "+", so "&amp;lt;" ends up as "+lt;" rather than "<".
            title = title.Replace("&#039;", "'")
            title = title.Replace("&gt;", ">")
            title = title.Replace("&lt;", "<")
            title = title.Replace("&deg;", "°")
            title = title.Replace("&Auml;", "Ä")
            title = title.Replace("&auml;", "ä")
            title = title.Replace("&Uuml;", "Ü")
            title = title.Replace("&uuml;", "ü")
            title = title.Replace("&Ouml;", "Ö")
            title = title.Replace("&ouml;", "ö")
            title = title.Replace("&ouml;", "ö")
            title = title.Replace("&szlig;", "ß")
            title = title.Replace("&quot;", ControlChars.Quote)

            ' Stored values are only cleared when a field comes back empty; non-empty results are
            ' not saved to the settings here.
            If title = String.Empty Then
                My.Settings.lastTitle = ""
            End If

            If desc = String.Empty Then
                My.Settings.lastDesc = ""
            End If

            If viewer = String.Empty Then
                My.Settings.lastViewer = ""
            End If

            ' Any language value other than "english" gets the German labels. This differs from
            ' the handlers above, which do nothing for unknown values.
            If My.Settings.Sprache = "english" Then

                ' The status string is placed in parentheses after the title, for example "Title:
                ' X ( Y )".
                lblSpielTitel.Text = "Title: " & title & " ( " & status & " )"

            Else

                lblSpielTitel.Text = "Titel: " & title & " ( " & status & " )"

            End If

            If My.Settings.Sprache = "english" Then

                lblBeschreibung.Text = "Description: " & desc

            Else

                lblBeschreibung.Text = "Beschreibung: " & desc

            End If

            If My.Settings.Sprache = "english" Then

                ' The viewer text is shown as received, without any numeric parsing.
                lblViewer.Text = "Viewer: " & viewer

            Else

                lblViewer.Text = "Zuseher: " & viewer

            End If

        Catch ex As WebException

        End Try

    End Sub
End Class
