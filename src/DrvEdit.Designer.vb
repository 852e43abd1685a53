<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DrvEdit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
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
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtLastName As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtCountry As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TdbCellNum As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TdbSINNo As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents txtDLNum As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TxtDlProv As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents C1DDLExpiry As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtWCBNum As System.Windows.Forms.TextBox
    Friend WithEvents ChkLineHaul As System.Windows.Forms.CheckBox
    Friend WithEvents C1DNatAbs As C1.Win.C1Input.C1DateEdit
    Friend WithEvents C1DPubAbs As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents C1DTDGAbs As C1.Win.C1Input.C1DateEdit
    Friend WithEvents ChkLocHaul As System.Windows.Forms.CheckBox
    Friend WithEvents ChkOwnerOp As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1DStartDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents C1DEndDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ChkInActive As System.Windows.Forms.CheckBox
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents llEMail As System.Windows.Forms.LinkLabel
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtPortPass As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents lblCurrLoc As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents C1CCellProvider As C1.Win.C1List.C1Combo
    Friend WithEvents C1NHourRate As C1.Win.C1Input.C1NumericEdit
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DrvEdit))
        Me.ChkInActive = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.C1DEndDate = New C1.Win.C1Input.C1DateEdit()
        Me.C1DStartDate = New C1.Win.C1Input.C1DateEdit()
        Me.ChkOwnerOp = New System.Windows.Forms.CheckBox()
        Me.ChkLocHaul = New System.Windows.Forms.CheckBox()
        Me.C1DTDGAbs = New C1.Win.C1Input.C1DateEdit()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.C1DPubAbs = New C1.Win.C1Input.C1DateEdit()
        Me.C1DNatAbs = New C1.Win.C1Input.C1DateEdit()
        Me.txtWCBNum = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.C1DDLExpiry = New C1.Win.C1Input.C1DateEdit()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TxtDlProv = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtDLNum = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TdbSINNo = New C1.Win.C1Input.C1TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TdbCellNum = New C1.Win.C1Input.C1TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtCountry = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtLastName = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ChkLineHaul = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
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
        Me.txtCompany = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtFirstName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.Label24 = New System.Windows.Forms.Label()
        Me.llEMail = New System.Windows.Forms.LinkLabel()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.C1NHourRate = New C1.Win.C1Input.C1NumericEdit()
        Me.txtPortPass = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.lblCurrLoc = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.C1CCellProvider = New C1.Win.C1List.C1Combo()
        CType(Me.C1DEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DTDGAbs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DPubAbs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DNatAbs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DDLExpiry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TdbSINNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TdbCellNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tdbFax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TdbPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NHourRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1CCellProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ChkInActive
        '
        Me.ChkInActive.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkInActive.Location = New System.Drawing.Point(586, 64)
        Me.ChkInActive.Name = "ChkInActive"
        Me.ChkInActive.Size = New System.Drawing.Size(216, 19)
        Me.ChkInActive.TabIndex = 3
        Me.ChkInActive.Tag = "INACTIVE"
        Me.ChkInActive.Text = "Inactive Driver"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(338, 441)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(134, 18)
        Me.Label16.TabIndex = 190
        Me.Label16.Text = "Job End Date:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(56, 441)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(136, 18)
        Me.Label3.TabIndex = 189
        Me.Label3.Text = "Job Start Date:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DEndDate
        '
        Me.C1DEndDate.AllowSpinLoop = False
        Me.C1DEndDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DEndDate.Calendar.DayNameLength = 1
        Me.C1DEndDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DEndDate.EmptyAsNull = True
        Me.C1DEndDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DEndDate.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.C1DEndDate.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1DEndDate.Location = New System.Drawing.Point(473, 441)
        Me.C1DEndDate.Name = "C1DEndDate"
        Me.C1DEndDate.Size = New System.Drawing.Size(132, 19)
        Me.C1DEndDate.TabIndex = 23
        Me.C1DEndDate.Tag = "ENDATE"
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
        Me.C1DStartDate.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1DStartDate.Location = New System.Drawing.Point(193, 441)
        Me.C1DStartDate.Name = "C1DStartDate"
        Me.C1DStartDate.Size = New System.Drawing.Size(132, 19)
        Me.C1DStartDate.TabIndex = 22
        Me.C1DStartDate.Tag = "STARTDATE"
        '
        'ChkOwnerOp
        '
        Me.ChkOwnerOp.Location = New System.Drawing.Point(448, 519)
        Me.ChkOwnerOp.Name = "ChkOwnerOp"
        Me.ChkOwnerOp.Size = New System.Drawing.Size(217, 18)
        Me.ChkOwnerOp.TabIndex = 29
        Me.ChkOwnerOp.Tag = "OWNEROP"
        Me.ChkOwnerOp.Text = "Owner Operator"
        '
        'ChkLocHaul
        '
        Me.ChkLocHaul.Location = New System.Drawing.Point(448, 495)
        Me.ChkLocHaul.Name = "ChkLocHaul"
        Me.ChkLocHaul.Size = New System.Drawing.Size(217, 18)
        Me.ChkLocHaul.TabIndex = 28
        Me.ChkLocHaul.Tag = "LOCHAUL"
        Me.ChkLocHaul.Text = "Local Haul"
        '
        'C1DTDGAbs
        '
        Me.C1DTDGAbs.AllowSpinLoop = False
        Me.C1DTDGAbs.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DTDGAbs.Calendar.DayNameLength = 1
        Me.C1DTDGAbs.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DTDGAbs.EmptyAsNull = True
        Me.C1DTDGAbs.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DTDGAbs.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.C1DTDGAbs.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1DTDGAbs.Location = New System.Drawing.Point(193, 537)
        Me.C1DTDGAbs.Name = "C1DTDGAbs"
        Me.C1DTDGAbs.Size = New System.Drawing.Size(130, 19)
        Me.C1DTDGAbs.TabIndex = 26
        Me.C1DTDGAbs.Tag = "TDGABS"
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(7, 537)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(185, 18)
        Me.Label23.TabIndex = 186
        Me.Label23.Text = "TDG Abstract Expiry Date:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(7, 505)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(185, 18)
        Me.Label22.TabIndex = 185
        Me.Label22.Text = "Public Abstract Expiry Date:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DPubAbs
        '
        Me.C1DPubAbs.AllowSpinLoop = False
        Me.C1DPubAbs.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DPubAbs.Calendar.DayNameLength = 1
        Me.C1DPubAbs.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DPubAbs.EmptyAsNull = True
        Me.C1DPubAbs.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DPubAbs.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.C1DPubAbs.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1DPubAbs.Location = New System.Drawing.Point(193, 505)
        Me.C1DPubAbs.Name = "C1DPubAbs"
        Me.C1DPubAbs.Size = New System.Drawing.Size(130, 19)
        Me.C1DPubAbs.TabIndex = 25
        Me.C1DPubAbs.Tag = "PUBABS"
        '
        'C1DNatAbs
        '
        Me.C1DNatAbs.AllowSpinLoop = False
        Me.C1DNatAbs.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DNatAbs.Calendar.DayNameLength = 1
        Me.C1DNatAbs.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DNatAbs.EmptyAsNull = True
        Me.C1DNatAbs.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DNatAbs.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.C1DNatAbs.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1DNatAbs.Location = New System.Drawing.Point(193, 473)
        Me.C1DNatAbs.Name = "C1DNatAbs"
        Me.C1DNatAbs.Size = New System.Drawing.Size(130, 19)
        Me.C1DNatAbs.TabIndex = 24
        Me.C1DNatAbs.Tag = "NATABS"
        '
        'txtWCBNum
        '
        Me.txtWCBNum.BackColor = System.Drawing.Color.White
        Me.txtWCBNum.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtWCBNum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWCBNum.Location = New System.Drawing.Point(193, 364)
        Me.txtWCBNum.MaxLength = 15
        Me.txtWCBNum.Name = "txtWCBNum"
        Me.txtWCBNum.Size = New System.Drawing.Size(171, 21)
        Me.txtWCBNum.TabIndex = 19
        Me.txtWCBNum.Tag = "WCBNUM"
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(635, 336)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(84, 18)
        Me.Label21.TabIndex = 181
        Me.Label21.Text = "D/L Expiry:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DDLExpiry
        '
        Me.C1DDLExpiry.AllowSpinLoop = False
        Me.C1DDLExpiry.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DDLExpiry.Calendar.DayNameLength = 1
        Me.C1DDLExpiry.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DDLExpiry.EmptyAsNull = True
        Me.C1DDLExpiry.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DDLExpiry.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.C1DDLExpiry.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1DDLExpiry.Location = New System.Drawing.Point(720, 336)
        Me.C1DDLExpiry.Name = "C1DDLExpiry"
        Me.C1DDLExpiry.Size = New System.Drawing.Size(133, 19)
        Me.C1DDLExpiry.TabIndex = 18
        Me.C1DDLExpiry.Tag = "DLEXPIRY"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(451, 336)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(134, 18)
        Me.Label20.TabIndex = 179
        Me.Label20.Text = "Province Issued D/L:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtDlProv
        '
        Me.TxtDlProv.BackColor = System.Drawing.Color.White
        Me.TxtDlProv.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtDlProv.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDlProv.Location = New System.Drawing.Point(586, 336)
        Me.TxtDlProv.MaxLength = 2
        Me.TxtDlProv.Name = "TxtDlProv"
        Me.TxtDlProv.Size = New System.Drawing.Size(43, 21)
        Me.TxtDlProv.TabIndex = 17
        Me.TxtDlProv.Tag = "DLPROV"
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(56, 336)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(136, 18)
        Me.Label19.TabIndex = 177
        Me.Label19.Text = "Driver Licence #:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDLNum
        '
        Me.txtDLNum.BackColor = System.Drawing.Color.White
        Me.txtDLNum.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDLNum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDLNum.Location = New System.Drawing.Point(193, 336)
        Me.txtDLNum.MaxLength = 15
        Me.txtDLNum.Name = "txtDLNum"
        Me.txtDLNum.Size = New System.Drawing.Size(171, 21)
        Me.txtDLNum.TabIndex = 16
        Me.txtDLNum.Tag = "DLNUM"
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(451, 213)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(134, 18)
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
        Me.TdbSINNo.Location = New System.Drawing.Point(586, 213)
        Me.TdbSINNo.MaxLength = 11
        Me.TdbSINNo.Name = "TdbSINNo"
        Me.TdbSINNo.Size = New System.Drawing.Size(133, 19)
        Me.TdbSINNo.TabIndex = 13
        Me.TdbSINNo.Tag = "SINNO"
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(56, 225)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(136, 18)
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
        Me.TdbCellNum.Location = New System.Drawing.Point(193, 225)
        Me.TdbCellNum.Name = "TdbCellNum"
        Me.TdbCellNum.Size = New System.Drawing.Size(132, 19)
        Me.TdbCellNum.TabIndex = 12
        Me.TdbCellNum.Tag = "CELLNUM"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(451, 165)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(134, 18)
        Me.Label15.TabIndex = 171
        Me.Label15.Text = "Country:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCountry
        '
        Me.txtCountry.BackColor = System.Drawing.Color.White
        Me.txtCountry.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCountry.Location = New System.Drawing.Point(586, 165)
        Me.txtCountry.MaxLength = 25
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.Size = New System.Drawing.Size(233, 21)
        Me.txtCountry.TabIndex = 9
        Me.txtCountry.Tag = "COUNTRY"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(56, 41)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(136, 18)
        Me.Label12.TabIndex = 169
        Me.Label12.Text = "Driver Last Name:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtLastName
        '
        Me.TxtLastName.BackColor = System.Drawing.Color.White
        Me.TxtLastName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtLastName.Location = New System.Drawing.Point(193, 41)
        Me.TxtLastName.MaxLength = 30
        Me.TxtLastName.Name = "TxtLastName"
        Me.TxtLastName.Size = New System.Drawing.Size(251, 21)
        Me.TxtLastName.TabIndex = 1
        Me.TxtLastName.Tag = "LASTNAME"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(56, 17)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(136, 18)
        Me.Label8.TabIndex = 167
        Me.Label8.Text = "Driver ID:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtID
        '
        Me.txtID.BackColor = System.Drawing.Color.White
        Me.txtID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtID.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtID.Location = New System.Drawing.Point(193, 17)
        Me.txtID.MaxLength = 20
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(177, 21)
        Me.txtID.TabIndex = 0
        Me.txtID.Tag = "ID"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(7, 473)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(185, 18)
        Me.Label7.TabIndex = 165
        Me.Label7.Text = "National Abstract Expiry Date:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ChkLineHaul
        '
        Me.ChkLineHaul.Location = New System.Drawing.Point(448, 473)
        Me.ChkLineHaul.Name = "ChkLineHaul"
        Me.ChkLineHaul.Size = New System.Drawing.Size(217, 18)
        Me.ChkLineHaul.TabIndex = 27
        Me.ChkLineHaul.Tag = "LINEHAUL"
        Me.ChkLineHaul.Text = "Line Haul"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(56, 364)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(136, 18)
        Me.Label5.TabIndex = 162
        Me.Label5.Text = "WCB Number:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEMail
        '
        Me.txtEMail.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEMail.Location = New System.Drawing.Point(193, 284)
        Me.txtEMail.MaxLength = 45
        Me.txtEMail.Name = "txtEMail"
        Me.txtEMail.Size = New System.Drawing.Size(392, 21)
        Me.txtEMail.TabIndex = 14
        Me.txtEMail.Tag = "EMAIL"
        '
        'tdbFax
        '
        Me.tdbFax.DisplayFormat.CustomFormat = "(999) 999-9999"
        Me.tdbFax.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.tdbFax.DisplayFormat.Inherit = C1.Win.C1Input.FormatInfoInheritFlags.None
        Me.tdbFax.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tdbFax.Location = New System.Drawing.Point(586, 189)
        Me.tdbFax.Name = "tdbFax"
        Me.tdbFax.Size = New System.Drawing.Size(133, 19)
        Me.tdbFax.TabIndex = 11
        Me.tdbFax.Tag = "FAX"
        '
        'TdbPhone
        '
        Me.TdbPhone.DisplayFormat.CustomFormat = "(999) 999-9999"
        Me.TdbPhone.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.TdbPhone.DisplayFormat.Inherit = C1.Win.C1Input.FormatInfoInheritFlags.None
        Me.TdbPhone.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TdbPhone.Location = New System.Drawing.Point(193, 189)
        Me.TdbPhone.Name = "TdbPhone"
        Me.TdbPhone.Size = New System.Drawing.Size(132, 19)
        Me.TdbPhone.TabIndex = 10
        Me.TdbPhone.Tag = "PHONE"
        '
        'txtPostalCode
        '
        Me.txtPostalCode.BackColor = System.Drawing.Color.White
        Me.txtPostalCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPostalCode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPostalCode.Location = New System.Drawing.Point(193, 165)
        Me.txtPostalCode.MaxLength = 11
        Me.txtPostalCode.Name = "txtPostalCode"
        Me.txtPostalCode.Size = New System.Drawing.Size(118, 21)
        Me.txtPostalCode.TabIndex = 8
        Me.txtPostalCode.Tag = "POSTALCODE"
        '
        'txtProvince
        '
        Me.txtProvince.BackColor = System.Drawing.Color.White
        Me.txtProvince.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProvince.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProvince.Location = New System.Drawing.Point(586, 141)
        Me.txtProvince.MaxLength = 2
        Me.txtProvince.Name = "txtProvince"
        Me.txtProvince.Size = New System.Drawing.Size(43, 21)
        Me.txtProvince.TabIndex = 7
        Me.txtProvince.Tag = "PROVINCE"
        '
        'txtCity
        '
        Me.txtCity.BackColor = System.Drawing.Color.White
        Me.txtCity.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCity.Location = New System.Drawing.Point(193, 141)
        Me.txtCity.MaxLength = 25
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(232, 21)
        Me.txtCity.TabIndex = 6
        Me.txtCity.Tag = "CITY"
        '
        'txtAddr2
        '
        Me.txtAddr2.BackColor = System.Drawing.Color.White
        Me.txtAddr2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddr2.Location = New System.Drawing.Point(193, 115)
        Me.txtAddr2.MaxLength = 40
        Me.txtAddr2.Name = "txtAddr2"
        Me.txtAddr2.Size = New System.Drawing.Size(356, 21)
        Me.txtAddr2.TabIndex = 5
        Me.txtAddr2.Tag = "ADDR2"
        '
        'txtAddr1
        '
        Me.txtAddr1.BackColor = System.Drawing.Color.White
        Me.txtAddr1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddr1.Location = New System.Drawing.Point(193, 91)
        Me.txtAddr1.MaxLength = 40
        Me.txtAddr1.Name = "txtAddr1"
        Me.txtAddr1.Size = New System.Drawing.Size(356, 21)
        Me.txtAddr1.TabIndex = 4
        Me.txtAddr1.Tag = "ADDR1"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(451, 189)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(134, 18)
        Me.Label2.TabIndex = 151
        Me.Label2.Text = "FAX Number:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(48, 284)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(144, 18)
        Me.Label14.TabIndex = 143
        Me.Label14.Text = "E-Mail Address:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(56, 189)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(136, 18)
        Me.Label9.TabIndex = 142
        Me.Label9.Text = "Telephone Number:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPhone
        '
        Me.lblPhone.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhone.Location = New System.Drawing.Point(451, 141)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(134, 18)
        Me.lblPhone.TabIndex = 131
        Me.lblPhone.Text = "Province/State:"
        Me.lblPhone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(56, 141)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(136, 18)
        Me.Label13.TabIndex = 137
        Me.Label13.Text = "City:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSave
        '
        Me.btnSave.AccessibleDescription = ""
        Me.btnSave.AccessibleName = ""
        Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(253, 622)
        Me.btnSave.Name = "btnSave"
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
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(420, 622)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(85, 27)
        Me.btnCancel.TabIndex = 31
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.GroupBox1.Location = New System.Drawing.Point(0, 613)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(869, 2)
        Me.GroupBox1.TabIndex = 135
        Me.GroupBox1.TabStop = False
        '
        'txtCompany
        '
        Me.txtCompany.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompany.Location = New System.Drawing.Point(193, 308)
        Me.txtCompany.MaxLength = 50
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(436, 21)
        Me.txtCompany.TabIndex = 15
        Me.txtCompany.Tag = "COMPANY"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(24, 165)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(168, 18)
        Me.Label11.TabIndex = 134
        Me.Label11.Text = "Postal Code / ZIP Code:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(56, 308)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(136, 18)
        Me.Label10.TabIndex = 133
        Me.Label10.Text = "Employer Name:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(56, 115)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(136, 18)
        Me.Label6.TabIndex = 130
        Me.Label6.Text = "Address Line 2:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(56, 91)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(136, 18)
        Me.Label4.TabIndex = 128
        Me.Label4.Text = "Address Line 1:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFirstName
        '
        Me.txtFirstName.BackColor = System.Drawing.Color.White
        Me.txtFirstName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirstName.Location = New System.Drawing.Point(193, 65)
        Me.txtFirstName.MaxLength = 30
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(251, 21)
        Me.txtFirstName.TabIndex = 2
        Me.txtFirstName.Tag = "FIRSTNAME"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(56, 65)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(136, 18)
        Me.Label1.TabIndex = 125
        Me.Label1.Text = "Driver First Name:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(570, 625)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(228, 25)
        Me.Label24.TabIndex = 196
        Me.Label24.Text = "Press F8 to print this window"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'llEMail
        '
        Me.llEMail.Location = New System.Drawing.Point(470, 9)
        Me.llEMail.Name = "llEMail"
        Me.llEMail.Size = New System.Drawing.Size(368, 18)
        Me.llEMail.TabIndex = 208
        Me.llEMail.TabStop = True
        Me.llEMail.Text = "E-Mail"
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(438, 364)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(147, 18)
        Me.Label25.TabIndex = 210
        Me.Label25.Text = "Hourly Rate:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NHourRate
        '
        Me.C1NHourRate.BackColor = System.Drawing.Color.White
        Me.C1NHourRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NHourRate.FormatType = CType(4, C1.Win.C1Input.FormatTypeEnum)
        Me.C1NHourRate.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NHourRate.Location = New System.Drawing.Point(586, 364)
        Me.C1NHourRate.Name = "C1NHourRate"
        Me.C1NHourRate.Size = New System.Drawing.Size(149, 19)
        Me.C1NHourRate.TabIndex = 20
        Me.C1NHourRate.Tag = "HOURRATE"
        Me.C1NHourRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPortPass
        '
        Me.txtPortPass.BackColor = System.Drawing.Color.White
        Me.txtPortPass.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPortPass.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPortPass.Location = New System.Drawing.Point(193, 401)
        Me.txtPortPass.MaxLength = 15
        Me.txtPortPass.Name = "txtPortPass"
        Me.txtPortPass.Size = New System.Drawing.Size(171, 21)
        Me.txtPortPass.TabIndex = 21
        Me.txtPortPass.Tag = "PORTPASS"
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(56, 401)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(136, 18)
        Me.Label26.TabIndex = 212
        Me.Label26.Text = "Port Pass Number:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCurrLoc
        '
        Me.lblCurrLoc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCurrLoc.Location = New System.Drawing.Point(10, 572)
        Me.lblCurrLoc.Name = "lblCurrLoc"
        Me.lblCurrLoc.Size = New System.Drawing.Size(843, 38)
        Me.lblCurrLoc.TabIndex = 213
        Me.lblCurrLoc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblCurrLoc.UseMnemonic = False
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(41, 254)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(151, 18)
        Me.Label27.TabIndex = 215
        Me.Label27.Text = "Cellular Provider:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label28.Location = New System.Drawing.Point(454, 242)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(312, 39)
        Me.Label28.TabIndex = 216
        Me.Label28.Text = "Cellular number + Cellular Provider Required to send SMS messages (Text messages)"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'C1CCellProvider
        '
        Me.C1CCellProvider.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.C1CCellProvider.Caption = ""
        Me.C1CCellProvider.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.C1CCellProvider.ComboStyle = C1.Win.C1List.ComboStyleEnum.DropdownList
        Me.C1CCellProvider.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.C1CCellProvider.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.C1CCellProvider.EditorBackColor = System.Drawing.SystemColors.Window
        Me.C1CCellProvider.EditorFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1CCellProvider.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.C1CCellProvider.Images.Add(CType(resources.GetObject("C1CCellProvider.Images"), System.Drawing.Image))
        Me.C1CCellProvider.Location = New System.Drawing.Point(193, 254)
        Me.C1CCellProvider.MatchEntryTimeout = CType(2000, Long)
        Me.C1CCellProvider.MaxDropDownItems = CType(5, Short)
        Me.C1CCellProvider.MaxLength = 32767
        Me.C1CCellProvider.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.C1CCellProvider.Name = "C1CCellProvider"
        Me.C1CCellProvider.PropBag = resources.GetString("C1CCellProvider.PropBag")
        Me.C1CCellProvider.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.C1CCellProvider.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.C1CCellProvider.Size = New System.Drawing.Size(251, 21)
        Me.C1CCellProvider.TabIndex = 217
        '
        'C1SL
        '
        Me.C1SL.SetAutoResize(Me, True)
        '
        'DrvEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(865, 660)
        Me.Controls.Add(Me.C1CCellProvider)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.lblCurrLoc)
        Me.Controls.Add(Me.txtPortPass)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.C1NHourRate)
        Me.Controls.Add(Me.llEMail)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.ChkInActive)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.TxtLastName)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TdbSINNo)
        Me.Controls.Add(Me.txtID)
        Me.Controls.Add(Me.txtAddr2)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtAddr1)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TdbCellNum)
        Me.Controls.Add(Me.txtFirstName)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.C1DEndDate)
        Me.Controls.Add(Me.txtCountry)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.C1DStartDate)
        Me.Controls.Add(Me.ChkLineHaul)
        Me.Controls.Add(Me.txtWCBNum)
        Me.Controls.Add(Me.ChkOwnerOp)
        Me.Controls.Add(Me.txtEMail)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.tdbFax)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TdbPhone)
        Me.Controls.Add(Me.C1DDLExpiry)
        Me.Controls.Add(Me.txtPostalCode)
        Me.Controls.Add(Me.ChkLocHaul)
        Me.Controls.Add(Me.txtProvince)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txtCity)
        Me.Controls.Add(Me.C1DNatAbs)
        Me.Controls.Add(Me.TxtDlProv)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.C1DTDGAbs)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.C1DPubAbs)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.txtDLNum)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.txtCompany)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label10)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DrvEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edit Driver Information"
        CType(Me.C1DEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DTDGAbs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DPubAbs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DNatAbs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DDLExpiry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TdbSINNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TdbCellNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tdbFax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TdbPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NHourRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1CCellProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
