Partial Public Class EditJob
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EditJob))
        Me.lblPickupDock = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtPickUpDock = New System.Windows.Forms.TextBox
        Me.cmbTrType = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.CmbCanSize = New System.Windows.Forms.ComboBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtDropPostal = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtDropProv = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtDropCity = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtDropAddr = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtDropName = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtPickPostal = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtPickProv = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtPickCity = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtPickAddr = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.C1NJobAmt = New C1.Win.C1Input.C1NumericEdit
        Me.lblJobStatus = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.C1DDropDate = New C1.Win.C1Input.C1DateEdit
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblReturnDock = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtReturnDock = New System.Windows.Forms.TextBox
        Me.txtContainer = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtReferenceNum = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtSteamShip = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblCustName = New System.Windows.Forms.Label
        Me.txtJobNo = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtComments = New System.Windows.Forms.TextBox
        Me.C1DPickupDate = New C1.Win.C1Input.C1DateEdit
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtBooking = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtPickFrom = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtCust_Code = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.ChkHourly = New System.Windows.Forms.CheckBox
        Me.ChkPayHourly = New System.Windows.Forms.CheckBox
        Me.CmbPickLoad = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.CmbDropLoad = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtContainer2 = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.CmbCurrency = New System.Windows.Forms.ComboBox
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.C1NWeightKG = New C1.Win.C1Input.C1NumericEdit
        Me.txtResNum = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.C1DResDate = New C1.Win.C1Input.C1DateEdit
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.txtLocation = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.ChkChgAppt = New System.Windows.Forms.CheckBox
        Me.lblChg = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.C1DCutOffDate = New C1.Win.C1Input.C1DateEdit
        CType(Me.C1NJobAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DDropDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DPickupDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NWeightKG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DResDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DCutOffDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblPickupDock
        '
        Me.lblPickupDock.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPickupDock.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPickupDock, "AR_Form_EditJob.htm#EditJob_lblPickupDock")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPickupDock, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPickupDock.Location = New System.Drawing.Point(327, 310)
        Me.lblPickupDock.Name = "lblPickupDock"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPickupDock, True)
        Me.lblPickupDock.Size = New System.Drawing.Size(409, 19)
        Me.lblPickupDock.TabIndex = 204
        Me.lblPickupDock.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPickupDock.UseMnemonic = False
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label22, "AR_Form_EditJob.htm#EditJob_Label22")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label22, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label22.Location = New System.Drawing.Point(12, 310)
        Me.Label22.Name = "Label22"
        Me.CNetHelpProvider.SetShowHelp(Me.Label22, True)
        Me.Label22.Size = New System.Drawing.Size(170, 18)
        Me.Label22.TabIndex = 203
        Me.Label22.Text = "Pickup Dock:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPickUpDock
        '
        Me.txtPickUpDock.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPickUpDock.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPickUpDock.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtPickUpDock, "AR_Form_EditJob.htm#EditJob_txtPickUpDock")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtPickUpDock, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPickUpDock.Location = New System.Drawing.Point(182, 310)
        Me.txtPickUpDock.MaxLength = 10
        Me.txtPickUpDock.Name = "txtPickUpDock"
        Me.CNetHelpProvider.SetShowHelp(Me.txtPickUpDock, True)
        Me.txtPickUpDock.Size = New System.Drawing.Size(136, 21)
        Me.txtPickUpDock.TabIndex = 21
        Me.txtPickUpDock.Tag = "PICKUPDOCK"
        '
        'cmbTrType
        '
        Me.cmbTrType.BackColor = System.Drawing.Color.White
        Me.cmbTrType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CNetHelpProvider.SetHelpKeyword(Me.cmbTrType, "AR_Form_EditJob.htm#EditJob_cmbTrType")
        Me.CNetHelpProvider.SetHelpNavigator(Me.cmbTrType, System.Windows.Forms.HelpNavigator.Topic)
        Me.cmbTrType.Items.AddRange(New Object() {"", "STANDARD", "REEFER", "HIGH CUBE", "OPEN TOP"})
        Me.cmbTrType.Location = New System.Drawing.Point(784, 176)
        Me.cmbTrType.Name = "cmbTrType"
        Me.CNetHelpProvider.SetShowHelp(Me.cmbTrType, True)
        Me.cmbTrType.Size = New System.Drawing.Size(168, 21)
        Me.cmbTrType.TabIndex = 12
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label25, "AR_Form_EditJob.htm#EditJob_Label25")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label25, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label25.Location = New System.Drawing.Point(683, 176)
        Me.Label25.Name = "Label25"
        Me.CNetHelpProvider.SetShowHelp(Me.Label25, True)
        Me.Label25.Size = New System.Drawing.Size(100, 18)
        Me.Label25.TabIndex = 201
        Me.Label25.Text = "Trailer Type:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbCanSize
        '
        Me.CmbCanSize.BackColor = System.Drawing.Color.White
        Me.CmbCanSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CNetHelpProvider.SetHelpKeyword(Me.CmbCanSize, "AR_Form_EditJob.htm#EditJob_CmbCanSize")
        Me.CNetHelpProvider.SetHelpNavigator(Me.CmbCanSize, System.Windows.Forms.HelpNavigator.Topic)
        Me.CmbCanSize.Items.AddRange(New Object() {"", "20'", "40'", "45'", "53'"})
        Me.CmbCanSize.Location = New System.Drawing.Point(584, 124)
        Me.CmbCanSize.Name = "CmbCanSize"
        Me.CNetHelpProvider.SetShowHelp(Me.CmbCanSize, True)
        Me.CmbCanSize.Size = New System.Drawing.Size(79, 21)
        Me.CmbCanSize.TabIndex = 7
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox4, "AR_Form_EditJob.htm#EditJob_GroupBox4")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox4, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox4.Location = New System.Drawing.Point(0, 559)
        Me.GroupBox4.Name = "GroupBox4"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox4, True)
        Me.GroupBox4.Size = New System.Drawing.Size(986, 2)
        Me.GroupBox4.TabIndex = 199
        Me.GroupBox4.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox3, "AR_Form_EditJob.htm#EditJob_GroupBox3")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox3, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox3.Location = New System.Drawing.Point(0, 413)
        Me.GroupBox3.Name = "GroupBox3"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox3, True)
        Me.GroupBox3.Size = New System.Drawing.Size(986, 2)
        Me.GroupBox3.TabIndex = 198
        Me.GroupBox3.TabStop = False
        '
        'txtDropPostal
        '
        Me.txtDropPostal.BackColor = System.Drawing.Color.White
        Me.txtDropPostal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDropPostal.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtDropPostal, "AR_Form_EditJob.htm#EditJob_txtDropPostal")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtDropPostal, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtDropPostal.Location = New System.Drawing.Point(817, 469)
        Me.txtDropPostal.MaxLength = 11
        Me.txtDropPostal.Name = "txtDropPostal"
        Me.CNetHelpProvider.SetShowHelp(Me.txtDropPostal, True)
        Me.txtDropPostal.Size = New System.Drawing.Size(112, 21)
        Me.txtDropPostal.TabIndex = 32
        Me.txtDropPostal.Tag = "DROPPOSTAL"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label4, "AR_Form_EditJob.htm#EditJob_Label4")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label4, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label4.Location = New System.Drawing.Point(640, 469)
        Me.Label4.Name = "Label4"
        Me.CNetHelpProvider.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(176, 18)
        Me.Label4.TabIndex = 197
        Me.Label4.Text = "Deliver To - Postal/ZIP Code:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDropProv
        '
        Me.txtDropProv.BackColor = System.Drawing.Color.White
        Me.txtDropProv.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDropProv.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtDropProv, "AR_Form_EditJob.htm#EditJob_txtDropProv")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtDropProv, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtDropProv.Location = New System.Drawing.Point(598, 469)
        Me.txtDropProv.MaxLength = 2
        Me.txtDropProv.Name = "txtDropProv"
        Me.CNetHelpProvider.SetShowHelp(Me.txtDropProv, True)
        Me.txtDropProv.Size = New System.Drawing.Size(41, 21)
        Me.txtDropProv.TabIndex = 31
        Me.txtDropProv.Tag = "DROPPROV"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label20, "AR_Form_EditJob.htm#EditJob_Label20")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label20, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label20.Location = New System.Drawing.Point(431, 469)
        Me.Label20.Name = "Label20"
        Me.CNetHelpProvider.SetShowHelp(Me.Label20, True)
        Me.Label20.Size = New System.Drawing.Size(166, 18)
        Me.Label20.TabIndex = 195
        Me.Label20.Text = "Deliver To - Province/State:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDropCity
        '
        Me.txtDropCity.BackColor = System.Drawing.Color.White
        Me.txtDropCity.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtDropCity, "AR_Form_EditJob.htm#EditJob_txtDropCity")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtDropCity, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtDropCity.Location = New System.Drawing.Point(182, 469)
        Me.txtDropCity.MaxLength = 25
        Me.txtDropCity.Name = "txtDropCity"
        Me.CNetHelpProvider.SetShowHelp(Me.txtDropCity, True)
        Me.txtDropCity.Size = New System.Drawing.Size(240, 21)
        Me.txtDropCity.TabIndex = 30
        Me.txtDropCity.Tag = "DROPCITY"
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label21, "AR_Form_EditJob.htm#EditJob_Label21")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label21, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label21.Location = New System.Drawing.Point(12, 469)
        Me.Label21.Name = "Label21"
        Me.CNetHelpProvider.SetShowHelp(Me.Label21, True)
        Me.Label21.Size = New System.Drawing.Size(170, 18)
        Me.Label21.TabIndex = 193
        Me.Label21.Text = "Deliver To - City:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDropAddr
        '
        Me.txtDropAddr.BackColor = System.Drawing.Color.White
        Me.txtDropAddr.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtDropAddr, "AR_Form_EditJob.htm#EditJob_txtDropAddr")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtDropAddr, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtDropAddr.Location = New System.Drawing.Point(182, 444)
        Me.txtDropAddr.MaxLength = 60
        Me.txtDropAddr.Name = "txtDropAddr"
        Me.CNetHelpProvider.SetShowHelp(Me.txtDropAddr, True)
        Me.txtDropAddr.Size = New System.Drawing.Size(378, 21)
        Me.txtDropAddr.TabIndex = 29
        Me.txtDropAddr.Tag = "DROPADDR"
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label23, "AR_Form_EditJob.htm#EditJob_Label23")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label23, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label23.Location = New System.Drawing.Point(12, 444)
        Me.Label23.Name = "Label23"
        Me.CNetHelpProvider.SetShowHelp(Me.Label23, True)
        Me.Label23.Size = New System.Drawing.Size(170, 18)
        Me.Label23.TabIndex = 189
        Me.Label23.Text = "Deliver To Address:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDropName
        '
        Me.txtDropName.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtDropName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtDropName, "AR_Form_EditJob.htm#EditJob_txtDropName")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtDropName, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtDropName.Location = New System.Drawing.Point(182, 422)
        Me.txtDropName.MaxLength = 50
        Me.txtDropName.Name = "txtDropName"
        Me.CNetHelpProvider.SetShowHelp(Me.txtDropName, True)
        Me.txtDropName.Size = New System.Drawing.Size(476, 21)
        Me.txtDropName.TabIndex = 27
        Me.txtDropName.Tag = "DROPNAME"
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label24, "AR_Form_EditJob.htm#EditJob_Label24")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label24, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label24.Location = New System.Drawing.Point(12, 422)
        Me.Label24.Name = "Label24"
        Me.CNetHelpProvider.SetShowHelp(Me.Label24, True)
        Me.Label24.Size = New System.Drawing.Size(170, 18)
        Me.Label24.TabIndex = 187
        Me.Label24.Text = "Deliver To:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox2, "AR_Form_EditJob.htm#EditJob_GroupBox2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox2, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 233)
        Me.GroupBox2.Name = "GroupBox2"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox2, True)
        Me.GroupBox2.Size = New System.Drawing.Size(986, 2)
        Me.GroupBox2.TabIndex = 185
        Me.GroupBox2.TabStop = False
        '
        'txtPickPostal
        '
        Me.txtPickPostal.BackColor = System.Drawing.Color.White
        Me.txtPickPostal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPickPostal.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtPickPostal, "AR_Form_EditJob.htm#EditJob_txtPickPostal")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtPickPostal, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPickPostal.Location = New System.Drawing.Point(817, 381)
        Me.txtPickPostal.MaxLength = 11
        Me.txtPickPostal.Name = "txtPickPostal"
        Me.CNetHelpProvider.SetShowHelp(Me.txtPickPostal, True)
        Me.txtPickPostal.Size = New System.Drawing.Size(112, 21)
        Me.txtPickPostal.TabIndex = 26
        Me.txtPickPostal.Tag = "PICKPOSTAL"
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label19, "AR_Form_EditJob.htm#EditJob_Label19")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label19, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label19.Location = New System.Drawing.Point(656, 381)
        Me.Label19.Name = "Label19"
        Me.CNetHelpProvider.SetShowHelp(Me.Label19, True)
        Me.Label19.Size = New System.Drawing.Size(160, 18)
        Me.Label19.TabIndex = 184
        Me.Label19.Text = "Pickup - Postal/ZIP Code:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPickProv
        '
        Me.txtPickProv.BackColor = System.Drawing.Color.White
        Me.txtPickProv.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPickProv.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtPickProv, "AR_Form_EditJob.htm#EditJob_txtPickProv")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtPickProv, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPickProv.Location = New System.Drawing.Point(598, 381)
        Me.txtPickProv.MaxLength = 2
        Me.txtPickProv.Name = "txtPickProv"
        Me.CNetHelpProvider.SetShowHelp(Me.txtPickProv, True)
        Me.txtPickProv.Size = New System.Drawing.Size(41, 21)
        Me.txtPickProv.TabIndex = 25
        Me.txtPickProv.Tag = "PICKPROV"
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label18, "AR_Form_EditJob.htm#EditJob_Label18")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label18, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label18.Location = New System.Drawing.Point(447, 381)
        Me.Label18.Name = "Label18"
        Me.CNetHelpProvider.SetShowHelp(Me.Label18, True)
        Me.Label18.Size = New System.Drawing.Size(150, 18)
        Me.Label18.TabIndex = 182
        Me.Label18.Text = "Pickup - Province/State:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPickCity
        '
        Me.txtPickCity.BackColor = System.Drawing.Color.White
        Me.txtPickCity.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtPickCity, "AR_Form_EditJob.htm#EditJob_txtPickCity")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtPickCity, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPickCity.Location = New System.Drawing.Point(182, 381)
        Me.txtPickCity.MaxLength = 25
        Me.txtPickCity.Name = "txtPickCity"
        Me.CNetHelpProvider.SetShowHelp(Me.txtPickCity, True)
        Me.txtPickCity.Size = New System.Drawing.Size(240, 21)
        Me.txtPickCity.TabIndex = 24
        Me.txtPickCity.Tag = "PICKCITY"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label16, "AR_Form_EditJob.htm#EditJob_Label16")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label16, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label16.Location = New System.Drawing.Point(12, 381)
        Me.Label16.Name = "Label16"
        Me.CNetHelpProvider.SetShowHelp(Me.Label16, True)
        Me.Label16.Size = New System.Drawing.Size(170, 18)
        Me.Label16.TabIndex = 180
        Me.Label16.Text = "Pickup - City:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPickAddr
        '
        Me.txtPickAddr.BackColor = System.Drawing.Color.White
        Me.txtPickAddr.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtPickAddr, "AR_Form_EditJob.htm#EditJob_txtPickAddr")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtPickAddr, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPickAddr.Location = New System.Drawing.Point(182, 357)
        Me.txtPickAddr.MaxLength = 60
        Me.txtPickAddr.Name = "txtPickAddr"
        Me.CNetHelpProvider.SetShowHelp(Me.txtPickAddr, True)
        Me.txtPickAddr.Size = New System.Drawing.Size(570, 21)
        Me.txtPickAddr.TabIndex = 23
        Me.txtPickAddr.Tag = "PICKADDR"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label14, "AR_Form_EditJob.htm#EditJob_Label14")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label14, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label14.Location = New System.Drawing.Point(12, 357)
        Me.Label14.Name = "Label14"
        Me.CNetHelpProvider.SetShowHelp(Me.Label14, True)
        Me.Label14.Size = New System.Drawing.Size(170, 18)
        Me.Label14.TabIndex = 176
        Me.Label14.Text = "Pickup Address:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label12, "AR_Form_EditJob.htm#EditJob_Label12")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label12, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label12.Location = New System.Drawing.Point(94, 206)
        Me.Label12.Name = "Label12"
        Me.CNetHelpProvider.SetShowHelp(Me.Label12, True)
        Me.Label12.Size = New System.Drawing.Size(87, 18)
        Me.Label12.TabIndex = 174
        Me.Label12.Text = "Bill Amount:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NJobAmt
        '
        Me.C1NJobAmt.BackColor = System.Drawing.Color.White
        Me.C1NJobAmt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NJobAmt.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NJobAmt, "AR_Form_EditJob.htm#EditJob_C1NJobAmt")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NJobAmt, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NJobAmt.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NJobAmt.Location = New System.Drawing.Point(182, 206)
        Me.C1NJobAmt.Name = "C1NJobAmt"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NJobAmt, True)
        Me.C1NJobAmt.Size = New System.Drawing.Size(145, 19)
        Me.C1NJobAmt.TabIndex = 13
        Me.C1NJobAmt.Tag = "JOBAMT"
        Me.C1NJobAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NJobAmt.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblJobStatus
        '
        Me.lblJobStatus.AutoSize = True
        Me.lblJobStatus.BackColor = System.Drawing.Color.Beige
        Me.lblJobStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblJobStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJobStatus.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblJobStatus, "AR_Form_EditJob.htm#EditJob_lblJobStatus")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblJobStatus, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblJobStatus.Location = New System.Drawing.Point(598, 9)
        Me.lblJobStatus.Name = "lblJobStatus"
        Me.CNetHelpProvider.SetShowHelp(Me.lblJobStatus, True)
        Me.lblJobStatus.Size = New System.Drawing.Size(2, 18)
        Me.lblJobStatus.TabIndex = 172
        Me.lblJobStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblJobStatus.UseMnemonic = False
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label10, "AR_Form_EditJob.htm#EditJob_Label10")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label10, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label10.Location = New System.Drawing.Point(664, 422)
        Me.Label10.Name = "Label10"
        Me.CNetHelpProvider.SetShowHelp(Me.Label10, True)
        Me.Label10.Size = New System.Drawing.Size(119, 18)
        Me.Label10.TabIndex = 171
        Me.Label10.Text = "Return (Drop) Date:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DDropDate
        '
        Me.C1DDropDate.AllowSpinLoop = False
        Me.C1DDropDate.BackColor = System.Drawing.Color.White
        Me.C1DDropDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DDropDate.Calendar.DayNameLength = 1
        Me.C1DDropDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DDropDate.EmptyAsNull = True
        Me.C1DDropDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DDropDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1DDropDate, "AR_Form_EditJob.htm#EditJob_C1DDropDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1DDropDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DDropDate.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1DDropDate.Location = New System.Drawing.Point(784, 422)
        Me.C1DDropDate.Name = "C1DDropDate"
        Me.CNetHelpProvider.SetShowHelp(Me.C1DDropDate, True)
        Me.C1DDropDate.Size = New System.Drawing.Size(191, 19)
        Me.C1DDropDate.TabIndex = 28
        Me.C1DDropDate.Tag = "DROPDATE"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label9, "AR_Form_EditJob.htm#EditJob_Label9")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label9, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label9.Location = New System.Drawing.Point(357, 280)
        Me.Label9.Name = "Label9"
        Me.CNetHelpProvider.SetShowHelp(Me.Label9, True)
        Me.Label9.Size = New System.Drawing.Size(112, 18)
        Me.Label9.TabIndex = 169
        Me.Label9.Text = "Pickup Date:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblReturnDock
        '
        Me.lblReturnDock.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblReturnDock.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblReturnDock, "AR_Form_EditJob.htm#EditJob_lblReturnDock")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblReturnDock, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblReturnDock.Location = New System.Drawing.Point(327, 530)
        Me.lblReturnDock.Name = "lblReturnDock"
        Me.CNetHelpProvider.SetShowHelp(Me.lblReturnDock, True)
        Me.lblReturnDock.Size = New System.Drawing.Size(409, 20)
        Me.lblReturnDock.TabIndex = 168
        Me.lblReturnDock.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblReturnDock.UseMnemonic = False
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label13, "AR_Form_EditJob.htm#EditJob_Label13")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label13, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label13.Location = New System.Drawing.Point(12, 530)
        Me.Label13.Name = "Label13"
        Me.CNetHelpProvider.SetShowHelp(Me.Label13, True)
        Me.Label13.Size = New System.Drawing.Size(170, 18)
        Me.Label13.TabIndex = 167
        Me.Label13.Text = "Return Dock:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtReturnDock
        '
        Me.txtReturnDock.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtReturnDock.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtReturnDock.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtReturnDock, "AR_Form_EditJob.htm#EditJob_txtReturnDock")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtReturnDock, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtReturnDock.Location = New System.Drawing.Point(182, 530)
        Me.txtReturnDock.MaxLength = 10
        Me.txtReturnDock.Name = "txtReturnDock"
        Me.CNetHelpProvider.SetShowHelp(Me.txtReturnDock, True)
        Me.txtReturnDock.Size = New System.Drawing.Size(136, 21)
        Me.txtReturnDock.TabIndex = 34
        Me.txtReturnDock.Tag = "RETURNDOCK"
        '
        'txtContainer
        '
        Me.txtContainer.BackColor = System.Drawing.Color.White
        Me.txtContainer.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtContainer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtContainer, "AR_Form_EditJob.htm#EditJob_txtContainer")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtContainer, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtContainer.Location = New System.Drawing.Point(182, 96)
        Me.txtContainer.MaxLength = 20
        Me.txtContainer.Name = "txtContainer"
        Me.CNetHelpProvider.SetShowHelp(Me.txtContainer, True)
        Me.txtContainer.Size = New System.Drawing.Size(225, 21)
        Me.txtContainer.TabIndex = 4
        Me.txtContainer.Tag = "CONTAINER"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label8, "AR_Form_EditJob.htm#EditJob_Label8")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label8, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label8.Location = New System.Drawing.Point(12, 96)
        Me.Label8.Name = "Label8"
        Me.CNetHelpProvider.SetShowHelp(Me.Label8, True)
        Me.Label8.Size = New System.Drawing.Size(170, 18)
        Me.Label8.TabIndex = 165
        Me.Label8.Text = "Container 1 #:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtReferenceNum
        '
        Me.txtReferenceNum.BackColor = System.Drawing.Color.White
        Me.txtReferenceNum.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtReferenceNum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtReferenceNum, "AR_Form_EditJob.htm#EditJob_txtReferenceNum")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtReferenceNum, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtReferenceNum.Location = New System.Drawing.Point(182, 152)
        Me.txtReferenceNum.MaxLength = 20
        Me.txtReferenceNum.Name = "txtReferenceNum"
        Me.CNetHelpProvider.SetShowHelp(Me.txtReferenceNum, True)
        Me.txtReferenceNum.Size = New System.Drawing.Size(225, 21)
        Me.txtReferenceNum.TabIndex = 9
        Me.txtReferenceNum.Tag = "REFERENCENUM"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label7, "AR_Form_EditJob.htm#EditJob_Label7")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label7, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label7.Location = New System.Drawing.Point(12, 152)
        Me.Label7.Name = "Label7"
        Me.CNetHelpProvider.SetShowHelp(Me.Label7, True)
        Me.Label7.Size = New System.Drawing.Size(170, 18)
        Me.Label7.TabIndex = 163
        Me.Label7.Text = "Reference #:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSteamShip
        '
        Me.txtSteamShip.BackColor = System.Drawing.Color.White
        Me.txtSteamShip.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtSteamShip, "AR_Form_EditJob.htm#EditJob_txtSteamShip")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtSteamShip, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSteamShip.Location = New System.Drawing.Point(182, 179)
        Me.txtSteamShip.MaxLength = 50
        Me.txtSteamShip.Name = "txtSteamShip"
        Me.CNetHelpProvider.SetShowHelp(Me.txtSteamShip, True)
        Me.txtSteamShip.Size = New System.Drawing.Size(481, 21)
        Me.txtSteamShip.TabIndex = 11
        Me.txtSteamShip.Tag = "STEAMSHIP"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label6, "AR_Form_EditJob.htm#EditJob_Label6")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label6, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label6.Location = New System.Drawing.Point(12, 179)
        Me.Label6.Name = "Label6"
        Me.CNetHelpProvider.SetShowHelp(Me.Label6, True)
        Me.Label6.Size = New System.Drawing.Size(170, 18)
        Me.Label6.TabIndex = 161
        Me.Label6.Text = "Steamship Line:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label5, "AR_Form_EditJob.htm#EditJob_Label5")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label5, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label5.Location = New System.Drawing.Point(415, 124)
        Me.Label5.Name = "Label5"
        Me.CNetHelpProvider.SetShowHelp(Me.Label5, True)
        Me.Label5.Size = New System.Drawing.Size(168, 18)
        Me.Label5.TabIndex = 159
        Me.Label5.Text = "Container Size:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCustName
        '
        Me.lblCustName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCustName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblCustName, "AR_Form_EditJob.htm#EditJob_lblCustName")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblCustName, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCustName.Location = New System.Drawing.Point(415, 69)
        Me.lblCustName.Name = "lblCustName"
        Me.CNetHelpProvider.SetShowHelp(Me.lblCustName, True)
        Me.lblCustName.Size = New System.Drawing.Size(466, 20)
        Me.lblCustName.TabIndex = 155
        Me.lblCustName.UseMnemonic = False
        '
        'txtJobNo
        '
        Me.txtJobNo.BackColor = System.Drawing.Color.White
        Me.txtJobNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtJobNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtJobNo, "AR_Form_EditJob.htm#EditJob_txtJobNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtJobNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtJobNo.Location = New System.Drawing.Point(182, 12)
        Me.txtJobNo.MaxLength = 10
        Me.txtJobNo.Name = "txtJobNo"
        Me.CNetHelpProvider.SetShowHelp(Me.txtJobNo, True)
        Me.txtJobNo.Size = New System.Drawing.Size(128, 21)
        Me.txtJobNo.TabIndex = 0
        Me.txtJobNo.Tag = "JOBNO"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label3, "AR_Form_EditJob.htm#EditJob_Label3")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(12, 12)
        Me.Label3.Name = "Label3"
        Me.CNetHelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(170, 18)
        Me.Label3.TabIndex = 154
        Me.Label3.Text = "Job Number:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label17, "AR_Form_EditJob.htm#EditJob_Label17")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label17, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label17.Location = New System.Drawing.Point(69, 575)
        Me.Label17.Name = "Label17"
        Me.CNetHelpProvider.SetShowHelp(Me.Label17, True)
        Me.Label17.Size = New System.Drawing.Size(112, 18)
        Me.Label17.TabIndex = 146
        Me.Label17.Text = "Comments:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtComments
        '
        Me.txtComments.BackColor = System.Drawing.Color.White
        Me.txtComments.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtComments, "AR_Form_EditJob.htm#EditJob_txtComments")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtComments, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtComments.Location = New System.Drawing.Point(182, 567)
        Me.txtComments.MaxLength = 120
        Me.txtComments.Multiline = True
        Me.txtComments.Name = "txtComments"
        Me.CNetHelpProvider.SetShowHelp(Me.txtComments, True)
        Me.txtComments.Size = New System.Drawing.Size(715, 43)
        Me.txtComments.TabIndex = 35
        Me.txtComments.Tag = "COMMENTS"
        '
        'C1DPickupDate
        '
        Me.C1DPickupDate.AllowSpinLoop = False
        Me.C1DPickupDate.BackColor = System.Drawing.Color.White
        Me.C1DPickupDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DPickupDate.Calendar.DayNameLength = 1
        Me.C1DPickupDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DPickupDate.EmptyAsNull = True
        Me.C1DPickupDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DPickupDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1DPickupDate, "AR_Form_EditJob.htm#EditJob_C1DPickupDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1DPickupDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DPickupDate.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1DPickupDate.Location = New System.Drawing.Point(470, 280)
        Me.C1DPickupDate.Name = "C1DPickupDate"
        Me.CNetHelpProvider.SetShowHelp(Me.C1DPickupDate, True)
        Me.C1DPickupDate.Size = New System.Drawing.Size(193, 19)
        Me.C1DPickupDate.TabIndex = 20
        Me.C1DPickupDate.Tag = "PICKUPDATE"
        '
        'btnSave
        '
        Me.btnSave.AccessibleDescription = ""
        Me.btnSave.AccessibleName = ""
        Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnSave, "AR_Form_EditJob.htm#EditJob_btnSave")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnSave, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(353, 626)
        Me.btnSave.Name = "btnSave"
        Me.CNetHelpProvider.SetShowHelp(Me.btnSave, True)
        Me.btnSave.Size = New System.Drawing.Size(85, 27)
        Me.btnSave.TabIndex = 36
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = ""
        Me.btnCancel.AccessibleName = ""
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnCancel, "AR_Form_EditJob.htm#EditJob_btnCancel")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnCancel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(530, 626)
        Me.btnCancel.Name = "btnCancel"
        Me.CNetHelpProvider.SetShowHelp(Me.btnCancel, True)
        Me.btnCancel.Size = New System.Drawing.Size(85, 27)
        Me.btnCancel.TabIndex = 37
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox1, "AR_Form_EditJob.htm#EditJob_GroupBox1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 617)
        Me.GroupBox1.Name = "GroupBox1"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(986, 2)
        Me.GroupBox1.TabIndex = 135
        Me.GroupBox1.TabStop = False
        '
        'txtBooking
        '
        Me.txtBooking.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtBooking.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBooking.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtBooking, "AR_Form_EditJob.htm#EditJob_txtBooking")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtBooking, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtBooking.Location = New System.Drawing.Point(584, 152)
        Me.txtBooking.MaxLength = 20
        Me.txtBooking.Name = "txtBooking"
        Me.CNetHelpProvider.SetShowHelp(Me.txtBooking, True)
        Me.txtBooking.Size = New System.Drawing.Size(224, 21)
        Me.txtBooking.TabIndex = 10
        Me.txtBooking.Tag = "BOOKING"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label11, "AR_Form_EditJob.htm#EditJob_Label11")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label11, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label11.Location = New System.Drawing.Point(415, 152)
        Me.Label11.Name = "Label11"
        Me.CNetHelpProvider.SetShowHelp(Me.Label11, True)
        Me.Label11.Size = New System.Drawing.Size(168, 18)
        Me.Label11.TabIndex = 134
        Me.Label11.Text = "Booking/Release #:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPickFrom
        '
        Me.txtPickFrom.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPickFrom.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtPickFrom, "AR_Form_EditJob.htm#EditJob_txtPickFrom")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtPickFrom, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPickFrom.Location = New System.Drawing.Point(182, 332)
        Me.txtPickFrom.MaxLength = 50
        Me.txtPickFrom.Name = "txtPickFrom"
        Me.CNetHelpProvider.SetShowHelp(Me.txtPickFrom, True)
        Me.txtPickFrom.Size = New System.Drawing.Size(476, 21)
        Me.txtPickFrom.TabIndex = 22
        Me.txtPickFrom.Tag = "PICKFROM"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label2, "AR_Form_EditJob.htm#EditJob_Label2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(12, 332)
        Me.Label2.Name = "Label2"
        Me.CNetHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(170, 18)
        Me.Label2.TabIndex = 126
        Me.Label2.Text = "Pickup From:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCust_Code
        '
        Me.txtCust_Code.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCust_Code.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCust_Code.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtCust_Code, "AR_Form_EditJob.htm#EditJob_txtCust_Code")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtCust_Code, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCust_Code.Location = New System.Drawing.Point(182, 69)
        Me.txtCust_Code.MaxLength = 20
        Me.txtCust_Code.Name = "txtCust_Code"
        Me.CNetHelpProvider.SetShowHelp(Me.txtCust_Code, True)
        Me.txtCust_Code.Size = New System.Drawing.Size(225, 21)
        Me.txtCust_Code.TabIndex = 3
        Me.txtCust_Code.Tag = "CUST_CODE"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label1, "AR_Form_EditJob.htm#EditJob_Label1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(12, 69)
        Me.Label1.Name = "Label1"
        Me.CNetHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(170, 18)
        Me.Label1.TabIndex = 125
        Me.Label1.Text = "Customer Code:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ChkHourly
        '
        Me.ChkHourly.AutoSize = True
        Me.ChkHourly.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkHourly, "AR_Form_EditJob.htm#EditJob_ChkHourly")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkHourly, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkHourly.Location = New System.Drawing.Point(182, 39)
        Me.ChkHourly.Name = "ChkHourly"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkHourly, True)
        Me.ChkHourly.Size = New System.Drawing.Size(175, 19)
        Me.ChkHourly.TabIndex = 1
        Me.ChkHourly.Text = "Invoice on Hourly Basis"
        Me.ChkHourly.UseVisualStyleBackColor = True
        '
        'ChkPayHourly
        '
        Me.ChkPayHourly.AutoSize = True
        Me.ChkPayHourly.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkPayHourly, "AR_Form_EditJob.htm#EditJob_ChkPayHourly")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkPayHourly, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkPayHourly.Location = New System.Drawing.Point(460, 39)
        Me.ChkPayHourly.Name = "ChkPayHourly"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkPayHourly, True)
        Me.ChkPayHourly.Size = New System.Drawing.Size(240, 19)
        Me.ChkPayHourly.TabIndex = 2
        Me.ChkPayHourly.Text = "Pay Driver/Owner on Hourly Basis"
        Me.ChkPayHourly.UseVisualStyleBackColor = True
        '
        'CmbPickLoad
        '
        Me.CmbPickLoad.BackColor = System.Drawing.Color.White
        Me.CmbPickLoad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CNetHelpProvider.SetHelpKeyword(Me.CmbPickLoad, "AR_Form_EditJob.htm#EditJob_CmbPickLoad")
        Me.CNetHelpProvider.SetHelpNavigator(Me.CmbPickLoad, System.Windows.Forms.HelpNavigator.Topic)
        Me.CmbPickLoad.Items.AddRange(New Object() {"", "FULL", "EMPTY"})
        Me.CmbPickLoad.Location = New System.Drawing.Point(182, 283)
        Me.CmbPickLoad.Name = "CmbPickLoad"
        Me.CNetHelpProvider.SetShowHelp(Me.CmbPickLoad, True)
        Me.CmbPickLoad.Size = New System.Drawing.Size(112, 21)
        Me.CmbPickLoad.TabIndex = 19
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label15, "AR_Form_EditJob.htm#EditJob_Label15")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label15, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label15.Location = New System.Drawing.Point(12, 283)
        Me.Label15.Name = "Label15"
        Me.CNetHelpProvider.SetShowHelp(Me.Label15, True)
        Me.Label15.Size = New System.Drawing.Size(171, 18)
        Me.Label15.TabIndex = 206
        Me.Label15.Text = "Load:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbDropLoad
        '
        Me.CmbDropLoad.BackColor = System.Drawing.Color.White
        Me.CmbDropLoad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CNetHelpProvider.SetHelpKeyword(Me.CmbDropLoad, "AR_Form_EditJob.htm#EditJob_CmbDropLoad")
        Me.CNetHelpProvider.SetHelpNavigator(Me.CmbDropLoad, System.Windows.Forms.HelpNavigator.Topic)
        Me.CmbDropLoad.Items.AddRange(New Object() {"", "FULL", "EMPTY"})
        Me.CmbDropLoad.Location = New System.Drawing.Point(182, 504)
        Me.CmbDropLoad.Name = "CmbDropLoad"
        Me.CNetHelpProvider.SetShowHelp(Me.CmbDropLoad, True)
        Me.CmbDropLoad.Size = New System.Drawing.Size(112, 21)
        Me.CmbDropLoad.TabIndex = 33
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label26, "AR_Form_EditJob.htm#EditJob_Label26")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label26, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label26.Location = New System.Drawing.Point(12, 504)
        Me.Label26.Name = "Label26"
        Me.CNetHelpProvider.SetShowHelp(Me.Label26, True)
        Me.Label26.Size = New System.Drawing.Size(170, 18)
        Me.Label26.TabIndex = 208
        Me.Label26.Text = "Load:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtContainer2
        '
        Me.txtContainer2.BackColor = System.Drawing.Color.White
        Me.txtContainer2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtContainer2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtContainer2, "AR_Form_EditJob.htm#EditJob_txtContainer2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtContainer2, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtContainer2.Location = New System.Drawing.Point(584, 96)
        Me.txtContainer2.MaxLength = 20
        Me.txtContainer2.Name = "txtContainer2"
        Me.CNetHelpProvider.SetShowHelp(Me.txtContainer2, True)
        Me.txtContainer2.Size = New System.Drawing.Size(225, 21)
        Me.txtContainer2.TabIndex = 5
        Me.txtContainer2.Tag = "CONTAINER2"
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label27, "AR_Form_EditJob.htm#EditJob_Label27")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label27, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label27.Location = New System.Drawing.Point(414, 96)
        Me.Label27.Name = "Label27"
        Me.CNetHelpProvider.SetShowHelp(Me.Label27, True)
        Me.Label27.Size = New System.Drawing.Size(170, 18)
        Me.Label27.TabIndex = 210
        Me.Label27.Text = "Container 2 #:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label28, "AR_Form_EditJob.htm#EditJob_Label28")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label28, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label28.Location = New System.Drawing.Point(360, 206)
        Me.Label28.Name = "Label28"
        Me.CNetHelpProvider.SetShowHelp(Me.Label28, True)
        Me.Label28.Size = New System.Drawing.Size(130, 18)
        Me.Label28.TabIndex = 226
        Me.Label28.Text = "Invoice Currency:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbCurrency
        '
        Me.CmbCurrency.BackColor = System.Drawing.Color.White
        Me.CmbCurrency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCurrency.FormattingEnabled = True
        Me.CNetHelpProvider.SetHelpKeyword(Me.CmbCurrency, "AR_Form_EditJob.htm#EditJob_CmbCurrency")
        Me.CNetHelpProvider.SetHelpNavigator(Me.CmbCurrency, System.Windows.Forms.HelpNavigator.Topic)
        Me.CmbCurrency.Items.AddRange(New Object() {"CDN", "USD"})
        Me.CmbCurrency.Location = New System.Drawing.Point(492, 206)
        Me.CmbCurrency.Name = "CmbCurrency"
        Me.CNetHelpProvider.SetShowHelp(Me.CmbCurrency, True)
        Me.CmbCurrency.Size = New System.Drawing.Size(77, 21)
        Me.CmbCurrency.TabIndex = 14
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "AR.chm"
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox5, "AR_Form_EditJob.htm#EditJob_GroupBox1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox5, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox5.Location = New System.Drawing.Point(0, 496)
        Me.GroupBox5.Name = "GroupBox5"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox5, True)
        Me.GroupBox5.Size = New System.Drawing.Size(986, 2)
        Me.GroupBox5.TabIndex = 231
        Me.GroupBox5.TabStop = False
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label31, "AR_Form_EditJob.htm#EditJob_Label12")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label31, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label31.Location = New System.Drawing.Point(94, 123)
        Me.Label31.Name = "Label31"
        Me.CNetHelpProvider.SetShowHelp(Me.Label31, True)
        Me.Label31.Size = New System.Drawing.Size(87, 18)
        Me.Label31.TabIndex = 233
        Me.Label31.Text = "Weight (KG):"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NWeightKG
        '
        Me.C1NWeightKG.BackColor = System.Drawing.Color.White
        Me.C1NWeightKG.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NWeightKG.FormatType = C1.Win.C1Input.FormatTypeEnum.GeneralNumber
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NWeightKG, "AR_Form_EditJob.htm#EditJob_C1NJobAmt")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NWeightKG, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NWeightKG.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NWeightKG.Location = New System.Drawing.Point(182, 123)
        Me.C1NWeightKG.Name = "C1NWeightKG"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NWeightKG, True)
        Me.C1NWeightKG.Size = New System.Drawing.Size(145, 19)
        Me.C1NWeightKG.TabIndex = 6
        Me.C1NWeightKG.Tag = "WEIGHTKG"
        Me.C1NWeightKG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NWeightKG.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'txtResNum
        '
        Me.txtResNum.BackColor = System.Drawing.Color.White
        Me.txtResNum.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtResNum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtResNum, "")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtResNum, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtResNum.Location = New System.Drawing.Point(182, 241)
        Me.txtResNum.MaxLength = 15
        Me.txtResNum.Name = "txtResNum"
        Me.CNetHelpProvider.SetShowHelp(Me.txtResNum, True)
        Me.txtResNum.Size = New System.Drawing.Size(158, 21)
        Me.txtResNum.TabIndex = 16
        Me.txtResNum.Tag = "RESNUM"
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label32, "AR_Form_EditJob.htm#EditJob_Label21")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label32, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label32.Location = New System.Drawing.Point(12, 241)
        Me.Label32.Name = "Label32"
        Me.CNetHelpProvider.SetShowHelp(Me.Label32, True)
        Me.Label32.Size = New System.Drawing.Size(170, 18)
        Me.Label32.TabIndex = 235
        Me.Label32.Text = "Reservation Number:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label33, "")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label33, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label33.Location = New System.Drawing.Point(357, 241)
        Me.Label33.Name = "Label33"
        Me.CNetHelpProvider.SetShowHelp(Me.Label33, True)
        Me.Label33.Size = New System.Drawing.Size(112, 18)
        Me.Label33.TabIndex = 237
        Me.Label33.Text = "Reservation Date:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DResDate
        '
        Me.C1DResDate.AllowSpinLoop = False
        Me.C1DResDate.BackColor = System.Drawing.Color.White
        Me.C1DResDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DResDate.Calendar.DayNameLength = 1
        Me.C1DResDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DResDate.EmptyAsNull = True
        Me.C1DResDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DResDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1DResDate, "AR_Form_EditJob.htm#EditJob_C1DPickupDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1DResDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DResDate.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1DResDate.Location = New System.Drawing.Point(470, 241)
        Me.C1DResDate.Name = "C1DResDate"
        Me.CNetHelpProvider.SetShowHelp(Me.C1DResDate, True)
        Me.C1DResDate.Size = New System.Drawing.Size(193, 19)
        Me.C1DResDate.TabIndex = 17
        Me.C1DResDate.Tag = "RESDATE"
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox6, "AR_Form_EditJob.htm#EditJob_GroupBox2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox6, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox6.Location = New System.Drawing.Point(0, 268)
        Me.GroupBox6.Name = "GroupBox6"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox6, True)
        Me.GroupBox6.Size = New System.Drawing.Size(986, 2)
        Me.GroupBox6.TabIndex = 238
        Me.GroupBox6.TabStop = False
        '
        'txtLocation
        '
        Me.txtLocation.BackColor = System.Drawing.Color.White
        Me.txtLocation.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLocation.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtLocation, "")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtLocation, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtLocation.Location = New System.Drawing.Point(784, 241)
        Me.txtLocation.MaxLength = 25
        Me.txtLocation.Name = "txtLocation"
        Me.CNetHelpProvider.SetShowHelp(Me.txtLocation, True)
        Me.txtLocation.Size = New System.Drawing.Size(191, 21)
        Me.txtLocation.TabIndex = 18
        Me.txtLocation.Tag = "LOCATION"
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label30, "AR_Form_EditJob.htm#EditJob_Label21")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label30, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label30.Location = New System.Drawing.Point(667, 241)
        Me.Label30.Name = "Label30"
        Me.CNetHelpProvider.SetShowHelp(Me.Label30, True)
        Me.Label30.Size = New System.Drawing.Size(117, 18)
        Me.Label30.TabIndex = 240
        Me.Label30.Text = "Pickup Location:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ChkChgAppt
        '
        Me.ChkChgAppt.AutoSize = True
        Me.ChkChgAppt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkChgAppt, "")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkChgAppt, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkChgAppt.Location = New System.Drawing.Point(699, 124)
        Me.ChkChgAppt.Name = "ChkChgAppt"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkChgAppt, True)
        Me.ChkChgAppt.Size = New System.Drawing.Size(198, 19)
        Me.ChkChgAppt.TabIndex = 8
        Me.ChkChgAppt.Tag = "CHGAPPT"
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
        Me.lblChg.Location = New System.Drawing.Point(559, 501)
        Me.lblChg.Name = "lblChg"
        Me.CNetHelpProvider.SetShowHelp(Me.lblChg, True)
        Me.lblChg.Size = New System.Drawing.Size(370, 19)
        Me.lblChg.TabIndex = 411
        Me.lblChg.Text = "Updated by:"
        Me.lblChg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(671, 203)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(112, 18)
        Me.Label29.TabIndex = 228
        Me.Label29.Text = "Cut-Off-Date:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DCutOffDate
        '
        Me.C1DCutOffDate.AllowSpinLoop = False
        Me.C1DCutOffDate.BackColor = System.Drawing.Color.White
        Me.C1DCutOffDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DCutOffDate.Calendar.DayNameLength = 1
        Me.C1DCutOffDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DCutOffDate.EmptyAsNull = True
        Me.C1DCutOffDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DCutOffDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.C1DCutOffDate.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1DCutOffDate.Location = New System.Drawing.Point(784, 203)
        Me.C1DCutOffDate.Name = "C1DCutOffDate"
        Me.C1DCutOffDate.Size = New System.Drawing.Size(168, 19)
        Me.C1DCutOffDate.TabIndex = 15
        Me.C1DCutOffDate.Tag = "CUTOFFDATE"
        '
        'EditJob
        '
        Me.C1SL.SetAutoResize(Me, True)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(984, 663)
        Me.Controls.Add(Me.lblChg)
        Me.Controls.Add(Me.ChkChgAppt)
        Me.Controls.Add(Me.txtLocation)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.C1DResDate)
        Me.Controls.Add(Me.txtResNum)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.C1NWeightKG)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.C1DCutOffDate)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.CmbCurrency)
        Me.Controls.Add(Me.txtContainer2)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.CmbDropLoad)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.CmbPickLoad)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.ChkPayHourly)
        Me.Controls.Add(Me.ChkHourly)
        Me.Controls.Add(Me.cmbTrType)
        Me.Controls.Add(Me.lblPickupDock)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.CmbCanSize)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.C1NJobAmt)
        Me.Controls.Add(Me.txtPickUpDock)
        Me.Controls.Add(Me.lblJobStatus)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtContainer)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtComments)
        Me.Controls.Add(Me.txtReferenceNum)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txtSteamShip)
        Me.Controls.Add(Me.txtPickPostal)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.lblCustName)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.txtJobNo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtPickProv)
        Me.Controls.Add(Me.txtBooking)
        Me.Controls.Add(Me.txtDropPostal)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtCust_Code)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtPickCity)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtReturnDock)
        Me.Controls.Add(Me.txtPickAddr)
        Me.Controls.Add(Me.txtDropProv)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.lblReturnDock)
        Me.Controls.Add(Me.txtDropCity)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.C1DDropDate)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.txtDropAddr)
        Me.Controls.Add(Me.txtDropName)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtPickFrom)
        Me.Controls.Add(Me.C1DPickupDate)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me, "AR_Form_EditJob.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EditJob"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Job Information"
        CType(Me.C1NJobAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DDropDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DPickupDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NWeightKG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DResDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DCutOffDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
