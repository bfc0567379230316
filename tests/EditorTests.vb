Imports System.Reflection

''' <summary>The editor page: formatting, styles, symbols, printing, context menu, audio tracks.</summary>
Module EditorTests

    ''' <summary>
    ''' Each assertion selects characters 0–3 ("Ahoj") again first, so SelectionFont and
    ''' SelectionAlignment describe exactly the range the buttons were clicked on, whatever
    ''' selection a click leaves behind.
    ''' </summary>
    Sub TestFormátováníVýběru()
        Dim f = Spustit()
        f.rtbox.Text = "Ahoj svete"
        f.rtbox.Select(0, 4)
        Klik(f.btnItalic)
        Klik(f.btnCenter)
        f.rtbox.Select(0, 4)
        Ověřit(f.rtbox.SelectionFont.Italic And f.rtbox.SelectionAlignment = HorizontalAlignment.Center, "kurzíva a na střed")
        ' Characters 6–9 ("vete") lie outside the formatted range, so the test requires them to
        ' stay upright after the italic click.
        f.rtbox.Select(6, 4)
        Ověřit(Not f.rtbox.SelectionFont.Italic, "zbytek textu beze změny")
        f.rtbox.Select(0, 4)
        ' Underline is added while italic is on; the next check requires both, and after italic is
        ' clicked off only underline may remain, so toggling one style must leave the others set.
        Klik(f.btnUnderline)
        f.rtbox.Select(0, 4)
        Ověřit(f.rtbox.SelectionFont.Italic And f.rtbox.SelectionFont.Underline, "podtržení ponechá kurzívu")
        Klik(f.btnItalic)
        f.rtbox.Select(0, 4)
        Ověřit(Not f.rtbox.SelectionFont.Italic And f.rtbox.SelectionFont.Underline, "bez kurzívy zůstane podtržení")
    End Sub

    Sub TestVelikostPonecháPísmoAStyl()
        Dim f = Spustit()
        ' The chosen family differs from both the box's own font and the combo's current text, so
        ' cbFont.Text can only match it if the selection updated the combo.
        Dim rodina = f.cbFont.Items.Cast(Of String).First(Function(r) r <> f.rtbox.Font.FontFamily.Name And r <> f.cbFont.Text)
        f.rtbox.Text = "Ahoj svete"
        f.rtbox.Select(0, 4)
        f.rtbox.SelectionFont = New Font(rodina, 10, FontStyle.Underline)
        ' OnMouseUp is protected, so it is invoked by reflection with a left-button release at
        ' 0,0; the check below then requires cbFont and btnUnderline to mirror the selection's
        ' family and underline.
        f.rtbox.GetType.GetMethod("OnMouseUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.rtbox, {New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
        Ověřit(f.cbFont.Text = rodina And f.btnUnderline.Checked, "písmo a podtržení výběru " & f.cbFont.Text)
        ' Only the size combo's text is set; the test then requires the selection to reach 14
        ' points while keeping the family and the underline.
        f.cbSize.Text = "14"
        f.rtbox.Select(0, 4)
        Ověřit(f.rtbox.SelectionFont.FontFamily.Name = rodina And f.rtbox.SelectionFont.Size = 14 And f.rtbox.SelectionFont.Underline, "14 bodů, písmo i podtržení zůstalo: " & f.rtbox.SelectionFont.ToString)
    End Sub

    Sub TestNáhledTiskuObsáhneCelýText()
        Dim f = Spustit()
        ' 150 short lines joined by line feeds, enough text that the preview needs more than one
        ' page.
        f.rtbox.Text = String.Join(vbLf, Enumerable.Range(1, 150).Select(Function(i) "Radek " & i))
        Dim stran As Integer, další As Boolean
        ' The handler counts pages and keeps HasMorePages from the latest page, so after printing
        ' it must be False and the count above one.
        AddHandler f.PrintDocument1.PrintPage, Sub(s, e)
                                                   stran += 1
                                                   další = e.HasMorePages
                                               End Sub
        ' Program's timer leaves a non-message dialog open for about 700 ms before closing it,
        ' which gives the preview time to lay out all pages.
        Klik(f.KryptonButton16)
        Ověřit(stran > 1 And Not další, "víc stran, poslední bez pokračování: " & stran & String.Join("/", Zprávy))
        ' checkPrint is private and read by reflection; it must equal TextLength, meaning the
        ' print position reached the end of the text.
        Ověřit(f.GetType.GetField("checkPrint", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f) = f.rtbox.TextLength, "vytištěn celý text")
    End Sub

    Sub TestUloženýStylNaVýběr()
        Dim f = Spustit()
        f.rtbox.Text = "Nadpis a text"
        ' Bold, italic, right alignment and 14 points are set through the toolbar and cbSize
        ' before the style is saved under the name in tbStyleNew.
        f.btnBold.Checked = True : f.btnItalic.Checked = True : f.btnRight.Checked = True
        f.cbSize.Text = "14"
        f.tbStyleNew.Text = "Nadpis"
        Klik(f.ButtonSpecAny7)
        Ověřit(f.lbStyly.Items.Contains("Nadpis"), "styl v seznamu")
        ' Clearing the buttons before applying means the later check can only pass if the
        ' formatting comes from the stored style.
        f.btnBold.Checked = False : f.btnItalic.Checked = False : f.btnRight.Checked = False
        f.rtbox.Select(0, 6)
        ' Selecting the list item is expected to apply the style to characters 0–5 ("Nadpis"); the
        ' 100 ms pump lets the handler run.
        f.lbStyly.SelectedItem = "Nadpis"
        Pumpovat(100)
        f.rtbox.Select(0, 6)
        Ověřit(f.rtbox.SelectionFont.Italic And f.rtbox.SelectionFont.Size = 14 And f.rtbox.SelectionAlignment = HorizontalAlignment.Right, "kurzíva, 14 bodů, vpravo")
        ' Bold is kept for an activated copy: this one shows the activation message instead.
        Ověřit(Not f.rtbox.SelectionFont.Bold And Zprávy.Exists(Function(z) z.StartsWith("Tuto akci lze použít pouze u aktivované verze")), "tučné jen po aktivaci")
    End Sub

    Sub TestSymbolZMřížky()
        Dim f = Spustit()
        f.rtbox.Text = "Symbol:"
        f.rtbox.Select(7, 0)
        ' Choosing grid item 3 with the caret after "Symbol:" is expected to insert the symbol and
        ' then return SelectedIndex to -1.
        f.KryptonContextMenuImageSelect1.SelectedIndex = 3
        Pumpovat(100)
        Ověřit(f.KryptonContextMenuImageSelect1.SelectedIndex = -1, "výběr mřížky se vrátí")
        ' Mono's RichTextBox holds no pictures, so the pasted symbol is checked on the clipboard.
        Ověřit(Clipboard.ContainsImage, "symbol vložen přes schránku")
    End Sub

    Sub TestKopírováníAVloženíZNabídky()
        Dim f = Spustit()
        f.rtbox.Text = "abc def"
        f.rtbox.Select(0, 3)
        ' Trace: "abc" is copied and pasted at position 7, giving "abc defabc"; cutting characters
        ' 4–6 ("def") then leaves "abc abc". TrimEnd tolerates a trailing line end.
        Klik(f.cmiKopírovat)
        f.rtbox.Select(7, 0)
        Klik(f.cmiVložit)
        f.rtbox.Select(4, 3)
        Klik(f.cmivyjmout)
        Ověřit(f.rtbox.Text.TrimEnd = "abc abc", "zkopírováno, vloženo, vyjmuto: " & f.rtbox.Text)
    End Sub

    Sub TestTlačítkaPodleTučnéhoVýběru()
        My.Computer.FileSystem.CreateDirectory(Data & "\Práce")
        ' In this RTF only "Tucne" (characters 0–4) is bold, followed by " normal"; the file is
        ' written before Spustit so the tree lists it as the only note.
        File.WriteAllText(Data & "/Práce/tucne.rtf", "{\rtf1\ansi \b Tucne\b0  normal\par}")
        Dim f = Spustit()
        Otevřít(f, 0, 0)
        Dim myš = f.rtbox.GetType.GetMethod("OnMouseUp", BindingFlags.NonPublic Or BindingFlags.Instance)
        f.rtbox.Select(0, 5)
        myš.Invoke(f.rtbox, {New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
        Ověřit(f.btnBold.Checked And Not f.btnItalic.Checked, "tučné zaškrtnuto " & f.rtbox.SelectionFont.Bold & f.rtbox.SelectedText & f.panPoznámka.Text)
        ' Characters 6–11 are "normal", after \b0, so the mouse release must clear btnBold.
        f.rtbox.Select(6, 6)
        myš.Invoke(f.rtbox, {New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
        Ověřit(Not f.btnBold.Checked, "obyčejný text")
    End Sub

    ''' <summary>Two seconds of silence as a WAV file.</summary>
    Function Zvuk() As String
        Dim cesta = AppDir & "/ticho.wav"
        Using w As New BinaryWriter(File.Create(cesta))
            ' The RIFF size field counts every byte after it: 4 for "WAVE", 24 for the fmt chunk
            ' and 8 for the data header (36), plus the 16000 sample bytes.
            w.Write("RIFF".ToCharArray) : w.Write(36 + 16000) : w.Write("WAVEfmt ".ToCharArray)
            ' fmt chunk of 16 bytes: PCM format 1, one channel, 8000 samples and 8000 bytes per
            ' second, 1-byte blocks, 8 bits per sample; BinaryWriter writes these little-endian.
            w.Write(16) : w.Write(CShort(1)) : w.Write(CShort(1)) : w.Write(8000) : w.Write(8000) : w.Write(CShort(1)) : w.Write(CShort(8))
            ' 16000 zero bytes at 8000 bytes per second give two seconds of samples.
            w.Write("data".ToCharArray) : w.Write(16000) : w.Write(New Byte(15999) {})
        End Using
        Return cesta
    End Function

    Sub TestAudiostopaPoznámky()
        Poznámka("Práce", "úkoly.rtf", "Porada")
        Dim f = Spustit()
        Otevřít(f, 0, 0)
        ' The preset FileName is taken only when Program's timer presses the dialog's Open button.
        f.OpenFileDialog1.FileName = Zvuk()
        Klik(f.btnAudioAdd)
        ' set.ini is added to the failure text because the test expects the track list to be
        ' stored there; removal is checked against the same file.
        Ověřit(f.cbAudio.Items.Count = 1 And f.panAudioTack.Visible, "stopa přidána " & f.cbAudio.Items.Count & f.panAudioTack.Visible & String.Join("/", Zprávy) & File.ReadAllText(AppDir & "/set.ini"))
        ' After KryptonButton26 the track list must be empty, and reopening the note must restore
        ' the one saved track.
        Klik(f.KryptonButton26)
        Ověřit(f.cbAudio.Items.Count = 0, "nová poznámka je bez stop")
        Otevřít(f, 0, 0)
        Ověřit(f.cbAudio.Items.Count = 1, "stopa znovu po otevření")
        f.cbAudio.SelectedIndex = 0
        Klik(f.btnAudioDel)
        Ověřit(f.cbAudio.Items.Count = 0 And Not File.ReadAllText(AppDir & "/set.ini").Contains("ticho"), "stopa odebrána")
    End Sub

    Sub TestZnačkaNaAktuálnímČase()
        Poznámka("Práce", "úkoly.rtf", "Porada")
        Dim f = Spustit()
        Otevřít(f, 0, 0)
        f.OpenFileDialog1.FileName = Zvuk()
        Klik(f.btnAudioAdd)
        f.cbAudio.SelectedIndex = 0
        ' About 1.3 s pass between the two clicks, so the mark must land on second 1, shown as
        ' "00:01" with tbAudioTack at 1.
        Klik(f.KryptonButton30)
        Pumpovat(1300)
        Klik(f.KryptonButton44)
        Ověřit(f.tbAudioTack.Value = 1 And f.lblAudioTrackerPoint.Text = "00:01", "značka v 1. sekundě: " & f.lblAudioTrackerPoint.Text)
    End Sub
End Module
