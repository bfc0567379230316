Imports ComponentFactory.Krypton.Toolkit

Partial Public Class Form1
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    '---- Proměnné pro System.Windows.Forms ------------------------------------------

    '---- Proměnné pro System --------------------------------------

    Public Sub SestaveníMenu()
        ' When Log is on, the method name is written under the current date with a key of the time
        ' plus milliseconds. The 3 ms pause gives consecutive entries different millisecond
        ' stamps. The same block opens each method here.
        If Log = True Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodInfo.GetCurrentMethod.Name)
            System.Threading.Thread.Sleep(3)
        End If

        ' Both lists are emptied before rebuilding, so calling this again does not duplicate
        ' groups. It also makes Nodes(za - 1) the group node just added.
        treePoznámky.Nodes.Clear()
        cbSlupina.Items.Clear()
        Dim Skupina As String = ""
        Dim Cíl As String = ""
        ' Each subdirectory of SharePath becomes one top-level tree node and one combo box entry.
        ' The loop counter is 1-based, so za - 1 indexes the directory array and the node
        ' collection.
        For za As Integer = 1 To My.Computer.FileSystem.GetDirectories(SharePath & "\").Count
            Skupina = My.Computer.FileSystem.GetDirectoryInfo(My.Computer.FileSystem.GetDirectories(SharePath & "\")(za - 1)).Name
            treePoznámky.Nodes.Add(Skupina)
            cbSlupina.Items.Add(Skupina)
            ' Each file directly inside the group directory becomes a child node of that group,
            ' named by its file name alone.
            For fa As Integer = 1 To My.Computer.FileSystem.GetFiles(SharePath & "\" & Skupina).Count
                Cíl = My.Computer.FileSystem.GetFileInfo(My.Computer.FileSystem.GetFiles(SharePath & "\" & Skupina)(fa - 1)).Name
                treePoznámky.Nodes(za - 1).Nodes.Add(Cíl)
                ' The group is shaded only from inside the file loop, so a group directory with no
                ' files keeps the default background.
                treePoznámky.Nodes(za - 1).BackColor = Color.WhiteSmoke

                'Zkontroluj zda je připíchnuté
                '**************************************************************************************************************************
                If ini.ReadString("JumpList", "Item1Name", "-") = treePoznámky.Nodes(za - 1).Nodes(fa - 1).FullPath Then
                    treePoznámky.Nodes(za - 1).Nodes(fa - 1).BackColor = chbtnPřipíchnuté1.StateCommon.Back.Color2
                ElseIf ini.ReadString("JumpList", "Item2Name", "-") = treePoznámky.Nodes(za - 1).Nodes(fa - 1).FullPath Then
                    treePoznámky.Nodes(za - 1).Nodes(fa - 1).BackColor = chbtnPřipíchnuté2.StateCommon.Back.Color2
                ElseIf ini.ReadString("JumpList", "Item3Name", "-") = treePoznámky.Nodes(za - 1).Nodes(fa - 1).FullPath Then
                    treePoznámky.Nodes(za - 1).Nodes(fa - 1).BackColor = chbtnPřipíchnuté3.StateCommon.Back.Color2
                ElseIf ini.ReadString("JumpList", "Item4Name", "-") = treePoznámky.Nodes(za - 1).Nodes(fa - 1).FullPath Then
                    treePoznámky.Nodes(za - 1).Nodes(fa - 1).BackColor = chbtnPřipíchnuté4.StateCommon.Back.Color2
                ElseIf ini.ReadString("JumpList", "Item5Name", "-") = treePoznámky.Nodes(za - 1).Nodes(fa - 1).FullPath Then
                    treePoznámky.Nodes(za - 1).Nodes(fa - 1).BackColor = chbtnPřipíchnuté5.StateCommon.Back.Color2
                ElseIf ini.ReadString("JumpList", "Item6Name", "-") = treePoznámky.Nodes(za - 1).Nodes(fa - 1).FullPath Then
                    treePoznámky.Nodes(za - 1).Nodes(fa - 1).BackColor = chbtnPřipíchnuté6.StateCommon.Back.Color2
                ElseIf ini.ReadString("JumpList", "Item7Name", "-") = treePoznámky.Nodes(za - 1).Nodes(fa - 1).FullPath Then
                    treePoznámky.Nodes(za - 1).Nodes(fa - 1).BackColor = chbtnPřipíchnuté7.StateCommon.Back.Color2
                ElseIf ini.ReadString("JumpList", "Item8Name", "-") = treePoznámky.Nodes(za - 1).Nodes(fa - 1).FullPath Then
                    treePoznámky.Nodes(za - 1).Nodes(fa - 1).BackColor = chbtnPřipíchnuté8.StateCommon.Back.Color2
                ElseIf ini.ReadString("JumpList", "Item9Name", "-") = treePoznámky.Nodes(za - 1).Nodes(fa - 1).FullPath Then
                    treePoznámky.Nodes(za - 1).Nodes(fa - 1).BackColor = chbtnPřipíchnuté9.StateCommon.Back.Color2
                ElseIf ini.ReadString("JumpList", "Item10Name", "-") = treePoznámky.Nodes(za - 1).Nodes(fa - 1).FullPath Then
                    treePoznámky.Nodes(za - 1).Nodes(fa - 1).BackColor = chbtnPřipíchnuté10.StateCommon.Back.Color2
                Else
                    ' A file that is not pinned in any of the ten slots gets a plain white
                    ' background.
                    treePoznámky.Nodes(za - 1).Nodes(fa - 1).BackColor = Color.White
                End If
                '**************************************************************************************************************************

            Next
        Next
    End Sub

    ''' <summary>
    ''' Reads the ten JumpList slots into the pin buttons' captions. Each button is then enabled
    ''' only if its slot is set and still names an existing file.
    ''' </summary>
    Public Sub Připíchnuté()
        If Log = True Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodInfo.GetCurrentMethod.Name)
            System.Threading.Thread.Sleep(3)
        End If
        chbtnPřipíchnuté1.Text = ini.ReadString("JumpList", "Item1Name", "-")
        chbtnPřipíchnuté2.Text = ini.ReadString("JumpList", "Item2Name", "-")
        chbtnPřipíchnuté3.Text = ini.ReadString("JumpList", "Item3Name", "-")
        chbtnPřipíchnuté4.Text = ini.ReadString("JumpList", "Item4Name", "-")
        chbtnPřipíchnuté5.Text = ini.ReadString("JumpList", "Item5Name", "-")
        chbtnPřipíchnuté6.Text = ini.ReadString("JumpList", "Item6Name", "-")
        chbtnPřipíchnuté7.Text = ini.ReadString("JumpList", "Item7Name", "-")
        chbtnPřipíchnuté8.Text = ini.ReadString("JumpList", "Item8Name", "-")
        chbtnPřipíchnuté9.Text = ini.ReadString("JumpList", "Item9Name", "-")
        chbtnPřipíchnuté10.Text = ini.ReadString("JumpList", "Item10Name", "-")

        If chbtnPřipíchnuté1.Text = "-" Or My.Computer.FileSystem.FileExists(SharePath & "\" & chbtnPřipíchnuté1.Text) = False Then chbtnPřipíchnuté1.Enabled = False Else chbtnPřipíchnuté1.Enabled = True
        If chbtnPřipíchnuté2.Text = "-" Or My.Computer.FileSystem.FileExists(SharePath & "\" & chbtnPřipíchnuté2.Text) = False Then chbtnPřipíchnuté2.Enabled = False Else chbtnPřipíchnuté2.Enabled = True
        If chbtnPřipíchnuté3.Text = "-" Or My.Computer.FileSystem.FileExists(SharePath & "\" & chbtnPřipíchnuté3.Text) = False Then chbtnPřipíchnuté3.Enabled = False Else chbtnPřipíchnuté3.Enabled = True
        If chbtnPřipíchnuté4.Text = "-" Or My.Computer.FileSystem.FileExists(SharePath & "\" & chbtnPřipíchnuté4.Text) = False Then chbtnPřipíchnuté4.Enabled = False Else chbtnPřipíchnuté4.Enabled = True
        If chbtnPřipíchnuté5.Text = "-" Or My.Computer.FileSystem.FileExists(SharePath & "\" & chbtnPřipíchnuté5.Text) = False Then chbtnPřipíchnuté5.Enabled = False Else chbtnPřipíchnuté5.Enabled = True
        If chbtnPřipíchnuté6.Text = "-" Or My.Computer.FileSystem.FileExists(SharePath & "\" & chbtnPřipíchnuté6.Text) = False Then chbtnPřipíchnuté6.Enabled = False Else chbtnPřipíchnuté6.Enabled = True
        If chbtnPřipíchnuté7.Text = "-" Or My.Computer.FileSystem.FileExists(SharePath & "\" & chbtnPřipíchnuté7.Text) = False Then chbtnPřipíchnuté7.Enabled = False Else chbtnPřipíchnuté7.Enabled = True
        If chbtnPřipíchnuté8.Text = "-" Or My.Computer.FileSystem.FileExists(SharePath & "\" & chbtnPřipíchnuté8.Text) = False Then chbtnPřipíchnuté8.Enabled = False Else chbtnPřipíchnuté8.Enabled = True
        If chbtnPřipíchnuté9.Text = "-" Or My.Computer.FileSystem.FileExists(SharePath & "\" & chbtnPřipíchnuté9.Text) = False Then chbtnPřipíchnuté9.Enabled = False Else chbtnPřipíchnuté9.Enabled = True
        If chbtnPřipíchnuté10.Text = "-" Or My.Computer.FileSystem.FileExists(SharePath & "\" & chbtnPřipíchnuté10.Text) = False Then chbtnPřipíchnuté10.Enabled = False Else chbtnPřipíchnuté10.Enabled = True

    End Sub

    ''' <summary>
    ''' Closing the header button only hides the program status panel.
    ''' </summary>
    Private Sub ButtonSpecAny1_Click(sender As Object, e As EventArgs) Handles ButtonSpecAny1.Click

        panStavProgramu.Visible = False
        If Log = True Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodInfo.GetCurrentMethod.Name)
            System.Threading.Thread.Sleep(3)
        End If

    End Sub

    ''' <summary>
    ''' Hides the status panel and jumps to the tab at index 5 of the main tab control.
    ''' </summary>
    Private Sub btnVyřešit_Click(sender As Object, e As EventArgs) Handles btnVyřešit.Click

        If Log = True Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodInfo.GetCurrentMethod.Name)
            System.Threading.Thread.Sleep(3)
        End If
        panStavProgramu.Visible = False
        XtraTabControl1.SelectedTabPageIndex = 5

    End Sub

    ''' <summary>
    ''' Works as a step machine driven by timOProgramu_ID_mess. Step 1 downloads the key, step 2
    ''' verifies it, and step 20 ends the sequence; step 3 shows the result image. Each step sets
    ''' the next step number before the following tick.
    ''' </summary>
    Private Sub timOProgramu_Tick(sender As Object, e As EventArgs) Handles timOProgramu.Tick
        If Log = True Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodInfo.GetCurrentMethod.Name)
            System.Threading.Thread.Sleep(3)
        End If
        '----------------------------------------------------------------------------------------------------------------------------------------------

        If timOProgramu_ID_mess = 1 Then

            ' The timer is stopped for the duration of this step, so no further tick runs while
            ' the download blocks the UI thread.
            timOProgramu.Enabled = False

            Try
                ' Refresh repaints the form so the new label text is visible before the
                ' synchronous download starts.
                lblOnlineAktivace.Text = "Stahování klíče"
                Refresh()

                ' A leftover temp.txt is removed first, because the rename further down would fail
                ' if the target name already existed.
                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\temp.txt") = True Then My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath & "\temp.txt")
                ' Downloads into "temp" without a progress dialog, overwriting any existing file,
                ' with a 99999 ms timeout. Any network failure throws into the outer Catch below.
                My.Computer.Network.DownloadFile("http://keys.example/aktivace/37655.txt", My.Application.Info.DirectoryPath & "\temp", Nothing, Nothing, False, 99999, True)

                Try
                    ' Navigating the browser is independent of the key download, so its errors are
                    ' swallowed and do not abort activation.
                    nwebbrowser.Url = New Uri(actPointPage)

                Catch ex As Exception

                End Try


                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\temp") = True Then My.Computer.FileSystem.RenameFile(My.Application.Info.DirectoryPath & "\temp", "temp.txt")

                Dim RichTextBox As New System.Windows.Forms.RichTextBox
                ' The file is loaded as plain text so that Lines splits it and the first line can
                ' be taken as the key. An empty file makes Lines(0) throw, which lands in the
                ' outer Catch.
                RichTextBox.LoadFile(My.Application.Info.DirectoryPath & "\temp.txt", RichTextBoxStreamType.PlainText)

                ' A first line longer than 20 characters is treated as not being a key, for
                ' example an error page returned instead. A 16-character line is stored under
                ' Activate/Key; a 21-character line only produces the message.
                If RichTextBox.Lines(0).Length > 20 Then
                    KryptonMessageBox.Show("Nepodařilo se získat aktivační klíč z internetu" & vbCrLf & "Zkuste to prosím později nebo využijte offline aktivaci", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    ini.Write("Activate", "Key", RichTextBox.Lines(0))
                End If

                aktivováno = 1

                btnAktOnline.Enabled = False
                KryptonButton6.Enabled = False
                btnUložitKlíč.Enabled = False
                tbActOverMail.Enabled = False
                tbActOverKlic.Enabled = False
                Try
                    ' The temporary file is removed after reading, and a failed delete is ignored.
                    My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath & "\temp.txt")
                Catch ex As Exception

                End Try

                lblOnlineAktivace.Text = "Ověřování klíče"
                Refresh()

            Catch ex2 As Exception
                ' On any failure in the step, the temp file is cleaned up as far as possible and
                ' the user is told. The start button is shown again so the activation can be
                ' retried.
                Try
                    My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath & "\temp.txt")
                Catch ex As Exception

                End Try
                KryptonMessageBox.Show("Nepodařilo se získat aktivační klíč z internetu" & vbCrLf & "Zkuste to prosím později nebo využijte offline aktivaci", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                btnAktOnline.Visible = True

            End Try

            ' This runs after both the success and the error path, so step 2 always follows step 1
            ' about one second later.
            timOProgramu.Enabled = True
            timOProgramu.Interval = 1000
            timOProgramu_ID_mess = 2

            '----------------------------------------------------------------------------------------------------------------------------------------------

        ElseIf timOProgramu_ID_mess = 2 Then

            ' Step 2 calls KontrolaAktivace and then FinKontrolaAktivace, then moves on to the
            ' closing step.
            timOProgramu.Interval = 1000
            KontrolaAktivace()
            FinKontrolaAktivace()
            timOProgramu_ID_mess = 20

            '----------------------------------------------------------------------------------------------------------------------------------------------

        ElseIf timOProgramu_ID_mess = 20 Then

            ' Step 20 ends the sequence. It restores the cursor set by btnAktOnline_Click, stops
            ' the timer and returns its interval to 2000 ms. It then advances the slide show and
            ' shows the start button again.
            Cursor = Cursors.Default
            timOProgramu.Enabled = False
            timOProgramu.Interval = 2000
            SlideAktiv_img.SlideNext()
            btnAktOnline.Visible = True


            '----------------------------------------------------------------------------------------------------------------------------------------------

        ElseIf timOProgramu_ID_mess = 3 Then
            ' Step 3 is a single tick. When aktivováno is -1 it appends the "ok" image and locks
            ' all activation controls. Otherwise it appends the "ko" image and re-enables saving a
            ' key and online activation.
            timOProgramu.Enabled = False

            If aktivováno = -1 Then
                SlideAktiv_img.Images.Add(My.Resources.Resources.Gen_ok_2)
                btnAktOnline.Enabled = False
                KryptonButton6.Enabled = False
                btnUložitKlíč.Enabled = False
                tbActOverMail.Enabled = False
                tbActOverKlic.Enabled = False
            Else
                btnUložitKlíč.Enabled = True
                btnAktOnline.Enabled = True
                SlideAktiv_img.Images.Add(My.Resources.Resources.Gen_ko_2)
            End If

            SlideAktiv_img.SlideNext()

        End If
        '----------------------------------------------------------------------------------------------------------------------------------------------

    End Sub

    ''' <summary>
    ''' Prepares the UI for online activation: the button is hidden so it cannot be pressed twice, a
    ''' loading image is shown and the wait cursor is set. The actual work is left to the timer's
    ''' first tick, so the prepared UI is painted before the blocking download.
    ''' </summary>
    Private Sub btnAktOnline_Click(sender As Object, e As EventArgs) Handles btnAktOnline.Click

        If Log = True Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodInfo.GetCurrentMethod.Name)
            System.Threading.Thread.Sleep(3)
        End If

        btnAktOnline.Visible = False
        lblOnlineAktivace.Text = "Příprava"
        Refresh()

        SlideAktiv_img.Images.Add(My.Resources.Resources.Gen_load_2)
        SlideAktiv_img.SlideNext()

        Cursor = Cursors.WaitCursor

        ' Step 1 selects the download branch of timOProgramu_Tick.
        timOProgramu_ID_mess = 1

        timOProgramu.Enabled = True

    End Sub

    ''' <summary>
    ''' Opens the product web page with the default shell handler. If that fails, the message shows
    ''' the quoted address together with the exception text.
    ''' </summary>
    Private Sub KryptonButton6_Click(sender As Object, e As EventArgs) Handles KryptonButton6.Click

        Try
            Process.Start("http://www.product.example/")
        Catch ex As Exception
            KryptonMessageBox.Show("Nelze otevřít webovou stránku " & Chr(34) & "http://www.product.example/" & Chr(34) & " : " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
End Class
