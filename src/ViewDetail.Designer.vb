<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewDetail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ViewDetail))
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
        Me.Label6 = New System.Windows.Forms.Label()
        Me.C1NAmount = New C1.Win.C1Input.C1NumericEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDriverId = New System.Windows.Forms.TextBox()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblJobNo = New System.Windows.Forms.Label()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.C1DDrDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTrailer
        '
        Me.lblTrailer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblTrailer, "AR_Form_ViewDetail.htm#ViewDetail_lblTrailer")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblTrailer, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblTrailer.Location = New System.Drawing.Point(257, 198)
        Me.lblTrailer.Name = "lblTrailer"
        Me.CNetHelpProvider.SetShowHelp(Me.lblTrailer, True)
        Me.lblTrailer.Size = New System.Drawing.Size(482, 19)
        Me.lblTrailer.TabIndex = 209
        Me.lblTrailer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label10, "AR_Form_ViewDetail.htm#ViewDetail_Label10")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label10, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label10.Location = New System.Drawing.Point(12, 198)
        Me.Label10.Name = "Label10"
        Me.CNetHelpProvider.SetShowHelp(Me.Label10, True)
        Me.Label10.Size = New System.Drawing.Size(107, 18)
        Me.Label10.TabIndex = 208
        Me.Label10.Text = "Trailer:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTrUnitNo
        '
        Me.txtTrUnitNo.BackColor = System.Drawing.Color.White
        Me.txtTrUnitNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTrUnitNo.Enabled = False
        Me.txtTrUnitNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtTrUnitNo, "AR_Form_ViewDetail.htm#ViewDetail_txtTrUnitNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtTrUnitNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtTrUnitNo.Location = New System.Drawing.Point(123, 198)
        Me.txtTrUnitNo.MaxLength = 12
        Me.txtTrUnitNo.Name = "txtTrUnitNo"
        Me.CNetHelpProvider.SetShowHelp(Me.txtTrUnitNo, True)
        Me.txtTrUnitNo.Size = New System.Drawing.Size(130, 20)
        Me.txtTrUnitNo.TabIndex = 12
        Me.txtTrUnitNo.Tag = "TRUNITNO"
        '
        'lblOwner
        '
        Me.lblOwner.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblOwner, "AR_Form_ViewDetail.htm#ViewDetail_lblOwner")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblOwner, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblOwner.Location = New System.Drawing.Point(337, 172)
        Me.lblOwner.Name = "lblOwner"
        Me.CNetHelpProvider.SetShowHelp(Me.lblOwner, True)
        Me.lblOwner.Size = New System.Drawing.Size(402, 19)
        Me.lblOwner.TabIndex = 206
        Me.lblOwner.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label9, "AR_Form_ViewDetail.htm#ViewDetail_Label9")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label9, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label9.Location = New System.Drawing.Point(12, 172)
        Me.Label9.Name = "Label9"
        Me.CNetHelpProvider.SetShowHelp(Me.Label9, True)
        Me.Label9.Size = New System.Drawing.Size(107, 18)
        Me.Label9.TabIndex = 205
        Me.Label9.Text = "Unit Owner:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOwnId
        '
        Me.txtOwnId.BackColor = System.Drawing.Color.White
        Me.txtOwnId.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOwnId.Enabled = False
        Me.txtOwnId.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtOwnId, "AR_Form_ViewDetail.htm#ViewDetail_txtOwnId")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtOwnId, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtOwnId.Location = New System.Drawing.Point(123, 172)
        Me.txtOwnId.MaxLength = 20
        Me.txtOwnId.Name = "txtOwnId"
        Me.CNetHelpProvider.SetShowHelp(Me.txtOwnId, True)
        Me.txtOwnId.Size = New System.Drawing.Size(210, 20)
        Me.txtOwnId.TabIndex = 11
        Me.txtOwnId.Tag = "OWNID"
        '
        'lblUnitNo
        '
        Me.lblUnitNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblUnitNo, "AR_Form_ViewDetail.htm#ViewDetail_lblUnitNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblUnitNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblUnitNo.Location = New System.Drawing.Point(257, 147)
        Me.lblUnitNo.Name = "lblUnitNo"
        Me.CNetHelpProvider.SetShowHelp(Me.lblUnitNo, True)
        Me.lblUnitNo.Size = New System.Drawing.Size(482, 19)
        Me.lblUnitNo.TabIndex = 203
        Me.lblUnitNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label8, "AR_Form_ViewDetail.htm#ViewDetail_Label8")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label8, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label8.Location = New System.Drawing.Point(12, 147)
        Me.Label8.Name = "Label8"
        Me.CNetHelpProvider.SetShowHelp(Me.Label8, True)
        Me.Label8.Size = New System.Drawing.Size(107, 18)
        Me.Label8.TabIndex = 202
        Me.Label8.Text = "Truck - Unit #:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUnitNo
        '
        Me.txtUnitNo.BackColor = System.Drawing.Color.White
        Me.txtUnitNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUnitNo.Enabled = False
        Me.txtUnitNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtUnitNo, "AR_Form_ViewDetail.htm#ViewDetail_txtUnitNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtUnitNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtUnitNo.Location = New System.Drawing.Point(123, 147)
        Me.txtUnitNo.MaxLength = 12
        Me.txtUnitNo.Name = "txtUnitNo"
        Me.CNetHelpProvider.SetShowHelp(Me.txtUnitNo, True)
        Me.txtUnitNo.Size = New System.Drawing.Size(130, 20)
        Me.txtUnitNo.TabIndex = 10
        Me.txtUnitNo.Tag = "UNITNO"
        '
        'lblDriverName
        '
        Me.lblDriverName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblDriverName, "AR_Form_ViewDetail.htm#ViewDetail_lblDriverName")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblDriverName, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblDriverName.Location = New System.Drawing.Point(337, 123)
        Me.lblDriverName.Name = "lblDriverName"
        Me.CNetHelpProvider.SetShowHelp(Me.lblDriverName, True)
        Me.lblDriverName.Size = New System.Drawing.Size(402, 19)
        Me.lblDriverName.TabIndex = 200
        Me.lblDriverName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDropAt
        '
        Me.txtDropAt.BackColor = System.Drawing.Color.White
        Me.txtDropAt.Enabled = False
        Me.txtDropAt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtDropAt, "AR_Form_ViewDetail.htm#ViewDetail_txtDropAt")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtDropAt, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtDropAt.Location = New System.Drawing.Point(123, 98)
        Me.txtDropAt.MaxLength = 100
        Me.txtDropAt.Name = "txtDropAt"
        Me.CNetHelpProvider.SetShowHelp(Me.txtDropAt, True)
        Me.txtDropAt.Size = New System.Drawing.Size(816, 20)
        Me.txtDropAt.TabIndex = 8
        Me.txtDropAt.Tag = "DROPAT"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label2, "AR_Form_ViewDetail.htm#ViewDetail_Label2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(12, 98)
        Me.Label2.Name = "Label2"
        Me.CNetHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(107, 18)
        Me.Label2.TabIndex = 198
        Me.Label2.Text = "Delivered To:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPickFrom
        '
        Me.txtPickFrom.BackColor = System.Drawing.Color.White
        Me.txtPickFrom.Enabled = False
        Me.txtPickFrom.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtPickFrom, "AR_Form_ViewDetail.htm#ViewDetail_txtPickFrom")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtPickFrom, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPickFrom.Location = New System.Drawing.Point(123, 73)
        Me.txtPickFrom.MaxLength = 100
        Me.txtPickFrom.Name = "txtPickFrom"
        Me.CNetHelpProvider.SetShowHelp(Me.txtPickFrom, True)
        Me.txtPickFrom.Size = New System.Drawing.Size(816, 20)
        Me.txtPickFrom.TabIndex = 7
        Me.txtPickFrom.Tag = "PICKFROM"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label1, "AR_Form_ViewDetail.htm#ViewDetail_Label1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(12, 73)
        Me.Label1.Name = "Label1"
        Me.CNetHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(107, 18)
        Me.Label1.TabIndex = 196
        Me.Label1.Text = "Pickup FROM:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label7, "AR_Form_ViewDetail.htm#ViewDetail_Label7")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label7, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label7.Location = New System.Drawing.Point(12, 46)
        Me.Label7.Name = "Label7"
        Me.CNetHelpProvider.SetShowHelp(Me.Label7, True)
        Me.Label7.Size = New System.Drawing.Size(107, 18)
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
        Me.C1DDrDate.Enabled = False
        Me.C1DDrDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DDrDate.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1DDrDate, "AR_Form_ViewDetail.htm#ViewDetail_C1DDrDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1DDrDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DDrDate.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1DDrDate.Location = New System.Drawing.Point(123, 46)
        Me.C1DDrDate.Name = "C1DDrDate"
        Me.CNetHelpProvider.SetShowHelp(Me.C1DDrDate, True)
        Me.C1DDrDate.Size = New System.Drawing.Size(146, 19)
        Me.C1DDrDate.TabIndex = 5
        Me.C1DDrDate.Tag = "DRDATE"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label6, "AR_Form_ViewDetail.htm#ViewDetail_Label6")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label6, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label6.Location = New System.Drawing.Point(321, 46)
        Me.Label6.Name = "Label6"
        Me.CNetHelpProvider.SetShowHelp(Me.Label6, True)
        Me.Label6.Size = New System.Drawing.Size(172, 18)
        Me.Label6.TabIndex = 190
        Me.Label6.Text = "Driver/Owner Pay Amount:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NAmount
        '
        Me.C1NAmount.BackColor = System.Drawing.Color.White
        Me.C1NAmount.DataType = GetType(Double)
        Me.C1NAmount.Enabled = False
        Me.C1NAmount.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NAmount, "AR_Form_ViewDetail.htm#ViewDetail_C1NAmount")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NAmount, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NAmount.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NAmount.Location = New System.Drawing.Point(497, 46)
        Me.C1NAmount.Name = "C1NAmount"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NAmount, True)
        Me.C1NAmount.Size = New System.Drawing.Size(151, 18)
        Me.C1NAmount.TabIndex = 6
        Me.C1NAmount.Tag = "AMOUNT"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label4, "AR_Form_ViewDetail.htm#ViewDetail_Label4")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label4, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label4.Location = New System.Drawing.Point(12, 254)
        Me.Label4.Name = "Label4"
        Me.CNetHelpProvider.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(107, 18)
        Me.Label4.TabIndex = 175
        Me.Label4.Text = "Notes:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label3, "AR_Form_ViewDetail.htm#ViewDetail_Label3")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(12, 123)
        Me.Label3.Name = "Label3"
        Me.CNetHelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(107, 18)
        Me.Label3.TabIndex = 174
        Me.Label3.Text = "Driver ID:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDriverId
        '
        Me.txtDriverId.BackColor = System.Drawing.Color.White
        Me.txtDriverId.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDriverId.Enabled = False
        Me.txtDriverId.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtDriverId, "AR_Form_ViewDetail.htm#ViewDetail_txtDriverId")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtDriverId, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtDriverId.Location = New System.Drawing.Point(123, 123)
        Me.txtDriverId.MaxLength = 20
        Me.txtDriverId.Name = "txtDriverId"
        Me.CNetHelpProvider.SetShowHelp(Me.txtDriverId, True)
        Me.txtDriverId.Size = New System.Drawing.Size(210, 20)
        Me.txtDriverId.TabIndex = 9
        Me.txtDriverId.Tag = "DRIVERID"
        '
        'txtDescription
        '
        Me.txtDescription.BackColor = System.Drawing.Color.White
        Me.txtDescription.Enabled = False
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtDescription, "AR_Form_ViewDetail.htm#ViewDetail_txtDescription")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtDescription, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtDescription.Location = New System.Drawing.Point(123, 243)
        Me.txtDescription.MaxLength = 100
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.CNetHelpProvider.SetShowHelp(Me.txtDescription, True)
        Me.txtDescription.Size = New System.Drawing.Size(827, 36)
        Me.txtDescription.TabIndex = 13
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox1, "AR_Form_ViewDetail.htm#ViewDetail_GroupBox1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 37)
        Me.GroupBox1.Name = "GroupBox1"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(965, 2)
        Me.GroupBox1.TabIndex = 78
        Me.GroupBox1.TabStop = False
        '
        'lblJobNo
        '
        Me.lblJobNo.BackColor = System.Drawing.Color.SkyBlue
        Me.lblJobNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblJobNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJobNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblJobNo, "AR_Form_ViewDetail.htm#ViewDetail_lblJobNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblJobNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblJobNo.Location = New System.Drawing.Point(375, 9)
        Me.lblJobNo.Name = "lblJobNo"
        Me.CNetHelpProvider.SetShowHelp(Me.lblJobNo, True)
        Me.lblJobNo.Size = New System.Drawing.Size(178, 24)
        Me.lblJobNo.TabIndex = 77
        Me.lblJobNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnExit
        '
        Me.BtnExit.AccessibleDescription = ""
        Me.BtnExit.AccessibleName = ""
        Me.BtnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.BtnExit, "AR_Form_ViewDetail.htm#ViewDetail_BtnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.BtnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.BtnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnExit.Location = New System.Drawing.Point(827, 162)
        Me.BtnExit.Name = "BtnExit"
        Me.CNetHelpProvider.SetShowHelp(Me.BtnExit, True)
        Me.BtnExit.Size = New System.Drawing.Size(90, 28)
        Me.BtnExit.TabIndex = 0
        Me.BtnExit.Text = "E&xit"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "AR.chm"
        '
        'C1SL
        '
        Me.C1SL.SetAutoResize(Me, True)
        '
        'ViewDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(962, 293)
        Me.Controls.Add(Me.lblTrailer)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblJobNo)
        Me.Controls.Add(Me.txtTrUnitNo)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.lblOwner)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.txtOwnId)
        Me.Controls.Add(Me.txtDriverId)
        Me.Controls.Add(Me.lblUnitNo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtUnitNo)
        Me.Controls.Add(Me.C1NAmount)
        Me.Controls.Add(Me.lblDriverName)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtDropAt)
        Me.Controls.Add(Me.C1DDrDate)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtPickFrom)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.CNetHelpProvider.SetHelpKeyword(Me, "AR_Form_ViewDetail.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ViewDetail"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Job Detail"
        CType(Me.C1DDrDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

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
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents C1NAmount As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDriverId As System.Windows.Forms.TextBox
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblJobNo As System.Windows.Forms.Label
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
End Class
