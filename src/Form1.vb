' Declares part of a Krypton-styled form: controls wired with WithEvents, a Windows Forms timer,
' shared state fields and a native sleep import. Because it implements the non-generic IComparer,
' the form itself can be passed wherever a sort needs a comparer.
Imports System.Security
Imports ComponentFactory
Imports ComponentFactory.Krypton
Imports ComponentFactory.Krypton.Toolkit
Imports Gold_MyMemory.workIni
Imports Ionic.Zip
Imports System.IO.File
Imports rtbPrint.RichTextBoxPrintCtrl
Imports System.Drawing.Text
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports Microsoft.WindowsAPICodePack
Imports Microsoft.WindowsAPICodePack.Taskbar

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form1
    Inherits KryptonForm
    Implements IComparer

    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblVP03 As KryptonLabel
    Friend WithEvents tbUrlLayout As KryptonTextBox
    Friend WithEvents cbLayouts As KryptonComboBox
    Friend WithEvents btnVP01 As KryptonButton
    Friend WithEvents lblVP01 As KryptonLabel
    Friend WithEvents KryptonHeader20 As KryptonHeader
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so its handlers can update these
    ''' controls directly.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents KryptonLabel27 As KryptonLabel
    Friend WithEvents LayoutCorY As KryptonNumericUpDown
    Friend WithEvents LayoutCorX As KryptonNumericUpDown
    Friend WithEvents KryptonLinkLabel4 As KryptonLinkLabel
    Friend WithEvents KryptonLabel64 As KryptonLabel

    Public netverze As String
    Public MYjumplist As JumpList
    Public InternCommand As String
    Private zobrazeníVelikosti As Boolean
    Private checkPrint As Integer
    Public BackupColor As String
    Private SharePath As String

    ''' <summary>
    ''' Binds to the kernel32 Sleep export, which blocks the calling thread, so a call from the UI
    ''' thread freezes the form for that many milliseconds.
    ''' </summary>
    Public Declare Sub Sleep Lib "kernel32.dll" (ByVal Milliseconds As Integer)

End Class
