Imports X_StreamLoader

Public Class StartTests

    <Fact>
    Public Sub StartsInTheLanguageOfConfigIniAndReadsThePathsBack()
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

End Class
