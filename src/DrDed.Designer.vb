<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DrDed
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnCheque As System.Windows.Forms.Button
    Friend WithEvents Pdoc As C1.C1Preview.C1PrintDocument
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents C1RepCheq As C1.C1Report.C1Report

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents lblOwner As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtOwnId As System.Windows.Forms.TextBox
    Friend WithEvents lblUnitNo As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtUnitNo As System.Windows.Forms.TextBox
    Friend WithEvents lblDriverName As System.Windows.Forms.Label
    Friend WithEvents txtPickFrom As System.Windows.Forms.TextBox
    Friend WithEvents lblPickup As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents C1DDrDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents C1NAmount As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDriverId As System.Windows.Forms.TextBox
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblOwnDed As System.Windows.Forms.Label
    Friend WithEvents CmbInvType As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DrDed))
        Me.lblOwner = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtOwnId = New System.Windows.Forms.TextBox()
        Me.lblUnitNo = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtUnitNo = New System.Windows.Forms.TextBox()
        Me.lblDriverName = New System.Windows.Forms.Label()
        Me.txtPickFrom = New System.Windows.Forms.TextBox()
        Me.lblPickup = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.C1DDrDate = New C1.Win.C1Input.C1DateEdit()
        Me.lblAmount = New System.Windows.Forms.Label()
        Me.C1NAmount = New C1.Win.C1Input.C1NumericEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDriverId = New System.Windows.Forms.TextBox()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.lblOwnDed = New System.Windows.Forms.Label()
        Me.CmbInvType = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnCheque = New System.Windows.Forms.Button()
        Me.Pdoc = New C1.C1Preview.C1PrintDocument()
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.C1RepCheq = New C1.C1Report.C1Report()
        CType(Me.C1DDrDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pdoc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1RepCheq, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblOwner
        '
        Me.lblOwner.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblOwner, "AR_Form_DrDed.htm#DrDed_lblOwner")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblOwner, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblOwner.Location = New System.Drawing.Point(376, 48)
        Me.lblOwner.Name = "lblOwner"
        Me.CNetHelpProvider.SetShowHelp(Me.lblOwner, True)
        Me.lblOwner.Size = New System.Drawing.Size(403, 19)
        Me.lblOwner.TabIndex = 229
        Me.lblOwner.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label9, "AR_Form_DrDed.htm#DrDed_Label9")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label9, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label9.Location = New System.Drawing.Point(24, 48)
        Me.Label9.Name = "Label9"
        Me.CNetHelpProvider.SetShowHelp(Me.Label9, True)
        Me.Label9.Size = New System.Drawing.Size(136, 19)
        Me.Label9.TabIndex = 228
        Me.Label9.Text = "Unit Owner:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOwnId
        '
        Me.txtOwnId.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtOwnId.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOwnId.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtOwnId, "AR_Form_DrDed.htm#DrDed_txtOwnId")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtOwnId, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtOwnId.Location = New System.Drawing.Point(160, 48)
        Me.txtOwnId.MaxLength = 20
        Me.txtOwnId.Name = "txtOwnId"
        Me.CNetHelpProvider.SetShowHelp(Me.txtOwnId, True)
        Me.txtOwnId.Size = New System.Drawing.Size(211, 20)
        Me.txtOwnId.TabIndex = 1
        Me.txtOwnId.Tag = "OWNID"
        '
        'lblUnitNo
        '
        Me.lblUnitNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblUnitNo, "AR_Form_DrDed.htm#DrDed_lblUnitNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblUnitNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblUnitNo.Location = New System.Drawing.Point(296, 24)
        Me.lblUnitNo.Name = "lblUnitNo"
        Me.CNetHelpProvider.SetShowHelp(Me.lblUnitNo, True)
        Me.lblUnitNo.Size = New System.Drawing.Size(485, 19)
        Me.lblUnitNo.TabIndex = 227
        Me.lblUnitNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label8, "AR_Form_DrDed.htm#DrDed_Label8")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label8, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label8.Location = New System.Drawing.Point(24, 24)
        Me.Label8.Name = "Label8"
        Me.CNetHelpProvider.SetShowHelp(Me.Label8, True)
        Me.Label8.Size = New System.Drawing.Size(136, 19)
        Me.Label8.TabIndex = 226
        Me.Label8.Text = "Truck - Unit #:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUnitNo
        '
        Me.txtUnitNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtUnitNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUnitNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtUnitNo, "AR_Form_DrDed.htm#DrDed_txtUnitNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtUnitNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtUnitNo.Location = New System.Drawing.Point(160, 24)
        Me.txtUnitNo.MaxLength = 12
        Me.txtUnitNo.Name = "txtUnitNo"
        Me.CNetHelpProvider.SetShowHelp(Me.txtUnitNo, True)
        Me.txtUnitNo.Size = New System.Drawing.Size(129, 20)
        Me.txtUnitNo.TabIndex = 0
        Me.txtUnitNo.Tag = "UNITNO"
        '
        'lblDriverName
        '
        Me.lblDriverName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblDriverName, "AR_Form_DrDed.htm#DrDed_lblDriverName")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblDriverName, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblDriverName.Location = New System.Drawing.Point(376, 128)
        Me.lblDriverName.Name = "lblDriverName"
        Me.CNetHelpProvider.SetShowHelp(Me.lblDriverName, True)
        Me.lblDriverName.Size = New System.Drawing.Size(403, 19)
        Me.lblDriverName.TabIndex = 225
        Me.lblDriverName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPickFrom
        '
        Me.txtPickFrom.BackColor = System.Drawing.Color.White
        Me.txtPickFrom.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtPickFrom, "AR_Form_DrDed.htm#DrDed_txtPickFrom")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtPickFrom, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPickFrom.Location = New System.Drawing.Point(160, 224)
        Me.txtPickFrom.MaxLength = 50
        Me.txtPickFrom.Name = "txtPickFrom"
        Me.CNetHelpProvider.SetShowHelp(Me.txtPickFrom, True)
        Me.txtPickFrom.Size = New System.Drawing.Size(526, 20)
        Me.txtPickFrom.TabIndex = 6
        Me.txtPickFrom.Tag = "PICKFROM"
        '
        'lblPickup
        '
        Me.lblPickup.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPickup, "AR_Form_DrDed.htm#DrDed_lblPickup")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPickup, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPickup.Location = New System.Drawing.Point(24, 224)
        Me.lblPickup.Name = "lblPickup"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPickup, True)
        Me.lblPickup.Size = New System.Drawing.Size(136, 19)
        Me.lblPickup.TabIndex = 223
        Me.lblPickup.Text = "Description:"
        Me.lblPickup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDate
        '
        Me.lblDate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblDate, "AR_Form_DrDed.htm#DrDed_lblDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblDate.Location = New System.Drawing.Point(24, 192)
        Me.lblDate.Name = "lblDate"
        Me.CNetHelpProvider.SetShowHelp(Me.lblDate, True)
        Me.lblDate.Size = New System.Drawing.Size(136, 19)
        Me.lblDate.TabIndex = 222
        Me.lblDate.Text = "Date:"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DDrDate
        '
        Me.C1DDrDate.AllowSpinLoop = False
        Me.C1DDrDate.BackColor = System.Drawing.Color.White
        Me.C1DDrDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DDrDate.Calendar.DayNameLength = 1
        Me.C1DDrDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DDrDate.EmptyAsNull = True
        Me.C1DDrDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DDrDate.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1DDrDate, "AR_Form_DrDed.htm#DrDed_C1DDrDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1DDrDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DDrDate.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1DDrDate.Location = New System.Drawing.Point(160, 192)
        Me.C1DDrDate.Name = "C1DDrDate"
        Me.CNetHelpProvider.SetShowHelp(Me.C1DDrDate, True)
        Me.C1DDrDate.Size = New System.Drawing.Size(144, 19)
        Me.C1DDrDate.TabIndex = 4
        Me.C1DDrDate.Tag = "DRDATE"
        '
        'lblAmount
        '
        Me.lblAmount.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblAmount, "AR_Form_DrDed.htm#DrDed_lblAmount")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblAmount, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblAmount.Location = New System.Drawing.Point(368, 192)
        Me.lblAmount.Name = "lblAmount"
        Me.CNetHelpProvider.SetShowHelp(Me.lblAmount, True)
        Me.lblAmount.Size = New System.Drawing.Size(172, 19)
        Me.lblAmount.TabIndex = 221
        Me.lblAmount.Text = "Amount:"
        Me.lblAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NAmount
        '
        Me.C1NAmount.BackColor = System.Drawing.Color.White
        Me.C1NAmount.DataType = GetType(Double)
        Me.C1NAmount.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NAmount, "AR_Form_DrDed.htm#DrDed_C1NAmount")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NAmount, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NAmount.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NAmount.Location = New System.Drawing.Point(544, 192)
        Me.C1NAmount.Name = "C1NAmount"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NAmount, True)
        Me.C1NAmount.Size = New System.Drawing.Size(149, 18)
        Me.C1NAmount.TabIndex = 5
        Me.C1NAmount.Tag = "AMOUNT"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label4, "AR_Form_DrDed.htm#DrDed_Label4")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label4, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label4.Location = New System.Drawing.Point(50, 256)
        Me.Label4.Name = "Label4"
        Me.CNetHelpProvider.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(108, 15)
        Me.Label4.TabIndex = 220
        Me.Label4.Text = "Notes:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label3, "AR_Form_DrDed.htm#DrDed_Label3")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(24, 128)
        Me.Label3.Name = "Label3"
        Me.CNetHelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(136, 19)
        Me.Label3.TabIndex = 219
        Me.Label3.Text = "Driver ID:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDriverId
        '
        Me.txtDriverId.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtDriverId.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDriverId.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtDriverId, "AR_Form_DrDed.htm#DrDed_txtDriverId")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtDriverId, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtDriverId.Location = New System.Drawing.Point(160, 128)
        Me.txtDriverId.MaxLength = 20
        Me.txtDriverId.Name = "txtDriverId"
        Me.CNetHelpProvider.SetShowHelp(Me.txtDriverId, True)
        Me.txtDriverId.Size = New System.Drawing.Size(211, 20)
        Me.txtDriverId.TabIndex = 2
        Me.txtDriverId.Tag = "DRIVERID"
        '
        'txtDescription
        '
        Me.txtDescription.BackColor = System.Drawing.Color.White
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtDescription, "AR_Form_DrDed.htm#DrDed_txtDescription")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtDescription, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtDescription.Location = New System.Drawing.Point(160, 256)
        Me.txtDescription.MaxLength = 60
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.CNetHelpProvider.SetShowHelp(Me.txtDescription, True)
        Me.txtDescription.Size = New System.Drawing.Size(624, 20)
        Me.txtDescription.TabIndex = 7
        '
        'lblOwnDed
        '
        Me.lblOwnDed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOwnDed.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblOwnDed, "AR_Form_DrDed.htm#DrDed_lblOwnDed")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblOwnDed, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblOwnDed.Location = New System.Drawing.Point(160, 72)
        Me.lblOwnDed.Name = "lblOwnDed"
        Me.CNetHelpProvider.SetShowHelp(Me.lblOwnDed, True)
        Me.lblOwnDed.Size = New System.Drawing.Size(592, 40)
        Me.lblOwnDed.TabIndex = 232
        Me.lblOwnDed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbInvType
        '
        Me.CmbInvType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CNetHelpProvider.SetHelpKeyword(Me.CmbInvType, "AR_Form_DrDed.htm#DrDed_CmbInvType")
        Me.CNetHelpProvider.SetHelpNavigator(Me.CmbInvType, System.Windows.Forms.HelpNavigator.Topic)
        Me.CmbInvType.Items.AddRange(New Object() {"DEDUCTION", "OTHER PAY"})
        Me.CmbInvType.Location = New System.Drawing.Point(160, 160)
        Me.CmbInvType.Name = "CmbInvType"
        Me.CNetHelpProvider.SetShowHelp(Me.CmbInvType, True)
        Me.CmbInvType.Size = New System.Drawing.Size(208, 21)
        Me.CmbInvType.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label1, "AR_Form_DrDed.htm#DrDed_Label1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(24, 160)
        Me.Label1.Name = "Label1"
        Me.CNetHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(136, 19)
        Me.Label1.TabIndex = 234
        Me.Label1.Text = "Type:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = ""
        Me.btnCancel.AccessibleName = ""
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnCancel, "AR_Form_DrDed.htm#DrDed_btnCancel")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnCancel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(556, 299)
        Me.btnCancel.Name = "btnCancel"
        Me.CNetHelpProvider.SetShowHelp(Me.btnCancel, True)
        Me.btnCancel.Size = New System.Drawing.Size(90, 27)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.AccessibleDescription = ""
        Me.btnSave.AccessibleName = ""
        Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnSave, "AR_Form_DrDed.htm#DrDed_btnSave")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnSave, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(361, 299)
        Me.btnSave.Name = "btnSave"
        Me.CNetHelpProvider.SetShowHelp(Me.btnSave, True)
        Me.btnSave.Size = New System.Drawing.Size(90, 27)
        Me.btnSave.TabIndex = 9
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox1, "AR_Form_DrDed.htm#DrDed_GroupBox1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 288)
        Me.GroupBox1.Name = "GroupBox1"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(804, 2)
        Me.GroupBox1.TabIndex = 235
        Me.GroupBox1.TabStop = False
        '
        'btnCheque
        '
        Me.btnCheque.AccessibleDescription = ""
        Me.btnCheque.AccessibleName = ""
        Me.btnCheque.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnCheque, "AR_Form_DrDed.htm#DrDed_btnCheque")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnCheque, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnCheque.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCheque.Location = New System.Drawing.Point(175, 299)
        Me.btnCheque.Name = "btnCheque"
        Me.CNetHelpProvider.SetShowHelp(Me.btnCheque, True)
        Me.btnCheque.Size = New System.Drawing.Size(90, 27)
        Me.btnCheque.TabIndex = 8
        Me.btnCheque.Text = "&Print Cheque"
        Me.btnCheque.UseVisualStyleBackColor = False
        '
        'Pdoc
        '
        Me.Pdoc.DocumentInfo.Creator = "C1Reports Engine version 2.6.20112.54405"
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "AR.chm"
        '
        'C1RepCheq
        '
        Me.C1RepCheq.DisposeC1Document = True
        Me.C1RepCheq.ReportDefinition = resources.GetString("C1RepCheq.ReportDefinition")
        Me.C1RepCheq.ReportName = "C1Report1"
        '
        'C1SL
        '
        Me.C1SL.SetAutoResize(Me, True)
        '
        'DrDed
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(802, 338)
        Me.Controls.Add(Me.btnCheque)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CmbInvType)
        Me.Controls.Add(Me.lblOwnDed)
        Me.Controls.Add(Me.lblOwner)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtOwnId)
        Me.Controls.Add(Me.lblUnitNo)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtUnitNo)
        Me.Controls.Add(Me.lblDriverName)
        Me.Controls.Add(Me.txtPickFrom)
        Me.Controls.Add(Me.lblPickup)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.C1DDrDate)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.C1NAmount)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtDriverId)
        Me.Controls.Add(Me.txtDescription)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.CNetHelpProvider.SetHelpKeyword(Me, "AR_Form_DrDed.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DrDed"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Deductions and Other Expense"
        CType(Me.C1DDrDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pdoc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1RepCheq, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
