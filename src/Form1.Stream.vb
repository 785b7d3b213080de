' Handlers on the main form that launch streams and keep the stream and record panels consistent.
' Checkbox and text handlers enable or disable controls and save the custom-source flags to
' My.Settings. btnStartStream_Click stores the last stream choices and sends the engine command
' through StartLivestreamer. It then starts the info polling for the chosen platform and can open
' a chat popout in the configured browser. The command goes to the standard input of
' RecordProcess, which must already be running with redirected input, and links clicked in the log
' open in that same browser.
Imports System.IO
Imports System.Text.RegularExpressions


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns at once when the executable's file name matches; otherwise it shows an error in the
    ''' language from My.Settings.Sprache and closes the form. With a Sprache value other than
    ''' english or deutsch no message appears, but the form still closes.
    ''' </summary>
    Public Sub CheckApplicationName()

        Dim filename As String = Path.GetFileName(Application.ExecutablePath)

        ' In Like, the dot is literal and * matches any characters, so "X-StreamLoader.exe"
        ' matches while "X-StreamLoader (2).exe" does not.
        Dim correctname As Boolean = filename Like "X-StreamLoader.*"
        If correctname = True Then
            Exit Sub
        End If

        If filename Like "X-StreamLoader.*" Then

            If My.Settings.Sprache = "english" Then MsgBox("Name from application is wrong.", MsgBoxStyle.Critical, "Error!")
            If My.Settings.Sprache = "deutsch" Then MsgBox("Name der Anwendung ist nicht korrekt.", MsgBoxStyle.Critical, "Fehler!")
            Me.Close()

        Else

            If My.Settings.Sprache = "english" Then MsgBox("Name from application is wrong.", MsgBoxStyle.Critical, "Error!")
            If My.Settings.Sprache = "deutsch" Then MsgBox("Name der Anwendung ist nicht korrekt.", MsgBoxStyle.Critical, "Fehler!")
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' With a custom source the name box holds a full URL, so the platform list is disabled and the
    ''' URL hint is hidden.
    ''' </summary>
    Private Sub ckBoxCustomSourceStream_CheckedChanged(sender As Object, e As EventArgs) Handles ckBoxCustomSourceStream.CheckedChanged

        My.Settings.CustomSourceStream = ckBoxCustomSourceStream.Checked

        Label37.Visible = False

        Dim location As String

        If ckBoxCustomSourceStream.Checked = True Then
            cbStreamLocation.Enabled = False
        Else
            cbStreamLocation.Enabled = True
        End If

        location = cbStreamLocation.Text

        ' Chat is disabled and unchecked for Dailymotion, Youtube, MLG.tv or a custom source,
        ' because btnStartStream_Click builds chat URLs only for Gaming.Youtube, Smashcast and
        ' Twitch.
        If location = "Dailymotion" Or location = "Youtube" Or location = "MLG.tv" Or ckBoxCustomSourceStream.Checked = True Then

            ckBoxChat.Enabled = False
            ckBoxChat.Checked = False

        Else

            ckBoxChat.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Record-side counterpart of the stream custom-source handler: saves the flag and disables
    ''' cbRecordLocation while a custom source is used.
    ''' </summary>
    Private Sub ckBoxCustomSourceRecord_CheckedChanged(sender As Object, e As EventArgs) Handles ckBoxCustomSourceRecord.CheckedChanged

        My.Settings.CustomSourceRecord = ckBoxCustomSourceRecord.Checked

        If ckBoxCustomSourceRecord.Checked = True Then
            cbRecordLocation.Enabled = False
        Else
            cbRecordLocation.Enabled = True
        End If

    End Sub

    Private Sub ckBoxOwnRecordFileName_CheckedChanged(sender As Object, e As EventArgs) Handles ckBoxOwnRecordFileName.CheckedChanged

        If ckBoxOwnRecordFileName.Checked = True Then
            tbOwnRecordFileName.Enabled = True
        End If

        If ckBoxOwnRecordFileName.Checked = False Then
            tbOwnRecordFileName.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' While this box is checked, cbAufnahmePlattform cannot be changed.
    ''' </summary>
    Private Sub ckBoxGeplanteAufnahme_CheckedChanged(sender As Object, e As EventArgs) Handles ckBoxGeplanteAufnahme.CheckedChanged

        If ckBoxGeplanteAufnahme.Checked = True Then

            cbAufnahmePlattform.Enabled = False

        Else

            cbAufnahmePlattform.Enabled = True

        End If

    End Sub

    Private Sub cbStreamName_TextChanged(sender As Object, e As EventArgs) Handles cbStreamName.TextChanged

        Dim LivestreamPath As String = My.Settings.Settings_LivestreamerPath

        ' The start button needs both a name and a stored engine path; `Or` evaluates both sides,
        ' and neither side can throw here.
        If cbStreamName.Text = String.Empty Or LivestreamPath = String.Empty Then
            btnStartStream.Enabled = False
        Else
            btnStartStream.Enabled = True
        End If

        If ckBoxCustomSourceStream.Checked <> True Then

            If cbStreamName.Text Like "*http*" Or cbStreamName.Text Like "*www*" Then
                Label37.Visible = True
            Else
                Label37.Visible = False
            End If

        Else

            Label37.Visible = False

        End If

    End Sub

    Private Sub cbRecordName_TextChanged(sender As Object, e As EventArgs) Handles cbRecordName.TextChanged

        Dim LivestreamPath As String = My.Settings.Settings_LivestreamerPath

        ' Same enabling rule as for btnStartStream, applied to the record button.
        If cbRecordName.Text = String.Empty Or LivestreamPath = String.Empty Then
            btnStartRecord.Enabled = False
        Else
            btnStartRecord.Enabled = True
        End If

    End Sub

    Private Sub btnStartStream_Click(sender As Object, e As EventArgs) Handles btnStartStream.Click

        RecordProcess.StandardInput.WriteLine(cbStreamName.Text)

        ' Only the remembered-settings steps depend on a non-empty name; the info, timer and chat
        ' steps below run in every case.
        If cbStreamName.Text = String.Empty Then

        Else


            StartLivestreamer()




            My.Settings.letzteQuelleStream = cbStreamLocation.Text

            My.Settings.lastStream = cbStreamName.Text

            ' Only a typed quality that is not one of the presets is kept as lastResolutionStream,
            ' e.g. "480p30"; presets and an empty text leave it unchanged.
            If cbQualityStream.Text = "low" Or cbQualityStream.Text = "medium" Or cbQualityStream.Text = "high" Or cbQualityStream.Text = "very high" Or
                    cbQualityStream.Text = "gering" Or cbQualityStream.Text = "mittel" Or cbQualityStream.Text = "hoch" Or cbQualityStream.Text = "sehr hoch" Or
                    cbQualityStream.Text = "1080p60" Or cbQualityStream.Text = "720p60" Or cbQualityStream.Text = "1080p" Or
                    cbQualityStream.Text = "720p" Or cbQualityStream.Text = "480p" Or cbQualityStream.Text = "360p" Or cbQualityStream.Text = String.Empty Then

            Else

                My.Settings.lastResolutionStream = cbQualityStream.Text

            End If

            ' 10 is the index kept when none of the preset checks below matches, e.g. for a typed
            ' "480p30".
            My.Settings.QualityStreamSelectedIndex = 10

            ' `And` binds tighter than `Or`, so each check reads (deutsch and German label) or
            ' (english and English label). With English "high" the index is 1; with deutsch,
            ' "high" matches nothing and the index stays 10.
            If My.Settings.Sprache = "deutsch" And cbQualityStream.Text = "sehr hoch" Or
               My.Settings.Sprache = "english" And cbQualityStream.Text = "very high" Then

                My.Settings.QualityStreamSelectedIndex = 0

            End If

            If My.Settings.Sprache = "deutsch" And cbQualityStream.Text = "hoch" Or
               My.Settings.Sprache = "english" And cbQualityStream.Text = "high" Then

                My.Settings.QualityStreamSelectedIndex = 1

            End If

            If My.Settings.Sprache = "deutsch" And cbQualityStream.Text = "mittel" Or
               My.Settings.Sprache = "english" And cbQualityStream.Text = "medium" Then

                My.Settings.QualityStreamSelectedIndex = 2

            End If

            If My.Settings.Sprache = "deutsch" And cbQualityStream.Text = "gering" Or
               My.Settings.Sprache = "english" And cbQualityStream.Text = "low" Then

                My.Settings.QualityStreamSelectedIndex = 3

            End If

            If My.Settings.Sprache = "deutsch" And cbQualityStream.Text = "1080p60" Or
               My.Settings.Sprache = "english" And cbQualityStream.Text = "1080p60" Then

                My.Settings.QualityStreamSelectedIndex = 4

            End If

            If My.Settings.Sprache = "deutsch" And cbQualityStream.Text = "720p60" Or
               My.Settings.Sprache = "english" And cbQualityStream.Text = "720p60" Then

                My.Settings.QualityStreamSelectedIndex = 5

            End If

            If My.Settings.Sprache = "deutsch" And cbQualityStream.Text = "1080p" Or
               My.Settings.Sprache = "english" And cbQualityStream.Text = "1080p" Then

                My.Settings.QualityStreamSelectedIndex = 6

            End If

            If My.Settings.Sprache = "deutsch" And cbQualityStream.Text = "720p" Or
               My.Settings.Sprache = "english" And cbQualityStream.Text = "720p" Then

                My.Settings.QualityStreamSelectedIndex = 7

            End If

            If My.Settings.Sprache = "deutsch" And cbQualityStream.Text = "480p" Or
               My.Settings.Sprache = "english" And cbQualityStream.Text = "480p" Then

                My.Settings.QualityStreamSelectedIndex = 8

            End If

            If My.Settings.Sprache = "deutsch" And cbQualityStream.Text = "360p" Or
               My.Settings.Sprache = "english" And cbQualityStream.Text = "360p" Then

                My.Settings.QualityStreamSelectedIndex = 9

            End If

            My.Settings.lastTitle = ""
            My.Settings.lastViewer = ""

        End If

        ' The title, viewer and description labels are shown only for the four platforms that have
        ' an info check below, and never with a custom source.
        If cbStreamLocation.Text = "Smashcast" And ckBoxCustomSourceStream.Checked <> True Or
            cbStreamLocation.Text = "Gaming.Youtube" And ckBoxCustomSourceStream.Checked <> True Or
            cbStreamLocation.Text = "Twitch" And ckBoxCustomSourceStream.Checked <> True Or
            cbStreamLocation.Text = "Youtube" And ckBoxCustomSourceStream.Checked <> True Then

            lblBeschreibung.Visible = True
            lblViewer.Visible = True
            lblSpielTitel.Visible = True

        Else

            lblBeschreibung.Visible = False
            lblViewer.Visible = False
            lblSpielTitel.Visible = False

        End If

        ' Each platform block saves its ID and starts its polling timer only for its own location,
        ' and otherwise clears the ID and stops the timer. After a click, at most one of the three
        ' timers is running.
        If cbStreamLocation.Text = "Gaming.Youtube" And ckBoxCustomSourceStream.Checked <> True Then

            My.Settings.letzteIDGamingYoutube = cbStreamName.Text
            CheckInfoGamingYoutube()
            tmrCheckInfoGamingYoutube.Enabled = True

        Else

            My.Settings.letzteIDGamingYoutube = ""
            tmrCheckInfoGamingYoutube.Enabled = False
        End If

        If cbStreamLocation.Text = "Smashcast" And ckBoxCustomSourceStream.Checked <> True Then

            My.Settings.letzteIDSmashcast = cbStreamName.Text
            CheckInfoSmashcast()
            tmrCheckInfoSmashcast.Enabled = True

        Else

            My.Settings.letzteIDSmashcast = ""
            tmrCheckInfoSmashcast.Enabled = False

        End If

        If cbStreamLocation.Text = "Twitch" And ckBoxCustomSourceStream.Checked <> True Then

            My.Settings.letzteIDTwitch = cbStreamName.Text
            CheckInfoTwitch()
            tmrCheckInfoTwitch.Enabled = True

        Else

            My.Settings.letzteIDTwitch = ""
            tmrCheckInfoTwitch.Enabled = False

        End If

        ' Youtube gets a single info check with no timer.
        If cbStreamLocation.Text = "Youtube" And ckBoxCustomSourceStream.Checked <> True Then

            My.Settings.letzteIDYoutubeVideo = cbStreamName.Text
            CheckInfoYoutubeVideo()

        Else

            My.Settings.letzteIDYoutubeVideo = ""

        End If

        Dim modifiedString As String

        modifiedString = cbStreamName.Text

        modifiedString = cbStreamName.Text.Replace(" ", "")

        modifiedString = Trim(cbStreamName.Text)

        ' Removes every bracketed group made only of letters, digits, underscores and whitespace,
        ' such as "[HD]".
        modifiedString = Regex.Replace(modifiedString, "\[[\d\w\s]*\]", "", RegexOptions.IgnoreCase)


        Dim location As String = cbStreamLocation.Text

        If location = "Gaming.Youtube" Then

            'nichts ändern

        Else

            ' Gaming.Youtube IDs keep their case, since video IDs are case-sensitive. Other names
            ' are lowercased, so "Shroud" becomes "shroud" in the chat URL.
            modifiedString = StrConv(modifiedString, VbStrConv.Lowercase, 0)

        End If


        ' The browser path is read from config.ini, resolved against the current working
        ' directory.
        Dim browserPath As String = INI_ReadValueFromFile("Browser", "browser", tbBrowserPath.Text, ".\config.ini")

        If ckBoxChat.Checked = True Then

            Dim chatProcess As New Process

            chatProcess.StartInfo.FileName = browserPath

            ' The name is escaped before it goes into the URL, so characters such as spaces or &
            ' cannot break the query or path.
            If location = "Gaming.Youtube" Then

                chatProcess.StartInfo.Arguments = "https://www.youtube.com/live_chat?is_popout=1&v=" & Uri.EscapeDataString(modifiedString)

            ElseIf location = "Smashcast" Then

                chatProcess.StartInfo.Arguments = "https://www.smashcast.tv/embed/chat/" & Uri.EscapeDataString(modifiedString)

            ElseIf location = "Twitch" Then

                chatProcess.StartInfo.Arguments = "https://www.twitch.tv/" & Uri.EscapeDataString(modifiedString) & "/chat?popout="

            End If


            ' Without a browser path, no chat window is opened.
            If browserPath = String.Empty Then


            Else

                ' A Win32Exception from Start, e.g. when the browser file does not exist, is
                ' turned into a localized message instead of a crash.
                Try
                    chatProcess.StartInfo.WorkingDirectory = ""
                    chatProcess.Start()
                Catch ex As System.ComponentModel.Win32Exception

                    If My.Settings.Sprache = "english" Then
                        MsgBox("The browser could not be found!" & vbNewLine & vbNewLine & "Please check settings.", vbInformation, "Error")
                    Else
                        MsgBox("Der Browser konnte nicht gefunden werden!" & vbNewLine & vbNewLine & "Bitte Einstellungen überprüfen.", vbInformation, "Fehler")
                    End If

                End Try

            End If

        End If

    End Sub

    ''' <summary>
    ''' Writes the engine's command for the chosen source, name and quality to the command shell, so
    ''' that its output shows in the Command Log. The player comes from the player= line of
    ''' xstreamloaderrc.
    ''' </summary>
    Private Sub StartLivestreamer()

        ' The engine path is read from config.ini, resolved against the current working directory.
        Dim strLivestreamer As String = INI_ReadValueFromFile("Livestreamer", "livestreamer", tbLivestreamerPath.Text, ".\config.ini")
        Dim streamLocation As String = cbStreamLocation.Text
        ' Tags are removed before trimming, so "shroud [EN]" becomes "shroud".
        Dim streamName As String = Trim(Regex.Replace(cbStreamName.Text, "\[[\d\w\s]*\]", "", RegexOptions.IgnoreCase))

        ' Each platform name becomes the URL prefix that the stream name is appended to. A
        ' location not listed here stays as it is and is used literally as the prefix.
        Select Case streamLocation
            Case "Dailymotion" : streamLocation = "https://www.dailymotion.com/video/"
            Case "Gaming.Youtube" : streamLocation = "https://gaming.youtube.com/watch?v="
            Case "Smashcast" : streamLocation = "https://www.hitbox.tv/"
            Case "Twitch" : streamLocation = "https://www.twitch.tv/"
            Case "Youtube" : streamLocation = "https://www.youtube.com/watch?v="
            Case "MLG.tv" : streamLocation = "http://tv.majorleaguegaming.com/channel/"
        End Select

        ' With a custom source the name is the whole URL.
        If ckBoxCustomSourceStream.Checked = True Then
            streamLocation = ""
        End If

        ' Localized labels are mapped to engine quality names. English "medium" and "high" fall to
        ' Case Else and pass through unchanged. An empty box asks for "source", and any other
        ' text, e.g. "720p60", is passed as typed.
        Select Case cbQualityStream.Text
            Case "gering", "low" : QualityFromStream = "worst"
            Case "mittel" : QualityFromStream = "medium"
            Case "hoch" : QualityFromStream = "high"
            Case "sehr hoch", "very high" : QualityFromStream = "best"
            Case "" : QualityFromStream = "source"
            Case Else : QualityFromStream = cbQualityStream.Text
        End Select

        RecordProcess.StandardInput.WriteLine(ControlChars.Quote & strLivestreamer & ControlChars.Quote & " --config xstreamloaderrc " & My.Settings.livestreamerrc & streamLocation & streamName & " " & QualityFromStream)

    End Sub

    Private Sub rtbLogWindow_TextChanged(sender As Object, e As EventArgs) Handles rtbLogWindow.TextChanged

        ' Scrolls to the caret, so the view follows new output as long as the caret stays at the
        ' end of the log.
        rtbLogWindow.ScrollToCaret()

    End Sub

    Private Sub rtbLogWindow_LinkClicked(sender As Object, e As LinkClickedEventArgs) Handles rtbLogWindow.LinkClicked

        ' An empty browser path makes clicked links do nothing.
        Dim browserPath As String = INI_ReadValueFromFile("Browser", "browser", tbBrowserPath.Text, ".\config.ini")

        If browserPath = String.Empty Then
            Exit Sub
        End If

        Dim p As New Process

        p.StartInfo.FileName = browserPath
        ' The link is wrapped in quotes so it reaches the browser as one argument. Inner quotes
        ' become %22 so they cannot end it early, e.g. a"b is passed as "a%22b".
        p.StartInfo.Arguments = ControlChars.Quote & Replace(e.LinkText, ControlChars.Quote, "%22") & ControlChars.Quote

        Try
            p.StartInfo.WorkingDirectory = ""
            p.Start()
        Catch ex As System.ComponentModel.Win32Exception

            If My.Settings.Sprache = "english" Then
                MsgBox("The browser could not be found!" & vbNewLine & vbNewLine & "Please check settings.", vbInformation, "Error")
            Else
                MsgBox("Der Browser konnte nicht gefunden werden!" & vbNewLine & vbNewLine & "Bitte Einstellungen überprüfen.", vbInformation, "Fehler")
            End If

        End Try


    End Sub

End Class
