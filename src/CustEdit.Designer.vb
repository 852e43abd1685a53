<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustEdit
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

    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents tdbContPhone As C1.Win.C1Input.C1TextBox
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents tdbFax As C1.Win.C1Input.C1TextBox
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents lblContPhone As System.Windows.Forms.Label
    Friend WithEvents txtCountry As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TdbPhone As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtInvComment As System.Windows.Forms.TextBox
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents txtCust_Code As System.Windows.Forms.TextBox
    Friend WithEvents C1DCustFrom As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ChkGst As System.Windows.Forms.CheckBox
    Friend WithEvents C1NInvLimit As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents C1NDiscount As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents C1NDays As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtSalesId As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtCustComment As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents LblSalesMan As System.Windows.Forms.Label
    Friend WithEvents ChkFuelSurCharge As System.Windows.Forms.CheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents C1NFSPer As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtUserComment As System.Windows.Forms.TextBox
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents llEMail As System.Windows.Forms.LinkLabel
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents C1NHourlyRate As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents CmbCurrency As System.Windows.Forms.ComboBox
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents txtEmail2 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtEMail3 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkPopupMsg As System.Windows.Forms.CheckBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtPopupTxt As System.Windows.Forms.TextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CustEdit))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtUserComment = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.C1NFSPer = New C1.Win.C1Input.C1NumericEdit()
        Me.ChkFuelSurCharge = New System.Windows.Forms.CheckBox()
        Me.LblSalesMan = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtCustComment = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtSalesId = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.C1NDays = New C1.Win.C1Input.C1NumericEdit()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.C1NDiscount = New C1.Win.C1Input.C1NumericEdit()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.C1NInvLimit = New C1.Win.C1Input.C1NumericEdit()
        Me.ChkGst = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.C1DCustFrom = New C1.Win.C1Input.C1DateEdit()
        Me.tdbContPhone = New C1.Win.C1Input.C1TextBox()
        Me.lblFax = New System.Windows.Forms.Label()
        Me.tdbFax = New C1.Win.C1Input.C1TextBox()
        Me.TdbPhone = New C1.Win.C1Input.C1TextBox()
        Me.lblPhone = New System.Windows.Forms.Label()
        Me.lblContPhone = New System.Windows.Forms.Label()
        Me.txtCountry = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtInvComment = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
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
        Me.txtCompany = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCust_Code = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.Label22 = New System.Windows.Forms.Label()
        Me.llEMail = New System.Windows.Forms.LinkLabel()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.C1NHourlyRate = New C1.Win.C1Input.C1NumericEdit()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.CmbCurrency = New System.Windows.Forms.ComboBox()
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.txtEmail2 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtEMail3 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ChkPopupMsg = New System.Windows.Forms.CheckBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtPopupTxt = New System.Windows.Forms.TextBox()
        CType(Me.C1NFSPer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NDiscount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NInvLimit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DCustFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tdbContPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tdbFax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TdbPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NHourlyRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label19, "AR_Form_CustEdit.htm#CustEdit_Label19")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label19, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label19.Location = New System.Drawing.Point(46, 612)
        Me.Label19.Name = "Label19"
        Me.CNetHelpProvider.SetShowHelp(Me.Label19, True)
        Me.Label19.Size = New System.Drawing.Size(153, 18)
        Me.Label19.TabIndex = 152
        Me.Label19.Text = "Invoicing Remarks:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUserComment
        '
        Me.txtUserComment.BackColor = System.Drawing.Color.White
        Me.txtUserComment.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtUserComment, "AR_Form_CustEdit.htm#CustEdit_txtUserComment")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtUserComment, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtUserComment.Location = New System.Drawing.Point(200, 604)
        Me.txtUserComment.MaxLength = 100
        Me.txtUserComment.Multiline = True
        Me.txtUserComment.Name = "txtUserComment"
        Me.CNetHelpProvider.SetShowHelp(Me.txtUserComment, True)
        Me.txtUserComment.Size = New System.Drawing.Size(636, 33)
        Me.txtUserComment.TabIndex = 27
        Me.txtUserComment.Tag = "USERCOMMENT"
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label18, "AR_Form_CustEdit.htm#CustEdit_Label18")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label18, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label18.Location = New System.Drawing.Point(394, 347)
        Me.Label18.Name = "Label18"
        Me.CNetHelpProvider.SetShowHelp(Me.Label18, True)
        Me.Label18.Size = New System.Drawing.Size(151, 18)
        Me.Label18.TabIndex = 150
        Me.Label18.Text = "Fuel Surcharge %:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NFSPer
        '
        Me.C1NFSPer.BackColor = System.Drawing.Color.White
        Me.C1NFSPer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NFSPer.FormatType = C1.Win.C1Input.FormatTypeEnum.Percent
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NFSPer, "AR_Form_CustEdit.htm#CustEdit_C1NFSPer")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NFSPer, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NFSPer.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NFSPer.Location = New System.Drawing.Point(546, 347)
        Me.C1NFSPer.Name = "C1NFSPer"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NFSPer, True)
        Me.C1NFSPer.Size = New System.Drawing.Size(143, 19)
        Me.C1NFSPer.TabIndex = 17
        Me.C1NFSPer.Tag = "FSPER"
        Me.C1NFSPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ChkFuelSurCharge
        '
        Me.ChkFuelSurCharge.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkFuelSurCharge, "AR_Form_CustEdit.htm#CustEdit_ChkFuelSurCharge")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkFuelSurCharge, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkFuelSurCharge.Location = New System.Drawing.Point(200, 347)
        Me.ChkFuelSurCharge.Name = "ChkFuelSurCharge"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkFuelSurCharge, True)
        Me.ChkFuelSurCharge.Size = New System.Drawing.Size(168, 19)
        Me.ChkFuelSurCharge.TabIndex = 16
        Me.ChkFuelSurCharge.Tag = "FUELSURCHARGE"
        Me.ChkFuelSurCharge.Text = "Charge Fuel Surcharge"
        '
        'LblSalesMan
        '
        Me.LblSalesMan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblSalesMan.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.LblSalesMan, "AR_Form_CustEdit.htm#CustEdit_LblSalesMan")
        Me.CNetHelpProvider.SetHelpNavigator(Me.LblSalesMan, System.Windows.Forms.HelpNavigator.Topic)
        Me.LblSalesMan.Location = New System.Drawing.Point(410, 452)
        Me.LblSalesMan.Name = "LblSalesMan"
        Me.CNetHelpProvider.SetShowHelp(Me.LblSalesMan, True)
        Me.LblSalesMan.Size = New System.Drawing.Size(386, 20)
        Me.LblSalesMan.TabIndex = 147
        Me.LblSalesMan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblSalesMan.UseMnemonic = False
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label17, "AR_Form_CustEdit.htm#CustEdit_Label17")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label17, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label17.Location = New System.Drawing.Point(46, 551)
        Me.Label17.Name = "Label17"
        Me.CNetHelpProvider.SetShowHelp(Me.Label17, True)
        Me.Label17.Size = New System.Drawing.Size(153, 18)
        Me.Label17.TabIndex = 146
        Me.Label17.Text = "Customer Comments:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCustComment
        '
        Me.txtCustComment.BackColor = System.Drawing.Color.White
        Me.txtCustComment.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtCustComment, "AR_Form_CustEdit.htm#CustEdit_txtCustComment")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtCustComment, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCustComment.Location = New System.Drawing.Point(200, 541)
        Me.txtCustComment.MaxLength = 200
        Me.txtCustComment.Multiline = True
        Me.txtCustComment.Name = "txtCustComment"
        Me.CNetHelpProvider.SetShowHelp(Me.txtCustComment, True)
        Me.txtCustComment.Size = New System.Drawing.Size(636, 57)
        Me.txtCustComment.TabIndex = 26
        Me.txtCustComment.Tag = "CUSTCOMMENT"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label16, "AR_Form_CustEdit.htm#CustEdit_Label16")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label16, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label16.Location = New System.Drawing.Point(46, 452)
        Me.Label16.Name = "Label16"
        Me.CNetHelpProvider.SetShowHelp(Me.Label16, True)
        Me.Label16.Size = New System.Drawing.Size(153, 18)
        Me.Label16.TabIndex = 145
        Me.Label16.Text = "Salesman ID:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSalesId
        '
        Me.txtSalesId.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSalesId.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSalesId.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtSalesId, "AR_Form_CustEdit.htm#CustEdit_txtSalesId")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtSalesId, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSalesId.Location = New System.Drawing.Point(200, 452)
        Me.txtSalesId.MaxLength = 20
        Me.txtSalesId.Name = "txtSalesId"
        Me.CNetHelpProvider.SetShowHelp(Me.txtSalesId, True)
        Me.txtSalesId.Size = New System.Drawing.Size(201, 21)
        Me.txtSalesId.TabIndex = 24
        Me.txtSalesId.Tag = "SALESID"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label15, "AR_Form_CustEdit.htm#CustEdit_Label15")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label15, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label15.Location = New System.Drawing.Point(336, 397)
        Me.Label15.Name = "Label15"
        Me.CNetHelpProvider.SetShowHelp(Me.Label15, True)
        Me.Label15.Size = New System.Drawing.Size(209, 18)
        Me.Label15.TabIndex = 144
        Me.Label15.Text = "# of Days for Invoice Due Date:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NDays
        '
        Me.C1NDays.BackColor = System.Drawing.Color.White
        Me.C1NDays.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NDays, "AR_Form_CustEdit.htm#CustEdit_C1NDays")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NDays, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NDays.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NDays.Location = New System.Drawing.Point(546, 397)
        Me.C1NDays.Name = "C1NDays"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NDays, True)
        Me.C1NDays.Size = New System.Drawing.Size(97, 19)
        Me.C1NDays.TabIndex = 21
        Me.C1NDays.Tag = "DAYS"
        Me.C1NDays.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label14, "AR_Form_CustEdit.htm#CustEdit_Label14")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label14, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label14.Location = New System.Drawing.Point(46, 397)
        Me.Label14.Name = "Label14"
        Me.CNetHelpProvider.SetShowHelp(Me.Label14, True)
        Me.Label14.Size = New System.Drawing.Size(153, 18)
        Me.Label14.TabIndex = 143
        Me.Label14.Text = "Discount %:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NDiscount
        '
        Me.C1NDiscount.BackColor = System.Drawing.Color.White
        Me.C1NDiscount.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NDiscount.FormatType = C1.Win.C1Input.FormatTypeEnum.Percent
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NDiscount, "AR_Form_CustEdit.htm#CustEdit_C1NDiscount")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NDiscount, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NDiscount.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NDiscount.Location = New System.Drawing.Point(200, 397)
        Me.C1NDiscount.Name = "C1NDiscount"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NDiscount, True)
        Me.C1NDiscount.Size = New System.Drawing.Size(122, 19)
        Me.C1NDiscount.TabIndex = 20
        Me.C1NDiscount.Tag = "DISCOUNT"
        Me.C1NDiscount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label9, "AR_Form_CustEdit.htm#CustEdit_Label9")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label9, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label9.Location = New System.Drawing.Point(394, 371)
        Me.Label9.Name = "Label9"
        Me.CNetHelpProvider.SetShowHelp(Me.Label9, True)
        Me.Label9.Size = New System.Drawing.Size(151, 18)
        Me.Label9.TabIndex = 142
        Me.Label9.Text = "Customer $$ Limit:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NInvLimit
        '
        Me.C1NInvLimit.BackColor = System.Drawing.Color.White
        Me.C1NInvLimit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NInvLimit.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NInvLimit, "AR_Form_CustEdit.htm#CustEdit_C1NInvLimit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NInvLimit, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NInvLimit.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NInvLimit.Location = New System.Drawing.Point(546, 369)
        Me.C1NInvLimit.Name = "C1NInvLimit"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NInvLimit, True)
        Me.C1NInvLimit.Size = New System.Drawing.Size(143, 19)
        Me.C1NInvLimit.TabIndex = 19
        Me.C1NInvLimit.Tag = "INVLIMIT"
        Me.C1NInvLimit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ChkGst
        '
        Me.ChkGst.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkGst, "AR_Form_CustEdit.htm#CustEdit_ChkGst")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkGst, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkGst.Location = New System.Drawing.Point(200, 369)
        Me.ChkGst.Name = "ChkGst"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkGst, True)
        Me.ChkGst.Size = New System.Drawing.Size(168, 18)
        Me.ChkGst.TabIndex = 18
        Me.ChkGst.Tag = "GST"
        Me.ChkGst.Text = "GST Exempt"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label8, "AR_Form_CustEdit.htm#CustEdit_Label8")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label8, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label8.Location = New System.Drawing.Point(394, 187)
        Me.Label8.Name = "Label8"
        Me.CNetHelpProvider.SetShowHelp(Me.Label8, True)
        Me.Label8.Size = New System.Drawing.Size(151, 18)
        Me.Label8.TabIndex = 140
        Me.Label8.Text = "Effective Date:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DCustFrom
        '
        Me.C1DCustFrom.AllowSpinLoop = False
        '
        '
        '
        Me.C1DCustFrom.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DCustFrom.Calendar.DayNameLength = 1
        Me.C1DCustFrom.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DCustFrom.EmptyAsNull = True
        Me.C1DCustFrom.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DCustFrom.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1DCustFrom, "AR_Form_CustEdit.htm#CustEdit_C1DCustFrom")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1DCustFrom, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DCustFrom.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1DCustFrom.Location = New System.Drawing.Point(546, 187)
        Me.C1DCustFrom.Name = "C1DCustFrom"
        Me.CNetHelpProvider.SetShowHelp(Me.C1DCustFrom, True)
        Me.C1DCustFrom.Size = New System.Drawing.Size(128, 19)
        Me.C1DCustFrom.TabIndex = 10
        Me.C1DCustFrom.Tag = "CUSTFROM"
        '
        'tdbContPhone
        '
        Me.tdbContPhone.BackColor = System.Drawing.Color.White
        Me.tdbContPhone.DisplayFormat.CustomFormat = "(999) 999-9999"
        Me.tdbContPhone.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.tdbContPhone.DisplayFormat.Inherit = C1.Win.C1Input.FormatInfoInheritFlags.None
        Me.tdbContPhone.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.tdbContPhone, "AR_Form_CustEdit.htm#CustEdit_tdbContPhone")
        Me.CNetHelpProvider.SetHelpNavigator(Me.tdbContPhone, System.Windows.Forms.HelpNavigator.Topic)
        Me.tdbContPhone.Label = Me.lblContPhone
        Me.tdbContPhone.Location = New System.Drawing.Point(675, 297)
        Me.tdbContPhone.Name = "tdbContPhone"
        Me.CNetHelpProvider.SetShowHelp(Me.tdbContPhone, True)
        Me.tdbContPhone.Size = New System.Drawing.Size(145, 19)
        Me.tdbContPhone.TabIndex = 15
        Me.tdbContPhone.Tag = "CONTPHONE"
        '
        'lblFax
        '
        Me.lblFax.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblFax, "AR_Form_CustEdit.htm#CustEdit_lblFax")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblFax, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblFax.Location = New System.Drawing.Point(48, 187)
        Me.lblFax.Name = "lblFax"
        Me.CNetHelpProvider.SetShowHelp(Me.lblFax, True)
        Me.lblFax.Size = New System.Drawing.Size(151, 18)
        Me.lblFax.TabIndex = 132
        Me.lblFax.Text = "FAX:"
        Me.lblFax.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tdbFax
        '
        Me.tdbFax.BackColor = System.Drawing.Color.White
        Me.tdbFax.DisplayFormat.CustomFormat = "(999) 999-9999"
        Me.tdbFax.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.tdbFax.DisplayFormat.Inherit = C1.Win.C1Input.FormatInfoInheritFlags.None
        Me.tdbFax.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.tdbFax, "AR_Form_CustEdit.htm#CustEdit_tdbFax")
        Me.CNetHelpProvider.SetHelpNavigator(Me.tdbFax, System.Windows.Forms.HelpNavigator.Topic)
        Me.tdbFax.Label = Me.lblFax
        Me.tdbFax.Location = New System.Drawing.Point(200, 187)
        Me.tdbFax.Name = "tdbFax"
        Me.CNetHelpProvider.SetShowHelp(Me.tdbFax, True)
        Me.tdbFax.Size = New System.Drawing.Size(144, 19)
        Me.tdbFax.TabIndex = 9
        Me.tdbFax.Tag = "FAX"
        '
        'TdbPhone
        '
        Me.TdbPhone.BackColor = System.Drawing.Color.White
        Me.TdbPhone.DisplayFormat.CustomFormat = "(999) 999-9999"
        Me.TdbPhone.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.TdbPhone.DisplayFormat.Inherit = C1.Win.C1Input.FormatInfoInheritFlags.None
        Me.TdbPhone.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.TdbPhone, "AR_Form_CustEdit.htm#CustEdit_TdbPhone")
        Me.CNetHelpProvider.SetHelpNavigator(Me.TdbPhone, System.Windows.Forms.HelpNavigator.Topic)
        Me.TdbPhone.Label = Me.lblPhone
        Me.TdbPhone.Location = New System.Drawing.Point(200, 163)
        Me.TdbPhone.Name = "TdbPhone"
        Me.CNetHelpProvider.SetShowHelp(Me.TdbPhone, True)
        Me.TdbPhone.Size = New System.Drawing.Size(144, 19)
        Me.TdbPhone.TabIndex = 8
        Me.TdbPhone.Tag = "PHONE"
        '
        'lblPhone
        '
        Me.lblPhone.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPhone, "AR_Form_CustEdit.htm#CustEdit_lblPhone")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPhone, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPhone.Location = New System.Drawing.Point(48, 163)
        Me.lblPhone.Name = "lblPhone"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPhone, True)
        Me.lblPhone.Size = New System.Drawing.Size(151, 18)
        Me.lblPhone.TabIndex = 131
        Me.lblPhone.Text = "Telephone #:"
        Me.lblPhone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblContPhone
        '
        Me.lblContPhone.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblContPhone, "AR_Form_CustEdit.htm#CustEdit_lblContPhone")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblContPhone, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblContPhone.Location = New System.Drawing.Point(524, 297)
        Me.lblContPhone.Name = "lblContPhone"
        Me.CNetHelpProvider.SetShowHelp(Me.lblContPhone, True)
        Me.lblContPhone.Size = New System.Drawing.Size(150, 18)
        Me.lblContPhone.TabIndex = 138
        Me.lblContPhone.Text = "Contact Telephone #:"
        Me.lblContPhone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCountry
        '
        Me.txtCountry.BackColor = System.Drawing.Color.White
        Me.txtCountry.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtCountry, "AR_Form_CustEdit.htm#CustEdit_txtCountry")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtCountry, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCountry.Location = New System.Drawing.Point(200, 138)
        Me.txtCountry.MaxLength = 25
        Me.txtCountry.Name = "txtCountry"
        Me.CNetHelpProvider.SetShowHelp(Me.txtCountry, True)
        Me.txtCountry.Size = New System.Drawing.Size(234, 21)
        Me.txtCountry.TabIndex = 7
        Me.txtCountry.Tag = "COUNTRY"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label13, "AR_Form_CustEdit.htm#CustEdit_Label13")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label13, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label13.Location = New System.Drawing.Point(48, 138)
        Me.Label13.Name = "Label13"
        Me.CNetHelpProvider.SetShowHelp(Me.Label13, True)
        Me.Label13.Size = New System.Drawing.Size(151, 18)
        Me.Label13.TabIndex = 137
        Me.Label13.Text = "Country:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtInvComment
        '
        Me.txtInvComment.BackColor = System.Drawing.Color.White
        Me.txtInvComment.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtInvComment, "AR_Form_CustEdit.htm#CustEdit_txtInvComment")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtInvComment, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtInvComment.Location = New System.Drawing.Point(200, 479)
        Me.txtInvComment.MaxLength = 200
        Me.txtInvComment.Multiline = True
        Me.txtInvComment.Name = "txtInvComment"
        Me.CNetHelpProvider.SetShowHelp(Me.txtInvComment, True)
        Me.txtInvComment.Size = New System.Drawing.Size(636, 56)
        Me.txtInvComment.TabIndex = 25
        Me.txtInvComment.Tag = "INVCOMMENT"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label12, "AR_Form_CustEdit.htm#CustEdit_Label12")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label12, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label12.Location = New System.Drawing.Point(46, 494)
        Me.Label12.Name = "Label12"
        Me.CNetHelpProvider.SetShowHelp(Me.Label12, True)
        Me.Label12.Size = New System.Drawing.Size(153, 32)
        Me.Label12.TabIndex = 136
        Me.Label12.Text = "Comments to Appear on Invoice:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSave
        '
        Me.btnSave.AccessibleDescription = ""
        Me.btnSave.AccessibleName = ""
        Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnSave, "AR_Form_CustEdit.htm#CustEdit_btnSave")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnSave, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(283, 730)
        Me.btnSave.Name = "btnSave"
        Me.CNetHelpProvider.SetShowHelp(Me.btnSave, True)
        Me.btnSave.Size = New System.Drawing.Size(85, 27)
        Me.btnSave.TabIndex = 30
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = ""
        Me.btnCancel.AccessibleName = ""
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnCancel.CausesValidation = False
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnCancel, "AR_Form_CustEdit.htm#CustEdit_btnCancel")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnCancel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(440, 730)
        Me.btnCancel.Name = "btnCancel"
        Me.CNetHelpProvider.SetShowHelp(Me.btnCancel, True)
        Me.btnCancel.Size = New System.Drawing.Size(85, 27)
        Me.btnCancel.TabIndex = 31
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox1, "AR_Form_CustEdit.htm#CustEdit_GroupBox1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 650)
        Me.GroupBox1.Name = "GroupBox1"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(856, 2)
        Me.GroupBox1.TabIndex = 135
        Me.GroupBox1.TabStop = False
        '
        'txtEMail
        '
        Me.txtEMail.BackColor = System.Drawing.Color.White
        Me.txtEMail.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtEMail, "AR_Form_CustEdit.htm#CustEdit_txtEMail")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtEMail, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtEMail.Location = New System.Drawing.Point(200, 211)
        Me.txtEMail.MaxLength = 50
        Me.txtEMail.Name = "txtEMail"
        Me.CNetHelpProvider.SetShowHelp(Me.txtEMail, True)
        Me.txtEMail.Size = New System.Drawing.Size(538, 21)
        Me.txtEMail.TabIndex = 11
        Me.txtEMail.Tag = "EMAIL"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label11, "AR_Form_CustEdit.htm#CustEdit_Label11")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label11, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label11.Location = New System.Drawing.Point(48, 211)
        Me.Label11.Name = "Label11"
        Me.CNetHelpProvider.SetShowHelp(Me.Label11, True)
        Me.Label11.Size = New System.Drawing.Size(151, 18)
        Me.Label11.TabIndex = 134
        Me.Label11.Text = "E-Mail Address:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtContact
        '
        Me.txtContact.BackColor = System.Drawing.Color.White
        Me.txtContact.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtContact, "AR_Form_CustEdit.htm#CustEdit_txtContact")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtContact, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtContact.Location = New System.Drawing.Point(200, 297)
        Me.txtContact.MaxLength = 40
        Me.txtContact.Name = "txtContact"
        Me.CNetHelpProvider.SetShowHelp(Me.txtContact, True)
        Me.txtContact.Size = New System.Drawing.Size(296, 21)
        Me.txtContact.TabIndex = 14
        Me.txtContact.Tag = "CONTACT"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label10, "AR_Form_CustEdit.htm#CustEdit_Label10")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label10, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label10.Location = New System.Drawing.Point(46, 297)
        Me.Label10.Name = "Label10"
        Me.CNetHelpProvider.SetShowHelp(Me.Label10, True)
        Me.Label10.Size = New System.Drawing.Size(153, 18)
        Me.Label10.TabIndex = 133
        Me.Label10.Text = "Contact:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPostalCode
        '
        Me.txtPostalCode.BackColor = System.Drawing.Color.White
        Me.txtPostalCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPostalCode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtPostalCode, "AR_Form_CustEdit.htm#CustEdit_txtPostalCode")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtPostalCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPostalCode.Location = New System.Drawing.Point(723, 108)
        Me.txtPostalCode.MaxLength = 11
        Me.txtPostalCode.Name = "txtPostalCode"
        Me.CNetHelpProvider.SetShowHelp(Me.txtPostalCode, True)
        Me.txtPostalCode.Size = New System.Drawing.Size(129, 21)
        Me.txtPostalCode.TabIndex = 6
        Me.txtPostalCode.Tag = "POSTALCODE"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label7, "AR_Form_CustEdit.htm#CustEdit_Label7")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label7, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label7.Location = New System.Drawing.Point(571, 108)
        Me.Label7.Name = "Label7"
        Me.CNetHelpProvider.SetShowHelp(Me.Label7, True)
        Me.Label7.Size = New System.Drawing.Size(151, 18)
        Me.Label7.TabIndex = 124
        Me.Label7.Text = "Postal /Zip Code:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtProvince
        '
        Me.txtProvince.BackColor = System.Drawing.Color.White
        Me.txtProvince.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProvince.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtProvince, "AR_Form_CustEdit.htm#CustEdit_txtProvince")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtProvince, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtProvince.Location = New System.Drawing.Point(723, 83)
        Me.txtProvince.MaxLength = 2
        Me.txtProvince.Name = "txtProvince"
        Me.CNetHelpProvider.SetShowHelp(Me.txtProvince, True)
        Me.txtProvince.Size = New System.Drawing.Size(40, 21)
        Me.txtProvince.TabIndex = 5
        Me.txtProvince.Tag = "PROVINCE"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label6, "AR_Form_CustEdit.htm#CustEdit_Label6")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label6, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label6.Location = New System.Drawing.Point(569, 83)
        Me.Label6.Name = "Label6"
        Me.CNetHelpProvider.SetShowHelp(Me.Label6, True)
        Me.Label6.Size = New System.Drawing.Size(153, 18)
        Me.Label6.TabIndex = 130
        Me.Label6.Text = "Province / State:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCity
        '
        Me.txtCity.BackColor = System.Drawing.Color.White
        Me.txtCity.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtCity, "AR_Form_CustEdit.htm#CustEdit_txtCity")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtCity, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCity.Location = New System.Drawing.Point(200, 111)
        Me.txtCity.MaxLength = 25
        Me.txtCity.Name = "txtCity"
        Me.CNetHelpProvider.SetShowHelp(Me.txtCity, True)
        Me.txtCity.Size = New System.Drawing.Size(234, 21)
        Me.txtCity.TabIndex = 4
        Me.txtCity.Tag = "CITY"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label5, "AR_Form_CustEdit.htm#CustEdit_Label5")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label5, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label5.Location = New System.Drawing.Point(46, 111)
        Me.Label5.Name = "Label5"
        Me.CNetHelpProvider.SetShowHelp(Me.Label5, True)
        Me.Label5.Size = New System.Drawing.Size(153, 18)
        Me.Label5.TabIndex = 129
        Me.Label5.Text = "City:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAddr2
        '
        Me.txtAddr2.BackColor = System.Drawing.Color.White
        Me.txtAddr2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtAddr2, "AR_Form_CustEdit.htm#CustEdit_txtAddr2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtAddr2, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtAddr2.Location = New System.Drawing.Point(200, 84)
        Me.txtAddr2.MaxLength = 40
        Me.txtAddr2.Name = "txtAddr2"
        Me.CNetHelpProvider.SetShowHelp(Me.txtAddr2, True)
        Me.txtAddr2.Size = New System.Drawing.Size(363, 21)
        Me.txtAddr2.TabIndex = 3
        Me.txtAddr2.Tag = "ADDR2"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label4, "AR_Form_CustEdit.htm#CustEdit_Label4")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label4, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label4.Location = New System.Drawing.Point(46, 84)
        Me.Label4.Name = "Label4"
        Me.CNetHelpProvider.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(153, 18)
        Me.Label4.TabIndex = 128
        Me.Label4.Text = "Address Line 2:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAddr1
        '
        Me.txtAddr1.BackColor = System.Drawing.Color.White
        Me.txtAddr1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtAddr1, "AR_Form_CustEdit.htm#CustEdit_txtAddr1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtAddr1, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtAddr1.Location = New System.Drawing.Point(200, 61)
        Me.txtAddr1.MaxLength = 40
        Me.txtAddr1.Name = "txtAddr1"
        Me.CNetHelpProvider.SetShowHelp(Me.txtAddr1, True)
        Me.txtAddr1.Size = New System.Drawing.Size(363, 21)
        Me.txtAddr1.TabIndex = 2
        Me.txtAddr1.Tag = "ADDR1"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label3, "AR_Form_CustEdit.htm#CustEdit_Label3")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(46, 61)
        Me.Label3.Name = "Label3"
        Me.CNetHelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(153, 18)
        Me.Label3.TabIndex = 127
        Me.Label3.Text = "Address Line 1:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCompany
        '
        Me.txtCompany.BackColor = System.Drawing.Color.White
        Me.txtCompany.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtCompany, "AR_Form_CustEdit.htm#CustEdit_txtCompany")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtCompany, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCompany.Location = New System.Drawing.Point(200, 39)
        Me.txtCompany.MaxLength = 50
        Me.txtCompany.Name = "txtCompany"
        Me.CNetHelpProvider.SetShowHelp(Me.txtCompany, True)
        Me.txtCompany.Size = New System.Drawing.Size(489, 21)
        Me.txtCompany.TabIndex = 1
        Me.txtCompany.Tag = "COMPANY"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label2, "AR_Form_CustEdit.htm#CustEdit_Label2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(46, 39)
        Me.Label2.Name = "Label2"
        Me.CNetHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(153, 18)
        Me.Label2.TabIndex = 126
        Me.Label2.Text = "Company Name:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCust_Code
        '
        Me.txtCust_Code.BackColor = System.Drawing.Color.White
        Me.txtCust_Code.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCust_Code.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtCust_Code, "AR_Form_CustEdit.htm#CustEdit_txtCust_Code")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtCust_Code, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCust_Code.Location = New System.Drawing.Point(200, 12)
        Me.txtCust_Code.MaxLength = 20
        Me.txtCust_Code.Name = "txtCust_Code"
        Me.CNetHelpProvider.SetShowHelp(Me.txtCust_Code, True)
        Me.txtCust_Code.Size = New System.Drawing.Size(201, 21)
        Me.txtCust_Code.TabIndex = 0
        Me.txtCust_Code.Tag = "CUST_CODE"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label1, "AR_Form_CustEdit.htm#CustEdit_Label1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(46, 12)
        Me.Label1.Name = "Label1"
        Me.CNetHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(153, 18)
        Me.Label1.TabIndex = 125
        Me.Label1.Text = "Code:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label22, "AR_Form_CustEdit.htm#CustEdit_Label22")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label22, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label22.Location = New System.Drawing.Point(575, 731)
        Me.Label22.Name = "Label22"
        Me.CNetHelpProvider.SetShowHelp(Me.Label22, True)
        Me.Label22.Size = New System.Drawing.Size(228, 25)
        Me.Label22.TabIndex = 195
        Me.Label22.Text = "Press F8 to print this window"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'llEMail
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.llEMail, "AR_Form_CustEdit.htm#CustEdit_llEMail")
        Me.CNetHelpProvider.SetHelpNavigator(Me.llEMail, System.Windows.Forms.HelpNavigator.Topic)
        Me.llEMail.Location = New System.Drawing.Point(452, 141)
        Me.llEMail.Name = "llEMail"
        Me.CNetHelpProvider.SetShowHelp(Me.llEMail, True)
        Me.llEMail.Size = New System.Drawing.Size(368, 18)
        Me.llEMail.TabIndex = 207
        Me.llEMail.TabStop = True
        Me.llEMail.Text = "E-Mail"
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label25, "AR_Form_CustEdit.htm#CustEdit_Label25")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label25, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label25.Location = New System.Drawing.Point(52, 426)
        Me.Label25.Name = "Label25"
        Me.CNetHelpProvider.SetShowHelp(Me.Label25, True)
        Me.Label25.Size = New System.Drawing.Size(147, 18)
        Me.Label25.TabIndex = 212
        Me.Label25.Text = "Hourly Rate:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NHourlyRate
        '
        Me.C1NHourlyRate.BackColor = System.Drawing.Color.White
        Me.C1NHourlyRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NHourlyRate.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NHourlyRate, "AR_Form_CustEdit.htm#CustEdit_C1NHourlyRate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NHourlyRate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NHourlyRate.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NHourlyRate.Location = New System.Drawing.Point(200, 426)
        Me.C1NHourlyRate.Name = "C1NHourlyRate"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NHourlyRate, True)
        Me.C1NHourlyRate.Size = New System.Drawing.Size(149, 19)
        Me.C1NHourlyRate.TabIndex = 22
        Me.C1NHourlyRate.Tag = "HOURLYRATE"
        Me.C1NHourlyRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label20, "AR_Form_CustEdit.htm#CustEdit_Label20")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label20, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label20.Location = New System.Drawing.Point(392, 426)
        Me.Label20.Name = "Label20"
        Me.CNetHelpProvider.SetShowHelp(Me.Label20, True)
        Me.Label20.Size = New System.Drawing.Size(153, 18)
        Me.Label20.TabIndex = 214
        Me.Label20.Text = "Default Currency:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbCurrency
        '
        Me.CmbCurrency.BackColor = System.Drawing.Color.White
        Me.CmbCurrency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCurrency.FormattingEnabled = True
        Me.CNetHelpProvider.SetHelpKeyword(Me.CmbCurrency, "AR_Form_CustEdit.htm#CustEdit_CmbCurrency")
        Me.CNetHelpProvider.SetHelpNavigator(Me.CmbCurrency, System.Windows.Forms.HelpNavigator.Topic)
        Me.CmbCurrency.Items.AddRange(New Object() {"CDN", "USD"})
        Me.CmbCurrency.Location = New System.Drawing.Point(546, 424)
        Me.CmbCurrency.Name = "CmbCurrency"
        Me.CNetHelpProvider.SetShowHelp(Me.CmbCurrency, True)
        Me.CmbCurrency.Size = New System.Drawing.Size(77, 23)
        Me.CmbCurrency.TabIndex = 23
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "AR.chm"
        '
        'txtEmail2
        '
        Me.txtEmail2.BackColor = System.Drawing.Color.White
        Me.txtEmail2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtEmail2, "AR_Form_CustEdit.htm#CustEdit_txtEMail")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtEmail2, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtEmail2.Location = New System.Drawing.Point(200, 238)
        Me.txtEmail2.MaxLength = 50
        Me.txtEmail2.Name = "txtEmail2"
        Me.CNetHelpProvider.SetShowHelp(Me.txtEmail2, True)
        Me.txtEmail2.Size = New System.Drawing.Size(538, 21)
        Me.txtEmail2.TabIndex = 12
        Me.txtEmail2.Tag = "EMAIL2"
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label21, "AR_Form_CustEdit.htm#CustEdit_Label11")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label21, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label21.Location = New System.Drawing.Point(48, 238)
        Me.Label21.Name = "Label21"
        Me.CNetHelpProvider.SetShowHelp(Me.Label21, True)
        Me.Label21.Size = New System.Drawing.Size(151, 18)
        Me.Label21.TabIndex = 216
        Me.Label21.Text = "E-Mail Address 2:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEMail3
        '
        Me.txtEMail3.BackColor = System.Drawing.Color.White
        Me.txtEMail3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtEMail3, "AR_Form_CustEdit.htm#CustEdit_txtEMail")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtEMail3, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtEMail3.Location = New System.Drawing.Point(200, 265)
        Me.txtEMail3.MaxLength = 50
        Me.txtEMail3.Name = "txtEMail3"
        Me.CNetHelpProvider.SetShowHelp(Me.txtEMail3, True)
        Me.txtEMail3.Size = New System.Drawing.Size(538, 21)
        Me.txtEMail3.TabIndex = 13
        Me.txtEMail3.Tag = "EMAIL3"
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label23, "AR_Form_CustEdit.htm#CustEdit_Label11")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label23, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label23.Location = New System.Drawing.Point(48, 265)
        Me.Label23.Name = "Label23"
        Me.CNetHelpProvider.SetShowHelp(Me.Label23, True)
        Me.Label23.Size = New System.Drawing.Size(151, 18)
        Me.Label23.TabIndex = 218
        Me.Label23.Text = "E-Mail Address 3:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox2, "AR_Form_CustEdit.htm#CustEdit_GroupBox1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox2, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 324)
        Me.GroupBox2.Name = "GroupBox2"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox2, True)
        Me.GroupBox2.Size = New System.Drawing.Size(856, 2)
        Me.GroupBox2.TabIndex = 219
        Me.GroupBox2.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox3, "AR_Form_CustEdit.htm#CustEdit_GroupBox1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox3, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox3.Location = New System.Drawing.Point(0, 722)
        Me.GroupBox3.Name = "GroupBox3"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox3, True)
        Me.GroupBox3.Size = New System.Drawing.Size(856, 2)
        Me.GroupBox3.TabIndex = 220
        Me.GroupBox3.TabStop = False
        '
        'ChkPopupMsg
        '
        Me.ChkPopupMsg.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkPopupMsg, "")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkPopupMsg, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkPopupMsg.Location = New System.Drawing.Point(200, 658)
        Me.ChkPopupMsg.Name = "ChkPopupMsg"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkPopupMsg, True)
        Me.ChkPopupMsg.Size = New System.Drawing.Size(345, 19)
        Me.ChkPopupMsg.TabIndex = 28
        Me.ChkPopupMsg.Tag = "POPUPMSG"
        Me.ChkPopupMsg.Text = "Pop up Message everytime Customer is Selected"
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label24, "AR_Form_CustEdit.htm#CustEdit_Label19")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label24, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label24.Location = New System.Drawing.Point(46, 691)
        Me.Label24.Name = "Label24"
        Me.CNetHelpProvider.SetShowHelp(Me.Label24, True)
        Me.Label24.Size = New System.Drawing.Size(153, 18)
        Me.Label24.TabIndex = 223
        Me.Label24.Text = "Pop up Message:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPopupTxt
        '
        Me.txtPopupTxt.BackColor = System.Drawing.Color.White
        Me.txtPopupTxt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtPopupTxt, "AR_Form_CustEdit.htm#CustEdit_txtUserComment")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtPopupTxt, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPopupTxt.Location = New System.Drawing.Point(200, 683)
        Me.txtPopupTxt.MaxLength = 100
        Me.txtPopupTxt.Multiline = True
        Me.txtPopupTxt.Name = "txtPopupTxt"
        Me.CNetHelpProvider.SetShowHelp(Me.txtPopupTxt, True)
        Me.txtPopupTxt.Size = New System.Drawing.Size(636, 33)
        Me.txtPopupTxt.TabIndex = 29
        Me.txtPopupTxt.Tag = "POPUPTXT"
        '
        'C1SL
        '
        Me.C1SL.SetAutoResize(Me, True)
        '
        'CustEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(856, 762)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.txtPopupTxt)
        Me.Controls.Add(Me.ChkPopupMsg)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.txtEMail3)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.txtEmail2)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.CmbCurrency)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.C1NHourlyRate)
        Me.Controls.Add(Me.llEMail)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.txtCust_Code)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtAddr2)
        Me.Controls.Add(Me.txtCountry)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtAddr1)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtCompany)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtPostalCode)
        Me.Controls.Add(Me.C1DCustFrom)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txtProvince)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblFax)
        Me.Controls.Add(Me.txtCity)
        Me.Controls.Add(Me.C1NFSPer)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.tdbFax)
        Me.Controls.Add(Me.TdbPhone)
        Me.Controls.Add(Me.ChkFuelSurCharge)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.txtUserComment)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.LblSalesMan)
        Me.Controls.Add(Me.txtEMail)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.C1NDays)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.C1NDiscount)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.C1NInvLimit)
        Me.Controls.Add(Me.txtSalesId)
        Me.Controls.Add(Me.ChkGst)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtCustComment)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.txtInvComment)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtContact)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblContPhone)
        Me.Controls.Add(Me.tdbContPhone)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me, "AR_Form_CustEdit.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CustEdit"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Customer Maintenance"
        CType(Me.C1NFSPer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NDiscount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NInvLimit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DCustFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tdbContPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tdbFax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TdbPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NHourlyRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
