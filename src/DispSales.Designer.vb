<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DispSales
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

    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents C1DFromDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents C1DToDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents CmbCurrency As System.Windows.Forms.ComboBox
    Friend WithEvents btnDisplay As System.Windows.Forms.Button
    Friend WithEvents lblCInvQty As System.Windows.Forms.Label
    Friend WithEvents lblInvQty As System.Windows.Forms.Label
    Friend WithEvents lblCAmount As System.Windows.Forms.Label
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents lblCFsAmt As System.Windows.Forms.Label
    Friend WithEvents lblFsAmt As System.Windows.Forms.Label
    Friend WithEvents lblCOthChg As System.Windows.Forms.Label
    Friend WithEvents lblOthChg As System.Windows.Forms.Label
    Friend WithEvents lblCAppt As System.Windows.Forms.Label
    Friend WithEvents lblAppt As System.Windows.Forms.Label
    Friend WithEvents lblCGst As System.Windows.Forms.Label
    Friend WithEvents lblGst As System.Windows.Forms.Label
    Friend WithEvents lblCTotal As System.Windows.Forms.Label
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents lblCDebit As System.Windows.Forms.Label
    Friend WithEvents lblDebit As System.Windows.Forms.Label
    Friend WithEvents lblCCredit As System.Windows.Forms.Label
    Friend WithEvents lblCredit As System.Windows.Forms.Label
    Friend WithEvents lblCPaid As System.Windows.Forms.Label
    Friend WithEvents lblPaid As System.Windows.Forms.Label
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents SyraLioHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents Pdoc As C1.C1Preview.C1PrintDocument

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.C1DFromDate = New C1.Win.C1Input.C1DateEdit()
        Me.lblTo = New System.Windows.Forms.Label()
        Me.C1DToDate = New C1.Win.C1Input.C1DateEdit()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.CmbCurrency = New System.Windows.Forms.ComboBox()
        Me.btnDisplay = New System.Windows.Forms.Button()
        Me.lblCInvQty = New System.Windows.Forms.Label()
        Me.lblInvQty = New System.Windows.Forms.Label()
        Me.lblCAmount = New System.Windows.Forms.Label()
        Me.lblAmount = New System.Windows.Forms.Label()
        Me.lblCFsAmt = New System.Windows.Forms.Label()
        Me.lblFsAmt = New System.Windows.Forms.Label()
        Me.lblCOthChg = New System.Windows.Forms.Label()
        Me.lblOthChg = New System.Windows.Forms.Label()
        Me.lblCAppt = New System.Windows.Forms.Label()
        Me.lblAppt = New System.Windows.Forms.Label()
        Me.lblCGst = New System.Windows.Forms.Label()
        Me.lblGst = New System.Windows.Forms.Label()
        Me.lblCTotal = New System.Windows.Forms.Label()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.lblCDebit = New System.Windows.Forms.Label()
        Me.lblDebit = New System.Windows.Forms.Label()
        Me.lblCCredit = New System.Windows.Forms.Label()
        Me.lblCredit = New System.Windows.Forms.Label()
        Me.lblCPaid = New System.Windows.Forms.Label()
        Me.lblPaid = New System.Windows.Forms.Label()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.SyraLioHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.Pdoc = New C1.C1Preview.C1PrintDocument()
        CType(Me.C1DFromDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DToDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pdoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblFrom
        '
        Me.lblFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblFrom, "AR_Form_DispSales.htm#DispSales_lblFrom")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblFrom, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblFrom.Location = New System.Drawing.Point(20, 15)
        Me.lblFrom.Name = "lblFrom"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblFrom, True)
        Me.lblFrom.Size = New System.Drawing.Size(160, 18)
        Me.lblFrom.TabIndex = 0
        Me.lblFrom.Text = "From Date:"
        Me.lblFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.C1DFromDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.C1DFromDate.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1DFromDate, "AR_Form_DispSales.htm#DispSales_C1DFromDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1DFromDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DFromDate.Location = New System.Drawing.Point(185, 13)
        Me.C1DFromDate.Name = "C1DFromDate"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1DFromDate, True)
        Me.C1DFromDate.Size = New System.Drawing.Size(141, 19)
        Me.C1DFromDate.TabIndex = 1
        Me.C1DFromDate.Tag = Nothing
        '
        'lblTo
        '
        Me.lblTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblTo, "AR_Form_DispSales.htm#DispSales_lblTo")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblTo, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblTo.Location = New System.Drawing.Point(330, 15)
        Me.lblTo.Name = "lblTo"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblTo, True)
        Me.lblTo.Size = New System.Drawing.Size(40, 18)
        Me.lblTo.TabIndex = 2
        Me.lblTo.Text = "To:"
        Me.lblTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.C1DToDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.C1DToDate.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1DToDate, "AR_Form_DispSales.htm#DispSales_C1DToDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1DToDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DToDate.Location = New System.Drawing.Point(372, 13)
        Me.C1DToDate.Name = "C1DToDate"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1DToDate, True)
        Me.C1DToDate.Size = New System.Drawing.Size(141, 19)
        Me.C1DToDate.TabIndex = 3
        Me.C1DToDate.Tag = Nothing
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label20, "AR_Form_DispSales.htm#DispSales_Label20")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label20, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label20.Location = New System.Drawing.Point(20, 43)
        Me.Label20.Name = "Label20"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label20, True)
        Me.Label20.Size = New System.Drawing.Size(160, 18)
        Me.Label20.TabIndex = 4
        Me.Label20.Text = "Currency:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbCurrency
        '
        Me.CmbCurrency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCurrency.FormattingEnabled = True
        Me.CmbCurrency.Items.AddRange(New Object() {"CDN", "USD"})
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.CmbCurrency, "AR_Form_DispSales.htm#DispSales_CmbCurrency")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.CmbCurrency, System.Windows.Forms.HelpNavigator.Topic)
        Me.CmbCurrency.Location = New System.Drawing.Point(185, 41)
        Me.CmbCurrency.Name = "CmbCurrency"
        Me.SyraLioHelpProvider.SetShowHelp(Me.CmbCurrency, True)
        Me.CmbCurrency.Size = New System.Drawing.Size(100, 23)
        Me.CmbCurrency.TabIndex = 5
        '
        'btnDisplay
        '
        Me.btnDisplay.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnDisplay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnDisplay, "AR_Form_DispSales.htm#DispSales_btnDisplay")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnDisplay, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnDisplay.Location = New System.Drawing.Point(372, 38)
        Me.btnDisplay.Name = "btnDisplay"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnDisplay, True)
        Me.btnDisplay.Size = New System.Drawing.Size(141, 27)
        Me.btnDisplay.TabIndex = 6
        Me.btnDisplay.Text = "&Display"
        Me.btnDisplay.UseVisualStyleBackColor = False
        '
        'lblCInvQty
        '
        Me.lblCInvQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblCInvQty, "AR_Form_DispSales.htm#DispSales_lblCInvQty")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblCInvQty, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCInvQty.Location = New System.Drawing.Point(20, 80)
        Me.lblCInvQty.Name = "lblCInvQty"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblCInvQty, True)
        Me.lblCInvQty.Size = New System.Drawing.Size(250, 18)
        Me.lblCInvQty.TabIndex = 7
        Me.lblCInvQty.Text = "Number of Invoices:"
        Me.lblCInvQty.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInvQty
        '
        Me.lblInvQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvQty.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblInvQty, "AR_Form_DispSales.htm#DispSales_lblInvQty")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblInvQty, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblInvQty.Location = New System.Drawing.Point(275, 80)
        Me.lblInvQty.Name = "lblInvQty"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblInvQty, True)
        Me.lblInvQty.Size = New System.Drawing.Size(150, 18)
        Me.lblInvQty.TabIndex = 8
        Me.lblInvQty.Text = " "
        Me.lblInvQty.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCAmount
        '
        Me.lblCAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblCAmount, "AR_Form_DispSales.htm#DispSales_lblCAmount")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblCAmount, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCAmount.Location = New System.Drawing.Point(20, 106)
        Me.lblCAmount.Name = "lblCAmount"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblCAmount, True)
        Me.lblCAmount.Size = New System.Drawing.Size(250, 18)
        Me.lblCAmount.TabIndex = 9
        Me.lblCAmount.Text = "Amount Invoiced:"
        Me.lblCAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAmount
        '
        Me.lblAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblAmount, "AR_Form_DispSales.htm#DispSales_lblAmount")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblAmount, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblAmount.Location = New System.Drawing.Point(275, 106)
        Me.lblAmount.Name = "lblAmount"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblAmount, True)
        Me.lblAmount.Size = New System.Drawing.Size(150, 18)
        Me.lblAmount.TabIndex = 10
        Me.lblAmount.Text = " "
        Me.lblAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCFsAmt
        '
        Me.lblCFsAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblCFsAmt, "AR_Form_DispSales.htm#DispSales_lblCFsAmt")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblCFsAmt, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCFsAmt.Location = New System.Drawing.Point(20, 132)
        Me.lblCFsAmt.Name = "lblCFsAmt"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblCFsAmt, True)
        Me.lblCFsAmt.Size = New System.Drawing.Size(250, 18)
        Me.lblCFsAmt.TabIndex = 11
        Me.lblCFsAmt.Text = "Fuel Surcharge:"
        Me.lblCFsAmt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFsAmt
        '
        Me.lblFsAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFsAmt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblFsAmt, "AR_Form_DispSales.htm#DispSales_lblFsAmt")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblFsAmt, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblFsAmt.Location = New System.Drawing.Point(275, 132)
        Me.lblFsAmt.Name = "lblFsAmt"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblFsAmt, True)
        Me.lblFsAmt.Size = New System.Drawing.Size(150, 18)
        Me.lblFsAmt.TabIndex = 12
        Me.lblFsAmt.Text = " "
        Me.lblFsAmt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCOthChg
        '
        Me.lblCOthChg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblCOthChg, "AR_Form_DispSales.htm#DispSales_lblCOthChg")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblCOthChg, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCOthChg.Location = New System.Drawing.Point(20, 158)
        Me.lblCOthChg.Name = "lblCOthChg"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblCOthChg, True)
        Me.lblCOthChg.Size = New System.Drawing.Size(250, 18)
        Me.lblCOthChg.TabIndex = 13
        Me.lblCOthChg.Text = "Other Charges:"
        Me.lblCOthChg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOthChg
        '
        Me.lblOthChg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOthChg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblOthChg, "AR_Form_DispSales.htm#DispSales_lblOthChg")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblOthChg, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblOthChg.Location = New System.Drawing.Point(275, 158)
        Me.lblOthChg.Name = "lblOthChg"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblOthChg, True)
        Me.lblOthChg.Size = New System.Drawing.Size(150, 18)
        Me.lblOthChg.TabIndex = 14
        Me.lblOthChg.Text = " "
        Me.lblOthChg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCAppt
        '
        Me.lblCAppt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblCAppt, "AR_Form_DispSales.htm#DispSales_lblCAppt")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblCAppt, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCAppt.Location = New System.Drawing.Point(20, 184)
        Me.lblCAppt.Name = "lblCAppt"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblCAppt, True)
        Me.lblCAppt.Size = New System.Drawing.Size(250, 18)
        Me.lblCAppt.TabIndex = 15
        Me.lblCAppt.Text = "Reservation Fee:"
        Me.lblCAppt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAppt
        '
        Me.lblAppt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAppt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblAppt, "AR_Form_DispSales.htm#DispSales_lblAppt")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblAppt, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblAppt.Location = New System.Drawing.Point(275, 184)
        Me.lblAppt.Name = "lblAppt"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblAppt, True)
        Me.lblAppt.Size = New System.Drawing.Size(150, 18)
        Me.lblAppt.TabIndex = 16
        Me.lblAppt.Text = " "
        Me.lblAppt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCGst
        '
        Me.lblCGst.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblCGst, "AR_Form_DispSales.htm#DispSales_lblCGst")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblCGst, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCGst.Location = New System.Drawing.Point(20, 210)
        Me.lblCGst.Name = "lblCGst"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblCGst, True)
        Me.lblCGst.Size = New System.Drawing.Size(250, 18)
        Me.lblCGst.TabIndex = 17
        Me.lblCGst.Text = "GST:"
        Me.lblCGst.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGst
        '
        Me.lblGst.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGst.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblGst, "AR_Form_DispSales.htm#DispSales_lblGst")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblGst, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblGst.Location = New System.Drawing.Point(275, 210)
        Me.lblGst.Name = "lblGst"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblGst, True)
        Me.lblGst.Size = New System.Drawing.Size(150, 18)
        Me.lblGst.TabIndex = 18
        Me.lblGst.Text = " "
        Me.lblGst.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCTotal
        '
        Me.lblCTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblCTotal, "AR_Form_DispSales.htm#DispSales_lblCTotal")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblCTotal, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCTotal.Location = New System.Drawing.Point(20, 236)
        Me.lblCTotal.Name = "lblCTotal"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblCTotal, True)
        Me.lblCTotal.Size = New System.Drawing.Size(250, 18)
        Me.lblCTotal.TabIndex = 19
        Me.lblCTotal.Text = "Total Invoiced:"
        Me.lblCTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotal
        '
        Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblTotal, "AR_Form_DispSales.htm#DispSales_lblTotal")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblTotal, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblTotal.Location = New System.Drawing.Point(275, 236)
        Me.lblTotal.Name = "lblTotal"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblTotal, True)
        Me.lblTotal.Size = New System.Drawing.Size(150, 18)
        Me.lblTotal.TabIndex = 20
        Me.lblTotal.Text = " "
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCDebit
        '
        Me.lblCDebit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblCDebit, "AR_Form_DispSales.htm#DispSales_lblCDebit")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblCDebit, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCDebit.Location = New System.Drawing.Point(20, 262)
        Me.lblCDebit.Name = "lblCDebit"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblCDebit, True)
        Me.lblCDebit.Size = New System.Drawing.Size(250, 18)
        Me.lblCDebit.TabIndex = 21
        Me.lblCDebit.Text = "Debit Notes:"
        Me.lblCDebit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDebit
        '
        Me.lblDebit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDebit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblDebit, "AR_Form_DispSales.htm#DispSales_lblDebit")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblDebit, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblDebit.Location = New System.Drawing.Point(275, 262)
        Me.lblDebit.Name = "lblDebit"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblDebit, True)
        Me.lblDebit.Size = New System.Drawing.Size(150, 18)
        Me.lblDebit.TabIndex = 22
        Me.lblDebit.Text = " "
        Me.lblDebit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCCredit
        '
        Me.lblCCredit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblCCredit, "AR_Form_DispSales.htm#DispSales_lblCCredit")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblCCredit, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCCredit.Location = New System.Drawing.Point(20, 288)
        Me.lblCCredit.Name = "lblCCredit"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblCCredit, True)
        Me.lblCCredit.Size = New System.Drawing.Size(250, 18)
        Me.lblCCredit.TabIndex = 23
        Me.lblCCredit.Text = "Credit Notes:"
        Me.lblCCredit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCredit
        '
        Me.lblCredit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCredit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblCredit, "AR_Form_DispSales.htm#DispSales_lblCredit")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblCredit, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCredit.Location = New System.Drawing.Point(275, 288)
        Me.lblCredit.Name = "lblCredit"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblCredit, True)
        Me.lblCredit.Size = New System.Drawing.Size(150, 18)
        Me.lblCredit.TabIndex = 24
        Me.lblCredit.Text = " "
        Me.lblCredit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCPaid
        '
        Me.lblCPaid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblCPaid, "AR_Form_DispSales.htm#DispSales_lblCPaid")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblCPaid, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCPaid.Location = New System.Drawing.Point(20, 314)
        Me.lblCPaid.Name = "lblCPaid"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblCPaid, True)
        Me.lblCPaid.Size = New System.Drawing.Size(250, 18)
        Me.lblCPaid.TabIndex = 25
        Me.lblCPaid.Text = "Payments Received:"
        Me.lblCPaid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPaid
        '
        Me.lblPaid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblPaid, "AR_Form_DispSales.htm#DispSales_lblPaid")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblPaid, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPaid.Location = New System.Drawing.Point(275, 314)
        Me.lblPaid.Name = "lblPaid"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblPaid, True)
        Me.lblPaid.Size = New System.Drawing.Size(150, 18)
        Me.lblPaid.TabIndex = 26
        Me.lblPaid.Text = " "
        Me.lblPaid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMsg
        '
        Me.lblMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMsg.Visible = False
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblMsg, "AR_Form_DispSales.htm#DispSales_lblMsg")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblMsg, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblMsg.Location = New System.Drawing.Point(12, 345)
        Me.lblMsg.Name = "lblMsg"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblMsg, True)
        Me.lblMsg.Size = New System.Drawing.Size(450, 18)
        Me.lblMsg.TabIndex = 27
        Me.lblMsg.Text = " "
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.gbHorvRule, "AR_Form_DispSales.htm#DispSales_gbHorvRule")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 370)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.SyraLioHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(540, 2)
        Me.gbHorvRule.TabIndex = 28
        Me.gbHorvRule.TabStop = False
        '
        'btnPreview
        '
        Me.btnPreview.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnPreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnPreview, "AR_Form_DispSales.htm#DispSales_btnPreview")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnPreview, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnPreview.Location = New System.Drawing.Point(40, 380)
        Me.btnPreview.Name = "btnPreview"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnPreview, True)
        Me.btnPreview.Size = New System.Drawing.Size(100, 27)
        Me.btnPreview.TabIndex = 29
        Me.btnPreview.Text = "Pre&view"
        Me.btnPreview.UseVisualStyleBackColor = False
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnPrint, "AR_Form_DispSales.htm#DispSales_btnPrint")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnPrint, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnPrint.Location = New System.Drawing.Point(200, 380)
        Me.btnPrint.Name = "btnPrint"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnPrint, True)
        Me.btnPrint.Size = New System.Drawing.Size(100, 27)
        Me.btnPrint.TabIndex = 30
        Me.btnPrint.Text = "&Print"
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnExit, "AR_Form_DispSales.htm#DispSales_btnExit")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnExit.Location = New System.Drawing.Point(360, 380)
        Me.btnExit.Name = "btnExit"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnExit, True)
        Me.btnExit.Size = New System.Drawing.Size(100, 27)
        Me.btnExit.TabIndex = 31
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'C1SLight
        '
        Me.C1SLight.SetAutoResize(Me, True)
        '
        'Pdoc
        '
        Me.Pdoc.DocumentInfo.Creator = "C1Reports Engine version 2.6.20112.54405"
        '
        'SyraLioHelpProvider
        '
        Me.SyraLioHelpProvider.HelpNamespace = "AR.chm"
        '
        'DispSales
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(536, 417)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.lblPaid)
        Me.Controls.Add(Me.lblCPaid)
        Me.Controls.Add(Me.lblCredit)
        Me.Controls.Add(Me.lblCCredit)
        Me.Controls.Add(Me.lblDebit)
        Me.Controls.Add(Me.lblCDebit)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.lblCTotal)
        Me.Controls.Add(Me.lblGst)
        Me.Controls.Add(Me.lblCGst)
        Me.Controls.Add(Me.lblAppt)
        Me.Controls.Add(Me.lblCAppt)
        Me.Controls.Add(Me.lblOthChg)
        Me.Controls.Add(Me.lblCOthChg)
        Me.Controls.Add(Me.lblFsAmt)
        Me.Controls.Add(Me.lblCFsAmt)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.lblCAmount)
        Me.Controls.Add(Me.lblInvQty)
        Me.Controls.Add(Me.lblCInvQty)
        Me.Controls.Add(Me.btnDisplay)
        Me.Controls.Add(Me.CmbCurrency)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.C1DToDate)
        Me.Controls.Add(Me.lblTo)
        Me.Controls.Add(Me.C1DFromDate)
        Me.Controls.Add(Me.lblFrom)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me, "AR_Form_DispSales.htm")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DispSales"
        Me.SyraLioHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Display / Print Sales and Tax Summary"
        CType(Me.C1DFromDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DToDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pdoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
