' Handles option controls on the form by saving each change to My.Settings and keeping dependent
' controls consistent, and runs a hidden cmd.exe whose output is passed to the UI thread. Several
' check boxes change each other's Checked state, so one click can run through more than one
' handler. StartCMD must run before any output can arrive. Each output line is wrapped in a
' ProcessOutputContext and invoked on the form thread, because the process raises its events on a
' worker thread. The nested context classes carry data into parameterless VoidCallback delegates.
Imports System
Imports System.IO
Imports System.Diagnostics


Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    Private Sub rtbOCRLog_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbOCRLog.TextChanged
        'Sprunk automatisch auf die aktuell letzte Zeile
        rtbOCRLog.ScrollToCaret()

    End Sub


    'OC-Key
    Private Sub ckBoxOnlineCheckFileName_CheckedChanged(sender As Object, e As EventArgs) Handles ckBoxOnlineCheckFileName.CheckedChanged
        ' Checking this box clears chkBoxAutoname, and that box's handler then stores
        ' OnlineCheckAutonaming = False, so a click here never leaves both options on.
        If ckBoxOnlineCheckFileName.Checked = True Then
            My.Settings.OwnOCRRecordFileNameCheckbox = True
            chkBoxAutoname.Checked = False
        Else
            My.Settings.OwnOCRRecordFileNameCheckbox = False
        End If
    End Sub

    Private Sub lblOnlineCheck_z3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblOnlineCheck_z3.LinkClicked
        ' Passing a link to Process.Start opens it through shell execution in the default browser.
        Process.Start("https://www.recorder-home.example/oc-key")
    End Sub


    Private Sub ckBoxUseYoutubeDL_CheckedChanged(sender As Object, e As EventArgs) Handles ckBoxUseYoutubeDL.CheckedChanged
        If ckBoxUseYoutubeDL.Checked = True Then
            My.Settings.Settings_UseYoutubeDL = 1
        End If

        If ckBoxUseYoutubeDL.Checked = False Then
            My.Settings.Settings_UseYoutubeDL = 0
        End If

        ' When checked, the youtube-dl quality list is shown and the normal one hidden, and the
        ' reverse when unchecked, so exactly one quality combo box is visible. The setting is
        ' stored as the integer 1 or 0.
        If ckBoxUseYoutubeDL.Checked = True Then
            My.Settings.Settings_UseYoutubeDL = 1

            cbYoutubeDLQualityRecord.Visible = True
            cbQualityRecord.Visible = False

        Else
            My.Settings.Settings_UseYoutubeDL = 0
            cbYoutubeDLQualityRecord.Visible = False
            cbQualityRecord.Visible = True

        End If

    End Sub


    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        'letz gewähltes Tabcontrol Formmat speichern
        My.Settings.LastOpendTab = TabControl1.SelectedIndex
    End Sub

    Private Sub chkBoxAutoname_CheckedChanged(sender As Object, e As EventArgs) Handles chkBoxAutoname.CheckedChanged
        If chkBoxAutoname.Checked = True Then
            My.Settings.OnlineCheckAutonaming = True
            ' Clearing ckBoxOnlineCheckFileName runs its handler, which stores
            ' OwnOCRRecordFileNameCheckbox = False.
            ckBoxOnlineCheckFileName.Checked = False
        Else
            My.Settings.OnlineCheckAutonaming = False
            ' Unchecking enables ckBoxOnlineCheckFileName and tbOCRFileName again.
            ckBoxOnlineCheckFileName.Enabled = True
            tbOCRFileName.Enabled = True
        End If
    End Sub

    Private Sub ckBoxUrlFile_CheckedChanged(sender As Object, e As EventArgs) Handles ckBoxUrlFile.CheckedChanged
        If ckBoxUrlFile.Checked = True Then
            ' Checking turns custom source and youtube-dl on and locks both, and enables Start
            ' even with no record name. Setting ckBoxUseYoutubeDL.Checked raises its handler,
            ' which swaps in the youtube-dl quality list.
            btnStartRecord.Enabled = True
            ckBoxCustomSourceRecord.Checked = True
            ckBoxCustomSourceRecord.Enabled = False
            ckBoxUseYoutubeDL.Checked = True
            ckBoxUseYoutubeDL.Enabled = False
        Else
            ' When unchecked, both boxes are unlocked but keep their checked state. Start is
            ' enabled only if a record name has been entered, so an empty cbRecordName.Text
            ' disables it.
            If cbRecordName.Text = String.Empty Then
                btnStartRecord.Enabled = False
                ckBoxCustomSourceRecord.Enabled = True
                ckBoxUseYoutubeDL.Enabled = True
            Else
                btnStartRecord.Enabled = True
                ckBoxCustomSourceRecord.Enabled = True
                ckBoxUseYoutubeDL.Enabled = True
            End If

        End If
    End Sub

    Private Sub LinkLabel7_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel7.LinkClicked

        ' When dl-urls.txt is missing from the startup folder, it is created holding a single line
        ' break. The append flag means an existing file is never overwritten.
        If Not System.IO.File.Exists(Application.StartupPath & "\dl-urls.txt") Then
            My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\dl-urls.txt", vbNewLine, True)

        End If

        Dim urlListFile As String
        urlListFile = Application.StartupPath & "\dl-urls.txt"

        Try
            ' Opens the file with the program the shell associates with .txt. Any failure lands in
            ' the Catch, which shows a message in German for every Sprache value other than
            ' english.
            Process.Start(urlListFile)
        Catch ex As Exception

            If My.Settings.Sprache = ("english") Then
                MsgBox("The file 'dl-urls.txt'could not be found!" _
                     & vbNewLine _
                     & vbNewLine _
                     & "Please create it in main folder.", MsgBoxStyle.Information, "Error")
            Else
                MsgBox("Die Datei 'dl-urls.txt' konnte nicht gefunden werden!" _
                & vbNewLine _
                & vbNewLine _
                & "Bitte Datei im Hauptordner erstellen.", MsgBoxStyle.Information, "Fehler")

            End If

        End Try
    End Sub

    ''' <summary>
    ''' A parameterless delegate for Invoke; the data travels in the context object whose method it
    ''' points to.
    ''' </summary>
    Delegate Sub VoidCallback()

    ''' <summary>
    ''' Opens the command shell that the Stream tab's Start writes its command to. Every line the
    ''' shell prints goes to the Command Log on the form's thread.
    ''' </summary>
    Private Sub StartCMD()
        ' The new Process goes into the RecordProcess field, which the Handles clause below
        ' requires to be declared WithEvents, so OutputDataReceived is wired to this instance.
        RecordProcess = New Process()
        RecordProcess.StartInfo.FileName = "cmd.exe"
        RecordProcess.StartInfo.UseShellExecute = False
        RecordProcess.StartInfo.CreateNoWindow = True
        ' Redirecting the streams requires UseShellExecute False. Commands reach the hidden shell
        ' through its standard input.
        RecordProcess.StartInfo.RedirectStandardInput = True
        RecordProcess.StartInfo.RedirectStandardOutput = True
        RecordProcess.Start()
        ' Must follow Start. From here on, each output line raises OutputDataReceived on a worker
        ' thread.
        RecordProcess.BeginOutputReadLine()
    End Sub

    Private Sub RecordProcess_OutputDataReceived(sender As Object, e As DataReceivedEventArgs) Handles RecordProcess.OutputDataReceived
        ' Wraps the event args so the UI-thread callback can read them. Invoke blocks this reader
        ' thread until the line has been appended, which keeps the lines in order.
        Dim context As New ProcessOutputContext()
        context.Owner = Me
        context.ReceivedArgs = e
        Me.Invoke(New VoidCallback(AddressOf context.AppendOutputLine))
    End Sub

    Private Sub AppendRecordingNotActive()
        ' Each of these pairs writes the same message in English and German to rtbOCRLog, ending
        ' with a line break.
        rtbOCRLog.AppendText("Recording not activ. A new check was carried out.." & Environment.NewLine)
    End Sub

    Private Sub AppendRecordingNotActiveGerman()
        rtbOCRLog.AppendText("Aufnahme nicht aktiv. Eine erneute Überprüfung wurde durchgeführt.." & Environment.NewLine)
    End Sub

    Private Sub AppendStreamOfflineLog()
        rtbOCRLog.AppendText("The stream is offline since 6 hours. Online Check was stopped.." & Environment.NewLine)
    End Sub

    Private Sub AppendStreamOfflineLogGerman()
        rtbOCRLog.AppendText("Der Stream ist seit 6 Stunden offline. Online Check wurde beendet.." & Environment.NewLine)
    End Sub

    ''' <summary>
    ''' Carries the form and one output line's event args into a parameterless VoidCallback.
    ''' </summary>
    Friend Class ProcessOutputContext
        Public ReceivedArgs As DataReceivedEventArgs
        Public Owner As Form1

        <DebuggerNonUserCode()>
        Public Sub New()
        End Sub

        <DebuggerNonUserCode()>
        Public Sub New(ByVal other As ProcessOutputContext)
            ' The copy constructor shares the same Owner and ReceivedArgs objects, and a Nothing
            ' argument leaves both fields Nothing.
            If other IsNot Nothing Then
                Owner = other.Owner
                ReceivedArgs = other.ReceivedArgs
            End If
        End Sub

        Public Sub AppendOutputLine()
            ' When the stream ends, Data is Nothing, and VB concatenation treats Nothing as an
            ' empty string, so only a line break is appended.
            Owner.rtbLogWindow.AppendText(ReceivedArgs.Data & Environment.NewLine)
        End Sub
    End Class

    ''' <summary>
    ''' Uses the same pattern as ProcessOutputContext, carrying a record name into the English or
    ''' German "recording active" lines in rtbOCRLog.
    ''' </summary>
    Friend Class RecordingLogContext
        Public RecordName As String
        Public Owner As Form1

        <DebuggerNonUserCode()>
        Public Sub New()
        End Sub

        <DebuggerNonUserCode()>
        Public Sub New(ByVal other As RecordingLogContext)
            If other IsNot Nothing Then
                RecordName = other.RecordName
                Owner = other.Owner
            End If
        End Sub

        Public Sub AppendRecordingActive()
            Owner.rtbOCRLog.AppendText("Recording activ: " & RecordName & Environment.NewLine)
        End Sub

        Public Sub AppendRecordingActiveGerman()
            Owner.rtbOCRLog.AppendText("Aufnahme aktiv: " & RecordName & Environment.NewLine)
        End Sub
    End Class

End Class
