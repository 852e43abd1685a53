<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PayInv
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PayInv))
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblApplied = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblApply = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LblOwe = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.C1NAmount = New C1.Win.C1Input.C1NumericEdit()
        Me.C1DTransDate = New C1.Win.C1Input.C1DateEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.C1DChequeDate = New C1.Win.C1Input.C1DateEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CmbPayType = New System.Windows.Forms.ComboBox()
        Me.lblCompany = New System.Windows.Forms.Label()
        Me.DbGPay = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.txtCheqNo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.btnPost = New System.Windows.Forms.Button()
        Me.btnPayOne = New System.Windows.Forms.Button()
        Me.btnPayAll = New System.Windows.Forms.Button()
        Me.txtSchCustCode = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.CmbCurrency = New System.Windows.Forms.ComboBox()
        Me.SyraLioHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.ChkBadDebt = New System.Windows.Forms.CheckBox()
        CType(Me.C1NAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DTransDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DChequeDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DbGPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = ""
        Me.btnCancel.AccessibleName = ""
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnCancel, "AR_Form_PayInv.htm#PayInv_btnCancel")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnCancel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(12, 469)
        Me.btnCancel.Name = "btnCancel"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnCancel, True)
        Me.btnCancel.Size = New System.Drawing.Size(100, 27)
        Me.btnCancel.TabIndex = 12
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'lblApplied
        '
        Me.lblApplied.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblApplied.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblApplied.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApplied.ForeColor = System.Drawing.Color.Red
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblApplied, "AR_Form_PayInv.htm#PayInv_lblApplied")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblApplied, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblApplied.Location = New System.Drawing.Point(592, 240)
        Me.lblApplied.Name = "lblApplied"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblApplied, True)
        Me.lblApplied.Size = New System.Drawing.Size(155, 20)
        Me.lblApplied.TabIndex = 96
        Me.lblApplied.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label10, "AR_Form_PayInv.htm#PayInv_Label10")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label10, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label10.Location = New System.Drawing.Point(515, 240)
        Me.Label10.Name = "Label10"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label10, True)
        Me.Label10.Size = New System.Drawing.Size(73, 18)
        Me.Label10.TabIndex = 95
        Me.Label10.Text = "Applied:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblApply
        '
        Me.lblApply.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblApply.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblApply.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApply.ForeColor = System.Drawing.Color.Red
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblApply, "AR_Form_PayInv.htm#PayInv_lblApply")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblApply, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblApply.Location = New System.Drawing.Point(275, 240)
        Me.lblApply.Name = "lblApply"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblApply, True)
        Me.lblApply.Size = New System.Drawing.Size(166, 20)
        Me.lblApply.TabIndex = 94
        Me.lblApply.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label8, "AR_Form_PayInv.htm#PayInv_Label8")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label8, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label8.Location = New System.Drawing.Point(138, 240)
        Me.Label8.Name = "Label8"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label8, True)
        Me.Label8.Size = New System.Drawing.Size(133, 18)
        Me.Label8.TabIndex = 93
        Me.Label8.Text = "To Apply:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblOwe
        '
        Me.LblOwe.BackColor = System.Drawing.Color.SkyBlue
        Me.LblOwe.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblOwe.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblOwe.ForeColor = System.Drawing.Color.Red
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.LblOwe, "AR_Form_PayInv.htm#PayInv_LblOwe")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.LblOwe, System.Windows.Forms.HelpNavigator.Topic)
        Me.LblOwe.Location = New System.Drawing.Point(428, 24)
        Me.LblOwe.Name = "LblOwe"
        Me.SyraLioHelpProvider.SetShowHelp(Me.LblOwe, True)
        Me.LblOwe.Size = New System.Drawing.Size(477, 23)
        Me.LblOwe.TabIndex = 92
        Me.LblOwe.Text = "Total Outstanding:"
        Me.LblOwe.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label7, "AR_Form_PayInv.htm#PayInv_Label7")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label7, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label7.Location = New System.Drawing.Point(11, 159)
        Me.Label7.Name = "Label7"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label7, True)
        Me.Label7.Size = New System.Drawing.Size(136, 18)
        Me.Label7.TabIndex = 91
        Me.Label7.Text = "Notes:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNotes
        '
        Me.txtNotes.BackColor = System.Drawing.Color.White
        Me.txtNotes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtNotes.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtNotes, "AR_Form_PayInv.htm#PayInv_txtNotes")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtNotes, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtNotes.Location = New System.Drawing.Point(149, 159)
        Me.txtNotes.MaxLength = 199
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtNotes, True)
        Me.txtNotes.Size = New System.Drawing.Size(740, 34)
        Me.txtNotes.TabIndex = 7
        Me.txtNotes.Tag = ""
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label6, "AR_Form_PayInv.htm#PayInv_Label6")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label6, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label6.Location = New System.Drawing.Point(11, 131)
        Me.Label6.Name = "Label6"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label6, True)
        Me.Label6.Size = New System.Drawing.Size(136, 18)
        Me.Label6.TabIndex = 89
        Me.Label6.Text = "Payment Amount:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NAmount
        '
        Me.C1NAmount.BackColor = System.Drawing.Color.White
        Me.C1NAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.C1NAmount.FormatType = C1.Win.C1Input.FormatTypeEnum.FixedPoint
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1NAmount, "AR_Form_PayInv.htm#PayInv_C1NAmount")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1NAmount, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NAmount.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1NAmount.Location = New System.Drawing.Point(149, 131)
        Me.C1NAmount.Name = "C1NAmount"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1NAmount, True)
        Me.C1NAmount.Size = New System.Drawing.Size(166, 19)
        Me.C1NAmount.TabIndex = 6
        Me.C1NAmount.Tag = "AMOUNT"
        Me.C1NAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'C1DTransDate
        '
        Me.C1DTransDate.AllowSpinLoop = False
        Me.C1DTransDate.BackColor = System.Drawing.Color.White
        Me.C1DTransDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DTransDate.Calendar.DayNameLength = 1
        Me.C1DTransDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DTransDate.EmptyAsNull = True
        Me.C1DTransDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.C1DTransDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1DTransDate, "AR_Form_PayInv.htm#PayInv_C1DTransDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1DTransDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DTransDate.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1DTransDate.Location = New System.Drawing.Point(469, 108)
        Me.C1DTransDate.Name = "C1DTransDate"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1DTransDate, True)
        Me.C1DTransDate.Size = New System.Drawing.Size(149, 19)
        Me.C1DTransDate.TabIndex = 5
        Me.C1DTransDate.Tag = "SERVICEDATE"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label5, "AR_Form_PayInv.htm#PayInv_Label5")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label5, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label5.Location = New System.Drawing.Point(11, 108)
        Me.Label5.Name = "Label5"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label5, True)
        Me.Label5.Size = New System.Drawing.Size(136, 18)
        Me.Label5.TabIndex = 86
        Me.Label5.Text = "Cheque Date:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label4, "AR_Form_PayInv.htm#PayInv_Label4")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label4, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label4.Location = New System.Drawing.Point(11, 82)
        Me.Label4.Name = "Label4"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(136, 18)
        Me.Label4.TabIndex = 85
        Me.Label4.Text = "Cheque / Ref. #:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DChequeDate
        '
        Me.C1DChequeDate.AllowSpinLoop = False
        Me.C1DChequeDate.BackColor = System.Drawing.Color.White
        Me.C1DChequeDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DChequeDate.Calendar.DayNameLength = 1
        Me.C1DChequeDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DChequeDate.EmptyAsNull = True
        Me.C1DChequeDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.C1DChequeDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1DChequeDate, "AR_Form_PayInv.htm#PayInv_C1DChequeDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1DChequeDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DChequeDate.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1DChequeDate.Location = New System.Drawing.Point(149, 108)
        Me.C1DChequeDate.Name = "C1DChequeDate"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1DChequeDate, True)
        Me.C1DChequeDate.Size = New System.Drawing.Size(146, 19)
        Me.C1DChequeDate.TabIndex = 4
        Me.C1DChequeDate.Tag = "SERVICEDATE"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label3, "AR_Form_PayInv.htm#PayInv_Label3")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(11, 24)
        Me.Label3.Name = "Label3"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(136, 18)
        Me.Label3.TabIndex = 83
        Me.Label3.Text = "Payment Type:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbPayType
        '
        Me.CmbPayType.BackColor = System.Drawing.Color.White
        Me.CmbPayType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPayType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.CmbPayType, "AR_Form_PayInv.htm#PayInv_CmbPayType")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.CmbPayType, System.Windows.Forms.HelpNavigator.Topic)
        Me.CmbPayType.Location = New System.Drawing.Point(149, 24)
        Me.CmbPayType.Name = "CmbPayType"
        Me.SyraLioHelpProvider.SetShowHelp(Me.CmbPayType, True)
        Me.CmbPayType.Size = New System.Drawing.Size(275, 23)
        Me.CmbPayType.TabIndex = 0
        '
        'lblCompany
        '
        Me.lblCompany.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblCompany, "AR_Form_PayInv.htm#PayInv_lblCompany")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblCompany, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCompany.Location = New System.Drawing.Point(358, 197)
        Me.lblCompany.Name = "lblCompany"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblCompany, True)
        Me.lblCompany.Size = New System.Drawing.Size(471, 20)
        Me.lblCompany.TabIndex = 81
        '
        'DbGPay
        '
        Me.DbGPay.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DbGPay.Caption = "Outstanding Invoices"
        Me.DbGPay.CaptionHeight = 21
        Me.DbGPay.Cursor = System.Windows.Forms.Cursors.Default
        Me.DbGPay.ForeColor = System.Drawing.Color.Red
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.DbGPay, "AR_Form_PayInv.htm#PayInv_DbGPay")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.DbGPay, System.Windows.Forms.HelpNavigator.Topic)
        Me.DbGPay.Images.Add(CType(resources.GetObject("DbGPay.Images"), System.Drawing.Image))
        Me.DbGPay.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DbGPay.Location = New System.Drawing.Point(129, 280)
        Me.DbGPay.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightCell
        Me.DbGPay.Name = "DbGPay"
        Me.DbGPay.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.DbGPay.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.DbGPay.PreviewInfo.ZoomFactor = 75.0R
        Me.DbGPay.PrintInfo.PageSettings = CType(resources.GetObject("DbGPay.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.DbGPay.PropBag = resources.GetString("DbGPay.PropBag")
        Me.DbGPay.RowHeight = 18
        Me.DbGPay.RowSubDividerColor = System.Drawing.Color.White
        Me.SyraLioHelpProvider.SetShowHelp(Me.DbGPay, True)
        Me.DbGPay.Size = New System.Drawing.Size(700, 392)
        Me.DbGPay.TabIndex = 9
        Me.DbGPay.Text = "Outstanding Invoices"
        Me.DbGPay.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.Office2010Blue
        '
        'txtCheqNo
        '
        Me.txtCheqNo.BackColor = System.Drawing.Color.White
        Me.txtCheqNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtCheqNo, "AR_Form_PayInv.htm#PayInv_txtCheqNo")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtCheqNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCheqNo.Location = New System.Drawing.Point(149, 82)
        Me.txtCheqNo.MaxLength = 19
        Me.txtCheqNo.Name = "txtCheqNo"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtCheqNo, True)
        Me.txtCheqNo.Size = New System.Drawing.Size(205, 21)
        Me.txtCheqNo.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label2, "AR_Form_PayInv.htm#PayInv_Label2")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(317, 108)
        Me.Label2.Name = "Label2"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(148, 18)
        Me.Label2.TabIndex = 78
        Me.Label2.Text = "Transaction Date:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnExit
        '
        Me.BtnExit.AccessibleDescription = ""
        Me.BtnExit.AccessibleName = ""
        Me.BtnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.BtnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.BtnExit, "AR_Form_PayInv.htm#PayInv_BtnExit")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.BtnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.BtnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnExit.Location = New System.Drawing.Point(842, 401)
        Me.BtnExit.Name = "BtnExit"
        Me.SyraLioHelpProvider.SetShowHelp(Me.BtnExit, True)
        Me.BtnExit.Size = New System.Drawing.Size(90, 27)
        Me.BtnExit.TabIndex = 14
        Me.BtnExit.Text = "E&xit"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'btnPost
        '
        Me.btnPost.AccessibleDescription = ""
        Me.btnPost.AccessibleName = ""
        Me.btnPost.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnPost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnPost, "AR_Form_PayInv.htm#PayInv_btnPost")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnPost, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnPost.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPost.Location = New System.Drawing.Point(842, 333)
        Me.btnPost.Name = "btnPost"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnPost, True)
        Me.btnPost.Size = New System.Drawing.Size(90, 27)
        Me.btnPost.TabIndex = 13
        Me.btnPost.Text = "Pos&t"
        Me.btnPost.UseVisualStyleBackColor = False
        '
        'btnPayOne
        '
        Me.btnPayOne.AccessibleDescription = ""
        Me.btnPayOne.AccessibleName = ""
        Me.btnPayOne.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnPayOne.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnPayOne, "AR_Form_PayInv.htm#PayInv_btnPayOne")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnPayOne, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnPayOne.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPayOne.Location = New System.Drawing.Point(12, 333)
        Me.btnPayOne.Name = "btnPayOne"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnPayOne, True)
        Me.btnPayOne.Size = New System.Drawing.Size(100, 27)
        Me.btnPayOne.TabIndex = 10
        Me.btnPayOne.Text = "&Pay Selected"
        Me.btnPayOne.UseVisualStyleBackColor = False
        '
        'btnPayAll
        '
        Me.btnPayAll.AccessibleDescription = ""
        Me.btnPayAll.AccessibleName = ""
        Me.btnPayAll.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnPayAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnPayAll, "AR_Form_PayInv.htm#PayInv_btnPayAll")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnPayAll, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnPayAll.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPayAll.Location = New System.Drawing.Point(12, 392)
        Me.btnPayAll.Name = "btnPayAll"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnPayAll, True)
        Me.btnPayAll.Size = New System.Drawing.Size(100, 27)
        Me.btnPayAll.TabIndex = 11
        Me.btnPayAll.Text = "Pay &All"
        Me.btnPayAll.UseVisualStyleBackColor = False
        '
        'txtSchCustCode
        '
        Me.txtSchCustCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSchCustCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtSchCustCode, "AR_Form_PayInv.htm#PayInv_txtSchCustCode")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtSchCustCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSchCustCode.Location = New System.Drawing.Point(149, 197)
        Me.txtSchCustCode.MaxLength = 20
        Me.txtSchCustCode.Name = "txtSchCustCode"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtSchCustCode, True)
        Me.txtSchCustCode.Size = New System.Drawing.Size(205, 21)
        Me.txtSchCustCode.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label1, "AR_Form_PayInv.htm#PayInv_Label1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(11, 197)
        Me.Label1.Name = "Label1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(136, 18)
        Me.Label1.TabIndex = 77
        Me.Label1.Text = "Customer Code:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.gbHorvRule, "AR_Form_PayInv.htm#PayInv_gbHorvRule")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 272)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.SyraLioHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(945, 2)
        Me.gbHorvRule.TabIndex = 76
        Me.gbHorvRule.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox1, "AR_Form_PayInv.htm#PayInv_GroupBox1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 233)
        Me.GroupBox1.Name = "GroupBox1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(945, 2)
        Me.GroupBox1.TabIndex = 97
        Me.GroupBox1.TabStop = False
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label20, "AR_Form_PayInv.htm#PayInv_Label20")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label20, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label20.Location = New System.Drawing.Point(35, 53)
        Me.Label20.Name = "Label20"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label20, True)
        Me.Label20.Size = New System.Drawing.Size(113, 18)
        Me.Label20.TabIndex = 228
        Me.Label20.Text = "Currency:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbCurrency
        '
        Me.CmbCurrency.BackColor = System.Drawing.Color.White
        Me.CmbCurrency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCurrency.FormattingEnabled = True
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.CmbCurrency, "AR_Form_PayInv.htm#PayInv_CmbCurrency")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.CmbCurrency, System.Windows.Forms.HelpNavigator.Topic)
        Me.CmbCurrency.Items.AddRange(New Object() {"CDN", "USD"})
        Me.CmbCurrency.Location = New System.Drawing.Point(149, 53)
        Me.CmbCurrency.Name = "CmbCurrency"
        Me.SyraLioHelpProvider.SetShowHelp(Me.CmbCurrency, True)
        Me.CmbCurrency.Size = New System.Drawing.Size(77, 23)
        Me.CmbCurrency.TabIndex = 1
        '
        'SyraLioHelpProvider
        '
        Me.SyraLioHelpProvider.HelpNamespace = "AR.chm"
        '
        'ChkBadDebt
        '
        Me.ChkBadDebt.Checked = True
        Me.ChkBadDebt.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkBadDebt, "AR_Form_PayInv.htm#PayInv_ChkBadDebt")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkBadDebt, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkBadDebt.Location = New System.Drawing.Point(428, 58)
        Me.ChkBadDebt.Name = "ChkBadDebt"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkBadDebt, True)
        Me.ChkBadDebt.Size = New System.Drawing.Size(172, 18)
        Me.ChkBadDebt.TabIndex = 2
        Me.ChkBadDebt.Text = "Include Bad Debt Invoices"
        '
        'C1SL
        '
        Me.C1SL.SetAutoResize(Me, True)
        '
        'PayInv
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(944, 683)
        Me.Controls.Add(Me.ChkBadDebt)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.CmbCurrency)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.LblOwe)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblApplied)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.C1NAmount)
        Me.Controls.Add(Me.C1DTransDate)
        Me.Controls.Add(Me.lblApply)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.C1DChequeDate)
        Me.Controls.Add(Me.btnPayAll)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnPost)
        Me.Controls.Add(Me.CmbPayType)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.lblCompany)
        Me.Controls.Add(Me.btnPayOne)
        Me.Controls.Add(Me.txtCheqNo)
        Me.Controls.Add(Me.DbGPay)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtSchCustCode)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me, "AR_Form_PayInv.htm")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "PayInv"
        Me.SyraLioHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Invoice Payments (Receipts)"
        CType(Me.C1NAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DTransDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DChequeDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DbGPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents txtSchCustCode As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents txtCheqNo As System.Windows.Forms.TextBox
    Friend WithEvents CmbPayType As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents C1DChequeDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents C1DTransDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents C1NAmount As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LblOwe As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblApply As System.Windows.Forms.Label
    Friend WithEvents lblApplied As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents DbGPay As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents btnPost As System.Windows.Forms.Button
    Friend WithEvents btnPayOne As System.Windows.Forms.Button
    Friend WithEvents btnPayAll As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents CmbCurrency As System.Windows.Forms.ComboBox
    Friend WithEvents SyraLioHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents ChkBadDebt As System.Windows.Forms.CheckBox
End Class
