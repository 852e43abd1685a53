Partial Class ReIndex
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReIndex))
        Me.ChkInvoice = New System.Windows.Forms.CheckBox()
        Me.txtInvoiceDate = New System.Windows.Forms.TextBox()
        Me.txtInvoiceUser = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ChkDriver = New System.Windows.Forms.CheckBox()
        Me.chkCustomer = New System.Windows.Forms.CheckBox()
        Me.ChkTruck = New System.Windows.Forms.CheckBox()
        Me.ChkTrailer = New System.Windows.Forms.CheckBox()
        Me.ChkTrMaint = New System.Windows.Forms.CheckBox()
        Me.ChkEqMaint = New System.Windows.Forms.CheckBox()
        Me.ChkOtherEq = New System.Windows.Forms.CheckBox()
        Me.ChkOtherMaint = New System.Windows.Forms.CheckBox()
        Me.ChkSalesMan = New System.Windows.Forms.CheckBox()
        Me.ChkCash = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.ChkInvDet = New System.Windows.Forms.CheckBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.ChkTrans = New System.Windows.Forms.CheckBox()
        Me.TxtTransDate = New System.Windows.Forms.TextBox()
        Me.txtTransUser = New System.Windows.Forms.TextBox()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.ChkOffSet = New System.Windows.Forms.CheckBox()
        Me.ChkPaytype = New System.Windows.Forms.CheckBox()
        Me.ChkPassWd = New System.Windows.Forms.CheckBox()
        Me.txtDriverUser = New System.Windows.Forms.TextBox()
        Me.txtCustomerUser = New System.Windows.Forms.TextBox()
        Me.txtTruckUser = New System.Windows.Forms.TextBox()
        Me.txtTrailerUser = New System.Windows.Forms.TextBox()
        Me.txtTrMaintUser = New System.Windows.Forms.TextBox()
        Me.txtEqMaintUser = New System.Windows.Forms.TextBox()
        Me.txtOtherEqUser = New System.Windows.Forms.TextBox()
        Me.txtOtherMaintUser = New System.Windows.Forms.TextBox()
        Me.txtSalesManUser = New System.Windows.Forms.TextBox()
        Me.txtInvDetUser = New System.Windows.Forms.TextBox()
        Me.txtCashUser = New System.Windows.Forms.TextBox()
        Me.txtOffSetUser = New System.Windows.Forms.TextBox()
        Me.txtPayTypeUser = New System.Windows.Forms.TextBox()
        Me.TxtPasswdUser = New System.Windows.Forms.TextBox()
        Me.TxtDriverDate = New System.Windows.Forms.TextBox()
        Me.txtCustomerDate = New System.Windows.Forms.TextBox()
        Me.txtTruckDate = New System.Windows.Forms.TextBox()
        Me.txtTrailerDate = New System.Windows.Forms.TextBox()
        Me.txtTrMaintDate = New System.Windows.Forms.TextBox()
        Me.txtEqMaintDate = New System.Windows.Forms.TextBox()
        Me.txtOtherEqDate = New System.Windows.Forms.TextBox()
        Me.txtOtherMaintDate = New System.Windows.Forms.TextBox()
        Me.txtSalesManDate = New System.Windows.Forms.TextBox()
        Me.txtInvDetDate = New System.Windows.Forms.TextBox()
        Me.txtCashDate = New System.Windows.Forms.TextBox()
        Me.txtOffSetDate = New System.Windows.Forms.TextBox()
        Me.txtPayTypeDate = New System.Windows.Forms.TextBox()
        Me.txtPassWdDate = New System.Windows.Forms.TextBox()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.btnIndex = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.PBar = New System.Windows.Forms.ProgressBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ChkMtype = New System.Windows.Forms.CheckBox()
        Me.txtMTypeDate = New System.Windows.Forms.TextBox()
        Me.txtMTypeUser = New System.Windows.Forms.TextBox()
        Me.ChkOwner = New System.Windows.Forms.CheckBox()
        Me.txtOwnerDate = New System.Windows.Forms.TextBox()
        Me.txtOwnerUser = New System.Windows.Forms.TextBox()
        Me.ChkJobNo = New System.Windows.Forms.CheckBox()
        Me.txtJobNoDate = New System.Windows.Forms.TextBox()
        Me.txtJobNoUser = New System.Windows.Forms.TextBox()
        Me.ChkTerminal = New System.Windows.Forms.CheckBox()
        Me.txtTerminalDate = New System.Windows.Forms.TextBox()
        Me.txtTerminalUser = New System.Windows.Forms.TextBox()
        Me.ChkDrPay = New System.Windows.Forms.CheckBox()
        Me.txtDrPayDate = New System.Windows.Forms.TextBox()
        Me.txtDrPayUser = New System.Windows.Forms.TextBox()
        Me.ChkPayable = New System.Windows.Forms.CheckBox()
        Me.ChkVendor = New System.Windows.Forms.CheckBox()
        Me.txtPayableDate = New System.Windows.Forms.TextBox()
        Me.txtVendorDate = New System.Windows.Forms.TextBox()
        Me.txtPayableUser = New System.Windows.Forms.TextBox()
        Me.txtVendorUser = New System.Windows.Forms.TextBox()
        Me.C1SizerL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.ChkBooking = New System.Windows.Forms.CheckBox()
        Me.txtBookingDate = New System.Windows.Forms.TextBox()
        Me.txtBookingUser = New System.Windows.Forms.TextBox()
        Me.SyraLioHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.C1SizerL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'ChkInvoice
        Me.ChkInvoice.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkInvoice.Checked = True
        Me.ChkInvoice.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkInvoice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkInvoice, "AR_Form_ReIndex.htm#ReIndex_ChkInvoice")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkInvoice, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkInvoice.Location = New System.Drawing.Point(8, 24)
        Me.ChkInvoice.Name = "ChkInvoice"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkInvoice, True)
        Me.ChkInvoice.Size = New System.Drawing.Size(176, 22)
        Me.ChkInvoice.TabIndex = 0
        Me.ChkInvoice.Text = "Invoice Header File"
        Me.ChkInvoice.UseVisualStyleBackColor = False
        'txtInvoiceDate
        Me.txtInvoiceDate.BackColor = System.Drawing.Color.White
        Me.txtInvoiceDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtInvoiceDate, "AR_Form_ReIndex.htm#ReIndex_txtInvoiceDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtInvoiceDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtInvoiceDate.Location = New System.Drawing.Point(208, 24)
        Me.txtInvoiceDate.Name = "txtInvoiceDate"
        Me.txtInvoiceDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtInvoiceDate, True)
        Me.txtInvoiceDate.Size = New System.Drawing.Size(120, 22)
        Me.txtInvoiceDate.TabIndex = 1
        'txtInvoiceUser
        Me.txtInvoiceUser.BackColor = System.Drawing.Color.White
        Me.txtInvoiceUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtInvoiceUser, "AR_Form_ReIndex.htm#ReIndex_txtInvoiceUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtInvoiceUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtInvoiceUser.Location = New System.Drawing.Point(352, 24)
        Me.txtInvoiceUser.Name = "txtInvoiceUser"
        Me.txtInvoiceUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtInvoiceUser, True)
        Me.txtInvoiceUser.Size = New System.Drawing.Size(112, 22)
        Me.txtInvoiceUser.TabIndex = 2
        'GroupBox2
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox2, "AR_Form_ReIndex.htm#ReIndex_GroupBox2")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox2, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 48)
        Me.GroupBox2.Name = "GroupBox2"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox2, True)
        Me.GroupBox2.Size = New System.Drawing.Size(952, 8)
        Me.GroupBox2.TabIndex = 68
        Me.GroupBox2.TabStop = False
        'GroupBox1
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox1, "AR_Form_ReIndex.htm#ReIndex_GroupBox1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(952, 8)
        Me.GroupBox1.TabIndex = 69
        Me.GroupBox1.TabStop = False
        'ChkDriver
        Me.ChkDriver.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkDriver.Checked = True
        Me.ChkDriver.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkDriver.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkDriver, "AR_Form_ReIndex.htm#ReIndex_ChkDriver")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkDriver, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkDriver.Location = New System.Drawing.Point(8, 64)
        Me.ChkDriver.Name = "ChkDriver"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkDriver, True)
        Me.ChkDriver.Size = New System.Drawing.Size(176, 22)
        Me.ChkDriver.TabIndex = 1
        Me.ChkDriver.Text = "Driver File"
        Me.ChkDriver.UseVisualStyleBackColor = False
        'chkCustomer
        Me.chkCustomer.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chkCustomer.Checked = True
        Me.chkCustomer.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCustomer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.chkCustomer, "AR_Form_ReIndex.htm#ReIndex_chkCustomer")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.chkCustomer, System.Windows.Forms.HelpNavigator.Topic)
        Me.chkCustomer.Location = New System.Drawing.Point(8, 104)
        Me.chkCustomer.Name = "chkCustomer"
        Me.SyraLioHelpProvider.SetShowHelp(Me.chkCustomer, True)
        Me.chkCustomer.Size = New System.Drawing.Size(176, 22)
        Me.chkCustomer.TabIndex = 2
        Me.chkCustomer.Text = "Customer File"
        Me.chkCustomer.UseVisualStyleBackColor = False
        'ChkTruck
        Me.ChkTruck.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkTruck.Checked = True
        Me.ChkTruck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkTruck.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkTruck, "AR_Form_ReIndex.htm#ReIndex_ChkTruck")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkTruck, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkTruck.Location = New System.Drawing.Point(8, 144)
        Me.ChkTruck.Name = "ChkTruck"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkTruck, True)
        Me.ChkTruck.Size = New System.Drawing.Size(176, 22)
        Me.ChkTruck.TabIndex = 3
        Me.ChkTruck.Text = "Truck (Unit) File"
        Me.ChkTruck.UseVisualStyleBackColor = False
        'ChkTrailer
        Me.ChkTrailer.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkTrailer.Checked = True
        Me.ChkTrailer.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkTrailer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkTrailer, "AR_Form_ReIndex.htm#ReIndex_ChkTrailer")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkTrailer, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkTrailer.Location = New System.Drawing.Point(8, 184)
        Me.ChkTrailer.Name = "ChkTrailer"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkTrailer, True)
        Me.ChkTrailer.Size = New System.Drawing.Size(176, 22)
        Me.ChkTrailer.TabIndex = 4
        Me.ChkTrailer.Text = "Trailer File"
        Me.ChkTrailer.UseVisualStyleBackColor = False
        'ChkTrMaint
        Me.ChkTrMaint.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkTrMaint.Checked = True
        Me.ChkTrMaint.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkTrMaint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkTrMaint, "AR_Form_ReIndex.htm#ReIndex_ChkTrMaint")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkTrMaint, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkTrMaint.Location = New System.Drawing.Point(8, 224)
        Me.ChkTrMaint.Name = "ChkTrMaint"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkTrMaint, True)
        Me.ChkTrMaint.Size = New System.Drawing.Size(176, 22)
        Me.ChkTrMaint.TabIndex = 5
        Me.ChkTrMaint.Text = "Truck Maintenance File"
        Me.ChkTrMaint.UseVisualStyleBackColor = False
        'ChkEqMaint
        Me.ChkEqMaint.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkEqMaint.Checked = True
        Me.ChkEqMaint.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkEqMaint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkEqMaint, "AR_Form_ReIndex.htm#ReIndex_ChkEqMaint")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkEqMaint, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkEqMaint.Location = New System.Drawing.Point(8, 264)
        Me.ChkEqMaint.Name = "ChkEqMaint"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkEqMaint, True)
        Me.ChkEqMaint.Size = New System.Drawing.Size(176, 22)
        Me.ChkEqMaint.TabIndex = 6
        Me.ChkEqMaint.Text = "Trailer Maintenance File"
        Me.ChkEqMaint.UseVisualStyleBackColor = False
        'ChkOtherEq
        Me.ChkOtherEq.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkOtherEq.Checked = True
        Me.ChkOtherEq.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkOtherEq.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkOtherEq, "AR_Form_ReIndex.htm#ReIndex_ChkOtherEq")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkOtherEq, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkOtherEq.Location = New System.Drawing.Point(8, 304)
        Me.ChkOtherEq.Name = "ChkOtherEq"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkOtherEq, True)
        Me.ChkOtherEq.Size = New System.Drawing.Size(176, 22)
        Me.ChkOtherEq.TabIndex = 7
        Me.ChkOtherEq.Text = "Other Equipment File"
        Me.ChkOtherEq.UseVisualStyleBackColor = False
        'ChkOtherMaint
        Me.ChkOtherMaint.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkOtherMaint.Checked = True
        Me.ChkOtherMaint.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkOtherMaint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkOtherMaint, "AR_Form_ReIndex.htm#ReIndex_ChkOtherMaint")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkOtherMaint, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkOtherMaint.Location = New System.Drawing.Point(8, 344)
        Me.ChkOtherMaint.Name = "ChkOtherMaint"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkOtherMaint, True)
        Me.ChkOtherMaint.Size = New System.Drawing.Size(176, 22)
        Me.ChkOtherMaint.TabIndex = 8
        Me.ChkOtherMaint.Text = "Other EQ. Maint. File"
        Me.ChkOtherMaint.UseVisualStyleBackColor = False
        'ChkSalesMan
        Me.ChkSalesMan.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkSalesMan.Checked = True
        Me.ChkSalesMan.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkSalesMan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkSalesMan, "AR_Form_ReIndex.htm#ReIndex_ChkSalesMan")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkSalesMan, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkSalesMan.Location = New System.Drawing.Point(8, 384)
        Me.ChkSalesMan.Name = "ChkSalesMan"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkSalesMan, True)
        Me.ChkSalesMan.Size = New System.Drawing.Size(176, 22)
        Me.ChkSalesMan.TabIndex = 9
        Me.ChkSalesMan.Text = "Salesman File"
        Me.ChkSalesMan.UseVisualStyleBackColor = False
        'ChkCash
        Me.ChkCash.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkCash.Checked = True
        Me.ChkCash.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkCash.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkCash, "AR_Form_ReIndex.htm#ReIndex_ChkCash")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkCash, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkCash.Location = New System.Drawing.Point(8, 464)
        Me.ChkCash.Name = "ChkCash"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkCash, True)
        Me.ChkCash.Size = New System.Drawing.Size(176, 22)
        Me.ChkCash.TabIndex = 11
        Me.ChkCash.Text = "A/R Trans Receipt File"
        Me.ChkCash.UseVisualStyleBackColor = False
        'GroupBox5
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox5, "AR_Form_ReIndex.htm#ReIndex_GroupBox5")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox5, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox5.Location = New System.Drawing.Point(0, 88)
        Me.GroupBox5.Name = "GroupBox5"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox5, True)
        Me.GroupBox5.Size = New System.Drawing.Size(952, 8)
        Me.GroupBox5.TabIndex = 82
        Me.GroupBox5.TabStop = False
        'GroupBox3
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox3, "AR_Form_ReIndex.htm#ReIndex_GroupBox3")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox3, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox3.Location = New System.Drawing.Point(0, 128)
        Me.GroupBox3.Name = "GroupBox3"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox3, True)
        Me.GroupBox3.Size = New System.Drawing.Size(952, 8)
        Me.GroupBox3.TabIndex = 83
        Me.GroupBox3.TabStop = False
        'GroupBox4
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox4, "AR_Form_ReIndex.htm#ReIndex_GroupBox4")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox4, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox4.Location = New System.Drawing.Point(0, 168)
        Me.GroupBox4.Name = "GroupBox4"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox4, True)
        Me.GroupBox4.Size = New System.Drawing.Size(952, 8)
        Me.GroupBox4.TabIndex = 84
        Me.GroupBox4.TabStop = False
        'GroupBox6
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox6, "AR_Form_ReIndex.htm#ReIndex_GroupBox6")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox6, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox6.Location = New System.Drawing.Point(0, 208)
        Me.GroupBox6.Name = "GroupBox6"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox6, True)
        Me.GroupBox6.Size = New System.Drawing.Size(952, 8)
        Me.GroupBox6.TabIndex = 85
        Me.GroupBox6.TabStop = False
        'GroupBox7
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox7, "AR_Form_ReIndex.htm#ReIndex_GroupBox7")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox7, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox7.Location = New System.Drawing.Point(0, 248)
        Me.GroupBox7.Name = "GroupBox7"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox7, True)
        Me.GroupBox7.Size = New System.Drawing.Size(952, 8)
        Me.GroupBox7.TabIndex = 86
        Me.GroupBox7.TabStop = False
        'GroupBox8
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox8, "AR_Form_ReIndex.htm#ReIndex_GroupBox8")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox8, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox8.Location = New System.Drawing.Point(0, 288)
        Me.GroupBox8.Name = "GroupBox8"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox8, True)
        Me.GroupBox8.Size = New System.Drawing.Size(952, 8)
        Me.GroupBox8.TabIndex = 87
        Me.GroupBox8.TabStop = False
        'GroupBox9
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox9, "AR_Form_ReIndex.htm#ReIndex_GroupBox9")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox9, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox9.Location = New System.Drawing.Point(0, 328)
        Me.GroupBox9.Name = "GroupBox9"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox9, True)
        Me.GroupBox9.Size = New System.Drawing.Size(952, 8)
        Me.GroupBox9.TabIndex = 88
        Me.GroupBox9.TabStop = False
        'GroupBox10
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox10, "AR_Form_ReIndex.htm#ReIndex_GroupBox10")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox10, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox10.Location = New System.Drawing.Point(0, 368)
        Me.GroupBox10.Name = "GroupBox10"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox10, True)
        Me.GroupBox10.Size = New System.Drawing.Size(952, 8)
        Me.GroupBox10.TabIndex = 89
        Me.GroupBox10.TabStop = False
        'GroupBox11
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox11, "AR_Form_ReIndex.htm#ReIndex_GroupBox11")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox11, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox11.Location = New System.Drawing.Point(0, 408)
        Me.GroupBox11.Name = "GroupBox11"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox11, True)
        Me.GroupBox11.Size = New System.Drawing.Size(952, 8)
        Me.GroupBox11.TabIndex = 90
        Me.GroupBox11.TabStop = False
        'ChkInvDet
        Me.ChkInvDet.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkInvDet.Checked = True
        Me.ChkInvDet.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkInvDet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkInvDet, "AR_Form_ReIndex.htm#ReIndex_ChkInvDet")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkInvDet, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkInvDet.Location = New System.Drawing.Point(8, 424)
        Me.ChkInvDet.Name = "ChkInvDet"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkInvDet, True)
        Me.ChkInvDet.Size = New System.Drawing.Size(176, 22)
        Me.ChkInvDet.TabIndex = 10
        Me.ChkInvDet.Text = "Invoice Detail File"
        Me.ChkInvDet.UseVisualStyleBackColor = False
        'GroupBox12
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox12, "AR_Form_ReIndex.htm#ReIndex_GroupBox12")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox12, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox12.Location = New System.Drawing.Point(0, 448)
        Me.GroupBox12.Name = "GroupBox12"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox12, True)
        Me.GroupBox12.Size = New System.Drawing.Size(952, 8)
        Me.GroupBox12.TabIndex = 92
        Me.GroupBox12.TabStop = False
        'GroupBox13
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox13, "AR_Form_ReIndex.htm#ReIndex_GroupBox13")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox13, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox13.Location = New System.Drawing.Point(0, 496)
        Me.GroupBox13.Name = "GroupBox13"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox13, True)
        Me.GroupBox13.Size = New System.Drawing.Size(952, 8)
        Me.GroupBox13.TabIndex = 93
        Me.GroupBox13.TabStop = False
        'GroupBox14
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox14, "AR_Form_ReIndex.htm#ReIndex_GroupBox14")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox14, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox14.Location = New System.Drawing.Point(192, 8)
        Me.GroupBox14.Name = "GroupBox14"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox14, True)
        Me.GroupBox14.Size = New System.Drawing.Size(8, 496)
        Me.GroupBox14.TabIndex = 94
        Me.GroupBox14.TabStop = False
        'GroupBox15
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox15, "AR_Form_ReIndex.htm#ReIndex_GroupBox15")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox15, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox15.Location = New System.Drawing.Point(336, 8)
        Me.GroupBox15.Name = "GroupBox15"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox15, True)
        Me.GroupBox15.Size = New System.Drawing.Size(8, 496)
        Me.GroupBox15.TabIndex = 95
        Me.GroupBox15.TabStop = False
        'GroupBox16
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox16, "AR_Form_ReIndex.htm#ReIndex_GroupBox16")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox16, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox16.Location = New System.Drawing.Point(472, 8)
        Me.GroupBox16.Name = "GroupBox16"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox16, True)
        Me.GroupBox16.Size = New System.Drawing.Size(8, 496)
        Me.GroupBox16.TabIndex = 96
        Me.GroupBox16.TabStop = False
        'ChkTrans
        Me.ChkTrans.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkTrans.Checked = True
        Me.ChkTrans.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkTrans.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkTrans, "AR_Form_ReIndex.htm#ReIndex_ChkTrans")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkTrans, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkTrans.Location = New System.Drawing.Point(488, 24)
        Me.ChkTrans.Name = "ChkTrans"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkTrans, True)
        Me.ChkTrans.Size = New System.Drawing.Size(176, 22)
        Me.ChkTrans.TabIndex = 12
        Me.ChkTrans.Text = "A/R Transaction File"
        Me.ChkTrans.UseVisualStyleBackColor = False
        'TxtTransDate
        Me.TxtTransDate.BackColor = System.Drawing.Color.White
        Me.TxtTransDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.TxtTransDate, "AR_Form_ReIndex.htm#ReIndex_TxtTransDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.TxtTransDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.TxtTransDate.Location = New System.Drawing.Point(688, 24)
        Me.TxtTransDate.Name = "TxtTransDate"
        Me.TxtTransDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.TxtTransDate, True)
        Me.TxtTransDate.Size = New System.Drawing.Size(120, 22)
        Me.TxtTransDate.TabIndex = 98
        'txtTransUser
        Me.txtTransUser.BackColor = System.Drawing.Color.White
        Me.txtTransUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtTransUser, "AR_Form_ReIndex.htm#ReIndex_txtTransUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtTransUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtTransUser.Location = New System.Drawing.Point(832, 24)
        Me.txtTransUser.Name = "txtTransUser"
        Me.txtTransUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtTransUser, True)
        Me.txtTransUser.Size = New System.Drawing.Size(112, 22)
        Me.txtTransUser.TabIndex = 99
        'GroupBox17
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox17, "AR_Form_ReIndex.htm#ReIndex_GroupBox17")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox17, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox17.Location = New System.Drawing.Point(672, 8)
        Me.GroupBox17.Name = "GroupBox17"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox17, True)
        Me.GroupBox17.Size = New System.Drawing.Size(8, 496)
        Me.GroupBox17.TabIndex = 100
        Me.GroupBox17.TabStop = False
        'GroupBox18
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox18, "AR_Form_ReIndex.htm#ReIndex_GroupBox18")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox18, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox18.Location = New System.Drawing.Point(816, 8)
        Me.GroupBox18.Name = "GroupBox18"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox18, True)
        Me.GroupBox18.Size = New System.Drawing.Size(8, 496)
        Me.GroupBox18.TabIndex = 101
        Me.GroupBox18.TabStop = False
        'ChkOffSet
        Me.ChkOffSet.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkOffSet.Checked = True
        Me.ChkOffSet.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkOffSet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkOffSet, "AR_Form_ReIndex.htm#ReIndex_ChkOffSet")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkOffSet, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkOffSet.Location = New System.Drawing.Point(488, 64)
        Me.ChkOffSet.Name = "ChkOffSet"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkOffSet, True)
        Me.ChkOffSet.Size = New System.Drawing.Size(176, 22)
        Me.ChkOffSet.TabIndex = 13
        Me.ChkOffSet.Text = "Transaction Detail File"
        Me.ChkOffSet.UseVisualStyleBackColor = False
        'ChkPaytype
        Me.ChkPaytype.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkPaytype.Checked = True
        Me.ChkPaytype.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkPaytype.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkPaytype, "AR_Form_ReIndex.htm#ReIndex_ChkPaytype")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkPaytype, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkPaytype.Location = New System.Drawing.Point(488, 104)
        Me.ChkPaytype.Name = "ChkPaytype"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkPaytype, True)
        Me.ChkPaytype.Size = New System.Drawing.Size(176, 22)
        Me.ChkPaytype.TabIndex = 14
        Me.ChkPaytype.Text = "Payment Type File"
        Me.ChkPaytype.UseVisualStyleBackColor = False
        'ChkPassWd
        Me.ChkPassWd.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkPassWd.Checked = True
        Me.ChkPassWd.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkPassWd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkPassWd, "AR_Form_ReIndex.htm#ReIndex_ChkPassWd")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkPassWd, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkPassWd.Location = New System.Drawing.Point(488, 465)
        Me.ChkPassWd.Name = "ChkPassWd"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkPassWd, True)
        Me.ChkPassWd.Size = New System.Drawing.Size(176, 22)
        Me.ChkPassWd.TabIndex = 23
        Me.ChkPassWd.Text = "System User File"
        Me.ChkPassWd.UseVisualStyleBackColor = False
        'txtDriverUser
        Me.txtDriverUser.BackColor = System.Drawing.Color.White
        Me.txtDriverUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtDriverUser, "AR_Form_ReIndex.htm#ReIndex_txtDriverUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtDriverUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtDriverUser.Location = New System.Drawing.Point(352, 64)
        Me.txtDriverUser.Name = "txtDriverUser"
        Me.txtDriverUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtDriverUser, True)
        Me.txtDriverUser.Size = New System.Drawing.Size(112, 22)
        Me.txtDriverUser.TabIndex = 105
        'txtCustomerUser
        Me.txtCustomerUser.BackColor = System.Drawing.Color.White
        Me.txtCustomerUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtCustomerUser, "AR_Form_ReIndex.htm#ReIndex_txtCustomerUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtCustomerUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCustomerUser.Location = New System.Drawing.Point(352, 104)
        Me.txtCustomerUser.Name = "txtCustomerUser"
        Me.txtCustomerUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtCustomerUser, True)
        Me.txtCustomerUser.Size = New System.Drawing.Size(112, 22)
        Me.txtCustomerUser.TabIndex = 106
        'txtTruckUser
        Me.txtTruckUser.BackColor = System.Drawing.Color.White
        Me.txtTruckUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtTruckUser, "AR_Form_ReIndex.htm#ReIndex_txtTruckUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtTruckUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtTruckUser.Location = New System.Drawing.Point(352, 144)
        Me.txtTruckUser.Name = "txtTruckUser"
        Me.txtTruckUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtTruckUser, True)
        Me.txtTruckUser.Size = New System.Drawing.Size(112, 22)
        Me.txtTruckUser.TabIndex = 107
        'txtTrailerUser
        Me.txtTrailerUser.BackColor = System.Drawing.Color.White
        Me.txtTrailerUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtTrailerUser, "AR_Form_ReIndex.htm#ReIndex_txtTrailerUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtTrailerUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtTrailerUser.Location = New System.Drawing.Point(352, 184)
        Me.txtTrailerUser.Name = "txtTrailerUser"
        Me.txtTrailerUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtTrailerUser, True)
        Me.txtTrailerUser.Size = New System.Drawing.Size(112, 22)
        Me.txtTrailerUser.TabIndex = 108
        'txtTrMaintUser
        Me.txtTrMaintUser.BackColor = System.Drawing.Color.White
        Me.txtTrMaintUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtTrMaintUser, "AR_Form_ReIndex.htm#ReIndex_txtTrMaintUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtTrMaintUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtTrMaintUser.Location = New System.Drawing.Point(352, 224)
        Me.txtTrMaintUser.Name = "txtTrMaintUser"
        Me.txtTrMaintUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtTrMaintUser, True)
        Me.txtTrMaintUser.Size = New System.Drawing.Size(112, 22)
        Me.txtTrMaintUser.TabIndex = 109
        'txtEqMaintUser
        Me.txtEqMaintUser.BackColor = System.Drawing.Color.White
        Me.txtEqMaintUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtEqMaintUser, "AR_Form_ReIndex.htm#ReIndex_txtEqMaintUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtEqMaintUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtEqMaintUser.Location = New System.Drawing.Point(352, 264)
        Me.txtEqMaintUser.Name = "txtEqMaintUser"
        Me.txtEqMaintUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtEqMaintUser, True)
        Me.txtEqMaintUser.Size = New System.Drawing.Size(112, 22)
        Me.txtEqMaintUser.TabIndex = 110
        'txtOtherEqUser
        Me.txtOtherEqUser.BackColor = System.Drawing.Color.White
        Me.txtOtherEqUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtOtherEqUser, "AR_Form_ReIndex.htm#ReIndex_txtOtherEqUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtOtherEqUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtOtherEqUser.Location = New System.Drawing.Point(352, 304)
        Me.txtOtherEqUser.Name = "txtOtherEqUser"
        Me.txtOtherEqUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtOtherEqUser, True)
        Me.txtOtherEqUser.Size = New System.Drawing.Size(112, 22)
        Me.txtOtherEqUser.TabIndex = 111
        'txtOtherMaintUser
        Me.txtOtherMaintUser.BackColor = System.Drawing.Color.White
        Me.txtOtherMaintUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtOtherMaintUser, "AR_Form_ReIndex.htm#ReIndex_txtOtherMaintUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtOtherMaintUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtOtherMaintUser.Location = New System.Drawing.Point(352, 344)
        Me.txtOtherMaintUser.Name = "txtOtherMaintUser"
        Me.txtOtherMaintUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtOtherMaintUser, True)
        Me.txtOtherMaintUser.Size = New System.Drawing.Size(112, 22)
        Me.txtOtherMaintUser.TabIndex = 112
        'txtSalesManUser
        Me.txtSalesManUser.BackColor = System.Drawing.Color.White
        Me.txtSalesManUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtSalesManUser, "AR_Form_ReIndex.htm#ReIndex_txtSalesManUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtSalesManUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSalesManUser.Location = New System.Drawing.Point(352, 384)
        Me.txtSalesManUser.Name = "txtSalesManUser"
        Me.txtSalesManUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtSalesManUser, True)
        Me.txtSalesManUser.Size = New System.Drawing.Size(112, 22)
        Me.txtSalesManUser.TabIndex = 113
        'txtInvDetUser
        Me.txtInvDetUser.BackColor = System.Drawing.Color.White
        Me.txtInvDetUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtInvDetUser, "AR_Form_ReIndex.htm#ReIndex_txtInvDetUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtInvDetUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtInvDetUser.Location = New System.Drawing.Point(352, 424)
        Me.txtInvDetUser.Name = "txtInvDetUser"
        Me.txtInvDetUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtInvDetUser, True)
        Me.txtInvDetUser.Size = New System.Drawing.Size(112, 22)
        Me.txtInvDetUser.TabIndex = 114
        'txtCashUser
        Me.txtCashUser.BackColor = System.Drawing.Color.White
        Me.txtCashUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtCashUser, "AR_Form_ReIndex.htm#ReIndex_txtCashUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtCashUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCashUser.Location = New System.Drawing.Point(352, 464)
        Me.txtCashUser.Name = "txtCashUser"
        Me.txtCashUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtCashUser, True)
        Me.txtCashUser.Size = New System.Drawing.Size(112, 22)
        Me.txtCashUser.TabIndex = 115
        'txtOffSetUser
        Me.txtOffSetUser.BackColor = System.Drawing.Color.White
        Me.txtOffSetUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtOffSetUser, "AR_Form_ReIndex.htm#ReIndex_txtOffSetUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtOffSetUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtOffSetUser.Location = New System.Drawing.Point(832, 64)
        Me.txtOffSetUser.Name = "txtOffSetUser"
        Me.txtOffSetUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtOffSetUser, True)
        Me.txtOffSetUser.Size = New System.Drawing.Size(112, 22)
        Me.txtOffSetUser.TabIndex = 116
        'txtPayTypeUser
        Me.txtPayTypeUser.BackColor = System.Drawing.Color.White
        Me.txtPayTypeUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtPayTypeUser, "AR_Form_ReIndex.htm#ReIndex_txtPayTypeUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtPayTypeUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPayTypeUser.Location = New System.Drawing.Point(832, 104)
        Me.txtPayTypeUser.Name = "txtPayTypeUser"
        Me.txtPayTypeUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtPayTypeUser, True)
        Me.txtPayTypeUser.Size = New System.Drawing.Size(112, 22)
        Me.txtPayTypeUser.TabIndex = 117
        'TxtPasswdUser
        Me.TxtPasswdUser.BackColor = System.Drawing.Color.White
        Me.TxtPasswdUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.TxtPasswdUser, "AR_Form_ReIndex.htm#ReIndex_TxtPasswdUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.TxtPasswdUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.TxtPasswdUser.Location = New System.Drawing.Point(832, 463)
        Me.TxtPasswdUser.Name = "TxtPasswdUser"
        Me.TxtPasswdUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.TxtPasswdUser, True)
        Me.TxtPasswdUser.Size = New System.Drawing.Size(112, 22)
        Me.TxtPasswdUser.TabIndex = 118
        'TxtDriverDate
        Me.TxtDriverDate.BackColor = System.Drawing.Color.White
        Me.TxtDriverDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.TxtDriverDate, "AR_Form_ReIndex.htm#ReIndex_TxtDriverDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.TxtDriverDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.TxtDriverDate.Location = New System.Drawing.Point(208, 64)
        Me.TxtDriverDate.Name = "TxtDriverDate"
        Me.TxtDriverDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.TxtDriverDate, True)
        Me.TxtDriverDate.Size = New System.Drawing.Size(120, 22)
        Me.TxtDriverDate.TabIndex = 119
        'txtCustomerDate
        Me.txtCustomerDate.BackColor = System.Drawing.Color.White
        Me.txtCustomerDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtCustomerDate, "AR_Form_ReIndex.htm#ReIndex_txtCustomerDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtCustomerDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCustomerDate.Location = New System.Drawing.Point(208, 104)
        Me.txtCustomerDate.Name = "txtCustomerDate"
        Me.txtCustomerDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtCustomerDate, True)
        Me.txtCustomerDate.Size = New System.Drawing.Size(120, 22)
        Me.txtCustomerDate.TabIndex = 120
        'txtTruckDate
        Me.txtTruckDate.BackColor = System.Drawing.Color.White
        Me.txtTruckDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtTruckDate, "AR_Form_ReIndex.htm#ReIndex_txtTruckDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtTruckDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtTruckDate.Location = New System.Drawing.Point(208, 144)
        Me.txtTruckDate.Name = "txtTruckDate"
        Me.txtTruckDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtTruckDate, True)
        Me.txtTruckDate.Size = New System.Drawing.Size(120, 22)
        Me.txtTruckDate.TabIndex = 121
        'txtTrailerDate
        Me.txtTrailerDate.BackColor = System.Drawing.Color.White
        Me.txtTrailerDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtTrailerDate, "AR_Form_ReIndex.htm#ReIndex_txtTrailerDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtTrailerDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtTrailerDate.Location = New System.Drawing.Point(208, 184)
        Me.txtTrailerDate.Name = "txtTrailerDate"
        Me.txtTrailerDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtTrailerDate, True)
        Me.txtTrailerDate.Size = New System.Drawing.Size(120, 22)
        Me.txtTrailerDate.TabIndex = 122
        'txtTrMaintDate
        Me.txtTrMaintDate.BackColor = System.Drawing.Color.White
        Me.txtTrMaintDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtTrMaintDate, "AR_Form_ReIndex.htm#ReIndex_txtTrMaintDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtTrMaintDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtTrMaintDate.Location = New System.Drawing.Point(208, 224)
        Me.txtTrMaintDate.Name = "txtTrMaintDate"
        Me.txtTrMaintDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtTrMaintDate, True)
        Me.txtTrMaintDate.Size = New System.Drawing.Size(120, 22)
        Me.txtTrMaintDate.TabIndex = 123
        'txtEqMaintDate
        Me.txtEqMaintDate.BackColor = System.Drawing.Color.White
        Me.txtEqMaintDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtEqMaintDate, "AR_Form_ReIndex.htm#ReIndex_txtEqMaintDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtEqMaintDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtEqMaintDate.Location = New System.Drawing.Point(208, 264)
        Me.txtEqMaintDate.Name = "txtEqMaintDate"
        Me.txtEqMaintDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtEqMaintDate, True)
        Me.txtEqMaintDate.Size = New System.Drawing.Size(120, 22)
        Me.txtEqMaintDate.TabIndex = 124
        'txtOtherEqDate
        Me.txtOtherEqDate.BackColor = System.Drawing.Color.White
        Me.txtOtherEqDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtOtherEqDate, "AR_Form_ReIndex.htm#ReIndex_txtOtherEqDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtOtherEqDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtOtherEqDate.Location = New System.Drawing.Point(208, 304)
        Me.txtOtherEqDate.Name = "txtOtherEqDate"
        Me.txtOtherEqDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtOtherEqDate, True)
        Me.txtOtherEqDate.Size = New System.Drawing.Size(120, 22)
        Me.txtOtherEqDate.TabIndex = 125
        'txtOtherMaintDate
        Me.txtOtherMaintDate.BackColor = System.Drawing.Color.White
        Me.txtOtherMaintDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtOtherMaintDate, "AR_Form_ReIndex.htm#ReIndex_txtOtherMaintDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtOtherMaintDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtOtherMaintDate.Location = New System.Drawing.Point(208, 344)
        Me.txtOtherMaintDate.Name = "txtOtherMaintDate"
        Me.txtOtherMaintDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtOtherMaintDate, True)
        Me.txtOtherMaintDate.Size = New System.Drawing.Size(120, 22)
        Me.txtOtherMaintDate.TabIndex = 126
        'txtSalesManDate
        Me.txtSalesManDate.BackColor = System.Drawing.Color.White
        Me.txtSalesManDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtSalesManDate, "AR_Form_ReIndex.htm#ReIndex_txtSalesManDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtSalesManDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSalesManDate.Location = New System.Drawing.Point(208, 384)
        Me.txtSalesManDate.Name = "txtSalesManDate"
        Me.txtSalesManDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtSalesManDate, True)
        Me.txtSalesManDate.Size = New System.Drawing.Size(120, 22)
        Me.txtSalesManDate.TabIndex = 127
        'txtInvDetDate
        Me.txtInvDetDate.BackColor = System.Drawing.Color.White
        Me.txtInvDetDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtInvDetDate, "AR_Form_ReIndex.htm#ReIndex_txtInvDetDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtInvDetDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtInvDetDate.Location = New System.Drawing.Point(208, 424)
        Me.txtInvDetDate.Name = "txtInvDetDate"
        Me.txtInvDetDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtInvDetDate, True)
        Me.txtInvDetDate.Size = New System.Drawing.Size(120, 22)
        Me.txtInvDetDate.TabIndex = 128
        'txtCashDate
        Me.txtCashDate.BackColor = System.Drawing.Color.White
        Me.txtCashDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtCashDate, "AR_Form_ReIndex.htm#ReIndex_txtCashDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtCashDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCashDate.Location = New System.Drawing.Point(208, 464)
        Me.txtCashDate.Name = "txtCashDate"
        Me.txtCashDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtCashDate, True)
        Me.txtCashDate.Size = New System.Drawing.Size(120, 22)
        Me.txtCashDate.TabIndex = 129
        'txtOffSetDate
        Me.txtOffSetDate.BackColor = System.Drawing.Color.White
        Me.txtOffSetDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtOffSetDate, "AR_Form_ReIndex.htm#ReIndex_txtOffSetDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtOffSetDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtOffSetDate.Location = New System.Drawing.Point(688, 64)
        Me.txtOffSetDate.Name = "txtOffSetDate"
        Me.txtOffSetDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtOffSetDate, True)
        Me.txtOffSetDate.Size = New System.Drawing.Size(120, 22)
        Me.txtOffSetDate.TabIndex = 130
        'txtPayTypeDate
        Me.txtPayTypeDate.BackColor = System.Drawing.Color.White
        Me.txtPayTypeDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtPayTypeDate, "AR_Form_ReIndex.htm#ReIndex_txtPayTypeDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtPayTypeDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPayTypeDate.Location = New System.Drawing.Point(688, 104)
        Me.txtPayTypeDate.Name = "txtPayTypeDate"
        Me.txtPayTypeDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtPayTypeDate, True)
        Me.txtPayTypeDate.Size = New System.Drawing.Size(120, 22)
        Me.txtPayTypeDate.TabIndex = 131
        'txtPassWdDate
        Me.txtPassWdDate.BackColor = System.Drawing.Color.White
        Me.txtPassWdDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtPassWdDate, "AR_Form_ReIndex.htm#ReIndex_txtPassWdDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtPassWdDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPassWdDate.Location = New System.Drawing.Point(688, 463)
        Me.txtPassWdDate.Name = "txtPassWdDate"
        Me.txtPassWdDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtPassWdDate, True)
        Me.txtPassWdDate.Size = New System.Drawing.Size(120, 22)
        Me.txtPassWdDate.TabIndex = 132
        'lblMsg
        Me.lblMsg.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblMsg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblMsg, "AR_Form_ReIndex.htm#ReIndex_lblMsg")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblMsg, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblMsg.Location = New System.Drawing.Point(568, 515)
        Me.lblMsg.Name = "lblMsg"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblMsg, True)
        Me.lblMsg.Size = New System.Drawing.Size(328, 32)
        Me.lblMsg.TabIndex = 133
        Me.lblMsg.Text = "Index File in Progress"
        Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'btnIndex
        Me.btnIndex.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnIndex.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnIndex, "AR_Form_ReIndex.htm#ReIndex_btnIndex")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnIndex, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnIndex.Location = New System.Drawing.Point(29, 545)
        Me.btnIndex.Name = "btnIndex"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnIndex, True)
        Me.btnIndex.Size = New System.Drawing.Size(145, 26)
        Me.btnIndex.TabIndex = 24
        Me.btnIndex.Text = "Index &Files Selected"
        Me.btnIndex.UseVisualStyleBackColor = False
        'btnExit
        Me.btnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnExit, "AR_Form_ReIndex.htm#ReIndex_btnExit")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnExit.Location = New System.Drawing.Point(293, 545)
        Me.btnExit.Name = "btnExit"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnExit, True)
        Me.btnExit.Size = New System.Drawing.Size(145, 26)
        Me.btnExit.TabIndex = 25
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = False
        'PBar
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.PBar, "AR_Form_ReIndex.htm#ReIndex_PBar")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.PBar, System.Windows.Forms.HelpNavigator.Topic)
        Me.PBar.Location = New System.Drawing.Point(600, 579)
        Me.PBar.Name = "PBar"
        Me.SyraLioHelpProvider.SetShowHelp(Me.PBar, True)
        Me.PBar.Size = New System.Drawing.Size(240, 24)
        Me.PBar.TabIndex = 134
        'Label1
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label1, "AR_Form_ReIndex.htm#ReIndex_Label1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(640, 555)
        Me.Label1.Name = "Label1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(144, 16)
        Me.Label1.TabIndex = 135
        Me.Label1.Text = "Progress"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'ChkMtype
        Me.ChkMtype.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkMtype.Checked = True
        Me.ChkMtype.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkMtype.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkMtype, "AR_Form_ReIndex.htm#ReIndex_ChkMtype")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkMtype, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkMtype.Location = New System.Drawing.Point(488, 144)
        Me.ChkMtype.Name = "ChkMtype"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkMtype, True)
        Me.ChkMtype.Size = New System.Drawing.Size(176, 22)
        Me.ChkMtype.TabIndex = 15
        Me.ChkMtype.Text = "Maintenance Type File"
        Me.ChkMtype.UseVisualStyleBackColor = False
        'txtMTypeDate
        Me.txtMTypeDate.BackColor = System.Drawing.Color.White
        Me.txtMTypeDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtMTypeDate, "AR_Form_ReIndex.htm#ReIndex_txtMTypeDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtMTypeDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtMTypeDate.Location = New System.Drawing.Point(688, 144)
        Me.txtMTypeDate.Name = "txtMTypeDate"
        Me.txtMTypeDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtMTypeDate, True)
        Me.txtMTypeDate.Size = New System.Drawing.Size(120, 22)
        Me.txtMTypeDate.TabIndex = 137
        'txtMTypeUser
        Me.txtMTypeUser.BackColor = System.Drawing.Color.White
        Me.txtMTypeUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtMTypeUser, "AR_Form_ReIndex.htm#ReIndex_txtMTypeUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtMTypeUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtMTypeUser.Location = New System.Drawing.Point(832, 144)
        Me.txtMTypeUser.Name = "txtMTypeUser"
        Me.txtMTypeUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtMTypeUser, True)
        Me.txtMTypeUser.Size = New System.Drawing.Size(112, 22)
        Me.txtMTypeUser.TabIndex = 138
        'ChkOwner
        Me.ChkOwner.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkOwner.Checked = True
        Me.ChkOwner.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkOwner.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkOwner, "AR_Form_ReIndex.htm#ReIndex_ChkOwner")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkOwner, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkOwner.Location = New System.Drawing.Point(488, 184)
        Me.ChkOwner.Name = "ChkOwner"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkOwner, True)
        Me.ChkOwner.Size = New System.Drawing.Size(176, 22)
        Me.ChkOwner.TabIndex = 16
        Me.ChkOwner.Text = "Truck Owners File"
        Me.ChkOwner.UseVisualStyleBackColor = False
        'txtOwnerDate
        Me.txtOwnerDate.BackColor = System.Drawing.Color.White
        Me.txtOwnerDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtOwnerDate, "AR_Form_ReIndex.htm#ReIndex_txtOwnerDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtOwnerDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtOwnerDate.Location = New System.Drawing.Point(688, 184)
        Me.txtOwnerDate.Name = "txtOwnerDate"
        Me.txtOwnerDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtOwnerDate, True)
        Me.txtOwnerDate.Size = New System.Drawing.Size(120, 22)
        Me.txtOwnerDate.TabIndex = 140
        'txtOwnerUser
        Me.txtOwnerUser.BackColor = System.Drawing.Color.White
        Me.txtOwnerUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtOwnerUser, "AR_Form_ReIndex.htm#ReIndex_txtOwnerUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtOwnerUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtOwnerUser.Location = New System.Drawing.Point(832, 184)
        Me.txtOwnerUser.Name = "txtOwnerUser"
        Me.txtOwnerUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtOwnerUser, True)
        Me.txtOwnerUser.Size = New System.Drawing.Size(112, 22)
        Me.txtOwnerUser.TabIndex = 141
        'ChkJobNo
        Me.ChkJobNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkJobNo.Checked = True
        Me.ChkJobNo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkJobNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkJobNo, "AR_Form_ReIndex.htm#ReIndex_ChkJobNo")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkJobNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkJobNo.Location = New System.Drawing.Point(488, 224)
        Me.ChkJobNo.Name = "ChkJobNo"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkJobNo, True)
        Me.ChkJobNo.Size = New System.Drawing.Size(176, 22)
        Me.ChkJobNo.TabIndex = 17
        Me.ChkJobNo.Text = "Jobs File"
        Me.ChkJobNo.UseVisualStyleBackColor = False
        'txtJobNoDate
        Me.txtJobNoDate.BackColor = System.Drawing.Color.White
        Me.txtJobNoDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtJobNoDate, "AR_Form_ReIndex.htm#ReIndex_txtJobNoDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtJobNoDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtJobNoDate.Location = New System.Drawing.Point(688, 224)
        Me.txtJobNoDate.Name = "txtJobNoDate"
        Me.txtJobNoDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtJobNoDate, True)
        Me.txtJobNoDate.Size = New System.Drawing.Size(120, 22)
        Me.txtJobNoDate.TabIndex = 143
        'txtJobNoUser
        Me.txtJobNoUser.BackColor = System.Drawing.Color.White
        Me.txtJobNoUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtJobNoUser, "AR_Form_ReIndex.htm#ReIndex_txtJobNoUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtJobNoUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtJobNoUser.Location = New System.Drawing.Point(832, 224)
        Me.txtJobNoUser.Name = "txtJobNoUser"
        Me.txtJobNoUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtJobNoUser, True)
        Me.txtJobNoUser.Size = New System.Drawing.Size(112, 22)
        Me.txtJobNoUser.TabIndex = 144
        'ChkTerminal
        Me.ChkTerminal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkTerminal.Checked = True
        Me.ChkTerminal.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkTerminal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkTerminal, "AR_Form_ReIndex.htm#ReIndex_ChkTerminal")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkTerminal, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkTerminal.Location = New System.Drawing.Point(488, 264)
        Me.ChkTerminal.Name = "ChkTerminal"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkTerminal, True)
        Me.ChkTerminal.Size = New System.Drawing.Size(176, 22)
        Me.ChkTerminal.TabIndex = 18
        Me.ChkTerminal.Text = "Terminal Dock File"
        Me.ChkTerminal.UseVisualStyleBackColor = False
        'txtTerminalDate
        Me.txtTerminalDate.BackColor = System.Drawing.Color.White
        Me.txtTerminalDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtTerminalDate, "AR_Form_ReIndex.htm#ReIndex_txtTerminalDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtTerminalDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtTerminalDate.Location = New System.Drawing.Point(688, 264)
        Me.txtTerminalDate.Name = "txtTerminalDate"
        Me.txtTerminalDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtTerminalDate, True)
        Me.txtTerminalDate.Size = New System.Drawing.Size(120, 22)
        Me.txtTerminalDate.TabIndex = 146
        'txtTerminalUser
        Me.txtTerminalUser.BackColor = System.Drawing.Color.White
        Me.txtTerminalUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtTerminalUser, "AR_Form_ReIndex.htm#ReIndex_txtTerminalUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtTerminalUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtTerminalUser.Location = New System.Drawing.Point(832, 264)
        Me.txtTerminalUser.Name = "txtTerminalUser"
        Me.txtTerminalUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtTerminalUser, True)
        Me.txtTerminalUser.Size = New System.Drawing.Size(112, 22)
        Me.txtTerminalUser.TabIndex = 147
        'ChkDrPay
        Me.ChkDrPay.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkDrPay.Checked = True
        Me.ChkDrPay.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkDrPay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkDrPay, "AR_Form_ReIndex.htm#ReIndex_ChkDrPay")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkDrPay, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkDrPay.Location = New System.Drawing.Point(488, 304)
        Me.ChkDrPay.Name = "ChkDrPay"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkDrPay, True)
        Me.ChkDrPay.Size = New System.Drawing.Size(176, 22)
        Me.ChkDrPay.TabIndex = 19
        Me.ChkDrPay.Text = "Driver Payments File"
        Me.ChkDrPay.UseVisualStyleBackColor = False
        'txtDrPayDate
        Me.txtDrPayDate.BackColor = System.Drawing.Color.White
        Me.txtDrPayDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtDrPayDate, "AR_Form_ReIndex.htm#ReIndex_txtDrPayDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtDrPayDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtDrPayDate.Location = New System.Drawing.Point(688, 304)
        Me.txtDrPayDate.Name = "txtDrPayDate"
        Me.txtDrPayDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtDrPayDate, True)
        Me.txtDrPayDate.Size = New System.Drawing.Size(120, 22)
        Me.txtDrPayDate.TabIndex = 149
        'txtDrPayUser
        Me.txtDrPayUser.BackColor = System.Drawing.Color.White
        Me.txtDrPayUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtDrPayUser, "AR_Form_ReIndex.htm#ReIndex_txtDrPayUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtDrPayUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtDrPayUser.Location = New System.Drawing.Point(832, 304)
        Me.txtDrPayUser.Name = "txtDrPayUser"
        Me.txtDrPayUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtDrPayUser, True)
        Me.txtDrPayUser.Size = New System.Drawing.Size(112, 22)
        Me.txtDrPayUser.TabIndex = 150
        'ChkPayable
        Me.ChkPayable.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkPayable.Checked = True
        Me.ChkPayable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkPayable.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkPayable, "AR_Form_ReIndex.htm#ReIndex_ChkPayable")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkPayable, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkPayable.Location = New System.Drawing.Point(488, 344)
        Me.ChkPayable.Name = "ChkPayable"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkPayable, True)
        Me.ChkPayable.Size = New System.Drawing.Size(176, 22)
        Me.ChkPayable.TabIndex = 20
        Me.ChkPayable.Text = "Payables File"
        Me.ChkPayable.UseVisualStyleBackColor = False
        'ChkVendor
        Me.ChkVendor.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkVendor.Checked = True
        Me.ChkVendor.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkVendor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkVendor, "AR_Form_ReIndex.htm#ReIndex_ChkVendor")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkVendor, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkVendor.Location = New System.Drawing.Point(488, 384)
        Me.ChkVendor.Name = "ChkVendor"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkVendor, True)
        Me.ChkVendor.Size = New System.Drawing.Size(176, 22)
        Me.ChkVendor.TabIndex = 21
        Me.ChkVendor.Text = "Vendor File"
        Me.ChkVendor.UseVisualStyleBackColor = False
        'txtPayableDate
        Me.txtPayableDate.BackColor = System.Drawing.Color.White
        Me.txtPayableDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtPayableDate, "AR_Form_ReIndex.htm#ReIndex_txtPayableDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtPayableDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPayableDate.Location = New System.Drawing.Point(688, 344)
        Me.txtPayableDate.Name = "txtPayableDate"
        Me.txtPayableDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtPayableDate, True)
        Me.txtPayableDate.Size = New System.Drawing.Size(120, 22)
        Me.txtPayableDate.TabIndex = 153
        'txtVendorDate
        Me.txtVendorDate.BackColor = System.Drawing.Color.White
        Me.txtVendorDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtVendorDate, "AR_Form_ReIndex.htm#ReIndex_txtVendorDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtVendorDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtVendorDate.Location = New System.Drawing.Point(688, 384)
        Me.txtVendorDate.Name = "txtVendorDate"
        Me.txtVendorDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtVendorDate, True)
        Me.txtVendorDate.Size = New System.Drawing.Size(120, 22)
        Me.txtVendorDate.TabIndex = 154
        'txtPayableUser
        Me.txtPayableUser.BackColor = System.Drawing.Color.White
        Me.txtPayableUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtPayableUser, "AR_Form_ReIndex.htm#ReIndex_txtPayableUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtPayableUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPayableUser.Location = New System.Drawing.Point(832, 344)
        Me.txtPayableUser.Name = "txtPayableUser"
        Me.txtPayableUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtPayableUser, True)
        Me.txtPayableUser.Size = New System.Drawing.Size(112, 22)
        Me.txtPayableUser.TabIndex = 155
        'txtVendorUser
        Me.txtVendorUser.BackColor = System.Drawing.Color.White
        Me.txtVendorUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtVendorUser, "AR_Form_ReIndex.htm#ReIndex_txtVendorUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtVendorUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtVendorUser.Location = New System.Drawing.Point(832, 384)
        Me.txtVendorUser.Name = "txtVendorUser"
        Me.txtVendorUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtVendorUser, True)
        Me.txtVendorUser.Size = New System.Drawing.Size(112, 22)
        Me.txtVendorUser.TabIndex = 156
        'ChkBooking
        Me.ChkBooking.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkBooking.Checked = True
        Me.ChkBooking.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBooking.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkBooking, "AR_Form_ReIndex.htm#ReIndex_ChkBooking")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkBooking, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkBooking.Location = New System.Drawing.Point(488, 424)
        Me.ChkBooking.Name = "ChkBooking"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkBooking, True)
        Me.ChkBooking.Size = New System.Drawing.Size(176, 22)
        Me.ChkBooking.TabIndex = 22
        Me.ChkBooking.Text = "Booking File"
        Me.ChkBooking.UseVisualStyleBackColor = False
        'txtBookingDate
        Me.txtBookingDate.BackColor = System.Drawing.Color.White
        Me.txtBookingDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtBookingDate, "AR_Form_ReIndex.htm#ReIndex_txtBookingDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtBookingDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtBookingDate.Location = New System.Drawing.Point(688, 424)
        Me.txtBookingDate.Name = "txtBookingDate"
        Me.txtBookingDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtBookingDate, True)
        Me.txtBookingDate.Size = New System.Drawing.Size(120, 22)
        Me.txtBookingDate.TabIndex = 157
        'txtBookingUser
        Me.txtBookingUser.BackColor = System.Drawing.Color.White
        Me.txtBookingUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtBookingUser, "AR_Form_ReIndex.htm#ReIndex_txtBookingUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtBookingUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtBookingUser.Location = New System.Drawing.Point(832, 424)
        Me.txtBookingUser.Name = "txtBookingUser"
        Me.txtBookingUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtBookingUser, True)
        Me.txtBookingUser.Size = New System.Drawing.Size(112, 22)
        Me.txtBookingUser.TabIndex = 158
        'SyraLioHelpProvider
        Me.SyraLioHelpProvider.HelpNamespace = "AR.chm"
        'ReIndex
        Me.C1SizerL.SetAutoResize(Me, True)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(948, 607)
        Me.Controls.Add(Me.txtBookingUser)
        Me.Controls.Add(Me.txtBookingDate)
        Me.Controls.Add(Me.ChkBooking)
        Me.Controls.Add(Me.txtVendorUser)
        Me.Controls.Add(Me.txtPayableUser)
        Me.Controls.Add(Me.txtVendorDate)
        Me.Controls.Add(Me.txtPayableDate)
        Me.Controls.Add(Me.ChkVendor)
        Me.Controls.Add(Me.ChkPayable)
        Me.Controls.Add(Me.txtDrPayUser)
        Me.Controls.Add(Me.txtDrPayDate)
        Me.Controls.Add(Me.ChkDrPay)
        Me.Controls.Add(Me.txtTerminalUser)
        Me.Controls.Add(Me.txtTerminalDate)
        Me.Controls.Add(Me.ChkTerminal)
        Me.Controls.Add(Me.txtJobNoUser)
        Me.Controls.Add(Me.txtJobNoDate)
        Me.Controls.Add(Me.ChkJobNo)
        Me.Controls.Add(Me.txtOwnerUser)
        Me.Controls.Add(Me.txtOwnerDate)
        Me.Controls.Add(Me.ChkOwner)
        Me.Controls.Add(Me.txtMTypeUser)
        Me.Controls.Add(Me.txtMTypeDate)
        Me.Controls.Add(Me.ChkMtype)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PBar)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnIndex)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.txtPassWdDate)
        Me.Controls.Add(Me.txtPayTypeDate)
        Me.Controls.Add(Me.txtOffSetDate)
        Me.Controls.Add(Me.txtCashDate)
        Me.Controls.Add(Me.txtInvDetDate)
        Me.Controls.Add(Me.txtSalesManDate)
        Me.Controls.Add(Me.txtOtherMaintDate)
        Me.Controls.Add(Me.txtOtherEqDate)
        Me.Controls.Add(Me.txtEqMaintDate)
        Me.Controls.Add(Me.txtTrMaintDate)
        Me.Controls.Add(Me.txtTrailerDate)
        Me.Controls.Add(Me.txtTruckDate)
        Me.Controls.Add(Me.txtCustomerDate)
        Me.Controls.Add(Me.TxtDriverDate)
        Me.Controls.Add(Me.TxtPasswdUser)
        Me.Controls.Add(Me.txtPayTypeUser)
        Me.Controls.Add(Me.txtOffSetUser)
        Me.Controls.Add(Me.txtCashUser)
        Me.Controls.Add(Me.txtInvDetUser)
        Me.Controls.Add(Me.txtSalesManUser)
        Me.Controls.Add(Me.txtOtherMaintUser)
        Me.Controls.Add(Me.txtOtherEqUser)
        Me.Controls.Add(Me.txtEqMaintUser)
        Me.Controls.Add(Me.txtTrMaintUser)
        Me.Controls.Add(Me.txtTrailerUser)
        Me.Controls.Add(Me.txtTruckUser)
        Me.Controls.Add(Me.txtCustomerUser)
        Me.Controls.Add(Me.txtDriverUser)
        Me.Controls.Add(Me.txtTransUser)
        Me.Controls.Add(Me.TxtTransDate)
        Me.Controls.Add(Me.txtInvoiceUser)
        Me.Controls.Add(Me.txtInvoiceDate)
        Me.Controls.Add(Me.ChkPassWd)
        Me.Controls.Add(Me.ChkPaytype)
        Me.Controls.Add(Me.ChkOffSet)
        Me.Controls.Add(Me.GroupBox18)
        Me.Controls.Add(Me.GroupBox17)
        Me.Controls.Add(Me.ChkTrans)
        Me.Controls.Add(Me.GroupBox16)
        Me.Controls.Add(Me.GroupBox15)
        Me.Controls.Add(Me.GroupBox14)
        Me.Controls.Add(Me.GroupBox13)
        Me.Controls.Add(Me.GroupBox12)
        Me.Controls.Add(Me.ChkInvDet)
        Me.Controls.Add(Me.GroupBox11)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.ChkCash)
        Me.Controls.Add(Me.ChkSalesMan)
        Me.Controls.Add(Me.ChkOtherMaint)
        Me.Controls.Add(Me.ChkOtherEq)
        Me.Controls.Add(Me.ChkEqMaint)
        Me.Controls.Add(Me.ChkTrMaint)
        Me.Controls.Add(Me.ChkTrailer)
        Me.Controls.Add(Me.ChkTruck)
        Me.Controls.Add(Me.chkCustomer)
        Me.Controls.Add(Me.ChkDriver)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ChkInvoice)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me, "AR_Form_ReIndex.htm")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ReIndex"
        Me.SyraLioHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Re-Index LIMS System Data files"
        CType(Me.C1SizerL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
