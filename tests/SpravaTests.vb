''' <summary>Správa poznámek: rename, move, create and delete notes and groups, the preview, a backup and the default size.</summary>
Module SpravaTests

    ''' <summary>Opens the page and selects the group's node, or its note's node, in treeSprávce.</summary>
    Private Function Vybrat(ByVal f As Form1, ByVal skupina As String, Optional ByVal poznámka As String = Nothing) As Form1
        ' Page 1 holds treeSprávce; First throws if the group or note is missing, which fails the
        ' test with that exception.
        f.XtraTabControl1.SelectedTabPageIndex = 1
        Pumpovat(50)
        Dim uzel = f.treeSprávce.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = skupina)
        f.treeSprávce.SelectedNode = If(poznámka Is Nothing, uzel, uzel.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = poznámka))
        Pumpovat(50)
        Return f
    End Function

    ''' <summary>treeSprávce as "group:note,note|group:", sorted.</summary>
    Private Function Strom(ByVal f As Form1) As String
        ' Both the notes and the groups are sorted, so the result does not depend on tree order;
        ' Doma holding nákup and úkoly next to an empty Práce gives
        ' "Doma:nákup.rtf,úkoly.rtf|Práce:".
        Return String.Join("|", f.treeSprávce.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text & ":" & String.Join(",", n.Nodes.Cast(Of TreeNode).Select(Function(p) p.Text).OrderBy(Function(t) t))).OrderBy(Function(t) t))
    End Function

    Sub TestPřejmenováníPoznámky()
        Poznámka("Práce", "úkoly.rtf", "Zavolat")
        Dim f = Vybrat(Spustit(), "Práce", "úkoly.rtf")
        ' The name is entered without an extension; the test expects the renamed file to end in
        ' .rtf.
        f.tbNewPozName.Text = "porada"
        Klik(f.KryptonButton5)
        Ověřit(TextPoznámky(Data & "\Práce\porada.rtf") = "Zavolat" And Not File.Exists(Data & "\Práce\úkoly.rtf"), "přejmenovaný soubor")
        Ověřit(Strom(f) = "Práce:porada.rtf", "strom " & Strom(f))
    End Sub

    Sub TestPřejmenováníSkupiny()
        Poznámka("Práce", "úkoly.rtf", "Zavolat")
        Dim f = Vybrat(Spustit(), "Práce")
        f.tbNewSkuName.Text = "Úřad"
        Klik(f.KryptonButton7)
        Ověřit(TextPoznámky(Data & "\Úřad\úkoly.rtf") = "Zavolat" And Not Directory.Exists(Data & "\Práce"), "přejmenovaná složka")
        ' Both treeSprávce and treePoznámky must show the renamed group.
        Ověřit(Strom(f) = "Úřad:úkoly.rtf" And f.treePoznámky.Nodes(0).Text = "Úřad", "stromy " & Strom(f))
    End Sub

    Sub TestPřesunPoznámky()
        Poznámka("Práce", "úkoly.rtf", "Zavolat")
        Poznámka("Doma", "nákup.rtf", "Chleba")
        Dim f = Vybrat(Spustit(), "Práce", "úkoly.rtf")
        ' FindStringExact returns the index of the item "Doma" in the move-target list.
        f.cbPřesunSekce.SelectedIndex = f.cbPřesunSekce.FindStringExact("Doma")
        Klik(f.KryptonButton11)
        Ověřit(TextPoznámky(Data & "\Doma\úkoly.rtf") = "Zavolat" And Not File.Exists(Data & "\Práce\úkoly.rtf"), "přesunutý soubor")
        Ověřit(Strom(f) = "Doma:nákup.rtf,úkoly.rtf|Práce:", "strom " & Strom(f))
    End Sub

    Sub TestNováSkupina()
        Dim f = Spustit()
        f.XtraTabControl1.SelectedTabPageIndex = 1
        f.txNázevNové.Text = "Nápady"
        Klik(f.KryptonButton8)
        Ověřit(Directory.Exists(Data & "\Nápady") And Strom(f) = "Nápady:", "nová skupina " & Strom(f))
        ' The new group must also be offered as a move target, and the name field must be cleared.
        Ověřit(f.cbPřesunSekce.Items.Contains("Nápady") And f.txNázevNové.Text = "", "seznam skupin a pole názvu")
    End Sub

    Sub TestSmazáníPoznámky()
        Poznámka("Práce", "úkoly.rtf", "Zavolat")
        Poznámka("Práce", "porada.rtf", "Rano")
        Dim f = Vybrat(Spustit(), "Práce", "úkoly.rtf")
        ' The queued Yes answers the single confirmation, whose exact text names the note as
        ' "group \ file".
        Odpovědi.Enqueue(DialogResult.Yes)
        Klik(f.KryptonButton9)
        Ověřit(Zprávy.SequenceEqual({"Opravdu chcete smazat poznámku Práce \ úkoly.rtf?"}), "dotaz " & String.Join("/", Zprávy))
        Ověřit(Not File.Exists(Data & "\Práce\úkoly.rtf") And File.Exists(Data & "\Práce\porada.rtf"), "smazán jen vybraný soubor")
        Ověřit(Strom(f) = "Práce:porada.rtf", "strom " & Strom(f))
    End Sub

    Sub TestSmazáníSkupinySPoznámkami()
        Poznámka("Práce", "úkoly.rtf", "Zavolat")
        Poznámka("Práce", "porada.rtf", "Rano")
        Poznámka("Doma", "nákup.rtf", "Chleba")
        Dim f = Vybrat(Spustit(), "Práce")
        Odpovědi.Enqueue(DialogResult.Yes)
        Klik(f.KryptonButton10)
        Ověřit(Not Directory.Exists(Data & "\Práce") And File.Exists(Data & "\Doma\nákup.rtf"), "smazána jen vybraná skupina")
        Ověřit(Strom(f) = "Doma:nákup.rtf" And f.treePoznámky.Nodes.Count = 1, "stromy " & Strom(f))
    End Sub

    Sub TestOdpověďNeNicNesmaže()
        Poznámka("Práce", "úkoly.rtf", "Zavolat")
        Dim f = Vybrat(Spustit(), "Práce", "úkoly.rtf")
        ' No answer is queued, so both questions get the timer's default No; exactly two questions
        ' must appear and the file must survive.
        Klik(f.KryptonButton9)
        Klik(f.KryptonButton10)
        Ověřit(Zprávy.Count = 2 And File.Exists(Data & "\Práce\úkoly.rtf"), "po odpovědi Ne vše zůstává " & String.Join("/", Zprávy))
    End Sub

    Sub TestNáhledVybranéPoznámky()
        Poznámka("Práce", "úkoly.rtf", "Zavolat")
        Poznámka("Práce", "porada.rtf", "Rano")
        Dim f = Vybrat(Spustit(), "Práce", "porada.rtf")
        ' Selecting a note must fill both combos and list the group's two notes, and RichTextBox1
        ' must preview that note's text.
        Ověřit(f.cbSkupina.Text = "Práce" And f.cbPoznámka.Text = "porada.rtf", "výběr " & f.cbSkupina.Text & " \ " & f.cbPoznámka.Text)
        Ověřit(f.cbPoznámka.Items.Count = 2, "poznámky skupiny v seznamu")
        Ověřit(f.RichTextBox1.Text.TrimEnd = "Rano", "náhled [" & f.RichTextBox1.Text & "]")
        Vybrat(f, "Práce")
        ' Selecting the group node alone must empty the note combo and the preview.
        Ověřit(f.cbPoznámka.Text = "" And f.RichTextBox1.Text = "", "skupina bez poznámky má prázdný náhled")
    End Sub

    Sub TestZálohaZeSprávy()
        Poznámka("Práce", "úkoly.rtf", "Zavolat")
        Dim f = Spustit()
        f.XtraTabControl1.SelectedTabPageIndex = 1
        Klik(f.KryptonButton12)
        ' Připravit deletes AppDir\Backup before each test, so exactly one zip means this click
        ' made it.
        Dim zálohy = Directory.GetFiles(AppDir & "\Backup\" & Uživatel)
        Ověřit(zálohy.Length = 1 AndAlso zálohy(0).EndsWith(".zip"), "jedna záloha")
        Ověřit(Zprávy.SequenceEqual({"Záloha poznámek byla vytvořena"}), "potvrzení " & String.Join("/", Zprávy))
    End Sub

    Sub TestVýchozíVelikostPísma()
        Dim f = Spustit()
        f.XtraTabControl1.SelectedTabPageIndex = 1
        ' Program's timer types VstupníText into the input box's text field before confirming it.
        VstupníText = "12"
        Klik(f.KryptonButton29)
        ' ReadAllLines requires "DefSize=12" as a whole line of set.ini.
        Ověřit(File.ReadAllLines(AppDir & "/set.ini").Contains("DefSize=12"), "DefSize v set.ini")
        Ověřit(Zprávy.SequenceEqual({"Změna uložena"}), "potvrzení " & String.Join("/", Zprávy))
    End Sub

    Sub TestNeplatnáVelikostPísmaSeNeuloží()
        Dim f = Spustit()
        f.XtraTabControl1.SelectedTabPageIndex = 1
        ' 33 must be refused with one "Změna nebyla uložena" message; non-numeric "velke" must
        ' give two, the first being "Tuto hodnotu nelze použít".
        VstupníText = "33"
        Klik(f.KryptonButton29)
        Ověřit(Zprávy.Count = 1 AndAlso Zprávy(0).StartsWith("Změna nebyla uložena"), "mimo rozsah " & String.Join("/", Zprávy))
        Zprávy.Clear()
        VstupníText = "velke"
        Klik(f.KryptonButton29)
        Ověřit(Zprávy.Count = 2 AndAlso Zprávy(0) = "Tuto hodnotu nelze použít", "nečíslo " & String.Join("/", Zprávy))
        Ověřit(Not File.ReadAllText(AppDir & "/set.ini").Contains("DefSize"), "nic neuloženo")
    End Sub

    Sub TestVarováníPrázdnýAExistujícíNázev()
        Poznámka("Práce", "úkoly.rtf", "Zavolat")
        Poznámka("Práce", "porada.rtf", "Rano")
        Dim f = Vybrat(Spustit(), "Práce", "úkoly.rtf")
        ' Clicks in order: an empty note name, then "porada", which already exists as porada.rtf,
        ' then a new group named "Práce", which also exists; each must give its own warning.
        Klik(f.KryptonButton5)
        f.tbNewPozName.Text = "porada"
        Klik(f.KryptonButton5)
        f.txNázevNové.Text = "Práce"
        Klik(f.KryptonButton8)
        Ověřit(Zprávy.SequenceEqual({"Název skupiny či poznámky nesmí být prázdný", "Skupina či poznámka s tímto názvem již existuje, zadejte prosím jiný",
                                     "Skupina či poznámka s tímto názvem již existuje, zadejte prosím jiný"}), "varování " & String.Join("/", Zprávy))
        Ověřit(TextPoznámky(Data & "\Práce\úkoly.rtf") = "Zavolat" And TextPoznámky(Data & "\Práce\porada.rtf") = "Rano", "soubory beze změny")
        ' Exactly one group directory may remain, and both notes keep their names and texts.
        Ověřit(Directory.GetDirectories(Data).Length = 1 And Strom(f) = "Práce:porada.rtf,úkoly.rtf", "strom " & Strom(f))
    End Sub

    Sub TestNeplatnýNázevOhlásíChybu()
        Poznámka("Práce", "úkoly.rtf", "Zavolat")
        Dim f = Vybrat(Spustit(), "Práce", "úkoly.rtf")
        ' A backslash in the name must produce one message starting "Chyba: " and leave the file
        ' and the tree unchanged.
        f.tbNewPozName.Text = "a\b"
        Klik(f.KryptonButton5)
        Ověřit(Zprávy.Count = 1 AndAlso Zprávy(0).StartsWith("Chyba: "), "chybové hlášení " & String.Join("/", Zprávy))
        Ověřit(File.Exists(Data & "\Práce\úkoly.rtf") And Strom(f) = "Práce:úkoly.rtf", "soubor beze změny " & Strom(f))
    End Sub
End Module
