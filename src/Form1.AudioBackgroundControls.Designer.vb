Partial Class Form1
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents KryptonLinkLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents KryptonLabel60 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonButton28 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonBorderEdge19 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents KryptonHeader14 As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Friend WithEvents KryptonHeader6 As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Friend WithEvents KryptonHeader13 As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Friend WithEvents KryptonHeader11 As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Friend WithEvents KryptonHeader12 As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Friend WithEvents KryptonHeader5 As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Friend WithEvents KryptonHeader3 As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Friend WithEvents KryptonHeader2 As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Friend WithEvents KryptonButton29 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel61 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonBorderEdge20 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents panAudioTack As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents ButtonSpecHeaderGroup3 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents ButtonSpecHeaderGroup4 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents cbAudio As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents btnAudioAdd As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents btnAudioDel As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lblPlayerTime As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ProgressBarControl1 As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents KryptonButton30 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonButton35 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents timPlayer As System.Windows.Forms.Timer
    Friend WithEvents KryptonButton36 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tbVolume As ComponentFactory.Krypton.Toolkit.KryptonTrackBar
    Friend WithEvents KryptonButton38 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonButton37 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonButton39 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tbAudioTack As ComponentFactory.Krypton.Toolkit.KryptonTrackBar
    Friend WithEvents lblAudioTrackerPoint As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonButton42 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonButton43 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonButton40 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonButton41 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonButton44 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents chbtnAudio As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents KryptonBorderEdge21 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents panVolbaPozadí As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents PictureBox2 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents btnVP00 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnVP02 As ComponentFactory.Krypton.Toolkit.KryptonButton

End Class
