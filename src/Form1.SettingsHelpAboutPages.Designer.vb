Partial Class Form1
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.lblVP01.TabIndex = 14
        Me.lblVP01.Values.Text = "Nainstalované styly"
        Me.KryptonHeader20.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonHeader20.Location = New System.Drawing.Point(0, 0)
        Me.KryptonHeader20.Name = "KryptonHeader20"
        Me.KryptonHeader20.Size = New System.Drawing.Size(544, 30)
        Me.KryptonHeader20.StateCommon.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(188, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.KryptonHeader20.TabIndex = 0
        Me.KryptonHeader20.Values.Description = ""
        Me.KryptonHeader20.Values.Heading = "Volba pozadí"
        Me.KryptonHeader20.Values.Image = Nothing
        '
        'KryptonGroup11
        '
        Me.KryptonGroup11.Location = New System.Drawing.Point(1, 156)
        Me.KryptonGroup11.Name = "KryptonGroup11"
        '
        'KryptonGroup11.Panel
        '
        Me.KryptonGroup11.Panel.Controls.Add(Me.KryptonHeader12)
        Me.KryptonGroup11.Panel.Controls.Add(Me.KryptonBorderEdge16)
        Me.KryptonGroup11.Panel.Controls.Add(Me.KryptonLinkLabel2)
        Me.KryptonGroup11.Panel.Controls.Add(Me.KryptonLabel56)
        Me.KryptonGroup11.Panel.Controls.Add(Me.KryptonButton25)
        Me.KryptonGroup11.Panel.Controls.Add(Me.KryptonButton24)
        Me.KryptonGroup11.Panel.Controls.Add(Me.KryptonGroupBox10)
        Me.KryptonGroup11.Panel.Controls.Add(Me.KryptonTrackBar1)
        Me.KryptonGroup11.Panel.Controls.Add(Me.lblJumpNáhled)
        Me.KryptonGroup11.Panel.Controls.Add(Me.treeJumpList)
        Me.KryptonGroup11.Size = New System.Drawing.Size(436, 260)
        Me.KryptonGroup11.TabIndex = 8
        '
        'KryptonHeader12
        '
        Me.KryptonHeader12.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonHeader12.Location = New System.Drawing.Point(0, 0)
        Me.KryptonHeader12.Name = "KryptonHeader12"
        Me.KryptonHeader12.Size = New System.Drawing.Size(434, 30)
        Me.KryptonHeader12.TabIndex = 104
        Me.KryptonHeader12.Values.Description = ""
        Me.KryptonHeader12.Values.Heading = "Oblíbené poznámky a Jumplist"
        Me.KryptonHeader12.Values.Image = Nothing
        '
        'KryptonBorderEdge16
        '
        Me.KryptonBorderEdge16.AutoSize = False
        Me.KryptonBorderEdge16.Location = New System.Drawing.Point(302, 223)
        Me.KryptonBorderEdge16.Name = "KryptonBorderEdge16"
        Me.KryptonBorderEdge16.Size = New System.Drawing.Size(1, 25)
        Me.KryptonBorderEdge16.Text = "KryptonBorderEdge16"
        '
        'KryptonLinkLabel2
        '
        Me.KryptonLinkLabel2.Location = New System.Drawing.Point(209, 37)
        Me.KryptonLinkLabel2.Name = "KryptonLinkLabel2"
        Me.KryptonLinkLabel2.Size = New System.Drawing.Size(22, 18)
        Me.KryptonLinkLabel2.TabIndex = 103
        Me.KryptonLinkLabel2.TabStop = False
        Me.KryptonLinkLabel2.Values.Image = My.Resources.Resources._16_warring
        Me.KryptonLinkLabel2.Values.Text = ""
        '
        'KryptonLabel56
        '
        Me.KryptonLabel56.LabelStyle = CType(1, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.KryptonLabel56.Location = New System.Drawing.Point(11, 37)
        Me.KryptonLabel56.Name = "KryptonLabel56"
        Me.KryptonLabel56.Size = New System.Drawing.Size(106, 20)
        Me.KryptonLabel56.TabIndex = 102
        Me.KryptonLabel56.Values.Text = "Výpis poznámek"
        '
        'KryptonButton25
        '
        Me.KryptonButton25.ButtonStyle = CType(16, ComponentFactory.Krypton.Toolkit.ButtonStyle)
        Me.KryptonButton25.Location = New System.Drawing.Point(303, 223)
        Me.KryptonButton25.Name = "KryptonButton25"
        Me.KryptonButton25.Size = New System.Drawing.Size(121, 25)
        Me.KryptonButton25.StateCommon.Border.DrawBorders = CType(((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonButton25.TabIndex = 3
        Me.KryptonButton25.TabStop = False
        Me.KryptonButton25.Values.Text = "Uvolnit pozici"
        '
        'KryptonButton24
        '
        Me.KryptonButton24.Location = New System.Drawing.Point(209, 223)
        Me.KryptonButton24.Name = "KryptonButton24"
        Me.KryptonButton24.Size = New System.Drawing.Size(93, 25)
        Me.KryptonButton24.StateCommon.Border.DrawBorders = CType(((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonButton24.TabIndex = 2
        Me.KryptonButton24.TabStop = False
        Me.KryptonButton24.Values.Text = "Připojit"
        '
        'KryptonGroupBox10
        '
        Me.KryptonGroupBox10.CaptionStyle = CType(0, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.KryptonGroupBox10.GroupBackStyle = CType(27, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonGroupBox10.Location = New System.Drawing.Point(96, 108)
        Me.KryptonGroupBox10.Name = "KryptonGroupBox10"
        '
        'KryptonGroupBox10.Panel
        '
        Me.KryptonGroupBox10.Panel.Controls.Add(Me.KryptonLabel52)
        Me.KryptonGroupBox10.Panel.Controls.Add(Me.KryptonLabel53)
        Me.KryptonGroupBox10.Panel.Controls.Add(Me.cbJumpSku)
        Me.KryptonGroupBox10.Panel.Controls.Add(Me.cbJumpPoz)
        Me.KryptonGroupBox10.Size = New System.Drawing.Size(83, 79)
        Me.KryptonGroupBox10.TabIndex = 82
        Me.KryptonGroupBox10.Text = "Připojení poznámky do Jumplistu"
        Me.KryptonGroupBox10.Values.Heading = "Připojení poznámky do Jumplistu"
        Me.KryptonGroupBox10.Visible = False
        '
        'KryptonLabel52
        '
        Me.KryptonLabel52.Location = New System.Drawing.Point(3, 31)
        Me.KryptonLabel52.Name = "KryptonLabel52"
        Me.KryptonLabel52.Size = New System.Drawing.Size(67, 20)
        Me.KryptonLabel52.TabIndex = 72
        Me.KryptonLabel52.Values.Text = "Poznámka"
        '
        'KryptonLabel53
        '
        Me.KryptonLabel53.Location = New System.Drawing.Point(3, 9)
        Me.KryptonLabel53.Name = "KryptonLabel53"
        Me.KryptonLabel53.Size = New System.Drawing.Size(54, 20)
        Me.KryptonLabel53.TabIndex = 71
        Me.KryptonLabel53.Values.Text = "Skupina"
        '
        'cbJumpSku
        '
        Me.cbJumpSku.DropDownWidth = 120
        Me.cbJumpSku.Location = New System.Drawing.Point(90, 4)
        Me.cbJumpSku.Name = "cbJumpSku"
        Me.cbJumpSku.Size = New System.Drawing.Size(115, 21)
        Me.cbJumpSku.StateCommon.ComboBox.Back.Color1 = System.Drawing.Color.White
        Me.cbJumpSku.StateCommon.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.cbJumpSku.TabIndex = 0
        Me.cbJumpSku.TabStop = False
        '
        'cbJumpPoz
        '
        Me.cbJumpPoz.DropDownWidth = 120
        Me.cbJumpPoz.Location = New System.Drawing.Point(90, 30)
        Me.cbJumpPoz.Name = "cbJumpPoz"
        Me.cbJumpPoz.Size = New System.Drawing.Size(115, 21)
        Me.cbJumpPoz.StateCommon.ComboBox.Back.Color1 = System.Drawing.Color.White
        Me.cbJumpPoz.StateCommon.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.cbJumpPoz.TabIndex = 1
        Me.cbJumpPoz.TabStop = False
        '
        'KryptonTrackBar1
        '
        Me.KryptonTrackBar1.BackStyle = CType(20, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonTrackBar1.DrawBackground = True
        Me.KryptonTrackBar1.Location = New System.Drawing.Point(209, 58)
        Me.KryptonTrackBar1.Minimum = 1
        Me.KryptonTrackBar1.Name = "KryptonTrackBar1"
        Me.KryptonTrackBar1.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonTrackBar1.Size = New System.Drawing.Size(27, 156)
        Me.KryptonTrackBar1.TabIndex = 4
        Me.KryptonTrackBar1.TabStop = False
        Me.KryptonTrackBar1.Value = 10
        '
        'lblJumpNáhled
        '
        Me.lblJumpNáhled.Location = New System.Drawing.Point(242, 37)
        Me.lblJumpNáhled.Name = "lblJumpNáhled"
        Me.lblJumpNáhled.Size = New System.Drawing.Size(108, 180)
        Me.lblJumpNáhled.StateCommon.ShortText.Trim = ComponentFactory.Krypton.Toolkit.PaletteTextTrim.Word
        Me.lblJumpNáhled.TabIndex = 77
        Me.lblJumpNáhled.Values.Text = "Náhled Jumplistu:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "5." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "6." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "7." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "8." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "9." &
            "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "10."
        '
        'treeJumpList
        '
        Me.treeJumpList.BackStyle = CType(34, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.treeJumpList.BorderStyle = CType(34, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.treeJumpList.HideSelection = False
        Me.treeJumpList.ItemHeight = 25
        Me.treeJumpList.ItemStyle = CType(0, ComponentFactory.Krypton.Toolkit.ButtonStyle)
        Me.treeJumpList.Location = New System.Drawing.Point(14, 63)
        Me.treeJumpList.Name = "treeJumpList"
        Me.treeJumpList.Size = New System.Drawing.Size(178, 185)
        Me.treeJumpList.TabIndex = 84
        Me.treeJumpList.TabStop = False
        '
        'KryptonGroup14
        '
        Me.KryptonGroup14.Location = New System.Drawing.Point(442, 156)
        Me.KryptonGroup14.Name = "KryptonGroup14"
        '
        'KryptonGroup14.Panel
        '
        Me.KryptonGroup14.Panel.Controls.Add(Me.KryptonHeader13)
        Me.KryptonGroup14.Panel.Controls.Add(Me.KryptonLabel59)
        Me.KryptonGroup14.Panel.Controls.Add(Me.KryptonLabel51)
        Me.KryptonGroup14.Panel.Controls.Add(Me.KryptonLabel39)
        Me.KryptonGroup14.Panel.Controls.Add(Me.KryptonBorderEdge18)
        Me.KryptonGroup14.Panel.Controls.Add(Me.KryptonButton34)
        Me.KryptonGroup14.Panel.Controls.Add(Me.KryptonButton33)
        Me.KryptonGroup14.Panel.Controls.Add(Me.KryptonButton32)
        Me.KryptonGroup14.Panel.Controls.Add(Me.KryptonButton31)
        Me.KryptonGroup14.Panel.Controls.Add(Me.KryptonRadioButton2)
        Me.KryptonGroup14.Panel.Controls.Add(Me.rbVýchozí)
        Me.KryptonGroup14.Panel.Controls.Add(Me.KryptonLabel57)
        Me.KryptonGroup14.Panel.Controls.Add(Me.KryptonLabel58)
        Me.KryptonGroup14.Panel.Controls.Add(Me.lblAktualPath)
        Me.KryptonGroup14.Panel.Controls.Add(Me.tbNewPath)
        Me.KryptonGroup14.Size = New System.Drawing.Size(415, 260)
        Me.KryptonGroup14.TabIndex = 16
        '
        'KryptonHeader13
        '
        Me.KryptonHeader13.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonHeader13.Location = New System.Drawing.Point(0, 0)
        Me.KryptonHeader13.Name = "KryptonHeader13"
        Me.KryptonHeader13.Size = New System.Drawing.Size(413, 30)
        Me.KryptonHeader13.TabIndex = 54
        Me.KryptonHeader13.Values.Description = ""
        Me.KryptonHeader13.Values.Heading = "Umístění datových souborů"
        Me.KryptonHeader13.Values.Image = Nothing
        '
        'KryptonLabel59
        '
        Me.KryptonLabel59.LabelStyle = CType(2, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.KryptonLabel59.Location = New System.Drawing.Point(16, 228)
        Me.KryptonLabel59.Name = "KryptonLabel59"
        Me.KryptonLabel59.Size = New System.Drawing.Size(353, 20)
        Me.KryptonLabel59.TabIndex = 52
        Me.KryptonLabel59.Values.Image = My.Resources.Resources._16_info
        Me.KryptonLabel59.Values.Text = "Operace přesunu pozámek může trvat několik desítek sekund"
        '
        'KryptonLabel51
        '
        Me.KryptonLabel51.Location = New System.Drawing.Point(41, 197)
        Me.KryptonLabel51.Name = "KryptonLabel51"
        Me.KryptonLabel51.Size = New System.Drawing.Size(194, 20)
        Me.KryptonLabel51.TabIndex = 51
        Me.KryptonLabel51.Values.Text = "Pouze změnit umístění poznámek"
        '
        'KryptonLabel39
        '
        Me.KryptonLabel39.Location = New System.Drawing.Point(41, 171)
        Me.KryptonLabel39.Name = "KryptonLabel39"
        Me.KryptonLabel39.Size = New System.Drawing.Size(237, 20)
        Me.KryptonLabel39.TabIndex = 50
        Me.KryptonLabel39.Values.Text = "Přesunout poznámky do nového umístění"
        '
        'KryptonBorderEdge18
        '
        Me.KryptonBorderEdge18.AutoSize = False
        Me.KryptonBorderEdge18.Enabled = False
        Me.KryptonBorderEdge18.Location = New System.Drawing.Point(288, 191)
        Me.KryptonBorderEdge18.Name = "KryptonBorderEdge18"
        Me.KryptonBorderEdge18.Size = New System.Drawing.Size(113, 1)
        Me.KryptonBorderEdge18.Text = "KryptonBorderEdge18"
        '
        'KryptonButton34
        '
        Me.KryptonButton34.ButtonStyle = CType(16, ComponentFactory.Krypton.Toolkit.ButtonStyle)
        Me.KryptonButton34.Enabled = False
        Me.KryptonButton34.Location = New System.Drawing.Point(288, 192)
        Me.KryptonButton34.Name = "KryptonButton34"
        Me.KryptonButton34.Size = New System.Drawing.Size(113, 25)
        Me.KryptonButton34.StateCommon.Border.DrawBorders = CType(((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonButton34.TabIndex = 49
        Me.KryptonButton34.TabStop = False
        Me.KryptonButton34.Values.Text = "Změnit"
        '
        'KryptonButton33
        '
        Me.KryptonButton33.Enabled = False
        Me.KryptonButton33.Location = New System.Drawing.Point(288, 166)
        Me.KryptonButton33.Name = "KryptonButton33"
        Me.KryptonButton33.Size = New System.Drawing.Size(113, 25)
        Me.KryptonButton33.StateCommon.Border.DrawBorders = CType(((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonButton33.TabIndex = 48
        Me.KryptonButton33.TabStop = False
        Me.KryptonButton33.Values.Text = "Přesunout"
        '
        'KryptonButton32
        '
        Me.KryptonButton32.Location = New System.Drawing.Point(288, 38)
        Me.KryptonButton32.Name = "KryptonButton32"
        Me.KryptonButton32.Size = New System.Drawing.Size(113, 25)
        Me.KryptonButton32.TabIndex = 41
        Me.KryptonButton32.TabStop = False
        Me.KryptonButton32.Values.Text = "Uložit"
        Me.KryptonButton32.Visible = False
        '
        'KryptonButton31
        '
        Me.KryptonButton31.ButtonStyle = CType(16, ComponentFactory.Krypton.Toolkit.ButtonStyle)
        Me.KryptonButton31.Enabled = False
        Me.KryptonButton31.Location = New System.Drawing.Point(346, 132)
        Me.KryptonButton31.Name = "KryptonButton31"
        Me.KryptonButton31.Size = New System.Drawing.Size(55, 25)
        Me.KryptonButton31.TabIndex = 40
        Me.KryptonButton31.TabStop = False
        Me.KryptonButton31.Values.Text = "Vybrat"
        '
        'KryptonRadioButton2
        '
        Me.KryptonRadioButton2.Location = New System.Drawing.Point(41, 134)
        Me.KryptonRadioButton2.Name = "KryptonRadioButton2"
        Me.KryptonRadioButton2.Size = New System.Drawing.Size(59, 20)
        Me.KryptonRadioButton2.TabIndex = 39
        Me.KryptonRadioButton2.TabStop = False
        Me.KryptonRadioButton2.Values.Text = "Vlastní"
        '
        'rbVýchozí
        '
        Me.rbVýchozí.Location = New System.Drawing.Point(41, 108)
        Me.rbVýchozí.Name = "rbVýchozí"
        Me.rbVýchozí.Size = New System.Drawing.Size(65, 20)
        Me.rbVýchozí.TabIndex = 38
        Me.rbVýchozí.TabStop = False
        Me.rbVýchozí.Values.Text = "Výchozí"
        '
        'KryptonLabel57
        '
        Me.KryptonLabel57.Location = New System.Drawing.Point(11, 82)
        Me.KryptonLabel57.Name = "KryptonLabel57"
        Me.KryptonLabel57.Size = New System.Drawing.Size(92, 20)
        Me.KryptonLabel57.TabIndex = 37
        Me.KryptonLabel57.Values.Text = "Nové umístění:"
        '
        'KryptonLabel58
        '
        Me.KryptonLabel58.Location = New System.Drawing.Point(11, 38)
        Me.KryptonLabel58.Name = "KryptonLabel58"
        Me.KryptonLabel58.Size = New System.Drawing.Size(108, 20)
        Me.KryptonLabel58.TabIndex = 36
        Me.KryptonLabel58.Values.Text = "Aktuální umístění:"
        '
        'lblAktualPath
        '
        Me.lblAktualPath.AutoSize = False
        Me.lblAktualPath.Location = New System.Drawing.Point(41, 58)
        Me.lblAktualPath.Name = "lblAktualPath"
        Me.lblAktualPath.Size = New System.Drawing.Size(360, 20)
        Me.lblAktualPath.StateNormal.ShortText.Trim = ComponentFactory.Krypton.Toolkit.PaletteTextTrim.EllipsisWord
        Me.lblAktualPath.TabIndex = 35
        Me.lblAktualPath.Values.Text = "..."
        '
        'tbNewPath
        '
        Me.tbNewPath.Location = New System.Drawing.Point(106, 134)
        Me.tbNewPath.Name = "tbNewPath"
        Me.tbNewPath.ReadOnly = True
        Me.tbNewPath.Size = New System.Drawing.Size(234, 20)
        Me.tbNewPath.TabIndex = 34
        Me.tbNewPath.TabStop = False
        '
        'KryptonGroup5
        '
        Me.KryptonGroup5.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup5.Name = "KryptonGroup5"
        '
        'KryptonGroup5.Panel
        '
        Me.KryptonGroup5.Panel.Controls.Add(Me.KryptonHeader11)
        Me.KryptonGroup5.Panel.Controls.Add(Me.KryptonLinkLabel1)
        Me.KryptonGroup5.Panel.Controls.Add(Me.KryptonLabel17)
        Me.KryptonGroup5.Panel.Controls.Add(Me.KryptonLabel14)
        Me.KryptonGroup5.Panel.Controls.Add(Me.chbGrEff)
        Me.KryptonGroup5.Panel.Controls.Add(Me.tbPrůhlednost)
        Me.KryptonGroup5.Panel.Controls.Add(Me.chbOnTop)
        Me.KryptonGroup5.Panel.Controls.Add(Me.KryptonLabel13)
        Me.KryptonGroup5.Panel.Controls.Add(Me.chbOnTask)
        Me.KryptonGroup5.Panel.Controls.Add(Me.KryptonLabel16)
        Me.KryptonGroup5.Size = New System.Drawing.Size(305, 150)
        Me.KryptonGroup5.TabIndex = 7
        '
        'KryptonHeader11
        '
        Me.KryptonHeader11.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonHeader11.Location = New System.Drawing.Point(0, 0)
        Me.KryptonHeader11.Name = "KryptonHeader11"
        Me.KryptonHeader11.Size = New System.Drawing.Size(303, 30)
        Me.KryptonHeader11.TabIndex = 24
        Me.KryptonHeader11.Values.Description = ""
        Me.KryptonHeader11.Values.Heading = "Možnosti okna"
        Me.KryptonHeader11.Values.Image = Nothing
        '
        'KryptonLinkLabel1
        '
        Me.KryptonLinkLabel1.Location = New System.Drawing.Point(147, 119)
        Me.KryptonLinkLabel1.Name = "KryptonLinkLabel1"
        Me.KryptonLinkLabel1.Size = New System.Drawing.Size(22, 18)
        Me.KryptonLinkLabel1.TabIndex = 23
        Me.KryptonLinkLabel1.TabStop = False
        Me.KryptonLinkLabel1.Values.Image = My.Resources.Resources._16_info
        Me.KryptonLinkLabel1.Values.Text = ""
        '
        'KryptonLabel17
        '
        Me.KryptonLabel17.Location = New System.Drawing.Point(12, 39)
        Me.KryptonLabel17.Name = "KryptonLabel17"
        Me.KryptonLabel17.Size = New System.Drawing.Size(122, 20)
        Me.KryptonLabel17.TabIndex = 13
        Me.KryptonLabel17.Values.Text = "Neprůhlednost okna"
        '
        'KryptonLabel14
        '
        Me.KryptonLabel14.Location = New System.Drawing.Point(12, 117)
        Me.KryptonLabel14.Name = "KryptonLabel14"
        Me.KryptonLabel14.Size = New System.Drawing.Size(139, 20)
        Me.KryptonLabel14.TabIndex = 20
        Me.KryptonLabel14.Values.Text = "Zapnout grafické efekty"
        '
        'chbGrEff
        '
        Me.chbGrEff.LabelStyle = CType(0, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.chbGrEff.Location = New System.Drawing.Point(193, 117)
        Me.chbGrEff.Name = "chbGrEff"
        Me.chbGrEff.Size = New System.Drawing.Size(70, 20)
        Me.chbGrEff.TabIndex = 16
        Me.chbGrEff.TabStop = False
        Me.chbGrEff.Text = "Zapnuto"
        Me.chbGrEff.Values.Text = "Zapnuto"
        '
        'tbPrůhlednost
        '
        Me.tbPrůhlednost.BackStyle = CType(20, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.tbPrůhlednost.DrawBackground = True
        Me.tbPrůhlednost.Location = New System.Drawing.Point(157, 39)
        Me.tbPrůhlednost.Maximum = 100
        Me.tbPrůhlednost.Minimum = 20
        Me.tbPrůhlednost.Name = "tbPrůhlednost"
        Me.tbPrůhlednost.Size = New System.Drawing.Size(135, 20)
        Me.tbPrůhlednost.TabIndex = 12
        Me.tbPrůhlednost.TabStop = False
        Me.tbPrůhlednost.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.tbPrůhlednost.TrackBarSize = ComponentFactory.Krypton.Toolkit.PaletteTrackBarSize.Small
        Me.tbPrůhlednost.Value = 99
        '
        'chbOnTop
        '
        Me.chbOnTop.LabelStyle = CType(0, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.chbOnTop.Location = New System.Drawing.Point(193, 65)
        Me.chbOnTop.Name = "chbOnTop"
        Me.chbOnTop.Size = New System.Drawing.Size(70, 20)
        Me.chbOnTop.TabIndex = 14
        Me.chbOnTop.TabStop = False
        Me.chbOnTop.Text = "Zapnuto"
        Me.chbOnTop.Values.Text = "Zapnuto"
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.Location = New System.Drawing.Point(12, 91)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.Size = New System.Drawing.Size(159, 20)
        Me.KryptonLabel13.TabIndex = 19
        Me.KryptonLabel13.Values.Text = "Zobrazit na hlavním panelu"
        '
        'chbOnTask
        '
        Me.chbOnTask.LabelStyle = CType(0, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.chbOnTask.Location = New System.Drawing.Point(193, 91)
        Me.chbOnTask.Name = "chbOnTask"
        Me.chbOnTask.Size = New System.Drawing.Size(70, 20)
        Me.chbOnTask.TabIndex = 15
        Me.chbOnTask.TabStop = False
        Me.chbOnTask.Text = "Zapnuto"
        Me.chbOnTask.Values.Text = "Zapnuto"
        '
        'KryptonLabel16
        '
        Me.KryptonLabel16.Location = New System.Drawing.Point(12, 65)
        Me.KryptonLabel16.Name = "KryptonLabel16"
        Me.KryptonLabel16.Size = New System.Drawing.Size(110, 20)
        Me.KryptonLabel16.TabIndex = 17
        Me.KryptonLabel16.Values.Text = "Okno vždy nahoře"
        '
        'XtraTabPage4
        '
        Me.XtraTabPage4.Controls.Add(Me.Panel6)
        Me.XtraTabPage4.Name = "XtraTabPage4"
        Me.XtraTabPage4.Size = New System.Drawing.Size(878, 436)
        Me.XtraTabPage4.Text = "Nápověda"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.KryptonGroup15)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(878, 436)
        Me.Panel6.TabIndex = 6
        '
        'KryptonGroup15
        '
        Me.KryptonGroup15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.KryptonGroup15.Location = New System.Drawing.Point(11, 11)
        Me.KryptonGroup15.Name = "KryptonGroup15"
        '
        'KryptonGroup15.Panel
        '
        Me.KryptonGroup15.Panel.Controls.Add(Me.KryptonTextBox2)
        Me.KryptonGroup15.Panel.Controls.Add(Me.KryptonHeader15)
        Me.KryptonGroup15.Panel.Controls.Add(Me.KryptonGroup17)
        Me.KryptonGroup15.Size = New System.Drawing.Size(858, 416)
        Me.KryptonGroup15.TabIndex = 15
        '
        'KryptonTextBox2
        '
        Me.KryptonTextBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonTextBox2.Location = New System.Drawing.Point(236, 8)
        Me.KryptonTextBox2.Name = "KryptonTextBox2"
        Me.KryptonTextBox2.Size = New System.Drawing.Size(55, 20)
        Me.KryptonTextBox2.TabIndex = 12
        Me.KryptonTextBox2.TabStop = False
        Me.KryptonTextBox2.Visible = False
        '
        'KryptonHeader15
        '
        Me.KryptonHeader15.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.ButtonSpecAny4})
        Me.KryptonHeader15.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonHeader15.Location = New System.Drawing.Point(0, 0)
        Me.KryptonHeader15.Name = "KryptonHeader15"
        Me.KryptonHeader15.Size = New System.Drawing.Size(856, 30)
        Me.KryptonHeader15.TabIndex = 0
        Me.KryptonHeader15.Values.Description = ""
        Me.KryptonHeader15.Values.Heading = "Online nápověda"
        Me.KryptonHeader15.Values.Image = Nothing
        '
        'ButtonSpecAny4
        '
        Me.ButtonSpecAny4.Style = CType(15, ComponentFactory.Krypton.Toolkit.PaletteButtonStyle)
        Me.ButtonSpecAny4.Text = "Otevřít v prohlížeči"
        Me.ButtonSpecAny4.UniqueName = "C21BD11B71494BB5019DE77661DFA3BF"
        '
        'KryptonGroup17
        '
        Me.KryptonGroup17.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonGroup17.Location = New System.Drawing.Point(11, 40)
        Me.KryptonGroup17.Name = "KryptonGroup17"
        '
        'KryptonGroup17.Panel
        '
        Me.KryptonGroup17.Panel.Controls.Add(Me.WebBrowser2)
        Me.KryptonGroup17.Size = New System.Drawing.Size(834, 362)
        Me.KryptonGroup17.TabIndex = 11
        '
        'WebBrowser2
        '
        Me.WebBrowser2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser2.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser2.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser2.Name = "WebBrowser2"
        Me.WebBrowser2.Size = New System.Drawing.Size(832, 360)
        Me.WebBrowser2.TabIndex = 10
        Me.WebBrowser2.TabStop = False
        '
        'XtraTabPage10
        '
        Me.XtraTabPage10.Controls.Add(Me.Panel7)
        Me.XtraTabPage10.Name = "XtraTabPage10"
        Me.XtraTabPage10.Size = New System.Drawing.Size(878, 436)
        Me.XtraTabPage10.Text = "O programu"
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.Panel8)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(878, 436)
        Me.Panel7.TabIndex = 8
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.White
        Me.Panel8.Controls.Add(Me.KryptonGroup2)
        Me.Panel8.Controls.Add(Me.KryptonGroup4)
        Me.Panel8.Controls.Add(Me.KryptonGroup3)
        Me.Panel8.Controls.Add(Me.KryptonGroup1)
        Me.Panel8.Location = New System.Drawing.Point(11, 11)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(857, 412)
        Me.Panel8.TabIndex = 0
        '
        'KryptonGroup2
        '
        Me.KryptonGroup2.Location = New System.Drawing.Point(301, 132)
        Me.KryptonGroup2.Name = "KryptonGroup2"
        '
        'KryptonGroup2.Panel
        '
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonHeader5)
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonLabel8)
        Me.KryptonGroup2.Panel.Controls.Add(Me.nwebbrowser)
        Me.KryptonGroup2.Panel.Controls.Add(Me.btnUložitKlíč)
        Me.KryptonGroup2.Panel.Controls.Add(Me.tbActOverMail)
        Me.KryptonGroup2.Panel.Controls.Add(Me.tbActOverKlic)
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonLabel6)
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonLabel7)
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonLabel10)
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonLabel5)
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonLabel9)
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonBorderEdge1)
        Me.KryptonGroup2.Panel.Controls.Add(Me.btnAktOnline)
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonButton6)
        Me.KryptonGroup2.Panel.Controls.Add(Me.SlideAktiv_img)
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonLabel4)
        Me.KryptonGroup2.Panel.Controls.Add(Me.lblOnlineAktivace)
        Me.KryptonGroup2.Size = New System.Drawing.Size(556, 280)
        Me.KryptonGroup2.TabIndex = 5
        '
        'KryptonHeader5
        '
        Me.KryptonHeader5.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonHeader5.Location = New System.Drawing.Point(0, 0)
        Me.KryptonHeader5.Name = "KryptonHeader5"
        Me.KryptonHeader5.Size = New System.Drawing.Size(554, 30)
        Me.KryptonHeader5.TabIndex = 16
        Me.KryptonHeader5.Values.Description = "Aktivováním programu odemknete všechny funkce"
        Me.KryptonHeader5.Values.Heading = "Aktivace"
        Me.KryptonHeader5.Values.Image = Nothing
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(129, 200)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(244, 20)
        Me.KryptonLabel8.TabIndex = 13
        Me.KryptonLabel8.Values.Text = "Zadejte získané údaje z aktivačního emailu:"
        '
        'nwebbrowser
        '
        Me.nwebbrowser.Location = New System.Drawing.Point(396, 37)
        Me.nwebbrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.nwebbrowser.Name = "nwebbrowser"
        Me.nwebbrowser.Size = New System.Drawing.Size(146, 20)
        Me.nwebbrowser.TabIndex = 4
        Me.nwebbrowser.Visible = False
        '
        'btnUložitKlíč
        '
        Me.btnUložitKlíč.Enabled = False
        Me.btnUložitKlíč.Location = New System.Drawing.Point(425, 241)
        Me.btnUložitKlíč.Name = "btnUložitKlíč"
        Me.btnUložitKlíč.Size = New System.Drawing.Size(117, 25)
        Me.btnUložitKlíč.TabIndex = 3
        Me.btnUložitKlíč.TabStop = False
        Me.btnUložitKlíč.Values.Text = "Uložit klíč"
        '
        'tbActOverMail
        '
        Me.tbActOverMail.Enabled = False
        Me.tbActOverMail.Location = New System.Drawing.Point(217, 226)
        Me.tbActOverMail.Name = "tbActOverMail"
        Me.tbActOverMail.Size = New System.Drawing.Size(136, 20)
        Me.tbActOverMail.TabIndex = 1
        Me.tbActOverMail.TabStop = False
        '
        'tbActOverKlic
        '
        Me.tbActOverKlic.Enabled = False
        Me.tbActOverKlic.Location = New System.Drawing.Point(217, 246)
        Me.tbActOverKlic.Mask = "0000-0000-0000-0000"
        Me.tbActOverKlic.Name = "tbActOverKlic"
        Me.tbActOverKlic.Size = New System.Drawing.Size(136, 20)
        Me.tbActOverKlic.TabIndex = 2
        Me.tbActOverKlic.TabStop = False
        Me.tbActOverKlic.Text = "    -    -    -"
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.LabelStyle = CType(1, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.KryptonLabel6.Location = New System.Drawing.Point(277, 174)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(46, 20)
        Me.KryptonLabel6.TabIndex = 12
        Me.KryptonLabel6.Values.Text = "37655"
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.LabelStyle = CType(1, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.KryptonLabel7.Location = New System.Drawing.Point(129, 116)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(102, 20)
        Me.KryptonLabel7.TabIndex = 11
        Me.KryptonLabel7.Values.Text = "Offline aktivace"
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(129, 246)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(84, 20)
        Me.KryptonLabel10.TabIndex = 7
        Me.KryptonLabel10.Values.Text = "Aktivační klíč:"
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(129, 67)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(249, 36)
        Me.KryptonLabel5.TabIndex = 9
        Me.KryptonLabel5.Values.Text = "Online aktivace proběhne během pár vteřin." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Není potřeba z" &
    "adávat emalovou adresu."
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(129, 226)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(42, 20)
        Me.KryptonLabel9.TabIndex = 6
        Me.KryptonLabel9.Values.Text = "Email:"
        '
        'KryptonBorderEdge1
        '
        Me.KryptonBorderEdge1.AutoSize = False
        Me.KryptonBorderEdge1.Location = New System.Drawing.Point(129, 109)
        Me.KryptonBorderEdge1.Name = "KryptonBorderEdge1"
        Me.KryptonBorderEdge1.Size = New System.Drawing.Size(413, 1)
        Me.KryptonBorderEdge1.Text = "KryptonBorderEdge1"
        '
        'btnAktOnline
        '
        Me.btnAktOnline.Enabled = False
        Me.btnAktOnline.Location = New System.Drawing.Point(425, 78)
        Me.btnAktOnline.Name = "btnAktOnline"
        Me.btnAktOnline.Size = New System.Drawing.Size(117, 25)
        Me.btnAktOnline.TabIndex = 0
        Me.btnAktOnline.TabStop = False
        Me.btnAktOnline.Values.Text = "Online aktivace"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.LabelStyle = CType(1, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.KryptonLabel1.Location = New System.Drawing.Point(129, 41)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(100, 20)
        Me.KryptonLabel1.TabIndex = 3
        Me.KryptonLabel1.Values.Text = "Online aktivace"
        '
        'KryptonButton6
        '
        Me.KryptonButton6.ButtonStyle = CType(16, ComponentFactory.Krypton.Toolkit.ButtonStyle)
        Me.KryptonButton6.Enabled = False
        Me.KryptonButton6.Location = New System.Drawing.Point(425, 132)
        Me.KryptonButton6.Name = "KryptonButton6"
        Me.KryptonButton6.Size = New System.Drawing.Size(117, 25)
        Me.KryptonButton6.TabIndex = 0
        Me.KryptonButton6.TabStop = False
        Me.KryptonButton6.Values.Text = "Otevřít formulář"
        '
        'SlideAktiv_img
        '
        Me.SlideAktiv_img.Cursor = System.Windows.Forms.Cursors.AppStarting
        Me.SlideAktiv_img.Enabled = False
        Me.SlideAktiv_img.Images.Add(CType(resources.GetObject("SlideAktiv_img.Images"), System.Drawing.Image))
        Me.SlideAktiv_img.LayoutMode = CType(4, DevExpress.Utils.Drawing.ImageLayoutMode)
        Me.SlideAktiv_img.Location = New System.Drawing.Point(13, 41)
        Me.SlideAktiv_img.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.SlideAktiv_img.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SlideAktiv_img.Name = "SlideAktiv_img"
        Me.SlideAktiv_img.ScrollButtonFadeAnimationTime = 500000
        Me.SlideAktiv_img.Size = New System.Drawing.Size(110, 225)
        Me.SlideAktiv_img.TabIndex = 4
        Me.SlideAktiv_img.Text = "ImageSlider1"
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(129, 142)
    End Sub

End Class
