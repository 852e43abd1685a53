<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Payable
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

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtVendor As System.Windows.Forms.TextBox
    Friend WithEvents lblVendName As System.Windows.Forms.Label
    Friend WithEvents DbGPay As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents lblInvNum As System.Windows.Forms.Label
    Friend WithEvents txtInvoiceNum As System.Windows.Forms.TextBox
    Friend WithEvents lblInvDate As System.Windows.Forms.Label
    Friend WithEvents C1DInvDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents lblDueDate As System.Windows.Forms.Label
    Friend WithEvents C1DDueDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents lblApCode As System.Windows.Forms.Label
    Friend WithEvents CmbApCode As System.Windows.Forms.ComboBox
    Friend WithEvents lblDescript As System.Windows.Forms.Label
    Friend WithEvents txtDescript As System.Windows.Forms.TextBox
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents C1NAmount As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents lblGst As System.Windows.Forms.Label
    Friend WithEvents C1NGst As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents lblPst As System.Windows.Forms.Label
    Friend WithEvents C1NPst As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents lblFreight As System.Windows.Forms.Label
    Friend WithEvents C1NFreight As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents lblOther As System.Windows.Forms.Label
    Friend WithEvents C1NOtherAmt As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents C1NTotal As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents lblOutStand As System.Windows.Forms.Label
    Friend WithEvents lblOutAmt As System.Windows.Forms.Label
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents btnPay As System.Windows.Forms.Button
    Friend WithEvents btnView As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents SyraLioHelpProvider As System.Windows.Forms.HelpProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtVendor = New System.Windows.Forms.TextBox()
        Me.lblVendName = New System.Windows.Forms.Label()
        Me.DbGPay = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.lblInvNum = New System.Windows.Forms.Label()
        Me.txtInvoiceNum = New System.Windows.Forms.TextBox()
        Me.lblInvDate = New System.Windows.Forms.Label()
        Me.C1DInvDate = New C1.Win.C1Input.C1DateEdit()
        Me.lblDueDate = New System.Windows.Forms.Label()
        Me.C1DDueDate = New C1.Win.C1Input.C1DateEdit()
        Me.lblApCode = New System.Windows.Forms.Label()
        Me.CmbApCode = New System.Windows.Forms.ComboBox()
        Me.lblDescript = New System.Windows.Forms.Label()
        Me.txtDescript = New System.Windows.Forms.TextBox()
        Me.lblAmount = New System.Windows.Forms.Label()
        Me.C1NAmount = New C1.Win.C1Input.C1NumericEdit()
        Me.lblGst = New System.Windows.Forms.Label()
        Me.C1NGst = New C1.Win.C1Input.C1NumericEdit()
        Me.lblPst = New System.Windows.Forms.Label()
        Me.C1NPst = New C1.Win.C1Input.C1NumericEdit()
        Me.lblFreight = New System.Windows.Forms.Label()
        Me.C1NFreight = New C1.Win.C1Input.C1NumericEdit()
        Me.lblOther = New System.Windows.Forms.Label()
        Me.C1NOtherAmt = New C1.Win.C1Input.C1NumericEdit()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.C1NTotal = New C1.Win.C1Input.C1NumericEdit()
        Me.lblOutStand = New System.Windows.Forms.Label()
        Me.lblOutAmt = New System.Windows.Forms.Label()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnDel = New System.Windows.Forms.Button()
        Me.btnPay = New System.Windows.Forms.Button()
        Me.btnView = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.SyraLioHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.DbGPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DInvDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DDueDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NGst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NPst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NFreight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NOtherAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label1, "AR_Form_Payable.htm#Payable_Label1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(110, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Vendor Code:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVendor
        '
        Me.txtVendor.MaxLength = 20
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtVendor, "AR_Form_Payable.htm#Payable_txtVendor")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtVendor, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtVendor.Location = New System.Drawing.Point(125, 13)
        Me.txtVendor.Name = "txtVendor"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtVendor, True)
        Me.txtVendor.Size = New System.Drawing.Size(205, 22)
        Me.txtVendor.TabIndex = 1
        '
        'lblVendName
        '
        Me.lblVendName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVendName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblVendName, "AR_Form_Payable.htm#Payable_lblVendName")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblVendName, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblVendName.Location = New System.Drawing.Point(340, 15)
        Me.lblVendName.Name = "lblVendName"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblVendName, True)
        Me.lblVendName.Size = New System.Drawing.Size(400, 18)
        Me.lblVendName.TabIndex = 2
        Me.lblVendName.Text = " "
        '
        'DbGPay
        '
        Me.DbGPay.AllowUpdate = False
        Me.DbGPay.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DbGPay.Caption = "Payables Invoices"
        Me.DbGPay.CaptionHeight = 17
        Me.DbGPay.ForeColor = System.Drawing.Color.Red
        Me.DbGPay.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.DbGPay.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.DbGPay.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.DbGPay.PreviewInfo.ZoomFactor = 75.0R
        Me.DbGPay.RowHeight = 18
        Me.DbGPay.RowSubDividerColor = System.Drawing.Color.White
        Me.DbGPay.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.Office2010Blue
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.DbGPay, "AR_Form_Payable.htm#Payable_DbGPay")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.DbGPay, System.Windows.Forms.HelpNavigator.Topic)
        Me.DbGPay.Location = New System.Drawing.Point(8, 45)
        Me.DbGPay.Name = "DbGPay"
        Me.SyraLioHelpProvider.SetShowHelp(Me.DbGPay, True)
        Me.DbGPay.Size = New System.Drawing.Size(916, 260)
        Me.DbGPay.TabIndex = 3
        Me.DbGPay.Text = "Payables Invoices"
        '
        'lblInvNum
        '
        Me.lblInvNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblInvNum, "AR_Form_Payable.htm#Payable_lblInvNum")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblInvNum, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblInvNum.Location = New System.Drawing.Point(12, 315)
        Me.lblInvNum.Name = "lblInvNum"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblInvNum, True)
        Me.lblInvNum.Size = New System.Drawing.Size(130, 18)
        Me.lblInvNum.TabIndex = 4
        Me.lblInvNum.Text = "Invoice Number:"
        Me.lblInvNum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtInvoiceNum
        '
        Me.txtInvoiceNum.MaxLength = 20
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtInvoiceNum, "AR_Form_Payable.htm#Payable_txtInvoiceNum")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtInvoiceNum, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtInvoiceNum.Location = New System.Drawing.Point(145, 313)
        Me.txtInvoiceNum.Name = "txtInvoiceNum"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtInvoiceNum, True)
        Me.txtInvoiceNum.Size = New System.Drawing.Size(160, 22)
        Me.txtInvoiceNum.TabIndex = 5
        '
        'lblInvDate
        '
        Me.lblInvDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblInvDate, "AR_Form_Payable.htm#Payable_lblInvDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblInvDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblInvDate.Location = New System.Drawing.Point(310, 315)
        Me.lblInvDate.Name = "lblInvDate"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblInvDate, True)
        Me.lblInvDate.Size = New System.Drawing.Size(110, 18)
        Me.lblInvDate.TabIndex = 6
        Me.lblInvDate.Text = "Invoice Date:"
        Me.lblInvDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DInvDate
        '
        Me.C1DInvDate.AllowSpinLoop = False
        Me.C1DInvDate.BackColor = System.Drawing.Color.White
        Me.C1DInvDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DInvDate.Calendar.DayNameLength = 1
        Me.C1DInvDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DInvDate.EmptyAsNull = True
        Me.C1DInvDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DInvDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.C1DInvDate.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1DInvDate, "AR_Form_Payable.htm#Payable_C1DInvDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1DInvDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DInvDate.Location = New System.Drawing.Point(425, 313)
        Me.C1DInvDate.Name = "C1DInvDate"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1DInvDate, True)
        Me.C1DInvDate.Size = New System.Drawing.Size(130, 19)
        Me.C1DInvDate.TabIndex = 7
        Me.C1DInvDate.Tag = Nothing
        '
        'lblDueDate
        '
        Me.lblDueDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblDueDate, "AR_Form_Payable.htm#Payable_lblDueDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblDueDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblDueDate.Location = New System.Drawing.Point(560, 315)
        Me.lblDueDate.Name = "lblDueDate"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblDueDate, True)
        Me.lblDueDate.Size = New System.Drawing.Size(90, 18)
        Me.lblDueDate.TabIndex = 8
        Me.lblDueDate.Text = "Due Date:"
        Me.lblDueDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DDueDate
        '
        Me.C1DDueDate.AllowSpinLoop = False
        Me.C1DDueDate.BackColor = System.Drawing.Color.White
        Me.C1DDueDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DDueDate.Calendar.DayNameLength = 1
        Me.C1DDueDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DDueDate.EmptyAsNull = True
        Me.C1DDueDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DDueDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.C1DDueDate.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1DDueDate, "AR_Form_Payable.htm#Payable_C1DDueDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1DDueDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DDueDate.Location = New System.Drawing.Point(655, 313)
        Me.C1DDueDate.Name = "C1DDueDate"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1DDueDate, True)
        Me.C1DDueDate.Size = New System.Drawing.Size(130, 19)
        Me.C1DDueDate.TabIndex = 9
        Me.C1DDueDate.Tag = Nothing
        '
        'lblApCode
        '
        Me.lblApCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblApCode, "AR_Form_Payable.htm#Payable_lblApCode")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblApCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblApCode.Location = New System.Drawing.Point(12, 345)
        Me.lblApCode.Name = "lblApCode"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblApCode, True)
        Me.lblApCode.Size = New System.Drawing.Size(130, 18)
        Me.lblApCode.TabIndex = 10
        Me.lblApCode.Text = "Payable Type:"
        Me.lblApCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbApCode
        '
        Me.CmbApCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbApCode.FormattingEnabled = True
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.CmbApCode, "AR_Form_Payable.htm#Payable_CmbApCode")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.CmbApCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.CmbApCode.Location = New System.Drawing.Point(145, 343)
        Me.CmbApCode.Name = "CmbApCode"
        Me.SyraLioHelpProvider.SetShowHelp(Me.CmbApCode, True)
        Me.CmbApCode.Size = New System.Drawing.Size(160, 23)
        Me.CmbApCode.TabIndex = 11
        '
        'lblDescript
        '
        Me.lblDescript.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblDescript, "AR_Form_Payable.htm#Payable_lblDescript")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblDescript, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblDescript.Location = New System.Drawing.Point(310, 345)
        Me.lblDescript.Name = "lblDescript"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblDescript, True)
        Me.lblDescript.Size = New System.Drawing.Size(110, 18)
        Me.lblDescript.TabIndex = 12
        Me.lblDescript.Text = "Description:"
        Me.lblDescript.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDescript
        '
        Me.txtDescript.MaxLength = 100
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtDescript, "AR_Form_Payable.htm#Payable_txtDescript")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtDescript, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtDescript.Location = New System.Drawing.Point(425, 343)
        Me.txtDescript.Name = "txtDescript"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtDescript, True)
        Me.txtDescript.Size = New System.Drawing.Size(490, 22)
        Me.txtDescript.TabIndex = 13
        '
        'lblAmount
        '
        Me.lblAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblAmount, "AR_Form_Payable.htm#Payable_lblAmount")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblAmount, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblAmount.Location = New System.Drawing.Point(12, 375)
        Me.lblAmount.Name = "lblAmount"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblAmount, True)
        Me.lblAmount.Size = New System.Drawing.Size(130, 18)
        Me.lblAmount.TabIndex = 14
        Me.lblAmount.Text = "Amount:"
        Me.lblAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NAmount
        '
        Me.C1NAmount.BackColor = System.Drawing.Color.White
        Me.C1NAmount.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NAmount.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.C1NAmount.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NAmount.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1NAmount, "AR_Form_Payable.htm#Payable_C1NAmount")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1NAmount, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NAmount.Location = New System.Drawing.Point(145, 373)
        Me.C1NAmount.Name = "C1NAmount"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1NAmount, True)
        Me.C1NAmount.Size = New System.Drawing.Size(120, 19)
        Me.C1NAmount.TabIndex = 15
        Me.C1NAmount.Tag = Nothing
        '
        'lblGst
        '
        Me.lblGst.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblGst, "AR_Form_Payable.htm#Payable_lblGst")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblGst, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblGst.Location = New System.Drawing.Point(270, 375)
        Me.lblGst.Name = "lblGst"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblGst, True)
        Me.lblGst.Size = New System.Drawing.Size(60, 18)
        Me.lblGst.TabIndex = 16
        Me.lblGst.Text = "GST:"
        Me.lblGst.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NGst
        '
        Me.C1NGst.BackColor = System.Drawing.Color.White
        Me.C1NGst.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NGst.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.C1NGst.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NGst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NGst.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1NGst, "AR_Form_Payable.htm#Payable_C1NGst")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1NGst, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NGst.Location = New System.Drawing.Point(335, 373)
        Me.C1NGst.Name = "C1NGst"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1NGst, True)
        Me.C1NGst.Size = New System.Drawing.Size(100, 19)
        Me.C1NGst.TabIndex = 17
        Me.C1NGst.Tag = Nothing
        '
        'lblPst
        '
        Me.lblPst.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblPst, "AR_Form_Payable.htm#Payable_lblPst")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblPst, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPst.Location = New System.Drawing.Point(440, 375)
        Me.lblPst.Name = "lblPst"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblPst, True)
        Me.lblPst.Size = New System.Drawing.Size(50, 18)
        Me.lblPst.TabIndex = 18
        Me.lblPst.Text = "PST:"
        Me.lblPst.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NPst
        '
        Me.C1NPst.BackColor = System.Drawing.Color.White
        Me.C1NPst.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NPst.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.C1NPst.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NPst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NPst.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1NPst, "AR_Form_Payable.htm#Payable_C1NPst")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1NPst, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NPst.Location = New System.Drawing.Point(495, 373)
        Me.C1NPst.Name = "C1NPst"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1NPst, True)
        Me.C1NPst.Size = New System.Drawing.Size(100, 19)
        Me.C1NPst.TabIndex = 19
        Me.C1NPst.Tag = Nothing
        '
        'lblFreight
        '
        Me.lblFreight.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblFreight, "AR_Form_Payable.htm#Payable_lblFreight")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblFreight, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblFreight.Location = New System.Drawing.Point(600, 375)
        Me.lblFreight.Name = "lblFreight"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblFreight, True)
        Me.lblFreight.Size = New System.Drawing.Size(70, 18)
        Me.lblFreight.TabIndex = 20
        Me.lblFreight.Text = "Freight:"
        Me.lblFreight.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NFreight
        '
        Me.C1NFreight.BackColor = System.Drawing.Color.White
        Me.C1NFreight.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NFreight.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.C1NFreight.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NFreight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NFreight.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1NFreight, "AR_Form_Payable.htm#Payable_C1NFreight")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1NFreight, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NFreight.Location = New System.Drawing.Point(675, 373)
        Me.C1NFreight.Name = "C1NFreight"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1NFreight, True)
        Me.C1NFreight.Size = New System.Drawing.Size(100, 19)
        Me.C1NFreight.TabIndex = 21
        Me.C1NFreight.Tag = Nothing
        '
        'lblOther
        '
        Me.lblOther.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblOther, "AR_Form_Payable.htm#Payable_lblOther")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblOther, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblOther.Location = New System.Drawing.Point(12, 405)
        Me.lblOther.Name = "lblOther"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblOther, True)
        Me.lblOther.Size = New System.Drawing.Size(130, 18)
        Me.lblOther.TabIndex = 22
        Me.lblOther.Text = "Other:"
        Me.lblOther.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NOtherAmt
        '
        Me.C1NOtherAmt.BackColor = System.Drawing.Color.White
        Me.C1NOtherAmt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NOtherAmt.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.C1NOtherAmt.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NOtherAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NOtherAmt.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1NOtherAmt, "AR_Form_Payable.htm#Payable_C1NOtherAmt")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1NOtherAmt, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NOtherAmt.Location = New System.Drawing.Point(145, 403)
        Me.C1NOtherAmt.Name = "C1NOtherAmt"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1NOtherAmt, True)
        Me.C1NOtherAmt.Size = New System.Drawing.Size(120, 19)
        Me.C1NOtherAmt.TabIndex = 23
        Me.C1NOtherAmt.Tag = Nothing
        '
        'lblTotal
        '
        Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblTotal, "AR_Form_Payable.htm#Payable_lblTotal")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblTotal, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblTotal.Location = New System.Drawing.Point(270, 405)
        Me.lblTotal.Name = "lblTotal"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblTotal, True)
        Me.lblTotal.Size = New System.Drawing.Size(60, 18)
        Me.lblTotal.TabIndex = 24
        Me.lblTotal.Text = "Total:"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NTotal
        '
        Me.C1NTotal.BackColor = System.Drawing.Color.White
        Me.C1NTotal.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NTotal.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.C1NTotal.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NTotal.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.C1NTotal.ReadOnly = True
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1NTotal, "AR_Form_Payable.htm#Payable_C1NTotal")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1NTotal, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NTotal.Location = New System.Drawing.Point(335, 403)
        Me.C1NTotal.Name = "C1NTotal"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1NTotal, True)
        Me.C1NTotal.Size = New System.Drawing.Size(100, 19)
        Me.C1NTotal.TabIndex = 25
        Me.C1NTotal.Tag = Nothing
        '
        'lblOutStand
        '
        Me.lblOutStand.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblOutStand, "AR_Form_Payable.htm#Payable_lblOutStand")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblOutStand, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblOutStand.Location = New System.Drawing.Point(440, 405)
        Me.lblOutStand.Name = "lblOutStand"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblOutStand, True)
        Me.lblOutStand.Size = New System.Drawing.Size(100, 18)
        Me.lblOutStand.TabIndex = 26
        Me.lblOutStand.Text = "Outstanding:"
        Me.lblOutStand.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOutAmt
        '
        Me.lblOutAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutAmt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblOutAmt, "AR_Form_Payable.htm#Payable_lblOutAmt")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblOutAmt, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblOutAmt.Location = New System.Drawing.Point(545, 405)
        Me.lblOutAmt.Name = "lblOutAmt"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblOutAmt, True)
        Me.lblOutAmt.Size = New System.Drawing.Size(120, 18)
        Me.lblOutAmt.TabIndex = 27
        Me.lblOutAmt.Text = " "
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.gbHorvRule, "AR_Form_Payable.htm#Payable_gbHorvRule")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 505)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.SyraLioHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(941, 2)
        Me.gbHorvRule.TabIndex = 28
        Me.gbHorvRule.TabStop = False
        '
        'btnNew
        '
        Me.btnNew.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnNew, "AR_Form_Payable.htm#Payable_btnNew")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnNew, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnNew.Location = New System.Drawing.Point(10, 515)
        Me.btnNew.Name = "btnNew"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnNew, True)
        Me.btnNew.Size = New System.Drawing.Size(100, 27)
        Me.btnNew.TabIndex = 29
        Me.btnNew.Text = "&New"
        Me.btnNew.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnSave, "AR_Form_Payable.htm#Payable_btnSave")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnSave, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnSave.Location = New System.Drawing.Point(120, 515)
        Me.btnSave.Name = "btnSave"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnSave, True)
        Me.btnSave.Size = New System.Drawing.Size(100, 27)
        Me.btnSave.TabIndex = 30
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnDel
        '
        Me.btnDel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnDel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnDel, "AR_Form_Payable.htm#Payable_btnDel")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnDel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnDel.Location = New System.Drawing.Point(230, 515)
        Me.btnDel.Name = "btnDel"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnDel, True)
        Me.btnDel.Size = New System.Drawing.Size(100, 27)
        Me.btnDel.TabIndex = 31
        Me.btnDel.Text = "&Delete"
        Me.btnDel.UseVisualStyleBackColor = False
        '
        'btnPay
        '
        Me.btnPay.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnPay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnPay, "AR_Form_Payable.htm#Payable_btnPay")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnPay, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnPay.Location = New System.Drawing.Point(340, 515)
        Me.btnPay.Name = "btnPay"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnPay, True)
        Me.btnPay.Size = New System.Drawing.Size(100, 27)
        Me.btnPay.TabIndex = 32
        Me.btnPay.Text = "&Pay Invoice"
        Me.btnPay.UseVisualStyleBackColor = False
        '
        'btnView
        '
        Me.btnView.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnView.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnView, "AR_Form_Payable.htm#Payable_btnView")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnView, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnView.Location = New System.Drawing.Point(450, 515)
        Me.btnView.Name = "btnView"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnView, True)
        Me.btnView.Size = New System.Drawing.Size(110, 27)
        Me.btnView.TabIndex = 33
        Me.btnView.Text = "&View Payments"
        Me.btnView.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnExit, "AR_Form_Payable.htm#Payable_btnExit")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnExit.Location = New System.Drawing.Point(800, 515)
        Me.btnExit.Name = "btnExit"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnExit, True)
        Me.btnExit.Size = New System.Drawing.Size(100, 27)
        Me.btnExit.TabIndex = 34
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'C1SLight
        '
        Me.C1SLight.SetAutoResize(Me, True)
        '
        'SyraLioHelpProvider
        '
        Me.SyraLioHelpProvider.HelpNamespace = "AR.chm"
        '
        'Payable
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(936, 553)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnView)
        Me.Controls.Add(Me.btnPay)
        Me.Controls.Add(Me.btnDel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.lblOutAmt)
        Me.Controls.Add(Me.lblOutStand)
        Me.Controls.Add(Me.C1NTotal)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.C1NOtherAmt)
        Me.Controls.Add(Me.lblOther)
        Me.Controls.Add(Me.C1NFreight)
        Me.Controls.Add(Me.lblFreight)
        Me.Controls.Add(Me.C1NPst)
        Me.Controls.Add(Me.lblPst)
        Me.Controls.Add(Me.C1NGst)
        Me.Controls.Add(Me.lblGst)
        Me.Controls.Add(Me.C1NAmount)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.txtDescript)
        Me.Controls.Add(Me.lblDescript)
        Me.Controls.Add(Me.CmbApCode)
        Me.Controls.Add(Me.lblApCode)
        Me.Controls.Add(Me.C1DDueDate)
        Me.Controls.Add(Me.lblDueDate)
        Me.Controls.Add(Me.C1DInvDate)
        Me.Controls.Add(Me.lblInvDate)
        Me.Controls.Add(Me.txtInvoiceNum)
        Me.Controls.Add(Me.lblInvNum)
        Me.Controls.Add(Me.DbGPay)
        Me.Controls.Add(Me.lblVendName)
        Me.Controls.Add(Me.txtVendor)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me, "AR_Form_Payable.htm")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Payable"
        Me.SyraLioHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Payables Invoices"
        CType(Me.DbGPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DInvDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DDueDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NGst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NPst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NFreight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NOtherAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
