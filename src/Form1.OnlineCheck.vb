' Polls a remote status service for one configured stream and, once it reports the stream live,
' launches an external recorder process and then watches that process. StartOnlineCheck builds the
' query from saved settings, pulls the status word out of the returned HTML, updates the label and
' input controls, and either keeps the poll timer running or hands off to
' StartOnlineCheckAufnahme. StartOnlineCheckAufnahme turns the form's selections into a command
' line, starts the recorder, stores its process ID in settings, and swaps the poll timer for the
' retry timer. Each retry tick checks that process ID. While the recorder is missing, it counts
' misses in OnlineCheckCounter and polls again, and it gives up after 72 misses. Button1 stops
' everything and validates the key before the start button is re-enabled.
Imports System.Net
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.ComponentModel
Imports System.Globalization

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "OnlineCheck"

    ''' <summary>
    ''' Runs one poll. Each recognised status word has its own If block, and an unrecognised or
    ''' empty status changes only the channel ID settings. Any exception lands in the Catch block,
    ''' and that includes exceptions StartOnlineCheckAufnahme does not catch itself.
    ''' </summary>
    Public Sub StartOnlineCheck()
        Try

            Dim streamid As String = My.Settings.OnlineCheckStreamID
            Dim plattform As String = My.Settings.OnlineCheckPlattform
            Dim key As String = My.Settings.OnlineCheckKey
            Dim version As String = My.Settings.thisVersion
            ' The values are inserted as they are, so they must already be valid in a query
            ' string. The platform setting picks the script name, so "gyt" requests gyt.php.
            Dim page As String = "https://onlinecheck.example/api/ocv2/" & plattform & ".php?streamid=" & streamid & "&key=" & key & "&v=" & version
            Dim request As HttpWebRequest
            Dim response As HttpWebResponse
            request = WebRequest.Create(page)
            ' GetResponse throws on a connection failure or an error status, which sends control
            ' to the Catch block and its "connection failed" message.
            response = request.GetResponse()
            Dim reader As StreamReader
            reader = New StreamReader(response.GetResponseStream)
            Dim content As String
            content = reader.ReadToEnd()
            response.Close()

            ' Captures the text between the status div tags. If nothing matches, the group is
            ' empty and result is "", which none of the branches below handle.
            Dim regx As New Regex("\<div id=\""status\""\>(?<string>(.*))\<\/div\>")
            Dim result As String = regx.Match(content).Groups("string").ToString()

            ' When this platform reports online, the reply's streamid div holds the channel ID,
            ' and StartOnlineCheckAufnahme uses it in place of the configured stream ID. Every
            ' other case clears it, so an ID from an earlier reply cannot reach a later recording.
            If plattform = "gyt" And result = "online" Then
                ''channelID for youtube is needed for save in correct name directory
                Dim regx_GYTchannelID As New Regex("\<div id=\""streamid\""\>(?<string>(.*))\<\/div\>")
                Dim sGYTchannelID As String = regx_GYTchannelID.Match(content).Groups("string").ToString()
                My.Settings.OnlineCheckGYTchannelID = sGYTchannelID
            Else
                My.Settings.OnlineCheckGYTchannelID = ""
            End If

            ' Same handling for the "ytl" platform, kept in its own setting. Both settings are
            ' read by StartOnlineCheckAufnahme.
            If plattform = "ytl" And result = "online" Then
                ''channelID for youtube is needed for save in correct name directory
                Dim regx_YTLchannelID As New Regex("\<div id=\""streamid\""\>(?<string>(.*))\<\/div\>")
                Dim sYTLchannelID As String = regx_YTLchannelID.Match(content).Groups("string").ToString()
                My.Settings.OnlineCheckYTLchannelID = sYTLchannelID
            Else
                My.Settings.OnlineCheckYTLchannelID = ""
            End If


            ' An expired key ends checking. Both timers stop and all inputs unlock so a new key
            ' can be entered. Language values other than the two handled leave the old label text,
            ' but it still turns red.
            If result = "token_expired" Then
                lblOnlineCheckInfo.ForeColor = Color.Red
                If My.Settings.Sprache = "english" Then
                    lblOnlineCheckInfo.Text = "Key is expired. Please create a new one."
                End If
                If My.Settings.Sprache = "deutsch" Then
                    lblOnlineCheckInfo.Text = "Key ist abgelaufen! Bitte einen neuen erstellen."
                End If

                tmrOnlineCheck.Enabled = False
                tmrOnlineCheckRetry.Enabled = False
                pbOnlineCheckLoading.Visible = False
                btnStartOnlineCheck.Enabled = True
                cbRecordNameOnlineCheck.Enabled = True
                cbAufnahmePlattformOnlineCheck.Enabled = True
                cbQualityAufnahmeOnlineCheck.Enabled = True
                tbOnlineCheckKey.Enabled = True
                chkBoxAutoname.Enabled = True
                tbOCRFileName.Enabled = True


            Else
                ''nothing
            End If

            ' An invalid key gets the same full teardown as an expired one.
            If result = "token_error" Then
                lblOnlineCheckInfo.ForeColor = Color.Red
                If My.Settings.Sprache = "english" Then
                    lblOnlineCheckInfo.Text = "Key is not valid!"
                End If
                If My.Settings.Sprache = "deutsch" Then
                    lblOnlineCheckInfo.Text = "Key ist nicht gültig!"
                End If


                tmrOnlineCheck.Enabled = False
                tmrOnlineCheckRetry.Enabled = False
                pbOnlineCheckLoading.Visible = False
                btnStartOnlineCheck.Enabled = True
                cbRecordNameOnlineCheck.Enabled = True
                cbAufnahmePlattformOnlineCheck.Enabled = True
                cbQualityAufnahmeOnlineCheck.Enabled = True
                tbOnlineCheckKey.Enabled = True
                chkBoxAutoname.Enabled = True
                tbOCRFileName.Enabled = True

            Else
                ''nothing
            End If

            ' Stops the poll timer and unlocks the inputs. Resuming is left to the user starting
            ' the check again.
            If result = "request_overload" Then
                lblOnlineCheckInfo.ForeColor = Color.Red
                If My.Settings.Sprache = "english" Then
                    lblOnlineCheckInfo.Text = "Too many request for this key! Waiting time: 3 minutes"
                End If
                If My.Settings.Sprache = "deutsch" Then
                    lblOnlineCheckInfo.Text = "Zu viele Anfragen für diesen Key gesendet! Wartezeit: 3 Minuten"
                End If
                tmrOnlineCheck.Enabled = False
                pbOnlineCheckLoading.Visible = False
                btnStartOnlineCheck.Enabled = True
                cbRecordNameOnlineCheck.Enabled = True
                cbAufnahmePlattformOnlineCheck.Enabled = True
                cbQualityAufnahmeOnlineCheck.Enabled = True
                tbOnlineCheckKey.Enabled = True
                chkBoxAutoname.Enabled = True
                tbOCRFileName.Enabled = True

            Else
                ''nothing
            End If

            ' Offline means keep waiting. The timestamp is rebuilt from its parts, which drops
            ' fractions of a second. It is shown in the culture's default pattern, month-first for
            ' en-US and day-first for de-DE.
            If result = "offline" Then
                Dim tag As Integer = CInt(Format(DateTime.Now, "dd"))
                Dim monat As Integer = CInt(Format(DateTime.Now, "MM"))
                Dim stunde As Integer = CInt(Format(DateTime.Now, "HH"))
                Dim minute As Integer = CInt(Format(DateTime.Now, "mm"))
                Dim sekunde As Integer = CInt(Format(DateTime.Now, "ss"))
                Dim jahr As Integer = CInt(Format(DateTime.Now, "yyyy"))
                Dim DatumZeit As DateTime = New DateTime(jahr, monat, tag, stunde, minute, sekunde)
                ' If Sprache is neither value, cultureName stays "" and CreateSpecificCulture
                ' returns the invariant culture.
                Dim cultureName As String = ""
                If My.Settings.Sprache = "english" Then
                    cultureName = "en-US"
                End If
                If My.Settings.Sprache = "deutsch" Then
                    cultureName = "de-DE"
                End If
                Dim datestring As String = DatumZeit.ToString(CultureInfo.CreateSpecificCulture(cultureName))
                lblOnlineCheckInfo.ForeColor = Color.Green
                If My.Settings.Sprache = "english" Then
                    lblOnlineCheckInfo.Text = "Online Check started! Last query: " & datestring
                End If
                If My.Settings.Sprache = "deutsch" Then
                    lblOnlineCheckInfo.Text = "Online Check gestartet! Letzte Abfrage: " & datestring
                End If

                ' Leaving tmrOnlineCheck on makes the next tick poll again. Key, platform and
                ' quality are locked during checking, while the two naming controls stay editable.
                tmrOnlineCheck.Enabled = True
                pbOnlineCheckLoading.Visible = True
                btnStartOnlineCheck.Enabled = False
                cbRecordNameOnlineCheck.Enabled = False
                cbAufnahmePlattformOnlineCheck.Enabled = False
                cbQualityAufnahmeOnlineCheck.Enabled = False
                tbOnlineCheckKey.Enabled = False
                chkBoxAutoname.Enabled = True
                tbOCRFileName.Enabled = True

            Else
                ''nothing
            End If

            ' Online stops polling, locks every input, resets the miss counter and starts the
            ' recorder.
            If result = "online" Then
                Dim tag As Integer = CInt(Format(DateTime.Now, "dd"))
                Dim monat As Integer = CInt(Format(DateTime.Now, "MM"))
                Dim stunde As Integer = CInt(Format(DateTime.Now, "HH"))
                Dim minute As Integer = CInt(Format(DateTime.Now, "mm"))
                Dim sekunde As Integer = CInt(Format(DateTime.Now, "ss"))
                Dim jahr As Integer = CInt(Format(DateTime.Now, "yyyy"))
                Dim DatumZeit As DateTime = New DateTime(jahr, monat, tag, stunde, minute, sekunde)
                Dim cultureName As String = ""
                If My.Settings.Sprache = "english" Then
                    cultureName = "en-US"
                End If
                If My.Settings.Sprache = "deutsch" Then
                    cultureName = "de-DE"
                End If
                Dim datestring As String = DatumZeit.ToString(CultureInfo.CreateSpecificCulture(cultureName))

                lblOnlineCheckInfo.ForeColor = Color.Orange
                If My.Settings.Sprache = "english" Then
                    lblOnlineCheckInfo.Text = "Recording started: " & datestring
                End If
                If My.Settings.Sprache = "deutsch" Then
                    lblOnlineCheckInfo.Text = "Aufnahme gestartet: " & datestring
                End If
                tmrOnlineCheck.Enabled = False
                pbOnlineCheckLoading.Visible = True
                btnStartOnlineCheck.Enabled = False
                cbRecordNameOnlineCheck.Enabled = False
                cbAufnahmePlattformOnlineCheck.Enabled = False
                cbQualityAufnahmeOnlineCheck.Enabled = False
                tbOnlineCheckKey.Enabled = False
                ckBoxOnlineCheckFileName.Enabled = False
                chkBoxAutoname.Enabled = False
                tbOCRFileName.Enabled = False


                ' Resetting to zero makes the 72-miss limit in tmrOnlineCheckRetry_Tick count from
                ' this recording, not from earlier ones.
                My.Settings.OnlineCheckCounter = 0
                StartOnlineCheckAufnahme()
            Else
                ''nothing
            End If
            If Not response Is Nothing Then
                response.Close()
            End If

        Catch
            ' Shows a connection error but re-enables the poll timer, so network failures retry by
            ' themselves at the timer's interval.
            lblOnlineCheckInfo.ForeColor = Color.Red
            If My.Settings.Sprache = "english" Then
                lblOnlineCheckInfo.Text = "Connection to server failed! Please check network or firewall."
            End If
            If My.Settings.Sprache = "deutsch" Then
                lblOnlineCheckInfo.Text = "Verbindung zu Server fehlgeschlagen. Bitte Netzwerk oder Firewall prüfen."
            End If

            pbOnlineCheckLoading.Visible = False
            tmrOnlineCheck.Enabled = True
        End Try

    End Sub

    ''' <summary>
    ''' Builds the recorder command line from the form's selections and the channel ID settings,
    ''' then starts the process and switches to watching it.
    ''' </summary>
    Public Sub StartOnlineCheckAufnahme()
        Dim qualität As String = cbQualityAufnahmeOnlineCheck.Text
        ' The stamp is day-first by default and month-first for english. A time of 14:05:09 ends
        ' in "__14-05-09" in both.
        Dim dateStamp As String = Format(DateTime.Now, "dd_MM_yyyy__HH-mm-ss")
        Dim usDateStamp As String = Format(DateTime.Now, "MM_dd_yyyy__HH-mm-ss")
        If My.Settings.Sprache = "english" Then
            dateStamp = usDateStamp
        End If
        If My.Settings.Sprache = "deutsch" Then
            dateStamp = dateStamp
        End If
        Dim plattform = cbAufnahmePlattformOnlineCheck.Text
        Dim streamID As String = My.Settings.OnlineCheckStreamID
        Dim channelID = My.Settings.OnlineCheckGYTchannelID
        ' A channel ID returned by the status reply replaces the configured stream ID. Both
        ' settings are empty unless their platform was just reported online.
        If Not channelID = String.Empty Then
            streamID = channelID
        End If

        Dim channelIDYTL = My.Settings.OnlineCheckYTLchannelID
        If Not channelIDYTL = String.Empty Then
            streamID = channelIDYTL
        End If
        ''new custom filename from OCR box start
        Dim customname As String = tbOCRFileName.Text

        ' Replaces characters that Windows forbids in file names, and spaces, with underscores.
        ' For example, "my show: part 1?" becomes "my_show__part_1_".
        customname = customname.Replace(" ", "_")
        customname = customname.Replace("/", "_")
        customname = customname.Replace("\", "_")
        customname = customname.Replace(":", "_")
        customname = customname.Replace("*", "_")
        customname = customname.Replace("?", "_")
        customname = customname.Replace(ControlChars.Quote, "_")
        customname = customname.Replace("<", "_")
        customname = customname.Replace(">", "_")
        customname = customname.Replace("|", "_")

        ' An empty name, or an unchecked own-name box, falls back to My_Record. A checked box
        ' saves the name to settings.
        If customname = String.Empty Then
            customname = "My_Record"
        End If

        If ckBoxOnlineCheckFileName.Checked = False Then
            customname = "My_Record"
        End If

        If ckBoxOnlineCheckFileName.Checked = True Then

            My.Settings.OwnOCRRecordFileName = customname
            customname = customname

        End If
        ''new custom filename from OCR box end 

        ''override KanalID at checks when autoname is enabled
        If My.Settings.OnlineCheckAutonaming = True Then
            customname = streamID
        End If

        If customname Is "My_Record" Then
            My.Settings.OwnOCRRecordFileName = ""
        End If

        ' Maps each displayed platform name to the URL prefix that the quoted stream ID is
        ' appended to. Names not listed pass through unchanged as the prefix.
        If plattform = "Gaming.Youtube" Then
            plattform = "https://gaming.youtube.com/watch?v="
        End If

        If plattform = "Smashcast" Then
            plattform = "https://www.hitbox.tv/"
        End If
        If plattform = "Twitch" Then
            plattform = "https://www.twitch.tv/"
        End If
        If plattform = "Ustream" Then
            plattform = "https://www.ustream.tv/channel/"
        End If
        If plattform = "Youtube Live" Then
            plattform = "https://www.youtube.com/watch?v="
        End If

        If plattform = "AfreecaTV" Then
            plattform = "http://play.afreecatv.com/"
        End If

        If plattform = "Bongacams" Then
            plattform = "https://bongacams.com/"
        End If

        If plattform = "Camsoda" Then
            plattform = "https://camsoda.com/"
        End If

        If plattform = "Cam4" Then
            plattform = "https://www.cam4.com/"
        End If

        If plattform = "Chaturbate" Then
            plattform = "https://chaturbate.com/"
        End If

        If plattform = "MyFreeCams" Then
            plattform = "https://myfreecams.com/#"
        End If

        ''selection block je sprache override variable qualtity $
        If qualität = "gering" Then
            qualität = "worst"
        End If
        If qualität = "mittel" Then
            qualität = "medium"
        End If
        If qualität = "hoch" Then
            qualität = "high"
        End If
        If qualität = "sehr hoch" Then
            qualität = "best"
        End If
        If qualität = "audio" Then
            qualität = "audio"
        End If
        If qualität = "" Then
            qualität = "source"
        End If

        If qualität = "low" Then
            qualität = "worst"
        End If
        If qualität = "medium" Then
            qualität = "medium"
        End If
        If qualität = "high" Then
            qualität = "high"
        End If
        If qualität = "very high" Then
            qualität = "best"
        End If
        If qualität = "audio" Then
            qualität = "audio"
        End If
        If qualität = "" Then
            qualität = "source"
        End If

        ''selection block override twitch presets $
        If qualität = "1080p60" Then
            qualität = "1080p60"
        End If
        If qualität = "720p60" Then
            qualität = "720p60"
        End If
        If qualität = "1080p" Then
            qualität = "1080p"
        End If
        If qualität = "720p" Then
            qualität = "720p"
        End If
        If qualität = "480p" Then
            qualität = "480p"
        End If
        If qualität = "360p" Then
            qualität = "360p"
        End If
        'audio vs video format
        If qualität Like "*audio*" Then
            FileFormat = ".mp3"
        Else
            FileFormat = ".avi"
        End If

        ' Both paths come from config.ini, resolved against the current directory. savepath is
        ' joined directly to the file name, so it must end with a path separator.
        Dim livestreamer = INI_ReadValueFromFile("Livestreamer", "livestreamer", tbLivestreamerPath.Text, ".\config.ini")
        Dim savepath = INI_ReadValueFromFile("RecordPath", "path", tbSaveRecordPath.Text, ".\config.ini")
        Dim livestreamerrc = My.Settings.livestreamerrc
        ' Next's upper bound is exclusive, so the number is 10 to 99. It follows "#" in the file
        ' name, which separates recordings started in the same second.
        Dim rand As New Random
        Dim recordNumber = rand.Next(10, 100)
        Dim p As Process
        p = New Process
        p.StartInfo.FileName = livestreamer
        ' livestreamerrc is placed right before the URL prefix with no space, so it must be empty
        ' or end in a space. The prefix is followed directly by the quoted ID. With prefix P and
        ' ID abc this yields P"abc", which command-line parsing joins into the single argument
        ' Pabc.
        p.StartInfo.Arguments = " --config xstreamloaderrc " & livestreamerrc & plattform & QuoteArgument(streamID) & " " & qualität & " -o " & QuoteArgument(savepath & customname & "_" & dateStamp & "#" & recordNumber & FileFormat) & " -f"

        p.StartInfo.WorkingDirectory = ""

        ' The process ID goes into settings because the retry timer finds the recorder only by
        ' that ID. Dispose releases this Process object's handle and does not stop the recorder.
        Try
            p.Start()
            Dim PID As Integer
            PID = p.Id
            My.Settings.OnlineCheckPID = PID
            tmrOnlineCheck.Enabled = False
            tmrOnlineCheckRetry.Enabled = True
            p.Dispose()

        Catch ex As Exception When TypeOf ex Is Win32Exception OrElse TypeOf ex Is InvalidOperationException
            If My.Settings.Sprache = "english" Then
                MsgBox("The file 'livestreamer.exe' or 'streamlink.exe' could not be found!" & vbCrLf & vbCrLf & "Please check settings.", vbInformation, "Error")
            Else
                MsgBox("Die Datei 'livestreamer.exe' oder 'streamlink.exe' konnte nicht gefunden werden!" & vbCrLf & vbCrLf & "Bitte Einstellungen überprüfen.", vbInformation, "Fehler")
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Wraps a value in double quotes for a Windows command line. Runs of backslashes are counted
    ''' and doubled only when they sit before a quote or the closing quote, and each embedded quote
    ''' gets a backslash. Nothing is returned (null) gives "". For example, C:\dir\ becomes
    ''' "C:\dir\\", and a"b becomes "a\"b".
    ''' </summary>
    Private Shared Function QuoteArgument(value As String) As String
        Dim sb As New System.Text.StringBuilder("""")
        Dim backslashes As Integer = 0
        For Each c As Char In If(value, String.Empty)
            If c = "\"c Then
                backslashes += 1
            ElseIf c = """"c Then
                ' Backslashes before a literal quote are doubled, plus one more to escape the
                ' quote.
                sb.Append("\"c, backslashes * 2 + 1)
                backslashes = 0
                sb.Append(c)
            Else
                ' Backslashes not followed by a quote are emitted unchanged.
                sb.Append("\"c, backslashes)
                backslashes = 0
                sb.Append(c)
            End If
        Next
        ' Trailing backslashes are doubled so they do not escape the closing quote.
        sb.Append("\"c, backslashes * 2)
        sb.Append(""""c)
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Each poll tick performs exactly one status check.
    ''' </summary>
    Private Sub tmrOnlineCheck_Tick(sender As Object, e As EventArgs) Handles tmrOnlineCheck.Tick
        StartOnlineCheck()
    End Sub

    ''' <summary>
    ''' Watches the recorder started by StartOnlineCheckAufnahme. GetProcessById throws when no
    ''' process has the stored ID, and that failure is what counts as "recording not active".
    ''' </summary>
    Private Sub tmrOnlineCheckRetry_Tick(sender As Object, e As EventArgs) Handles tmrOnlineCheckRetry.Tick

        Dim PID = My.Settings.OnlineCheckPID

        Dim proc As Process
        Dim context As RecordingLogContext
        Try
            context = New RecordingLogContext()
            context.Owner = Me
            proc = Process.GetProcessById(PID)


            Dim tag As Integer = CInt(Format(DateTime.Now, "dd"))
            Dim monat As Integer = CInt(Format(DateTime.Now, "MM"))
            Dim stunde As Integer = CInt(Format(DateTime.Now, "HH"))
            Dim minute As Integer = CInt(Format(DateTime.Now, "mm"))
            Dim sekunde As Integer = CInt(Format(DateTime.Now, "ss"))
            Dim jahr As Integer = CInt(Format(DateTime.Now, "yyyy"))
            Dim DatumZeit As DateTime = New DateTime(jahr, monat, tag, stunde, minute, sekunde)
            Dim cultureName As String = ""
            If My.Settings.Sprache = "english" Then
                cultureName = "en-US"
            End If
            If My.Settings.Sprache = "deutsch" Then
                cultureName = "de-DE"
            End If
            ' The log entry carries a timestamp formatted like the status label, and the language
            ' picks the logging method.
            context.RecordName = DatumZeit.ToString(CultureInfo.CreateSpecificCulture(cultureName))
            If My.Settings.Sprache = "english" Then
                Me.Invoke(New VoidCallback(AddressOf context.AppendRecordingActive))
            End If
            If My.Settings.Sprache = "deutsch" Then
                Me.Invoke(New VoidCallback(AddressOf context.AppendRecordingActiveGerman))
            End If

        Catch
            If My.Settings.Sprache = "english" Then
                Me.Invoke(New VoidCallback(AddressOf AppendRecordingNotActive))
            End If
            If My.Settings.Sprache = "deutsch" Then
                Me.Invoke(New VoidCallback(AddressOf AppendRecordingNotActiveGerman))
            End If
            ' The count lives in settings. Each miss also triggers a new poll, and if the stream
            ' is online again that poll resets the count and restarts recording. The stop branch
            ' runs only when the count reaches exactly 72.
            My.Settings.OnlineCheckCounter += 1
            If My.Settings.OnlineCheckCounter = 72 Then
                If My.Settings.Sprache = "english" Then
                    Me.Invoke(New VoidCallback(AddressOf AppendStreamOfflineLog))
                End If
                If My.Settings.Sprache = "deutsch" Then
                    Me.Invoke(New VoidCallback(AddressOf AppendStreamOfflineLogGerman))
                End If

                ' Giving up stops both timers and unlocks the inputs so a new check can be set up.
                pbOnlineCheckLoading.Visible = False
                lblOnlineCheckInfo.Text = ""
                tmrOnlineCheck.Enabled = False
                tmrOnlineCheckRetry.Enabled = False

                pbOnlineCheckLoading.Visible = False
                btnStartOnlineCheck.Enabled = True
                cbRecordNameOnlineCheck.Enabled = True
                cbAufnahmePlattformOnlineCheck.Enabled = True
                cbQualityAufnahmeOnlineCheck.Enabled = True
                tbOnlineCheckKey.Enabled = True
                ckBoxOnlineCheckFileName.Enabled = True

            Else
                ' Below the limit, another poll runs right away to see whether the stream came
                ' back.
                StartOnlineCheck()
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Stops all checking, clears the log and label, and unlocks inputs. The start button is
    ''' enabled only for a key of at least 20 characters without inner spaces and with all three
    ''' selections filled.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        tmrOnlineCheck.Enabled = False
        tmrOnlineCheckRetry.Enabled = False
        cbRecordNameOnlineCheck.Enabled = True
        cbAufnahmePlattformOnlineCheck.Enabled = True
        cbQualityAufnahmeOnlineCheck.Enabled = True
        tbOnlineCheckKey.Enabled = True
        ckBoxOnlineCheckFileName.Enabled = True
        chkBoxAutoname.Enabled = True
        tbOCRFileName.Enabled = True
        ' Autonaming takes the name from the stream ID, so the own-name option stays locked while
        ' it is on.
        If chkBoxAutoname.Checked = True Then
            ckBoxOnlineCheckFileName.Enabled = False
        End If
        lblOnlineCheckInfo.Text = ""
        pbOnlineCheckLoading.Visible = False
        rtbOCRLog.Text = ""
        Dim TrimText = Trim(tbOnlineCheckKey.Text)

        ' InStr returns the position of a space, and any nonzero value counts as True. Trim has
        ' already removed outer spaces, and leaving here keeps the start button in its previous
        ' state.
        If InStr(TrimText, " ") Then
            If My.Settings.Sprache = "english" Then
                lblOnlineCheckInfo.Text = "Key doesn't contain spaces!"
            End If
            If My.Settings.Sprache = "deutsch" Then
                lblOnlineCheckInfo.Text = "Key enthält keine Leerzeichen!"
            End If
            Exit Sub
        End If

        If Len(TrimText) < 20 Or tbOnlineCheckKey.Text = String.Empty Or cbRecordNameOnlineCheck.Text = String.Empty Or cbAufnahmePlattformOnlineCheck.Text = String.Empty Or cbQualityAufnahmeOnlineCheck.Text = String.Empty Then
            btnStartOnlineCheck.Enabled = False
        Else
            btnStartOnlineCheck.Enabled = True
        End If
        Exit Sub


    End Sub



#End Region

End Class
