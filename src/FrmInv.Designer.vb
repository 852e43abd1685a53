Partial Class FrmInv
    Inherits System.Windows.Forms.Form

    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblPosted As System.Windows.Forms.Label
    Friend WithEvents lblGstText As System.Windows.Forms.Label
    Friend WithEvents lblCust_Code As System.Windows.Forms.Label
    Friend WithEvents lblPhoneCap As System.Windows.Forms.Label
    Friend WithEvents lblContact As System.Windows.Forms.Label
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents lblAddr1 As System.Windows.Forms.Label
    Friend WithEvents lblAddr2 As System.Windows.Forms.Label
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents lblProvince As System.Windows.Forms.Label
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents lblRemarks As System.Windows.Forms.Label
    Friend WithEvents lblSalesId As System.Windows.Forms.Label
    Friend WithEvents lblFaxCap As System.Windows.Forms.Label
    Friend WithEvents lblPostalCode As System.Windows.Forms.Label
    Friend WithEvents lblCountry As System.Windows.Forms.Label
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents lblGstAmount As System.Windows.Forms.Label
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents lblOutStand As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblFsAmt As System.Windows.Forms.Label

    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents MnuInv As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFind As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInvFindInvSch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInvFindQuickSearch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInvFindSearchByDetail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNewInvoice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEditInvHeader As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEditInvDetail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuEditCustomer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNext As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrevious As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSchByDetail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewInvoiceHeader As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewDetail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuViewCustomerInformation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPost As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPostInvoice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPostReOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintInvoice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuPrintEnvelope As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInvPayment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPaymentAllTransactions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuPaymentCustomerTotalOutstanding As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInvoiceExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSFind As System.Windows.Forms.ToolStripButton

End Class
