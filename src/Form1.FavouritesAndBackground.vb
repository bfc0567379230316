Imports System.Reflection
Imports ComponentFactory.Krypton.Toolkit

Partial Public Class Form1
    Inherits KryptonForm

#Region "Oblíbené poznámky a Jumplist"

    Private Sub treeJumpList_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles treeJumpList.AfterSelect
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        ' In a one-line If, both assignments depend on the condition, so only note nodes fill the
        ' two boxes.
        If e.Node.Parent IsNot Nothing Then cbJumpSku.Text = e.Node.Parent.Text : cbJumpPoz.Text = e.Node.Text
    End Sub

    ''' <summary>
    ''' Pins the chosen note in slot KryptonTrackBar1.Value, the slot that button N and jump list
    ''' item N read.
    ''' </summary>
    Private Sub KryptonButton24_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton24.Click
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        ' A slot is stored only when both the group and the note are named.
        If Not NázevPlatný("", cbJumpSku.Text, cbJumpPoz.Text) Then Exit Sub
        ' The track bar value picks the slot. For example, value 3 writes the keys Item3Name,
        ' Item3Sek, Item3Poz and Item3Path.
        Dim slot As String = "Item" & KryptonTrackBar1.Value
        ini.Write("JumpList", slot & "Name", cbJumpSku.Text & "\" & cbJumpPoz.Text)
        ini.Write("JumpList", slot & "Sek", cbJumpSku.Text)
        ini.Write("JumpList", slot & "Poz", cbJumpPoz.Text)
        ini.Write("JumpList", slot & "Path", SharePath & "\" & cbJumpSku.Text & "\" & cbJumpPoz.Text)
        ' The four calls run only after every key of the slot has been written.
        NáhledPoložekJL() : NačteníSprávce() : Připíchnuté() : zápisJumplistu()
    End Sub

    Private Sub KryptonButton25_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton25.Click
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        ' Clearing sets the name to "-" and empties the path. The Sek and Poz keys keep their old
        ' values.
        ini.Write("JumpList", "Item" & KryptonTrackBar1.Value & "Name", "-")
        ini.Write("JumpList", "Item" & KryptonTrackBar1.Value & "Path", "")
        NáhledPoložekJL() : NačteníSprávce() : Připíchnuté() : zápisJumplistu()
    End Sub

#End Region

#Region "Volba pozadí"

    ''' <summary>
    ''' The style chosen in cbLayouts, drawn by the preview.
    ''' </summary>
    Private vzorPozadí As Image

    Private Sub cbLayouts_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbLayouts.SelectedIndexChanged
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        Try
            ' The image is read into memory rather than opened from the file, so the style file
            ' stays unlocked and btnVP02 can delete it. Item 0 names no file, so it ends in
            ' Nothing.
            vzorPozadí = Drawing.Image.FromStream(New IO.MemoryStream(My.Computer.FileSystem.ReadAllBytes(My.Application.Info.DirectoryPath & "\Layout\" & cbLayouts.Text)))
        Catch ex As Exception
            vzorPozadí = Nothing
        End Try
        ' The handler is called directly to redraw the preview; it does not use its arguments.
        panVolbaPozadí_Paint(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' The preview draws the chosen style reduced, shifted as LoadLayout shifts it behind the window.
    ''' </summary>
    Private Sub panVolbaPozadí_Paint(sender As System.Object, e As System.EventArgs) Handles panVolbaPozadí.Paint, LayoutCorX.ValueChanged, LayoutCorY.ValueChanged
        ' With no style loaded, the preview is cleared.
        If vzorPozadí Is Nothing Then PictureBox2.StateCommon.Image = Nothing : Exit Sub
        Dim náhled As New Bitmap(PictureBox2.Width, PictureBox2.Height)
        Using g As Graphics = Graphics.FromImage(náhled)
            ' The same factor on both axes maps 700 px onto the preview width and keeps the
            ' proportions. For example, a 350 px wide box gives 0.5, so 700×350 is drawn as
            ' 350×175.
            g.ScaleTransform(PictureBox2.Width / 700, PictureBox2.Width / 700)
            ' The 700×350 top-left part of the image is drawn at (X+8, Y−30). For example, X=0 and
            ' Y=30 draw it at (8, 0).
            g.DrawImage(vzorPozadí, New Rectangle(LayoutCorX.Value + 8, LayoutCorY.Value - 30, 700, 350), New Rectangle(0, 0, 700, 350), GraphicsUnit.Pixel)
        End Using
        PictureBox2.StateCommon.Image = náhled
    End Sub

    Private Sub btnVP00_Click(sender As System.Object, e As System.EventArgs) Handles btnVP00.Click
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        ' Index 0 ("no style") or no selection stores an empty layout name.
        ini.Write("Settings", "Layout", If(cbLayouts.SelectedIndex < 1, "", cbLayouts.Text))
        ini.Write("Settings", "LayoutX", LayoutCorX.Value)
        ini.Write("Settings", "LayoutY", LayoutCorY.Value)
        LoadLayout()
    End Sub

    Private Sub btnVP01_Click(sender As System.Object, e As System.EventArgs) Handles btnVP01.Click
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        ' The last path segment becomes the file name, whether the text is a URL or a local path.
        Dim název As String = IO.Path.GetFileName(tbUrlLayout.Text.Replace("\", "/"))
        Dim cíl As String = My.Application.Info.DirectoryPath & "\Layout\" & název
        Try
            If tbUrlLayout.Text.StartsWith("http") Then
                ' This call downloads without credentials or a progress dialog, with a 99999 ms
                ' timeout, overwriting an existing file.
                My.Computer.Network.DownloadFile(tbUrlLayout.Text, cíl, "", "", False, 99999, True)
            Else
                My.Computer.FileSystem.CopyFile(tbUrlLayout.Text, cíl, True)
            End If
            ' Reinstalling a style does not add a second list entry.
            If Not cbLayouts.Items.Contains(název) Then cbLayouts.Items.Add(název)
            cbLayouts.Text = název
            tbUrlLayout.Text = ""
        Catch ex As Exception
            KryptonMessageBox.Show("Styl nelze nainstalovat: " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnVP02_Click(sender As System.Object, e As System.EventArgs) Handles btnVP02.Click
        If Log Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, MethodBase.GetCurrentMethod().Name) : Threading.Thread.Sleep(3)
        ' Item 0 is "-Žádný styl-", which is no file.
        If cbLayouts.SelectedIndex < 1 Then Exit Sub
        Try
            My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath & "\Layout\" & cbLayouts.Text)
            ' The entry is removed only after the file was deleted, and the selection then falls
            ' back to item 0.
            cbLayouts.Items.RemoveAt(cbLayouts.SelectedIndex)
            cbLayouts.SelectedIndex = 0
        Catch ex As Exception
            KryptonMessageBox.Show("Chyba: " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub KryptonLinkLabel4_LinkClicked(sender As System.Object, e As System.EventArgs) Handles KryptonLinkLabel4.LinkClicked
        KryptonMessageBox.Show("Styl pozadí je obrázek ve složce Layout. Za oknem programu se zobrazí jeho levá horní část (700 × 350 bodů), kterou lze posunout hodnotami X a Y.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

#End Region

End Class
