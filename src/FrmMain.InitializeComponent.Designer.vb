Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        Me.StatBar = New System.Windows.Forms.StatusBar()
        Me.StatBarPan1 = New System.Windows.Forms.StatusBarPanel()
        Me.StatBarPan2 = New System.Windows.Forms.StatusBarPanel()
        Me.StatBarPan3 = New System.Windows.Forms.StatusBarPanel()
        Me.TSMenu = New System.Windows.Forms.ToolStrip()
        Me.TSMenuJobs = New System.Windows.Forms.ToolStripButton()
        Me.TSMenuDispatch = New System.Windows.Forms.ToolStripButton()
        Me.TSMenuInvoice = New System.Windows.Forms.ToolStripButton()
        Me.TSMenuReceipts = New System.Windows.Forms.ToolStripButton()
        Me.TSMenuCustomer = New System.Windows.Forms.ToolStripButton()
        Me.TSMenuTruck = New System.Windows.Forms.ToolStripButton()
        Me.TSMenuDriver = New System.Windows.Forms.ToolStripButton()
        Me.TSMenuPayables = New System.Windows.Forms.ToolStripButton()
        Me.TSMenuExit = New System.Windows.Forms.ToolStripButton()
        Me.MSMainMenu = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileOpenExisting = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileCreateNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFileReIndex = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFileBackup = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBooking = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuJobs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDispatch = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvoicing = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDisplay = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDisplayCustomerActivity = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDisplaySalesGSTSummary = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDisplayCustomerSummary = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDisplayARSummaryTotals = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDisplayAgedSummary = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDisplayContainerTotal = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDisplayCustomerSalesTotal = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCustomer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReciepts = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReceiptsApplyPayments = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReceiptsDebitCreditNote = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReceiptsDBCrInvoice = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReceiptsRevPayment = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDriverPay = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDriverHourlyPay = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDriverClosedHourlyPay = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDriverPayTruckOwners = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDriverPayOwnerPay = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDriverPayDriver = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDriverPayReversePayment = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator30 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDriverPayReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDriverPayReportsPayTransList = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDriverPayReportsPayCheqDet = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDriverPayReportsUnitAlloc = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator45 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDriverPaymentList = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTables = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTablesCustomer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTablesDrivers = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator31 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTablesUnitTruck = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTablesTrailer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTablesOtherEquipment = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator32 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTablesSalesman = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTablesPaymentType = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTablesInvType = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTablesMType = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTablesTerminal = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator39 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTablesLoadDrop = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator42 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTablesCityCode = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTablesCellProvider = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPayables = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPayablesInvoices = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPayablesPayments = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPayablesVendor = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPayablesType = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPayablesReverse = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPayablesReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPayablesReportsOutstandingList = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPayablesReportsOutDueList = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPayablesReportListbyInvDate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPayablesReportsListbyAcctype = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPayablesReportsPaidList = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsInvoices = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsStatements = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsGSTandSalesPosted = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsInvoiceListOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator29 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReportsJobToInv = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReportsSalesSummary = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsOutStandingbyCust = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator43 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
        Me.mnuReportsAgedAr = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsBadDebt = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsPostingSummary = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsPostingDetail = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReportsRecieptsList = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsReceiptsSummary = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator44 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReportsSalesbySalesman = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator41 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReportsBookingList = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsBookingDetailList = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReportsTablesList = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsTableCustomer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsTableDriver = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsTableTruck = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsTableTrailer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsTableOtherEq = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsTableSalesman = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReportsDriver = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsDriverPhoneList = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator33 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReportsDriverLicenceExpiry = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsDriverNationalAbs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsDriverPublicAbstract = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsDriverTDGExpiry = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReportsDriverStartDate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReportsTruck = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsTruckSummaryList = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsTruckInsuranceExpiry = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsTruckSafetyExpiry = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReportsTruckMaintenance = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReportsTrailer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsTrailerSummaryList = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsTrailerInsExp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsTrailerSafetyExp = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator35 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReportsTrailerMaintenanceList = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator34 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReportsOE = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsOESummaryList = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsOESafetyExp = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator37 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReportsOEMaintenanceList = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator36 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReportsMisc = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsMiscLetterHead = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsMiscFaxCover = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGlobal = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGlobalCustCodeChange = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGlobalChangeVendor = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuGlobalCustCodeMerge = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator38 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuGlobalChangeDriver = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGlobalChangeTruckUnitNo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGlobalChangeTrailerUnitNo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSystem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSystemUser = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSystemChangePassword = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSystemSysDefaults = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSystemSalesTax = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSystemEmailDef = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSystemPostingPeriod = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSystemLogo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnySystemChequeLayout = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSystemGridLayout = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSystemLicense = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSystemDataIntegrity = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator40 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSystemHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSystemTeamViewer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSystemAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSystemInvDet = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSystemImpCust = New System.Windows.Forms.ToolStripMenuItem()
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.StatBarPan1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatBarPan2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatBarPan3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TSMenu.SuspendLayout()
        Me.MSMainMenu.SuspendLayout()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatBar
        '
        Me.StatBar.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatBar.Location = New System.Drawing.Point(0, 738)
        Me.StatBar.Name = "StatBar"
        Me.StatBar.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatBarPan1, Me.StatBarPan2, Me.StatBarPan3})
        Me.StatBar.ShowPanels = True
        Me.StatBar.Size = New System.Drawing.Size(1250, 24)
        Me.StatBar.TabIndex = 1
        Me.StatBar.Text = "LIMS - Logistics Management Information System"
        '
        'StatBarPan1
        '
        Me.StatBarPan1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatBarPan1.Name = "StatBarPan1"
        Me.StatBarPan1.Text = "LIMS - Logistics Management Information System"
        Me.StatBarPan1.Width = 833
        '
        'StatBarPan2
        '
        Me.StatBarPan2.Name = "StatBarPan2"
        Me.StatBarPan2.Width = 200
        '
        'StatBarPan3
        '
        Me.StatBarPan3.Name = "StatBarPan3"
        Me.StatBarPan3.Width = 200
        '
        'TSMenu
        '
        Me.TSMenu.BackColor = System.Drawing.Color.DarkGray
        Me.CNetHelpProvider.SetHelpKeyword(Me.TSMenu, "AR_Form_FrmMain.htm#FrmMain_TSMenu")
        Me.CNetHelpProvider.SetHelpNavigator(Me.TSMenu, System.Windows.Forms.HelpNavigator.Topic)
        Me.TSMenu.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.TSMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMenuJobs, Me.TSMenuDispatch, Me.TSMenuInvoice, Me.TSMenuReceipts, Me.TSMenuCustomer, Me.TSMenuTruck, Me.TSMenuDriver, Me.TSMenuPayables, Me.TSMenuExit})
        Me.TSMenu.Location = New System.Drawing.Point(0, 24)
        Me.TSMenu.Name = "TSMenu"
        Me.CNetHelpProvider.SetShowHelp(Me.TSMenu, True)
        Me.TSMenu.Size = New System.Drawing.Size(1250, 27)
        Me.TSMenu.TabIndex = 5
        '
        'TSMenuJobs
        '
        Me.TSMenuJobs.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSMenuJobs.Image = CType(resources.GetObject("TSMenuJobs.Image"), System.Drawing.Image)
        Me.TSMenuJobs.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSMenuJobs.Name = "TSMenuJobs"
        Me.TSMenuJobs.Size = New System.Drawing.Size(24, 24)
        Me.TSMenuJobs.Text = "Jobs"
        Me.TSMenuJobs.ToolTipText = "Jobs Dispatch"
        '
        'TSMenuDispatch
        '
        Me.TSMenuDispatch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSMenuDispatch.Image = CType(resources.GetObject("TSMenuDispatch.Image"), System.Drawing.Image)
        Me.TSMenuDispatch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSMenuDispatch.Name = "TSMenuDispatch"
        Me.TSMenuDispatch.Size = New System.Drawing.Size(24, 24)
        Me.TSMenuDispatch.Text = "Dispatch"
        '
        'TSMenuInvoice
        '
        Me.TSMenuInvoice.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSMenuInvoice.Image = CType(resources.GetObject("TSMenuInvoice.Image"), System.Drawing.Image)
        Me.TSMenuInvoice.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSMenuInvoice.Name = "TSMenuInvoice"
        Me.TSMenuInvoice.Size = New System.Drawing.Size(24, 24)
        Me.TSMenuInvoice.Text = "Invoice"
        '
        'TSMenuReceipts
        '
        Me.TSMenuReceipts.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSMenuReceipts.Image = CType(resources.GetObject("TSMenuReceipts.Image"), System.Drawing.Image)
        Me.TSMenuReceipts.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSMenuReceipts.Name = "TSMenuReceipts"
        Me.TSMenuReceipts.Size = New System.Drawing.Size(24, 24)
        Me.TSMenuReceipts.Text = "Receipts"
        Me.TSMenuReceipts.ToolTipText = "Receipts (Receive Payments)"
        '
        'TSMenuCustomer
        '
        Me.TSMenuCustomer.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSMenuCustomer.Image = CType(resources.GetObject("TSMenuCustomer.Image"), System.Drawing.Image)
        Me.TSMenuCustomer.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSMenuCustomer.Name = "TSMenuCustomer"
        Me.TSMenuCustomer.Size = New System.Drawing.Size(24, 24)
        Me.TSMenuCustomer.Text = "Customer"
        Me.TSMenuCustomer.ToolTipText = "Customer Profile Maintenance"
        '
        'TSMenuTruck
        '
        Me.TSMenuTruck.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSMenuTruck.Image = CType(resources.GetObject("TSMenuTruck.Image"), System.Drawing.Image)
        Me.TSMenuTruck.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.TSMenuTruck.Name = "TSMenuTruck"
        Me.TSMenuTruck.Size = New System.Drawing.Size(24, 24)
        Me.TSMenuTruck.Text = "Truck"
        Me.TSMenuTruck.ToolTipText = "Truck (Unit) List"
        '
        'TSMenuDriver
        '
        Me.TSMenuDriver.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSMenuDriver.Image = CType(resources.GetObject("TSMenuDriver.Image"), System.Drawing.Image)
        Me.TSMenuDriver.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSMenuDriver.Name = "TSMenuDriver"
        Me.TSMenuDriver.Size = New System.Drawing.Size(24, 24)
        Me.TSMenuDriver.Text = "Driver"
        '
        'TSMenuPayables
        '
        Me.TSMenuPayables.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSMenuPayables.Image = CType(resources.GetObject("TSMenuPayables.Image"), System.Drawing.Image)
        Me.TSMenuPayables.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSMenuPayables.Name = "TSMenuPayables"
        Me.TSMenuPayables.Size = New System.Drawing.Size(24, 24)
        Me.TSMenuPayables.Text = "Payables"
        Me.TSMenuPayables.ToolTipText = "Payables Invoice"
        '
        'TSMenuExit
        '
        Me.TSMenuExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSMenuExit.Image = CType(resources.GetObject("TSMenuExit.Image"), System.Drawing.Image)
        Me.TSMenuExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSMenuExit.Name = "TSMenuExit"
        Me.TSMenuExit.Size = New System.Drawing.Size(24, 24)
        Me.TSMenuExit.Text = "Exit"
        Me.TSMenuExit.ToolTipText = "Close LIMS System"
        '
        'MSMainMenu
        '
        Me.MSMainMenu.BackColor = System.Drawing.Color.LightSteelBlue
        Me.MSMainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuBooking, Me.mnuJobs, Me.mnuDispatch, Me.mnuInvoicing, Me.mnuDisplay, Me.mnuCustomer, Me.mnuReciepts, Me.mnuDriverPay, Me.mnuTables, Me.mnuPayables, Me.mnuReports, Me.mnuGlobal, Me.mnuSystem})
        Me.MSMainMenu.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.MSMainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MSMainMenu.Name = "MSMainMenu"
        Me.MSMainMenu.ShowItemToolTips = True
        Me.MSMainMenu.Size = New System.Drawing.Size(1250, 24)
        Me.MSMainMenu.TabIndex = 4
        Me.MSMainMenu.Text = "Main Menu"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileOpenExisting, Me.mnuFileCreateNew, Me.ToolStripSeparator1, Me.mnuFileReIndex, Me.ToolStripSeparator2, Me.mnuFileBackup, Me.ToolStripSeparator3, Me.mnuFileExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "&File"
        '
        'mnuFileOpenExisting
        '
        Me.mnuFileOpenExisting.Name = "mnuFileOpenExisting"
        Me.mnuFileOpenExisting.Size = New System.Drawing.Size(265, 22)
        Me.mnuFileOpenExisting.Text = "&Open an Existing Company Data File"
        '
        'mnuFileCreateNew
        '
        Me.mnuFileCreateNew.Name = "mnuFileCreateNew"
        Me.mnuFileCreateNew.Size = New System.Drawing.Size(265, 22)
        Me.mnuFileCreateNew.Text = "Create a &New Company Data File"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(262, 6)
        '
        'mnuFileReIndex
        '
        Me.mnuFileReIndex.Name = "mnuFileReIndex"
        Me.mnuFileReIndex.Size = New System.Drawing.Size(265, 22)
        Me.mnuFileReIndex.Text = "&Re-Index Data Files"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(262, 6)
        '
        'mnuFileBackup
        '
        Me.mnuFileBackup.Name = "mnuFileBackup"
        Me.mnuFileBackup.Size = New System.Drawing.Size(265, 22)
        Me.mnuFileBackup.Text = "&Backup Data File"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(262, 6)
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Name = "mnuFileExit"
        Me.mnuFileExit.Size = New System.Drawing.Size(265, 22)
        Me.mnuFileExit.Text = "&Exit"
        '
        'mnuBooking
        '
        Me.mnuBooking.Name = "mnuBooking"
        Me.mnuBooking.Size = New System.Drawing.Size(63, 20)
        Me.mnuBooking.Text = "&Booking"
        '
        'mnuJobs
        '
        Me.mnuJobs.Name = "mnuJobs"
        Me.mnuJobs.Size = New System.Drawing.Size(42, 20)
        Me.mnuJobs.Text = "&Jobs"
        '
        'mnuDispatch
        '
        Me.mnuDispatch.Name = "mnuDispatch"
        Me.mnuDispatch.Size = New System.Drawing.Size(65, 20)
        Me.mnuDispatch.Text = "Dis&patch"
        '
        'mnuInvoicing
        '
        Me.mnuInvoicing.Name = "mnuInvoicing"
        Me.mnuInvoicing.Size = New System.Drawing.Size(57, 20)
        Me.mnuInvoicing.Text = "&Invoice"
        '
        'mnuDisplay
        '
        Me.mnuDisplay.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDisplayCustomerActivity, Me.mnuDisplaySalesGSTSummary, Me.mnuDisplayCustomerSummary, Me.mnuDisplayARSummaryTotals, Me.mnuDisplayAgedSummary, Me.ToolStripSeparator23, Me.mnuDisplayContainerTotal, Me.mnuDisplayCustomerSalesTotal})
        Me.mnuDisplay.Name = "mnuDisplay"
        Me.mnuDisplay.Size = New System.Drawing.Size(57, 20)
        Me.mnuDisplay.Text = "&Display"
        '
        'mnuDisplayCustomerActivity
        '
        Me.mnuDisplayCustomerActivity.Name = "mnuDisplayCustomerActivity"
        Me.mnuDisplayCustomerActivity.Size = New System.Drawing.Size(304, 22)
        Me.mnuDisplayCustomerActivity.Text = "Display / &Print Customer Activity"
        '
        'mnuDisplaySalesGSTSummary
        '
        Me.mnuDisplaySalesGSTSummary.Name = "mnuDisplaySalesGSTSummary"
        Me.mnuDisplaySalesGSTSummary.Size = New System.Drawing.Size(304, 22)
        Me.mnuDisplaySalesGSTSummary.Text = "Display / Print Sales and &TAX Summary"
        '
        'mnuDisplayCustomerSummary
        '
        Me.mnuDisplayCustomerSummary.Name = "mnuDisplayCustomerSummary"
        Me.mnuDisplayCustomerSummary.Size = New System.Drawing.Size(304, 22)
        Me.mnuDisplayCustomerSummary.Text = "Display / Print Customer &Summary"
        '
        'mnuDisplayARSummaryTotals
        '
        Me.mnuDisplayARSummaryTotals.Name = "mnuDisplayARSummaryTotals"
        Me.mnuDisplayARSummaryTotals.Size = New System.Drawing.Size(304, 22)
        Me.mnuDisplayARSummaryTotals.Text = "Display / Print A/&R Summary Totals"
        '
        'mnuDisplayAgedSummary
        '
        Me.mnuDisplayAgedSummary.Name = "mnuDisplayAgedSummary"
        Me.mnuDisplayAgedSummary.Size = New System.Drawing.Size(304, 22)
        Me.mnuDisplayAgedSummary.Text = "Display / Print Aged Summary by &Customer"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(301, 6)
        '
        'mnuDisplayContainerTotal
        '
        Me.mnuDisplayContainerTotal.Name = "mnuDisplayContainerTotal"
        Me.mnuDisplayContainerTotal.Size = New System.Drawing.Size(304, 22)
        Me.mnuDisplayContainerTotal.Text = "Display / Print Number of Container &Totals"
        '
        'mnuDisplayCustomerSalesTotal
        '
        Me.mnuDisplayCustomerSalesTotal.Name = "mnuDisplayCustomerSalesTotal"
        Me.mnuDisplayCustomerSalesTotal.Size = New System.Drawing.Size(304, 22)
        Me.mnuDisplayCustomerSalesTotal.Text = "Display / Print Customer Sales T&otals"
        '
        'mnuCustomer
        '
        Me.mnuCustomer.Name = "mnuCustomer"
        Me.mnuCustomer.Size = New System.Drawing.Size(71, 20)
        Me.mnuCustomer.Text = "&Customer"
        '
        'mnuReciepts
        '
        Me.mnuReciepts.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReceiptsApplyPayments, Me.ToolStripSeparator24, Me.mnuReceiptsDebitCreditNote, Me.mnuReceiptsDBCrInvoice, Me.ToolStripSeparator4, Me.mnuReceiptsRevPayment})
        Me.mnuReciepts.Name = "mnuReciepts"
        Me.mnuReciepts.Size = New System.Drawing.Size(63, 20)
        Me.mnuReciepts.Text = "&Receipts"
        '
        'mnuReceiptsApplyPayments
        '
        Me.mnuReceiptsApplyPayments.Name = "mnuReceiptsApplyPayments"
        Me.mnuReceiptsApplyPayments.Size = New System.Drawing.Size(250, 22)
        Me.mnuReceiptsApplyPayments.Text = "&Apply Payments (Receipts)"
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(247, 6)
        '
        'mnuReceiptsDebitCreditNote
        '
        Me.mnuReceiptsDebitCreditNote.Name = "mnuReceiptsDebitCreditNote"
        Me.mnuReceiptsDebitCreditNote.Size = New System.Drawing.Size(250, 22)
        Me.mnuReceiptsDebitCreditNote.Text = "&Debit / Credit  Notes by Line Item"
        '
        'mnuReceiptsDBCrInvoice
        '
        Me.mnuReceiptsDBCrInvoice.Name = "mnuReceiptsDBCrInvoice"
        Me.mnuReceiptsDBCrInvoice.Size = New System.Drawing.Size(250, 22)
        Me.mnuReceiptsDBCrInvoice.Text = "Debit / Credit Notes by &Invoice"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(247, 6)
        '
        'mnuReceiptsRevPayment
        '
        Me.mnuReceiptsRevPayment.Name = "mnuReceiptsRevPayment"
        Me.mnuReceiptsRevPayment.Size = New System.Drawing.Size(250, 22)
        Me.mnuReceiptsRevPayment.Text = "&Reverse Payment"
        '
        'mnuDriverPay
        '
        Me.mnuDriverPay.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDriverHourlyPay, Me.mnuDriverClosedHourlyPay, Me.ToolStripSeparator22, Me.mnuDriverPayTruckOwners, Me.ToolStripSeparator27, Me.mnuDriverPayOwnerPay, Me.mnuDriverPayDriver, Me.ToolStripSeparator28, Me.mnuDriverPayReversePayment, Me.ToolStripSeparator30, Me.mnuDriverPayReports, Me.ToolStripSeparator45, Me.mnuDriverPaymentList})
        Me.mnuDriverPay.Name = "mnuDriverPay"
        Me.mnuDriverPay.Size = New System.Drawing.Size(118, 20)
        Me.mnuDriverPay.Text = "Dri&ver / Owner Pay"
        '
        'mnuDriverHourlyPay
        '
        Me.mnuDriverHourlyPay.Name = "mnuDriverHourlyPay"
        Me.mnuDriverHourlyPay.Size = New System.Drawing.Size(251, 22)
        Me.mnuDriverHourlyPay.Text = "Open &Hourly Pay"
        '
        'mnuDriverClosedHourlyPay
        '
        Me.mnuDriverClosedHourlyPay.Name = "mnuDriverClosedHourlyPay"
        Me.mnuDriverClosedHourlyPay.Size = New System.Drawing.Size(251, 22)
        Me.mnuDriverClosedHourlyPay.Text = "&Closed Hourly Pay"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(248, 6)
        '
        'mnuDriverPayTruckOwners
        '
        Me.mnuDriverPayTruckOwners.Name = "mnuDriverPayTruckOwners"
        Me.mnuDriverPayTruckOwners.Size = New System.Drawing.Size(251, 22)
        Me.mnuDriverPayTruckOwners.Text = "Truck (&Unit) Owners Maintenance"
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.ToolStripSeparator27.Size = New System.Drawing.Size(248, 6)
        '
        'mnuDriverPayOwnerPay
        '
        Me.mnuDriverPayOwnerPay.Name = "mnuDriverPayOwnerPay"
        Me.mnuDriverPayOwnerPay.Size = New System.Drawing.Size(251, 22)
        Me.mnuDriverPayOwnerPay.Text = "Truck (Unit) &Owners Pay"
        '
        'mnuDriverPayDriver
        '
        Me.mnuDriverPayDriver.Name = "mnuDriverPayDriver"
        Me.mnuDriverPayDriver.Size = New System.Drawing.Size(251, 22)
        Me.mnuDriverPayDriver.Text = "D&river Pay"
        '
        'ToolStripSeparator28
        '
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        Me.ToolStripSeparator28.Size = New System.Drawing.Size(248, 6)
        '
        'mnuDriverPayReversePayment
        '
        Me.mnuDriverPayReversePayment.Name = "mnuDriverPayReversePayment"
        Me.mnuDriverPayReversePayment.Size = New System.Drawing.Size(251, 22)
        Me.mnuDriverPayReversePayment.Text = "Re&verse Payment"
        '
        'ToolStripSeparator30
        '
        Me.ToolStripSeparator30.Name = "ToolStripSeparator30"
        Me.ToolStripSeparator30.Size = New System.Drawing.Size(248, 6)
        '
        'mnuDriverPayReports
        '
        Me.mnuDriverPayReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDriverPayReportsPayTransList, Me.mnuDriverPayReportsPayCheqDet, Me.mnuDriverPayReportsUnitAlloc})
        Me.mnuDriverPayReports.Name = "mnuDriverPayReports"
        Me.mnuDriverPayReports.Size = New System.Drawing.Size(251, 22)
        Me.mnuDriverPayReports.Text = "Pa&yments Reports"
        '
        'mnuDriverPayReportsPayTransList
        '
        Me.mnuDriverPayReportsPayTransList.Name = "mnuDriverPayReportsPayTransList"
        Me.mnuDriverPayReportsPayTransList.Size = New System.Drawing.Size(273, 22)
        Me.mnuDriverPayReportsPayTransList.Text = "Print Transactions for Driver / &Unit"
        '
        'mnuDriverPayReportsPayCheqDet
        '
        Me.mnuDriverPayReportsPayCheqDet.Name = "mnuDriverPayReportsPayCheqDet"
        Me.mnuDriverPayReportsPayCheqDet.Size = New System.Drawing.Size(273, 22)
        Me.mnuDriverPayReportsPayCheqDet.Text = "Print / &View Individual Payment Detail"
        '
        'mnuDriverPayReportsUnitAlloc
        '
        Me.mnuDriverPayReportsUnitAlloc.Name = "mnuDriverPayReportsUnitAlloc"
        Me.mnuDriverPayReportsUnitAlloc.Size = New System.Drawing.Size(273, 22)
        Me.mnuDriverPayReportsUnitAlloc.Text = "Print Unit Payment Alloca&tion List"
        '
        'ToolStripSeparator45
        '
        Me.ToolStripSeparator45.Name = "ToolStripSeparator45"
        Me.ToolStripSeparator45.Size = New System.Drawing.Size(248, 6)
        '
        'mnuDriverPaymentList
        '
        Me.mnuDriverPaymentList.Name = "mnuDriverPaymentList"
        Me.mnuDriverPaymentList.Size = New System.Drawing.Size(251, 22)
        Me.mnuDriverPaymentList.Text = "&View Payment List"
        '
        'mnuTables
        '
        Me.mnuTables.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTablesCustomer, Me.mnuTablesDrivers, Me.ToolStripSeparator31, Me.mnuTablesUnitTruck, Me.mnuTablesTrailer, Me.mnuTablesOtherEquipment, Me.ToolStripSeparator32, Me.mnuTablesSalesman, Me.ToolStripSeparator5, Me.mnuTablesPaymentType, Me.mnuTablesInvType, Me.ToolStripSeparator6, Me.mnuTablesMType, Me.mnuTablesTerminal, Me.ToolStripSeparator39, Me.mnuTablesLoadDrop, Me.ToolStripSeparator42, Me.mnuTablesCityCode, Me.mnuTablesCellProvider})
        Me.mnuTables.Name = "mnuTables"
        Me.mnuTables.Size = New System.Drawing.Size(52, 20)
        Me.mnuTables.Text = "&Tables"
        '
        'mnuTablesCustomer
        '
        Me.mnuTablesCustomer.Name = "mnuTablesCustomer"
        Me.mnuTablesCustomer.Size = New System.Drawing.Size(197, 22)
        Me.mnuTablesCustomer.Text = "&Customer"
        '
        'mnuTablesDrivers
        '
        Me.mnuTablesDrivers.Name = "mnuTablesDrivers"
        Me.mnuTablesDrivers.Size = New System.Drawing.Size(197, 22)
        Me.mnuTablesDrivers.Text = "&Drivers"
        '
        'ToolStripSeparator31
        '
        Me.ToolStripSeparator31.Name = "ToolStripSeparator31"
        Me.ToolStripSeparator31.Size = New System.Drawing.Size(194, 6)
        '
        'mnuTablesUnitTruck
        '
        Me.mnuTablesUnitTruck.Name = "mnuTablesUnitTruck"
        Me.mnuTablesUnitTruck.Size = New System.Drawing.Size(197, 22)
        Me.mnuTablesUnitTruck.Text = "&Truck (Unit)"
        '
        'mnuTablesTrailer
        '
        Me.mnuTablesTrailer.Name = "mnuTablesTrailer"
        Me.mnuTablesTrailer.Size = New System.Drawing.Size(197, 22)
        Me.mnuTablesTrailer.Text = "T&railer"
        '
        'mnuTablesOtherEquipment
        '
        Me.mnuTablesOtherEquipment.Name = "mnuTablesOtherEquipment"
        Me.mnuTablesOtherEquipment.Size = New System.Drawing.Size(197, 22)
        Me.mnuTablesOtherEquipment.Text = "&Other Equipment"
        '
        'ToolStripSeparator32
        '
        Me.ToolStripSeparator32.Name = "ToolStripSeparator32"
        Me.ToolStripSeparator32.Size = New System.Drawing.Size(194, 6)
        '
        'mnuTablesSalesman
        '
        Me.mnuTablesSalesman.Name = "mnuTablesSalesman"
        Me.mnuTablesSalesman.Size = New System.Drawing.Size(197, 22)
        Me.mnuTablesSalesman.Text = "&Salesman"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(194, 6)
        '
        'mnuTablesPaymentType
        '
        Me.mnuTablesPaymentType.Name = "mnuTablesPaymentType"
        Me.mnuTablesPaymentType.Size = New System.Drawing.Size(197, 22)
        Me.mnuTablesPaymentType.Text = "&Payment Type"
        '
        'mnuTablesInvType
        '
        Me.mnuTablesInvType.Name = "mnuTablesInvType"
        Me.mnuTablesInvType.Size = New System.Drawing.Size(197, 22)
        Me.mnuTablesInvType.Text = "&Invoice Detail Type"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(194, 6)
        '
        'mnuTablesMType
        '
        Me.mnuTablesMType.Name = "mnuTablesMType"
        Me.mnuTablesMType.Size = New System.Drawing.Size(197, 22)
        Me.mnuTablesMType.Text = "&Maintenance Type"
        '
        'mnuTablesTerminal
        '
        Me.mnuTablesTerminal.Name = "mnuTablesTerminal"
        Me.mnuTablesTerminal.Size = New System.Drawing.Size(197, 22)
        Me.mnuTablesTerminal.Text = "Terminal - Doc&k Code"
        '
        'ToolStripSeparator39
        '
        Me.ToolStripSeparator39.Name = "ToolStripSeparator39"
        Me.ToolStripSeparator39.Size = New System.Drawing.Size(194, 6)
        '
        'mnuTablesLoadDrop
        '
        Me.mnuTablesLoadDrop.Name = "mnuTablesLoadDrop"
        Me.mnuTablesLoadDrop.Size = New System.Drawing.Size(197, 22)
        Me.mnuTablesLoadDrop.Text = "Load/Drop Address &List"
        '
        'ToolStripSeparator42
        '
        Me.ToolStripSeparator42.Name = "ToolStripSeparator42"
        Me.ToolStripSeparator42.Size = New System.Drawing.Size(194, 6)
        '
        'mnuTablesCityCode
        '
        Me.mnuTablesCityCode.Name = "mnuTablesCityCode"
        Me.mnuTablesCityCode.Size = New System.Drawing.Size(197, 22)
        Me.mnuTablesCityCode.Text = "Cit&y Code List"
        '
        'mnuTablesCellProvider
        '
        Me.mnuTablesCellProvider.Name = "mnuTablesCellProvider"
        Me.mnuTablesCellProvider.Size = New System.Drawing.Size(197, 22)
        Me.mnuTablesCellProvider.Text = "Cellular Pro&vider List"
        '
        'mnuPayables
        '
        Me.mnuPayables.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPayablesInvoices, Me.mnuPayablesPayments, Me.ToolStripSeparator13, Me.mnuPayablesVendor, Me.mnuPayablesType, Me.ToolStripSeparator14, Me.mnuPayablesReverse, Me.ToolStripSeparator15, Me.mnuPayablesReports})
        Me.mnuPayables.Name = "mnuPayables"
        Me.mnuPayables.Size = New System.Drawing.Size(65, 20)
        Me.mnuPayables.Text = "Pa&yables"
        '
        'mnuPayablesInvoices
        '
        Me.mnuPayablesInvoices.Name = "mnuPayablesInvoices"
        Me.mnuPayablesInvoices.Size = New System.Drawing.Size(218, 22)
        Me.mnuPayablesInvoices.Text = "Payables &Invoices"
        '
        'mnuPayablesPayments
        '
        Me.mnuPayablesPayments.Name = "mnuPayablesPayments"
        Me.mnuPayablesPayments.Size = New System.Drawing.Size(218, 22)
        Me.mnuPayablesPayments.Text = "Enter Payables &Payments"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(215, 6)
        '
        'mnuPayablesVendor
        '
        Me.mnuPayablesVendor.Name = "mnuPayablesVendor"
        Me.mnuPayablesVendor.Size = New System.Drawing.Size(218, 22)
        Me.mnuPayablesVendor.Text = "&Vendor"
        '
        'mnuPayablesType
        '
        Me.mnuPayablesType.Name = "mnuPayablesType"
        Me.mnuPayablesType.Size = New System.Drawing.Size(218, 22)
        Me.mnuPayablesType.Text = "Payables T&ype Table"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(215, 6)
        '
        'mnuPayablesReverse
        '
        Me.mnuPayablesReverse.Name = "mnuPayablesReverse"
        Me.mnuPayablesReverse.Size = New System.Drawing.Size(218, 22)
        Me.mnuPayablesReverse.Text = "&Reverse Payables Payments"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(215, 6)
        '
        'mnuPayablesReports
        '
        Me.mnuPayablesReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPayablesReportsOutstandingList, Me.mnuPayablesReportsOutDueList, Me.mnuPayablesReportListbyInvDate, Me.mnuPayablesReportsListbyAcctype, Me.mnuPayablesReportsPaidList})
        Me.mnuPayablesReports.Name = "mnuPayablesReports"
        Me.mnuPayablesReports.Size = New System.Drawing.Size(218, 22)
        Me.mnuPayablesReports.Text = "Payables Repor&ts"
        '
        'mnuPayablesReportsOutstandingList
        '
        Me.mnuPayablesReportsOutstandingList.Name = "mnuPayablesReportsOutstandingList"
        Me.mnuPayablesReportsOutstandingList.Size = New System.Drawing.Size(305, 22)
        Me.mnuPayablesReportsOutstandingList.Text = "Payables &Aging List (Outstanding)"
        '
        'mnuPayablesReportsOutDueList
        '
        Me.mnuPayablesReportsOutDueList.Name = "mnuPayablesReportsOutDueList"
        Me.mnuPayablesReportsOutDueList.Size = New System.Drawing.Size(305, 22)
        Me.mnuPayablesReportsOutDueList.Text = "Print &Outstanding Payables List by Due Date"
        '
        'mnuPayablesReportListbyInvDate
        '
        Me.mnuPayablesReportListbyInvDate.Name = "mnuPayablesReportListbyInvDate"
        Me.mnuPayablesReportListbyInvDate.Size = New System.Drawing.Size(305, 22)
        Me.mnuPayablesReportListbyInvDate.Text = "Print Payables List by &Invoice Date"
        '
        'mnuPayablesReportsListbyAcctype
        '
        Me.mnuPayablesReportsListbyAcctype.Name = "mnuPayablesReportsListbyAcctype"
        Me.mnuPayablesReportsListbyAcctype.Size = New System.Drawing.Size(305, 22)
        Me.mnuPayablesReportsListbyAcctype.Text = "Print Payables by Payables  Account &Type"
        '
        'mnuPayablesReportsPaidList
        '
        Me.mnuPayablesReportsPaidList.Name = "mnuPayablesReportsPaidList"
        Me.mnuPayablesReportsPaidList.Size = New System.Drawing.Size(305, 22)
        Me.mnuPayablesReportsPaidList.Text = "Print Payables P&aid List by Date Paid"
        '
        'mnuReports
        '
        Me.mnuReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReportsInvoices, Me.mnuReportsStatements, Me.mnuReportsGSTandSalesPosted, Me.mnuReportsInvoiceListOpen, Me.ToolStripSeparator29, Me.mnuReportsJobToInv, Me.ToolStripSeparator26, Me.mnuReportsSalesSummary, Me.mnuReportsOutStandingbyCust, Me.ToolStripSeparator43, Me.ToolStripTextBox1, Me.mnuReportsAgedAr, Me.mnuReportsBadDebt, Me.mnuReportsPostingSummary, Me.mnuReportsPostingDetail, Me.ToolStripSeparator21, Me.mnuReportsRecieptsList, Me.mnuReportsReceiptsSummary, Me.ToolStripSeparator44, Me.ToolStripSeparator8, Me.mnuReportsSalesbySalesman, Me.ToolStripSeparator41, Me.mnuReportsBookingList, Me.mnuReportsBookingDetailList, Me.ToolStripSeparator7, Me.mnuReportsTablesList, Me.ToolStripSeparator9, Me.mnuReportsDriver, Me.ToolStripSeparator11, Me.mnuReportsTruck, Me.ToolStripSeparator12, Me.mnuReportsTrailer, Me.ToolStripSeparator34, Me.mnuReportsOE, Me.ToolStripSeparator36, Me.mnuReportsMisc})
        Me.mnuReports.Name = "mnuReports"
        Me.mnuReports.Size = New System.Drawing.Size(59, 20)
        Me.mnuReports.Text = "R&eports"
        '
        'mnuReportsInvoices
        '
        Me.mnuReportsInvoices.Name = "mnuReportsInvoices"
        Me.mnuReportsInvoices.Size = New System.Drawing.Size(344, 22)
        Me.mnuReportsInvoices.Text = "Print &Invoices"
        '
        'mnuReportsStatements
        '
        Me.mnuReportsStatements.Name = "mnuReportsStatements"
        Me.mnuReportsStatements.Size = New System.Drawing.Size(344, 22)
        Me.mnuReportsStatements.Text = "Print &Statements"
        '
        'mnuReportsGSTandSalesPosted
        '
        Me.mnuReportsGSTandSalesPosted.Name = "mnuReportsGSTandSalesPosted"
        Me.mnuReportsGSTandSalesPosted.Size = New System.Drawing.Size(344, 22)
        Me.mnuReportsGSTandSalesPosted.Text = "Print Invoice &List (Closed Invoices) by Invoice Date"
        '
        'mnuReportsInvoiceListOpen
        '
        Me.mnuReportsInvoiceListOpen.Name = "mnuReportsInvoiceListOpen"
        Me.mnuReportsInvoiceListOpen.Size = New System.Drawing.Size(344, 22)
        Me.mnuReportsInvoiceListOpen.Text = "Print Invoice List (&Open Invoices) by Invoice Date"
        '
        'ToolStripSeparator29
        '
        Me.ToolStripSeparator29.Name = "ToolStripSeparator29"
        Me.ToolStripSeparator29.Size = New System.Drawing.Size(341, 6)
        '
        'mnuReportsJobToInv
        '
        Me.mnuReportsJobToInv.Name = "mnuReportsJobToInv"
        Me.mnuReportsJobToInv.Size = New System.Drawing.Size(344, 22)
        Me.mnuReportsJobToInv.Text = "Print &Jobs to Invoice List"
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        Me.ToolStripSeparator26.Size = New System.Drawing.Size(341, 6)
        '
        'mnuReportsSalesSummary
        '
        Me.mnuReportsSalesSummary.Name = "mnuReportsSalesSummary"
        Me.mnuReportsSalesSummary.Size = New System.Drawing.Size(344, 22)
        Me.mnuReportsSalesSummary.Text = "Print Sales Su&mmary by Customer and Invoice Date"
        '
        'mnuReportsOutStandingbyCust
        '
        Me.mnuReportsOutStandingbyCust.Name = "mnuReportsOutStandingbyCust"
        Me.mnuReportsOutStandingbyCust.Size = New System.Drawing.Size(344, 22)
        Me.mnuReportsOutStandingbyCust.Text = "Print O&utstanding Invoice List by Customer"
        '
        'ToolStripSeparator43
        '
        Me.ToolStripSeparator43.Name = "ToolStripSeparator43"
        Me.ToolStripSeparator43.Size = New System.Drawing.Size(341, 6)
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(270, 23)
        Me.ToolStripTextBox1.Text = "Next 6 Items - for Accounting"
        '
        'mnuReportsAgedAr
        '
        Me.mnuReportsAgedAr.Name = "mnuReportsAgedAr"
        Me.mnuReportsAgedAr.Size = New System.Drawing.Size(344, 22)
        Me.mnuReportsAgedAr.Text = "Print A/R &Aging List"
        '
        'mnuReportsBadDebt
        '
        Me.mnuReportsBadDebt.Name = "mnuReportsBadDebt"
        Me.mnuReportsBadDebt.Size = New System.Drawing.Size(344, 22)
        Me.mnuReportsBadDebt.Text = "Print Bad De&bt List"
        '
        'mnuReportsPostingSummary
        '
        Me.mnuReportsPostingSummary.Name = "mnuReportsPostingSummary"
        Me.mnuReportsPostingSummary.Size = New System.Drawing.Size(344, 22)
        Me.mnuReportsPostingSummary.Text = "Postings Summary Totals by Transacti&on Date"
        '
        'mnuReportsPostingDetail
        '
        Me.mnuReportsPostingDetail.Name = "mnuReportsPostingDetail"
        Me.mnuReportsPostingDetail.Size = New System.Drawing.Size(344, 22)
        Me.mnuReportsPostingDetail.Text = "Print Tra&nsaction List by Transaction Date"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(341, 6)
        '
        'mnuReportsRecieptsList
        '
        Me.mnuReportsRecieptsList.Name = "mnuReportsRecieptsList"
        Me.mnuReportsRecieptsList.Size = New System.Drawing.Size(344, 22)
        Me.mnuReportsRecieptsList.Text = "Print &Reciepts List (Detail)"
        '
        'mnuReportsReceiptsSummary
        '
        Me.mnuReportsReceiptsSummary.Name = "mnuReportsReceiptsSummary"
        Me.mnuReportsReceiptsSummary.Size = New System.Drawing.Size(344, 22)
        Me.mnuReportsReceiptsSummary.Text = "Print Receipts Sum&mary List"
        '
        'ToolStripSeparator44
        '
        Me.ToolStripSeparator44.Name = "ToolStripSeparator44"
        Me.ToolStripSeparator44.Size = New System.Drawing.Size(341, 6)
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(341, 6)
        '
        'mnuReportsSalesbySalesman
        '
        Me.mnuReportsSalesbySalesman.Name = "mnuReportsSalesbySalesman"
        Me.mnuReportsSalesbySalesman.Size = New System.Drawing.Size(344, 22)
        Me.mnuReportsSalesbySalesman.Text = "Print Sales by Sa&lesman"
        '
        'ToolStripSeparator41
        '
        Me.ToolStripSeparator41.Name = "ToolStripSeparator41"
        Me.ToolStripSeparator41.Size = New System.Drawing.Size(341, 6)
        '
        'mnuReportsBookingList
        '
        Me.mnuReportsBookingList.Name = "mnuReportsBookingList"
        Me.mnuReportsBookingList.Size = New System.Drawing.Size(344, 22)
        Me.mnuReportsBookingList.Text = "Print &Booking List"
        '
        'mnuReportsBookingDetailList
        '
        Me.mnuReportsBookingDetailList.Name = "mnuReportsBookingDetailList"
        Me.mnuReportsBookingDetailList.Size = New System.Drawing.Size(344, 22)
        Me.mnuReportsBookingDetailList.Text = "Print Boo&king Detail List"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(341, 6)
        '
        'mnuReportsTablesList
        '
        Me.mnuReportsTablesList.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReportsTableCustomer, Me.mnuReportsTableDriver, Me.mnuReportsTableTruck, Me.mnuReportsTableTrailer, Me.mnuReportsTableOtherEq, Me.mnuReportsTableSalesman})
        Me.mnuReportsTablesList.Name = "mnuReportsTablesList"
        Me.mnuReportsTablesList.Size = New System.Drawing.Size(344, 22)
        Me.mnuReportsTablesList.Text = "Ta&ble List"
        '
        'mnuReportsTableCustomer
        '
        Me.mnuReportsTableCustomer.Name = "mnuReportsTableCustomer"
        Me.mnuReportsTableCustomer.Size = New System.Drawing.Size(214, 22)
        Me.mnuReportsTableCustomer.Text = "Print Customer &List"
        '
        'mnuReportsTableDriver
        '
        Me.mnuReportsTableDriver.Name = "mnuReportsTableDriver"
        Me.mnuReportsTableDriver.Size = New System.Drawing.Size(214, 22)
        Me.mnuReportsTableDriver.Text = "Print &Driver  List"
        '
        'mnuReportsTableTruck
        '
        Me.mnuReportsTableTruck.Name = "mnuReportsTableTruck"
        Me.mnuReportsTableTruck.Size = New System.Drawing.Size(214, 22)
        Me.mnuReportsTableTruck.Text = "Print &Truck (Unit) List"
        '
        'mnuReportsTableTrailer
        '
        Me.mnuReportsTableTrailer.Name = "mnuReportsTableTrailer"
        Me.mnuReportsTableTrailer.Size = New System.Drawing.Size(214, 22)
        Me.mnuReportsTableTrailer.Text = "Print T&railer List"
        '
        'mnuReportsTableOtherEq
        '
        Me.mnuReportsTableOtherEq.Name = "mnuReportsTableOtherEq"
        Me.mnuReportsTableOtherEq.Size = New System.Drawing.Size(214, 22)
        Me.mnuReportsTableOtherEq.Text = "Print &Other Equipment List"
        '
        'mnuReportsTableSalesman
        '
        Me.mnuReportsTableSalesman.Name = "mnuReportsTableSalesman"
        Me.mnuReportsTableSalesman.Size = New System.Drawing.Size(214, 22)
        Me.mnuReportsTableSalesman.Text = "Print &Salesman List"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(341, 6)
        '
        'mnuReportsDriver
        '
        Me.mnuReportsDriver.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReportsDriverPhoneList, Me.ToolStripSeparator33, Me.mnuReportsDriverLicenceExpiry, Me.mnuReportsDriverNationalAbs, Me.mnuReportsDriverPublicAbstract, Me.mnuReportsDriverTDGExpiry, Me.ToolStripSeparator10, Me.mnuReportsDriverStartDate})
        Me.mnuReportsDriver.Name = "mnuReportsDriver"
        Me.mnuReportsDriver.Size = New System.Drawing.Size(344, 22)
        Me.mnuReportsDriver.Text = "&Driver Reports"
        '
        'mnuReportsDriverPhoneList
        '
        Me.mnuReportsDriverPhoneList.Name = "mnuReportsDriverPhoneList"
        Me.mnuReportsDriverPhoneList.Size = New System.Drawing.Size(283, 22)
        Me.mnuReportsDriverPhoneList.Text = "Print Driver &Cellular Number List"
        '
        'ToolStripSeparator33
        '
        Me.ToolStripSeparator33.Name = "ToolStripSeparator33"
        Me.ToolStripSeparator33.Size = New System.Drawing.Size(280, 6)
        '
        'mnuReportsDriverLicenceExpiry
        '
        Me.mnuReportsDriverLicenceExpiry.Name = "mnuReportsDriverLicenceExpiry"
        Me.mnuReportsDriverLicenceExpiry.Size = New System.Drawing.Size(283, 22)
        Me.mnuReportsDriverLicenceExpiry.Text = "Print Driver &Licence Expiry List"
        '
        'mnuReportsDriverNationalAbs
        '
        Me.mnuReportsDriverNationalAbs.Name = "mnuReportsDriverNationalAbs"
        Me.mnuReportsDriverNationalAbs.Size = New System.Drawing.Size(283, 22)
        Me.mnuReportsDriverNationalAbs.Text = "Print Driver &National Abstract Expiry List"
        '
        'mnuReportsDriverPublicAbstract
        '
        Me.mnuReportsDriverPublicAbstract.Name = "mnuReportsDriverPublicAbstract"
        Me.mnuReportsDriverPublicAbstract.Size = New System.Drawing.Size(283, 22)
        Me.mnuReportsDriverPublicAbstract.Text = "Print Driver &Public Abstract Expiry List"
        '
        'mnuReportsDriverTDGExpiry
        '
        Me.mnuReportsDriverTDGExpiry.Name = "mnuReportsDriverTDGExpiry"
        Me.mnuReportsDriverTDGExpiry.Size = New System.Drawing.Size(283, 22)
        Me.mnuReportsDriverTDGExpiry.Text = "Print Driver &TDG Abstract Expiry List"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(280, 6)
        '
        'mnuReportsDriverStartDate
        '
        Me.mnuReportsDriverStartDate.Name = "mnuReportsDriverStartDate"
        Me.mnuReportsDriverStartDate.Size = New System.Drawing.Size(283, 22)
        Me.mnuReportsDriverStartDate.Text = "Print Driver List by &Start Date Range"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(341, 6)
        '
        'mnuReportsTruck
        '
        Me.mnuReportsTruck.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReportsTruckSummaryList, Me.mnuReportsTruckInsuranceExpiry, Me.mnuReportsTruckSafetyExpiry, Me.ToolStripSeparator25, Me.mnuReportsTruckMaintenance})
        Me.mnuReportsTruck.Name = "mnuReportsTruck"
        Me.mnuReportsTruck.Size = New System.Drawing.Size(344, 22)
        Me.mnuReportsTruck.Text = "&Truck (Unit) Reports"
        '
        'mnuReportsTruckSummaryList
        '
        Me.mnuReportsTruckSummaryList.Name = "mnuReportsTruckSummaryList"
        Me.mnuReportsTruckSummaryList.Size = New System.Drawing.Size(241, 22)
        Me.mnuReportsTruckSummaryList.Text = "Print Truck Summary &List"
        '
        'mnuReportsTruckInsuranceExpiry
        '
        Me.mnuReportsTruckInsuranceExpiry.Name = "mnuReportsTruckInsuranceExpiry"
        Me.mnuReportsTruckInsuranceExpiry.Size = New System.Drawing.Size(241, 22)
        Me.mnuReportsTruckInsuranceExpiry.Text = "Print Truck Insurance &Expiry List"
        '
        'mnuReportsTruckSafetyExpiry
        '
        Me.mnuReportsTruckSafetyExpiry.Name = "mnuReportsTruckSafetyExpiry"
        Me.mnuReportsTruckSafetyExpiry.Size = New System.Drawing.Size(241, 22)
        Me.mnuReportsTruckSafetyExpiry.Text = "Print Truck &Safety Expiry List"
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        Me.ToolStripSeparator25.Size = New System.Drawing.Size(238, 6)
        '
        'mnuReportsTruckMaintenance
        '
        Me.mnuReportsTruckMaintenance.Name = "mnuReportsTruckMaintenance"
        Me.mnuReportsTruckMaintenance.Size = New System.Drawing.Size(241, 22)
        Me.mnuReportsTruckMaintenance.Text = "Print Truck &Maintenance Report"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(341, 6)
        '
        'mnuReportsTrailer
        '
        Me.mnuReportsTrailer.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReportsTrailerSummaryList, Me.mnuReportsTrailerInsExp, Me.mnuReportsTrailerSafetyExp, Me.ToolStripSeparator35, Me.mnuReportsTrailerMaintenanceList})
        Me.mnuReportsTrailer.Name = "mnuReportsTrailer"
        Me.mnuReportsTrailer.Size = New System.Drawing.Size(344, 22)
        Me.mnuReportsTrailer.Text = "Trailer &Reports"
        '
        'mnuReportsTrailerSummaryList
        '
        Me.mnuReportsTrailerSummaryList.Name = "mnuReportsTrailerSummaryList"
        Me.mnuReportsTrailerSummaryList.Size = New System.Drawing.Size(244, 22)
        Me.mnuReportsTrailerSummaryList.Text = "Print Trailer &Summary List"
        '
        'mnuReportsTrailerInsExp
        '
        Me.mnuReportsTrailerInsExp.Name = "mnuReportsTrailerInsExp"
        Me.mnuReportsTrailerInsExp.Size = New System.Drawing.Size(244, 22)
        Me.mnuReportsTrailerInsExp.Text = "Print Trailer &Insurance Expiry List"
        '
        'mnuReportsTrailerSafetyExp
        '
        Me.mnuReportsTrailerSafetyExp.Name = "mnuReportsTrailerSafetyExp"
        Me.mnuReportsTrailerSafetyExp.Size = New System.Drawing.Size(244, 22)
        Me.mnuReportsTrailerSafetyExp.Text = "Print Trailer Sa&fety Expiry List"
        '
        'ToolStripSeparator35
        '
        Me.ToolStripSeparator35.Name = "ToolStripSeparator35"
        Me.ToolStripSeparator35.Size = New System.Drawing.Size(241, 6)
        '
        'mnuReportsTrailerMaintenanceList
        '
        Me.mnuReportsTrailerMaintenanceList.Name = "mnuReportsTrailerMaintenanceList"
        Me.mnuReportsTrailerMaintenanceList.Size = New System.Drawing.Size(244, 22)
        Me.mnuReportsTrailerMaintenanceList.Text = "Print Trailer &Maintenance Report"
        '
        'ToolStripSeparator34
        '
        Me.ToolStripSeparator34.Name = "ToolStripSeparator34"
        Me.ToolStripSeparator34.Size = New System.Drawing.Size(341, 6)
        '
        'mnuReportsOE
        '
        Me.mnuReportsOE.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReportsOESummaryList, Me.mnuReportsOESafetyExp, Me.ToolStripSeparator37, Me.mnuReportsOEMaintenanceList})
        Me.mnuReportsOE.Name = "mnuReportsOE"
        Me.mnuReportsOE.Size = New System.Drawing.Size(344, 22)
        Me.mnuReportsOE.Text = "Other E&quipment"
        '
        'mnuReportsOESummaryList
        '
        Me.mnuReportsOESummaryList.Name = "mnuReportsOESummaryList"
        Me.mnuReportsOESummaryList.Size = New System.Drawing.Size(303, 22)
        Me.mnuReportsOESummaryList.Text = "Print Other Equipment Summary &List"
        '
        'mnuReportsOESafetyExp
        '
        Me.mnuReportsOESafetyExp.Name = "mnuReportsOESafetyExp"
        Me.mnuReportsOESafetyExp.Size = New System.Drawing.Size(303, 22)
        Me.mnuReportsOESafetyExp.Text = "Print Other Equipment &Safety Expiry List"
        '
        'ToolStripSeparator37
        '
        Me.ToolStripSeparator37.Name = "ToolStripSeparator37"
        Me.ToolStripSeparator37.Size = New System.Drawing.Size(300, 6)
        '
        'mnuReportsOEMaintenanceList
        '
        Me.mnuReportsOEMaintenanceList.Name = "mnuReportsOEMaintenanceList"
        Me.mnuReportsOEMaintenanceList.Size = New System.Drawing.Size(303, 22)
        Me.mnuReportsOEMaintenanceList.Text = "Print Other Equipment &Maintenance Report"
        '
        'ToolStripSeparator36
        '
        Me.ToolStripSeparator36.Name = "ToolStripSeparator36"
        Me.ToolStripSeparator36.Size = New System.Drawing.Size(341, 6)
        '
        'mnuReportsMisc
        '
        Me.mnuReportsMisc.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReportsMiscLetterHead, Me.mnuReportsMiscFaxCover})
        Me.mnuReportsMisc.Name = "mnuReportsMisc"
        Me.mnuReportsMisc.Size = New System.Drawing.Size(344, 22)
        Me.mnuReportsMisc.Text = "&Miscellaneous"
        '
        'mnuReportsMiscLetterHead
        '
        Me.mnuReportsMiscLetterHead.Name = "mnuReportsMiscLetterHead"
        Me.mnuReportsMiscLetterHead.Size = New System.Drawing.Size(185, 22)
        Me.mnuReportsMiscLetterHead.Text = "Print &Letterhead"
        '
        'mnuReportsMiscFaxCover
        '
        Me.mnuReportsMiscFaxCover.Name = "mnuReportsMiscFaxCover"
        Me.mnuReportsMiscFaxCover.Size = New System.Drawing.Size(185, 22)
        Me.mnuReportsMiscFaxCover.Text = "Print &Fax Cover Sheet"
        '
        'mnuGlobal
        '
        Me.mnuGlobal.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGlobalCustCodeChange, Me.mnuGlobalChangeVendor, Me.ToolStripSeparator16, Me.mnuGlobalCustCodeMerge, Me.ToolStripSeparator38, Me.mnuGlobalChangeDriver, Me.mnuGlobalChangeTruckUnitNo, Me.mnuGlobalChangeTrailerUnitNo})
        Me.mnuGlobal.Name = "mnuGlobal"
        Me.mnuGlobal.Size = New System.Drawing.Size(53, 20)
        Me.mnuGlobal.Text = "&Global"
        '
        'mnuGlobalCustCodeChange
        '
        Me.mnuGlobalCustCodeChange.Name = "mnuGlobalCustCodeChange"
        Me.mnuGlobalCustCodeChange.Size = New System.Drawing.Size(222, 22)
        Me.mnuGlobalCustCodeChange.Text = "Change &Customer Code"
        '
        'mnuGlobalChangeVendor
        '
        Me.mnuGlobalChangeVendor.Name = "mnuGlobalChangeVendor"
        Me.mnuGlobalChangeVendor.Size = New System.Drawing.Size(222, 22)
        Me.mnuGlobalChangeVendor.Text = "Change &Vendor Code"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(219, 6)
        '
        'mnuGlobalCustCodeMerge
        '
        Me.mnuGlobalCustCodeMerge.Name = "mnuGlobalCustCodeMerge"
        Me.mnuGlobalCustCodeMerge.Size = New System.Drawing.Size(222, 22)
        Me.mnuGlobalCustCodeMerge.Text = "Merge Cu&stomer Code"
        '
        'ToolStripSeparator38
        '
        Me.ToolStripSeparator38.Name = "ToolStripSeparator38"
        Me.ToolStripSeparator38.Size = New System.Drawing.Size(219, 6)
        '
        'mnuGlobalChangeDriver
        '
        Me.mnuGlobalChangeDriver.Name = "mnuGlobalChangeDriver"
        Me.mnuGlobalChangeDriver.Size = New System.Drawing.Size(222, 22)
        Me.mnuGlobalChangeDriver.Text = "Change Driver &ID"
        '
        'mnuGlobalChangeTruckUnitNo
        '
        Me.mnuGlobalChangeTruckUnitNo.Name = "mnuGlobalChangeTruckUnitNo"
        Me.mnuGlobalChangeTruckUnitNo.Size = New System.Drawing.Size(222, 22)
        Me.mnuGlobalChangeTruckUnitNo.Text = "Change &Truck Unit Number"
        '
        'mnuGlobalChangeTrailerUnitNo
        '
        Me.mnuGlobalChangeTrailerUnitNo.Name = "mnuGlobalChangeTrailerUnitNo"
        Me.mnuGlobalChangeTrailerUnitNo.Size = New System.Drawing.Size(222, 22)
        Me.mnuGlobalChangeTrailerUnitNo.Text = "Change Trai&ler Unit Number"
        '
        'mnuSystem
        '
        Me.mnuSystem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSystemUser, Me.mnuSystemChangePassword, Me.ToolStripSeparator17, Me.mnuSystemSysDefaults, Me.mnuSystemSalesTax, Me.mnuSystemEmailDef, Me.mnuSystemPostingPeriod, Me.ToolStripSeparator18, Me.mnuSystemLogo, Me.mnySystemChequeLayout, Me.ToolStripSeparator19, Me.mnuSystemGridLayout, Me.ToolStripSeparator20, Me.mnuSystemLicense, Me.mnuSystemDataIntegrity, Me.ToolStripSeparator40, Me.mnuSystemHelp, Me.mnuSystemTeamViewer, Me.mnuSystemAbout, Me.mnuSystemInvDet, Me.mnuSystemImpCust})
        Me.mnuSystem.Name = "mnuSystem"
        Me.mnuSystem.Size = New System.Drawing.Size(57, 20)
        Me.mnuSystem.Text = "&System"
        '
        'mnuSystemUser
        '
        Me.mnuSystemUser.Name = "mnuSystemUser"
        Me.mnuSystemUser.Size = New System.Drawing.Size(374, 22)
        Me.mnuSystemUser.Text = "&User Maintenance"
        '
        'mnuSystemChangePassword
        '
        Me.mnuSystemChangePassword.Name = "mnuSystemChangePassword"
        Me.mnuSystemChangePassword.Size = New System.Drawing.Size(374, 22)
        Me.mnuSystemChangePassword.Text = "Change &Password"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(371, 6)
        '
        'mnuSystemSysDefaults
        '
        Me.mnuSystemSysDefaults.Name = "mnuSystemSysDefaults"
        Me.mnuSystemSysDefaults.Size = New System.Drawing.Size(374, 22)
        Me.mnuSystemSysDefaults.Text = "&Company and Invoice Defaults"
        '
        'mnuSystemSalesTax
        '
        Me.mnuSystemSalesTax.Name = "mnuSystemSalesTax"
        Me.mnuSystemSalesTax.Size = New System.Drawing.Size(374, 22)
        Me.mnuSystemSalesTax.Text = "Sales &Tax Defaults"
        '
        'mnuSystemEmailDef
        '
        Me.mnuSystemEmailDef.Name = "mnuSystemEmailDef"
        Me.mnuSystemEmailDef.Size = New System.Drawing.Size(374, 22)
        Me.mnuSystemEmailDef.Text = "Set E-&Mail Defaults"
        '
        'mnuSystemPostingPeriod
        '
        Me.mnuSystemPostingPeriod.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuSystemPostingPeriod.Name = "mnuSystemPostingPeriod"
        Me.mnuSystemPostingPeriod.Size = New System.Drawing.Size(374, 22)
        Me.mnuSystemPostingPeriod.Text = "Set Transactions Posting Per&iod"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(371, 6)
        '
        'mnuSystemLogo
        '
        Me.mnuSystemLogo.Name = "mnuSystemLogo"
        Me.mnuSystemLogo.Size = New System.Drawing.Size(374, 22)
        Me.mnuSystemLogo.Text = "Select &Logo File"
        '
        'mnySystemChequeLayout
        '
        Me.mnySystemChequeLayout.Name = "mnySystemChequeLayout"
        Me.mnySystemChequeLayout.Size = New System.Drawing.Size(374, 22)
        Me.mnySystemChequeLayout.Text = "Che&que Layout Designer"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(371, 6)
        '
        'mnuSystemGridLayout
        '
        Me.mnuSystemGridLayout.Name = "mnuSystemGridLayout"
        Me.mnuSystemGridLayout.Size = New System.Drawing.Size(374, 22)
        Me.mnuSystemGridLayout.Text = "Reset all Grid Layout to Defa&ult Settings"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(371, 6)
        '
        'mnuSystemLicense
        '
        Me.mnuSystemLicense.Name = "mnuSystemLicense"
        Me.mnuSystemLicense.Size = New System.Drawing.Size(374, 22)
        Me.mnuSystemLicense.Text = "License Key Co&de"
        '
        'mnuSystemDataIntegrity
        '
        Me.mnuSystemDataIntegrity.Name = "mnuSystemDataIntegrity"
        Me.mnuSystemDataIntegrity.Size = New System.Drawing.Size(374, 22)
        Me.mnuSystemDataIntegrity.Text = "Data &Integrity"
        '
        'ToolStripSeparator40
        '
        Me.ToolStripSeparator40.Name = "ToolStripSeparator40"
        Me.ToolStripSeparator40.Size = New System.Drawing.Size(371, 6)
        '
        'mnuSystemHelp
        '
        Me.mnuSystemHelp.Name = "mnuSystemHelp"
        Me.mnuSystemHelp.Size = New System.Drawing.Size(374, 22)
        Me.mnuSystemHelp.Text = "&Help"
        '
        'mnuSystemTeamViewer
        '
        Me.mnuSystemTeamViewer.Name = "mnuSystemTeamViewer"
        Me.mnuSystemTeamViewer.Size = New System.Drawing.Size(374, 22)
        Me.mnuSystemTeamViewer.Text = "&Remote Support"
        '
        'mnuSystemAbout
        '
        Me.mnuSystemAbout.Name = "mnuSystemAbout"
        Me.mnuSystemAbout.Size = New System.Drawing.Size(374, 22)
        Me.mnuSystemAbout.Text = "&About LIMS (Logistics Information Management System)"
        '
        'mnuSystemInvDet
        '
        Me.mnuSystemInvDet.Name = "mnuSystemInvDet"
        Me.mnuSystemInvDet.Size = New System.Drawing.Size(374, 22)
        Me.mnuSystemInvDet.Text = "&Update Invoice Detail"
        '
        'mnuSystemImpCust
        '
        Me.mnuSystemImpCust.Name = "mnuSystemImpCust"
        Me.mnuSystemImpCust.Size = New System.Drawing.Size(374, 22)
        Me.mnuSystemImpCust.Text = "Import Customer Data"
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "AR.chm"
        '
        'C1SLight
        '
        Me.C1SLight.SetAutoResize(Me, True)
        '
        'FrmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1250, 762)
        Me.Controls.Add(Me.TSMenu)
        Me.Controls.Add(Me.MSMainMenu)
        Me.Controls.Add(Me.StatBar)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me, "AR_Form_FrmMain.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmMain"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LIMS - Logistics Management Information System"
        CType(Me.StatBarPan1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatBarPan2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatBarPan3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TSMenu.ResumeLayout(False)
        Me.TSMenu.PerformLayout()
        Me.MSMainMenu.ResumeLayout(False)
        Me.MSMainMenu.PerformLayout()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
