' Holds Form1's startup state: program identifiers, INI readers for the log, settings, CO and
' style files next to the executable, a Media Player instance and form flags; the constructor
' builds the designer layout and Dispose releases designer components.
Imports System.Drawing.Printing
Imports System.Security.Cryptography
Imports System.ComponentModel
Imports System.Resources
Imports System.Runtime.InteropServices
Imports DevExpress.XtraEditors
Imports Microsoft.WindowsAPICodePack.Taskbar
Imports Microsoft.WindowsAPICodePack.Dialogs
Imports WMPLib
Imports Gold_MyMemory.workIni
Imports ComponentFactory.Krypton.Toolkit
Imports System.Media

Partial Public Class Form1
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm
    Implements System.Collections.IComparer

#Region "Program inicializace :-)"
    ' verze programu
    Public pcverze As String = "650"
    ''' <summary>
    ''' Paths are built from the application directory, so the INI files are found beside the
    ''' executable whatever the working directory is.
    ''' </summary>
    Public logIni As New IniReader(My.Application.Info.DirectoryPath & "\log.ini")
    Public ini As New IniReader(My.Application.Info.DirectoryPath & "\set.ini")
    Public oznaceniprogramu As String = "3765"
    Public aktivováno As SByte = -1
    Public Aktualizovat As SByte = -1
    Public actPointPage As String = "http://miniaplikace.blueboard.cz/dcounter.php?hid=YOUR_COUNTER_ID&down=true&url=http://author.example/aktivace/GMM_65"
    Public timOProgramu_ID_mess As Integer = 0
    Dim setGraphicsEffects As Boolean = True
    Dim vyvoláníNeaktivace As Boolean = False
#End Region

    ''' <summary>
    ''' VB arrays take an upper bound, so this holds two flags, indexes 0 and 1.
    ''' </summary>
    Dim otevřeno_uloženo(1) As Boolean
    Public iniCO As New IniReader(My.Application.Info.DirectoryPath & "\CO.ini")
    Public Skupina_Poznámka(1) As String
    ''' <summary>
    ''' The time parts are concatenated as text before conversion, e.g. 14:05:09.123 gives
    ''' "1459123", stored as 1459123.
    ''' </summary>
    Dim COlabel As Integer = Now.Hour & Now.Minute & Now.Second & Now.Millisecond
    Dim zavírání As Boolean = False
    Dim vyčistitList As Boolean = False
    Dim změnabarvy As Boolean = True
    Dim změnaFontu As Boolean = False
    Dim CommandInputArg As String = ""
    Dim iniStyles As New IniReader(My.Application.Info.DirectoryPath & "\styles.ini")
    Dim Styl(1) As String

    Dim Load As Boolean = True
    Dim AxWindowsMediaPlayer1 As New WindowsMediaPlayer
    Dim SoukromáPoznámka As Boolean = False
    Dim Log As Boolean = True

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components is Nothing when the designer created no components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally ensures the base form is disposed even if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
