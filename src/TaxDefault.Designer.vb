<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TaxDefault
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

    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents lblPstRate As System.Windows.Forms.Label
    Friend WithEvents C1NPSTRate As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents lblGstRate As System.Windows.Forms.Label
    Friend WithEvents C1NGstRate As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtProvPstText As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtGstNo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFedGSTText As System.Windows.Forms.TextBox
    Friend WithEvents lblGst As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1DGstDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents C1NOldGstRate As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents C1NOldPstRate As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents C1DPstDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents SyraLioHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents Label7 As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TaxDefault))
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.C1NOldPstRate = New C1.Win.C1Input.C1NumericEdit()
        Me.C1DPstDate = New C1.Win.C1Input.C1DateEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.C1NOldGstRate = New C1.Win.C1Input.C1NumericEdit()
        Me.C1DGstDate = New C1.Win.C1Input.C1DateEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtFedGSTText = New System.Windows.Forms.TextBox()
        Me.lblGst = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.lblPstRate = New System.Windows.Forms.Label()
        Me.C1NPSTRate = New C1.Win.C1Input.C1NumericEdit()
        Me.lblGstRate = New System.Windows.Forms.Label()
        Me.C1NGstRate = New C1.Win.C1Input.C1NumericEdit()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtProvPstText = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtGstNo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.SyraLioHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.C1NOldPstRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DPstDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NOldGstRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DGstDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NPSTRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NGstRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label7, "AR_Form_TaxDefault.htm#TaxDefault_Label7")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label7, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label7.Location = New System.Drawing.Point(581, 123)
        Me.Label7.Name = "Label7"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label7, True)
        Me.Label7.Size = New System.Drawing.Size(122, 18)
        Me.Label7.TabIndex = 207
        Me.Label7.Text = "Effective  Date:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label5, "AR_Form_TaxDefault.htm#TaxDefault_Label5")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label5, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label5.Location = New System.Drawing.Point(576, 147)
        Me.Label5.Name = "Label5"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label5, True)
        Me.Label5.Size = New System.Drawing.Size(127, 18)
        Me.Label5.TabIndex = 206
        Me.Label5.Text = "Old Rate %:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NOldPstRate
        '
        Me.C1NOldPstRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NOldPstRate.FormatType = C1.Win.C1Input.FormatTypeEnum.Percent
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1NOldPstRate, "AR_Form_TaxDefault.htm#TaxDefault_C1NOldPstRate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1NOldPstRate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NOldPstRate.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1NOldPstRate.Location = New System.Drawing.Point(704, 147)
        Me.C1NOldPstRate.Name = "C1NOldPstRate"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1NOldPstRate, True)
        Me.C1NOldPstRate.Size = New System.Drawing.Size(127, 19)
        Me.C1NOldPstRate.TabIndex = 8
        Me.C1NOldPstRate.Tag = "OLDPSTRATE"
        Me.C1NOldPstRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'C1DPstDate
        '
        Me.C1DPstDate.AllowSpinLoop = False
        Me.C1DPstDate.BackColor = System.Drawing.Color.White
        Me.C1DPstDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DPstDate.Calendar.DayNameLength = 1
        Me.C1DPstDate.Calendar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DPstDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DPstDate.EmptyAsNull = True
        Me.C1DPstDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DPstDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1DPstDate, "AR_Form_TaxDefault.htm#TaxDefault_C1DPstDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1DPstDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DPstDate.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1DPstDate.Location = New System.Drawing.Point(704, 123)
        Me.C1DPstDate.Name = "C1DPstDate"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1DPstDate, True)
        Me.C1DPstDate.Size = New System.Drawing.Size(136, 19)
        Me.C1DPstDate.TabIndex = 7
        Me.C1DPstDate.Tag = "PSTDATE"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label3, "AR_Form_TaxDefault.htm#TaxDefault_Label3")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(576, 52)
        Me.Label3.Name = "Label3"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(127, 18)
        Me.Label3.TabIndex = 203
        Me.Label3.Text = "Old Rate %:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NOldGstRate
        '
        Me.C1NOldGstRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NOldGstRate.FormatType = C1.Win.C1Input.FormatTypeEnum.Percent
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1NOldGstRate, "AR_Form_TaxDefault.htm#TaxDefault_C1NOldGstRate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1NOldGstRate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NOldGstRate.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1NOldGstRate.Location = New System.Drawing.Point(704, 52)
        Me.C1NOldGstRate.Name = "C1NOldGstRate"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1NOldGstRate, True)
        Me.C1NOldGstRate.Size = New System.Drawing.Size(127, 19)
        Me.C1NOldGstRate.TabIndex = 4
        Me.C1NOldGstRate.Tag = "OLDGSTRATE"
        Me.C1NOldGstRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'C1DGstDate
        '
        Me.C1DGstDate.AllowSpinLoop = False
        Me.C1DGstDate.BackColor = System.Drawing.Color.White
        Me.C1DGstDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DGstDate.Calendar.DayNameLength = 1
        Me.C1DGstDate.Calendar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DGstDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DGstDate.EmptyAsNull = True
        Me.C1DGstDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DGstDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1DGstDate, "AR_Form_TaxDefault.htm#TaxDefault_C1DGstDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1DGstDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DGstDate.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1DGstDate.Location = New System.Drawing.Point(432, 52)
        Me.C1DGstDate.Name = "C1DGstDate"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1DGstDate, True)
        Me.C1DGstDate.Size = New System.Drawing.Size(136, 19)
        Me.C1DGstDate.TabIndex = 3
        Me.C1DGstDate.Tag = "GSTDATE"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label2, "AR_Form_TaxDefault.htm#TaxDefault_Label2")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(328, 52)
        Me.Label2.Name = "Label2"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(100, 18)
        Me.Label2.TabIndex = 201
        Me.Label2.Text = "Effective  Date:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFedGSTText
        '
        Me.txtFedGSTText.BackColor = System.Drawing.Color.White
        Me.txtFedGSTText.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFedGSTText.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtFedGSTText, "AR_Form_TaxDefault.htm#TaxDefault_txtFedGSTText")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtFedGSTText, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtFedGSTText.Location = New System.Drawing.Point(176, 28)
        Me.txtFedGSTText.MaxLength = 16
        Me.txtFedGSTText.Name = "txtFedGSTText"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtFedGSTText, True)
        Me.txtFedGSTText.Size = New System.Drawing.Size(181, 21)
        Me.txtFedGSTText.TabIndex = 0
        Me.txtFedGSTText.Tag = "FEDGSTTEXT"
        '
        'lblGst
        '
        Me.lblGst.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblGst, "AR_Form_TaxDefault.htm#TaxDefault_lblGst")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblGst, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblGst.Location = New System.Drawing.Point(456, 28)
        Me.lblGst.Name = "lblGst"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblGst, True)
        Me.lblGst.Size = New System.Drawing.Size(247, 18)
        Me.lblGst.TabIndex = 191
        Me.lblGst.Text = "GST Registration #:"
        Me.lblGst.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox4, "AR_Form_TaxDefault.htm#TaxDefault_GroupBox4")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox4, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox4.Location = New System.Drawing.Point(-3, 174)
        Me.GroupBox4.Name = "GroupBox4"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox4, True)
        Me.GroupBox4.Size = New System.Drawing.Size(926, 2)
        Me.GroupBox4.TabIndex = 189
        Me.GroupBox4.TabStop = False
        '
        'lblPstRate
        '
        Me.lblPstRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblPstRate, "AR_Form_TaxDefault.htm#TaxDefault_lblPstRate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblPstRate, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPstRate.Location = New System.Drawing.Point(480, 99)
        Me.lblPstRate.Name = "lblPstRate"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblPstRate, True)
        Me.lblPstRate.Size = New System.Drawing.Size(223, 18)
        Me.lblPstRate.TabIndex = 176
        Me.lblPstRate.Text = "PST Rate %:"
        Me.lblPstRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NPSTRate
        '
        Me.C1NPSTRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NPSTRate.FormatType = C1.Win.C1Input.FormatTypeEnum.Percent
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1NPSTRate, "AR_Form_TaxDefault.htm#TaxDefault_C1NPSTRate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1NPSTRate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NPSTRate.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1NPSTRate.Location = New System.Drawing.Point(704, 99)
        Me.C1NPSTRate.Name = "C1NPSTRate"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1NPSTRate, True)
        Me.C1NPSTRate.Size = New System.Drawing.Size(127, 19)
        Me.C1NPSTRate.TabIndex = 6
        Me.C1NPSTRate.Tag = "PSTRATE"
        Me.C1NPSTRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblGstRate
        '
        Me.lblGstRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblGstRate, "AR_Form_TaxDefault.htm#TaxDefault_lblGstRate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblGstRate, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblGstRate.Location = New System.Drawing.Point(16, 52)
        Me.lblGstRate.Name = "lblGstRate"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblGstRate, True)
        Me.lblGstRate.Size = New System.Drawing.Size(159, 18)
        Me.lblGstRate.TabIndex = 172
        Me.lblGstRate.Text = "GST Rate %:"
        Me.lblGstRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NGstRate
        '
        Me.C1NGstRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NGstRate.FormatType = C1.Win.C1Input.FormatTypeEnum.Percent
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1NGstRate, "AR_Form_TaxDefault.htm#TaxDefault_C1NGstRate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1NGstRate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NGstRate.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1NGstRate.Location = New System.Drawing.Point(176, 52)
        Me.C1NGstRate.Name = "C1NGstRate"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1NGstRate, True)
        Me.C1NGstRate.Size = New System.Drawing.Size(127, 19)
        Me.C1NGstRate.TabIndex = 2
        Me.C1NGstRate.Tag = "GSTRATE"
        Me.C1NGstRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox2, "AR_Form_TaxDefault.htm#TaxDefault_GroupBox2")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox2, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 83)
        Me.GroupBox2.Name = "GroupBox2"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox2, True)
        Me.GroupBox2.Size = New System.Drawing.Size(926, 2)
        Me.GroupBox2.TabIndex = 168
        Me.GroupBox2.TabStop = False
        '
        'txtProvPstText
        '
        Me.txtProvPstText.BackColor = System.Drawing.Color.White
        Me.txtProvPstText.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProvPstText.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtProvPstText, "AR_Form_TaxDefault.htm#TaxDefault_txtProvPstText")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtProvPstText, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtProvPstText.Location = New System.Drawing.Point(176, 99)
        Me.txtProvPstText.MaxLength = 16
        Me.txtProvPstText.Name = "txtProvPstText"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtProvPstText, True)
        Me.txtProvPstText.Size = New System.Drawing.Size(181, 21)
        Me.txtProvPstText.TabIndex = 5
        Me.txtProvPstText.Tag = "PROVPSTTEXT"
        '
        'btnSave
        '
        Me.btnSave.AccessibleDescription = ""
        Me.btnSave.AccessibleName = ""
        Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnSave, "AR_Form_TaxDefault.htm#TaxDefault_btnSave")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnSave, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(331, 184)
        Me.btnSave.Name = "btnSave"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnSave, True)
        Me.btnSave.Size = New System.Drawing.Size(80, 27)
        Me.btnSave.TabIndex = 9
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = ""
        Me.btnCancel.AccessibleName = ""
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnCancel, "AR_Form_TaxDefault.htm#TaxDefault_btnCancel")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnCancel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(483, 184)
        Me.btnCancel.Name = "btnCancel"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnCancel, True)
        Me.btnCancel.Size = New System.Drawing.Size(80, 27)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label4, "AR_Form_TaxDefault.htm#TaxDefault_Label4")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label4, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label4.Location = New System.Drawing.Point(0, 99)
        Me.Label4.Name = "Label4"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(175, 18)
        Me.Label4.TabIndex = 128
        Me.Label4.Text = "Provincial/State Sales Tax:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtGstNo
        '
        Me.txtGstNo.BackColor = System.Drawing.Color.White
        Me.txtGstNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtGstNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtGstNo, "AR_Form_TaxDefault.htm#TaxDefault_txtGstNo")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtGstNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtGstNo.Location = New System.Drawing.Point(704, 28)
        Me.txtGstNo.MaxLength = 15
        Me.txtGstNo.Name = "txtGstNo"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtGstNo, True)
        Me.txtGstNo.Size = New System.Drawing.Size(181, 21)
        Me.txtGstNo.TabIndex = 1
        Me.txtGstNo.Tag = "GSTNO"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label1, "AR_Form_TaxDefault.htm#TaxDefault_Label1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(16, 28)
        Me.Label1.Name = "Label1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(159, 18)
        Me.Label1.TabIndex = 125
        Me.Label1.Text = "Federal Sales Tax:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SyraLioHelpProvider
        '
        Me.SyraLioHelpProvider.HelpNamespace = "AR.chm"
        '
        'TaxDefault
        '
        Me.C1SLight.SetAutoResize(Me, True)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(920, 222)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.C1NOldGstRate)
        Me.Controls.Add(Me.C1DGstDate)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.txtFedGSTText)
        Me.Controls.Add(Me.C1NOldPstRate)
        Me.Controls.Add(Me.lblGst)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblGstRate)
        Me.Controls.Add(Me.C1DPstDate)
        Me.Controls.Add(Me.C1NGstRate)
        Me.Controls.Add(Me.txtGstNo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.txtProvPstText)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblPstRate)
        Me.Controls.Add(Me.C1NPSTRate)
        Me.Controls.Add(Me.GroupBox2)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me, "AR_Form_TaxDefault.htm")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TaxDefault"
        Me.SyraLioHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sales Tax Defaults"
        CType(Me.C1NOldPstRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DPstDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NOldGstRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DGstDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NPSTRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NGstRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
