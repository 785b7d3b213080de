' Schedules one recording of a stream between a start and an end time, held as strings in
' My.Settings. The save button copies the form's date, time, ID, platform, quality and file name
' fields into those settings. On each tick the form's timer switches that button on or off,
' mirrors the stored schedule into read-only boxes, and compares the stored parts with the clock
' to call StartAufnahmeStreamlink and later StopAufnahmeStreamlink. The start launches the
' configured executable and keeps its process id in My.Settings.ScheduleRecordPID, which the stop
' uses to find the process and ask it to close. The delete button empties every schedule setting,
' so neither time check can match again.
Option Explicit On

Imports System.Text
Imports System.Threading
Imports System.Security.Cryptography
Imports System.Diagnostics

Imports System.IO.Compression
Imports System.Text.RegularExpressions

Imports System.ComponentModel
Imports System.Windows.Forms

Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form



    '#########################################################################################
    ' TAB AUFNAHMEN 
    '#########################################################################################


    '#########################################################################################
    ' TIMER TICK
    '#########################################################################################
    Private Sub tmrAufnahme_Tick(sender As System.Object, e As System.EventArgs) Handles tmrAufnahme.Tick

        ' Updated on every tick, so the clock label changes at the timer's interval.
        Me.lblDatumZeit.Text = Format(Now(), "dd.MM.yyyy HH:mm:ss")


        ' These are string comparisons, not numeric ones: "31" passes, but "5" sorts after "32"
        ' and disables the save button. A single digit that passes is saved with a leading zero,
        ' which the start check in the tick needs.
        If (tbRecordTag.Text) >= "32" Or (tbRecordTag.Text) = String.Empty Or (tbRecordTagEnde.Text) >= "32" Or (tbRecordTagEnde.Text) = String.Empty Or
            (tbRecordMonat.Text) >= "13" Or (tbRecordMonat.Text) = String.Empty Or (tbRecordMonatEnde.Text) >= "13" Or (tbRecordMonatEnde.Text) = String.Empty Or
            (tbRecordJahr.Text) = String.Empty Or (tbRecordStunde.Text) >= "24" Or (tbRecordStunde.Text) = String.Empty Or (tbRecordStundeEnde.Text) >= "24" Or (tbRecordStundeEnde.Text) = String.Empty Or (tbRecordMinute.Text) >= "60" Or (tbRecordMinute.Text) = String.Empty Or
            (tbRecordMinuteEnde.Text) >= "60" Or (tbRecordMinuteEnde.Text) = String.Empty Or (cbAufnahmeID.Text) = String.Empty Or (cbAufnahmePlattform.Text) = String.Empty Or (cbQualityAufnahme.Text) = String.Empty Then

            ' The start year is tested only for being empty, and the end year is not tested, so
            ' any typed year lets the button turn on.
            btnAufnahmeSpeichern.Enabled = False
        Else
            btnAufnahmeSpeichern.Enabled = True
        End If

        ' An empty stored day is taken to mean that no schedule is saved, and the display boxes
        ' are blanked.
        If My.Settings.AufnahmeTag = String.Empty Then

            tbAufnahmeDatum.Text = ""
            tbAufnahmeID.Text = ""
            tbAufnahmePlattform.Text = ""
            tbAufnahmeQualität.Text = ""

        Else

            ' Shown as "DD.MM.YYYY HH:mm - DD.MM.YYYY HH:mm" from the padded parts stored by the
            ' save button. The seconds are not shown.
            tbAufnahmeDatum.Text = My.Settings.AufnahmeTag & "." & My.Settings.AufnahmeMonat & "." & My.Settings.AufnahmeJahr & " " & My.Settings.AufnahmeStunde & ":" & My.Settings.AufnahmeMinute & " - " & My.Settings.AufnahmeTagEnde & "." & My.Settings.AufnahmeMonatEnde & "." & My.Settings.AufnahmeJahrEnde & " " & My.Settings.AufnahmeStundeEnde & ":" & My.Settings.AufnahmeMinuteEnde

            tbAufnahmeID.Text = My.Settings.AufnahmeID
            tbAufnahmePlattform.Text = My.Settings.AufnahmePlattform
            tbAufnahmeQualität.Text = My.Settings.AufnahmeQualität

        End If

        ' The start fires when every stored part down to the minute equals the current time
        ' formatted with two digits, at the first tick from the stored second on. The second is
        ' then cleared, so further ticks in that minute start no other recorder; the stop works
        ' the same way.
        If My.Settings.AufnahmeTag = Format(Now(), "dd") And My.Settings.AufnahmeMonat = Format(Now(), "MM") And My.Settings.AufnahmeJahr = Format(Now(), "yyyy") And My.Settings.AufnahmeStunde = Format(Now(), "HH") And My.Settings.AufnahmeMinute = Format(Now(), "mm") And My.Settings.AufnahmeSekunde <> "" And My.Settings.AufnahmeSekunde <= Format(Now(), "ss") Then
           ' The second is cleared before the call. If StartAufnahmeStreamlink fails and shows its
           ' message, later ticks do not try again.
           My.Settings.AufnahmeSekunde = ""
           StartAufnahmeStreamlink()
           
        End If
        ' The save button stores "01" as the end second, so the stop needs a tick at or after
        ' second 01 of the end minute. With an end minute of 16:00, for example, a tick at
        ' 16:00:00 fails ("01" <= "00" is false) and a tick at 16:00:01 stops. If no tick falls
        ' inside that minute, nothing stops.
        If My.Settings.AufnahmeTagEnde = Format(Now(), "dd") And My.Settings.AufnahmeMonatEnde = Format(Now(), "MM") And My.Settings.AufnahmeJahrEnde = Format(Now(), "yyyy") And My.Settings.AufnahmeStundeEnde = Format(Now(), "HH") And My.Settings.AufnahmeMinuteEnde = Format(Now(), "mm") And My.Settings.AufnahmeSekundeEnde <> "" And My.Settings.AufnahmeSekundeEnde <= Format(Now(), "ss") Then
            My.Settings.AufnahmeSekundeEnde = ""
            StopAufnahmeStreamlink()
        End If


    End Sub


    '#########################################################################################
    ' BUTTON Aufnahmen SPEICHERN
    '#########################################################################################
    Private Sub btnAufnahmeSpeichern_Click(sender As System.Object, e As System.EventArgs) Handles btnAufnahmeSpeichern.Click

        ' START TIME
        My.Settings.AufnahmeTag = tbRecordTag.Text.PadLeft(2, "0"c)
        ' PadLeft turns "5" into "05" to match Format(Now(), "MM") in the tick. Text that is
        ' already two characters long stays as it is.
        My.Settings.AufnahmeMonat = tbRecordMonat.Text.PadLeft(2, "0"c)
        ' The year is not padded and is compared with the four-digit "yyyy" format, so a year with
        ' fewer than four digits never matches.
        My.Settings.AufnahmeJahr = tbRecordJahr.Text
        My.Settings.AufnahmeStunde = tbRecordStunde.Text.PadLeft(2, "0"c)
        My.Settings.AufnahmeMinute = tbRecordMinute.Text.PadLeft(2, "0"c)
        ' "00" is less than or equal to every two-digit second, so the start fires on the first
        ' tick inside the start minute.
        My.Settings.AufnahmeSekunde = "00"

        'ID replace
        Dim strReplace As String = cbAufnahmeID.Text.Replace(" ", "")
        strReplace = Trim(strReplace)
        ' Removing all spaces lets the ID be appended directly to the platform prefix in the
        ' launch arguments without splitting them.
        My.Settings.AufnahmeID = strReplace

        My.Settings.AufnahmePlattform = cbAufnahmePlattform.Text
        My.Settings.AufnahmeQualität = cbQualityAufnahme.Text


        'replace all not good character for filename
        Dim strRecordFileName As String = tbOwnRecordFileName.Text

        ' Spaces are replaced too. The other characters are not allowed in Windows file names.
        strRecordFileName = strRecordFileName.Replace(" ", "_")
        strRecordFileName = strRecordFileName.Replace("/", "_")
        strRecordFileName = strRecordFileName.Replace("\", "_")
        strRecordFileName = strRecordFileName.Replace(":", "_")
        strRecordFileName = strRecordFileName.Replace("*", "_")
        strRecordFileName = strRecordFileName.Replace("?", "_")
        strRecordFileName = strRecordFileName.Replace("""", "_")
        strRecordFileName = strRecordFileName.Replace("<", "_")
        strRecordFileName = strRecordFileName.Replace(">", "_")
        strRecordFileName = strRecordFileName.Replace("|", "_")

        ' The name becomes the first part of the output file, ahead of the date stamp and the
        ' random number.
        If ckBoxOwnRecordFileName.Checked = False Or strRecordFileName = String.Empty Then
            strRecordFileName = "My_Record"
        End If

        ' The name is only stored here and is read when StartAufnahmeStreamlink runs, not at save
        ' time.
        My.Settings.OwnRecordFileNameGeplanteAufnahme = strRecordFileName

        ' With ckBoxGeplanteAufnahme checked, the platform stored a few lines above is overwritten
        ' by the "other source" label of the current language. StartAufnahmeStreamlink then uses
        ' the ID as the whole URL. With any language other than these two, the Else keeps the
        ' combo box text even when the box is checked.
        If My.Settings.Sprache = "english" And ckBoxGeplanteAufnahme.Checked = True Then

            My.Settings.AufnahmePlattform = "Other source.."

        ElseIf My.Settings.Sprache = "deutsch" And ckBoxGeplanteAufnahme.Checked = True Then

            My.Settings.AufnahmePlattform = "andere Quelle.."

        Else
            My.Settings.AufnahmePlattform = cbAufnahmePlattform.Text
        End If

        ' END TIME
        My.Settings.AufnahmeTagEnde = tbRecordTagEnde.Text.PadLeft(2, "0"c)
        My.Settings.AufnahmeMonatEnde = tbRecordMonatEnde.Text.PadLeft(2, "0"c)
        My.Settings.AufnahmeJahrEnde = tbRecordJahrEnde.Text
        My.Settings.AufnahmeStundeEnde = tbRecordStundeEnde.Text.PadLeft(2, "0"c)
        My.Settings.AufnahmeMinuteEnde = tbRecordMinuteEnde.Text.PadLeft(2, "0"c)
        ' "01" puts the stop one second after the start's "00". When start and end fall in the
        ' same minute, the start therefore fires first on that minute's first tick.
        My.Settings.AufnahmeSekundeEnde = "01"

    End Sub

    '#########################################################################################
    ' BUTTON Aufnahmen LÖSCHEN
    '#########################################################################################
    Private Sub btnAufnahmeLöschen_Click(sender As System.Object, e As System.EventArgs) Handles btnAufnahmeLöschen.Click

        tbAufnahmeDatum.Clear()
        tbAufnahmeID.Clear()
        tbAufnahmePlattform.Clear()
        tbAufnahmeQualität.Clear()
        tbAufnahmeDatum.Clear()

        ' Emptying the stored day makes the next tick blank the display boxes. The empty seconds
        ' keep both time checks from firing. A recording that is already running is not stopped,
        ' and ScheduleRecordPID is kept.
        My.Settings.AufnahmeTag = ""
        My.Settings.AufnahmeMonat = ""
        My.Settings.AufnahmeJahr = ""
        My.Settings.AufnahmeStunde = ""
        My.Settings.AufnahmeMinute = ""
        My.Settings.AufnahmeSekunde = ""

        My.Settings.AufnahmeTagEnde = ""
        My.Settings.AufnahmeMonatEnde = ""
        My.Settings.AufnahmeJahrEnde = ""
        My.Settings.AufnahmeStundeEnde = ""
        My.Settings.AufnahmeMinuteEnde = ""
        My.Settings.AufnahmeSekundeEnde = ""

        My.Settings.AufnahmeID = ""
        My.Settings.AufnahmePlattform = ""
        My.Settings.AufnahmeQualität = ""
        My.Settings.OwnRecordFileNameGeplanteAufnahme = ""

        
    End Sub


    '#########################################################################################
    ' TEXTBOXEN DIE NUR ZAHLEN ZULASSEN
    '#########################################################################################
    Private Sub tbRecordTag_KeyDown(ByVal sender As Object, ByVal e As _
      System.Windows.Forms.KeyEventArgs) Handles tbRecordTag.KeyDown
        ' Only the digits of the top row and the numpad, Backspace and the numpad decimal key
        ' pass. The handlers below follow the same rule.
        Select Case e.KeyCode

            Case Keys.D0 To Keys.D9, Keys.Back, Keys.NumPad0 To Keys.NumPad9, _
                 Keys.Decimal ' enable this keys

            Case Else
                ' Setting SuppressKeyPress also stops the KeyPress event, so the character never
                ' reaches the box. Text pasted through the context menu raises no KeyDown and is
                ' not filtered.
                e.SuppressKeyPress = True  ' block or disable this key 
        End Select
    End Sub

    Private Sub tbRecordMonat_KeyDown(ByVal sender As Object, ByVal e As _
  System.Windows.Forms.KeyEventArgs) Handles tbRecordMonat.KeyDown
        Select Case e.KeyCode

            Case Keys.D0 To Keys.D9, Keys.Back, Keys.NumPad0 To Keys.NumPad9, _
                 Keys.Decimal ' enable this keys

            Case Else
                e.SuppressKeyPress = True  ' block or disable this key 
        End Select
    End Sub

    Private Sub tbRecordJahr_KeyDown(ByVal sender As Object, ByVal e As _
    System.Windows.Forms.KeyEventArgs) Handles tbRecordJahr.KeyDown
        Select Case e.KeyCode

            Case Keys.D0 To Keys.D9, Keys.Back, Keys.NumPad0 To Keys.NumPad9, _
                 Keys.Decimal ' enable this keys

            Case Else
                e.SuppressKeyPress = True  ' block or disable this key 
        End Select
    End Sub


    Private Sub tbRecordStunde_KeyDown(ByVal sender As Object, ByVal e As _
      System.Windows.Forms.KeyEventArgs) Handles tbRecordStunde.KeyDown
        Select Case e.KeyCode

            Case Keys.D0 To Keys.D9, Keys.Back, Keys.NumPad0 To Keys.NumPad9, _
                 Keys.Decimal ' enable this keys

            Case Else
                e.SuppressKeyPress = True  ' block or disable this key 
        End Select
    End Sub

    Private Sub tbRecordMinute_KeyDown(ByVal sender As Object, ByVal e As _
  System.Windows.Forms.KeyEventArgs) Handles tbRecordMinute.KeyDown
        Select Case e.KeyCode

            Case Keys.D0 To Keys.D9, Keys.Back, Keys.NumPad0 To Keys.NumPad9, _
                 Keys.Decimal ' enable this keys

            Case Else
                e.SuppressKeyPress = True  ' block or disable this key 
        End Select
    End Sub



    Private Sub tbRecordTagEnde_KeyDown(ByVal sender As Object, ByVal e As _
      System.Windows.Forms.KeyEventArgs) Handles tbRecordTagEnde.KeyDown
        Select Case e.KeyCode

            Case Keys.D0 To Keys.D9, Keys.Back, Keys.NumPad0 To Keys.NumPad9, _
                 Keys.Decimal ' enable this keys

            Case Else
                e.SuppressKeyPress = True  ' block or disable this key 
        End Select
    End Sub

    Private Sub tbRecordMonatEnde_KeyDown(ByVal sender As Object, ByVal e As _
  System.Windows.Forms.KeyEventArgs) Handles tbRecordMonatEnde.KeyDown
        Select Case e.KeyCode

            Case Keys.D0 To Keys.D9, Keys.Back, Keys.NumPad0 To Keys.NumPad9, _
                 Keys.Decimal ' enable this keys

            Case Else
                e.SuppressKeyPress = True  ' block or disable this key 
        End Select
    End Sub

    Private Sub tbRecordJahrEnde_KeyDown(ByVal sender As Object, ByVal e As _
 System.Windows.Forms.KeyEventArgs) Handles tbRecordJahrEnde.KeyDown
        Select Case e.KeyCode

            Case Keys.D0 To Keys.D9, Keys.Back, Keys.NumPad0 To Keys.NumPad9, _
                 Keys.Decimal ' enable this keys

            Case Else
                e.SuppressKeyPress = True  ' block or disable this key 
        End Select
    End Sub

    Private Sub tbRecordStundeEnde_KeyDown(ByVal sender As Object, ByVal e As _
  System.Windows.Forms.KeyEventArgs) Handles tbRecordStundeEnde.KeyDown
        Select Case e.KeyCode

            Case Keys.D0 To Keys.D9, Keys.Back, Keys.NumPad0 To Keys.NumPad9, _
                 Keys.Decimal ' enable this keys

            Case Else
                e.SuppressKeyPress = True  ' block or disable this key 
        End Select
    End Sub

    Private Sub tbRecordMinuteEnde_KeyDown(ByVal sender As Object, ByVal e As _
    System.Windows.Forms.KeyEventArgs) Handles tbRecordMinuteEnde.KeyDown
        Select Case e.KeyCode

            Case Keys.D0 To Keys.D9, Keys.Back, Keys.NumPad0 To Keys.NumPad9, _
                 Keys.Decimal ' enable this keys

            Case Else
                e.SuppressKeyPress = True  ' block or disable this key 
        End Select
    End Sub


    '#########################################################################################
    ' STARTDATUM IN ENDDATUM ÜBERNEHMEN
    '#########################################################################################
    Private Sub tbRecordTag_Leave(sender As Object, e As System.EventArgs) Handles tbRecordTag.Leave
        ' When a start box loses focus, its value overwrites the matching end box. The end date
        ' therefore defaults to the start date, but an end date typed earlier is replaced. Hour
        ' and minute are not copied.
        tbRecordTagEnde.Text = tbRecordTag.Text
    End Sub
    Private Sub tbRecordMonat_Leave(sender As Object, e As System.EventArgs) Handles tbRecordMonat.Leave
        tbRecordMonatEnde.Text = tbRecordMonat.Text
    End Sub
    Private Sub tbRecordJahr_Leave(sender As Object, e As System.EventArgs) Handles tbRecordJahr.Leave
        tbRecordJahrEnde.Text = tbRecordJahr.Text
    End Sub


    ''' <summary>
    ''' Called from the tick once the start time matches. The whole command line is built from the
    ''' settings as they are at that moment, and the new process id is stored for
    ''' StopAufnahmeStreamlink.
    ''' </summary>
    Public Sub StartAufnahmeStreamlink()

        'remove string between [ ] 
        Dim userid As String = My.Settings.AufnahmeID
        ' Removes a bracketed tag made only of letters, digits, underscores and whitespace;
        ' "streamer[Live24]" becomes "streamer". Brackets holding other characters, such as "-",
        ' stay.
        userid = System.Text.RegularExpressions.Regex.Replace(userid, "\[[\d\w\s]*\]", "", RegexOptions.IgnoreCase)

        Dim plattform As String = My.Settings.AufnahmePlattform
        Dim qualität As String = My.Settings.AufnahmeQualität

        Dim datestampday As String = Format(DateTime.Now, "d_MM_yyyy__HH-mm-ss")
        Dim datestampmonth As String = Format(DateTime.Now, "MM_d_yyyy__HH-mm-ss")

        ' The German and English quality labels are mapped to the names passed to the recorder:
        ' "sehr hoch"/"very high" become best, and "gering"/"low" become worst. "high" and
        ' "medium" map to themselves. Any other text passes through unchanged.
        If qualität = "sehr hoch" Or qualität = "very high" Then

            qualität = "best"

        End If

        If qualität = "hoch" Or qualität = "high" Then

            qualität = "high"

        End If

        If qualität = "mittel" Or qualität = "medium" Then

            qualität = "medium"

        End If

        If qualität = "gering" Or qualität = "low" Then

            qualität = "worst"

        End If

        ' An empty stored quality falls back to best, whatever the checks above did.
        If My.Settings.AufnahmeQualität = String.Empty Then
            qualität = "best"
        End If

        ' English uses a month-first stamp and German a day-first one. Any other language keeps
        ' day-first. At 09:05:03 on day 7 of month 3, the results are "03_7_<year>__09-05-03" and
        ' "7_03_<year>__09-05-03"; the day is not padded.
        If My.Settings.Sprache = "english" Then
            datestampday = datestampmonth
        End If

        If My.Settings.Sprache = "deutsch" Then
            datestampday = datestampday
        End If

        Dim OwnRecordFileName As String = My.Settings.OwnRecordFileNameGeplanteAufnahme

        ' Known platform names become URL prefixes, and the user ID is appended to them in the
        ' arguments. An unmatched name is used as it stands.
        If plattform = "Dailymotion" Then
            plattform = "https://www.dailymotion.com/video/"
        End If

        If plattform = "Gaming.Youtube" Then
            plattform = "https://gaming.youtube.com/watch?v="
        End If

        If plattform = "Smashcast" Then
            plattform = "https://www.hitbox.tv/"
        End If

        If plattform = "Twitch" Then
            plattform = "https://www.twitch.tv/"
        End If

        If plattform = "Youtube" Then
            plattform = "https://www.youtube.com/watch?v="
        End If

        If plattform = "MLG.tv" Then
            plattform = "http://tv.majorleaguegaming.com/channel/"
        End If

        ' For "other source" the ID is the full URL. This must run before the ID is blanked below;
        ' with the order reversed, the URL would be empty.
        If plattform = "Other source.." Or plattform = "andere Quelle.." Then
            plattform = userid
        End If

        ' Blanking the ID stops it from being appended a second time after the URL it became
        ' above.
        If My.Settings.AufnahmePlattform = "Other source.." Or My.Settings.AufnahmePlattform = "andere Quelle.." Then
            userid = ""
        End If

        ' A quality name containing "audio" gives an .mp3 file and anything else an .avi file. The
        ' choice is stored in FileFormat, which the argument line reads.
        If qualität Like "*audio*" Then
            FileFormat = ".mp3"
        Else
            FileFormat = ".avi"
        End If

        ' Both values come from ".\config.ini", a relative path that resolves against the current
        ' working directory of the process, not necessarily the folder of the executable.
        Dim Livestreamer As String = INI_ReadValueFromFile("Livestreamer", "livestreamer", tbLivestreamerPath.Text, ".\config.ini")
        Dim savepath As String = INI_ReadValueFromFile("RecordPath", "path", tbSaveRecordPath.Text, ".\config.ini")
        Dim livestreamerrc As String = My.Settings.livestreamerrc
        Dim getrecordnumber As Integer

        ' Random.Next excludes its upper bound, so the suffix is always 10 to 99. This makes name
        ' clashes between recordings started in the same second less likely, but it does not
        ' prevent them.
        Dim newRandom As New Random()

        ' to rand value between 10 and 99
        getrecordnumber = newRandom.Next(10, 100)

        'create process starts locally

        Dim procRec As New Process

        procRec.StartInfo.FileName = Livestreamer
        ' The arguments are joined without separators. livestreamerrc must be empty or end in a
        ' space, savepath must end in a path separator, and only the output file is quoted. Example:
        ' " --config xstreamloaderrc <platform prefix>name best -o
        ' "<savepath>My_Record_<stamp>#42.avi" -f".
        procRec.StartInfo.Arguments = " --config xstreamloaderrc " & livestreamerrc & plattform & userid & " " & qualität & " -o " & QuoteArgument(savepath & OwnRecordFileName & "_" & datestampday & "#" & getrecordnumber & FileFormat) & " -f"
        ' Left empty, so the started process runs in the current directory of this process.
        procRec.StartInfo.WorkingDirectory = ""

        Dim recordPID As Integer

        Try
            procRec.Start()
            ' Only one id is kept, so a second scheduled start would overwrite it and the stop
            ' would reach only the newer process.
            recordPID = procRec.Id
            My.Settings.ScheduleRecordPID = recordPID
            ' Dispose only releases this Process object; the recording keeps running.
            procRec.Dispose()

        Catch ex As Exception When TypeOf ex Is System.ComponentModel.Win32Exception OrElse TypeOf ex Is InvalidOperationException

            If My.Settings.Sprache = "english" Then
                ' Win32Exception covers an executable that cannot be started, and
                ' InvalidOperationException an empty path. The message names streamlink.exe whatever
                ' path is configured.
                MsgBox("The file 'streamlink.exe' could not be found!" & vbCrLf & vbCrLf & _
                       "Please check settings.", MsgBoxStyle.Information, "Error")
            Else
                MsgBox("Die Datei 'streamlink.exe' konnte nicht gefunden werden!" & vbCrLf & vbCrLf & _
                    "Bitte Einstellungen überprüfen.", MsgBoxStyle.Information, "Fehler")
            End If
            Exit Sub

        End Try

    End Sub

    ''' <summary>
    ''' Called from the tick once the end time matches. It works only through the stored id and has
    ''' no other link to the process started earlier.
    ''' </summary>
    Public Sub StopAufnahmeStreamlink()
        Try

            Dim ScheduleRecordPID As Integer = My.Settings.ScheduleRecordPID
            ' GetProcessById throws when no process has that id, for example when the recording
            ' already ended. The bare Catch then ends the method without a message.
            Dim ScheduleRecordProc As Process = Process.GetProcessById(ScheduleRecordPID)
            ' CloseMainWindow only asks the main window to close and does not kill the process.
            ' Its return value, which reports whether the request was sent, is ignored.
            ScheduleRecordProc.CloseMainWindow()


        Catch
            Exit Sub

        End Try
    End Sub

    ''' <summary>
    ''' Runs when the key or either of the two combo boxes changes. The button is enabled only when
    ''' the key has at least 20 characters and no inner spaces, the stored recorder path is set, and
    ''' the three combo boxes are filled.
    ''' </summary>
    Private Sub tbOnlineCheckKey_TextChanged(sender As Object, e As System.EventArgs) Handles tbOnlineCheckKey.TextChanged, cbQualityAufnahmeOnlineCheck.TextChanged, cbRecordNameOnlineCheck.TextChanged

        Dim Settings_LivestreamerPath As String = My.Settings.Settings_LivestreamerPath
        tbOnlineCheckKey.CharacterCasing = CharacterCasing.Upper
        Dim Key As String = Trim(tbOnlineCheckKey.Text)

        ' The key is trimmed first, so only spaces inside it lead here. In this branch the button
        ' keeps whatever state it had, and for other languages no message appears.
        If InStr(Key, " ") <> 0 Then

            If My.Settings.Sprache = "english" Then

                lblOnlineCheckInfo2.Text = "Key doesn't contain spaces!"
            End If

            If My.Settings.Sprache = "deutsch" Then

                lblOnlineCheckInfo2.Text = "Key enthält keine Leerzeichen!"
            End If
        Else

            ' Len counts the trimmed key, so leading and trailing spaces do not help a short key
            ' reach 20 characters.
            If Len(Key) < 20 Or tbOnlineCheckKey.Text = String.Empty Or InStr(Key, " ") <> 0 Or Settings_LivestreamerPath = String.Empty Or cbRecordNameOnlineCheck.Text = String.Empty Or cbAufnahmePlattformOnlineCheck.Text = String.Empty Or cbQualityAufnahmeOnlineCheck.Text = String.Empty Then
                btnStartOnlineCheck.Enabled = False
            Else
                btnStartOnlineCheck.Enabled = True
            End If
        End If
    End Sub
End Class
