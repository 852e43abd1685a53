<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OeqMEdit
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

    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtVendor As System.Windows.Forms.TextBox
    Friend WithEvents ChkChgGst As System.Windows.Forms.CheckBox
    Friend WithEvents ChkChgPst As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkCalcTax As System.Windows.Forms.CheckBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OeqMEdit))
        Me.lblGst = New System.Windows.Forms.Label
        Me.C1NTotal = New C1.Win.C1Input.C1NumericEdit
        Me.C1NOtherTax = New C1.Win.C1Input.C1NumericEdit
        Me.C1NPst = New C1.Win.C1Input.C1NumericEdit
        Me.C1NGST = New C1.Win.C1Input.C1NumericEdit
        Me.CmbMileKm = New System.Windows.Forms.ComboBox
        Me.CmbMaintType = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.lblPst = New System.Windows.Forms.Label
        Me.C1NMileage = New C1.Win.C1Input.C1NumericEdit
        Me.Label9 = New System.Windows.Forms.Label
        Me.C1NAmount = New C1.Win.C1Input.C1NumericEdit
        Me.Label8 = New System.Windows.Forms.Label
        Me.C1DServiceDate = New C1.Win.C1Input.C1DateEdit
        Me.lblPhone = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtFixed_At = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtUnitNo = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtVendor = New System.Windows.Forms.TextBox
        Me.ChkChgGst = New System.Windows.Forms.CheckBox
        Me.ChkChgPst = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.ChkCalcTax = New System.Windows.Forms.CheckBox
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider
        CType(Me.C1NTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NOtherTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NPst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NGST, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NMileage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DServiceDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblGst
        '
        Me.lblGst.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblGst, "AR_Form_OeqMEdit.htm#OeqMEdit_lblGst")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblGst, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblGst.Location = New System.Drawing.Point(40, 356)
        Me.lblGst.Name = "lblGst"
        Me.CNetHelpProvider.SetShowHelp(Me.lblGst, True)
        Me.lblGst.Size = New System.Drawing.Size(146, 18)
        Me.lblGst.TabIndex = 151
        Me.lblGst.Text = "GST:"
        Me.lblGst.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NTotal
        '
        Me.C1NTotal.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NTotal.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NTotal, "AR_Form_OeqMEdit.htm#OeqMEdit_C1NTotal")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NTotal, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NTotal.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1NTotal.Location = New System.Drawing.Point(187, 433)
        Me.C1NTotal.Name = "C1NTotal"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NTotal, True)
        Me.C1NTotal.Size = New System.Drawing.Size(144, 19)
        Me.C1NTotal.TabIndex = 15
        Me.C1NTotal.Tag = "TOTAL"
        Me.C1NTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'C1NOtherTax
        '
        Me.C1NOtherTax.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NOtherTax.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NOtherTax, "AR_Form_OeqMEdit.htm#OeqMEdit_C1NOtherTax")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NOtherTax, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NOtherTax.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1NOtherTax.Location = New System.Drawing.Point(187, 409)
        Me.C1NOtherTax.Name = "C1NOtherTax"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NOtherTax, True)
        Me.C1NOtherTax.Size = New System.Drawing.Size(130, 19)
        Me.C1NOtherTax.TabIndex = 14
        Me.C1NOtherTax.Tag = "OTHERTAX"
        Me.C1NOtherTax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'C1NPst
        '
        Me.C1NPst.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NPst.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NPst, "AR_Form_OeqMEdit.htm#OeqMEdit_C1NPst")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NPst, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NPst.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1NPst.Location = New System.Drawing.Point(187, 382)
        Me.C1NPst.Name = "C1NPst"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NPst, True)
        Me.C1NPst.Size = New System.Drawing.Size(130, 19)
        Me.C1NPst.TabIndex = 13
        Me.C1NPst.Tag = "PST"
        Me.C1NPst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'C1NGST
        '
        Me.C1NGST.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NGST.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NGST, "AR_Form_OeqMEdit.htm#OeqMEdit_C1NGST")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NGST, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NGST.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1NGST.Location = New System.Drawing.Point(187, 356)
        Me.C1NGST.Name = "C1NGST"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NGST, True)
        Me.C1NGST.Size = New System.Drawing.Size(130, 19)
        Me.C1NGST.TabIndex = 12
        Me.C1NGST.Tag = "GST"
        Me.C1NGST.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CmbMileKm
        '
        Me.CmbMileKm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CNetHelpProvider.SetHelpKeyword(Me.CmbMileKm, "AR_Form_OeqMEdit.htm#OeqMEdit_CmbMileKm")
        Me.CNetHelpProvider.SetHelpNavigator(Me.CmbMileKm, System.Windows.Forms.HelpNavigator.Topic)
        Me.CmbMileKm.Items.AddRange(New Object() {"HRS", "KM", "MILE"})
        Me.CmbMileKm.Location = New System.Drawing.Point(510, 160)
        Me.CmbMileKm.Name = "CmbMileKm"
        Me.CNetHelpProvider.SetShowHelp(Me.CmbMileKm, True)
        Me.CmbMileKm.Size = New System.Drawing.Size(127, 23)
        Me.CmbMileKm.TabIndex = 5
        Me.CmbMileKm.Tag = "MILEKM"
        '
        'CmbMaintType
        '
        Me.CmbMaintType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CNetHelpProvider.SetHelpKeyword(Me.CmbMaintType, "AR_Form_OeqMEdit.htm#OeqMEdit_CmbMaintType")
        Me.CNetHelpProvider.SetHelpNavigator(Me.CmbMaintType, System.Windows.Forms.HelpNavigator.Topic)
        Me.CmbMaintType.Location = New System.Drawing.Point(187, 131)
        Me.CmbMaintType.Name = "CmbMaintType"
        Me.CNetHelpProvider.SetShowHelp(Me.CmbMaintType, True)
        Me.CmbMaintType.Size = New System.Drawing.Size(289, 23)
        Me.CmbMaintType.TabIndex = 3
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label16, "AR_Form_OeqMEdit.htm#OeqMEdit_Label16")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label16, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label16.Location = New System.Drawing.Point(40, 433)
        Me.Label16.Name = "Label16"
        Me.CNetHelpProvider.SetShowHelp(Me.Label16, True)
        Me.Label16.Size = New System.Drawing.Size(146, 18)
        Me.Label16.TabIndex = 145
        Me.Label16.Text = "Total Cost:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPst
        '
        Me.lblPst.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPst, "AR_Form_OeqMEdit.htm#OeqMEdit_lblPst")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPst, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPst.Location = New System.Drawing.Point(40, 384)
        Me.lblPst.Name = "lblPst"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPst, True)
        Me.lblPst.Size = New System.Drawing.Size(146, 18)
        Me.lblPst.TabIndex = 143
        Me.lblPst.Text = "PST:"
        Me.lblPst.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NMileage
        '
        Me.C1NMileage.DataType = GetType(Double)
        Me.C1NMileage.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NMileage.FormatType = C1.Win.C1Input.FormatTypeEnum.GeneralNumber
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NMileage, "AR_Form_OeqMEdit.htm#OeqMEdit_C1NMileage")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NMileage, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NMileage.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1NMileage.Location = New System.Drawing.Point(187, 160)
        Me.C1NMileage.Name = "C1NMileage"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NMileage, True)
        Me.C1NMileage.Size = New System.Drawing.Size(155, 19)
        Me.C1NMileage.TabIndex = 4
        Me.C1NMileage.Tag = "MILEAGE"
        Me.C1NMileage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label9, "AR_Form_OeqMEdit.htm#OeqMEdit_Label9")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label9, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label9.Location = New System.Drawing.Point(40, 328)
        Me.Label9.Name = "Label9"
        Me.CNetHelpProvider.SetShowHelp(Me.Label9, True)
        Me.Label9.Size = New System.Drawing.Size(146, 18)
        Me.Label9.TabIndex = 142
        Me.Label9.Text = "Cost:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NAmount
        '
        Me.C1NAmount.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NAmount.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NAmount, "AR_Form_OeqMEdit.htm#OeqMEdit_C1NAmount")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NAmount, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NAmount.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1NAmount.Location = New System.Drawing.Point(187, 328)
        Me.C1NAmount.Name = "C1NAmount"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NAmount, True)
        Me.C1NAmount.Size = New System.Drawing.Size(155, 19)
        Me.C1NAmount.TabIndex = 11
        Me.C1NAmount.Tag = "AMOUNT"
        Me.C1NAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label8, "AR_Form_OeqMEdit.htm#OeqMEdit_Label8")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label8, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label8.Location = New System.Drawing.Point(358, 164)
        Me.Label8.Name = "Label8"
        Me.CNetHelpProvider.SetShowHelp(Me.Label8, True)
        Me.Label8.Size = New System.Drawing.Size(145, 18)
        Me.Label8.TabIndex = 140
        Me.Label8.Text = "MILE / KM / HRS:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DServiceDate
        '
        Me.C1DServiceDate.AllowSpinLoop = False
        Me.C1DServiceDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DServiceDate.Calendar.DayNameLength = 1
        Me.C1DServiceDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DServiceDate.EmptyAsNull = True
        Me.C1DServiceDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DServiceDate.FormatType = C1.Win.C1Input.FormatTypeEnum.MediumDate
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1DServiceDate, "AR_Form_OeqMEdit.htm#OeqMEdit_C1DServiceDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1DServiceDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DServiceDate.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1DServiceDate.Location = New System.Drawing.Point(187, 35)
        Me.C1DServiceDate.Name = "C1DServiceDate"
        Me.CNetHelpProvider.SetShowHelp(Me.C1DServiceDate, True)
        Me.C1DServiceDate.Size = New System.Drawing.Size(126, 19)
        Me.C1DServiceDate.TabIndex = 1
        Me.C1DServiceDate.Tag = "SERVICEDATE"
        '
        'lblPhone
        '
        Me.lblPhone.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPhone, "AR_Form_OeqMEdit.htm#OeqMEdit_lblPhone")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPhone, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPhone.Location = New System.Drawing.Point(40, 160)
        Me.lblPhone.Name = "lblPhone"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPhone, True)
        Me.lblPhone.Size = New System.Drawing.Size(146, 18)
        Me.lblPhone.TabIndex = 131
        Me.lblPhone.Text = "Mileage / Hrs:"
        Me.lblPhone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label13, "AR_Form_OeqMEdit.htm#OeqMEdit_Label13")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label13, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label13.Location = New System.Drawing.Point(40, 131)
        Me.Label13.Name = "Label13"
        Me.CNetHelpProvider.SetShowHelp(Me.Label13, True)
        Me.Label13.Size = New System.Drawing.Size(146, 18)
        Me.Label13.TabIndex = 137
        Me.Label13.Text = "Maintenance Type:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDescription
        '
        Me.txtDescription.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtDescription, "AR_Form_OeqMEdit.htm#OeqMEdit_txtDescription")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtDescription, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtDescription.Location = New System.Drawing.Point(187, 69)
        Me.txtDescription.MaxLength = 300
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.CNetHelpProvider.SetShowHelp(Me.txtDescription, True)
        Me.txtDescription.Size = New System.Drawing.Size(620, 56)
        Me.txtDescription.TabIndex = 2
        Me.txtDescription.Tag = "DESCRIPT"
        '
        'btnSave
        '
        Me.btnSave.AccessibleDescription = ""
        Me.btnSave.AccessibleName = ""
        Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnSave, "AR_Form_OeqMEdit.htm#OeqMEdit_btnSave")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnSave, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(330, 479)
        Me.btnSave.Name = "btnSave"
        Me.CNetHelpProvider.SetShowHelp(Me.btnSave, True)
        Me.btnSave.Size = New System.Drawing.Size(85, 27)
        Me.btnSave.TabIndex = 16
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = ""
        Me.btnCancel.AccessibleName = ""
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnCancel, "AR_Form_OeqMEdit.htm#OeqMEdit_btnCancel")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnCancel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(464, 479)
        Me.btnCancel.Name = "btnCancel"
        Me.CNetHelpProvider.SetShowHelp(Me.btnCancel, True)
        Me.btnCancel.Size = New System.Drawing.Size(85, 27)
        Me.btnCancel.TabIndex = 17
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox1, "AR_Form_OeqMEdit.htm#OeqMEdit_GroupBox1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 471)
        Me.GroupBox1.Name = "GroupBox1"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(824, 2)
        Me.GroupBox1.TabIndex = 135
        Me.GroupBox1.TabStop = False
        '
        'txtFixed_At
        '
        Me.txtFixed_At.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtFixed_At, "AR_Form_OeqMEdit.htm#OeqMEdit_txtFixed_At")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtFixed_At, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtFixed_At.Location = New System.Drawing.Point(187, 228)
        Me.txtFixed_At.MaxLength = 50
        Me.txtFixed_At.Name = "txtFixed_At"
        Me.CNetHelpProvider.SetShowHelp(Me.txtFixed_At, True)
        Me.txtFixed_At.Size = New System.Drawing.Size(480, 21)
        Me.txtFixed_At.TabIndex = 7
        Me.txtFixed_At.Tag = "FIXED_AT"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label11, "AR_Form_OeqMEdit.htm#OeqMEdit_Label11")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label11, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label11.Location = New System.Drawing.Point(40, 228)
        Me.Label11.Name = "Label11"
        Me.CNetHelpProvider.SetShowHelp(Me.Label11, True)
        Me.Label11.Size = New System.Drawing.Size(146, 18)
        Me.Label11.TabIndex = 134
        Me.Label11.Text = "Serviced AT:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label10, "AR_Form_OeqMEdit.htm#OeqMEdit_Label10")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label10, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label10.Location = New System.Drawing.Point(40, 411)
        Me.Label10.Name = "Label10"
        Me.CNetHelpProvider.SetShowHelp(Me.Label10, True)
        Me.Label10.Size = New System.Drawing.Size(146, 18)
        Me.Label10.TabIndex = 133
        Me.Label10.Text = "Other Tax:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label6, "AR_Form_OeqMEdit.htm#OeqMEdit_Label6")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label6, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label6.Location = New System.Drawing.Point(40, 87)
        Me.Label6.Name = "Label6"
        Me.CNetHelpProvider.SetShowHelp(Me.Label6, True)
        Me.Label6.Size = New System.Drawing.Size(146, 18)
        Me.Label6.TabIndex = 130
        Me.Label6.Text = "Service Description:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label4, "AR_Form_OeqMEdit.htm#OeqMEdit_Label4")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label4, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label4.Location = New System.Drawing.Point(40, 35)
        Me.Label4.Name = "Label4"
        Me.CNetHelpProvider.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(146, 18)
        Me.Label4.TabIndex = 128
        Me.Label4.Text = "Service Date:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUnitNo
        '
        Me.txtUnitNo.BackColor = System.Drawing.Color.White
        Me.txtUnitNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUnitNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtUnitNo, "AR_Form_OeqMEdit.htm#OeqMEdit_txtUnitNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtUnitNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtUnitNo.Location = New System.Drawing.Point(187, 7)
        Me.txtUnitNo.MaxLength = 12
        Me.txtUnitNo.Name = "txtUnitNo"
        Me.CNetHelpProvider.SetShowHelp(Me.txtUnitNo, True)
        Me.txtUnitNo.Size = New System.Drawing.Size(138, 21)
        Me.txtUnitNo.TabIndex = 0
        Me.txtUnitNo.Tag = "UNITNO"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label1, "AR_Form_OeqMEdit.htm#OeqMEdit_Label1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(40, 7)
        Me.Label1.Name = "Label1"
        Me.CNetHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(146, 18)
        Me.Label1.TabIndex = 125
        Me.Label1.Text = "Unit Number:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label3, "AR_Form_OeqMEdit.htm#OeqMEdit_Label3")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(71, 202)
        Me.Label3.Name = "Label3"
        Me.CNetHelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(112, 18)
        Me.Label3.TabIndex = 242
        Me.Label3.Text = "Vendor Code:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVendor
        '
        Me.txtVendor.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtVendor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVendor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtVendor, "AR_Form_OeqMEdit.htm#OeqMEdit_txtVendor")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtVendor, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtVendor.Location = New System.Drawing.Point(187, 202)
        Me.txtVendor.MaxLength = 20
        Me.txtVendor.Name = "txtVendor"
        Me.CNetHelpProvider.SetShowHelp(Me.txtVendor, True)
        Me.txtVendor.Size = New System.Drawing.Size(206, 20)
        Me.txtVendor.TabIndex = 6
        Me.txtVendor.Tag = "VENDOR"
        '
        'ChkChgGst
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkChgGst, "AR_Form_OeqMEdit.htm#OeqMEdit_ChkChgGst")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkChgGst, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkChgGst.Location = New System.Drawing.Point(464, 275)
        Me.ChkChgGst.Name = "ChkChgGst"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkChgGst, True)
        Me.ChkChgGst.Size = New System.Drawing.Size(236, 20)
        Me.ChkChgGst.TabIndex = 9
        Me.ChkChgGst.Text = "GST"
        '
        'ChkChgPst
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkChgPst, "AR_Form_OeqMEdit.htm#OeqMEdit_ChkChgPst")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkChgPst, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkChgPst.Location = New System.Drawing.Point(464, 301)
        Me.ChkChgPst.Name = "ChkChgPst"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkChgPst, True)
        Me.ChkChgPst.Size = New System.Drawing.Size(236, 20)
        Me.ChkChgPst.TabIndex = 10
        Me.ChkChgPst.Text = "PST"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox2, "AR_Form_OeqMEdit.htm#OeqMEdit_GroupBox2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox2, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 255)
        Me.GroupBox2.Name = "GroupBox2"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox2, True)
        Me.GroupBox2.Size = New System.Drawing.Size(824, 2)
        Me.GroupBox2.TabIndex = 246
        Me.GroupBox2.TabStop = False
        '
        'ChkCalcTax
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkCalcTax, "AR_Form_OeqMEdit.htm#OeqMEdit_ChkCalcTax")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkCalcTax, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkCalcTax.Location = New System.Drawing.Point(187, 275)
        Me.ChkCalcTax.Name = "ChkCalcTax"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkCalcTax, True)
        Me.ChkCalcTax.Size = New System.Drawing.Size(243, 20)
        Me.ChkCalcTax.TabIndex = 8
        Me.ChkCalcTax.Text = "Calculate Taxes Manually"
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "AR.chm"
        '
        'C1SL
        '
        Me.C1SL.SetAutoResize(Me, True)
        '
        'OeqMEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(820, 517)
        Me.Controls.Add(Me.ChkCalcTax)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ChkChgGst)
        Me.Controls.Add(Me.ChkChgPst)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtVendor)
        Me.Controls.Add(Me.C1DServiceDate)
        Me.Controls.Add(Me.CmbMaintType)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.txtUnitNo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.CmbMileKm)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.lblGst)
        Me.Controls.Add(Me.C1NMileage)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.C1NOtherTax)
        Me.Controls.Add(Me.C1NTotal)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.C1NPst)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.C1NGST)
        Me.Controls.Add(Me.txtFixed_At)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.C1NAmount)
        Me.Controls.Add(Me.lblPst)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me, "AR_Form_OeqMEdit.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OeqMEdit"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Other Equipment Maintenance "
        CType(Me.C1NTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NOtherTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NPst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NGST, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NMileage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DServiceDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblGst As System.Windows.Forms.Label
    Friend WithEvents C1NTotal As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents C1NOtherTax As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents C1NPst As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents C1NGST As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents CmbMileKm As System.Windows.Forms.ComboBox
    Friend WithEvents CmbMaintType As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lblPst As System.Windows.Forms.Label
    Friend WithEvents C1NMileage As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents C1NAmount As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents C1DServiceDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtFixed_At As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtUnitNo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
End Class
