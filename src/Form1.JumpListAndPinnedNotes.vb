' Builds the taskbar jump list and serves the ten pinned-note buttons from one "JumpList" section
' of the ini store. In that section, slot N holds ItemNName and ItemNPath for jump-list entry N,
' and ItemNSek and ItemNPoz for button N. zápisJumplistu rebuilds the whole list from scratch each
' time, so it must be called again after those keys change for the taskbar to reflect them. Each
' pinned button saves the open note when needed, loads its slot's two values into the shared
' Skupina_Poznámka array and then calls otevřítPoznámku. The remaining handlers cover the
' activation panel, minimising, opening a browser address and start-up work when the form is first
' shown.
Imports System.Threading
Imports System.Drawing.Drawing2D
Imports Microsoft.WindowsAPICodePack.Taskbar
Imports Microsoft.WindowsAPICodePack.Shell
Imports ComponentFactory.Krypton.Toolkit

Partial Public Class Form1
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm
    Implements IComparer

    ''' <summary>
    ''' Each jump-list entry relaunches this same executable under the form's caption and passes one
    ''' stored file path as its argument. Slots are tested in order 1 to 10, and skipped slots leave
    ''' no gap, so if only slots 2 and 5 are valid the category shows those two links in that order.
    ''' </summary>
    Public Sub zápisJumplistu()               'facha na jumpliste
        If Log Then
            ' The method name comes from reflection, so the entry stays correct when this block is
            ' copied into another handler; the 3 ms sleep then blocks the calling thread on every
            ' logged call while Log is on.
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, Reflection.MethodBase.GetCurrentMethod.Name)
            Threading.Thread.Sleep(3)
        End If
        ' A fresh list object replaces the previous one in MYjumplist and its user tasks are
        ' cleared, so nothing from an earlier build is carried into this one.
        MYjumplist = JumpList.CreateJumpList
        MYjumplist.ClearAllUserTasks()      'smazaní existuící jumplisty

        ' Any exception inside this block abandons the rest of the build, including
        ' AddCustomCategories and Refresh, so the taskbar keeps whatever list it had before.
        Try
            Dim oblibené = New JumpListCustomCategory("Oblíbené poznámky")           'vytvoření nové skupiny jumpList

            ' Both conditions are evaluated because VB's And does not short-circuit. A slot is
            ' used only when its name is non-empty and its path names a file that exists at this
            ' moment, so a deleted file drops its entry on the next rebuild.
            If ini.ReadString("JumpList", "Item1Name", "") <> "" And My.Computer.FileSystem.FileExists(ini.ReadString("JumpList", "Item1Path", "")) Then    'zmena popisku vuykonávacího souboru

                ' The link target is the running assembly's own location, not the stored file; the
                ' file reaches the program only through Arguments below.
                Dim jumpList1 = New JumpListLink(Reflection.Assembly.GetExecutingAssembly.Location, Me.Text)          'vytvoření nové nalince v jumpliste
                jumpList1.Title = ini.ReadString("JumpList", "Item1Name", "")              'zmena popisku odkazu
                ' The path is wrapped in double quotes (Chr(34)) so a path containing spaces
                ' reaches the relaunched program as a single argument.
                jumpList1.Arguments = Chr(34) & ini.ReadString("JumpList", "Item1Path", "") & Chr(34)    'zmena parametrů pro spuštění

                ' A failure to set the icon is swallowed here, so the link is still added, just
                ' without its icon; slot N uses the file listNN.ico, zero-padded to two digits,
                ' from the jlIco folder beside the application.
                Try
                    jumpList1.IconReference = New IconReference(My.Application.Info.DirectoryPath & "\\jlIco\list01.ico", 0)     'připojeni ikony
                Catch ex As Exception

                End Try


                oblibené.AddJumpListItems(jumpList1)                         'přidaní do nové skupiny
            End If
            '############################################
            If ini.ReadString("JumpList", "Item2Name", "") <> "" And My.Computer.FileSystem.FileExists(ini.ReadString("JumpList", "Item2Path", "")) Then

                Dim jumpList1 = New JumpListLink(Reflection.Assembly.GetExecutingAssembly.Location, Me.Text)
                jumpList1.Title = ini.ReadString("JumpList", "Item2Name", "")
                jumpList1.Arguments = Chr(34) & ini.ReadString("JumpList", "Item2Path", "") & Chr(34)
                Try
                    jumpList1.IconReference = New IconReference(My.Application.Info.DirectoryPath & "\\jlIco\list02.ico", 0)
                Catch ex As Exception

                End Try
                oblibené.AddJumpListItems(jumpList1)
            End If
            '############################################
            If ini.ReadString("JumpList", "Item3Name", "") <> "" And My.Computer.FileSystem.FileExists(ini.ReadString("JumpList", "Item3Path", "")) Then

                Dim jumpList1 = New JumpListLink(Reflection.Assembly.GetExecutingAssembly.Location, Me.Text)
                jumpList1.Title = ini.ReadString("JumpList", "Item3Name", "")
                jumpList1.Arguments = Chr(34) & ini.ReadString("JumpList", "Item3Path", "") & Chr(34)
                Try
                    jumpList1.IconReference = New IconReference(My.Application.Info.DirectoryPath & "\\jlIco\list03.ico", 0)
                Catch ex As Exception

                End Try
                oblibené.AddJumpListItems(jumpList1)
            End If
            '############################################

            If ini.ReadString("JumpList", "Item4Name", "") <> "" And My.Computer.FileSystem.FileExists(ini.ReadString("JumpList", "Item4Path", "")) Then

                Dim jumpList1 = New JumpListLink(Reflection.Assembly.GetExecutingAssembly.Location, Me.Text)
                jumpList1.Title = ini.ReadString("JumpList", "Item4Name", "")
                jumpList1.Arguments = Chr(34) & ini.ReadString("JumpList", "Item4Path", "") & Chr(34)
                Try
                    jumpList1.IconReference = New IconReference(My.Application.Info.DirectoryPath & "\\jlIco\list04.ico", 0)
                Catch ex As Exception

                End Try
                oblibené.AddJumpListItems(jumpList1)
            End If
            '############################################
            If ini.ReadString("JumpList", "Item5Name", "") <> "" And My.Computer.FileSystem.FileExists(ini.ReadString("JumpList", "Item5Path", "")) Then

                Dim jumpList1 = New JumpListLink(Reflection.Assembly.GetExecutingAssembly.Location, Me.Text)
                jumpList1.Title = ini.ReadString("JumpList", "Item5Name", "")
                jumpList1.Arguments = Chr(34) & ini.ReadString("JumpList", "Item5Path", "") & Chr(34)
                Try
                    jumpList1.IconReference = New IconReference(My.Application.Info.DirectoryPath & "\\jlIco\list05.ico", 0)
                Catch ex As Exception

                End Try
                oblibené.AddJumpListItems(jumpList1)
            End If
            '############################################
            If ini.ReadString("JumpList", "Item6Name", "") <> "" And My.Computer.FileSystem.FileExists(ini.ReadString("JumpList", "Item6Path", "")) Then

                Dim jumpList1 = New JumpListLink(Reflection.Assembly.GetExecutingAssembly.Location, Me.Text)
                jumpList1.Title = ini.ReadString("JumpList", "Item6Name", "")
                jumpList1.Arguments = Chr(34) & ini.ReadString("JumpList", "Item6Path", "") & Chr(34)
                Try
                    jumpList1.IconReference = New IconReference(My.Application.Info.DirectoryPath & "\\jlIco\list06.ico", 0)
                Catch ex As Exception

                End Try
                oblibené.AddJumpListItems(jumpList1)
            End If
            '############################################
            If ini.ReadString("JumpList", "Item7Name", "") <> "" And My.Computer.FileSystem.FileExists(ini.ReadString("JumpList", "Item7Path", "")) Then

                Dim jumpList1 = New JumpListLink(Reflection.Assembly.GetExecutingAssembly.Location, Me.Text)
                jumpList1.Title = ini.ReadString("JumpList", "Item7Name", "")
                jumpList1.Arguments = Chr(34) & ini.ReadString("JumpList", "Item7Path", "") & Chr(34)
                Try
                    jumpList1.IconReference = New IconReference(My.Application.Info.DirectoryPath & "\\jlIco\list07.ico", 0)
                Catch ex As Exception

                End Try
                oblibené.AddJumpListItems(jumpList1)
            End If
            '############################################
            If ini.ReadString("JumpList", "Item8Name", "") <> "" And My.Computer.FileSystem.FileExists(ini.ReadString("JumpList", "Item8Path", "")) Then

                Dim jumpList1 = New JumpListLink(Reflection.Assembly.GetExecutingAssembly.Location, Me.Text)
                jumpList1.Title = ini.ReadString("JumpList", "Item8Name", "")
                jumpList1.Arguments = Chr(34) & ini.ReadString("JumpList", "Item8Path", "") & Chr(34)
                Try
                    jumpList1.IconReference = New IconReference(My.Application.Info.DirectoryPath & "\\jlIco\list08.ico", 0)
                Catch ex As Exception

                End Try
                oblibené.AddJumpListItems(jumpList1)
            End If
            '############################################
            If ini.ReadString("JumpList", "Item9Name", "") <> "" And My.Computer.FileSystem.FileExists(ini.ReadString("JumpList", "Item9Path", "")) Then

                Dim jumpList1 = New JumpListLink(Reflection.Assembly.GetExecutingAssembly.Location, Me.Text)
                jumpList1.Title = ini.ReadString("JumpList", "Item9Name", "")
                jumpList1.Arguments = Chr(34) & ini.ReadString("JumpList", "Item9Path", "") & Chr(34)
                Try
                    jumpList1.IconReference = New IconReference(My.Application.Info.DirectoryPath & "\\jlIco\list09.ico", 0)
                Catch ex As Exception

                End Try
                oblibené.AddJumpListItems(jumpList1)
            End If
            '############################################
            If ini.ReadString("JumpList", "Item10Name", "") <> "" And My.Computer.FileSystem.FileExists(ini.ReadString("JumpList", "Item10Path", "")) Then

                Dim jumpList1 = New JumpListLink(Reflection.Assembly.GetExecutingAssembly.Location, Me.Text)
                jumpList1.Title = ini.ReadString("JumpList", "Item10Name", "")
                jumpList1.Arguments = Chr(34) & ini.ReadString("JumpList", "Item10Path", "") & Chr(34)
                Try
                    jumpList1.IconReference = New IconReference(My.Application.Info.DirectoryPath & "\\jlIco\list10.ico", 0)
                Catch ex As Exception

                End Try
                oblibené.AddJumpListItems(jumpList1)

            End If
            '###############################################------------------------------------------------------------------
            MYjumplist.AddCustomCategories(oblibené)        'vloží do jumpListu (urcite jako posládní pokud není, tak jinde)
            MYjumplist.Refresh()                           'načtení jumplistu
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' While aktivováno is 0 the button does not minimise: it reveals the status panel, starts its
    ''' timer and tells the user the option is blocked. Any other value of aktivováno minimises the
    ''' window.
    ''' </summary>
    Private Sub KryptonButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles KryptonButton2.Click
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, Reflection.MethodBase.GetCurrentMethod.Name)
            Threading.Thread.Sleep(3)
        End If

        If aktivováno = 0 Then '------------------------------------------------------------------------------Aktivace
            panStavProgramu.Visible = True
            timStavProgramu.Enabled = True
            KryptonMessageBox.Show("Tato volba je v neaktivované verzi zablokována", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else  '--------------------------------------------------------------------------"zminizuje okno jestli je aktivní"

            Me.WindowState = FormWindowState.Minimized

        End If

    End Sub

    ''' <summary>
    ''' Fires on both showing and hiding the panel. Only a hide while vyvoláníNeaktivace is False
    ''' moves SlideAktivace and SlideAktualizace one step back, so setting that flag before hiding
    ''' the panel leaves both slide controls where they are.
    ''' </summary>
    Private Sub panStavProgramu_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles panStavProgramu.VisibleChanged
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, Reflection.MethodBase.GetCurrentMethod.Name)
            Threading.Thread.Sleep(3)
        End If

        If vyvoláníNeaktivace Then
        Else
            If Not (panStavProgramu.Visible) Then
                SlideAktivace.SlidePrev()
                SlideAktualizace.SlidePrev()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Hands the address currently loaded in WebBrowser2 to the shell, which opens it with the
    ''' system's default handler; WebBrowser2 must already hold a Url, because ToString is called on
    ''' it directly.
    ''' </summary>
    Private Sub ButtonSpecAny4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonSpecAny4.Click
        Process.Start(WebBrowser2.Url.ToString)
    End Sub
    Private Sub Form1_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, Reflection.MethodBase.GetCurrentMethod.Name)
            Threading.Thread.Sleep(3)
        End If
        ' A standalone WebBrowser, never placed on the form, requests a fixed page once at
        ' start-up; its result is never read and any error is ignored.
        Try
            Dim webbrow = New WebBrowser
            webbrow.Navigate("http://notes.example/appRun/GMM 65.html")
        Catch ex As Exception

        End Try
        ' The MouseUp handler is called with Nothing for both sender and event args, so it must
        ' not rely on either of them.
        rtbox_MouseUp(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Saving comes first, and only when otevřeno_uloženo(1) is False, so switching notes does not
    ''' discard unsaved edits. Skupina_Poznámka(0) and (1) are then filled from Item1Sek and
    ''' Item1Poz, with "-" as the read default, before otevřítPoznámku runs; it takes no arguments,
    ''' so those two array slots are the only input this code gives it.
    ''' </summary>
    Private Sub chbtnPřipíchnuté1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles chbtnPřipíchnuté1.Click
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, Reflection.MethodBase.GetCurrentMethod.Name)
            Threading.Thread.Sleep(3)
        End If

        If otevřeno_uloženo(1) = False Then UložitPoznámku()

        Skupina_Poznámka(0) = ini.ReadString("JumpList", "Item1Sek", "-")
        Skupina_Poznámka(1) = ini.ReadString("JumpList", "Item1Poz", "-")
        otevřítPoznámku()
    End Sub
    ''' <summary>
    ''' Same sequence as button 1, reading Item2Sek and Item2Poz; button N and jump-list entry N
    ''' share slot N of the ini section, so renaming one slot's keys affects both.
    ''' </summary>
    Private Sub chbtnPřipíchnuté2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles chbtnPřipíchnuté2.Click
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, Reflection.MethodBase.GetCurrentMethod.Name)
            Threading.Thread.Sleep(3)
        End If

        If otevřeno_uloženo(1) = False Then UložitPoznámku()

        Skupina_Poznámka(0) = ini.ReadString("JumpList", "Item2Sek", "-")
        Skupina_Poznámka(1) = ini.ReadString("JumpList", "Item2Poz", "-")
        otevřítPoznámku()
    End Sub
    ''' <summary>
    ''' Same save-then-load-then-open order, for slot 3; both array entries must be set before
    ''' otevřítPoznámku or it sees the previous note's values.
    ''' </summary>
    Private Sub chbtnPřipíchnuté3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles chbtnPřipíchnuté3.Click
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, Reflection.MethodBase.GetCurrentMethod.Name)
            Threading.Thread.Sleep(3)
        End If

        If otevřeno_uloženo(1) = False Then UložitPoznámku()

        Skupina_Poznámka(0) = ini.ReadString("JumpList", "Item3Sek", "-")
        Skupina_Poznámka(1) = ini.ReadString("JumpList", "Item3Poz", "-")
        otevřítPoznámku()
    End Sub
    ''' <summary>
    ''' Slot 4 of the same pattern; a missing Item4Sek or Item4Poz leaves "-" in the matching array
    ''' entry rather than an empty value.
    ''' </summary>
    Private Sub chbtnPřipíchnuté4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles chbtnPřipíchnuté4.Click
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, Reflection.MethodBase.GetCurrentMethod.Name)
            Threading.Thread.Sleep(3)
        End If

        If otevřeno_uloženo(1) = False Then UložitPoznámku()

        Skupina_Poznámka(0) = ini.ReadString("JumpList", "Item4Sek", "-")
        Skupina_Poznámka(1) = ini.ReadString("JumpList", "Item4Poz", "-")
        otevřítPoznámku()
    End Sub
    ''' <summary>
    ''' Slot 5 of the same pattern, reading Item5Sek and Item5Poz.
    ''' </summary>
    Private Sub chbtnPřipíchnuté5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles chbtnPřipíchnuté5.Click
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, Reflection.MethodBase.GetCurrentMethod.Name)
            Threading.Thread.Sleep(3)
        End If

        If otevřeno_uloženo(1) = False Then UložitPoznámku()

        Skupina_Poznámka(0) = ini.ReadString("JumpList", "Item5Sek", "-")
        Skupina_Poznámka(1) = ini.ReadString("JumpList", "Item5Poz", "-")
        otevřítPoznámku()
    End Sub
    ''' <summary>
    ''' Slot 6 of the same pattern; the save check still looks at otevřeno_uloženo(1), whichever
    ''' button is pressed.
    ''' </summary>
    Private Sub chbtnPřipíchnuté6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles chbtnPřipíchnuté6.Click
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, Reflection.MethodBase.GetCurrentMethod.Name)
            Threading.Thread.Sleep(3)
        End If

        If otevřeno_uloženo(1) = False Then UložitPoznámku()

        Skupina_Poznámka(0) = ini.ReadString("JumpList", "Item6Sek", "-")
        Skupina_Poznámka(1) = ini.ReadString("JumpList", "Item6Poz", "-")
        otevřítPoznámku()
    End Sub

    ''' <summary>
    ''' Slot 7 of the same pattern, reading Item7Sek and Item7Poz.
    ''' </summary>
    Private Sub chbtnPřipíchnuté7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles chbtnPřipíchnuté7.Click
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, Reflection.MethodBase.GetCurrentMethod.Name)
            Threading.Thread.Sleep(3)
        End If

        If otevřeno_uloženo(1) = False Then UložitPoznámku()

        Skupina_Poznámka(0) = ini.ReadString("JumpList", "Item7Sek", "-")
        Skupina_Poznámka(1) = ini.ReadString("JumpList", "Item7Poz", "-")
        otevřítPoznámku()
    End Sub
    ''' <summary>
    ''' Slot 8 of the same pattern, reading Item8Sek and Item8Poz.
    ''' </summary>
    Private Sub chbtnPřipíchnuté8_Click(ByVal sender As Object, ByVal e As EventArgs) Handles chbtnPřipíchnuté8.Click
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, Reflection.MethodBase.GetCurrentMethod.Name)
            Threading.Thread.Sleep(3)
        End If

        If otevřeno_uloženo(1) = False Then UložitPoznámku()

        Skupina_Poznámka(0) = ini.ReadString("JumpList", "Item8Sek", "-")
        Skupina_Poznámka(1) = ini.ReadString("JumpList", "Item8Poz", "-")
        otevřítPoznámku()
    End Sub
    ''' <summary>
    ''' Slot 9 of the same pattern, reading Item9Sek and Item9Poz.
    ''' </summary>
    Private Sub chbtnPřipíchnuté9_Click(ByVal sender As Object, ByVal e As EventArgs) Handles chbtnPřipíchnuté9.Click
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, Reflection.MethodBase.GetCurrentMethod.Name)
            Threading.Thread.Sleep(3)
        End If

        If otevřeno_uloženo(1) = False Then UložitPoznámku()

        Skupina_Poznámka(0) = ini.ReadString("JumpList", "Item9Sek", "-")
        Skupina_Poznámka(1) = ini.ReadString("JumpList", "Item9Poz", "-")
        otevřítPoznámku()
    End Sub
    ''' <summary>
    ''' Slot 10, the highest slot, which is also the last one zápisJumplistu reads; adding an
    ''' eleventh button would need matching Item11 keys and a new block in zápisJumplistu as well.
    ''' </summary>
    Private Sub chbtnPřipíchnuté10_Click(ByVal sender As Object, ByVal e As EventArgs) Handles chbtnPřipíchnuté10.Click
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, Reflection.MethodBase.GetCurrentMethod.Name)
            Threading.Thread.Sleep(3)
        End If

        If otevřeno_uloženo(1) = False Then UložitPoznámku()

        Skupina_Poznámka(0) = ini.ReadString("JumpList", "Item10Sek", "-")
        Skupina_Poznámka(1) = ini.ReadString("JumpList", "Item10Poz", "-")
        otevřítPoznámku()
    End Sub

End Class
