' Event handlers behind the editor's toolbar format the text in rtbox, insert the time, the date
' or a picture, and run page setup, print preview and printing. rtbox_MouseUp reads the
' selection's font, size, styles, alignment and colour back into the toolbar. Three form flags
' stop that write-back from restyling the text: zobrazeníVelikosti guards the size box, and
' změnaFontu and změnabarvy are set only when the font list or colour picker drops down, so only a
' user's pick is applied. Margins are kept in the ini section "PrintSet" and loaded into
' PrintDocument1's page settings before each preview or print.
Imports System.Reflection
Imports System.Threading
Imports Gold_MyMemory.PluginInterface
Imports System.Security.Cryptography
Imports System.Drawing.Printing
Imports Microsoft.WindowsAPICodePack.Taskbar
Imports Ionic.Zip
Imports rtbPrint
Imports ComponentFactory.Krypton.Toolkit

Partial Public Class Form1
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm
    Implements System.Collections.IComparer

    Private Sub btnItalic_Click(sender As System.Object, e As System.EventArgs) Handles btnItalic.Click
        ' With logging on, each handler writes the date, the time with milliseconds and its own
        ' method name to logIni, then waits 3 ms.
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        Try
            ' RichTextBox returns Nothing for SelectionFont when the selection spans more than one
            ' font, so a mixed selection is left unchanged.
            If rtbox.SelectionFont IsNot Nothing Then
                Dim Previous As Font = rtbox.SelectionFont
                ' Style keeps the selection's other styles, and italic is added or dropped.
                Dim Style As FontStyle = Previous.Style And Not FontStyle.Italic
                ' Italic is added only when the selection is not italic and the button is checked.
                ' A selection that is already italic always loses it. For example, plain text with
                ' the button checked becomes italic, and italic text becomes plain.
                If rtbox.SelectionFont.Italic = False And btnItalic.Checked Then Style = Style Or FontStyle.Italic
                rtbox.SelectionFont = New Font(Previous.FontFamily, Previous.Size, Style)
            End If
        Catch ex As Exception
        End Try
        ' Focus goes back to the editor so typing continues at the caret after a toolbar click.
        rtbox.Focus()
    End Sub

    Private Sub btnUnderline_Click(sender As System.Object, e As System.EventArgs) Handles btnUnderline.Click
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        Try
            If rtbox.SelectionFont IsNot Nothing Then
                Dim Previous As Font = rtbox.SelectionFont
                ' Style keeps the selection's other styles, and underline is added or dropped.
                Dim Style As FontStyle = Previous.Style And Not FontStyle.Underline
                ' Same rule as italic: existing underline is always removed, and a missing one is
                ' added only when the button is checked.
                If rtbox.SelectionFont.Underline = False And btnUnderline.Checked Then Style = Style Or FontStyle.Underline
                rtbox.SelectionFont = New Font(Previous.FontFamily, Previous.Size, Style)
            End If
        Catch ex As Exception
        End Try
        rtbox.Focus()
    End Sub

    Private Sub btnLeft_Click(sender As System.Object, e As System.EventArgs) Handles btnLeft.Click
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        ' SelectionAlignment applies to every paragraph the selection touches, or to the caret's
        ' paragraph when nothing is selected.
        rtbox.SelectionAlignment = HorizontalAlignment.Left
        rtbox.Focus()

    End Sub

    Private Sub btnCenter_Click(sender As System.Object, e As System.EventArgs) Handles btnCenter.Click
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        rtbox.SelectionAlignment = HorizontalAlignment.Center
        rtbox.Focus()
    End Sub

    Private Sub btnRight_Click(sender As System.Object, e As System.EventArgs) Handles btnRight.Click
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        rtbox.SelectionAlignment = HorizontalAlignment.Right

        rtbox.Focus()
    End Sub


    Private Sub KryptonButton14_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton14.Click
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        ' The editor must have focus first, because SendKeys types into whichever control has it.
        rtbox.Focus()
        ' The time is turned into text in the current culture's format and padded with one space
        ' on each side.
        My.Computer.Keyboard.SendKeys(" " & TimeOfDay & " ")
    End Sub

    Private Sub KryptonButton15_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton15.Click
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        rtbox.Focus()
        My.Computer.Keyboard.SendKeys(" " & My.Computer.Clock.LocalTime.Date & " ")
    End Sub

    Private Sub KryptonButton23_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton23.Click
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        ' While aktivováno is 0, the handler only shows the activation state and inserts nothing.
        If aktivováno = 0 Then NeaktivovánoZobrazitStav() : Exit Sub
        ' The caret moves to the very start of the document, so the timestamp becomes the new
        ' first line.
        rtbox.Select(0, 0) : rtbox.Focus()
        ' Each "~" is Enter in SendKeys. The text becomes the timestamp line, two empty lines,
        ' then the old first line, with the caret on that old line. Two {UP} presses then place
        ' the caret on the first empty line under the timestamp.
        My.Computer.Keyboard.SendKeys(Now() & "~~~{UP}{UP}") 'brutal way - for get paragraph into NORMAL ^^


    End Sub



    Private Sub KryptonContextMenuImageSelect1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles KryptonContextMenuImageSelect1.SelectedIndexChanged
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        If KryptonContextMenuImageSelect1.SelectedIndex = -1 Then Exit Sub
        rtbox.Focus()
        Clipboard.Clear()
        ' The picture at the chosen index in ImageList1 goes through the clipboard, because Paste
        ' is how it reaches the editor. The user's clipboard contents are lost. If SetImage fails,
        ' Paste runs on the cleared clipboard.
        Try : Clipboard.SetImage(ImageList1.Images(KryptonContextMenuImageSelect1.SelectedIndex)) : Catch ex As Exception : End Try
        ' Resetting the selection to -1 lets the same picture be picked again, since picking it
        ' again is then a real index change.
        rtbox.Paste() : KryptonContextMenuImageSelect1.SelectedIndex = -1
        rtbox.Focus()
    End Sub

    Private Sub KryptonContextMenuImageSelect2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles KryptonContextMenuImageSelect2.SelectedIndexChanged
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        If KryptonContextMenuImageSelect2.SelectedIndex = -1 Then Exit Sub
        rtbox.Focus()
        Clipboard.Clear()
        ' Same clipboard path as the first picture menu, but it takes pictures from ImageList2.
        Try : Clipboard.SetImage(ImageList2.Images(KryptonContextMenuImageSelect2.SelectedIndex)) : Catch ex As Exception : End Try
        rtbox.Paste() : KryptonContextMenuImageSelect2.SelectedIndex = -1
        rtbox.Focus()
    End Sub

    Private Sub rtbox_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles rtbox.MouseUp
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        Dim CountAlignment As Integer

        Dim CountStyles(1) As Integer

            Try
                ' The flag is raised while cbSize.Text is set, so cbSize_SelectedIndexChanged
                ' exits without changing the font for this read-back.
                zobrazeníVelikosti = True
                ' Int drops the fraction, so a 10.5 pt selection shows as 10.
                cbSize.Text = Int(rtbox.SelectionFont.Size)
                cbSize.StateCommon.ComboBox.Back.Color1 = Color.White
                zobrazeníVelikosti = False
            Catch ex As Exception
                cbSize.StateCommon.ComboBox.Back.Color1 = Color.WhiteSmoke
                zobrazeníVelikosti = False
            End Try




            Try
                ' For a mixed-font selection this throws, and the bold, italic and underline
                ' buttons keep whatever state they had.
                If rtbox.SelectionFont.Bold Then
                    btnBold.Checked = True
                    ' CountStyles(0) counts how many of bold, italic and underline the selection
                    ' has.
                    CountStyles(0) += 1
                Else
                    btnBold.Checked = False
                End If
            Catch ex As Exception
            End Try

            Try
                If rtbox.SelectionFont.Italic Then
                    btnItalic.Checked = True
                    CountStyles(0) += 1
                Else
                    btnItalic.Checked = False
                End If
            Catch ex As Exception
            End Try


            Try
                If rtbox.SelectionFont.Underline Then
                    btnUnderline.Checked = True
                    CountStyles(0) += 1

                Else
                    btnUnderline.Checked = False
                End If
            Catch ex As Exception
            End Try

            ' With two or more styles active, each style button keeps its state.
            If CountStyles(0) > 1 Then
                zobrazeníVelikosti = False
            End If

            Try
                If rtbox.SelectionAlignment = HorizontalAlignment.Left Then
                    btnLeft.Checked = True
                    CountAlignment += 1

                Else
                    btnLeft.Checked = False

                End If
            Catch ex As Exception

            End Try


            Try
                If rtbox.SelectionAlignment = HorizontalAlignment.Right Then
                    btnRight.Checked = True
                    CountAlignment += 1
                Else
                    btnRight.Checked = False
                End If
            Catch ex As Exception
            End Try

            Try
                If rtbox.SelectionAlignment = HorizontalAlignment.Center Then
                    btnCenter.Checked = True
                    CountAlignment += 1
                Else
                    btnCenter.Checked = False
                End If
            Catch ex As Exception
            End Try



            Try
                ' btnColor_SelectedColorChanged applies a colour only while změnabarvy is set, so
                ' this read-back does not recolour the text.
                btnColor.SelectedColor = rtbox.SelectionColor
            Catch ex As Exception
            End Try

            Try
                ' Setting the font box's text does not restyle the text, because
                ' cbFont_SelectedIndexChanged works only while změnaFontu is set.
                cbFont.Text = rtbox.SelectionFont.FontFamily.Name

            Catch ex As Exception
                cbFont.SelectedIndex = -1
            End Try
    End Sub

    Private Sub cbSize_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSize.SelectedIndexChanged
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        ' The button states are saved before the new font resets the style to regular, so they can
        ' be reapplied afterwards.
        Dim BoldStyle As Boolean = btnBold.Checked
        Dim Italic As Boolean = btnItalic.Checked
        Dim Under As Boolean = btnUnderline.Checked
        ' The new font keeps the selection's font family (the control's own for a mixed
        ' selection) and takes a regular style.
        If zobrazeníVelikosti = False Then
            rtbox.SelectionFont = New Font(If(rtbox.SelectionFont, rtbox.Font).FontFamily, CType(cbSize.Text, Single))
        Else
            Exit Sub
        End If
        ' Only the first checked style, in the order bold, italic, underline, is reapplied,
        ' through that button's click handler. For example, with bold and italic checked, the text
        ' ends up bold only.
        If BoldStyle = True Then btnBold.Checked = True : btnBold_Click(Nothing, Nothing) : Exit Sub
        If Italic = True Then btnItalic.Checked = True : btnItalic_Click(Nothing, Nothing) : Exit Sub
        If Under = True Then btnUnderline.Checked = True : btnUnderline_Click(Nothing, Nothing) : Exit Sub
    End Sub

    Private Sub cbFont_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbFont.SelectedIndexChanged
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        Dim CountStyles(1) As Integer
        ' změnaFontu is set only by cbFont_DropDown, so this runs after the user opens the list,
        ' not when rtbox_MouseUp fills in the box.
        If změnaFontu Then
            Try
                rtbox.SelectionFont = New Font(cbFont.Text, CType(cbSize.Text, Single), FontStyle.Regular)

            Catch ex As Exception
                ' As a fallback, the control's own family is used at the chosen size. The size box
                ' is then set to 10 and the chosen family is tried again at 10.
                Try
                    rtbox.SelectionFont = New Font(rtbox.Font.FontFamily, CType(cbSize.Text, Single))
                Catch ex2 As Exception
                End Try
                cbSize.Text = 10
                Try
                    rtbox.SelectionFont = New Font(cbFont.Text, CType(cbSize.Text, Single), FontStyle.Regular)

                Catch ex3 As Exception
                End Try
            End Try


            ' The flag is cleared so later changes made in code do not apply a font. The style
            ' buttons are unchecked because the new font is regular.
            změnaFontu = False
            btnBold.Checked = False
            btnItalic.Checked = False
            btnUnderline.Checked = False
        End If
        rtbox.Focus()

    End Sub

    Private Sub btnColor_DropDown(sender As Object, e As ComponentFactory.Krypton.Toolkit.ContextPositionMenuArgs) Handles btnColor.DropDown
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        ' On the first drop-down the picker shows WhiteSmoke and arms the flag. The flag is set
        ' after the assignment, so any colour-change event raised by the assignment finds it False
        ' and leaves the text colour alone.
        If Not změnabarvy Then btnColor.SelectedColor = Color.WhiteSmoke : změnabarvy = True
    End Sub

    Private Sub btnColor_SelectedColorChanged(sender As Object, e As ComponentFactory.Krypton.Toolkit.ColorEventArgs) Handles btnColor.SelectedColorChanged
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        If aktivováno = 0 Then NeaktivovánoZobrazitStav() : Exit Sub
        ' One pick per drop-down: the colour is applied, then the flag is cleared until the next
        ' drop-down.
        If změnabarvy = True Then rtbox.SelectionColor = btnColor.SelectedColor : změnabarvy = False
        If změnabarvy = False Then změnabarvy = False
        rtbox.Focus()

    End Sub

    Private Sub cbFont_DropDown(sender As Object, e As EventArgs) Handles cbFont.DropDown
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        If Not změnaFontu Then změnaFontu = True
    End Sub

    Private Sub KryptonButton18_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton18.Click
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        Try
            ' Assigning Document makes the dialog edit PrintDocument1's default page settings, so
            ' the margins it loads and returns are the ones used for printing.
            PageSetupDialog1.Document = PrintDocument1
            PrintLoadMargin()
            If PageSetupDialog1.ShowDialog() = DialogResult.OK Then
                ' Margins are in hundredths of an inch. Dividing by 0.394 turns them into tenths
                ' of a millimetre for storage. For example, one inch (100) is stored as about 254.
                ini.Write("PrintSet", "L", PageSetupDialog1.PageSettings.Margins.Left / 0.394)
                ini.Write("PrintSet", "R", PageSetupDialog1.PageSettings.Margins.Right / 0.394)
                ini.Write("PrintSet", "T", PageSetupDialog1.PageSettings.Margins.Top / 0.394)
                ini.Write("PrintSet", "B", PageSetupDialog1.PageSettings.Margins.Bottom / 0.394)
            End If
        Catch ex As Exception
            KryptonMessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    Sub PrintLoadMargin()
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        PageSetupDialog1.Document = PrintDocument1
        ' The stored numbers go into Margins unchanged, with 20 when a key is missing.
        PageSetupDialog1.PageSettings.Margins.Left = ini.ReadInteger("PrintSet", "L", 20)
        PageSetupDialog1.PageSettings.Margins.Right = ini.ReadInteger("PrintSet", "R", 20)
        PageSetupDialog1.PageSettings.Margins.Top = ini.ReadInteger("PrintSet", "T", 20)
        PageSetupDialog1.PageSettings.Margins.Bottom = ini.ReadInteger("PrintSet", "B", 20)
    End Sub

    Private Sub KryptonButton16_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton16.Click
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        Try
            PrintPreviewDialog1.Document = PrintDocument1
            ' Through Document, these margins land in PrintDocument1's default page settings,
            ' which the preview renders with.
            PageSetupDialog1.Document = PrintDocument1
            ' The stored tenths of a millimetre are divided by 2.54 into hundredths of an inch, and
            ' the Integer margin takes the rounded result. For example, the default 20 gives 8, and
            ' 200 gives 79.
            PageSetupDialog1.PageSettings.Margins.Left = (ini.ReadInteger("PrintSet", "L", 20) / 2.54)
            PageSetupDialog1.PageSettings.Margins.Right = (ini.ReadInteger("PrintSet", "R", 20) / 2.54)
            PageSetupDialog1.PageSettings.Margins.Top = (ini.ReadInteger("PrintSet", "T", 20) / 2.54)
            PageSetupDialog1.PageSettings.Margins.Bottom = (ini.ReadInteger("PrintSet", "B", 20) / 2.54)
            PrintPreviewDialog1.ShowDialog()

        Catch ex As Exception
            KryptonMessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub KryptonButton13_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton13.Click
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        If aktivováno = 0 Then NeaktivovánoZobrazitStav() : Exit Sub
        Try
            ' PrintDialog1 and PageSetupDialog1 both point at PrintDocument1, so the printer
            ' chosen and the margins set here apply to the same job.
            PrintDialog1.Document = PrintDocument1
            PageSetupDialog1.Document = PrintDocument1
            PageSetupDialog1.PageSettings.Margins.Left = (ini.ReadInteger("PrintSet", "L", 20) / 2.54)
            PageSetupDialog1.PageSettings.Margins.Right = (ini.ReadInteger("PrintSet", "R", 20) / 2.54)
            PageSetupDialog1.PageSettings.Margins.Top = (ini.ReadInteger("PrintSet", "T", 20) / 2.54)
            PageSetupDialog1.PageSettings.Margins.Bottom = (ini.ReadInteger("PrintSet", "B", 20) / 2.54)
            If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Print raises PrintDocument1's events, starting with BeginPrint and then one
                ' event per page.
                PrintDocument1.Print()
            End If

        Catch ex As Exception
            KryptonMessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub PrintDocument1_BeginPrint(sender As Object, e As PrintEventArgs) Handles PrintDocument1.BeginPrint
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        ' checkPrint is reset to 0 at the start of every run, including each preview, so every run
        ' starts from the same value.
        checkPrint = 0
    End Sub


End Class
