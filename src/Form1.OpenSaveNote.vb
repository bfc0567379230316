' Opens, saves and creates rich-text notes stored as SharePath\group\file, and drives the sliding
' options panel and the editor's clipboard, undo and bold buttons. Skupina_Poznámka holds the
' group and file name of the current note. otevřeno_uloženo(0) says the note has a file, and
' otevřeno_uloženo(1) says the editor has no unsaved changes; any text change clears it. Selecting
' a note in the tree first saves a changed note through UložitPoznámku, then otevřítPoznámku loads
' the new one, while KryptonButton4_Click writes the editor's content to a new file. iniCO keeps
' one section per window, keyed by COlabel, whose "co" value names the note shown there, and
' zavírání records whether the last save allows closing.
Imports System.Net.Mail
Imports Ionic.Zip
Imports System.Runtime.InteropServices.Marshal
Imports System.Drawing.Printing
Imports System.Threading
Imports ComponentFactory.Krypton.Toolkit


Partial Public Class Form1
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'POZNÁMKA ZOBRAZENÁ V EDITORU:
    Public Sub otevřítPoznámku()
        ' When logging is on, the method name is written to logIni under today's date, keyed by
        ' the time with milliseconds. The 3 ms pause makes the next entry's key a later
        ' millisecond. The same pattern opens and closes every handler in this file.
        If Log = True Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        ' A note that the caller's save left unsaved (a new one to be named, or a failed write)
        ' stays open under its own names.
        If otevřeno_uloženo(1) = False Then Skupina_Poznámka = If(otevřeno_uloženo(0), Split(panPoznámka.Text, " \ "), New String(1) {}) : Exit Sub

        ' Each iniCO section belongs to one window. A section other than this window's COlabel
        ' whose "co" value equals "group-file" means the note is already open elsewhere. Example:
        ' group Work and file a.rtf give Work-a.rtf.
        For y = 0 To iniCO.GetSectionNames.Count - 1
            If iniCO.ReadString(iniCO.GetSectionNames(y), "co", Nothing) = Skupina_Poznámka(0) & "-" & Skupina_Poznámka(1) And Not iniCO.GetSectionNames(y) = CStr(COlabel) Then
                If KryptonMessageBox.Show("Otevíraná poznámka je již otevřena v jiném okně programu Gold! MyMemory." & vbCrLf & "Chcete poznámku přesto otevřít?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                    ' Yes removes the other window's entry and stops at the first match; No aborts
                    ' opening, so the current note stays loaded under its own names.
                    iniCO.DeleteSection(iniCO.GetSectionNames(y))
                    ' The loop ends right after the deletion, so no later index is read from the
                    ' changed section list.
                    Exit For
                Else
                    ' If a note is loaded (flag 0 set), its names are rebuilt by splitting the
                    ' panel title "group \ file". Otherwise a fresh two-slot array is used.
                    Skupina_Poznámka = If(otevřeno_uloženo(0), Split(panPoznámka.Text, " \ "), New String(1) {})
                    Exit Sub
                End If
            End If
        Next

        Try
            ' Skupina_Poznámka(1) already carries the ".rtf" extension. A failed load leaves the
            ' flags, iniCO and the title unchanged, and the names go back to the loaded note.
            rtbox.LoadFile(SharePath & "\" & Skupina_Poznámka(0) & "\" & Skupina_Poznámka(1), RichTextBoxStreamType.RichText)
            ' Both flags are set only after LoadFile, since replacing the text raises TextChanged,
            ' which clears flag 1.
            otevřeno_uloženo(0) = True
            otevřeno_uloženo(1) = True

            'aktualizace ini v oknech za další poznámku
            iniCO.Write(COlabel, "co", Skupina_Poznámka(0) & "-" & Skupina_Poznámka(1))
            ' The " \ " separator in the title is what the restore steps split on.
            panPoznámka.Text = Skupina_Poznámka(0) & " \ " & Skupina_Poznámka(1)
        Catch ex As Exception
            Skupina_Poznámka = If(otevřeno_uloženo(0), Split(panPoznámka.Text, " \ "), New String(1) {})
        End Try
        ' The options panel collapses after every open attempt that gets this far, a failed load
        ' included.
        ZobrazitPanelMožností(False)

        ' A note pinned to one of the ten jump-list slots takes that slot button's second back
        ' colour. The ini stores "group\file", so the title's " \ " is narrowed to "\" for the
        ' comparison. The first matching slot wins, and unpinned notes get white. Example: title
        ' "Work \ a.rtf" matches Item3Name "Work\a.rtf".
        If ini.ReadString("JumpList", "Item1Name", "-") = panPoznámka.Text.Replace(" \ ", "\") Then
            panPoznámka.StateCommon.Back.Color1 = chbtnPřipíchnuté1.StateCommon.Back.Color2
        ElseIf ini.ReadString("JumpList", "Item2Name", "-") = panPoznámka.Text.Replace(" \ ", "\") Then
            panPoznámka.StateCommon.Back.Color1 = chbtnPřipíchnuté2.StateCommon.Back.Color2
        ElseIf ini.ReadString("JumpList", "Item3Name", "-") = panPoznámka.Text.Replace(" \ ", "\") Then
            panPoznámka.StateCommon.Back.Color1 = chbtnPřipíchnuté3.StateCommon.Back.Color2
        ElseIf ini.ReadString("JumpList", "Item4Name", "-") = panPoznámka.Text.Replace(" \ ", "\") Then
            panPoznámka.StateCommon.Back.Color1 = chbtnPřipíchnuté4.StateCommon.Back.Color2
        ElseIf ini.ReadString("JumpList", "Item5Name", "-") = panPoznámka.Text.Replace(" \ ", "\") Then
            panPoznámka.StateCommon.Back.Color1 = chbtnPřipíchnuté5.StateCommon.Back.Color2
        ElseIf ini.ReadString("JumpList", "Item6Name", "-") = panPoznámka.Text.Replace(" \ ", "\") Then
            panPoznámka.StateCommon.Back.Color1 = chbtnPřipíchnuté6.StateCommon.Back.Color2
        ElseIf ini.ReadString("JumpList", "Item7Name", "-") = panPoznámka.Text.Replace(" \ ", "\") Then
            panPoznámka.StateCommon.Back.Color1 = chbtnPřipíchnuté7.StateCommon.Back.Color2
        ElseIf ini.ReadString("JumpList", "Item8Name", "-") = panPoznámka.Text.Replace(" \ ", "\") Then
            panPoznámka.StateCommon.Back.Color1 = chbtnPřipíchnuté8.StateCommon.Back.Color2
        ElseIf ini.ReadString("JumpList", "Item9Name", "-") = panPoznámka.Text.Replace(" \ ", "\") Then
            panPoznámka.StateCommon.Back.Color1 = chbtnPřipíchnuté9.StateCommon.Back.Color2
        ElseIf ini.ReadString("JumpList", "Item10Name", "-") = panPoznámka.Text.Replace(" \ ", "\") Then
            panPoznámka.StateCommon.Back.Color1 = chbtnPřipíchnuté10.StateCommon.Back.Color2
        Else
            panPoznámka.StateCommon.Back.Color1 = Color.White
        End If

        Me.Refresh()
        ' The caret goes to the start with nothing selected, and the editor takes focus for
        ' typing.
        rtbox.Select(0, 0)
        rtbox.Focus()

        ' Runs on every path that reaches this point, a failed load included.
        LoadAudioTracks()

        If Log = True Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
    End Sub

    ''' <summary>
    ''' Saves the current note to its file, or, for a note without a file, asks whether to save it.
    ''' Sets zavírání and, when vyčistitList is set, afterwards resets the editor to a blank new
    ''' note.
    ''' </summary>
    Public Sub UložitPoznámku()
        If Log = True Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If

        Try
            ' The group folder is created first so the write can go into it. An error here is
            ' ignored and shows up, if at all, as a failed SaveFile.
            My.Computer.FileSystem.CreateDirectory(SharePath & "\" & Skupina_Poznámka(0))
        Catch ex As Exception
        End Try

        If otevřeno_uloženo(0) = True Then
            Try
                ' If the write fails, the user is told, the no-changes flag stays False, the note
                ' still counts as edited and the window does not close.
                rtbox.SaveFile(SharePath & "\" & Skupina_Poznámka(0) & "\" & Skupina_Poznámka(1), RichTextBoxStreamType.RichText)
                otevřeno_uloženo(1) = True
            Catch ex As Exception
                KryptonMessageBox.Show("Chyba při ukládání: " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                zavírání = False
                Exit Sub
            End Try
        Else
            ' An empty new note has nothing to save, so it counts as saved and closing is allowed.
            If rtbox.Text.Length = 0 Then
                zavírání = True
                otevřeno_uloženo(1) = True
            Else
                If KryptonMessageBox.Show("Máte novou neuloženou poznámku. Chcete ji uložit?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                    ' Yes does not save here. It switches to the first tab page and opens the
                    ' options panel on its page with index 2.
                    XtraTabControl1.SelectedTabPageIndex = 0
                    Me.Refresh()
                    tabMožnosti.SelectedTabPageIndex = 2
                    ZobrazitPanelMožností(True)

                    ' The method returns with both flags unchanged, so the note stays new and
                    ' unsaved, and the vyčistitList step below is skipped.
                    zavírání = False '= Nepokud se bude aplikace zavírat dovolí zavřít.
                    If zavírání = False Then
                        Exit Sub
                    End If
                    Exit Sub
                Else
                    ' No discards the text. Clearing raises TextChanged, so flag 1 must be set
                    ' True after it, not before. zavírání keeps whatever value it had.
                    rtbox.Text = ""
                    otevřeno_uloženo(0) = False
                    otevřeno_uloženo(1) = True
                End If
            End If
        End If

        ' vyčistitList is set by KryptonButton4_Click. Once the save above has finished, the
        ' editor is emptied and titled as a new note, and the flag is cleared, so this happens
        ' once. Flag 1 is again set after the clearing.
        If vyčistitList = True Then
            rtbox.Text = ""
            otevřeno_uloženo(0) = False
            otevřeno_uloženo(1) = True
            vyčistitList = False
            panPoznámka.Text = "Nová poznámka"
        End If

        If Log = True Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
    End Sub

    'PANEL MOŽNOSTÍ:
    Public Sub ZobrazitPanelMožností(ByVal Zobrazit As Boolean)
        If Log = True Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        ' The expanded width is 228 and the collapsed width 39; only the width changes, and the
        ' height is kept. With setGraphicsEffects, four intermediate widths are shown first, each
        ' followed by Refresh so each step is painted before the next.
        If Zobrazit = True Then
            'pomalá animace "slideBar":
            If setGraphicsEffects Then
                tabMožnosti.Size = New System.Drawing.Size(39, tabMožnosti.Size.Height)
                Me.Refresh()
                tabMožnosti.Size = New System.Drawing.Size(115, tabMožnosti.Size.Height)
                Me.Refresh()
                tabMožnosti.Size = New System.Drawing.Size(172, tabMožnosti.Size.Height)
                Me.Refresh()
                tabMožnosti.Size = New System.Drawing.Size(210, tabMožnosti.Size.Height)
                Me.Refresh()
            End If
            tabMožnosti.Size = New System.Drawing.Size(228, tabMožnosti.Size.Height)
        Else
            If setGraphicsEffects Then
                tabMožnosti.Size = New System.Drawing.Size(228, tabMožnosti.Size.Height)
                Me.Refresh()
                tabMožnosti.Size = New System.Drawing.Size(153, tabMožnosti.Size.Height)
                Me.Refresh()
                tabMožnosti.Size = New System.Drawing.Size(96, tabMožnosti.Size.Height)
                Me.Refresh()
                tabMožnosti.Size = New System.Drawing.Size(58, tabMožnosti.Size.Height)
                Me.Refresh()
            End If
            tabMožnosti.Size = New System.Drawing.Size(39, tabMožnosti.Size.Height)
        End If
    End Sub

    Private Sub rtbox_TextChanged(sender As Object, e As EventArgs) Handles rtbox.TextChanged
        If Log = True Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        ' Text set by code also lands here, so code that clears or loads the editor sets flag 1
        ' back to True afterwards.
        otevřeno_uloženo(1) = False
    End Sub

    Private Sub treePoznámky_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles treePoznámky.AfterSelect
        If Log = True Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If

        ' A top-level node is a group: its FullPath contains no "\" plus its Text, so the replace
        ' changes nothing and the selection is dropped. Example: group "Work" stays "Work", while
        ' note "Work\a.rtf" becomes "Work", which differs.
        If treePoznámky.SelectedNode.FullPath.Replace("\" & treePoznámky.SelectedNode.Text, "") = treePoznámky.SelectedNode.FullPath Then
            treePoznámky.SelectedNode = Nothing
        Else
            'vytvoření proměnné
            If otevřeno_uloženo(1) = False Then
                ' An unsaved note is saved before the names are overwritten, because
                ' UložitPoznámku writes to the file named by Skupina_Poznámka.
                UložitPoznámku()
            End If
            ' The group is the path with the node text removed, and the node text is used as the
            ' file name as it stands.
            Skupina_Poznámka(0) = treePoznámky.SelectedNode.FullPath.Replace("\" & treePoznámky.SelectedNode.Text, "")
            Skupina_Poznámka(1) = treePoznámky.SelectedNode.Text
            otevřítPoznámku()
        End If
    End Sub

    Private Sub KryptonButton4_Click(sender As Object, e As EventArgs) Handles KryptonButton4.Click
        If Log = True Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If

        ' Both names must be non-empty, and group\name.rtf must not exist yet. The ".rtf"
        ' extension is added to txtPoznámka's text.
        If cbSlupina.Text = "" Or txtPoznámka.Text = "" Then
            KryptonMessageBox.Show("Název skupiny či poznámky nesmí být prázdný", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        ElseIf My.Computer.FileSystem.FileExists(SharePath & "\" & cbSlupina.Text & "\" & txtPoznámka.Text & ".rtf") Then
            KryptonMessageBox.Show("Poznámka s tímto názvem již existuje, zadejte prosím jiný", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            Skupina_Poznámka(0) = cbSlupina.Text
            Skupina_Poznámka(1) = txtPoznámka.Text & ".rtf"

            ' This flag makes the next UložitPoznámku empty the editor after its save. It is set
            ' before the write below, so it stays set if that write fails.
            vyčistitList = True

            Try
                My.Computer.FileSystem.CreateDirectory(SharePath & "\" & Skupina_Poznámka(0))
            Catch ex As Exception
            End Try

            Try
                ' The new file takes whatever the editor holds now, and the menu is rebuilt only
                ' if that write succeeds; a failed write is reported and the note stays new.
                rtbox.SaveFile(SharePath & "\" & Skupina_Poznámka(0) & "\" & Skupina_Poznámka(1), RichTextBoxStreamType.RichText)
                SestaveníMenu()
            Catch ex As Exception
                KryptonMessageBox.Show("Chyba při ukládání: " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try

            ' The flags are set only after SaveFile succeeds, so the new note counts as named and
            ' saved.
            otevřeno_uloženo(0) = True
            otevřeno_uloženo(1) = True

            ' The title and colour are set directly rather than through otevřítPoznámku. The input
            ' boxes are then cleared for the next new note.
            panPoznámka.Text = Skupina_Poznámka(0) & " \ " & Skupina_Poznámka(1)
            panPoznámka.StateCommon.Back.Color1 = Color.White
            ZobrazitPanelMožností(False)
            cbSlupina.Text = ""
            txtPoznámka.Text = ""
        End If
    End Sub

    Private Sub tabMožnosti_Click(sender As Object, e As EventArgs) Handles tabMožnosti.Click
        If Log = True Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        ' A width under 45 means the panel is collapsed (39 wide), so a click expands it, and a
        ' click on the open panel does nothing.
        If tabMožnosti.Size.Width < 45 Then
            ZobrazitPanelMožností(True)
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' ButtonSpecAny2, ButtonSpecAny3 and ButtonSpecAny5 each collapse the options panel.
    ''' </summary>
    Private Sub ButtonSpecAny2_Click(sender As Object, e As EventArgs) Handles ButtonSpecAny2.Click
        If Log = True Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        ZobrazitPanelMožností(False)
    End Sub

    Private Sub ButtonSpecAny3_Click(sender As Object, e As EventArgs) Handles ButtonSpecAny3.Click
        If Log = True Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        ZobrazitPanelMožností(False)
    End Sub

    Private Sub ButtonSpecAny5_Click(sender As Object, e As EventArgs) Handles ButtonSpecAny5.Click
        If Log = True Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        ZobrazitPanelMožností(False)
    End Sub

    Private Sub btnPaste_Click(sender As Object, e As EventArgs) Handles btnPaste.Click, cmiVložit.Click
        If Log = True Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        ' Errors from paste, copy or cut are swallowed, so a failed clipboard action leaves the
        ' editor as it was without a message.
        Try
            rtbox.Paste()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnCopy_Click(sender As Object, e As EventArgs) Handles btnCopy.Click, cmiKopírovat.Click
        If Log = True Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        Try
            rtbox.Copy()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnCut_Click(sender As Object, e As EventArgs) Handles btnCut.Click, cmivyjmout.Click
        If Log = True Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        Try
            rtbox.Cut()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Undo and Redo act on the editor's own history and, unlike the clipboard actions, are not
    ''' wrapped in Try.
    ''' </summary>
    Private Sub btnUndo_Click(sender As Object, e As EventArgs) Handles btnUndo.Click
        If Log = True Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        rtbox.Undo()
    End Sub

    Private Sub btnRedo_Click(sender As Object, e As EventArgs) Handles btnRedo.Click
        If Log = True Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        rtbox.Redo()
    End Sub

    Private Sub btnBold_Click(sender As Object, e As EventArgs) Handles btnBold.Click
        If Log = True Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        ' When aktivováno is 0, the button is unchecked again and NeaktivovánoZobrazitStav runs
        ' instead of any font change.
        If aktivováno = 0 Then
            btnBold.Checked = False
            NeaktivovánoZobrazitStav()
            Exit Sub
        End If

        Try
            ' SelectionFont is Nothing when the selection spans several fonts, and then nothing
            ' changes. Example: a Bold|Italic selection with the button checked becomes Italic;
            ' Italic with it checked becomes Italic|Bold; a non-bold selection with it unchecked
            ' keeps its style.
            If rtbox.SelectionFont IsNot Nothing Then
                Dim currentFont As System.Drawing.Font = rtbox.SelectionFont
                ' newFontStyle keeps the selection's other styles, and bold is added only when the
                ' selection is not bold and the button is checked.
                Dim newFontStyle As System.Drawing.FontStyle = currentFont.Style And Not System.Drawing.FontStyle.Bold
                If rtbox.SelectionFont.Bold = False And btnBold.Checked = True Then
                    newFontStyle = newFontStyle Or System.Drawing.FontStyle.Bold
                End If
                rtbox.SelectionFont = New Font(currentFont.FontFamily, currentFont.Size, newFontStyle)
            End If
        Catch
        End Try

        ' Focus returns to the editor so typing continues after the click.
        rtbox.Focus()
    End Sub
End Class
