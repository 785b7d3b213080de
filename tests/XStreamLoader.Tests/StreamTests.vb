Imports X_StreamLoader

''' <summary>The Stream tab: the engine through the command shell, chat, the log and the star.</summary>
Public Class StreamTests

    <Fact>
    Public Sub StartRunsTheEngineInTheShellAndTheCommandLogShowsItsOutput()
        WithForm(Sub(form)
                     form.cbStreamLocation.Text = "Twitch"
                     form.cbStreamName.Text = "SomeChannel [EN]"
                     form.cbQualityStream.Text = "very high"
                     Raise(form, "btnStartStream_Click")
                     ' The log fills while the shell runs, so it is polled, and its text is shown
                     ' if the wait fails. " [EN]" is dropped, and "very high" becomes best.
                     Assert.True(WaitFor(Function() form.rtbLogWindow.Text.Contains("--config xstreamloaderrc https://www.twitch.tv/SomeChannel best")), form.rtbLogWindow.Text)
                 End Sub)
    End Sub

    <Fact>
    Public Sub CustomSourceTakesTheNameAsTheWholeUrlAndMapsGermanQuality()
        WithForm(Sub(form)
                     ' With a custom source, the name is the whole URL, and no platform is chosen.
                     form.ckBoxCustomSourceStream.Checked = True
                     form.cbStreamName.Text = "https://video.example/live"
                     ' The German "gering" maps to "worst".
                     form.cbQualityStream.Text = "gering"
                     Raise(form, "btnStartStream_Click")
                     Assert.True(WaitFor(Function() form.rtbLogWindow.Text.Contains("xstreamloaderrc https://video.example/live worst")), form.rtbLogWindow.Text)
                 End Sub, "deutsch")
    End Sub

    <Fact>
    Public Sub ChatOpensThePlatformsChatInTheBrowserAndTheStarAddsAFavourite()
        WithForm(Sub(form)
                     form.cbStreamLocation.Text = "Twitch"
                     form.cbStreamName.Text = "SomeChannel"
                     form.ckBoxChat.Checked = True
                     Raise(form, "btnStartStream_Click")
                     ' The chat URL uses the lowercased channel and ends in ?popout=.
                     Assert.Equal("https://www.twitch.tv/somechannel/chat?popout=", ToolArgs("browser"))

                     ' The star writes the channel as the only line of favorites.txt and adds it
                     ' to the record name list.
                     Raise(form, "btnStarFavoritsStream_Click")
                     Assert.Equal({"SomeChannel"}, File.ReadAllLines(Path.Combine(Folder, "favorites.txt")))
                     Assert.Contains("SomeChannel", form.cbRecordName.Items.Cast(Of String)())
                 End Sub)
    End Sub

    <Fact>
    Public Sub ALinkInTheLogOpensTheBrowserAndTheCopyMenuCopiesTheSelection()
        WithForm(Sub(form)
                     ' A link clicked in the log is handed to the browser as its only argument.
                     Raise(form, "rtbLogWindow_LinkClicked", New LinkClickedEventArgs("https://www.twitch.tv/somechannel"))
                     Assert.Equal("https://www.twitch.tv/somechannel", ToolArgs("browser"))

                     form.rtbLogWindow.Text = "error: No playable streams"
                     ' "error: " has 7 characters, so the 11 characters selected from there are
                     ' "No playable".
                     form.rtbLogWindow.Select(7, 11)
                     Dim menu As ContextMenuStrip = form.rtbLogWindow.ContextMenuStrip
                     ' As a right-click on the log opens it.
                     GetType(ContextMenuStrip).GetMethod("SetSourceControl", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(menu, {form.rtbLogWindow})
                     menu.Show(form.rtbLogWindow, 1, 1)
                     ' The first menu item is enabled while text is selected.
                     Assert.True(menu.Items(0).Enabled)
                     ' Calling OnItemClicked through reflection raises the click of the first
                     ' item, as a mouse click on it would.
                     GetType(ToolStrip).GetMethod("OnItemClicked", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(menu, {New ToolStripItemClickedEventArgs(menu.Items(0))})
                     menu.Close()
                     ' The clipboard is polled for the selected text, and its content is shown if
                     ' the wait fails.
                     Assert.True(WaitFor(Function() Clipboard.GetText() = "No playable"), Clipboard.GetText())
                 End Sub)
    End Sub

End Class
