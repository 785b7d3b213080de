Option Strict On
Option Explicit On


Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "Funktion zum automatischen Speichern von My.Settings"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property letzteQuelleStream() As String
            Get
                Return CType(Me("letzteQuelleStream"),String)
            End Get
            Set
                Me("letzteQuelleStream") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property letzteQuelleRecord() As String
            Get
                Return CType(Me("letzteQuelleRecord"),String)
            End Get
            Set
                Me("letzteQuelleRecord") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property setForeground() As Boolean
            Get
                Return CType(Me("setForeground"),Boolean)
            End Get
            Set
                Me("setForeground") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Sprache() As String
            Get
                Return CType(Me("Sprache"),String)
            End Get
            Set
                Me("Sprache") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.7.2")>  _
        Public Property thisVersion() As String
            Get
                Return CType(Me("thisVersion"),String)
            End Get
            Set
                Me("thisVersion") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property CustomSourceStream() As Boolean
            Get
                Return CType(Me("CustomSourceStream"),Boolean)
            End Get
            Set
                Me("CustomSourceStream") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property CustomSourceRecord() As Boolean
            Get
                Return CType(Me("CustomSourceRecord"),Boolean)
            End Get
            Set
                Me("CustomSourceRecord") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property letzteIDTwitch() As String
            Get
                Return CType(Me("letzteIDTwitch"),String)
            End Get
            Set
                Me("letzteIDTwitch") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property lastStream() As String
            Get
                Return CType(Me("lastStream"),String)
            End Get
            Set
                Me("lastStream") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property lastRecord() As String
            Get
                Return CType(Me("lastRecord"),String)
            End Get
            Set
                Me("lastRecord") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property lastTitle() As String
            Get
                Return CType(Me("lastTitle"),String)
            End Get
            Set
                Me("lastTitle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property lastDesc() As String
            Get
                Return CType(Me("lastDesc"),String)
            End Get
            Set
                Me("lastDesc") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property lastViewer() As String
            Get
                Return CType(Me("lastViewer"),String)
            End Get
            Set
                Me("lastViewer") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property letzteIDSmashcast() As String
            Get
                Return CType(Me("letzteIDSmashcast"),String)
            End Get
            Set
                Me("letzteIDSmashcast") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ckBoxLoadlivestreamerrc() As Boolean
            Get
                Return CType(Me("ckBoxLoadlivestreamerrc"),Boolean)
            End Get
            Set
                Me("ckBoxLoadlivestreamerrc") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property livestreamerrc() As String
            Get
                Return CType(Me("livestreamerrc"),String)
            End Get
            Set
                Me("livestreamerrc") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AufnahmeTag() As String
            Get
                Return CType(Me("AufnahmeTag"),String)
            End Get
            Set
                Me("AufnahmeTag") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AufnahmeMonat() As String
            Get
                Return CType(Me("AufnahmeMonat"),String)
            End Get
            Set
                Me("AufnahmeMonat") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AufnahmeJahr() As String
            Get
                Return CType(Me("AufnahmeJahr"),String)
            End Get
            Set
                Me("AufnahmeJahr") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AufnahmeStunde() As String
            Get
                Return CType(Me("AufnahmeStunde"),String)
            End Get
            Set
                Me("AufnahmeStunde") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AufnahmeMinute() As String
            Get
                Return CType(Me("AufnahmeMinute"),String)
            End Get
            Set
                Me("AufnahmeMinute") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AufnahmeSekunde() As String
            Get
                Return CType(Me("AufnahmeSekunde"),String)
            End Get
            Set
                Me("AufnahmeSekunde") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AufnahmePlattform() As String
            Get
                Return CType(Me("AufnahmePlattform"),String)
            End Get
            Set
                Me("AufnahmePlattform") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AufnahmeID() As String
            Get
                Return CType(Me("AufnahmeID"),String)
            End Get
            Set
                Me("AufnahmeID") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AufnahmeQualität() As String
            Get
                Return CType(Me("AufnahmeQualität"),String)
            End Get
            Set
                Me("AufnahmeQualität") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AufnahmeTagEnde() As String
            Get
                Return CType(Me("AufnahmeTagEnde"),String)
            End Get
            Set
                Me("AufnahmeTagEnde") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AufnahmeMonatEnde() As String
            Get
                Return CType(Me("AufnahmeMonatEnde"),String)
            End Get
            Set
                Me("AufnahmeMonatEnde") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AufnahmeJahrEnde() As String
            Get
                Return CType(Me("AufnahmeJahrEnde"),String)
            End Get
            Set
                Me("AufnahmeJahrEnde") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AufnahmeStundeEnde() As String
            Get
                Return CType(Me("AufnahmeStundeEnde"),String)
            End Get
            Set
                Me("AufnahmeStundeEnde") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AufnahmeMinuteEnde() As String
            Get
                Return CType(Me("AufnahmeMinuteEnde"),String)
            End Get
            Set
                Me("AufnahmeMinuteEnde") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AufnahmeSekundeEnde() As String
            Get
                Return CType(Me("AufnahmeSekundeEnde"),String)
            End Get
            Set
                Me("AufnahmeSekundeEnde") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property letzteIDYoutubeVideo() As String
            Get
                Return CType(Me("letzteIDYoutubeVideo"),String)
            End Get
            Set
                Me("letzteIDYoutubeVideo") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("source")>  _
        Public Property lastResolutionStream() As String
            Get
                Return CType(Me("lastResolutionStream"),String)
            End Get
            Set
                Me("lastResolutionStream") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("source")>  _
        Public Property lastResolutionRecord() As String
            Get
                Return CType(Me("lastResolutionRecord"),String)
            End Get
            Set
                Me("lastResolutionRecord") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property letzteIDGamingYoutube() As String
            Get
                Return CType(Me("letzteIDGamingYoutube"),String)
            End Get
            Set
                Me("letzteIDGamingYoutube") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property QualityStreamSelectedIndex() As Integer
            Get
                Return CType(Me("QualityStreamSelectedIndex"),Integer)
            End Get
            Set
                Me("QualityStreamSelectedIndex") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property QualityRecordSelectedIndex() As Integer
            Get
                Return CType(Me("QualityRecordSelectedIndex"),Integer)
            End Get
            Set
                Me("QualityRecordSelectedIndex") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property StreamEngine() As String
            Get
                Return CType(Me("StreamEngine"),String)
            End Get
            Set
                Me("StreamEngine") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property letzteIDMixer() As String
            Get
                Return CType(Me("letzteIDMixer"),String)
            End Get
            Set
                Me("letzteIDMixer") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property OwnRecordFileName() As String
            Get
                Return CType(Me("OwnRecordFileName"),String)
            End Get
            Set
                Me("OwnRecordFileName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property OwnRecordFileNameGeplanteAufnahme() As String
            Get
                Return CType(Me("OwnRecordFileNameGeplanteAufnahme"),String)
            End Get
            Set
                Me("OwnRecordFileNameGeplanteAufnahme") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property [Settings_VideoplayerPath]() As String
            Get
                Return CType(Me("Settings_VideoplayerPath"),String)
            End Get
            Set
                Me("Settings_VideoplayerPath") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property [Settings_BrowserPath]() As String
            Get
                Return CType(Me("Settings_BrowserPath"),String)
            End Get
            Set
                Me("Settings_BrowserPath") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property [Settings_LivestreamerPath]() As String
            Get
                Return CType(Me("Settings_LivestreamerPath"),String)
            End Get
            Set
                Me("Settings_LivestreamerPath") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property [Settings_RTMPDumpPath]() As String
            Get
                Return CType(Me("Settings_RTMPDumpPath"),String)
            End Get
            Set
                Me("Settings_RTMPDumpPath") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property [Settings_RecordsPath]() As String
            Get
                Return CType(Me("Settings_RecordsPath"),String)
            End Get
            Set
                Me("Settings_RecordsPath") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property OnlineCheckStreamID() As String
            Get
                Return CType(Me("OnlineCheckStreamID"),String)
            End Get
            Set
                Me("OnlineCheckStreamID") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property OnlineCheckKey() As String
            Get
                Return CType(Me("OnlineCheckKey"),String)
            End Get
            Set
                Me("OnlineCheckKey") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("source")>  _
        Public Property OnlineCheckOwnQuality() As String
            Get
                Return CType(Me("OnlineCheckOwnQuality"),String)
            End Get
            Set
                Me("OnlineCheckOwnQuality") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property OnlineCheckLocationSelectedIndex() As Integer
            Get
                Return CType(Me("OnlineCheckLocationSelectedIndex"),Integer)
            End Get
            Set
                Me("OnlineCheckLocationSelectedIndex") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property [Settings_UseYoutubeDL]() As Integer
            Get
                Return CType(Me("Settings_UseYoutubeDL"),Integer)
            End Get
            Set
                Me("Settings_UseYoutubeDL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property [Settings_YoutubeDLPath]() As String
            Get
                Return CType(Me("Settings_YoutubeDLPath"),String)
            End Get
            Set
                Me("Settings_YoutubeDLPath") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property OnlineCheckPlattform() As String
            Get
                Return CType(Me("OnlineCheckPlattform"),String)
            End Get
            Set
                Me("OnlineCheckPlattform") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property OnlineCheckQualitySelectedIndex() As Integer
            Get
                Return CType(Me("OnlineCheckQualitySelectedIndex"),Integer)
            End Get
            Set
                Me("OnlineCheckQualitySelectedIndex") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property OnlineCheckPID() As Integer
            Get
                Return CType(Me("OnlineCheckPID"),Integer)
            End Get
            Set
                Me("OnlineCheckPID") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property OwnOCRRecordFileName() As String
            Get
                Return CType(Me("OwnOCRRecordFileName"),String)
            End Get
            Set
                Me("OwnOCRRecordFileName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property OnlineCheckCounter() As Integer
            Get
                Return CType(Me("OnlineCheckCounter"),Integer)
            End Get
            Set
                Me("OnlineCheckCounter") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ManualRecordPID() As Integer
            Get
                Return CType(Me("ManualRecordPID"),Integer)
            End Get
            Set
                Me("ManualRecordPID") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property LastOpendTab() As Integer
            Get
                Return CType(Me("LastOpendTab"),Integer)
            End Get
            Set
                Me("LastOpendTab") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property OnlineCheckGYTchannelID() As String
            Get
                Return CType(Me("OnlineCheckGYTchannelID"),String)
            End Get
            Set
                Me("OnlineCheckGYTchannelID") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property OnlineCheckYTLchannelID() As String
            Get
                Return CType(Me("OnlineCheckYTLchannelID"),String)
            End Get
            Set
                Me("OnlineCheckYTLchannelID") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property OnlineCheckAutonaming() As Boolean
            Get
                Return CType(Me("OnlineCheckAutonaming"),Boolean)
            End Get
            Set
                Me("OnlineCheckAutonaming") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property OwnOCRRecordFileNameCheckbox() As Boolean
            Get
                Return CType(Me("OwnOCRRecordFileNameCheckbox"),Boolean)
            End Get
            Set
                Me("OwnOCRRecordFileNameCheckbox") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ScheduleRecordPID() As Integer
            Get
                Return CType(Me("ScheduleRecordPID"),Integer)
            End Get
            Set
                Me("ScheduleRecordPID") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property UrlDownloadPID() As Integer
            Get
                Return CType(Me("UrlDownloadPID"),Integer)
            End Get
            Set
                Me("UrlDownloadPID") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-f 22")>  _
        Public Property OwnYTdlResolution() As String
            Get
                Return CType(Me("OwnYTdlResolution"),String)
            End Get
            Set
                Me("OwnYTdlResolution") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property YTdlSelectedIndex() As Integer
            Get
                Return CType(Me("YTdlSelectedIndex"),Integer)
            End Get
            Set
                Me("YTdlSelectedIndex") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.X_StreamLoader.My.MySettings
            Get
                Return Global.X_StreamLoader.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
