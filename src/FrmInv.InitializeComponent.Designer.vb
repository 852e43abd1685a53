Partial Public Class FrmInv
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code"
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmInv))
        Me.lblFsAmt = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.lblOutStand = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.lblTotal = New System.Windows.Forms.Label
        Me.lblGstAmount = New System.Windows.Forms.Label
        Me.lblFax = New System.Windows.Forms.Label
        Me.lblCountry = New System.Windows.Forms.Label
        Me.lblPostalCode = New System.Windows.Forms.Label
        Me.lblSalesId = New System.Windows.Forms.Label
        Me.lblRemarks = New System.Windows.Forms.Label
        Me.lblPhone = New System.Windows.Forms.Label
        Me.lblProvince = New System.Windows.Forms.Label
        Me.lblCity = New System.Windows.Forms.Label
        Me.lblAddr2 = New System.Windows.Forms.Label
        Me.lblAddr1 = New System.Windows.Forms.Label
        Me.lblCompany = New System.Windows.Forms.Label
        Me.lblContact = New System.Windows.Forms.Label
        Me.lblCust_Code = New System.Windows.Forms.Label
        Me.lblGstText = New System.Windows.Forms.Label
        Me.lblPosted = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblDueDate = New System.Windows.Forms.Label
        Me.lblInvoice = New System.Windows.Forms.Label
        Me.lblInvDate = New System.Windows.Forms.Label
        Me.LblSalesMan = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.ChkGstYn = New System.Windows.Forms.CheckBox
        Me.lblFaxCap = New System.Windows.Forms.Label
        Me.lblPhoneCap = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.MnuInv = New System.Windows.Forms.MenuStrip
        Me.mnuFind = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInvFindInvSch = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInvFindQuickSearch = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInvFindSearchByDetail = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNewInvoice = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEditInvHeader = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEditInvDetail = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuEditCustomer = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEditSalesMan = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNext = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrevious = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSchByDetail = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuView = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuViewInvoiceHeader = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuViewDetail = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuViewCustomerInformation = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrintInvoice = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuPrintEnvelope = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPost = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPostInvoice = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuPostReOpen = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuPostBadDebt = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInvPayment = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPaymentAllTransactions = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuPaymentCustomerTotalOutstanding = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInvDocuments = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInvoiceExit = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.TSFind = New System.Windows.Forms.ToolStripButton
        Me.TSFindQS = New System.Windows.Forms.ToolStripButton
        Me.TSFindDetail = New System.Windows.Forms.ToolStripButton
        Me.TSNew = New System.Windows.Forms.ToolStripButton
        Me.TSEDIT = New System.Windows.Forms.ToolStripButton
        Me.TSNext = New System.Windows.Forms.ToolStripButton
        Me.TSPrevious = New System.Windows.Forms.ToolStripButton
        Me.TSClose = New System.Windows.Forms.ToolStripButton
        Me.TSPrint = New System.Windows.Forms.ToolStripButton
        Me.TSExit = New System.Windows.Forms.ToolStripButton
        Me.llEMail = New System.Windows.Forms.LinkLabel
        Me.lblCurrency = New System.Windows.Forms.Label
        Me.lblContPhone = New System.Windows.Forms.Label
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider
        Me.lblAmount = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.lblOtherCharges = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lblSubTot = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.lblBadDebt = New System.Windows.Forms.Label
        Me.lblDue = New System.Windows.Forms.Label
        Me.lblApptCharge = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.lblChg = New System.Windows.Forms.Label
        Me.lblAdjustment = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MnuInv.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblFsAmt
        '
        Me.lblFsAmt.BackColor = System.Drawing.Color.White
        Me.lblFsAmt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFsAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFsAmt.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblFsAmt, "AR_Form_FrmInv.htm#FrmInv_lblFsAmt")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblFsAmt, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblFsAmt.Location = New System.Drawing.Point(530, 407)
        Me.lblFsAmt.Name = "lblFsAmt"
        Me.CNetHelpProvider.SetShowHelp(Me.lblFsAmt, True)
        Me.lblFsAmt.Size = New System.Drawing.Size(114, 18)
        Me.lblFsAmt.TabIndex = 175
        Me.lblFsAmt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label15, "AR_Form_FrmInv.htm#FrmInv_Label15")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label15, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label15.Location = New System.Drawing.Point(361, 407)
        Me.Label15.Name = "Label15"
        Me.CNetHelpProvider.SetShowHelp(Me.Label15, True)
        Me.Label15.Size = New System.Drawing.Size(168, 18)
        Me.Label15.TabIndex = 174
        Me.Label15.Text = "Fuel Surcharge:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOutStand
        '
        Me.lblOutStand.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblOutStand.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOutStand.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutStand.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblOutStand, "AR_Form_FrmInv.htm#FrmInv_lblOutStand")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblOutStand, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblOutStand.Location = New System.Drawing.Point(530, 513)
        Me.lblOutStand.Name = "lblOutStand"
        Me.CNetHelpProvider.SetShowHelp(Me.lblOutStand, True)
        Me.lblOutStand.Size = New System.Drawing.Size(138, 18)
        Me.lblOutStand.TabIndex = 173
        Me.lblOutStand.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label14, "AR_Form_FrmInv.htm#FrmInv_Label14")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label14, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label14.Location = New System.Drawing.Point(362, 513)
        Me.Label14.Name = "Label14"
        Me.CNetHelpProvider.SetShowHelp(Me.Label14, True)
        Me.Label14.Size = New System.Drawing.Size(167, 18)
        Me.Label14.TabIndex = 172
        Me.Label14.Text = "Total Outstanding:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotal
        '
        Me.lblTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotal.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblTotal, "AR_Form_FrmInv.htm#FrmInv_lblTotal")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblTotal, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblTotal.Location = New System.Drawing.Point(530, 458)
        Me.lblTotal.Name = "lblTotal"
        Me.CNetHelpProvider.SetShowHelp(Me.lblTotal, True)
        Me.lblTotal.Size = New System.Drawing.Size(138, 18)
        Me.lblTotal.TabIndex = 171
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGstAmount
        '
        Me.lblGstAmount.BackColor = System.Drawing.Color.White
        Me.lblGstAmount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGstAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGstAmount.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblGstAmount, "AR_Form_FrmInv.htm#FrmInv_lblGstAmount")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblGstAmount, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblGstAmount.Location = New System.Drawing.Point(530, 387)
        Me.lblGstAmount.Name = "lblGstAmount"
        Me.CNetHelpProvider.SetShowHelp(Me.lblGstAmount, True)
        Me.lblGstAmount.Size = New System.Drawing.Size(114, 18)
        Me.lblGstAmount.TabIndex = 170
        Me.lblGstAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFax
        '
        Me.lblFax.BackColor = System.Drawing.Color.White
        Me.lblFax.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFax.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblFax, "AR_Form_FrmInv.htm#FrmInv_lblFax")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblFax, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblFax.Location = New System.Drawing.Point(630, 254)
        Me.lblFax.Name = "lblFax"
        Me.CNetHelpProvider.SetShowHelp(Me.lblFax, True)
        Me.lblFax.Size = New System.Drawing.Size(159, 18)
        Me.lblFax.TabIndex = 168
        Me.lblFax.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCountry
        '
        Me.lblCountry.BackColor = System.Drawing.Color.White
        Me.lblCountry.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCountry.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblCountry, "AR_Form_FrmInv.htm#FrmInv_lblCountry")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblCountry, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCountry.Location = New System.Drawing.Point(630, 229)
        Me.lblCountry.Name = "lblCountry"
        Me.CNetHelpProvider.SetShowHelp(Me.lblCountry, True)
        Me.lblCountry.Size = New System.Drawing.Size(233, 18)
        Me.lblCountry.TabIndex = 167
        Me.lblCountry.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPostalCode
        '
        Me.lblPostalCode.BackColor = System.Drawing.Color.White
        Me.lblPostalCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPostalCode.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPostalCode, "AR_Form_FrmInv.htm#FrmInv_lblPostalCode")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPostalCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPostalCode.Location = New System.Drawing.Point(630, 205)
        Me.lblPostalCode.Name = "lblPostalCode"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPostalCode, True)
        Me.lblPostalCode.Size = New System.Drawing.Size(144, 18)
        Me.lblPostalCode.TabIndex = 166
        Me.lblPostalCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSalesId
        '
        Me.lblSalesId.BackColor = System.Drawing.Color.White
        Me.lblSalesId.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSalesId.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblSalesId, "AR_Form_FrmInv.htm#FrmInv_lblSalesId")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblSalesId, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblSalesId.Location = New System.Drawing.Point(180, 336)
        Me.lblSalesId.Name = "lblSalesId"
        Me.CNetHelpProvider.SetShowHelp(Me.lblSalesId, True)
        Me.lblSalesId.Size = New System.Drawing.Size(216, 18)
        Me.lblSalesId.TabIndex = 165
        Me.lblSalesId.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRemarks
        '
        Me.lblRemarks.BackColor = System.Drawing.Color.White
        Me.lblRemarks.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRemarks.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblRemarks, "AR_Form_FrmInv.htm#FrmInv_lblRemarks")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblRemarks, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblRemarks.Location = New System.Drawing.Point(180, 278)
        Me.lblRemarks.Name = "lblRemarks"
        Me.CNetHelpProvider.SetShowHelp(Me.lblRemarks, True)
        Me.lblRemarks.Size = New System.Drawing.Size(747, 49)
        Me.lblRemarks.TabIndex = 164
        Me.lblRemarks.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRemarks.UseMnemonic = False
        '
        'lblPhone
        '
        Me.lblPhone.BackColor = System.Drawing.Color.White
        Me.lblPhone.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPhone.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPhone, "AR_Form_FrmInv.htm#FrmInv_lblPhone")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPhone, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPhone.Location = New System.Drawing.Point(180, 254)
        Me.lblPhone.Name = "lblPhone"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPhone, True)
        Me.lblPhone.Size = New System.Drawing.Size(161, 18)
        Me.lblPhone.TabIndex = 163
        Me.lblPhone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblProvince
        '
        Me.lblProvince.BackColor = System.Drawing.Color.White
        Me.lblProvince.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblProvince.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblProvince, "AR_Form_FrmInv.htm#FrmInv_lblProvince")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblProvince, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblProvince.Location = New System.Drawing.Point(180, 229)
        Me.lblProvince.Name = "lblProvince"
        Me.CNetHelpProvider.SetShowHelp(Me.lblProvince, True)
        Me.lblProvince.Size = New System.Drawing.Size(49, 18)
        Me.lblProvince.TabIndex = 162
        Me.lblProvince.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCity
        '
        Me.lblCity.BackColor = System.Drawing.Color.White
        Me.lblCity.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCity.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblCity, "AR_Form_FrmInv.htm#FrmInv_lblCity")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblCity, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCity.Location = New System.Drawing.Point(180, 205)
        Me.lblCity.Name = "lblCity"
        Me.CNetHelpProvider.SetShowHelp(Me.lblCity, True)
        Me.lblCity.Size = New System.Drawing.Size(249, 18)
        Me.lblCity.TabIndex = 161
        Me.lblCity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAddr2
        '
        Me.lblAddr2.BackColor = System.Drawing.Color.White
        Me.lblAddr2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAddr2.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblAddr2, "AR_Form_FrmInv.htm#FrmInv_lblAddr2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblAddr2, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblAddr2.Location = New System.Drawing.Point(180, 180)
        Me.lblAddr2.Name = "lblAddr2"
        Me.CNetHelpProvider.SetShowHelp(Me.lblAddr2, True)
        Me.lblAddr2.Size = New System.Drawing.Size(402, 18)
        Me.lblAddr2.TabIndex = 160
        Me.lblAddr2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAddr1
        '
        Me.lblAddr1.BackColor = System.Drawing.Color.White
        Me.lblAddr1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAddr1.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblAddr1, "AR_Form_FrmInv.htm#FrmInv_lblAddr1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblAddr1, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblAddr1.Location = New System.Drawing.Point(180, 156)
        Me.lblAddr1.Name = "lblAddr1"
        Me.CNetHelpProvider.SetShowHelp(Me.lblAddr1, True)
        Me.lblAddr1.Size = New System.Drawing.Size(402, 18)
        Me.lblAddr1.TabIndex = 159
        Me.lblAddr1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCompany
        '
        Me.lblCompany.BackColor = System.Drawing.Color.White
        Me.lblCompany.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCompany.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblCompany, "AR_Form_FrmInv.htm#FrmInv_lblCompany")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblCompany, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCompany.Location = New System.Drawing.Point(180, 131)
        Me.lblCompany.Name = "lblCompany"
        Me.CNetHelpProvider.SetShowHelp(Me.lblCompany, True)
        Me.lblCompany.Size = New System.Drawing.Size(466, 18)
        Me.lblCompany.TabIndex = 158
        Me.lblCompany.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblContact
        '
        Me.lblContact.BackColor = System.Drawing.Color.White
        Me.lblContact.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblContact.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblContact, "AR_Form_FrmInv.htm#FrmInv_lblContact")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblContact, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblContact.Location = New System.Drawing.Point(550, 107)
        Me.lblContact.Name = "lblContact"
        Me.CNetHelpProvider.SetShowHelp(Me.lblContact, True)
        Me.lblContact.Size = New System.Drawing.Size(321, 18)
        Me.lblContact.TabIndex = 157
        Me.lblContact.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCust_Code
        '
        Me.lblCust_Code.BackColor = System.Drawing.Color.White
        Me.lblCust_Code.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCust_Code.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblCust_Code, "AR_Form_FrmInv.htm#FrmInv_lblCust_Code")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblCust_Code, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCust_Code.Location = New System.Drawing.Point(180, 107)
        Me.lblCust_Code.Name = "lblCust_Code"
        Me.CNetHelpProvider.SetShowHelp(Me.lblCust_Code, True)
        Me.lblCust_Code.Size = New System.Drawing.Size(223, 18)
        Me.lblCust_Code.TabIndex = 156
        Me.lblCust_Code.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblGstText
        '
        Me.lblGstText.BackColor = System.Drawing.Color.Transparent
        Me.lblGstText.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblGstText, "AR_Form_FrmInv.htm#FrmInv_lblGstText")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblGstText, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblGstText.Location = New System.Drawing.Point(361, 387)
        Me.lblGstText.Name = "lblGstText"
        Me.CNetHelpProvider.SetShowHelp(Me.lblGstText, True)
        Me.lblGstText.Size = New System.Drawing.Size(168, 18)
        Me.lblGstText.TabIndex = 155
        Me.lblGstText.Text = "GST:"
        Me.lblGstText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPosted
        '
        Me.lblPosted.BackColor = System.Drawing.Color.SkyBlue
        Me.lblPosted.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPosted.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPosted.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPosted, "AR_Form_FrmInv.htm#FrmInv_lblPosted")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPosted, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPosted.Location = New System.Drawing.Point(686, 172)
        Me.lblPosted.Name = "lblPosted"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPosted, True)
        Me.lblPosted.Size = New System.Drawing.Size(145, 20)
        Me.lblPosted.TabIndex = 152
        Me.lblPosted.Text = "Posted"
        Me.lblPosted.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox2, "AR_Form_FrmInv.htm#FrmInv_GroupBox2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox2, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 369)
        Me.GroupBox2.Name = "GroupBox2"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox2, True)
        Me.GroupBox2.Size = New System.Drawing.Size(945, 2)
        Me.GroupBox2.TabIndex = 151
        Me.GroupBox2.TabStop = False
        '
        'lblDueDate
        '
        Me.lblDueDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDueDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDueDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDueDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblDueDate, "AR_Form_FrmInv.htm#FrmInv_lblDueDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblDueDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblDueDate.Location = New System.Drawing.Point(678, 66)
        Me.lblDueDate.Name = "lblDueDate"
        Me.CNetHelpProvider.SetShowHelp(Me.lblDueDate, True)
        Me.lblDueDate.Size = New System.Drawing.Size(241, 21)
        Me.lblDueDate.TabIndex = 150
        Me.lblDueDate.Text = "Due Date:"
        Me.lblDueDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblInvoice
        '
        Me.lblInvoice.BackColor = System.Drawing.Color.SkyBlue
        Me.lblInvoice.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInvoice.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblInvoice.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvoice.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblInvoice, "AR_Form_FrmInv.htm#FrmInv_lblInvoice")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblInvoice, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblInvoice.Location = New System.Drawing.Point(381, 66)
        Me.lblInvoice.Name = "lblInvoice"
        Me.CNetHelpProvider.SetShowHelp(Me.lblInvoice, True)
        Me.lblInvoice.Size = New System.Drawing.Size(161, 25)
        Me.lblInvoice.TabIndex = 149
        Me.lblInvoice.Text = "Invoice Number"
        Me.lblInvoice.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblInvDate
        '
        Me.lblInvDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblInvDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInvDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblInvDate, "AR_Form_FrmInv.htm#FrmInv_lblInvDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblInvDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblInvDate.Location = New System.Drawing.Point(11, 66)
        Me.lblInvDate.Name = "lblInvDate"
        Me.CNetHelpProvider.SetShowHelp(Me.lblInvDate, True)
        Me.lblInvDate.Size = New System.Drawing.Size(242, 21)
        Me.lblInvDate.TabIndex = 148
        Me.lblInvDate.Text = "Invoice Date:"
        Me.lblInvDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblSalesMan
        '
        Me.LblSalesMan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblSalesMan.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.LblSalesMan, "AR_Form_FrmInv.htm#FrmInv_LblSalesMan")
        Me.CNetHelpProvider.SetHelpNavigator(Me.LblSalesMan, System.Windows.Forms.HelpNavigator.Topic)
        Me.LblSalesMan.Location = New System.Drawing.Point(404, 336)
        Me.LblSalesMan.Name = "LblSalesMan"
        Me.CNetHelpProvider.SetShowHelp(Me.LblSalesMan, True)
        Me.LblSalesMan.Size = New System.Drawing.Size(315, 18)
        Me.LblSalesMan.TabIndex = 147
        Me.LblSalesMan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblSalesMan.UseMnemonic = False
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label16, "AR_Form_FrmInv.htm#FrmInv_Label16")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label16, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label16.Location = New System.Drawing.Point(11, 336)
        Me.Label16.Name = "Label16"
        Me.CNetHelpProvider.SetShowHelp(Me.Label16, True)
        Me.Label16.Size = New System.Drawing.Size(168, 18)
        Me.Label16.TabIndex = 145
        Me.Label16.Text = "Salesman ID:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label9, "AR_Form_FrmInv.htm#FrmInv_Label9")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label9, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label9.Location = New System.Drawing.Point(362, 458)
        Me.Label9.Name = "Label9"
        Me.CNetHelpProvider.SetShowHelp(Me.Label9, True)
        Me.Label9.Size = New System.Drawing.Size(167, 18)
        Me.Label9.TabIndex = 142
        Me.Label9.Text = "Invoice Total:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ChkGstYn
        '
        Me.ChkGstYn.BackColor = System.Drawing.Color.Transparent
        Me.ChkGstYn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkGstYn, "AR_Form_FrmInv.htm#FrmInv_ChkGstYn")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkGstYn, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkGstYn.Location = New System.Drawing.Point(650, 387)
        Me.ChkGstYn.Name = "ChkGstYn"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkGstYn, True)
        Me.ChkGstYn.Size = New System.Drawing.Size(240, 20)
        Me.ChkGstYn.TabIndex = 12
        Me.ChkGstYn.Tag = "GSTYN"
        Me.ChkGstYn.Text = "GST Exempt"
        Me.ChkGstYn.UseVisualStyleBackColor = False
        '
        'lblFaxCap
        '
        Me.lblFaxCap.BackColor = System.Drawing.Color.Transparent
        Me.lblFaxCap.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblFaxCap, "AR_Form_FrmInv.htm#FrmInv_lblFaxCap")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblFaxCap, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblFaxCap.Location = New System.Drawing.Point(461, 254)
        Me.lblFaxCap.Name = "lblFaxCap"
        Me.CNetHelpProvider.SetShowHelp(Me.lblFaxCap, True)
        Me.lblFaxCap.Size = New System.Drawing.Size(168, 18)
        Me.lblFaxCap.TabIndex = 132
        Me.lblFaxCap.Text = "FAX:"
        Me.lblFaxCap.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPhoneCap
        '
        Me.lblPhoneCap.BackColor = System.Drawing.Color.Transparent
        Me.lblPhoneCap.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPhoneCap, "AR_Form_FrmInv.htm#FrmInv_lblPhoneCap")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPhoneCap, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPhoneCap.Location = New System.Drawing.Point(11, 254)
        Me.lblPhoneCap.Name = "lblPhoneCap"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPhoneCap, True)
        Me.lblPhoneCap.Size = New System.Drawing.Size(168, 18)
        Me.lblPhoneCap.TabIndex = 131
        Me.lblPhoneCap.Text = "Telephone #:"
        Me.lblPhoneCap.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label13, "AR_Form_FrmInv.htm#FrmInv_Label13")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label13, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label13.Location = New System.Drawing.Point(461, 229)
        Me.Label13.Name = "Label13"
        Me.CNetHelpProvider.SetShowHelp(Me.Label13, True)
        Me.Label13.Size = New System.Drawing.Size(168, 18)
        Me.Label13.TabIndex = 137
        Me.Label13.Text = "Country:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label12, "AR_Form_FrmInv.htm#FrmInv_Label12")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label12, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label12.Location = New System.Drawing.Point(11, 286)
        Me.Label12.Name = "Label12"
        Me.CNetHelpProvider.SetShowHelp(Me.Label12, True)
        Me.Label12.Size = New System.Drawing.Size(168, 32)
        Me.Label12.TabIndex = 136
        Me.Label12.Text = "Remarks:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox1, "AR_Form_FrmInv.htm#FrmInv_GroupBox1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 97)
        Me.GroupBox1.Name = "GroupBox1"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(945, 2)
        Me.GroupBox1.TabIndex = 135
        Me.GroupBox1.TabStop = False
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label10, "AR_Form_FrmInv.htm#FrmInv_Label10")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label10, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label10.Location = New System.Drawing.Point(445, 107)
        Me.Label10.Name = "Label10"
        Me.CNetHelpProvider.SetShowHelp(Me.Label10, True)
        Me.Label10.Size = New System.Drawing.Size(104, 18)
        Me.Label10.TabIndex = 133
        Me.Label10.Text = "Contact:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label7, "AR_Form_FrmInv.htm#FrmInv_Label7")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label7, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label7.Location = New System.Drawing.Point(461, 205)
        Me.Label7.Name = "Label7"
        Me.CNetHelpProvider.SetShowHelp(Me.Label7, True)
        Me.Label7.Size = New System.Drawing.Size(168, 18)
        Me.Label7.TabIndex = 124
        Me.Label7.Text = "Postal /Zip Code:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label6, "AR_Form_FrmInv.htm#FrmInv_Label6")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label6, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label6.Location = New System.Drawing.Point(11, 229)
        Me.Label6.Name = "Label6"
        Me.CNetHelpProvider.SetShowHelp(Me.Label6, True)
        Me.Label6.Size = New System.Drawing.Size(168, 18)
        Me.Label6.TabIndex = 130
        Me.Label6.Text = "Province / State:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label5, "AR_Form_FrmInv.htm#FrmInv_Label5")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label5, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label5.Location = New System.Drawing.Point(11, 205)
        Me.Label5.Name = "Label5"
        Me.CNetHelpProvider.SetShowHelp(Me.Label5, True)
        Me.Label5.Size = New System.Drawing.Size(168, 18)
        Me.Label5.TabIndex = 129
        Me.Label5.Text = "City:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label4, "AR_Form_FrmInv.htm#FrmInv_Label4")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label4, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label4.Location = New System.Drawing.Point(11, 180)
        Me.Label4.Name = "Label4"
        Me.CNetHelpProvider.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(168, 18)
        Me.Label4.TabIndex = 128
        Me.Label4.Text = "Address Line 2:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label3, "AR_Form_FrmInv.htm#FrmInv_Label3")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(11, 156)
        Me.Label3.Name = "Label3"
        Me.CNetHelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(168, 18)
        Me.Label3.TabIndex = 127
        Me.Label3.Text = "Address Line 1:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label2, "AR_Form_FrmInv.htm#FrmInv_Label2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(11, 131)
        Me.Label2.Name = "Label2"
        Me.CNetHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(168, 18)
        Me.Label2.TabIndex = 126
        Me.Label2.Text = "Customer Name:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label1, "AR_Form_FrmInv.htm#FrmInv_Label1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(11, 107)
        Me.Label1.Name = "Label1"
        Me.CNetHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(168, 18)
        Me.Label1.TabIndex = 125
        Me.Label1.Text = "Customer Code:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MnuInv
        '
        Me.MnuInv.BackColor = System.Drawing.Color.LightSteelBlue
        Me.MnuInv.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFind, Me.mnuNewInvoice, Me.mnuEdit, Me.mnuNext, Me.mnuPrevious, Me.mnuSchByDetail, Me.mnuView, Me.mnuPrint, Me.mnuPost, Me.mnuInvPayment, Me.mnuInvDocuments, Me.mnuInvoiceExit})
        Me.MnuInv.Location = New System.Drawing.Point(0, 0)
        Me.MnuInv.Name = "MnuInv"
        Me.MnuInv.Size = New System.Drawing.Size(944, 24)
        Me.MnuInv.TabIndex = 251
        Me.MnuInv.Text = "MenuStrip1"
        '
        'mnuFind
        '
        Me.mnuFind.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuInvFindInvSch, Me.mnuInvFindQuickSearch, Me.mnuInvFindSearchByDetail})
        Me.mnuFind.Name = "mnuFind"
        Me.mnuFind.Size = New System.Drawing.Size(82, 20)
        Me.mnuFind.Text = "&Find/Search"
        Me.mnuFind.ToolTipText = "Search Previously created Invoices"
        '
        'mnuInvFindInvSch
        '
        Me.mnuInvFindInvSch.Name = "mnuInvFindInvSch"
        Me.mnuInvFindInvSch.Size = New System.Drawing.Size(317, 22)
        Me.mnuInvFindInvSch.Text = "&Search Invoice by Customer / Invoice Number"
        Me.mnuInvFindInvSch.ToolTipText = "Search Invoice by Customer and Invoice Number"
        '
        'mnuInvFindQuickSearch
        '
        Me.mnuInvFindQuickSearch.Name = "mnuInvFindQuickSearch"
        Me.mnuInvFindQuickSearch.Size = New System.Drawing.Size(317, 22)
        Me.mnuInvFindQuickSearch.Text = "&Quick Search"
        Me.mnuInvFindQuickSearch.ToolTipText = "Search Invoice by Invoice Number or Work Order Number"
        '
        'mnuInvFindSearchByDetail
        '
        Me.mnuInvFindSearchByDetail.Name = "mnuInvFindSearchByDetail"
        Me.mnuInvFindSearchByDetail.Size = New System.Drawing.Size(317, 22)
        Me.mnuInvFindSearchByDetail.Text = "Search &Detail"
        Me.mnuInvFindSearchByDetail.ToolTipText = "Search by Invoice Detail Information"
        '
        'mnuNewInvoice
        '
        Me.mnuNewInvoice.Name = "mnuNewInvoice"
        Me.mnuNewInvoice.Size = New System.Drawing.Size(43, 20)
        Me.mnuNewInvoice.Text = "&New"
        Me.mnuNewInvoice.ToolTipText = "Create A New Invoice"
        '
        'mnuEdit
        '
        Me.mnuEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEditInvHeader, Me.mnuEditInvDetail, Me.ToolStripSeparator2, Me.mnuEditCustomer, Me.mnuEditSalesMan})
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Size = New System.Drawing.Size(39, 20)
        Me.mnuEdit.Text = "&Edit"
        Me.mnuEdit.ToolTipText = "Edit (Change) Invoice"
        '
        'mnuEditInvHeader
        '
        Me.mnuEditInvHeader.Name = "mnuEditInvHeader"
        Me.mnuEditInvHeader.Size = New System.Drawing.Size(153, 22)
        Me.mnuEditInvHeader.Text = "&Invoice Header"
        Me.mnuEditInvHeader.ToolTipText = "Edit (Modify) Customer information on the Invoice"
        '
        'mnuEditInvDetail
        '
        Me.mnuEditInvDetail.Name = "mnuEditInvDetail"
        Me.mnuEditInvDetail.Size = New System.Drawing.Size(153, 22)
        Me.mnuEditInvDetail.Text = "Invoice &Detail"
        Me.mnuEditInvDetail.ToolTipText = "Change (Modify) Invoice Detail"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(150, 6)
        '
        'mnuEditCustomer
        '
        Me.mnuEditCustomer.Name = "mnuEditCustomer"
        Me.mnuEditCustomer.Size = New System.Drawing.Size(153, 22)
        Me.mnuEditCustomer.Text = "&Customer"
        Me.mnuEditCustomer.ToolTipText = "Change (Modify) Customer Profile"
        '
        'mnuEditSalesMan
        '
        Me.mnuEditSalesMan.Name = "mnuEditSalesMan"
        Me.mnuEditSalesMan.Size = New System.Drawing.Size(153, 22)
        Me.mnuEditSalesMan.Text = "&Salesman"
        Me.mnuEditSalesMan.ToolTipText = "Modify / Change Salespersons profile"
        '
        'mnuNext
        '
        Me.mnuNext.Name = "mnuNext"
        Me.mnuNext.Size = New System.Drawing.Size(43, 20)
        Me.mnuNext.Text = "Nex&t"
        Me.mnuNext.ToolTipText = "Move to Next Invoice"
        '
        'mnuPrevious
        '
        Me.mnuPrevious.Name = "mnuPrevious"
        Me.mnuPrevious.Size = New System.Drawing.Size(64, 20)
        Me.mnuPrevious.Text = "Pre&vious"
        Me.mnuPrevious.ToolTipText = "Move to Previous Invoice"
        '
        'mnuSchByDetail
        '
        Me.mnuSchByDetail.Name = "mnuSchByDetail"
        Me.mnuSchByDetail.Size = New System.Drawing.Size(87, 20)
        Me.mnuSchByDetail.Text = "&Search Detail"
        Me.mnuSchByDetail.ToolTipText = "Search by Invoice Detail"
        '
        'mnuView
        '
        Me.mnuView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuViewInvoiceHeader, Me.mnuViewDetail, Me.ToolStripSeparator3, Me.mnuViewCustomerInformation})
        Me.mnuView.Name = "mnuView"
        Me.mnuView.Size = New System.Drawing.Size(44, 20)
        Me.mnuView.Text = "&View"
        Me.mnuView.ToolTipText = "View Invoice and related links"
        '
        'mnuViewInvoiceHeader
        '
        Me.mnuViewInvoiceHeader.Name = "mnuViewInvoiceHeader"
        Me.mnuViewInvoiceHeader.Size = New System.Drawing.Size(192, 22)
        Me.mnuViewInvoiceHeader.Text = "Invoice &Header"
        Me.mnuViewInvoiceHeader.ToolTipText = "View Invoice Header"
        '
        'mnuViewDetail
        '
        Me.mnuViewDetail.Name = "mnuViewDetail"
        Me.mnuViewDetail.Size = New System.Drawing.Size(192, 22)
        Me.mnuViewDetail.Text = "&Invoice Detail"
        Me.mnuViewDetail.ToolTipText = "View Invoice Detail"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(189, 6)
        '
        'mnuViewCustomerInformation
        '
        Me.mnuViewCustomerInformation.Name = "mnuViewCustomerInformation"
        Me.mnuViewCustomerInformation.Size = New System.Drawing.Size(192, 22)
        Me.mnuViewCustomerInformation.Text = "&Customer Information"
        Me.mnuViewCustomerInformation.ToolTipText = "View Customer Profile"
        '
        'mnuPrint
        '
        Me.mnuPrint.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrintInvoice, Me.ToolStripSeparator12, Me.mnuPrintEnvelope})
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.Size = New System.Drawing.Size(44, 20)
        Me.mnuPrint.Text = "P&rint"
        Me.mnuPrint.ToolTipText = "Print Invoice / Envelopes"
        '
        'mnuPrintInvoice
        '
        Me.mnuPrintInvoice.Name = "mnuPrintInvoice"
        Me.mnuPrintInvoice.Size = New System.Drawing.Size(184, 22)
        Me.mnuPrintInvoice.Text = "&Invoice"
        Me.mnuPrintInvoice.ToolTipText = "Print Invoice Displayed"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(181, 6)
        '
        'mnuPrintEnvelope
        '
        Me.mnuPrintEnvelope.Name = "mnuPrintEnvelope"
        Me.mnuPrintEnvelope.Size = New System.Drawing.Size(184, 22)
        Me.mnuPrintEnvelope.Text = "&Address on Envelope"
        Me.mnuPrintEnvelope.ToolTipText = "Print Customer address displayed  on Envelope"
        '
        'mnuPost
        '
        Me.mnuPost.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPostInvoice, Me.ToolStripSeparator1, Me.mnuPostReOpen, Me.ToolStripSeparator4, Me.mnuPostBadDebt})
        Me.mnuPost.Name = "mnuPost"
        Me.mnuPost.Size = New System.Drawing.Size(42, 20)
        Me.mnuPost.Text = "P&ost"
        Me.mnuPost.ToolTipText = "Post / re-open Invoice"
        '
        'mnuPostInvoice
        '
        Me.mnuPostInvoice.Name = "mnuPostInvoice"
        Me.mnuPostInvoice.Size = New System.Drawing.Size(309, 22)
        Me.mnuPostInvoice.Text = "Post &Displayed Invoice"
        Me.mnuPostInvoice.ToolTipText = "Close (Post) Invoice so no additions or changes will be allowed"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(306, 6)
        '
        'mnuPostReOpen
        '
        Me.mnuPostReOpen.Name = "mnuPostReOpen"
        Me.mnuPostReOpen.Size = New System.Drawing.Size(309, 22)
        Me.mnuPostReOpen.Text = "&Re-Open Posted Invoice"
        Me.mnuPostReOpen.ToolTipText = "Re-Open Invoice to modify/ change invoice data"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(306, 6)
        '
        'mnuPostBadDebt
        '
        Me.mnuPostBadDebt.Name = "mnuPostBadDebt"
        Me.mnuPostBadDebt.Size = New System.Drawing.Size(309, 22)
        Me.mnuPostBadDebt.Text = "&Mark/Remove Invoice Displayed as Bad Debt"
        '
        'mnuInvPayment
        '
        Me.mnuInvPayment.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPaymentAllTransactions, Me.ToolStripSeparator8, Me.mnuPaymentCustomerTotalOutstanding})
        Me.mnuInvPayment.Name = "mnuInvPayment"
        Me.mnuInvPayment.Size = New System.Drawing.Size(66, 20)
        Me.mnuInvPayment.Text = "Pa&yment"
        Me.mnuInvPayment.ToolTipText = "Payment (Receipts) on Invoice Displayed"
        '
        'mnuPaymentAllTransactions
        '
        Me.mnuPaymentAllTransactions.Name = "mnuPaymentAllTransactions"
        Me.mnuPaymentAllTransactions.Size = New System.Drawing.Size(310, 22)
        Me.mnuPaymentAllTransactions.Text = "Display All &Transactions on Invoice"
        Me.mnuPaymentAllTransactions.ToolTipText = "Display Invoice Postings and paymnets received transactions"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(307, 6)
        '
        'mnuPaymentCustomerTotalOutstanding
        '
        Me.mnuPaymentCustomerTotalOutstanding.Name = "mnuPaymentCustomerTotalOutstanding"
        Me.mnuPaymentCustomerTotalOutstanding.Size = New System.Drawing.Size(310, 22)
        Me.mnuPaymentCustomerTotalOutstanding.Text = "Display Customer Total O&utstanding Balance"
        Me.mnuPaymentCustomerTotalOutstanding.ToolTipText = "Display outstanding Balance on all invoices for Customer - On-Account Customers o" & _
            "nly"
        '
        'mnuInvDocuments
        '
        Me.mnuInvDocuments.Name = "mnuInvDocuments"
        Me.mnuInvDocuments.Size = New System.Drawing.Size(80, 20)
        Me.mnuInvDocuments.Text = "&Documents"
        '
        'mnuInvoiceExit
        '
        Me.mnuInvoiceExit.Name = "mnuInvoiceExit"
        Me.mnuInvoiceExit.Size = New System.Drawing.Size(37, 20)
        Me.mnuInvoiceExit.Text = "E&xit"
        Me.mnuInvoiceExit.ToolTipText = "Cloase and Exit Invoice Screen"
        '
        'ToolStrip
        '
        Me.ToolStrip.BackColor = System.Drawing.Color.CornflowerBlue
        Me.CNetHelpProvider.SetHelpKeyword(Me.ToolStrip, "AR_Form_FrmInv.htm#FrmInv_ToolStrip")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ToolStrip, System.Windows.Forms.HelpNavigator.Topic)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSFind, Me.TSFindQS, Me.TSFindDetail, Me.TSNew, Me.TSEDIT, Me.TSNext, Me.TSPrevious, Me.TSClose, Me.TSPrint, Me.TSExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip.Name = "ToolStrip"
        Me.CNetHelpProvider.SetShowHelp(Me.ToolStrip, True)
        Me.ToolStrip.Size = New System.Drawing.Size(944, 27)
        Me.ToolStrip.TabIndex = 252
        '
        'TSFind
        '
        Me.TSFind.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSFind.Image = CType(resources.GetObject("TSFind.Image"), System.Drawing.Image)
        Me.TSFind.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSFind.Name = "TSFind"
        Me.TSFind.Size = New System.Drawing.Size(24, 24)
        Me.TSFind.Text = "Find"
        Me.TSFind.ToolTipText = "Search Invoice"
        '
        'TSFindQS
        '
        Me.TSFindQS.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSFindQS.Image = CType(resources.GetObject("TSFindQS.Image"), System.Drawing.Image)
        Me.TSFindQS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSFindQS.Name = "TSFindQS"
        Me.TSFindQS.Size = New System.Drawing.Size(24, 24)
        Me.TSFindQS.Text = "Quick Search"
        Me.TSFindQS.ToolTipText = "Quick Invoice Search by Invoice Number or Job Number"
        '
        'TSFindDetail
        '
        Me.TSFindDetail.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSFindDetail.Image = CType(resources.GetObject("TSFindDetail.Image"), System.Drawing.Image)
        Me.TSFindDetail.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSFindDetail.Name = "TSFindDetail"
        Me.TSFindDetail.Size = New System.Drawing.Size(24, 24)
        Me.TSFindDetail.Text = "Search Detail"
        Me.TSFindDetail.ToolTipText = "Search Detail"
        '
        'TSNew
        '
        Me.TSNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSNew.Image = CType(resources.GetObject("TSNew.Image"), System.Drawing.Image)
        Me.TSNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSNew.Name = "TSNew"
        Me.TSNew.Size = New System.Drawing.Size(24, 24)
        Me.TSNew.Text = "New"
        Me.TSNew.ToolTipText = "New Invoice"
        '
        'TSEDIT
        '
        Me.TSEDIT.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSEDIT.Image = CType(resources.GetObject("TSEDIT.Image"), System.Drawing.Image)
        Me.TSEDIT.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSEDIT.Name = "TSEDIT"
        Me.TSEDIT.Size = New System.Drawing.Size(24, 24)
        Me.TSEDIT.Text = "Edit"
        Me.TSEDIT.ToolTipText = "Edit Invoice Detail"
        '
        'TSNext
        '
        Me.TSNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSNext.Image = CType(resources.GetObject("TSNext.Image"), System.Drawing.Image)
        Me.TSNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSNext.Name = "TSNext"
        Me.TSNext.Size = New System.Drawing.Size(24, 24)
        Me.TSNext.Text = "Next"
        Me.TSNext.ToolTipText = "Move to Next Invoice"
        '
        'TSPrevious
        '
        Me.TSPrevious.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSPrevious.Image = CType(resources.GetObject("TSPrevious.Image"), System.Drawing.Image)
        Me.TSPrevious.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSPrevious.Name = "TSPrevious"
        Me.TSPrevious.Size = New System.Drawing.Size(24, 24)
        Me.TSPrevious.Text = "Previous"
        Me.TSPrevious.ToolTipText = "Move to Previous Invoice"
        '
        'TSClose
        '
        Me.TSClose.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSClose.Image = CType(resources.GetObject("TSClose.Image"), System.Drawing.Image)
        Me.TSClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSClose.Name = "TSClose"
        Me.TSClose.Size = New System.Drawing.Size(24, 24)
        Me.TSClose.Text = "Post"
        Me.TSClose.ToolTipText = "Close and Post Invoice"
        '
        'TSPrint
        '
        Me.TSPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSPrint.Image = CType(resources.GetObject("TSPrint.Image"), System.Drawing.Image)
        Me.TSPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSPrint.Name = "TSPrint"
        Me.TSPrint.Size = New System.Drawing.Size(24, 24)
        Me.TSPrint.Text = "Print"
        Me.TSPrint.ToolTipText = "Print Invoice"
        '
        'TSExit
        '
        Me.TSExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSExit.Image = CType(resources.GetObject("TSExit.Image"), System.Drawing.Image)
        Me.TSExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSExit.Name = "TSExit"
        Me.TSExit.Size = New System.Drawing.Size(24, 24)
        Me.TSExit.Text = "Exit"
        Me.TSExit.ToolTipText = "Close and Exit Invoice Screen"
        '
        'llEMail
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.llEMail, "AR_Form_FrmInv.htm#FrmInv_llEMail")
        Me.CNetHelpProvider.SetHelpNavigator(Me.llEMail, System.Windows.Forms.HelpNavigator.Topic)
        Me.llEMail.Location = New System.Drawing.Point(35, 538)
        Me.llEMail.Name = "llEMail"
        Me.CNetHelpProvider.SetShowHelp(Me.llEMail, True)
        Me.llEMail.Size = New System.Drawing.Size(368, 18)
        Me.llEMail.TabIndex = 281
        Me.llEMail.TabStop = True
        Me.llEMail.Text = "E-Mail"
        '
        'lblCurrency
        '
        Me.lblCurrency.BackColor = System.Drawing.Color.White
        Me.lblCurrency.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCurrency.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblCurrency, "AR_Form_FrmInv.htm#FrmInv_lblCurrency")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblCurrency, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCurrency.Location = New System.Drawing.Point(769, 482)
        Me.lblCurrency.Name = "lblCurrency"
        Me.CNetHelpProvider.SetShowHelp(Me.lblCurrency, True)
        Me.lblCurrency.Size = New System.Drawing.Size(48, 18)
        Me.lblCurrency.TabIndex = 283
        Me.lblCurrency.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblContPhone
        '
        Me.lblContPhone.BackColor = System.Drawing.Color.Transparent
        Me.lblContPhone.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblContPhone, "AR_Form_FrmInv.htm#FrmInv_lblContPhone")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblContPhone, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblContPhone.Location = New System.Drawing.Point(675, 482)
        Me.lblContPhone.Name = "lblContPhone"
        Me.CNetHelpProvider.SetShowHelp(Me.lblContPhone, True)
        Me.lblContPhone.Size = New System.Drawing.Size(93, 18)
        Me.lblContPhone.TabIndex = 282
        Me.lblContPhone.Text = "Currency:"
        Me.lblContPhone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "AR.chm"
        '
        'lblAmount
        '
        Me.lblAmount.BackColor = System.Drawing.Color.White
        Me.lblAmount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmount.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblAmount, "AR_Form_FrmInv.htm#FrmInv_lblGstAmount")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblAmount, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblAmount.Location = New System.Drawing.Point(180, 387)
        Me.lblAmount.Name = "lblAmount"
        Me.CNetHelpProvider.SetShowHelp(Me.lblAmount, True)
        Me.lblAmount.Size = New System.Drawing.Size(137, 18)
        Me.lblAmount.TabIndex = 285
        Me.lblAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label11, "AR_Form_FrmInv.htm#FrmInv_lblGstText")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label11, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label11.Location = New System.Drawing.Point(11, 387)
        Me.Label11.Name = "Label11"
        Me.CNetHelpProvider.SetShowHelp(Me.Label11, True)
        Me.Label11.Size = New System.Drawing.Size(168, 18)
        Me.Label11.TabIndex = 284
        Me.Label11.Text = "Amount:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOtherCharges
        '
        Me.lblOtherCharges.BackColor = System.Drawing.Color.White
        Me.lblOtherCharges.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOtherCharges.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOtherCharges.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblOtherCharges, "AR_Form_FrmInv.htm#FrmInv_lblGstAmount")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblOtherCharges, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblOtherCharges.Location = New System.Drawing.Point(180, 408)
        Me.lblOtherCharges.Name = "lblOtherCharges"
        Me.CNetHelpProvider.SetShowHelp(Me.lblOtherCharges, True)
        Me.lblOtherCharges.Size = New System.Drawing.Size(137, 18)
        Me.lblOtherCharges.TabIndex = 287
        Me.lblOtherCharges.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label17, "AR_Form_FrmInv.htm#FrmInv_lblGstText")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label17, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label17.Location = New System.Drawing.Point(11, 408)
        Me.Label17.Name = "Label17"
        Me.CNetHelpProvider.SetShowHelp(Me.Label17, True)
        Me.Label17.Size = New System.Drawing.Size(168, 18)
        Me.Label17.TabIndex = 286
        Me.Label17.Text = "Other Charges:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox3, "AR_Form_FrmInv.htm#FrmInv_GroupBox2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox3, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox3.Location = New System.Drawing.Point(117, 429)
        Me.GroupBox3.Name = "GroupBox3"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox3, True)
        Me.GroupBox3.Size = New System.Drawing.Size(200, 2)
        Me.GroupBox3.TabIndex = 288
        Me.GroupBox3.TabStop = False
        '
        'lblSubTot
        '
        Me.lblSubTot.BackColor = System.Drawing.Color.White
        Me.lblSubTot.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSubTot.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubTot.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblSubTot, "AR_Form_FrmInv.htm#FrmInv_lblGstAmount")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblSubTot, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblSubTot.Location = New System.Drawing.Point(180, 437)
        Me.lblSubTot.Name = "lblSubTot"
        Me.CNetHelpProvider.SetShowHelp(Me.lblSubTot, True)
        Me.lblSubTot.Size = New System.Drawing.Size(137, 18)
        Me.lblSubTot.TabIndex = 290
        Me.lblSubTot.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label18, "AR_Form_FrmInv.htm#FrmInv_lblGstText")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label18, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label18.Location = New System.Drawing.Point(11, 437)
        Me.Label18.Name = "Label18"
        Me.CNetHelpProvider.SetShowHelp(Me.Label18, True)
        Me.Label18.Size = New System.Drawing.Size(168, 18)
        Me.Label18.TabIndex = 289
        Me.Label18.Text = "Sub-Total:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBadDebt
        '
        Me.lblBadDebt.BackColor = System.Drawing.Color.Silver
        Me.lblBadDebt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBadDebt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBadDebt.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblBadDebt, "AR_Form_FrmInv.htm#FrmInv_lblBadDebt")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblBadDebt, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblBadDebt.Location = New System.Drawing.Point(827, 336)
        Me.lblBadDebt.Name = "lblBadDebt"
        Me.CNetHelpProvider.SetShowHelp(Me.lblBadDebt, True)
        Me.lblBadDebt.Size = New System.Drawing.Size(100, 21)
        Me.lblBadDebt.TabIndex = 291
        Me.lblBadDebt.Text = "Bad Debt"
        Me.lblBadDebt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDue
        '
        Me.lblDue.BackColor = System.Drawing.Color.Transparent
        Me.lblDue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDue.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblDue, "AR_Form_FrmInv.htm#FrmInv_lblPosted")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblDue, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblDue.Location = New System.Drawing.Point(766, 511)
        Me.lblDue.Name = "lblDue"
        Me.CNetHelpProvider.SetShowHelp(Me.lblDue, True)
        Me.lblDue.Size = New System.Drawing.Size(90, 20)
        Me.lblDue.TabIndex = 292
        Me.lblDue.Text = "DUE"
        Me.lblDue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblApptCharge
        '
        Me.lblApptCharge.BackColor = System.Drawing.Color.White
        Me.lblApptCharge.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblApptCharge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApptCharge.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblApptCharge, "")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblApptCharge, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblApptCharge.Location = New System.Drawing.Point(530, 429)
        Me.lblApptCharge.Name = "lblApptCharge"
        Me.CNetHelpProvider.SetShowHelp(Me.lblApptCharge, True)
        Me.lblApptCharge.Size = New System.Drawing.Size(114, 18)
        Me.lblApptCharge.TabIndex = 294
        Me.lblApptCharge.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label19, "")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label19, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label19.Location = New System.Drawing.Point(361, 429)
        Me.Label19.Name = "Label19"
        Me.CNetHelpProvider.SetShowHelp(Me.Label19, True)
        Me.Label19.Size = New System.Drawing.Size(168, 18)
        Me.Label19.TabIndex = 293
        Me.Label19.Text = "Reservation Fee:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblChg
        '
        Me.lblChg.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblChg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblChg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblChg, "AR_Form_FrmInv.htm#FrmInv_lblInvDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblChg, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblChg.Location = New System.Drawing.Point(562, 538)
        Me.lblChg.Name = "lblChg"
        Me.CNetHelpProvider.SetShowHelp(Me.lblChg, True)
        Me.lblChg.Size = New System.Drawing.Size(370, 19)
        Me.lblChg.TabIndex = 411
        Me.lblChg.Text = "Updated by:"
        Me.lblChg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAdjustment
        '
        Me.lblAdjustment.BackColor = System.Drawing.Color.White
        Me.lblAdjustment.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAdjustment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdjustment.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblAdjustment, "")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblAdjustment, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblAdjustment.Location = New System.Drawing.Point(530, 483)
        Me.lblAdjustment.Name = "lblAdjustment"
        Me.CNetHelpProvider.SetShowHelp(Me.lblAdjustment, True)
        Me.lblAdjustment.Size = New System.Drawing.Size(114, 18)
        Me.lblAdjustment.TabIndex = 413
        Me.lblAdjustment.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label20, "")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label20, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label20.Location = New System.Drawing.Point(361, 483)
        Me.Label20.Name = "Label20"
        Me.CNetHelpProvider.SetShowHelp(Me.Label20, True)
        Me.Label20.Size = New System.Drawing.Size(168, 18)
        Me.Label20.TabIndex = 412
        Me.Label20.Text = "Adjustments:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1SL
        '
        Me.C1SL.SetAutoResize(Me, True)
        '
        'FrmInv
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(944, 577)
        Me.Controls.Add(Me.lblAdjustment)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.lblChg)
        Me.Controls.Add(Me.lblApptCharge)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.lblDue)
        Me.Controls.Add(Me.lblBadDebt)
        Me.Controls.Add(Me.lblSubTot)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.lblOtherCharges)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lblCurrency)
        Me.Controls.Add(Me.lblContPhone)
        Me.Controls.Add(Me.llEMail)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MnuInv)
        Me.Controls.Add(Me.lblAddr2)
        Me.Controls.Add(Me.lblFax)
        Me.Controls.Add(Me.lblAddr1)
        Me.Controls.Add(Me.lblFsAmt)
        Me.Controls.Add(Me.lblCompany)
        Me.Controls.Add(Me.lblCountry)
        Me.Controls.Add(Me.lblContact)
        Me.Controls.Add(Me.lblCust_Code)
        Me.Controls.Add(Me.lblPosted)
        Me.Controls.Add(Me.lblPostalCode)
        Me.Controls.Add(Me.lblDueDate)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.lblInvoice)
        Me.Controls.Add(Me.lblRemarks)
        Me.Controls.Add(Me.lblInvDate)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblOutStand)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblProvince)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LblSalesMan)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.ChkGstYn)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblGstAmount)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.lblGstText)
        Me.Controls.Add(Me.lblSalesId)
        Me.Controls.Add(Me.lblFaxCap)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblPhoneCap)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label12)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me, "AR_Form_FrmInv.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "FrmInv"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Invoice"
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MnuInv.ResumeLayout(False)
        Me.MnuInv.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region

End Class
