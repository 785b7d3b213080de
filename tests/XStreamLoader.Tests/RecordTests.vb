Imports X_StreamLoader

''' <summary>The Record tab: the engine, youtube-dl and the URL list.</summary>
Public Class RecordTests

    <Fact>
    Public Sub TheEngineRecordsToTheRecordFolderAndStopEndsIt()
        WithForm(Sub(form)
                     ' The recorder is made to keep running, so Stop has a live process to end.
                     Tool("streamlink", keepsRunning:=True)
                     form.cbRecordLocation.Text = "Twitch"
                     form.cbRecordName.Text = "SomeChannel [EN]"
                     ' The German UI is used. "hoch" reaches streamlink as "high", and the " [EN]"
                     ' suffix of the name is dropped from the URL.
                     form.cbQualityRecord.Text = "hoch"
                     form.ckBoxOwnRecordFileName.Checked = True
                     form.tbOwnRecordFileName.Text = "Late show: 1"
                     Raise(form, "btnStartRecord_Click")
                     ' "Late show: 1" becomes Late_show__1, because the space and the colon each
                     ' turn into an underscore.
                     Assert.Matches("^--config xstreamloaderrc https://www.twitch.tv/SomeChannel high -o " & Folder & "/records/Late_show__1_\d\d_\d\d_\d{4}__\d\d-\d\d-\d\d#\d\d\.avi -f$", ToolArgs("streamlink"))
                     ' ManualRecordPID must name the running recorder. Stop has to end it within
                     ' five seconds.
                     Dim recorder As Process = Process.GetProcessById(Settings.ManualRecordPID)
                     Raise(form, "btnStopRecord_Click")
                     Assert.True(recorder.WaitForExit(5000))
                 End Sub, "deutsch")
    End Sub

    <Fact>
    Public Sub AFolderChosenOnTheSettingsTabIsWhereTheEngineRecords()
        WithForm(Sub(form)
                     ' ChosenPath serves as the folder dialog's answer. Saving it makes the engine
                     ' record there instead of under records.
                     ChosenPath = Path.Combine(Folder, "chosen")
                     Raise(form, "btnSaveRecordPath_Click")
                     form.cbRecordLocation.Text = "Twitch"
                     form.cbRecordName.Text = "SomeChannel"
                     Raise(form, "btnStartRecord_Click")
                     ' No own file name is set, so the file starts with My_Record. \S+ accepts
                     ' whatever quality the box holds by default.
                     Assert.Matches("^--config xstreamloaderrc https://www.twitch.tv/SomeChannel \S+ -o " & ChosenPath & "/My_Record_\d\d_\d\d_\d{4}__\d\d-\d\d-\d\d#\d\d\.avi -f$", ToolArgs("streamlink"))
                 End Sub)
    End Sub

    <Fact>
    Public Sub PathsWithASpaceReachYoutubeDlAndTheEngineAsWholeArguments()
        WithForm(Sub(form)
                     ' This youtube-dl sits in a folder whose name has a space. Like streamlink
                     ' here, it prints each argument on its own line, so splitting on LF shows
                     ' whether a spaced path arrived as one argument.
                     Dim youtubeDL As String = Tool("my tools/youtube-dl", lineEach:=True)
                     Tool("streamlink", lineEach:=True)
                     ' config.ini is pointed at the spaced youtube-dl, and its record folder
                     ' becomes "my records".
                     File.WriteAllText(Path.Combine(Folder, "config.ini"), ConfigIni().Replace(Tool("youtube-dl"), youtubeDL).Replace("/records/", "/my records/"))
                     form.ckBoxUseYoutubeDL.Checked = True
                     form.cbRecordLocation.Text = "Youtube"
                     form.cbRecordName.Text = "abc123"
                     ' An empty quality option adds no argument, so youtube-dl receives exactly
                     ' three: --output, the template and the video URL.
                     form.cbYoutubeDLQualityRecord.Text = ""
                     Raise(form, "btnStartRecord_Click")
                     Assert.Equal({"--output", Folder & "/my records/%(title)s_%(id)s.%(ext)s", "https://www.youtube.com/watch?v=abc123"}, ToolArgs("my tools/youtube-dl").Split(ControlChars.Lf))

                     ' With youtube-dl off, the same Youtube start goes to the engine. Its -o
                     ' value must still be one whole line ending in .avi, followed by -f.
                     form.ckBoxUseYoutubeDL.Checked = False
                     Raise(form, "btnStartRecord_Click")
                     Assert.Matches("\n-o\n" & Folder & "/my records/My_Record_[^\n]+\.avi\n-f$", ToolArgs("streamlink"))
                 End Sub)
    End Sub

    <Fact>
    Public Sub AnEmptyEnginePathIsNamedInAMessage()
        WithForm(Sub(form)
                     ' The engine path is emptied in config.ini and in the box. The start then
                     ' produces the single message naming both executables.
                     File.WriteAllText(Path.Combine(Folder, "config.ini"), ConfigIni().Replace(Tool("streamlink"), ""))
                     form.tbLivestreamerPath.Text = ""
                     form.cbRecordLocation.Text = "Twitch"
                     form.cbRecordName.Text = "SomeChannel"
                     Raise(form, "btnStartRecord_Click")
                     Assert.Equal({"The file 'livestreamer.exe' or 'streamlink.exe' could not be found!" & vbCrLf & vbCrLf & "Please check settings."}, Messages)
                 End Sub)
    End Sub

    <Fact>
    Public Sub YoutubeDlDownloadsWithTheChosenOption()
        WithForm(Sub(form)
                     form.ckBoxUseYoutubeDL.Checked = True
                     form.cbRecordLocation.Text = "Youtube"
                     form.cbRecordName.Text = "abc123"
                     ' The option text is passed verbatim in front of --output. The template and
                     ' the watch URL follow.
                     form.cbYoutubeDLQualityRecord.Text = "-f best"
                     Raise(form, "btnStartRecord_Click")
                     Assert.Equal("-f best --output " & Folder & "/records/%(title)s_%(id)s.%(ext)s https://www.youtube.com/watch?v=abc123", ToolArgs("youtube-dl"))
                 End Sub)
    End Sub

    <Fact>
    Public Sub TheUrlListIsCreatedAndHandedToYoutubeDl()
        WithForm(Sub(form)
                     ' With the URL list ticked and no dl-urls.txt yet, the start is refused with
                     ' one message asking to create the file.
                     form.ckBoxUrlFile.Checked = True
                     form.cbYoutubeDLQualityRecord.Text = ""
                     Raise(form, "btnStartRecord_Click")
                     Assert.Equal({"The file 'dl-urls.txt' could not be found!" & vbCrLf & vbCrLf & "Please create it in mainfolder."}, Messages)

                     ' LinkLabel7 creates dl-urls.txt in the main folder. The next start passes it
                     ' with -a before --output and gives no video URL.
                     Raise(form, "LinkLabel7_LinkClicked", New LinkLabelLinkClickedEventArgs(Nothing))
                     Assert.True(File.Exists(Path.Combine(Folder, "dl-urls.txt")))
                     Raise(form, "btnStartRecord_Click")
                     Assert.Equal("-a " & Path.Combine(Folder, "dl-urls.txt") & " --output " & Folder & "/records/%(title)s_%(id)s.%(ext)s", ToolArgs("youtube-dl"))
                 End Sub)
    End Sub

End Class
