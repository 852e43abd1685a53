<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SalesManEdit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SalesManEdit))
        Me.Label21 = New System.Windows.Forms.Label()
        Me.C1DStartDate = New C1.Win.C1Input.C1DateEdit()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TdbSINNo = New C1.Win.C1Input.C1TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TdbCellNum = New C1.Win.C1Input.C1TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtLastName = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtSalesID = New System.Windows.Forms.TextBox()
        Me.ChkActive = New System.Windows.Forms.CheckBox()
        Me.txtEMail = New System.Windows.Forms.TextBox()
        Me.tdbFax = New C1.Win.C1Input.C1TextBox()
        Me.TdbPhone = New C1.Win.C1Input.C1TextBox()
        Me.txtPostalCode = New System.Windows.Forms.TextBox()
        Me.txtProvince = New System.Windows.Forms.TextBox()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.txtAddr2 = New System.Windows.Forms.TextBox()
        Me.txtAddr1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblPhone = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtFirstName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.SyraLioHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.C1DStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TdbSINNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TdbCellNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tdbFax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TdbPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label21, "AR_Form_SalesManEdit.htm#SalesManEdit_Label21")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label21, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label21.Location = New System.Drawing.Point(67, 286)
        Me.Label21.Name = "Label21"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label21, True)
        Me.Label21.Size = New System.Drawing.Size(94, 18)
        Me.Label21.TabIndex = 181
        Me.Label21.Text = "Start Date:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DStartDate
        '
        Me.C1DStartDate.AllowSpinLoop = False
        Me.C1DStartDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DStartDate.Calendar.DayNameLength = 1
        Me.C1DStartDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DStartDate.EmptyAsNull = True
        Me.C1DStartDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DStartDate.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1DStartDate, "AR_Form_SalesManEdit.htm#SalesManEdit_C1DStartDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1DStartDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DStartDate.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1DStartDate.Location = New System.Drawing.Point(162, 286)
        Me.C1DStartDate.Name = "C1DStartDate"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1DStartDate, True)
        Me.C1DStartDate.Size = New System.Drawing.Size(127, 19)
        Me.C1DStartDate.TabIndex = 13
        Me.C1DStartDate.Tag = "STARTDATE"
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label18, "AR_Form_SalesManEdit.htm#SalesManEdit_Label18")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label18, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label18.Location = New System.Drawing.Point(413, 222)
        Me.Label18.Name = "Label18"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label18, True)
        Me.Label18.Size = New System.Drawing.Size(126, 18)
        Me.Label18.TabIndex = 175
        Me.Label18.Text = "S.I.N:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TdbSINNo
        '
        Me.TdbSINNo.DisplayFormat.CustomFormat = "999-999-999"
        Me.TdbSINNo.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.TdbSINNo.DisplayFormat.Inherit = C1.Win.C1Input.FormatInfoInheritFlags.None
        Me.TdbSINNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.TdbSINNo, "AR_Form_SalesManEdit.htm#SalesManEdit_TdbSINNo")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.TdbSINNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.TdbSINNo.Location = New System.Drawing.Point(540, 222)
        Me.TdbSINNo.MaxLength = 11
        Me.TdbSINNo.Name = "TdbSINNo"
        Me.SyraLioHelpProvider.SetShowHelp(Me.TdbSINNo, True)
        Me.TdbSINNo.Size = New System.Drawing.Size(129, 19)
        Me.TdbSINNo.TabIndex = 11
        Me.TdbSINNo.Tag = "SINNO"
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label17, "AR_Form_SalesManEdit.htm#SalesManEdit_Label17")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label17, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label17.Location = New System.Drawing.Point(34, 222)
        Me.Label17.Name = "Label17"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label17, True)
        Me.Label17.Size = New System.Drawing.Size(127, 18)
        Me.Label17.TabIndex = 173
        Me.Label17.Text = "Cell Number:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TdbCellNum
        '
        Me.TdbCellNum.DisplayFormat.CustomFormat = "(999) 999-9999"
        Me.TdbCellNum.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.TdbCellNum.DisplayFormat.Inherit = C1.Win.C1Input.FormatInfoInheritFlags.None
        Me.TdbCellNum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.TdbCellNum, "AR_Form_SalesManEdit.htm#SalesManEdit_TdbCellNum")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.TdbCellNum, System.Windows.Forms.HelpNavigator.Topic)
        Me.TdbCellNum.Location = New System.Drawing.Point(162, 222)
        Me.TdbCellNum.Name = "TdbCellNum"
        Me.SyraLioHelpProvider.SetShowHelp(Me.TdbCellNum, True)
        Me.TdbCellNum.Size = New System.Drawing.Size(127, 19)
        Me.TdbCellNum.TabIndex = 10
        Me.TdbCellNum.Tag = "CELLNUM"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label12, "AR_Form_SalesManEdit.htm#SalesManEdit_Label12")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label12, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label12.Location = New System.Drawing.Point(25, 41)
        Me.Label12.Name = "Label12"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label12, True)
        Me.Label12.Size = New System.Drawing.Size(136, 18)
        Me.Label12.TabIndex = 169
        Me.Label12.Text = "Salesman Last Name:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtLastName
        '
        Me.TxtLastName.BackColor = System.Drawing.Color.White
        Me.TxtLastName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.TxtLastName, "AR_Form_SalesManEdit.htm#SalesManEdit_TxtLastName")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.TxtLastName, System.Windows.Forms.HelpNavigator.Topic)
        Me.TxtLastName.Location = New System.Drawing.Point(162, 41)
        Me.TxtLastName.MaxLength = 30
        Me.TxtLastName.Name = "TxtLastName"
        Me.SyraLioHelpProvider.SetShowHelp(Me.TxtLastName, True)
        Me.TxtLastName.Size = New System.Drawing.Size(243, 21)
        Me.TxtLastName.TabIndex = 1
        Me.TxtLastName.Tag = "LASTNAME"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label8, "AR_Form_SalesManEdit.htm#SalesManEdit_Label8")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label8, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label8.Location = New System.Drawing.Point(34, 18)
        Me.Label8.Name = "Label8"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label8, True)
        Me.Label8.Size = New System.Drawing.Size(127, 18)
        Me.Label8.TabIndex = 167
        Me.Label8.Text = "Salesman ID:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSalesID
        '
        Me.txtSalesID.BackColor = System.Drawing.Color.White
        Me.txtSalesID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSalesID.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtSalesID, "AR_Form_SalesManEdit.htm#SalesManEdit_txtSalesID")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtSalesID, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSalesID.Location = New System.Drawing.Point(162, 18)
        Me.txtSalesID.MaxLength = 20
        Me.txtSalesID.Name = "txtSalesID"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtSalesID, True)
        Me.txtSalesID.Size = New System.Drawing.Size(174, 21)
        Me.txtSalesID.TabIndex = 0
        Me.txtSalesID.Tag = "SALESID"
        '
        'ChkActive
        '
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkActive, "AR_Form_SalesManEdit.htm#SalesManEdit_ChkActive")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkActive, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkActive.Location = New System.Drawing.Point(333, 286)
        Me.ChkActive.Name = "ChkActive"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkActive, True)
        Me.ChkActive.Size = New System.Drawing.Size(206, 20)
        Me.ChkActive.TabIndex = 14
        Me.ChkActive.Tag = "ACTIVE"
        Me.ChkActive.Text = "Current - Active"
        '
        'txtEMail
        '
        Me.txtEMail.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtEMail, "AR_Form_SalesManEdit.htm#SalesManEdit_txtEMail")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtEMail, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtEMail.Location = New System.Drawing.Point(162, 247)
        Me.txtEMail.MaxLength = 50
        Me.txtEMail.Name = "txtEMail"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtEMail, True)
        Me.txtEMail.Size = New System.Drawing.Size(377, 21)
        Me.txtEMail.TabIndex = 12
        Me.txtEMail.Tag = "EMAIL"
        '
        'tdbFax
        '
        Me.tdbFax.DisplayFormat.CustomFormat = "(999) 999-9999"
        Me.tdbFax.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.tdbFax.DisplayFormat.Inherit = C1.Win.C1Input.FormatInfoInheritFlags.None
        Me.tdbFax.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.tdbFax, "AR_Form_SalesManEdit.htm#SalesManEdit_tdbFax")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.tdbFax, System.Windows.Forms.HelpNavigator.Topic)
        Me.tdbFax.Location = New System.Drawing.Point(540, 197)
        Me.tdbFax.Name = "tdbFax"
        Me.SyraLioHelpProvider.SetShowHelp(Me.tdbFax, True)
        Me.tdbFax.Size = New System.Drawing.Size(129, 19)
        Me.tdbFax.TabIndex = 9
        Me.tdbFax.Tag = "FAX"
        '
        'TdbPhone
        '
        Me.TdbPhone.DisplayFormat.CustomFormat = "(999) 999-9999"
        Me.TdbPhone.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.TdbPhone.DisplayFormat.Inherit = C1.Win.C1Input.FormatInfoInheritFlags.None
        Me.TdbPhone.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.TdbPhone, "AR_Form_SalesManEdit.htm#SalesManEdit_TdbPhone")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.TdbPhone, System.Windows.Forms.HelpNavigator.Topic)
        Me.TdbPhone.Location = New System.Drawing.Point(162, 197)
        Me.TdbPhone.Name = "TdbPhone"
        Me.SyraLioHelpProvider.SetShowHelp(Me.TdbPhone, True)
        Me.TdbPhone.Size = New System.Drawing.Size(127, 19)
        Me.TdbPhone.TabIndex = 8
        Me.TdbPhone.Tag = "PHONE"
        '
        'txtPostalCode
        '
        Me.txtPostalCode.BackColor = System.Drawing.Color.White
        Me.txtPostalCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPostalCode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtPostalCode, "AR_Form_SalesManEdit.htm#SalesManEdit_txtPostalCode")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtPostalCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPostalCode.Location = New System.Drawing.Point(162, 167)
        Me.txtPostalCode.MaxLength = 11
        Me.txtPostalCode.Name = "txtPostalCode"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtPostalCode, True)
        Me.txtPostalCode.Size = New System.Drawing.Size(115, 21)
        Me.txtPostalCode.TabIndex = 7
        Me.txtPostalCode.Tag = "POSTALCODE"
        '
        'txtProvince
        '
        Me.txtProvince.BackColor = System.Drawing.Color.White
        Me.txtProvince.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProvince.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtProvince, "AR_Form_SalesManEdit.htm#SalesManEdit_txtProvince")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtProvince, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtProvince.Location = New System.Drawing.Point(540, 143)
        Me.txtProvince.MaxLength = 2
        Me.txtProvince.Name = "txtProvince"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtProvince, True)
        Me.txtProvince.Size = New System.Drawing.Size(42, 21)
        Me.txtProvince.TabIndex = 6
        Me.txtProvince.Tag = "PROVINCE"
        '
        'txtCity
        '
        Me.txtCity.BackColor = System.Drawing.Color.White
        Me.txtCity.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtCity, "AR_Form_SalesManEdit.htm#SalesManEdit_txtCity")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtCity, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCity.Location = New System.Drawing.Point(162, 143)
        Me.txtCity.MaxLength = 25
        Me.txtCity.Name = "txtCity"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtCity, True)
        Me.txtCity.Size = New System.Drawing.Size(225, 21)
        Me.txtCity.TabIndex = 5
        Me.txtCity.Tag = "CITY"
        '
        'txtAddr2
        '
        Me.txtAddr2.BackColor = System.Drawing.Color.White
        Me.txtAddr2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtAddr2, "AR_Form_SalesManEdit.htm#SalesManEdit_txtAddr2")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtAddr2, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtAddr2.Location = New System.Drawing.Point(162, 116)
        Me.txtAddr2.MaxLength = 40
        Me.txtAddr2.Name = "txtAddr2"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtAddr2, True)
        Me.txtAddr2.Size = New System.Drawing.Size(343, 21)
        Me.txtAddr2.TabIndex = 4
        Me.txtAddr2.Tag = "ADDR2"
        '
        'txtAddr1
        '
        Me.txtAddr1.BackColor = System.Drawing.Color.White
        Me.txtAddr1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtAddr1, "AR_Form_SalesManEdit.htm#SalesManEdit_txtAddr1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtAddr1, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtAddr1.Location = New System.Drawing.Point(162, 93)
        Me.txtAddr1.MaxLength = 40
        Me.txtAddr1.Name = "txtAddr1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtAddr1, True)
        Me.txtAddr1.Size = New System.Drawing.Size(343, 21)
        Me.txtAddr1.TabIndex = 3
        Me.txtAddr1.Tag = "ADDR1"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label2, "AR_Form_SalesManEdit.htm#SalesManEdit_Label2")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(413, 197)
        Me.Label2.Name = "Label2"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(126, 18)
        Me.Label2.TabIndex = 151
        Me.Label2.Text = "FAX Number:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label14, "AR_Form_SalesManEdit.htm#SalesManEdit_Label14")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label14, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label14.Location = New System.Drawing.Point(25, 247)
        Me.Label14.Name = "Label14"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label14, True)
        Me.Label14.Size = New System.Drawing.Size(136, 18)
        Me.Label14.TabIndex = 143
        Me.Label14.Text = "E-Mail Address:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label9, "AR_Form_SalesManEdit.htm#SalesManEdit_Label9")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label9, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label9.Location = New System.Drawing.Point(34, 197)
        Me.Label9.Name = "Label9"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label9, True)
        Me.Label9.Size = New System.Drawing.Size(127, 18)
        Me.Label9.TabIndex = 142
        Me.Label9.Text = "Telephone Number:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPhone
        '
        Me.lblPhone.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblPhone, "AR_Form_SalesManEdit.htm#SalesManEdit_lblPhone")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblPhone, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPhone.Location = New System.Drawing.Point(413, 143)
        Me.lblPhone.Name = "lblPhone"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblPhone, True)
        Me.lblPhone.Size = New System.Drawing.Size(126, 18)
        Me.lblPhone.TabIndex = 131
        Me.lblPhone.Text = "Province/State:"
        Me.lblPhone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label13, "AR_Form_SalesManEdit.htm#SalesManEdit_Label13")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label13, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label13.Location = New System.Drawing.Point(34, 143)
        Me.Label13.Name = "Label13"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label13, True)
        Me.Label13.Size = New System.Drawing.Size(127, 18)
        Me.Label13.TabIndex = 137
        Me.Label13.Text = "City:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSave
        '
        Me.btnSave.AccessibleDescription = ""
        Me.btnSave.AccessibleName = ""
        Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnSave, "AR_Form_SalesManEdit.htm#SalesManEdit_btnSave")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnSave, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(285, 336)
        Me.btnSave.Name = "btnSave"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnSave, True)
        Me.btnSave.Size = New System.Drawing.Size(80, 27)
        Me.btnSave.TabIndex = 15
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = ""
        Me.btnCancel.AccessibleName = ""
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnCancel.CausesValidation = False
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnCancel, "AR_Form_SalesManEdit.htm#SalesManEdit_btnCancel")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnCancel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(425, 336)
        Me.btnCancel.Name = "btnCancel"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnCancel, True)
        Me.btnCancel.Size = New System.Drawing.Size(80, 27)
        Me.btnCancel.TabIndex = 16
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox1, "AR_Form_SalesManEdit.htm#SalesManEdit_GroupBox1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 319)
        Me.GroupBox1.Name = "GroupBox1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(808, 2)
        Me.GroupBox1.TabIndex = 135
        Me.GroupBox1.TabStop = False
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label11, "AR_Form_SalesManEdit.htm#SalesManEdit_Label11")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label11, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label11.Location = New System.Drawing.Point(17, 167)
        Me.Label11.Name = "Label11"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label11, True)
        Me.Label11.Size = New System.Drawing.Size(144, 18)
        Me.Label11.TabIndex = 134
        Me.Label11.Text = "Postal Code / ZIP Code:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label6, "AR_Form_SalesManEdit.htm#SalesManEdit_Label6")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label6, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label6.Location = New System.Drawing.Point(34, 116)
        Me.Label6.Name = "Label6"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label6, True)
        Me.Label6.Size = New System.Drawing.Size(127, 18)
        Me.Label6.TabIndex = 130
        Me.Label6.Text = "Address Line 2:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label4, "AR_Form_SalesManEdit.htm#SalesManEdit_Label4")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label4, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label4.Location = New System.Drawing.Point(34, 93)
        Me.Label4.Name = "Label4"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(127, 18)
        Me.Label4.TabIndex = 128
        Me.Label4.Text = "Address Line 1:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFirstName
        '
        Me.txtFirstName.BackColor = System.Drawing.Color.White
        Me.txtFirstName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtFirstName, "AR_Form_SalesManEdit.htm#SalesManEdit_txtFirstName")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtFirstName, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtFirstName.Location = New System.Drawing.Point(162, 68)
        Me.txtFirstName.MaxLength = 30
        Me.txtFirstName.Name = "txtFirstName"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtFirstName, True)
        Me.txtFirstName.Size = New System.Drawing.Size(243, 21)
        Me.txtFirstName.TabIndex = 2
        Me.txtFirstName.Tag = "FIRSTNAME"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label1, "AR_Form_SalesManEdit.htm#SalesManEdit_Label1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(25, 68)
        Me.Label1.Name = "Label1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(136, 18)
        Me.Label1.TabIndex = 125
        Me.Label1.Text = "Salesman First Name:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SyraLioHelpProvider
        '
        Me.SyraLioHelpProvider.HelpNamespace = "AR.chm"
        '
        'C1SL
        '
        Me.C1SL.SetAutoResize(Me, True)
        '
        'SalesManEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(805, 374)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.TxtLastName)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.C1DStartDate)
        Me.Controls.Add(Me.txtSalesID)
        Me.Controls.Add(Me.txtPostalCode)
        Me.Controls.Add(Me.tdbFax)
        Me.Controls.Add(Me.txtProvince)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtCity)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtAddr2)
        Me.Controls.Add(Me.TdbSINNo)
        Me.Controls.Add(Me.txtAddr1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TdbCellNum)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtFirstName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TdbPhone)
        Me.Controls.Add(Me.txtEMail)
        Me.Controls.Add(Me.ChkActive)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me, "AR_Form_SalesManEdit.htm")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SalesManEdit"
        Me.SyraLioHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Salesman Record"
        CType(Me.C1DStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TdbSINNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TdbCellNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tdbFax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TdbPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TdbSINNo As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TdbCellNum As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TxtLastName As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtEMail As System.Windows.Forms.TextBox
    Friend WithEvents tdbFax As C1.Win.C1Input.C1TextBox
    Friend WithEvents TdbPhone As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtPostalCode As System.Windows.Forms.TextBox
    Friend WithEvents txtProvince As System.Windows.Forms.TextBox
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents txtAddr2 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddr1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSalesID As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1DStartDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents ChkActive As System.Windows.Forms.CheckBox
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents SyraLioHelpProvider As System.Windows.Forms.HelpProvider
End Class
