' Startup of the main note window. Form1_Load restores window geometry and options from ini, then
' checks that folders can be created in both the program folder and the data folder. If either
' check fails, it relaunches itself with the "runas" verb and exits. Otherwise it builds the menu
' and opens a note named on the command line, either as a private external rich-text file or as a
' group and note under the data folder. A note opened that way is registered in iniCO so other
' windows can see it is open. Styles, the default font and the layout offsets are applied last,
' and LoadLayout then reads those offsets to crop the layout image into the form and panel
' backgrounds.
Imports Gold_MyMemory
Imports System.IO
Imports System.Drawing.Printing
Imports System.Threading
Imports System.Drawing.Drawing2D
Imports Gold_MyMemory.workIni
Imports System.Windows
Imports System.Runtime.InteropServices
Imports Ionic.Zip
Imports DevExpress.XtraTabs.Functions
Imports Microsoft.Win32
Imports System
Imports ComponentFactory.Krypton.Toolkit
Imports ComponentFactory.Krypton.Navigator

Namespace Global.Gold_MyMemory
Partial Public Class Form1 : Inherits KryptonForm : Implements IComparer



#Region "Form1_Load"


    Private Sub Form1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ' When Log is on, the method name is written to logIni with the date and the time in
        ' milliseconds, followed by a 3 ms pause.
        If Log = True Then logIni.Write(DateString, TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name) : Thread.Sleep(3)

        Me.Location = New Point(ini.ReadInteger("General", "LocX", 150), ini.ReadInteger("General", "LocY", 150))
        ' Only the top-left corner is tested against the primary working area. A window at X=3000
        ' on a 1920-wide screen, or at a negative X on a monitor to the left, is moved to (0,0).
        If Me.Location.X < 0 Or Me.Location.X > My.Computer.Screen.WorkingArea.Width Or Me.Location.Y < 0 Or Me.Location.Y > My.Computer.Screen.WorkingArea.Height Then Me.Location = New Point(0, 0)
        Me.Size = New Size(ini.ReadInteger("General", "SizX", Me.Size.Width), ini.ReadInteger("General", "SizY", Me.Size.Height))
        ' Opac is a percentage, so 100 gives opacity 1.0 and 50 gives 0.5.
        Me.Opacity = ini.ReadInteger("General", "Opac", 100) / 100
        ' The handlers are called directly because CheckedChanged fires only when the value
        ' changes, and the stored setting must be applied even when it matches the designer
        ' default.
        chbOnTop.Checked = ini.ReadBoolean("General", "OnTop", False) : chbOnTop_CheckedChanged(Nothing, Nothing)
        chbOnTask.Checked = ini.ReadBoolean("General", "OnTask", True) : chbOnTask_CheckedChanged(Nothing, Nothing)
        chbGrEff.Checked = ini.ReadBoolean("General", "GrEff", True) : setGraphicsEffects = chbGrEff.Checked

        Try
            My.Computer.FileSystem.CreateDirectory(Me.SharePath & "\")
            My.Computer.FileSystem.CreateDirectory(My.Application.Info.DirectoryPath & "\Backup\" & My.User.Name)
        Catch ex As Exception
        End Try

        ' In a single-line If, every colon-separated statement is conditional, so all four slides
        ' get a 1 ms animation only when effects are off.
        If setGraphicsEffects = False Then SlideAktual_img.AnimationTime = 1 : SlideAktiv_img.AnimationTime = 1 : SlideAktualizace.AnimationTime = 1 : SlideAktivace.AnimationTime = 1

        Dim installedFonts As New Drawing.Text.InstalledFontCollection
        Dim fonts As FontFamily() = installedFonts.Families
        ' Fills the font combo box with every installed font family name.
        For Each rodinaPísma As FontFamily In fonts : Me.cbFont.Items.Add(rodinaPísma.Name) : Next rodinaPísma

        ' The data folder is stored per user under DataPath. If the stored value is the program
        ' folder, or nothing is stored, the user name is appended as a subfolder.
        Me.SharePath = ini.ReadString("DataPath", My.User.Name, My.Application.Info.DirectoryPath)
        If Me.SharePath = My.Application.Info.DirectoryPath Then Me.SharePath = My.Application.Info.DirectoryPath & "\" & My.User.Name

        ' Write-rights probe: a folder named after the month number (1 to 12) is created and
        ' deleted; any failure in either folder sets Kontrola. In the data folder an existing
        ' folder of that name is a group, and it is left alone.
        Dim Kontrola As Boolean = False    'Práv na vytvoření a vytvoření složky logu v adresáři Golda.
        Try
            My.Computer.FileSystem.CreateDirectory(My.Application.Info.DirectoryPath & "\" & Now.Month)
            My.Computer.FileSystem.DeleteDirectory(My.Application.Info.DirectoryPath & "\" & Now.Month, FileIO.DeleteDirectoryOption.DeleteAllContents)
        Catch ex As Exception : Kontrola = True
        End Try

        Try
            Dim existujícíSkupina As Boolean = My.Computer.FileSystem.DirectoryExists(Me.SharePath & "\" & Now.Month)
            My.Computer.FileSystem.CreateDirectory(Me.SharePath & "\" & Now.Month)
            If Not existujícíSkupina Then My.Computer.FileSystem.DeleteDirectory(Me.SharePath & "\" & Now.Month, FileIO.DeleteDirectoryOption.DeleteAllContents)
        Catch ex As Exception : Kontrola = True
        End Try

        ' A failed probe leads to a relaunch that asks for elevation. If the user declines the
        ' prompt, Process.Start throws and the error is ignored. In every case this instance
        ' shrinks, records its exit reason in InternCommand and quits.
        If Kontrola = True Then
            Dim processStartInfo As New System.Diagnostics.ProcessStartInfo()
            processStartInfo.UseShellExecute = True
            processStartInfo.WorkingDirectory = Environment.CurrentDirectory
            processStartInfo.FileName = System.Windows.Forms.Application.ExecutablePath
            processStartInfo.Verb = "runas"
            Try
                System.Diagnostics.Process.Start(processStartInfo)
            Catch ex As Exception

            End Try

            Me.MinimumSize = New Size(0, 0) : Me.Size = Me.MinimumSize
            InternCommand = "Application.Exit"
            System.Windows.Forms.Application.Exit()
        Else
            ' Menu construction errors are ignored so startup can continue.
            Try : SestaveníMenu() : Catch ex As Exception : End Try

            'Příjmání externího spuštění Programu. Příjmání externích parametrů.
            Dim parametr As String = ""
            Dim Cesta As String = ""
            ' parametr is empty, so StartsWith always matches and Remove(0, 0) leaves the text
            ' unchanged. Cesta therefore ends up holding the last argument unchanged, or "" when
            ' there are no arguments.
            For Each param In My.Application.CommandLineArgs
                If param.ToLower.StartsWith(parametr) Then
                    Cesta = param.Remove(0, parametr.Length)
                End If
            Next

            Me.CommandInputArg = Cesta

            ' FileExists("") is False, so a start without arguments skips the whole note-opening
            ' block.
            If My.Computer.FileSystem.FileExists(Me.CommandInputArg) = True Then

                Dim Část1, Část2, cestaText As String
                cestaText = Me.CommandInputArg : cestaText = cestaText.Remove(cestaText.Length - 4, 4)
                Dim y As Integer
                For y = 0 To cestaText.Length - 1
                    If cestaText(cestaText.Length - 1 - y) = "\" Then
                        Část1 = cestaText.Substring(cestaText.Length - y, y)
                        cestaText = cestaText.Remove(cestaText.Length - y - 1, Část1.Length + 1)
                        Exit For
                    End If
                Next
                For y = 0 To cestaText.Length - 1
                    If cestaText(cestaText.Length - 1 - y) = "\" Then
                        Část2 = cestaText.Substring(cestaText.Length - y, y)
                        Exit For
                    End If
                Next

                ' The test uses the group and note values held before this call, which are
                ' replaced at the assignment further down.
                If Not My.Computer.FileSystem.FileExists(SharePath & "\" & Skupina_Poznámka(0) & "\" & Skupina_Poznámka(1)) And My.Computer.FileSystem.FileExists(Me.CommandInputArg) Then
                    ' Only a path ending in "dll", case-sensitive, opens as a private note.
                    If Me.CommandInputArg.Substring(Me.CommandInputArg.Length - 3, 3) = "dll" Then

                        Me.panPoznámka.Text = "Externí soubor"
                        ' An external file disables the options tab, tabs 1 to 3 and the audio
                        ' panel.
                        Me.tabMožnosti.Visible = False : Me.XtraTabControl1.TabPages(1).PageEnabled = False : Me.XtraTabControl1.TabPages(2).PageEnabled = False : Me.XtraTabControl1.TabPages(3).PageEnabled = False : Me.panAudioTack.Enabled = False
                        Try
                            rtbox.LoadFile(Me.CommandInputArg, RichTextBoxStreamType.RichText)
                            Me.SoukromáPoznámka = True
                        Catch ex As Exception
                            KryptonMessageBox.Show("Chyba: " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Me.SoukromáPoznámka = False
                            GoTo La
                        End Try
                        ' A successfully loaded external file ends Load here, so pinned items,
                        ' styles, the font size, the Load flag and the layout are never applied.
                        ' When loading fails, GoTo La falls through to the ordinary group/note
                        ' path.
                        Exit Sub
La:
                    End If
                End If

                Skupina_Poznámka(0) = Část2 : Skupina_Poznámka(1) = Část1 & ".rtf"
                otevřeno_uloženo(0) = True
                Me.panPoznámka.Text = Skupina_Poznámka(0) & " \ " & Skupina_Poznámka(1)

                Dim Povolovac As Boolean = True
                ' Each iniCO section other than this window's COlabel is checked for a "co" value
                ' equal to "group-note". Only the first match is handled: Yes deletes that entry
                ' and continues, while No calls KryptonButton26_Click and blocks loading. Exit For
                ' stops the loop right after the deletion, so the changed section list is never
                ' indexed again.
                For i As Integer = 0 To iniCO.GetSectionNames.Count - 1
                    If iniCO.ReadString(iniCO.GetSectionNames()(i), "co", Nothing) = Skupina_Poznámka(0) & "-" & Skupina_Poznámka(1) And Not iniCO.GetSectionNames()(i) = CStr(COlabel) Then
                        If KryptonMessageBox.Show("Otevíraná poznámka je již otevřena v jiném okně programu Gold! MyMemory." & vbCrLf & "Chcete poznámku přesto otevřít?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                            iniCO.DeleteSection(iniCO.GetSectionNames()(i))
                            Povolovac = True
                        Else : KryptonButton26_Click(Nothing, Nothing) : Povolovac = False
                        End If : Exit For
                    End If
                Next
                If Povolovac = True Then
                    Try
                        rtbox.LoadFile(SharePath & "\" & Skupina_Poznámka(0) & "\" & Skupina_Poznámka(1), RichTextBoxStreamType.RichText)
                        ' The note is registered under this window's section only after LoadFile
                        ' succeeds, because a load failure jumps to the Catch before this Write.
                        iniCO.Write(COlabel, "co", Skupina_Poznámka(0) & "-" & Skupina_Poznámka(1))

                        If ini.ReadString("JumpList", "Item1Name", "-") = Me.panPoznámka.Text.Replace(" \ ", "\") Then
                            Me.panPoznámka.StateCommon.Back.Color1 = Me.chbtnPřipíchnuté1.StateCommon.Back.Color2
                        ElseIf ini.ReadString("JumpList", "Item2Name", "-") = Me.panPoznámka.Text.Replace(" \ ", "\") Then
                            Me.panPoznámka.StateCommon.Back.Color1 = Me.chbtnPřipíchnuté2.StateCommon.Back.Color2
                        ElseIf ini.ReadString("JumpList", "Item3Name", "-") = Me.panPoznámka.Text.Replace(" \ ", "\") Then
                            Me.panPoznámka.StateCommon.Back.Color1 = Me.chbtnPřipíchnuté3.StateCommon.Back.Color2
                        ElseIf ini.ReadString("JumpList", "Item4Name", "-") = Me.panPoznámka.Text.Replace(" \ ", "\") Then
                            Me.panPoznámka.StateCommon.Back.Color1 = Me.chbtnPřipíchnuté4.StateCommon.Back.Color2
                        ElseIf ini.ReadString("JumpList", "Item5Name", "-") = Me.panPoznámka.Text.Replace(" \ ", "\") Then
                            Me.panPoznámka.StateCommon.Back.Color1 = Me.chbtnPřipíchnuté5.StateCommon.Back.Color2
                        ElseIf ini.ReadString("JumpList", "Item6Name", "-") = Me.panPoznámka.Text.Replace(" \ ", "\") Then
                            Me.panPoznámka.StateCommon.Back.Color1 = Me.chbtnPřipíchnuté6.StateCommon.Back.Color2
                        ElseIf ini.ReadString("JumpList", "Item7Name", "-") = Me.panPoznámka.Text.Replace(" \ ", "\") Then
                            Me.panPoznámka.StateCommon.Back.Color1 = Me.chbtnPřipíchnuté7.StateCommon.Back.Color2
                        ElseIf ini.ReadString("JumpList", "Item8Name", "-") = Me.panPoznámka.Text.Replace(" \ ", "\") Then
                            Me.panPoznámka.StateCommon.Back.Color1 = Me.chbtnPřipíchnuté8.StateCommon.Back.Color2
                        ElseIf ini.ReadString("JumpList", "Item9Name", "-") = Me.panPoznámka.Text.Replace(" \ ", "\") Then
                            Me.panPoznámka.StateCommon.Back.Color1 = Me.chbtnPřipíchnuté9.StateCommon.Back.Color2
                        ElseIf ini.ReadString("JumpList", "Item10Name", "-") = Me.panPoznámka.Text.Replace(" \ ", "\") Then
                            Me.panPoznámka.StateCommon.Back.Color1 = Me.chbtnPřipíchnuté10.StateCommon.Back.Color2
                        Else
                            Me.panPoznámka.StateCommon.Back.Color1 = Color.White
                        End If
                    Catch ex As Exception : KryptonMessageBox.Show("Chyba: " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error) : End Try
                End If

            End If
            Připíchnuté()

            ' Both assignments depend on the If: an empty note name clears the first flag and sets
            ' the second.
            If Skupina_Poznámka(1) = "" Then otevřeno_uloženo(0) = False : otevřeno_uloženo(1) = True

            SestaveníStylů()
            ' The tab handler is called directly so the state of the currently selected page is
            ' applied once.
            XtraTabControl1_SelectedPageChanged(Nothing, Nothing)

            ' Load is cleared only after the handlers above have run.
            Me.Load = False
            'Nastaví implicitní velikost fontu pro nové texty
            Dim _defsize As Integer = ini.ReadInteger("Settings", "DefSize", 8)
            ' A size the Font constructor rejects, such as DefSize 0, falls back to 8. If 8 also
            ' fails, the existing selection font is kept.
            Try
                Me.rtbox.SelectionFont = New Font(Me.rtbox.Font.FontFamily, _defsize)
            Catch ex As Exception
                Try : Me.rtbox.SelectionFont = New Font(Me.rtbox.Font.FontFamily, 8) : Catch ex2 As Exception : End Try

            End Try

            ' An out-of-range value in a NumericUpDown throws, so the remaining lines of this Try
            ' are skipped and their values are not restored.
            Try
                Me.LayoutCorX.Value = ini.ReadInteger("Settings", "LayoutX", 0)
                Me.LayoutCorY.Value = ini.ReadInteger("Settings", "LayoutY", 0)
                Me.cbLayouts.Text = ini.ReadString("Settings", "Layout", "")
            Catch ex As Exception
            End Try
            ' Must run after LayoutCorX and LayoutCorY are set, because it reads them for the
            ' panel crop.
            Me.LoadLayout()
        End If
    End Sub

#End Region

#Region "Nastavení Layoutu"
    Public Sub LoadLayout()
        If Log = True Then logIni.Write(DateString, " " & TimeString & " " & Now.Millisecond, System.Reflection.MethodBase.GetCurrentMethod().Name) : Thread.Sleep(3)
        ' The image file name comes from ini, not from cbLayouts. Any read or decode failure,
        ' including an empty name that points at the folder itself, clears all three background
        ' images and ends the method.
        Try : Me.StateCommon.Header.Back.Image = Drawing.Image.FromStream(New IO.MemoryStream(My.Computer.FileSystem.ReadAllBytes(My.Application.Info.DirectoryPath & "\Layout\" & ini.ReadString("Settings", "Layout", "")))) : Catch ex As Exception : Me.StateCommon.Header.Back.Image = Nothing : Me.StateCommon.Back.Image = Nothing : Me.KryptonPanel2.StateCommon.Image = Nothing : Exit Sub : End Try

        Dim zdroj As New Rectangle(0, 0, 700, 350)
        Dim obrázekStylu As System.Drawing.Image = Me.StateCommon.Header.Back.Image
        Dim Obrázek1 As New Drawing.Bitmap(zdroj.Width, zdroj.Height)
        Using gObrázek As Graphics = Graphics.FromImage(Obrázek1)
            ' The top-left 700x350 pixels of the layout image become the form background. Areas
            ' the source does not cover stay transparent in the new bitmap.
            gObrázek.DrawImage(obrázekStylu, New Rectangle(0, 0, zdroj.Width, zdroj.Height), zdroj, GraphicsUnit.Pixel)
            Me.StateCommon.Back.Image = Obrázek1
        End Using

        Dim _Crop As New Rectangle(0, 0, 700, 350)
        Dim _imgCrop As Image = Me.StateCommon.Header.Back.Image
        Dim CropImage As New Bitmap(_Crop.Width, _Crop.Height)
        Using gCrop As Graphics = Graphics.FromImage(CropImage)
            ' The same region is drawn shifted by LayoutCorX+8 and LayoutCorY-30, so offsets of
            ' (0,0) move the image 8 px right and 30 px up inside the panel bitmap.
            gCrop.DrawImage(_imgCrop, New Rectangle(Me.LayoutCorX.Value + 8, Me.LayoutCorY.Value - 30, _Crop.Width, _Crop.Height), _Crop, GraphicsUnit.Pixel)
            Me.KryptonPanel2.StateCommon.Image = CropImage
        End Using

    End Sub

#End Region

End Class : End Namespace
