#Region "Import"
Imports System.IO.Directory
Imports System.Drawing.Color
Imports System.ComponentModel
Imports System.Threading
Imports System.Net.Sockets
Imports System.Net.Mail

Imports Microsoft.Win32
Imports Microsoft.WindowsAPICodePack.Taskbar
#End Region

Partial Public Class Form1
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "Nastevení"
#End Region

#Region "Kontrola aktualizace"

    ''' <summary>
    ''' A timer tick starts a background worker that checks the stored activation key, downloads a
    ''' text file holding the newest published version, and rebuilds the taskbar jump list. When the
    ''' worker finishes, the UI thread compares that version with the installed one, sets slide
    ''' images and button text, and then shows the activation state. The fields netverze, aktivováno
    ''' and Aktualizovat are written on the worker thread and read later on the UI thread.
    ''' timStavProgramu is enabled only at the end of this chain, and its single tick turns the
    ''' results into the final label and button state.
    ''' </summary>
    Public Sub KontrolaAktualizace()
        If Log = True Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, Reflection.MethodBase.GetCurrentMethod.Name) 'Zápis do log souboru
            System.Threading.Thread.Sleep(3)                                    'Zařízení pro to, zaznamenané akce od předešlého zpoždění,se v log souboru zapsaly opravdu naposledy.
        End If
        Try
            ' The old dwn.txt is removed first so that renaming the fresh download to that name
            ' does not meet an existing file.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\dwn.txt") Then My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath & "\dwn.txt")
            ' The download times out after 99999 ms and overwrites any old "dwn". Any network
            ' failure throws into the outer Catch, which sets netverze to "0.01".
            My.Computer.Network.DownloadFile("http://updates.example/aktual/vergmym.txt", My.Application.Info.DirectoryPath & "\dwn", Nothing, Nothing, False, 99999, True)
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\dwn") Then My.Computer.FileSystem.RenameFile(My.Application.Info.DirectoryPath & "\dwn", "dwn.txt")    'Pokud existuje název je přidedán koncovka

            'načtení verze z nově stažených verzí
            Try
                ' Only the first line is taken as the version. File number 1 is closed on both
                ' paths, because a later FileOpen(1) would fail while it is still open.
                FileOpen(1, My.Application.Info.DirectoryPath & "\dwn.txt", OpenMode.Input, , , -1)
                netverze = LineInput(1)
                FileClose(1)
            Catch ex As Exception
                FileClose(1)
                ' "0.01" marks a failed check, and RunWorkerCompleted tests for exactly that
                ' value.
                netverze = "0.01"
            End Try
        Catch ex As Exception
            netverze = "0.01"

            Try
                My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath & "\dwn.txt") 'při nějaké chybě se soubor neuloží, je proto nutné vymazat
            Catch
            End Try
        End Try
    End Sub

#End Region

#Region "Kontrola aktivace"

    Public Sub KontrolaAktivace()
        Dim kod As String
        ' With no stored key the default is used. Without dashes, 01 divides 00100000001111, which
        ' gives 100000001111. Its digits 9 to 12 are 1111.
        kod = ini.ReadString("Activate", "Key", "0100-1000-0000-1111")             'Načtení z INI
        Try
            kod = kod.Replace("-", "")

            ' The first two digits divide the remaining digits. Results of 9 to 11 characters are
            ' padded to 12, so Substring(8, 4) takes the last four digits. A shorter result makes
            ' Substring throw.
            kod = Int(kod.Remove(0, 2)) / Int(kod.Substring(0, 2)) 'Výpočet kódu druhý a první rozdělí a vydělí
            If kod.Length = 11 Then                                            'Načítání dat
                kod = "0" & kod
            ElseIf kod.Length = 10 Then
                kod = "00" & kod
            ElseIf kod.Length = 9 Then
                kod = "000" & kod
            End If
            kod = kod.Substring(8, 4)

            ' Only the program's own label or "9999" sets the state to activated.
            If kod = oznaceniprogramu Or kod = "9999" Then              'Pokud platí čtyři číslice
                aktivováno = 1
            Else
                aktivováno = 0
            End If

        Catch ex As Exception     'Chyby
            ' Any non-numeric or malformed key ends here and counts as not activated.
            aktivováno = 0
        End Try
    End Sub

#End Region

#Region "Thead_backgound"

    Private Sub bgwAktualizace_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwAktualizace.DoWork
        If Log = True Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, Reflection.MethodBase.GetCurrentMethod.Name) 'Zápis do log souboru
            System.Threading.Thread.Sleep(3)                                    'Zařízení pro to, zaznamenané akce od předešlého zpoždění,se v log souboru zapsaly opravdu naposledy.
        End If
        ' Both checks finish on the worker thread before RunWorkerCompleted reads their results.
        KontrolaAktivace()
        KontrolaAktualizace()
        Try
            ' Jump-list errors are swallowed so that they cannot fault the worker or hide the
            ' check results.
            MYjumplist = JumpList.CreateJumpList
            MYjumplist.ClearAllUserTasks()
            zápisJumplistu()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' This is called only from RunWorkerCompleted, after Aktualizovat has been set for this run.
    ''' </summary>
    Sub FinKontrolaAktivace()
        If Log = True Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, Reflection.MethodBase.GetCurrentMethod.Name)
            System.Threading.Thread.Sleep(3)
        End If

        'Po kontrole se zobrazí stav aktivace
        If aktivováno = 1 Then
            SlideAktivace.Images.Add(My.Resources.Gen_ok_2)
            SlideAktiv_img.Images.Add(My.Resources.Gen_ok_2)
        Else
            SlideAktivace.Images.Add(My.Resources.Gen_ko_2)
            SlideAktiv_img.Images.Add(My.Resources.Gen_ko_2)
        End If
        ' The one-shot timer later slides to the images just added.
        timStavProgramu.Enabled = True
        Dim vyřešit As Boolean = False

        'Kontroly jestli zobrazit panel stavprogramu
        If Aktualizovat = 1 Then
            vyřešit = True
        End If

        If aktivováno = 0 Then
            vyřešit = True
            KryptonButton6.Enabled = True
            tbActOverMail.Enabled = True
            tbActOverKlic.Enabled = True
        End If

        If vyřešit = True Then
            btnVyřešit.Enabled = True
            ' The panel is not shown while tab page 5 is selected.
            If XtraTabControl1.SelectedTabPageIndex <> 5 Then panStavProgramu.Visible = True
        End If

        If Log = True Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, Reflection.MethodBase.GetCurrentMethod.Name)
            System.Threading.Thread.Sleep(3)
        End If
    End Sub

    Private Sub bgwAktualizace_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwAktualizace.RunWorkerCompleted
        If Log = True Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, Reflection.MethodBase.GetCurrentMethod.Name) 'Zápis do log s
            System.Threading.Thread.Sleep(3)                                    'Zařízení pro to, zaznamenané akce od předešlého zpoždění,se v log 
        End If
        ' A first line longer than 10 characters is not taken as a version, and the check is
        ' reported as unfinished.
        If netverze.Length > 10 Then
            netverze = "0.01"
            btnAktualizovat.Text = "Kontrolu nelze dokončit"
        Else
            ' The failure marker is tested first so that it is never compared as a version.
            If netverze = "0.01" Then
                btnAktualizovat.Text = "Kontrolu nelze dokončit"
            ElseIf netverze > pcverze Then
                Aktualizovat = 1
                SlideAktualizace.Images.Add(My.Resources.Gen_ko_2)
                SlideAktual_img.Images.Add(My.Resources.Gen_ko_2)
                btnAktualizovat.Text = "Novější verze uvolněna"
            ElseIf netverze < pcverze Or netverze = pcverze Then
                Aktualizovat = 0
                SlideAktualizace.Images.Add(My.Resources.Gen_ok_2)
                SlideAktual_img.Images.Add(My.Resources.Gen_ok_2)
                btnAktualizovat.Text = "Program je aktuální"
            End If
        End If

        ' This must follow the branch above because it reads Aktualizovat.
        FinKontrolaAktivace()
        If Log = True Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, Reflection.MethodBase.GetCurrentMethod.Name) 'Zápis do log souboru
            System.Threading.Thread.Sleep(3)                                    'Zařízení pro to, zaznamenané akce od předešlého zpoždění,se v log souboru zapsaly opravdu naposledy.
        End If
    End Sub

#End Region

#Region "Timer"

    Private Sub timAktualizace_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timAktualizace.Tick
        Try
            ' The timer is disabled first so the check starts only once. If the worker is already
            ' busy, RunWorkerAsync throws and the Catch ignores it.
            timAktualizace.Enabled = False
            bgwAktualizace.RunWorkerAsync()
        Catch ex As Exception
        End Try

        If Log = True Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, Reflection.MethodBase.GetCurrentMethod.Name) 'Zápis do log souboru
            System.Threading.Thread.Sleep(3)                                    'Zařízení pro to, zaznamenané akce od předešlého zpoždění,se v log souboru zapsaly opravdu naposledy.
        End If
    End Sub

#Region "Stav programu"
    Private Sub timStavProgramu_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timStavProgramu.Tick
        ' The timer is single-shot. FinKontrolaAktivace re-enables it after each check.
        timStavProgramu.Enabled = False

        SlideAktualizace.SlideNext()
        SlideAktiv_img.SlideNext()
        SlideAktivace.SlideNext()
        SlideAktual_img.SlideNext()
        If aktivováno = 0 Then
            btnAktOnline.Enabled = True
            btnUložitKlíč.Enabled = True
        End If

        ' If a third image has been added to SlideAktiv_img, it is removed here after the slide.
        If SlideAktiv_img.Images.Count = 3 Then
            SlideAktiv_img.Images.RemoveAt(2)                                   ' Odstranění posledního obrázku
        End If

        ' The label still reads as searching until this tick. The button text set by
        ' RunWorkerCompleted decides the final state, and any text other than the two known ones
        ' counts as an unfinished check.
        If lblAktualizovat.Text = "Probíhá hledání nové verze" Then
            If btnAktualizovat.Text = "Novější verze uvolněna" Then
                lblAktualizovat.Text = btnAktualizovat.Text
                btnAktualizovat.Visible = True
                btnAktualizovat.Text = "Aktualizovat"
            ElseIf btnAktualizovat.Text = "Program je aktuální" Then
                btnAktualizovat.Visible = False
                lblAktualizovat.Text = "Program je aktuální"
            Else
                btnAktualizovat.Visible = False
                lblAktualizovat.Text = "Kontrolu nelze dokončit"
            End If

        End If

        If Log = True Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, Reflection.MethodBase.GetCurrentMethod.Name)
            System.Threading.Thread.Sleep(3)
        End If
    End Sub
#End Region

#End Region

End Class
