Partial Class Form1
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        '
        'chbtnPřipíchnuté4
        '
        Me.chbtnPřipíchnuté4.Location = New System.Drawing.Point(8, 137)
        Me.chbtnPřipíchnuté4.Name = "chbtnPřipíchnuté4"
        Me.chbtnPřipíchnuté4.Size = New System.Drawing.Size(169, 27)
        Me.chbtnPřipíchnuté4.StateCommon.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.chbtnPřipíchnuté4.StateCommon.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.chbtnPřipíchnuté4.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.chbtnPřipíchnuté4.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.chbtnPřipíchnuté4.TabIndex = 3
        Me.chbtnPřipíchnuté4.TabStop = False
        Me.chbtnPřipíchnuté4.Values.Text = ""
        '
        'chbtnPřipíchnuté5
        '
        Me.chbtnPřipíchnuté5.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Custom2
        Me.chbtnPřipíchnuté5.Location = New System.Drawing.Point(8, 170)
        Me.chbtnPřipíchnuté5.Name = "chbtnPřipíchnuté5"
        Me.chbtnPřipíchnuté5.Size = New System.Drawing.Size(169, 27)
        Me.chbtnPřipíchnuté5.StateCommon.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.chbtnPřipíchnuté5.StateCommon.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.chbtnPřipíchnuté5.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.chbtnPřipíchnuté5.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.chbtnPřipíchnuté5.TabIndex = 4
        Me.chbtnPřipíchnuté5.TabStop = False
        Me.chbtnPřipíchnuté5.Values.Text = ""
        '
        'chbtnPřipíchnuté9
        '
        Me.chbtnPřipíchnuté9.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Custom2
        Me.chbtnPřipíchnuté9.Location = New System.Drawing.Point(8, 302)
        Me.chbtnPřipíchnuté9.Name = "chbtnPřipíchnuté9"
        Me.chbtnPřipíchnuté9.Size = New System.Drawing.Size(169, 27)
        Me.chbtnPřipíchnuté9.StateCommon.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chbtnPřipíchnuté9.StateCommon.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chbtnPřipíchnuté9.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.chbtnPřipíchnuté9.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.chbtnPřipíchnuté9.TabIndex = 8
        Me.chbtnPřipíchnuté9.TabStop = False
        Me.chbtnPřipíchnuté9.Values.Text = ""
        '
        'chbtnPřipíchnuté6
        '
        Me.chbtnPřipíchnuté6.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Custom2
        Me.chbtnPřipíchnuté6.Location = New System.Drawing.Point(8, 203)
        Me.chbtnPřipíchnuté6.Name = "chbtnPřipíchnuté6"
        Me.chbtnPřipíchnuté6.Size = New System.Drawing.Size(169, 27)
        Me.chbtnPřipíchnuté6.StateCommon.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.chbtnPřipíchnuté6.StateCommon.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.chbtnPřipíchnuté6.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.chbtnPřipíchnuté6.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.chbtnPřipíchnuté6.TabIndex = 5
        Me.chbtnPřipíchnuté6.TabStop = False
        Me.chbtnPřipíchnuté6.Values.Text = ""
        '
        'chbtnPřipíchnuté8
        '
        Me.chbtnPřipíchnuté8.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Custom2
        Me.chbtnPřipíchnuté8.Location = New System.Drawing.Point(8, 269)
        Me.chbtnPřipíchnuté8.Name = "chbtnPřipíchnuté8"
        Me.chbtnPřipíchnuté8.Size = New System.Drawing.Size(169, 27)
        Me.chbtnPřipíchnuté8.StateCommon.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chbtnPřipíchnuté8.StateCommon.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chbtnPřipíchnuté8.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.chbtnPřipíchnuté8.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.chbtnPřipíchnuté8.TabIndex = 7
        Me.chbtnPřipíchnuté8.TabStop = False
        Me.chbtnPřipíchnuté8.Values.Text = ""
        '
        'chbtnPřipíchnuté7
        '
        Me.chbtnPřipíchnuté7.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Custom2
        Me.chbtnPřipíchnuté7.Location = New System.Drawing.Point(8, 236)
        Me.chbtnPřipíchnuté7.Name = "chbtnPřipíchnuté7"
        Me.chbtnPřipíchnuté7.Size = New System.Drawing.Size(169, 27)
        Me.chbtnPřipíchnuté7.StateCommon.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.chbtnPřipíchnuté7.StateCommon.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.chbtnPřipíchnuté7.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.chbtnPřipíchnuté7.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.chbtnPřipíchnuté7.TabIndex = 6
        Me.chbtnPřipíchnuté7.TabStop = False
        Me.chbtnPřipíchnuté7.Values.Text = ""
        '
        'XtraTabPage6
        '
        Me.XtraTabPage6.Controls.Add(Me.treePoznámky)
        Me.XtraTabPage6.Controls.Add(Me.KryptonHeader8)
        Me.XtraTabPage6.Image = CType(resources.GetObject("XtraTabPage6.Image"), System.Drawing.Image)
        Me.XtraTabPage6.Name = "XtraTabPage6"
        Me.XtraTabPage6.Size = New System.Drawing.Size(1, 413)
        Me.XtraTabPage6.Text = "Strom"
        '
        'treePoznámky
        '
        Me.treePoznámky.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.treePoznámky.BackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.CustomEmphasised1
        Me.treePoznámky.BorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.CustomEmphasised1
        Me.treePoznámky.ItemHeight = 25
        Me.treePoznámky.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.treePoznámky.Location = New System.Drawing.Point(3, 37)
        Me.treePoznámky.Name = "treePoznámky"
        Me.treePoznámky.Size = New System.Drawing.Size(178, 373)
        Me.treePoznámky.TabIndex = 2
        Me.treePoznámky.TabStop = False
        '
        'KryptonHeader8
        '
        Me.KryptonHeader8.AutoSize = False
        Me.KryptonHeader8.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.ButtonSpecAny3})
        Me.KryptonHeader8.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonHeader8.Location = New System.Drawing.Point(0, 0)
        Me.KryptonHeader8.Name = "KryptonHeader8"
        Me.KryptonHeader8.Size = New System.Drawing.Size(1, 31)
        Me.KryptonHeader8.StateCommon.Back.Color1 = System.Drawing.Color.White
        Me.KryptonHeader8.StateCommon.Back.Color2 = System.Drawing.Color.White
        Me.KryptonHeader8.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonHeader8.StateCommon.Border.Width = 0
        Me.KryptonHeader8.TabIndex = 1
        Me.KryptonHeader8.Values.Description = ""
        Me.KryptonHeader8.Values.Heading = "Otevřít"
        Me.KryptonHeader8.Values.Image = Nothing
        '
        'ButtonSpecAny3
        '
        Me.ButtonSpecAny3.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.Close
        Me.ButtonSpecAny3.UniqueName = "8CD7F15EC5F144E9869869C5BBF2E29D"
        '
        'XtraTabPage7
        '
        Me.XtraTabPage7.Controls.Add(Me.KryptonLinkLabel3)
        Me.XtraTabPage7.Controls.Add(Me.KryptonLabel60)
        Me.XtraTabPage7.Controls.Add(Me.KryptonButton28)
        Me.XtraTabPage7.Controls.Add(Me.KryptonBorderEdge19)
        Me.XtraTabPage7.Controls.Add(Me.KryptonButton26)
        Me.XtraTabPage7.Controls.Add(Me.KryptonLabel54)
        Me.XtraTabPage7.Controls.Add(Me.KryptonLabel55)
        Me.XtraTabPage7.Controls.Add(Me.KryptonBorderEdge15)
        Me.XtraTabPage7.Controls.Add(Me.KryptonLabel22)
        Me.XtraTabPage7.Controls.Add(Me.KryptonLabel21)
        Me.XtraTabPage7.Controls.Add(Me.KryptonLabel20)
        Me.XtraTabPage7.Controls.Add(Me.KryptonButton4)
        Me.XtraTabPage7.Controls.Add(Me.txtPoznámka)
        Me.XtraTabPage7.Controls.Add(Me.cbSlupina)
        Me.XtraTabPage7.Controls.Add(Me.KryptonHeader9)
        Me.XtraTabPage7.Image = CType(resources.GetObject("XtraTabPage7.Image"), System.Drawing.Image)
        Me.XtraTabPage7.Name = "XtraTabPage7"
        Me.XtraTabPage7.Size = New System.Drawing.Size(1, 413)
        Me.XtraTabPage7.Text = "Uložit"
        '
        'KryptonLinkLabel3
        '
        Me.KryptonLinkLabel3.Location = New System.Drawing.Point(12, 71)
        Me.KryptonLinkLabel3.Name = "KryptonLinkLabel3"
        Me.KryptonLinkLabel3.Size = New System.Drawing.Size(22, 18)
        Me.KryptonLinkLabel3.TabIndex = 24
        Me.KryptonLinkLabel3.TabStop = False
        Me.KryptonLinkLabel3.Values.Image = My.Resources.Resources._16_info
        Me.KryptonLinkLabel3.Values.Text = ""
        '
        'KryptonLabel60
        '
        Me.KryptonLabel60.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicControl
        Me.KryptonLabel60.Location = New System.Drawing.Point(6, 31)
        Me.KryptonLabel60.Name = "KryptonLabel60"
        Me.KryptonLabel60.Size = New System.Drawing.Size(162, 36)
        Me.KryptonLabel60.TabIndex = 19
        Me.KryptonLabel60.Values.Text = "Ukládání poznámek probíhá " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "zcela automaticky."
        '
        'KryptonButton28
        '
        Me.KryptonButton28.Location = New System.Drawing.Point(74, 68)
        Me.KryptonButton28.Name = "KryptonButton28"
        Me.KryptonButton28.Size = New System.Drawing.Size(103, 25)
        Me.KryptonButton28.TabIndex = 18
        Me.KryptonButton28.TabStop = False
        Me.KryptonButton28.Values.Text = "Uložit"
        '
        'KryptonBorderEdge19
        '
        Me.KryptonBorderEdge19.AutoSize = False
        Me.KryptonBorderEdge19.Location = New System.Drawing.Point(6, 100)
        Me.KryptonBorderEdge19.Name = "KryptonBorderEdge19"
        Me.KryptonBorderEdge19.Size = New System.Drawing.Size(172, 1)
        Me.KryptonBorderEdge19.Text = "KryptonBorderEdge19"
        '
        'KryptonButton26
        '
        Me.KryptonButton26.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Custom2
        Me.KryptonButton26.Location = New System.Drawing.Point(75, 371)
        Me.KryptonButton26.Name = "KryptonButton26"
        Me.KryptonButton26.Size = New System.Drawing.Size(103, 25)
        Me.KryptonButton26.TabIndex = 13
        Me.KryptonButton26.TabStop = False
        Me.KryptonButton26.Values.Text = "Nová poznámka"
        '
        'KryptonLabel54
        '
        Me.KryptonLabel54.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicControl
        Me.KryptonLabel54.Location = New System.Drawing.Point(6, 329)
        Me.KryptonLabel54.Name = "KryptonLabel54"
        Me.KryptonLabel54.Size = New System.Drawing.Size(137, 36)
        Me.KryptonLabel54.TabIndex = 12
        Me.KryptonLabel54.Values.Text = "Uloží se změny a otevře " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "se prázdná poznámka."
        '
        'KryptonLabel55
        '
        Me.KryptonLabel55.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.KryptonLabel55.Location = New System.Drawing.Point(6, 308)
        Me.KryptonLabel55.Name = "KryptonLabel55"
        Me.KryptonLabel55.Size = New System.Drawing.Size(105, 20)
        Me.KryptonLabel55.TabIndex = 11
        Me.KryptonLabel55.Values.Text = "Nová poznámka"
        '
        'KryptonBorderEdge15
        '
        Me.KryptonBorderEdge15.AutoSize = False
        Me.KryptonBorderEdge15.Location = New System.Drawing.Point(6, 301)
        Me.KryptonBorderEdge15.Name = "KryptonBorderEdge15"
        Me.KryptonBorderEdge15.Size = New System.Drawing.Size(172, 1)
        Me.KryptonBorderEdge15.Text = "KryptonBorderEdge15"
        '
        'KryptonLabel22
        '
        Me.KryptonLabel22.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.KryptonLabel22.Location = New System.Drawing.Point(6, 218)
        Me.KryptonLabel22.Name = "KryptonLabel22"
        Me.KryptonLabel22.Size = New System.Drawing.Size(110, 20)
        Me.KryptonLabel22.TabIndex = 8
        Me.KryptonLabel22.Values.Text = "Název poznámky"
        '
        'KryptonLabel21
        '
        Me.KryptonLabel21.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicControl
        Me.KryptonLabel21.Location = New System.Drawing.Point(6, 133)
        Me.KryptonLabel21.Name = "KryptonLabel21"
        Me.KryptonLabel21.Size = New System.Drawing.Size(177, 52)
        Me.KryptonLabel21.TabIndex = 7
        Me.KryptonLabel21.Values.Text = "Vyberte nebo zadejte název " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "skupiny, kam chcete poznámku" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "umístit."
        '
        'KryptonLabel20
        '
        Me.KryptonLabel20.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.KryptonLabel20.Location = New System.Drawing.Point(6, 107)
        Me.KryptonLabel20.Name = "KryptonLabel20"
        Me.KryptonLabel20.Size = New System.Drawing.Size(95, 20)
        Me.KryptonLabel20.TabIndex = 6
        Me.KryptonLabel20.Values.Text = "Název skupiny"
        '
        'KryptonButton4
        '
        Me.KryptonButton4.Location = New System.Drawing.Point(75, 270)
        Me.KryptonButton4.Name = "KryptonButton4"
        Me.KryptonButton4.Size = New System.Drawing.Size(103, 25)
        Me.KryptonButton4.TabIndex = 5
        Me.KryptonButton4.Values.Text = "Uložit"
        '
        'txtPoznámka
        '
        Me.txtPoznámka.Location = New System.Drawing.Point(6, 244)
        Me.txtPoznámka.Name = "txtPoznámka"
        Me.txtPoznámka.Size = New System.Drawing.Size(172, 20)
        Me.txtPoznámka.TabIndex = 4
        '
        'cbSlupina
        '
        Me.cbSlupina.DropDownWidth = 147
        Me.cbSlupina.Location = New System.Drawing.Point(6, 191)
        Me.cbSlupina.Name = "cbSlupina"
        Me.cbSlupina.Size = New System.Drawing.Size(171, 21)
        Me.cbSlupina.TabIndex = 3
        '
        'KryptonHeader9
        '
        Me.KryptonHeader9.AutoSize = False
        Me.KryptonHeader9.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.ButtonSpecAny5})
        Me.KryptonHeader9.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonHeader9.Location = New System.Drawing.Point(0, 0)
        Me.KryptonHeader9.Name = "KryptonHeader9"
        Me.KryptonHeader9.Size = New System.Drawing.Size(1, 31)
        Me.KryptonHeader9.StateCommon.Back.Color1 = System.Drawing.Color.White
        Me.KryptonHeader9.StateCommon.Back.Color2 = System.Drawing.Color.White
        Me.KryptonHeader9.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonHeader9.StateCommon.Border.Width = 0
        Me.KryptonHeader9.TabIndex = 1
        Me.KryptonHeader9.Values.Description = ""
        Me.KryptonHeader9.Values.Heading = "Uložit"
        Me.KryptonHeader9.Values.Image = Nothing
        '
        'ButtonSpecAny5
        '
        Me.ButtonSpecAny5.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.Close
        Me.ButtonSpecAny5.UniqueName = "C30930ABF7294513908688BD966EB3C2"
        '
        'KryptonGroup6
        '
        Me.KryptonGroup6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonGroup6.Location = New System.Drawing.Point(52, 11)
        Me.KryptonGroup6.Name = "KryptonGroup6"
        '
        'KryptonGroup6.Panel
        '
        Me.KryptonGroup6.Panel.Controls.Add(Me.bgStyl)
        Me.KryptonGroup6.Panel.Controls.Add(Me.panAudioTack)
        Me.KryptonGroup6.Panel.Controls.Add(Me.rtbox)
        Me.KryptonGroup6.Panel.Controls.Add(Me.KryptonBorderEdge12)
        Me.KryptonGroup6.Panel.Controls.Add(Me.Panel1)
        Me.KryptonGroup6.Panel.Controls.Add(Me.KryptonBorderEdge2)
        Me.KryptonGroup6.Panel.Controls.Add(Me.panPoznámka)
        Me.KryptonGroup6.Size = New System.Drawing.Size(817, 416)
        Me.KryptonGroup6.TabIndex = 16
        '
        'bgStyl
        '
        Me.bgStyl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bgStyl.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.ButtonSpecHeaderGroup1, Me.ButtonSpecHeaderGroup2})
        Me.bgStyl.HeaderPositionSecondary = ComponentFactory.Krypton.Toolkit.VisualOrientation.Top
        Me.bgStyl.HeaderVisibleSecondary = False
        Me.bgStyl.Location = New System.Drawing.Point(602, 66)
        Me.bgStyl.Name = "bgStyl"
        '
        'bgStyl.Panel
        '
        Me.bgStyl.Panel.Controls.Add(Me.KryptonButton3)
        Me.bgStyl.Panel.Controls.Add(Me.tbStyleNew)
        Me.bgStyl.Panel.Controls.Add(Me.lbStyly)
        Me.bgStyl.Panel.Controls.Add(Me.lblNáhledstylu)
        Me.bgStyl.Size = New System.Drawing.Size(192, 343)
        Me.bgStyl.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.bgStyl.StateCommon.HeaderPrimary.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(188, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.bgStyl.StateCommon.HeaderPrimary.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(188, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.bgStyl.StateCommon.HeaderPrimary.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.bgStyl.TabIndex = 9
        Me.bgStyl.ValuesPrimary.Heading = "Styl písma"
        Me.bgStyl.ValuesPrimary.Image = Nothing
        Me.bgStyl.ValuesSecondary.Heading = "Zjednodušte si formátování"
        Me.bgStyl.Visible = False
        '
        'ButtonSpecHeaderGroup1
        '
        Me.ButtonSpecHeaderGroup1.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.PinVertical
        Me.ButtonSpecHeaderGroup1.UniqueName = "DC8EE8FDAE7746F3D68C7F78F643E343"
        Me.ButtonSpecHeaderGroup1.Visible = False
        '
        'ButtonSpecHeaderGroup2
        '
        Me.ButtonSpecHeaderGroup2.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.Close
        Me.ButtonSpecHeaderGroup2.UniqueName = "2FA2A9515FB54F45A6AB8E906FA29697"
        '
        'KryptonButton3
        '
        Me.KryptonButton3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonButton3.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.KryptonButton3.Location = New System.Drawing.Point(99, 283)
        Me.KryptonButton3.Name = "KryptonButton3"
        Me.KryptonButton3.Size = New System.Drawing.Size(88, 25)
        Me.KryptonButton3.TabIndex = 6
        Me.KryptonButton3.TabStop = False
        Me.KryptonButton3.Values.Text = "Odstranit styl"
        '
        'tbStyleNew
        '
        Me.tbStyleNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbStyleNew.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.ButtonSpecAny7})
        Me.tbStyleNew.Location = New System.Drawing.Point(3, 256)
        Me.tbStyleNew.Name = "tbStyleNew"
        Me.tbStyleNew.Size = New System.Drawing.Size(184, 24)
        Me.tbStyleNew.TabIndex = 4
        Me.tbStyleNew.TabStop = False
        '
        'ButtonSpecAny7
        '
        Me.ButtonSpecAny7.Text = "Uložit"
        Me.ButtonSpecAny7.UniqueName = "94D8D79C88D84D5F618C62E3241591D7"
        '
        'lbStyly
        '
        Me.lbStyly.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbStyly.Location = New System.Drawing.Point(3, 3)
        Me.lbStyly.Name = "lbStyly"
        Me.lbStyly.Size = New System.Drawing.Size(184, 247)
        Me.lbStyly.Sorted = True
        Me.lbStyly.TabIndex = 0
        Me.lbStyly.TabStop = False
        '
        'lblNáhledstylu
        '
        Me.lblNáhledstylu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblNáhledstylu.AutoSize = False
        Me.lblNáhledstylu.Location = New System.Drawing.Point(90, 93)
        Me.lblNáhledstylu.Name = "lblNáhledstylu"
        Me.lblNáhledstylu.Size = New System.Drawing.Size(93, 24)
        Me.lblNáhledstylu.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblNáhledstylu.TabIndex = 5
        Me.lblNáhledstylu.TabStop = False
        Me.lblNáhledstylu.Values.Text = "Náhled"
        Me.lblNáhledstylu.Visible = False
        '
        'panAudioTack
        '
        Me.panAudioTack.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panAudioTack.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.ButtonSpecHeaderGroup3, Me.ButtonSpecHeaderGroup4})
        Me.panAudioTack.HeaderPositionSecondary = ComponentFactory.Krypton.Toolkit.VisualOrientation.Top
        Me.panAudioTack.HeaderVisibleSecondary = False
        Me.panAudioTack.Location = New System.Drawing.Point(429, 274)
        Me.panAudioTack.Name = "panAudioTack"
        '
        'panAudioTack.Panel
        '
        Me.panAudioTack.Panel.Controls.Add(Me.KryptonButton44)
        Me.panAudioTack.Panel.Controls.Add(Me.KryptonButton42)
        Me.panAudioTack.Panel.Controls.Add(Me.KryptonButton43)
        Me.panAudioTack.Panel.Controls.Add(Me.KryptonButton40)
        Me.panAudioTack.Panel.Controls.Add(Me.KryptonButton41)
        Me.panAudioTack.Panel.Controls.Add(Me.lblAudioTrackerPoint)
        Me.panAudioTack.Panel.Controls.Add(Me.KryptonButton39)
        Me.panAudioTack.Panel.Controls.Add(Me.ProgressBarControl1)
        Me.panAudioTack.Panel.Controls.Add(Me.tbAudioTack)
        Me.panAudioTack.Panel.Controls.Add(Me.KryptonButton38)
        Me.panAudioTack.Panel.Controls.Add(Me.KryptonButton37)
        Me.panAudioTack.Panel.Controls.Add(Me.tbVolume)
        Me.panAudioTack.Panel.Controls.Add(Me.KryptonButton36)
        Me.panAudioTack.Panel.Controls.Add(Me.KryptonButton30)
        Me.panAudioTack.Panel.Controls.Add(Me.KryptonButton35)
        Me.panAudioTack.Panel.Controls.Add(Me.cbAudio)
        Me.panAudioTack.Panel.Controls.Add(Me.lblPlayerTime)
        Me.panAudioTack.Size = New System.Drawing.Size(365, 135)
        Me.panAudioTack.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.panAudioTack.StateCommon.HeaderPrimary.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(188, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.panAudioTack.StateCommon.HeaderPrimary.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(188, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.panAudioTack.StateCommon.HeaderPrimary.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.panAudioTack.TabIndex = 12
        Me.panAudioTack.ValuesPrimary.Heading = "Audiostopa"
        Me.panAudioTack.ValuesPrimary.Image = Nothing
        Me.panAudioTack.ValuesSecondary.Heading = ""
        Me.panAudioTack.Visible = False
        '
        'ButtonSpecHeaderGroup3
        '
        Me.ButtonSpecHeaderGroup3.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.PinVertical
        Me.ButtonSpecHeaderGroup3.UniqueName = "DC8EE8FDAE7746F3D68C7F78F643E343"
        Me.ButtonSpecHeaderGroup3.Visible = False
        '
        'ButtonSpecHeaderGroup4
        '
        Me.ButtonSpecHeaderGroup4.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.Close
        Me.ButtonSpecHeaderGroup4.UniqueName = "2FA2A9515FB54F45A6AB8E906FA29697"
        '
        'KryptonButton44
        '
        Me.KryptonButton44.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.KryptonButton44.Location = New System.Drawing.Point(322, 81)
        Me.KryptonButton44.Name = "KryptonButton44"
        Me.KryptonButton44.Size = New System.Drawing.Size(18, 18)
        Me.KryptonButton44.TabIndex = 177
        Me.KryptonButton44.TabStop = False
        Me.ToolTip1.SetToolTip(Me.KryptonButton44, "Přidat značku na aktuální čas ")
        Me.KryptonButton44.Values.Image = CType(resources.GetObject("KryptonButton44.Values.Image"), System.Drawing.Image)
        Me.KryptonButton44.Values.Text = ""
        '
        'KryptonButton42
        '
        Me.KryptonButton42.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.KryptonButton42.Location = New System.Drawing.Point(240, 35)
        Me.KryptonButton42.Name = "KryptonButton42"
        Me.KryptonButton42.Size = New System.Drawing.Size(24, 24)
        Me.KryptonButton42.TabIndex = 176
        Me.KryptonButton42.TabStop = False
        Me.KryptonButton42.Values.Image = CType(resources.GetObject("KryptonButton42.Values.Image"), System.Drawing.Image)
        Me.KryptonButton42.Values.Text = ""
        '
        'KryptonButton43
        '
        Me.KryptonButton43.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.KryptonButton43.Location = New System.Drawing.Point(96, 35)
        Me.KryptonButton43.Name = "KryptonButton43"
        Me.KryptonButton43.Size = New System.Drawing.Size(24, 24)
        Me.KryptonButton43.TabIndex = 175
        Me.KryptonButton43.TabStop = False
        Me.KryptonButton43.Values.Image = CType(resources.GetObject("KryptonButton43.Values.Image"), System.Drawing.Image)
        Me.KryptonButton43.Values.Text = ""
        '
        'KryptonButton40
        '
        Me.KryptonButton40.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.KryptonButton40.Location = New System.Drawing.Point(216, 35)
        Me.KryptonButton40.Name = "KryptonButton40"
        Me.KryptonButton40.Size = New System.Drawing.Size(24, 24)
        Me.KryptonButton40.TabIndex = 174
        Me.KryptonButton40.TabStop = False
        Me.KryptonButton40.Values.Image = CType(resources.GetObject("KryptonButton40.Values.Image"), System.Drawing.Image)
        Me.KryptonButton40.Values.Text = ""
        '
        'KryptonButton41
        '
        Me.KryptonButton41.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.KryptonButton41.Location = New System.Drawing.Point(120, 35)
        Me.KryptonButton41.Name = "KryptonButton41"
        Me.KryptonButton41.Size = New System.Drawing.Size(24, 24)
        Me.KryptonButton41.TabIndex = 173
        Me.KryptonButton41.TabStop = False
        Me.KryptonButton41.Values.Image = CType(resources.GetObject("KryptonButton41.Values.Image"), System.Drawing.Image)
        Me.KryptonButton41.Values.Text = ""
        '
        'lblAudioTrackerPoint
        '
        Me.lblAudioTrackerPoint.Location = New System.Drawing.Point(276, 81)
        Me.lblAudioTrackerPoint.Name = "lblAudioTrackerPoint"
        Me.lblAudioTrackerPoint.Size = New System.Drawing.Size(40, 20)
        Me.lblAudioTrackerPoint.TabIndex = 172
        Me.lblAudioTrackerPoint.Values.Text = "00:00"
        '
        'KryptonButton39
        '
        Me.KryptonButton39.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.KryptonButton39.Location = New System.Drawing.Point(168, 35)
        Me.KryptonButton39.Name = "KryptonButton39"
        Me.KryptonButton39.Size = New System.Drawing.Size(24, 24)
        Me.KryptonButton39.TabIndex = 171
        Me.KryptonButton39.TabStop = False
        Me.ToolTip1.SetToolTip(Me.KryptonButton39, "Přehrávat od značky")
        Me.KryptonButton39.Values.Image = CType(resources.GetObject("KryptonButton39.Values.Image"), System.Drawing.Image)
        Me.KryptonButton39.Values.Text = ""
        '
        'ProgressBarControl1
        '
        Me.ProgressBarControl1.EditValue = "0"
        Me.ProgressBarControl1.Location = New System.Drawing.Point(8, 65)
        Me.ProgressBarControl1.Name = "ProgressBarControl1"
        Me.ProgressBarControl1.Properties.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.ProgressBarControl1.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ProgressBarControl1.Size = New System.Drawing.Size(262, 18)
        Me.ProgressBarControl1.TabIndex = 163
        '
        'tbAudioTack
        '
        Me.tbAudioTack.BackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.TrackBarContainer
        Me.tbAudioTack.DrawBackground = True
        Me.tbAudioTack.Location = New System.Drawing.Point(3, 78)
        Me.tbAudioTack.Maximum = 0
        Me.tbAudioTack.Name = "tbAudioTack"
        Me.tbAudioTack.Size = New System.Drawing.Size(271, 20)
        Me.tbAudioTack.TabIndex = 170
        Me.tbAudioTack.TabStop = False
        Me.tbAudioTack.TrackBarSize = ComponentFactory.Krypton.Toolkit.PaletteTrackBarSize.Small
        '
        'KryptonButton38
        '
        Me.KryptonButton38.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.KryptonButton38.Location = New System.Drawing.Point(192, 35)
        Me.KryptonButton38.Name = "KryptonButton38"
        Me.KryptonButton38.Size = New System.Drawing.Size(24, 24)
        Me.KryptonButton38.TabIndex = 169
        Me.KryptonButton38.TabStop = False
        Me.KryptonButton38.Values.Image = CType(resources.GetObject("KryptonButton38.Values.Image"), System.Drawing.Image)
        Me.KryptonButton38.Values.Text = "+5"
        '
        'KryptonButton37
        '
        Me.KryptonButton37.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.KryptonButton37.Location = New System.Drawing.Point(144, 35)
        Me.KryptonButton37.Name = "KryptonButton37"
        Me.KryptonButton37.Size = New System.Drawing.Size(24, 24)
        Me.KryptonButton37.TabIndex = 168
        Me.KryptonButton37.TabStop = False
        Me.KryptonButton37.Values.Image = CType(resources.GetObject("KryptonButton37.Values.Image"), System.Drawing.Image)
        Me.KryptonButton37.Values.Text = ""
        '
        'tbVolume
        '
        Me.tbVolume.BackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.TrackBarContainer
        Me.tbVolume.DrawBackground = True
        Me.tbVolume.Location = New System.Drawing.Point(275, 35)
        Me.tbVolume.Maximum = 100
        Me.tbVolume.Name = "tbVolume"
        Me.tbVolume.Size = New System.Drawing.Size(78, 20)
        Me.tbVolume.TabIndex = 166
        Me.tbVolume.TabStop = False
        Me.tbVolume.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.ToolTip1.SetToolTip(Me.tbVolume, "Hlasitost")
        Me.tbVolume.TrackBarSize = ComponentFactory.Krypton.Toolkit.PaletteTrackBarSize.Small
        Me.tbVolume.Value = 100
        '
        'KryptonButton36
        '
        Me.KryptonButton36.Location = New System.Drawing.Point(36, 35)
        Me.KryptonButton36.Name = "KryptonButton36"
        Me.KryptonButton36.Size = New System.Drawing.Size(24, 24)
        Me.KryptonButton36.TabIndex = 165
        Me.KryptonButton36.TabStop = False
        Me.KryptonButton36.Values.Image = CType(resources.GetObject("KryptonButton36.Values.Image"), System.Drawing.Image)
        Me.KryptonButton36.Values.Text = ""
        '
        'KryptonButton30
        '
        Me.KryptonButton30.Location = New System.Drawing.Point(8, 35)
        Me.KryptonButton30.Name = "KryptonButton30"
        Me.KryptonButton30.Size = New System.Drawing.Size(24, 24)
        Me.KryptonButton30.TabIndex = 161
        Me.KryptonButton30.TabStop = False
        Me.KryptonButton30.Values.Image = CType(resources.GetObject("KryptonButton30.Values.Image"), System.Drawing.Image)
        Me.KryptonButton30.Values.Text = ""
        '
        'KryptonButton35
        '
        Me.KryptonButton35.Location = New System.Drawing.Point(66, 35)
        Me.KryptonButton35.Name = "KryptonButton35"
        Me.KryptonButton35.Size = New System.Drawing.Size(24, 24)
        Me.KryptonButton35.TabIndex = 160
        Me.KryptonButton35.TabStop = False
        Me.KryptonButton35.Values.Image = CType(resources.GetObject("KryptonButton35.Values.Image"), System.Drawing.Image)
        Me.KryptonButton35.Values.Text = ""
        '
        'cbAudio
        '
        Me.cbAudio.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnAudioAdd, Me.btnAudioDel})
        Me.cbAudio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAudio.DropDownWidth = 121
        Me.cbAudio.Location = New System.Drawing.Point(8, 8)
        Me.cbAudio.Name = "cbAudio"
        Me.cbAudio.Size = New System.Drawing.Size(346, 21)
        Me.cbAudio.StateCommon.Item.Content.ShortText.Trim = ComponentFactory.Krypton.Toolkit.PaletteTextTrim.EllipsisPath
        Me.cbAudio.TabIndex = 8
        Me.cbAudio.TabStop = False
        '
        'btnAudioAdd
        '
        Me.btnAudioAdd.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Near
        Me.btnAudioAdd.Image = CType(resources.GetObject("btnAudioAdd.Image"), System.Drawing.Image)
        Me.btnAudioAdd.UniqueName = "6473240C81924ADE898B679D9D6726B6"
        '
        'btnAudioDel
        '
        Me.btnAudioDel.Image = CType(resources.GetObject("btnAudioDel.Image"), System.Drawing.Image)
        Me.btnAudioDel.UniqueName = "655527E62DA3466C58AACCCF2FBA69B7"
        '
        'lblPlayerTime
        '
        Me.lblPlayerTime.Location = New System.Drawing.Point(276, 65)
        Me.lblPlayerTime.Name = "lblPlayerTime"
        Me.lblPlayerTime.Size = New System.Drawing.Size(81, 20)
        Me.lblPlayerTime.TabIndex = 164
        Me.lblPlayerTime.Values.Text = "00:00 / 00:00"
        '
        'rtbox
        '
        Me.rtbox.BackColor = System.Drawing.Color.White
        Me.rtbox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbox.ContextMenuStrip = Me.ContextMenuStrip1
        Me.rtbox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbox.EnableAutoDragDrop = True
        Me.rtbox.HideSelection = False
        Me.rtbox.Location = New System.Drawing.Point(0, 62)
        Me.rtbox.Name = "rtbox"
        Me.rtbox.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.rtbox.ShowSelectionMargin = True
        Me.rtbox.Size = New System.Drawing.Size(815, 352)
        Me.rtbox.TabIndex = 1
        Me.rtbox.TabStop = False
        Me.rtbox.Text = ""
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        '
        'KryptonBorderEdge12
        '
        Me.KryptonBorderEdge12.AutoSize = False
        Me.KryptonBorderEdge12.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonBorderEdge12.Location = New System.Drawing.Point(0, 61)
        Me.KryptonBorderEdge12.Name = "KryptonBorderEdge12"
        Me.KryptonBorderEdge12.Size = New System.Drawing.Size(815, 1)
        Me.KryptonBorderEdge12.Text = "KryptonBorderEdge12"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.chbtnAudio)
        Me.Panel1.Controls.Add(Me.KryptonBorderEdge21)
        Me.Panel1.Controls.Add(Me.chbtnStylPísma)
        Me.Panel1.Controls.Add(Me.KryptonButton19)
        Me.Panel1.Controls.Add(Me.cbSize)
        Me.Panel1.Controls.Add(Me.cbFont)
        Me.Panel1.Controls.Add(Me.btnColor)
        Me.Panel1.Controls.Add(Me.KryptonDropButton2)
        Me.Panel1.Controls.Add(Me.KryptonDropButton1)
        Me.Panel1.Controls.Add(Me.btnCopy)
        Me.Panel1.Controls.Add(Me.KryptonBorderEdge7)
        Me.Panel1.Controls.Add(Me.btnPaste)
        Me.Panel1.Controls.Add(Me.KryptonBorderEdge3)
    End Sub
End Class
