<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnStartStream As System.Windows.Forms.Button
    Friend WithEvents rtbLogWindow As System.Windows.Forms.RichTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents ckBoxChat As System.Windows.Forms.CheckBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents btnStartRecord As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cbStreamLocation As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cbRecordLocation As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents btnDeleteFavorits As System.Windows.Forms.Button
    Friend WithEvents btnAddUserFavorits As System.Windows.Forms.Button
    Friend WithEvents tbUserFavorites As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnResetSelectedFavorits As System.Windows.Forms.Button
    Friend WithEvents lbUserFavoritesList As System.Windows.Forms.ListBox
    Friend WithEvents cbStreamName As System.Windows.Forms.ComboBox
    Friend WithEvents cbRecordName As System.Windows.Forms.ComboBox
    Friend WithEvents btnAddVideoPlayerPath As System.Windows.Forms.Button
    Friend WithEvents ofdPathTo As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnAddBrowserPath As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnAddLivestreamerPath As System.Windows.Forms.Button
    Friend WithEvents btnAddrtmpdumpPath As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents tbVideoPlayerPath As System.Windows.Forms.TextBox
    Friend WithEvents tbBrowserPath As System.Windows.Forms.TextBox
    Friend WithEvents tbLivestreamerPath As System.Windows.Forms.TextBox
    Friend WithEvents tbrtmpdumpPath As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents cbSpielFavoritenPlattform As System.Windows.Forms.ComboBox
    Friend WithEvents tbSpielFavoritenUrl As System.Windows.Forms.TextBox
    Friend WithEvents tbSpielFavoritenString As System.Windows.Forms.TextBox
    Friend WithEvents btnSpielFavoritenAdd As System.Windows.Forms.Button
    Friend WithEvents btnSpielFavoritenReset As System.Windows.Forms.Button
    Friend WithEvents btnSpielFavoritenDelete As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents Titel As System.Windows.Forms.ColumnHeader
    Friend WithEvents Plattform As System.Windows.Forms.ColumnHeader
    Friend WithEvents Url As System.Windows.Forms.ColumnHeader
    Friend WithEvents tbSpielFavoritenTitel As System.Windows.Forms.TextBox
    Friend WithEvents tbSpielFavoritenName As System.Windows.Forms.TextBox
    Friend WithEvents theString As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ckBoxsetForeground As System.Windows.Forms.CheckBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents btnSaveRecordPath As System.Windows.Forms.Button
    Friend WithEvents tbSaveRecordPath As System.Windows.Forms.TextBox
    Friend WithEvents cbLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents ckBoxCustomSourceStream As System.Windows.Forms.CheckBox
    Friend WithEvents ckBoxCustomSourceRecord As System.Windows.Forms.CheckBox
    Friend WithEvents lblViewer As System.Windows.Forms.Label
    Friend WithEvents lblSpielTitel As System.Windows.Forms.Label
    Friend WithEvents lblBeschreibung As System.Windows.Forms.Label
    Friend WithEvents tmrCheckInfoTwitch As System.Windows.Forms.Timer
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents tmrCheckInfoSmashcast As System.Windows.Forms.Timer
    Friend WithEvents tmrCheckInfoGamingYoutube As System.Windows.Forms.Timer
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents ckBoxLoadlivestreamerrc As System.Windows.Forms.CheckBox
    Friend WithEvents tmrAufnahme As System.Windows.Forms.Timer
    Friend WithEvents cbQualityStream As System.Windows.Forms.ComboBox
    Friend WithEvents cbQualityRecord As System.Windows.Forms.ComboBox
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel5 As System.Windows.Forms.LinkLabel
    Friend WithEvents tmrCheckInfoMixer As System.Windows.Forms.Timer
    Friend WithEvents tbOwnRecordFileName As System.Windows.Forms.TextBox
    Friend WithEvents btnSpielFavoritenEdit As System.Windows.Forms.Button
    Friend WithEvents btnStarFavoritsStream As System.Windows.Forms.Button
    Friend WithEvents btnStarFavoritsRecord As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents tmrOnlineCheck As System.Windows.Forms.Timer
    Friend WithEvents btnAddYoutubeDLPath As System.Windows.Forms.Button
    Friend WithEvents tbYoutubeDLPath As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents ckBoxUseYoutubeDL As System.Windows.Forms.CheckBox
    Friend WithEvents cbYoutubeDLQualityRecord As System.Windows.Forms.ComboBox
    Friend WithEvents tbRecordStundeEnde As System.Windows.Forms.TextBox
    Friend WithEvents tbRecordMinuteEnde As System.Windows.Forms.TextBox
    Friend WithEvents tbRecordJahrEnde As System.Windows.Forms.TextBox
    Friend WithEvents tbRecordMonatEnde As System.Windows.Forms.TextBox
    Friend WithEvents tbRecordTagEnde As System.Windows.Forms.TextBox
    Friend WithEvents tbAufnahmeID As System.Windows.Forms.TextBox
    Friend WithEvents tbAufnahmePlattform As System.Windows.Forms.TextBox
    Friend WithEvents tbAufnahmeQualität As System.Windows.Forms.TextBox
    Friend WithEvents tbAufnahmeDatum As System.Windows.Forms.TextBox
    Friend WithEvents tbRecordStunde As System.Windows.Forms.TextBox
    Friend WithEvents tbRecordMinute As System.Windows.Forms.TextBox
    Friend WithEvents tbRecordJahr As System.Windows.Forms.TextBox
    Friend WithEvents tbRecordMonat As System.Windows.Forms.TextBox
    Friend WithEvents tbRecordTag As System.Windows.Forms.TextBox
    Friend WithEvents ckBoxGeplanteAufnahme As System.Windows.Forms.CheckBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cbQualityAufnahme As System.Windows.Forms.ComboBox
    Friend WithEvents cbAufnahmePlattform As System.Windows.Forms.ComboBox
    Friend WithEvents cbAufnahmeID As System.Windows.Forms.ComboBox
    Friend WithEvents btnAufnahmeLöschen As System.Windows.Forms.Button
    Friend WithEvents btnAufnahmeSpeichern As System.Windows.Forms.Button
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lblDatumZeit As System.Windows.Forms.Label
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents pbOnlineCheckLoading As System.Windows.Forms.PictureBox
    Friend WithEvents lblOnlineCheckInfo As System.Windows.Forms.Label
    Friend WithEvents btnStartOnlineCheck As System.Windows.Forms.Button
    Friend WithEvents lblOnlineCheck_z4 As System.Windows.Forms.Label
    Friend WithEvents lblOnlineCheck_z3 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblOnlineCheck_z2 As System.Windows.Forms.Label
    Friend WithEvents lblOnlineCheck_z1 As System.Windows.Forms.Label
    Friend WithEvents tbOnlineCheckKey As System.Windows.Forms.TextBox
    Friend WithEvents lblOnlineCheck4 As System.Windows.Forms.Label
    Friend WithEvents lblOnlineCheck3 As System.Windows.Forms.Label
    Friend WithEvents lblOnlineCheck2 As System.Windows.Forms.Label
    Friend WithEvents lblOnlineCheck1 As System.Windows.Forms.Label
    Friend WithEvents cbQualityAufnahmeOnlineCheck As System.Windows.Forms.ComboBox
    Friend WithEvents cbAufnahmePlattformOnlineCheck As System.Windows.Forms.ComboBox
    Friend WithEvents cbRecordNameOnlineCheck As System.Windows.Forms.ComboBox
    Friend WithEvents tmrOnlineCheckRetry As System.Windows.Forms.Timer
    Friend WithEvents rtbOCRLog As System.Windows.Forms.RichTextBox
    Friend WithEvents tbOCRFileName As System.Windows.Forms.TextBox
    Friend WithEvents lblOnlineCheckInfo2 As System.Windows.Forms.Label
    Friend WithEvents btnStopRecord As System.Windows.Forms.Button
    Friend WithEvents LinkLabel6 As System.Windows.Forms.LinkLabel
    Friend WithEvents chkBoxAutoname As System.Windows.Forms.CheckBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents ckBoxUrlFile As System.Windows.Forms.CheckBox
    Friend WithEvents LinkLabel7 As System.Windows.Forms.LinkLabel
End Class
