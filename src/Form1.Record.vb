' Starts and stops recordings from the form, by running youtube-dl through Shell or a
' Livestreamer/Streamlink process with a command line built from the form's controls. The start
' handler first saves the user's choices to My.Settings, then builds a target and a file name,
' then picks one of three launch paths: youtube-dl for one URL, youtube-dl for a list file, or
' Livestreamer. The Livestreamer path stores the started process ID in
' My.Settings.ManualRecordPID, which the stop handler reads back to close that process. A separate
' handler closes running youtube-dl processes by name, and another turns the chat checkbox on or
' off when the stream source changes.
Imports System.Text.RegularExpressions

Partial Public Class Form1
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Starts one recording. The single-URL path and the dl-urls.txt path are chosen by
    ''' ckBoxUrlFile, and nothing in between changes that checkbox, so only one of them runs per
    ''' click.
    ''' </summary>
    Private Sub btnStartRecord_Click(sender As Object, e As EventArgs) Handles btnStartRecord.Click

        If ckBoxUrlFile.Checked = False Then

            Dim cbKanalRecord As String
            Dim qualityRecord As String
            Dim dateStamp As String
            Dim usDateStamp As String
            Dim recLocation As String
            Dim tbOwnRecordName As String

            Dim regexPat As String

            ' Strips every bracketed tag of letters, digits, underscores or whitespace from the
            ' entered name. For example, "somechannel [HD]" becomes "somechannel " with the
            ' trailing space kept, so entries saved with a label still yield the bare channel or
            ' ID.
            cbKanalRecord = System.Text.RegularExpressions.Regex.Replace(cbRecordName.Text, "\[[\d\w\s]*\]", "", RegexOptions.IgnoreCase)

            ' Save it to LASTUSED Kanal.
            My.Settings.letzteQuelleRecord = cbRecordLocation.Text

            ' The empty Then branch means only text outside this fixed list is remembered. A typed
            ' value such as "audio" is saved as lastResolutionRecord, while listed values and an
            ' empty box keep the previous setting.
            If cbQualityRecord.Text = "low" Or
                    cbQualityRecord.Text = "medium" Or
                    cbQualityRecord.Text = "high" Or
                    cbQualityRecord.Text = "very high" Or
                    cbQualityRecord.Text = "gering" Or
                    cbQualityRecord.Text = "mittel" Or
                    cbQualityRecord.Text = "hoch" Or
                    cbQualityRecord.Text = "sehr hoch" Or
                    cbQualityRecord.Text = "1080p60" Or
                    cbQualityRecord.Text = "720p60" Or
                    cbQualityRecord.Text = "1080p" Or
                    cbQualityRecord.Text = "720p" Or
                    cbQualityRecord.Text = "480p" Or
                    cbQualityRecord.Text = "360p" Or
                    cbQualityRecord.Text = "" Then

            Else
                My.Settings.lastResolutionRecord = cbQualityRecord.Text
            End If

            ' Index 10 is the fallback and stays in place when none of the checks below matches,
            ' for example for "audio", an empty box, or "very high" while the language is deutsch.
            My.Settings.QualityRecordSelectedIndex = 10

            ' In VB, And binds tighter than Or, so each test reads as (deutsch And German word) Or
            ' (english And English word). A word only counts in its own language.
            If My.Settings.Sprache = "deutsch" And cbQualityRecord.Text = "sehr hoch" Or My.Settings.Sprache = "english" And cbQualityRecord.Text = "very high" Then
                My.Settings.QualityRecordSelectedIndex = 0
            End If

            If My.Settings.Sprache = "deutsch" And cbQualityRecord.Text = "hoch" Or My.Settings.Sprache = "english" And cbQualityRecord.Text = "high" Then
                My.Settings.QualityRecordSelectedIndex = 1
            End If

            If My.Settings.Sprache = "deutsch" And cbQualityRecord.Text = "mittel" Or My.Settings.Sprache = "english" And cbQualityRecord.Text = "medium" Then
                My.Settings.QualityRecordSelectedIndex = 2
            End If

            If My.Settings.Sprache = "deutsch" And cbQualityRecord.Text = "gering" Or My.Settings.Sprache = "english" And cbQualityRecord.Text = "low" Then
                My.Settings.QualityRecordSelectedIndex = 3
            End If

            ' The resolution names are the same in both languages, so these checks only need the
            ' language to be one of the two.
            If My.Settings.Sprache = "deutsch" And cbQualityRecord.Text = "1080p60" Or My.Settings.Sprache = "english" And cbQualityRecord.Text = "1080p60" Then
                My.Settings.QualityRecordSelectedIndex = 4
            End If

            If My.Settings.Sprache = "deutsch" And cbQualityRecord.Text = "720p60" Or My.Settings.Sprache = "english" And cbQualityRecord.Text = "720p60" Then
                My.Settings.QualityRecordSelectedIndex = 5
            End If

            If My.Settings.Sprache = "deutsch" And cbQualityRecord.Text = "1080p" Or My.Settings.Sprache = "english" And cbQualityRecord.Text = "1080p" Then
                My.Settings.QualityRecordSelectedIndex = 6
            End If

            If My.Settings.Sprache = "deutsch" And cbQualityRecord.Text = "720p" Or My.Settings.Sprache = "english" And cbQualityRecord.Text = "720p" Then
                My.Settings.QualityRecordSelectedIndex = 7
            End If

            If My.Settings.Sprache = "deutsch" And cbQualityRecord.Text = "480p" Or My.Settings.Sprache = "english" And cbQualityRecord.Text = "480p" Then
                My.Settings.QualityRecordSelectedIndex = 8
            End If

            If My.Settings.Sprache = "deutsch" And cbQualityRecord.Text = "360p" Or My.Settings.Sprache = "english" And cbQualityRecord.Text = "360p" Then
                My.Settings.QualityRecordSelectedIndex = 9
            End If

            'Youtube-DL Settings
            If cbYoutubeDLQualityRecord.Text = "-x" Then

                ' Each exact youtube-dl option string maps to a fixed index from 0 to 8. If
                ' nothing matches, YTdlSelectedIndex keeps its stored value until the catch-all
                ' below.
                My.Settings.YTdlSelectedIndex = 0

            End If

            If cbYoutubeDLQualityRecord.Text = "-f best" Then

                My.Settings.YTdlSelectedIndex = 1

            End If

            If cbYoutubeDLQualityRecord.Text = "-f bestvideo+bestaudio" Then

                My.Settings.YTdlSelectedIndex = 2

            End If

            If cbYoutubeDLQualityRecord.Text = "-f bestvideo -x" Then

                My.Settings.YTdlSelectedIndex = 3

            End If

            If cbYoutubeDLQualityRecord.Text = "-f bestaudio -x" Then

                My.Settings.YTdlSelectedIndex = 4

            End If

            If cbYoutubeDLQualityRecord.Text = "-f mp4" Then

                My.Settings.YTdlSelectedIndex = 5

            End If

            If cbYoutubeDLQualityRecord.Text = "-f 137+140" Then

                My.Settings.YTdlSelectedIndex = 6

            End If

            If cbYoutubeDLQualityRecord.Text = "-f bestvideo[ext=mp4]+bestaudio[ext=m4a]/mp4" Then

                My.Settings.YTdlSelectedIndex = 7

            End If

            If cbYoutubeDLQualityRecord.Text = "-f bestvideo+bestaudio[ext=m4a]/bestvideo+bestaudio/best" Then

                My.Settings.YTdlSelectedIndex = 8

            End If

            ' This list mirrors the nine strings tested above plus the empty string. Any other
            ' text is treated as a user-defined option.
            If cbYoutubeDLQualityRecord.Text = "-x" Or
               cbYoutubeDLQualityRecord.Text = "-f best" Or
               cbYoutubeDLQualityRecord.Text = "-f bestvideo+bestaudio" Or
               cbYoutubeDLQualityRecord.Text = "-f bestvideo -x" Or
               cbYoutubeDLQualityRecord.Text = "-f bestaudio -x" Or
               cbYoutubeDLQualityRecord.Text = "-f mp4" Or
               cbYoutubeDLQualityRecord.Text = "-f 137+140" Or
               cbYoutubeDLQualityRecord.Text = "-f bestvideo[ext=mp4]+bestaudio[ext=m4a]/mp4" Or
               cbYoutubeDLQualityRecord.Text = "-f bestvideo+bestaudio[ext=m4a]/bestvideo+bestaudio/best" Or
               cbYoutubeDLQualityRecord.Text = "" Then
            Else
                My.Settings.OwnYTdlResolution = cbYoutubeDLQualityRecord.Text
                ' Index 9 marks a custom entry, and the text itself is kept in OwnYTdlResolution
                ' so the box can be refilled with it.
                My.Settings.YTdlSelectedIndex = 9
            End If

            ' The raw text, tags included, is stored, not the cleaned cbKanalRecord.
            My.Settings.lastRecord = cbRecordName.Text
            qualityRecord = cbQualityRecord.Text
            ' Both stamps avoid characters that are not allowed in file names. English switches to
            ' the month-first form. Any other language setting keeps the day-first form.
            dateStamp = Format(Date.Now, "dd_MM_yyyy__HH-mm-ss")
            usDateStamp = Format(Date.Now, "MM_dd_yyyy__HH-mm-ss")

            If My.Settings.Sprache = "english" Then
                dateStamp = usDateStamp
            End If

            If My.Settings.Sprache = "deutsch" Then
                dateStamp = dateStamp
            End If


            recLocation = cbRecordLocation.Text

            tbOwnRecordName = tbOwnRecordFileName.Text

            'Fälle für Leerzeichen und solche Späße werden abgefangen
            tbOwnRecordName = tbOwnRecordName.Replace(" ", "_")
            ' Each character that Windows forbids in file names, plus the space, becomes an
            ' underscore. For example, "My Show: Part 1?" becomes "My_Show__Part_1_".
            tbOwnRecordName = tbOwnRecordName.Replace("/", "_")
            tbOwnRecordName = tbOwnRecordName.Replace("\", "_")
            tbOwnRecordName = tbOwnRecordName.Replace(":", "_")
            tbOwnRecordName = tbOwnRecordName.Replace("*", "_")
            tbOwnRecordName = tbOwnRecordName.Replace("?", "_")
            tbOwnRecordName = tbOwnRecordName.Replace("""", "_")
            tbOwnRecordName = tbOwnRecordName.Replace("<", "_")
            tbOwnRecordName = tbOwnRecordName.Replace(">", "_")
            tbOwnRecordName = tbOwnRecordName.Replace("|", "_")

            ' The empty check runs on the cleaned text. Only a checked box saves the name, so an
            ' unchecked box records as My_Record while the stored custom name is left alone.
            If tbOwnRecordName = String.Empty Then
                tbOwnRecordName = "My_Record"
            End If

            If ckBoxOwnRecordFileName.Checked = False Then
                tbOwnRecordName = "My_Record"
            End If

            If ckBoxOwnRecordFileName.Checked = True Then
                My.Settings.OwnRecordFileName = tbOwnRecordName
            End If


            If recLocation = "Dailymotion" Then
                recLocation = "https://www.dailymotion.com/video/"

            End If

            If recLocation = "Gaming.Youtube" Then
                recLocation = "https://gaming.youtube.com/watch?v="

            End If

            If recLocation = "Smashcast" Then
                recLocation = "https://www.hitbox.tv/"

            End If

            If recLocation = "Twitch" Then
                recLocation = "https://www.twitch.tv/"

            End If

            If recLocation = "Youtube" Then
                recLocation = "https://www.youtube.com/watch?v="

            End If

            If recLocation = "MLG.tv" Then
                recLocation = "http://tv.majorleaguegaming.com/channel/"

            End If

            ' With a custom source, the prefix is cleared and the entry is used unchanged, so it
            ' must already be a full URL.
            If ckBoxCustomSourceRecord.Checked = True Then
                recLocation = ""

            End If


            If ckBoxCustomSourceRecord.Checked = True Then

                cbKanalRecord = cbKanalRecord

            Else

                cbKanalRecord = cbKanalRecord.Replace("https://www.youtube.com/watch?v=", "")
                cbKanalRecord = cbKanalRecord.Replace("http://www.youtube.com/watch?v=", "")
                cbKanalRecord = cbKanalRecord.Replace("&feature=em-uploademail", "")

                Dim aryWords As String()
                ' This matches a YouTube attribution link from "http" up to the encoded "v=".
                ' Removing that match leaves the video ID.
                regexPat = "(http(.*)://www.youtube.com\/attribution_link\?a=(.*)&u=/watch%3Fv%3D\.?)"
                aryWords = New String() {cbKanalRecord}


                ' The array holds only the one entry. A link such as
                ' ".../attribution_link?a=X&u=/watch%3Fv%3Dabc%26feature%3Dem-uploademail" first
                ' loses its encoded feature suffix and then its prefix, which leaves "abc".
                For Each wrd As String In aryWords

                    Dim strWordTemp As String = wrd
                    strWordTemp = strWordTemp.Replace("%26feature%3Dem-uploademail", "")

                    cbKanalRecord = System.Text.RegularExpressions.Regex.Replace(strWordTemp, regexPat, String.Empty)

                Next

            End If

            'Qualitätsrückgabe verändern (für Livestreamer)
            If qualityRecord = "gering" Then
                ' The German and English quality words are turned into Livestreamer quality names:
                ' gering/low to worst, mittel/medium to medium, hoch/high to high, and sehr
                ' hoch/very high to best. An empty choice becomes "source". The resolution names
                ' and any other text pass through unchanged.
                qualityRecord = "worst"
            End If

            If qualityRecord = "mittel" Then
                qualityRecord = "medium"
            End If

            If qualityRecord = "hoch" Then
                qualityRecord = "high"
            End If

            If qualityRecord = "sehr hoch" Then
                qualityRecord = "best"
            End If

            If qualityRecord = "audio" Then
                qualityRecord = "audio"
            End If

            If qualityRecord = "" Then
                qualityRecord = "source"
            End If

            If qualityRecord = "low" Then
                qualityRecord = "worst"
            End If

            If qualityRecord = "medium" Then
                qualityRecord = "medium"
            End If

            If qualityRecord = "high" Then
                qualityRecord = "high"
            End If

            If qualityRecord = "very high" Then
                qualityRecord = "best"
            End If

            If qualityRecord = "audio" Then
                qualityRecord = "audio"
            End If

            If qualityRecord = "" Then
                qualityRecord = "source"
            End If

            If qualityRecord = "1080p60" Then
                qualityRecord = "1080p60"
            End If

            If qualityRecord = "720p60" Then
                qualityRecord = "720p60"
            End If

            If qualityRecord = "1080p" Then
                qualityRecord = "1080p"
            End If

            If qualityRecord = "720p" Then
                qualityRecord = "720p"
            End If

            If qualityRecord = "480p" Then
                qualityRecord = "480p"
            End If

            If qualityRecord = "360p" Then
                qualityRecord = "360p"
            End If

            ' Any quality name that contains "audio" records to .mp3, and everything else to .avi.
            ' Only the Livestreamer path uses this extension.
            If qualityRecord Like "*" & "audio" & "*" Then
                FileFormat = ".mp3"
            Else
                FileFormat = ".avi"
            End If


            ' youtube-dl names its own files with its title_id template, so the custom name, date
            ' stamp and quality mapping above are not used on this path.
            If ckBoxUseYoutubeDL.Checked = True Then

                Dim strYoutubeDL As String
                Dim strRecordPath As String
                Dim strQuality As String

                ' Both the program path and the download folder come from config.ini through
                ' INI_ReadValueFromFile, with the matching settings textbox passed in as well.
                strYoutubeDL = INI_ReadValueFromFile("Youtube-DL", "youtube-dl",
                                                     tbYoutubeDLPath.Text, ".\config.ini")

                strRecordPath = INI_ReadValueFromFile("RecordPath", "path",
                                                      tbSaveRecordPath.Text, ".\config.ini")

                strQuality = cbYoutubeDLQualityRecord.Text

                Try

                    ' An empty option box sends no format option, and the target is the prefix
                    ' joined directly to the cleaned ID.
                    If strQuality = String.Empty Then

                        ' The record path is joined directly to the template, so it must end with
                        ' a separator. The program and the template are quoted, so a space in
                        ' either stays inside its argument. Shell does not wait for the download,
                        ' and the -1 timeout only matters when waiting.
                        Shell(QuoteArgument(strYoutubeDL) & "  --output " & QuoteArgument(strRecordPath & "%(title)s_%(id)s.%(ext)s") & " " & recLocation & cbKanalRecord, AppWinStyle.NormalFocus, False, -1)

                    Else

                        ' The option text is inserted unquoted, so a multi-part entry such as "-f
                        ' bestvideo -x" arrives as separate arguments.
                        Shell(QuoteArgument(strYoutubeDL) & " " & strQuality & " --output " & QuoteArgument(strRecordPath & "%(title)s_%(id)s.%(ext)s") & " " & recLocation & cbKanalRecord, AppWinStyle.NormalFocus, False, -1)

                    End If

                Catch ex As System.IO.FileNotFoundException

                    If My.Settings.Sprache = "english" Then
                        MsgBox("The file 'youtube-dl.exe' could not be found!" & vbNewLine & vbNewLine &
                               "Please check settings.",
                               vbInformation, "Error")

                    Else
                        MsgBox("Die Datei 'youtube-dl.exe' konnte nicht gefunden werden!" & vbNewLine & vbNewLine &
                               "Bitte Einstellungen überprüfen.",
                               vbInformation, "Fehler")

                    End If

                End Try

            Else

                ' On this path, the custom file name, date stamp and quality name all go into the
                ' Livestreamer command line.
                Dim strLivestreamer As String
                Dim strLivestreamerrc As String
                Dim strRecordPath As String
                Dim ProcessID As Int32

                strLivestreamer = INI_ReadValueFromFile("Livestreamer", "livestreamer",
                                                        tbLivestreamerPath.Text, ".\config.ini")

                strRecordPath = INI_ReadValueFromFile("RecordPath", "path",
                                                      tbSaveRecordPath.Text, ".\config.ini")

                strLivestreamerrc = My.Settings.livestreamerrc

                'Prevent Windows-Error
                Dim rand As New Random
                Dim recordNumber As Integer
                ' Random.Next excludes its upper bound, so the number ranges from 10 to 99. It
                ' follows "#" in the file name, so two recordings started in the same second
                ' usually get different names.
                recordNumber = rand.Next(10, 100)


                Try

                    Dim Process1 As New Process()

                    Process1.StartInfo.FileName = strLivestreamer
                    ' strLivestreamerrc holds extra options from settings and is placed directly
                    ' before the URL with no separator of its own. When it is not empty, it needs its
                    ' own trailing space.
                    Process1.StartInfo.Arguments = " --config xstreamloaderrc " & strLivestreamerrc & recLocation & cbKanalRecord & " " & qualityRecord & " -o " & QuoteArgument(strRecordPath & tbOwnRecordName & "_" & dateStamp & "#" & recordNumber & FileFormat) & " -f"
                    Process1.StartInfo.WorkingDirectory = ""
                    Process1.Start()
                    ' The ID is read before Dispose. Dispose only releases this Process object,
                    ' and the started program keeps running. The stored ID is what lets the stop
                    ' button find it later.
                    ProcessID = Process1.Id
                    My.Settings.ManualRecordPID = ProcessID
                    Process1.Dispose()

                Catch ex As Exception When TypeOf ex Is System.ComponentModel.Win32Exception OrElse TypeOf ex Is InvalidOperationException

                    If My.Settings.Sprache = "english" Then
                        MsgBox("The file 'livestreamer.exe' or 'streamlink.exe' could not be found!" & vbNewLine & vbNewLine &
                               "Please check settings.",
                               vbInformation, "Error")

                    Else
                        MsgBox("Die Datei 'livestreamer.exe' oder 'streamlink.exe' konnte nicht gefunden werden!" & vbNewLine & vbNewLine &
                               "Bitte Einstellungen überprüfen.",
                               vbInformation, "Fehler")

                    End If

                End Try


            End If

        End If


        ' The list file is looked up only in the application folder, not in the record path.
        If ckBoxUrlFile.Checked = True Then

            ' The list file is checked for in the application folder, and youtube-dl receives it
            ' from there.
            If IO.File.Exists(Application.StartupPath & "\dl-urls.txt") = True Then

                Dim strYoutubeDL As String
                Dim strRecordPath As String
                Dim strQuality As String

                strYoutubeDL = INI_ReadValueFromFile("Youtube-DL", "youtube-dl",
                                                     tbYoutubeDLPath.Text, ".\config.ini")

                strRecordPath = INI_ReadValueFromFile("RecordPath", "path",
                                                      tbSaveRecordPath.Text, ".\config.ini")

                strQuality = cbYoutubeDLQualityRecord.Text

                Try

                    If strQuality = String.Empty Then

                        ' The full path of the list file is quoted, so a space in the application
                        ' folder stays inside the -a argument. No source prefix or channel is
                        ' added, because the URLs come from the file.
                        Shell(QuoteArgument(strYoutubeDL) & " -a " & QuoteArgument(IO.Path.Combine(Application.StartupPath, "dl-urls.txt")) & "  --output " & QuoteArgument(strRecordPath & "%(title)s_%(id)s.%(ext)s") & " ", AppWinStyle.NormalFocus, False, -1)

                    Else

                        Shell(QuoteArgument(strYoutubeDL) & " -a " & QuoteArgument(IO.Path.Combine(Application.StartupPath, "dl-urls.txt")) & " " & strQuality & " --output " & QuoteArgument(strRecordPath & "%(title)s_%(id)s.%(ext)s") & " ", AppWinStyle.NormalFocus, False, -1)

                    End If


                Catch ex As System.IO.FileNotFoundException

                    If My.Settings.Sprache = "english" Then
                        MsgBox("The file 'youtube-dl.exe' could not be found!" & vbNewLine & vbNewLine &
                               "Please check settings.",
                               vbInformation, "Error")

                    Else
                        MsgBox("Die Datei 'youtube-dl.exe' konnte nicht gefunden werden!" & vbNewLine & vbNewLine &
                               "Bitte Einstellungen überprüfen.",
                               vbInformation, "Fehler")

                    End If

                End Try


            Else
                ' When the list file is missing, nothing is started and only this message is
                ' shown.
                If My.Settings.Sprache = "english" Then
                    MsgBox("The file 'dl-urls.txt' could not be found!" & vbNewLine & vbNewLine &
                           "Please create it in mainfolder.",
                           vbInformation, "Error")

                Else
                    MsgBox("Die Datei 'dl-urls.txt' konnte nicht gefunden werden!" & vbNewLine & vbNewLine &
                            "Bitte Datei im Hauptordner erstellen.",
                            vbInformation, "Fehler")

                End If

            End If


        End If

    End Sub

    ''' <summary>
    ''' Asks the Livestreamer process whose ID was stored by the start handler to close its main
    ''' window. If that ID no longer names a running process, GetProcessById throws, and the empty
    ''' Catch turns the click into a silent no-op.
    ''' </summary>
    Private Sub btnStopRecord_Click(sender As Object, e As EventArgs) Handles btnStopRecord.Click

        Try

            Dim proc As Process
            Dim processId As Integer = My.Settings.ManualRecordPID
            proc = Process.GetProcessById(processId)

            proc.CloseMainWindow()

        Catch

        End Try

    End Sub

    ''' <summary>
    ''' Requests a close of each process named youtube-dl, checking both spellings. CloseMainWindow
    ''' asks the window to close but does not force it.
    ''' </summary>
    Private Sub btnStopRecordYoutubeDL_Click(sender As Object, e As EventArgs)

        For Each p As Process In Process.GetProcessesByName("youtube-dl")
            p.CloseMainWindow()
        Next

        For Each p As Process In Process.GetProcessesByName("Youtube-dl")
            p.CloseMainWindow()
        Next

    End Sub

    ''' <summary>
    ''' Chat is switched off and unchecked for Dailymotion, Youtube, MLG.tv or a custom source. For
    ''' the other sources it is only enabled again and left unchecked, so the user has to tick it
    ''' again.
    ''' </summary>
    Private Sub cbStreamLocation_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbStreamLocation.SelectedIndexChanged

        Dim location As String
        location = cbStreamLocation.Text

        If location = "Dailymotion" Or location = "Youtube" Or location = "MLG.tv" Or ckBoxCustomSourceStream.Checked = True Then
            ckBoxChat.Enabled = False
            ckBoxChat.Checked = False
        Else
            ckBoxChat.Enabled = True

        End If

    End Sub

End Class
