<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OwnEdit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label25 As Label

    Friend WithEvents C1NHourRate As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OwnEdit))
        Me.Label12 = New System.Windows.Forms.Label()
        Me.C1NBenefitAmt2 = New C1.Win.C1Input.C1NumericEdit()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtBenefitDesc2 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.C1NBenefitAmt1 = New C1.Win.C1Input.C1NumericEdit()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtBenefitDesc1 = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.tdbContPhone = New C1.Win.C1Input.C1TextBox()
        Me.lblFax = New System.Windows.Forms.Label()
        Me.tdbFax = New C1.Win.C1Input.C1TextBox()
        Me.TdbPhone = New C1.Win.C1Input.C1TextBox()
        Me.lblPhone = New System.Windows.Forms.Label()
        Me.lblContPhone = New System.Windows.Forms.Label()
        Me.txtCountry = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtEMail = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtContact = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtPostalCode = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtProvince = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtAddr2 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtAddr1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtOwnId = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label25 = New System.Windows.Forms.Label()
        Me.C1NHourRate = New C1.Win.C1Input.C1NumericEdit()
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.C1NBenefitAmt2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NBenefitAmt1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tdbContPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tdbFax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TdbPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NHourRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label12, "AR_Form_OwnEdit.htm#OwnEdit_Label12")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label12, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label12.Location = New System.Drawing.Point(43, 399)
        Me.Label12.Name = "Label12"
        Me.CNetHelpProvider.SetShowHelp(Me.Label12, True)
        Me.Label12.Size = New System.Drawing.Size(158, 18)
        Me.Label12.TabIndex = 148
        Me.Label12.Text = "Amount 2:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NBenefitAmt2
        '
        Me.C1NBenefitAmt2.BackColor = System.Drawing.Color.White
        Me.C1NBenefitAmt2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NBenefitAmt2.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NBenefitAmt2, "AR_Form_OwnEdit.htm#OwnEdit_C1NBenefitAmt2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NBenefitAmt2, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NBenefitAmt2.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1NBenefitAmt2.Location = New System.Drawing.Point(204, 399)
        Me.C1NBenefitAmt2.Name = "C1NBenefitAmt2"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NBenefitAmt2, True)
        Me.C1NBenefitAmt2.Size = New System.Drawing.Size(159, 19)
        Me.C1NBenefitAmt2.TabIndex = 17
        Me.C1NBenefitAmt2.Tag = "BENEFITAMT2"
        Me.C1NBenefitAmt2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label14, "AR_Form_OwnEdit.htm#OwnEdit_Label14")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label14, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label14.Location = New System.Drawing.Point(43, 367)
        Me.Label14.Name = "Label14"
        Me.CNetHelpProvider.SetShowHelp(Me.Label14, True)
        Me.Label14.Size = New System.Drawing.Size(158, 18)
        Me.Label14.TabIndex = 146
        Me.Label14.Text = "Benefit 2:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBenefitDesc2
        '
        Me.txtBenefitDesc2.BackColor = System.Drawing.Color.White
        Me.txtBenefitDesc2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtBenefitDesc2, "AR_Form_OwnEdit.htm#OwnEdit_txtBenefitDesc2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtBenefitDesc2, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtBenefitDesc2.Location = New System.Drawing.Point(204, 367)
        Me.txtBenefitDesc2.MaxLength = 60
        Me.txtBenefitDesc2.Name = "txtBenefitDesc2"
        Me.CNetHelpProvider.SetShowHelp(Me.txtBenefitDesc2, True)
        Me.txtBenefitDesc2.Size = New System.Drawing.Size(522, 21)
        Me.txtBenefitDesc2.TabIndex = 16
        Me.txtBenefitDesc2.Tag = "BENEFITDESC2"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label9, "AR_Form_OwnEdit.htm#OwnEdit_Label9")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label9, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label9.Location = New System.Drawing.Point(43, 335)
        Me.Label9.Name = "Label9"
        Me.CNetHelpProvider.SetShowHelp(Me.Label9, True)
        Me.Label9.Size = New System.Drawing.Size(158, 18)
        Me.Label9.TabIndex = 144
        Me.Label9.Text = "Amount 1:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NBenefitAmt1
        '
        Me.C1NBenefitAmt1.BackColor = System.Drawing.Color.White
        Me.C1NBenefitAmt1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NBenefitAmt1.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NBenefitAmt1, "AR_Form_OwnEdit.htm#OwnEdit_C1NBenefitAmt1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NBenefitAmt1, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NBenefitAmt1.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1NBenefitAmt1.Location = New System.Drawing.Point(204, 335)
        Me.C1NBenefitAmt1.Name = "C1NBenefitAmt1"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NBenefitAmt1, True)
        Me.C1NBenefitAmt1.Size = New System.Drawing.Size(159, 19)
        Me.C1NBenefitAmt1.TabIndex = 15
        Me.C1NBenefitAmt1.Tag = "BENEFITAMT1"
        Me.C1NBenefitAmt1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label8, "AR_Form_OwnEdit.htm#OwnEdit_Label8")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label8, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label8.Location = New System.Drawing.Point(43, 302)
        Me.Label8.Name = "Label8"
        Me.CNetHelpProvider.SetShowHelp(Me.Label8, True)
        Me.Label8.Size = New System.Drawing.Size(158, 18)
        Me.Label8.TabIndex = 141
        Me.Label8.Text = "Benefit 1:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBenefitDesc1
        '
        Me.txtBenefitDesc1.BackColor = System.Drawing.Color.White
        Me.txtBenefitDesc1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtBenefitDesc1, "AR_Form_OwnEdit.htm#OwnEdit_txtBenefitDesc1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtBenefitDesc1, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtBenefitDesc1.Location = New System.Drawing.Point(204, 302)
        Me.txtBenefitDesc1.MaxLength = 60
        Me.txtBenefitDesc1.Name = "txtBenefitDesc1"
        Me.CNetHelpProvider.SetShowHelp(Me.txtBenefitDesc1, True)
        Me.txtBenefitDesc1.Size = New System.Drawing.Size(522, 21)
        Me.txtBenefitDesc1.TabIndex = 14
        Me.txtBenefitDesc1.Tag = "BENEFITDESC1"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox2, "AR_Form_OwnEdit.htm#OwnEdit_GroupBox2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox2, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 289)
        Me.GroupBox2.Name = "GroupBox2"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox2, True)
        Me.GroupBox2.Size = New System.Drawing.Size(880, 2)
        Me.GroupBox2.TabIndex = 139
        Me.GroupBox2.TabStop = False
        '
        'tdbContPhone
        '
        Me.tdbContPhone.BackColor = System.Drawing.Color.White
        Me.tdbContPhone.DisplayFormat.CustomFormat = "(999) 999-9999"
        Me.tdbContPhone.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.tdbContPhone.DisplayFormat.Inherit = CType(0, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.tdbContPhone.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.tdbContPhone, "AR_Form_OwnEdit.htm#OwnEdit_tdbContPhone")
        Me.CNetHelpProvider.SetHelpNavigator(Me.tdbContPhone, System.Windows.Forms.HelpNavigator.Topic)
        Me.tdbContPhone.Label = Me.lblContPhone
        Me.tdbContPhone.Location = New System.Drawing.Point(698, 255)
        Me.tdbContPhone.Name = "tdbContPhone"
        Me.CNetHelpProvider.SetShowHelp(Me.tdbContPhone, True)
        Me.tdbContPhone.Size = New System.Drawing.Size(155, 19)
        Me.tdbContPhone.TabIndex = 13
        Me.tdbContPhone.Tag = "CONTPHONE"
        '
        'lblFax
        '
        Me.lblFax.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblFax, "AR_Form_OwnEdit.htm#OwnEdit_lblFax")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblFax, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblFax.Location = New System.Drawing.Point(43, 207)
        Me.lblFax.Name = "lblFax"
        Me.CNetHelpProvider.SetShowHelp(Me.lblFax, True)
        Me.lblFax.Size = New System.Drawing.Size(158, 18)
        Me.lblFax.TabIndex = 132
        Me.lblFax.Text = "FAX:"
        Me.lblFax.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tdbFax
        '
        Me.tdbFax.BackColor = System.Drawing.Color.White
        Me.tdbFax.DisplayFormat.CustomFormat = "(999) 999-9999"
        Me.tdbFax.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.tdbFax.DisplayFormat.Inherit = CType(0, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.tdbFax.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.tdbFax, "AR_Form_OwnEdit.htm#OwnEdit_tdbFax")
        Me.CNetHelpProvider.SetHelpNavigator(Me.tdbFax, System.Windows.Forms.HelpNavigator.Topic)
        Me.tdbFax.Label = Me.lblFax
        Me.tdbFax.Location = New System.Drawing.Point(204, 207)
        Me.tdbFax.Name = "tdbFax"
        Me.CNetHelpProvider.SetShowHelp(Me.tdbFax, True)
        Me.tdbFax.Size = New System.Drawing.Size(149, 19)
        Me.tdbFax.TabIndex = 9
        Me.tdbFax.Tag = "FAX"
        '
        'TdbPhone
        '
        Me.TdbPhone.BackColor = System.Drawing.Color.White
        Me.TdbPhone.DisplayFormat.CustomFormat = "(999) 999-9999"
        Me.TdbPhone.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.TdbPhone.DisplayFormat.Inherit = CType(0, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.TdbPhone.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.TdbPhone, "AR_Form_OwnEdit.htm#OwnEdit_TdbPhone")
        Me.CNetHelpProvider.SetHelpNavigator(Me.TdbPhone, System.Windows.Forms.HelpNavigator.Topic)
        Me.TdbPhone.Label = Me.lblPhone
        Me.TdbPhone.Location = New System.Drawing.Point(204, 184)
        Me.TdbPhone.Name = "TdbPhone"
        Me.CNetHelpProvider.SetShowHelp(Me.TdbPhone, True)
        Me.TdbPhone.Size = New System.Drawing.Size(149, 19)
        Me.TdbPhone.TabIndex = 8
        Me.TdbPhone.Tag = "PHONE"
        '
        'lblPhone
        '
        Me.lblPhone.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPhone, "AR_Form_OwnEdit.htm#OwnEdit_lblPhone")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPhone, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPhone.Location = New System.Drawing.Point(43, 184)
        Me.lblPhone.Name = "lblPhone"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPhone, True)
        Me.lblPhone.Size = New System.Drawing.Size(158, 18)
        Me.lblPhone.TabIndex = 131
        Me.lblPhone.Text = "Telephone #:"
        Me.lblPhone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblContPhone
        '
        Me.lblContPhone.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblContPhone, "AR_Form_OwnEdit.htm#OwnEdit_lblContPhone")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblContPhone, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblContPhone.Location = New System.Drawing.Point(538, 255)
        Me.lblContPhone.Name = "lblContPhone"
        Me.CNetHelpProvider.SetShowHelp(Me.lblContPhone, True)
        Me.lblContPhone.Size = New System.Drawing.Size(159, 18)
        Me.lblContPhone.TabIndex = 138
        Me.lblContPhone.Text = "Contact Telephone #:"
        Me.lblContPhone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCountry
        '
        Me.txtCountry.BackColor = System.Drawing.Color.White
        Me.txtCountry.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtCountry, "AR_Form_OwnEdit.htm#OwnEdit_txtCountry")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtCountry, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCountry.Location = New System.Drawing.Point(204, 158)
        Me.txtCountry.MaxLength = 25
        Me.txtCountry.Name = "txtCountry"
        Me.CNetHelpProvider.SetShowHelp(Me.txtCountry, True)
        Me.txtCountry.Size = New System.Drawing.Size(232, 21)
        Me.txtCountry.TabIndex = 7
        Me.txtCountry.Tag = "COUNTRY"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label13, "AR_Form_OwnEdit.htm#OwnEdit_Label13")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label13, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label13.Location = New System.Drawing.Point(43, 158)
        Me.Label13.Name = "Label13"
        Me.CNetHelpProvider.SetShowHelp(Me.Label13, True)
        Me.Label13.Size = New System.Drawing.Size(158, 18)
        Me.Label13.TabIndex = 137
        Me.Label13.Text = "Country:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSave
        '
        Me.btnSave.AccessibleDescription = ""
        Me.btnSave.AccessibleName = ""
        Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnSave, "AR_Form_OwnEdit.htm#OwnEdit_btnSave")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnSave, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(304, 455)
        Me.btnSave.Name = "btnSave"
        Me.CNetHelpProvider.SetShowHelp(Me.btnSave, True)
        Me.btnSave.Size = New System.Drawing.Size(85, 27)
        Me.btnSave.TabIndex = 18
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = ""
        Me.btnCancel.AccessibleName = ""
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnCancel.CausesValidation = False
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnCancel, "AR_Form_OwnEdit.htm#OwnEdit_btnCancel")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnCancel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(473, 455)
        Me.btnCancel.Name = "btnCancel"
        Me.CNetHelpProvider.SetShowHelp(Me.btnCancel, True)
        Me.btnCancel.Size = New System.Drawing.Size(85, 27)
        Me.btnCancel.TabIndex = 19
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox1, "AR_Form_OwnEdit.htm#OwnEdit_GroupBox1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 440)
        Me.GroupBox1.Name = "GroupBox1"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(876, 2)
        Me.GroupBox1.TabIndex = 135
        Me.GroupBox1.TabStop = False
        '
        'txtEMail
        '
        Me.txtEMail.BackColor = System.Drawing.Color.White
        Me.txtEMail.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtEMail, "AR_Form_OwnEdit.htm#OwnEdit_txtEMail")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtEMail, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtEMail.Location = New System.Drawing.Point(204, 231)
        Me.txtEMail.MaxLength = 40
        Me.txtEMail.Name = "txtEMail"
        Me.CNetHelpProvider.SetShowHelp(Me.txtEMail, True)
        Me.txtEMail.Size = New System.Drawing.Size(508, 21)
        Me.txtEMail.TabIndex = 11
        Me.txtEMail.Tag = "EMAIL"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label11, "AR_Form_OwnEdit.htm#OwnEdit_Label11")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label11, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label11.Location = New System.Drawing.Point(43, 231)
        Me.Label11.Name = "Label11"
        Me.CNetHelpProvider.SetShowHelp(Me.Label11, True)
        Me.Label11.Size = New System.Drawing.Size(158, 18)
        Me.Label11.TabIndex = 134
        Me.Label11.Text = "E-Mail Address:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtContact
        '
        Me.txtContact.BackColor = System.Drawing.Color.White
        Me.txtContact.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtContact, "AR_Form_OwnEdit.htm#OwnEdit_txtContact")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtContact, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtContact.Location = New System.Drawing.Point(204, 255)
        Me.txtContact.MaxLength = 35
        Me.txtContact.Name = "txtContact"
        Me.CNetHelpProvider.SetShowHelp(Me.txtContact, True)
        Me.txtContact.Size = New System.Drawing.Size(307, 21)
        Me.txtContact.TabIndex = 12
        Me.txtContact.Tag = "CONTACT"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label10, "AR_Form_OwnEdit.htm#OwnEdit_Label10")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label10, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label10.Location = New System.Drawing.Point(43, 255)
        Me.Label10.Name = "Label10"
        Me.CNetHelpProvider.SetShowHelp(Me.Label10, True)
        Me.Label10.Size = New System.Drawing.Size(158, 18)
        Me.Label10.TabIndex = 133
        Me.Label10.Text = "Contact:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPostalCode
        '
        Me.txtPostalCode.BackColor = System.Drawing.Color.White
        Me.txtPostalCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPostalCode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtPostalCode, "AR_Form_OwnEdit.htm#OwnEdit_txtPostalCode")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtPostalCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPostalCode.Location = New System.Drawing.Point(412, 134)
        Me.txtPostalCode.MaxLength = 11
        Me.txtPostalCode.Name = "txtPostalCode"
        Me.CNetHelpProvider.SetShowHelp(Me.txtPostalCode, True)
        Me.txtPostalCode.Size = New System.Drawing.Size(134, 21)
        Me.txtPostalCode.TabIndex = 6
        Me.txtPostalCode.Tag = "POSTALCODE"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label7, "AR_Form_OwnEdit.htm#OwnEdit_Label7")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label7, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label7.Location = New System.Drawing.Point(252, 134)
        Me.Label7.Name = "Label7"
        Me.CNetHelpProvider.SetShowHelp(Me.Label7, True)
        Me.Label7.Size = New System.Drawing.Size(157, 18)
        Me.Label7.TabIndex = 124
        Me.Label7.Text = "Postal /Zip Code:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtProvince
        '
        Me.txtProvince.BackColor = System.Drawing.Color.White
        Me.txtProvince.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProvince.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtProvince, "AR_Form_OwnEdit.htm#OwnEdit_txtProvince")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtProvince, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtProvince.Location = New System.Drawing.Point(204, 134)
        Me.txtProvince.MaxLength = 2
        Me.txtProvince.Name = "txtProvince"
        Me.CNetHelpProvider.SetShowHelp(Me.txtProvince, True)
        Me.txtProvince.Size = New System.Drawing.Size(41, 21)
        Me.txtProvince.TabIndex = 5
        Me.txtProvince.Tag = "PROVINCE"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label6, "AR_Form_OwnEdit.htm#OwnEdit_Label6")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label6, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label6.Location = New System.Drawing.Point(43, 134)
        Me.Label6.Name = "Label6"
        Me.CNetHelpProvider.SetShowHelp(Me.Label6, True)
        Me.Label6.Size = New System.Drawing.Size(158, 18)
        Me.Label6.TabIndex = 130
        Me.Label6.Text = "Province / State:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCity
        '
        Me.txtCity.BackColor = System.Drawing.Color.White
        Me.txtCity.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtCity, "AR_Form_OwnEdit.htm#OwnEdit_txtCity")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtCity, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCity.Location = New System.Drawing.Point(204, 110)
        Me.txtCity.MaxLength = 25
        Me.txtCity.Name = "txtCity"
        Me.CNetHelpProvider.SetShowHelp(Me.txtCity, True)
        Me.txtCity.Size = New System.Drawing.Size(240, 21)
        Me.txtCity.TabIndex = 4
        Me.txtCity.Tag = "CITY"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label5, "AR_Form_OwnEdit.htm#OwnEdit_Label5")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label5, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label5.Location = New System.Drawing.Point(43, 110)
        Me.Label5.Name = "Label5"
        Me.CNetHelpProvider.SetShowHelp(Me.Label5, True)
        Me.Label5.Size = New System.Drawing.Size(158, 18)
        Me.Label5.TabIndex = 129
        Me.Label5.Text = "City:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAddr2
        '
        Me.txtAddr2.BackColor = System.Drawing.Color.White
        Me.txtAddr2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtAddr2, "AR_Form_OwnEdit.htm#OwnEdit_txtAddr2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtAddr2, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtAddr2.Location = New System.Drawing.Point(204, 86)
        Me.txtAddr2.MaxLength = 40
        Me.txtAddr2.Name = "txtAddr2"
        Me.CNetHelpProvider.SetShowHelp(Me.txtAddr2, True)
        Me.txtAddr2.Size = New System.Drawing.Size(376, 21)
        Me.txtAddr2.TabIndex = 3
        Me.txtAddr2.Tag = "ADDR2"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label4, "AR_Form_OwnEdit.htm#OwnEdit_Label4")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label4, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label4.Location = New System.Drawing.Point(43, 86)
        Me.Label4.Name = "Label4"
        Me.CNetHelpProvider.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(158, 18)
        Me.Label4.TabIndex = 128
        Me.Label4.Text = "Address Line 2:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAddr1
        '
        Me.txtAddr1.BackColor = System.Drawing.Color.White
        Me.txtAddr1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtAddr1, "AR_Form_OwnEdit.htm#OwnEdit_txtAddr1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtAddr1, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtAddr1.Location = New System.Drawing.Point(204, 60)
        Me.txtAddr1.MaxLength = 40
        Me.txtAddr1.Name = "txtAddr1"
        Me.CNetHelpProvider.SetShowHelp(Me.txtAddr1, True)
        Me.txtAddr1.Size = New System.Drawing.Size(376, 21)
        Me.txtAddr1.TabIndex = 2
        Me.txtAddr1.Tag = "ADDR1"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label3, "AR_Form_OwnEdit.htm#OwnEdit_Label3")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(43, 60)
        Me.Label3.Name = "Label3"
        Me.CNetHelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(158, 18)
        Me.Label3.TabIndex = 127
        Me.Label3.Text = "Address Line 1:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtName
        '
        Me.txtName.BackColor = System.Drawing.Color.White
        Me.txtName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtName, "AR_Form_OwnEdit.htm#OwnEdit_txtName")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtName, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtName.Location = New System.Drawing.Point(204, 36)
        Me.txtName.MaxLength = 50
        Me.txtName.Name = "txtName"
        Me.CNetHelpProvider.SetShowHelp(Me.txtName, True)
        Me.txtName.Size = New System.Drawing.Size(508, 21)
        Me.txtName.TabIndex = 1
        Me.txtName.Tag = "NAME"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label2, "AR_Form_OwnEdit.htm#OwnEdit_Label2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(43, 36)
        Me.Label2.Name = "Label2"
        Me.CNetHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(158, 18)
        Me.Label2.TabIndex = 126
        Me.Label2.Text = "Owner Name:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOwnId
        '
        Me.txtOwnId.BackColor = System.Drawing.Color.White
        Me.txtOwnId.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOwnId.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtOwnId, "AR_Form_OwnEdit.htm#OwnEdit_txtOwnId")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtOwnId, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtOwnId.Location = New System.Drawing.Point(204, 12)
        Me.txtOwnId.MaxLength = 20
        Me.txtOwnId.Name = "txtOwnId"
        Me.CNetHelpProvider.SetShowHelp(Me.txtOwnId, True)
        Me.txtOwnId.Size = New System.Drawing.Size(207, 21)
        Me.txtOwnId.TabIndex = 0
        Me.txtOwnId.Tag = "OWNID"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label1, "AR_Form_OwnEdit.htm#OwnEdit_Label1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(43, 12)
        Me.Label1.Name = "Label1"
        Me.CNetHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(158, 18)
        Me.Label1.TabIndex = 125
        Me.Label1.Text = "Owner ID:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label25, "AR_Form_OwnEdit.htm#OwnEdit_Label25")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label25, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label25.Location = New System.Drawing.Point(550, 207)
        Me.Label25.Name = "Label25"
        Me.CNetHelpProvider.SetShowHelp(Me.Label25, True)
        Me.Label25.Size = New System.Drawing.Size(147, 18)
        Me.Label25.TabIndex = 212
        Me.Label25.Text = "Hourly Rate:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NHourRate
        '
        Me.C1NHourRate.BackColor = System.Drawing.Color.White
        Me.C1NHourRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NHourRate.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NHourRate, "AR_Form_OwnEdit.htm#OwnEdit_C1NHourRate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NHourRate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NHourRate.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1NHourRate.Location = New System.Drawing.Point(698, 207)
        Me.C1NHourRate.Name = "C1NHourRate"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NHourRate, True)
        Me.C1NHourRate.Size = New System.Drawing.Size(149, 19)
        Me.C1NHourRate.TabIndex = 10
        Me.C1NHourRate.Tag = "HOURRATE"
        Me.C1NHourRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "AR.chm"
        '
        'OwnEdit
        '
        Me.C1SL.SetAutoResize(Me, True)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(876, 493)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.C1NHourRate)
        Me.Controls.Add(Me.txtAddr1)
        Me.Controls.Add(Me.txtCountry)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtOwnId)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtPostalCode)
        Me.Controls.Add(Me.tdbContPhone)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtProvince)
        Me.Controls.Add(Me.lblFax)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.C1NBenefitAmt2)
        Me.Controls.Add(Me.txtCity)
        Me.Controls.Add(Me.tdbFax)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtBenefitDesc1)
        Me.Controls.Add(Me.txtAddr2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TdbPhone)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.lblContPhone)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtBenefitDesc2)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtEMail)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.txtContact)
        Me.Controls.Add(Me.C1NBenefitAmt1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label8)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.CNetHelpProvider.SetHelpKeyword(Me, "AR_Form_OwnEdit.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OwnEdit"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Truck (Unit) Owners Maintenance"
        CType(Me.C1NBenefitAmt2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NBenefitAmt1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tdbContPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tdbFax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TdbPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NHourRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tdbContPhone As C1.Win.C1Input.C1TextBox
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents tdbFax As C1.Win.C1Input.C1TextBox
    Friend WithEvents TdbPhone As C1.Win.C1Input.C1TextBox
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents lblContPhone As System.Windows.Forms.Label
    Friend WithEvents txtCountry As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtEMail As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtContact As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtPostalCode As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtProvince As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtAddr2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtAddr1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtOwnId As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBenefitDesc1 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents C1NBenefitAmt1 As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents C1NBenefitAmt2 As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtBenefitDesc2 As System.Windows.Forms.TextBox
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents txtName As System.Windows.Forms.TextBox
End Class
