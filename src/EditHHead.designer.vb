<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditHHead
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EditHHead))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtReference = New System.Windows.Forms.TextBox()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.txtBooking = New System.Windows.Forms.TextBox()
        Me.txtDriverId = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblTrailer = New System.Windows.Forms.Label()
        Me.C1DDrDate = New C1.Win.C1Input.C1DateEdit()
        Me.lblHourlyId = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.C1NAmount = New C1.Win.C1Input.C1NumericEdit()
        Me.txtTrUnitNo = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblOwner = New System.Windows.Forms.Label()
        Me.lblDriverName = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtUnitNo = New System.Windows.Forms.TextBox()
        Me.txtOwnId = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblUnitNo = New System.Windows.Forms.Label()
        Me.C1NHours = New C1.Win.C1Input.C1NumericEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.C1NHourlyRate = New C1.Win.C1Input.C1NumericEdit()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DDrDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NHours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NHourlyRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox1, "AR_Form_EditHHead.htm#EditHHead_GroupBox1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 451)
        Me.GroupBox1.Name = "GroupBox1"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(897, 2)
        Me.GroupBox1.TabIndex = 246
        Me.GroupBox1.TabStop = False
        '
        'txtReference
        '
        Me.txtReference.BackColor = System.Drawing.Color.White
        Me.txtReference.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtReference, "AR_Form_EditHHead.htm#EditHHead_txtReference")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtReference, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtReference.Location = New System.Drawing.Point(149, 240)
        Me.txtReference.MaxLength = 20
        Me.txtReference.Name = "txtReference"
        Me.CNetHelpProvider.SetShowHelp(Me.txtReference, True)
        Me.txtReference.Size = New System.Drawing.Size(221, 21)
        Me.txtReference.TabIndex = 6
        Me.txtReference.Tag = "REFERENCE"
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.gbHorvRule, "AR_Form_EditHHead.htm#EditHHead_gbHorvRule")
        Me.CNetHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 267)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.CNetHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(897, 2)
        Me.gbHorvRule.TabIndex = 245
        Me.gbHorvRule.TabStop = False
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label5, "AR_Form_EditHHead.htm#EditHHead_Label5")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label5, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label5.Location = New System.Drawing.Point(36, 240)
        Me.Label5.Name = "Label5"
        Me.CNetHelpProvider.SetShowHelp(Me.Label5, True)
        Me.Label5.Size = New System.Drawing.Size(112, 18)
        Me.Label5.TabIndex = 243
        Me.Label5.Text = "Reference:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = ""
        Me.btnCancel.AccessibleName = ""
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnCancel, "AR_Form_EditHHead.htm#EditHHead_btnCancel")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnCancel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(479, 460)
        Me.btnCancel.Name = "btnCancel"
        Me.CNetHelpProvider.SetShowHelp(Me.btnCancel, True)
        Me.btnCancel.Size = New System.Drawing.Size(85, 27)
        Me.btnCancel.TabIndex = 12
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'txtNotes
        '
        Me.txtNotes.BackColor = System.Drawing.Color.White
        Me.txtNotes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtNotes, "AR_Form_EditHHead.htm#EditHHead_txtNotes")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtNotes, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtNotes.Location = New System.Drawing.Point(207, 395)
        Me.txtNotes.MaxLength = 100
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.CNetHelpProvider.SetShowHelp(Me.txtNotes, True)
        Me.txtNotes.Size = New System.Drawing.Size(584, 44)
        Me.txtNotes.TabIndex = 10
        '
        'btnSave
        '
        Me.btnSave.AccessibleDescription = ""
        Me.btnSave.AccessibleName = ""
        Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnSave, "AR_Form_EditHHead.htm#EditHHead_btnSave")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnSave, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(319, 460)
        Me.btnSave.Name = "btnSave"
        Me.CNetHelpProvider.SetShowHelp(Me.btnSave, True)
        Me.btnSave.Size = New System.Drawing.Size(85, 27)
        Me.btnSave.TabIndex = 11
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'txtBooking
        '
        Me.txtBooking.BackColor = System.Drawing.Color.White
        Me.txtBooking.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBooking.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtBooking, "AR_Form_EditHHead.htm#EditHHead_txtBooking")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtBooking, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtBooking.Location = New System.Drawing.Point(149, 217)
        Me.txtBooking.MaxLength = 20
        Me.txtBooking.Name = "txtBooking"
        Me.CNetHelpProvider.SetShowHelp(Me.txtBooking, True)
        Me.txtBooking.Size = New System.Drawing.Size(221, 21)
        Me.txtBooking.TabIndex = 5
        Me.txtBooking.Tag = "BOOKING"
        '
        'txtDriverId
        '
        Me.txtDriverId.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtDriverId.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDriverId.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtDriverId, "AR_Form_EditHHead.htm#EditHHead_txtDriverId")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtDriverId, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtDriverId.Location = New System.Drawing.Point(150, 151)
        Me.txtDriverId.MaxLength = 20
        Me.txtDriverId.Name = "txtDriverId"
        Me.CNetHelpProvider.SetShowHelp(Me.txtDriverId, True)
        Me.txtDriverId.Size = New System.Drawing.Size(220, 21)
        Me.txtDriverId.TabIndex = 3
        Me.txtDriverId.Tag = "DRIVERID"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label1, "AR_Form_EditHHead.htm#EditHHead_Label1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(36, 217)
        Me.Label1.Name = "Label1"
        Me.CNetHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(112, 18)
        Me.Label1.TabIndex = 234
        Me.Label1.Text = "Booking #:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label3, "AR_Form_EditHHead.htm#EditHHead_Label3")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(48, 151)
        Me.Label3.Name = "Label3"
        Me.CNetHelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(101, 18)
        Me.Label3.TabIndex = 230
        Me.Label3.Text = "Driver ID:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label7, "AR_Form_EditHHead.htm#EditHHead_Label7")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label7, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label7.Location = New System.Drawing.Point(37, 60)
        Me.Label7.Name = "Label7"
        Me.CNetHelpProvider.SetShowHelp(Me.Label7, True)
        Me.Label7.Size = New System.Drawing.Size(112, 18)
        Me.Label7.TabIndex = 233
        Me.Label7.Text = "Pay Date:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTrailer
        '
        Me.lblTrailer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTrailer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblTrailer, "AR_Form_EditHHead.htm#EditHHead_lblTrailer")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblTrailer, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblTrailer.Location = New System.Drawing.Point(300, 174)
        Me.lblTrailer.Name = "lblTrailer"
        Me.CNetHelpProvider.SetShowHelp(Me.lblTrailer, True)
        Me.lblTrailer.Size = New System.Drawing.Size(480, 20)
        Me.lblTrailer.TabIndex = 242
        Me.lblTrailer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'C1DDrDate
        '
        Me.C1DDrDate.BackColor = System.Drawing.Color.White
        Me.C1DDrDate.Calendar.DayNameLength = 1
        Me.C1DDrDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DDrDate.EmptyAsNull = True
        Me.C1DDrDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.C1DDrDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1DDrDate, "AR_Form_EditHHead.htm#EditHHead_C1DDrDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1DDrDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DDrDate.Location = New System.Drawing.Point(150, 60)
        Me.C1DDrDate.Name = "C1DDrDate"
        Me.CNetHelpProvider.SetShowHelp(Me.C1DDrDate, True)
        Me.C1DDrDate.Size = New System.Drawing.Size(133, 21)
        Me.C1DDrDate.TabIndex = 0
        Me.C1DDrDate.Tag = "DRDATE"
        '
        'lblHourlyId
        '
        Me.lblHourlyId.BackColor = System.Drawing.Color.SkyBlue
        Me.lblHourlyId.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHourlyId.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHourlyId.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblHourlyId, "AR_Form_EditHHead.htm#EditHHead_lblHourlyId")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblHourlyId, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblHourlyId.Location = New System.Drawing.Point(375, 19)
        Me.lblHourlyId.Name = "lblHourlyId"
        Me.CNetHelpProvider.SetShowHelp(Me.lblHourlyId, True)
        Me.lblHourlyId.Size = New System.Drawing.Size(189, 22)
        Me.lblHourlyId.TabIndex = 229
        Me.lblHourlyId.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label4, "AR_Form_EditHHead.htm#EditHHead_Label4")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label4, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label4.Location = New System.Drawing.Point(105, 395)
        Me.Label4.Name = "Label4"
        Me.CNetHelpProvider.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(101, 18)
        Me.Label4.TabIndex = 231
        Me.Label4.Text = "Notes:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label10, "AR_Form_EditHHead.htm#EditHHead_Label10")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label10, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label10.Location = New System.Drawing.Point(48, 174)
        Me.Label10.Name = "Label10"
        Me.CNetHelpProvider.SetShowHelp(Me.Label10, True)
        Me.Label10.Size = New System.Drawing.Size(101, 18)
        Me.Label10.TabIndex = 241
        Me.Label10.Text = "Trailer:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NAmount
        '
        Me.C1NAmount.BackColor = System.Drawing.Color.White
        Me.C1NAmount.DataType = GetType(Double)
        Me.C1NAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.C1NAmount.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NAmount, "AR_Form_EditHHead.htm#EditHHead_C1NAmount")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NAmount, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NAmount.Location = New System.Drawing.Point(207, 341)
        Me.C1NAmount.Name = "C1NAmount"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NAmount, True)
        Me.C1NAmount.Size = New System.Drawing.Size(148, 21)
        Me.C1NAmount.TabIndex = 9
        Me.C1NAmount.Tag = "AMOUNT"
        Me.C1NAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTrUnitNo
        '
        Me.txtTrUnitNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTrUnitNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTrUnitNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtTrUnitNo, "AR_Form_EditHHead.htm#EditHHead_txtTrUnitNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtTrUnitNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtTrUnitNo.Location = New System.Drawing.Point(150, 174)
        Me.txtTrUnitNo.MaxLength = 12
        Me.txtTrUnitNo.Name = "txtTrUnitNo"
        Me.CNetHelpProvider.SetShowHelp(Me.txtTrUnitNo, True)
        Me.txtTrUnitNo.Size = New System.Drawing.Size(133, 21)
        Me.txtTrUnitNo.TabIndex = 4
        Me.txtTrUnitNo.Tag = "TRUNITNO"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label6, "AR_Form_EditHHead.htm#EditHHead_Label6")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label6, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label6.Location = New System.Drawing.Point(35, 341)
        Me.Label6.Name = "Label6"
        Me.CNetHelpProvider.SetShowHelp(Me.Label6, True)
        Me.Label6.Size = New System.Drawing.Size(173, 18)
        Me.Label6.TabIndex = 232
        Me.Label6.Text = "Amount:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOwner
        '
        Me.lblOwner.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOwner.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblOwner, "AR_Form_EditHHead.htm#EditHHead_lblOwner")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblOwner, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblOwner.Location = New System.Drawing.Point(376, 112)
        Me.lblOwner.Name = "lblOwner"
        Me.CNetHelpProvider.SetShowHelp(Me.lblOwner, True)
        Me.lblOwner.Size = New System.Drawing.Size(473, 20)
        Me.lblOwner.TabIndex = 240
        Me.lblOwner.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDriverName
        '
        Me.lblDriverName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDriverName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblDriverName, "AR_Form_EditHHead.htm#EditHHead_lblDriverName")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblDriverName, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblDriverName.Location = New System.Drawing.Point(375, 151)
        Me.lblDriverName.Name = "lblDriverName"
        Me.CNetHelpProvider.SetShowHelp(Me.lblDriverName, True)
        Me.lblDriverName.Size = New System.Drawing.Size(386, 20)
        Me.lblDriverName.TabIndex = 236
        Me.lblDriverName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label9, "AR_Form_EditHHead.htm#EditHHead_Label9")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label9, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label9.Location = New System.Drawing.Point(48, 109)
        Me.Label9.Name = "Label9"
        Me.CNetHelpProvider.SetShowHelp(Me.Label9, True)
        Me.Label9.Size = New System.Drawing.Size(101, 18)
        Me.Label9.TabIndex = 239
        Me.Label9.Text = "Unit Owner:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUnitNo
        '
        Me.txtUnitNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtUnitNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUnitNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtUnitNo, "AR_Form_EditHHead.htm#EditHHead_txtUnitNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtUnitNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtUnitNo.Location = New System.Drawing.Point(150, 87)
        Me.txtUnitNo.MaxLength = 12
        Me.txtUnitNo.Name = "txtUnitNo"
        Me.CNetHelpProvider.SetShowHelp(Me.txtUnitNo, True)
        Me.txtUnitNo.Size = New System.Drawing.Size(133, 21)
        Me.txtUnitNo.TabIndex = 1
        Me.txtUnitNo.Tag = "UNITNO"
        '
        'txtOwnId
        '
        Me.txtOwnId.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtOwnId.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOwnId.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtOwnId, "AR_Form_EditHHead.htm#EditHHead_txtOwnId")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtOwnId, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtOwnId.Location = New System.Drawing.Point(150, 109)
        Me.txtOwnId.MaxLength = 20
        Me.txtOwnId.Name = "txtOwnId"
        Me.CNetHelpProvider.SetShowHelp(Me.txtOwnId, True)
        Me.txtOwnId.Size = New System.Drawing.Size(220, 21)
        Me.txtOwnId.TabIndex = 2
        Me.txtOwnId.Tag = "OWNID"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label8, "AR_Form_EditHHead.htm#EditHHead_Label8")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label8, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label8.Location = New System.Drawing.Point(48, 87)
        Me.Label8.Name = "Label8"
        Me.CNetHelpProvider.SetShowHelp(Me.Label8, True)
        Me.Label8.Size = New System.Drawing.Size(101, 18)
        Me.Label8.TabIndex = 237
        Me.Label8.Text = "Truck - Unit #:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUnitNo
        '
        Me.lblUnitNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUnitNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblUnitNo, "AR_Form_EditHHead.htm#EditHHead_lblUnitNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblUnitNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblUnitNo.Location = New System.Drawing.Point(300, 87)
        Me.lblUnitNo.Name = "lblUnitNo"
        Me.CNetHelpProvider.SetShowHelp(Me.lblUnitNo, True)
        Me.lblUnitNo.Size = New System.Drawing.Size(480, 20)
        Me.lblUnitNo.TabIndex = 238
        Me.lblUnitNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'C1NHours
        '
        Me.C1NHours.BackColor = System.Drawing.Color.White
        Me.C1NHours.DataType = GetType(Double)
        Me.C1NHours.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.C1NHours.FormatType = C1.Win.C1Input.FormatTypeEnum.GeneralNumber
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NHours, "AR_Form_EditHHead.htm#EditHHead_C1NHours")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NHours, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NHours.Location = New System.Drawing.Point(207, 287)
        Me.C1NHours.Name = "C1NHours"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NHours, True)
        Me.C1NHours.Size = New System.Drawing.Size(148, 21)
        Me.C1NHours.TabIndex = 7
        Me.C1NHours.Tag = "HOURS"
        Me.C1NHours.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label2, "AR_Form_EditHHead.htm#EditHHead_Label2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(35, 287)
        Me.Label2.Name = "Label2"
        Me.CNetHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(173, 18)
        Me.Label2.TabIndex = 248
        Me.Label2.Text = "Total Hours:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NHourlyRate
        '
        Me.C1NHourlyRate.BackColor = System.Drawing.Color.White
        Me.C1NHourlyRate.DataType = GetType(Double)
        Me.C1NHourlyRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.C1NHourlyRate.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NHourlyRate, "AR_Form_EditHHead.htm#EditHHead_C1NHourlyRate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NHourlyRate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NHourlyRate.Location = New System.Drawing.Point(207, 314)
        Me.C1NHourlyRate.Name = "C1NHourlyRate"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NHourlyRate, True)
        Me.C1NHourlyRate.Size = New System.Drawing.Size(148, 21)
        Me.C1NHourlyRate.TabIndex = 8
        Me.C1NHourlyRate.Tag = "HOURLYRATE"
        Me.C1NHourlyRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label11, "AR_Form_EditHHead.htm#EditHHead_Label11")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label11, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label11.Location = New System.Drawing.Point(35, 314)
        Me.Label11.Name = "Label11"
        Me.CNetHelpProvider.SetShowHelp(Me.Label11, True)
        Me.Label11.Size = New System.Drawing.Size(173, 18)
        Me.Label11.TabIndex = 250
        Me.Label11.Text = "Rate Per Hour:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "AR.chm"
        '
        'EditHHead
        '
        Me.C1SL.SetAutoResize(Me, True)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(896, 495)
        Me.Controls.Add(Me.C1NHourlyRate)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.C1NHours)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtReference)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.txtBooking)
        Me.Controls.Add(Me.txtDriverId)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblTrailer)
        Me.Controls.Add(Me.C1DDrDate)
        Me.Controls.Add(Me.lblHourlyId)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.C1NAmount)
        Me.Controls.Add(Me.txtTrUnitNo)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblOwner)
        Me.Controls.Add(Me.lblDriverName)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtUnitNo)
        Me.Controls.Add(Me.txtOwnId)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblUnitNo)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me, "AR_Form_EditHHead.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EditHHead"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Hourly Pay"
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DDrDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NHours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NHourlyRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtReference As System.Windows.Forms.TextBox
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents txtBooking As System.Windows.Forms.TextBox
    Friend WithEvents txtDriverId As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblTrailer As System.Windows.Forms.Label
    Friend WithEvents C1DDrDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents lblHourlyId As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents C1NAmount As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents txtTrUnitNo As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblOwner As System.Windows.Forms.Label
    Friend WithEvents lblDriverName As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtUnitNo As System.Windows.Forms.TextBox
    Friend WithEvents txtOwnId As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblUnitNo As System.Windows.Forms.Label
    Friend WithEvents C1NHours As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents C1NHourlyRate As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
End Class
