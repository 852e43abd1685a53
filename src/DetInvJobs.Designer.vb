<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DetInvJobs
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DetInvJobs))
        Me.Label3 = New System.Windows.Forms.Label()
        Me.C1CInvType = New C1.Win.C1List.C1Combo()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtJobNo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ChkFuelSurCharge = New System.Windows.Forms.CheckBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.txtBooking = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblInvoice = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.C1NFSAMT = New C1.Win.C1Input.C1NumericEdit()
        Me.ChkGstYn = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.C1DBolDate = New C1.Win.C1Input.C1DateEdit()
        Me.lblPhone = New System.Windows.Forms.Label()
        Me.txtCustRef = New System.Windows.Forms.TextBox()
        Me.C1NAmount = New C1.Win.C1Input.C1NumericEdit()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.C1NTotal = New C1.Win.C1Input.C1NumericEdit()
        Me.C1NContainers = New C1.Win.C1Input.C1NumericEdit()
        Me.lblGst = New System.Windows.Forms.Label()
        Me.C1NGst = New C1.Win.C1Input.C1NumericEdit()
        Me.C1NHours = New C1.Win.C1Input.C1NumericEdit()
        Me.lblHours = New System.Windows.Forms.Label()
        Me.C1NHourRate = New C1.Win.C1Input.C1NumericEdit()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnDetail = New System.Windows.Forms.Button()
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblCurrency = New System.Windows.Forms.Label()
        Me.lblContPhone = New System.Windows.Forms.Label()
        Me.SyraLioHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.C1NSubTot = New C1.Win.C1Input.C1NumericEdit()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.C1NOtherCharges = New C1.Win.C1Input.C1NumericEdit()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ChkChgAppt = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.C1NApptCharge = New C1.Win.C1Input.C1NumericEdit()
        Me.lblChg = New System.Windows.Forms.Label()
        CType(Me.C1CInvType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NFSAMT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DBolDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NContainers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NGst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NHours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NHourRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NSubTot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NOtherCharges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NApptCharge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Gainsboro
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkRed
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label3, "AR_Form_DetInvJobs.htm#DetInvJobs_Label3")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(571, 89)
        Me.Label3.Name = "Label3"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(248, 27)
        Me.Label3.TabIndex = 204
        Me.Label3.Text = "Hourly Invoice Detail"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'C1CInvType
        '
        Me.C1CInvType.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.C1CInvType.Caption = ""
        Me.C1CInvType.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.C1CInvType.ComboStyle = C1.Win.C1List.ComboStyleEnum.DropdownList
        Me.C1CInvType.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.C1CInvType.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.C1CInvType.EditorBackColor = System.Drawing.SystemColors.Window
        Me.C1CInvType.EditorFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1CInvType.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1CInvType, "AR_Form_DetInvJobs.htm#DetInvJobs_C1CInvType")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1CInvType, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1CInvType.Images.Add(CType(resources.GetObject("C1CInvType.Images"), System.Drawing.Image))
        Me.C1CInvType.Location = New System.Drawing.Point(175, 232)
        Me.C1CInvType.MatchEntryTimeout = CType(2000, Long)
        Me.C1CInvType.MaxDropDownItems = CType(5, Short)
        Me.C1CInvType.MaxLength = 32767
        Me.C1CInvType.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.C1CInvType.Name = "C1CInvType"
        Me.C1CInvType.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.C1CInvType.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1CInvType, True)
        Me.C1CInvType.Size = New System.Drawing.Size(348, 21)
        Me.C1CInvType.TabIndex = 9
        Me.C1CInvType.PropBag = resources.GetString("C1CInvType.PropBag")
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label4, "AR_Form_DetInvJobs.htm#DetInvJobs_Label4")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label4, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label4.Location = New System.Drawing.Point(17, 232)
        Me.Label4.Name = "Label4"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(157, 18)
        Me.Label4.TabIndex = 202
        Me.Label4.Text = "Invoice Detail Type:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtJobNo
        '
        Me.txtJobNo.BackColor = System.Drawing.Color.White
        Me.txtJobNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtJobNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtJobNo, "AR_Form_DetInvJobs.htm#DetInvJobs_txtJobNo")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtJobNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtJobNo.Location = New System.Drawing.Point(175, 23)
        Me.txtJobNo.MaxLength = 10
        Me.txtJobNo.Name = "txtJobNo"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtJobNo, True)
        Me.txtJobNo.Size = New System.Drawing.Size(130, 21)
        Me.txtJobNo.TabIndex = 0
        Me.txtJobNo.Tag = "JOBNO"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label1, "AR_Form_DetInvJobs.htm#DetInvJobs_Label1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(7, 23)
        Me.Label1.Name = "Label1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(167, 18)
        Me.Label1.TabIndex = 201
        Me.Label1.Text = "Invoice Houly ID:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ChkFuelSurCharge
        '
        Me.ChkFuelSurCharge.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkFuelSurCharge, "AR_Form_DetInvJobs.htm#DetInvJobs_ChkFuelSurCharge")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkFuelSurCharge, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkFuelSurCharge.Location = New System.Drawing.Point(641, 23)
        Me.ChkFuelSurCharge.Name = "ChkFuelSurCharge"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkFuelSurCharge, True)
        Me.ChkFuelSurCharge.Size = New System.Drawing.Size(220, 19)
        Me.ChkFuelSurCharge.TabIndex = 2
        Me.ChkFuelSurCharge.Tag = "FUELSURCHARGE"
        Me.ChkFuelSurCharge.Text = "Charge Fuel Surcharge"
        '
        'btnSave
        '
        Me.btnSave.AccessibleDescription = ""
        Me.btnSave.AccessibleName = ""
        Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnSave, "AR_Form_DetInvJobs.htm#DetInvJobs_btnSave")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnSave, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(264, 452)
        Me.btnSave.Name = "btnSave"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnSave, True)
        Me.btnSave.Size = New System.Drawing.Size(85, 26)
        Me.btnSave.TabIndex = 20
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'txtBooking
        '
        Me.txtBooking.BackColor = System.Drawing.Color.White
        Me.txtBooking.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBooking.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtBooking, "AR_Form_DetInvJobs.htm#DetInvJobs_txtBooking")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtBooking, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtBooking.Location = New System.Drawing.Point(175, 74)
        Me.txtBooking.MaxLength = 20
        Me.txtBooking.Name = "txtBooking"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtBooking, True)
        Me.txtBooking.Size = New System.Drawing.Size(227, 21)
        Me.txtBooking.TabIndex = 5
        Me.txtBooking.Tag = "BOOKING"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox1, "AR_Form_DetInvJobs.htm#DetInvJobs_GroupBox1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(626, 360)
        Me.GroupBox1.Name = "GroupBox1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(161, 2)
        Me.GroupBox1.TabIndex = 191
        Me.GroupBox1.TabStop = False
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label7, "AR_Form_DetInvJobs.htm#DetInvJobs_Label7")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label7, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label7.Location = New System.Drawing.Point(7, 74)
        Me.Label7.Name = "Label7"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label7, True)
        Me.Label7.Size = New System.Drawing.Size(167, 18)
        Me.Label7.TabIndex = 199
        Me.Label7.Text = "Booking #:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label10, "AR_Form_DetInvJobs.htm#DetInvJobs_Label10")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label10, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label10.Location = New System.Drawing.Point(458, 299)
        Me.Label10.Name = "Label10"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label10, True)
        Me.Label10.Size = New System.Drawing.Size(167, 18)
        Me.Label10.TabIndex = 200
        Me.Label10.Text = "Fuel Surcharge:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInvoice
        '
        Me.lblInvoice.BackColor = System.Drawing.Color.LightGray
        Me.lblInvoice.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInvoice.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblInvoice.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvoice.ForeColor = System.Drawing.Color.DarkRed
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblInvoice, "AR_Form_DetInvJobs.htm#DetInvJobs_lblInvoice")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblInvoice, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblInvoice.Location = New System.Drawing.Point(626, 126)
        Me.lblInvoice.Name = "lblInvoice"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblInvoice, True)
        Me.lblInvoice.Size = New System.Drawing.Size(155, 27)
        Me.lblInvoice.TabIndex = 198
        Me.lblInvoice.Text = "Invoice Number"
        Me.lblInvoice.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = ""
        Me.btnCancel.AccessibleName = ""
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnCancel, "AR_Form_DetInvJobs.htm#DetInvJobs_btnCancel")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnCancel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(414, 452)
        Me.btnCancel.Name = "btnCancel"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnCancel, True)
        Me.btnCancel.Size = New System.Drawing.Size(85, 26)
        Me.btnCancel.TabIndex = 21
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'C1NFSAMT
        '
        Me.C1NFSAMT.AutoOpen = False
        Me.C1NFSAMT.BackColor = System.Drawing.Color.White
        Me.C1NFSAMT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NFSAMT.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1NFSAMT, "AR_Form_DetInvJobs.htm#DetInvJobs_C1NFSAMT")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1NFSAMT, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NFSAMT.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NFSAMT.Location = New System.Drawing.Point(626, 299)
        Me.C1NFSAMT.Name = "C1NFSAMT"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1NFSAMT, True)
        Me.C1NFSAMT.Size = New System.Drawing.Size(130, 19)
        Me.C1NFSAMT.TabIndex = 17
        Me.C1NFSAMT.Tag = "FSAMT"
        Me.C1NFSAMT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NFSAMT.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'ChkGstYn
        '
        Me.ChkGstYn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkGstYn, "AR_Form_DetInvJobs.htm#DetInvJobs_ChkGstYn")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkGstYn, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkGstYn.Location = New System.Drawing.Point(427, 23)
        Me.ChkGstYn.Name = "ChkGstYn"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkGstYn, True)
        Me.ChkGstYn.Size = New System.Drawing.Size(183, 19)
        Me.ChkGstYn.TabIndex = 1
        Me.ChkGstYn.Tag = "GSTYN"
        Me.ChkGstYn.Text = "GST Exempt"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label12, "AR_Form_DetInvJobs.htm#DetInvJobs_Label12")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label12, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label12.Location = New System.Drawing.Point(7, 167)
        Me.Label12.Name = "Label12"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label12, True)
        Me.Label12.Size = New System.Drawing.Size(167, 18)
        Me.Label12.TabIndex = 192
        Me.Label12.Text = "Line Description:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDescription
        '
        Me.txtDescription.BackColor = System.Drawing.Color.White
        Me.txtDescription.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescription.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtDescription, "AR_Form_DetInvJobs.htm#DetInvJobs_txtDescription")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtDescription, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtDescription.Location = New System.Drawing.Point(175, 157)
        Me.txtDescription.MaxLength = 300
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtDescription, True)
        Me.txtDescription.Size = New System.Drawing.Size(699, 58)
        Me.txtDescription.TabIndex = 8
        Me.txtDescription.Tag = "DESCRIPTION"
        '
        'C1DBolDate
        '
        Me.C1DBolDate.AutoOpen = False
        Me.C1DBolDate.BackColor = System.Drawing.Color.White
        Me.C1DBolDate.Calendar.DayNameLength = 1
        Me.C1DBolDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DBolDate.EmptyAsNull = True
        Me.C1DBolDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DBolDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1DBolDate, "AR_Form_DetInvJobs.htm#DetInvJobs_C1DBolDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1DBolDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DBolDate.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1DBolDate.Location = New System.Drawing.Point(175, 50)
        Me.C1DBolDate.Name = "C1DBolDate"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1DBolDate, True)
        Me.C1DBolDate.Size = New System.Drawing.Size(142, 19)
        Me.C1DBolDate.TabIndex = 4
        Me.C1DBolDate.Tag = "BOLDATE"
        '
        'lblPhone
        '
        Me.lblPhone.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblPhone, "AR_Form_DetInvJobs.htm#DetInvJobs_lblPhone")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblPhone, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPhone.Location = New System.Drawing.Point(7, 130)
        Me.lblPhone.Name = "lblPhone"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblPhone, True)
        Me.lblPhone.Size = New System.Drawing.Size(167, 18)
        Me.lblPhone.TabIndex = 190
        Me.lblPhone.Text = "# of Containers:"
        Me.lblPhone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCustRef
        '
        Me.txtCustRef.BackColor = System.Drawing.Color.White
        Me.txtCustRef.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCustRef.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustRef.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtCustRef, "AR_Form_DetInvJobs.htm#DetInvJobs_txtCustRef")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtCustRef, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCustRef.Location = New System.Drawing.Point(175, 98)
        Me.txtCustRef.MaxLength = 25
        Me.txtCustRef.Name = "txtCustRef"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtCustRef, True)
        Me.txtCustRef.Size = New System.Drawing.Size(248, 21)
        Me.txtCustRef.TabIndex = 6
        Me.txtCustRef.Tag = "CUSTREF"
        '
        'C1NAmount
        '
        Me.C1NAmount.AutoOpen = False
        Me.C1NAmount.BackColor = System.Drawing.Color.White
        Me.C1NAmount.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NAmount.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1NAmount, "AR_Form_DetInvJobs.htm#DetInvJobs_C1NAmount")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1NAmount, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NAmount.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NAmount.Location = New System.Drawing.Point(175, 342)
        Me.C1NAmount.Name = "C1NAmount"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1NAmount, True)
        Me.C1NAmount.Size = New System.Drawing.Size(161, 19)
        Me.C1NAmount.TabIndex = 13
        Me.C1NAmount.Tag = "AMOUNT"
        Me.C1NAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NAmount.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label13, "AR_Form_DetInvJobs.htm#DetInvJobs_Label13")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label13, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label13.Location = New System.Drawing.Point(7, 98)
        Me.Label13.Name = "Label13"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label13, True)
        Me.Label13.Size = New System.Drawing.Size(167, 18)
        Me.Label13.TabIndex = 193
        Me.Label13.Text = "Customer Reference #:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label6, "AR_Form_DetInvJobs.htm#DetInvJobs_Label6")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label6, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label6.Location = New System.Drawing.Point(458, 368)
        Me.Label6.Name = "Label6"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label6, True)
        Me.Label6.Size = New System.Drawing.Size(167, 18)
        Me.Label6.TabIndex = 197
        Me.Label6.Text = "Line Total:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label2, "AR_Form_DetInvJobs.htm#DetInvJobs_Label2")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(7, 50)
        Me.Label2.Name = "Label2"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(167, 18)
        Me.Label2.TabIndex = 189
        Me.Label2.Text = "Billing Date:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label9, "AR_Form_DetInvJobs.htm#DetInvJobs_Label9")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label9, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label9.Location = New System.Drawing.Point(7, 342)
        Me.Label9.Name = "Label9"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label9, True)
        Me.Label9.Size = New System.Drawing.Size(167, 18)
        Me.Label9.TabIndex = 195
        Me.Label9.Text = "Amount:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NTotal
        '
        Me.C1NTotal.AutoOpen = False
        Me.C1NTotal.BackColor = System.Drawing.Color.White
        Me.C1NTotal.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NTotal.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1NTotal, "AR_Form_DetInvJobs.htm#DetInvJobs_C1NTotal")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1NTotal, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NTotal.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NTotal.Location = New System.Drawing.Point(626, 368)
        Me.C1NTotal.Name = "C1NTotal"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1NTotal, True)
        Me.C1NTotal.Size = New System.Drawing.Size(161, 19)
        Me.C1NTotal.TabIndex = 19
        Me.C1NTotal.Tag = "AMOUNT"
        Me.C1NTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NTotal.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'C1NContainers
        '
        Me.C1NContainers.AutoOpen = False
        Me.C1NContainers.BackColor = System.Drawing.Color.White
        Me.C1NContainers.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1NContainers, "AR_Form_DetInvJobs.htm#DetInvJobs_C1NContainers")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1NContainers, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NContainers.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NContainers.Location = New System.Drawing.Point(175, 130)
        Me.C1NContainers.Name = "C1NContainers"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1NContainers, True)
        Me.C1NContainers.Size = New System.Drawing.Size(109, 19)
        Me.C1NContainers.TabIndex = 7
        Me.C1NContainers.Tag = "CONTAINERS"
        Me.C1NContainers.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NContainers.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblGst
        '
        Me.lblGst.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblGst, "AR_Form_DetInvJobs.htm#DetInvJobs_lblGst")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblGst, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblGst.Location = New System.Drawing.Point(458, 272)
        Me.lblGst.Name = "lblGst"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblGst, True)
        Me.lblGst.Size = New System.Drawing.Size(167, 18)
        Me.lblGst.TabIndex = 196
        Me.lblGst.Text = "GST:"
        Me.lblGst.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NGst
        '
        Me.C1NGst.AutoOpen = False
        Me.C1NGst.BackColor = System.Drawing.Color.White
        Me.C1NGst.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NGst.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1NGst, "AR_Form_DetInvJobs.htm#DetInvJobs_C1NGst")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1NGst, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NGst.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NGst.Location = New System.Drawing.Point(626, 272)
        Me.C1NGst.Name = "C1NGst"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1NGst, True)
        Me.C1NGst.Size = New System.Drawing.Size(130, 19)
        Me.C1NGst.TabIndex = 16
        Me.C1NGst.Tag = "GST"
        Me.C1NGst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NGst.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'C1NHours
        '
        Me.C1NHours.AutoOpen = False
        Me.C1NHours.BackColor = System.Drawing.Color.White
        Me.C1NHours.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NHours.FormatType = C1.Win.C1Input.FormatTypeEnum.GeneralNumber
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1NHours, "AR_Form_DetInvJobs.htm#DetInvJobs_C1NHours")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1NHours, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NHours.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NHours.Location = New System.Drawing.Point(175, 272)
        Me.C1NHours.Name = "C1NHours"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1NHours, True)
        Me.C1NHours.Size = New System.Drawing.Size(161, 19)
        Me.C1NHours.TabIndex = 11
        Me.C1NHours.Tag = "HOURS"
        Me.C1NHours.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NHours.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblHours
        '
        Me.lblHours.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblHours, "AR_Form_DetInvJobs.htm#DetInvJobs_lblHours")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblHours, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblHours.Location = New System.Drawing.Point(7, 272)
        Me.lblHours.Name = "lblHours"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblHours, True)
        Me.lblHours.Size = New System.Drawing.Size(167, 18)
        Me.lblHours.TabIndex = 206
        Me.lblHours.Text = "Total Hours:"
        Me.lblHours.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NHourRate
        '
        Me.C1NHourRate.AutoOpen = False
        Me.C1NHourRate.BackColor = System.Drawing.Color.White
        Me.C1NHourRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NHourRate.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1NHourRate, "AR_Form_DetInvJobs.htm#DetInvJobs_C1NHourRate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1NHourRate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NHourRate.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NHourRate.Location = New System.Drawing.Point(175, 299)
        Me.C1NHourRate.Name = "C1NHourRate"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1NHourRate, True)
        Me.C1NHourRate.Size = New System.Drawing.Size(161, 19)
        Me.C1NHourRate.TabIndex = 12
        Me.C1NHourRate.Tag = "HOURRATE"
        Me.C1NHourRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NHourRate.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label8, "AR_Form_DetInvJobs.htm#DetInvJobs_Label8")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label8, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label8.Location = New System.Drawing.Point(7, 299)
        Me.Label8.Name = "Label8"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label8, True)
        Me.Label8.Size = New System.Drawing.Size(167, 18)
        Me.Label8.TabIndex = 208
        Me.Label8.Text = "Rate Per Hour:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox2, "AR_Form_DetInvJobs.htm#DetInvJobs_GroupBox2")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox2, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox2.Location = New System.Drawing.Point(175, 335)
        Me.GroupBox2.Name = "GroupBox2"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox2, True)
        Me.GroupBox2.Size = New System.Drawing.Size(161, 2)
        Me.GroupBox2.TabIndex = 209
        Me.GroupBox2.TabStop = False
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.gbHorvRule.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.gbHorvRule, "AR_Form_DetInvJobs.htm#DetInvJobs_gbHorvRule")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 264)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.SyraLioHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(902, 2)
        Me.gbHorvRule.TabIndex = 235
        Me.gbHorvRule.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Gray
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox3, "AR_Form_DetInvJobs.htm#DetInvJobs_GroupBox3")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox3, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox3.Location = New System.Drawing.Point(-3, 433)
        Me.GroupBox3.Name = "GroupBox3"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox3, True)
        Me.GroupBox3.Size = New System.Drawing.Size(902, 2)
        Me.GroupBox3.TabIndex = 236
        Me.GroupBox3.TabStop = False
        '
        'btnDetail
        '
        Me.btnDetail.AccessibleDescription = ""
        Me.btnDetail.AccessibleName = ""
        Me.btnDetail.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnDetail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnDetail, "AR_Form_DetInvJobs.htm#DetInvJobs_btnDetail")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnDetail, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnDetail.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDetail.Location = New System.Drawing.Point(721, 452)
        Me.btnDetail.Name = "btnDetail"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnDetail, True)
        Me.btnDetail.Size = New System.Drawing.Size(85, 27)
        Me.btnDetail.TabIndex = 22
        Me.btnDetail.Text = "&Jobs"
        Me.btnDetail.UseVisualStyleBackColor = False
        '
        'lblCurrency
        '
        Me.lblCurrency.BackColor = System.Drawing.Color.White
        Me.lblCurrency.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCurrency.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblCurrency, "AR_Form_DetInvJobs.htm#DetInvJobs_lblCurrency")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblCurrency, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCurrency.Location = New System.Drawing.Point(681, 231)
        Me.lblCurrency.Name = "lblCurrency"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblCurrency, True)
        Me.lblCurrency.Size = New System.Drawing.Size(48, 18)
        Me.lblCurrency.TabIndex = 10
        Me.lblCurrency.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblContPhone
        '
        Me.lblContPhone.BackColor = System.Drawing.Color.Transparent
        Me.lblContPhone.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblContPhone, "AR_Form_DetInvJobs.htm#DetInvJobs_lblContPhone")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblContPhone, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblContPhone.Location = New System.Drawing.Point(587, 231)
        Me.lblContPhone.Name = "lblContPhone"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblContPhone, True)
        Me.lblContPhone.Size = New System.Drawing.Size(93, 18)
        Me.lblContPhone.TabIndex = 237
        Me.lblContPhone.Text = "Currency:"
        Me.lblContPhone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SyraLioHelpProvider
        '
        Me.SyraLioHelpProvider.HelpNamespace = "AR.chm"
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox4, "AR_Form_Detail.htm#Detail_GroupBox1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox4, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox4.Location = New System.Drawing.Point(175, 393)
        Me.GroupBox4.Name = "GroupBox4"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox4, True)
        Me.GroupBox4.Size = New System.Drawing.Size(161, 2)
        Me.GroupBox4.TabIndex = 243
        Me.GroupBox4.TabStop = False
        '
        'C1NSubTot
        '
        Me.C1NSubTot.AutoOpen = False
        Me.C1NSubTot.BackColor = System.Drawing.Color.White
        Me.C1NSubTot.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NSubTot.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1NSubTot, "AR_Form_Detail.htm#Detail_C1NAmount")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1NSubTot, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NSubTot.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NSubTot.Location = New System.Drawing.Point(175, 401)
        Me.C1NSubTot.Name = "C1NSubTot"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1NSubTot, True)
        Me.C1NSubTot.Size = New System.Drawing.Size(161, 19)
        Me.C1NSubTot.TabIndex = 15
        Me.C1NSubTot.Tag = "SUBTOT"
        Me.C1NSubTot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NSubTot.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label15, "AR_Form_Detail.htm#Detail_Label9")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label15, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label15.Location = New System.Drawing.Point(7, 401)
        Me.Label15.Name = "Label15"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label15, True)
        Me.Label15.Size = New System.Drawing.Size(167, 18)
        Me.Label15.TabIndex = 242
        Me.Label15.Text = "Sub-Total:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NOtherCharges
        '
        Me.C1NOtherCharges.AutoOpen = False
        Me.C1NOtherCharges.BackColor = System.Drawing.Color.White
        Me.C1NOtherCharges.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NOtherCharges.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1NOtherCharges, "AR_Form_Detail.htm#Detail_C1NAmount")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1NOtherCharges, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NOtherCharges.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NOtherCharges.Location = New System.Drawing.Point(175, 369)
        Me.C1NOtherCharges.Name = "C1NOtherCharges"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1NOtherCharges, True)
        Me.C1NOtherCharges.Size = New System.Drawing.Size(161, 19)
        Me.C1NOtherCharges.TabIndex = 14
        Me.C1NOtherCharges.Tag = "OTHERCHARGES"
        Me.C1NOtherCharges.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NOtherCharges.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label14, "AR_Form_Detail.htm#Detail_Label9")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label14, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label14.Location = New System.Drawing.Point(7, 369)
        Me.Label14.Name = "Label14"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label14, True)
        Me.Label14.Size = New System.Drawing.Size(167, 18)
        Me.Label14.TabIndex = 241
        Me.Label14.Text = "Other Charges:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ChkChgAppt
        '
        Me.ChkChgAppt.AutoSize = True
        Me.ChkChgAppt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkChgAppt, "")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkChgAppt, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkChgAppt.Location = New System.Drawing.Point(641, 48)
        Me.ChkChgAppt.Name = "ChkChgAppt"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkChgAppt, True)
        Me.ChkChgAppt.Size = New System.Drawing.Size(178, 19)
        Me.ChkChgAppt.TabIndex = 3
        Me.ChkChgAppt.Tag = "CHGAPPT"
        Me.ChkChgAppt.Text = "Port Reservation Fee Apply"
        Me.ChkChgAppt.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label16, "")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label16, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label16.Location = New System.Drawing.Point(458, 324)
        Me.Label16.Name = "Label16"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label16, True)
        Me.Label16.Size = New System.Drawing.Size(167, 18)
        Me.Label16.TabIndex = 246
        Me.Label16.Text = "Reservation Fee:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NApptCharge
        '
        Me.C1NApptCharge.AutoOpen = False
        Me.C1NApptCharge.BackColor = System.Drawing.Color.White
        Me.C1NApptCharge.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NApptCharge.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1NApptCharge, "")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1NApptCharge, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NApptCharge.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NApptCharge.Location = New System.Drawing.Point(626, 324)
        Me.C1NApptCharge.Name = "C1NApptCharge"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1NApptCharge, True)
        Me.C1NApptCharge.Size = New System.Drawing.Size(130, 19)
        Me.C1NApptCharge.TabIndex = 18
        Me.C1NApptCharge.Tag = "APPTCHARGE"
        Me.C1NApptCharge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NApptCharge.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblChg
        '
        Me.lblChg.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblChg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblChg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblChg, "AR_Form_FrmInv.htm#FrmInv_lblInvDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblChg, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblChg.Location = New System.Drawing.Point(504, 411)
        Me.lblChg.Name = "lblChg"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblChg, True)
        Me.lblChg.Size = New System.Drawing.Size(370, 19)
        Me.lblChg.TabIndex = 413
        Me.lblChg.Text = "Updated by:"
        Me.lblChg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'C1SL
        '
        Me.C1SL.SetAutoResize(Me, True)
        '
        'DetInvJobs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(898, 492)
        Me.Controls.Add(Me.lblChg)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.C1NApptCharge)
        Me.Controls.Add(Me.ChkChgAppt)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.C1NSubTot)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.C1NOtherCharges)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.lblCurrency)
        Me.Controls.Add(Me.lblContPhone)
        Me.Controls.Add(Me.btnDetail)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.C1NHourRate)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.C1NHours)
        Me.Controls.Add(Me.lblHours)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.C1CInvType)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtJobNo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ChkFuelSurCharge)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.txtBooking)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblInvoice)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.C1NFSAMT)
        Me.Controls.Add(Me.ChkGstYn)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.C1DBolDate)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.txtCustRef)
        Me.Controls.Add(Me.C1NAmount)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.C1NTotal)
        Me.Controls.Add(Me.C1NContainers)
        Me.Controls.Add(Me.lblGst)
        Me.Controls.Add(Me.C1NGst)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.SyraLioHelpProvider.SetHelpKeyword(Me, "AR_Form_DetInvJobs.htm")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DetInvJobs"
        Me.SyraLioHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Invoice by Hour Detail"
        CType(Me.C1CInvType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NFSAMT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DBolDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NContainers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NGst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NHours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NHourRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NSubTot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NOtherCharges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NApptCharge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents C1CInvType As C1.Win.C1List.C1Combo
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtJobNo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ChkFuelSurCharge As System.Windows.Forms.CheckBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents txtBooking As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblInvoice As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents C1NFSAMT As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents ChkGstYn As System.Windows.Forms.CheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents C1DBolDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents txtCustRef As System.Windows.Forms.TextBox
    Friend WithEvents C1NAmount As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents C1NTotal As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents C1NContainers As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents lblGst As System.Windows.Forms.Label
    Friend WithEvents C1NGst As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents C1NHours As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents lblHours As System.Windows.Forms.Label
    Friend WithEvents C1NHourRate As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnDetail As System.Windows.Forms.Button
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents lblCurrency As System.Windows.Forms.Label
    Friend WithEvents lblContPhone As System.Windows.Forms.Label
    Friend WithEvents SyraLioHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents C1NSubTot As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents C1NOtherCharges As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ChkChgAppt As System.Windows.Forms.CheckBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents C1NApptCharge As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents lblChg As System.Windows.Forms.Label
End Class
