Imports X_StreamLoader

''' <summary>The My Games tab and favorites_games.txt.</summary>
Public Class GamesTests

    <Fact>
    Public Sub GamesAreAddedEditedOpenedDeletedAndKeptForTheNextStart()
        WithForm(Sub(form)
                     ' Picking a platform fills the URL box with that platform's game directory
                     ' address.
                     form.cbSpielFavoritenPlattform.SelectedItem = "Twitch"
                     Assert.Equal("https://www.twitch.tv/directory/game/", form.tbSpielFavoritenUrl.Text)
                     form.tbSpielFavoritenTitel.Text = "Chess"
                     form.tbSpielFavoritenString.Text = "Chess"
                     Raise(form, "btnSpielFavoritenAdd_Click")
                     form.cbSpielFavoritenPlattform.SelectedItem = "Smashcast"
                     form.tbSpielFavoritenTitel.Text = "Racing"
                     form.tbSpielFavoritenString.Text = "Racing"
                     Raise(form, "btnSpielFavoritenAdd_Click")
                     Raise(form, "btnSpielFavoritenReset_Click")
                     Assert.Equal("http://", form.tbSpielFavoritenUrl.Text)
                     Assert.Equal("", form.tbSpielFavoritenTitel.Text)
                 End Sub)
        ' This window starts from the file the first one saved, so the list holds both games in
        ' the order they were added.
        WithForm(Sub(form)
                     Assert.Equal({"Chess", "Racing"}, form.ListView1.Items.Cast(Of ListViewItem)().Select(Function(item) item.Text))
                     Dim chess As ListViewItem = form.ListView1.Items(0)
                     form.TabControl1.SelectedTab = form.TabPage6
                     ' Edit fills the fields from the focused item, so the test focuses one while
                     ' the games tab is shown.
                     form.ListView1.FocusedItem = chess
                     Raise(form, "btnSpielFavoritenEdit_Click")
                     Assert.Equal("Twitch", form.cbSpielFavoritenPlattform.Text)
                     Assert.Equal("https://www.twitch.tv/directory/game/", form.tbSpielFavoritenUrl.Text)
                     ' Double-clicking starts the browser tool with the platform URL and the
                     ' search string joined, which the harness reads back from the tool's argument
                     ' log.
                     Raise(form, "ListView1_DoubleClick", sender:=form.ListView1)
                     Assert.Equal("https://www.twitch.tv/directory/game/Chess", ToolArgs("browser"))

                     chess.Selected = True
                     ' Delete removes the selected item, and the next window shows whether that
                     ' was saved.
                     Raise(form, "btnSpielFavoritenDelete_Click")
                     Assert.Equal({"Racing"}, form.ListView1.Items.Cast(Of ListViewItem)().Select(Function(item) item.Text))
                 End Sub, reopen:=True)
        WithForm(Sub(form)
                     ' Only Racing is left after the reload, so the delete was written to the
                     ' file.
                     Assert.Equal(1, form.ListView1.Items.Count)
                     ' No item has the focus yet, so Edit fills in nothing.
                     Raise(form, "btnSpielFavoritenEdit_Click")
                     ' The title box stays empty, as it was when the window opened.
                     Assert.Equal("", form.tbSpielFavoritenTitel.Text)
                 End Sub, reopen:=True)
    End Sub

End Class
