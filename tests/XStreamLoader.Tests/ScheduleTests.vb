Imports X_StreamLoader

''' <summary>The scheduled record: save, start and stop by the one-second timer, remove, input rules.</summary>
Public Class ScheduleTests

    <Fact>
    Public Sub TheTimerStartsThePlannedRecordingOnceAndStopsItAtTheEnd()
        WithForm(Sub(form)
                     ' streamlink keeps running and prints one argument per line. The recorder
                     ' therefore lives until the end time stops it, and its arguments can be
                     ' matched line by line.
                     Tool("streamlink", keepsRunning:=True, lineEach:=True)
                     ' The record folder gets a space in its name, which the -o line must carry
                     ' whole.
                     File.WriteAllText(Path.Combine(Folder, "config.ini"), ConfigIni().Replace("/records/", "/my records/"))
                     ' A plan for this minute, whose second 00, where Save puts the start, has passed.
                     WaitFor(Function() Date.Now.Second >= 2 AndAlso Date.Now.Second <= 54)
                     ' The clock is read only after the wait, with the second between 2 and 54.
                     ' This leaves the start minute several seconds to run, so the typed fields
                     ' still name the current minute while the timer ticks.
                     Dim start As Date = Date.Now
                     Dim planEnd As Date = start.AddMinutes(1)
                     form.tbRecordTag.Text = start.ToString("dd")
                     form.tbRecordMonat.Text = start.ToString("MM")
                     form.tbRecordJahr.Text = start.ToString("yyyy")
                     form.tbRecordStunde.Text = start.ToString("HH")
                     form.tbRecordMinute.Text = start.ToString("mm")
                     ' Leaving the start day, month and year boxes copies them into the end boxes.
                     ' The assert checks this on the day before the end fields are overwritten.
                     Raise(form, "tbRecordTag_Leave")
                     Raise(form, "tbRecordMonat_Leave")
                     Raise(form, "tbRecordJahr_Leave")
                     Assert.Equal(start.ToString("dd"), form.tbRecordTagEnde.Text)
                     form.tbRecordTagEnde.Text = planEnd.ToString("dd")
                     form.tbRecordMonatEnde.Text = planEnd.ToString("MM")
                     form.tbRecordJahrEnde.Text = planEnd.ToString("yyyy")
                     form.tbRecordStundeEnde.Text = planEnd.ToString("HH")
                     form.tbRecordMinuteEnde.Text = planEnd.ToString("mm")
                     form.cbAufnahmeID.Text = "SomeChannel"
                     form.cbAufnahmePlattform.Text = "Twitch"
                     ' "very high" must reach streamlink as "best".
                     form.cbQualityAufnahme.Text = "very high"
                     Raise(form, "btnAufnahmeSpeichern_Click")
                     ' The display boxes are polled, since the plan does not appear in them at
                     ' once.
                     Assert.True(WaitFor(Function() form.tbAufnahmeID.Text = "SomeChannel"))
                     Assert.Equal("Twitch", form.tbAufnahmePlattform.Text)
                     Assert.Equal(start.ToString("dd.MM.yyyy HH:mm") & " - " & planEnd.ToString("dd.MM.yyyy HH:mm"), form.tbAufnahmeDatum.Text)

                     ' By now the timer has started the recorder. \d\d? lets the file name's two
                     ' date parts come with one digit or two.
                     Assert.Matches("^--config\nxstreamloaderrc\nhttps://www.twitch.tv/SomeChannel\nbest\n-o\n" & Folder & "/my records/My_Record_\d\d?_\d\d?_\d{4}__\d\d-\d\d-\d\d#\d\d\.avi\n-f$", ToolArgs("streamlink"))
                     Dim recorder As Process = Process.GetProcessById(Settings.ScheduleRecordPID)
                     ' Another tick in the start minute starts no other recorder.
                     Raise(form, "tmrAufnahme_Tick")
                     ' The PID is unchanged, so the second tick in the start minute launched
                     ' nothing.
                     Assert.Equal(recorder.Id, Settings.ScheduleRecordPID)

                     ' The stored end minute, hour and second are set two seconds ahead. The timer
                     ' then stops the recorder without waiting for the planned end minute.
                     Dim [end] As Date = Date.Now.AddSeconds(2)
                     Settings.AufnahmeMinuteEnde = [end].ToString("mm")
                     Settings.AufnahmeStundeEnde = [end].ToString("HH")
                     Settings.AufnahmeSekundeEnde = [end].ToString("ss")
                     Assert.True(WaitFor(Function() recorder.HasExited))

                     ' Removing the plan clears the stored day and the display box.
                     Raise(form, "btnAufnahmeLöschen_Click")
                     Assert.Equal("", Settings.AufnahmeTag)
                     Assert.Equal("", form.tbAufnahmeID.Text)
                 End Sub)
    End Sub

    <Fact>
    Public Sub TheDateBoxesTakeDigitsOnlyAndASingleDigitIsSavedWithALeadingZero()
        WithForm(Sub(form)
                     ' KeyDown suppresses a letter and lets a digit through.
                     Dim letter As New KeyEventArgs(Keys.A)
                     Raise(form, "tbRecordMinuteEnde_KeyDown", letter)
                     Assert.True(letter.SuppressKeyPress)
                     Dim digit As New KeyEventArgs(Keys.D7)
                     Raise(form, "tbRecordMinuteEnde_KeyDown", digit)
                     Assert.False(digit.SuppressKeyPress)

                     ' A single digit is saved as the two that the timer compares.
                     form.tbRecordTag.Text = "5"
                     form.tbRecordStunde.Text = "1"
                     form.tbRecordMinute.Text = "7"
                     ' The saved values are the zero-padded forms, such as "5" saved as "05".
                     Raise(form, "btnAufnahmeSpeichern_Click")
                     Assert.Equal({"05", "01", "07"}, {Settings.AufnahmeTag, Settings.AufnahmeStunde, Settings.AufnahmeMinute})
                     ' The plan is removed again once the padding has been checked.
                     Raise(form, "btnAufnahmeLöschen_Click")
                 End Sub)
    End Sub

End Class
