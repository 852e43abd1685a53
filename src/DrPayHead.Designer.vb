<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DrPayHead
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DrPayHead))
        Me.LblType = New System.Windows.Forms.Label
        Me.lblPaidTo = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtPaidTo = New System.Windows.Forms.TextBox
        Me.lblDate = New System.Windows.Forms.Label
        Me.C1DFromDate = New C1.Win.C1Input.C1DateEdit
        Me.Label1 = New System.Windows.Forms.Label
        Me.C1DToDate = New C1.Win.C1Input.C1DateEdit
        Me.Label2 = New System.Windows.Forms.Label
        Me.C1DCheqDate = New C1.Win.C1Input.C1DateEdit
        Me.Label3 = New System.Windows.Forms.Label
        Me.C1DPayDate = New C1.Win.C1Input.C1DateEdit
        Me.Label4 = New System.Windows.Forms.Label
        Me.CmbPayType = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtCheqNo = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.lblAmount = New System.Windows.Forms.Label
        Me.C1NCheqAmt = New C1.Win.C1Input.C1NumericEdit
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnCheque = New System.Windows.Forms.Button
        Me.C1SizerL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.Pdoc = New C1.C1Preview.C1PrintDocument
        Me.SyraLioHelpProvider = New System.Windows.Forms.HelpProvider
        Me.C1RepCheq = New C1.C1Report.C1Report
        CType(Me.C1DFromDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DToDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DCheqDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DPayDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NCheqAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SizerL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pdoc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1RepCheq, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblType
        '
        Me.LblType.BackColor = System.Drawing.Color.SkyBlue
        Me.LblType.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblType.ForeColor = System.Drawing.Color.Red
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.LblType, "AR_Form_DrPayHead.htm#DrPayHead_LblType")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.LblType, System.Windows.Forms.HelpNavigator.Topic)
        Me.LblType.Location = New System.Drawing.Point(312, 16)
        Me.LblType.Name = "LblType"
        Me.SyraLioHelpProvider.SetShowHelp(Me.LblType, True)
        Me.LblType.Size = New System.Drawing.Size(216, 24)
        Me.LblType.TabIndex = 0
        Me.LblType.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPaidTo
        '
        Me.lblPaidTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblPaidTo, "AR_Form_DrPayHead.htm#DrPayHead_lblPaidTo")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblPaidTo, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPaidTo.Location = New System.Drawing.Point(384, 56)
        Me.lblPaidTo.Name = "lblPaidTo"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblPaidTo, True)
        Me.lblPaidTo.Size = New System.Drawing.Size(403, 19)
        Me.lblPaidTo.TabIndex = 232
        Me.lblPaidTo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label9, "AR_Form_DrPayHead.htm#DrPayHead_Label9")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label9, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label9.Location = New System.Drawing.Point(32, 56)
        Me.Label9.Name = "Label9"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label9, True)
        Me.Label9.Size = New System.Drawing.Size(136, 19)
        Me.Label9.TabIndex = 231
        Me.Label9.Text = "Pay To:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPaidTo
        '
        Me.txtPaidTo.BackColor = System.Drawing.Color.White
        Me.txtPaidTo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPaidTo.Enabled = False
        Me.txtPaidTo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtPaidTo, "AR_Form_DrPayHead.htm#DrPayHead_txtPaidTo")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtPaidTo, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPaidTo.Location = New System.Drawing.Point(168, 56)
        Me.txtPaidTo.MaxLength = 20
        Me.txtPaidTo.Name = "txtPaidTo"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtPaidTo, True)
        Me.txtPaidTo.Size = New System.Drawing.Size(211, 20)
        Me.txtPaidTo.TabIndex = 10
        Me.txtPaidTo.Tag = "OWNID"
        '
        'lblDate
        '
        Me.lblDate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblDate, "AR_Form_DrPayHead.htm#DrPayHead_lblDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblDate.Location = New System.Drawing.Point(32, 88)
        Me.lblDate.Name = "lblDate"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblDate, True)
        Me.lblDate.Size = New System.Drawing.Size(136, 19)
        Me.lblDate.TabIndex = 234
        Me.lblDate.Text = "Select From Date:"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DFromDate
        '
        Me.C1DFromDate.AllowSpinLoop = False
        Me.C1DFromDate.BackColor = System.Drawing.Color.White
        Me.C1DFromDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DFromDate.Calendar.DayNameLength = 1
        Me.C1DFromDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DFromDate.EmptyAsNull = True
        Me.C1DFromDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DFromDate.FormatType = C1.Win.C1Input.FormatTypeEnum.LongDate
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1DFromDate, "AR_Form_DrPayHead.htm#DrPayHead_C1DFromDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1DFromDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DFromDate.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1DFromDate.Location = New System.Drawing.Point(168, 88)
        Me.C1DFromDate.Name = "C1DFromDate"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1DFromDate, True)
        Me.C1DFromDate.Size = New System.Drawing.Size(144, 19)
        Me.C1DFromDate.TabIndex = 0
        Me.C1DFromDate.Tag = Nothing
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label1, "AR_Form_DrPayHead.htm#DrPayHead_Label1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(392, 88)
        Me.Label1.Name = "Label1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(136, 19)
        Me.Label1.TabIndex = 236
        Me.Label1.Text = "Select To Date:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DToDate
        '
        Me.C1DToDate.AllowSpinLoop = False
        Me.C1DToDate.BackColor = System.Drawing.Color.White
        Me.C1DToDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DToDate.Calendar.DayNameLength = 1
        Me.C1DToDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DToDate.EmptyAsNull = True
        Me.C1DToDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DToDate.FormatType = C1.Win.C1Input.FormatTypeEnum.LongDate
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1DToDate, "AR_Form_DrPayHead.htm#DrPayHead_C1DToDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1DToDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DToDate.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1DToDate.Location = New System.Drawing.Point(528, 88)
        Me.C1DToDate.Name = "C1DToDate"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1DToDate, True)
        Me.C1DToDate.Size = New System.Drawing.Size(144, 19)
        Me.C1DToDate.TabIndex = 1
        Me.C1DToDate.Tag = Nothing
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label2, "AR_Form_DrPayHead.htm#DrPayHead_Label2")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(392, 144)
        Me.Label2.Name = "Label2"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(136, 19)
        Me.Label2.TabIndex = 238
        Me.Label2.Text = "Cheque Date:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DCheqDate
        '
        Me.C1DCheqDate.AllowSpinLoop = False
        Me.C1DCheqDate.BackColor = System.Drawing.Color.White
        Me.C1DCheqDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DCheqDate.Calendar.DayNameLength = 1
        Me.C1DCheqDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DCheqDate.EmptyAsNull = True
        Me.C1DCheqDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DCheqDate.FormatType = C1.Win.C1Input.FormatTypeEnum.LongDate
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1DCheqDate, "AR_Form_DrPayHead.htm#DrPayHead_C1DCheqDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1DCheqDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DCheqDate.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1DCheqDate.Location = New System.Drawing.Point(528, 144)
        Me.C1DCheqDate.Name = "C1DCheqDate"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1DCheqDate, True)
        Me.C1DCheqDate.Size = New System.Drawing.Size(144, 19)
        Me.C1DCheqDate.TabIndex = 4
        Me.C1DCheqDate.Tag = Nothing
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label3, "AR_Form_DrPayHead.htm#DrPayHead_Label3")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(32, 176)
        Me.Label3.Name = "Label3"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(136, 19)
        Me.Label3.TabIndex = 240
        Me.Label3.Text = "Payment Date:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DPayDate
        '
        Me.C1DPayDate.AllowSpinLoop = False
        Me.C1DPayDate.BackColor = System.Drawing.Color.White
        Me.C1DPayDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DPayDate.Calendar.DayNameLength = 1
        Me.C1DPayDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DPayDate.EmptyAsNull = True
        Me.C1DPayDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DPayDate.FormatType = C1.Win.C1Input.FormatTypeEnum.LongDate
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1DPayDate, "AR_Form_DrPayHead.htm#DrPayHead_C1DPayDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1DPayDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DPayDate.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1DPayDate.Location = New System.Drawing.Point(168, 176)
        Me.C1DPayDate.Name = "C1DPayDate"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1DPayDate, True)
        Me.C1DPayDate.Size = New System.Drawing.Size(144, 19)
        Me.C1DPayDate.TabIndex = 5
        Me.C1DPayDate.Tag = Nothing
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label4, "AR_Form_DrPayHead.htm#DrPayHead_Label4")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label4, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label4.Location = New System.Drawing.Point(32, 112)
        Me.Label4.Name = "Label4"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(136, 19)
        Me.Label4.TabIndex = 242
        Me.Label4.Text = "Payment Type:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbPayType
        '
        Me.CmbPayType.BackColor = System.Drawing.Color.White
        Me.CmbPayType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPayType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.CmbPayType, "AR_Form_DrPayHead.htm#DrPayHead_CmbPayType")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.CmbPayType, System.Windows.Forms.HelpNavigator.Topic)
        Me.CmbPayType.Location = New System.Drawing.Point(168, 112)
        Me.CmbPayType.Name = "CmbPayType"
        Me.SyraLioHelpProvider.SetShowHelp(Me.CmbPayType, True)
        Me.CmbPayType.Size = New System.Drawing.Size(274, 22)
        Me.CmbPayType.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label5, "AR_Form_DrPayHead.htm#DrPayHead_Label5")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label5, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label5.Location = New System.Drawing.Point(32, 144)
        Me.Label5.Name = "Label5"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label5, True)
        Me.Label5.Size = New System.Drawing.Size(136, 19)
        Me.Label5.TabIndex = 244
        Me.Label5.Text = "Cheque Number:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCheqNo
        '
        Me.txtCheqNo.BackColor = System.Drawing.Color.White
        Me.txtCheqNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCheqNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtCheqNo, "AR_Form_DrPayHead.htm#DrPayHead_txtCheqNo")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtCheqNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCheqNo.Location = New System.Drawing.Point(168, 144)
        Me.txtCheqNo.MaxLength = 20
        Me.txtCheqNo.Name = "txtCheqNo"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtCheqNo, True)
        Me.txtCheqNo.Size = New System.Drawing.Size(211, 20)
        Me.txtCheqNo.TabIndex = 3
        Me.txtCheqNo.Tag = ""
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label6, "AR_Form_DrPayHead.htm#DrPayHead_Label6")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label6, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label6.Location = New System.Drawing.Point(58, 208)
        Me.Label6.Name = "Label6"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label6, True)
        Me.Label6.Size = New System.Drawing.Size(108, 15)
        Me.Label6.TabIndex = 246
        Me.Label6.Text = "Notes:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDescription
        '
        Me.txtDescription.BackColor = System.Drawing.Color.White
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtDescription, "AR_Form_DrPayHead.htm#DrPayHead_txtDescription")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtDescription, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtDescription.Location = New System.Drawing.Point(168, 208)
        Me.txtDescription.MaxLength = 60
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtDescription, True)
        Me.txtDescription.Size = New System.Drawing.Size(624, 20)
        Me.txtDescription.TabIndex = 6
        '
        'lblAmount
        '
        Me.lblAmount.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblAmount, "AR_Form_DrPayHead.htm#DrPayHead_lblAmount")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblAmount, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblAmount.Location = New System.Drawing.Point(52, 248)
        Me.lblAmount.Name = "lblAmount"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblAmount, True)
        Me.lblAmount.Size = New System.Drawing.Size(112, 19)
        Me.lblAmount.TabIndex = 248
        Me.lblAmount.Text = "Pay Amount:"
        Me.lblAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NCheqAmt
        '
        Me.C1NCheqAmt.BackColor = System.Drawing.Color.White
        Me.C1NCheqAmt.DataType = GetType(Double)
        Me.C1NCheqAmt.Enabled = False
        Me.C1NCheqAmt.FormatType = C1.Win.C1Input.FormatTypeEnum.FixedPoint
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1NCheqAmt, "AR_Form_DrPayHead.htm#DrPayHead_C1NCheqAmt")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1NCheqAmt, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NCheqAmt.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1NCheqAmt.Location = New System.Drawing.Point(168, 248)
        Me.C1NCheqAmt.Name = "C1NCheqAmt"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1NCheqAmt, True)
        Me.C1NCheqAmt.Size = New System.Drawing.Size(149, 18)
        Me.C1NCheqAmt.TabIndex = 7
        Me.C1NCheqAmt.Tag = Nothing
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = ""
        Me.btnCancel.AccessibleName = ""
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnCancel, "AR_Form_DrPayHead.htm#DrPayHead_btnCancel")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnCancel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(552, 296)
        Me.btnCancel.Name = "btnCancel"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnCancel, True)
        Me.btnCancel.Size = New System.Drawing.Size(94, 25)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.AccessibleDescription = ""
        Me.btnSave.AccessibleName = ""
        Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnSave, "AR_Form_DrPayHead.htm#DrPayHead_btnSave")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnSave, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(384, 296)
        Me.btnSave.Name = "btnSave"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnSave, True)
        Me.btnSave.Size = New System.Drawing.Size(94, 25)
        Me.btnSave.TabIndex = 9
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox1, "AR_Form_DrPayHead.htm#DrPayHead_GroupBox1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 280)
        Me.GroupBox1.Name = "GroupBox1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(860, 2)
        Me.GroupBox1.TabIndex = 251
        Me.GroupBox1.TabStop = False
        '
        'btnCheque
        '
        Me.btnCheque.AccessibleDescription = ""
        Me.btnCheque.AccessibleName = ""
        Me.btnCheque.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnCheque, "AR_Form_DrPayHead.htm#DrPayHead_btnCheque")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnCheque, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnCheque.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCheque.Location = New System.Drawing.Point(208, 296)
        Me.btnCheque.Name = "btnCheque"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnCheque, True)
        Me.btnCheque.Size = New System.Drawing.Size(94, 25)
        Me.btnCheque.TabIndex = 8
        Me.btnCheque.Text = "&Print Cheque"
        Me.btnCheque.UseVisualStyleBackColor = False
        '
        'Pdoc
        '
        Me.Pdoc.DocumentInfo.Creator = "C1Reports Engine version 2.6.20112.54405"
        '
        'SyraLioHelpProvider
        '
        Me.SyraLioHelpProvider.HelpNamespace = "AR.chm"
        '
        'C1RepCheq
        '
        Me.C1RepCheq.DisposeC1Document = True
        Me.C1RepCheq.ReportDefinition = resources.GetString("C1RepCheq.ReportDefinition")
        Me.C1RepCheq.ReportName = "C1Report1"
        '
        'C1SizerL
        '
        Me.C1SizerL.SetAutoResize(Me, True)
        '
        'DrPayHead
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(858, 330)
        Me.Controls.Add(Me.btnCheque)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.C1NCheqAmt)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtCheqNo)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.CmbPayType)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.C1DPayDate)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.C1DCheqDate)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.C1DToDate)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.C1DFromDate)
        Me.Controls.Add(Me.lblPaidTo)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtPaidTo)
        Me.Controls.Add(Me.LblType)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.SyraLioHelpProvider.SetHelpKeyword(Me, "AR_Form_DrPayHead.htm")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DrPayHead"
        Me.SyraLioHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Driver / Owner Payment"
        CType(Me.C1DFromDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DToDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DCheqDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DPayDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NCheqAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SizerL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pdoc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1RepCheq, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblType As System.Windows.Forms.Label
    Friend WithEvents lblPaidTo As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtPaidTo As System.Windows.Forms.TextBox
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents C1DFromDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents C1DToDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents C1DCheqDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents C1DPayDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CmbPayType As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCheqNo As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1NCheqAmt As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents btnCheque As System.Windows.Forms.Button
    Friend WithEvents C1SizerL As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents Pdoc As C1.C1Preview.C1PrintDocument
    Friend WithEvents SyraLioHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents C1RepCheq As C1.C1Report.C1Report
End Class
