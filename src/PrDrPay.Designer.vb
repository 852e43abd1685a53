<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrDrPay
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

    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents C1DToDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents C1DFromDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents CmbTo As System.Windows.Forms.ComboBox
    Friend WithEvents lblSchName As System.Windows.Forms.Label
    Friend WithEvents txtSchId As System.Windows.Forms.TextBox
    Friend WithEvents lblPrintFor As System.Windows.Forms.Label
    Friend WithEvents Pdoc As C1.C1Preview.C1PrintDocument
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents lblUnit As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PrDrPay))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.lblTo = New System.Windows.Forms.Label()
        Me.C1DToDate = New C1.Win.C1Input.C1DateEdit()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.C1DFromDate = New C1.Win.C1Input.C1DateEdit()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.lblPrintFor = New System.Windows.Forms.Label()
        Me.CmbTo = New System.Windows.Forms.ComboBox()
        Me.lblSchName = New System.Windows.Forms.Label()
        Me.lblUnit = New System.Windows.Forms.Label()
        Me.txtSchId = New System.Windows.Forms.TextBox()
        Me.Pdoc = New C1.C1Preview.C1PrintDocument()
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.C1DToDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DFromDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pdoc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnPreview
        '
        Me.btnPreview.AccessibleDescription = ""
        Me.btnPreview.AccessibleName = ""
        Me.btnPreview.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnPreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnPreview, "AR_Form_PrDrPay.htm#PrDrPay_btnPreview")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnPreview, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnPreview.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPreview.Location = New System.Drawing.Point(148, 139)
        Me.btnPreview.Name = "btnPreview"
        Me.CNetHelpProvider.SetShowHelp(Me.btnPreview, True)
        Me.btnPreview.Size = New System.Drawing.Size(85, 27)
        Me.btnPreview.TabIndex = 4
        Me.btnPreview.Text = "P&review"
        Me.btnPreview.UseVisualStyleBackColor = False
        '
        'lblTo
        '
        Me.lblTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblTo, "AR_Form_PrDrPay.htm#PrDrPay_lblTo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblTo, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblTo.Location = New System.Drawing.Point(24, 96)
        Me.lblTo.Name = "lblTo"
        Me.CNetHelpProvider.SetShowHelp(Me.lblTo, True)
        Me.lblTo.Size = New System.Drawing.Size(168, 18)
        Me.lblTo.TabIndex = 201
        Me.lblTo.Text = "TO Job Date:"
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
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1DToDate, "AR_Form_PrDrPay.htm#PrDrPay_C1DToDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1DToDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DToDate.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1DToDate.Location = New System.Drawing.Point(192, 96)
        Me.C1DToDate.Name = "C1DToDate"
        Me.CNetHelpProvider.SetShowHelp(Me.C1DToDate, True)
        Me.C1DToDate.Size = New System.Drawing.Size(136, 19)
        Me.C1DToDate.TabIndex = 3
        Me.C1DToDate.Tag = Nothing
        '
        'lblFrom
        '
        Me.lblFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblFrom, "AR_Form_PrDrPay.htm#PrDrPay_lblFrom")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblFrom, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblFrom.Location = New System.Drawing.Point(24, 64)
        Me.lblFrom.Name = "lblFrom"
        Me.CNetHelpProvider.SetShowHelp(Me.lblFrom, True)
        Me.lblFrom.Size = New System.Drawing.Size(168, 18)
        Me.lblFrom.TabIndex = 200
        Me.lblFrom.Text = "FROM Job Date:"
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
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1DFromDate, "AR_Form_PrDrPay.htm#PrDrPay_C1DFromDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1DFromDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DFromDate.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1DFromDate.Location = New System.Drawing.Point(192, 64)
        Me.C1DFromDate.Name = "C1DFromDate"
        Me.CNetHelpProvider.SetShowHelp(Me.C1DFromDate, True)
        Me.C1DFromDate.Size = New System.Drawing.Size(136, 19)
        Me.C1DFromDate.TabIndex = 2
        Me.C1DFromDate.Tag = Nothing
        '
        'btnPrint
        '
        Me.btnPrint.AccessibleDescription = ""
        Me.btnPrint.AccessibleName = ""
        Me.btnPrint.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnPrint, "AR_Form_PrDrPay.htm#PrDrPay_btnPrint")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnPrint, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnPrint.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPrint.Location = New System.Drawing.Point(349, 139)
        Me.btnPrint.Name = "btnPrint"
        Me.CNetHelpProvider.SetShowHelp(Me.btnPrint, True)
        Me.btnPrint.Size = New System.Drawing.Size(85, 27)
        Me.btnPrint.TabIndex = 5
        Me.btnPrint.Text = "&Print"
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.AccessibleDescription = ""
        Me.btnExit.AccessibleName = ""
        Me.btnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnExit, "AR_Form_PrDrPay.htm#PrDrPay_btnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnExit.Location = New System.Drawing.Point(559, 139)
        Me.btnExit.Name = "btnExit"
        Me.CNetHelpProvider.SetShowHelp(Me.btnExit, True)
        Me.btnExit.Size = New System.Drawing.Size(85, 27)
        Me.btnExit.TabIndex = 6
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.gbHorvRule, "AR_Form_PrDrPay.htm#PrDrPay_gbHorvRule")
        Me.CNetHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 124)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.CNetHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(790, 2)
        Me.gbHorvRule.TabIndex = 199
        Me.gbHorvRule.TabStop = False
        '
        'lblPrintFor
        '
        Me.lblPrintFor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPrintFor, "AR_Form_PrDrPay.htm#PrDrPay_lblPrintFor")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPrintFor, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPrintFor.Location = New System.Drawing.Point(24, 16)
        Me.lblPrintFor.Name = "lblPrintFor"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPrintFor, True)
        Me.lblPrintFor.Size = New System.Drawing.Size(168, 18)
        Me.lblPrintFor.TabIndex = 219
        Me.lblPrintFor.Text = "Print For:"
        Me.lblPrintFor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbTo
        '
        Me.CmbTo.BackColor = System.Drawing.Color.White
        Me.CmbTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CNetHelpProvider.SetHelpKeyword(Me.CmbTo, "AR_Form_PrDrPay.htm#PrDrPay_CmbTo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.CmbTo, System.Windows.Forms.HelpNavigator.Topic)
        Me.CmbTo.Items.AddRange(New Object() {"UNIT", "DRIVER"})
        Me.CmbTo.Location = New System.Drawing.Point(192, 16)
        Me.CmbTo.Name = "CmbTo"
        Me.CNetHelpProvider.SetShowHelp(Me.CmbTo, True)
        Me.CmbTo.Size = New System.Drawing.Size(136, 21)
        Me.CmbTo.TabIndex = 0
        '
        'lblSchName
        '
        Me.lblSchName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblSchName, "AR_Form_PrDrPay.htm#PrDrPay_lblSchName")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblSchName, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblSchName.Location = New System.Drawing.Point(408, 40)
        Me.lblSchName.Name = "lblSchName"
        Me.CNetHelpProvider.SetShowHelp(Me.lblSchName, True)
        Me.lblSchName.Size = New System.Drawing.Size(363, 21)
        Me.lblSchName.TabIndex = 218
        Me.lblSchName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUnit
        '
        Me.lblUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblUnit, "AR_Form_PrDrPay.htm#PrDrPay_lblUnit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblUnit, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblUnit.Location = New System.Drawing.Point(24, 40)
        Me.lblUnit.Name = "lblUnit"
        Me.CNetHelpProvider.SetShowHelp(Me.lblUnit, True)
        Me.lblUnit.Size = New System.Drawing.Size(168, 18)
        Me.lblUnit.TabIndex = 217
        Me.lblUnit.Text = "Unit #/ ID:"
        Me.lblUnit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSchId
        '
        Me.txtSchId.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSchId.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSchId.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtSchId, "AR_Form_PrDrPay.htm#PrDrPay_txtSchId")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtSchId, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSchId.Location = New System.Drawing.Point(192, 40)
        Me.txtSchId.MaxLength = 20
        Me.txtSchId.Name = "txtSchId"
        Me.CNetHelpProvider.SetShowHelp(Me.txtSchId, True)
        Me.txtSchId.Size = New System.Drawing.Size(211, 20)
        Me.txtSchId.TabIndex = 1
        Me.txtSchId.Tag = "ID"
        '
        'Pdoc
        '
        Me.Pdoc.DocumentInfo.Creator = "C1Reports Engine version 2.6.20112.54405"
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "AR.chm"
        '
        'C1SLight
        '
        Me.C1SLight.SetAutoResize(Me, True)
        '
        'PrDrPay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(786, 178)
        Me.Controls.Add(Me.lblPrintFor)
        Me.Controls.Add(Me.CmbTo)
        Me.Controls.Add(Me.lblSchName)
        Me.Controls.Add(Me.lblUnit)
        Me.Controls.Add(Me.txtSchId)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.lblTo)
        Me.Controls.Add(Me.C1DToDate)
        Me.Controls.Add(Me.lblFrom)
        Me.Controls.Add(Me.C1DFromDate)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.CNetHelpProvider.SetHelpKeyword(Me, "AR_Form_PrDrPay.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PrDrPay"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Print Driver/Owner Transactions List"
        CType(Me.C1DToDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DFromDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pdoc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
