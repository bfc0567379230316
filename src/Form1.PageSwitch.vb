' Prepares each page of the main tab control when it is selected, and holds the helpers that fill
' those pages. Tab 5 starts the background update check, tab 3 reloads settings, the note tree,
' the jump list preview and the layout files, tab 2 lists backups and the backup schedule, and tab
' 0 colours the backup button by the age of the last backup. Leaving tab 0 saves the open note
' through UložitPoznámku. If the note stays unsaved, the handler sends the user back to tab 0.
' Otherwise it resets the editor state kept in otevřeno_uloženo and Skupina_Poznámka. Settings
' come from ini, and the note tree is read from the folders under SharePath.
Imports System.Net.Mail
Imports System.IO
Imports ComponentFactory.Krypton.Toolkit
Imports Gold_MyMemory.workIni
Imports System.Security.Cryptography
Imports System.Xml.XPath
Imports System.Runtime.InteropServices.Marshal
Imports Gold_MyMemory.Apis
Imports Gold_MyMemory.Settings
Imports Gold_MyMemory.Colors
Imports Gold_MyMemory.Registry
Imports Gold_MyMemory.AccessRights
Imports Gold_MyMemory.Controls
Imports System.Threading
Imports Microsoft.WindowsAPICodePack.Shell
Imports Ionic.Zip

Partial Public Class Form1
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm
    Implements IComparer
    ''' <summary>
    ''' Runs on every tab change. It first does the page-specific loading, then the note save and
    ''' editor reset that apply to all tabs except tab 0.
    ''' </summary>
    Private Sub XtraTabControl1_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles XtraTabControl1.SelectedPageChanged
        If Log = True Then
            ' The log key is the time to the millisecond, and the short pause makes the next
            ' entry's key differ from this one.
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        End If
        timOProgramu.Enabled = False
        Me.Cursor = Cursors.Default
        ' Tab 5 shows a searching state with its controls disabled until the background worker
        ' reports back.
        If XtraTabControl1.SelectedTabPageIndex = 5 Then
            lblAktualizovat.Text = "Probíhá hledání nové verze"
            btnAktualizovat.Visible = False
            btnAktOnline.Visible = True
            btnAktOnline.Enabled = False
            KryptonButton6.Enabled = False
            btnUložitKlíč.Enabled = False
            tbActOverMail.Enabled = False
            tbActOverKlic.Enabled = False
            panStavProgramu.Visible = False

            ' btnUložitKlíč was disabled just above, so this block runs on every visit to tab 5
            ' and puts the loading image in both image lists.
            If btnUložitKlíč.Enabled = False Then
                SlideAktual_img.Images.Clear()
                SlideAktual_img.Images.Add(My.Resources.Gen_load_2)
                SlideAktiv_img.Images.Clear()
                SlideAktiv_img.Images.Add(My.Resources.Gen_load_2)
            End If

            ' RunWorkerAsync throws if the worker is still busy from an earlier visit; the error
            ' is swallowed, so the page keeps waiting on the run already going.
            Try
                bgwAktualizace.RunWorkerAsync()
            Catch ex As Exception
            End Try

        ElseIf XtraTabControl1.SelectedTabPageIndex = 4 Then
            WebBrowser2.Url = New Uri("http://helpsite.example/onlinehelp/gmm65.html")


        ElseIf XtraTabControl1.SelectedTabPageIndex = 3 Then
            ' Opacity falls back to 100 when the setting is missing.
            tbPrůhlednost.Value = ini.ReadInteger("General", "Opac", 100)
            NačteníSprávce()
            NáhledPoložekJL()
            lblAktualPath.Text = SharePath
            Try
                ' Makes sure the Layout folder exists so the GetFiles calls below do not fail on a
                ' first run.
                My.Computer.FileSystem.CreateDirectory(My.Application.Info.DirectoryPath & "\Layout")
            Catch ex As Exception
            End Try
            cbLayouts.Items.Clear()
            ' The placeholder is also the default of the saved Layout setting, so a missing
            ' setting selects it; the entries after it are file names without their path.
            cbLayouts.Items.Add("-Žádný styl-")
            For i = 1 To My.Computer.FileSystem.GetFiles(My.Application.Info.DirectoryPath & "\Layout").Count
                cbLayouts.Items.Add(My.Computer.FileSystem.GetFileInfo(My.Computer.FileSystem.GetFiles(My.Application.Info.DirectoryPath & "\Layout").Item(i - 1)).Name)
            Next
            cbLayouts.Text = ini.ReadString("Settings", "Layout", "-Žádný styl-")
        ElseIf XtraTabControl1.SelectedTabPageIndex = 1 Then
            NačteníSprávce()
        ElseIf XtraTabControl1.SelectedTabPageIndex = 2 Then
            sestaveníZáloh()
            ' A missing key reads as "dotaz" and leaves every radio button unchecked, so the
            ' "never" defaults in the later reads are never used; an unknown value also leaves
            ' them unchecked.
            If ini.ReadString("General", "BackupSHDL", "dotaz") = "dotaz" Then
            ElseIf ini.ReadString("General", "BackupSHDL", "never") = "always" Then
                rbVždy.Checked = True
            ElseIf ini.ReadString("General", "BackupSHDL", "never") = "1stLevel" Then
                rb1st.Checked = True
            ElseIf ini.ReadString("General", "BackupSHDL", "never") = "2ndLevel" Then
                rb2nd.Checked = True
            ElseIf ini.ReadString("General", "BackupSHDL", "never") = "3rdLevel" Then
                rb3rd.Checked = True
            ElseIf ini.ReadString("General", "BackupSHDL", "never") = "never" Then
                rbNikdy.Checked = True
            End If
        ElseIf XtraTabControl1.SelectedTabPageIndex = 0 Then
            ' Skips the backup colouring while a private note is open.
            If SoukromáPoznámka = True Then Exit Sub
            Dim lstBackup(3) As Integer
            lstBackup(0) = ini.ReadInteger("General", "lstBackup", 0)
            ' One day adds about 2.74 units, rounded to an Integer, and a new year adds 1000.
            ' Example: day 10 gives 27 and day 11 gives 30 (30.14 rounded), a difference of 3.
            lstBackup(1) = (Date.Now.Year * 1000) + (My.Computer.Clock.LocalTime.DayOfYear * 2.74)
            lstBackup(2) = lstBackup(1) - lstBackup(0)
            ' A difference below 3 is green, so a backup from the same day (0) is green, while the
            ' example above (3) is yellow. Below 7 is yellow, and 7 or more, about three days, is
            ' red. A negative difference also counts as green.
            If lstBackup(2) < 3 Then
                KryptonButton19.Values.Image = My.Resources._2_18_green
                BackupColor = "Green"
            ElseIf lstBackup(2) < 7 Then
                KryptonButton19.Values.Image = My.Resources._2_18_yellow
                BackupColor = "Yellow"
            ElseIf lstBackup(2) > 6 Then
                KryptonButton19.Values.Image = My.Resources._2_18_red
                BackupColor = "Red"
            End If

            SestaveníMenu()
        End If


        ' With a private note open, no tab change saves or clears the editor.
        If SoukromáPoznámka = True Then Exit Sub
        ' The open note is saved before the fields below are cleared. Reversing these two steps
        ' would save an empty note or lose the text. A note left unsaved brings the editor back,
        ' so nothing is cleared.
        If Load = False Then
            If XtraTabControl1.SelectedTabPageIndex > 0 Then
                ' Index 1 of otevřeno_uloženo is True when the editor holds nothing unsaved.
                If otevřeno_uloženo(1) = False Then

                    UložitPoznámku()
                    ' Setting the index re-enters this handler for tab 0 before this call
                    ' continues. Because the index is then 0, the clearing block below is skipped
                    ' and the text survives.
                    If otevřeno_uloženo(1) = False Then XtraTabControl1.SelectedTabPageIndex = 0
                End If
            End If

        End If

        If XtraTabControl1.SelectedTabPageIndex > 0 Then

            ' Puts the editor back to a blank new note. The flags mark no note open and nothing
            ' unsaved, so the next tab change does not try to save.
            panPoznámka.Text = "Nová poznámka"
            panPoznámka.StateCommon.Back.Color1 = Nothing
            panPoznámka.StateCommon.Back.Color2 = Nothing
            Skupina_Poznámka(1) = Nothing
            Skupina_Poznámka(0) = Nothing
            otevřeno_uloženo(0) = False
            rtbox.Text = ""
            otevřeno_uloženo(1) = True
        End If


        If Log = True Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        End If
    End Sub


    ''' <summary>
    ''' Builds a ten-line preview of the jump list slots, showing "-" for a slot with no name in the
    ''' settings.
    ''' </summary>
    Public Sub NáhledPoložekJL()
        lblJumpNáhled.Text = "Náhled Jumlistu:"
        Dim i = 1
        Do
            Try
                lblJumpNáhled.Text = lblJumpNáhled.Text & vbNewLine & i & ": " & ini.ReadString("JumpList", "Item" & i & "Name", "-")
            Catch ex As Exception
                ' On a read error the preview keeps the lines added so far and stops.
                Exit Do
            End Try
            i += 1
        Loop Until i = 11
    End Sub

    Public Sub sestaveníZáloh()
        ' Detaches any data source first, because a list box bound to one does not allow its Items
        ' to be cleared.
        listZálohy.DataSource = Nothing
        listZálohy.Items.Clear()
        treeBackup.Nodes.Clear()
        rtbNáhled.Text = ""
        ' Backups are kept per user, in a folder named after the current user under Backup.
        Dim path = My.Application.Info.DirectoryPath & "\Backup\" & My.User.Name
        For a = 1 To My.Computer.FileSystem.GetFiles(path).Count
            Dim info As String = My.Computer.FileSystem.GetFileInfo(My.Computer.FileSystem.GetFiles(path).Item(a - 1)).Name
            listZálohy.Items.Add(info)
        Next
        ' The names are copied into an ArrayList so they can be sorted with the form's own
        ' IComparer implementation.
        Dim list As New ArrayList
        list.AddRange(listZálohy.Items)
        ' Backup names are dates, so sorted and reversed the newest comes first.
        list.Sort(Me)
        list.Reverse()
        listZálohy.Items.Clear()
        listZálohy.Items.AddRange(list.ToArray)
        ' Selects the newest backup; with no backups the index fails and the list stays
        ' unselected.
        Try
            listZálohy.Text = listZálohy.Items(0)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds both the manager tree and the jump list tree from disk. Each folder under SharePath
    ''' becomes a top node, and each file in it becomes a child. The folder names also fill the two
    ''' group combo boxes.
    ''' </summary>
    Public Sub NačteníSprávce()
        If Log = True Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        End If
        cbPřesunSekce.Items.Clear()
        cbSkupina.Items.Clear()

        treeSprávce.Nodes.Clear()
        treeJumpList.Nodes.Clear()
        Dim stoSekčník As String = ""
        Dim stoSubSekčník As String = ""
        ' Both trees were cleared above, so the node just added is always at position sekčník - 1,
        ' and children are likewise at subSekčník - 1.
        For sekčník = 1 To My.Computer.FileSystem.GetDirectories(SharePath & "\").Count
            stoSekčník = My.Computer.FileSystem.GetDirectoryInfo(My.Computer.FileSystem.GetDirectories(SharePath & "\").Item(sekčník - 1)).Name
            treeSprávce.Nodes.Add(stoSekčník)
            treeJumpList.Nodes.Add(stoSekčník)
            treeSprávce.Nodes(sekčník - 1).BackColor = Color.WhiteSmoke
            treeJumpList.Nodes(sekčník - 1).BackColor = Color.WhiteSmoke
            cbPřesunSekce.Items.Add(stoSekčník)
            cbSkupina.Items.Add(stoSekčník)
            For subSekčník = 1 To My.Computer.FileSystem.GetFiles(SharePath & "\" & stoSekčník).Count
                stoSubSekčník = My.Computer.FileSystem.GetFileInfo(My.Computer.FileSystem.GetFiles(SharePath & "\" & stoSekčník).Item(subSekčník - 1)).Name
                treeSprávce.Nodes(sekčník - 1).Nodes.Add(stoSubSekčník)
                treeJumpList.Nodes(sekčník - 1).Nodes.Add(stoSubSekčník)
                treeSprávce.Nodes(sekčník - 1).Nodes(subSekčník - 1).BackColor = Color.WhiteSmoke
                treeJumpList.Nodes(sekčník - 1).Nodes(subSekčník - 1).BackColor = Color.WhiteSmoke

                If ini.ReadString("JumpList", "Item1Name", "-") = treeSprávce.Nodes(sekčník - 1).Nodes(subSekčník - 1).FullPath Then
                    treeSprávce.Nodes(sekčník - 1).Nodes(subSekčník - 1).BackColor = chbtnPřipíchnuté1.StateCommon.Back.Color2
                    treeJumpList.Nodes(sekčník - 1).Nodes(subSekčník - 1).BackColor = chbtnPřipíchnuté1.StateCommon.Back.Color2
                ElseIf ini.ReadString("JumpList", "Item2Name", "-") = treeSprávce.Nodes(sekčník - 1).Nodes(subSekčník - 1).FullPath Then
                    treeSprávce.Nodes(sekčník - 1).Nodes(subSekčník - 1).BackColor = chbtnPřipíchnuté2.StateCommon.Back.Color2
                    treeJumpList.Nodes(sekčník - 1).Nodes(subSekčník - 1).BackColor = chbtnPřipíchnuté2.StateCommon.Back.Color2
                ElseIf ini.ReadString("JumpList", "Item3Name", "-") = treeSprávce.Nodes(sekčník - 1).Nodes(subSekčník - 1).FullPath Then
                    treeSprávce.Nodes(sekčník - 1).Nodes(subSekčník - 1).BackColor = chbtnPřipíchnuté3.StateCommon.Back.Color2
                    treeJumpList.Nodes(sekčník - 1).Nodes(subSekčník - 1).BackColor = chbtnPřipíchnuté3.StateCommon.Back.Color2
                ElseIf ini.ReadString("JumpList", "Item4Name", "-") = treeSprávce.Nodes(sekčník - 1).Nodes(subSekčník - 1).FullPath Then
                    treeSprávce.Nodes(sekčník - 1).Nodes(subSekčník - 1).BackColor = chbtnPřipíchnuté4.StateCommon.Back.Color2
                    treeJumpList.Nodes(sekčník - 1).Nodes(subSekčník - 1).BackColor = chbtnPřipíchnuté4.StateCommon.Back.Color2
                ElseIf ini.ReadString("JumpList", "Item5Name", "-") = treeSprávce.Nodes(sekčník - 1).Nodes(subSekčník - 1).FullPath Then
                    treeSprávce.Nodes(sekčník - 1).Nodes(subSekčník - 1).BackColor = chbtnPřipíchnuté5.StateCommon.Back.Color2
                    treeJumpList.Nodes(sekčník - 1).Nodes(subSekčník - 1).BackColor = chbtnPřipíchnuté5.StateCommon.Back.Color2
                ElseIf ini.ReadString("JumpList", "Item6Name", "-") = treeSprávce.Nodes(sekčník - 1).Nodes(subSekčník - 1).FullPath Then
                    treeSprávce.Nodes(sekčník - 1).Nodes(subSekčník - 1).BackColor = chbtnPřipíchnuté6.StateCommon.Back.Color2
                    treeJumpList.Nodes(sekčník - 1).Nodes(subSekčník - 1).BackColor = chbtnPřipíchnuté6.StateCommon.Back.Color2
                ElseIf ini.ReadString("JumpList", "Item7Name", "-") = treeSprávce.Nodes(sekčník - 1).Nodes(subSekčník - 1).FullPath Then
                    treeSprávce.Nodes(sekčník - 1).Nodes(subSekčník - 1).BackColor = chbtnPřipíchnuté7.StateCommon.Back.Color2
                    treeJumpList.Nodes(sekčník - 1).Nodes(subSekčník - 1).BackColor = chbtnPřipíchnuté7.StateCommon.Back.Color2
                ElseIf ini.ReadString("JumpList", "Item8Name", "-") = treeSprávce.Nodes(sekčník - 1).Nodes(subSekčník - 1).FullPath Then
                    treeSprávce.Nodes(sekčník - 1).Nodes(subSekčník - 1).BackColor = chbtnPřipíchnuté8.StateCommon.Back.Color2
                    treeJumpList.Nodes(sekčník - 1).Nodes(subSekčník - 1).BackColor = chbtnPřipíchnuté8.StateCommon.Back.Color2
                ElseIf ini.ReadString("JumpList", "Item9Name", "-") = treeSprávce.Nodes(sekčník - 1).Nodes(subSekčník - 1).FullPath Then
                    treeSprávce.Nodes(sekčník - 1).Nodes(subSekčník - 1).BackColor = chbtnPřipíchnuté9.StateCommon.Back.Color2
                    treeJumpList.Nodes(sekčník - 1).Nodes(subSekčník - 1).BackColor = chbtnPřipíchnuté9.StateCommon.Back.Color2
                ElseIf ini.ReadString("JumpList", "Item10Name", "-") = treeSprávce.Nodes(sekčník - 1).Nodes(subSekčník - 1).FullPath Then
                    treeSprávce.Nodes(sekčník - 1).Nodes(subSekčník - 1).BackColor = chbtnPřipíchnuté10.StateCommon.Back.Color2
                    treeJumpList.Nodes(sekčník - 1).Nodes(subSekčník - 1).BackColor = chbtnPřipíchnuté10.StateCommon.Back.Color2
                Else
                    ' A file in no jump list slot gets white, replacing the WhiteSmoke set just
                    ' above.
                    treeSprávce.Nodes(sekčník - 1).Nodes(subSekčník - 1).BackColor = Color.White
                    treeJumpList.Nodes(sekčník - 1).Nodes(subSekčník - 1).BackColor = Color.White
                End If
            Next
        Next
        ' Clears the group and note text so no stale choice remains after the reload.
        cbSkupina.Text = ""
        cbPoznámka.Text = ""
        treeSprávce.ExpandAll()
        treeSprávce.CollapseAll()

        treeJumpList.ExpandAll()
        treeJumpList.CollapseAll()
        If Log = True Then
            logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        End If
    End Sub
End Class
