Imports X_StreamLoader

''' <summary>The Help tab's update check, and dropping text into the boxes.</summary>
Public Class HelpTests

    <Fact>
    Public Sub CheckUpdateFindsTheRunningVersionAfterTheSettingsWereSavedOnExit()
        ' The first form only saves the settings, with German as the language, and the second form
        ' opens on what was saved. The update check must then find that saved version equal to the
        ' running one, answer in German that the current version is installed, and leave
        ' version=1.7.2 in config.ini.
        WithForm(Sub(form) Settings.Save(), "deutsch")
        WithForm(Sub(form)
                     Raise(form, "btnUpdate_Click")
                     Assert.Equal({"Aktuelle Version ist installiert."}, Messages)
                     Assert.Contains("version=1.7.2", ConfigIni())
                 End Sub, reopen:=True)
    End Sub

    <Fact>
    Public Sub VersionsAreComparedPartByPartAndAnUpdaterThatFailsToStartIsReported()
        ' A part-by-part comparison reads 10 as a number above 1, so 1.7.10 counts as current. A
        ' plain string comparison would place "1.7.10" below "1.7.2".
        WithForm(Sub(form)
                     Settings.thisVersion = "1.7.10"
                     Raise(form, "btnUpdate_Click")
                     Assert.Equal({"Current version is installed."}, Messages)

                     ' Messages is cleared first, so that the second check's output is counted on
                     ' its own. An outdated version gives exactly two messages: the notice of a
                     ' new version, then the report that Updater.exe could not be started.
                     Messages.Clear()
                     Settings.thisVersion = "1.7.1"
                     Raise(form, "btnUpdate_Click")
                     Assert.Equal(2, Messages.Count)
                     Assert.StartsWith("A new version is available!", Messages(0))
                     Assert.StartsWith("The file 'Updater.exe' could not be started!", Messages(1))
                 End Sub)
    End Sub

    <Fact>
    Public Sub DroppedTextFillsItsBoxAndOtherDataIsRefused()
        WithForm(Sub(form)
                     ' A plain-text drag is accepted with Copy. Its drop fills the stream-name
                     ' box, and the same args then fill the favourites box.
                     Dim text As New DragEventArgs(New DataObject(DataFormats.Text, "SomeChannel"), 0, 0, 0, DragDropEffects.All, DragDropEffects.None)
                     Raise(form, "cbStreamName_DragEnter", text)
                     Assert.Equal(DragDropEffects.Copy, text.Effect)
                     Raise(form, "cbStreamName_DragDrop", text)
                     Assert.Equal("SomeChannel", form.cbStreamName.Text)
                     Raise(form, "tbUserFavorites_DragDrop", text)
                     Assert.Equal("SomeChannel", form.tbUserFavorites.Text)

                     ' A one-pixel bitmap is not text, so entering the game-favourites URL box
                     ' leaves the effect at None and the drag is refused.
                     Dim picture As New DragEventArgs(New DataObject(DataFormats.Bitmap, New Drawing.Bitmap(1, 1)), 0, 0, 0, DragDropEffects.All, DragDropEffects.None)
                     Raise(form, "tbSpielFavoritenUrl_DragEnter", picture)
                     Assert.Equal(DragDropEffects.None, picture.Effect)
                 End Sub)
    End Sub

End Class
