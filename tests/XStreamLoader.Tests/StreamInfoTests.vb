Imports X_StreamLoader

''' <summary>Stream info from the info service (the stand-in's streaminfo.txt).</summary>
Public Class StreamInfoTests

    <Fact>
    Public Sub TwitchStreamShowsTitleDescriptionAndViewersInTheChosenLanguage()
        WithForm(Sub(form)
                     form.cbStreamLocation.Text = "Twitch"
                     form.cbStreamName.Text = "teststream"
                     Raise(form, "btnStartStream_Click")
                     ' The German labels are used, and the title carries the online state in
                     ' brackets.
                     Assert.Equal("Titel: Chess Openings ( online )", form.lblSpielTitel.Text)
                     Assert.Equal("Beschreibung: Evening games", form.lblBeschreibung.Text)
                     Assert.Equal("Zuseher: 1234", form.lblViewer.Text)
                     ' After the start, the info timer keeps polling.
                     Assert.True(form.tmrCheckInfoTwitch.Enabled)
                 End Sub, "deutsch")
    End Sub

    <Fact>
    Public Sub YoutubeVideoShowsItsInfo()
        WithForm(Sub(form)
                     form.cbStreamLocation.Text = "Youtube"
                     form.cbStreamName.Text = "videoid"
                     Raise(form, "btnStartStream_Click")
                     ' A Youtube video is shown with English labels and its viewer count.
                     Assert.Equal("Title: Tutorial", form.lblSpielTitel.Text)
                     Assert.Equal("Viewer: 78", form.lblViewer.Text)
                 End Sub)
    End Sub

    <Fact>
    Public Sub StatusErrorStopsThePolling()
        WithForm(Sub(form)
                     form.cbStreamLocation.Text = "Twitch"
                     form.cbStreamName.Text = "nosuchstream"
                     Raise(form, "btnStartStream_Click")
                     ' "nosuchstream" starts the timer as well. Its first tick meets an error
                     ' status and switches polling off.
                     Assert.True(form.tmrCheckInfoTwitch.Enabled)
                     Raise(form, "tmrCheckInfoTwitch_Tick")
                     Assert.False(form.tmrCheckInfoTwitch.Enabled)
                 End Sub)
    End Sub

End Class
