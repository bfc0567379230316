Imports System.Drawing.Imaging

''' <summary>Nastavení: pinned notes and the jump list, background styles, window options, data location.</summary>
Module NastaveniTests

    ''' <summary>
    ''' Switches XtraTabControl1 to page 3, where every control this module uses is reached; the 50
    ''' ms pump lets the switch handle its events.
    ''' </summary>
    Private Function Nastavení(ByVal f As Form1) As Form1
        f.XtraTabControl1.SelectedTabPageIndex = 3
        Pumpovat(50)
        Return f
    End Function

    ''' <summary>Chooses the group's first note in treeJumpList and pins it in the slot.</summary>
    Private Sub Připnout(ByVal f As Form1, ByVal skupina As String, ByVal slot As Integer)
        ' Single throws unless exactly one top-level node carries the group's text, and Nodes(0)
        ' throws if that group has no note.
        f.treeJumpList.SelectedNode = f.treeJumpList.Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = skupina).Nodes(0)
        ' The trackbar value is the slot number KryptonButton24 pins into, 1 or 2 or 3 in these
        ' tests.
        f.KryptonTrackBar1.Value = slot
        Klik(f.KryptonButton24)
    End Sub

    Private Function Znovu(ByVal f As Form1) As Form1
        ' A restart is simulated by closing and disposing the window and starting a new one, so
        ' anything checked afterwards must come from set.ini or the files.
        f.Close() : f.Dispose()
        Return Spustit()
    End Function

    Private Function Výpis(ByVal akce As Action) As String
        ' Console output written while the action runs is captured; Finally restores the original
        ' writer even if the action throws, so the runner's PASS and FAIL lines still reach the
        ' console.
        Dim původní = Console.Out, zápis As New StringWriter
        Console.SetOut(zápis)
        Try : akce() : Finally : Console.SetOut(původní) : End Try
        Return zápis.ToString
    End Function

    Private Function Ini(ByVal sekce As String, ByVal klíč As String) As String
        ' set.ini is read again on every call with Nothing as the default; under VB's = operator
        ' Nothing equals "", so only an Is Nothing test proves a key is absent.
        Return New Gold_MyMemory.workIni.IniReader(AppDir & "\set.ini").ReadString(sekce, klíč, Nothing)
    End Function

    Sub TestPřipnutáPoznámkaSeOtevřeTlačítkem()
        Poznámka("Práce", "úkoly.rtf", "Zavolat")
        Dim f = Nastavení(Spustit())
        Připnout(f, "Práce", 3)
        ' Pinning slot 3 must store four keys: the name as group\file, the group, the file name
        ' and the full path under Data.
        Ověřit(Ini("JumpList", "Item3Name") = "Práce\úkoly.rtf" And Ini("JumpList", "Item3Sek") = "Práce" And Ini("JumpList", "Item3Poz") = "úkoly.rtf", "slot 3 v set.ini")
        Ověřit(Ini("JumpList", "Item3Path") = Data & "\Práce\úkoly.rtf", "cesta slotu 3 " & Ini("JumpList", "Item3Path"))
        Ověřit(f.lblJumpNáhled.Text.Contains("3: Práce\úkoly.rtf"), "náhled " & f.lblJumpNáhled.Text)
        f.XtraTabControl1.SelectedTabPageIndex = 0 : Pumpovat(50)
        Ověřit(f.chbtnPřipíchnuté3.Enabled And f.chbtnPřipíchnuté3.Text = "Práce\úkoly.rtf", "tlačítko 3")
        f.rtbox.Text = "Nová"
        ' The first click meets the unsaved text "Nová"; the queued Yes answers its question and
        ' the text must stay. The second click gets the timer's default No and must open the
        ' pinned note.
        Odpovědi.Enqueue(DialogResult.Yes)
        Klik(f.chbtnPřipíchnuté3)
        Ověřit(f.rtbox.Text = "Nová", "nová poznámka čeká na název")
        Klik(f.chbtnPřipíchnuté3)
        Ověřit(f.rtbox.Text.TrimEnd = "Zavolat" And f.panPoznámka.Text = "Práce \ úkoly.rtf", "otevřená poznámka " & f.panPoznámka.Text)
    End Sub

    Sub TestUvolněníPozice()
        Poznámka("Práce", "úkoly.rtf", "Zavolat")
        Dim f = Nastavení(Spustit())
        Připnout(f, "Práce", 1)
        ' The trackbar still reads 1, so KryptonButton25 is expected to release slot 1; its path
        ' must compare equal to "", which an absent key also does.
        Klik(f.KryptonButton25)
        Ověřit(Ini("JumpList", "Item1Name") = "-" And Ini("JumpList", "Item1Path") = "", "slot 1 uvolněn")
        Ověřit(Not f.chbtnPřipíchnuté1.Enabled And f.chbtnPřipíchnuté1.Text = "-", "tlačítko 1 vypnuto")
        Ověřit(f.lblJumpNáhled.Text.Contains("1: -"), "náhled " & f.lblJumpNáhled.Text)
    End Sub

    ''' <summary>A group node gives no note, so nothing is pinned.</summary>
    Sub TestSkupinaSeNepřipne()
        Poznámka("Práce", "úkoly.rtf", "Zavolat")
        Dim f = Nastavení(Spustit())
        ' Nodes(0) is the group node itself rather than a note, so pinning must be refused with a
        ' single warning and no JumpList section written.
        f.treeJumpList.SelectedNode = f.treeJumpList.Nodes(0)
        Klik(f.KryptonButton24)
        Ověřit(Zprávy.Count = 1 AndAlso Zprávy(0).Contains("nesmí být prázdný"), "varování " & String.Join("/", Zprávy))
        Ověřit(Not File.ReadAllText(AppDir & "/set.ini").Contains("JumpList"), "nic nepřipnuto")
    End Sub

    Sub TestJumplistJenSExistujícímiSoubory()
        Poznámka("Práce", "úkoly.rtf", "Zavolat")
        Poznámka("Doma", "nákup.rtf", "Chleba")
        Dim f = Nastavení(Spustit())
        Připnout(f, "Práce", 1) : Připnout(f, "Doma", 2)
        File.Delete(Data & "\Práce\úkoly.rtf")
        ' Slot 5 was never pinned, so releasing it leaves slots 1 and 2 as they were; the jump
        ' list printed to the console during the click must list only the note whose file still
        ' exists.
        f.KryptonTrackBar1.Value = 5
        Dim jl = Výpis(Sub() Klik(f.KryptonButton25))
        ' The expected format is a "JumpList: Oblíbené poznámky" header line, then two spaces, the
        ' group\file name and the full path in quotes.
        Ověřit(jl.Contains("JumpList: Oblíbené poznámky" & Environment.NewLine & "  Doma\nákup.rtf """ & Data & "\Doma\nákup.rtf"""), "jump list: " & jl)
        Ověřit(Not jl.Contains("úkoly"), "smazaná poznámka v jump listu: " & jl)
        Ověřit(Not f.chbtnPřipíchnuté1.Enabled And f.chbtnPřipíchnuté2.Enabled, "tlačítka podle souborů")
    End Sub

    Sub TestStylPozadí()
        Dim obrázek = Path.Combine(Path.GetTempPath, "modrá.png")
        ' An 800×400 solid blue PNG in the temp folder serves as the style source; it is deleted
        ' at the end of the test.
        Using b As New Bitmap(800, 400)
            Graphics.FromImage(b).Clear(Color.Blue)
            b.Save(obrázek, ImageFormat.Png)
        End Using
        Dim f = Nastavení(Spustit())
        f.tbUrlLayout.Text = obrázek
        ' btnVP01 must copy the image into AppDir\Layout and select it, btnVP00 must apply it and
        ' write Settings/Layout, and btnVP02 after the restart must delete it again.
        Klik(f.btnVP01)
        Ověřit(File.Exists(AppDir & "\Layout\modrá.png"), "styl nainstalován")
        Ověřit(f.cbLayouts.Items.Contains("modrá.png") And f.cbLayouts.Text = "modrá.png", "styl zvolen")
        Ověřit(f.PictureBox2.StateCommon.Image IsNot Nothing, "náhled")
        Klik(f.btnVP00)
        Ověřit(Ini("Settings", "Layout") = "modrá.png" And f.StateCommon.Back.Image IsNot Nothing, "styl použit")
        f = Nastavení(Znovu(f))
        Ověřit(f.StateCommon.Back.Image IsNot Nothing, "pozadí po restartu")
        Ověřit(f.cbLayouts.Text = "modrá.png", "zvolený styl po restartu " & f.cbLayouts.Text)
        Klik(f.btnVP02)
        Ověřit(Not File.Exists(AppDir & "\Layout\modrá.png"), "styl odebrán")
        ' After removal only one list entry may remain, the "-Žádný styl-" entry.
        Ověřit(f.cbLayouts.Items.Count = 1 And f.cbLayouts.Text = "-Žádný styl-", "seznam stylů " & f.cbLayouts.Text)
        File.Delete(obrázek)
    End Sub

    ''' <summary>A missing file is not installed; "-Žádný styl-" is not removed and, applied, clears the background.</summary>
    Sub TestStylChybnýNeboŽádný()
        My.Computer.FileSystem.CreateDirectory(AppDir & "\Layout")
        Using b As New Bitmap(700, 350)
            b.Save(AppDir & "/Layout/zelená.bmp", ImageFormat.Bmp)
        End Using
        ' The bitmap and a Layout key are in place before start, so the background must already
        ' load from set.ini; the section is appended after the [General] lines Připravit wrote.
        File.AppendAllText(AppDir & "/set.ini", "[Settings]" & vbLf & "Layout=zelená.bmp" & vbLf)
        Dim f = Nastavení(Spustit())
        Ověřit(f.StateCommon.Back.Image IsNot Nothing, "pozadí ze set.ini")
        f.tbUrlLayout.Text = AppDir & "/chybí.png"
        Klik(f.btnVP01)
        Ověřit(Zprávy.Count = 1 AndAlso Zprávy(0).StartsWith("Styl nelze nainstalovat"), "hlášení " & String.Join("/", Zprávy))
        ' Two entries are the "-Žádný styl-" entry and zelená.bmp; a failed install must add
        ' neither a list entry nor a file.
        Ověřit(f.cbLayouts.Items.Count = 2 And Not File.Exists(AppDir & "/Layout/chybí.png"), "nic nepřibylo")
        ' Index 0 is the "-Žádný styl-" entry: removing it must not touch zelená.bmp, and applying
        ' it must write an empty Layout value and clear the background.
        f.cbLayouts.SelectedIndex = 0
        Klik(f.btnVP02)
        Klik(f.btnVP00)
        ' Zprávy.Count still 1 means neither click showed a message box.
        Ověřit(File.Exists(AppDir & "/Layout/zelená.bmp") And Zprávy.Count = 1, "žádný styl nic nemaže")
        Ověřit(Ini("Settings", "Layout") = "" And f.StateCommon.Back.Image Is Nothing, "pozadí zrušeno")
    End Sub

    Sub TestVolbyOknaPoRestartu()
        Dim f = Nastavení(Spustit())
        f.chbOnTop.Checked = True
        f.chbOnTask.Checked = False
        f.chbGrEff.Checked = False
        f.tbPrůhlednost.Value = 80
        ' No button is clicked, so the changed checkboxes and trackbar alone must write set.ini;
        ' 80 on tbPrůhlednost must become an Opacity within 0.01 of 0.8.
        Pumpovat(50)
        Ověřit(Ini("General", "OnTop") = "True" And Ini("General", "OnTask") = "False" And Ini("General", "GrEff") = "False" And Ini("General", "Opac") = "80", "volby v set.ini " & File.ReadAllText(AppDir & "/set.ini"))
        Ověřit(f.TopMost And Not f.ShowInTaskbar And Math.Abs(f.Opacity - 0.8) < 0.01, "volby použity")
        f = Znovu(f)
        Ověřit(f.TopMost And Not f.ShowInTaskbar And Math.Abs(f.Opacity - 0.8) < 0.01, "volby po restartu")
        ' With graphic effects off after the restart, the test expects SlideAktualizace to use an
        ' AnimationTime of 1.
        Ověřit(Not f.chbGrEff.Checked And f.SlideAktualizace.AnimationTime = 1, "bez efektů po restartu")
    End Sub

    Sub TestPřesunDat()
        Poznámka("Práce", "úkoly.rtf", "Zavolat")
        Dim nová = AppDir & "\NováData"
        My.Computer.FileSystem.CreateDirectory(nová)
        Dim f = Nastavení(Spustit())
        f.KryptonRadioButton2.Checked = True
        f.tbNewPath.Text = nová
        ' After KryptonButton33 the test expects the window to dispose itself and the program to
        ' start again.
        Klik(f.KryptonButton33)
        Čekat(Function() f.IsDisposed, "zavření okna")
        ' Closing starts the program again; that second window is ended here.
        Dim znovu As Process = Nothing
        Čekat(Function()
                  ' The relaunched process is found by reading /proc/<pid>/cmdline, which exists
                  ' only on Linux, and looking for the program's executable name; it is then
                  ' killed so it does not outlive the test.
                  znovu = Process.GetProcesses().FirstOrDefault(Function(p) File.Exists("/proc/" & p.Id & "/cmdline") AndAlso File.ReadAllText("/proc/" & p.Id & "/cmdline").Contains("Gold! MyMemory.exe"))
                  Return znovu IsNot Nothing
              End Function, "nové spuštění programu")
        znovu.Kill()
        Ověřit(Zprávy.Count = 1 AndAlso Zprávy(0).StartsWith("Změna umístění uložena"), "hlášení " & String.Join("/", Zprávy))
        ' The note must exist only under the new folder, and DataPath in set.ini is keyed by the
        ' user name from Main.
        Ověřit(TextPoznámky(nová & "\Práce\úkoly.rtf") = "Zavolat" And Not File.Exists(Data & "\Práce\úkoly.rtf"), "poznámky přesunuty")
        Ověřit(Ini("DataPath", Uživatel) = nová, "DataPath")
        f = Spustit()
        Ověřit(f.treePoznámky.Nodes(0).Text = "Práce", "nové umístění po restartu")
        f.Close() : f.Dispose()
        ' Připravit clears Data, Backup and Layout but not NováData, so the moved folder is
        ' deleted here.
        My.Computer.FileSystem.DeleteDirectory(nová, FileIO.DeleteDirectoryOption.DeleteAllContents)
    End Sub

    Sub TestPřesunDatOdmítnut()
        Poznámka("Práce", "úkoly.rtf", "Zavolat")
        Dim f = Nastavení(Spustit())
        f.KryptonRadioButton2.Checked = True
        ' The current path is entered first and then a folder that does not exist; each click must
        ' give its own message, in that order.
        f.tbNewPath.Text = f.lblAktualPath.Text
        Klik(f.KryptonButton33)
        f.tbNewPath.Text = AppDir & "\chybí"
        Klik(f.KryptonButton33)
        Ověřit(Zprávy.Count = 2 AndAlso Zprávy(0).StartsWith("Aktuálně používané umístění je shodné") AndAlso Zprávy(1) = "Zadaná složka neexistuje", "hlášení " & String.Join("/", Zprávy))
        ' Is Nothing requires the DataPath key to be absent, and the window must stay open after
        ' both refusals.
        Ověřit(File.Exists(Data & "\Práce\úkoly.rtf") And Ini("DataPath", Uživatel) Is Nothing And Not f.IsDisposed, "nic nepřesunuto")
    End Sub
End Module
