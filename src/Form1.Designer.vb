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

    'Hinweis: Die folgende Prozedur ist für den "Windows Form-Designer" erforderlich.
    'Das Bearbeiten ist mit dem "Windows Form-Designer" möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.btnStartStream = New System.Windows.Forms.Button()
        Me.rtbLogWindow = New System.Windows.Forms.RichTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.ckBoxChat = New System.Windows.Forms.CheckBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.btnStarFavoritsStream = New System.Windows.Forms.Button()
        Me.cbQualityStream = New System.Windows.Forms.ComboBox()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.lblViewer = New System.Windows.Forms.Label()
        Me.lblSpielTitel = New System.Windows.Forms.Label()
        Me.lblBeschreibung = New System.Windows.Forms.Label()
        Me.ckBoxCustomSourceStream = New System.Windows.Forms.CheckBox()
        Me.cbStreamName = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cbStreamLocation = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.LinkLabel7 = New System.Windows.Forms.LinkLabel()
        Me.ckBoxUrlFile = New System.Windows.Forms.CheckBox()
        Me.btnStopRecord = New System.Windows.Forms.Button()
        Me.cbYoutubeDLQualityRecord = New System.Windows.Forms.ComboBox()
        Me.ckBoxUseYoutubeDL = New System.Windows.Forms.CheckBox()
        Me.btnStarFavoritsRecord = New System.Windows.Forms.Button()
        Me.tbOwnRecordFileName = New System.Windows.Forms.TextBox()
        Me.ckBoxOwnRecordFileName = New System.Windows.Forms.CheckBox()
        Me.cbQualityRecord = New System.Windows.Forms.ComboBox()
        Me.tbRecordStundeEnde = New System.Windows.Forms.TextBox()
        Me.tbRecordMinuteEnde = New System.Windows.Forms.TextBox()
        Me.tbRecordJahrEnde = New System.Windows.Forms.TextBox()
        Me.tbRecordMonatEnde = New System.Windows.Forms.TextBox()
        Me.tbRecordTagEnde = New System.Windows.Forms.TextBox()
        Me.tbAufnahmeID = New System.Windows.Forms.TextBox()
        Me.tbAufnahmePlattform = New System.Windows.Forms.TextBox()
        Me.tbAufnahmeQualität = New System.Windows.Forms.TextBox()
        Me.tbAufnahmeDatum = New System.Windows.Forms.TextBox()
        Me.tbRecordStunde = New System.Windows.Forms.TextBox()
        Me.tbRecordMinute = New System.Windows.Forms.TextBox()
        Me.tbRecordJahr = New System.Windows.Forms.TextBox()
        Me.tbRecordMonat = New System.Windows.Forms.TextBox()
        Me.tbRecordTag = New System.Windows.Forms.TextBox()
        Me.ckBoxCustomSourceRecord = New System.Windows.Forms.CheckBox()
        Me.cbRecordName = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cbRecordLocation = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnStartRecord = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ckBoxGeplanteAufnahme = New System.Windows.Forms.CheckBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.cbQualityAufnahme = New System.Windows.Forms.ComboBox()
        Me.cbAufnahmePlattform = New System.Windows.Forms.ComboBox()
        Me.cbAufnahmeID = New System.Windows.Forms.ComboBox()
        Me.btnAufnahmeLöschen = New System.Windows.Forms.Button()
        Me.btnAufnahmeSpeichern = New System.Windows.Forms.Button()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lblDatumZeit = New System.Windows.Forms.Label()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.rtbOCRLog = New System.Windows.Forms.RichTextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkBoxAutoname = New System.Windows.Forms.CheckBox()
        Me.LinkLabel6 = New System.Windows.Forms.LinkLabel()
        Me.lblOnlineCheckInfo2 = New System.Windows.Forms.Label()
        Me.tbOCRFileName = New System.Windows.Forms.TextBox()
        Me.ckBoxOnlineCheckFileName = New System.Windows.Forms.CheckBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.pbOnlineCheckLoading = New System.Windows.Forms.PictureBox()
        Me.lblOnlineCheckInfo = New System.Windows.Forms.Label()
        Me.btnStartOnlineCheck = New System.Windows.Forms.Button()
        Me.lblOnlineCheck_z4 = New System.Windows.Forms.Label()
        Me.lblOnlineCheck_z3 = New System.Windows.Forms.LinkLabel()
        Me.lblOnlineCheck_z2 = New System.Windows.Forms.Label()
        Me.lblOnlineCheck_z1 = New System.Windows.Forms.Label()
        Me.tbOnlineCheckKey = New System.Windows.Forms.TextBox()
        Me.lblOnlineCheck4 = New System.Windows.Forms.Label()
        Me.lblOnlineCheck3 = New System.Windows.Forms.Label()
        Me.lblOnlineCheck2 = New System.Windows.Forms.Label()
        Me.lblOnlineCheck1 = New System.Windows.Forms.Label()
        Me.cbQualityAufnahmeOnlineCheck = New System.Windows.Forms.ComboBox()
        Me.cbAufnahmePlattformOnlineCheck = New System.Windows.Forms.ComboBox()
        Me.cbRecordNameOnlineCheck = New System.Windows.Forms.ComboBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel()
        Me.btnResetSelectedFavorits = New System.Windows.Forms.Button()
        Me.btnDeleteFavorits = New System.Windows.Forms.Button()
        Me.btnAddUserFavorits = New System.Windows.Forms.Button()
        Me.tbUserFavorites = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lbUserFavoritesList = New System.Windows.Forms.ListBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.btnSpielFavoritenEdit = New System.Windows.Forms.Button()
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.tbSpielFavoritenTitel = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cbSpielFavoritenPlattform = New System.Windows.Forms.ComboBox()
        Me.tbSpielFavoritenUrl = New System.Windows.Forms.TextBox()
        Me.tbSpielFavoritenString = New System.Windows.Forms.TextBox()
        Me.btnSpielFavoritenAdd = New System.Windows.Forms.Button()
        Me.btnSpielFavoritenReset = New System.Windows.Forms.Button()
        Me.btnSpielFavoritenDelete = New System.Windows.Forms.Button()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.Titel = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Plattform = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Url = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.theString = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.btnAddYoutubeDLPath = New System.Windows.Forms.Button()
        Me.tbYoutubeDLPath = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.ckBoxLoadlivestreamerrc = New System.Windows.Forms.CheckBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cbLanguage = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.btnSaveRecordPath = New System.Windows.Forms.Button()
        Me.tbSaveRecordPath = New System.Windows.Forms.TextBox()
        Me.ckBoxsetForeground = New System.Windows.Forms.CheckBox()
        Me.tbrtmpdumpPath = New System.Windows.Forms.TextBox()
        Me.tbLivestreamerPath = New System.Windows.Forms.TextBox()
        Me.tbBrowserPath = New System.Windows.Forms.TextBox()
        Me.tbVideoPlayerPath = New System.Windows.Forms.TextBox()
        Me.btnAddrtmpdumpPath = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.btnAddLivestreamerPath = New System.Windows.Forms.Button()
        Me.btnAddBrowserPath = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnAddVideoPlayerPath = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ofdPathTo = New System.Windows.Forms.OpenFileDialog()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.tbSpielFavoritenName = New System.Windows.Forms.TextBox()
        Me.tmrCheckInfoTwitch = New System.Windows.Forms.Timer(Me.components)
        Me.tmrCheckInfoSmashcast = New System.Windows.Forms.Timer(Me.components)
        Me.tmrCheckInfoGamingYoutube = New System.Windows.Forms.Timer(Me.components)
        Me.tmrAufnahme = New System.Windows.Forms.Timer(Me.components)
        Me.tmrCheckInfoMixer = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.tmrOnlineCheck = New System.Windows.Forms.Timer(Me.components)
        Me.tmrOnlineCheckRetry = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.pbOnlineCheckLoading, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnStartStream
        '
        Me.btnStartStream.Enabled = False
        Me.btnStartStream.Location = New System.Drawing.Point(276, 33)
        Me.btnStartStream.Name = "btnStartStream"
        Me.btnStartStream.Size = New System.Drawing.Size(75, 23)
        Me.btnStartStream.TabIndex = 15
        Me.btnStartStream.Text = "Start"
        Me.btnStartStream.UseVisualStyleBackColor = True
        '
        'rtbLogWindow
        '
        Me.rtbLogWindow.BackColor = System.Drawing.SystemColors.Window
        Me.rtbLogWindow.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.rtbLogWindow.Location = New System.Drawing.Point(6, 172)
        Me.rtbLogWindow.Name = "rtbLogWindow"
        Me.rtbLogWindow.ReadOnly = True
        Me.rtbLogWindow.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtbLogWindow.Size = New System.Drawing.Size(507, 135)
        Me.rtbLogWindow.TabIndex = 7
        Me.rtbLogWindow.TabStop = False
        Me.rtbLogWindow.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "ID eintragen:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(3, 157)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(84, 13)
        Me.Label29.TabIndex = 5
        Me.Label29.Text = "Kommando Log:"
        '
        'ckBoxChat
        '
        Me.ckBoxChat.AutoSize = True
        Me.ckBoxChat.Enabled = False
        Me.ckBoxChat.Location = New System.Drawing.Point(10, 63)
        Me.ckBoxChat.Name = "ckBoxChat"
        Me.ckBoxChat.Size = New System.Drawing.Size(48, 17)
        Me.ckBoxChat.TabIndex = 35
        Me.ckBoxChat.Text = "Chat"
        Me.ckBoxChat.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(-4, 1)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(530, 345)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage1.Controls.Add(Me.Label37)
        Me.TabPage1.Controls.Add(Me.btnStarFavoritsStream)
        Me.TabPage1.Controls.Add(Me.cbQualityStream)
        Me.TabPage1.Controls.Add(Me.lblStatus)
        Me.TabPage1.Controls.Add(Me.lblViewer)
        Me.TabPage1.Controls.Add(Me.lblSpielTitel)
        Me.TabPage1.Controls.Add(Me.lblBeschreibung)
        Me.TabPage1.Controls.Add(Me.ckBoxCustomSourceStream)
        Me.TabPage1.Controls.Add(Me.cbStreamName)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.cbStreamLocation)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.rtbLogWindow)
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.ckBoxChat)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.btnStartStream)
        Me.TabPage1.ForeColor = System.Drawing.Color.Black
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(522, 319)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Stream"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.ForeColor = System.Drawing.Color.Red
        Me.Label37.Location = New System.Drawing.Point(57, 63)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(390, 13)
        Me.Label37.TabIndex = 41
        Me.Label37.Text = "INFO: Bei Verwendung von URL's wie www oder http 'andere Quelle' auswählen!"
        Me.Label37.Visible = False
        '
        'btnStarFavoritsStream
        '
        Me.btnStarFavoritsStream.BackgroundImage = CType(resources.GetObject("btnStarFavoritsStream.BackgroundImage"), System.Drawing.Image)
        Me.btnStarFavoritsStream.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnStarFavoritsStream.Location = New System.Drawing.Point(353, 34)
        Me.btnStarFavoritsStream.Name = "btnStarFavoritsStream"
        Me.btnStarFavoritsStream.Size = New System.Drawing.Size(29, 21)
        Me.btnStarFavoritsStream.TabIndex = 20
        Me.btnStarFavoritsStream.UseVisualStyleBackColor = True
        '
        'cbQualityStream
        '
        Me.cbQualityStream.FormattingEnabled = True
        Me.cbQualityStream.Location = New System.Drawing.Point(51, 84)
        Me.cbQualityStream.Name = "cbQualityStream"
        Me.cbQualityStream.Size = New System.Drawing.Size(121, 21)
        Me.cbQualityStream.TabIndex = 40
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(470, 158)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(37, 13)
        Me.lblStatus.TabIndex = 25
        Me.lblStatus.Text = "Status"
        Me.lblStatus.Visible = False
        '
        'lblViewer
        '
        Me.lblViewer.AutoSize = True
        Me.lblViewer.BackColor = System.Drawing.Color.Transparent
        Me.lblViewer.Location = New System.Drawing.Point(3, 139)
        Me.lblViewer.Name = "lblViewer"
        Me.lblViewer.Size = New System.Drawing.Size(10, 13)
        Me.lblViewer.TabIndex = 24
        Me.lblViewer.Text = " "
        '
        'lblSpielTitel
        '
        Me.lblSpielTitel.AutoSize = True
        Me.lblSpielTitel.BackColor = System.Drawing.Color.Transparent
        Me.lblSpielTitel.ForeColor = System.Drawing.Color.Black
        Me.lblSpielTitel.Location = New System.Drawing.Point(3, 109)
        Me.lblSpielTitel.Name = "lblSpielTitel"
        Me.lblSpielTitel.Size = New System.Drawing.Size(10, 13)
        Me.lblSpielTitel.TabIndex = 23
        Me.lblSpielTitel.Text = " "
        '
        'lblBeschreibung
        '
        Me.lblBeschreibung.AutoSize = True
        Me.lblBeschreibung.BackColor = System.Drawing.Color.Transparent
        Me.lblBeschreibung.Location = New System.Drawing.Point(3, 124)
        Me.lblBeschreibung.Name = "lblBeschreibung"
        Me.lblBeschreibung.Size = New System.Drawing.Size(10, 13)
        Me.lblBeschreibung.TabIndex = 22
        Me.lblBeschreibung.Text = " "
        '
        'ckBoxCustomSourceStream
        '
        Me.ckBoxCustomSourceStream.AutoSize = True
        Me.ckBoxCustomSourceStream.Location = New System.Drawing.Point(392, 34)
        Me.ckBoxCustomSourceStream.Name = "ckBoxCustomSourceStream"
        Me.ckBoxCustomSourceStream.Size = New System.Drawing.Size(92, 17)
        Me.ckBoxCustomSourceStream.TabIndex = 30
        Me.ckBoxCustomSourceStream.Text = "andere Quelle"
        Me.ckBoxCustomSourceStream.UseVisualStyleBackColor = True
        '
        'cbStreamName
        '
        Me.cbStreamName.AllowDrop = True
        Me.cbStreamName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cbStreamName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbStreamName.DropDownWidth = 400
        Me.cbStreamName.FormattingEnabled = True
        Me.cbStreamName.IntegralHeight = False
        Me.cbStreamName.Location = New System.Drawing.Point(11, 34)
        Me.cbStreamName.MaxDropDownItems = 25
        Me.cbStreamName.Name = "cbStreamName"
        Me.cbStreamName.Size = New System.Drawing.Size(259, 21)
        Me.cbStreamName.Sorted = True
        Me.cbStreamName.TabIndex = 10
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(309, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 13)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Quelle wählen:"
        '
        'cbStreamLocation
        '
        Me.cbStreamLocation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbStreamLocation.FormattingEnabled = True
        Me.cbStreamLocation.Items.AddRange(New Object() {"Dailymotion", "Gaming.Youtube", "Twitch", "Youtube"})
        Me.cbStreamLocation.Location = New System.Drawing.Point(392, 3)
        Me.cbStreamLocation.Name = "cbStreamLocation"
        Me.cbStreamLocation.Size = New System.Drawing.Size(121, 21)
        Me.cbStreamLocation.TabIndex = 25
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 87)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Qualität:"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage2.Controls.Add(Me.LinkLabel7)
        Me.TabPage2.Controls.Add(Me.ckBoxUrlFile)
        Me.TabPage2.Controls.Add(Me.btnStopRecord)
        Me.TabPage2.Controls.Add(Me.cbYoutubeDLQualityRecord)
        Me.TabPage2.Controls.Add(Me.ckBoxUseYoutubeDL)
        Me.TabPage2.Controls.Add(Me.btnStarFavoritsRecord)
        Me.TabPage2.Controls.Add(Me.tbOwnRecordFileName)
        Me.TabPage2.Controls.Add(Me.ckBoxOwnRecordFileName)
        Me.TabPage2.Controls.Add(Me.cbQualityRecord)
        Me.TabPage2.Controls.Add(Me.tbRecordStundeEnde)
        Me.TabPage2.Controls.Add(Me.tbRecordMinuteEnde)
        Me.TabPage2.Controls.Add(Me.tbRecordJahrEnde)
        Me.TabPage2.Controls.Add(Me.tbRecordMonatEnde)
        Me.TabPage2.Controls.Add(Me.tbRecordTagEnde)
        Me.TabPage2.Controls.Add(Me.tbAufnahmeID)
        Me.TabPage2.Controls.Add(Me.tbAufnahmePlattform)
        Me.TabPage2.Controls.Add(Me.tbAufnahmeQualität)
        Me.TabPage2.Controls.Add(Me.tbAufnahmeDatum)
        Me.TabPage2.Controls.Add(Me.tbRecordStunde)
        Me.TabPage2.Controls.Add(Me.tbRecordMinute)
        Me.TabPage2.Controls.Add(Me.tbRecordJahr)
        Me.TabPage2.Controls.Add(Me.tbRecordMonat)
        Me.TabPage2.Controls.Add(Me.tbRecordTag)
        Me.TabPage2.Controls.Add(Me.ckBoxCustomSourceRecord)
        Me.TabPage2.Controls.Add(Me.cbRecordName)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.cbRecordLocation)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.btnStartRecord)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.ckBoxGeplanteAufnahme)
        Me.TabPage2.Controls.Add(Me.Label36)
        Me.TabPage2.Controls.Add(Me.Label31)
        Me.TabPage2.Controls.Add(Me.Label32)
        Me.TabPage2.Controls.Add(Me.Label33)
        Me.TabPage2.Controls.Add(Me.Label34)
        Me.TabPage2.Controls.Add(Me.Label35)
        Me.TabPage2.Controls.Add(Me.Label30)
        Me.TabPage2.Controls.Add(Me.Label28)
        Me.TabPage2.Controls.Add(Me.Label27)
        Me.TabPage2.Controls.Add(Me.cbQualityAufnahme)
        Me.TabPage2.Controls.Add(Me.cbAufnahmePlattform)
        Me.TabPage2.Controls.Add(Me.cbAufnahmeID)
        Me.TabPage2.Controls.Add(Me.btnAufnahmeLöschen)
        Me.TabPage2.Controls.Add(Me.btnAufnahmeSpeichern)
        Me.TabPage2.Controls.Add(Me.Label26)
        Me.TabPage2.Controls.Add(Me.Label25)
        Me.TabPage2.Controls.Add(Me.Label24)
        Me.TabPage2.Controls.Add(Me.Label23)
        Me.TabPage2.Controls.Add(Me.Label22)
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.TabPage2.Controls.Add(Me.lblDatumZeit)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(522, 319)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Aufnahme"
        '
        'LinkLabel7
        '
        Me.LinkLabel7.ActiveLinkColor = System.Drawing.Color.Black
        Me.LinkLabel7.AutoSize = True
        Me.LinkLabel7.LinkColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LinkLabel7.Location = New System.Drawing.Point(470, 71)
        Me.LinkLabel7.Name = "LinkLabel7"
        Me.LinkLabel7.Size = New System.Drawing.Size(19, 13)
        Me.LinkLabel7.TabIndex = 167
        Me.LinkLabel7.TabStop = True
        Me.LinkLabel7.Text = "▲"
        Me.LinkLabel7.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        '
        'ckBoxUrlFile
        '
        Me.ckBoxUrlFile.AutoSize = True
        Me.ckBoxUrlFile.Location = New System.Drawing.Point(392, 71)
        Me.ckBoxUrlFile.Name = "ckBoxUrlFile"
        Me.ckBoxUrlFile.Size = New System.Drawing.Size(84, 17)
        Me.ckBoxUrlFile.TabIndex = 166
        Me.ckBoxUrlFile.Text = "Url aus Liste"
        Me.ckBoxUrlFile.UseVisualStyleBackColor = True
        '
        'btnStopRecord
        '
        Me.btnStopRecord.Location = New System.Drawing.Point(276, 58)
        Me.btnStopRecord.Name = "btnStopRecord"
        Me.btnStopRecord.Size = New System.Drawing.Size(75, 23)
        Me.btnStopRecord.TabIndex = 31
        Me.btnStopRecord.Text = "Stop"
        Me.btnStopRecord.UseVisualStyleBackColor = True
        '
        'cbYoutubeDLQualityRecord
        '
        Me.cbYoutubeDLQualityRecord.DropDownWidth = 300
        Me.cbYoutubeDLQualityRecord.FormattingEnabled = True
        Me.cbYoutubeDLQualityRecord.Location = New System.Drawing.Point(51, 84)
        Me.cbYoutubeDLQualityRecord.Name = "cbYoutubeDLQualityRecord"
        Me.cbYoutubeDLQualityRecord.Size = New System.Drawing.Size(121, 21)
        Me.cbYoutubeDLQualityRecord.TabIndex = 40
        Me.cbYoutubeDLQualityRecord.Visible = False
        '
        'ckBoxUseYoutubeDL
        '
        Me.ckBoxUseYoutubeDL.AutoSize = True
        Me.ckBoxUseYoutubeDL.Location = New System.Drawing.Point(392, 52)
        Me.ckBoxUseYoutubeDL.Name = "ckBoxUseYoutubeDL"
        Me.ckBoxUseYoutubeDL.Size = New System.Drawing.Size(106, 17)
        Me.ckBoxUseYoutubeDL.TabIndex = 35
        Me.ckBoxUseYoutubeDL.Text = "Nutze youtube-dl"
        Me.ckBoxUseYoutubeDL.UseVisualStyleBackColor = True
        '
        'btnStarFavoritsRecord
        '
        Me.btnStarFavoritsRecord.BackgroundImage = CType(resources.GetObject("btnStarFavoritsRecord.BackgroundImage"), System.Drawing.Image)
        Me.btnStarFavoritsRecord.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnStarFavoritsRecord.Location = New System.Drawing.Point(353, 34)
        Me.btnStarFavoritsRecord.Name = "btnStarFavoritsRecord"
        Me.btnStarFavoritsRecord.Size = New System.Drawing.Size(29, 21)
        Me.btnStarFavoritsRecord.TabIndex = 20
        Me.btnStarFavoritsRecord.UseVisualStyleBackColor = True
        '
        'tbOwnRecordFileName
        '
        Me.tbOwnRecordFileName.Enabled = False
        Me.tbOwnRecordFileName.Location = New System.Drawing.Point(82, 118)
        Me.tbOwnRecordFileName.MaxLength = 200
        Me.tbOwnRecordFileName.Name = "tbOwnRecordFileName"
        Me.tbOwnRecordFileName.Size = New System.Drawing.Size(230, 20)
        Me.tbOwnRecordFileName.TabIndex = 50
        '
        'ckBoxOwnRecordFileName
        '
        Me.ckBoxOwnRecordFileName.AutoSize = True
        Me.ckBoxOwnRecordFileName.BackColor = System.Drawing.Color.Transparent
        Me.ckBoxOwnRecordFileName.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ckBoxOwnRecordFileName.Location = New System.Drawing.Point(7, 120)
        Me.ckBoxOwnRecordFileName.Name = "ckBoxOwnRecordFileName"
        Me.ckBoxOwnRecordFileName.Size = New System.Drawing.Size(80, 17)
        Me.ckBoxOwnRecordFileName.TabIndex = 45
        Me.ckBoxOwnRecordFileName.Text = "Dateiname:"
        Me.ckBoxOwnRecordFileName.UseVisualStyleBackColor = False
        '
        'cbQualityRecord
        '
        Me.cbQualityRecord.FormattingEnabled = True
        Me.cbQualityRecord.Location = New System.Drawing.Point(51, 84)
        Me.cbQualityRecord.Name = "cbQualityRecord"
        Me.cbQualityRecord.Size = New System.Drawing.Size(121, 21)
        Me.cbQualityRecord.TabIndex = 35
        '
        'tbRecordStundeEnde
        '
        Me.tbRecordStundeEnde.Location = New System.Drawing.Point(392, 221)
        Me.tbRecordStundeEnde.MaxLength = 2
        Me.tbRecordStundeEnde.Name = "tbRecordStundeEnde"
        Me.tbRecordStundeEnde.Size = New System.Drawing.Size(24, 20)
        Me.tbRecordStundeEnde.TabIndex = 130
        '
        'tbRecordMinuteEnde
        '
        Me.tbRecordMinuteEnde.Location = New System.Drawing.Point(429, 221)
        Me.tbRecordMinuteEnde.MaxLength = 2
        Me.tbRecordMinuteEnde.Name = "tbRecordMinuteEnde"
        Me.tbRecordMinuteEnde.Size = New System.Drawing.Size(24, 20)
        Me.tbRecordMinuteEnde.TabIndex = 135
        '
        'tbRecordJahrEnde
        '
        Me.tbRecordJahrEnde.Location = New System.Drawing.Point(347, 221)
        Me.tbRecordJahrEnde.MaxLength = 4
        Me.tbRecordJahrEnde.Name = "tbRecordJahrEnde"
        Me.tbRecordJahrEnde.Size = New System.Drawing.Size(35, 20)
        Me.tbRecordJahrEnde.TabIndex = 125
        '
        'tbRecordMonatEnde
        '
        Me.tbRecordMonatEnde.Location = New System.Drawing.Point(314, 221)
        Me.tbRecordMonatEnde.MaxLength = 2
        Me.tbRecordMonatEnde.Name = "tbRecordMonatEnde"
        Me.tbRecordMonatEnde.Size = New System.Drawing.Size(24, 20)
        Me.tbRecordMonatEnde.TabIndex = 120
        '
        'tbRecordTagEnde
        '
        Me.tbRecordTagEnde.Location = New System.Drawing.Point(281, 221)
        Me.tbRecordTagEnde.MaxLength = 2
        Me.tbRecordTagEnde.Name = "tbRecordTagEnde"
        Me.tbRecordTagEnde.Size = New System.Drawing.Size(24, 20)
        Me.tbRecordTagEnde.TabIndex = 115
        '
        'tbAufnahmeID
        '
        Me.tbAufnahmeID.Enabled = False
        Me.tbAufnahmeID.Location = New System.Drawing.Point(243, 251)
        Me.tbAufnahmeID.Name = "tbAufnahmeID"
        Me.tbAufnahmeID.Size = New System.Drawing.Size(254, 20)
        Me.tbAufnahmeID.TabIndex = 145
        '
        'tbAufnahmePlattform
        '
        Me.tbAufnahmePlattform.Enabled = False
        Me.tbAufnahmePlattform.Location = New System.Drawing.Point(11, 281)
        Me.tbAufnahmePlattform.Name = "tbAufnahmePlattform"
        Me.tbAufnahmePlattform.Size = New System.Drawing.Size(100, 20)
        Me.tbAufnahmePlattform.TabIndex = 150
        '
        'tbAufnahmeQualität
        '
        Me.tbAufnahmeQualität.Enabled = False
        Me.tbAufnahmeQualität.Location = New System.Drawing.Point(117, 281)
        Me.tbAufnahmeQualität.Name = "tbAufnahmeQualität"
        Me.tbAufnahmeQualität.Size = New System.Drawing.Size(114, 20)
        Me.tbAufnahmeQualität.TabIndex = 155
        '
        'tbAufnahmeDatum
        '
        Me.tbAufnahmeDatum.Enabled = False
        Me.tbAufnahmeDatum.Location = New System.Drawing.Point(11, 251)
        Me.tbAufnahmeDatum.Name = "tbAufnahmeDatum"
        Me.tbAufnahmeDatum.Size = New System.Drawing.Size(220, 20)
        Me.tbAufnahmeDatum.TabIndex = 140
        '
        'tbRecordStunde
        '
        Me.tbRecordStunde.Location = New System.Drawing.Point(155, 221)
        Me.tbRecordStunde.MaxLength = 2
        Me.tbRecordStunde.Name = "tbRecordStunde"
        Me.tbRecordStunde.Size = New System.Drawing.Size(24, 20)
        Me.tbRecordStunde.TabIndex = 105
        '
        'tbRecordMinute
        '
        Me.tbRecordMinute.Location = New System.Drawing.Point(192, 221)
        Me.tbRecordMinute.MaxLength = 2
        Me.tbRecordMinute.Name = "tbRecordMinute"
        Me.tbRecordMinute.Size = New System.Drawing.Size(24, 20)
        Me.tbRecordMinute.TabIndex = 110
        '
        'tbRecordJahr
        '
        Me.tbRecordJahr.Location = New System.Drawing.Point(110, 221)
        Me.tbRecordJahr.MaxLength = 4
        Me.tbRecordJahr.Name = "tbRecordJahr"
        Me.tbRecordJahr.Size = New System.Drawing.Size(35, 20)
        Me.tbRecordJahr.TabIndex = 100
        '
        'tbRecordMonat
        '
        Me.tbRecordMonat.Location = New System.Drawing.Point(77, 221)
        Me.tbRecordMonat.MaxLength = 2
        Me.tbRecordMonat.Name = "tbRecordMonat"
        Me.tbRecordMonat.Size = New System.Drawing.Size(24, 20)
        Me.tbRecordMonat.TabIndex = 95
        '
        'tbRecordTag
        '
        Me.tbRecordTag.Location = New System.Drawing.Point(44, 221)
        Me.tbRecordTag.MaxLength = 2
        Me.tbRecordTag.Name = "tbRecordTag"
        Me.tbRecordTag.Size = New System.Drawing.Size(24, 20)
        Me.tbRecordTag.TabIndex = 85
        '
        'ckBoxCustomSourceRecord
        '
        Me.ckBoxCustomSourceRecord.AutoSize = True
        Me.ckBoxCustomSourceRecord.Location = New System.Drawing.Point(392, 34)
        Me.ckBoxCustomSourceRecord.Name = "ckBoxCustomSourceRecord"
        Me.ckBoxCustomSourceRecord.Size = New System.Drawing.Size(92, 17)
        Me.ckBoxCustomSourceRecord.TabIndex = 30
        Me.ckBoxCustomSourceRecord.Text = "andere Quelle"
        Me.ckBoxCustomSourceRecord.UseVisualStyleBackColor = True
        '
        'cbRecordName
        '
        Me.cbRecordName.AllowDrop = True
        Me.cbRecordName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cbRecordName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbRecordName.DropDownWidth = 400
        Me.cbRecordName.FormattingEnabled = True
        Me.cbRecordName.Location = New System.Drawing.Point(11, 34)
        Me.cbRecordName.MaxDropDownItems = 25
        Me.cbRecordName.Name = "cbRecordName"
        Me.cbRecordName.Size = New System.Drawing.Size(259, 21)
        Me.cbRecordName.Sorted = True
        Me.cbRecordName.TabIndex = 10
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(309, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 13)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "Quelle wählen:"
        '
        'cbRecordLocation
        '
        Me.cbRecordLocation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRecordLocation.FormattingEnabled = True
        Me.cbRecordLocation.Items.AddRange(New Object() {"Dailymotion", "Gaming.Youtube", "Twitch", "Youtube"})
        Me.cbRecordLocation.Location = New System.Drawing.Point(392, 3)
        Me.cbRecordLocation.Name = "cbRecordLocation"
        Me.cbRecordLocation.Size = New System.Drawing.Size(121, 21)
        Me.cbRecordLocation.TabIndex = 25
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 87)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Qualität:"
        '
        'btnStartRecord
        '
        Me.btnStartRecord.Enabled = False
        Me.btnStartRecord.Location = New System.Drawing.Point(276, 33)
        Me.btnStartRecord.Name = "btnStartRecord"
        Me.btnStartRecord.Size = New System.Drawing.Size(75, 23)
        Me.btnStartRecord.TabIndex = 15
        Me.btnStartRecord.Text = "Start"
        Me.btnStartRecord.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "ID eintragen"
        '
        'ckBoxGeplanteAufnahme
        '
        Me.ckBoxGeplanteAufnahme.AutoSize = True
        Me.ckBoxGeplanteAufnahme.Location = New System.Drawing.Point(244, 156)
        Me.ckBoxGeplanteAufnahme.Name = "ckBoxGeplanteAufnahme"
        Me.ckBoxGeplanteAufnahme.Size = New System.Drawing.Size(92, 17)
        Me.ckBoxGeplanteAufnahme.TabIndex = 60
        Me.ckBoxGeplanteAufnahme.Text = "andere Quelle"
        Me.ckBoxGeplanteAufnahme.UseVisualStyleBackColor = True
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(373, 156)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(46, 13)
        Me.Label36.TabIndex = 56
        Me.Label36.Text = "Qualität:"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(308, 205)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(37, 13)
        Me.Label31.TabIndex = 55
        Me.Label31.Text = "Monat"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(385, 205)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(41, 13)
        Me.Label32.TabIndex = 54
        Me.Label32.Text = "Stunde"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(424, 205)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(39, 13)
        Me.Label33.TabIndex = 53
        Me.Label33.Text = "Minute"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(350, 205)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(27, 13)
        Me.Label34.TabIndex = 52
        Me.Label34.Text = "Jahr"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(279, 205)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(26, 13)
        Me.Label35.TabIndex = 51
        Me.Label35.Text = "Tag"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(251, 224)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(32, 13)
        Me.Label30.TabIndex = 45
        Me.Label30.Text = "Stop:"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(13, 224)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(32, 13)
        Me.Label28.TabIndex = 44
        Me.Label28.Text = "Start:"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(102, 152)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(135, 13)
        Me.Label27.TabIndex = 43
        Me.Label27.Text = "(Format: 31.12.1999 23:59)"
        '
        'cbQualityAufnahme
        '
        Me.cbQualityAufnahme.FormattingEnabled = True
        Me.cbQualityAufnahme.Location = New System.Drawing.Point(376, 174)
        Me.cbQualityAufnahme.Name = "cbQualityAufnahme"
        Me.cbQualityAufnahme.Size = New System.Drawing.Size(121, 21)
        Me.cbQualityAufnahme.TabIndex = 80
        '
        'cbAufnahmePlattform
        '
        Me.cbAufnahmePlattform.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAufnahmePlattform.FormattingEnabled = True
        Me.cbAufnahmePlattform.Location = New System.Drawing.Point(243, 174)
        Me.cbAufnahmePlattform.Name = "cbAufnahmePlattform"
        Me.cbAufnahmePlattform.Size = New System.Drawing.Size(121, 21)
        Me.cbAufnahmePlattform.TabIndex = 70
        '
        'cbAufnahmeID
        '
        Me.cbAufnahmeID.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cbAufnahmeID.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbAufnahmeID.DropDownWidth = 400
        Me.cbAufnahmeID.FormattingEnabled = True
        Me.cbAufnahmeID.Location = New System.Drawing.Point(11, 174)
        Me.cbAufnahmeID.MaxDropDownItems = 25
        Me.cbAufnahmeID.Name = "cbAufnahmeID"
        Me.cbAufnahmeID.Size = New System.Drawing.Size(220, 21)
        Me.cbAufnahmeID.Sorted = True
        Me.cbAufnahmeID.TabIndex = 55
        '
        'btnAufnahmeLöschen
        '
        Me.btnAufnahmeLöschen.Location = New System.Drawing.Point(320, 280)
        Me.btnAufnahmeLöschen.Name = "btnAufnahmeLöschen"
        Me.btnAufnahmeLöschen.Size = New System.Drawing.Size(75, 23)
        Me.btnAufnahmeLöschen.TabIndex = 165
        Me.btnAufnahmeLöschen.Text = "Entfernen"
        Me.btnAufnahmeLöschen.UseVisualStyleBackColor = True
        '
        'btnAufnahmeSpeichern
        '
        Me.btnAufnahmeSpeichern.Enabled = False
        Me.btnAufnahmeSpeichern.Location = New System.Drawing.Point(243, 280)
        Me.btnAufnahmeSpeichern.Name = "btnAufnahmeSpeichern"
        Me.btnAufnahmeSpeichern.Size = New System.Drawing.Size(75, 23)
        Me.btnAufnahmeSpeichern.TabIndex = 160
        Me.btnAufnahmeSpeichern.Text = "Speichern"
        Me.btnAufnahmeSpeichern.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(71, 205)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(37, 13)
        Me.Label26.TabIndex = 32
        Me.Label26.Text = "Monat"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(148, 205)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(41, 13)
        Me.Label25.TabIndex = 31
        Me.Label25.Text = "Stunde"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(187, 205)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(39, 13)
        Me.Label24.TabIndex = 30
        Me.Label24.Text = "Minute"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(113, 205)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(27, 13)
        Me.Label23.TabIndex = 29
        Me.Label23.Text = "Jahr"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(42, 205)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(26, 13)
        Me.Label22.TabIndex = 28
        Me.Label22.Text = "Tag"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(3, 152)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(104, 13)
        Me.Label21.TabIndex = 22
        Me.Label21.Text = "Geplante Aufnahme:"
        '
        'lblDatumZeit
        '
        Me.lblDatumZeit.AutoSize = True
        Me.lblDatumZeit.Location = New System.Drawing.Point(397, 286)
        Me.lblDatumZeit.Name = "lblDatumZeit"
        Me.lblDatumZeit.Size = New System.Drawing.Size(37, 13)
        Me.lblDatumZeit.TabIndex = 21
        Me.lblDatumZeit.Text = "          "
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage7.Controls.Add(Me.rtbOCRLog)
        Me.TabPage7.Controls.Add(Me.Panel1)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(522, 319)
        Me.TabPage7.TabIndex = 0
        Me.TabPage7.Text = "OCR"
        '
        'rtbOCRLog
        '
        Me.rtbOCRLog.BackColor = System.Drawing.SystemColors.Window
        Me.rtbOCRLog.Location = New System.Drawing.Point(6, 199)
        Me.rtbOCRLog.Name = "rtbOCRLog"
        Me.rtbOCRLog.ReadOnly = True
        Me.rtbOCRLog.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtbOCRLog.Size = New System.Drawing.Size(507, 108)
        Me.rtbOCRLog.TabIndex = 148
        Me.rtbOCRLog.TabStop = False
        Me.rtbOCRLog.Text = ""
        Me.rtbOCRLog.WordWrap = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.chkBoxAutoname)
        Me.Panel1.Controls.Add(Me.LinkLabel6)
        Me.Panel1.Controls.Add(Me.lblOnlineCheckInfo2)
        Me.Panel1.Controls.Add(Me.tbOCRFileName)
        Me.Panel1.Controls.Add(Me.ckBoxOnlineCheckFileName)
        Me.Panel1.Controls.Add(Me.Label41)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.pbOnlineCheckLoading)
        Me.Panel1.Controls.Add(Me.lblOnlineCheckInfo)
        Me.Panel1.Controls.Add(Me.btnStartOnlineCheck)
        Me.Panel1.Controls.Add(Me.lblOnlineCheck_z4)
        Me.Panel1.Controls.Add(Me.lblOnlineCheck_z3)
        Me.Panel1.Controls.Add(Me.lblOnlineCheck_z2)
        Me.Panel1.Controls.Add(Me.lblOnlineCheck_z1)
        Me.Panel1.Controls.Add(Me.tbOnlineCheckKey)
        Me.Panel1.Controls.Add(Me.lblOnlineCheck4)
        Me.Panel1.Controls.Add(Me.lblOnlineCheck3)
        Me.Panel1.Controls.Add(Me.lblOnlineCheck2)
        Me.Panel1.Controls.Add(Me.lblOnlineCheck1)
        Me.Panel1.Controls.Add(Me.cbQualityAufnahmeOnlineCheck)
        Me.Panel1.Controls.Add(Me.cbAufnahmePlattformOnlineCheck)
        Me.Panel1.Controls.Add(Me.cbRecordNameOnlineCheck)
        Me.Panel1.Location = New System.Drawing.Point(-1, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(522, 312)
        Me.Panel1.TabIndex = 147
        '
        'chkBoxAutoname
        '
        Me.chkBoxAutoname.AutoSize = True
        Me.chkBoxAutoname.Location = New System.Drawing.Point(322, 87)
        Me.chkBoxAutoname.Name = "chkBoxAutoname"
        Me.chkBoxAutoname.Size = New System.Drawing.Size(135, 17)
        Me.chkBoxAutoname.TabIndex = 163
        Me.chkBoxAutoname.Text = "Automatisch benennen"
        Me.chkBoxAutoname.UseVisualStyleBackColor = True
        '
        'LinkLabel6
        '
        Me.LinkLabel6.AutoSize = True
        Me.LinkLabel6.Location = New System.Drawing.Point(495, 8)
        Me.LinkLabel6.Name = "LinkLabel6"
        Me.LinkLabel6.Size = New System.Drawing.Size(19, 13)
        Me.LinkLabel6.TabIndex = 162
        Me.LinkLabel6.TabStop = True
        Me.LinkLabel6.Text = " ? "
        '
        'lblOnlineCheckInfo2
        '
        Me.lblOnlineCheckInfo2.AutoSize = True
        Me.lblOnlineCheckInfo2.ForeColor = System.Drawing.Color.Red
        Me.lblOnlineCheckInfo2.Location = New System.Drawing.Point(321, 88)
        Me.lblOnlineCheckInfo2.Name = "lblOnlineCheckInfo2"
        Me.lblOnlineCheckInfo2.Size = New System.Drawing.Size(0, 13)
        Me.lblOnlineCheckInfo2.TabIndex = 161
        '
        'tbOCRFileName
        '
        Me.tbOCRFileName.Location = New System.Drawing.Point(88, 85)
        Me.tbOCRFileName.MaxLength = 200
        Me.tbOCRFileName.Name = "tbOCRFileName"
        Me.tbOCRFileName.Size = New System.Drawing.Size(230, 20)
        Me.tbOCRFileName.TabIndex = 45
        '
        'ckBoxOnlineCheckFileName
        '
        Me.ckBoxOnlineCheckFileName.AutoSize = True
        Me.ckBoxOnlineCheckFileName.BackColor = System.Drawing.Color.Transparent
        Me.ckBoxOnlineCheckFileName.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ckBoxOnlineCheckFileName.Location = New System.Drawing.Point(13, 87)
        Me.ckBoxOnlineCheckFileName.Name = "ckBoxOnlineCheckFileName"
        Me.ckBoxOnlineCheckFileName.Size = New System.Drawing.Size(80, 17)
        Me.ckBoxOnlineCheckFileName.TabIndex = 40
        Me.ckBoxOnlineCheckFileName.Text = "Dateiname:"
        Me.ckBoxOnlineCheckFileName.UseVisualStyleBackColor = False
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(8, 178)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(40, 13)
        Me.Label41.TabIndex = 160
        Me.Label41.Text = "Status:"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(320, 56)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 30
        Me.Button1.Text = "Reset"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'pbOnlineCheckLoading
        '
        Me.pbOnlineCheckLoading.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pbOnlineCheckLoading.Image = CType(resources.GetObject("pbOnlineCheckLoading.Image"), System.Drawing.Image)
        Me.pbOnlineCheckLoading.Location = New System.Drawing.Point(399, 59)
        Me.pbOnlineCheckLoading.Name = "pbOnlineCheckLoading"
        Me.pbOnlineCheckLoading.Size = New System.Drawing.Size(16, 16)
        Me.pbOnlineCheckLoading.TabIndex = 158
        Me.pbOnlineCheckLoading.TabStop = False
        Me.pbOnlineCheckLoading.Visible = False
        '
        'lblOnlineCheckInfo
        '
        Me.lblOnlineCheckInfo.AutoSize = True
        Me.lblOnlineCheckInfo.ForeColor = System.Drawing.Color.Red
        Me.lblOnlineCheckInfo.Location = New System.Drawing.Point(45, 178)
        Me.lblOnlineCheckInfo.Name = "lblOnlineCheckInfo"
        Me.lblOnlineCheckInfo.Size = New System.Drawing.Size(10, 13)
        Me.lblOnlineCheckInfo.TabIndex = 147
        Me.lblOnlineCheckInfo.Text = " "
        '
        'btnStartOnlineCheck
        '
        Me.btnStartOnlineCheck.Enabled = False
        Me.btnStartOnlineCheck.Location = New System.Drawing.Point(243, 56)
        Me.btnStartOnlineCheck.Name = "btnStartOnlineCheck"
        Me.btnStartOnlineCheck.Size = New System.Drawing.Size(75, 23)
        Me.btnStartOnlineCheck.TabIndex = 25
        Me.btnStartOnlineCheck.Text = "Start"
        Me.btnStartOnlineCheck.UseVisualStyleBackColor = True
        '
        'lblOnlineCheck_z4
        '
        Me.lblOnlineCheck_z4.AutoSize = True
        Me.lblOnlineCheck_z4.Location = New System.Drawing.Point(8, 155)
        Me.lblOnlineCheck_z4.Name = "lblOnlineCheck_z4"
        Me.lblOnlineCheck_z4.Size = New System.Drawing.Size(299, 13)
        Me.lblOnlineCheck_z4.TabIndex = 156
        Me.lblOnlineCheck_z4.Text = "Der Key ist ab der erstmaligen Verwendung 24 Stunden gültig."
        '
        'lblOnlineCheck_z3
        '
        Me.lblOnlineCheck_z3.AutoSize = True
        Me.lblOnlineCheck_z3.Location = New System.Drawing.Point(434, 61)
        Me.lblOnlineCheck_z3.Name = "lblOnlineCheck_z3"
        Me.lblOnlineCheck_z3.Size = New System.Drawing.Size(67, 13)
        Me.lblOnlineCheck_z3.TabIndex = 35
        Me.lblOnlineCheck_z3.TabStop = True
        Me.lblOnlineCheck_z3.Text = "Key erstellen"
        Me.lblOnlineCheck_z3.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'lblOnlineCheck_z2
        '
        Me.lblOnlineCheck_z2.AutoSize = True
        Me.lblOnlineCheck_z2.Location = New System.Drawing.Point(8, 135)
        Me.lblOnlineCheck_z2.Name = "lblOnlineCheck_z2"
        Me.lblOnlineCheck_z2.Size = New System.Drawing.Size(193, 13)
        Me.lblOnlineCheck_z2.TabIndex = 154
        Me.lblOnlineCheck_z2.Text = "Klicke auf Key holen und erstelle einen."
        '
        'lblOnlineCheck_z1
        '
        Me.lblOnlineCheck_z1.AutoSize = True
        Me.lblOnlineCheck_z1.Location = New System.Drawing.Point(8, 115)
        Me.lblOnlineCheck_z1.Name = "lblOnlineCheck_z1"
        Me.lblOnlineCheck_z1.Size = New System.Drawing.Size(258, 13)
        Me.lblOnlineCheck_z1.TabIndex = 153
        Me.lblOnlineCheck_z1.Text = "Für diese Funktion wird ein kostenloser Key benötigt. "
        '
        'tbOnlineCheckKey
        '
        Me.tbOnlineCheckKey.Location = New System.Drawing.Point(40, 57)
        Me.tbOnlineCheckKey.MaxLength = 20
        Me.tbOnlineCheckKey.Name = "tbOnlineCheckKey"
        Me.tbOnlineCheckKey.Size = New System.Drawing.Size(191, 20)
        Me.tbOnlineCheckKey.TabIndex = 20
        '
        'lblOnlineCheck4
        '
        Me.lblOnlineCheck4.AutoSize = True
        Me.lblOnlineCheck4.Location = New System.Drawing.Point(10, 61)
        Me.lblOnlineCheck4.Name = "lblOnlineCheck4"
        Me.lblOnlineCheck4.Size = New System.Drawing.Size(28, 13)
        Me.lblOnlineCheck4.TabIndex = 151
        Me.lblOnlineCheck4.Text = "Key:"
        '
        'lblOnlineCheck3
        '
        Me.lblOnlineCheck3.AutoSize = True
        Me.lblOnlineCheck3.Location = New System.Drawing.Point(373, 12)
        Me.lblOnlineCheck3.Name = "lblOnlineCheck3"
        Me.lblOnlineCheck3.Size = New System.Drawing.Size(46, 13)
        Me.lblOnlineCheck3.TabIndex = 150
        Me.lblOnlineCheck3.Text = "Qualität:"
        '
        'lblOnlineCheck2
        '
        Me.lblOnlineCheck2.AutoSize = True
        Me.lblOnlineCheck2.Location = New System.Drawing.Point(242, 12)
        Me.lblOnlineCheck2.Name = "lblOnlineCheck2"
        Me.lblOnlineCheck2.Size = New System.Drawing.Size(77, 13)
        Me.lblOnlineCheck2.TabIndex = 149
        Me.lblOnlineCheck2.Text = "Quelle wählen:"
        '
        'lblOnlineCheck1
        '
        Me.lblOnlineCheck1.AutoSize = True
        Me.lblOnlineCheck1.Location = New System.Drawing.Point(9, 8)
        Me.lblOnlineCheck1.Name = "lblOnlineCheck1"
        Me.lblOnlineCheck1.Size = New System.Drawing.Size(68, 13)
        Me.lblOnlineCheck1.TabIndex = 148
        Me.lblOnlineCheck1.Text = "ID eintragen:"
        '
        'cbQualityAufnahmeOnlineCheck
        '
        Me.cbQualityAufnahmeOnlineCheck.FormattingEnabled = True
        Me.cbQualityAufnahmeOnlineCheck.Location = New System.Drawing.Point(376, 30)
        Me.cbQualityAufnahmeOnlineCheck.Name = "cbQualityAufnahmeOnlineCheck"
        Me.cbQualityAufnahmeOnlineCheck.Size = New System.Drawing.Size(121, 21)
        Me.cbQualityAufnahmeOnlineCheck.TabIndex = 15
        '
        'cbAufnahmePlattformOnlineCheck
        '
        Me.cbAufnahmePlattformOnlineCheck.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAufnahmePlattformOnlineCheck.FormattingEnabled = True
        Me.cbAufnahmePlattformOnlineCheck.Items.AddRange(New Object() {"Gaming.Youtube", "Smashcast", "Twitch", "Ustream", "Youtube Live", "AfreecaTV", "Bongacams", "Camsoda", "Cam4", "Chaturbate", "MyFreeCams"})
        Me.cbAufnahmePlattformOnlineCheck.Location = New System.Drawing.Point(243, 30)
        Me.cbAufnahmePlattformOnlineCheck.Name = "cbAufnahmePlattformOnlineCheck"
        Me.cbAufnahmePlattformOnlineCheck.Size = New System.Drawing.Size(121, 21)
        Me.cbAufnahmePlattformOnlineCheck.TabIndex = 10
        '
        'cbRecordNameOnlineCheck
        '
        Me.cbRecordNameOnlineCheck.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cbRecordNameOnlineCheck.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbRecordNameOnlineCheck.DropDownWidth = 400
        Me.cbRecordNameOnlineCheck.FormattingEnabled = True
        Me.cbRecordNameOnlineCheck.Location = New System.Drawing.Point(12, 30)
        Me.cbRecordNameOnlineCheck.MaxDropDownItems = 25
        Me.cbRecordNameOnlineCheck.Name = "cbRecordNameOnlineCheck"
        Me.cbRecordNameOnlineCheck.Size = New System.Drawing.Size(220, 21)
        Me.cbRecordNameOnlineCheck.Sorted = True
        Me.cbRecordNameOnlineCheck.TabIndex = 5
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage5.Controls.Add(Me.LinkLabel4)
        Me.TabPage5.Controls.Add(Me.btnResetSelectedFavorits)
        Me.TabPage5.Controls.Add(Me.btnDeleteFavorits)
        Me.TabPage5.Controls.Add(Me.btnAddUserFavorits)
        Me.TabPage5.Controls.Add(Me.tbUserFavorites)
        Me.TabPage5.Controls.Add(Me.Label10)
        Me.TabPage5.Controls.Add(Me.lbUserFavoritesList)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(522, 319)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Favoriten"
        '
        'LinkLabel4
        '
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.Location = New System.Drawing.Point(494, 12)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(19, 13)
        Me.LinkLabel4.TabIndex = 5
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = " ? "
        '
        'btnResetSelectedFavorits
        '
        Me.btnResetSelectedFavorits.Location = New System.Drawing.Point(426, 32)
        Me.btnResetSelectedFavorits.Name = "btnResetSelectedFavorits"
        Me.btnResetSelectedFavorits.Size = New System.Drawing.Size(81, 23)
        Me.btnResetSelectedFavorits.TabIndex = 4
        Me.btnResetSelectedFavorits.Text = "Zurücksetzen"
        Me.btnResetSelectedFavorits.UseVisualStyleBackColor = True
        '
        'btnDeleteFavorits
        '
        Me.btnDeleteFavorits.Location = New System.Drawing.Point(344, 32)
        Me.btnDeleteFavorits.Name = "btnDeleteFavorits"
        Me.btnDeleteFavorits.Size = New System.Drawing.Size(81, 23)
        Me.btnDeleteFavorits.TabIndex = 3
        Me.btnDeleteFavorits.Text = "Löschen"
        Me.btnDeleteFavorits.UseVisualStyleBackColor = True
        '
        'btnAddUserFavorits
        '
        Me.btnAddUserFavorits.Location = New System.Drawing.Point(262, 32)
        Me.btnAddUserFavorits.Name = "btnAddUserFavorits"
        Me.btnAddUserFavorits.Size = New System.Drawing.Size(81, 23)
        Me.btnAddUserFavorits.TabIndex = 2
        Me.btnAddUserFavorits.Text = "Hinzufügen"
        Me.btnAddUserFavorits.UseVisualStyleBackColor = True
        '
        'tbUserFavorites
        '
        Me.tbUserFavorites.AllowDrop = True
        Me.tbUserFavorites.Location = New System.Drawing.Point(11, 34)
        Me.tbUserFavorites.Name = "tbUserFavorites"
        Me.tbUserFavorites.Size = New System.Drawing.Size(247, 20)
        Me.tbUserFavorites.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(8, 12)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(54, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Favoriten:"
        '
        'lbUserFavoritesList
        '
        Me.lbUserFavoritesList.FormattingEnabled = True
        Me.lbUserFavoritesList.Location = New System.Drawing.Point(12, 71)
        Me.lbUserFavoritesList.Name = "lbUserFavoritesList"
        Me.lbUserFavoritesList.ScrollAlwaysVisible = True
        Me.lbUserFavoritesList.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lbUserFavoritesList.Size = New System.Drawing.Size(495, 238)
        Me.lbUserFavoritesList.Sorted = True
        Me.lbUserFavoritesList.TabIndex = 6
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage6.Controls.Add(Me.btnSpielFavoritenEdit)
        Me.TabPage6.Controls.Add(Me.LinkLabel5)
        Me.TabPage6.Controls.Add(Me.Label18)
        Me.TabPage6.Controls.Add(Me.tbSpielFavoritenTitel)
        Me.TabPage6.Controls.Add(Me.Label16)
        Me.TabPage6.Controls.Add(Me.Label17)
        Me.TabPage6.Controls.Add(Me.cbSpielFavoritenPlattform)
        Me.TabPage6.Controls.Add(Me.tbSpielFavoritenUrl)
        Me.TabPage6.Controls.Add(Me.tbSpielFavoritenString)
        Me.TabPage6.Controls.Add(Me.btnSpielFavoritenAdd)
        Me.TabPage6.Controls.Add(Me.btnSpielFavoritenReset)
        Me.TabPage6.Controls.Add(Me.btnSpielFavoritenDelete)
        Me.TabPage6.Controls.Add(Me.ListView1)
        Me.TabPage6.Controls.Add(Me.Label15)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(522, 319)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Meine Spiele"
        '
        'btnSpielFavoritenEdit
        '
        Me.btnSpielFavoritenEdit.Enabled = False
        Me.btnSpielFavoritenEdit.Location = New System.Drawing.Point(351, 9)
        Me.btnSpielFavoritenEdit.Name = "btnSpielFavoritenEdit"
        Me.btnSpielFavoritenEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnSpielFavoritenEdit.TabIndex = 2
        Me.btnSpielFavoritenEdit.Text = "Editieren"
        Me.btnSpielFavoritenEdit.UseVisualStyleBackColor = True
        '
        'LinkLabel5
        '
        Me.LinkLabel5.AutoSize = True
        Me.LinkLabel5.Location = New System.Drawing.Point(494, 12)
        Me.LinkLabel5.Name = "LinkLabel5"
        Me.LinkLabel5.Size = New System.Drawing.Size(19, 13)
        Me.LinkLabel5.TabIndex = 10
        Me.LinkLabel5.TabStop = True
        Me.LinkLabel5.Text = " ? "
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(8, 43)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(37, 13)
        Me.Label18.TabIndex = 12
        Me.Label18.Text = "String:"
        '
        'tbSpielFavoritenTitel
        '
        Me.tbSpielFavoritenTitel.AllowDrop = True
        Me.tbSpielFavoritenTitel.Location = New System.Drawing.Point(44, 9)
        Me.tbSpielFavoritenTitel.Name = "tbSpielFavoritenTitel"
        Me.tbSpielFavoritenTitel.Size = New System.Drawing.Size(186, 20)
        Me.tbSpielFavoritenTitel.TabIndex = 1
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(9, 72)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(102, 13)
        Me.Label16.TabIndex = 10
        Me.Label16.Text = "Url zum Verzeichnis:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(234, 24)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(51, 13)
        Me.Label17.TabIndex = 9
        Me.Label17.Text = "Plattform:"
        '
        'cbSpielFavoritenPlattform
        '
        Me.cbSpielFavoritenPlattform.FormattingEnabled = True
        Me.cbSpielFavoritenPlattform.Items.AddRange(New Object() {"Gaming.Youtube", "Smashcast", "Twitch"})
        Me.cbSpielFavoritenPlattform.Location = New System.Drawing.Point(235, 39)
        Me.cbSpielFavoritenPlattform.Name = "cbSpielFavoritenPlattform"
        Me.cbSpielFavoritenPlattform.Size = New System.Drawing.Size(113, 21)
        Me.cbSpielFavoritenPlattform.TabIndex = 5
        '
        'tbSpielFavoritenUrl
        '
        Me.tbSpielFavoritenUrl.AllowDrop = True
        Me.tbSpielFavoritenUrl.Location = New System.Drawing.Point(112, 69)
        Me.tbSpielFavoritenUrl.Name = "tbSpielFavoritenUrl"
        Me.tbSpielFavoritenUrl.Size = New System.Drawing.Size(300, 20)
        Me.tbSpielFavoritenUrl.TabIndex = 8
        Me.tbSpielFavoritenUrl.Text = "http://"
        '
        'tbSpielFavoritenString
        '
        Me.tbSpielFavoritenString.AllowDrop = True
        Me.tbSpielFavoritenString.Location = New System.Drawing.Point(45, 40)
        Me.tbSpielFavoritenString.Name = "tbSpielFavoritenString"
        Me.tbSpielFavoritenString.Size = New System.Drawing.Size(186, 20)
        Me.tbSpielFavoritenString.TabIndex = 4
        '
        'btnSpielFavoritenAdd
        '
        Me.btnSpielFavoritenAdd.Location = New System.Drawing.Point(351, 38)
        Me.btnSpielFavoritenAdd.Name = "btnSpielFavoritenAdd"
        Me.btnSpielFavoritenAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnSpielFavoritenAdd.TabIndex = 6
        Me.btnSpielFavoritenAdd.Text = "Hinzufügen"
        Me.btnSpielFavoritenAdd.UseVisualStyleBackColor = True
        '
        'btnSpielFavoritenReset
        '
        Me.btnSpielFavoritenReset.Location = New System.Drawing.Point(421, 68)
        Me.btnSpielFavoritenReset.Name = "btnSpielFavoritenReset"
        Me.btnSpielFavoritenReset.Size = New System.Drawing.Size(86, 23)
        Me.btnSpielFavoritenReset.TabIndex = 9
        Me.btnSpielFavoritenReset.Text = "Zurücksetzen"
        Me.btnSpielFavoritenReset.UseVisualStyleBackColor = True
        '
        'btnSpielFavoritenDelete
        '
        Me.btnSpielFavoritenDelete.Location = New System.Drawing.Point(432, 38)
        Me.btnSpielFavoritenDelete.Name = "btnSpielFavoritenDelete"
        Me.btnSpielFavoritenDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnSpielFavoritenDelete.TabIndex = 7
        Me.btnSpielFavoritenDelete.Text = "Löschen"
        Me.btnSpielFavoritenDelete.UseVisualStyleBackColor = True
        '
        'ListView1
        '
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Titel, Me.Plattform, Me.Url, Me.theString})
        Me.ListView1.FullRowSelect = True
        Me.ListView1.Location = New System.Drawing.Point(12, 99)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(495, 210)
        Me.ListView1.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.ListView1.TabIndex = 10
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'Titel
        '
        Me.Titel.Text = "Titel"
        Me.Titel.Width = 125
        '
        'Plattform
        '
        Me.Plattform.Text = "Plattform"
        Me.Plattform.Width = 108
        '
        'Url
        '
        Me.Url.Text = "Url"
        Me.Url.Width = 154
        '
        'theString
        '
        Me.theString.Text = "String"
        Me.theString.Width = 85
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(8, 12)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(30, 13)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Titel:"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.btnAddYoutubeDLPath)
        Me.TabPage3.Controls.Add(Me.tbYoutubeDLPath)
        Me.TabPage3.Controls.Add(Me.Label42)
        Me.TabPage3.Controls.Add(Me.LinkLabel3)
        Me.TabPage3.Controls.Add(Me.ckBoxLoadlivestreamerrc)
        Me.TabPage3.Controls.Add(Me.Label20)
        Me.TabPage3.Controls.Add(Me.cbLanguage)
        Me.TabPage3.Controls.Add(Me.Label19)
        Me.TabPage3.Controls.Add(Me.btnSaveRecordPath)
        Me.TabPage3.Controls.Add(Me.tbSaveRecordPath)
        Me.TabPage3.Controls.Add(Me.ckBoxsetForeground)
        Me.TabPage3.Controls.Add(Me.tbrtmpdumpPath)
        Me.TabPage3.Controls.Add(Me.tbLivestreamerPath)
        Me.TabPage3.Controls.Add(Me.tbBrowserPath)
        Me.TabPage3.Controls.Add(Me.tbVideoPlayerPath)
        Me.TabPage3.Controls.Add(Me.btnAddrtmpdumpPath)
        Me.TabPage3.Controls.Add(Me.Label13)
        Me.TabPage3.Controls.Add(Me.Label12)
        Me.TabPage3.Controls.Add(Me.btnAddLivestreamerPath)
        Me.TabPage3.Controls.Add(Me.btnAddBrowserPath)
        Me.TabPage3.Controls.Add(Me.Label11)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.btnAddVideoPlayerPath)
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(522, 319)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Einstellungen"
        '
        'btnAddYoutubeDLPath
        '
        Me.btnAddYoutubeDLPath.Location = New System.Drawing.Point(406, 189)
        Me.btnAddYoutubeDLPath.Name = "btnAddYoutubeDLPath"
        Me.btnAddYoutubeDLPath.Size = New System.Drawing.Size(83, 23)
        Me.btnAddYoutubeDLPath.TabIndex = 50
        Me.btnAddYoutubeDLPath.Text = "Auswählen"
        Me.btnAddYoutubeDLPath.UseVisualStyleBackColor = True
        '
        'tbYoutubeDLPath
        '
        Me.tbYoutubeDLPath.Location = New System.Drawing.Point(12, 192)
        Me.tbYoutubeDLPath.Name = "tbYoutubeDLPath"
        Me.tbYoutubeDLPath.Size = New System.Drawing.Size(375, 20)
        Me.tbYoutubeDLPath.TabIndex = 45
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(12, 177)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(141, 13)
        Me.Label42.TabIndex = 17
        Me.Label42.Text = "Pfad zu youtube-dl (optional)"
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Location = New System.Drawing.Point(371, 42)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(19, 13)
        Me.LinkLabel3.TabIndex = 5
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = " ? "
        '
        'ckBoxLoadlivestreamerrc
        '
        Me.ckBoxLoadlivestreamerrc.AutoSize = True
        Me.ckBoxLoadlivestreamerrc.Location = New System.Drawing.Point(214, 41)
        Me.ckBoxLoadlivestreamerrc.Name = "ckBoxLoadlivestreamerrc"
        Me.ckBoxLoadlivestreamerrc.Size = New System.Drawing.Size(164, 17)
        Me.ckBoxLoadlivestreamerrc.TabIndex = 4
        Me.ckBoxLoadlivestreamerrc.Text = "Lade livestreamerrc (optional)"
        Me.ckBoxLoadlivestreamerrc.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Location = New System.Drawing.Point(240, 12)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(50, 13)
        Me.Label20.TabIndex = 14
        Me.Label20.Text = "Sprache:"
        '
        'cbLanguage
        '
        Me.cbLanguage.FormattingEnabled = True
        Me.cbLanguage.Items.AddRange(New Object() {"deutsch", "english"})
        Me.cbLanguage.Location = New System.Drawing.Point(298, 9)
        Me.cbLanguage.MaxDropDownItems = 2
        Me.cbLanguage.Name = "cbLanguage"
        Me.cbLanguage.Size = New System.Drawing.Size(74, 21)
        Me.cbLanguage.Sorted = True
        Me.cbLanguage.TabIndex = 2
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(12, 267)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(103, 13)
        Me.Label19.TabIndex = 13
        Me.Label19.Text = "Pfad zu Aufnahmen:"
        '
        'btnSaveRecordPath
        '
        Me.btnSaveRecordPath.Location = New System.Drawing.Point(406, 280)
        Me.btnSaveRecordPath.Name = "btnSaveRecordPath"
        Me.btnSaveRecordPath.Size = New System.Drawing.Size(83, 23)
        Me.btnSaveRecordPath.TabIndex = 70
        Me.btnSaveRecordPath.Text = "Auswählen"
        Me.btnSaveRecordPath.UseVisualStyleBackColor = True
        '
        'tbSaveRecordPath
        '
        Me.tbSaveRecordPath.Location = New System.Drawing.Point(12, 282)
        Me.tbSaveRecordPath.Name = "tbSaveRecordPath"
        Me.tbSaveRecordPath.Size = New System.Drawing.Size(374, 20)
        Me.tbSaveRecordPath.TabIndex = 65
        '
        'ckBoxsetForeground
        '
        Me.ckBoxsetForeground.AutoSize = True
        Me.ckBoxsetForeground.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckBoxsetForeground.Location = New System.Drawing.Point(375, 12)
        Me.ckBoxsetForeground.Name = "ckBoxsetForeground"
        Me.ckBoxsetForeground.Size = New System.Drawing.Size(115, 17)
        Me.ckBoxsetForeground.TabIndex = 3
        Me.ckBoxsetForeground.Text = "Fenster andocken:"
        Me.ckBoxsetForeground.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ckBoxsetForeground.UseVisualStyleBackColor = True
        '
        'tbrtmpdumpPath
        '
        Me.tbrtmpdumpPath.Location = New System.Drawing.Point(12, 101)
        Me.tbrtmpdumpPath.Name = "tbrtmpdumpPath"
        Me.tbrtmpdumpPath.Size = New System.Drawing.Size(375, 20)
        Me.tbrtmpdumpPath.TabIndex = 25
        '
        'tbLivestreamerPath
        '
        Me.tbLivestreamerPath.Location = New System.Drawing.Point(12, 58)
        Me.tbLivestreamerPath.Name = "tbLivestreamerPath"
        Me.tbLivestreamerPath.Size = New System.Drawing.Size(375, 20)
        Me.tbLivestreamerPath.TabIndex = 10
        '
        'tbBrowserPath
        '
        Me.tbBrowserPath.Location = New System.Drawing.Point(12, 237)
        Me.tbBrowserPath.Name = "tbBrowserPath"
        Me.tbBrowserPath.Size = New System.Drawing.Size(375, 20)
        Me.tbBrowserPath.TabIndex = 55
        '
        'tbVideoPlayerPath
        '
        Me.tbVideoPlayerPath.Location = New System.Drawing.Point(12, 146)
        Me.tbVideoPlayerPath.Name = "tbVideoPlayerPath"
        Me.tbVideoPlayerPath.Size = New System.Drawing.Size(375, 20)
        Me.tbVideoPlayerPath.TabIndex = 35
        '
        'btnAddrtmpdumpPath
        '
        Me.btnAddrtmpdumpPath.Location = New System.Drawing.Point(406, 99)
        Me.btnAddrtmpdumpPath.Name = "btnAddrtmpdumpPath"
        Me.btnAddrtmpdumpPath.Size = New System.Drawing.Size(83, 23)
        Me.btnAddrtmpdumpPath.TabIndex = 30
        Me.btnAddrtmpdumpPath.Text = "Auswählen"
        Me.btnAddrtmpdumpPath.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(12, 86)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(108, 13)
        Me.Label13.TabIndex = 10
        Me.Label13.Text = "Pfad zu RTMPDump:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(11, 43)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(163, 13)
        Me.Label12.TabIndex = 9
        Me.Label12.Text = "Pfad zu Livestreamer/Streamlink:"
        '
        'btnAddLivestreamerPath
        '
        Me.btnAddLivestreamerPath.Location = New System.Drawing.Point(406, 56)
        Me.btnAddLivestreamerPath.Name = "btnAddLivestreamerPath"
        Me.btnAddLivestreamerPath.Size = New System.Drawing.Size(83, 23)
        Me.btnAddLivestreamerPath.TabIndex = 20
        Me.btnAddLivestreamerPath.Text = "Auswählen"
        Me.btnAddLivestreamerPath.UseVisualStyleBackColor = True
        '
        'btnAddBrowserPath
        '
        Me.btnAddBrowserPath.Location = New System.Drawing.Point(406, 235)
        Me.btnAddBrowserPath.Name = "btnAddBrowserPath"
        Me.btnAddBrowserPath.Size = New System.Drawing.Size(83, 23)
        Me.btnAddBrowserPath.TabIndex = 60
        Me.btnAddBrowserPath.Text = "Auswählen"
        Me.btnAddBrowserPath.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(13, 222)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 13)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "Pfad zu Browser:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(11, 131)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(104, 13)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "Pfad zu Videoplayer:"
        '
        'btnAddVideoPlayerPath
        '
        Me.btnAddVideoPlayerPath.Location = New System.Drawing.Point(406, 144)
        Me.btnAddVideoPlayerPath.Name = "btnAddVideoPlayerPath"
        Me.btnAddVideoPlayerPath.Size = New System.Drawing.Size(83, 23)
        Me.btnAddVideoPlayerPath.TabIndex = 40
        Me.btnAddVideoPlayerPath.Text = "Auswählen"
        Me.btnAddVideoPlayerPath.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Einstellungen:"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.LinkLabel2)
        Me.TabPage4.Controls.Add(Me.btnUpdate)
        Me.TabPage4.Controls.Add(Me.LinkLabel1)
        Me.TabPage4.Controls.Add(Me.Label14)
        Me.TabPage4.Controls.Add(Me.Label6)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(522, 319)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Hilfe"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.ActiveLinkColor = System.Drawing.Color.Blue
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(8, 134)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(130, 13)
        Me.LinkLabel2.TabIndex = 3
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "support@mail.example"
        Me.LinkLabel2.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'btnUpdate
        '
        Me.btnUpdate.Location = New System.Drawing.Point(12, 40)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(97, 23)
        Me.btnUpdate.TabIndex = 1
        Me.btnUpdate.Text = "Update prüfen"
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.ActiveLinkColor = System.Drawing.Color.Blue
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(8, 107)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(159, 13)
        Me.LinkLabel1.TabIndex = 2
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "http://www.homepage.example"
        Me.LinkLabel1.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(8, 82)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(197, 13)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "Information und Hilfe zu X-StreamLoader"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(83, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "X-StreamLoader"
        '
        'ofdPathTo
        '
        Me.ofdPathTo.FileName = "OpenFileDialog1"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(11, 98)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(103, 23)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "Spiel hinzufügen"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'tbSpielFavoritenName
        '
        Me.tbSpielFavoritenName.AllowDrop = True
        Me.tbSpielFavoritenName.Location = New System.Drawing.Point(11, 45)
        Me.tbSpielFavoritenName.Name = "tbSpielFavoritenName"
        Me.tbSpielFavoritenName.Size = New System.Drawing.Size(220, 20)
        Me.tbSpielFavoritenName.TabIndex = 5
        '
        'tmrCheckInfoTwitch
        '
        Me.tmrCheckInfoTwitch.Interval = 180000
        '
        'tmrCheckInfoSmashcast
        '
        Me.tmrCheckInfoSmashcast.Interval = 180000
        '
        'tmrCheckInfoGamingYoutube
        '
        Me.tmrCheckInfoGamingYoutube.Interval = 180000
        '
        'tmrAufnahme
        '
        Me.tmrAufnahme.Enabled = True
        Me.tmrAufnahme.Interval = 1000
        '
        'tmrCheckInfoMixer
        '
        Me.tmrCheckInfoMixer.Interval = 180000
        '
        'tmrOnlineCheck
        '
        Me.tmrOnlineCheck.Interval = 180000
        '
        'tmrOnlineCheckRetry
        '
        Me.tmrOnlineCheckRetry.Interval = 180000
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(519, 340)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(535, 378)
        Me.MinimumSize = New System.Drawing.Size(535, 378)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "X-StreamLoader"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.pbOnlineCheckLoading, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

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
    Public WithEvents ckBoxOwnRecordFileName As System.Windows.Forms.CheckBox
    Public WithEvents ckBoxOnlineCheckFileName As System.Windows.Forms.CheckBox
End Class
