''' <summary>Build and start: the window, opening and saving notes, a new note, a note given on the command line.</summary>
Module StartTests

    Sub TestOknoVypíšeSkupinyAPoznámky()
        Poznámka("Práce", "úkoly.rtf", "Zavolat")
        Poznámka("Doma", "nákup.rtf", "Chleba")
        ' A group named by the month number, the name of the start's write check.
        Poznámka(CStr(Now.Month), "plán.rtf", "Dovolená")
        Dim f = Spustit()
        ' The form is expected to build six tab pages, and the last one, index 5, must be titled
        ' "O programu".
        Ověřit(f.XtraTabControl1.TabPages.Count = 6 And f.XtraTabControl1.TabPages(5).Text = "O programu", "šest stránek")
        ' Maps each group node's text to its first child's text. A group with no child note would
        ' make n.Nodes(0) throw, and two groups with the same text would make ToDictionary throw,
        ' so each group here holds exactly one note.
        Dim skupiny = f.treePoznámky.Nodes.Cast(Of TreeNode).ToDictionary(Function(n) n.Text, Function(n) n.Nodes(0).Text)
        Ověřit(skupiny("Práce") = "úkoly.rtf" And skupiny("Doma") = "nákup.rtf", "strom poznámek")
        ' AndAlso keeps the month group's file from being read when that group is missing from the
        ' tree.
        Ověřit(skupiny.ContainsKey(CStr(Now.Month)) AndAlso TextPoznámky(Data & "\" & Now.Month & "\plán.rtf") = "Dovolená", "skupina s číslem měsíce zůstala")
    End Sub

    Sub TestUloženíPřesPanelUložit()
        Dim f = Spustit()
        Dim záhlaví = f.panPoznámka.Text
        f.rtbox.Text = "Nový text"
        ' Page 2 of tabMožnosti holds the group box, the name box and KryptonButton4 used below,
        ' so the test selects it before filling them in.
        f.tabMožnosti.SelectedTabPageIndex = 2
        Klik(f.tabMožnosti)
        f.cbSlupina.Text = "Práce"
        f.txtPoznámka.Text = "porada"
        Klik(f.KryptonButton4)
        Ověřit(TextPoznámky(Data & "\Práce\porada.rtf") = "Nový text", "uložený soubor [" & TextPoznámky(Data & "\Práce\porada.rtf") & "]")
        ' The header shows the group and the file name joined by " \ ", so the name typed as
        ' "porada" gets the .rtf extension.
        Ověřit(f.panPoznámka.Text = "Práce \ porada.rtf", "záhlaví poznámky")
        Ověřit(f.treePoznámky.Nodes(0).Nodes(0).Text = "porada.rtf", "strom po uložení")
    End Sub

    Sub TestNováPoznámkaUložíAVyprázdníEditor()
        Poznámka("Práce", "úkoly.rtf", "Zavolat")
        Dim f = Spustit()
        Otevřít(f, 0, 0)
        Ověřit(f.panPoznámka.Text = "Práce \ úkoly.rtf", "otevřená poznámka " & f.panPoznámka.Text)
        f.rtbox.Text = "Zavolat sefovi"
        ' After this click the open note is written to disk and the editor is cleared. Zprávy must
        ' stay empty, so no question is asked on the way.
        Klik(f.KryptonButton26)
        Ověřit(f.rtbox.Text = "" And f.panPoznámka.Text = "Nová poznámka", "prázdný editor")
        Ověřit(TextPoznámky(Data & "\Práce\úkoly.rtf") = "Zavolat sefovi", "změny uloženy " & TextPoznámky(Data & "\Práce\úkoly.rtf") & String.Join("/", Zprávy))
        ' CO.ini is where the window records the notes it holds open, as the later IniReader write
        ' shows, so "úkoly" must no longer appear in it.
        Ověřit(Not File.ReadAllText(AppDir & "/CO.ini").Contains("úkoly"), "okno už poznámku nedrží")
        Ověřit(Zprávy.Count = 0, "žádný dotaz")
    End Sub

    Sub TestVýběrJinéPoznámkyNeztratíText()
        Poznámka("Práce", "a.rtf", "Alfa")
        Poznámka("Práce", "b.rtf", "Beta")
        Dim f = Spustit()
        Dim záhlaví = f.panPoznámka.Text
        f.rtbox.Text = "Nová"
        ' The queued Yes answers the question raised when the unnamed text is left. The check
        ' below expects the text to stay and the naming page (index 2) to open instead of a.rtf.
        Odpovědi.Enqueue(DialogResult.Yes)
        Otevřít(f, "a.rtf")
        Ověřit(f.rtbox.Text = "Nová" And f.panPoznámka.Text = záhlaví And f.tabMožnosti.SelectedTabPageIndex = 2, "nová poznámka čeká na název " & f.panPoznámka.Text)
        ' No answer is queued this time, and per the check message that counts as No: the unsaved
        ' text is dropped and a.rtf opens.
        Otevřít(f, "a.rtf")
        Ověřit(f.rtbox.Text.TrimEnd = "Alfa", "odpověď Ne otevře vybranou")
        f.XtraTabControl1.SelectedTabPageIndex = 1 : Pumpovat(50)
        f.XtraTabControl1.SelectedTabPageIndex = 0 : Pumpovat(50)
        Otevřít(f, "b.rtf")
        Ověřit(f.rtbox.Text.TrimEnd = "Beta", "po návratu do editoru se otevře vybraná")
        Otevřít(f, "a.rtf")
        f.rtbox.Text = "Alfa 2"
        ' Replacing a.rtf with a folder of the same name makes the next save fail without changing
        ' anything else.
        File.Delete(Data & "/Práce/a.rtf") : Directory.CreateDirectory(Data & "/Práce/a.rtf")
        Otevřít(f, "b.rtf")
        ' After the failed save, the edited text and the a.rtf header must stay, and an error
        ' starting "Chyba při ukládání" must be shown.
        Ověřit(f.rtbox.Text = "Alfa 2" And f.panPoznámka.Text = "Práce \ a.rtf" And Zprávy.Exists(Function(z) z.StartsWith("Chyba při ukládání")), "neuložená změna zůstala " & f.panPoznámka.Text)
        ' Leaving the editor while a save is failing is refused, so the selected page index falls
        ' back to 0.
        f.XtraTabControl1.SelectedTabPageIndex = 1 : Pumpovat(50)
        Ověřit(f.XtraTabControl1.SelectedTabPageIndex = 0 And f.rtbox.Text = "Alfa 2", "po chybě zpět v editoru")
        f.Close()
        ' Closing is also blocked while the change cannot be saved.
        Ověřit(f.Visible, "okno se bez uložení nezavře")
        ' The folder is removed so that later tests find the normal data layout.
        Directory.Delete(Data & "/Práce/a.rtf")
    End Sub

    Sub TestNeotevřenáPoznámkaSeNepřepíše()
        Poznámka("Práce", "a.rtf", "Alfa")
        Poznámka("Práce", "b.rtf", "Beta")
        Poznámka("Práce", "c.rtf", "Gama")
        Dim f = Spustit()
        Otevřít(f, "a.rtf")
        ' b is open in another window, and the answer to opening it too is No; c is gone.
        Call New Gold_MyMemory.workIni.IniReader(AppDir & "\CO.ini").Write("1", "co", "Práce-b.rtf")
        Otevřít(f, "b.rtf")
        File.Delete(Data & "/Práce/c.rtf")
        Otevřít(f, "c.rtf")
        f.rtbox.Text = "Alfa 2"
        ' Saving must write only to a.rtf, the note actually open. b.rtf was refused and c.rtf no
        ' longer existed, so neither may be written or recreated.
        Klik(f.KryptonButton28)
        Ověřit(TextPoznámky(Data & "\Práce\a.rtf") = "Alfa 2" And TextPoznámky(Data & "\Práce\b.rtf") = "Beta" And Not File.Exists(Data & "/Práce/c.rtf"), "uloženo do otevřené poznámky")
    End Sub

    Sub TestUloženíNovéPoznámkyBezZtrátyTextu()
        Dim f = Spustit()
        Dim záhlaví = f.panPoznámka.Text
        f.rtbox.Text = "Nový text"
        Odpovědi.Enqueue(DialogResult.Yes)
        Klik(f.KryptonButton26)
        ' With the text still unnamed, this save must not drop it.
        Klik(f.KryptonButton28)
        Ověřit(f.rtbox.Text = "Nový text", "nová poznámka čeká na název")
        ' A folder at the target path makes the first attempt to name and save the note fail.
        Directory.CreateDirectory(Data & "/Práce/porada.rtf")
        f.cbSlupina.Text = "Práce" : f.txtPoznámka.Text = "porada"
        Klik(f.KryptonButton4)
        ' The header must keep the unnamed-note text it had at start-up, which shows that no note
        ' was created.
        Ověřit(f.panPoznámka.Text = záhlaví And Zprávy.Exists(Function(z) z.StartsWith("Chyba při ukládání")), "poznámka nevznikla " & f.panPoznámka.Text)
        Directory.Delete(Data & "/Práce/porada.rtf")
        ' With the folder removed, the same click now saves Práce\porada.rtf.
        Klik(f.KryptonButton4)
        File.Delete(Data & "/Práce/porada.rtf") : Directory.CreateDirectory(Data & "/Práce/porada.rtf")
        f.rtbox.Text = "Změna"
        ' Earlier errors are cleared so the check below sees only the error from this save.
        Zprávy.Clear()
        Klik(f.KryptonButton28)
        Ověřit(f.rtbox.Text = "Změna" And Zprávy.Exists(Function(z) z.StartsWith("Chyba při ukládání")), "text po chybě zůstal")
        Directory.Delete(Data & "/Práce/porada.rtf")
    End Sub

    Sub TestPoznámkaZPříkazovéŘádky()
        Poznámka("Práce", "úkoly.rtf", "Zavolat")
        ' A note path passed at start-up is opened straight into the editor.
        Dim f = Spustit(Data & "\Práce\úkoly.rtf")
        Ověřit(f.rtbox.Text.TrimEnd = "Zavolat", "text poznámky v editoru [" & f.rtbox.Text & "] " & f.panPoznámka.Text)
        Ověřit(f.panPoznámka.Text = "Práce \ úkoly.rtf", "záhlaví poznámky")
    End Sub

    Sub TestSouborVKořeniDisku()
        ' A leading "/" puts the file in the root of the current drive, outside every group
        ' folder.
        File.WriteAllText("/poznámka-gmm.rtf", "{\rtf1 Zavolat\par}")
        Try
            Dim f = Spustit("\poznámka-gmm.rtf")
            ' The window must still open and report an error beginning with "Chyba" instead of
            ' closing.
            Ověřit(f.Visible And Zprávy.Exists(Function(z) z.StartsWith("Chyba")), "okno ohlásí poznámku mimo skupinu " & f.Visible & String.Join("/", Zprávy))
        Finally
            ' Finally removes the file from the drive root even if Spustit or Ověřit throws.
            File.Delete("/poznámka-gmm.rtf")
        End Try
    End Sub

    Sub TestSoukromáPoznámkaSeBezUloženíNezavře()
        Poznámka("Soukromé", "pozn.dll", "Tajné")
        ' A folder named pozn.new stands where a file of that name would be written, so saving the
        ' opened .dll note fails.
        Directory.CreateDirectory(Data & "/Soukromé/pozn.new")
        Dim f = Spustit(Data & "\Soukromé\pozn.dll")
        ' A .dll note opened from the command line is headed "Externí soubor" rather than "group \
        ' file".
        Ověřit(f.panPoznámka.Text = "Externí soubor", "soukromá poznámka")
        f.Close()
        Ověřit(f.Visible And Zprávy.Exists(Function(z) z.StartsWith("Chyba při ukládání")), "okno zůstalo otevřené")
        Directory.Delete(Data & "/Soukromé/pozn.new")
    End Sub
End Module
