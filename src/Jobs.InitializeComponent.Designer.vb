Partial Class Jobs
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Jobs))
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.lblPickUpDockName = New System.Windows.Forms.Label
        Me.lblPickupDock = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.lblDropPostal = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.lblDropProv = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.lblDropCity = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.lblDropAddr = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lblPickPostal = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.lblPickProv = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.lblTrType = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.lblPickCity = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.lblPickAddr = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.lblComments = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.lblJobAmt = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.lblContainer = New System.Windows.Forms.Label
        Me.lblReferencenUm = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.lblBooking = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.lblSteamShip = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblTerminal = New System.Windows.Forms.Label
        Me.lblReturnDock = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.lblCanSize = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.lblDropName = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.lblPickFrom = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblFax = New System.Windows.Forms.Label
        Me.lblPostalCode = New System.Windows.Forms.Label
        Me.lblPhone = New System.Windows.Forms.Label
        Me.lblProvince = New System.Windows.Forms.Label
        Me.lblCity = New System.Windows.Forms.Label
        Me.lblAddr2 = New System.Windows.Forms.Label
        Me.lblAddr1 = New System.Windows.Forms.Label
        Me.lblCompany = New System.Windows.Forms.Label
        Me.lblContact = New System.Windows.Forms.Label
        Me.lblCust_Code = New System.Windows.Forms.Label
        Me.lblJobStatus = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblDropDate = New System.Windows.Forms.Label
        Me.lblJobNo = New System.Windows.Forms.Label
        Me.lblPickupDate = New System.Windows.Forms.Label
        Me.lblFaxCap = New System.Windows.Forms.Label
        Me.lblPhoneCap = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.TSFind = New System.Windows.Forms.ToolStripButton
        Me.TSFindDetail = New System.Windows.Forms.ToolStripButton
        Me.TSNew = New System.Windows.Forms.ToolStripButton
        Me.TSJobDetail = New System.Windows.Forms.ToolStripButton
        Me.TSNext = New System.Windows.Forms.ToolStripButton
        Me.TSPrevious = New System.Windows.Forms.ToolStripButton
        Me.TSPrint = New System.Windows.Forms.ToolStripButton
        Me.TSExit = New System.Windows.Forms.ToolStripButton
        Me.MnuInv = New System.Windows.Forms.MenuStrip
        Me.mnuFind = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSchDriver = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNewJob = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuJobDetail = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEditJob = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEditJobDetail = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuEditCustomer = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuEditRemoveCompletedStatus = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNext = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrevious = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuViewJobPay = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrintJob = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuJobsToDispatch = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuJobsCustToDispatch = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuJobsExit = New System.Windows.Forms.ToolStripMenuItem
        Me.ChkPayHourly = New System.Windows.Forms.CheckBox
        Me.ChkHourly = New System.Windows.Forms.CheckBox
        Me.lblPickLoad = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.lblDropLoad = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.lblContainer2 = New System.Windows.Forms.Label
        Me.lblCurrency = New System.Windows.Forms.Label
        Me.lblContPhone = New System.Windows.Forms.Label
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider
        Me.lblDispatched = New System.Windows.Forms.Label
        Me.lblResNum = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.lblResDate = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.lblWeightKG = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.lblLocation = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.ChkChgAppt = New System.Windows.Forms.CheckBox
        Me.lblChg = New System.Windows.Forms.Label
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        Me.MnuInv.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblPickUpDockName
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPickUpDockName, "AR_Form_Jobs.htm#Jobs_lblPickUpDockName")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPickUpDockName, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPickUpDockName.Location = New System.Drawing.Point(293, 258)
        Me.lblPickUpDockName.Name = "lblPickUpDockName"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPickUpDockName, True)
        Me.lblPickUpDockName.Size = New System.Drawing.Size(440, 18)
        Me.lblPickUpDockName.TabIndex = 238
        '
        'lblPickupDock
        '
        Me.lblPickupDock.BackColor = System.Drawing.Color.White
        Me.lblPickupDock.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPickupDock.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPickupDock, "AR_Form_Jobs.htm#Jobs_lblPickupDock")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPickupDock, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPickupDock.Location = New System.Drawing.Point(175, 258)
        Me.lblPickupDock.Name = "lblPickupDock"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPickupDock, True)
        Me.lblPickupDock.Size = New System.Drawing.Size(112, 18)
        Me.lblPickupDock.TabIndex = 237
        Me.lblPickupDock.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label15, "AR_Form_Jobs.htm#Jobs_Label15")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label15, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label15.Location = New System.Drawing.Point(5, 258)
        Me.Label15.Name = "Label15"
        Me.CNetHelpProvider.SetShowHelp(Me.Label15, True)
        Me.Label15.Size = New System.Drawing.Size(169, 18)
        Me.Label15.TabIndex = 236
        Me.Label15.Text = "Pickup Dock:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox5, "AR_Form_Jobs.htm#Jobs_GroupBox5")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox5, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox5.Location = New System.Drawing.Point(0, 593)
        Me.GroupBox5.Name = "GroupBox5"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox5, True)
        Me.GroupBox5.Size = New System.Drawing.Size(1033, 2)
        Me.GroupBox5.TabIndex = 235
        Me.GroupBox5.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox4, "AR_Form_Jobs.htm#Jobs_GroupBox4")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox4, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox4.Location = New System.Drawing.Point(0, 522)
        Me.GroupBox4.Name = "GroupBox4"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox4, True)
        Me.GroupBox4.Size = New System.Drawing.Size(1033, 2)
        Me.GroupBox4.TabIndex = 216
        Me.GroupBox4.TabStop = False
        '
        'lblDropPostal
        '
        Me.lblDropPostal.BackColor = System.Drawing.Color.White
        Me.lblDropPostal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDropPostal.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblDropPostal, "AR_Form_Jobs.htm#Jobs_lblDropPostal")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblDropPostal, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblDropPostal.Location = New System.Drawing.Point(858, 438)
        Me.lblDropPostal.Name = "lblDropPostal"
        Me.CNetHelpProvider.SetShowHelp(Me.lblDropPostal, True)
        Me.lblDropPostal.Size = New System.Drawing.Size(98, 18)
        Me.lblDropPostal.TabIndex = 215
        Me.lblDropPostal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label26, "AR_Form_Jobs.htm#Jobs_Label26")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label26, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label26.Location = New System.Drawing.Point(684, 438)
        Me.Label26.Name = "Label26"
        Me.CNetHelpProvider.SetShowHelp(Me.Label26, True)
        Me.Label26.Size = New System.Drawing.Size(170, 18)
        Me.Label26.TabIndex = 214
        Me.Label26.Text = "Deliver To -Postal/Zip Code:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDropProv
        '
        Me.lblDropProv.BackColor = System.Drawing.Color.White
        Me.lblDropProv.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDropProv.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblDropProv, "AR_Form_Jobs.htm#Jobs_lblDropProv")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblDropProv, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblDropProv.Location = New System.Drawing.Point(608, 438)
        Me.lblDropProv.Name = "lblDropProv"
        Me.CNetHelpProvider.SetShowHelp(Me.lblDropProv, True)
        Me.lblDropProv.Size = New System.Drawing.Size(37, 18)
        Me.lblDropProv.TabIndex = 213
        Me.lblDropProv.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label28, "AR_Form_Jobs.htm#Jobs_Label28")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label28, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label28.Location = New System.Drawing.Point(436, 438)
        Me.Label28.Name = "Label28"
        Me.CNetHelpProvider.SetShowHelp(Me.Label28, True)
        Me.Label28.Size = New System.Drawing.Size(171, 18)
        Me.Label28.TabIndex = 212
        Me.Label28.Text = "Deliver To - Province/State:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDropCity
        '
        Me.lblDropCity.BackColor = System.Drawing.Color.White
        Me.lblDropCity.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDropCity.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblDropCity, "AR_Form_Jobs.htm#Jobs_lblDropCity")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblDropCity, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblDropCity.Location = New System.Drawing.Point(175, 438)
        Me.lblDropCity.Name = "lblDropCity"
        Me.CNetHelpProvider.SetShowHelp(Me.lblDropCity, True)
        Me.lblDropCity.Size = New System.Drawing.Size(255, 18)
        Me.lblDropCity.TabIndex = 211
        Me.lblDropCity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label30, "AR_Form_Jobs.htm#Jobs_Label30")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label30, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label30.Location = New System.Drawing.Point(5, 438)
        Me.Label30.Name = "Label30"
        Me.CNetHelpProvider.SetShowHelp(Me.Label30, True)
        Me.Label30.Size = New System.Drawing.Size(169, 18)
        Me.Label30.TabIndex = 210
        Me.Label30.Text = "Deliver To - City:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDropAddr
        '
        Me.lblDropAddr.BackColor = System.Drawing.Color.White
        Me.lblDropAddr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDropAddr.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblDropAddr, "AR_Form_Jobs.htm#Jobs_lblDropAddr")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblDropAddr, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblDropAddr.Location = New System.Drawing.Point(175, 413)
        Me.lblDropAddr.Name = "lblDropAddr"
        Me.CNetHelpProvider.SetShowHelp(Me.lblDropAddr, True)
        Me.lblDropAddr.Size = New System.Drawing.Size(608, 18)
        Me.lblDropAddr.TabIndex = 209
        Me.lblDropAddr.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label32, "AR_Form_Jobs.htm#Jobs_Label32")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label32, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label32.Location = New System.Drawing.Point(5, 413)
        Me.Label32.Name = "Label32"
        Me.CNetHelpProvider.SetShowHelp(Me.Label32, True)
        Me.Label32.Size = New System.Drawing.Size(169, 18)
        Me.Label32.TabIndex = 208
        Me.Label32.Text = "Deliver To Address:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox3, "AR_Form_Jobs.htm#Jobs_GroupBox3")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox3, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox3.Location = New System.Drawing.Point(0, 381)
        Me.GroupBox3.Name = "GroupBox3"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox3, True)
        Me.GroupBox3.Size = New System.Drawing.Size(1033, 2)
        Me.GroupBox3.TabIndex = 207
        Me.GroupBox3.TabStop = False
        '
        'lblPickPostal
        '
        Me.lblPickPostal.BackColor = System.Drawing.Color.White
        Me.lblPickPostal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPickPostal.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPickPostal, "AR_Form_Jobs.htm#Jobs_lblPickPostal")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPickPostal, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPickPostal.Location = New System.Drawing.Point(407, 354)
        Me.lblPickPostal.Name = "lblPickPostal"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPickPostal, True)
        Me.lblPickPostal.Size = New System.Drawing.Size(112, 18)
        Me.lblPickPostal.TabIndex = 206
        Me.lblPickPostal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label25, "AR_Form_Jobs.htm#Jobs_Label25")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label25, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label25.Location = New System.Drawing.Point(239, 354)
        Me.Label25.Name = "Label25"
        Me.CNetHelpProvider.SetShowHelp(Me.Label25, True)
        Me.Label25.Size = New System.Drawing.Size(167, 18)
        Me.Label25.TabIndex = 205
        Me.Label25.Text = "Pickup -Postal/Zip Code:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPickProv
        '
        Me.lblPickProv.BackColor = System.Drawing.Color.White
        Me.lblPickProv.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPickProv.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPickProv, "AR_Form_Jobs.htm#Jobs_lblPickProv")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPickProv, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPickProv.Location = New System.Drawing.Point(175, 354)
        Me.lblPickProv.Name = "lblPickProv"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPickProv, True)
        Me.lblPickProv.Size = New System.Drawing.Size(39, 18)
        Me.lblPickProv.TabIndex = 204
        Me.lblPickProv.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label24, "AR_Form_Jobs.htm#Jobs_Label24")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label24, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label24.Location = New System.Drawing.Point(5, 354)
        Me.Label24.Name = "Label24"
        Me.CNetHelpProvider.SetShowHelp(Me.Label24, True)
        Me.Label24.Size = New System.Drawing.Size(169, 18)
        Me.Label24.TabIndex = 203
        Me.Label24.Text = "Pickup - Province/State:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTrType
        '
        Me.lblTrType.BackColor = System.Drawing.Color.White
        Me.lblTrType.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTrType.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblTrType, "AR_Form_Jobs.htm#Jobs_lblTrType")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblTrType, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblTrType.Location = New System.Drawing.Point(858, 327)
        Me.lblTrType.Name = "lblTrType"
        Me.CNetHelpProvider.SetShowHelp(Me.lblTrType, True)
        Me.lblTrType.Size = New System.Drawing.Size(145, 18)
        Me.lblTrType.TabIndex = 202
        Me.lblTrType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label23, "AR_Form_Jobs.htm#Jobs_Label23")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label23, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label23.Location = New System.Drawing.Point(762, 327)
        Me.Label23.Name = "Label23"
        Me.CNetHelpProvider.SetShowHelp(Me.Label23, True)
        Me.Label23.Size = New System.Drawing.Size(95, 18)
        Me.Label23.TabIndex = 201
        Me.Label23.Text = "Trailer Type:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPickCity
        '
        Me.lblPickCity.BackColor = System.Drawing.Color.White
        Me.lblPickCity.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPickCity.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPickCity, "AR_Form_Jobs.htm#Jobs_lblPickCity")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPickCity, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPickCity.Location = New System.Drawing.Point(175, 327)
        Me.lblPickCity.Name = "lblPickCity"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPickCity, True)
        Me.lblPickCity.Size = New System.Drawing.Size(255, 18)
        Me.lblPickCity.TabIndex = 200
        Me.lblPickCity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label22, "AR_Form_Jobs.htm#Jobs_Label22")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label22, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label22.Location = New System.Drawing.Point(5, 327)
        Me.Label22.Name = "Label22"
        Me.CNetHelpProvider.SetShowHelp(Me.Label22, True)
        Me.Label22.Size = New System.Drawing.Size(169, 18)
        Me.Label22.TabIndex = 199
        Me.Label22.Text = "Pickup - City:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPickAddr
        '
        Me.lblPickAddr.BackColor = System.Drawing.Color.White
        Me.lblPickAddr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPickAddr.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPickAddr, "AR_Form_Jobs.htm#Jobs_lblPickAddr")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPickAddr, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPickAddr.Location = New System.Drawing.Point(175, 303)
        Me.lblPickAddr.Name = "lblPickAddr"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPickAddr, True)
        Me.lblPickAddr.Size = New System.Drawing.Size(608, 18)
        Me.lblPickAddr.TabIndex = 198
        Me.lblPickAddr.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label21, "AR_Form_Jobs.htm#Jobs_Label21")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label21, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label21.Location = New System.Drawing.Point(5, 303)
        Me.Label21.Name = "Label21"
        Me.CNetHelpProvider.SetShowHelp(Me.Label21, True)
        Me.Label21.Size = New System.Drawing.Size(169, 18)
        Me.Label21.TabIndex = 197
        Me.Label21.Text = "Pickup Address:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblComments
        '
        Me.lblComments.BackColor = System.Drawing.Color.White
        Me.lblComments.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblComments.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblComments, "AR_Form_Jobs.htm#Jobs_lblComments")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblComments, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblComments.Location = New System.Drawing.Point(175, 615)
        Me.lblComments.Name = "lblComments"
        Me.CNetHelpProvider.SetShowHelp(Me.lblComments, True)
        Me.lblComments.Size = New System.Drawing.Size(748, 42)
        Me.lblComments.TabIndex = 196
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label20, "AR_Form_Jobs.htm#Jobs_Label20")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label20, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label20.Location = New System.Drawing.Point(5, 615)
        Me.Label20.Name = "Label20"
        Me.CNetHelpProvider.SetShowHelp(Me.Label20, True)
        Me.Label20.Size = New System.Drawing.Size(169, 20)
        Me.Label20.TabIndex = 195
        Me.Label20.Text = "Comments:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblJobAmt
        '
        Me.lblJobAmt.BackColor = System.Drawing.Color.White
        Me.lblJobAmt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblJobAmt.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblJobAmt, "AR_Form_Jobs.htm#Jobs_lblJobAmt")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblJobAmt, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblJobAmt.Location = New System.Drawing.Point(768, 538)
        Me.lblJobAmt.Name = "lblJobAmt"
        Me.CNetHelpProvider.SetShowHelp(Me.lblJobAmt, True)
        Me.lblJobAmt.Size = New System.Drawing.Size(155, 18)
        Me.lblJobAmt.TabIndex = 194
        Me.lblJobAmt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label19, "AR_Form_Jobs.htm#Jobs_Label19")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label19, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label19.Location = New System.Drawing.Point(696, 538)
        Me.Label19.Name = "Label19"
        Me.CNetHelpProvider.SetShowHelp(Me.Label19, True)
        Me.Label19.Size = New System.Drawing.Size(71, 18)
        Me.Label19.TabIndex = 193
        Me.Label19.Text = "Amount:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblContainer
        '
        Me.lblContainer.BackColor = System.Drawing.Color.SkyBlue
        Me.lblContainer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblContainer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContainer.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblContainer, "AR_Form_Jobs.htm#Jobs_lblContainer")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblContainer, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblContainer.Location = New System.Drawing.Point(826, 383)
        Me.lblContainer.Name = "lblContainer"
        Me.CNetHelpProvider.SetShowHelp(Me.lblContainer, True)
        Me.lblContainer.Size = New System.Drawing.Size(199, 24)
        Me.lblContainer.TabIndex = 192
        Me.lblContainer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblReferencenUm
        '
        Me.lblReferencenUm.BackColor = System.Drawing.Color.White
        Me.lblReferencenUm.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblReferencenUm.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblReferencenUm, "AR_Form_Jobs.htm#Jobs_lblReferencenUm")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblReferencenUm, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblReferencenUm.Location = New System.Drawing.Point(528, 568)
        Me.lblReferencenUm.Name = "lblReferencenUm"
        Me.CNetHelpProvider.SetShowHelp(Me.lblReferencenUm, True)
        Me.lblReferencenUm.Size = New System.Drawing.Size(217, 18)
        Me.lblReferencenUm.TabIndex = 190
        Me.lblReferencenUm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label14, "AR_Form_Jobs.htm#Jobs_Label14")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label14, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label14.Location = New System.Drawing.Point(399, 568)
        Me.Label14.Name = "Label14"
        Me.CNetHelpProvider.SetShowHelp(Me.Label14, True)
        Me.Label14.Size = New System.Drawing.Size(128, 18)
        Me.Label14.TabIndex = 189
        Me.Label14.Text = "Reference Number:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBooking
        '
        Me.lblBooking.BackColor = System.Drawing.Color.White
        Me.lblBooking.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBooking.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblBooking, "AR_Form_Jobs.htm#Jobs_lblBooking")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblBooking, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblBooking.Location = New System.Drawing.Point(175, 568)
        Me.lblBooking.Name = "lblBooking"
        Me.CNetHelpProvider.SetShowHelp(Me.lblBooking, True)
        Me.lblBooking.Size = New System.Drawing.Size(216, 18)
        Me.lblBooking.TabIndex = 188
        Me.lblBooking.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label11, "AR_Form_Jobs.htm#Jobs_Label11")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label11, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label11.Location = New System.Drawing.Point(5, 568)
        Me.Label11.Name = "Label11"
        Me.CNetHelpProvider.SetShowHelp(Me.Label11, True)
        Me.Label11.Size = New System.Drawing.Size(169, 18)
        Me.Label11.TabIndex = 187
        Me.Label11.Text = "Booking Number:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSteamShip
        '
        Me.lblSteamShip.BackColor = System.Drawing.Color.White
        Me.lblSteamShip.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSteamShip.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblSteamShip, "AR_Form_Jobs.htm#Jobs_lblSteamShip")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblSteamShip, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblSteamShip.Location = New System.Drawing.Point(175, 538)
        Me.lblSteamShip.Name = "lblSteamShip"
        Me.CNetHelpProvider.SetShowHelp(Me.lblSteamShip, True)
        Me.lblSteamShip.Size = New System.Drawing.Size(470, 18)
        Me.lblSteamShip.TabIndex = 186
        Me.lblSteamShip.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label9, "AR_Form_Jobs.htm#Jobs_Label9")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label9, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label9.Location = New System.Drawing.Point(5, 538)
        Me.Label9.Name = "Label9"
        Me.CNetHelpProvider.SetShowHelp(Me.Label9, True)
        Me.Label9.Size = New System.Drawing.Size(169, 18)
        Me.Label9.TabIndex = 185
        Me.Label9.Text = "Steamship Line:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTerminal
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblTerminal, "AR_Form_Jobs.htm#Jobs_lblTerminal")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblTerminal, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblTerminal.Location = New System.Drawing.Point(295, 487)
        Me.lblTerminal.Name = "lblTerminal"
        Me.CNetHelpProvider.SetShowHelp(Me.lblTerminal, True)
        Me.lblTerminal.Size = New System.Drawing.Size(440, 18)
        Me.lblTerminal.TabIndex = 184
        '
        'lblReturnDock
        '
        Me.lblReturnDock.BackColor = System.Drawing.Color.White
        Me.lblReturnDock.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblReturnDock.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblReturnDock, "AR_Form_Jobs.htm#Jobs_lblReturnDock")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblReturnDock, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblReturnDock.Location = New System.Drawing.Point(175, 487)
        Me.lblReturnDock.Name = "lblReturnDock"
        Me.CNetHelpProvider.SetShowHelp(Me.lblReturnDock, True)
        Me.lblReturnDock.Size = New System.Drawing.Size(112, 18)
        Me.lblReturnDock.TabIndex = 183
        Me.lblReturnDock.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label18, "AR_Form_Jobs.htm#Jobs_Label18")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label18, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label18.Location = New System.Drawing.Point(5, 487)
        Me.Label18.Name = "Label18"
        Me.CNetHelpProvider.SetShowHelp(Me.Label18, True)
        Me.Label18.Size = New System.Drawing.Size(169, 18)
        Me.Label18.TabIndex = 182
        Me.Label18.Text = "Return Dock:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCanSize
        '
        Me.lblCanSize.BackColor = System.Drawing.Color.White
        Me.lblCanSize.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCanSize.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblCanSize, "AR_Form_Jobs.htm#Jobs_lblCanSize")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblCanSize, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCanSize.Location = New System.Drawing.Point(858, 258)
        Me.lblCanSize.Name = "lblCanSize"
        Me.CNetHelpProvider.SetShowHelp(Me.lblCanSize, True)
        Me.lblCanSize.Size = New System.Drawing.Size(48, 18)
        Me.lblCanSize.TabIndex = 181
        Me.lblCanSize.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label17, "AR_Form_Jobs.htm#Jobs_Label17")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label17, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label17.Location = New System.Drawing.Point(762, 258)
        Me.Label17.Name = "Label17"
        Me.CNetHelpProvider.SetShowHelp(Me.Label17, True)
        Me.Label17.Size = New System.Drawing.Size(95, 18)
        Me.Label17.TabIndex = 180
        Me.Label17.Text = "Container Size:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDropName
        '
        Me.lblDropName.BackColor = System.Drawing.Color.White
        Me.lblDropName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDropName.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblDropName, "AR_Form_Jobs.htm#Jobs_lblDropName")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblDropName, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblDropName.Location = New System.Drawing.Point(175, 386)
        Me.lblDropName.Name = "lblDropName"
        Me.CNetHelpProvider.SetShowHelp(Me.lblDropName, True)
        Me.lblDropName.Size = New System.Drawing.Size(489, 18)
        Me.lblDropName.TabIndex = 179
        Me.lblDropName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label16, "AR_Form_Jobs.htm#Jobs_Label16")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label16, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label16.Location = New System.Drawing.Point(5, 386)
        Me.Label16.Name = "Label16"
        Me.CNetHelpProvider.SetShowHelp(Me.Label16, True)
        Me.Label16.Size = New System.Drawing.Size(169, 18)
        Me.Label16.TabIndex = 178
        Me.Label16.Text = "Delivery To:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPickFrom
        '
        Me.lblPickFrom.BackColor = System.Drawing.Color.White
        Me.lblPickFrom.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPickFrom.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPickFrom, "AR_Form_Jobs.htm#Jobs_lblPickFrom")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPickFrom, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPickFrom.Location = New System.Drawing.Point(175, 279)
        Me.lblPickFrom.Name = "lblPickFrom"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPickFrom, True)
        Me.lblPickFrom.Size = New System.Drawing.Size(470, 18)
        Me.lblPickFrom.TabIndex = 177
        Me.lblPickFrom.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label12, "AR_Form_Jobs.htm#Jobs_Label12")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label12, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label12.Location = New System.Drawing.Point(5, 279)
        Me.Label12.Name = "Label12"
        Me.CNetHelpProvider.SetShowHelp(Me.Label12, True)
        Me.Label12.Size = New System.Drawing.Size(169, 18)
        Me.Label12.TabIndex = 176
        Me.Label12.Text = "Pickup From:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFax
        '
        Me.lblFax.BackColor = System.Drawing.Color.White
        Me.lblFax.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFax.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblFax, "AR_Form_Jobs.htm#Jobs_lblFax")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblFax, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblFax.Location = New System.Drawing.Point(858, 177)
        Me.lblFax.Name = "lblFax"
        Me.CNetHelpProvider.SetShowHelp(Me.lblFax, True)
        Me.lblFax.Size = New System.Drawing.Size(155, 18)
        Me.lblFax.TabIndex = 168
        Me.lblFax.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPostalCode
        '
        Me.lblPostalCode.BackColor = System.Drawing.Color.White
        Me.lblPostalCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPostalCode.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPostalCode, "AR_Form_Jobs.htm#Jobs_lblPostalCode")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPostalCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPostalCode.Location = New System.Drawing.Point(858, 197)
        Me.lblPostalCode.Name = "lblPostalCode"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPostalCode, True)
        Me.lblPostalCode.Size = New System.Drawing.Size(145, 18)
        Me.lblPostalCode.TabIndex = 166
        Me.lblPostalCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPhone
        '
        Me.lblPhone.BackColor = System.Drawing.Color.White
        Me.lblPhone.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPhone.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPhone, "AR_Form_Jobs.htm#Jobs_lblPhone")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPhone, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPhone.Location = New System.Drawing.Point(858, 156)
        Me.lblPhone.Name = "lblPhone"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPhone, True)
        Me.lblPhone.Size = New System.Drawing.Size(155, 18)
        Me.lblPhone.TabIndex = 163
        Me.lblPhone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblProvince
        '
        Me.lblProvince.BackColor = System.Drawing.Color.White
        Me.lblProvince.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblProvince.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblProvince, "AR_Form_Jobs.htm#Jobs_lblProvince")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblProvince, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblProvince.Location = New System.Drawing.Point(552, 203)
        Me.lblProvince.Name = "lblProvince"
        Me.CNetHelpProvider.SetShowHelp(Me.lblProvince, True)
        Me.lblProvince.Size = New System.Drawing.Size(47, 18)
        Me.lblProvince.TabIndex = 162
        Me.lblProvince.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCity
        '
        Me.lblCity.BackColor = System.Drawing.Color.White
        Me.lblCity.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCity.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblCity, "AR_Form_Jobs.htm#Jobs_lblCity")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblCity, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCity.Location = New System.Drawing.Point(175, 203)
        Me.lblCity.Name = "lblCity"
        Me.CNetHelpProvider.SetShowHelp(Me.lblCity, True)
        Me.lblCity.Size = New System.Drawing.Size(252, 18)
        Me.lblCity.TabIndex = 161
        Me.lblCity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAddr2
        '
        Me.lblAddr2.BackColor = System.Drawing.Color.White
        Me.lblAddr2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAddr2.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblAddr2, "AR_Form_Jobs.htm#Jobs_lblAddr2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblAddr2, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblAddr2.Location = New System.Drawing.Point(175, 179)
        Me.lblAddr2.Name = "lblAddr2"
        Me.CNetHelpProvider.SetShowHelp(Me.lblAddr2, True)
        Me.lblAddr2.Size = New System.Drawing.Size(406, 18)
        Me.lblAddr2.TabIndex = 160
        Me.lblAddr2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAddr1
        '
        Me.lblAddr1.BackColor = System.Drawing.Color.White
        Me.lblAddr1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAddr1.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblAddr1, "AR_Form_Jobs.htm#Jobs_lblAddr1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblAddr1, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblAddr1.Location = New System.Drawing.Point(175, 156)
        Me.lblAddr1.Name = "lblAddr1"
        Me.CNetHelpProvider.SetShowHelp(Me.lblAddr1, True)
        Me.lblAddr1.Size = New System.Drawing.Size(406, 18)
        Me.lblAddr1.TabIndex = 159
        Me.lblAddr1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCompany
        '
        Me.lblCompany.BackColor = System.Drawing.Color.White
        Me.lblCompany.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCompany.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblCompany, "AR_Form_Jobs.htm#Jobs_lblCompany")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblCompany, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCompany.Location = New System.Drawing.Point(175, 134)
        Me.lblCompany.Name = "lblCompany"
        Me.CNetHelpProvider.SetShowHelp(Me.lblCompany, True)
        Me.lblCompany.Size = New System.Drawing.Size(470, 18)
        Me.lblCompany.TabIndex = 158
        Me.lblCompany.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblContact
        '
        Me.lblContact.BackColor = System.Drawing.Color.White
        Me.lblContact.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblContact.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblContact, "AR_Form_Jobs.htm#Jobs_lblContact")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblContact, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblContact.Location = New System.Drawing.Point(542, 112)
        Me.lblContact.Name = "lblContact"
        Me.CNetHelpProvider.SetShowHelp(Me.lblContact, True)
        Me.lblContact.Size = New System.Drawing.Size(323, 18)
        Me.lblContact.TabIndex = 157
        Me.lblContact.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCust_Code
        '
        Me.lblCust_Code.BackColor = System.Drawing.Color.White
        Me.lblCust_Code.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCust_Code.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblCust_Code, "AR_Form_Jobs.htm#Jobs_lblCust_Code")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblCust_Code, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCust_Code.Location = New System.Drawing.Point(175, 112)
        Me.lblCust_Code.Name = "lblCust_Code"
        Me.CNetHelpProvider.SetShowHelp(Me.lblCust_Code, True)
        Me.lblCust_Code.Size = New System.Drawing.Size(228, 18)
        Me.lblCust_Code.TabIndex = 156
        Me.lblCust_Code.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJobStatus
        '
        Me.lblJobStatus.AutoSize = True
        Me.lblJobStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblJobStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblJobStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJobStatus.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblJobStatus, "AR_Form_Jobs.htm#Jobs_lblJobStatus")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblJobStatus, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblJobStatus.Location = New System.Drawing.Point(672, 135)
        Me.lblJobStatus.Name = "lblJobStatus"
        Me.CNetHelpProvider.SetShowHelp(Me.lblJobStatus, True)
        Me.lblJobStatus.Size = New System.Drawing.Size(59, 18)
        Me.lblJobStatus.TabIndex = 152
        Me.lblJobStatus.Text = "Posted"
        Me.lblJobStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox2, "AR_Form_Jobs.htm#Jobs_GroupBox2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox2, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 229)
        Me.GroupBox2.Name = "GroupBox2"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox2, True)
        Me.GroupBox2.Size = New System.Drawing.Size(1033, 2)
        Me.GroupBox2.TabIndex = 151
        Me.GroupBox2.TabStop = False
        '
        'lblDropDate
        '
        Me.lblDropDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDropDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDropDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDropDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblDropDate, "AR_Form_Jobs.htm#Jobs_lblDropDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblDropDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblDropDate.Location = New System.Drawing.Point(768, 69)
        Me.lblDropDate.Name = "lblDropDate"
        Me.CNetHelpProvider.SetShowHelp(Me.lblDropDate, True)
        Me.lblDropDate.Size = New System.Drawing.Size(243, 20)
        Me.lblDropDate.TabIndex = 150
        Me.lblDropDate.Text = "Return Date:"
        Me.lblDropDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblJobNo
        '
        Me.lblJobNo.BackColor = System.Drawing.Color.SkyBlue
        Me.lblJobNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblJobNo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblJobNo.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJobNo.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblJobNo, "AR_Form_Jobs.htm#Jobs_lblJobNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblJobNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblJobNo.Location = New System.Drawing.Point(411, 65)
        Me.lblJobNo.Name = "lblJobNo"
        Me.CNetHelpProvider.SetShowHelp(Me.lblJobNo, True)
        Me.lblJobNo.Size = New System.Drawing.Size(140, 24)
        Me.lblJobNo.TabIndex = 149
        Me.lblJobNo.Text = "Job Number"
        Me.lblJobNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPickupDate
        '
        Me.lblPickupDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPickupDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPickupDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPickupDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPickupDate, "AR_Form_Jobs.htm#Jobs_lblPickupDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPickupDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPickupDate.Location = New System.Drawing.Point(7, 69)
        Me.lblPickupDate.Name = "lblPickupDate"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPickupDate, True)
        Me.lblPickupDate.Size = New System.Drawing.Size(244, 20)
        Me.lblPickupDate.TabIndex = 148
        Me.lblPickupDate.Text = "Pickup Date:"
        Me.lblPickupDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFaxCap
        '
        Me.lblFaxCap.BackColor = System.Drawing.Color.Transparent
        Me.lblFaxCap.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblFaxCap, "AR_Form_Jobs.htm#Jobs_lblFaxCap")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblFaxCap, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblFaxCap.Location = New System.Drawing.Point(747, 177)
        Me.lblFaxCap.Name = "lblFaxCap"
        Me.CNetHelpProvider.SetShowHelp(Me.lblFaxCap, True)
        Me.lblFaxCap.Size = New System.Drawing.Size(110, 18)
        Me.lblFaxCap.TabIndex = 132
        Me.lblFaxCap.Text = "FAX:"
        Me.lblFaxCap.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPhoneCap
        '
        Me.lblPhoneCap.BackColor = System.Drawing.Color.Transparent
        Me.lblPhoneCap.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPhoneCap, "AR_Form_Jobs.htm#Jobs_lblPhoneCap")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPhoneCap, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPhoneCap.Location = New System.Drawing.Point(690, 156)
        Me.lblPhoneCap.Name = "lblPhoneCap"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPhoneCap, True)
        Me.lblPhoneCap.Size = New System.Drawing.Size(167, 18)
        Me.lblPhoneCap.TabIndex = 131
        Me.lblPhoneCap.Text = "Telephone #:"
        Me.lblPhoneCap.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Blue
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox1, "AR_Form_Jobs.htm#Jobs_GroupBox1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 96)
        Me.GroupBox1.Name = "GroupBox1"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(1033, 2)
        Me.GroupBox1.TabIndex = 135
        Me.GroupBox1.TabStop = False
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label10, "AR_Form_Jobs.htm#Jobs_Label10")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label10, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label10.Location = New System.Drawing.Point(437, 112)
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
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label7, "AR_Form_Jobs.htm#Jobs_Label7")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label7, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label7.Location = New System.Drawing.Point(744, 197)
        Me.Label7.Name = "Label7"
        Me.CNetHelpProvider.SetShowHelp(Me.Label7, True)
        Me.Label7.Size = New System.Drawing.Size(113, 18)
        Me.Label7.TabIndex = 124
        Me.Label7.Text = "Postal /Zip Code:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label6, "AR_Form_Jobs.htm#Jobs_Label6")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label6, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label6.Location = New System.Drawing.Point(447, 203)
        Me.Label6.Name = "Label6"
        Me.CNetHelpProvider.SetShowHelp(Me.Label6, True)
        Me.Label6.Size = New System.Drawing.Size(104, 18)
        Me.Label6.TabIndex = 130
        Me.Label6.Text = "Province / State:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label5, "AR_Form_Jobs.htm#Jobs_Label5")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label5, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label5.Location = New System.Drawing.Point(5, 203)
        Me.Label5.Name = "Label5"
        Me.CNetHelpProvider.SetShowHelp(Me.Label5, True)
        Me.Label5.Size = New System.Drawing.Size(169, 18)
        Me.Label5.TabIndex = 129
        Me.Label5.Text = "City:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label4, "AR_Form_Jobs.htm#Jobs_Label4")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label4, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label4.Location = New System.Drawing.Point(5, 179)
        Me.Label4.Name = "Label4"
        Me.CNetHelpProvider.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(169, 18)
        Me.Label4.TabIndex = 128
        Me.Label4.Text = "Address Line 2:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label3, "AR_Form_Jobs.htm#Jobs_Label3")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(3, 156)
        Me.Label3.Name = "Label3"
        Me.CNetHelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(169, 18)
        Me.Label3.TabIndex = 127
        Me.Label3.Text = "Address Line 1:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label2, "AR_Form_Jobs.htm#Jobs_Label2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(5, 134)
        Me.Label2.Name = "Label2"
        Me.CNetHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(169, 18)
        Me.Label2.TabIndex = 126
        Me.Label2.Text = "Customer Name:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label1, "AR_Form_Jobs.htm#Jobs_Label1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(3, 112)
        Me.Label1.Name = "Label1"
        Me.CNetHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(169, 18)
        Me.Label1.TabIndex = 125
        Me.Label1.Text = "Customer Code:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStrip
        '
        Me.ToolStrip.BackColor = System.Drawing.Color.CornflowerBlue
        Me.CNetHelpProvider.SetHelpKeyword(Me.ToolStrip, "AR_Form_Jobs.htm#Jobs_ToolStrip")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ToolStrip, System.Windows.Forms.HelpNavigator.Topic)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSFind, Me.TSFindDetail, Me.TSNew, Me.TSJobDetail, Me.TSNext, Me.TSPrevious, Me.TSPrint, Me.TSExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip.Name = "ToolStrip"
        Me.CNetHelpProvider.SetShowHelp(Me.ToolStrip, True)
        Me.ToolStrip.Size = New System.Drawing.Size(1025, 27)
        Me.ToolStrip.TabIndex = 254
        '
        'TSFind
        '
        Me.TSFind.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSFind.Image = CType(resources.GetObject("TSFind.Image"), System.Drawing.Image)
        Me.TSFind.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSFind.Name = "TSFind"
        Me.TSFind.Size = New System.Drawing.Size(24, 24)
        Me.TSFind.Text = "Find"
        Me.TSFind.ToolTipText = "Search Job"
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
        Me.TSNew.ToolTipText = "New Job"
        '
        'TSJobDetail
        '
        Me.TSJobDetail.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSJobDetail.Image = CType(resources.GetObject("TSJobDetail.Image"), System.Drawing.Image)
        Me.TSJobDetail.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSJobDetail.Name = "TSJobDetail"
        Me.TSJobDetail.Size = New System.Drawing.Size(24, 24)
        Me.TSJobDetail.Text = "Job Detail"
        Me.TSJobDetail.ToolTipText = "Dispatch Detail"
        '
        'TSNext
        '
        Me.TSNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSNext.Image = CType(resources.GetObject("TSNext.Image"), System.Drawing.Image)
        Me.TSNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSNext.Name = "TSNext"
        Me.TSNext.Size = New System.Drawing.Size(24, 24)
        Me.TSNext.Text = "Next"
        Me.TSNext.ToolTipText = "Move to Next Job"
        '
        'TSPrevious
        '
        Me.TSPrevious.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSPrevious.Image = CType(resources.GetObject("TSPrevious.Image"), System.Drawing.Image)
        Me.TSPrevious.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSPrevious.Name = "TSPrevious"
        Me.TSPrevious.Size = New System.Drawing.Size(24, 24)
        Me.TSPrevious.Text = "Previous"
        Me.TSPrevious.ToolTipText = "Move to Previous Job"
        '
        'TSPrint
        '
        Me.TSPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSPrint.Image = CType(resources.GetObject("TSPrint.Image"), System.Drawing.Image)
        Me.TSPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSPrint.Name = "TSPrint"
        Me.TSPrint.Size = New System.Drawing.Size(24, 24)
        Me.TSPrint.Text = "Print"
        Me.TSPrint.ToolTipText = "Print Job Displayed"
        '
        'TSExit
        '
        Me.TSExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSExit.Image = CType(resources.GetObject("TSExit.Image"), System.Drawing.Image)
        Me.TSExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSExit.Name = "TSExit"
        Me.TSExit.Size = New System.Drawing.Size(24, 24)
        Me.TSExit.Text = "Exit"
        Me.TSExit.ToolTipText = "Close and Exit Job Screen"
        '
        'MnuInv
        '
        Me.MnuInv.BackColor = System.Drawing.Color.LightSteelBlue
        Me.MnuInv.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFind, Me.mnuSchDriver, Me.mnuNewJob, Me.mnuJobDetail, Me.mnuEdit, Me.mnuNext, Me.mnuPrevious, Me.mnuViewJobPay, Me.mnuPrintJob, Me.mnuJobsToDispatch, Me.mnuJobsCustToDispatch, Me.mnuJobsExit})
        Me.MnuInv.Location = New System.Drawing.Point(0, 0)
        Me.MnuInv.Name = "MnuInv"
        Me.MnuInv.Size = New System.Drawing.Size(1025, 24)
        Me.MnuInv.TabIndex = 253
        Me.MnuInv.Text = "Jobs Menu"
        '
        'mnuFind
        '
        Me.mnuFind.Name = "mnuFind"
        Me.mnuFind.Size = New System.Drawing.Size(42, 20)
        Me.mnuFind.Text = "&Find"
        Me.mnuFind.ToolTipText = "Search Previously created Jobs"
        '
        'mnuSchDriver
        '
        Me.mnuSchDriver.Name = "mnuSchDriver"
        Me.mnuSchDriver.Size = New System.Drawing.Size(87, 20)
        Me.mnuSchDriver.Text = "&Search Detail"
        Me.mnuSchDriver.ToolTipText = "Search by Job Detail"
        '
        'mnuNewJob
        '
        Me.mnuNewJob.Name = "mnuNewJob"
        Me.mnuNewJob.Size = New System.Drawing.Size(43, 20)
        Me.mnuNewJob.Text = "&New"
        Me.mnuNewJob.ToolTipText = "Create A New Job"
        '
        'mnuJobDetail
        '
        Me.mnuJobDetail.Name = "mnuJobDetail"
        Me.mnuJobDetail.Size = New System.Drawing.Size(92, 20)
        Me.mnuJobDetail.Text = "&Job Pay Detail"
        Me.mnuJobDetail.ToolTipText = "Job Detail"
        '
        'mnuEdit
        '
        Me.mnuEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEditJob, Me.mnuEditJobDetail, Me.ToolStripSeparator2, Me.mnuEditCustomer, Me.ToolStripSeparator1, Me.mnuEditRemoveCompletedStatus})
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Size = New System.Drawing.Size(39, 20)
        Me.mnuEdit.Text = "&Edit"
        Me.mnuEdit.ToolTipText = "Edit (Change) Invoice"
        '
        'mnuEditJob
        '
        Me.mnuEditJob.Name = "mnuEditJob"
        Me.mnuEditJob.Size = New System.Drawing.Size(214, 22)
        Me.mnuEditJob.Text = "&Job Information"
        Me.mnuEditJob.ToolTipText = "Edit (Modify) Job information "
        '
        'mnuEditJobDetail
        '
        Me.mnuEditJobDetail.Name = "mnuEditJobDetail"
        Me.mnuEditJobDetail.Size = New System.Drawing.Size(214, 22)
        Me.mnuEditJobDetail.Text = "Dispatch &Detail"
        Me.mnuEditJobDetail.ToolTipText = "Change (Modify) Job Detail"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(211, 6)
        '
        'mnuEditCustomer
        '
        Me.mnuEditCustomer.Name = "mnuEditCustomer"
        Me.mnuEditCustomer.Size = New System.Drawing.Size(214, 22)
        Me.mnuEditCustomer.Text = "&Customer"
        Me.mnuEditCustomer.ToolTipText = "Change (Modify)  Customer Profile"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(211, 6)
        '
        'mnuEditRemoveCompletedStatus
        '
        Me.mnuEditRemoveCompletedStatus.Name = "mnuEditRemoveCompletedStatus"
        Me.mnuEditRemoveCompletedStatus.Size = New System.Drawing.Size(214, 22)
        Me.mnuEditRemoveCompletedStatus.Text = "&Remove Completed Status"
        '
        'mnuNext
        '
        Me.mnuNext.Name = "mnuNext"
        Me.mnuNext.Size = New System.Drawing.Size(43, 20)
        Me.mnuNext.Text = "Nex&t"
        Me.mnuNext.ToolTipText = "Move to Next Job"
        '
        'mnuPrevious
        '
        Me.mnuPrevious.Name = "mnuPrevious"
        Me.mnuPrevious.Size = New System.Drawing.Size(64, 20)
        Me.mnuPrevious.Text = "Pre&vious"
        Me.mnuPrevious.ToolTipText = "Move to Previous Job"
        '
        'mnuViewJobPay
        '
        Me.mnuViewJobPay.Name = "mnuViewJobPay"
        Me.mnuViewJobPay.Size = New System.Drawing.Size(99, 20)
        Me.mnuViewJobPay.Text = "&View Pay Detail"
        '
        'mnuPrintJob
        '
        Me.mnuPrintJob.Name = "mnuPrintJob"
        Me.mnuPrintJob.Size = New System.Drawing.Size(65, 20)
        Me.mnuPrintJob.Text = "&Print Job"
        Me.mnuPrintJob.ToolTipText = "Print Job Displayed"
        '
        'mnuJobsToDispatch
        '
        Me.mnuJobsToDispatch.Name = "mnuJobsToDispatch"
        Me.mnuJobsToDispatch.Size = New System.Drawing.Size(82, 20)
        Me.mnuJobsToDispatch.Text = "To Dispatc&h"
        '
        'mnuJobsCustToDispatch
        '
        Me.mnuJobsCustToDispatch.Name = "mnuJobsCustToDispatch"
        Me.mnuJobsCustToDispatch.Size = New System.Drawing.Size(136, 20)
        Me.mnuJobsCustToDispatch.Text = "Dispatch by &Customer"
        '
        'mnuJobsExit
        '
        Me.mnuJobsExit.Name = "mnuJobsExit"
        Me.mnuJobsExit.Size = New System.Drawing.Size(37, 20)
        Me.mnuJobsExit.Text = "E&xit"
        Me.mnuJobsExit.ToolTipText = "Cloase and Exit Job Screen"
        '
        'ChkPayHourly
        '
        Me.ChkPayHourly.AutoSize = True
        Me.ChkPayHourly.Enabled = False
        Me.ChkPayHourly.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkPayHourly, "AR_Form_Jobs.htm#Jobs_ChkPayHourly")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkPayHourly, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkPayHourly.Location = New System.Drawing.Point(753, 486)
        Me.ChkPayHourly.Name = "ChkPayHourly"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkPayHourly, True)
        Me.ChkPayHourly.Size = New System.Drawing.Size(240, 19)
        Me.ChkPayHourly.TabIndex = 256
        Me.ChkPayHourly.Text = "Pay Driver/Owner on Hourly Basis"
        Me.ChkPayHourly.UseVisualStyleBackColor = True
        '
        'ChkHourly
        '
        Me.ChkHourly.AutoSize = True
        Me.ChkHourly.Enabled = False
        Me.ChkHourly.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkHourly, "AR_Form_Jobs.htm#Jobs_ChkHourly")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkHourly, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkHourly.Location = New System.Drawing.Point(753, 464)
        Me.ChkHourly.Name = "ChkHourly"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkHourly, True)
        Me.ChkHourly.Size = New System.Drawing.Size(175, 19)
        Me.ChkHourly.TabIndex = 255
        Me.ChkHourly.Text = "Invoice on Hourly Basis"
        Me.ChkHourly.UseVisualStyleBackColor = True
        '
        'lblPickLoad
        '
        Me.lblPickLoad.BackColor = System.Drawing.Color.White
        Me.lblPickLoad.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPickLoad.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPickLoad, "AR_Form_Jobs.htm#Jobs_lblPickLoad")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPickLoad, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPickLoad.Location = New System.Drawing.Point(858, 234)
        Me.lblPickLoad.Name = "lblPickLoad"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPickLoad, True)
        Me.lblPickLoad.Size = New System.Drawing.Size(81, 18)
        Me.lblPickLoad.TabIndex = 258
        Me.lblPickLoad.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label13, "AR_Form_Jobs.htm#Jobs_Label13")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label13, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label13.Location = New System.Drawing.Point(762, 234)
        Me.Label13.Name = "Label13"
        Me.CNetHelpProvider.SetShowHelp(Me.Label13, True)
        Me.Label13.Size = New System.Drawing.Size(95, 18)
        Me.Label13.TabIndex = 257
        Me.Label13.Text = "Load:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDropLoad
        '
        Me.lblDropLoad.BackColor = System.Drawing.Color.White
        Me.lblDropLoad.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDropLoad.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblDropLoad, "AR_Form_Jobs.htm#Jobs_lblDropLoad")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblDropLoad, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblDropLoad.Location = New System.Drawing.Point(175, 464)
        Me.lblDropLoad.Name = "lblDropLoad"
        Me.CNetHelpProvider.SetShowHelp(Me.lblDropLoad, True)
        Me.lblDropLoad.Size = New System.Drawing.Size(81, 18)
        Me.lblDropLoad.TabIndex = 260
        Me.lblDropLoad.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label27, "AR_Form_Jobs.htm#Jobs_Label27")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label27, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label27.Location = New System.Drawing.Point(79, 464)
        Me.Label27.Name = "Label27"
        Me.CNetHelpProvider.SetShowHelp(Me.Label27, True)
        Me.Label27.Size = New System.Drawing.Size(95, 18)
        Me.Label27.TabIndex = 259
        Me.Label27.Text = "Load:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblContainer2
        '
        Me.lblContainer2.BackColor = System.Drawing.Color.SkyBlue
        Me.lblContainer2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblContainer2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContainer2.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblContainer2, "AR_Form_Jobs.htm#Jobs_lblContainer2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblContainer2, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblContainer2.Location = New System.Drawing.Point(826, 410)
        Me.lblContainer2.Name = "lblContainer2"
        Me.CNetHelpProvider.SetShowHelp(Me.lblContainer2, True)
        Me.lblContainer2.Size = New System.Drawing.Size(199, 24)
        Me.lblContainer2.TabIndex = 261
        Me.lblContainer2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCurrency
        '
        Me.lblCurrency.BackColor = System.Drawing.Color.White
        Me.lblCurrency.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCurrency.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblCurrency, "AR_Form_Jobs.htm#Jobs_lblCurrency")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblCurrency, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCurrency.Location = New System.Drawing.Point(858, 568)
        Me.lblCurrency.Name = "lblCurrency"
        Me.CNetHelpProvider.SetShowHelp(Me.lblCurrency, True)
        Me.lblCurrency.Size = New System.Drawing.Size(48, 18)
        Me.lblCurrency.TabIndex = 285
        Me.lblCurrency.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblContPhone
        '
        Me.lblContPhone.BackColor = System.Drawing.Color.Transparent
        Me.lblContPhone.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblContPhone, "AR_Form_Jobs.htm#Jobs_lblContPhone")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblContPhone, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblContPhone.Location = New System.Drawing.Point(764, 568)
        Me.lblContPhone.Name = "lblContPhone"
        Me.CNetHelpProvider.SetShowHelp(Me.lblContPhone, True)
        Me.lblContPhone.Size = New System.Drawing.Size(93, 18)
        Me.lblContPhone.TabIndex = 284
        Me.lblContPhone.Text = "Currency:"
        Me.lblContPhone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "AR.chm"
        '
        'lblDispatched
        '
        Me.lblDispatched.AutoSize = True
        Me.lblDispatched.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDispatched.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDispatched.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDispatched.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblDispatched, "AR_Form_Jobs.htm#Jobs_lblJobStatus")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblDispatched, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblDispatched.Location = New System.Drawing.Point(858, 134)
        Me.lblDispatched.Name = "lblDispatched"
        Me.CNetHelpProvider.SetShowHelp(Me.lblDispatched, True)
        Me.lblDispatched.Size = New System.Drawing.Size(107, 18)
        Me.lblDispatched.TabIndex = 288
        Me.lblDispatched.Text = "DISPATCHED"
        Me.lblDispatched.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblResNum
        '
        Me.lblResNum.BackColor = System.Drawing.Color.White
        Me.lblResNum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblResNum.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblResNum, "")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblResNum, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblResNum.Location = New System.Drawing.Point(175, 234)
        Me.lblResNum.Name = "lblResNum"
        Me.CNetHelpProvider.SetShowHelp(Me.lblResNum, True)
        Me.lblResNum.Size = New System.Drawing.Size(151, 18)
        Me.lblResNum.TabIndex = 290
        Me.lblResNum.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label31, "")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label31, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label31.Location = New System.Drawing.Point(5, 234)
        Me.Label31.Name = "Label31"
        Me.CNetHelpProvider.SetShowHelp(Me.Label31, True)
        Me.Label31.Size = New System.Drawing.Size(169, 18)
        Me.Label31.TabIndex = 289
        Me.Label31.Text = "Reservation #:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblResDate
        '
        Me.lblResDate.BackColor = System.Drawing.Color.White
        Me.lblResDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblResDate.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblResDate, "")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblResDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblResDate.Location = New System.Drawing.Point(552, 234)
        Me.lblResDate.Name = "lblResDate"
        Me.CNetHelpProvider.SetShowHelp(Me.lblResDate, True)
        Me.lblResDate.Size = New System.Drawing.Size(183, 18)
        Me.lblResDate.TabIndex = 292
        Me.lblResDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label33, "")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label33, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label33.Location = New System.Drawing.Point(382, 234)
        Me.Label33.Name = "Label33"
        Me.CNetHelpProvider.SetShowHelp(Me.Label33, True)
        Me.Label33.Size = New System.Drawing.Size(169, 18)
        Me.Label33.TabIndex = 291
        Me.Label33.Text = "Reservation Date #:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWeightKG
        '
        Me.lblWeightKG.BackColor = System.Drawing.Color.White
        Me.lblWeightKG.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblWeightKG.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblWeightKG, "")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblWeightKG, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblWeightKG.Location = New System.Drawing.Point(858, 279)
        Me.lblWeightKG.Name = "lblWeightKG"
        Me.CNetHelpProvider.SetShowHelp(Me.lblWeightKG, True)
        Me.lblWeightKG.Size = New System.Drawing.Size(128, 18)
        Me.lblWeightKG.TabIndex = 294
        Me.lblWeightKG.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label34, "")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label34, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label34.Location = New System.Drawing.Point(762, 279)
        Me.Label34.Name = "Label34"
        Me.CNetHelpProvider.SetShowHelp(Me.Label34, True)
        Me.Label34.Size = New System.Drawing.Size(95, 18)
        Me.Label34.TabIndex = 293
        Me.Label34.Text = "Weight KG:"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLocation
        '
        Me.lblLocation.BackColor = System.Drawing.Color.White
        Me.lblLocation.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLocation.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblLocation, "")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblLocation, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblLocation.Location = New System.Drawing.Point(748, 354)
        Me.lblLocation.Name = "lblLocation"
        Me.CNetHelpProvider.SetShowHelp(Me.lblLocation, True)
        Me.lblLocation.Size = New System.Drawing.Size(255, 18)
        Me.lblLocation.TabIndex = 296
        Me.lblLocation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label29, "AR_Form_Jobs.htm#Jobs_Label22")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label29, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label29.Location = New System.Drawing.Point(576, 354)
        Me.Label29.Name = "Label29"
        Me.CNetHelpProvider.SetShowHelp(Me.Label29, True)
        Me.Label29.Size = New System.Drawing.Size(169, 18)
        Me.Label29.TabIndex = 295
        Me.Label29.Text = "Container Location - Pick-up:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ChkChgAppt
        '
        Me.ChkChgAppt.AutoSize = True
        Me.ChkChgAppt.Enabled = False
        Me.ChkChgAppt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkChgAppt, "")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkChgAppt, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkChgAppt.Location = New System.Drawing.Point(369, 487)
        Me.ChkChgAppt.Name = "ChkChgAppt"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkChgAppt, True)
        Me.ChkChgAppt.Size = New System.Drawing.Size(198, 19)
        Me.ChkChgAppt.TabIndex = 297
        Me.ChkChgAppt.Text = "Port Reservation Fee Apply"
        Me.ChkChgAppt.UseVisualStyleBackColor = True
        '
        'lblChg
        '
        Me.lblChg.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblChg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblChg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblChg, "AR_Form_FrmInv.htm#FrmInv_lblInvDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblChg, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblChg.Location = New System.Drawing.Point(351, 667)
        Me.lblChg.Name = "lblChg"
        Me.CNetHelpProvider.SetShowHelp(Me.lblChg, True)
        Me.lblChg.Size = New System.Drawing.Size(370, 19)
        Me.lblChg.TabIndex = 410
        Me.lblChg.Text = "Updated by:"
        Me.lblChg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Jobs
        '
        Me.C1SL.SetAutoResize(Me, True)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(1025, 690)
        Me.Controls.Add(Me.lblChg)
        Me.Controls.Add(Me.ChkChgAppt)
        Me.Controls.Add(Me.lblLocation)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.lblWeightKG)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.lblResDate)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.lblResNum)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.lblDispatched)
        Me.Controls.Add(Me.lblCurrency)
        Me.Controls.Add(Me.lblContPhone)
        Me.Controls.Add(Me.lblContainer2)
        Me.Controls.Add(Me.lblDropLoad)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.lblPickLoad)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.ChkPayHourly)
        Me.Controls.Add(Me.ChkHourly)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MnuInv)
        Me.Controls.Add(Me.lblContainer)
        Me.Controls.Add(Me.lblDropDate)
        Me.Controls.Add(Me.lblPickUpDockName)
        Me.Controls.Add(Me.lblJobNo)
        Me.Controls.Add(Me.lblContact)
        Me.Controls.Add(Me.lblPickupDate)
        Me.Controls.Add(Me.lblCust_Code)
        Me.Controls.Add(Me.lblCompany)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.lblFax)
        Me.Controls.Add(Me.lblJobStatus)
        Me.Controls.Add(Me.lblAddr1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblPostalCode)
        Me.Controls.Add(Me.lblPickupDock)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.lblProvince)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.lblPhoneCap)
        Me.Controls.Add(Me.lblComments)
        Me.Controls.Add(Me.lblAddr2)
        Me.Controls.Add(Me.lblPickAddr)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblPickPostal)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.lblCanSize)
        Me.Controls.Add(Me.lblPickProv)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.lblFaxCap)
        Me.Controls.Add(Me.lblDropPostal)
        Me.Controls.Add(Me.lblPickFrom)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblTrType)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.lblPickCity)
        Me.Controls.Add(Me.lblDropProv)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.lblBooking)
        Me.Controls.Add(Me.lblDropCity)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.lblReferencenUm)
        Me.Controls.Add(Me.lblTerminal)
        Me.Controls.Add(Me.lblDropAddr)
        Me.Controls.Add(Me.lblReturnDock)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.lblJobAmt)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblDropName)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.lblSteamShip)
        Me.Controls.Add(Me.Label19)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me, "AR_Form_Jobs.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Jobs"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Jobs"
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.MnuInv.ResumeLayout(False)
        Me.MnuInv.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
