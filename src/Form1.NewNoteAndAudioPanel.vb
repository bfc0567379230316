Imports System.Reflection
Imports System.Drawing.Printing
Imports ComponentFactory.Krypton.Toolkit

Partial Public Class Form1
    Inherits KryptonForm
    Implements IComparer

    ''' <summary>
    ''' Orders two items by their text.
    ''' </summary>
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Return String.Compare(CStr(x), CStr(y))
    End Function

    ''' <summary>
    ''' Fills the style list with the sections of styles.ini, one section a style.
    ''' </summary>
    Public Sub SestaveníStylů()
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        lbStyly.Items.Clear()
        For Each styl As String In iniStyles.GetSectionNames
            lbStyly.Items.Add(styl)
        Next
    End Sub

    Private Sub KryptonButton26_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton26.Click
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        ' During Load the note from the command line is not loaded yet, so there is nothing to save.
        If Me.Load = False Then
            vyčistitList = True
            UložitPoznámku()
            ' A new note that the user wants to keep stays open in the save panel to be named.
            If vyčistitList Then Exit Sub
        End If
        rtbox.Text = ""
        Skupina_Poznámka(0) = Nothing
        Skupina_Poznámka(1) = Nothing
        otevřeno_uloženo(0) = False
        otevřeno_uloženo(1) = True
        panPoznámka.Text = "Nová poznámka"
        panPoznámka.StateCommon.Back.Color1 = Color.White
        iniCO.DeleteSection(COlabel)
        LoadAudioTracks()
    End Sub

    Private Sub KryptonButton19_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton19.Click
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        XtraTabControl1.SelectedTabPageIndex = 2
    End Sub

    Private Sub ContextMenuStrip1_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        ' The editor's menu is the Krypton one; the empty strip only tells when to show it.
        e.Cancel = True
        KryptonContextMenu3.Show(rtbox, Cursor.Position)
    End Sub

    Private Sub PrintDocument1_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        ' Each page starts where the last one stopped; BeginPrint sets checkPrint back to 0.
        checkPrint = rtbox.Print(checkPrint, rtbox.TextLength, e)
        e.HasMorePages = checkPrint < rtbox.TextLength
    End Sub

    Private Sub chbtnAudio_Click(sender As System.Object, e As System.EventArgs) Handles chbtnAudio.Click
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        ' Opening the audio panel closes the style panel.
        If chbtnAudio.Checked Then
            panAudioTack.Visible = True
            chbtnStylPísma.Checked = False
            bgStyl.Visible = False
        Else
            panAudioTack.Visible = False
        End If
    End Sub

    Private Sub ButtonSpecHeaderGroup4_Click(sender As System.Object, e As System.EventArgs) Handles ButtonSpecHeaderGroup4.Click
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        chbtnAudio.Checked = False
        panAudioTack.Visible = False
    End Sub

    Private Sub btnAudioDel_Click(sender As System.Object, e As System.EventArgs) Handles btnAudioDel.Click
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        If cbAudio.SelectedIndex = -1 Then Exit Sub
        ' The tracks that stay are written again under keys 0, 1, 2 … in their order.
        Dim sekce As String = "AudioTracks_" & Skupina_Poznámka(0) & "_" & Skupina_Poznámka(1)
        Dim zbývající As New ArrayList(cbAudio.Items)
        zbývající.RemoveAt(cbAudio.SelectedIndex)
        ini.DeleteSection(sekce)
        For i As Integer = 0 To zbývající.Count - 1
            ini.Write(sekce, i, zbývající(i))
        Next
        LoadAudioTracks()
        chbtnAudio.Checked = True
        panAudioTack.Visible = True
    End Sub

    Private Sub KryptonButton40_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton40.Click
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        ' Moves on 15 seconds and resumes playback with the timer running.
        AxWindowsMediaPlayer1.controls.currentPosition += 15
        AxWindowsMediaPlayer1.controls.play()
        timPlayer.Enabled = True
    End Sub

    Private Sub KryptonButton43_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton43.Click
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        If cbAudio.SelectedIndex > 0 Then cbAudio.SelectedIndex -= 1
    End Sub

    Private Sub KryptonButton42_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton42.Click
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        If cbAudio.SelectedIndex < cbAudio.Items.Count - 1 Then cbAudio.SelectedIndex += 1
    End Sub

    Private Sub KryptonButton44_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton44.Click
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        ' The mark is in whole seconds and cannot pass the end of the track bar.
        tbAudioTack.Value = Math.Min(tbAudioTack.Maximum, Int(AxWindowsMediaPlayer1.controls.currentPosition))
    End Sub

End Class
