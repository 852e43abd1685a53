<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DbCrDet
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtContainer2 As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtCurrency As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents SyraLioHelpProvider As HelpProvider
    Friend WithEvents Label16 As Label
    Friend WithEvents C1NOtherCharges As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label17 As Label
    Friend WithEvents C1NApptCharge As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents ChkChgAppt As CheckBox
    Friend WithEvents Label18 As Label
    Friend WithEvents C1NApptChargeAdj As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents GroupBox3 As GroupBox
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblInvoice As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents C1NTotal As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents lblGstText As System.Windows.Forms.Label
    Friend WithEvents C1NGst As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents txtBolNumber As System.Windows.Forms.TextBox
    Friend WithEvents ChkCodCharge As System.Windows.Forms.CheckBox
    Friend WithEvents C1NContainers As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents C1NAmount As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents ChkGstYn As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents C1DBolDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents txtCustRef As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents C1NOutStand As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents C1DTransDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents C1NGstAdj As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents lblGstAdj As System.Windows.Forms.Label
    Friend WithEvents C1NTotAdj As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1NAdjAmt As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents ChkFuelSurCharge As CheckBox
    Friend WithEvents Label14 As Label
    Friend WithEvents C1NFSAmtAdj As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label15 As Label
    Friend WithEvents C1NFSAMT As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DbCrDet))
        Me.Label15 = New System.Windows.Forms.Label()
        Me.C1NFSAMT = New C1.Win.C1Input.C1NumericEdit()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.C1NFSAmtAdj = New C1.Win.C1Input.C1NumericEdit()
        Me.ChkFuelSurCharge = New System.Windows.Forms.CheckBox()
        Me.C1NAdjAmt = New C1.Win.C1Input.C1NumericEdit()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.C1NTotAdj = New C1.Win.C1Input.C1NumericEdit()
        Me.lblGstAdj = New System.Windows.Forms.Label()
        Me.C1NGstAdj = New C1.Win.C1Input.C1NumericEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.C1DTransDate = New C1.Win.C1Input.C1DateEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.C1NOutStand = New C1.Win.C1Input.C1NumericEdit()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblInvoice = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.C1NTotal = New C1.Win.C1Input.C1NumericEdit()
        Me.lblGstText = New System.Windows.Forms.Label()
        Me.C1NGst = New C1.Win.C1Input.C1NumericEdit()
        Me.txtBolNumber = New System.Windows.Forms.TextBox()
        Me.ChkCodCharge = New System.Windows.Forms.CheckBox()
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
        Me.txtContainer2 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCurrency = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.SyraLioHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.C1NOtherCharges = New C1.Win.C1Input.C1NumericEdit()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.C1NApptCharge = New C1.Win.C1Input.C1NumericEdit()
        Me.ChkChgAppt = New System.Windows.Forms.CheckBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.C1NApptChargeAdj = New C1.Win.C1Input.C1NumericEdit()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        CType(Me.C1NFSAMT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NFSAmtAdj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NAdjAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NTotAdj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NGstAdj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DTransDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NOutStand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NGst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NContainers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DBolDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NOtherCharges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NApptCharge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NApptChargeAdj, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label15, "AR_Form_DbCrDet.htm#DbCrDet_Label15")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label15, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label15.Location = New System.Drawing.Point(376, 247)
        Me.Label15.Name = "Label15"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label15, True)
        Me.Label15.Size = New System.Drawing.Size(109, 18)
        Me.Label15.TabIndex = 179
        Me.Label15.Text = "Fuel Surcharge:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NFSAMT
        '
        Me.C1NFSAMT.BackColor = System.Drawing.Color.White
        Me.C1NFSAMT.Enabled = False
        Me.C1NFSAMT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NFSAMT.FormatType = C1.Win.C1Input.FormatTypeEnum.FloatingPoint
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1NFSAMT, "AR_Form_DbCrDet.htm#DbCrDet_C1NFSAMT")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1NFSAMT, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NFSAMT.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NFSAMT.Location = New System.Drawing.Point(486, 247)
        Me.C1NFSAMT.Name = "C1NFSAMT"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1NFSAMT, True)
        Me.C1NFSAMT.Size = New System.Drawing.Size(134, 19)
        Me.C1NFSAMT.TabIndex = 178
        Me.C1NFSAMT.Tag = "FSAMT"
        Me.C1NFSAMT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label14, "AR_Form_DbCrDet.htm#DbCrDet_Label14")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label14, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label14.Location = New System.Drawing.Point(483, 362)
        Me.Label14.Name = "Label14"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label14, True)
        Me.Label14.Size = New System.Drawing.Size(166, 18)
        Me.Label14.TabIndex = 177
        Me.Label14.Text = "Fuel Surcharge:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NFSAmtAdj
        '
        Me.C1NFSAmtAdj.BackColor = System.Drawing.Color.White
        Me.C1NFSAmtAdj.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NFSAmtAdj.FormatType = C1.Win.C1Input.FormatTypeEnum.FloatingPoint
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1NFSAmtAdj, "AR_Form_DbCrDet.htm#DbCrDet_C1NFSAmtAdj")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1NFSAmtAdj, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NFSAmtAdj.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NFSAmtAdj.Location = New System.Drawing.Point(650, 362)
        Me.C1NFSAmtAdj.Name = "C1NFSAmtAdj"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1NFSAmtAdj, True)
        Me.C1NFSAmtAdj.Size = New System.Drawing.Size(131, 19)
        Me.C1NFSAmtAdj.TabIndex = 3
        Me.C1NFSAmtAdj.Tag = "FSAMT"
        Me.C1NFSAmtAdj.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ChkFuelSurCharge
        '
        Me.ChkFuelSurCharge.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkFuelSurCharge, "AR_Form_DbCrDet.htm#DbCrDet_ChkFuelSurCharge")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkFuelSurCharge, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkFuelSurCharge.Location = New System.Drawing.Point(491, 72)
        Me.ChkFuelSurCharge.Name = "ChkFuelSurCharge"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkFuelSurCharge, True)
        Me.ChkFuelSurCharge.Size = New System.Drawing.Size(183, 19)
        Me.ChkFuelSurCharge.TabIndex = 175
        Me.ChkFuelSurCharge.Tag = "FUELSURCHARGE"
        Me.ChkFuelSurCharge.Text = "Charge Fuel Surcharge"
        '
        'C1NAdjAmt
        '
        Me.C1NAdjAmt.BackColor = System.Drawing.Color.White
        Me.C1NAdjAmt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NAdjAmt.FormatType = C1.Win.C1Input.FormatTypeEnum.FloatingPoint
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1NAdjAmt, "AR_Form_DbCrDet.htm#DbCrDet_C1NAdjAmt")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1NAdjAmt, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NAdjAmt.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NAdjAmt.Location = New System.Drawing.Point(650, 318)
        Me.C1NAdjAmt.Name = "C1NAdjAmt"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1NAdjAmt, True)
        Me.C1NAdjAmt.Size = New System.Drawing.Size(161, 19)
        Me.C1NAdjAmt.TabIndex = 1
        Me.C1NAdjAmt.Tag = Nothing
        Me.C1NAdjAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label11, "AR_Form_DbCrDet.htm#DbCrDet_Label11")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label11, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label11.Location = New System.Drawing.Point(24, 469)
        Me.Label11.Name = "Label11"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label11, True)
        Me.Label11.Size = New System.Drawing.Size(184, 18)
        Me.Label11.TabIndex = 174
        Me.Label11.Text = "Transaction Notes:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNotes
        '
        Me.txtNotes.BackColor = System.Drawing.Color.White
        Me.txtNotes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtNotes, "AR_Form_DbCrDet.htm#DbCrDet_txtNotes")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtNotes, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtNotes.Location = New System.Drawing.Point(209, 455)
        Me.txtNotes.MaxLength = 200
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtNotes, True)
        Me.txtNotes.Size = New System.Drawing.Size(698, 45)
        Me.txtNotes.TabIndex = 6
        Me.txtNotes.Tag = ""
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label10, "AR_Form_DbCrDet.htm#DbCrDet_Label10")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label10, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label10.Location = New System.Drawing.Point(483, 421)
        Me.Label10.Name = "Label10"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label10, True)
        Me.Label10.Size = New System.Drawing.Size(166, 18)
        Me.Label10.TabIndex = 172
        Me.Label10.Text = "Total Adjustment:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NTotAdj
        '
        Me.C1NTotAdj.BackColor = System.Drawing.Color.White
        Me.C1NTotAdj.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NTotAdj.FormatType = C1.Win.C1Input.FormatTypeEnum.FloatingPoint
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1NTotAdj, "AR_Form_DbCrDet.htm#DbCrDet_C1NTotAdj")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1NTotAdj, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NTotAdj.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NTotAdj.Location = New System.Drawing.Point(650, 421)
        Me.C1NTotAdj.Name = "C1NTotAdj"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1NTotAdj, True)
        Me.C1NTotAdj.Size = New System.Drawing.Size(161, 19)
        Me.C1NTotAdj.TabIndex = 5
        Me.C1NTotAdj.Tag = Nothing
        Me.C1NTotAdj.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblGstAdj
        '
        Me.lblGstAdj.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblGstAdj, "AR_Form_DbCrDet.htm#DbCrDet_lblGstAdj")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblGstAdj, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblGstAdj.Location = New System.Drawing.Point(483, 339)
        Me.lblGstAdj.Name = "lblGstAdj"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblGstAdj, True)
        Me.lblGstAdj.Size = New System.Drawing.Size(166, 18)
        Me.lblGstAdj.TabIndex = 170
        Me.lblGstAdj.Text = "GST Adjustment:"
        Me.lblGstAdj.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NGstAdj
        '
        Me.C1NGstAdj.BackColor = System.Drawing.Color.White
        Me.C1NGstAdj.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NGstAdj.FormatType = C1.Win.C1Input.FormatTypeEnum.FloatingPoint
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1NGstAdj, "AR_Form_DbCrDet.htm#DbCrDet_C1NGstAdj")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1NGstAdj, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NGstAdj.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NGstAdj.Location = New System.Drawing.Point(650, 339)
        Me.C1NGstAdj.Name = "C1NGstAdj"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1NGstAdj, True)
        Me.C1NGstAdj.Size = New System.Drawing.Size(131, 19)
        Me.C1NGstAdj.TabIndex = 2
        Me.C1NGstAdj.Tag = Nothing
        Me.C1NGstAdj.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label5, "AR_Form_DbCrDet.htm#DbCrDet_Label5")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label5, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label5.Location = New System.Drawing.Point(483, 318)
        Me.Label5.Name = "Label5"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label5, True)
        Me.Label5.Size = New System.Drawing.Size(166, 18)
        Me.Label5.TabIndex = 168
        Me.Label5.Text = "Amount of Adjustment:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label4, "AR_Form_DbCrDet.htm#DbCrDet_Label4")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label4, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label4.Location = New System.Drawing.Point(22, 362)
        Me.Label4.Name = "Label4"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(186, 18)
        Me.Label4.TabIndex = 166
        Me.Label4.Text = "Transaction Date:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.C1DTransDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1DTransDate, "AR_Form_DbCrDet.htm#DbCrDet_C1DTransDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1DTransDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DTransDate.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1DTransDate.Location = New System.Drawing.Point(209, 362)
        Me.C1DTransDate.Name = "C1DTransDate"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1DTransDate, True)
        Me.C1DTransDate.Size = New System.Drawing.Size(142, 19)
        Me.C1DTransDate.TabIndex = 0
        Me.C1DTransDate.Tag = "BOLDATE"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label1, "AR_Form_DbCrDet.htm#DbCrDet_Label1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(22, 318)
        Me.Label1.Name = "Label1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(186, 18)
        Me.Label1.TabIndex = 164
        Me.Label1.Text = "Total Outstanding on Invoice:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NOutStand
        '
        Me.C1NOutStand.BackColor = System.Drawing.Color.White
        Me.C1NOutStand.Enabled = False
        Me.C1NOutStand.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NOutStand.FormatType = C1.Win.C1Input.FormatTypeEnum.FloatingPoint
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1NOutStand, "AR_Form_DbCrDet.htm#DbCrDet_C1NOutStand")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1NOutStand, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NOutStand.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NOutStand.Location = New System.Drawing.Point(209, 318)
        Me.C1NOutStand.Name = "C1NOutStand"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1NOutStand, True)
        Me.C1NOutStand.Size = New System.Drawing.Size(161, 19)
        Me.C1NOutStand.TabIndex = 163
        Me.C1NOutStand.Tag = Nothing
        Me.C1NOutStand.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox2, "AR_Form_DbCrDet.htm#DbCrDet_GroupBox2")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox2, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 302)
        Me.GroupBox2.Name = "GroupBox2"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox2, True)
        Me.GroupBox2.Size = New System.Drawing.Size(938, 2)
        Me.GroupBox2.TabIndex = 162
        Me.GroupBox2.TabStop = False
        '
        'lblInvoice
        '
        Me.lblInvoice.BackColor = System.Drawing.Color.LightGray
        Me.lblInvoice.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInvoice.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblInvoice.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvoice.ForeColor = System.Drawing.Color.Red
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblInvoice, "AR_Form_DbCrDet.htm#DbCrDet_lblInvoice")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblInvoice, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblInvoice.Location = New System.Drawing.Point(611, 120)
        Me.lblInvoice.Name = "lblInvoice"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblInvoice, True)
        Me.lblInvoice.Size = New System.Drawing.Size(154, 25)
        Me.lblInvoice.TabIndex = 161
        Me.lblInvoice.Text = "Invoice Number"
        Me.lblInvoice.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label6, "AR_Form_DbCrDet.htm#DbCrDet_Label6")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label6, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label6.Location = New System.Drawing.Point(657, 247)
        Me.Label6.Name = "Label6"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label6, True)
        Me.Label6.Size = New System.Drawing.Size(88, 18)
        Me.Label6.TabIndex = 160
        Me.Label6.Text = "Line Total:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NTotal
        '
        Me.C1NTotal.BackColor = System.Drawing.Color.White
        Me.C1NTotal.Enabled = False
        Me.C1NTotal.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NTotal.FormatType = C1.Win.C1Input.FormatTypeEnum.FloatingPoint
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1NTotal, "AR_Form_DbCrDet.htm#DbCrDet_C1NTotal")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1NTotal, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NTotal.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NTotal.Location = New System.Drawing.Point(746, 247)
        Me.C1NTotal.Name = "C1NTotal"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1NTotal, True)
        Me.C1NTotal.Size = New System.Drawing.Size(161, 19)
        Me.C1NTotal.TabIndex = 12
        Me.C1NTotal.Tag = "AMOUNT"
        Me.C1NTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblGstText
        '
        Me.lblGstText.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblGstText, "AR_Form_DbCrDet.htm#DbCrDet_lblGstText")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblGstText, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblGstText.Location = New System.Drawing.Point(376, 218)
        Me.lblGstText.Name = "lblGstText"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblGstText, True)
        Me.lblGstText.Size = New System.Drawing.Size(109, 18)
        Me.lblGstText.TabIndex = 158
        Me.lblGstText.Text = "GST:"
        Me.lblGstText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NGst
        '
        Me.C1NGst.BackColor = System.Drawing.Color.White
        Me.C1NGst.Enabled = False
        Me.C1NGst.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NGst.FormatType = C1.Win.C1Input.FormatTypeEnum.FloatingPoint
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1NGst, "AR_Form_DbCrDet.htm#DbCrDet_C1NGst")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1NGst, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NGst.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NGst.Location = New System.Drawing.Point(486, 218)
        Me.C1NGst.Name = "C1NGst"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1NGst, True)
        Me.C1NGst.Size = New System.Drawing.Size(134, 19)
        Me.C1NGst.TabIndex = 11
        Me.C1NGst.Tag = "GST"
        Me.C1NGst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBolNumber
        '
        Me.txtBolNumber.BackColor = System.Drawing.Color.White
        Me.txtBolNumber.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBolNumber.Enabled = False
        Me.txtBolNumber.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtBolNumber, "AR_Form_DbCrDet.htm#DbCrDet_txtBolNumber")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtBolNumber, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtBolNumber.Location = New System.Drawing.Point(209, 21)
        Me.txtBolNumber.MaxLength = 25
        Me.txtBolNumber.Name = "txtBolNumber"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtBolNumber, True)
        Me.txtBolNumber.Size = New System.Drawing.Size(245, 21)
        Me.txtBolNumber.TabIndex = 7
        Me.txtBolNumber.Tag = "BOLNUMBER"
        '
        'ChkCodCharge
        '
        Me.ChkCodCharge.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkCodCharge, "AR_Form_DbCrDet.htm#DbCrDet_ChkCodCharge")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkCodCharge, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkCodCharge.Location = New System.Drawing.Point(723, 47)
        Me.ChkCodCharge.Name = "ChkCodCharge"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkCodCharge, True)
        Me.ChkCodCharge.Size = New System.Drawing.Size(184, 19)
        Me.ChkCodCharge.TabIndex = 9
        Me.ChkCodCharge.Tag = "CODCHARGE"
        Me.ChkCodCharge.Text = "C.O.D. Charge"
        '
        'C1NContainers
        '
        Me.C1NContainers.BackColor = System.Drawing.Color.White
        Me.C1NContainers.Enabled = False
        Me.C1NContainers.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1NContainers, "AR_Form_DbCrDet.htm#DbCrDet_C1NContainers")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1NContainers, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NContainers.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NContainers.Location = New System.Drawing.Point(209, 128)
        Me.C1NContainers.Name = "C1NContainers"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1NContainers, True)
        Me.C1NContainers.Size = New System.Drawing.Size(109, 19)
        Me.C1NContainers.TabIndex = 8
        Me.C1NContainers.Tag = "CONTAINERS"
        Me.C1NContainers.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label9, "AR_Form_DbCrDet.htm#DbCrDet_Label9")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label9, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label9.Location = New System.Drawing.Point(40, 218)
        Me.Label9.Name = "Label9"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label9, True)
        Me.Label9.Size = New System.Drawing.Size(168, 18)
        Me.Label9.TabIndex = 142
        Me.Label9.Text = "Amount:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NAmount
        '
        Me.C1NAmount.BackColor = System.Drawing.Color.White
        Me.C1NAmount.Enabled = False
        Me.C1NAmount.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NAmount.FormatType = C1.Win.C1Input.FormatTypeEnum.FloatingPoint
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1NAmount, "AR_Form_DbCrDet.htm#DbCrDet_C1NAmount")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1NAmount, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NAmount.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NAmount.Location = New System.Drawing.Point(209, 218)
        Me.C1NAmount.Name = "C1NAmount"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1NAmount, True)
        Me.C1NAmount.Size = New System.Drawing.Size(161, 19)
        Me.C1NAmount.TabIndex = 10
        Me.C1NAmount.Tag = "AMOUNT"
        Me.C1NAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ChkGstYn
        '
        Me.ChkGstYn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkGstYn, "AR_Form_DbCrDet.htm#DbCrDet_ChkGstYn")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkGstYn, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkGstYn.Location = New System.Drawing.Point(491, 47)
        Me.ChkGstYn.Name = "ChkGstYn"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkGstYn, True)
        Me.ChkGstYn.Size = New System.Drawing.Size(183, 19)
        Me.ChkGstYn.TabIndex = 8
        Me.ChkGstYn.Tag = "GSTYN"
        Me.ChkGstYn.Text = "GST Exempt"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label8, "AR_Form_DbCrDet.htm#DbCrDet_Label8")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label8, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label8.Location = New System.Drawing.Point(40, 21)
        Me.Label8.Name = "Label8"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label8, True)
        Me.Label8.Size = New System.Drawing.Size(168, 18)
        Me.Label8.TabIndex = 140
        Me.Label8.Text = "Reference / CNTR #:"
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
        Me.C1DBolDate.Enabled = False
        Me.C1DBolDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DBolDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1DBolDate, "AR_Form_DbCrDet.htm#DbCrDet_C1DBolDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1DBolDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DBolDate.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1DBolDate.Location = New System.Drawing.Point(209, 72)
        Me.C1DBolDate.Name = "C1DBolDate"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1DBolDate, True)
        Me.C1DBolDate.Size = New System.Drawing.Size(142, 19)
        Me.C1DBolDate.TabIndex = 3
        Me.C1DBolDate.Tag = "BOLDATE"
        '
        'lblPhone
        '
        Me.lblPhone.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblPhone, "AR_Form_DbCrDet.htm#DbCrDet_lblPhone")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblPhone, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPhone.Location = New System.Drawing.Point(40, 128)
        Me.lblPhone.Name = "lblPhone"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblPhone, True)
        Me.lblPhone.Size = New System.Drawing.Size(168, 18)
        Me.lblPhone.TabIndex = 131
        Me.lblPhone.Text = "# of Containers:"
        Me.lblPhone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCustRef
        '
        Me.txtCustRef.BackColor = System.Drawing.Color.White
        Me.txtCustRef.Enabled = False
        Me.txtCustRef.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustRef.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtCustRef, "AR_Form_DbCrDet.htm#DbCrDet_txtCustRef")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtCustRef, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCustRef.Location = New System.Drawing.Point(209, 105)
        Me.txtCustRef.MaxLength = 25
        Me.txtCustRef.Name = "txtCustRef"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtCustRef, True)
        Me.txtCustRef.Size = New System.Drawing.Size(245, 21)
        Me.txtCustRef.TabIndex = 7
        Me.txtCustRef.Tag = "CUSTREF"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label13, "AR_Form_DbCrDet.htm#DbCrDet_Label13")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label13, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label13.Location = New System.Drawing.Point(40, 105)
        Me.Label13.Name = "Label13"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label13, True)
        Me.Label13.Size = New System.Drawing.Size(168, 18)
        Me.Label13.TabIndex = 137
        Me.Label13.Text = "Customer Reference #:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDescription
        '
        Me.txtDescription.BackColor = System.Drawing.Color.White
        Me.txtDescription.Enabled = False
        Me.txtDescription.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescription.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtDescription, "AR_Form_DbCrDet.htm#DbCrDet_txtDescription")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtDescription, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtDescription.Location = New System.Drawing.Point(209, 150)
        Me.txtDescription.MaxLength = 300
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtDescription, True)
        Me.txtDescription.Size = New System.Drawing.Size(698, 59)
        Me.txtDescription.TabIndex = 9
        Me.txtDescription.Tag = "DESCRIPTION"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label12, "AR_Form_DbCrDet.htm#DbCrDet_Label12")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label12, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label12.Location = New System.Drawing.Point(40, 158)
        Me.Label12.Name = "Label12"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label12, True)
        Me.Label12.Size = New System.Drawing.Size(168, 18)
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
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnSave, "AR_Form_DbCrDet.htm#DbCrDet_btnSave")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnSave, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(349, 518)
        Me.btnSave.Name = "btnSave"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnSave, True)
        Me.btnSave.Size = New System.Drawing.Size(85, 27)
        Me.btnSave.TabIndex = 7
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = ""
        Me.btnCancel.AccessibleName = ""
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnCancel, "AR_Form_DbCrDet.htm#DbCrDet_btnCancel")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnCancel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(522, 518)
        Me.btnCancel.Name = "btnCancel"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnCancel, True)
        Me.btnCancel.Size = New System.Drawing.Size(85, 27)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox1, "AR_Form_DbCrDet.htm#DbCrDet_GroupBox1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(650, 412)
        Me.GroupBox1.Name = "GroupBox1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(161, 3)
        Me.GroupBox1.TabIndex = 135
        Me.GroupBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label2, "AR_Form_DbCrDet.htm#DbCrDet_Label2")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(40, 72)
        Me.Label2.Name = "Label2"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(168, 18)
        Me.Label2.TabIndex = 126
        Me.Label2.Text = "Billing Date:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtContainer2
        '
        Me.txtContainer2.BackColor = System.Drawing.Color.White
        Me.txtContainer2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtContainer2.Enabled = False
        Me.txtContainer2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtContainer2, "AR_Form_DbCrDet.htm#DbCrDet_txtContainer2")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtContainer2, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtContainer2.Location = New System.Drawing.Point(209, 45)
        Me.txtContainer2.MaxLength = 25
        Me.txtContainer2.Name = "txtContainer2"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtContainer2, True)
        Me.txtContainer2.Size = New System.Drawing.Size(245, 21)
        Me.txtContainer2.TabIndex = 180
        Me.txtContainer2.Tag = "CONTAINER2"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label3, "AR_Form_DbCrDet.htm#DbCrDet_Label3")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(40, 45)
        Me.Label3.Name = "Label3"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(168, 18)
        Me.Label3.TabIndex = 181
        Me.Label3.Text = "Container # 2:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCurrency
        '
        Me.txtCurrency.BackColor = System.Drawing.Color.White
        Me.txtCurrency.Enabled = False
        Me.txtCurrency.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCurrency.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtCurrency, "AR_Form_DbCrDet.htm#DbCrDet_txtCurrency")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtCurrency, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCurrency.Location = New System.Drawing.Point(746, 215)
        Me.txtCurrency.MaxLength = 25
        Me.txtCurrency.Name = "txtCurrency"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtCurrency, True)
        Me.txtCurrency.Size = New System.Drawing.Size(65, 21)
        Me.txtCurrency.TabIndex = 182
        Me.txtCurrency.Tag = "CURRENCY"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label7, "AR_Form_DbCrDet.htm#DbCrDet_Label7")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label7, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label7.Location = New System.Drawing.Point(653, 215)
        Me.Label7.Name = "Label7"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label7, True)
        Me.Label7.Size = New System.Drawing.Size(92, 18)
        Me.Label7.TabIndex = 183
        Me.Label7.Text = "Currency:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SyraLioHelpProvider
        '
        Me.SyraLioHelpProvider.HelpNamespace = "AR.chm"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label16, "AR_Form_DbCrDet.htm#DbCrDet_Label9")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label16, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label16.Location = New System.Drawing.Point(40, 247)
        Me.Label16.Name = "Label16"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label16, True)
        Me.Label16.Size = New System.Drawing.Size(168, 18)
        Me.Label16.TabIndex = 185
        Me.Label16.Text = "Other Charges:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NOtherCharges
        '
        Me.C1NOtherCharges.BackColor = System.Drawing.Color.White
        Me.C1NOtherCharges.Enabled = False
        Me.C1NOtherCharges.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NOtherCharges.FormatType = C1.Win.C1Input.FormatTypeEnum.FloatingPoint
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1NOtherCharges, "AR_Form_DbCrDet.htm#DbCrDet_C1NAmount")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1NOtherCharges, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NOtherCharges.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NOtherCharges.Location = New System.Drawing.Point(209, 247)
        Me.C1NOtherCharges.Name = "C1NOtherCharges"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1NOtherCharges, True)
        Me.C1NOtherCharges.Size = New System.Drawing.Size(161, 19)
        Me.C1NOtherCharges.TabIndex = 184
        Me.C1NOtherCharges.Tag = "OTHERCHARGES"
        Me.C1NOtherCharges.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label17, "")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label17, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label17.Location = New System.Drawing.Point(40, 272)
        Me.Label17.Name = "Label17"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label17, True)
        Me.Label17.Size = New System.Drawing.Size(168, 18)
        Me.Label17.TabIndex = 187
        Me.Label17.Text = "Reservation Fee:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NApptCharge
        '
        Me.C1NApptCharge.BackColor = System.Drawing.Color.White
        Me.C1NApptCharge.Enabled = False
        Me.C1NApptCharge.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NApptCharge.FormatType = C1.Win.C1Input.FormatTypeEnum.FloatingPoint
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1NApptCharge, "AR_Form_DbCrDet.htm#DbCrDet_C1NAmount")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1NApptCharge, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NApptCharge.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NApptCharge.Location = New System.Drawing.Point(209, 272)
        Me.C1NApptCharge.Name = "C1NApptCharge"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1NApptCharge, True)
        Me.C1NApptCharge.Size = New System.Drawing.Size(161, 19)
        Me.C1NApptCharge.TabIndex = 186
        Me.C1NApptCharge.Tag = "OTHERCHARGES"
        Me.C1NApptCharge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ChkChgAppt
        '
        Me.ChkChgAppt.AutoSize = True
        Me.ChkChgAppt.Enabled = False
        Me.ChkChgAppt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkChgAppt, "")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkChgAppt, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkChgAppt.Location = New System.Drawing.Point(723, 71)
        Me.ChkChgAppt.Name = "ChkChgAppt"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkChgAppt, True)
        Me.ChkChgAppt.Size = New System.Drawing.Size(178, 19)
        Me.ChkChgAppt.TabIndex = 188
        Me.ChkChgAppt.Tag = "CHGAPPT"
        Me.ChkChgAppt.Text = "Port Reservation Fee Apply"
        Me.ChkChgAppt.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label18, "")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label18, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label18.Location = New System.Drawing.Point(481, 385)
        Me.Label18.Name = "Label18"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label18, True)
        Me.Label18.Size = New System.Drawing.Size(168, 18)
        Me.Label18.TabIndex = 190
        Me.Label18.Text = "Reservation Fee:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NApptChargeAdj
        '
        Me.C1NApptChargeAdj.BackColor = System.Drawing.Color.White
        Me.C1NApptChargeAdj.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NApptChargeAdj.FormatType = C1.Win.C1Input.FormatTypeEnum.FloatingPoint
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1NApptChargeAdj, "AR_Form_DbCrDet.htm#DbCrDet_C1NAmount")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1NApptChargeAdj, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NApptChargeAdj.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NApptChargeAdj.Location = New System.Drawing.Point(650, 385)
        Me.C1NApptChargeAdj.Name = "C1NApptChargeAdj"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1NApptChargeAdj, True)
        Me.C1NApptChargeAdj.Size = New System.Drawing.Size(131, 19)
        Me.C1NApptChargeAdj.TabIndex = 4
        Me.C1NApptChargeAdj.Tag = "APPTCHARGESADJ"
        Me.C1NApptChargeAdj.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox3, "AR_Form_DbCrDet.htm#DbCrDet_GroupBox2")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox3, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox3.Location = New System.Drawing.Point(0, 510)
        Me.GroupBox3.Name = "GroupBox3"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox3, True)
        Me.GroupBox3.Size = New System.Drawing.Size(938, 2)
        Me.GroupBox3.TabIndex = 193
        Me.GroupBox3.TabStop = False
        '
        'C1SL
        '
        Me.C1SL.SetAutoResize(Me, True)
        '
        'DbCrDet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(936, 557)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.C1NApptChargeAdj)
        Me.Controls.Add(Me.ChkChgAppt)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.C1NApptCharge)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.C1NOtherCharges)
        Me.Controls.Add(Me.txtCurrency)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtContainer2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ChkFuelSurCharge)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtBolNumber)
        Me.Controls.Add(Me.ChkCodCharge)
        Me.Controls.Add(Me.ChkGstYn)
        Me.Controls.Add(Me.C1NFSAMT)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.C1NAdjAmt)
        Me.Controls.Add(Me.C1DBolDate)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblInvoice)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.C1NTotal)
        Me.Controls.Add(Me.C1NFSAmtAdj)
        Me.Controls.Add(Me.lblGstText)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.C1NGst)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.C1NContainers)
        Me.Controls.Add(Me.C1NOutStand)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.C1NAmount)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.C1DTransDate)
        Me.Controls.Add(Me.C1NTotAdj)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtCustRef)
        Me.Controls.Add(Me.lblGstAdj)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.C1NGstAdj)
        Me.Controls.Add(Me.Label12)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me, "AR_Form_DbCrDet.htm")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DbCrDet"
        Me.SyraLioHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Debit / Credit Notes"
        CType(Me.C1NFSAMT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NFSAmtAdj, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NAdjAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NTotAdj, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NGstAdj, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DTransDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NOutStand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NGst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NContainers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DBolDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NOtherCharges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NApptCharge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NApptChargeAdj, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
