' Manages the form's saved text styles and the per-user data folder. Each style is an INI section
' named after the style, holding bold, italic, underline, three alignment flags, an ARGB colour, a
' size and a font. Saving a style writes that section and rebuilds the list through
' SestaveníStylů. Picking a style replays its values into the editor controls and their click
' handlers. The style panel is refused while aktivováno is 0, and NeaktivovánoZobrazitStav then
' shows the status panel instead. The data-location buttons move the current data folder into a
' new one, store its path under DataPath keyed by the Windows user name, and end the program so
' the new location is used on the next start.
Imports System.Data.OleDb
Imports ComponentFactory.Krypton.Toolkit
Imports System.IO
Imports DevExpress.XtraEditors.Controls
Imports System.Threading
Partial Public Class Form1
    Inherits KryptonForm
    Implements IComparer
#Region "Tlačítka - nabídka"

    ''' <summary>
    ''' Saves the editor's current formatting as a style named by tbStyleNew, overwriting any
    ''' section of that name after the user confirms.
    ''' </summary>
    Private Sub ButtonSpecAny7_Click(sender As System.Object, e As System.EventArgs) Handles ButtonSpecAny7.Click
        ' Every handler here begins with this logging block: the date is the INI section, the time
        ' plus milliseconds is the key and the method name is the value. The 3 ms pause keeps the
        ' next entry from getting the same millisecond key.
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        ' A stored Size other than the default 1 is taken to mean the section already exists;
        ' answering No leaves the file untouched.
        If iniStyles.ReadInteger(tbStyleNew.Text, "Size", 1) <> 1 Then
            If KryptonMessageBox.Show("Styl s tímto názvem již existuje. Přepsat?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        End If
        iniStyles.Write(tbStyleNew.Text, "Bold", btnBold.Checked)
        iniStyles.Write(tbStyleNew.Text, "Italic", btnItalic.Checked)
        iniStyles.Write(tbStyleNew.Text, "Underline", btnUnderline.Checked)
        iniStyles.Write(tbStyleNew.Text, "JuL", btnLeft.Checked)
        iniStyles.Write(tbStyleNew.Text, "JuR", btnRight.Checked)
        iniStyles.Write(tbStyleNew.Text, "JuC", btnCenter.Checked)
        ' Colour is stored as a signed ARGB integer, which the reading code turns back with
        ' Color.FromArgb.
        iniStyles.Write(tbStyleNew.Text, "Color", btnColor.SelectedColor.ToArgb)
        iniStyles.Write(tbStyleNew.Text, "Size", cbSize.Text)
        iniStyles.Write(tbStyleNew.Text, "Font", cbFont.SelectedItem)
        ' The list is rebuilt after writing so the new or overwritten style appears at once, and
        ' the name box is then cleared for the next entry.
        SestaveníStylů()
        tbStyleNew.Text = ""
    End Sub

    ''' <summary>
    ''' Deletes the selected style's whole INI section, clears the preview label and rebuilds the
    ''' list.
    ''' </summary>
    Private Sub KryptonButton3_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton3.Click
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        If lbStyly.SelectedIndex = -1 Then
            KryptonMessageBox.Show("Nejprve vyberte styl, který chcete smazat", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' Any exception from the delete or the rebuild is swallowed, so a failure shows no message
        ' and the list may keep the old entry.
        Try : iniStyles.DeleteSection(lbStyly.SelectedItem) : lblNáhledstylu.Text = "" : SestaveníStylů() : Catch ex As Exception : End Try
    End Sub

    ''' <summary>
    ''' The header close button unchecks the toggle as well as hiding the panel, so both stay in
    ''' step.
    ''' </summary>
    Private Sub ButtonSpecHeaderGroup2_Click(sender As System.Object, e As System.EventArgs) Handles ButtonSpecHeaderGroup2.Click
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        chbtnStylPísma.Checked = False
        bgStyl.Visible = False
    End Sub

    ''' <summary>
    ''' Shows or hides the style panel to match the toggle button, but only when aktivováno is not
    ''' 0.
    ''' </summary>
    Private Sub chbtnStylPísma_Click(sender As System.Object, e As System.EventArgs) Handles chbtnStylPísma.Click
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        ' While not activated, the toggle is forced back off and the panel hidden, whatever the
        ' user clicked.
        If aktivováno = 0 Then
            NeaktivovánoZobrazitStav()
            chbtnStylPísma.Checked = False
            bgStyl.Visible = False
            Exit Sub
        End If
        ' Opening the style panel closes the audio panel and unchecks its toggle, so at most one
        ' of the two is open.
        If chbtnStylPísma.Checked Then
            bgStyl.Visible = True
            chbtnAudio.Checked = False
            panAudioTack.Visible = False
        Else
            bgStyl.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Closes the options panel and jumps to tab page index 3.
    ''' </summary>
    Private Sub KryptonButton27_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton27.Click
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        ZobrazitPanelMožností(False)
        XtraTabControl1.SelectedTabPageIndex = 3
        ' The page-change handler is called directly so its code runs even when page 3 was already
        ' selected and no change event would fire.
        XtraTabControl1_SelectedPageChanged(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Tells the user that the action needs activation and animates the status panel. It does
    ''' nothing when aktivováno is not 0.
    ''' </summary>
    Sub NeaktivovánoZobrazitStav()
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        If aktivováno = 0 Then
            ' vyvoláníNeaktivace is True only while the panel is being rebuilt here and goes back
            ' to False before the message box appears.
            vyvoláníNeaktivace = True
            panStavProgramu.Visible = False
            ' Each slide is refilled with a loading image first and a result image second. The
            ' timer's single tick then slides each control from the loading image to the result.
            SlideAktualizace.Images.Clear()
            SlideAktivace.Images.Clear()
            SlideAktualizace.Images.Add(My.Resources.Gen_load_2)
            SlideAktivace.Images.Add(My.Resources.Gen_load_2)
            ' Aktualizovat 1 gives the failure image and 0 the success image. Any other value adds
            ' no second image to the update slide.
            If Aktualizovat = 1 Then
                SlideAktualizace.Images.Add(My.Resources.Gen_ko_2)
            ElseIf Aktualizovat = 0 Then
                SlideAktualizace.Images.Add(My.Resources.Gen_ok_2)
            End If
            SlideAktivace.Images.Add(My.Resources.Gen_ko_2)
            timNeaktivováno.Enabled = True
            Me.Refresh()
            ' The panel is hidden during the image swap and refresh, then shown with the loading
            ' frame before the timer fires.
            panStavProgramu.Visible = True
            vyvoláníNeaktivace = False
            KryptonMessageBox.Show("Tuto akci lze použít pouze u aktivované verze." & ControlChars.NewLine & "Zvolte ""Vyřešit objevené problémy"" a aktivujte zdarma tento program.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

#End Region

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs)
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        ' Index -1 leaves no tab page selected.
        XtraTabControl1.SelectedTabPageIndex = -1
    End Sub

    ''' <summary>
    ''' Loads the chosen style into the editor. Each value is set on its control and then the
    ''' control's own handler is called with Nothing arguments, so the preview changes exactly as if
    ''' the user had clicked.
    ''' </summary>
    Private Sub lbStyly_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lbStyly.SelectedIndexChanged
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        ' The reset to -1 at the end raises this event again, and this guard ends that second
        ' call.
        If lbStyly.SelectedIndex = -1 Then Exit Sub
        ' A missing colour reads as "-1", which becomes ARGB -1, all bits set, which is opaque
        ' white.
        btnColor.SelectedColor = Color.FromArgb(iniStyles.ReadString(lbStyly.SelectedItem, "Color", "-1"))
        změnabarvy = True
        btnColor_SelectedColorChanged(Nothing, Nothing)
        ' Size falls back to 9 when the key is missing.
        cbSize.Text = iniStyles.ReadInteger(lbStyly.SelectedItem, "Size", 9)
        cbSize_SelectedIndexChanged(Nothing, Nothing)
        ' "not/95" marks a missing Font key, and in that case the current font is left as it is.
        If iniStyles.ReadString(lbStyly.SelectedItem, "Font", "not/95") <> "not/95" Then
            změnaFontu = True
            cbFont.Text = iniStyles.ReadString(lbStyly.SelectedItem, "Font", "not/95")
            cbFont_SelectedIndexChanged(Nothing, Nothing)
        End If
        ' Only stored "True" values are applied. A "False" value does not uncheck a button that is
        ' already on, so formatting from before the pick can remain.
        If iniStyles.ReadString(lbStyly.SelectedItem, "Bold", "False") = "True" Then
            btnBold.Checked = True
            btnBold_Click(Nothing, Nothing)
        End If
        If iniStyles.ReadString(lbStyly.SelectedItem, "Italic", "False") = "True" Then
            btnItalic.Checked = True
            btnItalic_Click(Nothing, Nothing)
        End If
        If iniStyles.ReadString(lbStyly.SelectedItem, "Underline", "False") = "True" Then
            btnUnderline.Checked = True
            btnUnderline_Click(Nothing, Nothing)
        End If
        If iniStyles.ReadString(lbStyly.SelectedItem, "JuL", "False") = "True" Then
            btnLeft.Checked = True
            btnLeft_Click(Nothing, Nothing)
        End If
        If iniStyles.ReadString(lbStyly.SelectedItem, "JuR", "False") = "True" Then
            btnRight.Checked = True
            btnRight_Click(Nothing, Nothing)
        End If
        If iniStyles.ReadString(lbStyly.SelectedItem, "JuC", "False") = "True" Then
            btnCenter.Checked = True
            btnCenter_Click(Nothing, Nothing)
        End If
        ' Clearing the selection lets the same style be picked again and raise the event once
        ' more.
        lbStyly.SelectedIndex = -1
    End Sub

    Private Sub bgStyl_VisibleChanged(sender As System.Object, e As System.EventArgs) Handles bgStyl.VisibleChanged

    End Sub

    ''' <summary>
    ''' One-shot timer: it turns itself off on the first tick and moves both slides to their result
    ''' images.
    ''' </summary>
    Private Sub timNeaktivováno_Tick(sender As System.Object, e As System.EventArgs) Handles timNeaktivováno.Tick
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        timNeaktivováno.Enabled = False
        SlideAktualizace.SlideNext()
        SlideAktivace.SlideNext()
    End Sub

    ''' <summary>
    ''' Toggles the pin. Vertical means the style panel is docked to the right edge, and horizontal
    ''' means it is undocked with Dock None.
    ''' </summary>
    Private Sub ButtonSpecHeaderGroup1_Click(sender As System.Object, e As System.EventArgs) Handles ButtonSpecHeaderGroup1.Click
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        If ButtonSpecHeaderGroup1.Type = PaletteButtonSpecStyle.PinVertical Then
            ButtonSpecHeaderGroup1.Type = PaletteButtonSpecStyle.PinHorizontal
            bgStyl.Dock = DockStyle.None
        Else
            ButtonSpecHeaderGroup1.Type = PaletteButtonSpecStyle.PinVertical
            bgStyl.Dock = DockStyle.Right
        End If
    End Sub

    Private Sub KryptonLinkLabel2_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonLinkLabel2.LinkClicked
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        ' Shows only a message saying that jump lists need Windows 7 or 8.
        KryptonMessageBox.Show("Jumplist je podporován pouze systémem Windows 7 a 8", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Sub

    Private Sub lblAktualPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAktualPath.Click
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        ' Shows the full current data path in a message box, which is useful when the label text
        ' is cut off.
        KryptonMessageBox.Show(lblAktualPath.Text, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub KryptonButton31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton31.Click
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        ' The chosen folder only fills tbNewPath; nothing is moved until a move button is clicked.
        If FolderBrowserDialog1.ShowDialog = DialogResult.OK Then tbNewPath.Text = FolderBrowserDialog1.SelectedPath
    End Sub

    ''' <summary>
    ''' Moves the data folder to the new location, saves the path and restarts the application.
    ''' </summary>
    Private Sub KryptonButton32_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton32.Click
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        Dim result As String
        ' For the default option the target is the application folder plus the user name. Creation
        ' errors are ignored because the existence check below catches a folder that could not be
        ' made.
        If rbVýchozí.Checked Then
            tbNewPath.Text = My.Application.Info.DirectoryPath & "\" & My.User.Name
            Try : My.Computer.FileSystem.CreateDirectory(My.Application.Info.DirectoryPath & "\" & My.User.Name) : Catch ex As Exception : End Try
        End If
        Dim NewPath As String = tbNewPath.Text
        Dim doit As Boolean = True, move As Boolean = True
        ' The two paths are compared as exact strings, so a path that differs only in case or a
        ' trailing backslash counts as different.
        If lblAktualPath.Text = NewPath Then KryptonMessageBox.Show("Aktuálně používané umístění je shodné s novým. Zadejte prosím jiné", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation) : doit = False
        If doit And Not My.Computer.FileSystem.DirectoryExists(tbNewPath.Text) Then KryptonMessageBox.Show("Zadaná složka neexistuje", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation) : doit = False
        If doit Then
            If move Then
                Try
                    ' MoveDirectory with overwrite True moves the whole current data folder into
                    ' the target, replacing files of the same name.
                    My.Computer.FileSystem.MoveDirectory(lblAktualPath.Text, tbNewPath.Text, True)
                    result = "OK"
                Catch ex As Exception
                    result = "Error"
                    KryptonMessageBox.Show("Přesun datových souborů selhal: " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Else
                result = "OK"
            End If
            If result = "OK" Then
                ini.Write("DataPath", My.User.Name, tbNewPath.Text)
                ' The path is read back from the INI file so the label shows what was actually
                ' stored. The default is the application folder.
                lblAktualPath.Text = ini.ReadString("DataPath", My.User.Name, My.Application.Info.DirectoryPath & "\")
                tbNewPath.Text = ""
                KryptonMessageBox.Show("Změna umístění uložena. Program musí být restartován", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' InternCommand is set to "Restart" before the application restarts.
                InternCommand = "Restart"
                Application.Restart()
            Else
                KryptonMessageBox.Show("Proces nebyl dokončen", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The default location is computed, so browsing is disabled; the move controls stay enabled.
    ''' </summary>
    Private Sub rbVýchozí_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbVýchozí.CheckedChanged
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        KryptonButton31.Enabled = False
        KryptonBorderEdge18.Enabled = True
        KryptonButton33.Enabled = True
        KryptonButton34.Enabled = True
    End Sub

    ''' <summary>
    ''' A custom location needs the browse button, so it is enabled along with the move controls.
    ''' </summary>
    Private Sub KryptonRadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonRadioButton2.CheckedChanged
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        KryptonButton31.Enabled = True
        KryptonBorderEdge18.Enabled = True
        KryptonButton33.Enabled = True
        KryptonButton34.Enabled = True
    End Sub

    ''' <summary>
    ''' Does the same move as KryptonButton32_Click but shows a wait cursor while moving and ends
    ''' with Application.Exit rather than Restart.
    ''' </summary>
    Private Sub KryptonButton33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton33.Click
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        Dim result As String
        If rbVýchozí.Checked Then
            tbNewPath.Text = My.Application.Info.DirectoryPath & "\" & My.User.Name
            Try : My.Computer.FileSystem.CreateDirectory(My.Application.Info.DirectoryPath & "\" & My.User.Name) : Catch ex As Exception : End Try
        End If
        Dim NewPath As String = tbNewPath.Text
        Dim doit As Boolean = True, move As Boolean = True
        If lblAktualPath.Text = NewPath Then KryptonMessageBox.Show("Aktuálně používané umístění je shodné s novým. Zadejte prosím jiné", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation) : doit = False
        If doit And Not My.Computer.FileSystem.DirectoryExists(tbNewPath.Text) Then KryptonMessageBox.Show("Zadaná složka neexistuje", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation) : doit = False
        If doit Then
            If move Then
                Try
                    ' The refresh paints the wait cursor before the move blocks the UI thread.
                    Me.Cursor = Cursors.WaitCursor
                    Me.Refresh()
                    My.Computer.FileSystem.MoveDirectory(lblAktualPath.Text, tbNewPath.Text, True)
                    result = "OK"
                Catch ex As Exception
                    result = "Error"
                    ' The cursor is reset in both the error path and the success path, because a
                    ' failed move skips the reset further down.
                    Me.Cursor = Cursors.Default
                    KryptonMessageBox.Show("Přesun datových souborů selhal: " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Else
                result = "OK"
            End If
            If result = "OK" Then
                ini.Write("DataPath", My.User.Name, tbNewPath.Text)
                lblAktualPath.Text = ini.ReadString("DataPath", My.User.Name, My.Application.Info.DirectoryPath & "\")
                tbNewPath.Text = ""
                Me.Cursor = Cursors.Default
                KryptonMessageBox.Show("Změna umístění uložena. Program musí být restartován", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                InternCommand = "Restart"
                ' If Exit throws, the tab pages are disabled so the old data location cannot be
                ' used until the program is started again.
                Try : Application.Exit() : Catch ex As Exception : XtraTabPage1.PageEnabled = False : XtraTabPage2.PageEnabled = False : XtraTabPage2.PageEnabled = False : XtraTabPage9.PageEnabled = False : End Try

            Else
                KryptonMessageBox.Show("Proces nebyl dokončen", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub
End Class
