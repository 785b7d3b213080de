Imports X_StreamLoader

''' <summary>The Settings tab: each Choose button, docking, livestreamerrc and the language.</summary>
Public Class SettingsTests

    <Fact>
    Public Sub ChosenPathsAreWrittenAndReadBackAtTheNextStart()
        WithForm(Sub(form)
                     ' Each Choose button takes ChosenPath as the file or folder the dialog
                     ' returned.
                     ChosenPath = Tool("vlc")
                     Raise(form, "btnAddVideoPlayerPath_Click")
                     ChosenPath = Tool("rtmpdump2")
                     Raise(form, "btnAddrtmpdumpPath_Click")
                     ' The player and rtmpdump paths go into xstreamloaderrc as two lines,
                     ' followed by a fixed http-header line.
                     Assert.Equal({"player=" & Tool("vlc"), "rtmpdump=" & Tool("rtmpdump2"), "http-header=Client-ID=YOUR_TWITCH_CLIENT_ID"},
                                  File.ReadAllLines(Path.Combine(Folder, "xstreamloaderrc")))
                     ChosenPath = Tool("firefox")
                     Raise(form, "btnAddBrowserPath_Click")
                     ChosenPath = Tool("streamlink.exe")
                     ' Choosing streamlink.exe sets StreamEngine to "streamlink".
                     Raise(form, "btnAddLivestreamerPath_Click")
                     Assert.Equal("streamlink", Settings.StreamEngine)
                     ChosenPath = Tool("yt-dlp")
                     Raise(form, "btnAddYoutubeDLPath_Click")
                     ' The browser and youtube-dl paths go into config.ini.
                     Assert.Contains("browser=" & Tool("firefox"), ConfigIni())
                     Assert.Contains("youtube-dl=" & Tool("yt-dlp"), ConfigIni())
                 End Sub)
        ' The reopened form reads all five paths back into their boxes.
        WithForm(Sub(form)
                     Assert.Equal(Tool("vlc"), form.tbVideoPlayerPath.Text)
                     Assert.Equal(Tool("rtmpdump2"), form.tbrtmpdumpPath.Text)
                     Assert.Equal(Tool("firefox"), form.tbBrowserPath.Text)
                     Assert.Equal(Tool("streamlink.exe"), form.tbLivestreamerPath.Text)
                     Assert.Equal(Tool("yt-dlp"), form.tbYoutubeDLPath.Text)
                 End Sub, reopen:=True)
    End Sub

    <Fact>
    Public Sub ARecordFolderWithASpaceIsRefused()
        WithForm(Sub(form)
                     ' A folder whose name has a space is refused with one message, and path=
                     ' stays empty in config.ini.
                     ChosenPath = Path.Combine(Folder, "my records")
                     Raise(form, "btnSaveRecordPath_Click")
                     Assert.Equal({"Please select a folder without spaces in name!"}, Messages)
                     Assert.Contains("path=" & vbCrLf, ConfigIni())
                     ' A folder without a space is saved with a trailing directory separator.
                     ChosenPath = Path.Combine(Folder, "records")
                     Raise(form, "btnSaveRecordPath_Click")
                     Assert.Contains("path=" & ChosenPath & Path.DirectorySeparatorChar & vbCrLf, ConfigIni())
                 End Sub)
    End Sub

    <Fact>
    Public Sub DockingLivestreamerrcAndLanguageLastToTheNextStart()
        WithForm(Sub(form)
                     ' The check boxes and the language take effect without a save button.
                     ' language=deutsch is already in config.ini before the form closes.
                     form.ckBoxsetForeground.Checked = True
                     form.ckBoxLoadlivestreamerrc.Checked = True
                     form.cbLanguage.Text = "deutsch"
                     Assert.Contains("language=deutsch", ConfigIni())
                 End Sub)
        WithForm(Sub(form)
                     ' On reopen, the foreground box has made the form TopMost and the tabs are in
                     ' German. The livestreamerrc option becomes "--config livestreamerrc " with a
                     ' trailing space, to stand in front of further arguments.
                     Assert.True(form.TopMost)
                     Assert.True(form.ckBoxLoadlivestreamerrc.Checked)
                     Assert.Equal("--config livestreamerrc ", Settings.livestreamerrc)
                     Assert.Equal("Einstellungen", form.TabPage3.Text)
                 End Sub, reopen:=True)
    End Sub

End Class
