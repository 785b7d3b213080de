Imports X_StreamLoader

''' <summary>The Favorites tab and favorites.txt, which fills the four name pickers.</summary>
Public Class FavouritesTests

    ''' <summary>
    ''' Reads favorites.txt from the program folder, one name a line, so the checks see the saved
    ''' names and their order rather than only what the window shows.
    ''' </summary>
    Private Shared Function FavoritesTxt() As String()
        Return File.ReadAllLines(Path.Combine(Folder, "favorites.txt"))
    End Function

    <Fact>
    Public Sub FavouritesAreAddedEditedDeletedAndKeptForTheNextStart()
        WithForm(Sub(form)
                     form.tbUserFavorites.Text = " Alpha "
                     ' The name is given with spaces around it, and the check below expects
                     ' "Alpha", so adding trims it.
                     Raise(form, "btnAddUserFavorits_Click")
                     form.tbUserFavorites.Text = "Beta"
                     ' Pressing Enter in the text box adds the name just as the button does.
                     Raise(form, "tbUserFavorites_KeyDown", New KeyEventArgs(Keys.Enter))
                     Assert.Equal({"Alpha", "Beta"}, form.cbRecordNameOnlineCheck.Items.Cast(Of String)())
                     form.tbUserFavorites.Text = "Gamma"
                     Raise(form, "btnAddUserFavorits_Click")
                     Assert.Equal({"Alpha", "Beta", "Gamma"}, FavoritesTxt())

                     form.tbUserFavorites.Text = "Beta"
                     Raise(form, "btnAddUserFavorits_Click")
                     ' Messages is cleared when the window opens, so the duplicate was refused
                     ' with one message box, and the three adds before it showed none.
                     Assert.Equal({"Favorite already exist."}, Messages)

                     form.lbUserFavoritesList.SelectedItem = "Alpha"
                     ' The harness answers the delete question No, so all three names stay.
                     AnswerNo = True
                     Raise(form, "btnDeleteFavorits_Click")
                     Assert.Equal(3, form.lbUserFavoritesList.Items.Count)
                     AnswerNo = False
                     Raise(form, "btnDeleteFavorits_Click")
                     Assert.Equal({"Beta", "Gamma"}, FavoritesTxt())
                     ' A Yes removes the name from the file and from the name pickers together.
                     Assert.Equal({"Beta", "Gamma"}, form.cbStreamName.Items.Cast(Of String)())

                     form.lbUserFavoritesList.SelectedItem = "Gamma"
                     Raise(form, "lbUserFavoritesList_DoubleClick")
                     Assert.Equal("Gamma", form.tbUserFavorites.Text)
                     Raise(form, "btnResetSelectedFavorits_Click")
                     Assert.Equal("", form.tbUserFavorites.Text)
                     Assert.Equal(-1, form.lbUserFavoritesList.SelectedIndex)
                 End Sub)
        ' With reopen the files are kept, so the new window fills its list and pickers from what
        ' the first one saved.
        WithForm(Sub(form)
                     Assert.Equal({"Beta", "Gamma"}, form.lbUserFavoritesList.Items.Cast(Of String)())
                     Assert.Equal({"Beta", "Gamma"}, form.cbAufnahmeID.Items.Cast(Of String)())
                 End Sub, reopen:=True)
    End Sub

End Class
