<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrOEMaint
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PrOEMaint))
    Me.lblMaint = New System.Windows.Forms.Label()
    Me.CmbMaintType = New System.Windows.Forms.ComboBox()
    Me.lblOE = New System.Windows.Forms.Label()
    Me.lblUnitNo = New System.Windows.Forms.Label()
    Me.txtUnitNo = New System.Windows.Forms.TextBox()
    Me.lblTo = New System.Windows.Forms.Label()
    Me.C1DToDate = New C1.Win.C1Input.C1DateEdit()
    Me.lblFrom = New System.Windows.Forms.Label()
    Me.C1DFromDate = New C1.Win.C1Input.C1DateEdit()
    Me.btnPrint = New System.Windows.Forms.Button()
    Me.btnExit = New System.Windows.Forms.Button()
    Me.gbHorvRule = New System.Windows.Forms.GroupBox()
    Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
    Me.btnPreview = New System.Windows.Forms.Button()
    Me.lblVendor = New System.Windows.Forms.Label()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.txtVendor = New System.Windows.Forms.TextBox()
    Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
    Me.Pdoc = New C1.C1Preview.C1PrintDocument()
    Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
    CType(Me.C1DToDate, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.C1DFromDate, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Pdoc, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'lblMaint
    '
    Me.CNetHelpProvider.SetHelpKeyword(Me.lblMaint, "AR_Form_PrOEMaint.htm#PrOEMaint_lblMaint")
    Me.CNetHelpProvider.SetHelpNavigator(Me.lblMaint, System.Windows.Forms.HelpNavigator.Topic)
    Me.lblMaint.Location = New System.Drawing.Point(11, 120)
    Me.lblMaint.Name = "lblMaint"
    Me.CNetHelpProvider.SetShowHelp(Me.lblMaint, True)
    Me.lblMaint.Size = New System.Drawing.Size(224, 18)
    Me.lblMaint.TabIndex = 167
    Me.lblMaint.Text = "Maintenance Type:"
    Me.lblMaint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'CmbMaintType
    '
    Me.CmbMaintType.BackColor = System.Drawing.Color.White
    Me.CmbMaintType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.CNetHelpProvider.SetHelpKeyword(Me.CmbMaintType, "AR_Form_PrOEMaint.htm#PrOEMaint_CmbMaintType")
    Me.CNetHelpProvider.SetHelpNavigator(Me.CmbMaintType, System.Windows.Forms.HelpNavigator.Topic)
    Me.CmbMaintType.Location = New System.Drawing.Point(235, 120)
    Me.CmbMaintType.Name = "CmbMaintType"
    Me.CNetHelpProvider.SetShowHelp(Me.CmbMaintType, True)
    Me.CmbMaintType.Size = New System.Drawing.Size(274, 23)
    Me.CmbMaintType.TabIndex = 3
    '
    'lblOE
    '
    Me.CNetHelpProvider.SetHelpKeyword(Me.lblOE, "AR_Form_PrOEMaint.htm#PrOEMaint_lblOE")
    Me.CNetHelpProvider.SetHelpNavigator(Me.lblOE, System.Windows.Forms.HelpNavigator.Topic)
    Me.lblOE.Location = New System.Drawing.Point(3, 24)
    Me.lblOE.Name = "lblOE"
    Me.CNetHelpProvider.SetShowHelp(Me.lblOE, True)
    Me.lblOE.Size = New System.Drawing.Size(232, 18)
    Me.lblOE.TabIndex = 166
    Me.lblOE.Text = "Truck Other Equipment Unit #:"
    Me.lblOE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'lblUnitNo
    '
    Me.lblUnitNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblUnitNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CNetHelpProvider.SetHelpKeyword(Me.lblUnitNo, "AR_Form_PrOEMaint.htm#PrOEMaint_lblUnitNo")
    Me.CNetHelpProvider.SetHelpNavigator(Me.lblUnitNo, System.Windows.Forms.HelpNavigator.Topic)
    Me.lblUnitNo.Location = New System.Drawing.Point(395, 24)
    Me.lblUnitNo.Name = "lblUnitNo"
    Me.CNetHelpProvider.SetShowHelp(Me.lblUnitNo, True)
    Me.lblUnitNo.Size = New System.Drawing.Size(336, 20)
    Me.lblUnitNo.TabIndex = 165
    Me.lblUnitNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.lblUnitNo.UseMnemonic = False
    '
    'txtUnitNo
    '
    Me.txtUnitNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.txtUnitNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
    Me.txtUnitNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CNetHelpProvider.SetHelpKeyword(Me.txtUnitNo, "AR_Form_PrOEMaint.htm#PrOEMaint_txtUnitNo")
    Me.CNetHelpProvider.SetHelpNavigator(Me.txtUnitNo, System.Windows.Forms.HelpNavigator.Topic)
    Me.txtUnitNo.Location = New System.Drawing.Point(235, 24)
    Me.txtUnitNo.MaxLength = 12
    Me.txtUnitNo.Name = "txtUnitNo"
    Me.CNetHelpProvider.SetShowHelp(Me.txtUnitNo, True)
    Me.txtUnitNo.Size = New System.Drawing.Size(153, 21)
    Me.txtUnitNo.TabIndex = 0
    Me.txtUnitNo.Tag = ""
    '
    'lblTo
    '
    Me.CNetHelpProvider.SetHelpKeyword(Me.lblTo, "AR_Form_PrOEMaint.htm#PrOEMaint_lblTo")
    Me.CNetHelpProvider.SetHelpNavigator(Me.lblTo, System.Windows.Forms.HelpNavigator.Topic)
    Me.lblTo.Location = New System.Drawing.Point(11, 88)
    Me.lblTo.Name = "lblTo"
    Me.CNetHelpProvider.SetShowHelp(Me.lblTo, True)
    Me.lblTo.Size = New System.Drawing.Size(224, 18)
    Me.lblTo.TabIndex = 164
    Me.lblTo.Text = "To Equipment Service Date:"
    Me.lblTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'C1DToDate
    '
    Me.C1DToDate.AllowSpinLoop = False
    Me.C1DToDate.BackColor = System.Drawing.Color.White
    '
    '
    '
    Me.C1DToDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
    Me.C1DToDate.Calendar.DayNameLength = 1
    Me.C1DToDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
    Me.C1DToDate.EmptyAsNull = True
    Me.C1DToDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.C1DToDate.FormatType = C1.Win.C1Input.FormatTypeEnum.LongDate
    Me.CNetHelpProvider.SetHelpKeyword(Me.C1DToDate, "AR_Form_PrOEMaint.htm#PrOEMaint_C1DToDate")
    Me.CNetHelpProvider.SetHelpNavigator(Me.C1DToDate, System.Windows.Forms.HelpNavigator.Topic)
    Me.C1DToDate.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
    Me.C1DToDate.Location = New System.Drawing.Point(235, 88)
    Me.C1DToDate.Name = "C1DToDate"
    Me.CNetHelpProvider.SetShowHelp(Me.C1DToDate, True)
    Me.C1DToDate.Size = New System.Drawing.Size(136, 19)
    Me.C1DToDate.TabIndex = 2
    Me.C1DToDate.Tag = Nothing
    '
    'lblFrom
    '
    Me.CNetHelpProvider.SetHelpKeyword(Me.lblFrom, "AR_Form_PrOEMaint.htm#PrOEMaint_lblFrom")
    Me.CNetHelpProvider.SetHelpNavigator(Me.lblFrom, System.Windows.Forms.HelpNavigator.Topic)
    Me.lblFrom.Location = New System.Drawing.Point(3, 56)
    Me.lblFrom.Name = "lblFrom"
    Me.CNetHelpProvider.SetShowHelp(Me.lblFrom, True)
    Me.lblFrom.Size = New System.Drawing.Size(232, 18)
    Me.lblFrom.TabIndex = 163
    Me.lblFrom.Text = "From Equipment Service Date:"
    Me.lblFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'C1DFromDate
    '
    Me.C1DFromDate.AllowSpinLoop = False
    Me.C1DFromDate.BackColor = System.Drawing.Color.White
    '
    '
    '
    Me.C1DFromDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
    Me.C1DFromDate.Calendar.DayNameLength = 1
    Me.C1DFromDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
    Me.C1DFromDate.EmptyAsNull = True
    Me.C1DFromDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.C1DFromDate.FormatType = C1.Win.C1Input.FormatTypeEnum.LongDate
    Me.CNetHelpProvider.SetHelpKeyword(Me.C1DFromDate, "AR_Form_PrOEMaint.htm#PrOEMaint_C1DFromDate")
    Me.CNetHelpProvider.SetHelpNavigator(Me.C1DFromDate, System.Windows.Forms.HelpNavigator.Topic)
    Me.C1DFromDate.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
    Me.C1DFromDate.Location = New System.Drawing.Point(235, 56)
    Me.C1DFromDate.Name = "C1DFromDate"
    Me.CNetHelpProvider.SetShowHelp(Me.C1DFromDate, True)
    Me.C1DFromDate.Size = New System.Drawing.Size(136, 19)
    Me.C1DFromDate.TabIndex = 1
    Me.C1DFromDate.Tag = Nothing
    '
    'btnPrint
    '
    Me.btnPrint.AccessibleDescription = ""
    Me.btnPrint.AccessibleName = ""
    Me.btnPrint.BackColor = System.Drawing.SystemColors.ButtonHighlight
    Me.CNetHelpProvider.SetHelpKeyword(Me.btnPrint, "AR_Form_PrOEMaint.htm#PrOEMaint_btnPrint")
    Me.CNetHelpProvider.SetHelpNavigator(Me.btnPrint, System.Windows.Forms.HelpNavigator.Topic)
    Me.btnPrint.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.btnPrint.Location = New System.Drawing.Point(351, 191)
    Me.btnPrint.Name = "btnPrint"
    Me.CNetHelpProvider.SetShowHelp(Me.btnPrint, True)
    Me.btnPrint.Size = New System.Drawing.Size(90, 27)
    Me.btnPrint.TabIndex = 6
    Me.btnPrint.Text = "&Print"
    Me.btnPrint.UseVisualStyleBackColor = False
    '
    'btnExit
    '
    Me.btnExit.AccessibleDescription = ""
    Me.btnExit.AccessibleName = ""
    Me.btnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
    Me.CNetHelpProvider.SetHelpKeyword(Me.btnExit, "AR_Form_PrOEMaint.htm#PrOEMaint_btnExit")
    Me.CNetHelpProvider.SetHelpNavigator(Me.btnExit, System.Windows.Forms.HelpNavigator.Topic)
    Me.btnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.btnExit.Location = New System.Drawing.Point(567, 191)
    Me.btnExit.Name = "btnExit"
    Me.CNetHelpProvider.SetShowHelp(Me.btnExit, True)
    Me.btnExit.Size = New System.Drawing.Size(90, 27)
    Me.btnExit.TabIndex = 7
    Me.btnExit.Text = "E&xit"
    Me.btnExit.UseVisualStyleBackColor = False
    '
    'gbHorvRule
    '
    Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
    Me.CNetHelpProvider.SetHelpKeyword(Me.gbHorvRule, "AR_Form_PrOEMaint.htm#PrOEMaint_gbHorvRule")
    Me.CNetHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
    Me.gbHorvRule.Location = New System.Drawing.Point(0, 175)
    Me.gbHorvRule.Name = "gbHorvRule"
    Me.CNetHelpProvider.SetShowHelp(Me.gbHorvRule, True)
    Me.gbHorvRule.Size = New System.Drawing.Size(875, 2)
    Me.gbHorvRule.TabIndex = 162
    Me.gbHorvRule.TabStop = False
    '
    'btnPreview
    '
    Me.btnPreview.AccessibleDescription = ""
    Me.btnPreview.AccessibleName = ""
    Me.btnPreview.BackColor = System.Drawing.SystemColors.ButtonHighlight
    Me.btnPreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CNetHelpProvider.SetHelpKeyword(Me.btnPreview, "AR_Form_PrOEMaint.htm#PrOEMaint_btnPreview")
    Me.CNetHelpProvider.SetHelpNavigator(Me.btnPreview, System.Windows.Forms.HelpNavigator.Topic)
    Me.btnPreview.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.btnPreview.Location = New System.Drawing.Point(135, 191)
    Me.btnPreview.Name = "btnPreview"
    Me.CNetHelpProvider.SetShowHelp(Me.btnPreview, True)
    Me.btnPreview.Size = New System.Drawing.Size(90, 27)
    Me.btnPreview.TabIndex = 5
    Me.btnPreview.Text = "P&review"
    Me.btnPreview.UseVisualStyleBackColor = False
    '
    'lblVendor
    '
    Me.lblVendor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.CNetHelpProvider.SetHelpKeyword(Me.lblVendor, "AR_Form_PrOEMaint.htm#PrOEMaint_lblVendor")
    Me.CNetHelpProvider.SetHelpNavigator(Me.lblVendor, System.Windows.Forms.HelpNavigator.Topic)
    Me.lblVendor.Location = New System.Drawing.Point(443, 149)
    Me.lblVendor.Name = "lblVendor"
    Me.CNetHelpProvider.SetShowHelp(Me.lblVendor, True)
    Me.lblVendor.Size = New System.Drawing.Size(424, 20)
    Me.lblVendor.TabIndex = 246
    '
    'Label3
    '
    Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
    Me.CNetHelpProvider.SetHelpKeyword(Me.Label3, "AR_Form_PrOEMaint.htm#PrOEMaint_Label3")
    Me.CNetHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
    Me.Label3.Location = New System.Drawing.Point(119, 149)
    Me.Label3.Name = "Label3"
    Me.CNetHelpProvider.SetShowHelp(Me.Label3, True)
    Me.Label3.Size = New System.Drawing.Size(112, 18)
    Me.Label3.TabIndex = 245
    Me.Label3.Text = "Vendor Code:"
    Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'txtVendor
    '
    Me.txtVendor.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.txtVendor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
    Me.txtVendor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
    Me.CNetHelpProvider.SetHelpKeyword(Me.txtVendor, "AR_Form_PrOEMaint.htm#PrOEMaint_txtVendor")
    Me.CNetHelpProvider.SetHelpNavigator(Me.txtVendor, System.Windows.Forms.HelpNavigator.Topic)
    Me.txtVendor.Location = New System.Drawing.Point(235, 149)
    Me.txtVendor.MaxLength = 20
    Me.txtVendor.Name = "txtVendor"
    Me.CNetHelpProvider.SetShowHelp(Me.txtVendor, True)
    Me.txtVendor.Size = New System.Drawing.Size(206, 20)
    Me.txtVendor.TabIndex = 4
    Me.txtVendor.Tag = "VENDOR"
    '
    'Pdoc
    '
    Me.Pdoc.DocumentInfo.Creator = "C1Reports Engine version 2.6.20101.54005"
    '
    'CNetHelpProvider
    '
    Me.CNetHelpProvider.HelpNamespace = "AR.chm"
    '
    'C1SLight
    '
    Me.C1SLight.SetAutoResize(Me, True)
    '
    'PrOEMaint
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(872, 229)
    Me.Controls.Add(Me.lblVendor)
    Me.Controls.Add(Me.Label3)
    Me.Controls.Add(Me.txtVendor)
    Me.Controls.Add(Me.btnPreview)
    Me.Controls.Add(Me.lblMaint)
    Me.Controls.Add(Me.CmbMaintType)
    Me.Controls.Add(Me.lblOE)
    Me.Controls.Add(Me.lblUnitNo)
    Me.Controls.Add(Me.txtUnitNo)
    Me.Controls.Add(Me.lblTo)
    Me.Controls.Add(Me.C1DToDate)
    Me.Controls.Add(Me.lblFrom)
    Me.Controls.Add(Me.C1DFromDate)
    Me.Controls.Add(Me.btnPrint)
    Me.Controls.Add(Me.btnExit)
    Me.Controls.Add(Me.gbHorvRule)
    Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.CNetHelpProvider.SetHelpKeyword(Me, "AR_Form_PrOEMaint.htm")
    Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.KeyPreview = True
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "PrOEMaint"
    Me.CNetHelpProvider.SetShowHelp(Me, True)
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Print Other Equipment Maintenance Report"
    CType(Me.C1DToDate, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.C1DFromDate, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Pdoc, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents CmbMaintType As System.Windows.Forms.ComboBox
  Friend WithEvents lblUnitNo As System.Windows.Forms.Label
  Friend WithEvents txtUnitNo As System.Windows.Forms.TextBox
  Friend WithEvents C1DToDate As C1.Win.C1Input.C1DateEdit
  Friend WithEvents C1DFromDate As C1.Win.C1Input.C1DateEdit
  Friend WithEvents btnPrint As System.Windows.Forms.Button
  Friend WithEvents btnExit As System.Windows.Forms.Button
  Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
  Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
  Friend WithEvents lblMaint As System.Windows.Forms.Label
  Friend WithEvents lblOE As System.Windows.Forms.Label
  Friend WithEvents lblTo As System.Windows.Forms.Label
  Friend WithEvents lblFrom As System.Windows.Forms.Label
  Friend WithEvents lblVendor As System.Windows.Forms.Label
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents txtVendor As System.Windows.Forms.TextBox
  Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
  Friend WithEvents Pdoc As C1.C1Preview.C1PrintDocument
  Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
  Friend WithEvents btnPreview As System.Windows.Forms.Button
End Class
