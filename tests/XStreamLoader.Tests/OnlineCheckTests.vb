Imports X_StreamLoader

''' <summary>The Online Check against the stand-in service, which accepts no key.</summary>
Public Class OnlineCheckTests

    <Fact>
    Public Sub AWellFormedKeyIsRefusedAndTheInputsUnlock()
        ' Name, platform, quality and a 20-character key are all set, so Button1 unlocks the start
        ' button.
        WithForm(Sub(form)
                     form.cbRecordNameOnlineCheck.Text = "teststream"
                     form.cbAufnahmePlattformOnlineCheck.Text = "Twitch"
                     form.cbQualityAufnahmeOnlineCheck.Text = "high"
                     form.tbOnlineCheckKey.Text = "ABCDEFGHIJ0123456789"
                     Raise(form, "Button1_Click")
                     Assert.True(form.btnStartOnlineCheck.Enabled)
                     ' The key is refused, but the platform Twitch has still been stored as "tw".
                     ' The timer stays off, and the start button, key box and name box are all
                     ' enabled again.
                     Raise(form, "btnStartOnlineCheck_Click")
                     Assert.Equal("Key is not valid!", form.lblOnlineCheckInfo.Text)
                     Assert.Equal("tw", Settings.OnlineCheckPlattform)
                     Assert.False(form.tmrOnlineCheck.Enabled)
                     Assert.True(form.btnStartOnlineCheck.Enabled)
                     Assert.True(form.tbOnlineCheckKey.Enabled)
                     Assert.True(form.cbRecordNameOnlineCheck.Enabled)
                 End Sub)
    End Sub

    <Fact>
    Public Sub ShortKeyOrUrlAsNameStartsNoCheck()
        ' An eight-character key is too short, so Button1 leaves the start button disabled.
        WithForm(Sub(form)
                     form.cbRecordNameOnlineCheck.Text = "teststream"
                     form.tbOnlineCheckKey.Text = "SHORTKEY"
                     Raise(form, "Button1_Click")
                     Assert.False(form.btnStartOnlineCheck.Enabled)

                     ' The start handler is raised directly even though its button is disabled. A
                     ' full Twitch URL in the name box is cut down to the bare channel
                     ' "teststream", and the info label reports that the URL parts were removed.
                     form.cbRecordNameOnlineCheck.Text = "https://www.twitch.tv/teststream"
                     Raise(form, "btnStartOnlineCheck_Click")
                     Assert.Equal("teststream", form.cbRecordNameOnlineCheck.Text)
                     Assert.StartsWith("Url's like http:// or www. removed!", form.lblOnlineCheckInfo.Text)
                 End Sub)
    End Sub

    <Fact>
    Public Sub AnOnlineStreamIsRecordedAndTheRetryTimerLogsTheRecording()
        WithForm(Sub(form)
                     ' streamlink keeps running, so the recorder's PID is still live when the
                     ' retry timer ticks and can be killed at the end.
                     Tool("streamlink", keepsRunning:=True)
                     form.cbAufnahmePlattformOnlineCheck.Text = "Twitch"
                     form.cbQualityAufnahmeOnlineCheck.Text = "720p"
                     form.ckBoxOnlineCheckFileName.Checked = True
                     form.tbOCRFileName.Text = "My Show"
                     Settings.OnlineCheckStreamID = "teststream"
                     ' The stream ID comes from Settings and not from a box. The own file name is
                     ' used because its check box is ticked.
                     form.StartOnlineCheckAufnahme()
                     ' "My Show" turns into My_Show. It is followed by two two-digit date parts, a
                     ' four-digit year, a double underscore, the time with hyphens, a two-digit
                     ' suffix after '#', then .avi and -f.
                     Assert.Matches("^--config xstreamloaderrc https://www.twitch.tv/teststream 720p -o " & Folder & "/records/My_Show_\d\d_\d\d_\d{4}__\d\d-\d\d-\d\d#\d\d\.avi -f$", ToolArgs("streamlink"))
                     Assert.True(form.tmrOnlineCheckRetry.Enabled)
                     Raise(form, "tmrOnlineCheckRetry_Tick")
                     ' A tick of the retry timer while the recorder runs logs the recording as
                     ' active.
                     Assert.StartsWith("Recording activ: ", form.rtbOCRLog.Text)
                     Process.GetProcessById(Settings.OnlineCheckPID).Kill()
                 End Sub)
    End Sub

End Class
