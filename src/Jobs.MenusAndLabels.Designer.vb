Partial Class Jobs
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuEditCustomer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNext As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrevious As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintJob As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuJobsExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChkPayHourly As System.Windows.Forms.CheckBox
    Friend WithEvents ChkHourly As System.Windows.Forms.CheckBox
    Friend WithEvents mnuViewJobPay As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblPickLoad As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblDropLoad As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents lblContainer2 As System.Windows.Forms.Label
    Friend WithEvents mnuJobsToDispatch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblCurrency As System.Windows.Forms.Label
    Friend WithEvents lblContPhone As System.Windows.Forms.Label
    Friend WithEvents mnuJobsCustToDispatch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents lblDispatched As System.Windows.Forms.Label
    Friend WithEvents lblResNum As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents lblResDate As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents lblWeightKG As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents lblLocation As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuEditRemoveCompletedStatus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChkChgAppt As System.Windows.Forms.CheckBox
    Friend WithEvents lblChg As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label

End Class
