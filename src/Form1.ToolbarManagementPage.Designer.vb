Imports System
Imports System.Security.Permissions
Imports System.Drawing.Imaging
Imports System.Drawing
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Runtime.InteropServices ' Dll knihovny
Imports System.XML.XPath
Imports System.Media
Imports System.Security.Cryptography
Imports DevExpress.XtraEditors
Imports Ionic.Zip
Imports ComponentFactory.Krypton.Toolkit
Imports Microsoft.WindowsAPICodePack.Shell
Imports Microsoft.WindowsAPICodePack.Shell.PropertySystem
Imports System.Data.OleDb
Imports Microsoft.VisualBasic
Imports System.Globalization.CultureInfo
Imports DevExpress.XtraTab

Partial Public Class Form1
    Inherits KryptonForm
    Implements IComparer

    <DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Panel1.Controls.Add(Me.btnCut)
        Me.Panel1.Controls.Add(Me.KryptonBorderEdge4)
        Me.Panel1.Controls.Add(Me.btnRedo)
        Me.Panel1.Controls.Add(Me.btnUndo)
        Me.Panel1.Controls.Add(Me.KryptonBorderEdge8)
        Me.Panel1.Controls.Add(Me.KryptonBorderEdge10)
        Me.Panel1.Controls.Add(Me.KryptonButton18)
        Me.Panel1.Controls.Add(Me.KryptonButton16)
        Me.Panel1.Controls.Add(Me.btnUnderline)
        Me.Panel1.Controls.Add(Me.KryptonButton15)
        Me.Panel1.Controls.Add(Me.btnRight)
        Me.Panel1.Controls.Add(Me.KryptonButton14)
        Me.Panel1.Controls.Add(Me.btnItalic)
        Me.Panel1.Controls.Add(Me.KryptonButton13)
        Me.Panel1.Controls.Add(Me.btnBold)
        Me.Panel1.Controls.Add(Me.KryptonButton23)
        Me.Panel1.Controls.Add(Me.btnCenter)
        Me.Panel1.Controls.Add(Me.btnLeft)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 32)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(815, 29)
        Me.Panel1.TabIndex = 4
        '
        'chbtnAudio
        '
        Me.chbtnAudio.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.chbtnAudio.Location = New System.Drawing.Point(763, 2)
        Me.chbtnAudio.Name = "chbtnAudio"
        Me.chbtnAudio.Size = New System.Drawing.Size(25, 25)
        Me.chbtnAudio.TabIndex = 133
        Me.chbtnAudio.TabStop = False
        Me.ToolTip1.SetToolTip(Me.chbtnAudio, "Audiostopy")
        Me.chbtnAudio.Values.Image = CType(resources.GetObject("chbtnAudio.Values.Image"),System.Drawing.Image)
        Me.chbtnAudio.Values.Text = ""
        '
        'KryptonBorderEdge21
        '
        Me.KryptonBorderEdge21.Location = New System.Drawing.Point(760, 3)
        Me.KryptonBorderEdge21.Name = "KryptonBorderEdge21"
        Me.KryptonBorderEdge21.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge21.Size = New System.Drawing.Size(1, 23)
        Me.KryptonBorderEdge21.Text = "KryptonBorderEdge21"
        '
        'chbtnStylPísma
        '
        Me.chbtnStylPísma.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.chbtnStylPísma.Location = New System.Drawing.Point(208, 2)
        Me.chbtnStylPísma.Name = "chbtnStylPísma"
        Me.chbtnStylPísma.Size = New System.Drawing.Size(25, 25)
        Me.chbtnStylPísma.TabIndex = 127
        Me.chbtnStylPísma.TabStop = False
        Me.ToolTip1.SetToolTip(Me.chbtnStylPísma, "Styl písma")
        Me.chbtnStylPísma.Values.Image = CType(resources.GetObject("chbtnStylPísma.Values.Image"),System.Drawing.Image)
        Me.chbtnStylPísma.Values.Text = ""
        '
        'KryptonButton19
        '
        Me.KryptonButton19.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.KryptonButton19.Location = New System.Drawing.Point(733, 2)
        Me.KryptonButton19.Name = "KryptonButton19"
        Me.KryptonButton19.Size = New System.Drawing.Size(25, 25)
        Me.KryptonButton19.TabIndex = 88
        Me.KryptonButton19.TabStop = False
        Me.ToolTip1.SetToolTip(Me.KryptonButton19, "Zálohování")
        Me.KryptonButton19.Values.Image = My.Resources.Resources._2_18_blue
        Me.KryptonButton19.Values.Text = ""
        '
        'cbSize
        '
        Me.cbSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSize.DropDownWidth = 50
        Me.cbSize.Items.AddRange(New Object() {"6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "18", "20", "22", "24", "26", "28", "30", "32", "36", "40", "44", "48", "54", "60", "66", "72", "80", "88", "96"})
        Me.cbSize.Location = New System.Drawing.Point(358, 4)
        Me.cbSize.Name = "cbSize"
        Me.cbSize.Size = New System.Drawing.Size(48, 21)
        Me.cbSize.StateCommon.ComboBox.Back.Color1 = System.Drawing.Color.White
        Me.cbSize.TabIndex = 24
        Me.cbSize.TabStop = False
        '
        'cbFont
        '
        Me.cbFont.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFont.DropDownWidth = 121
        Me.cbFont.Location = New System.Drawing.Point(233, 4)
        Me.cbFont.Name = "cbFont"
        Me.cbFont.Size = New System.Drawing.Size(122, 21)
        Me.cbFont.TabIndex = 4
        Me.cbFont.TabStop = False
        '
        'btnColor
        '
        Me.btnColor.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.btnColor.Location = New System.Drawing.Point(556, 2)
        Me.btnColor.Name = "btnColor"
        Me.btnColor.SelectedRect = New System.Drawing.Rectangle(8, 15, 20, 1)
        Me.btnColor.Size = New System.Drawing.Size(35, 25)
        Me.btnColor.Splitter = False
        Me.btnColor.TabIndex = 96
        Me.btnColor.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnColor, "Barva písma")
        Me.btnColor.Values.Image = CType(resources.GetObject("btnColor.Values.Image"),System.Drawing.Image)
        Me.btnColor.Values.Text = ""
        '
        'KryptonDropButton2
        '
        Me.KryptonDropButton2.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.KryptonDropButton2.KryptonContextMenu = Me.KryptonContextMenu2
        Me.KryptonDropButton2.Location = New System.Drawing.Point(665, 2)
        Me.KryptonDropButton2.Name = "KryptonDropButton2"
        Me.KryptonDropButton2.Size = New System.Drawing.Size(34, 25)
        Me.KryptonDropButton2.Splitter = False
        Me.KryptonDropButton2.TabIndex = 121
        Me.KryptonDropButton2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.KryptonDropButton2, "Velký symbol")
        Me.KryptonDropButton2.Values.Image = CType(resources.GetObject("KryptonDropButton2.Values.Image"),System.Drawing.Image)
        Me.KryptonDropButton2.Values.Text = ""
        '
        'KryptonContextMenu2
        '
        Me.KryptonContextMenu2.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuHeading4, Me.KryptonContextMenuImageSelect2})
        '
        'KryptonContextMenuHeading4
        '
        Me.KryptonContextMenuHeading4.ExtraText = ""
        Me.KryptonContextMenuHeading4.Text = "Vložit velký symbol"
        '
        'KryptonContextMenuImageSelect2
        '
        Me.KryptonContextMenuImageSelect2.ImageIndexEnd = 90
        Me.KryptonContextMenuImageSelect2.ImageList = Me.ImageList2
        Me.KryptonContextMenuImageSelect2.LineItems = 7
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"),System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "001.png")
        Me.ImageList2.Images.SetKeyName(1, "002.png")
        Me.ImageList2.Images.SetKeyName(2, "003.png")
        Me.ImageList2.Images.SetKeyName(3, "004.png")
        Me.ImageList2.Images.SetKeyName(4, "005.png")
        Me.ImageList2.Images.SetKeyName(5, "006.png")
        Me.ImageList2.Images.SetKeyName(6, "007.png")
        Me.ImageList2.Images.SetKeyName(7, "101.png")
        Me.ImageList2.Images.SetKeyName(8, "102.png")
        Me.ImageList2.Images.SetKeyName(9, "103.png")
        Me.ImageList2.Images.SetKeyName(10, "104.png")
        Me.ImageList2.Images.SetKeyName(11, "105.png")
        Me.ImageList2.Images.SetKeyName(12, "106.png")
        Me.ImageList2.Images.SetKeyName(13, "107.png")
        Me.ImageList2.Images.SetKeyName(14, "201.png")
        Me.ImageList2.Images.SetKeyName(15, "202.png")
        Me.ImageList2.Images.SetKeyName(16, "203.png")
        Me.ImageList2.Images.SetKeyName(17, "204.png")
        Me.ImageList2.Images.SetKeyName(18, "205.png")
        Me.ImageList2.Images.SetKeyName(19, "206.png")
        Me.ImageList2.Images.SetKeyName(20, "207.png")
        Me.ImageList2.Images.SetKeyName(21, "301.png")
        Me.ImageList2.Images.SetKeyName(22, "302.png")
        Me.ImageList2.Images.SetKeyName(23, "303.png")
        Me.ImageList2.Images.SetKeyName(24, "304.png")
        Me.ImageList2.Images.SetKeyName(25, "305.png")
        Me.ImageList2.Images.SetKeyName(26, "306.png")
        Me.ImageList2.Images.SetKeyName(27, "307.png")
        Me.ImageList2.Images.SetKeyName(28, "401.png")
        Me.ImageList2.Images.SetKeyName(29, "402.png")
        Me.ImageList2.Images.SetKeyName(30, "403.png")
        Me.ImageList2.Images.SetKeyName(31, "404.png")
        Me.ImageList2.Images.SetKeyName(32, "405.png")
        Me.ImageList2.Images.SetKeyName(33, "406.png")
        Me.ImageList2.Images.SetKeyName(34, "407.png")
        Me.ImageList2.Images.SetKeyName(35, "315.png")
        Me.ImageList2.Images.SetKeyName(36, "316.png")
        Me.ImageList2.Images.SetKeyName(37, "317.png")
        Me.ImageList2.Images.SetKeyName(38, "318.png")
        Me.ImageList2.Images.SetKeyName(39, "319.png")
        Me.ImageList2.Images.SetKeyName(40, "320.png")
        Me.ImageList2.Images.SetKeyName(41, "321.png")
        Me.ImageList2.Images.SetKeyName(42, "322.png")
        Me.ImageList2.Images.SetKeyName(43, "323.png")
        Me.ImageList2.Images.SetKeyName(44, "324.png")
        Me.ImageList2.Images.SetKeyName(45, "325.png")
        Me.ImageList2.Images.SetKeyName(46, "326.png")
        Me.ImageList2.Images.SetKeyName(47, "327.png")
        Me.ImageList2.Images.SetKeyName(48, "328.png")
        Me.ImageList2.Images.SetKeyName(49, "329.png")
        Me.ImageList2.Images.SetKeyName(50, "330.png")
        Me.ImageList2.Images.SetKeyName(51, "331.png")
        Me.ImageList2.Images.SetKeyName(52, "332.png")
        Me.ImageList2.Images.SetKeyName(53, "333.png")
        Me.ImageList2.Images.SetKeyName(54, "334.png")
        Me.ImageList2.Images.SetKeyName(55, "335.png")
        Me.ImageList2.Images.SetKeyName(56, "336.png")
        Me.ImageList2.Images.SetKeyName(57, "337.png")
        Me.ImageList2.Images.SetKeyName(58, "338.png")
        Me.ImageList2.Images.SetKeyName(59, "339.png")
        Me.ImageList2.Images.SetKeyName(60, "340.png")
        Me.ImageList2.Images.SetKeyName(61, "341.png")
        Me.ImageList2.Images.SetKeyName(62, "342.png")
        Me.ImageList2.Images.SetKeyName(63, "301.png")
        Me.ImageList2.Images.SetKeyName(64, "302.png")
        Me.ImageList2.Images.SetKeyName(65, "303.png")
        Me.ImageList2.Images.SetKeyName(66, "304.png")
        Me.ImageList2.Images.SetKeyName(67, "305.png")
        Me.ImageList2.Images.SetKeyName(68, "306.png")
        Me.ImageList2.Images.SetKeyName(69, "307.png")
        Me.ImageList2.Images.SetKeyName(70, "308.png")
        Me.ImageList2.Images.SetKeyName(71, "309.png")
        Me.ImageList2.Images.SetKeyName(72, "310.png")
        Me.ImageList2.Images.SetKeyName(73, "311.png")
        Me.ImageList2.Images.SetKeyName(74, "312.png")
        Me.ImageList2.Images.SetKeyName(75, "313.png")
        Me.ImageList2.Images.SetKeyName(76, "314.png")
        Me.ImageList2.Images.SetKeyName(77, "343.png")
        Me.ImageList2.Images.SetKeyName(78, "344.png")
        Me.ImageList2.Images.SetKeyName(79, "345.png")
        Me.ImageList2.Images.SetKeyName(80, "346.png")
        Me.ImageList2.Images.SetKeyName(81, "347.png")
        Me.ImageList2.Images.SetKeyName(82, "348.png")
        Me.ImageList2.Images.SetKeyName(83, "349.png")
        Me.ImageList2.Images.SetKeyName(84, "350.png")
        Me.ImageList2.Images.SetKeyName(85, "351.png")
        Me.ImageList2.Images.SetKeyName(86, "352.png")
        Me.ImageList2.Images.SetKeyName(87, "353.png")
        Me.ImageList2.Images.SetKeyName(88, "354.png")
        Me.ImageList2.Images.SetKeyName(89, "355.png")
        Me.ImageList2.Images.SetKeyName(90, "356.png")
        '
        'KryptonDropButton1
        '
        Me.KryptonDropButton1.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.KryptonDropButton1.KryptonContextMenu = Me.KryptonContextMenu1
        Me.KryptonDropButton1.Location = New System.Drawing.Point(699, 2)
        Me.KryptonDropButton1.Name = "KryptonDropButton1"
        Me.KryptonDropButton1.Size = New System.Drawing.Size(34, 25)
        Me.KryptonDropButton1.Splitter = False
        Me.KryptonDropButton1.TabIndex = 98
        Me.KryptonDropButton1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.KryptonDropButton1, "Malý symbol")
        Me.KryptonDropButton1.Values.Image = CType(resources.GetObject("KryptonDropButton1.Values.Image"),System.Drawing.Image)
        Me.KryptonDropButton1.Values.Text = ""
        '
        'KryptonContextMenu1
        '
        Me.KryptonContextMenu1.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuHeading3, Me.KryptonContextMenuImageSelect1})
        '
        'KryptonContextMenuHeading3
        '
        Me.KryptonContextMenuHeading3.ExtraText = ""
        Me.KryptonContextMenuHeading3.Text = "Vložit malý symbol"
        '
        'KryptonContextMenuImageSelect1
        '
        Me.KryptonContextMenuImageSelect1.ImageIndexEnd = 90
        Me.KryptonContextMenuImageSelect1.ImageList = Me.ImageList1
        Me.KryptonContextMenuImageSelect1.LineItems = 7
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"),System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "001.png")
        Me.ImageList1.Images.SetKeyName(1, "002.png")
        Me.ImageList1.Images.SetKeyName(2, "003.png")
        Me.ImageList1.Images.SetKeyName(3, "004.png")
        Me.ImageList1.Images.SetKeyName(4, "005.png")
        Me.ImageList1.Images.SetKeyName(5, "006.png")
        Me.ImageList1.Images.SetKeyName(6, "007.png")
        Me.ImageList1.Images.SetKeyName(7, "101.png")
        Me.ImageList1.Images.SetKeyName(8, "102.png")
        Me.ImageList1.Images.SetKeyName(9, "103.png")
        Me.ImageList1.Images.SetKeyName(10, "104.png")
        Me.ImageList1.Images.SetKeyName(11, "105.png")
        Me.ImageList1.Images.SetKeyName(12, "106.png")
        Me.ImageList1.Images.SetKeyName(13, "107.png")
        Me.ImageList1.Images.SetKeyName(14, "201.png")
        Me.ImageList1.Images.SetKeyName(15, "202.png")
        Me.ImageList1.Images.SetKeyName(16, "203.png")
        Me.ImageList1.Images.SetKeyName(17, "204.png")
        Me.ImageList1.Images.SetKeyName(18, "205.png")
        Me.ImageList1.Images.SetKeyName(19, "206.png")
        Me.ImageList1.Images.SetKeyName(20, "207.png")
        Me.ImageList1.Images.SetKeyName(21, "301.png")
        Me.ImageList1.Images.SetKeyName(22, "302.png")
        Me.ImageList1.Images.SetKeyName(23, "303.png")
        Me.ImageList1.Images.SetKeyName(24, "304.png")
        Me.ImageList1.Images.SetKeyName(25, "305.png")
        Me.ImageList1.Images.SetKeyName(26, "306.png")
        Me.ImageList1.Images.SetKeyName(27, "307.png")
        Me.ImageList1.Images.SetKeyName(28, "401.png")
        Me.ImageList1.Images.SetKeyName(29, "402.png")
        Me.ImageList1.Images.SetKeyName(30, "403.png")
        Me.ImageList1.Images.SetKeyName(31, "404.png")
        Me.ImageList1.Images.SetKeyName(32, "405.png")
        Me.ImageList1.Images.SetKeyName(33, "406.png")
        Me.ImageList1.Images.SetKeyName(34, "407.png")
        Me.ImageList1.Images.SetKeyName(35, "002.png")
        Me.ImageList1.Images.SetKeyName(36, "402.png")
        Me.ImageList1.Images.SetKeyName(37, "403.png")
        Me.ImageList1.Images.SetKeyName(38, "404.png")
        Me.ImageList1.Images.SetKeyName(39, "405.png")
        Me.ImageList1.Images.SetKeyName(40, "406.png")
        Me.ImageList1.Images.SetKeyName(41, "407.png")
        Me.ImageList1.Images.SetKeyName(42, "408.png")
        Me.ImageList1.Images.SetKeyName(43, "409.png")
        Me.ImageList1.Images.SetKeyName(44, "410.png")
        Me.ImageList1.Images.SetKeyName(45, "411.png")
        Me.ImageList1.Images.SetKeyName(46, "412.png")
        Me.ImageList1.Images.SetKeyName(47, "413.png")
        Me.ImageList1.Images.SetKeyName(48, "414.png")
        Me.ImageList1.Images.SetKeyName(49, "003.png")
        Me.ImageList1.Images.SetKeyName(50, "416.png")
        Me.ImageList1.Images.SetKeyName(51, "417.png")
        Me.ImageList1.Images.SetKeyName(52, "418.png")
        Me.ImageList1.Images.SetKeyName(53, "419.png")
        Me.ImageList1.Images.SetKeyName(54, "420.png")
        Me.ImageList1.Images.SetKeyName(55, "421.png")
        Me.ImageList1.Images.SetKeyName(56, "422.png")
        Me.ImageList1.Images.SetKeyName(57, "423.png")
        Me.ImageList1.Images.SetKeyName(58, "424.png")
        Me.ImageList1.Images.SetKeyName(59, "425.png")
        Me.ImageList1.Images.SetKeyName(60, "426.png")
        Me.ImageList1.Images.SetKeyName(61, "427.png")
        Me.ImageList1.Images.SetKeyName(62, "428.png")
        Me.ImageList1.Images.SetKeyName(63, "001.png")
        Me.ImageList1.Images.SetKeyName(64, "431.png")
        Me.ImageList1.Images.SetKeyName(65, "432.png")
        Me.ImageList1.Images.SetKeyName(66, "433.png")
        Me.ImageList1.Images.SetKeyName(67, "434.png")
        Me.ImageList1.Images.SetKeyName(68, "435.png")
        Me.ImageList1.Images.SetKeyName(69, "436.png")
        Me.ImageList1.Images.SetKeyName(70, "437.png")
        Me.ImageList1.Images.SetKeyName(71, "438.png")
        Me.ImageList1.Images.SetKeyName(72, "439.png")
        Me.ImageList1.Images.SetKeyName(73, "440.png")
        Me.ImageList1.Images.SetKeyName(74, "441.png")
        Me.ImageList1.Images.SetKeyName(75, "442.png")
        Me.ImageList1.Images.SetKeyName(76, "443.png")
        Me.ImageList1.Images.SetKeyName(77, "004.png")
        Me.ImageList1.Images.SetKeyName(78, "445.png")
        Me.ImageList1.Images.SetKeyName(79, "446.png")
        Me.ImageList1.Images.SetKeyName(80, "447.png")
        Me.ImageList1.Images.SetKeyName(81, "448.png")
        Me.ImageList1.Images.SetKeyName(82, "449.png")
        Me.ImageList1.Images.SetKeyName(83, "450.png")
        Me.ImageList1.Images.SetKeyName(84, "451.png")
        Me.ImageList1.Images.SetKeyName(85, "452.png")
        Me.ImageList1.Images.SetKeyName(86, "453.png")
        Me.ImageList1.Images.SetKeyName(87, "454.png")
        Me.ImageList1.Images.SetKeyName(88, "455.png")
        Me.ImageList1.Images.SetKeyName(89, "456.png")
        Me.ImageList1.Images.SetKeyName(90, "457.png")
        '
        'btnCopy
        '
        Me.btnCopy.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.btnCopy.Location = New System.Drawing.Point(104, 2)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(25, 25)
        Me.btnCopy.TabIndex = 97
        Me.btnCopy.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnCopy, "Kopírovat")
        Me.btnCopy.Values.Image = CType(resources.GetObject("btnCopy.Values.Image"),System.Drawing.Image)
        Me.btnCopy.Values.Text = ""
        '
        'KryptonBorderEdge7
        '
        Me.KryptonBorderEdge7.Location = New System.Drawing.Point(78, 3)
        Me.KryptonBorderEdge7.Name = "KryptonBorderEdge7"
        Me.KryptonBorderEdge7.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge7.Size = New System.Drawing.Size(1, 23)
        Me.KryptonBorderEdge7.Text = "KryptonBorderEdge7"
        '
        'btnPaste
        '
        Me.btnPaste.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.btnPaste.Location = New System.Drawing.Point(79, 2)
        Me.btnPaste.Name = "btnPaste"
        Me.btnPaste.Size = New System.Drawing.Size(25, 25)
        Me.btnPaste.TabIndex = 100
        Me.btnPaste.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnPaste, "Vložit")
        Me.btnPaste.Values.Image = CType(resources.GetObject("btnPaste.Values.Image"),System.Drawing.Image)
        Me.btnPaste.Values.Text = ""
        '
        'KryptonBorderEdge3
        '
        Me.KryptonBorderEdge3.Location = New System.Drawing.Point(154, 3)
        Me.KryptonBorderEdge3.Name = "KryptonBorderEdge3"
        Me.KryptonBorderEdge3.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge3.Size = New System.Drawing.Size(1, 23)
        Me.KryptonBorderEdge3.Text = "KryptonBorderEdge3"
        '
        'btnCut
        '
        Me.btnCut.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.btnCut.Location = New System.Drawing.Point(129, 2)
        Me.btnCut.Name = "btnCut"
        Me.btnCut.Size = New System.Drawing.Size(25, 25)
        Me.btnCut.TabIndex = 101
        Me.btnCut.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnCut, "Vyjmout")
        Me.btnCut.Values.Image = CType(resources.GetObject("btnCut.Values.Image"),System.Drawing.Image)
        Me.btnCut.Values.Text = ""
        '
        'KryptonBorderEdge4
        '
        Me.KryptonBorderEdge4.Location = New System.Drawing.Point(205, 3)
        Me.KryptonBorderEdge4.Name = "KryptonBorderEdge4"
        Me.KryptonBorderEdge4.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge4.Size = New System.Drawing.Size(1, 23)
        Me.KryptonBorderEdge4.Text = "KryptonBorderEdge4"
        '
        'btnRedo
        '
        Me.btnRedo.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.btnRedo.Location = New System.Drawing.Point(180, 2)
        Me.btnRedo.Name = "btnRedo"
        Me.btnRedo.Size = New System.Drawing.Size(25, 25)
        Me.btnRedo.TabIndex = 102
        Me.btnRedo.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnRedo, "Vpřed")
        Me.btnRedo.Values.Image = CType(resources.GetObject("btnRedo.Values.Image"),System.Drawing.Image)
        Me.btnRedo.Values.Text = ""
        '
        'btnUndo
        '
        Me.btnUndo.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.btnUndo.Location = New System.Drawing.Point(155, 2)
        Me.btnUndo.Name = "btnUndo"
        Me.btnUndo.Size = New System.Drawing.Size(25, 25)
        Me.btnUndo.TabIndex = 103
        Me.btnUndo.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnUndo, "Zpět")
        Me.btnUndo.Values.Image = CType(resources.GetObject("btnUndo.Values.Image"),System.Drawing.Image)
        Me.btnUndo.Values.Text = ""
        '
        'KryptonBorderEdge8
        '
        Me.KryptonBorderEdge8.Location = New System.Drawing.Point(591, 3)
        Me.KryptonBorderEdge8.Name = "KryptonBorderEdge8"
        Me.KryptonBorderEdge8.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge8.Size = New System.Drawing.Size(1, 23)
        Me.KryptonBorderEdge8.Text = "KryptonBorderEdge8"
        '
        'KryptonBorderEdge10
        '
        Me.KryptonBorderEdge10.Location = New System.Drawing.Point(664, 3)
        Me.KryptonBorderEdge10.Name = "KryptonBorderEdge10"
        Me.KryptonBorderEdge10.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.KryptonBorderEdge10.Size = New System.Drawing.Size(1, 23)
        Me.KryptonBorderEdge10.Text = "KryptonBorderEdge10"
        '
        'KryptonButton18
        '
        Me.KryptonButton18.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.KryptonButton18.Location = New System.Drawing.Point(3, 2)
        Me.KryptonButton18.Name = "KryptonButton18"
        Me.KryptonButton18.Size = New System.Drawing.Size(25, 25)
        Me.KryptonButton18.TabIndex = 106
        Me.KryptonButton18.TabStop = False
        Me.ToolTip1.SetToolTip(Me.KryptonButton18, "Nastavení tisku")
        Me.KryptonButton18.Values.Image = CType(resources.GetObject("KryptonButton18.Values.Image"),System.Drawing.Image)
        Me.KryptonButton18.Values.Text = ""
        '
        'KryptonButton16
        '
        Me.KryptonButton16.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.KryptonButton16.Location = New System.Drawing.Point(28, 2)
        Me.KryptonButton16.Name = "KryptonButton16"
        Me.KryptonButton16.Size = New System.Drawing.Size(25, 25)
        Me.KryptonButton16.TabIndex = 108
        Me.KryptonButton16.TabStop = False
        Me.ToolTip1.SetToolTip(Me.KryptonButton16, "Náhled tisku")
        Me.KryptonButton16.Values.Image = CType(resources.GetObject("KryptonButton16.Values.Image"),System.Drawing.Image)
        Me.KryptonButton16.Values.Text = ""
        '
        'btnUnderline
        '
        Me.btnUnderline.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.btnUnderline.Location = New System.Drawing.Point(456, 2)
        Me.btnUnderline.Name = "btnUnderline"
        Me.btnUnderline.Size = New System.Drawing.Size(25, 25)
        Me.btnUnderline.TabIndex = 116
        Me.btnUnderline.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnUnderline, "Podtržené")
        Me.btnUnderline.Values.Image = CType(resources.GetObject("btnUnderline.Values.Image"),System.Drawing.Image)
        Me.btnUnderline.Values.Text = ""
        '
        'KryptonButton15
        '
        Me.KryptonButton15.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.KryptonButton15.Location = New System.Drawing.Point(617, 2)
        Me.KryptonButton15.Name = "KryptonButton15"
        Me.KryptonButton15.Size = New System.Drawing.Size(25, 25)
        Me.KryptonButton15.TabIndex = 109
        Me.KryptonButton15.TabStop = False
        Me.ToolTip1.SetToolTip(Me.KryptonButton15, "Datum")
        Me.KryptonButton15.Values.Image = CType(resources.GetObject("KryptonButton15.Values.Image"),System.Drawing.Image)
        Me.KryptonButton15.Values.Text = ""
        '
        'btnRight
        '
        Me.btnRight.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.btnRight.Location = New System.Drawing.Point(531, 2)
        Me.btnRight.Name = "btnRight"
        Me.btnRight.Size = New System.Drawing.Size(25, 25)
        Me.btnRight.TabIndex = 119
        Me.btnRight.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnRight, "Zarovnání vpravo")
        Me.btnRight.Values.Image = CType(resources.GetObject("btnRight.Values.Image"),System.Drawing.Image)
        Me.btnRight.Values.Text = ""
        '
        'KryptonButton14
        '
        Me.KryptonButton14.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.KryptonButton14.Location = New System.Drawing.Point(592, 2)
        Me.KryptonButton14.Name = "KryptonButton14"
        Me.KryptonButton14.Size = New System.Drawing.Size(25, 25)
        Me.KryptonButton14.TabIndex = 111
        Me.KryptonButton14.TabStop = False
        Me.ToolTip1.SetToolTip(Me.KryptonButton14, "Čas")
        Me.KryptonButton14.Values.Image = CType(resources.GetObject("KryptonButton14.Values.Image"),System.Drawing.Image)
        Me.KryptonButton14.Values.Text = ""
        '
        'btnItalic
        '
        Me.btnItalic.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.btnItalic.Location = New System.Drawing.Point(431, 2)
        Me.btnItalic.Name = "btnItalic"
        Me.btnItalic.Size = New System.Drawing.Size(25, 25)
        Me.btnItalic.TabIndex = 115
        Me.btnItalic.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnItalic, "Kurzíva")
        Me.btnItalic.Values.Image = CType(resources.GetObject("btnItalic.Values.Image"),System.Drawing.Image)
        Me.btnItalic.Values.Text = ""
        '
        'KryptonButton13
        '
        Me.KryptonButton13.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.KryptonButton13.Location = New System.Drawing.Point(53, 2)
        Me.KryptonButton13.Name = "KryptonButton13"
        Me.KryptonButton13.Size = New System.Drawing.Size(25, 25)
        Me.KryptonButton13.TabIndex = 112
        Me.KryptonButton13.TabStop = False
        Me.ToolTip1.SetToolTip(Me.KryptonButton13, "Tisk")
        Me.KryptonButton13.Values.Image = CType(resources.GetObject("KryptonButton13.Values.Image"),System.Drawing.Image)
        Me.KryptonButton13.Values.Text = ""
        '
        'btnBold
        '
        Me.btnBold.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.btnBold.Location = New System.Drawing.Point(406, 2)
        Me.btnBold.Name = "btnBold"
        Me.btnBold.Size = New System.Drawing.Size(25, 25)
        Me.btnBold.TabIndex = 114
        Me.btnBold.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnBold, "Tučné")
        Me.btnBold.Values.Image = CType(resources.GetObject("btnBold.Values.Image"),System.Drawing.Image)
        Me.btnBold.Values.Text = ""
        '
        'KryptonButton23
        '
        Me.KryptonButton23.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.KryptonButton23.Location = New System.Drawing.Point(642, 3)
        Me.KryptonButton23.Name = "KryptonButton23"
        Me.KryptonButton23.Size = New System.Drawing.Size(22, 22)
        Me.KryptonButton23.TabIndex = 113
        Me.KryptonButton23.TabStop = False
        Me.ToolTip1.SetToolTip(Me.KryptonButton23, "Záhlaví deníčku")
        Me.KryptonButton23.Values.Image = CType(resources.GetObject("KryptonButton23.Values.Image"),System.Drawing.Image)
        Me.KryptonButton23.Values.Text = ""
        '
        'btnCenter
        '
        Me.btnCenter.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.btnCenter.Location = New System.Drawing.Point(506, 2)
        Me.btnCenter.Name = "btnCenter"
        Me.btnCenter.Size = New System.Drawing.Size(25, 25)
        Me.btnCenter.TabIndex = 118
        Me.btnCenter.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnCenter, "Zarovnání na střed")
        Me.btnCenter.Values.Image = CType(resources.GetObject("btnCenter.Values.Image"),System.Drawing.Image)
        Me.btnCenter.Values.Text = ""
        '
        'btnLeft
        '
        Me.btnLeft.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.btnLeft.Location = New System.Drawing.Point(481, 2)
        Me.btnLeft.Name = "btnLeft"
        Me.btnLeft.Size = New System.Drawing.Size(25, 25)
        Me.btnLeft.TabIndex = 117
        Me.btnLeft.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnLeft, "Zarovnání vlevo")
        Me.btnLeft.Values.Image = CType(resources.GetObject("btnLeft.Values.Image"),System.Drawing.Image)
        Me.btnLeft.Values.Text = ""
        '
        'KryptonBorderEdge2
        '
        Me.KryptonBorderEdge2.AutoSize = False
        Me.KryptonBorderEdge2.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonBorderEdge2.Location = New System.Drawing.Point(0, 31)
        Me.KryptonBorderEdge2.Name = "KryptonBorderEdge2"
        Me.KryptonBorderEdge2.Size = New System.Drawing.Size(815, 1)
        Me.KryptonBorderEdge2.Text = "KryptonBorderEdge2"
        '
        'panPoznámka
        '
        Me.panPoznámka.Dock = System.Windows.Forms.DockStyle.Top
        Me.panPoznámka.Location = New System.Drawing.Point(0, 0)
        Me.panPoznámka.Name = "panPoznámka"
        Me.panPoznámka.Size = New System.Drawing.Size(815, 31)
        Me.panPoznámka.StateCommon.Back.ColorAngle = 0!
        Me.panPoznámka.StateCommon.Back.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.Switch25
        Me.panPoznámka.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom)  _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left)  _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right),ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.panPoznámka.StateCommon.Border.Width = 0
        Me.panPoznámka.TabIndex = 0
        Me.panPoznámka.Values.Description = ""
        Me.panPoznámka.Values.Heading = "Název poznámky"
        Me.panPoznámka.Values.Image = Nothing
        '
        'KryptonLabel27
        '
        Me.KryptonLabel27.AutoSize = False
        Me.KryptonLabel27.Dock = System.Windows.Forms.DockStyle.Left
        Me.KryptonLabel27.Location = New System.Drawing.Point(0, 0)
        Me.KryptonLabel27.Name = "KryptonLabel27"
        Me.KryptonLabel27.Orientation = ComponentFactory.Krypton.Toolkit.VisualOrientation.Left
        Me.KryptonLabel27.Size = New System.Drawing.Size(50, 436)
        Me.KryptonLabel27.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.KryptonLabel27.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.KryptonLabel27.TabIndex = 83
        Me.KryptonLabel27.Values.Text = "Při editaci soukromé poznámky nejsou některé funkce dostupné"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.Panel2)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(878, 436)
        Me.XtraTabPage2.Text = "Správa poznámek"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.KryptonGroup7)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(878, 436)
        Me.Panel2.TabIndex = 4
        '
        'KryptonGroup7
        '
        Me.KryptonGroup7.Location = New System.Drawing.Point(11, 11)
        Me.KryptonGroup7.Name = "KryptonGroup7"
        '
        'KryptonGroup7.Panel
        '
        Me.KryptonGroup7.Panel.Controls.Add(Me.KryptonButton29)
        Me.KryptonGroup7.Panel.Controls.Add(Me.KryptonLabel61)
        Me.KryptonGroup7.Panel.Controls.Add(Me.KryptonBorderEdge20)
        Me.KryptonGroup7.Panel.Controls.Add(Me.KryptonHeader14)
        Me.KryptonGroup7.Panel.Controls.Add(Me.KryptonLabel40)
        Me.KryptonGroup7.Panel.Controls.Add(Me.KryptonButton12)
        Me.KryptonGroup7.Panel.Controls.Add(Me.KryptonLabel31)
        Me.KryptonGroup7.Panel.Controls.Add(Me.KryptonBorderEdge11)
        Me.KryptonGroup7.Panel.Controls.Add(Me.KryptonGroup8)
        Me.KryptonGroup7.Panel.Controls.Add(Me.KryptonLabel30)
        Me.KryptonGroup7.Panel.Controls.Add(Me.KryptonLabel28)
        Me.KryptonGroup7.Panel.Controls.Add(Me.KryptonLabel37)
        Me.KryptonGroup7.Panel.Controls.Add(Me.KryptonButton10)
        Me.KryptonGroup7.Panel.Controls.Add(Me.KryptonLabel38)
        Me.KryptonGroup7.Panel.Controls.Add(Me.KryptonButton11)
        Me.KryptonGroup7.Panel.Controls.Add(Me.cbPřesunSekce)
        Me.KryptonGroup7.Panel.Controls.Add(Me.KryptonButton8)
        Me.KryptonGroup7.Panel.Controls.Add(Me.KryptonBorderEdge9)
        Me.KryptonGroup7.Panel.Controls.Add(Me.KryptonLabel35)
        Me.KryptonGroup7.Panel.Controls.Add(Me.KryptonLabel36)
        Me.KryptonGroup7.Panel.Controls.Add(Me.KryptonBorderEdge6)
        Me.KryptonGroup7.Panel.Controls.Add(Me.tbNewPozName)
        Me.KryptonGroup7.Panel.Controls.Add(Me.KryptonLabel34)
        Me.KryptonGroup7.Panel.Controls.Add(Me.tbNewSkuName)
        Me.KryptonGroup7.Panel.Controls.Add(Me.KryptonBorderEdge5)
        Me.KryptonGroup7.Panel.Controls.Add(Me.KryptonLabel26)
        Me.KryptonGroup7.Panel.Controls.Add(Me.KryptonButton9)
        Me.KryptonGroup7.Panel.Controls.Add(Me.KryptonButton5)
        Me.KryptonGroup7.Panel.Controls.Add(Me.txNázevNové)
        Me.KryptonGroup7.Panel.Controls.Add(Me.KryptonButton7)
        Me.KryptonGroup7.Panel.Controls.Add(Me.KryptonLabel33)
        Me.KryptonGroup7.Panel.Controls.Add(Me.KryptonLabel29)
        Me.KryptonGroup7.Panel.Controls.Add(Me.KryptonGroupBox5)
        Me.KryptonGroup7.Panel.Controls.Add(Me.KryptonLabel32)
        Me.KryptonGroup7.Panel.Controls.Add(Me.treeSprávce)
        Me.KryptonGroup7.Size = New System.Drawing.Size(858, 416)
        Me.KryptonGroup7.TabIndex = 83
        '
        'KryptonButton29
        '
        Me.KryptonButton29.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Custom2
        Me.KryptonButton29.Location = New System.Drawing.Point(758, 380)
        Me.KryptonButton29.Name = "KryptonButton29"
        Me.KryptonButton29.Size = New System.Drawing.Size(90, 25)
        Me.KryptonButton29.TabIndex = 124
        Me.KryptonButton29.TabStop = False
        Me.KryptonButton29.Values.Text = "Provést"
        '
        'KryptonLabel61
        '
        Me.KryptonLabel61.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.KryptonLabel61.Location = New System.Drawing.Point(558, 380)
        Me.KryptonLabel61.Name = "KryptonLabel61"
        Me.KryptonLabel61.Size = New System.Drawing.Size(187, 20)
        Me.KryptonLabel61.TabIndex = 122
        Me.KryptonLabel61.Values.Text = "Změna výchozí velikosti písma"
        '
        'KryptonBorderEdge20
        '
        Me.KryptonBorderEdge20.AutoSize = False
        Me.KryptonBorderEdge20.Location = New System.Drawing.Point(562, 373)
        Me.KryptonBorderEdge20.Name = "KryptonBorderEdge20"
        Me.KryptonBorderEdge20.Size = New System.Drawing.Size(286, 1)
        Me.KryptonBorderEdge20.Text = "KryptonBorderEdge20"
        '
        'KryptonHeader14
        '
        Me.KryptonHeader14.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonHeader14.Location = New System.Drawing.Point(0, 0)
        Me.KryptonHeader14.Name = "KryptonHeader14"
        Me.KryptonHeader14.Size = New System.Drawing.Size(856, 30)
        Me.KryptonHeader14.TabIndex = 116
        Me.KryptonHeader14.Values.Description = ""
        Me.KryptonHeader14.Values.Heading = "Správa poznámek"
        Me.KryptonHeader14.Values.Image = Nothing
        '
        'KryptonLabel40
        '
        Me.KryptonLabel40.Location = New System.Drawing.Point(558, 165)
        Me.KryptonLabel40.Name = "KryptonLabel40"
        Me.KryptonLabel40.Size = New System.Drawing.Size(54, 20)
        Me.KryptonLabel40.TabIndex = 111
        Me.KryptonLabel40.Values.Text = "Skupinu"
        '
        'KryptonButton12
        '
        Me.KryptonButton12.Location = New System.Drawing.Point(758, 38)
        Me.KryptonButton12.Name = "KryptonButton12"
        Me.KryptonButton12.Size = New System.Drawing.Size(90, 25)
        Me.KryptonButton12.TabIndex = 105
        Me.KryptonButton12.TabStop = False
        Me.KryptonButton12.Values.Text = "Zálohovat"
        '
        'KryptonLabel31
        '
        Me.KryptonLabel31.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.KryptonLabel31.Location = New System.Drawing.Point(562, 41)
        Me.KryptonLabel31.Name = "KryptonLabel31"
        Me.KryptonLabel31.Size = New System.Drawing.Size(171, 20)
        Me.KryptonLabel31.TabIndex = 104
        Me.KryptonLabel31.Values.Image = My.Resources.Resources._16_warring_big
        Me.KryptonLabel31.Values.Text = "Vytvořit zálohu poznámek "
        '
        'KryptonBorderEdge11
        '
        Me.KryptonBorderEdge11.AutoSize = False
        Me.KryptonBorderEdge11.Location = New System.Drawing.Point(562, 70)
        Me.KryptonBorderEdge11.Name = "KryptonBorderEdge11"
        Me.KryptonBorderEdge11.Size = New System.Drawing.Size(286, 1)
        Me.KryptonBorderEdge11.Text = "KryptonBorderEdge11"
        '
        'KryptonGroup8
        '
        Me.KryptonGroup8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.KryptonGroup8.Location = New System.Drawing.Point(195, 63)
        Me.KryptonGroup8.Name = "KryptonGroup8"
        '
        'KryptonGroup8.Panel
        '
        Me.KryptonGroup8.Panel.Controls.Add(Me.RichTextBox1)
        Me.KryptonGroup8.Size = New System.Drawing.Size(357, 341)
        Me.KryptonGroup8.TabIndex = 98
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BackColor = System.Drawing.Color.White
    End Sub

End Class
