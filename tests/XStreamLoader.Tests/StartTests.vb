Imports X_StreamLoader

Public Class StartTests

    <Fact>
    Public Sub StartsInTheLanguageOfConfigIniAndReadsThePathsBack()
        ' Opened with "deutsch", the form shows German labels and reads the engine, browser and
        ' player paths back from its settings, with no message at start.
        WithForm(Sub(form)
                     Assert.Equal("deutsch", Settings.Sprache)
                     Assert.Equal("ID eintragen:", form.Label1.Text)
                     Assert.Equal("Einstellungen", form.TabPage3.Text)
                     Assert.Equal(Tool("streamlink"), form.tbLivestreamerPath.Text)
                     Assert.Equal(Tool("browser"), form.tbBrowserPath.Text)
                     Assert.Equal(Tool("player"), form.tbVideoPlayerPath.Text)
                     Assert.Empty(Messages)
                 End Sub, "deutsch")
    End Sub

    <Fact>
    Public Sub AMissingXstreamloaderrcIsNamedInAMessage()
        ' The first form only deletes xstreamloaderrc.
        WithForm(Sub(form) File.Delete(Path.Combine(Folder, "xstreamloaderrc")))
        WithForm(Sub(form)
                     ' On reopen, exactly one message asks for the player and rtmpdump paths, and
                     ' the player box stays empty.
                     Assert.Equal({"Some required settings could not be loaded." & vbCrLf & vbCrLf & "Please enter the path to 'Videoplayer' und 'rtmpdump.exe' in the tab settings!"}, Messages)
                     Assert.Equal("", form.tbVideoPlayerPath.Text)
                 End Sub, reopen:=True)
    End Sub

End Class
