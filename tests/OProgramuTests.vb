''' <summary>Help, the update check and activation. No test writes or builds a key.</summary>
Module OProgramuTests

    ''' <summary>The update check's result for a served version file.</summary>
    Function VýsledekKontroly(ByVal verze As String) As String
        ' GMM_UPDATES names the folder holding aktual/vergmym.txt; the version is written there
        ' before the window starts, so its start-up check reads it.
        File.WriteAllText(Environment.GetEnvironmentVariable("GMM_UPDATES") & "/aktual/vergmym.txt", verze)
        Dim f = Spustit()
        Čekat(Function() f.lblAktualizovat.Text <> "Probíhá hledání nové verze", "výsledek kontroly")
        ' " +tlačítko" is appended when btnAktualizovat reads "Aktualizovat", so one string covers
        ' both the label and the button.
        VýsledekKontroly = f.lblAktualizovat.Text & If(f.btnAktualizovat.Text = "Aktualizovat", " +tlačítko", "")
        f.Close()
    End Function

    Sub TestKontrolaAktualizace()
        ' The expected results treat 651 as newer and 650 as equal to the running version;
        ' unreadable text must give "Kontrolu nelze dokončit".
        Ověřit(VýsledekKontroly("651") = "Novější verze uvolněna +tlačítko", "novější verze: " & VýsledekKontroly("651"))
        Ověřit(VýsledekKontroly("650") = "Program je aktuální", "stejná verze")
        Ověřit(VýsledekKontroly("nesmyslny obsah") = "Kontrolu nelze dokončit", "nečitelná verze")
        ' The file is reset to 650 so later starts in this run report no update.
        File.WriteAllText(Environment.GetEnvironmentVariable("GMM_UPDATES") & "/aktual/vergmym.txt", "650")
    End Sub

    Sub TestBezKlíčeNeaktivováno()
        Dim f = Spustit()
        ' Spustit has already waited for aktivováno to leave -1; 0 is the value expected without a
        ' key.
        Ověřit(f.aktivováno = 0 And f.panStavProgramu.Visible, "neaktivováno, panel stavu zobrazen")
        Klik(f.btnVyřešit)
        Ověřit(f.XtraTabControl1.SelectedTabPageIndex = 5 And Not f.panStavProgramu.Visible, "Vyřešit vede na O programu")
    End Sub

    Sub TestChybnýKlíčOdmítnut()
        Dim f = Spustit()
        f.XtraTabControl1.SelectedTabPageIndex = 5
        Čekat(Function() f.btnUložitKlíč.Enabled, "formulář aktivace")
        f.tbActOverMail.Text = "ABCDEFGH"
        f.tbActOverKlic.Text = "1234-5678-9012-3456"
        ' The first click, with an 8-character mail and a key that does not match, must give
        ' "Chybný aktivační klíč"; the second, with a 3-character mail, must give the input-data
        ' error. Nothing may be stored.
        Klik(f.btnUložitKlíč)
        f.tbActOverMail.Text = "ABC"
        Klik(f.btnUložitKlíč)
        Ověřit(Zprávy.SequenceEqual({"Chybný aktivační klíč", "Chyba ve vstupních datech. Zadejte je prosím znovu."}), "odmítnutí: " & String.Join("/", Zprávy))
        Ověřit(Not File.ReadAllText(AppDir & "/set.ini").Contains("[Activate]") And f.aktivováno = 0, "klíč neuložen")
    End Sub

    Sub TestOnlineAktivaceOdmítnuta()
        Dim f = Spustit()
        f.XtraTabControl1.SelectedTabPageIndex = 5
        Čekat(Function() f.btnAktOnline.Enabled, "online aktivace")
        Klik(f.btnAktOnline)
        Čekat(Function() f.timOProgramu_ID_mess = 20, "dotaz na server klíčů")
        Ověřit(Zprávy.Exists(Function(z) z.StartsWith("Nepodařilo se získat aktivační klíč")) And f.aktivováno = 0, "server klíč nevydal")
        Ověřit(Not File.ReadAllText(AppDir & "/set.ini").Contains("[Activate]"), "klíč neuložen")
    End Sub

    Sub TestTučnéVNeaktivovanéVerzi()
        Dim f = Spustit()
        f.rtbox.Text = "abc"
        f.rtbox.Select(0, 3)
        ' In a copy that is not activated, clicking bold must only show the activation message and
        ' leave both the text and the button unchanged.
        Klik(f.btnBold)
        Ověřit(Zprávy.Count = 1 AndAlso Zprávy(0).StartsWith("Tuto akci lze použít pouze u aktivované verze"), "hláška o aktivaci")
        Ověřit(Not f.rtbox.SelectionFont.Bold And Not f.btnBold.Checked, "text beze změny")
    End Sub
End Module
