Partial Class DrPay
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents C1NHourlyRate As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents lblRate As System.Windows.Forms.Label
    Friend WithEvents C1NHours As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents lblHours As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtContainer2 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtContainer As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtCurrLoc As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtPickAddr As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtDropAddr As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ChkDispatched As System.Windows.Forms.CheckBox
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblTrailer As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtTrUnitNo As System.Windows.Forms.TextBox
    Friend WithEvents lblOwner As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtOwnId As System.Windows.Forms.TextBox
    Friend WithEvents lblUnitNo As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtUnitNo As System.Windows.Forms.TextBox
    Friend WithEvents lblDriverName As System.Windows.Forms.Label
    Friend WithEvents txtDropAt As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPickFrom As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents C1DDrDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents lblPay As System.Windows.Forms.Label
    Friend WithEvents C1NAmount As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDriverId As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblJobNo As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents txtPickCity As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtDropCity As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DrPay))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.txtDropCity = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtPickCity = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblTrailer = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtTrUnitNo = New System.Windows.Forms.TextBox()
        Me.lblOwner = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtOwnId = New System.Windows.Forms.TextBox()
        Me.lblUnitNo = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtUnitNo = New System.Windows.Forms.TextBox()
        Me.lblDriverName = New System.Windows.Forms.Label()
        Me.txtDropAt = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPickFrom = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.C1DDrDate = New C1.Win.C1Input.C1DateEdit()
        Me.lblPay = New System.Windows.Forms.Label()
        Me.C1NAmount = New C1.Win.C1Input.C1NumericEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDriverId = New System.Windows.Forms.TextBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.lblJobNo = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.C1NHourlyRate = New C1.Win.C1Input.C1NumericEdit()
        Me.lblRate = New System.Windows.Forms.Label()
        Me.C1NHours = New C1.Win.C1Input.C1NumericEdit()
        Me.lblHours = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtContainer2 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtContainer = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtCurrLoc = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ChkDispatched = New System.Windows.Forms.CheckBox()
        Me.txtPickAddr = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtDropAddr = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        CType(Me.C1DDrDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NHourlyRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NHours, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.GroupBox1.Location = New System.Drawing.Point(0, 635)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(897, 2)
        Me.GroupBox1.TabIndex = 215
        Me.GroupBox1.TabStop = False
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 252)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.gbHorvRule.Size = New System.Drawing.Size(897, 2)
        Me.gbHorvRule.TabIndex = 214
        Me.gbHorvRule.TabStop = False
        '
        'txtDropCity
        '
        Me.txtDropCity.BackColor = System.Drawing.Color.White
        Me.txtDropCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtDropCity.Location = New System.Drawing.Point(150, 225)
        Me.txtDropCity.MaxLength = 25
        Me.txtDropCity.Name = "txtDropCity"
        Me.txtDropCity.Size = New System.Drawing.Size(251, 21)
        Me.txtDropCity.TabIndex = 6
        Me.txtDropCity.Tag = "DROPCITY"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label11.Location = New System.Drawing.Point(33, 225)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(115, 18)
        Me.Label11.TabIndex = 213
        Me.Label11.Text = "Deliver To - City:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPickCity
        '
        Me.txtPickCity.BackColor = System.Drawing.Color.White
        Me.txtPickCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtPickCity.Location = New System.Drawing.Point(150, 124)
        Me.txtPickCity.MaxLength = 25
        Me.txtPickCity.Name = "txtPickCity"
        Me.txtPickCity.Size = New System.Drawing.Size(251, 21)
        Me.txtPickCity.TabIndex = 3
        Me.txtPickCity.Tag = "PICKCITY"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(33, 124)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(115, 18)
        Me.Label5.TabIndex = 211
        Me.Label5.Text = "Pick-up City:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTrailer
        '
        Me.lblTrailer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTrailer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblTrailer.Location = New System.Drawing.Point(328, 347)
        Me.lblTrailer.Name = "lblTrailer"
        Me.lblTrailer.Size = New System.Drawing.Size(480, 18)
        Me.lblTrailer.TabIndex = 209
        Me.lblTrailer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label10.Location = New System.Drawing.Point(93, 347)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(101, 18)
        Me.Label10.TabIndex = 208
        Me.Label10.Text = "Trailer:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTrUnitNo
        '
        Me.txtTrUnitNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTrUnitNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTrUnitNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtTrUnitNo.Location = New System.Drawing.Point(195, 347)
        Me.txtTrUnitNo.MaxLength = 12
        Me.txtTrUnitNo.Name = "txtTrUnitNo"
        Me.txtTrUnitNo.Size = New System.Drawing.Size(127, 21)
        Me.txtTrUnitNo.TabIndex = 10
        Me.txtTrUnitNo.Tag = "TRUNITNO"
        '
        'lblOwner
        '
        Me.lblOwner.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOwner.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblOwner.Location = New System.Drawing.Point(422, 285)
        Me.lblOwner.Name = "lblOwner"
        Me.lblOwner.Size = New System.Drawing.Size(460, 18)
        Me.lblOwner.TabIndex = 206
        Me.lblOwner.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label9.Location = New System.Drawing.Point(93, 282)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(101, 18)
        Me.Label9.TabIndex = 205
        Me.Label9.Text = "Unit Owner:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOwnId
        '
        Me.txtOwnId.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtOwnId.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOwnId.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtOwnId.Location = New System.Drawing.Point(195, 282)
        Me.txtOwnId.MaxLength = 20
        Me.txtOwnId.Name = "txtOwnId"
        Me.txtOwnId.Size = New System.Drawing.Size(204, 21)
        Me.txtOwnId.TabIndex = 8
        Me.txtOwnId.Tag = "OWNID"
        '
        'lblUnitNo
        '
        Me.lblUnitNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUnitNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblUnitNo.Location = New System.Drawing.Point(328, 260)
        Me.lblUnitNo.Name = "lblUnitNo"
        Me.lblUnitNo.Size = New System.Drawing.Size(480, 18)
        Me.lblUnitNo.TabIndex = 203
        Me.lblUnitNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label8.Location = New System.Drawing.Point(93, 260)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(101, 18)
        Me.Label8.TabIndex = 202
        Me.Label8.Text = "Truck - Unit #:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUnitNo
        '
        Me.txtUnitNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtUnitNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUnitNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtUnitNo.Location = New System.Drawing.Point(195, 260)
        Me.txtUnitNo.MaxLength = 12
        Me.txtUnitNo.Name = "txtUnitNo"
        Me.txtUnitNo.Size = New System.Drawing.Size(127, 21)
        Me.txtUnitNo.TabIndex = 7
        Me.txtUnitNo.Tag = "UNITNO"
        '
        'lblDriverName
        '
        Me.lblDriverName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDriverName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblDriverName.Location = New System.Drawing.Point(422, 324)
        Me.lblDriverName.Name = "lblDriverName"
        Me.lblDriverName.Size = New System.Drawing.Size(460, 18)
        Me.lblDriverName.TabIndex = 200
        Me.lblDriverName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDropAt
        '
        Me.txtDropAt.BackColor = System.Drawing.Color.White
        Me.txtDropAt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtDropAt.Location = New System.Drawing.Point(150, 170)
        Me.txtDropAt.MaxLength = 100
        Me.txtDropAt.Name = "txtDropAt"
        Me.txtDropAt.Size = New System.Drawing.Size(744, 21)
        Me.txtDropAt.TabIndex = 4
        Me.txtDropAt.Tag = "DROPAT"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(33, 170)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(115, 18)
        Me.Label2.TabIndex = 198
        Me.Label2.Text = "Delivered To:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPickFrom
        '
        Me.txtPickFrom.BackColor = System.Drawing.Color.White
        Me.txtPickFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtPickFrom.Location = New System.Drawing.Point(150, 70)
        Me.txtPickFrom.MaxLength = 100
        Me.txtPickFrom.Name = "txtPickFrom"
        Me.txtPickFrom.Size = New System.Drawing.Size(744, 21)
        Me.txtPickFrom.TabIndex = 1
        Me.txtPickFrom.Tag = "PICKFROM"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(33, 70)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(115, 18)
        Me.Label1.TabIndex = 196
        Me.Label1.Text = "Pick-up FROM:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.Point(33, 43)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(115, 18)
        Me.Label7.TabIndex = 195
        Me.Label7.Text = "Job Date:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DDrDate
        '
        Me.C1DDrDate.AllowSpinLoop = False
        Me.C1DDrDate.BackColor = System.Drawing.Color.White
        Me.C1DDrDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DDrDate.Calendar.DayNameLength = 1
        Me.C1DDrDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DDrDate.EmptyAsNull = True
        Me.C1DDrDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.C1DDrDate.FormatType = CType(24, C1.Win.C1Input.FormatTypeEnum)
        Me.C1DDrDate.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1DDrDate.Location = New System.Drawing.Point(150, 43)
        Me.C1DDrDate.Name = "C1DDrDate"
        Me.C1DDrDate.Size = New System.Drawing.Size(208, 19)
        Me.C1DDrDate.TabIndex = 0
        Me.C1DDrDate.Tag = "DRDATE"
        '
        'lblPay
        '
        Me.lblPay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblPay.Location = New System.Drawing.Point(-2, 414)
        Me.lblPay.Name = "lblPay"
        Me.lblPay.Size = New System.Drawing.Size(198, 18)
        Me.lblPay.TabIndex = 190
        Me.lblPay.Text = "Driver/Owner Pay Amount:"
        Me.lblPay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NAmount
        '
        Me.C1NAmount.BackColor = System.Drawing.Color.White
        Me.C1NAmount.DataType = GetType(Double)
        Me.C1NAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.C1NAmount.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.C1NAmount.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NAmount.Location = New System.Drawing.Point(195, 414)
        Me.C1NAmount.Name = "C1NAmount"
        Me.C1NAmount.Size = New System.Drawing.Size(148, 19)
        Me.C1NAmount.TabIndex = 12
        Me.C1NAmount.Tag = "AMOUNT"
        Me.C1NAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(93, 585)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(101, 18)
        Me.Label4.TabIndex = 175
        Me.Label4.Text = "Notes:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(93, 324)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 18)
        Me.Label3.TabIndex = 174
        Me.Label3.Text = "Driver ID:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDriverId
        '
        Me.txtDriverId.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtDriverId.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDriverId.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtDriverId.Location = New System.Drawing.Point(195, 324)
        Me.txtDriverId.MaxLength = 20
        Me.txtDriverId.Name = "txtDriverId"
        Me.txtDriverId.Size = New System.Drawing.Size(204, 21)
        Me.txtDriverId.TabIndex = 9
        Me.txtDriverId.Tag = "DRIVERID"
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = ""
        Me.btnCancel.AccessibleName = ""
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(499, 646)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(85, 27)
        Me.btnCancel.TabIndex = 20
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.AccessibleDescription = ""
        Me.btnSave.AccessibleName = ""
        Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(339, 646)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(85, 27)
        Me.btnSave.TabIndex = 19
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'txtDescription
        '
        Me.txtDescription.BackColor = System.Drawing.Color.White
        Me.txtDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtDescription.Location = New System.Drawing.Point(195, 585)
        Me.txtDescription.MaxLength = 100
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(584, 44)
        Me.txtDescription.TabIndex = 18
        '
        'lblJobNo
        '
        Me.lblJobNo.BackColor = System.Drawing.Color.SkyBlue
        Me.lblJobNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblJobNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJobNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblJobNo.Location = New System.Drawing.Point(375, 9)
        Me.lblJobNo.Name = "lblJobNo"
        Me.lblJobNo.Size = New System.Drawing.Size(189, 22)
        Me.lblJobNo.TabIndex = 77
        Me.lblJobNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Gray
        Me.GroupBox2.Location = New System.Drawing.Point(0, 465)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(897, 2)
        Me.GroupBox2.TabIndex = 216
        Me.GroupBox2.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Gray
        Me.GroupBox3.Location = New System.Drawing.Point(0, 401)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(897, 2)
        Me.GroupBox3.TabIndex = 217
        Me.GroupBox3.TabStop = False
        '
        'C1NHourlyRate
        '
        Me.C1NHourlyRate.BackColor = System.Drawing.Color.White
        Me.C1NHourlyRate.DataType = GetType(Double)
        Me.C1NHourlyRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.C1NHourlyRate.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.C1NHourlyRate.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NHourlyRate.Location = New System.Drawing.Point(631, 438)
        Me.C1NHourlyRate.Name = "C1NHourlyRate"
        Me.C1NHourlyRate.Size = New System.Drawing.Size(148, 19)
        Me.C1NHourlyRate.TabIndex = 14
        Me.C1NHourlyRate.Tag = "HOURLYRATE"
        Me.C1NHourlyRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblRate
        '
        Me.lblRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblRate.Location = New System.Drawing.Point(459, 438)
        Me.lblRate.Name = "lblRate"
        Me.lblRate.Size = New System.Drawing.Size(173, 18)
        Me.lblRate.TabIndex = 254
        Me.lblRate.Text = "Rate Per Hour:"
        Me.lblRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NHours
        '
        Me.C1NHours.BackColor = System.Drawing.Color.White
        Me.C1NHours.DataType = GetType(Double)
        Me.C1NHours.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.C1NHours.FormatType = C1.Win.C1Input.FormatTypeEnum.GeneralNumber
        Me.C1NHours.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NHours.Location = New System.Drawing.Point(631, 413)
        Me.C1NHours.Name = "C1NHours"
        Me.C1NHours.Size = New System.Drawing.Size(148, 19)
        Me.C1NHours.TabIndex = 13
        Me.C1NHours.Tag = "HOURS"
        Me.C1NHours.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblHours
        '
        Me.lblHours.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblHours.Location = New System.Drawing.Point(459, 413)
        Me.lblHours.Name = "lblHours"
        Me.lblHours.Size = New System.Drawing.Size(173, 18)
        Me.lblHours.TabIndex = 256
        Me.lblHours.Text = "Total Hours:"
        Me.lblHours.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Gray
        Me.GroupBox4.Location = New System.Drawing.Point(0, 524)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(897, 2)
        Me.GroupBox4.TabIndex = 257
        Me.GroupBox4.TabStop = False
        '
        'txtContainer2
        '
        Me.txtContainer2.BackColor = System.Drawing.Color.White
        Me.txtContainer2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtContainer2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContainer2.Location = New System.Drawing.Point(195, 500)
        Me.txtContainer2.MaxLength = 20
        Me.txtContainer2.Name = "txtContainer2"
        Me.txtContainer2.Size = New System.Drawing.Size(225, 21)
        Me.txtContainer2.TabIndex = 16
        Me.txtContainer2.Tag = "CONTAINER2"
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label27.Location = New System.Drawing.Point(25, 500)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(170, 18)
        Me.Label27.TabIndex = 261
        Me.Label27.Text = "Container 2 #:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtContainer
        '
        Me.txtContainer.BackColor = System.Drawing.Color.White
        Me.txtContainer.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtContainer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContainer.Location = New System.Drawing.Point(195, 473)
        Me.txtContainer.MaxLength = 20
        Me.txtContainer.Name = "txtContainer"
        Me.txtContainer.Size = New System.Drawing.Size(225, 21)
        Me.txtContainer.TabIndex = 15
        Me.txtContainer.Tag = "CONTAINER"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label12.Location = New System.Drawing.Point(25, 473)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(170, 18)
        Me.Label12.TabIndex = 260
        Me.Label12.Text = "Container 1 #:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCurrLoc
        '
        Me.txtCurrLoc.BackColor = System.Drawing.Color.White
        Me.txtCurrLoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtCurrLoc.Location = New System.Drawing.Point(195, 374)
        Me.txtCurrLoc.MaxLength = 100
        Me.txtCurrLoc.Name = "txtCurrLoc"
        Me.txtCurrLoc.Size = New System.Drawing.Size(687, 21)
        Me.txtCurrLoc.TabIndex = 11
        Me.txtCurrLoc.Tag = "CURRLOC"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.Point(78, 374)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(115, 18)
        Me.Label6.TabIndex = 263
        Me.Label6.Text = "Trailer Location:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ChkDispatched
        '
        Me.ChkDispatched.AutoSize = True
        Me.ChkDispatched.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkDispatched.Location = New System.Drawing.Point(195, 544)
        Me.ChkDispatched.Name = "ChkDispatched"
        Me.ChkDispatched.Size = New System.Drawing.Size(294, 20)
        Me.ChkDispatched.TabIndex = 17
        Me.ChkDispatched.Text = "Dispatch Complete - Ready To Invoice"
        Me.ChkDispatched.UseVisualStyleBackColor = True
        '
        'txtPickAddr
        '
        Me.txtPickAddr.BackColor = System.Drawing.Color.White
        Me.txtPickAddr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtPickAddr.Location = New System.Drawing.Point(150, 97)
        Me.txtPickAddr.MaxLength = 60
        Me.txtPickAddr.Name = "txtPickAddr"
        Me.txtPickAddr.Size = New System.Drawing.Size(548, 21)
        Me.txtPickAddr.TabIndex = 2
        Me.txtPickAddr.Tag = "PICKADDR"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label13.Location = New System.Drawing.Point(33, 97)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(115, 18)
        Me.Label13.TabIndex = 265
        Me.Label13.Text = "Pick-up Address:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDropAddr
        '
        Me.txtDropAddr.BackColor = System.Drawing.Color.White
        Me.txtDropAddr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtDropAddr.Location = New System.Drawing.Point(150, 197)
        Me.txtDropAddr.MaxLength = 60
        Me.txtDropAddr.Name = "txtDropAddr"
        Me.txtDropAddr.Size = New System.Drawing.Size(548, 21)
        Me.txtDropAddr.TabIndex = 5
        Me.txtDropAddr.Tag = "DROPADDR"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label14.Location = New System.Drawing.Point(12, 197)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(136, 18)
        Me.Label14.TabIndex = 267
        Me.Label14.Text = "Deliver - Address:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1SL
        '
        Me.C1SL.SetAutoResize(Me, True)
        '
        'DrPay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(896, 693)
        Me.Controls.Add(Me.txtDropAddr)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtPickAddr)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.ChkDispatched)
        Me.Controls.Add(Me.txtCurrLoc)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtContainer2)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.txtContainer)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.C1NHours)
        Me.Controls.Add(Me.lblHours)
        Me.Controls.Add(Me.C1NHourlyRate)
        Me.Controls.Add(Me.lblRate)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.txtDropCity)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtPickCity)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtDropAt)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.txtPickFrom)
        Me.Controls.Add(Me.txtDriverId)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblTrailer)
        Me.Controls.Add(Me.C1DDrDate)
        Me.Controls.Add(Me.lblJobNo)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.C1NAmount)
        Me.Controls.Add(Me.txtTrUnitNo)
        Me.Controls.Add(Me.lblPay)
        Me.Controls.Add(Me.lblOwner)
        Me.Controls.Add(Me.lblDriverName)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtUnitNo)
        Me.Controls.Add(Me.txtOwnId)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblUnitNo)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DrPay"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Driver/Owner Pay"
        CType(Me.C1DDrDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NHourlyRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NHours, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
