Imports C1.Win.C1Input


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InvHead
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents CmbCurrency As System.Windows.Forms.ComboBox

    Friend WithEvents SyraLioHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents lblChg As System.Windows.Forms.Label
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InvHead))
        Me.lblPosted = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.txtRemarks = New System.Windows.Forms.TextBox
        Me.txtSalesId = New System.Windows.Forms.TextBox
        Me.txtCust_Code = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.C1DDueDate = New C1.Win.C1Input.C1DateEdit
        Me.Label11 = New System.Windows.Forms.Label
        Me.C1DInvDate = New C1.Win.C1Input.C1DateEdit
        Me.lblFax = New System.Windows.Forms.Label
        Me.lblCountry = New System.Windows.Forms.Label
        Me.lblPostalCode = New System.Windows.Forms.Label
        Me.lblPhone = New System.Windows.Forms.Label
        Me.lblProvince = New System.Windows.Forms.Label
        Me.lblCity = New System.Windows.Forms.Label
        Me.lblAddr2 = New System.Windows.Forms.Label
        Me.lblAddr1 = New System.Windows.Forms.Label
        Me.lblCompany = New System.Windows.Forms.Label
        Me.lblContact = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblInvoice = New System.Windows.Forms.Label
        Me.LblSalesMan = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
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
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.CmbCurrency = New System.Windows.Forms.ComboBox
        Me.SyraLioHelpProvider = New System.Windows.Forms.HelpProvider
        Me.lblChg = New System.Windows.Forms.Label
        CType(Me.C1DDueDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DInvDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblPosted
        '
        Me.lblPosted.BackColor = System.Drawing.Color.SkyBlue
        Me.lblPosted.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPosted.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPosted.ForeColor = System.Drawing.Color.Red
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblPosted, "AR_Form_InvHead.htm#InvHead_lblPosted")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblPosted, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPosted.Location = New System.Drawing.Point(758, 151)
        Me.lblPosted.Name = "lblPosted"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblPosted, True)
        Me.lblPosted.Size = New System.Drawing.Size(145, 20)
        Me.lblPosted.TabIndex = 176
        Me.lblPosted.Text = "Posted"
        Me.lblPosted.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = ""
        Me.btnCancel.AccessibleName = ""
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnCancel, "AR_Form_InvHead.htm#InvHead_btnCancel")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnCancel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(485, 369)
        Me.btnCancel.Name = "btnCancel"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnCancel, True)
        Me.btnCancel.Size = New System.Drawing.Size(80, 27)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.AccessibleDescription = ""
        Me.btnSave.AccessibleName = ""
        Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnSave, "AR_Form_InvHead.htm#InvHead_btnSave")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnSave, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(320, 369)
        Me.btnSave.Name = "btnSave"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnSave, True)
        Me.btnSave.Size = New System.Drawing.Size(80, 27)
        Me.btnSave.TabIndex = 7
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'txtRemarks
        '
        Me.txtRemarks.BackColor = System.Drawing.Color.White
        Me.txtRemarks.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtRemarks, "AR_Form_InvHead.htm#InvHead_txtRemarks")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtRemarks, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtRemarks.Location = New System.Drawing.Point(176, 232)
        Me.txtRemarks.MaxLength = 200
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtRemarks, True)
        Me.txtRemarks.Size = New System.Drawing.Size(706, 49)
        Me.txtRemarks.TabIndex = 1
        '
        'txtSalesId
        '
        Me.txtSalesId.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSalesId.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSalesId.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtSalesId, "AR_Form_InvHead.htm#InvHead_txtSalesId")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtSalesId, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSalesId.Location = New System.Drawing.Point(176, 289)
        Me.txtSalesId.MaxLength = 20
        Me.txtSalesId.Name = "txtSalesId"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtSalesId, True)
        Me.txtSalesId.Size = New System.Drawing.Size(232, 21)
        Me.txtSalesId.TabIndex = 2
        Me.txtSalesId.Tag = "SALESID"
        '
        'txtCust_Code
        '
        Me.txtCust_Code.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCust_Code.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCust_Code.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtCust_Code, "AR_Form_InvHead.htm#InvHead_txtCust_Code")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtCust_Code, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCust_Code.Location = New System.Drawing.Point(176, 50)
        Me.txtCust_Code.MaxLength = 20
        Me.txtCust_Code.Name = "txtCust_Code"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtCust_Code, True)
        Me.txtCust_Code.Size = New System.Drawing.Size(224, 21)
        Me.txtCust_Code.TabIndex = 0
        Me.txtCust_Code.Tag = "CUST_CODE"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label14, "AR_Form_InvHead.htm#InvHead_Label14")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label14, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label14.Location = New System.Drawing.Point(343, 329)
        Me.Label14.Name = "Label14"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label14, True)
        Me.Label14.Size = New System.Drawing.Size(160, 18)
        Me.Label14.TabIndex = 175
        Me.Label14.Text = "Invoice Due Date:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DDueDate
        '
        Me.C1DDueDate.AllowSpinLoop = False
        CType(Me.C1DDueDate, C1.Win.C1Input.C1TextBox).BackColor = System.Drawing.Color.White
        Me.C1DDueDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DDueDate.Calendar.DayNameLength = 1
        Me.C1DDueDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        CType(Me.C1DDueDate, C1.Win.C1Input.C1TextBox).EmptyAsNull = True
        Me.C1DDueDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DDueDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1DDueDate, "AR_Form_InvHead.htm#InvHead_C1DDueDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1DDueDate, System.Windows.Forms.HelpNavigator.Topic)
        CType(Me.C1DDueDate, C1.Win.C1Input.C1DropDownControl).ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1DDueDate.Location = New System.Drawing.Point(504, 329)
        Me.C1DDueDate.Name = "C1DDueDate"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1DDueDate, True)
        Me.C1DDueDate.Size = New System.Drawing.Size(146, 19)
        Me.C1DDueDate.TabIndex = 4
        CType(Me.C1DDueDate, C1.Win.C1Input.C1TextBox).Tag = "DUEDATE"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label11, "AR_Form_InvHead.htm#InvHead_Label11")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label11, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label11.Location = New System.Drawing.Point(14, 329)
        Me.Label11.Name = "Label11"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label11, True)
        Me.Label11.Size = New System.Drawing.Size(161, 18)
        Me.Label11.TabIndex = 173
        Me.Label11.Text = "Invoice Date:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DInvDate
        '
        Me.C1DInvDate.AllowSpinLoop = False
        CType(Me.C1DInvDate, C1.Win.C1Input.C1TextBox).BackColor = System.Drawing.Color.White
        Me.C1DInvDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DInvDate.Calendar.DayNameLength = 1
        Me.C1DInvDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        CType(Me.C1DInvDate, C1.Win.C1Input.C1TextBox).EmptyAsNull = True
        Me.C1DInvDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.C1DInvDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1DInvDate, "AR_Form_InvHead.htm#InvHead_C1DInvDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1DInvDate, System.Windows.Forms.HelpNavigator.Topic)
        CType(Me.C1DInvDate, C1.Win.C1Input.C1DropDownControl).ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1DInvDate.Location = New System.Drawing.Point(176, 329)
        Me.C1DInvDate.Name = "C1DInvDate"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1DInvDate, True)
        Me.C1DInvDate.Size = New System.Drawing.Size(145, 19)
        Me.C1DInvDate.TabIndex = 3
        CType(Me.C1DInvDate, C1.Win.C1Input.C1TextBox).Tag = "INVDATE"
        '
        'lblFax
        '
        Me.lblFax.BackColor = System.Drawing.Color.White
        Me.lblFax.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFax.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblFax.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblFax, "AR_Form_InvHead.htm#InvHead_lblFax")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblFax, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblFax.Location = New System.Drawing.Point(611, 205)
        Me.lblFax.Name = "lblFax"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblFax, True)
        Me.lblFax.Size = New System.Drawing.Size(156, 18)
        Me.lblFax.TabIndex = 168
        Me.lblFax.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCountry
        '
        Me.lblCountry.BackColor = System.Drawing.Color.White
        Me.lblCountry.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCountry.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblCountry.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblCountry, "AR_Form_InvHead.htm#InvHead_lblCountry")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblCountry, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCountry.Location = New System.Drawing.Point(611, 179)
        Me.lblCountry.Name = "lblCountry"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblCountry, True)
        Me.lblCountry.Size = New System.Drawing.Size(225, 20)
        Me.lblCountry.TabIndex = 167
        Me.lblCountry.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPostalCode
        '
        Me.lblPostalCode.BackColor = System.Drawing.Color.White
        Me.lblPostalCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPostalCode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblPostalCode.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblPostalCode, "AR_Form_InvHead.htm#InvHead_lblPostalCode")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblPostalCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPostalCode.Location = New System.Drawing.Point(611, 153)
        Me.lblPostalCode.Name = "lblPostalCode"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblPostalCode, True)
        Me.lblPostalCode.Size = New System.Drawing.Size(139, 18)
        Me.lblPostalCode.TabIndex = 166
        Me.lblPostalCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPhone
        '
        Me.lblPhone.BackColor = System.Drawing.Color.White
        Me.lblPhone.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPhone.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblPhone.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblPhone, "AR_Form_InvHead.htm#InvHead_lblPhone")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblPhone, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPhone.Location = New System.Drawing.Point(176, 205)
        Me.lblPhone.Name = "lblPhone"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblPhone, True)
        Me.lblPhone.Size = New System.Drawing.Size(156, 18)
        Me.lblPhone.TabIndex = 163
        Me.lblPhone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblProvince
        '
        Me.lblProvince.BackColor = System.Drawing.Color.White
        Me.lblProvince.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblProvince.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblProvince.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblProvince, "AR_Form_InvHead.htm#InvHead_lblProvince")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblProvince, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblProvince.Location = New System.Drawing.Point(176, 179)
        Me.lblProvince.Name = "lblProvince"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblProvince, True)
        Me.lblProvince.Size = New System.Drawing.Size(48, 20)
        Me.lblProvince.TabIndex = 162
        Me.lblProvince.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCity
        '
        Me.lblCity.BackColor = System.Drawing.Color.White
        Me.lblCity.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCity.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblCity.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblCity, "AR_Form_InvHead.htm#InvHead_lblCity")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblCity, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCity.Location = New System.Drawing.Point(176, 153)
        Me.lblCity.Name = "lblCity"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblCity, True)
        Me.lblCity.Size = New System.Drawing.Size(241, 18)
        Me.lblCity.TabIndex = 161
        Me.lblCity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAddr2
        '
        Me.lblAddr2.BackColor = System.Drawing.Color.White
        Me.lblAddr2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAddr2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblAddr2.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblAddr2, "AR_Form_InvHead.htm#InvHead_lblAddr2")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblAddr2, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblAddr2.Location = New System.Drawing.Point(176, 125)
        Me.lblAddr2.Name = "lblAddr2"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblAddr2, True)
        Me.lblAddr2.Size = New System.Drawing.Size(389, 21)
        Me.lblAddr2.TabIndex = 160
        Me.lblAddr2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAddr1
        '
        Me.lblAddr1.BackColor = System.Drawing.Color.White
        Me.lblAddr1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAddr1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblAddr1.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblAddr1, "AR_Form_InvHead.htm#InvHead_lblAddr1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblAddr1, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblAddr1.Location = New System.Drawing.Point(176, 99)
        Me.lblAddr1.Name = "lblAddr1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblAddr1, True)
        Me.lblAddr1.Size = New System.Drawing.Size(389, 19)
        Me.lblAddr1.TabIndex = 159
        Me.lblAddr1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCompany
        '
        Me.lblCompany.BackColor = System.Drawing.Color.White
        Me.lblCompany.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCompany.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblCompany.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblCompany, "AR_Form_InvHead.htm#InvHead_lblCompany")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblCompany, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCompany.Location = New System.Drawing.Point(176, 74)
        Me.lblCompany.Name = "lblCompany"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblCompany, True)
        Me.lblCompany.Size = New System.Drawing.Size(451, 21)
        Me.lblCompany.TabIndex = 158
        Me.lblCompany.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblContact
        '
        Me.lblContact.BackColor = System.Drawing.Color.White
        Me.lblContact.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblContact.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblContact.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblContact, "AR_Form_InvHead.htm#InvHead_lblContact")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblContact, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblContact.Location = New System.Drawing.Point(589, 50)
        Me.lblContact.Name = "lblContact"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblContact, True)
        Me.lblContact.Size = New System.Drawing.Size(314, 20)
        Me.lblContact.TabIndex = 157
        Me.lblContact.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Silver
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox2, "AR_Form_InvHead.htm#InvHead_GroupBox2")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox2, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 363)
        Me.GroupBox2.Name = "GroupBox2"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox2, True)
        Me.GroupBox2.Size = New System.Drawing.Size(915, 2)
        Me.GroupBox2.TabIndex = 151
        Me.GroupBox2.TabStop = False
        '
        'lblInvoice
        '
        Me.lblInvoice.BackColor = System.Drawing.Color.SkyBlue
        Me.lblInvoice.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInvoice.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblInvoice.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvoice.ForeColor = System.Drawing.Color.Red
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblInvoice, "AR_Form_InvHead.htm#InvHead_lblInvoice")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblInvoice, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblInvoice.Location = New System.Drawing.Point(392, 5)
        Me.lblInvoice.Name = "lblInvoice"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblInvoice, True)
        Me.lblInvoice.Size = New System.Drawing.Size(146, 25)
        Me.lblInvoice.TabIndex = 149
        Me.lblInvoice.Text = "Invoice Number"
        Me.lblInvoice.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblSalesMan
        '
        Me.LblSalesMan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblSalesMan.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.LblSalesMan, "AR_Form_InvHead.htm#InvHead_LblSalesMan")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.LblSalesMan, System.Windows.Forms.HelpNavigator.Topic)
        Me.LblSalesMan.Location = New System.Drawing.Point(424, 289)
        Me.LblSalesMan.Name = "LblSalesMan"
        Me.SyraLioHelpProvider.SetShowHelp(Me.LblSalesMan, True)
        Me.LblSalesMan.Size = New System.Drawing.Size(412, 21)
        Me.LblSalesMan.TabIndex = 147
        Me.LblSalesMan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblSalesMan.UseMnemonic = False
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label16, "AR_Form_InvHead.htm#InvHead_Label16")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label16, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label16.Location = New System.Drawing.Point(14, 289)
        Me.Label16.Name = "Label16"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label16, True)
        Me.Label16.Size = New System.Drawing.Size(161, 18)
        Me.Label16.TabIndex = 145
        Me.Label16.Text = "Salesman ID:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ChkGstYn
        '
        Me.ChkGstYn.BackColor = System.Drawing.Color.Transparent
        Me.ChkGstYn.Enabled = False
        Me.ChkGstYn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkGstYn, "AR_Form_InvHead.htm#InvHead_ChkGstYn")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkGstYn, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkGstYn.Location = New System.Drawing.Point(649, 92)
        Me.ChkGstYn.Name = "ChkGstYn"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkGstYn, True)
        Me.ChkGstYn.Size = New System.Drawing.Size(180, 19)
        Me.ChkGstYn.TabIndex = 6
        Me.ChkGstYn.Tag = "GSTYN"
        Me.ChkGstYn.Text = "GST Exempt"
        Me.ChkGstYn.UseVisualStyleBackColor = False
        '
        'lblFaxCap
        '
        Me.lblFaxCap.BackColor = System.Drawing.Color.Transparent
        Me.lblFaxCap.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblFaxCap, "AR_Form_InvHead.htm#InvHead_lblFaxCap")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblFaxCap, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblFaxCap.Location = New System.Drawing.Point(448, 205)
        Me.lblFaxCap.Name = "lblFaxCap"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblFaxCap, True)
        Me.lblFaxCap.Size = New System.Drawing.Size(162, 18)
        Me.lblFaxCap.TabIndex = 132
        Me.lblFaxCap.Text = "FAX:"
        Me.lblFaxCap.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPhoneCap
        '
        Me.lblPhoneCap.BackColor = System.Drawing.Color.Transparent
        Me.lblPhoneCap.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblPhoneCap, "AR_Form_InvHead.htm#InvHead_lblPhoneCap")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblPhoneCap, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPhoneCap.Location = New System.Drawing.Point(14, 205)
        Me.lblPhoneCap.Name = "lblPhoneCap"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblPhoneCap, True)
        Me.lblPhoneCap.Size = New System.Drawing.Size(161, 18)
        Me.lblPhoneCap.TabIndex = 131
        Me.lblPhoneCap.Text = "Telephone #:"
        Me.lblPhoneCap.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label13, "AR_Form_InvHead.htm#InvHead_Label13")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label13, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label13.Location = New System.Drawing.Point(448, 179)
        Me.Label13.Name = "Label13"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label13, True)
        Me.Label13.Size = New System.Drawing.Size(162, 18)
        Me.Label13.TabIndex = 137
        Me.Label13.Text = "Country:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label12, "AR_Form_InvHead.htm#InvHead_Label12")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label12, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label12.Location = New System.Drawing.Point(14, 238)
        Me.Label12.Name = "Label12"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label12, True)
        Me.Label12.Size = New System.Drawing.Size(161, 34)
        Me.Label12.TabIndex = 136
        Me.Label12.Text = "Remarks:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Silver
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox1, "AR_Form_InvHead.htm#InvHead_GroupBox1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 38)
        Me.GroupBox1.Name = "GroupBox1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(915, 2)
        Me.GroupBox1.TabIndex = 135
        Me.GroupBox1.TabStop = False
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label10, "AR_Form_InvHead.htm#InvHead_Label10")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label10, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label10.Location = New System.Drawing.Point(487, 50)
        Me.Label10.Name = "Label10"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label10, True)
        Me.Label10.Size = New System.Drawing.Size(101, 18)
        Me.Label10.TabIndex = 133
        Me.Label10.Text = "Contact:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label7, "AR_Form_InvHead.htm#InvHead_Label7")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label7, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label7.Location = New System.Drawing.Point(448, 153)
        Me.Label7.Name = "Label7"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label7, True)
        Me.Label7.Size = New System.Drawing.Size(162, 18)
        Me.Label7.TabIndex = 124
        Me.Label7.Text = "Postal /Zip Code:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label6, "AR_Form_InvHead.htm#InvHead_Label6")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label6, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label6.Location = New System.Drawing.Point(14, 179)
        Me.Label6.Name = "Label6"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label6, True)
        Me.Label6.Size = New System.Drawing.Size(161, 18)
        Me.Label6.TabIndex = 130
        Me.Label6.Text = "Province / State:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label5, "AR_Form_InvHead.htm#InvHead_Label5")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label5, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label5.Location = New System.Drawing.Point(14, 153)
        Me.Label5.Name = "Label5"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label5, True)
        Me.Label5.Size = New System.Drawing.Size(161, 18)
        Me.Label5.TabIndex = 129
        Me.Label5.Text = "City:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label4, "AR_Form_InvHead.htm#InvHead_Label4")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label4, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label4.Location = New System.Drawing.Point(14, 125)
        Me.Label4.Name = "Label4"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(161, 18)
        Me.Label4.TabIndex = 128
        Me.Label4.Text = "Address Line 2:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label3, "AR_Form_InvHead.htm#InvHead_Label3")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(14, 99)
        Me.Label3.Name = "Label3"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(161, 18)
        Me.Label3.TabIndex = 127
        Me.Label3.Text = "Address Line 1:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label2, "AR_Form_InvHead.htm#InvHead_Label2")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(14, 74)
        Me.Label2.Name = "Label2"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(161, 18)
        Me.Label2.TabIndex = 126
        Me.Label2.Text = "Customer Name:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label1, "AR_Form_InvHead.htm#InvHead_Label1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(14, 50)
        Me.Label1.Name = "Label1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(161, 18)
        Me.Label1.TabIndex = 125
        Me.Label1.Text = "Customer Code:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Silver
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox3, "AR_Form_InvHead.htm#InvHead_GroupBox3")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox3, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox3.Location = New System.Drawing.Point(2, 313)
        Me.GroupBox3.Name = "GroupBox3"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox3, True)
        Me.GroupBox3.Size = New System.Drawing.Size(915, 2)
        Me.GroupBox3.TabIndex = 177
        Me.GroupBox3.TabStop = False
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label20, "AR_Form_InvHead.htm#InvHead_Label20")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label20, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label20.Location = New System.Drawing.Point(676, 329)
        Me.Label20.Name = "Label20"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label20, True)
        Me.Label20.Size = New System.Drawing.Size(113, 18)
        Me.Label20.TabIndex = 226
        Me.Label20.Text = "Currency:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbCurrency
        '
        Me.CmbCurrency.BackColor = System.Drawing.Color.White
        Me.CmbCurrency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCurrency.FormattingEnabled = True
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.CmbCurrency, "AR_Form_InvHead.htm#InvHead_CmbCurrency")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.CmbCurrency, System.Windows.Forms.HelpNavigator.Topic)
        Me.CmbCurrency.Items.AddRange(New Object() {"CDN", "USD"})
        Me.CmbCurrency.Location = New System.Drawing.Point(790, 329)
        Me.CmbCurrency.Name = "CmbCurrency"
        Me.SyraLioHelpProvider.SetShowHelp(Me.CmbCurrency, True)
        Me.CmbCurrency.Size = New System.Drawing.Size(77, 24)
        Me.CmbCurrency.TabIndex = 5
        '
        'SyraLioHelpProvider
        '
        Me.SyraLioHelpProvider.HelpNamespace = "AR.chm"
        '
        'lblChg
        '
        Me.lblChg.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblChg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblChg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblChg, "AR_Form_FrmInv.htm#FrmInv_lblInvDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblChg, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblChg.Location = New System.Drawing.Point(544, 9)
        Me.lblChg.Name = "lblChg"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblChg, True)
        Me.lblChg.Size = New System.Drawing.Size(359, 19)
        Me.lblChg.TabIndex = 412
        Me.lblChg.Text = "Updated by:"
        Me.lblChg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'InvHead
        '
        Me.C1SL.SetAutoResize(Me, True)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(912, 403)
        Me.Controls.Add(Me.lblChg)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.CmbCurrency)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.txtCust_Code)
        Me.Controls.Add(Me.lblPosted)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.C1DDueDate)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.C1DInvDate)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.lblCompany)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.lblContact)
        Me.Controls.Add(Me.lblFax)
        Me.Controls.Add(Me.lblInvoice)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ChkGstYn)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblCountry)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtSalesId)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblPostalCode)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.LblSalesMan)
        Me.Controls.Add(Me.lblProvince)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblAddr2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblAddr1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.lblFaxCap)
        Me.Controls.Add(Me.lblPhoneCap)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me, "AR_Form_InvHead.htm")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InvHead"
        Me.SyraLioHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Invoice Header"
        CType(Me.C1DDueDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DInvDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents lblCountry As System.Windows.Forms.Label
    Friend WithEvents lblPostalCode As System.Windows.Forms.Label
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents lblProvince As System.Windows.Forms.Label
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents lblAddr2 As System.Windows.Forms.Label
    Friend WithEvents lblAddr1 As System.Windows.Forms.Label
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents lblContact As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblInvoice As System.Windows.Forms.Label
    Friend WithEvents LblSalesMan As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ChkGstYn As System.Windows.Forms.CheckBox
    Friend WithEvents lblFaxCap As System.Windows.Forms.Label
    Friend WithEvents lblPhoneCap As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents C1DInvDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents C1DDueDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtCust_Code As System.Windows.Forms.TextBox
    Friend WithEvents txtSalesId As System.Windows.Forms.TextBox
    Friend WithEvents txtRemarks As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents lblPosted As System.Windows.Forms.Label
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
End Class
