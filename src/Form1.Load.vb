' Sets up the main window at startup from three sources: application settings in My.Settings, the
' INI file config.ini read through INI_ReadValueFromFile, and plain text files beside the
' executable. Values read early decide later steps. The language in My.Settings.Sprache is reduced
' to "english" or "deutsch" before any caption is set, because every caption, message box and
' quality list after it branches on that value. The load then checks that the external tool paths
' are present, warning about each missing one. Last, it fills the favorites lists and quality
' combo boxes and restores their stored selected indices.
Imports System.IO

Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Runs once when the form loads. Some INI values read here overwrite state restored from
    ''' My.Settings a few lines earlier: the docking checkbox and the language box. Where both hold
    ''' a value, config.ini wins.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        CheckApplicationName()
        StartCMD()

        ' Restores the last chosen source for the stream and record tabs. An empty value is
        ' replaced with Twitch further down, after the last stream and record IDs are restored.
        cbStreamLocation.Text = My.Settings.letzteQuelleStream
        cbRecordLocation.Text = My.Settings.letzteQuelleRecord
        ckBoxCustomSourceStream.Checked = My.Settings.CustomSourceStream
        ckBoxCustomSourceRecord.Checked = My.Settings.CustomSourceRecord
        ' The INI docking entry below sets this checkbox again, so the stored setting only holds
        ' until that read.
        ckBoxsetForeground.Checked = My.Settings.setForeground

        '##########################

        tbOwnRecordFileName.Text = My.Settings.OwnRecordFileName ' - Dateiname für ripped videos
        tbOCRFileName.Text = My.Settings.OwnOCRRecordFileName ' - Dateiname für onlinecheck

        ' Reopens the tab that was selected when the settings were last saved.
        TabControl1.SelectedIndex = My.Settings.LastOpendTab
        tbOnlineCheckKey.Text = My.Settings.OnlineCheckKey
        cbRecordNameOnlineCheck.Text = My.Settings.OnlineCheckStreamID
        ' No code in this handler adds items to this box, so the stored index depends on items it
        ' already holds.
        cbAufnahmePlattformOnlineCheck.SelectedIndex = My.Settings.OnlineCheckLocationSelectedIndex
        '##########################

        If My.Settings.Settings_UseYoutubeDL = 1 Then
            ckBoxUseYoutubeDL.Checked = True
        End If

        ' Settings_UseYoutubeDL is a numeric flag: 1 checks the box and 0 clears it. Any other
        ' value leaves the checkbox in its designer state.
        If My.Settings.Settings_UseYoutubeDL = 0 Then
            ckBoxUseYoutubeDL.Checked = False
        End If

        '##########################

        If My.Settings.OnlineCheckAutonaming = True Then
            chkBoxAutoname.Checked = True
            ckBoxOnlineCheckFileName.Checked = False
        End If

        ' Autonaming and an own file name are alternatives. If both stored flags are True, this
        ' block runs second, so the own-file-name box ends checked and autoname ends cleared. If
        ' both are False, neither box is touched.
        If My.Settings.OwnOCRRecordFileNameCheckbox = True Then
            chkBoxAutoname.Checked = False
            ckBoxOnlineCheckFileName.Checked = True
        End If

        '##########################
        'Streamengine 
        Dim Engine As String = INI_ReadValueFromFile("Livestreamer", "livestreamer", tbLivestreamerPath.Text, ".\config.ini")

        ' Like matches with wildcards. The pattern leaves out the first letter, so both
        ' "Livestreamer.exe" and "livestreamer.exe" match; under binary comparison the rest must
        ' match in case. The current text of tbLivestreamerPath is passed into the read, but that
        ' box is only filled from the same key further down.
        If Engine Like "*ivestreamer.exe*" Then
            My.Settings.StreamEngine = "livestreamer"
        End If

        ' This test runs after the livestreamer test, so a path containing both names ends as
        ' streamlink. A non-empty path that matches neither pattern leaves StreamEngine at its
        ' previously stored value.
        If Engine Like "*treamlink.exe*" Then
            My.Settings.StreamEngine = "streamlink"
        End If

        ' When no path is configured, the engine falls back to livestreamer.
        If Engine = String.Empty Then
            My.Settings.StreamEngine = "livestreamer"
        End If
        '##########################

        ' read language
        My.Settings.Sprache = INI_ReadValueFromFile("language", "language", "", ".\config.ini")

        If My.Settings.Sprache = String.Empty Then
            My.Settings.Sprache = "english"
        End If

        ' After these two checks Sprache is exactly "english" or "deutsch", and every later
        ' language branch relies on that by treating its Else side as German. For example, a
        ' stored "English" with a capital letter fails the comparison and is replaced with
        ' "english", as is "French".
        If Not (My.Settings.Sprache = "english" Or My.Settings.Sprache = "deutsch") Then
            My.Settings.Sprache = "english"
        End If
        ' The box shows the cleaned-up language here, but it is assigned again from the raw INI
        ' value further down, which may be empty or unlisted.
        cbLanguage.Text = My.Settings.Sprache

        '##########################

        'LIVESTREAMER CFG 
        Dim livestreamerrcEntry As String = INI_ReadValueFromFile("livestreamerrc", "livestreamerrc", "", ".\config.ini")
        ' Only the exact string "true" turns the option on. The value stored is an argument
        ' fragment with a trailing space, or an empty string when the option is off.
        If livestreamerrcEntry = "true" Then
            ckBoxLoadlivestreamerrc.Checked = True
            My.Settings.livestreamerrc = "--config livestreamerrc "
        Else
            ckBoxLoadlivestreamerrc.Checked = False
            My.Settings.livestreamerrc = ""

        End If

        '##########################

        Dim dockingEntry As String = INI_ReadValueFromFile("docking", "docking", "", ".\config.ini")
        ' Only an exact "true" keeps the window TopMost. Anything else, including a missing entry
        ' that reads as empty, turns docking off and clears the checkbox.
        If dockingEntry = "true" Then
            Me.TopMost = True
            ckBoxsetForeground.Checked = True
        Else
            Me.TopMost = False
            ckBoxsetForeground.Checked = False
        End If

        '##########################

        Dim runningVersion As String = My.Settings.thisVersion
        Dim storedVersion As String = INI_ReadValueFromFile("version", "version", "", ".\config.ini")
        ' A missing entry reads as empty and so also differs from the running version. The first
        ' run therefore writes the current version into config.ini, and equal values skip the
        ' write.
        If Not runningVersion = storedVersion Then
            INI_WriteValueToFile("version", "version", runningVersion, ".\config.ini")
        End If

        '##########################

        cbStreamName.Text = My.Settings.lastStream
        cbRecordName.Text = My.Settings.lastRecord

        '##########################

        If cbStreamLocation.Text = String.Empty Then
            ' Empty locations fall back to Twitch, so both tabs start with a source selected.
            cbStreamLocation.Text = "Twitch"
        End If

        If cbRecordLocation.Text = String.Empty Then
            cbRecordLocation.Text = "Twitch"
        End If

        ' The version caption comes from the same setting that was written to config.ini above.
        Label6.Text = "X-StreamLoader " & My.Settings.thisVersion

        '##########################

        If My.Settings.Sprache = "english" Then
            ' From here on, every caption is chosen by the same two-way test on Sprache. Because
            ' Sprache was normalised above, the Else side always shows German. Supporting another
            ' language would mean changing every one of these branches, not only the normalisation
            ' check.
            Label1.Text = "Enter ID:"
        Else
            Label1.Text = "ID eintragen:"
        End If

        If My.Settings.Sprache = "english" Then
            Label29.Text = "Command Log:"
        Else
            Label29.Text = "Kommando Log:"
        End If

        If My.Settings.Sprache = "english" Then
            Label7.Text = "Choose source:"
        Else
            Label7.Text = "Quelle wählen:"
        End If

        If My.Settings.Sprache = "english" Then
            Label3.Text = "Quality:"
        Else
            Label3.Text = "Qualität:"
        End If

        If My.Settings.Sprache = "english" Then
            TabPage2.Text = "Record"
        Else
            TabPage2.Text = "Aufnahme"
        End If

        If My.Settings.Sprache = "english" Then
            Label8.Text = "Choose source:"
        Else
            Label8.Text = "Quelle wählen:"
        End If

        If My.Settings.Sprache = "english" Then
            Label4.Text = "Quality:"
        Else
            Label4.Text = "Qualität:"
        End If

        If My.Settings.Sprache = "english" Then
            Label2.Text = "Enter ID:"
        Else
            Label2.Text = "ID eintragen:"
        End If

        If My.Settings.Sprache = "english" Then
            TabPage5.Text = "Favorites"
        Else
            TabPage5.Text = "Favoriten"
        End If


        If My.Settings.Sprache = "english" Then
            btnDeleteFavorits.Text = "Delete"
        Else
            btnDeleteFavorits.Text = "Löschen"
        End If


        If My.Settings.Sprache = "english" Then
            btnAddUserFavorits.Text = "Add"
        Else
            btnAddUserFavorits.Text = "Hinzufügen"
        End If


        If My.Settings.Sprache = "english" Then
            btnResetSelectedFavorits.Text = "Reset"
        Else

            btnResetSelectedFavorits.Text = "Zurücksetzen"
        End If


        If My.Settings.Sprache = "english" Then
            Label10.Text = "Favorites:"
        Else
            Label10.Text = "Favoriten:"
        End If

        If My.Settings.Sprache = "english" Then
            TabPage6.Text = "My Games"
        Else
            TabPage6.Text = "Meine Spiele"
        End If


        If My.Settings.Sprache = "english" Then
            Label16.Text = "Url to directory:"
        Else
            Label16.Text = "Url zum Verzeichnis:"
        End If

        If My.Settings.Sprache = "english" Then
            Label17.Text = "Platform:"
        Else
            Label17.Text = "Plattform:"
        End If


        If My.Settings.Sprache = "english" Then
            btnSpielFavoritenAdd.Text = "Add"
        Else
            btnSpielFavoritenAdd.Text = "Hinzufügen"
        End If


        If My.Settings.Sprache = "english" Then
            btnSpielFavoritenReset.Text = "Reset"
        Else
            btnSpielFavoritenReset.Text = "Zurücksetzen"
        End If

        If My.Settings.Sprache = "english" Then
            btnSpielFavoritenDelete.Text = "Delete"
        Else
            btnSpielFavoritenDelete.Text = "Löschen"
        End If

        If My.Settings.Sprache = "english" Then
            Titel.Text = "Title"
        Else
            Titel.Text = "Titel"
        End If

        If My.Settings.Sprache = "english" Then
            Plattform.Text = "Platform"
        Else
            Plattform.Text = "Plattform"
        End If


        If My.Settings.Sprache = "english" Then
            Label15.Text = "Title:"
        Else
            Label15.Text = "Titel:"
        End If


        If My.Settings.Sprache = "english" Then
            TabPage3.Text = "Settings"
        Else
            TabPage3.Text = "Einstellungen"
        End If

        If My.Settings.Sprache = "english" Then
            Label19.Text = "Path to records:"
        Else
            Label19.Text = "Pfad zu Aufnahmen:"
        End If

        If My.Settings.Sprache = "english" Then
            btnSaveRecordPath.Text = "Choose"
        Else
            btnSaveRecordPath.Text = "Auswählen"
        End If

        If My.Settings.Sprache = "english" Then
            ckBoxsetForeground.Text = "Dock the window:"
        Else
            ckBoxsetForeground.Text = "Fenster andocken:"
        End If

        If My.Settings.Sprache = "english" Then
            btnAddrtmpdumpPath.Text = "Choose"
        Else
            btnAddrtmpdumpPath.Text = "Auswählen"
        End If


        If My.Settings.Sprache = "english" Then
            Label13.Text = "Path to RTMPDump:"
        Else
            Label13.Text = "Pfad zu RTMPDump:"
        End If

        If My.Settings.Sprache = "english" Then
            Label12.Text = "Path to Livestreamer/Streamlink:"
        Else
            Label12.Text = "Pfad zu Livestreamer/Streamlink:"
        End If

        If My.Settings.Sprache = "english" Then
            ckBoxLoadlivestreamerrc.Text = "Load livestreamerrc (optional)"
        Else
            ckBoxLoadlivestreamerrc.Text = "Lade livestreamerrc (optional)"
        End If


        If My.Settings.Sprache = "english" Then
            btnAddLivestreamerPath.Text = "Choose"
        Else
            btnAddLivestreamerPath.Text = "Auswählen"
        End If

        '##########################

        If My.Settings.Sprache = "english" Then
            btnAddBrowserPath.Text = "Choose"
        Else
            btnAddBrowserPath.Text = "Auswählen"
        End If


        If My.Settings.Sprache = "english" Then
            Label11.Text = "Path to browser:"
        Else
            Label11.Text = "Pfad zu Browser:"
        End If

        '##########################

        If My.Settings.Sprache = "english" Then
            Label9.Text = "Path to videoplayer:"
        Else
            Label9.Text = "Pfad zu Videoplayer:"
        End If

        If My.Settings.Sprache = "english" Then
            btnAddVideoPlayerPath.Text = "Choose"
        Else
            btnAddVideoPlayerPath.Text = "Auswählen"
        End If

        If My.Settings.Sprache = "english" Then
            btnAddYoutubeDLPath.Text = "Choose"
        Else
            btnAddYoutubeDLPath.Text = "Auswählen"
        End If


        If My.Settings.Sprache = "english" Then
            Label5.Text = "Settings:"
        Else
            Label5.Text = "Einstellungen:"
        End If

        If My.Settings.Sprache = "english" Then
            TabPage4.Text = "Help"
        Else
            TabPage4.Text = "Hilfe"
        End If

        If My.Settings.Sprache = "english" Then
            btnUpdate.Text = "Check Update"
        Else
            btnUpdate.Text = "Update prüfen"
        End If

        If My.Settings.Sprache = "english" Then
            LinkLabel1.Text = "https://xstreamloader.example/en"
        Else
            ' Only the link text is set here, with a separate address for each language branch.
            LinkLabel1.Text = "https://xstreamloader.example"
        End If


        If My.Settings.Sprache = "english" Then
            Label14.Text = "Information and help about X-StreamLoader"
        Else
            Label14.Text = "Information und Hilfe zu X-StreamLoader"
        End If


        If My.Settings.Sprache = "english" Then
            Button2.Text = "Add game"
        Else
            Button2.Text = "Spiel hinzufügen"
        End If


        If My.Settings.Sprache = "english" Then
            Label20.Text = "Language:"
        Else
            Label20.Text = "  Sprache:"
        End If

        '##########################

        If My.Settings.Sprache = "english" Then
            ckBoxCustomSourceStream.Text = "Other source"
        Else
            ckBoxCustomSourceStream.Text = "andere Quelle"
        End If


        If My.Settings.Sprache = "english" Then
            ckBoxCustomSourceRecord.Text = "Other source"
        Else
            ckBoxCustomSourceRecord.Text = "andere Quelle"
        End If

        If My.Settings.Sprache = "english" Then
            ckBoxGeplanteAufnahme.Text = "Other source"
        Else
            ckBoxGeplanteAufnahme.Text = "andere Quelle"
        End If


        If My.Settings.Sprache = "english" Then
            Label21.Text = "Scheduled record:"
        Else
            Label21.Text = "Geplante Aufnahme:"
        End If

        If My.Settings.Sprache = "english" Then
            Label22.Text = "Day"
        Else
            Label22.Text = "Tag"
        End If

        If My.Settings.Sprache = "english" Then
            Label26.Text = "Month"
        Else
            Label26.Text = "Monat"
        End If

        If My.Settings.Sprache = "english" Then
            Label23.Text = "Year"
        Else
            Label23.Text = " Jahr"
        End If

        If My.Settings.Sprache = "english" Then
            Label25.Text = " Hour"
        Else
            Label25.Text = "Stunde"
        End If


        If My.Settings.Sprache = "english" Then
            Label24.Text = "Minute"
        Else
            Label24.Text = "Minute"
        End If

        If My.Settings.Sprache = "english" Then
            Label36.Text = "Quality:"
        Else
            Label36.Text = "Qualität:"
        End If

        If My.Settings.Sprache = "english" Then
            Label35.Text = "Day"
        Else
            Label35.Text = "Tag"
        End If

        If My.Settings.Sprache = "english" Then
            Label31.Text = "Month"
        Else
            Label31.Text = "Monat"
        End If


        If My.Settings.Sprache = "english" Then
            Label34.Text = "Year"
        Else
            Label34.Text = " Jahr"
        End If


        If My.Settings.Sprache = "english" Then
            Label32.Text = " Hour"
        Else
            Label32.Text = "Stunde"
        End If

        If My.Settings.Sprache = "english" Then
            btnAufnahmeSpeichern.Text = "Save"
        Else
            btnAufnahmeSpeichern.Text = "Speichern"
        End If

        If My.Settings.Sprache = "english" Then
            btnAufnahmeLöschen.Text = "Remove"
        Else
            btnAufnahmeLöschen.Text = "Entfernen"
        End If


        If My.Settings.Sprache = "english" Then
            ckBoxOwnRecordFileName.Text = " Filename:"
        Else
            ckBoxOwnRecordFileName.Text = "Dateiname:"
        End If


        'toolstip
        If My.Settings.Sprache = "english" Then
            btnSpielFavoritenEdit.Text = "Edit"
        Else
            btnSpielFavoritenEdit.Text = "Editieren"
        End If

        If My.Settings.Sprache = "english" Then
            ' Tooltips go through the form's ToolTip component and follow the same language switch
            ' as the captions.
            ToolTip.SetToolTip(Me.btnStarFavoritsStream, "Add favorite")
        Else
            ToolTip.SetToolTip(Me.btnStarFavoritsStream, "Favorit hinzufügen")
        End If

        If My.Settings.Sprache = "english" Then
            ToolTip.SetToolTip(Me.btnStarFavoritsRecord, "Add favorite")
        Else
            ToolTip.SetToolTip(Me.btnStarFavoritsRecord, "Favorit hinzufügen")
        End If

        If My.Settings.Sprache = "english" Then
            ToolTip.SetToolTip(Me.LinkLabel3, "Help")
        Else
            ToolTip.SetToolTip(Me.LinkLabel3, "Hilfe")
        End If

        If My.Settings.Sprache = "english" Then
            ToolTip.SetToolTip(Me.LinkLabel4, "Help")
        Else
            ToolTip.SetToolTip(Me.LinkLabel4, "Hilfe")
        End If

        If My.Settings.Sprache = "english" Then
            ToolTip.SetToolTip(Me.LinkLabel5, "Help")
        Else
            ToolTip.SetToolTip(Me.LinkLabel5, "Hilfe")
        End If

        If My.Settings.Sprache = "english" Then
            ToolTip.SetToolTip(Me.LinkLabel6, "Help")
        Else
            ToolTip.SetToolTip(Me.LinkLabel6, "Hilfe")
        End If

        If My.Settings.Sprache = "english" Then
            ToolTip.SetToolTip(Me.pbOnlineCheckLoading, "Online Check activ")
        Else
            ToolTip.SetToolTip(Me.pbOnlineCheckLoading, "Online Check aktiv")
        End If


        'Onlinecheck
        If My.Settings.Sprache = "english" Then
            lblOnlineCheck1.Text = "Enter ID:"
        Else
            lblOnlineCheck1.Text = "ID eintragen:"
        End If

        If My.Settings.Sprache = "english" Then
            lblOnlineCheck2.Text = "Choose source:"
        Else
            lblOnlineCheck2.Text = "Quelle wählen:"
        End If

        If My.Settings.Sprache = "english" Then
            lblOnlineCheck3.Text = "Quality:"
        Else
            lblOnlineCheck3.Text = "Qualität:"
        End If


        If My.Settings.Sprache = "english" Then
            lblOnlineCheck4.Text = "Key:"
        Else
            lblOnlineCheck4.Text = "Key:"
        End If

        If My.Settings.Sprache = "english" Then
            lblOnlineCheck_z1.Text = "For this function a free key is required."
        Else
            lblOnlineCheck_z1.Text = "Für diese Funktion wird ein kostenloser Schlüssel benötigt."
        End If

        If My.Settings.Sprache = "english" Then
            lblOnlineCheck_z2.Text = "Click on 'Create Key' to get one."
        Else
            lblOnlineCheck_z2.Text = "Auf 'Key erstellen' klicken, um einen zu erhalten."
        End If

        If My.Settings.Sprache = "english" Then
            lblOnlineCheck_z3.Text = "Create key"
        Else
            lblOnlineCheck_z3.Text = "Key erstellen"
        End If

        If My.Settings.Sprache = "english" Then
            lblOnlineCheck_z4.Text = "The key is after first usage valid for 24 hours."
        Else
            lblOnlineCheck_z4.Text = "Der Schlüssel ist nach der erstmaligen Verwendung für 24 Stunden gültig."
        End If

        'youtubedl
        If My.Settings.Sprache = "english" Then
            ckBoxUseYoutubeDL.Text = "Use youtube-dl"
        Else
            ckBoxUseYoutubeDL.Text = "Nutze youtube-dl"
        End If

        If My.Settings.Sprache = "english" Then
            ckBoxUrlFile.Text = "URL from list"
        Else
            ckBoxUrlFile.Text = "Url aus Liste"
        End If


        If My.Settings.Sprache = "english" Then
            ckBoxOnlineCheckFileName.Text = " Filename:"
        Else
            ckBoxOnlineCheckFileName.Text = "Dateiname:"
        End If

        If My.Settings.Sprache = "english" Then
            chkBoxAutoname.Text = "ID as filename"
        Else
            chkBoxAutoname.Text = "ID als Dateiname"
        End If

        'Url info

        If My.Settings.Sprache = "english" Then
            ' Only the English branch sets this label. Under German it keeps the text it was given
            ' in the designer.
            Label37.Text = "INFO: By using url's like www or http it's required to select 'other Source'!"
        End If


        If My.Settings.Sprache = "english" Then
            ' The scheduled-record quality list has ten fixed entries and no custom entry. The
            ' first four are translated and the six resolutions are the same in both languages, so
            ' an index means the same quality whichever language is active: index 1 is "high" or
            ' "hoch". No index is selected here.
            cbQualityAufnahme.Items.AddRange(New Object() {"very high", "high", "medium", "low", "1080p60", "720p60", "1080p", "720p", "480p", "360p"})
        Else
            cbQualityAufnahme.Items.AddRange(New Object() {"sehr hoch", "hoch", "mittel", "gering", "1080p60", "720p60", "1080p", "720p", "480p", "360p"})
        End If

        '#########################################################################
        'OCR CBX
        Dim OwnOnlineCheck As String = My.Settings.OnlineCheckOwnQuality
        If My.Settings.Sprache = "english" Then
            ' An eleventh entry at index 10 holds the custom quality from OnlineCheckOwnQuality.
            ' The stored index is assigned directly. ComboBox.SelectedIndex throws
            ' ArgumentOutOfRangeException for values below -1 or above 10, and this line is
            ' outside any Try, so the rest of this handler would not run.
            cbQualityAufnahmeOnlineCheck.Items.AddRange(New Object() {"very high", "high", "medium", "low", "1080p60", "720p60", "1080p", "720p", "480p", "360p", OwnOnlineCheck})
            cbQualityAufnahmeOnlineCheck.SelectedIndex = My.Settings.OnlineCheckQualitySelectedIndex
        Else
            cbQualityAufnahmeOnlineCheck.Items.AddRange(New Object() {"sehr hoch", "hoch", "mittel", "gering", "1080p60", "720p60", "1080p", "720p", "480p", "360p", OwnOnlineCheck})
            cbQualityAufnahmeOnlineCheck.SelectedIndex = My.Settings.OnlineCheckQualitySelectedIndex
        End If

        '#########################################################################
        'Listview1
        If File.Exists(Application.StartupPath & "\favorites_games.txt") Then
            ' Game favorites load only when the file exists beside the executable. A missing file
            ' leaves ListView1 empty without any message.
            LoadListViewItems(ListView1, Application.StartupPath & "\favorites_games.txt")
        End If

        '###############################################################
        'Logwindow
        Module1.AddContextMenu(Me.rtbLogWindow)
        '###############################################################

        '#########################################################################
        'letzte values laden vodplayer, livestreamer, browser, channel

        cbLanguage.Text = INI_ReadValueFromFile("language", "language", "", ".\config.ini")
        ' Each path is read from config.ini with an empty default, so a missing key leaves its box
        ' empty and triggers the path warnings below.
        tbBrowserPath.Text = INI_ReadValueFromFile("Browser", "browser", "", ".\config.ini")
        tbLivestreamerPath.Text = INI_ReadValueFromFile("Livestreamer", "livestreamer", "", ".\config.ini")
        tbSaveRecordPath.Text = INI_ReadValueFromFile("RecordPath", "path", "", ".\config.ini")
        tbYoutubeDLPath.Text = INI_ReadValueFromFile("Youtube-DL", "youtube-dl", "", ".\config.ini")

        '#########################################################################
        'contentent verteilen
        Try

            Dim LoadstringConfig() As String
            ' xstreamloaderrc must hold at least two lines: first "player=..." and then
            ' "rtmpdump=...". A missing file raises FileNotFoundException and a file with fewer
            ' than two lines raises IndexOutOfRangeException; both are handled below. Any other
            ' I/O exception is not caught here.
            LoadstringConfig = System.IO.File.ReadAllLines(Application.StartupPath & "\xstreamloaderrc")
            ' Replace strips the key prefix wherever it appears and leaves the path, so
            ' "player=C:\Tools\player.exe" gives "C:\Tools\player.exe". If only the second line is
            ' missing, the player box is already filled when the exception is raised.
            tbVideoPlayerPath.Text = LoadstringConfig(0).Replace("player=", "")
            tbrtmpdumpPath.Text = LoadstringConfig(1).Replace("rtmpdump=", "")
            ' The settings copies of the tool paths come straight from the same config.ini keys as
            ' the text boxes above. They are only updated when xstreamloaderrc was read without an
            ' exception.
            My.Settings.Settings_LivestreamerPath = INI_ReadValueFromFile("Livestreamer", "livestreamer", "", ".\config.ini")
            My.Settings.Settings_YoutubeDLPath = INI_ReadValueFromFile("Youtube-DL", "youtube-dl", "", ".\config.ini")

            ' When all five paths are empty, one summary box is shown; otherwise each missing path
            ' gets its own box. For example, if only the browser path is empty, exactly one
            ' message appears, naming 'Browser'.
            If My.Settings.Sprache = "english" And tbVideoPlayerPath.Text = String.Empty And tbrtmpdumpPath.Text = String.Empty And tbBrowserPath.Text = String.Empty And tbLivestreamerPath.Text = String.Empty And tbSaveRecordPath.Text = String.Empty Then
                MsgBox("Some required settings could not be loaded." & vbNewLine & vbNewLine & "Please check it in the tab settings!", vbInformation, "Error")

            ElseIf My.Settings.Sprache = "deutsch" And tbVideoPlayerPath.Text = String.Empty And tbrtmpdumpPath.Text = String.Empty And tbBrowserPath.Text = String.Empty And tbLivestreamerPath.Text = String.Empty And tbSaveRecordPath.Text = String.Empty Then
                MsgBox("Einige erforderliche Einstellungen konnten nicht geladen werden." & vbNewLine & vbNewLine & "Bitte im Tab Einstellungen prüfen!", vbInformation, "Fehler")


            Else


                ' Every path is checked separately, so several missing paths produce several
                ' message boxes in a row. The order is player, rtmpdump, browser, streaming tool,
                ' record path.
                If My.Settings.Sprache = "english" Then
                    If tbVideoPlayerPath.Text = String.Empty Then
                        MsgBox("A required setting could not be loaded." & vbNewLine & vbNewLine & "Please enter the path to 'Videoplayer' in the tab settings!", vbInformation, "Check settings")
                    End If
                Else
                    If tbVideoPlayerPath.Text = String.Empty Then
                        MsgBox("Eine erforderliche Einstellung konnte nicht geladen werden." & vbNewLine & vbNewLine & "Bitte den Pfad zu 'Videoplayer' im Tab Einstellungen eintragen!", vbInformation, "Einstellungen prüfen")
                    End If
                End If

                If My.Settings.Sprache = "english" Then
                    If tbrtmpdumpPath.Text = String.Empty Then
                        MsgBox("A required setting could not be loaded." & vbNewLine & vbNewLine & "Please enter the path to 'rtmpdump.exe' in the tab settings!", vbInformation, "Check settings")
                    End If
                Else
                    If tbrtmpdumpPath.Text = String.Empty Then
                        MsgBox("Eine erforderliche Einstellung konnte nicht geladen werden." & vbNewLine & vbNewLine & "Bitte den Pfad zu'rtmpdump.exe' im Tab Einstellungen eintragen!", vbInformation, "Einstellungen prüfen")
                    End If
                End If


                If My.Settings.Sprache = "english" Then
                    If tbBrowserPath.Text = String.Empty Then
                        MsgBox("A required setting could not be loaded." & vbNewLine & vbNewLine & "Please enter the path to 'Browser' in the tab settings!", vbInformation, "Check settings")
                    End If
                Else
                    If tbBrowserPath.Text = String.Empty Then
                        MsgBox("Eine erforderliche Einstellung konnte nicht geladen werden." & vbNewLine & vbNewLine & "Bitte den Pfad zu 'Browser' im Tab Einstellungen eintragen!", vbInformation, "Einstellungen prüfen")
                    End If
                End If

                If My.Settings.Sprache = "english" Then
                    If tbLivestreamerPath.Text = String.Empty Then
                        MsgBox("A required setting could not be loaded." & vbNewLine & vbNewLine & "Please enter the path to 'livestreamer.exe' or 'streamlink.exe' in the tab settings!", vbInformation, "Check settings")
                    End If
                Else
                    If tbLivestreamerPath.Text = String.Empty Then
                        MsgBox("Eine erforderliche Einstellung konnte nicht geladen werden." & vbNewLine & vbNewLine & "Bitte den Pfad zu 'livestreamer.exe' oder 'streamlink.exe' im Tab Einstellungen eintragen!", vbInformation, "Einstellungen prüfen")
                    End If
                End If

                If My.Settings.Sprache = "english" Then
                    If tbSaveRecordPath.Text = String.Empty Then
                        MsgBox("A required setting could not be loaded." & vbNewLine & vbNewLine & "Please enter the 'Path to Records' in the tab settings!", vbInformation, "Check settings")
                    End If
                Else
                    If tbSaveRecordPath.Text = String.Empty Then
                        MsgBox("Eine erforderliche Einstellung konnte nicht geladen werden." & vbNewLine & vbNewLine & "Bitte den 'Pfad zu Aufnahmen' im Tab Einstellungen eintragen!", vbInformation, "Einstellungen prüfen")
                    End If
                End If


            End If


        Catch ex As FileNotFoundException

            ' Reached when xstreamloaderrc is missing. The whole path check above is skipped, so
            ' an empty browser, streaming tool or record path gives no warning in this case.
            If My.Settings.Sprache = "english" Then

                MsgBox("Some required settings could not be loaded." & vbNewLine & vbNewLine & "Please enter the path to 'Videoplayer' und 'rtmpdump.exe' in the tab settings!", vbInformation, "Check settings")
            Else
                MsgBox("Einige erforderliche Einstellung konnten nicht geladen werden." & vbNewLine & vbNewLine & "Bitte den Pfad zu 'Videoplayer' und 'rtmpdump.exe' im Tab Einstellungen eintragen!", vbInformation, "Einstellungen prüfen")
            End If

        Catch ex As IndexOutOfRangeException

            ' Reached when the file has fewer than two lines. It shows the same message as a
            ' missing file, and the same checks are skipped.
            If My.Settings.Sprache = "english" Then

                MsgBox("Some required settings could not be loaded." & vbNewLine & vbNewLine & "Please enter the path to 'Videoplayer' und 'rtmpdump.exe' in the tab settings!", vbInformation, "Check settings")
            Else
                MsgBox("Einige erforderliche Einstellung konnten nicht geladen werden." & vbNewLine & vbNewLine & "Bitte den Pfad zu 'Videoplayer' und 'rtmpdump.exe' im Tab Einstellungen eintragen!", vbInformation, "Einstellungen prüfen")
            End If

        End Try

        '#########################################################################
        'ersteller values laden listbox

        Dim favFile As String = Application.StartupPath + ".\favorites.txt"
        Try
            ' Only a missing file is tolerated here, and any other read error leaves the handler.
            ' The reads below differ: they swallow every exception.
            lbUserFavoritesList.Items.AddRange(File.ReadAllLines(favFile)) 'Adds all lines into a listbox
        Catch ex As FileNotFoundException
        End Try
        '-------------------------------------------------------------------
        'letzte werte aus favprites laden

        Try
            ' Any error is swallowed and the list stays empty.
            cbStreamName.Items.Clear()
            cbStreamName.Items.AddRange(System.IO.File.ReadAllLines(favFile))
        Catch ex As Exception

        End Try

        '#########################################################################
        'letzte werte aus favprites laden

        Try
            ' Each ID combo box reads the same favorites file on its own. Clear runs before the
            ' read, so on an error the box ends empty rather than keeping older items.
            cbRecordName.Items.Clear()
            cbRecordName.Items.AddRange(System.IO.File.ReadAllLines(favFile))
        Catch ex As Exception


        End Try

        Try
            cbAufnahmeID.Items.Clear()
            ' The scheduled-record ID list is filled from the same favorites file as the stream
            ' and record lists.
            cbAufnahmeID.Items.AddRange(System.IO.File.ReadAllLines(favFile))
        Catch ex As Exception


        End Try

        Try
            cbRecordNameOnlineCheck.Items.Clear()
            cbRecordNameOnlineCheck.Items.AddRange(System.IO.File.ReadAllLines(favFile))
        Catch ex As Exception


        End Try

        '#########################################################################
        'items
        Dim OwnStream As String = My.Settings.lastResolutionStream
        ' This list has the same eleven-entry layout as the online-check list: ten fixed
        ' qualities, then the last custom stream resolution at index 10. A stored index of 10
        ' therefore reselects that custom value.
        If My.Settings.Sprache = "english" Then
            cbQualityStream.Items.AddRange(New Object() {"very high", "high", "medium", "low", "1080p60", "720p60", "1080p", "720p", "480p", "360p", OwnStream})
            cbQualityStream.SelectedIndex = My.Settings.QualityStreamSelectedIndex
        Else
            cbQualityStream.Items.AddRange(New Object() {"sehr hoch", "hoch", "mittel", "gering", "1080p60", "720p60", "1080p", "720p", "480p", "360p", OwnStream})
            cbQualityStream.SelectedIndex = My.Settings.QualityStreamSelectedIndex
        End If

        Dim OwnRecord As String = My.Settings.lastResolutionRecord
        If My.Settings.Sprache = "english" Then
            cbQualityRecord.Items.AddRange(New Object() {"very high", "high", "medium", "low", "1080p60", "720p60", "1080p", "720p", "480p", "360p", OwnRecord})
            ' The record tab mirrors the stream tab, with its own custom resolution and its own
            ' stored index. The same range of -1 to 10 applies to that index.
            cbQualityRecord.SelectedIndex = My.Settings.QualityRecordSelectedIndex
        Else
            cbQualityRecord.Items.AddRange(New Object() {"sehr hoch", "hoch", "mittel", "gering", "1080p60", "720p60", "1080p", "720p", "480p", "360p", OwnRecord})
            cbQualityRecord.SelectedIndex = My.Settings.QualityRecordSelectedIndex
        End If

        ' Both branches add the same three platform names, which are not translated. Index 0
        ' selects Dailymotion on every load, whatever was chosen before.
        If My.Settings.Sprache = "english" Then
            cbAufnahmePlattform.Items.AddRange(New Object() {"Dailymotion", "Twitch", "Youtube"})
            cbAufnahmePlattform.SelectedIndex = 0
        Else
            cbAufnahmePlattform.Items.AddRange(New Object() {"Dailymotion", "Twitch", "Youtube"})
            cbAufnahmePlattform.SelectedIndex = 0
        End If


        Dim ownYTdlResolutions As String = My.Settings.OwnYTdlResolution
        ' The entries are youtube-dl command-line options, shown unchanged in both languages. Nine
        ' fixed option sets come first and the stored custom option string sits at index 9; for
        ' example, index 1 selects "-f best".
        cbYoutubeDLQualityRecord.Items.AddRange(New Object() {"-x", "-f best", "-f bestvideo+bestaudio", "-f bestvideo -x", "-f bestaudio -x", "-f mp4", "-f 137+140", "-f bestvideo[ext=mp4]+bestaudio[ext=m4a]/mp4", "-f bestvideo+bestaudio[ext=m4a]/bestvideo+bestaudio/best", ownYTdlResolutions})
        ' A stored index above 9 or below -1 raises ArgumentOutOfRangeException here, at the very
        ' end of the load.
        cbYoutubeDLQualityRecord.SelectedIndex = My.Settings.YTdlSelectedIndex


    End Sub

End Class
