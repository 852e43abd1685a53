<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrInvoice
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
    Friend WithEvents lblCode As System.Windows.Forms.Label
    Friend WithEvents txtCust_Code As System.Windows.Forms.TextBox
    Friend WithEvents lblCustName As System.Windows.Forms.Label
    Friend WithEvents ChkNotPrinted As System.Windows.Forms.CheckBox
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents SyraLioHelpProvider As System.Windows.Forms.HelpProvider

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
        Me.lblCode = New System.Windows.Forms.Label()
        Me.txtCust_Code = New System.Windows.Forms.TextBox()
        Me.lblCustName = New System.Windows.Forms.Label()
        Me.ChkNotPrinted = New System.Windows.Forms.CheckBox()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.SyraLioHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.C1DFromDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DToDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblFrom
        '
        Me.lblFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblFrom, "AR_Form_PrInvoice.htm#PrInvoice_lblFrom")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblFrom, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblFrom.Location = New System.Drawing.Point(20, 20)
        Me.lblFrom.Name = "lblFrom"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblFrom, True)
        Me.lblFrom.Size = New System.Drawing.Size(160, 18)
        Me.lblFrom.TabIndex = 0
        Me.lblFrom.Text = "From Invoice Date:"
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
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1DFromDate, "AR_Form_PrInvoice.htm#PrInvoice_C1DFromDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1DFromDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DFromDate.Location = New System.Drawing.Point(185, 18)
        Me.C1DFromDate.Name = "C1DFromDate"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1DFromDate, True)
        Me.C1DFromDate.Size = New System.Drawing.Size(141, 19)
        Me.C1DFromDate.TabIndex = 1
        Me.C1DFromDate.Tag = Nothing
        '
        'lblTo
        '
        Me.lblTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblTo, "AR_Form_PrInvoice.htm#PrInvoice_lblTo")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblTo, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblTo.Location = New System.Drawing.Point(20, 48)
        Me.lblTo.Name = "lblTo"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblTo, True)
        Me.lblTo.Size = New System.Drawing.Size(160, 18)
        Me.lblTo.TabIndex = 2
        Me.lblTo.Text = "To Invoice Date:"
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
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1DToDate, "AR_Form_PrInvoice.htm#PrInvoice_C1DToDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1DToDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DToDate.Location = New System.Drawing.Point(185, 46)
        Me.C1DToDate.Name = "C1DToDate"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1DToDate, True)
        Me.C1DToDate.Size = New System.Drawing.Size(141, 19)
        Me.C1DToDate.TabIndex = 3
        Me.C1DToDate.Tag = Nothing
        '
        'lblCode
        '
        Me.lblCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblCode, "AR_Form_PrInvoice.htm#PrInvoice_lblCode")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCode.Location = New System.Drawing.Point(20, 76)
        Me.lblCode.Name = "lblCode"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblCode, True)
        Me.lblCode.Size = New System.Drawing.Size(160, 18)
        Me.lblCode.TabIndex = 4
        Me.lblCode.Text = "Customer Code:"
        Me.lblCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCust_Code
        '
        Me.txtCust_Code.MaxLength = 20
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtCust_Code, "AR_Form_PrInvoice.htm#PrInvoice_txtCust_Code")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtCust_Code, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCust_Code.Location = New System.Drawing.Point(185, 74)
        Me.txtCust_Code.Name = "txtCust_Code"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtCust_Code, True)
        Me.txtCust_Code.Size = New System.Drawing.Size(205, 22)
        Me.txtCust_Code.TabIndex = 5
        '
        'lblCustName
        '
        Me.lblCustName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblCustName, "AR_Form_PrInvoice.htm#PrInvoice_lblCustName")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblCustName, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCustName.Location = New System.Drawing.Point(185, 100)
        Me.lblCustName.Name = "lblCustName"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblCustName, True)
        Me.lblCustName.Size = New System.Drawing.Size(300, 18)
        Me.lblCustName.TabIndex = 6
        Me.lblCustName.Text = " "
        '
        'ChkNotPrinted
        '
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkNotPrinted, "AR_Form_PrInvoice.htm#PrInvoice_ChkNotPrinted")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkNotPrinted, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkNotPrinted.Location = New System.Drawing.Point(185, 125)
        Me.ChkNotPrinted.Name = "ChkNotPrinted"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkNotPrinted, True)
        Me.ChkNotPrinted.Size = New System.Drawing.Size(300, 21)
        Me.ChkNotPrinted.TabIndex = 7
        Me.ChkNotPrinted.Text = "Only Invoices Not Printed"
        Me.ChkNotPrinted.UseVisualStyleBackColor = False
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.gbHorvRule, "AR_Form_PrInvoice.htm#PrInvoice_gbHorvRule")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 160)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.SyraLioHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(500, 2)
        Me.gbHorvRule.TabIndex = 8
        Me.gbHorvRule.TabStop = False
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnPrint, "AR_Form_PrInvoice.htm#PrInvoice_btnPrint")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnPrint, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnPrint.Location = New System.Drawing.Point(80, 170)
        Me.btnPrint.Name = "btnPrint"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnPrint, True)
        Me.btnPrint.Size = New System.Drawing.Size(120, 27)
        Me.btnPrint.TabIndex = 9
        Me.btnPrint.Text = "&Print Invoices"
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnExit, "AR_Form_PrInvoice.htm#PrInvoice_btnExit")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnExit.Location = New System.Drawing.Point(300, 170)
        Me.btnExit.Name = "btnExit"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnExit, True)
        Me.btnExit.Size = New System.Drawing.Size(100, 27)
        Me.btnExit.TabIndex = 10
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'C1SLight
        '
        Me.C1SLight.SetAutoResize(Me, True)
        '
        'SyraLioHelpProvider
        '
        Me.SyraLioHelpProvider.HelpNamespace = "AR.chm"
        '
        'PrInvoice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(496, 207)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.ChkNotPrinted)
        Me.Controls.Add(Me.lblCustName)
        Me.Controls.Add(Me.txtCust_Code)
        Me.Controls.Add(Me.lblCode)
        Me.Controls.Add(Me.C1DToDate)
        Me.Controls.Add(Me.lblTo)
        Me.Controls.Add(Me.C1DFromDate)
        Me.Controls.Add(Me.lblFrom)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me, "AR_Form_PrInvoice.htm")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PrInvoice"
        Me.SyraLioHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Print Invoices"
        CType(Me.C1DFromDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DToDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
