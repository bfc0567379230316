Imports System.Reflection
Imports Ionic.Zip
Imports ComponentFactory.Krypton.Toolkit

Partial Public Class Form1
    Inherits KryptonForm

#Region "Zálohy"

    ''' <summary>
    ''' Zips every group folder with its notes into Backup\&lt;user&gt;, named by date and time so
    ''' that the names sort by age. The closing path calls it with InternCommand "BackupNowSilent".
    ''' </summary>
    Private Sub KryptonButton22_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton22.Click, KryptonButton12.Click
        ' A run is silent only when InternCommand is "BackupNowSilent"; a silent run shows no
        ' dialog, and on failure it stays quiet instead of showing an error box.
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        Dim tiše As Boolean = InternCommand = "BackupNowSilent"
        Try
            ' Backups are kept per Windows user, under Backup\<user> in the program folder.
            Dim cíl As String = My.Application.Info.DirectoryPath & "\Backup\" & My.User.Name
            ' CreateDirectory does nothing when the folder already exists, so this is safe to
            ' repeat on every backup.
            My.Computer.FileSystem.CreateDirectory(cíl)
            ' Entry names are written in UTF-8, so diacritics in group and note names survive in
            ' the archive.
            Using zip As New ZipFile(System.Text.Encoding.UTF8)
                ' Only folders directly under SharePath are archived. Loose files lying in
                ' SharePath itself are not included.
                For Each skupina As String In My.Computer.FileSystem.GetDirectories(SharePath & "\")
                    ' Each folder goes in under its own name, which gives the "group/note" entry
                    ' layout that the tree and the restore code depend on.
                    zip.AddDirectory(skupina, My.Computer.FileSystem.GetDirectoryInfo(skupina).Name)
                Next
                ' Hyphens replace colons because colons are not allowed in file names. Two backups
                ' made in the same second get the same name.
                zip.Save(cíl & "\" & Format(Now, "yyyy-MM-dd HH-mm-ss") & ".zip")
            End Using
            ' The same stamp as the toolbar colour and the closing check compute.
            Dim lstBackup As Integer = (Date.Now.Year * 1000) + (My.Computer.Clock.LocalTime.DayOfYear * 2.74)
            ' This line is reached only after Save succeeds, so a failed backup keeps the previous
            ' stamp. For year Y and day 100 the stamp is Y*1000 + 274, since 100*2.74 = 274.
            ini.Write("General", "lstBackup", lstBackup)
            If Not tiše Then
                ' Only an interactive run calls sestaveníZáloh and shows the confirmation.
                sestaveníZáloh()
                KryptonMessageBox.Show("Záloha poznámek byla vytvořena", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' The Catch covers the folder, the zip and the ini write alike.
            If Not tiše Then KryptonMessageBox.Show("Zálohu nelze vytvořit: " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The backup's file name is listZálohy.Text, so an empty selection gives the folder path.
    ''' Reading that path fails, and callers either check for empty text first or catch the error.
    ''' </summary>
    Private Function CestaZálohy() As String
        Return My.Application.Info.DirectoryPath & "\Backup\" & My.User.Name & "\" & listZálohy.Text
    End Function

    Private Sub listZálohy_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles listZálohy.SelectedIndexChanged
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        ' The tree and the preview are cleared before reading, so a backup that cannot be read
        ' leaves both empty.
        treeBackup.Nodes.Clear()
        rtbNáhled.Text = ""
        Try
            Using zip As ZipFile = ZipFile.Read(CestaZálohy())
                ' Entries are "group/" folders and "group/note.rtf" files.
                For Each položka As ZipEntry In zip
                    ' Trimming the trailing slash makes "group/" split into one part and
                    ' "group/note.rtf" into two. Deeper paths add only their group node.
                    Dim části() As String = položka.FileName.TrimEnd("/"c).Split("/"c)
                    ' Group nodes are keyed by their name, so a note entry that comes before its
                    ' folder entry still finds or creates the right node.
                    If Not treeBackup.Nodes.ContainsKey(části(0)) Then treeBackup.Nodes.Add(části(0), části(0))
                    ' Only two-part file entries become note nodes under their group.
                    If části.Length = 2 And Not položka.IsDirectory Then treeBackup.Nodes(části(0)).Nodes.Add(části(1))
                Next
            End Using
        Catch ex As Exception
        End Try
    End Sub

    Private Sub treeBackup_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles treeBackup.AfterSelect
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        rtbNáhled.Text = ""
        ' Group nodes have no parent and have nothing to preview.
        If e.Node.Parent Is Nothing Then Exit Sub
        Try
            ' The entry is extracted into memory, so previewing writes nothing to disk.
            Using zip As ZipFile = ZipFile.Read(CestaZálohy()), data As New IO.MemoryStream
                zip(e.Node.Parent.Text & "/" & e.Node.Text).Extract(data)
                ' Extract leaves the stream at its end. Without rewinding it, LoadFile would read
                ' nothing.
                data.Position = 0
                rtbNáhled.LoadFile(data, RichTextBoxStreamType.RichText)
            End Using
        Catch ex As Exception
        End Try
    End Sub

    Private Sub KryptonButton17_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton17.Click
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        ' Only a note node can be restored; a group node or no selection is refused.
        If treeBackup.SelectedNode Is Nothing OrElse treeBackup.SelectedNode.Parent Is Nothing Then
            KryptonMessageBox.Show("Nejprve vyberte poznámku, kterou chcete obnovit", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' The "group/note" form is exactly the entry's FileName, so ObnovitZeZálohy matches this
        ' one entry.
        Dim název As String = treeBackup.SelectedNode.Parent.Text & "/" & treeBackup.SelectedNode.Text
        If KryptonMessageBox.Show("Obnovit poznámku " & název & " ze zálohy? Současná poznámka bude přepsána.", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
        ObnovitZeZálohy(název)
    End Sub

    Private Sub KryptonButton20_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton20.Click
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        ' Empty text means no backup is selected.
        If listZálohy.Text = "" Then Exit Sub
        If KryptonMessageBox.Show("Obnovit celou zálohu " & listZálohy.Text & "? Poznámky stejného názvu budou přepsány.", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
        ' Nothing tells ObnovitZeZálohy to extract every entry.
        ObnovitZeZálohy(Nothing)
    End Sub

    ''' <summary>
    ''' Extracts one entry of the chosen backup, or all of them for Nothing, into the data folder.
    ''' </summary>
    Private Sub ObnovitZeZálohy(ByVal název As String)
        Try
            Using zip As ZipFile = ZipFile.Read(CestaZálohy())
                For Each položka As ZipEntry In zip
                    ' Extracting into SharePath recreates each group/note path and overwrites
                    ' existing files. Notes that are not in the backup are left untouched. The
                    ' name comparison is exact.
                    If název Is Nothing OrElse položka.FileName = název Then položka.Extract(SharePath, ExtractExistingFileAction.OverwriteSilently)
                Next
            End Using
            ' These calls run only if every extraction succeeded; any failure jumps to the error
            ' box.
            SestaveníMenu()
            KryptonMessageBox.Show("Obnovení dokončeno", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            KryptonMessageBox.Show("Chyba: " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ButtonSpecAny6_Click(sender As System.Object, e As System.EventArgs) Handles ButtonSpecAny6.Click
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        If listZálohy.Text = "" Then Exit Sub
        If KryptonMessageBox.Show("Opravdu chcete smazat zálohu " & listZálohy.Text & "?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
        ' sestaveníZáloh runs below even when the delete failed.
        Try : My.Computer.FileSystem.DeleteFile(CestaZálohy()) : Catch ex As Exception : KryptonMessageBox.Show("Chyba: " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error) : End Try
        sestaveníZáloh()
    End Sub

    ''' <summary>
    ''' Stores the backup made on closing (General/BackupSHDL, read by FormClosing) and describes it.
    ''' </summary>
    Private Sub rbNikdy_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbNikdy.CheckedChanged, rb1st.CheckedChanged, rb2nd.CheckedChanged, rb3rd.CheckedChanged, rbVždy.CheckedChanged
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        ' CheckedChanged fires for the button being unchecked as well, so only the newly checked
        ' one writes. That gives one write per switch.
        If Not sender.Checked Then Exit Sub
        ' The sender's position indexes the two arrays below, so all three arrays must keep the
        ' same order. For example, rb2nd gives 2, which selects "2ndLevel".
        Dim i As Integer = Array.IndexOf(New Object() {rbNikdy, rb1st, rb2nd, rb3rd, rbVždy}, sender)
        ini.Write("General", "BackupSHDL", {"never", "1stLevel", "2ndLevel", "3rdLevel", "always"}(i))
        lblBkPopis.Text = {"Při ukončení programu se záloha nevytváří.",
                           "Záloha se vytvoří při prvním ukončení programu v daný den.",
                           "Záloha se vytvoří při ukončení, je-li poslední záloha starší než den.",
                           "Záloha se vytvoří při ukončení, je-li poslední záloha starší než tři dny.",
                           "Záloha se vytvoří při každém ukončení programu."}(i)
    End Sub

#End Region

#Region "Správa poznámek"

    Private Sub treeSprávce_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles treeSprávce.AfterSelect
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        ' A note node resolves to its parent and a group node to itself.
        Dim skupina As TreeNode = If(e.Node.Parent, e.Node)
        ' FindStringExact returns -1 when no item matches, which clears the selection. This change
        ' clears cbPoznámka, so the note name must be set after it.
        cbSkupina.SelectedIndex = cbSkupina.FindStringExact(skupina.Text)
        ' A group node leaves no note chosen, so the note buttons cannot act on the last one.
        cbPoznámka.Text = If(e.Node.Parent Is Nothing, "", e.Node.Text)
    End Sub

    Private Sub cbSkupina_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbSkupina.SelectedIndexChanged
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        cbPoznámka.Items.Clear()
        cbPoznámka.Text = ""
        If cbSkupina.Text = "" Then Exit Sub
        ' The note list holds file names with their extension. That is why rename appends ".rtf"
        ' while move and delete use the name as it stands.
        For Each soubor As String In My.Computer.FileSystem.GetFiles(SharePath & "\" & cbSkupina.Text)
            cbPoznámka.Items.Add(My.Computer.FileSystem.GetFileInfo(soubor).Name)
        Next
    End Sub

    Private Sub cbPoznámka_TextChanged(sender As System.Object, e As System.EventArgs) Handles cbPoznámka.SelectedIndexChanged, cbPoznámka.TextChanged
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        Dim soubor As String = SharePath & "\" & cbSkupina.Text & "\" & cbPoznámka.Text
        RichTextBox1.Text = ""
        ' Any load failure leaves the preview empty.
        If cbPoznámka.Text <> "" And My.Computer.FileSystem.FileExists(soubor) Then
            Try : RichTextBox1.LoadFile(soubor, RichTextBoxStreamType.RichText) : Catch ex As Exception : End Try
        End If
    End Sub

    ''' <summary>
    ''' Warns, as KryptonButton4 does, when a name is empty or the target already exists.
    ''' </summary>
    Private Function NázevPlatný(ByVal cíl As String, ByVal ParamArray názvy() As String) As Boolean
        If Array.IndexOf(názvy, "") > -1 Then
            KryptonMessageBox.Show("Název skupiny či poznámky nesmí být prázdný", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        ElseIf My.Computer.FileSystem.FileExists(cíl) Or My.Computer.FileSystem.DirectoryExists(cíl) Then
            KryptonMessageBox.Show("Skupina či poznámka s tímto názvem již existuje, zadejte prosím jiný", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Runs one change of the data folder, then rebuilds the trees and lists.
    ''' </summary>
    Private Sub ZměnitPoznámky(ByVal změna As Action)
        ' Errors are shown, and the rebuild still runs afterwards, so the views match the disk
        ' even after a failed change.
        Try
            změna()
        Catch ex As Exception
            KryptonMessageBox.Show("Chyba: " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        NačteníSprávce()
        SestaveníMenu()
    End Sub

    Private Sub KryptonButton5_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton5.Click
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        ' The group, the current note and the new name must all be non-empty, and the new .rtf
        ' must not exist yet. For example, "a.rtf" with the new name "b" becomes "b.rtf" in the
        ' same group.
        If NázevPlatný(SharePath & "\" & cbSkupina.Text & "\" & tbNewPozName.Text & ".rtf", cbSkupina.Text, cbPoznámka.Text, tbNewPozName.Text) Then
            ZměnitPoznámky(Sub() My.Computer.FileSystem.RenameFile(SharePath & "\" & cbSkupina.Text & "\" & cbPoznámka.Text, tbNewPozName.Text & ".rtf"))
            ' The field is cleared whether or not the rename succeeded.
            tbNewPozName.Text = ""
        End If
    End Sub

    Private Sub KryptonButton7_Click_1(sender As System.Object, e As System.EventArgs) Handles KryptonButton7.Click
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        If NázevPlatný(SharePath & "\" & tbNewSkuName.Text, cbSkupina.Text, tbNewSkuName.Text) Then
            ' Only the folder is renamed; its notes move with it.
            ZměnitPoznámky(Sub() My.Computer.FileSystem.RenameDirectory(SharePath & "\" & cbSkupina.Text, tbNewSkuName.Text))
            tbNewSkuName.Text = ""
        End If
    End Sub

    Private Sub KryptonButton11_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton11.Click
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        ' The target group folder must not already hold a file with this note's name. An empty
        ' target group is refused.
        If NázevPlatný(SharePath & "\" & cbPřesunSekce.Text & "\" & cbPoznámka.Text, cbSkupina.Text, cbPoznámka.Text, cbPřesunSekce.Text) Then
            ZměnitPoznámky(Sub() My.Computer.FileSystem.MoveFile(SharePath & "\" & cbSkupina.Text & "\" & cbPoznámka.Text, SharePath & "\" & cbPřesunSekce.Text & "\" & cbPoznámka.Text))
        End If
    End Sub

    Private Sub KryptonButton8_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton8.Click
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        If NázevPlatný(SharePath & "\" & txNázevNové.Text, txNázevNové.Text) Then
            ZměnitPoznámky(Sub() My.Computer.FileSystem.CreateDirectory(SharePath & "\" & txNázevNové.Text))
            txNázevNové.Text = ""
        End If
    End Sub

    Private Sub KryptonButton9_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton9.Click
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        ' AndAlso shows the confirmation only when both names are filled in.
        If NázevPlatný("", cbSkupina.Text, cbPoznámka.Text) AndAlso KryptonMessageBox.Show("Opravdu chcete smazat poznámku " & cbSkupina.Text & " \ " & cbPoznámka.Text & "?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            ZměnitPoznámky(Sub() My.Computer.FileSystem.DeleteFile(SharePath & "\" & cbSkupina.Text & "\" & cbPoznámka.Text))
        End If
    End Sub

    Private Sub KryptonButton10_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton10.Click
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        If NázevPlatný("", cbSkupina.Text) AndAlso KryptonMessageBox.Show("Opravdu chcete smazat skupinu " & cbSkupina.Text & " i se všemi jejími poznámkami?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            ' DeleteAllContents removes the group folder together with every note in it.
            ZměnitPoznámky(Sub() My.Computer.FileSystem.DeleteDirectory(SharePath & "\" & cbSkupina.Text, FileIO.DeleteDirectoryOption.DeleteAllContents))
        End If
    End Sub

#End Region

End Class
