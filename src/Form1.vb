' Declares Form1's ANSI bindings to the kernel32 functions that read and write INI profile
' entries, plus a string field, and builds the form by running InitializeComponent.
Imports System.Diagnostics
Imports System.Net.NetworkInformation

Partial Public Class Form1

    Private errorstring As String

    'Funktion zum Lesen der INI Datei erstellen
    Private Declare Ansi Function GetPrivateProfileString Lib "kernel32.dll" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    'Funktion zum Schreiben der INI Datei erstellen
    Private Declare Ansi Function WritePrivateProfileString Lib "kernel32.dll" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' DebuggerNonUserCode lets the debugger step over this constructor, and the form's controls
    ''' exist only after InitializeComponent returns.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
