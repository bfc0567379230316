' Code for part of the main form, covering four areas: choosing the data folder, saving the open
' rich-text note, setting a default font size, and playing audio tracks attached to a note.
' Settings go through ini, where DataPath is keyed by user name, Settings holds DefSize, and each
' note has an AudioTracks_group_note section with integer keys. Skupina_Poznámka(0) and (1) hold
' the current group and note names, and they pick both the note's file path and its audio section.
' Adding a track writes a key and then calls LoadAudioTracks, which rebuilds cbAudio and disables
' the player buttons until playback starts. The timer keeps the progress bar, the seek bar and the
' time label in step while a track plays.
Imports System.IO, Microsoft.WindowsAPICodePack.Shell
Imports System.Drawing.Printing, System.Drawing, System.ComponentModel, System.Text, System.Diagnostics, System.Threading

Imports ComponentFactory.Krypton.Toolkit
Imports DevExpress.Utils, DevExpress.Data, DevExpress.XtraEditors, DevExpress.XtraEditors.Controls

Partial Public Class Form1
    Inherits KryptonForm
    Implements System.Collections.IComparer

    ''' <summary>
    ''' Stores a new data folder for the current user and restarts the program. doit turns false at
    ''' the first failed check, so later checks and the save are skipped.
    ''' </summary>
    Private Sub KryptonButton34_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton34.Click
        ' Each handler here starts like this: when Log is set, logIni receives the date, the time
        ' with milliseconds and the method name. It then sleeps 3 ms on the UI thread, so every
        ' logged call takes a little longer.
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        Dim OK As String, Nový As String, doit As Boolean = True
        If rbVýchozí.Checked Then
            ' The default path ends in a backslash, the same form as the fallback passed to
            ' ReadString below.
            tbNewPath.Text = My.Application.Info.DirectoryPath & "\"
            Try
                ' Makes a folder for the user inside the program folder. Any error is ignored, so
                ' the path change still goes ahead.
                My.Computer.FileSystem.CreateDirectory(My.Application.Info.DirectoryPath & "\" & My.User.Name)
            Catch ex As Exception

            End Try
        End If
        Nový = tbNewPath.Text
        ' An exact string match, so the same folder written without the trailing backslash or in
        ' different letter case passes this check.
        If lblAktualPath.Text = Nový Then
            KryptonMessageBox.Show("Aktuálně používané umístění je shodné s novým. Zadejte prosím jiné", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            doit = False
        End If
        If doit And Not My.Computer.FileSystem.DirectoryExists(tbNewPath.Text) Then
            KryptonMessageBox.Show("Zadaná složka neexistuje", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            doit = False
        End If
        If doit Then
            OK = "OK"
            If OK = "OK" Then
                ini.Write("DataPath", My.User.Name, tbNewPath.Text)
                ' Reads the value back from ini so the label shows what was stored, falling back
                ' to the program folder.
                lblAktualPath.Text = ini.ReadString("DataPath", My.User.Name, My.Application.Info.DirectoryPath & "\")
                tbNewPath.Text = ""
                KryptonMessageBox.Show("Změna umístění uložena. Program musí být restartován", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Set before Application.Restart so that code reading InternCommand during the
                ' shutdown can treat it as a restart.
                InternCommand = "Restart"
                Try
                    Application.Restart()
                Catch ex As Exception
                    ' If the restart throws, these tab pages are disabled. The new path stays
                    ' saved in ini, but this session keeps running.
                    XtraTabPage3.PageEnabled = False
                    XtraTabPage9.PageEnabled = False
                    XtraTabPage1.PageEnabled = False
                    XtraTabPage1.PageEnabled = False
                End Try

            Else
                KryptonMessageBox.Show("Proces nebyl dokončen", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        End If

    End Sub
    Private Sub XtraTabPage2_SizeChanged(sender As System.Object, e As System.EventArgs) Handles XtraTabPage2.SizeChanged
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        ' Centres KryptonGroup7 inside Panel2, although the event comes from XtraTabPage2. The /
        ' operator gives a Double, which is rounded half to even when it becomes an Integer.
        ' Example: a panel 501 wide and a group 200 wide give 150.5, so the X position is 150. A
        ' group larger than the panel gets a negative offset.
        KryptonGroup7.Location = New Point((Panel2.Size.Width - KryptonGroup7.Size.Width) / 2, (Panel2.Size.Height - KryptonGroup7.Size.Height) / 2)

    End Sub
    Private Sub Panel3_SizeChanged(sender As System.Object, e As System.EventArgs) Handles Panel3.SizeChanged
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        ' Same centring rule as above, for KryptonGroup9 in Panel3.
        KryptonGroup9.Location = New Point((Panel3.Size.Width - KryptonGroup9.Size.Width) / 2, (Panel3.Size.Height - KryptonGroup9.Size.Height) / 2)
    End Sub
    Private Sub Panel4_SizeChanged(sender As System.Object, e As System.EventArgs) Handles Panel4.SizeChanged
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        ' Same centring rule, for Panel5 in Panel4.
        Panel5.Location = New Point((Panel4.Size.Width - Panel5.Size.Width) / 2, (Panel4.Size.Height - Panel5.Size.Height) / 2)
    End Sub

    Private Sub Panel6_SizeChanged(sender As System.Object, e As System.EventArgs) Handles Panel6.SizeChanged
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        ' Same centring rule, for KryptonGroup15 in Panel6.
        KryptonGroup15.Location = New Point((Panel6.Size.Width - KryptonGroup15.Size.Width) / 2, (Panel6.Size.Height - KryptonGroup15.Size.Height) / 2)
    End Sub

    Private Sub Panel7_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles Panel7.Paint
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        ' Runs on every repaint of Panel7, not only on resize, so Panel8 is centred again each
        ' time Panel7 paints.
        Panel8.Location = New Point((Panel7.Size.Width - Panel8.Size.Width) / 2, (Panel7.Size.Height - Panel8.Size.Height) / 2)
    End Sub

    Private Sub KryptonLinkLabel3_LinkClicked(sender As System.Object, e As System.EventArgs) Handles KryptonLinkLabel3.LinkClicked
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        KryptonMessageBox.Show("Více informací o automatickém ukládání naleznete v nápovědě.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Saves the editor content as RTF when the note already has a group and a note name. Otherwise
    ''' it prompts for those names, or returns silently while zavírání is set.
    ''' </summary>
    Private Sub KryptonButton28_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton28.Click
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        Try
            ' Creates the group folder first so that SaveFile has a parent directory. Any error is
            ' ignored, and a real problem shows up when the save fails.
            My.Computer.FileSystem.CreateDirectory(SharePath & "\" & Skupina_Poznámka(0))
        Catch ex As Exception

        End Try
        ' otevřeno_uloženo(0) means the note has names and a file path; otevřeno_uloženo(1) marks
        ' it as saved.
        If otevřeno_uloženo(0) Then
            Try
                ' The file path is SharePath\group\note, taken from Skupina_Poznámka(0) and (1). A
                ' failed save is reported and leaves otevřeno_uloženo(1) and the editor unchanged.
                rtbox.SaveFile(SharePath & "\" & Skupina_Poznámka(0) & "\" & Skupina_Poznámka(1), RichTextBoxStreamType.RichText)
                otevřeno_uloženo(1) = True
                KryptonMessageBox.Show("Uloženo", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch exc As Exception
                KryptonMessageBox.Show("Chyba při ukládání: " & exc.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try

        Else
            If zavírání Then Exit Sub
            KryptonMessageBox.Show("Při prvním ukládání nové poznámky zadejte níže potřebné údaje (název skupiny a poznámky)", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' This runs only after the save above succeeded. It returns the editor to the new-note
        ' state.
        If vyčistitList Then
            rtbox.Text = ""
            ' Setting flag 0 back to False sends the next save to the prompt branch again, until
            ' new names are given.
            otevřeno_uloženo(0) = False
            otevřeno_uloženo(1) = True
            vyčistitList = False
            panPoznámka.Text = "Nová poznámka"
        End If
    End Sub

    ''' <summary>
    ''' Asks for a default font size, stores it as Settings/DefSize and applies it to the current
    ''' selection in rtbox.
    ''' </summary>
    Private Sub KryptonButton29_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton29.Click
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        Dim ch, hold As Integer
        ' Falls back to 8 when DefSize has not been stored yet.
        hold = ini.ReadInteger("Settings", "DefSize", 8)
        Try
            ' The input text is converted to Integer on assignment. Text that is not a number
            ' throws, leaving ch at 0, which the range check then rejects. A fraction is rounded
            ' half to even, so "12.5" becomes 12.
            ch = KryptonInputBox.Show("Zadejte výchozí velikost písma v nových poznámkách." & vbNewLine & "Zadejte pouze číslo od 6 do 32", Me.Text, hold)
        Catch ex As Exception
            KryptonMessageBox.Show("Tuto hodnotu nelze použít", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Accepts 6 to 32 inclusive, which matches the range given in the prompt.
        If ch > 5 And ch < 33 Then
            ini.Write("Settings", "DefSize", ch)
            Try
                ' Changes only the size and keeps the current font family of rtbox.
                rtbox.SelectionFont = New Font(rtbox.Font.FontFamily, ch)
                KryptonMessageBox.Show("Změna uložena", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                KryptonMessageBox.Show("Změna nebyla uložena", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            KryptonMessageBox.Show("Změna nebyla uložena" & vbNewLine & "Zadejte pouze čísla od 6 do 32", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick a file and stores its full path in the current note's audio section, then
    ''' reloads the list and shows the audio panel.
    ''' </summary>
    Private Sub btnAudioAdd_Click(sender As System.Object, e As System.EventArgs) Handles btnAudioAdd.Click
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        Dim cesta As String
        Try
            If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            cesta = OpenFileDialog1.FileName
        Catch exc As Exception
            KryptonMessageBox.Show("Soubor nebyl přidán: " & exc.Message, cesta, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' The key is cbAudio.Items.Count. It is the next free key only while the stored keys run
        ' from 0 without gaps. With tracks at 0 and 1 the count is 2, so the new path goes to key
        ' 2. With keys 0 and 2 the count is also 2, and key 2 is overwritten.
        ini.Write("AudioTracks_" & Skupina_Poznámka(0) & "_" & Skupina_Poznámka(1), cbAudio.Items.Count, cesta)

        ' LoadAudioTracks unchecks chbtnAudio and hides the panel, so the two lines after it must
        ' come afterwards to show the panel again.
        LoadAudioTracks()
        chbtnAudio.Checked = True
        panAudioTack.Visible = True
    End Sub
    ''' <summary>
    ''' Rebuilds cbAudio from keys 0 to 99 of the current note's section, so at most 100 tracks are
    ''' listed. A key that is absent returns the sentinel default and is skipped, and an error on
    ''' one key skips only that key.
    ''' </summary>
    Sub LoadAudioTracks()
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        cbAudio.Items.Clear()
        Dim i As Integer, nazev As String
        For i = 0 To 99
            Try
                nazev = ini.ReadString("AudioTracks_" & Skupina_Poznámka(0) & "_" & Skupina_Poznámka(1), i, "not?7eny")
                If nazev = "not?7eny" Then
                Else
                    cbAudio.Items.Add(nazev)
                End If
            Catch ex As Exception

            End Try
        Next
        ' The playback buttons and the seek bar stay disabled until KryptonButton30 starts a
        ' track.
        KryptonButton43.Enabled = False
        KryptonButton41.Enabled = False
        KryptonButton37.Enabled = False
        KryptonButton39.Enabled = False
        KryptonButton38.Enabled = False
        KryptonButton40.Enabled = False
        KryptonButton42.Enabled = False
        KryptonButton44.Enabled = False
        tbAudioTack.Enabled = False
        KryptonButton36.Enabled = False
        KryptonButton35.Enabled = False

        chbtnAudio.Checked = False
        panAudioTack.Visible = False
        ' Stopping playback and clearing the URL makes sure no track from the previous note stays
        ' loaded.
        AxWindowsMediaPlayer1.controls.stop()
        AxWindowsMediaPlayer1.URL = ""
    End Sub
    ''' <summary>
    ''' Starts the loaded track only when cbAudio shows a name. It then enables the controls that
    ''' LoadAudioTracks disabled and starts the timer.
    ''' </summary>
    Private Sub KryptonButton30_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton30.Click
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        If Not cbAudio.Text = "" Then
            AxWindowsMediaPlayer1.controls.play()
            timPlayer.Enabled = True

            KryptonButton43.Enabled = True
            KryptonButton41.Enabled = True
            KryptonButton37.Enabled = True
            KryptonButton39.Enabled = True
            KryptonButton38.Enabled = True
            KryptonButton40.Enabled = True
            KryptonButton42.Enabled = True
            KryptonButton44.Enabled = True
            tbAudioTack.Enabled = True
            KryptonButton36.Enabled = True
            KryptonButton35.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the playback display on every tick. Any error, for example when no item is loaded,
    ''' is swallowed so the timer keeps running.
    ''' </summary>
    Private Sub timPlayer_Tick(sender As System.Object, e As System.EventArgs) Handles timPlayer.Tick
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        Try
            ' Int truncates the duration to whole seconds, so 185.7 s gives a maximum of 185. The
            ' seek bar below uses the same scale.
            ProgressBarControl1.Properties.Maximum = Int(AxWindowsMediaPlayer1.controls.currentItem.duration)
            ' The progress value is set through Text, as the truncated position in seconds.
            ProgressBarControl1.Text = Int(AxWindowsMediaPlayer1.controls.currentPosition)
            tbAudioTack.Maximum = ProgressBarControl1.Properties.Maximum
            lblPlayerTime.Text = AxWindowsMediaPlayer1.controls.currentPositionString & " / " & AxWindowsMediaPlayer1.controls.currentItem.durationString

        Catch e2 As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Stops playback and the timer, so the display keeps its last values.
    ''' </summary>
    Private Sub KryptonButton35_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton35.Click
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        AxWindowsMediaPlayer1.controls.stop()
        timPlayer.Enabled = False
    End Sub

    ''' <summary>
    ''' Pauses playback and the timer. Play, or any of the seek buttons, resumes both.
    ''' </summary>
    Private Sub KryptonButton36_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton36.Click
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        AxWindowsMediaPlayer1.controls.pause()
        timPlayer.Enabled = False
    End Sub

    Private Sub tbVolume_ValueChanged(sender As System.Object, e As System.EventArgs) Handles tbVolume.ValueChanged
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        ' The trackbar value is passed to the player's volume unchanged.
        AxWindowsMediaPlayer1.settings.volume = tbVolume.Value
    End Sub

    ''' <summary>
    ''' Loads the selected path without starting playback, because autoStart is turned off before
    ''' the URL is set. Volume is applied again here because the new track picks up the current
    ''' trackbar value only through this line.
    ''' </summary>
    Private Sub cbAudio_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbAudio.SelectedIndexChanged
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        AxWindowsMediaPlayer1.settings.autoStart = False
        AxWindowsMediaPlayer1.URL = cbAudio.Text
        AxWindowsMediaPlayer1.settings.volume = tbVolume.Value
        ' The name and duration are read right after the URL is assigned, to fill the panel title
        ' and the time label.
        panAudioTack.Text = "Audiostopa " & AxWindowsMediaPlayer1.controls.currentItem.name
        lblPlayerTime.Text = "00:00 / " & AxWindowsMediaPlayer1.controls.currentItem.durationString

    End Sub

    Private Sub KryptonButton37_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton37.Click
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        ' Seeks back 5 seconds and always resumes playback and the timer, even if the track was
        ' paused or stopped.
        AxWindowsMediaPlayer1.controls.currentPosition -= 5
        AxWindowsMediaPlayer1.controls.play()
        timPlayer.Enabled = True
    End Sub

    Private Sub KryptonButton38_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton38.Click
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        ' Seeks forward 5 seconds, then resumes playback and the timer as the other seek buttons
        ' do.
        AxWindowsMediaPlayer1.controls.currentPosition += 5
        AxWindowsMediaPlayer1.controls.play()
        timPlayer.Enabled = True
    End Sub

    Private Sub KryptonButton39_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton39.Click
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        ' Jumps to the seek bar's value, which is in seconds on the scale the timer takes from the
        ' track duration.
        AxWindowsMediaPlayer1.controls.currentPosition = tbAudioTack.Value
        AxWindowsMediaPlayer1.controls.play()
        timPlayer.Enabled = True
    End Sub

    Private Sub tbAudioTack_ValueChanged(sender As System.Object, e As System.EventArgs) Handles tbAudioTack.ValueChanged
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        ' Formats the seek bar value as mm:ss for the label. Example: 125 gives 02:05. Whole hours
        ' are dropped, so 3700 gives 01:40.
        Dim TS As TimeSpan, čas As String
        Try
            TS = New TimeSpan(0, 0, tbAudioTack.Value)
            If TS.Minutes < 10 Then
                čas = "0" & TS.Minutes & ":"
            Else
                čas = TS.Minutes & ":"
            End If
            If TS.Seconds < 10 Then
                čas &= "0" & TS.Seconds
            Else
                čas &= TS.Seconds
            End If
            lblAudioTrackerPoint.Text = čas
        Catch ex As Exception
            ' If the value cannot be turned into a time, the label shows 00:00.
            lblAudioTrackerPoint.Text = "00:00"
        End Try


    End Sub

    Private Sub KryptonButton41_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton41.Click
        If Log Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Threading.Thread.Sleep(3)
        End If
        ' Seeks back 15 seconds, then resumes playback and the timer in the same way as the
        ' 5-second buttons.
        AxWindowsMediaPlayer1.controls.currentPosition -= 15
        AxWindowsMediaPlayer1.controls.play()
        timPlayer.Enabled = True
    End Sub

End Class
