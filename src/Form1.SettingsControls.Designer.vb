Partial Class Form1
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents KryptonButton25 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel53 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonTrackBar1 As ComponentFactory.Krypton.Toolkit.KryptonTrackBar
    Friend WithEvents cbJumpSku As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblJumpNáhled As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cbJumpPoz As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents treeJumpList As ComponentFactory.Krypton.Toolkit.KryptonTreeView
    Friend WithEvents KryptonButton26 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel54 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel55 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonBorderEdge15 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KryptonContextMenu3 As ComponentFactory.Krypton.Toolkit.KryptonContextMenu
    Friend WithEvents KryptonContextMenuItems6 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents cmivyjmout As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents cmiKopírovat As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents cmiVložit As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents bgStyl As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents ButtonSpecHeaderGroup2 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents KryptonButton3 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblNáhledstylu As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tbStyleNew As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents ButtonSpecAny7 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents lbStyly As ComponentFactory.Krypton.Toolkit.KryptonListBox
    Friend WithEvents chbtnStylPísma As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents KryptonLabel56 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonButton27 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonBorderEdge17 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents timNeaktivováno As System.Windows.Forms.Timer
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents ButtonSpecHeaderGroup1 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents KryptonLabel23 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLinkLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents KryptonBorderEdge16 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents KryptonGroup14 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonButton32 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonButton31 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonRadioButton2 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbVýchozí As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonLabel57 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel58 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblAktualPath As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tbNewPath As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents KryptonLabel51 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel39 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonBorderEdge18 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents KryptonButton34 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonButton33 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel59 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel

End Class
