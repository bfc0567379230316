Partial Class Form1
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.KryptonLinkLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.KryptonLabel60 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonButton28 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonBorderEdge19 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.KryptonHeader14 = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.KryptonHeader6 = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.KryptonHeader13 = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.KryptonHeader11 = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.KryptonHeader12 = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.KryptonHeader5 = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.KryptonHeader3 = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.KryptonHeader2 = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.KryptonButton29 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel61 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonBorderEdge20 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.panAudioTack = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.ButtonSpecHeaderGroup3 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.ButtonSpecHeaderGroup4 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.cbAudio = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.btnAudioAdd = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.btnAudioDel = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.lblPlayerTime = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ProgressBarControl1 = New DevExpress.XtraEditors.ProgressBarControl()
        Me.KryptonButton30 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton35 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.timPlayer = New System.Windows.Forms.Timer(Me.components)
        Me.KryptonButton36 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.tbVolume = New ComponentFactory.Krypton.Toolkit.KryptonTrackBar()
        Me.KryptonButton38 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton37 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton39 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.tbAudioTack = New ComponentFactory.Krypton.Toolkit.KryptonTrackBar()
        Me.lblAudioTrackerPoint = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonButton42 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton43 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton40 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton41 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton44 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.chbtnAudio = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.KryptonBorderEdge21 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.panVolbaPozadí = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.PictureBox2 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.btnVP00 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnVP02 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton8 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txNázevNové = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel29 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonButton9 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton10 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton11 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.treeSprávce = New ComponentFactory.Krypton.Toolkit.KryptonTreeView()
        Me.KryptonGroup7 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.KryptonBorderEdge9 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.KryptonLabel35 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel36 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonBorderEdge6 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.KryptonLabel34 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonBorderEdge5 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.KryptonLabel33 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel32 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonGroup8 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.KryptonLabel30 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel28 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel37 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel38 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel31 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonBorderEdge11 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.KryptonButton12 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel40 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.rbNikdy = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rb1st = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rb2nd = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbVždy = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonButton17 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.listZálohy = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonButton20 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonGroup9 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.treeBackup = New ComponentFactory.Krypton.Toolkit.KryptonTreeView()
        Me.KryptonBorderEdge13 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.KryptonButton22 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel42 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonGroup10 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.rtbNáhled = New System.Windows.Forms.RichTextBox()
        Me.KryptonLabel41 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.rb3rd = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonBorderEdge14 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.ButtonSpecAny6 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.KryptonButton19 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblBkPopis = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonGroup11 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.KryptonGroupBox10 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.KryptonLabel52 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonButton24 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton25 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel53 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonTrackBar1 = New ComponentFactory.Krypton.Toolkit.KryptonTrackBar()
        Me.cbJumpSku = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblJumpNáhled = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cbJumpPoz = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.treeJumpList = New ComponentFactory.Krypton.Toolkit.KryptonTreeView()
        Me.KryptonButton26 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel54 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel55 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonBorderEdge15 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KryptonContextMenu3 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenu()
        Me.KryptonContextMenuItems6 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.cmivyjmout = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.cmiKopírovat = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.cmiVložit = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.bgStyl = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.ButtonSpecHeaderGroup2 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.KryptonButton3 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblNáhledstylu = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbStyleNew = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.ButtonSpecAny7 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.lbStyly = New ComponentFactory.Krypton.Toolkit.KryptonListBox()
        Me.chbtnStylPísma = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.KryptonLabel56 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonButton27 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.timNeaktivováno = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ButtonSpecHeaderGroup1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.KryptonLinkLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.KryptonBorderEdge16 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.KryptonGroup14 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.KryptonButton32 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton31 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonRadioButton2 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbVýchozí = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonLabel57 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel58 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblAktualPath = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbNewPath = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.KryptonLabel51 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel39 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonBorderEdge18 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.KryptonButton34 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton33 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel59 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblVP03 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbUrlLayout = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.cbLayouts = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.btnVP01 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblVP01 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonHeader20 = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.KryptonLabel27 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.LayoutCorY = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.LayoutCorX = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.KryptonLinkLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.KryptonLabel64 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnRedo = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnCut = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnPaste = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnCopy = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonDropButton1 = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.KryptonDropButton2 = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.btnColor = New ComponentFactory.Krypton.Toolkit.KryptonColorButton()
        Me.KryptonBorderEdge12 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.cbFont = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cbSize = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.tabMožnosti = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage5 = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPage6 = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPage7 = New DevExpress.XtraTab.XtraTabPage()
        Me.KryptonHeader7 = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.KryptonHeader8 = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.KryptonHeader9 = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.treePoznámky = New ComponentFactory.Krypton.Toolkit.KryptonTreeView()
        Me.txtPoznámka = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.cbSlupina = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonButton4 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel22 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel21 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel20 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ButtonSpecAny2 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.ButtonSpecAny3 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.ButtonSpecAny5 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.KryptonContextMenu2 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenu()
        Me.KryptonContextMenuHeading4 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuHeading()
        Me.KryptonContextMenuImageSelect2 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuImageSelect()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.KryptonContextMenu1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenu()
        Me.KryptonContextMenuHeading3 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuHeading()
        Me.KryptonContextMenuImageSelect1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuImageSelect()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.KryptonGroupBox5 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.KryptonLabel24 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel25 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cbSkupina = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cbPoznámka = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.tbNewPozName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.tbNewSkuName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel26 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonButton5 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton7 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cbPřesunSekce = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonPanel2 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage9 = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPage10 = New DevExpress.XtraTab.XtraTabPage()
        Me.panStavProgramu = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.SlideAktualizace = New DevExpress.XtraEditors.Controls.ImageSlider()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.bgwAktualizace = New System.ComponentModel.BackgroundWorker()
        Me.timAktualizace = New System.Windows.Forms.Timer(Me.components)
        Me.timStavProgramu = New System.Windows.Forms.Timer(Me.components)
        Me.SlideAktivace = New DevExpress.XtraEditors.Controls.ImageSlider()
        Me.KryptonHeader1 = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.ButtonSpecAny1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.btnVyřešit = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.SlideAktual_img = New DevExpress.XtraEditors.Controls.ImageSlider()
        Me.timOProgramu = New System.Windows.Forms.Timer(Me.components)
        Me.KryptonGroup2 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.SlideAktiv_img = New DevExpress.XtraEditors.Controls.ImageSlider()
        Me.KryptonGroup3 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.KryptonHeader4 = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.KryptonBorderEdge1 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.tbActOverMail = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.tbActOverKlic = New ComponentFactory.Krypton.Toolkit.KryptonMaskedTextBox()
        Me.btnUložitKlíč = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonButton6 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnAktOnline = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.nwebbrowser = New System.Windows.Forms.WebBrowser()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnAktualizovat = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblAktualizovat = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonGroup4 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.KryptonLabel12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonButton1 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonGroup5 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.KryptonLabel17 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel14 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chbGrEff = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.tbPrůhlednost = New ComponentFactory.Krypton.Toolkit.KryptonTrackBar()
        Me.chbOnTop = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel13 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chbOnTask = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel16 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLinkLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.KryptonButton2 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblOnlineAktivace = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPage4 = New DevExpress.XtraTab.XtraTabPage()
        Me.KryptonGroup15 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.KryptonTextBox2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonHeader15 = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.ButtonSpecAny4 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.KryptonGroup17 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.WebBrowser2 = New System.Windows.Forms.WebBrowser()
        Me.KryptonGroup6 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.panPoznámka = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.chbtnPřipíchnuté10 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chbtnPřipíchnuté9 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chbtnPřipíchnuté8 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chbtnPřipíchnuté7 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chbtnPřipíchnuté6 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chbtnPřipíchnuté5 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chbtnPřipíchnuté4 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chbtnPřipíchnuté3 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chbtnPřipíchnuté2 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chbtnPřipíchnuté1 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.rtbox = New rtbPrint.RichTextBoxPrintCtrl.RichTextBoxPrintCtrl()
        Me.KryptonBorderEdge2 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.KryptonBorderEdge7 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.KryptonBorderEdge3 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.KryptonBorderEdge4 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.KryptonBorderEdge8 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.KryptonBorderEdge10 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.btnUnderline = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.btnRight = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.btnItalic = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.btnBold = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.btnCenter = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.btnLeft = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.KryptonButton23 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton13 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton14 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton15 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton16 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton18 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnUndo = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.SuspendLayout()
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        '
        'Form1
        '
        Me.ClientSize = New System.Drawing.Size(886, 466)
        Me.Controls.Add(Me.KryptonPanel2)
        Me.MinimumSize = New System.Drawing.Size(902, 505)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Poznámky"
        Me.ResumeLayout(False)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBox1.Location = New System.Drawing.Point(0, 0)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ReadOnly = True
        Me.RichTextBox1.Size = New System.Drawing.Size(355, 339)
        Me.RichTextBox1.TabIndex = 0
        Me.RichTextBox1.TabStop = False
        Me.RichTextBox1.Text = ""
        '
        'treeSprávce
        '
        Me.treeSprávce.HideSelection = False
        Me.treeSprávce.ItemHeight = 25
        Me.treeSprávce.Location = New System.Drawing.Point(8, 38)
        Me.treeSprávce.Name = "treeSprávce"
        Me.treeSprávce.Size = New System.Drawing.Size(181, 282)
        Me.treeSprávce.TabIndex = 0
        Me.treeSprávce.TabStop = False
        '
        'KryptonGroupBox5
        '
        Me.KryptonGroupBox5.Location = New System.Drawing.Point(8, 326)
        Me.KryptonGroupBox5.Name = "KryptonGroupBox5"
        '
        'KryptonGroupBox5.Panel
        '
        Me.KryptonGroupBox5.Panel.Controls.Add(Me.cbPoznámka)
        Me.KryptonGroupBox5.Panel.Controls.Add(Me.KryptonLabel25)
        Me.KryptonGroupBox5.Panel.Controls.Add(Me.cbSkupina)
        Me.KryptonGroupBox5.Panel.Controls.Add(Me.KryptonLabel24)
        Me.KryptonGroupBox5.Size = New System.Drawing.Size(181, 78)
        Me.KryptonGroupBox5.TabIndex = 1
        Me.KryptonGroupBox5.Text = "Vybraná položka"
        Me.KryptonGroupBox5.Values.Heading = "Vybraná položka"
        '
        'KryptonLabel24
        '
        Me.KryptonLabel24.Location = New System.Drawing.Point(3, 3)
        Me.KryptonLabel24.Name = "KryptonLabel24"
        Me.KryptonLabel24.Size = New System.Drawing.Size(54, 20)
        Me.KryptonLabel24.TabIndex = 0
        Me.KryptonLabel24.Values.Text = "Skupina"
        '
        'cbSkupina
        '
        Me.cbSkupina.DropDownWidth = 104
        Me.cbSkupina.Location = New System.Drawing.Point(68, 2)
        Me.cbSkupina.Name = "cbSkupina"
        Me.cbSkupina.Size = New System.Drawing.Size(104, 21)
        Me.cbSkupina.TabIndex = 1
        Me.cbSkupina.TabStop = False
        '
        'KryptonLabel25
        '
        Me.KryptonLabel25.Location = New System.Drawing.Point(3, 29)
        Me.KryptonLabel25.Name = "KryptonLabel25"
        Me.KryptonLabel25.Size = New System.Drawing.Size(62, 20)
        Me.KryptonLabel25.TabIndex = 2
        Me.KryptonLabel25.Values.Text = "Poznámka"
        '
        'cbPoznámka
        '
        Me.cbPoznámka.DropDownWidth = 104
        Me.cbPoznámka.Location = New System.Drawing.Point(68, 28)
        Me.cbPoznámka.Name = "cbPoznámka"
        Me.cbPoznámka.Size = New System.Drawing.Size(104, 21)
        Me.cbPoznámka.TabIndex = 3
        Me.cbPoznámka.TabStop = False
        '
        'KryptonLabel26
        '
        Me.KryptonLabel26.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.KryptonLabel26.Location = New System.Drawing.Point(195, 38)
        Me.KryptonLabel26.Name = "KryptonLabel26"
        Me.KryptonLabel26.Size = New System.Drawing.Size(110, 20)
        Me.KryptonLabel26.TabIndex = 2
        Me.KryptonLabel26.Values.Text = "Náhled poznámky"
        '
        'KryptonLabel28
        '
        Me.KryptonLabel28.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicControl
        Me.KryptonLabel28.Location = New System.Drawing.Point(311, 38)
        Me.KryptonLabel28.Name = "KryptonLabel28"
        Me.KryptonLabel28.Size = New System.Drawing.Size(105, 20)
        Me.KryptonLabel28.TabIndex = 3
        Me.KryptonLabel28.Values.Text = "(pouze pro čtení)"
        '
        'KryptonLabel32
        '
        Me.KryptonLabel32.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.KryptonLabel32.Location = New System.Drawing.Point(558, 77)
        Me.KryptonLabel32.Name = "KryptonLabel32"
        Me.KryptonLabel32.Size = New System.Drawing.Size(148, 20)
        Me.KryptonLabel32.TabIndex = 4
        Me.KryptonLabel32.Values.Text = "Přejmenovat poznámku"
        '
        'KryptonLabel29
        '
        Me.KryptonLabel29.Location = New System.Drawing.Point(558, 101)
        Me.KryptonLabel29.Name = "KryptonLabel29"
        Me.KryptonLabel29.Size = New System.Drawing.Size(72, 20)
        Me.KryptonLabel29.TabIndex = 5
        Me.KryptonLabel29.Values.Text = "Nový název"
        '
        'tbNewPozName
        '
        Me.tbNewPozName.Location = New System.Drawing.Point(640, 101)
        Me.tbNewPozName.Name = "tbNewPozName"
        Me.tbNewPozName.Size = New System.Drawing.Size(112, 20)
        Me.tbNewPozName.TabIndex = 6
        '
        'KryptonButton5
        '
        Me.KryptonButton5.Location = New System.Drawing.Point(758, 99)
        Me.KryptonButton5.Name = "KryptonButton5"
        Me.KryptonButton5.Size = New System.Drawing.Size(90, 25)
        Me.KryptonButton5.TabIndex = 7
        Me.KryptonButton5.TabStop = False
        Me.KryptonButton5.Values.Text = "Přejmenovat"
        '
        'KryptonBorderEdge5
        '
        Me.KryptonBorderEdge5.AutoSize = False
        Me.KryptonBorderEdge5.Location = New System.Drawing.Point(562, 132)
        Me.KryptonBorderEdge5.Name = "KryptonBorderEdge5"
        Me.KryptonBorderEdge5.Size = New System.Drawing.Size(286, 1)
        Me.KryptonBorderEdge5.Text = "KryptonBorderEdge5"
        '
        'KryptonLabel33
        '
        Me.KryptonLabel33.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.KryptonLabel33.Location = New System.Drawing.Point(558, 139)
        Me.KryptonLabel33.Name = "KryptonLabel33"
        Me.KryptonLabel33.Size = New System.Drawing.Size(134, 20)
        Me.KryptonLabel33.TabIndex = 8
        Me.KryptonLabel33.Values.Text = "Přesunout poznámku"
        '
        'cbPřesunSekce
        '
        Me.cbPřesunSekce.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPřesunSekce.DropDownWidth = 112
        Me.cbPřesunSekce.Location = New System.Drawing.Point(640, 165)
        Me.cbPřesunSekce.Name = "cbPřesunSekce"
        Me.cbPřesunSekce.Size = New System.Drawing.Size(112, 21)
        Me.cbPřesunSekce.TabIndex = 9
        Me.cbPřesunSekce.TabStop = False
        '
        'KryptonButton11
        '
        Me.KryptonButton11.Location = New System.Drawing.Point(758, 163)
        Me.KryptonButton11.Name = "KryptonButton11"
        Me.KryptonButton11.Size = New System.Drawing.Size(90, 25)
        Me.KryptonButton11.TabIndex = 10
        Me.KryptonButton11.TabStop = False
        Me.KryptonButton11.Values.Text = "Přesunout"
        '
        'KryptonBorderEdge6
        '
        Me.KryptonBorderEdge6.AutoSize = False
        Me.KryptonBorderEdge6.Location = New System.Drawing.Point(562, 196)
        Me.KryptonBorderEdge6.Name = "KryptonBorderEdge6"
        Me.KryptonBorderEdge6.Size = New System.Drawing.Size(286, 1)
        Me.KryptonBorderEdge6.Text = "KryptonBorderEdge6"
        '
        'KryptonLabel34
        '
        Me.KryptonLabel34.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.KryptonLabel34.Location = New System.Drawing.Point(558, 203)
        Me.KryptonLabel34.Name = "KryptonLabel34"
        Me.KryptonLabel34.Size = New System.Drawing.Size(58, 20)
        Me.KryptonLabel34.TabIndex = 11
        Me.KryptonLabel34.Values.Text = "Skupiny"
        '
        'KryptonLabel35
        '
        Me.KryptonLabel35.Location = New System.Drawing.Point(558, 228)
        Me.KryptonLabel35.Name = "KryptonLabel35"
        Me.KryptonLabel35.Size = New System.Drawing.Size(78, 20)
        Me.KryptonLabel35.TabIndex = 12
        Me.KryptonLabel35.Values.Text = "Přejmenovat"
        '
        'tbNewSkuName
        '
        Me.tbNewSkuName.Location = New System.Drawing.Point(640, 228)
        Me.tbNewSkuName.Name = "tbNewSkuName"
        Me.tbNewSkuName.Size = New System.Drawing.Size(112, 20)
        Me.tbNewSkuName.TabIndex = 13
        '
        'KryptonButton7
        '
        Me.KryptonButton7.Location = New System.Drawing.Point(758, 226)
        Me.KryptonButton7.Name = "KryptonButton7"
        Me.KryptonButton7.Size = New System.Drawing.Size(90, 25)
        Me.KryptonButton7.TabIndex = 14
        Me.KryptonButton7.TabStop = False
        Me.KryptonButton7.Values.Text = "Přejmenovat"
        '
        'KryptonLabel36
        '
        Me.KryptonLabel36.Location = New System.Drawing.Point(558, 256)
        Me.KryptonLabel36.Name = "KryptonLabel36"
        Me.KryptonLabel36.Size = New System.Drawing.Size(38, 20)
        Me.KryptonLabel36.TabIndex = 15
        Me.KryptonLabel36.Values.Text = "Nová"
        '
        'txNázevNové
        '
        Me.txNázevNové.Location = New System.Drawing.Point(640, 256)
        Me.txNázevNové.Name = "txNázevNové"
        Me.txNázevNové.Size = New System.Drawing.Size(112, 20)
        Me.txNázevNové.TabIndex = 16
        '
        'KryptonButton8
        '
        Me.KryptonButton8.Location = New System.Drawing.Point(758, 254)
        Me.KryptonButton8.Name = "KryptonButton8"
        Me.KryptonButton8.Size = New System.Drawing.Size(90, 25)
        Me.KryptonButton8.TabIndex = 17
        Me.KryptonButton8.TabStop = False
        Me.KryptonButton8.Values.Text = "Vytvořit"
        '
        'KryptonBorderEdge9
        '
        Me.KryptonBorderEdge9.AutoSize = False
        Me.KryptonBorderEdge9.Location = New System.Drawing.Point(562, 287)
        Me.KryptonBorderEdge9.Name = "KryptonBorderEdge9"
        Me.KryptonBorderEdge9.Size = New System.Drawing.Size(286, 1)
        Me.KryptonBorderEdge9.Text = "KryptonBorderEdge9"
        '
        'KryptonLabel37
        '
        Me.KryptonLabel37.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.KryptonLabel37.Location = New System.Drawing.Point(558, 294)
        Me.KryptonLabel37.Name = "KryptonLabel37"
        Me.KryptonLabel37.Size = New System.Drawing.Size(64, 20)
        Me.KryptonLabel37.TabIndex = 18
        Me.KryptonLabel37.Values.Text = "Odstranit"
        '
        'KryptonLabel38
        '
        Me.KryptonLabel38.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicControl
        Me.KryptonLabel38.Location = New System.Drawing.Point(640, 294)
        Me.KryptonLabel38.Name = "KryptonLabel38"
        Me.KryptonLabel38.Size = New System.Drawing.Size(150, 20)
        Me.KryptonLabel38.TabIndex = 19
        Me.KryptonLabel38.Values.Text = "Smazání nelze vrátit zpět"
        '
        'KryptonButton9
        '
        Me.KryptonButton9.Location = New System.Drawing.Point(562, 318)
        Me.KryptonButton9.Name = "KryptonButton9"
        Me.KryptonButton9.Size = New System.Drawing.Size(140, 25)
        Me.KryptonButton9.TabIndex = 20
        Me.KryptonButton9.TabStop = False
        Me.KryptonButton9.Values.Text = "Smazat poznámku"
        '
        'KryptonButton10
        '
        Me.KryptonButton10.Location = New System.Drawing.Point(708, 318)
        Me.KryptonButton10.Name = "KryptonButton10"
        Me.KryptonButton10.Size = New System.Drawing.Size(140, 25)
        Me.KryptonButton10.TabIndex = 21
        Me.KryptonButton10.TabStop = False
        Me.KryptonButton10.Values.Text = "Smazat skupinu"
        '
        'KryptonLabel30
        '
        Me.KryptonLabel30.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicControl
        Me.KryptonLabel30.Location = New System.Drawing.Point(558, 347)
        Me.KryptonLabel30.Name = "KryptonLabel30"
        Me.KryptonLabel30.Size = New System.Drawing.Size(245, 20)
        Me.KryptonLabel30.TabIndex = 22
        Me.KryptonLabel30.Values.Text = "Před mazáním je vhodné vytvořit zálohu."
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.Size = New System.Drawing.Size(886, 466)
        Me.XtraTabControl1.TabIndex = 0
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2, Me.XtraTabPage3, Me.XtraTabPage9, Me.XtraTabPage4, Me.XtraTabPage10})
        '
        'KryptonPanel2
        '
        Me.KryptonPanel2.Controls.Add(Me.KryptonButton2)
        Me.KryptonPanel2.Controls.Add(Me.XtraTabControl1)
        Me.KryptonPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel2.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel2.Name = "KryptonPanel2"
        Me.KryptonPanel2.Size = New System.Drawing.Size(886, 466)
        Me.KryptonPanel2.TabIndex = 0
        '
        'KryptonButton2
        '
        Me.KryptonButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonButton2.Location = New System.Drawing.Point(792, 0)
        Me.KryptonButton2.Name = "KryptonButton2"
        Me.KryptonButton2.Size = New System.Drawing.Size(90, 22)
        Me.KryptonButton2.TabIndex = 1
        Me.KryptonButton2.TabStop = False
        Me.KryptonButton2.Values.Text = "Minimalizovat"
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.panStavProgramu)
        Me.XtraTabPage1.Controls.Add(Me.tabMožnosti)
        Me.XtraTabPage1.Controls.Add(Me.KryptonGroup6)
        Me.XtraTabPage1.Controls.Add(Me.KryptonLabel27)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(878, 436)
        Me.XtraTabPage1.Text = "Poznámky"
        '
        'KryptonLabel27
        '
        Me.KryptonLabel27.Visible = False
        '
        'tabMožnosti
        '
        Me.tabMožnosti.Dock = System.Windows.Forms.DockStyle.Left
        Me.tabMožnosti.HeaderLocation = DevExpress.XtraTab.TabHeaderLocation.Left
        Me.tabMožnosti.Location = New System.Drawing.Point(0, 0)
        Me.tabMožnosti.Name = "tabMožnosti"
        Me.tabMožnosti.Size = New System.Drawing.Size(39, 436)
        Me.tabMožnosti.TabIndex = 1
        Me.tabMožnosti.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage5, Me.XtraTabPage6, Me.XtraTabPage7})
        '
        'XtraTabPage5
        '
        Me.XtraTabPage5.Controls.Add(Me.KryptonButton27)
        Me.XtraTabPage5.Controls.Add(Me.chbtnPřipíchnuté10)
        Me.XtraTabPage5.Controls.Add(Me.chbtnPřipíchnuté9)
        Me.XtraTabPage5.Controls.Add(Me.chbtnPřipíchnuté8)
        Me.XtraTabPage5.Controls.Add(Me.chbtnPřipíchnuté7)
        Me.XtraTabPage5.Controls.Add(Me.chbtnPřipíchnuté6)
        Me.XtraTabPage5.Controls.Add(Me.chbtnPřipíchnuté5)
        Me.XtraTabPage5.Controls.Add(Me.chbtnPřipíchnuté4)
        Me.XtraTabPage5.Controls.Add(Me.chbtnPřipíchnuté3)
        Me.XtraTabPage5.Controls.Add(Me.chbtnPřipíchnuté2)
        Me.XtraTabPage5.Controls.Add(Me.chbtnPřipíchnuté1)
        Me.XtraTabPage5.Controls.Add(Me.KryptonHeader7)
        Me.XtraTabPage5.Name = "XtraTabPage5"
        Me.XtraTabPage5.Size = New System.Drawing.Size(1, 413)
        Me.XtraTabPage5.Text = "Oblíbené"
        '
        'KryptonHeader7
        '
        Me.KryptonHeader7.AutoSize = False
        Me.KryptonHeader7.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.ButtonSpecAny2})
        Me.KryptonHeader7.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonHeader7.Location = New System.Drawing.Point(0, 0)
        Me.KryptonHeader7.Name = "KryptonHeader7"
        Me.KryptonHeader7.Size = New System.Drawing.Size(1, 31)
        Me.KryptonHeader7.StateCommon.Back.Color1 = System.Drawing.Color.White
        Me.KryptonHeader7.StateCommon.Back.Color2 = System.Drawing.Color.White
        Me.KryptonHeader7.TabIndex = 10
        Me.KryptonHeader7.Values.Description = ""
        Me.KryptonHeader7.Values.Heading = "Oblíbené"
        Me.KryptonHeader7.Values.Image = Nothing
        '
        'ButtonSpecAny2
        '
        Me.ButtonSpecAny2.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.Close
        Me.ButtonSpecAny2.UniqueName = "5B0E3C1A8F2D4E67A9C1D2E3F4A5B6C7"
        '
        'chbtnPřipíchnuté1
        '
        Me.chbtnPřipíchnuté1.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Custom2
        Me.chbtnPřipíchnuté1.Location = New System.Drawing.Point(8, 38)
        Me.chbtnPřipíchnuté1.Name = "chbtnPřipíchnuté1"
        Me.chbtnPřipíchnuté1.Size = New System.Drawing.Size(169, 27)
        Me.chbtnPřipíchnuté1.StateCommon.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.chbtnPřipíchnuté1.StateCommon.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.chbtnPřipíchnuté1.TabIndex = 0
        Me.chbtnPřipíchnuté1.TabStop = False
        Me.chbtnPřipíchnuté1.Values.Text = ""
        '
        'chbtnPřipíchnuté2
        '
        Me.chbtnPřipíchnuté2.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Custom2
        Me.chbtnPřipíchnuté2.Location = New System.Drawing.Point(8, 71)
        Me.chbtnPřipíchnuté2.Name = "chbtnPřipíchnuté2"
        Me.chbtnPřipíchnuté2.Size = New System.Drawing.Size(169, 27)
        Me.chbtnPřipíchnuté2.StateCommon.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.chbtnPřipíchnuté2.StateCommon.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.chbtnPřipíchnuté2.TabIndex = 1
        Me.chbtnPřipíchnuté2.TabStop = False
        Me.chbtnPřipíchnuté2.Values.Text = ""
        '
        'chbtnPřipíchnuté3
        '
        Me.chbtnPřipíchnuté3.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Custom2
        Me.chbtnPřipíchnuté3.Location = New System.Drawing.Point(8, 104)
        Me.chbtnPřipíchnuté3.Name = "chbtnPřipíchnuté3"
        Me.chbtnPřipíchnuté3.Size = New System.Drawing.Size(169, 27)
        Me.chbtnPřipíchnuté3.StateCommon.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.chbtnPřipíchnuté3.StateCommon.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.chbtnPřipíchnuté3.TabIndex = 2
        Me.chbtnPřipíchnuté3.TabStop = False
        Me.chbtnPřipíchnuté3.Values.Text = ""
        '
        'chbtnPřipíchnuté10
        '
        Me.chbtnPřipíchnuté10.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Custom2
        Me.chbtnPřipíchnuté10.Location = New System.Drawing.Point(8, 335)
        Me.chbtnPřipíchnuté10.Name = "chbtnPřipíchnuté10"
        Me.chbtnPřipíchnuté10.Size = New System.Drawing.Size(169, 27)
        Me.chbtnPřipíchnuté10.StateCommon.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chbtnPřipíchnuté10.StateCommon.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chbtnPřipíchnuté10.TabIndex = 9
        Me.chbtnPřipíchnuté10.TabStop = False
        Me.chbtnPřipíchnuté10.Values.Text = ""
        '
        'KryptonButton27
        '
        Me.KryptonButton27.Location = New System.Drawing.Point(75, 371)
        Me.KryptonButton27.Name = "KryptonButton27"
        Me.KryptonButton27.Size = New System.Drawing.Size(103, 25)
        Me.KryptonButton27.TabIndex = 11
        Me.KryptonButton27.TabStop = False
        Me.KryptonButton27.Values.Text = "Spravovat"
        '
        'panStavProgramu
        '
        Me.panStavProgramu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panStavProgramu.Location = New System.Drawing.Point(566, 327)
        Me.panStavProgramu.Name = "panStavProgramu"
        '
        'panStavProgramu.Panel
        '
        Me.panStavProgramu.Panel.Controls.Add(Me.btnVyřešit)
        Me.panStavProgramu.Panel.Controls.Add(Me.KryptonLabel3)
        Me.panStavProgramu.Panel.Controls.Add(Me.SlideAktivace)
        Me.panStavProgramu.Panel.Controls.Add(Me.KryptonLabel2)
        Me.panStavProgramu.Panel.Controls.Add(Me.SlideAktualizace)
        Me.panStavProgramu.Panel.Controls.Add(Me.KryptonHeader1)
        Me.panStavProgramu.Size = New System.Drawing.Size(300, 98)
        Me.panStavProgramu.TabIndex = 2
        Me.panStavProgramu.Visible = False
        '
        'KryptonHeader1
        '
        Me.KryptonHeader1.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.ButtonSpecAny1})
        Me.KryptonHeader1.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonHeader1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonHeader1.Name = "KryptonHeader1"
        Me.KryptonHeader1.Size = New System.Drawing.Size(298, 30)
        Me.KryptonHeader1.TabIndex = 0
        Me.KryptonHeader1.Values.Description = ""
        Me.KryptonHeader1.Values.Heading = "Stav programu"
        Me.KryptonHeader1.Values.Image = Nothing
        '
        'ButtonSpecAny1
        '
        Me.ButtonSpecAny1.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.Close
        Me.ButtonSpecAny1.UniqueName = "1F6A2B3C4D5E4F60A1B2C3D4E5F60718"
        '
        'SlideAktualizace
        '
        Me.SlideAktualizace.Location = New System.Drawing.Point(10, 38)
        Me.SlideAktualizace.Name = "SlideAktualizace"
        Me.SlideAktualizace.Size = New System.Drawing.Size(24, 24)
        Me.SlideAktualizace.TabIndex = 1
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(38, 40)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(74, 20)
        Me.KryptonLabel2.TabIndex = 2
        Me.KryptonLabel2.Values.Text = "Aktualizace"
        '
        'SlideAktivace
        '
        Me.SlideAktivace.Location = New System.Drawing.Point(10, 66)
        Me.SlideAktivace.Name = "SlideAktivace"
        Me.SlideAktivace.Size = New System.Drawing.Size(24, 24)
        Me.SlideAktivace.TabIndex = 3
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(38, 68)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(56, 20)
        Me.KryptonLabel3.TabIndex = 4
        Me.KryptonLabel3.Values.Text = "Aktivace"
        '
        'btnVyřešit
        '
        Me.btnVyřešit.Location = New System.Drawing.Point(126, 65)
        Me.btnVyřešit.Name = "btnVyřešit"
        Me.btnVyřešit.Size = New System.Drawing.Size(162, 25)
        Me.btnVyřešit.TabIndex = 5
        Me.btnVyřešit.TabStop = False
        Me.btnVyřešit.Values.Text = "Vyřešit objevené problémy"
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Controls.Add(Me.Panel3)
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Size = New System.Drawing.Size(878, 436)
        Me.XtraTabPage3.Text = "Zálohy"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.KryptonGroup9)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(878, 436)
        Me.Panel3.TabIndex = 0
        '
        'KryptonGroup9
        '
        Me.KryptonGroup9.Location = New System.Drawing.Point(11, 11)
        Me.KryptonGroup9.Name = "KryptonGroup9"
        '
        'KryptonGroup9.Panel
        '
        Me.KryptonGroup9.Panel.Controls.Add(Me.lblBkPopis)
        Me.KryptonGroup9.Panel.Controls.Add(Me.KryptonBorderEdge14)
        Me.KryptonGroup9.Panel.Controls.Add(Me.rbVždy)
        Me.KryptonGroup9.Panel.Controls.Add(Me.rb3rd)
        Me.KryptonGroup9.Panel.Controls.Add(Me.rb2nd)
        Me.KryptonGroup9.Panel.Controls.Add(Me.rb1st)
        Me.KryptonGroup9.Panel.Controls.Add(Me.rbNikdy)
        Me.KryptonGroup9.Panel.Controls.Add(Me.KryptonLabel42)
        Me.KryptonGroup9.Panel.Controls.Add(Me.KryptonBorderEdge13)
        Me.KryptonGroup9.Panel.Controls.Add(Me.KryptonButton22)
        Me.KryptonGroup9.Panel.Controls.Add(Me.KryptonButton20)
        Me.KryptonGroup9.Panel.Controls.Add(Me.KryptonButton17)
        Me.KryptonGroup9.Panel.Controls.Add(Me.KryptonGroup10)
        Me.KryptonGroup9.Panel.Controls.Add(Me.treeBackup)
        Me.KryptonGroup9.Panel.Controls.Add(Me.listZálohy)
        Me.KryptonGroup9.Panel.Controls.Add(Me.KryptonLabel41)
        Me.KryptonGroup9.Panel.Controls.Add(Me.KryptonHeader2)
        Me.KryptonGroup9.Size = New System.Drawing.Size(858, 416)
        Me.KryptonGroup9.TabIndex = 0
        '
        'KryptonHeader2
        '
        Me.KryptonHeader2.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonHeader2.Location = New System.Drawing.Point(0, 0)
        Me.KryptonHeader2.Name = "KryptonHeader2"
        Me.KryptonHeader2.Size = New System.Drawing.Size(856, 30)
        Me.KryptonHeader2.TabIndex = 0
        Me.KryptonHeader2.Values.Description = ""
        Me.KryptonHeader2.Values.Heading = "Zálohy"
        Me.KryptonHeader2.Values.Image = Nothing
        '
        'KryptonLabel41
        '
        Me.KryptonLabel41.Location = New System.Drawing.Point(8, 39)
        Me.KryptonLabel41.Name = "KryptonLabel41"
        Me.KryptonLabel41.Size = New System.Drawing.Size(46, 20)
        Me.KryptonLabel41.TabIndex = 1
        Me.KryptonLabel41.Values.Text = "Zálohy"
        '
        'listZálohy
        '
        Me.listZálohy.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.ButtonSpecAny6})
        Me.listZálohy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.listZálohy.DropDownWidth = 228
        Me.listZálohy.Location = New System.Drawing.Point(62, 38)
        Me.listZálohy.Name = "listZálohy"
        Me.listZálohy.Size = New System.Drawing.Size(228, 21)
        Me.listZálohy.TabIndex = 2
        Me.listZálohy.TabStop = False
        '
        'ButtonSpecAny6
        '
        Me.ButtonSpecAny6.Text = "Smazat"
        Me.ButtonSpecAny6.UniqueName = "6C7D8E9FA0B14C23B4D5E6F708192A3B"
        '
        'treeBackup
        '
        Me.treeBackup.HideSelection = False
        Me.treeBackup.Location = New System.Drawing.Point(8, 66)
        Me.treeBackup.Name = "treeBackup"
        Me.treeBackup.Size = New System.Drawing.Size(282, 338)
        Me.treeBackup.TabIndex = 3
        Me.treeBackup.TabStop = False
        '
        'KryptonGroup10
        '
        Me.KryptonGroup10.Location = New System.Drawing.Point(298, 38)
        Me.KryptonGroup10.Name = "KryptonGroup10"
        '
        'KryptonGroup10.Panel
        '
        Me.KryptonGroup10.Panel.Controls.Add(Me.rtbNáhled)
        Me.KryptonGroup10.Size = New System.Drawing.Size(292, 335)
        Me.KryptonGroup10.TabIndex = 4
        '
        'rtbNáhled
        '
        Me.rtbNáhled.BackColor = System.Drawing.Color.White
        Me.rtbNáhled.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbNáhled.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbNáhled.Location = New System.Drawing.Point(0, 0)
        Me.rtbNáhled.Name = "rtbNáhled"
        Me.rtbNáhled.ReadOnly = True
        Me.rtbNáhled.Size = New System.Drawing.Size(290, 333)
        Me.rtbNáhled.TabIndex = 0
        Me.rtbNáhled.TabStop = False
        Me.rtbNáhled.Text = ""
        '
        'KryptonButton17
        '
        Me.KryptonButton17.Location = New System.Drawing.Point(298, 379)
        Me.KryptonButton17.Name = "KryptonButton17"
        Me.KryptonButton17.Size = New System.Drawing.Size(143, 25)
        Me.KryptonButton17.TabIndex = 5
        Me.KryptonButton17.TabStop = False
        Me.KryptonButton17.Values.Text = "Obnovit poznámku"
        '
        'KryptonButton20
        '
        Me.KryptonButton20.Location = New System.Drawing.Point(447, 379)
        Me.KryptonButton20.Name = "KryptonButton20"
        Me.KryptonButton20.Size = New System.Drawing.Size(143, 25)
        Me.KryptonButton20.TabIndex = 6
        Me.KryptonButton20.TabStop = False
        Me.KryptonButton20.Values.Text = "Obnovit celou zálohu"
        '
        'KryptonButton22
        '
        Me.KryptonButton22.Location = New System.Drawing.Point(598, 38)
        Me.KryptonButton22.Name = "KryptonButton22"
        Me.KryptonButton22.Size = New System.Drawing.Size(250, 25)
        Me.KryptonButton22.TabIndex = 7
        Me.KryptonButton22.TabStop = False
        Me.KryptonButton22.Values.Text = "Zálohovat nyní"
        '
        'KryptonBorderEdge13
        '
        Me.KryptonBorderEdge13.AutoSize = False
        Me.KryptonBorderEdge13.Location = New System.Drawing.Point(598, 71)
        Me.KryptonBorderEdge13.Name = "KryptonBorderEdge13"
        Me.KryptonBorderEdge13.Size = New System.Drawing.Size(250, 1)
        Me.KryptonBorderEdge13.Text = "KryptonBorderEdge13"
        '
        'KryptonLabel42
        '
        Me.KryptonLabel42.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.KryptonLabel42.Location = New System.Drawing.Point(598, 78)
        Me.KryptonLabel42.Name = "KryptonLabel42"
        Me.KryptonLabel42.Size = New System.Drawing.Size(236, 20)
        Me.KryptonLabel42.TabIndex = 8
        Me.KryptonLabel42.Values.Text = "Automatické zálohování při ukončení"
        '
        'rbNikdy
        '
        Me.rbNikdy.Location = New System.Drawing.Point(606, 104)
        Me.rbNikdy.Name = "rbNikdy"
        Me.rbNikdy.Size = New System.Drawing.Size(53, 20)
        Me.rbNikdy.TabIndex = 9
        Me.rbNikdy.TabStop = False
        Me.rbNikdy.Values.Text = "Nikdy"
        '
        'rb1st
        '
        Me.rb1st.Location = New System.Drawing.Point(606, 128)
        Me.rb1st.Name = "rb1st"
        Me.rb1st.Size = New System.Drawing.Size(95, 20)
        Me.rb1st.TabIndex = 10
        Me.rb1st.TabStop = False
        Me.rb1st.Values.Text = "Jednou denně"
        '
        'rb2nd
        '
        Me.rb2nd.Location = New System.Drawing.Point(606, 152)
        Me.rb2nd.Name = "rb2nd"
        Me.rb2nd.Size = New System.Drawing.Size(150, 20)
        Me.rb2nd.TabIndex = 11
        Me.rb2nd.TabStop = False
        Me.rb2nd.Values.Text = "Je-li starší než den"
        '
        'rb3rd
        '
        Me.rb3rd.Location = New System.Drawing.Point(606, 176)
        Me.rb3rd.Name = "rb3rd"
        Me.rb3rd.Size = New System.Drawing.Size(170, 20)
        Me.rb3rd.TabIndex = 12
        Me.rb3rd.TabStop = False
        Me.rb3rd.Values.Text = "Je-li starší než tři dny"
        '
        'rbVždy
        '
        Me.rbVždy.Location = New System.Drawing.Point(606, 200)
        Me.rbVždy.Name = "rbVždy"
        Me.rbVždy.Size = New System.Drawing.Size(48, 20)
        Me.rbVždy.TabIndex = 13
        Me.rbVždy.TabStop = False
        Me.rbVždy.Values.Text = "Vždy"
        '
        'KryptonBorderEdge14
        '
        Me.KryptonBorderEdge14.AutoSize = False
        Me.KryptonBorderEdge14.Location = New System.Drawing.Point(598, 228)
        Me.KryptonBorderEdge14.Name = "KryptonBorderEdge14"
        Me.KryptonBorderEdge14.Size = New System.Drawing.Size(250, 1)
        Me.KryptonBorderEdge14.Text = "KryptonBorderEdge14"
        '
        'lblBkPopis
        '
        Me.lblBkPopis.AutoSize = False
        Me.lblBkPopis.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicControl
        Me.lblBkPopis.Location = New System.Drawing.Point(598, 235)
        Me.lblBkPopis.Name = "lblBkPopis"
        Me.lblBkPopis.Size = New System.Drawing.Size(250, 60)
        Me.lblBkPopis.TabIndex = 14
        Me.lblBkPopis.Values.Text = "Zvolte, jak často se mají poznámky" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "při ukončení programu zálohovat."
        '
        'XtraTabPage9
        '
        Me.XtraTabPage9.Controls.Add(Me.Panel4)
        Me.XtraTabPage9.Name = "XtraTabPage9"
        Me.XtraTabPage9.Size = New System.Drawing.Size(878, 436)
        Me.XtraTabPage9.Text = "Nastavení"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(878, 436)
        Me.Panel4.TabIndex = 0
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.KryptonGroup14)
        Me.Panel5.Controls.Add(Me.KryptonGroup11)
        Me.Panel5.Controls.Add(Me.panVolbaPozadí)
        Me.Panel5.Controls.Add(Me.KryptonGroup5)
        Me.Panel5.Location = New System.Drawing.Point(10, 8)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(858, 420)
        Me.Panel5.TabIndex = 0
        '
        'KryptonTrackBar1
        '
        Me.KryptonTrackBar1.Maximum = 10
        '
        'panVolbaPozadí
        '
        Me.panVolbaPozadí.Location = New System.Drawing.Point(311, 0)
        Me.panVolbaPozadí.Name = "panVolbaPozadí"
        '
        'panVolbaPozadí.Panel
        '
        Me.panVolbaPozadí.Panel.Controls.Add(Me.btnVP01)
        Me.panVolbaPozadí.Panel.Controls.Add(Me.tbUrlLayout)
        Me.panVolbaPozadí.Panel.Controls.Add(Me.KryptonLinkLabel4)
        Me.panVolbaPozadí.Panel.Controls.Add(Me.KryptonLabel64)
        Me.panVolbaPozadí.Panel.Controls.Add(Me.PictureBox2)
        Me.panVolbaPozadí.Panel.Controls.Add(Me.btnVP00)
        Me.panVolbaPozadí.Panel.Controls.Add(Me.btnVP02)
        Me.panVolbaPozadí.Panel.Controls.Add(Me.LayoutCorY)
        Me.panVolbaPozadí.Panel.Controls.Add(Me.LayoutCorX)
        Me.panVolbaPozadí.Panel.Controls.Add(Me.lblVP03)
        Me.panVolbaPozadí.Panel.Controls.Add(Me.cbLayouts)
        Me.panVolbaPozadí.Panel.Controls.Add(Me.lblVP01)
        Me.panVolbaPozadí.Panel.Controls.Add(Me.KryptonHeader20)
        Me.panVolbaPozadí.Size = New System.Drawing.Size(546, 150)
        Me.panVolbaPozadí.TabIndex = 1
        '
        'cbLayouts
        '
        Me.cbLayouts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbLayouts.DropDownWidth = 200
        Me.cbLayouts.Location = New System.Drawing.Point(8, 60)
        Me.cbLayouts.Name = "cbLayouts"
        Me.cbLayouts.Size = New System.Drawing.Size(200, 21)
        Me.cbLayouts.TabIndex = 1
        Me.cbLayouts.TabStop = False
        '
        'lblVP03
        '
        Me.lblVP03.Location = New System.Drawing.Point(8, 89)
        Me.lblVP03.Name = "lblVP03"
        Me.lblVP03.Size = New System.Drawing.Size(72, 20)
        Me.lblVP03.TabIndex = 2
        Me.lblVP03.Values.Text = "Posun X / Y"
        '
        'LayoutCorX
        '
        Me.LayoutCorX.Location = New System.Drawing.Point(88, 88)
        Me.LayoutCorX.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.LayoutCorX.Minimum = New Decimal(New Integer() {500, 0, 0, -2147483648})
        Me.LayoutCorX.Name = "LayoutCorX"
        Me.LayoutCorX.Size = New System.Drawing.Size(56, 22)
        Me.LayoutCorX.TabIndex = 3
        Me.LayoutCorX.TabStop = False
        '
        'LayoutCorY
        '
        Me.LayoutCorY.Location = New System.Drawing.Point(150, 88)
        Me.LayoutCorY.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.LayoutCorY.Minimum = New Decimal(New Integer() {500, 0, 0, -2147483648})
        Me.LayoutCorY.Name = "LayoutCorY"
        Me.LayoutCorY.Size = New System.Drawing.Size(58, 22)
        Me.LayoutCorY.TabIndex = 4
        Me.LayoutCorY.TabStop = False
        '
        'btnVP02
        '
        Me.btnVP02.Location = New System.Drawing.Point(8, 117)
        Me.btnVP02.Name = "btnVP02"
        Me.btnVP02.Size = New System.Drawing.Size(96, 25)
        Me.btnVP02.TabIndex = 5
        Me.btnVP02.TabStop = False
        Me.btnVP02.Values.Text = "Odebrat"
        '
        'btnVP00
        '
        Me.btnVP00.Location = New System.Drawing.Point(112, 117)
        Me.btnVP00.Name = "btnVP00"
        Me.btnVP00.Size = New System.Drawing.Size(96, 25)
        Me.btnVP00.TabIndex = 6
        Me.btnVP00.TabStop = False
        Me.btnVP00.Values.Text = "Použít"
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(216, 38)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(150, 75)
        Me.PictureBox2.TabIndex = 7
        '
        'KryptonLabel64
        '
        Me.KryptonLabel64.Location = New System.Drawing.Point(374, 38)
        Me.KryptonLabel64.Name = "KryptonLabel64"
        Me.KryptonLabel64.Size = New System.Drawing.Size(120, 20)
        Me.KryptonLabel64.TabIndex = 8
        Me.KryptonLabel64.Values.Text = "Instalovat nový styl"
        '
        'KryptonLinkLabel4
        '
        Me.KryptonLinkLabel4.Location = New System.Drawing.Point(514, 39)
        Me.KryptonLinkLabel4.Name = "KryptonLinkLabel4"
        Me.KryptonLinkLabel4.Size = New System.Drawing.Size(22, 18)
        Me.KryptonLinkLabel4.TabIndex = 9
        Me.KryptonLinkLabel4.TabStop = False
        Me.KryptonLinkLabel4.Values.Image = My.Resources.Resources._16_info
        Me.KryptonLinkLabel4.Values.Text = ""
        '
        'tbUrlLayout
        '
        Me.tbUrlLayout.Location = New System.Drawing.Point(374, 60)
        Me.tbUrlLayout.Name = "tbUrlLayout"
        Me.tbUrlLayout.Size = New System.Drawing.Size(162, 20)
        Me.tbUrlLayout.TabIndex = 10
        Me.tbUrlLayout.TabStop = False
        '
        'btnVP01
        '
        Me.btnVP01.Location = New System.Drawing.Point(374, 88)
        Me.btnVP01.Name = "btnVP01"
        Me.btnVP01.Size = New System.Drawing.Size(162, 25)
        Me.btnVP01.TabIndex = 11
        Me.btnVP01.TabStop = False
        Me.btnVP01.Values.Text = "Instalovat"
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel11)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonHeader3)
        Me.KryptonGroup1.Size = New System.Drawing.Size(295, 126)
        Me.KryptonGroup1.TabIndex = 0
        '
        'KryptonHeader3
        '
        Me.KryptonHeader3.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonHeader3.Location = New System.Drawing.Point(0, 0)
        Me.KryptonHeader3.Name = "KryptonHeader3"
        Me.KryptonHeader3.Size = New System.Drawing.Size(293, 30)
        Me.KryptonHeader3.TabIndex = 0
        Me.KryptonHeader3.Values.Description = ""
        Me.KryptonHeader3.Values.Heading = "Program"
        Me.KryptonHeader3.Values.Image = Nothing
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(12, 41)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(200, 52)
        Me.KryptonLabel11.TabIndex = 1
        Me.KryptonLabel11.Values.Text = "Gold! MyMemory" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Verze 6.5" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Poznámky ve formátu RTF"
        '
        'KryptonGroup3
        '
        Me.KryptonGroup3.Location = New System.Drawing.Point(301, 0)
        Me.KryptonGroup3.Name = "KryptonGroup3"
        '
        'KryptonGroup3.Panel
        '
        Me.KryptonGroup3.Panel.Controls.Add(Me.btnAktualizovat)
        Me.KryptonGroup3.Panel.Controls.Add(Me.lblAktualizovat)
        Me.KryptonGroup3.Panel.Controls.Add(Me.SlideAktual_img)
        Me.KryptonGroup3.Panel.Controls.Add(Me.KryptonHeader4)
        Me.KryptonGroup3.Size = New System.Drawing.Size(556, 126)
        Me.KryptonGroup3.TabIndex = 1
        '
        'KryptonHeader4
        '
        Me.KryptonHeader4.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonHeader4.Location = New System.Drawing.Point(0, 0)
        Me.KryptonHeader4.Name = "KryptonHeader4"
        Me.KryptonHeader4.Size = New System.Drawing.Size(554, 30)
        Me.KryptonHeader4.TabIndex = 0
        Me.KryptonHeader4.Values.Description = ""
        Me.KryptonHeader4.Values.Heading = "Aktualizace"
        Me.KryptonHeader4.Values.Image = Nothing
        '
        'SlideAktual_img
        '
        Me.SlideAktual_img.Enabled = False
        Me.SlideAktual_img.Location = New System.Drawing.Point(13, 37)
        Me.SlideAktual_img.Name = "SlideAktual_img"
        Me.SlideAktual_img.Size = New System.Drawing.Size(110, 80)
        Me.SlideAktual_img.TabIndex = 1
        '
        'lblAktualizovat
        '
        Me.lblAktualizovat.Location = New System.Drawing.Point(129, 41)
        Me.lblAktualizovat.Name = "lblAktualizovat"
        Me.lblAktualizovat.Size = New System.Drawing.Size(170, 20)
        Me.lblAktualizovat.TabIndex = 2
        Me.lblAktualizovat.Values.Text = "Probíhá hledání nové verze"
        '
        'btnAktualizovat
        '
        Me.btnAktualizovat.Location = New System.Drawing.Point(425, 88)
        Me.btnAktualizovat.Name = "btnAktualizovat"
        Me.btnAktualizovat.Size = New System.Drawing.Size(117, 25)
        Me.btnAktualizovat.TabIndex = 3
        Me.btnAktualizovat.TabStop = False
        Me.btnAktualizovat.Values.Text = "Aktualizovat"
        Me.btnAktualizovat.Visible = False
        '
        'KryptonGroup4
        '
        Me.KryptonGroup4.Location = New System.Drawing.Point(0, 132)
        Me.KryptonGroup4.Name = "KryptonGroup4"
        '
        'KryptonGroup4.Panel
        '
        Me.KryptonGroup4.Panel.Controls.Add(Me.KryptonButton1)
        Me.KryptonGroup4.Panel.Controls.Add(Me.KryptonLabel12)
        Me.KryptonGroup4.Panel.Controls.Add(Me.KryptonHeader6)
        Me.KryptonGroup4.Size = New System.Drawing.Size(295, 280)
        Me.KryptonGroup4.TabIndex = 4
        '
        'KryptonHeader6
        '
        Me.KryptonHeader6.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonHeader6.Location = New System.Drawing.Point(0, 0)
        Me.KryptonHeader6.Name = "KryptonHeader6"
        Me.KryptonHeader6.Size = New System.Drawing.Size(293, 30)
        Me.KryptonHeader6.TabIndex = 0
        Me.KryptonHeader6.Values.Description = ""
        Me.KryptonHeader6.Values.Heading = "Kontakt"
        Me.KryptonHeader6.Values.Image = Nothing
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(12, 41)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(250, 36)
        Me.KryptonLabel12.TabIndex = 1
        Me.KryptonLabel12.Values.Text = "Máte dotaz, nápad nebo jste našli chybu?" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Napište autorovi programu."
        '
        'KryptonButton1
        '
        Me.KryptonButton1.Location = New System.Drawing.Point(12, 88)
        Me.KryptonButton1.Name = "KryptonButton1"
        Me.KryptonButton1.Size = New System.Drawing.Size(140, 25)
        Me.KryptonButton1.TabIndex = 2
        Me.KryptonButton1.TabStop = False
        Me.KryptonButton1.Values.Text = "Kontaktovat autora"
        '
        'lblOnlineAktivace
        '
        Me.lblOnlineAktivace.Location = New System.Drawing.Point(425, 81)
        Me.lblOnlineAktivace.Name = "lblOnlineAktivace"
        Me.lblOnlineAktivace.Size = New System.Drawing.Size(117, 20)
        Me.lblOnlineAktivace.TabIndex = 17
        Me.lblOnlineAktivace.Values.Text = ""
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(290, 52)
        Me.KryptonLabel4.TabIndex = 10
        Me.KryptonLabel4.Values.Text = "Vyplňte aktivační formulář na stránkách autora," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "aktivační klíč vám přijde emailem." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Označení programu:"
        '
        'KryptonContextMenu3
        '
        Me.KryptonContextMenu3.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuItems6})
        '
        'KryptonContextMenuItems6
        '
        Me.KryptonContextMenuItems6.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.cmivyjmout, Me.cmiKopírovat, Me.cmiVložit})
        '
        'cmivyjmout
        '
        Me.cmivyjmout.Text = "Vyjmout"
        '
        'cmiKopírovat
        '
        Me.cmiKopírovat.Text = "Kopírovat"
        '
        'cmiVložit
        '
        Me.cmiVložit.Text = "Vložit"
        '
        'timAktualizace
        '
        Me.timAktualizace.Enabled = True
        Me.timAktualizace.Interval = 1500
        '
        'timStavProgramu
        '
        Me.timStavProgramu.Interval = 2000
        '
        'timNeaktivováno
        '
        Me.timNeaktivováno.Interval = 1500
        '
        'timOProgramu
        '
        Me.timOProgramu.Interval = 2000
        '
        'timPlayer
        '
        Me.timPlayer.Interval = 500
        '
        'lblVP01
        '
        Me.lblVP01.Location = New System.Drawing.Point(8, 38)
        Me.lblVP01.Name = "lblVP01"
        Me.lblVP01.Size = New System.Drawing.Size(119, 20)
    End Sub

End Class
