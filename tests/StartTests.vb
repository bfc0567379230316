''' <summary>Build and start: the window, saving a note, a new note, a note given on the command line.</summary>
Module StartTests

    Sub TestOknoVypíšeSkupinyAPoznámky()
        Poznámka("Práce", "úkoly.rtf", "Zavolat")
        Poznámka("Doma", "nákup.rtf", "Chleba")
        Dim f = Spustit()
        Ověřit(f.XtraTabControl1.TabPages.Count = 6 And f.XtraTabControl1.TabPages(5).Text = "O programu", "šest stránek")
        Dim skupiny = f.treePoznámky.Nodes.Cast(Of TreeNode).ToDictionary(Function(n) n.Text, Function(n) n.Nodes(0).Text)
        Ověřit(skupiny("Práce") = "úkoly.rtf" And skupiny("Doma") = "nákup.rtf", "strom poznámek")
    End Sub

    Sub TestUloženíPřesPanelUložit()
        Dim f = Spustit()
        f.rtbox.Text = "Nový text"
        f.tabMožnosti.SelectedTabPageIndex = 2
        Klik(f.tabMožnosti)
        f.cbSlupina.Text = "Práce"
        f.txtPoznámka.Text = "porada"
        Klik(f.KryptonButton4)
        Ověřit(TextPoznámky(Data & "\Práce\porada.rtf") = "Nový text", "uložený soubor [" & TextPoznámky(Data & "\Práce\porada.rtf") & "]")
        Ověřit(f.panPoznámka.Text = "Práce \ porada.rtf", "záhlaví poznámky")
        Ověřit(f.treePoznámky.Nodes(0).Nodes(0).Text = "porada.rtf", "strom po uložení")
    End Sub

    Sub TestNováPoznámkaUložíAVyprázdníEditor()
        Poznámka("Práce", "úkoly.rtf", "Zavolat")
        Dim f = Spustit()
        Otevřít(f, 0, 0)
        Ověřit(f.panPoznámka.Text = "Práce \ úkoly.rtf", "otevřená poznámka " & f.panPoznámka.Text)
        f.rtbox.Text = "Zavolat sefovi"
        Klik(f.KryptonButton26)
        Ověřit(f.rtbox.Text = "" And f.panPoznámka.Text = "Nová poznámka", "prázdný editor")
        Ověřit(TextPoznámky(Data & "\Práce\úkoly.rtf") = "Zavolat sefovi", "změny uloženy " & TextPoznámky(Data & "\Práce\úkoly.rtf") & String.Join("/", Zprávy))
        Ověřit(Not File.ReadAllText(AppDir & "/CO.ini").Contains("úkoly"), "okno už poznámku nedrží")
        Ověřit(Zprávy.Count = 0, "žádný dotaz")
    End Sub

    Sub TestPoznámkaZPříkazovéŘádky()
        Poznámka("Práce", "úkoly.rtf", "Zavolat")
        Dim f = Spustit(Data & "\Práce\úkoly.rtf")
        Ověřit(f.rtbox.Text.TrimEnd = "Zavolat", "text poznámky v editoru [" & f.rtbox.Text & "] " & f.panPoznámka.Text)
        Ověřit(f.panPoznámka.Text = "Práce \ úkoly.rtf", "záhlaví poznámky")
    End Sub
End Module
