Partial Class FrmInv
    Inherits System.Windows.Forms.Form

    Friend WithEvents TSFindQS As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSFindDetail As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSNext As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSPrevious As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuEditSalesMan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents llEMail As System.Windows.Forms.LinkLabel
    Friend WithEvents TSEDIT As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblCurrency As System.Windows.Forms.Label
    Friend WithEvents lblContPhone As System.Windows.Forms.Label
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblOtherCharges As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblSubTot As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lblBadDebt As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuPostBadDebt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblDue As System.Windows.Forms.Label
    Friend WithEvents lblApptCharge As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lblChg As System.Windows.Forms.Label
    Friend WithEvents lblAdjustment As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
End Class
