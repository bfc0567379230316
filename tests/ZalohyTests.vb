''' <summary>Zálohy: a backup made, browsed, restored and deleted; the schedule and the backup on closing; the toolbar colour.</summary>
Module ZalohyTests
    ''' <summary>
    ''' Backups are kept per user, in one folder under the application's Backup directory.
    ''' </summary>
    Private ReadOnly Zálohy As String = AppDir & "\Backup\" & Uživatel
    ''' <summary>Today's General/lstBackup, as the program computes it.</summary>
    Private ReadOnly Dnes As Integer = CInt(Now.Year * 1000 + Now.DayOfYear * 2.74)

    Private Function PočetZáloh() As Integer
        ' A backup folder that does not exist yet counts as zero backups.
        Return If(Directory.Exists(Zálohy), Directory.GetFiles(Zálohy).Length, 0)
    End Function

    ''' <summary>Starts the window on the Zálohy page (through the toolbar button) and makes a backup there.</summary>
    Private Function Zálohovat() As Form1
        Dim f = Spustit()
        Klik(f.KryptonButton19)
        Klik(f.KryptonButton22)
        ' The backup's confirmation is cleared, so tests built on this helper count only their own
        ' messages. TestObnoveníPoznámky, for example, expects exactly two.
        Zprávy.Clear()
        Return f
    End Function

    Sub TestZálohaNyníVSeznamu()
        Poznámka("Práce", "úkoly.rtf", "Zavolat")
        Dim f = Spustit()
        ' Leaving an open note for Správa poznámek empties the editor; Zálohy then stays chosen.
        Otevřít(f, 0, 0)
        ' Going through page 1 and then page 2 leaves the note first, which empties the editor,
        ' before Zálohy is reached.
        f.XtraTabControl1.SelectedTabPageIndex = 1 : Pumpovat(50)
        f.XtraTabControl1.SelectedTabPageIndex = 2 : Pumpovat(50)
        Ověřit(f.XtraTabControl1.SelectedTabPageIndex = 2 And f.listZálohy.Items.Count = 0, "prázdná stránka Zálohy")
        ' An empty zip with an older timestamped name is placed there. The new backup must then
        ' sort after it and be listed first.
        File.WriteAllBytes(Zálohy & "/2000-01-01 10-00-00.zip", New Byte() {})
        Klik(f.KryptonButton22)
        Ověřit(Zprávy.SequenceEqual({"Záloha poznámek byla vytvořena"}), "potvrzení " & String.Join("/", Zprávy))
        ' Backup names start with "yyyy-MM-dd", so the largest path string is the newest backup.
        Dim nová = Path.GetFileName(Directory.GetFiles(Zálohy).Max)
        Ověřit(nová.StartsWith(Format(Now, "yyyy-MM-dd ")) And nová.EndsWith(".zip"), "nový zip " & nová)
        ' The old and new backups are both listed, and the newest one is the selected text.
        Ověřit(f.listZálohy.Items.Count = 2 And f.listZálohy.Text = nová, "nejnovější první v seznamu " & f.listZálohy.Text)
        ' Making a backup writes today's day value as lstBackup in set.ini.
        Ověřit(File.ReadAllLines(AppDir & "/set.ini").Contains("lstBackup=" & Dnes), "lstBackup dnešní")
    End Sub

    Sub TestProcházeníANáhledZálohy()
        Poznámka("Práce", "úkoly.rtf", "Zavolat")
        Poznámka("Doma", "nákup.rtf", "Chleba")
        Dim f = Zálohovat()
        Dim uzly = f.treeBackup.Nodes.Cast(Of TreeNode).ToDictionary(Function(n) n.Text)
        Ověřit(uzly.Count = 2 AndAlso uzly("Práce").Nodes(0).Text = "úkoly.rtf" And uzly("Doma").Nodes(0).Text = "nákup.rtf", "skupiny a poznámky zálohy")
        ' Selecting a note node in the backup tree fills the preview box once the message loop has
        ' run.
        f.treeBackup.SelectedNode = uzly("Doma").Nodes(0)
        Pumpovat(50)
        Ověřit(f.rtbNáhled.Text.TrimEnd = "Chleba", "náhled [" & f.rtbNáhled.Text & "]")
    End Sub

    Sub TestObnoveníPoznámky()
        Poznámka("Práce", "úkoly.rtf", "Zavolat")
        Poznámka("Práce", "porada.rtf", "Rano")
        Dim f = Zálohovat()
        Poznámka("Práce", "úkoly.rtf", "Prepsano")
        Poznámka("Práce", "porada.rtf", "Vecer")
        ' Only úkoly.rtf is selected for restoring, so porada.rtf must keep its later text,
        ' "Vecer".
        f.treeBackup.SelectedNode = f.treeBackup.Nodes("Práce").Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "úkoly.rtf")
        Odpovědi.Enqueue(DialogResult.Yes)
        Klik(f.KryptonButton17)
        Ověřit(TextPoznámky(Data & "\Práce\úkoly.rtf") = "Zavolat", "obnovená poznámka [" & TextPoznámky(Data & "\Práce\úkoly.rtf") & "]")
        Ověřit(TextPoznámky(Data & "\Práce\porada.rtf") = "Vecer", "jiná poznámka zůstala")
        ' Two messages are expected, the second being the completion notice. This works only
        ' because Zálohovat cleared the earlier ones.
        Ověřit(Zprávy.Count = 2 AndAlso Zprávy(1) = "Obnovení dokončeno", "zprávy " & String.Join("/", Zprávy))
    End Sub

    Sub TestObnoveníCeléZálohy()
        Poznámka("Práce", "úkoly.rtf", "Zavolat")
        Poznámka("Doma", "nákup.rtf", "Chleba")
        Dim f = Zálohovat()
        ' The whole Doma group is deleted, so restoring the full backup must also bring back
        ' groups that no longer exist.
        My.Computer.FileSystem.DeleteDirectory(Data & "\Doma", FileIO.DeleteDirectoryOption.DeleteAllContents)
        Poznámka("Práce", "úkoly.rtf", "Prepsano")
        Odpovědi.Enqueue(DialogResult.Yes)
        Klik(f.KryptonButton20)
        Ověřit(TextPoznámky(Data & "\Práce\úkoly.rtf") = "Zavolat" And TextPoznámky(Data & "\Doma\nákup.rtf") = "Chleba", "obnovené poznámky")
        ' After a full restore the note tree is rebuilt with both groups.
        Ověřit(f.treePoznámky.Nodes.Count = 2, "menu poznámek znovu sestaveno")
    End Sub

    Sub TestSmazáníZálohy()
        Poznámka("Práce", "úkoly.rtf", "Zavolat")
        Dim f = Zálohovat()
        ' No answer is queued, so the delete is declined and the backup stays.
        Klik(f.ButtonSpecAny6)
        Ověřit(PočetZáloh() = 1, "po odpovědi Ne záloha zůstává")
        Odpovědi.Enqueue(DialogResult.Yes)
        Klik(f.ButtonSpecAny6)
        ' A confirmed delete removes the zip file, its entry in the list and its tree.
        Ověřit(PočetZáloh() = 0 And f.listZálohy.Items.Count = 0 And f.treeBackup.Nodes.Count = 0, "záloha smazána")
    End Sub

    Sub TestChybyObnovení()
        Poznámka("Práce", "úkoly.rtf", "Zavolat")
        Directory.CreateDirectory(Zálohy)
        ' The file is named like a backup but holds plain text rather than a zip, so it is listed
        ' but cannot be read.
        File.WriteAllText(Zálohy & "\2000-01-01 10-00-00.zip", "nic")
        Dim f = Spustit()
        Klik(f.KryptonButton19)
        Ověřit(f.listZálohy.Text = "2000-01-01 10-00-00.zip" And f.treeBackup.Nodes.Count = 0, "poškozená záloha bez stromu")
        ' Restoring with no note selected only shows the "select a note first" message.
        Klik(f.KryptonButton17)
        Odpovědi.Enqueue(DialogResult.Yes)
        Klik(f.KryptonButton20)
        ' The failed full restore must end with a message starting "Chyba: ", and the note on disk
        ' must stay unchanged.
        Ověřit(Zprávy.Count = 3 AndAlso Zprávy(0) = "Nejprve vyberte poznámku, kterou chcete obnovit" And Zprávy(2).StartsWith("Chyba: "), "zprávy " & String.Join("/", Zprávy))
        Ověřit(TextPoznámky(Data & "\Práce\úkoly.rtf") = "Zavolat", "poznámka beze změny")
    End Sub

    Sub TestPlánZálohování()
        Dim f = Spustit()
        Klik(f.KryptonButton19)
        Ověřit(f.rbNikdy.Checked, "uložený plán never")
        Dim popisy As New List(Of String)
        For Each volba In {New With {.rb = f.rbVždy, .ini = "always"}, New With {.rb = f.rb1st, .ini = "1stLevel"},
                           New With {.rb = f.rb2nd, .ini = "2ndLevel"}, New With {.rb = f.rb3rd, .ini = "3rdLevel"}, New With {.rb = f.rbNikdy, .ini = "never"}}
            ' Each radio button, once clicked, must be checked and must write its own BackupSHDL
            ' value to set.ini.
            Klik(volba.rb)
            Ověřit(volba.rb.Checked And File.ReadAllLines(AppDir & "/set.ini").Contains("BackupSHDL=" & volba.ini), "BackupSHDL=" & volba.ini)
            popisy.Add(f.lblBkPopis.Text)
        Next
        ' Each of the five schedules shows its own description. The last one, for never, says no
        ' backup is made on exit.
        Ověřit(popisy.Distinct.Count = 5 And popisy(4) = "Při ukončení programu se záloha nevytváří.", "popisy " & String.Join("/", popisy))
    End Sub

    Sub TestZálohaPřiZavření()
        Poznámka("Práce", "úkoly.rtf", "Zavolat")
        ' Backups pile up across the cases because the folder is never emptied. "always" makes the
        ' first backup and "never" adds none. "1stLevel" adds none when lstBackup is today's
        ' value, but adds one when it is Dnes - 3, just over a day old.
        Dim případy = {New With {.plán = "always", .lst = Dnes, .zálohy = 1}, New With {.plán = "never", .lst = 0, .zálohy = 1},
                       New With {.plán = "1stLevel", .lst = Dnes, .zálohy = 1}, New With {.plán = "1stLevel", .lst = Dnes - 3, .zálohy = 2}}
        For Each p In případy
            ' set.ini is rewritten before each start, so each case begins with only its own
            ' schedule and last-backup value.
            File.WriteAllText(AppDir & "/set.ini", "[General]" & vbLf & "BackupSHDL=" & p.plán & vbLf & "lstBackup=" & p.lst & vbLf)
            Dim f = Spustit()
            f.Close()
            ' The loop is run long enough for the backup made on closing to finish before the
            ' files are counted.
            Pumpovat(1000)
            Ověřit(PočetZáloh() = p.zálohy, p.plán & " " & p.lst & ": záloh " & PočetZáloh())
        Next
        ' The backups made on closing raise no message and leave today's value as lstBackup.
        Ověřit(File.ReadAllLines(AppDir & "/set.ini").Contains("lstBackup=" & Dnes) And Zprávy.Count = 0, "tichá záloha s dnešním lstBackup")
    End Sub

    Sub TestBarvaTlačítkaZálohování()
        ' A lstBackup 10 below today, about 3.6 days old, is expected to turn the backup button
        ' red.
        File.AppendAllText(AppDir & "/set.ini", "lstBackup=" & Dnes - 10 & vbLf)
        Dim f = Spustit()
        Klik(f.KryptonButton19)
        ' The test goes back to the editor page before reading BackupColor, both here and after
        ' the new backup.
        f.XtraTabControl1.SelectedTabPageIndex = 0
        Ověřit(f.BackupColor = "Red", "stará záloha " & f.BackupColor)
        Klik(f.KryptonButton19)
        Klik(f.KryptonButton22)
        f.XtraTabControl1.SelectedTabPageIndex = 0
        Ověřit(f.BackupColor = "Green", "čerstvá záloha " & f.BackupColor)
    End Sub
End Module
