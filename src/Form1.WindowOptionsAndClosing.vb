' Handles the activation, contact and window-option controls of the main form and the work done
' when it closes. When Log is set, most handlers first write an entry to logIni, using the date as
' the section, the time with milliseconds as the key and the method name as the value. The key
' check turns the first eight characters of the e-mail box into digits and compares them with a
' number derived from the key box. Accepted keys go to ini and set aktivováno to -1. Option
' handlers apply each setting to the window at once and store it under General in ini, while the
' closing handler follows InternCommand or saves geometry and the note, removes the CO label and
' may start a silent backup.
Imports System.Drawing.Image
Imports System.Threading
Imports DevExpress.XtraEditors.Controls
Imports System.Security.Cryptography
Imports System.Drawing.Printing
Imports Ionic.Zip
Imports DevExpress.XtraBars
Imports System.Drawing.Drawing2D
Imports Microsoft.WindowsAPICodePack.Taskbar
Imports Microsoft.WindowsAPICodePack.Shell
Imports System.Reflection
Imports System.Deployment.Application
Imports Microsoft.Win32
Imports System.Net.Mail
Imports ComponentFactory.Krypton.Toolkit

Partial Public Class Form1

    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm  'Změna třídy formuláře

    'Globální proměnné


    Private Sub KryptonButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUložitKlíč.Click
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name)
            ' The short pause spaces consecutive log entries a few milliseconds apart, so they get
            ' different time keys within the same date section.
            Thread.Sleep(3)
        End If

        ' Shows the loading image and repaints before the check runs, and disables both activation
        ' buttons while it runs.
        SlideAktiv_img.Images.Add(My.Resources.Gen_load_2)
        SlideAktiv_img.SlideNext()
        Me.Refresh()
        Me.btnUložitKlíč.Enabled = False
        btnAktOnline.Enabled = False

        Try
            Dim locActOver As Boolean
            Dim n As Integer
            Dim LocActStrap As String
            Dim LocSumKeyTxt As String
            Dim LocActKeyTxt As String

            locActOver = True

            LocActStrap = ""
            LocActKeyTxt = ""
            ' Upper-casing lets the letter table below match input typed in either case.
            tbActOverMail.Text = tbActOverMail.Text.ToUpper

            ' Each of the first eight characters becomes one digit, with two letters sharing each
            ' digit. Anything outside A to Z, such as digits or "@", becomes "4". Text shorter
            ' than eight characters makes Substring throw, which ends in the input-error message
            ' below.
            For n = 0 To 7
                If tbActOverMail.Text.Substring(n, 1) = "A" Or tbActOverMail.Text.Substring(n, 1) = "Z" Then
                    LocActStrap = LocActStrap + "0"
                ElseIf tbActOverMail.Text.Substring(n, 1) = "B" Or tbActOverMail.Text.Substring(n, 1) = "O" Then
                    LocActStrap = LocActStrap + "7"
                ElseIf tbActOverMail.Text.Substring(n, 1) = "C" Or tbActOverMail.Text.Substring(n, 1) = "N" Then
                    LocActStrap = LocActStrap + "6"
                ElseIf tbActOverMail.Text.Substring(n, 1) = "D" Or tbActOverMail.Text.Substring(n, 1) = "P" Then
                    LocActStrap = LocActStrap + "8"
                ElseIf tbActOverMail.Text.Substring(n, 1) = "E" Or tbActOverMail.Text.Substring(n, 1) = "Q" Then
                    LocActStrap = LocActStrap + "1"
                ElseIf tbActOverMail.Text.Substring(n, 1) = "F" Or tbActOverMail.Text.Substring(n, 1) = "R" Then
                    LocActStrap = LocActStrap + "4"
                ElseIf tbActOverMail.Text.Substring(n, 1) = "G" Or tbActOverMail.Text.Substring(n, 1) = "S" Then
                    LocActStrap = LocActStrap + "1"
                ElseIf tbActOverMail.Text.Substring(n, 1) = "H" Or tbActOverMail.Text.Substring(n, 1) = "T" Then
                    LocActStrap = LocActStrap + "2"
                ElseIf tbActOverMail.Text.Substring(n, 1) = "I" Or tbActOverMail.Text.Substring(n, 1) = "U" Then
                    LocActStrap = LocActStrap + "3"
                ElseIf tbActOverMail.Text.Substring(n, 1) = "J" Or tbActOverMail.Text.Substring(n, 1) = "V" Then
                    LocActStrap = LocActStrap + "5"
                ElseIf tbActOverMail.Text.Substring(n, 1) = "K" Or tbActOverMail.Text.Substring(n, 1) = "W" Then
                    LocActStrap = LocActStrap + "7"
                ElseIf tbActOverMail.Text.Substring(n, 1) = "L" Or tbActOverMail.Text.Substring(n, 1) = "X" Then
                    LocActStrap = LocActStrap + "9"
                ElseIf tbActOverMail.Text.Substring(n, 1) = "M" Or tbActOverMail.Text.Substring(n, 1) = "Y" Then
                    LocActStrap = LocActStrap + "5"
                Else
                    LocActStrap = LocActStrap + "4"
                End If
            Next n

            LocActKeyTxt = tbActOverKlic.Text.Replace("-", "")
            ' After the dashes are removed, the first two digits are a divisor and the remaining
            ' digits are divided by them. Int truncates both parts, and the quotient is stored as
            ' text.
            LocActKeyTxt = (Int(LocActKeyTxt.Remove(0, 2)) / Int(LocActKeyTxt.Substring(0, 2)))
            ' Pads the quotient to twelve characters with leading zeros. For example, a
            ' ten-character quotient gets "00" in front.
            If LocActKeyTxt.Length = 11 Then
                LocActKeyTxt = "0" + LocActKeyTxt
            ElseIf LocActKeyTxt.Length = 10 Then
                LocActKeyTxt = "00" + LocActKeyTxt
            ElseIf LocActKeyTxt.Length = 9 Then
                LocActKeyTxt = "000" + LocActKeyTxt
            End If

            LocSumKeyTxt = LocActKeyTxt
            ' The first eight characters must equal the digits built from the e-mail text.
            ' Characters 9 to 12, kept in LocSumKeyTxt, are checked against oznaceniprogramu.
            LocActKeyTxt = LocActKeyTxt.Remove(8, 4)

            If LocActKeyTxt = LocActStrap Then
                ' The code "9999" is accepted for any program as well as the exact match.
                If oznaceniprogramu = LocSumKeyTxt.Substring(8, 4) Or LocSumKeyTxt.Substring(8, 4) = "9999" Then
                Else
                    KryptonMessageBox.Show("Klíč není určen pro tento program nebo verzi", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    timOProgramu_ID_mess = 3
                    timOProgramu.Enabled = True
                    Exit Sub
                End If
                ' Re-entering the stored key only shows a notice and leaves ini untouched.
                If ini.ReadString("Activate", "Key", "") = tbActOverKlic.Text Then
                    KryptonMessageBox.Show("Tento klíč je již vložen", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    timOProgramu_ID_mess = 3
                    timOProgramu.Enabled = True
                    Exit Sub
                End If
                locActOver = True
                ini.Write("Activate", "Key", tbActOverKlic.Text)
                aktivováno = -1
            Else
                locActOver = False
                KryptonMessageBox.Show("Chybný aktivační klíč", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Catch ex As Exception
            KryptonMessageBox.Show("Chyba ve vstupních datech. Zadejte je prosím znovu.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
        ' Every path that reaches the end starts timOProgramu with message ID 3, including an
        ' error path. The early exits above set the same ID and timer themselves.
        timOProgramu_ID_mess = 3
        timOProgramu.Enabled = True
    End Sub

    Private Sub btnAktualizovat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAktualizovat.Click
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Thread.Sleep(3)
        End If

        Try
            Dim WBaktualizace As New WebBrowser

            ' Points a WebBrowser that is created here and never added to the form at the download
            ' address. Errors from creating it or setting the address are shown to the user.
            WBaktualizace.Url = New Uri("http://program-site.example/download/gmym.exe")

        Catch ex As Exception
            KryptonMessageBox.Show("Chyba: " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub KryptonButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton1.Click
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Thread.Sleep(3)
        End If

        Try
            ' Opens the contact page through the shell, which normally uses the default browser.
            Process.Start("http://program-site.example/Kontakt.html")
        Catch ex As Exception
            KryptonMessageBox.Show("Nelze otevřít webovou stránku: " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub tbPrůhlednost_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbPrůhlednost.ValueChanged
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Thread.Sleep(3)
        End If

        ' The slider changes opacity only while aktivováno is not -1, so the window stays opaque
        ' after activation. A value of 80 gives Opacity 0.8.
        If aktivováno <> -1 Then
            Me.Opacity = tbPrůhlednost.Value / 100
            ini.Write("General", "Opac", tbPrůhlednost.Value)
        End If
    End Sub

    Private Sub chbOnTop_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbOnTop.CheckedChanged
        Me.TopMost = chbOnTop.Checked
        ini.Write("General", "OnTop", chbOnTop.Checked)
    End Sub

    Private Sub chbOnTask_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbOnTask.CheckedChanged
        Me.ShowInTaskbar = chbOnTask.Checked
        ini.Write("General", "OnTask", chbOnTask.Checked)
    End Sub

    Private Sub chbGrEff_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbGrEff.CheckedChanged
        ' Only the flag and the stored setting change here; the link label's notice says the
        ' effect appears at the next start.
        setGraphicsEffects = chbGrEff.Checked
        ini.Write("General", "GrEff", chbGrEff.Checked)
    End Sub


    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Thread.Sleep(3)
        End If

        ' An "Application.Exit" command skips all saving, so the window closes with nothing
        ' written.
        If InternCommand = "Application.Exit" Then
            Exit Sub
        ElseIf InternCommand = "Restart" Then 'restart software
            ' On restart, CO.ini is deleted, with its errors ignored so a missing file does not
            ' stop the restart. A new instance is started and the handler returns without saving
            ' the note, letting this window close.
            Try
                Try
                    My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath & "\CO.ini")
                Catch ex As Exception
                End Try
                Process.Start(My.Application.Info.DirectoryPath & "\Gold! MyMemory.exe")
            Catch ex As Exception
                KryptonMessageBox.Show("Chyba: " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            Exit Sub
        End If
        ' Geometry is stored only for a normal window. Nothing is written when the window fills
        ' the working area, is maximized or minimized, or is exactly half the working-area width,
        ' such as 960 of 1920.
        If Me.Size.Width = My.Computer.Screen.WorkingArea.Width And Me.Size.Height = My.Computer.Screen.WorkingArea.Height Then
        ElseIf Me.WindowState = FormWindowState.Maximized Then
        ElseIf Me.WindowState = FormWindowState.Minimized Then
        ElseIf Me.Size.Width = My.Computer.Screen.WorkingArea.Width / 2 Then
        Else
            ini.Write("General", "LocX", Me.Location.X)
            ini.Write("General", "LocY", Me.Location.Y)
            ini.Write("General", "SizX", Me.Size.Width)
            ini.Write("General", "SizY", Me.Size.Height)
        End If
        ' zavírání is set before the save so that the check after UložitPoznámku cancels closing
        ' only if something during the save cleared it.
        zavírání = True
        ' When the note file under SharePath is missing but the file from the command line exists,
        ' the note is saved next to that file with ".new" in place of ".dll". The handler then
        ' returns without deleting the CO label or running a backup; a failed save keeps the
        ' window open.
        If My.Computer.FileSystem.FileExists(SharePath & "\" & Skupina_Poznámka(0) & "\" & Skupina_Poznámka(1)) = False And My.Computer.FileSystem.FileExists(CommandInputArg) Then
            Try
                Me.rtbox.SaveFile(CommandInputArg.Replace(".dll", ".new"), RichTextBoxStreamType.RichText)
            Catch ex As Exception
                KryptonMessageBox.Show("Chyba při ukládání: " & ex.Message)
                e.Cancel = True
            End Try
            Exit Sub
        Else
            UložitPoznámku()
        End If
        If zavírání = False Then
            e.Cancel = True
            Exit Sub
        End If

        ' Removes this instance's COlabel section from iniCO. The notice appears only when
        ' CoLabDel is enabled.
        iniCO.DeleteSection(COlabel)
        If ini.ReadBoolean("General", "CoLabDel", False) Then KryptonMessageBox.Show("CO label odstraněn", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)

        Dim BackupOnClose As Boolean = False
        ' A missing BackupSHDL value reads as "dotaz" and triggers a backup. Because of that, the
        ' "never" defaults in the later reads are not used when the key is absent, and an unknown
        ' value leaves BackupOnClose False.
        If ini.ReadString("General", "BackupSHDL", "dotaz") = "dotaz" Then
            BackupOnClose = True
        ElseIf ini.ReadString("General", "BackupSHDL", "never") = "always" Then
            BackupOnClose = True

        ElseIf ini.ReadString("General", "BackupSHDL", "never") = "1stLevel" Then
            Dim LogVersBackup(3) As Integer
            LogVersBackup(0) = ini.ReadInteger("General", "lstBackup", 0)
            ' Builds a day stamp of the year times 1000 plus the day of the year times 2.74,
            ' rounded into an Integer. Day 100, for example, adds 274. Any difference from
            ' lstBackup triggers a backup, so a backup is made when no stored stamp matches
            ' today's.
            LogVersBackup(1) = Now.Year * 1000 + My.Computer.Clock.LocalTime.DayOfYear * 2.74
            LogVersBackup(2) = LogVersBackup(1) - LogVersBackup(0)
            If LogVersBackup(2) <> 0 Then BackupOnClose = True
        ElseIf ini.ReadString("General", "BackupSHDL", "never") = "2ndLevel" Then
            ' "2ndLevel" backs up when BackupColor is Red or Yellow, while "3rdLevel" backs up
            ' only when it is Red.
            If BackupColor = "Red" Or BackupColor = "Yellow" Then BackupOnClose = True
        ElseIf ini.ReadString("General", "BackupSHDL", "never") = "3rdLevel" Then
            If BackupColor = "Red" Then BackupOnClose = True
        ElseIf ini.ReadString("General", "BackupSHDL", "never") = "never" Then
            BackupOnClose = False

        End If
        If BackupOnClose Then
            ' The silent-backup command is set before the backup button's handler is called
            ' directly with Nothing for sender and e. The window is hidden and repainted first, so
            ' it disappears while the backup runs.
            InternCommand = "BackupNowSilent"
            Me.Hide()
            Me.Refresh()
            KryptonButton22_Click(Nothing, Nothing)

        End If

        If Log Then
            ' A second log entry marks the end of closing, so the two entries show how long
            ' closing took.
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Thread.Sleep(3)
        End If
    End Sub

    Private Sub KryptonLinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonLinkLabel1.LinkClicked
        ' Explains the graphics-effects option and notes that changing it takes effect only at the
        ' next start.
        KryptonMessageBox.Show("V případě problémů s výkonem doporučeno vypnout." & vbCrLf & "Tato změna se projeví při příštím startu programu.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

End Class
