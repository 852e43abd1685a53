<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DCInvDet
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DCInvDet))
        Me.Label21 = New System.Windows.Forms.Label()
        Me.C1NFSAmtAdj = New C1.Win.C1Input.C1NumericEdit()
        Me.lblFsAmt = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.C1DTransDate = New C1.Win.C1Input.C1DateEdit()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.C1NOutStand = New C1.Win.C1Input.C1NumericEdit()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.C1NAdjAmt = New C1.Win.C1Input.C1NumericEdit()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.C1NTotAdj = New C1.Win.C1Input.C1NumericEdit()
        Me.lblGstAdj = New System.Windows.Forms.Label()
        Me.C1NGstAdj = New C1.Win.C1Input.C1NumericEdit()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.lblGstAmount = New System.Windows.Forms.Label()
        Me.lblCurrency = New System.Windows.Forms.Label()
        Me.lblFax = New System.Windows.Forms.Label()
        Me.lblCountry = New System.Windows.Forms.Label()
        Me.lblPostalCode = New System.Windows.Forms.Label()
        Me.lblSalesId = New System.Windows.Forms.Label()
        Me.lblRemarks = New System.Windows.Forms.Label()
        Me.lblPhone = New System.Windows.Forms.Label()
        Me.lblProvince = New System.Windows.Forms.Label()
        Me.lblCity = New System.Windows.Forms.Label()
        Me.lblAddr2 = New System.Windows.Forms.Label()
        Me.lblAddr1 = New System.Windows.Forms.Label()
        Me.lblCompany = New System.Windows.Forms.Label()
        Me.lblContact = New System.Windows.Forms.Label()
        Me.lblCust_Code = New System.Windows.Forms.Label()
        Me.lblGstText = New System.Windows.Forms.Label()
        Me.lblPosted = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblDueDate = New System.Windows.Forms.Label()
        Me.lblInvoice = New System.Windows.Forms.Label()
        Me.lblInvDate = New System.Windows.Forms.Label()
        Me.LblSalesMan = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ChkGstYn = New System.Windows.Forms.CheckBox()
        Me.lblFaxCap = New System.Windows.Forms.Label()
        Me.lblPhoneCap = New System.Windows.Forms.Label()
        Me.lblContPhone = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.SyraLioHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.lblApptCharge = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.C1NOtherChargesAdj = New C1.Win.C1Input.C1NumericEdit()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.C1NApptChargeAdj = New C1.Win.C1Input.C1NumericEdit()
        Me.lblOtherCharges = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        CType(Me.C1NFSAmtAdj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DTransDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NOutStand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NAdjAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NTotAdj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NGstAdj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NOtherChargesAdj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NApptChargeAdj, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label21, "AR_Form_DCInvDet.htm#DCInvDet_Label21")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label21, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label21.Location = New System.Drawing.Point(584, 456)
        Me.Label21.Name = "Label21"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label21, True)
        Me.Label21.Size = New System.Drawing.Size(133, 18)
        Me.Label21.TabIndex = 189
        Me.Label21.Text = "Fuel Surcharge Adj.:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NFSAmtAdj
        '
        Me.C1NFSAmtAdj.BackColor = System.Drawing.Color.White
        Me.C1NFSAmtAdj.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NFSAmtAdj.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1NFSAmtAdj, "AR_Form_DCInvDet.htm#DCInvDet_C1NFSAmtAdj")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1NFSAmtAdj, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NFSAmtAdj.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NFSAmtAdj.Location = New System.Drawing.Point(718, 456)
        Me.C1NFSAmtAdj.Name = "C1NFSAmtAdj"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1NFSAmtAdj, True)
        Me.C1NFSAmtAdj.Size = New System.Drawing.Size(132, 19)
        Me.C1NFSAmtAdj.TabIndex = 2
        Me.C1NFSAmtAdj.Tag = "FSAMT"
        Me.C1NFSAmtAdj.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblFsAmt
        '
        Me.lblFsAmt.BackColor = System.Drawing.Color.White
        Me.lblFsAmt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFsAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFsAmt.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblFsAmt, "AR_Form_DCInvDet.htm#DCInvDet_lblFsAmt")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblFsAmt, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblFsAmt.Location = New System.Drawing.Point(430, 372)
        Me.lblFsAmt.Name = "lblFsAmt"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblFsAmt, True)
        Me.lblFsAmt.Size = New System.Drawing.Size(117, 18)
        Me.lblFsAmt.TabIndex = 187
        Me.lblFsAmt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label20, "AR_Form_DCInvDet.htm#DCInvDet_Label20")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label20, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label20.Location = New System.Drawing.Point(304, 372)
        Me.Label20.Name = "Label20"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label20, True)
        Me.Label20.Size = New System.Drawing.Size(125, 18)
        Me.Label20.TabIndex = 186
        Me.Label20.Text = "Fuel Surcharge:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSave
        '
        Me.btnSave.AccessibleDescription = ""
        Me.btnSave.AccessibleName = ""
        Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnSave, "AR_Form_DCInvDet.htm#DCInvDet_btnSave")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnSave, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(307, 614)
        Me.btnSave.Name = "btnSave"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnSave, True)
        Me.btnSave.Size = New System.Drawing.Size(85, 27)
        Me.btnSave.TabIndex = 8
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = ""
        Me.btnCancel.AccessibleName = ""
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnCancel, "AR_Form_DCInvDet.htm#DCInvDet_btnCancel")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnCancel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(486, 614)
        Me.btnCancel.Name = "btnCancel"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnCancel, True)
        Me.btnCancel.Size = New System.Drawing.Size(85, 27)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label19, "AR_Form_DCInvDet.htm#DCInvDet_Label19")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label19, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label19.Location = New System.Drawing.Point(40, 524)
        Me.Label19.Name = "Label19"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label19, True)
        Me.Label19.Size = New System.Drawing.Size(120, 18)
        Me.Label19.TabIndex = 185
        Me.Label19.Text = "Transaction Date:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DTransDate
        '
        Me.C1DTransDate.AllowSpinLoop = False
        Me.C1DTransDate.BackColor = System.Drawing.Color.White
        Me.C1DTransDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DTransDate.Calendar.DayNameLength = 1
        Me.C1DTransDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DTransDate.EmptyAsNull = True
        Me.C1DTransDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DTransDate.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1DTransDate, "AR_Form_DCInvDet.htm#DCInvDet_C1DTransDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1DTransDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DTransDate.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1DTransDate.Location = New System.Drawing.Point(161, 524)
        Me.C1DTransDate.Name = "C1DTransDate"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1DTransDate, True)
        Me.C1DTransDate.Size = New System.Drawing.Size(143, 19)
        Me.C1DTransDate.TabIndex = 6
        Me.C1DTransDate.Tag = "BOLDATE"
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label18, "AR_Form_DCInvDet.htm#DCInvDet_Label18")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label18, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label18.Location = New System.Drawing.Point(498, 345)
        Me.Label18.Name = "Label18"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label18, True)
        Me.Label18.Size = New System.Drawing.Size(183, 18)
        Me.Label18.TabIndex = 183
        Me.Label18.Text = "Total Outstanding on Invoice:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NOutStand
        '
        Me.C1NOutStand.BackColor = System.Drawing.Color.White
        Me.C1NOutStand.Enabled = False
        Me.C1NOutStand.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NOutStand.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1NOutStand, "AR_Form_DCInvDet.htm#DCInvDet_C1NOutStand")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1NOutStand, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NOutStand.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NOutStand.Location = New System.Drawing.Point(682, 345)
        Me.C1NOutStand.Name = "C1NOutStand"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1NOutStand, True)
        Me.C1NOutStand.Size = New System.Drawing.Size(155, 19)
        Me.C1NOutStand.TabIndex = 182
        Me.C1NOutStand.Tag = Nothing
        Me.C1NOutStand.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label17, "AR_Form_DCInvDet.htm#DCInvDet_Label17")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label17, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label17.Location = New System.Drawing.Point(38, 565)
        Me.Label17.Name = "Label17"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label17, True)
        Me.Label17.Size = New System.Drawing.Size(122, 18)
        Me.Label17.TabIndex = 181
        Me.Label17.Text = "Transaction Notes:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NAdjAmt
        '
        Me.C1NAdjAmt.BackColor = System.Drawing.Color.White
        Me.C1NAdjAmt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NAdjAmt.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1NAdjAmt, "AR_Form_DCInvDet.htm#DCInvDet_C1NAdjAmt")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1NAdjAmt, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NAdjAmt.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NAdjAmt.Location = New System.Drawing.Point(161, 456)
        Me.C1NAdjAmt.Name = "C1NAdjAmt"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1NAdjAmt, True)
        Me.C1NAdjAmt.Size = New System.Drawing.Size(152, 19)
        Me.C1NAdjAmt.TabIndex = 0
        Me.C1NAdjAmt.Tag = Nothing
        Me.C1NAdjAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNotes
        '
        Me.txtNotes.BackColor = System.Drawing.Color.White
        Me.txtNotes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtNotes, "AR_Form_DCInvDet.htm#DCInvDet_txtNotes")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtNotes, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtNotes.Location = New System.Drawing.Point(161, 549)
        Me.txtNotes.MaxLength = 200
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtNotes, True)
        Me.txtNotes.Size = New System.Drawing.Size(692, 48)
        Me.txtNotes.TabIndex = 7
        Me.txtNotes.Tag = ""
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label11, "AR_Form_DCInvDet.htm#DCInvDet_Label11")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label11, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label11.Location = New System.Drawing.Point(607, 506)
        Me.Label11.Name = "Label11"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label11, True)
        Me.Label11.Size = New System.Drawing.Size(110, 18)
        Me.Label11.TabIndex = 180
        Me.Label11.Text = "Total Adjustment:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NTotAdj
        '
        Me.C1NTotAdj.BackColor = System.Drawing.Color.White
        Me.C1NTotAdj.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NTotAdj.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1NTotAdj, "AR_Form_DCInvDet.htm#DCInvDet_C1NTotAdj")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1NTotAdj, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NTotAdj.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NTotAdj.Location = New System.Drawing.Point(718, 506)
        Me.C1NTotAdj.Name = "C1NTotAdj"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1NTotAdj, True)
        Me.C1NTotAdj.Size = New System.Drawing.Size(147, 19)
        Me.C1NTotAdj.TabIndex = 5
        Me.C1NTotAdj.Tag = Nothing
        Me.C1NTotAdj.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblGstAdj
        '
        Me.lblGstAdj.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblGstAdj, "AR_Form_DCInvDet.htm#DCInvDet_lblGstAdj")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblGstAdj, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblGstAdj.Location = New System.Drawing.Point(326, 456)
        Me.lblGstAdj.Name = "lblGstAdj"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblGstAdj, True)
        Me.lblGstAdj.Size = New System.Drawing.Size(113, 18)
        Me.lblGstAdj.TabIndex = 179
        Me.lblGstAdj.Text = "GST Adjustment:"
        Me.lblGstAdj.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NGstAdj
        '
        Me.C1NGstAdj.BackColor = System.Drawing.Color.White
        Me.C1NGstAdj.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NGstAdj.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1NGstAdj, "AR_Form_DCInvDet.htm#DCInvDet_C1NGstAdj")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1NGstAdj, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NGstAdj.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NGstAdj.Location = New System.Drawing.Point(440, 456)
        Me.C1NGstAdj.Name = "C1NGstAdj"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1NGstAdj, True)
        Me.C1NGstAdj.Size = New System.Drawing.Size(131, 19)
        Me.C1NGstAdj.TabIndex = 1
        Me.C1NGstAdj.Tag = Nothing
        Me.C1NGstAdj.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label15, "AR_Form_DCInvDet.htm#DCInvDet_Label15")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label15, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label15.Location = New System.Drawing.Point(15, 456)
        Me.Label15.Name = "Label15"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label15, True)
        Me.Label15.Size = New System.Drawing.Size(145, 18)
        Me.Label15.TabIndex = 178
        Me.Label15.Text = "Amount of Adjustment:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox3, "AR_Form_DCInvDet.htm#DCInvDet_GroupBox3")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox3, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox3.Location = New System.Drawing.Point(0, 436)
        Me.GroupBox3.Name = "GroupBox3"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox3, True)
        Me.GroupBox3.Size = New System.Drawing.Size(874, 2)
        Me.GroupBox3.TabIndex = 172
        Me.GroupBox3.TabStop = False
        '
        'lblTotal
        '
        Me.lblTotal.BackColor = System.Drawing.Color.FromArgb(192, 255, 255)
        Me.lblTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotal.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblTotal, "AR_Form_DCInvDet.htm#DCInvDet_lblTotal")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblTotal, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblTotal.Location = New System.Drawing.Point(682, 400)
        Me.lblTotal.Name = "lblTotal"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblTotal, True)
        Me.lblTotal.Size = New System.Drawing.Size(126, 18)
        Me.lblTotal.TabIndex = 171
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGstAmount
        '
        Me.lblGstAmount.BackColor = System.Drawing.Color.White
        Me.lblGstAmount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGstAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGstAmount.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblGstAmount, "AR_Form_DCInvDet.htm#DCInvDet_lblGstAmount")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblGstAmount, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblGstAmount.Location = New System.Drawing.Point(161, 372)
        Me.lblGstAmount.Name = "lblGstAmount"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblGstAmount, True)
        Me.lblGstAmount.Size = New System.Drawing.Size(104, 18)
        Me.lblGstAmount.TabIndex = 170
        Me.lblGstAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCurrency
        '
        Me.lblCurrency.BackColor = System.Drawing.Color.White
        Me.lblCurrency.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCurrency.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblCurrency, "AR_Form_DCInvDet.htm#DCInvDet_lblCurrency")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblCurrency, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCurrency.Location = New System.Drawing.Point(430, 345)
        Me.lblCurrency.Name = "lblCurrency"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblCurrency, True)
        Me.lblCurrency.Size = New System.Drawing.Size(48, 18)
        Me.lblCurrency.TabIndex = 169
        Me.lblCurrency.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFax
        '
        Me.lblFax.BackColor = System.Drawing.Color.White
        Me.lblFax.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFax.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblFax, "AR_Form_DCInvDet.htm#DCInvDet_lblFax")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblFax, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblFax.Location = New System.Drawing.Point(576, 223)
        Me.lblFax.Name = "lblFax"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblFax, True)
        Me.lblFax.Size = New System.Drawing.Size(149, 18)
        Me.lblFax.TabIndex = 168
        Me.lblFax.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCountry
        '
        Me.lblCountry.BackColor = System.Drawing.Color.White
        Me.lblCountry.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCountry.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblCountry, "AR_Form_DCInvDet.htm#DCInvDet_lblCountry")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblCountry, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCountry.Location = New System.Drawing.Point(576, 200)
        Me.lblCountry.Name = "lblCountry"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblCountry, True)
        Me.lblCountry.Size = New System.Drawing.Size(215, 18)
        Me.lblCountry.TabIndex = 167
        Me.lblCountry.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPostalCode
        '
        Me.lblPostalCode.BackColor = System.Drawing.Color.White
        Me.lblPostalCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPostalCode.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblPostalCode, "AR_Form_DCInvDet.htm#DCInvDet_lblPostalCode")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblPostalCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPostalCode.Location = New System.Drawing.Point(576, 176)
        Me.lblPostalCode.Name = "lblPostalCode"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblPostalCode, True)
        Me.lblPostalCode.Size = New System.Drawing.Size(133, 18)
        Me.lblPostalCode.TabIndex = 166
        Me.lblPostalCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSalesId
        '
        Me.lblSalesId.BackColor = System.Drawing.Color.White
        Me.lblSalesId.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSalesId.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblSalesId, "AR_Form_DCInvDet.htm#DCInvDet_lblSalesId")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblSalesId, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblSalesId.Location = New System.Drawing.Point(161, 305)
        Me.lblSalesId.Name = "lblSalesId"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblSalesId, True)
        Me.lblSalesId.Size = New System.Drawing.Size(199, 18)
        Me.lblSalesId.TabIndex = 165
        Me.lblSalesId.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRemarks
        '
        Me.lblRemarks.BackColor = System.Drawing.Color.White
        Me.lblRemarks.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRemarks.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblRemarks, "AR_Form_DCInvDet.htm#DCInvDet_lblRemarks")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblRemarks, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblRemarks.Location = New System.Drawing.Point(161, 249)
        Me.lblRemarks.Name = "lblRemarks"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblRemarks, True)
        Me.lblRemarks.Size = New System.Drawing.Size(682, 48)
        Me.lblRemarks.TabIndex = 164
        Me.lblRemarks.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRemarks.UseMnemonic = False
        '
        'lblPhone
        '
        Me.lblPhone.BackColor = System.Drawing.Color.White
        Me.lblPhone.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPhone.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblPhone, "AR_Form_DCInvDet.htm#DCInvDet_lblPhone")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblPhone, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPhone.Location = New System.Drawing.Point(161, 223)
        Me.lblPhone.Name = "lblPhone"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblPhone, True)
        Me.lblPhone.Size = New System.Drawing.Size(148, 18)
        Me.lblPhone.TabIndex = 163
        Me.lblPhone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblProvince
        '
        Me.lblProvince.BackColor = System.Drawing.Color.White
        Me.lblProvince.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblProvince.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblProvince, "AR_Form_DCInvDet.htm#DCInvDet_lblProvince")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblProvince, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblProvince.Location = New System.Drawing.Point(161, 200)
        Me.lblProvince.Name = "lblProvince"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblProvince, True)
        Me.lblProvince.Size = New System.Drawing.Size(45, 18)
        Me.lblProvince.TabIndex = 162
        Me.lblProvince.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCity
        '
        Me.lblCity.BackColor = System.Drawing.Color.White
        Me.lblCity.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCity.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblCity, "AR_Form_DCInvDet.htm#DCInvDet_lblCity")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblCity, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCity.Location = New System.Drawing.Point(161, 176)
        Me.lblCity.Name = "lblCity"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblCity, True)
        Me.lblCity.Size = New System.Drawing.Size(230, 18)
        Me.lblCity.TabIndex = 161
        Me.lblCity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAddr2
        '
        Me.lblAddr2.BackColor = System.Drawing.Color.White
        Me.lblAddr2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAddr2.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblAddr2, "AR_Form_DCInvDet.htm#DCInvDet_lblAddr2")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblAddr2, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblAddr2.Location = New System.Drawing.Point(161, 150)
        Me.lblAddr2.Name = "lblAddr2"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblAddr2, True)
        Me.lblAddr2.Size = New System.Drawing.Size(371, 18)
        Me.lblAddr2.TabIndex = 160
        Me.lblAddr2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAddr1
        '
        Me.lblAddr1.BackColor = System.Drawing.Color.White
        Me.lblAddr1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAddr1.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblAddr1, "AR_Form_DCInvDet.htm#DCInvDet_lblAddr1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblAddr1, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblAddr1.Location = New System.Drawing.Point(161, 126)
        Me.lblAddr1.Name = "lblAddr1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblAddr1, True)
        Me.lblAddr1.Size = New System.Drawing.Size(371, 18)
        Me.lblAddr1.TabIndex = 159
        Me.lblAddr1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCompany
        '
        Me.lblCompany.BackColor = System.Drawing.Color.White
        Me.lblCompany.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCompany.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblCompany, "AR_Form_DCInvDet.htm#DCInvDet_lblCompany")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblCompany, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCompany.Location = New System.Drawing.Point(161, 103)
        Me.lblCompany.Name = "lblCompany"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblCompany, True)
        Me.lblCompany.Size = New System.Drawing.Size(426, 18)
        Me.lblCompany.TabIndex = 158
        Me.lblCompany.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblContact
        '
        Me.lblContact.BackColor = System.Drawing.Color.White
        Me.lblContact.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblContact.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblContact, "AR_Form_DCInvDet.htm#DCInvDet_lblContact")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblContact, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblContact.Location = New System.Drawing.Point(502, 78)
        Me.lblContact.Name = "lblContact"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblContact, True)
        Me.lblContact.Size = New System.Drawing.Size(297, 18)
        Me.lblContact.TabIndex = 157
        Me.lblContact.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCust_Code
        '
        Me.lblCust_Code.BackColor = System.Drawing.Color.White
        Me.lblCust_Code.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCust_Code.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblCust_Code, "AR_Form_DCInvDet.htm#DCInvDet_lblCust_Code")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblCust_Code, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCust_Code.Location = New System.Drawing.Point(161, 78)
        Me.lblCust_Code.Name = "lblCust_Code"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblCust_Code, True)
        Me.lblCust_Code.Size = New System.Drawing.Size(206, 18)
        Me.lblCust_Code.TabIndex = 156
        Me.lblCust_Code.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblGstText
        '
        Me.lblGstText.BackColor = System.Drawing.Color.Transparent
        Me.lblGstText.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblGstText, "AR_Form_DCInvDet.htm#DCInvDet_lblGstText")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblGstText, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblGstText.Location = New System.Drawing.Point(5, 372)
        Me.lblGstText.Name = "lblGstText"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblGstText, True)
        Me.lblGstText.Size = New System.Drawing.Size(155, 18)
        Me.lblGstText.TabIndex = 155
        Me.lblGstText.Text = "GST:"
        Me.lblGstText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPosted
        '
        Me.lblPosted.BackColor = System.Drawing.Color.LightGray
        Me.lblPosted.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPosted.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPosted.ForeColor = System.Drawing.Color.Red
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblPosted, "AR_Form_DCInvDet.htm#DCInvDet_lblPosted")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblPosted, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPosted.Location = New System.Drawing.Point(628, 142)
        Me.lblPosted.Name = "lblPosted"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblPosted, True)
        Me.lblPosted.Size = New System.Drawing.Size(134, 20)
        Me.lblPosted.TabIndex = 152
        Me.lblPosted.Text = "Posted"
        Me.lblPosted.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox2, "AR_Form_DCInvDet.htm#DCInvDet_GroupBox2")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox2, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 332)
        Me.GroupBox2.Name = "GroupBox2"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox2, True)
        Me.GroupBox2.Size = New System.Drawing.Size(874, 2)
        Me.GroupBox2.TabIndex = 151
        Me.GroupBox2.TabStop = False
        '
        'lblDueDate
        '
        Me.lblDueDate.BackColor = System.Drawing.Color.FromArgb(0, 192, 192)
        Me.lblDueDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDueDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDueDate.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblDueDate, "AR_Form_DCInvDet.htm#DCInvDet_lblDueDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblDueDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblDueDate.Location = New System.Drawing.Point(628, 9)
        Me.lblDueDate.Name = "lblDueDate"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblDueDate, True)
        Me.lblDueDate.Size = New System.Drawing.Size(222, 19)
        Me.lblDueDate.TabIndex = 150
        Me.lblDueDate.Text = "Due Date:"
        Me.lblDueDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblInvoice
        '
        Me.lblInvoice.BackColor = System.Drawing.Color.LightGray
        Me.lblInvoice.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInvoice.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblInvoice.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvoice.ForeColor = System.Drawing.Color.Red
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblInvoice, "AR_Form_DCInvDet.htm#DCInvDet_lblInvoice")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblInvoice, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblInvoice.Location = New System.Drawing.Point(353, 9)
        Me.lblInvoice.Name = "lblInvoice"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblInvoice, True)
        Me.lblInvoice.Size = New System.Drawing.Size(149, 23)
        Me.lblInvoice.TabIndex = 149
        Me.lblInvoice.Text = "Invoice Number"
        Me.lblInvoice.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblInvDate
        '
        Me.lblInvDate.BackColor = System.Drawing.Color.FromArgb(0, 192, 192)
        Me.lblInvDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInvDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvDate.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblInvDate, "AR_Form_DCInvDet.htm#DCInvDet_lblInvDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblInvDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblInvDate.Location = New System.Drawing.Point(12, 9)
        Me.lblInvDate.Name = "lblInvDate"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblInvDate, True)
        Me.lblInvDate.Size = New System.Drawing.Size(223, 19)
        Me.lblInvDate.TabIndex = 148
        Me.lblInvDate.Text = "Invoice Date:"
        Me.lblInvDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblSalesMan
        '
        Me.LblSalesMan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblSalesMan.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.LblSalesMan, "AR_Form_DCInvDet.htm#DCInvDet_LblSalesMan")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.LblSalesMan, System.Windows.Forms.HelpNavigator.Topic)
        Me.LblSalesMan.Location = New System.Drawing.Point(368, 305)
        Me.LblSalesMan.Name = "LblSalesMan"
        Me.SyraLioHelpProvider.SetShowHelp(Me.LblSalesMan, True)
        Me.LblSalesMan.Size = New System.Drawing.Size(337, 18)
        Me.LblSalesMan.TabIndex = 147
        Me.LblSalesMan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblSalesMan.UseMnemonic = False
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label16, "AR_Form_DCInvDet.htm#DCInvDet_Label16")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label16, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label16.Location = New System.Drawing.Point(5, 305)
        Me.Label16.Name = "Label16"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label16, True)
        Me.Label16.Size = New System.Drawing.Size(155, 18)
        Me.Label16.TabIndex = 145
        Me.Label16.Text = "Salesman ID:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label9, "AR_Form_DCInvDet.htm#DCInvDet_Label9")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label9, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label9.Location = New System.Drawing.Point(574, 400)
        Me.Label9.Name = "Label9"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label9, True)
        Me.Label9.Size = New System.Drawing.Size(107, 18)
        Me.Label9.TabIndex = 142
        Me.Label9.Text = "Invoice Total:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ChkGstYn
        '
        Me.ChkGstYn.BackColor = System.Drawing.Color.Transparent
        Me.ChkGstYn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkGstYn, "AR_Form_DCInvDet.htm#DCInvDet_ChkGstYn")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkGstYn, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkGstYn.Location = New System.Drawing.Point(161, 345)
        Me.ChkGstYn.Name = "ChkGstYn"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkGstYn, True)
        Me.ChkGstYn.Size = New System.Drawing.Size(118, 18)
        Me.ChkGstYn.TabIndex = 12
        Me.ChkGstYn.Tag = "GSTYN"
        Me.ChkGstYn.Text = "GST Exempt"
        Me.ChkGstYn.UseVisualStyleBackColor = False
        '
        'lblFaxCap
        '
        Me.lblFaxCap.BackColor = System.Drawing.Color.Transparent
        Me.lblFaxCap.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblFaxCap, "AR_Form_DCInvDet.htm#DCInvDet_lblFaxCap")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblFaxCap, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblFaxCap.Location = New System.Drawing.Point(420, 223)
        Me.lblFaxCap.Name = "lblFaxCap"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblFaxCap, True)
        Me.lblFaxCap.Size = New System.Drawing.Size(155, 18)
        Me.lblFaxCap.TabIndex = 132
        Me.lblFaxCap.Text = "FAX:"
        Me.lblFaxCap.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPhoneCap
        '
        Me.lblPhoneCap.BackColor = System.Drawing.Color.Transparent
        Me.lblPhoneCap.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblPhoneCap, "AR_Form_DCInvDet.htm#DCInvDet_lblPhoneCap")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblPhoneCap, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPhoneCap.Location = New System.Drawing.Point(5, 223)
        Me.lblPhoneCap.Name = "lblPhoneCap"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblPhoneCap, True)
        Me.lblPhoneCap.Size = New System.Drawing.Size(155, 18)
        Me.lblPhoneCap.TabIndex = 131
        Me.lblPhoneCap.Text = "Telephone #:"
        Me.lblPhoneCap.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblContPhone
        '
        Me.lblContPhone.BackColor = System.Drawing.Color.Transparent
        Me.lblContPhone.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblContPhone, "AR_Form_DCInvDet.htm#DCInvDet_lblContPhone")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblContPhone, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblContPhone.Location = New System.Drawing.Point(336, 345)
        Me.lblContPhone.Name = "lblContPhone"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblContPhone, True)
        Me.lblContPhone.Size = New System.Drawing.Size(93, 18)
        Me.lblContPhone.TabIndex = 138
        Me.lblContPhone.Text = "Currency:"
        Me.lblContPhone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label13, "AR_Form_DCInvDet.htm#DCInvDet_Label13")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label13, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label13.Location = New System.Drawing.Point(420, 200)
        Me.Label13.Name = "Label13"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label13, True)
        Me.Label13.Size = New System.Drawing.Size(155, 18)
        Me.Label13.TabIndex = 137
        Me.Label13.Text = "Country:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label12, "AR_Form_DCInvDet.htm#DCInvDet_Label12")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label12, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label12.Location = New System.Drawing.Point(5, 257)
        Me.Label12.Name = "Label12"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label12, True)
        Me.Label12.Size = New System.Drawing.Size(155, 31)
        Me.Label12.TabIndex = 136
        Me.Label12.Text = "Remarks:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox1, "AR_Form_DCInvDet.htm#DCInvDet_GroupBox1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 38)
        Me.GroupBox1.Name = "GroupBox1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(874, 2)
        Me.GroupBox1.TabIndex = 135
        Me.GroupBox1.TabStop = False
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label10, "AR_Form_DCInvDet.htm#DCInvDet_Label10")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label10, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label10.Location = New System.Drawing.Point(406, 78)
        Me.Label10.Name = "Label10"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label10, True)
        Me.Label10.Size = New System.Drawing.Size(95, 18)
        Me.Label10.TabIndex = 133
        Me.Label10.Text = "Contact:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label7, "AR_Form_DCInvDet.htm#DCInvDet_Label7")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label7, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label7.Location = New System.Drawing.Point(420, 176)
        Me.Label7.Name = "Label7"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label7, True)
        Me.Label7.Size = New System.Drawing.Size(155, 18)
        Me.Label7.TabIndex = 124
        Me.Label7.Text = "Postal /Zip Code:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label6, "AR_Form_DCInvDet.htm#DCInvDet_Label6")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label6, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label6.Location = New System.Drawing.Point(5, 200)
        Me.Label6.Name = "Label6"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label6, True)
        Me.Label6.Size = New System.Drawing.Size(155, 18)
        Me.Label6.TabIndex = 130
        Me.Label6.Text = "Province / State:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label5, "AR_Form_DCInvDet.htm#DCInvDet_Label5")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label5, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label5.Location = New System.Drawing.Point(5, 176)
        Me.Label5.Name = "Label5"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label5, True)
        Me.Label5.Size = New System.Drawing.Size(155, 18)
        Me.Label5.TabIndex = 129
        Me.Label5.Text = "City:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label4, "AR_Form_DCInvDet.htm#DCInvDet_Label4")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label4, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label4.Location = New System.Drawing.Point(5, 150)
        Me.Label4.Name = "Label4"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(155, 18)
        Me.Label4.TabIndex = 128
        Me.Label4.Text = "Address Line 2:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label3, "AR_Form_DCInvDet.htm#DCInvDet_Label3")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(5, 126)
        Me.Label3.Name = "Label3"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(155, 18)
        Me.Label3.TabIndex = 127
        Me.Label3.Text = "Address Line 1:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label2, "AR_Form_DCInvDet.htm#DCInvDet_Label2")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(5, 103)
        Me.Label2.Name = "Label2"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(155, 18)
        Me.Label2.TabIndex = 126
        Me.Label2.Text = "Customer Name:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label1, "AR_Form_DCInvDet.htm#DCInvDet_Label1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(5, 78)
        Me.Label1.Name = "Label1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(155, 18)
        Me.Label1.TabIndex = 125
        Me.Label1.Text = "Customer Code:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SyraLioHelpProvider
        '
        Me.SyraLioHelpProvider.HelpNamespace = "AR.chm"
        '
        'lblApptCharge
        '
        Me.lblApptCharge.BackColor = System.Drawing.Color.White
        Me.lblApptCharge.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblApptCharge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApptCharge.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblApptCharge, "")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblApptCharge, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblApptCharge.Location = New System.Drawing.Point(682, 372)
        Me.lblApptCharge.Name = "lblApptCharge"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblApptCharge, True)
        Me.lblApptCharge.Size = New System.Drawing.Size(117, 18)
        Me.lblApptCharge.TabIndex = 191
        Me.lblApptCharge.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label14, "")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label14, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label14.Location = New System.Drawing.Point(556, 372)
        Me.Label14.Name = "Label14"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label14, True)
        Me.Label14.Size = New System.Drawing.Size(125, 18)
        Me.Label14.TabIndex = 190
        Me.Label14.Text = "Reservation Fee:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NOtherChargesAdj
        '
        Me.C1NOtherChargesAdj.BackColor = System.Drawing.Color.White
        Me.C1NOtherChargesAdj.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NOtherChargesAdj.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1NOtherChargesAdj, "AR_Form_Detail.htm#Detail_C1NAmount")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1NOtherChargesAdj, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NOtherChargesAdj.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NOtherChargesAdj.Location = New System.Drawing.Point(440, 480)
        Me.C1NOtherChargesAdj.Name = "C1NOtherChargesAdj"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1NOtherChargesAdj, True)
        Me.C1NOtherChargesAdj.Size = New System.Drawing.Size(131, 19)
        Me.C1NOtherChargesAdj.TabIndex = 3
        Me.C1NOtherChargesAdj.Tag = "OTHERCHARGES"
        Me.C1NOtherChargesAdj.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NOtherChargesAdj.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label8, "")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label8, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label8.Location = New System.Drawing.Point(272, 481)
        Me.Label8.Name = "Label8"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label8, True)
        Me.Label8.Size = New System.Drawing.Size(167, 18)
        Me.Label8.TabIndex = 193
        Me.Label8.Text = "Other Charges Adj.:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label22, "")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label22, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label22.Location = New System.Drawing.Point(588, 481)
        Me.Label22.Name = "Label22"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label22, True)
        Me.Label22.Size = New System.Drawing.Size(129, 18)
        Me.Label22.TabIndex = 195
        Me.Label22.Text = "Reservation Fee Adj.:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NApptChargeAdj
        '
        Me.C1NApptChargeAdj.BackColor = System.Drawing.Color.White
        Me.C1NApptChargeAdj.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NApptChargeAdj.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1NApptChargeAdj, "")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1NApptChargeAdj, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NApptChargeAdj.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NApptChargeAdj.Location = New System.Drawing.Point(718, 481)
        Me.C1NApptChargeAdj.Name = "C1NApptChargeAdj"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1NApptChargeAdj, True)
        Me.C1NApptChargeAdj.Size = New System.Drawing.Size(130, 19)
        Me.C1NApptChargeAdj.TabIndex = 4
        Me.C1NApptChargeAdj.Tag = "APPTCHARGE"
        Me.C1NApptChargeAdj.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NApptChargeAdj.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblOtherCharges
        '
        Me.lblOtherCharges.BackColor = System.Drawing.Color.White
        Me.lblOtherCharges.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOtherCharges.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOtherCharges.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblOtherCharges, "AR_Form_DCInvDet.htm#DCInvDet_lblFsAmt")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblOtherCharges, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblOtherCharges.Location = New System.Drawing.Point(430, 400)
        Me.lblOtherCharges.Name = "lblOtherCharges"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblOtherCharges, True)
        Me.lblOtherCharges.Size = New System.Drawing.Size(117, 18)
        Me.lblOtherCharges.TabIndex = 197
        Me.lblOtherCharges.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label24, "AR_Form_DCInvDet.htm#DCInvDet_Label20")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label24, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label24.Location = New System.Drawing.Point(304, 400)
        Me.Label24.Name = "Label24"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label24, True)
        Me.Label24.Size = New System.Drawing.Size(125, 18)
        Me.Label24.TabIndex = 196
        Me.Label24.Text = "Other Charges:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox4, "AR_Form_DCInvDet.htm#DCInvDet_GroupBox3")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox4, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox4.Location = New System.Drawing.Point(0, 606)
        Me.GroupBox4.Name = "GroupBox4"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox4, True)
        Me.GroupBox4.Size = New System.Drawing.Size(874, 2)
        Me.GroupBox4.TabIndex = 198
        Me.GroupBox4.TabStop = False
        '
        'DCInvDet
        '
        Me.C1SL.SetAutoResize(Me, True)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(872, 652)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.lblOtherCharges)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.C1NApptChargeAdj)
        Me.Controls.Add(Me.C1NOtherChargesAdj)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblApptCharge)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.lblDueDate)
        Me.Controls.Add(Me.lblInvoice)
        Me.Controls.Add(Me.lblAddr2)
        Me.Controls.Add(Me.lblInvDate)
        Me.Controls.Add(Me.lblFax)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblAddr1)
        Me.Controls.Add(Me.lblFsAmt)
        Me.Controls.Add(Me.lblCompany)
        Me.Controls.Add(Me.lblCountry)
        Me.Controls.Add(Me.lblContact)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.lblCust_Code)
        Me.Controls.Add(Me.lblPosted)
        Me.Controls.Add(Me.lblPostalCode)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.lblSalesId)
        Me.Controls.Add(Me.lblProvince)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblRemarks)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.C1NFSAmtAdj)
        Me.Controls.Add(Me.C1NOutStand)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.lblGstAmount)
        Me.Controls.Add(Me.lblCurrency)
        Me.Controls.Add(Me.lblFaxCap)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.lblPhoneCap)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.C1DTransDate)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.LblSalesMan)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.C1NAdjAmt)
        Me.Controls.Add(Me.C1NGstAdj)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.lblGstAdj)
        Me.Controls.Add(Me.C1NTotAdj)
        Me.Controls.Add(Me.lblContPhone)
        Me.Controls.Add(Me.ChkGstYn)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblGstText)
        Me.Controls.Add(Me.GroupBox2)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me, "AR_Form_DCInvDet.htm")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "DCInvDet"
        Me.SyraLioHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Debit / Credit Note Detail"
        CType(Me.C1NFSAmtAdj, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DTransDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NOutStand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NAdjAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NTotAdj, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NGstAdj, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NOtherChargesAdj, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NApptChargeAdj, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents lblGstAmount As System.Windows.Forms.Label
    Friend WithEvents lblCurrency As System.Windows.Forms.Label
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents lblCountry As System.Windows.Forms.Label
    Friend WithEvents lblPostalCode As System.Windows.Forms.Label
    Friend WithEvents lblSalesId As System.Windows.Forms.Label
    Friend WithEvents lblRemarks As System.Windows.Forms.Label
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents lblProvince As System.Windows.Forms.Label
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents lblAddr2 As System.Windows.Forms.Label
    Friend WithEvents lblAddr1 As System.Windows.Forms.Label
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents lblContact As System.Windows.Forms.Label
    Friend WithEvents lblCust_Code As System.Windows.Forms.Label
    Friend WithEvents lblGstText As System.Windows.Forms.Label
    Friend WithEvents lblPosted As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblDueDate As System.Windows.Forms.Label
    Friend WithEvents lblInvoice As System.Windows.Forms.Label
    Friend WithEvents lblInvDate As System.Windows.Forms.Label
    Friend WithEvents LblSalesMan As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ChkGstYn As System.Windows.Forms.CheckBox
    Friend WithEvents lblFaxCap As System.Windows.Forms.Label
    Friend WithEvents lblPhoneCap As System.Windows.Forms.Label
    Friend WithEvents lblContPhone As System.Windows.Forms.Label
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
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents C1NAdjAmt As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents C1NTotAdj As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents lblGstAdj As System.Windows.Forms.Label
    Friend WithEvents C1NGstAdj As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents C1NOutStand As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents C1DTransDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents lblFsAmt As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents C1NFSAmtAdj As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents SyraLioHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents lblApptCharge As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents C1NOtherChargesAdj As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label8 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents C1NApptChargeAdj As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents lblOtherCharges As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents GroupBox4 As GroupBox
End Class
