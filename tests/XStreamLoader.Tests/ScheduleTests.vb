Imports X_StreamLoader

''' <summary>The scheduled record: save, start and stop by the one-second timer, remove, input rules.</summary>
Public Class ScheduleTests

    <Fact>
    Public Sub TheTimerStartsThePlannedRecordingAndStopsItAtTheEnd()
        WithForm(Sub(form)
                     Tool("streamlink", keepsRunning:=True)
                     ' Away from the minute's start, which Save's second 00 would match.
                     WaitFor(Function() Date.Now.Second >= 2 AndAlso Date.Now.Second <= 54)
                     Dim start As Date = Date.Now.AddSeconds(2)
                     form.tbRecordTag.Text = start.ToString("dd")
                     form.tbRecordMonat.Text = start.ToString("MM")
                     form.tbRecordJahr.Text = start.ToString("yyyy")
                     form.tbRecordStunde.Text = start.ToString("HH")
                     form.tbRecordMinute.Text = start.ToString("mm")
                     Raise(form, "tbRecordTag_Leave")
                     Raise(form, "tbRecordMonat_Leave")
                     Raise(form, "tbRecordJahr_Leave")
                     Assert.Equal(start.ToString("dd"), form.tbRecordTagEnde.Text)
                     form.tbRecordStundeEnde.Text = start.ToString("HH")
                     form.tbRecordMinuteEnde.Text = start.ToString("mm")
                     form.cbAufnahmeID.Text = "SomeChannel"
                     form.cbAufnahmePlattform.Text = "Twitch"
                     form.cbQualityAufnahme.Text = "very high"
                     Raise(form, "btnAufnahmeSpeichern_Click")
                     Assert.True(WaitFor(Function() form.tbAufnahmeID.Text = "SomeChannel"))
                     Assert.Equal("Twitch", form.tbAufnahmePlattform.Text)
                     Assert.Equal(start.ToString("dd.MM.yyyy HH:mm") & " - " & start.ToString("dd.MM.yyyy HH:mm"), form.tbAufnahmeDatum.Text)

                     ' The plan's start second, which Save sets to 00, is moved to just ahead.
                     Settings.AufnahmeSekunde = start.ToString("ss")
                     Assert.Matches("^--config xstreamloaderrc https://www.twitch.tv/SomeChannel best -o " & Folder & "/records/My_Record_\d\d?_\d\d?_\d{4}__\d\d-\d\d-\d\d#\d\d\.avi -f$", ToolArgs("streamlink"))
                     Dim recorder As Process = Process.GetProcessById(Settings.ScheduleRecordPID)

                     Dim [end] As Date = Date.Now.AddSeconds(2)
                     Settings.AufnahmeMinuteEnde = [end].ToString("mm")
                     Settings.AufnahmeStundeEnde = [end].ToString("HH")
                     Settings.AufnahmeSekundeEnde = [end].ToString("ss")
                     Assert.True(WaitFor(Function() recorder.HasExited))

                     Raise(form, "btnAufnahmeLöschen_Click")
                     Assert.Equal("", Settings.AufnahmeTag)
                     Assert.Equal("", form.tbAufnahmeID.Text)
                 End Sub)
    End Sub

    <Fact>
    Public Sub TheDateBoxesTakeDigitsOnly()
        WithForm(Sub(form)
                     Dim letter As New KeyEventArgs(Keys.A)
                     Raise(form, "tbRecordMinuteEnde_KeyDown", letter)
                     Assert.True(letter.SuppressKeyPress)
                     Dim digit As New KeyEventArgs(Keys.D7)
                     Raise(form, "tbRecordMinuteEnde_KeyDown", digit)
                     Assert.False(digit.SuppressKeyPress)
                 End Sub)
    End Sub

End Class
