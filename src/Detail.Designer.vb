<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Detail
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Detail))
        Me.txtJobNo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ChkFuelSurCharge = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.C1NFSAMT = New C1.Win.C1Input.C1NumericEdit()
        Me.txtBooking = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblInvoice = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.C1NTotal = New C1.Win.C1Input.C1NumericEdit()
        Me.lblGst = New System.Windows.Forms.Label()
        Me.C1NGst = New C1.Win.C1Input.C1NumericEdit()
        Me.txtBolNumber = New System.Windows.Forms.TextBox()
        Me.C1NContainers = New C1.Win.C1Input.C1NumericEdit()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.C1NAmount = New C1.Win.C1Input.C1NumericEdit()
        Me.ChkGstYn = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.C1DBolDate = New C1.Win.C1Input.C1DateEdit()
        Me.lblPhone = New System.Windows.Forms.Label()
        Me.txtCustRef = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.C1CInvType = New C1.Win.C1List.C1Combo()
        Me.C1DJobDate = New C1.Win.C1Input.C1DateEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.txtContainer2 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblCurrency = New System.Windows.Forms.Label()
        Me.lblContPhone = New System.Windows.Forms.Label()
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.C1NOtherCharges = New C1.Win.C1Input.C1NumericEdit()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.C1NSubTot = New C1.Win.C1Input.C1NumericEdit()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ChkChgAppt = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.C1NApptCharge = New C1.Win.C1Input.C1NumericEdit()
        Me.lblChg = New System.Windows.Forms.Label()
        CType(Me.C1NFSAMT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NGst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NContainers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DBolDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1CInvType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DJobDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NOtherCharges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NSubTot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NApptCharge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtJobNo
        '
        Me.txtJobNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtJobNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtJobNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtJobNo, "AR_Form_Detail.htm#Detail_txtJobNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtJobNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtJobNo.Location = New System.Drawing.Point(173, 24)
        Me.txtJobNo.MaxLength = 10
        Me.txtJobNo.Name = "txtJobNo"
        Me.CNetHelpProvider.SetShowHelp(Me.txtJobNo, True)
        Me.txtJobNo.Size = New System.Drawing.Size(130, 21)
        Me.txtJobNo.TabIndex = 0
        Me.txtJobNo.Tag = "JOBNO"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label1, "AR_Form_Detail.htm#Detail_Label1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(5, 24)
        Me.Label1.Name = "Label1"
        Me.CNetHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(167, 18)
        Me.Label1.TabIndex = 166
        Me.Label1.Text = "Job Number:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ChkFuelSurCharge
        '
        Me.ChkFuelSurCharge.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkFuelSurCharge, "AR_Form_Detail.htm#Detail_ChkFuelSurCharge")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkFuelSurCharge, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkFuelSurCharge.Location = New System.Drawing.Point(639, 24)
        Me.ChkFuelSurCharge.Name = "ChkFuelSurCharge"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkFuelSurCharge, True)
        Me.ChkFuelSurCharge.Size = New System.Drawing.Size(220, 19)
        Me.ChkFuelSurCharge.TabIndex = 2
        Me.ChkFuelSurCharge.Tag = "FUELSURCHARGE"
        Me.ChkFuelSurCharge.Text = "Charge Fuel Surcharge"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label10, "AR_Form_Detail.htm#Detail_Label10")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label10, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label10.Location = New System.Drawing.Point(5, 426)
        Me.Label10.Name = "Label10"
        Me.CNetHelpProvider.SetShowHelp(Me.Label10, True)
        Me.Label10.Size = New System.Drawing.Size(167, 18)
        Me.Label10.TabIndex = 164
        Me.Label10.Text = "Fuel Surcharge:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NFSAMT
        '
        Me.C1NFSAMT.BackColor = System.Drawing.Color.White
        Me.C1NFSAMT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NFSAMT.FormatType = CType(4, C1.Win.C1Input.FormatTypeEnum)
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NFSAMT, "AR_Form_Detail.htm#Detail_C1NFSAMT")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NFSAMT, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NFSAMT.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NFSAMT.Location = New System.Drawing.Point(173, 426)
        Me.C1NFSAMT.Name = "C1NFSAMT"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NFSAMT, True)
        Me.C1NFSAMT.Size = New System.Drawing.Size(130, 19)
        Me.C1NFSAMT.TabIndex = 18
        Me.C1NFSAMT.Tag = "FSAMT"
        Me.C1NFSAMT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NFSAMT.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'txtBooking
        '
        Me.txtBooking.BackColor = System.Drawing.Color.White
        Me.txtBooking.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBooking.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtBooking, "AR_Form_Detail.htm#Detail_txtBooking")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtBooking, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtBooking.Location = New System.Drawing.Point(173, 125)
        Me.txtBooking.MaxLength = 20
        Me.txtBooking.Name = "txtBooking"
        Me.CNetHelpProvider.SetShowHelp(Me.txtBooking, True)
        Me.txtBooking.Size = New System.Drawing.Size(227, 21)
        Me.txtBooking.TabIndex = 8
        Me.txtBooking.Tag = "BOOKING"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label7, "AR_Form_Detail.htm#Detail_Label7")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label7, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label7.Location = New System.Drawing.Point(5, 125)
        Me.Label7.Name = "Label7"
        Me.CNetHelpProvider.SetShowHelp(Me.Label7, True)
        Me.Label7.Size = New System.Drawing.Size(167, 18)
        Me.Label7.TabIndex = 162
        Me.Label7.Text = "Booking #:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInvoice
        '
        Me.lblInvoice.BackColor = System.Drawing.Color.LightGray
        Me.lblInvoice.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInvoice.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblInvoice.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvoice.ForeColor = System.Drawing.Color.DarkRed
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblInvoice, "AR_Form_Detail.htm#Detail_lblInvoice")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblInvoice, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblInvoice.Location = New System.Drawing.Point(628, 140)
        Me.lblInvoice.Name = "lblInvoice"
        Me.CNetHelpProvider.SetShowHelp(Me.lblInvoice, True)
        Me.lblInvoice.Size = New System.Drawing.Size(155, 27)
        Me.lblInvoice.TabIndex = 161
        Me.lblInvoice.Text = "Invoice Number"
        Me.lblInvoice.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label6, "AR_Form_Detail.htm#Detail_Label6")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label6, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label6.Location = New System.Drawing.Point(5, 497)
        Me.Label6.Name = "Label6"
        Me.CNetHelpProvider.SetShowHelp(Me.Label6, True)
        Me.Label6.Size = New System.Drawing.Size(167, 18)
        Me.Label6.TabIndex = 160
        Me.Label6.Text = "Line Total:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NTotal
        '
        Me.C1NTotal.BackColor = System.Drawing.Color.White
        Me.C1NTotal.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NTotal.FormatType = CType(4, C1.Win.C1Input.FormatTypeEnum)
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NTotal, "AR_Form_Detail.htm#Detail_C1NTotal")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NTotal, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NTotal.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NTotal.Location = New System.Drawing.Point(173, 497)
        Me.C1NTotal.Name = "C1NTotal"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NTotal, True)
        Me.C1NTotal.Size = New System.Drawing.Size(161, 19)
        Me.C1NTotal.TabIndex = 20
        Me.C1NTotal.Tag = "AMOUNT"
        Me.C1NTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NTotal.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblGst
        '
        Me.lblGst.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblGst, "AR_Form_Detail.htm#Detail_lblGst")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblGst, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblGst.Location = New System.Drawing.Point(5, 401)
        Me.lblGst.Name = "lblGst"
        Me.CNetHelpProvider.SetShowHelp(Me.lblGst, True)
        Me.lblGst.Size = New System.Drawing.Size(167, 18)
        Me.lblGst.TabIndex = 158
        Me.lblGst.Text = "GST:"
        Me.lblGst.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NGst
        '
        Me.C1NGst.BackColor = System.Drawing.Color.White
        Me.C1NGst.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NGst.FormatType = CType(4, C1.Win.C1Input.FormatTypeEnum)
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NGst, "AR_Form_Detail.htm#Detail_C1NGst")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NGst, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NGst.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NGst.Location = New System.Drawing.Point(173, 401)
        Me.C1NGst.Name = "C1NGst"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NGst, True)
        Me.C1NGst.Size = New System.Drawing.Size(130, 19)
        Me.C1NGst.TabIndex = 17
        Me.C1NGst.Tag = "GST"
        Me.C1NGst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NGst.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'txtBolNumber
        '
        Me.txtBolNumber.BackColor = System.Drawing.Color.White
        Me.txtBolNumber.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBolNumber.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtBolNumber, "AR_Form_Detail.htm#Detail_txtBolNumber")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtBolNumber, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtBolNumber.Location = New System.Drawing.Point(173, 48)
        Me.txtBolNumber.MaxLength = 25
        Me.txtBolNumber.Name = "txtBolNumber"
        Me.CNetHelpProvider.SetShowHelp(Me.txtBolNumber, True)
        Me.txtBolNumber.Size = New System.Drawing.Size(248, 21)
        Me.txtBolNumber.TabIndex = 4
        Me.txtBolNumber.Tag = "BOLNUMBER"
        '
        'C1NContainers
        '
        Me.C1NContainers.BackColor = System.Drawing.Color.White
        Me.C1NContainers.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NContainers, "AR_Form_Detail.htm#Detail_C1NContainers")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NContainers, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NContainers.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NContainers.Location = New System.Drawing.Point(173, 181)
        Me.C1NContainers.Name = "C1NContainers"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NContainers, True)
        Me.C1NContainers.Size = New System.Drawing.Size(109, 19)
        Me.C1NContainers.TabIndex = 10
        Me.C1NContainers.Tag = "CONTAINERS"
        Me.C1NContainers.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NContainers.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label9, "AR_Form_Detail.htm#Detail_Label9")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label9, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label9.Location = New System.Drawing.Point(5, 313)
        Me.Label9.Name = "Label9"
        Me.CNetHelpProvider.SetShowHelp(Me.Label9, True)
        Me.Label9.Size = New System.Drawing.Size(167, 18)
        Me.Label9.TabIndex = 142
        Me.Label9.Text = "Amount:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NAmount
        '
        Me.C1NAmount.BackColor = System.Drawing.Color.White
        Me.C1NAmount.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NAmount.FormatType = CType(4, C1.Win.C1Input.FormatTypeEnum)
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NAmount, "AR_Form_Detail.htm#Detail_C1NAmount")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NAmount, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NAmount.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NAmount.Location = New System.Drawing.Point(173, 313)
        Me.C1NAmount.Name = "C1NAmount"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NAmount, True)
        Me.C1NAmount.Size = New System.Drawing.Size(161, 19)
        Me.C1NAmount.TabIndex = 14
        Me.C1NAmount.Tag = "AMOUNT"
        Me.C1NAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NAmount.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'ChkGstYn
        '
        Me.ChkGstYn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkGstYn, "AR_Form_Detail.htm#Detail_ChkGstYn")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkGstYn, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkGstYn.Location = New System.Drawing.Point(438, 24)
        Me.ChkGstYn.Name = "ChkGstYn"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkGstYn, True)
        Me.ChkGstYn.Size = New System.Drawing.Size(183, 19)
        Me.ChkGstYn.TabIndex = 1
        Me.ChkGstYn.Tag = "GSTYN"
        Me.ChkGstYn.Text = "GST Exempt"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label8, "AR_Form_Detail.htm#Detail_Label8")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label8, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label8.Location = New System.Drawing.Point(5, 48)
        Me.Label8.Name = "Label8"
        Me.CNetHelpProvider.SetShowHelp(Me.Label8, True)
        Me.Label8.Size = New System.Drawing.Size(167, 18)
        Me.Label8.TabIndex = 140
        Me.Label8.Text = "Container 1 #:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DBolDate
        '
        Me.C1DBolDate.AllowSpinLoop = False
        Me.C1DBolDate.BackColor = System.Drawing.Color.White
        Me.C1DBolDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DBolDate.Calendar.DayNameLength = 1
        Me.C1DBolDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DBolDate.EmptyAsNull = True
        Me.C1DBolDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DBolDate.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1DBolDate, "AR_Form_Detail.htm#Detail_C1DBolDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1DBolDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DBolDate.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1DBolDate.Location = New System.Drawing.Point(173, 101)
        Me.C1DBolDate.Name = "C1DBolDate"
        Me.CNetHelpProvider.SetShowHelp(Me.C1DBolDate, True)
        Me.C1DBolDate.Size = New System.Drawing.Size(142, 19)
        Me.C1DBolDate.TabIndex = 6
        Me.C1DBolDate.Tag = "BOLDATE"
        '
        'lblPhone
        '
        Me.lblPhone.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPhone, "AR_Form_Detail.htm#Detail_lblPhone")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPhone, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPhone.Location = New System.Drawing.Point(5, 181)
        Me.lblPhone.Name = "lblPhone"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPhone, True)
        Me.lblPhone.Size = New System.Drawing.Size(167, 18)
        Me.lblPhone.TabIndex = 131
        Me.lblPhone.Text = "# of Containers:"
        Me.lblPhone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCustRef
        '
        Me.txtCustRef.BackColor = System.Drawing.Color.White
        Me.txtCustRef.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCustRef.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustRef.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtCustRef, "AR_Form_Detail.htm#Detail_txtCustRef")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtCustRef, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCustRef.Location = New System.Drawing.Point(173, 149)
        Me.txtCustRef.MaxLength = 25
        Me.txtCustRef.Name = "txtCustRef"
        Me.CNetHelpProvider.SetShowHelp(Me.txtCustRef, True)
        Me.txtCustRef.Size = New System.Drawing.Size(248, 21)
        Me.txtCustRef.TabIndex = 9
        Me.txtCustRef.Tag = "CUSTREF"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label13, "AR_Form_Detail.htm#Detail_Label13")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label13, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label13.Location = New System.Drawing.Point(5, 149)
        Me.Label13.Name = "Label13"
        Me.CNetHelpProvider.SetShowHelp(Me.Label13, True)
        Me.Label13.Size = New System.Drawing.Size(167, 18)
        Me.Label13.TabIndex = 137
        Me.Label13.Text = "Customer Reference #:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDescription
        '
        Me.txtDescription.BackColor = System.Drawing.Color.White
        Me.txtDescription.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescription.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtDescription, "AR_Form_Detail.htm#Detail_txtDescription")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtDescription, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtDescription.Location = New System.Drawing.Point(173, 203)
        Me.txtDescription.MaxLength = 300
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.CNetHelpProvider.SetShowHelp(Me.txtDescription, True)
        Me.txtDescription.Size = New System.Drawing.Size(699, 58)
        Me.txtDescription.TabIndex = 11
        Me.txtDescription.Tag = "DESCRIPTION"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label12, "AR_Form_Detail.htm#Detail_Label12")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label12, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label12.Location = New System.Drawing.Point(5, 213)
        Me.Label12.Name = "Label12"
        Me.CNetHelpProvider.SetShowHelp(Me.Label12, True)
        Me.Label12.Size = New System.Drawing.Size(167, 18)
        Me.Label12.TabIndex = 136
        Me.Label12.Text = "Line Description:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSave
        '
        Me.btnSave.AccessibleDescription = ""
        Me.btnSave.AccessibleName = ""
        Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnSave, "AR_Form_Detail.htm#Detail_btnSave")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnSave, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(482, 436)
        Me.btnSave.Name = "btnSave"
        Me.CNetHelpProvider.SetShowHelp(Me.btnSave, True)
        Me.btnSave.Size = New System.Drawing.Size(85, 27)
        Me.btnSave.TabIndex = 21
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = ""
        Me.btnCancel.AccessibleName = ""
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnCancel, "AR_Form_Detail.htm#Detail_btnCancel")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnCancel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(618, 436)
        Me.btnCancel.Name = "btnCancel"
        Me.CNetHelpProvider.SetShowHelp(Me.btnCancel, True)
        Me.btnCancel.Size = New System.Drawing.Size(85, 27)
        Me.btnCancel.TabIndex = 22
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox1, "AR_Form_Detail.htm#Detail_GroupBox1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(173, 489)
        Me.GroupBox1.Name = "GroupBox1"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(161, 2)
        Me.GroupBox1.TabIndex = 135
        Me.GroupBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label2, "AR_Form_Detail.htm#Detail_Label2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(5, 101)
        Me.Label2.Name = "Label2"
        Me.CNetHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(167, 18)
        Me.Label2.TabIndex = 126
        Me.Label2.Text = "Billing Date:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label4, "AR_Form_Detail.htm#Detail_Label4")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label4, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label4.Location = New System.Drawing.Point(15, 283)
        Me.Label4.Name = "Label4"
        Me.CNetHelpProvider.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(157, 18)
        Me.Label4.TabIndex = 168
        Me.Label4.Text = "Invoice Detail Type:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1CInvType
        '
        Me.C1CInvType.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.C1CInvType.Caption = ""
        Me.C1CInvType.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.C1CInvType.ComboStyle = C1.Win.C1List.ComboStyleEnum.DropdownList
        Me.C1CInvType.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.C1CInvType.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.C1CInvType.EditorBackColor = System.Drawing.SystemColors.Window
        Me.C1CInvType.EditorFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1CInvType.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1CInvType, "AR_Form_Detail.htm#Detail_C1CInvType")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1CInvType, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1CInvType.Images.Add(CType(resources.GetObject("C1CInvType.Images"), System.Drawing.Image))
        Me.C1CInvType.Location = New System.Drawing.Point(173, 283)
        Me.C1CInvType.MatchEntryTimeout = CType(2000, Long)
        Me.C1CInvType.MaxDropDownItems = CType(5, Short)
        Me.C1CInvType.MaxLength = 32767
        Me.C1CInvType.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.C1CInvType.Name = "C1CInvType"
        Me.C1CInvType.PropBag = resources.GetString("C1CInvType.PropBag")
        Me.C1CInvType.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.C1CInvType.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.CNetHelpProvider.SetShowHelp(Me.C1CInvType, True)
        Me.C1CInvType.Size = New System.Drawing.Size(348, 21)
        Me.C1CInvType.TabIndex = 12
        '
        'C1DJobDate
        '
        Me.C1DJobDate.AllowSpinLoop = False
        Me.C1DJobDate.BackColor = System.Drawing.Color.White
        Me.C1DJobDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DJobDate.Calendar.DayNameLength = 1
        Me.C1DJobDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DJobDate.EmptyAsNull = True
        Me.C1DJobDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DJobDate.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1DJobDate, "AR_Form_Detail.htm#Detail_C1DJobDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1DJobDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DJobDate.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1DJobDate.Location = New System.Drawing.Point(537, 101)
        Me.C1DJobDate.Name = "C1DJobDate"
        Me.CNetHelpProvider.SetShowHelp(Me.C1DJobDate, True)
        Me.C1DJobDate.Size = New System.Drawing.Size(142, 19)
        Me.C1DJobDate.TabIndex = 7
        Me.C1DJobDate.Tag = "JOBDATE"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label5, "AR_Form_Detail.htm#Detail_Label5")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label5, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label5.Location = New System.Drawing.Point(369, 101)
        Me.Label5.Name = "Label5"
        Me.CNetHelpProvider.SetShowHelp(Me.Label5, True)
        Me.Label5.Size = New System.Drawing.Size(167, 18)
        Me.Label5.TabIndex = 170
        Me.Label5.Text = "Job Date:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Gainsboro
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label3.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkRed
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label3, "AR_Form_Detail.htm#Detail_Label3")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(501, 362)
        Me.Label3.Name = "Label3"
        Me.CNetHelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(191, 27)
        Me.Label3.TabIndex = 171
        Me.Label3.Text = "Invoice by Move"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.gbHorvRule, "AR_Form_Detail.htm#Detail_gbHorvRule")
        Me.CNetHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 267)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.CNetHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(940, 2)
        Me.gbHorvRule.TabIndex = 172
        Me.gbHorvRule.TabStop = False
        '
        'txtContainer2
        '
        Me.txtContainer2.BackColor = System.Drawing.Color.White
        Me.txtContainer2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtContainer2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtContainer2, "AR_Form_Detail.htm#Detail_txtContainer2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtContainer2, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtContainer2.Location = New System.Drawing.Point(173, 74)
        Me.txtContainer2.MaxLength = 25
        Me.txtContainer2.Name = "txtContainer2"
        Me.CNetHelpProvider.SetShowHelp(Me.txtContainer2, True)
        Me.txtContainer2.Size = New System.Drawing.Size(248, 21)
        Me.txtContainer2.TabIndex = 5
        Me.txtContainer2.Tag = "CONTAINER2"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label11, "AR_Form_Detail.htm#Detail_Label11")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label11, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label11.Location = New System.Drawing.Point(5, 74)
        Me.Label11.Name = "Label11"
        Me.CNetHelpProvider.SetShowHelp(Me.Label11, True)
        Me.Label11.Size = New System.Drawing.Size(167, 18)
        Me.Label11.TabIndex = 174
        Me.Label11.Text = "Container 2 #:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCurrency
        '
        Me.lblCurrency.BackColor = System.Drawing.Color.White
        Me.lblCurrency.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCurrency.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblCurrency, "AR_Form_Detail.htm#Detail_lblCurrency")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblCurrency, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCurrency.Location = New System.Drawing.Point(673, 283)
        Me.lblCurrency.Name = "lblCurrency"
        Me.CNetHelpProvider.SetShowHelp(Me.lblCurrency, True)
        Me.lblCurrency.Size = New System.Drawing.Size(48, 18)
        Me.lblCurrency.TabIndex = 13
        Me.lblCurrency.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblContPhone
        '
        Me.lblContPhone.BackColor = System.Drawing.Color.Transparent
        Me.lblContPhone.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblContPhone, "AR_Form_Detail.htm#Detail_lblContPhone")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblContPhone, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblContPhone.Location = New System.Drawing.Point(579, 283)
        Me.lblContPhone.Name = "lblContPhone"
        Me.CNetHelpProvider.SetShowHelp(Me.lblContPhone, True)
        Me.lblContPhone.Size = New System.Drawing.Size(93, 18)
        Me.lblContPhone.TabIndex = 175
        Me.lblContPhone.Text = "Currency:"
        Me.lblContPhone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "AR.chm"
        '
        'C1NOtherCharges
        '
        Me.C1NOtherCharges.BackColor = System.Drawing.Color.White
        Me.C1NOtherCharges.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NOtherCharges.FormatType = CType(4, C1.Win.C1Input.FormatTypeEnum)
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NOtherCharges, "AR_Form_Detail.htm#Detail_C1NAmount")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NOtherCharges, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NOtherCharges.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NOtherCharges.Location = New System.Drawing.Point(173, 338)
        Me.C1NOtherCharges.Name = "C1NOtherCharges"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NOtherCharges, True)
        Me.C1NOtherCharges.Size = New System.Drawing.Size(161, 19)
        Me.C1NOtherCharges.TabIndex = 15
        Me.C1NOtherCharges.Tag = "OTHERCHARGES"
        Me.C1NOtherCharges.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NOtherCharges.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label14, "AR_Form_Detail.htm#Detail_Label9")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label14, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label14.Location = New System.Drawing.Point(5, 338)
        Me.Label14.Name = "Label14"
        Me.CNetHelpProvider.SetShowHelp(Me.Label14, True)
        Me.Label14.Size = New System.Drawing.Size(167, 18)
        Me.Label14.TabIndex = 178
        Me.Label14.Text = "Other Charges:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NSubTot
        '
        Me.C1NSubTot.BackColor = System.Drawing.Color.White
        Me.C1NSubTot.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NSubTot.FormatType = CType(4, C1.Win.C1Input.FormatTypeEnum)
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NSubTot, "AR_Form_Detail.htm#Detail_C1NAmount")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NSubTot, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NSubTot.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NSubTot.Location = New System.Drawing.Point(173, 376)
        Me.C1NSubTot.Name = "C1NSubTot"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NSubTot, True)
        Me.C1NSubTot.Size = New System.Drawing.Size(161, 19)
        Me.C1NSubTot.TabIndex = 16
        Me.C1NSubTot.Tag = "SUBTOT"
        Me.C1NSubTot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NSubTot.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label15, "AR_Form_Detail.htm#Detail_Label9")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label15, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label15.Location = New System.Drawing.Point(5, 376)
        Me.Label15.Name = "Label15"
        Me.CNetHelpProvider.SetShowHelp(Me.Label15, True)
        Me.Label15.Size = New System.Drawing.Size(167, 18)
        Me.Label15.TabIndex = 180
        Me.Label15.Text = "Sub-Total:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox2, "AR_Form_Detail.htm#Detail_GroupBox1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox2, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox2.Location = New System.Drawing.Point(173, 368)
        Me.GroupBox2.Name = "GroupBox2"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox2, True)
        Me.GroupBox2.Size = New System.Drawing.Size(161, 2)
        Me.GroupBox2.TabIndex = 181
        Me.GroupBox2.TabStop = False
        '
        'ChkChgAppt
        '
        Me.ChkChgAppt.AutoSize = True
        Me.ChkChgAppt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkChgAppt, "")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkChgAppt, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkChgAppt.Location = New System.Drawing.Point(639, 50)
        Me.ChkChgAppt.Name = "ChkChgAppt"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkChgAppt, True)
        Me.ChkChgAppt.Size = New System.Drawing.Size(178, 19)
        Me.ChkChgAppt.TabIndex = 3
        Me.ChkChgAppt.Tag = "CHGAPPT"
        Me.ChkChgAppt.Text = "Port Reservation Fee Apply"
        Me.ChkChgAppt.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label16, "")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label16, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label16.Location = New System.Drawing.Point(5, 451)
        Me.Label16.Name = "Label16"
        Me.CNetHelpProvider.SetShowHelp(Me.Label16, True)
        Me.Label16.Size = New System.Drawing.Size(167, 18)
        Me.Label16.TabIndex = 183
        Me.Label16.Text = "Reservation Fee:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NApptCharge
        '
        Me.C1NApptCharge.BackColor = System.Drawing.Color.White
        Me.C1NApptCharge.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NApptCharge.FormatType = CType(4, C1.Win.C1Input.FormatTypeEnum)
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NApptCharge, "")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NApptCharge, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NApptCharge.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NApptCharge.Location = New System.Drawing.Point(173, 451)
        Me.C1NApptCharge.Name = "C1NApptCharge"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NApptCharge, True)
        Me.C1NApptCharge.Size = New System.Drawing.Size(130, 19)
        Me.C1NApptCharge.TabIndex = 19
        Me.C1NApptCharge.Tag = "APPTCHARGE"
        Me.C1NApptCharge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NApptCharge.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblChg
        '
        Me.lblChg.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblChg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblChg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblChg, "AR_Form_FrmInv.htm#FrmInv_lblInvDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblChg, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblChg.Location = New System.Drawing.Point(502, 180)
        Me.lblChg.Name = "lblChg"
        Me.CNetHelpProvider.SetShowHelp(Me.lblChg, True)
        Me.lblChg.Size = New System.Drawing.Size(370, 19)
        Me.lblChg.TabIndex = 412
        Me.lblChg.Text = "Updated by:"
        Me.lblChg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'C1SL
        '
        Me.C1SL.SetAutoResize(Me, True)
        '
        'Detail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(936, 536)
        Me.Controls.Add(Me.lblChg)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.C1NApptCharge)
        Me.Controls.Add(Me.ChkChgAppt)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.C1NSubTot)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.C1NOtherCharges)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.lblCurrency)
        Me.Controls.Add(Me.lblContPhone)
        Me.Controls.Add(Me.txtContainer2)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.C1DJobDate)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.C1CInvType)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtJobNo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ChkFuelSurCharge)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.txtBooking)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblInvoice)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtBolNumber)
        Me.Controls.Add(Me.C1NFSAMT)
        Me.Controls.Add(Me.ChkGstYn)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.C1DBolDate)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.txtCustRef)
        Me.Controls.Add(Me.C1NAmount)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.C1NTotal)
        Me.Controls.Add(Me.C1NContainers)
        Me.Controls.Add(Me.lblGst)
        Me.Controls.Add(Me.C1NGst)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me, "AR_Form_Detail.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Detail"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Invoice by Move Detail"
        CType(Me.C1NFSAMT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NGst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NContainers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DBolDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1CInvType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DJobDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NOtherCharges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NSubTot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NApptCharge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ChkGstYn As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents C1DBolDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents C1NContainers As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents txtCustRef As System.Windows.Forms.TextBox
    Friend WithEvents txtBolNumber As System.Windows.Forms.TextBox
    Friend WithEvents C1NAmount As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents C1NGst As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents lblGst As System.Windows.Forms.Label
    Friend WithEvents C1NTotal As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblInvoice As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtBooking As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents C1NFSAMT As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents ChkFuelSurCharge As System.Windows.Forms.CheckBox
    Friend WithEvents txtJobNo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents C1CInvType As C1.Win.C1List.C1Combo
    Friend WithEvents C1DJobDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents txtContainer2 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblCurrency As System.Windows.Forms.Label
    Friend WithEvents lblContPhone As System.Windows.Forms.Label
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents C1NOtherCharges As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents C1NSubTot As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkChgAppt As System.Windows.Forms.CheckBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents C1NApptCharge As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents lblChg As System.Windows.Forms.Label
End Class
