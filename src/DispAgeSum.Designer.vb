<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DispAgeSum
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
	Friend WithEvents lblMsg As System.Windows.Forms.Label
	Friend WithEvents txtCust_Code As System.Windows.Forms.TextBox
	Friend WithEvents lblCustName As System.Windows.Forms.Label
	Friend WithEvents C1DToDate As C1.Win.C1Input.C1DateEdit
	Friend WithEvents btnExit As System.Windows.Forms.Button
	Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
	Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
	Friend WithEvents btnPrint As System.Windows.Forms.Button
	Friend WithEvents btnPreview As System.Windows.Forms.Button
	Friend WithEvents lblCode As System.Windows.Forms.Label
	Friend WithEvents Pdoc As C1.C1Preview.C1PrintDocument
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
	Friend WithEvents Label20 As System.Windows.Forms.Label
	Friend WithEvents CmbCurrency As System.Windows.Forms.ComboBox
	Friend WithEvents SyraLioHelpProvider As System.Windows.Forms.HelpProvider
	Friend WithEvents ChkBadDebt As System.Windows.Forms.CheckBox
	Friend WithEvents lblDate As System.Windows.Forms.Label
    Private components As System.ComponentModel.IContainer

    'Required by the Windows Form Designer
    'Do not modify this section using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DispAgeSum))
		Me.lblMsg = New System.Windows.Forms.Label()
		Me.txtCust_Code = New System.Windows.Forms.TextBox()
		Me.lblCode = New System.Windows.Forms.Label()
		Me.lblCustName = New System.Windows.Forms.Label()
		Me.lblDate = New System.Windows.Forms.Label()
		Me.C1DToDate = New C1.Win.C1Input.C1DateEdit()
		Me.btnPrint = New System.Windows.Forms.Button()
		Me.btnExit = New System.Windows.Forms.Button()
		Me.gbHorvRule = New System.Windows.Forms.GroupBox()
		Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
		Me.btnPreview = New System.Windows.Forms.Button()
		Me.Pdoc = New C1.C1Preview.C1PrintDocument()
		Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
		Me.Label20 = New System.Windows.Forms.Label()
		Me.CmbCurrency = New System.Windows.Forms.ComboBox()
		Me.SyraLioHelpProvider = New System.Windows.Forms.HelpProvider()
		Me.ChkBadDebt = New System.Windows.Forms.CheckBox()
		CType(Me.C1DToDate, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Pdoc, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'lblMsg
		'
		Me.lblMsg.BackColor = System.Drawing.Color.SkyBlue
		Me.lblMsg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMsg.ForeColor = System.Drawing.Color.Red
		Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblMsg, "AR_Form_DispAgeSum.htm#DispAgeSum_lblMsg")
		Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblMsg, System.Windows.Forms.HelpNavigator.Topic)
		Me.lblMsg.Location = New System.Drawing.Point(440, 48)
		Me.lblMsg.Name = "lblMsg"
		Me.SyraLioHelpProvider.SetShowHelp(Me.lblMsg, True)
		Me.lblMsg.Size = New System.Drawing.Size(312, 24)
		Me.lblMsg.TabIndex = 199
		Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lblMsg.Visible = False
		'
		'txtCust_Code
		'
		Me.txtCust_Code.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.txtCust_Code.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
		Me.txtCust_Code.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtCust_Code, "AR_Form_DispAgeSum.htm#DispAgeSum_txtCust_Code")
		Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtCust_Code, System.Windows.Forms.HelpNavigator.Topic)
		Me.txtCust_Code.Location = New System.Drawing.Point(264, 16)
		Me.txtCust_Code.MaxLength = 20
		Me.txtCust_Code.Name = "txtCust_Code"
		Me.SyraLioHelpProvider.SetShowHelp(Me.txtCust_Code, True)
		Me.txtCust_Code.Size = New System.Drawing.Size(224, 21)
		Me.txtCust_Code.TabIndex = 0
		Me.txtCust_Code.Tag = ""
		'
		'lblCode
		'
		Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblCode, "AR_Form_DispAgeSum.htm#DispAgeSum_lblCode")
		Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblCode, System.Windows.Forms.HelpNavigator.Topic)
		Me.lblCode.Location = New System.Drawing.Point(112, 16)
		Me.lblCode.Name = "lblCode"
		Me.SyraLioHelpProvider.SetShowHelp(Me.lblCode, True)
		Me.lblCode.Size = New System.Drawing.Size(152, 22)
		Me.lblCode.TabIndex = 198
		Me.lblCode.Text = "Customer Code:"
		Me.lblCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblCustName
		'
		Me.lblCustName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblCustName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblCustName, "AR_Form_DispAgeSum.htm#DispAgeSum_lblCustName")
		Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblCustName, System.Windows.Forms.HelpNavigator.Topic)
		Me.lblCustName.Location = New System.Drawing.Point(496, 16)
		Me.lblCustName.Name = "lblCustName"
		Me.SyraLioHelpProvider.SetShowHelp(Me.lblCustName, True)
		Me.lblCustName.Size = New System.Drawing.Size(416, 20)
		Me.lblCustName.TabIndex = 197
		Me.lblCustName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.lblCustName.UseMnemonic = False
		'
		'lblDate
		'
		Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblDate, "AR_Form_DispAgeSum.htm#DispAgeSum_lblDate")
		Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblDate, System.Windows.Forms.HelpNavigator.Topic)
		Me.lblDate.Location = New System.Drawing.Point(112, 48)
		Me.lblDate.Name = "lblDate"
		Me.SyraLioHelpProvider.SetShowHelp(Me.lblDate, True)
		Me.lblDate.Size = New System.Drawing.Size(152, 22)
		Me.lblDate.TabIndex = 196
		Me.lblDate.Text = "Aging TO Invoice Date:"
		Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
		Me.C1DToDate.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
		Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1DToDate, "AR_Form_DispAgeSum.htm#DispAgeSum_C1DToDate")
		Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1DToDate, System.Windows.Forms.HelpNavigator.Topic)
		Me.C1DToDate.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
		Me.C1DToDate.Location = New System.Drawing.Point(264, 48)
		Me.C1DToDate.Name = "C1DToDate"
		Me.SyraLioHelpProvider.SetShowHelp(Me.C1DToDate, True)
		Me.C1DToDate.Size = New System.Drawing.Size(136, 19)
		Me.C1DToDate.TabIndex = 1
		Me.C1DToDate.Tag = Nothing
		'
		'btnPrint
		'
		Me.btnPrint.AccessibleDescription = ""
		Me.btnPrint.AccessibleName = ""
		Me.btnPrint.BackColor = System.Drawing.SystemColors.ButtonHighlight
		Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnPrint, "AR_Form_DispAgeSum.htm#DispAgeSum_btnPrint")
		Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnPrint, System.Windows.Forms.HelpNavigator.Topic)
		Me.btnPrint.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.btnPrint.Location = New System.Drawing.Point(431, 119)
		Me.btnPrint.Name = "btnPrint"
		Me.SyraLioHelpProvider.SetShowHelp(Me.btnPrint, True)
		Me.btnPrint.Size = New System.Drawing.Size(90, 27)
		Me.btnPrint.TabIndex = 5
		Me.btnPrint.Text = "&Print"
		Me.btnPrint.UseVisualStyleBackColor = False
		'
		'btnExit
		'
		Me.btnExit.AccessibleDescription = ""
		Me.btnExit.AccessibleName = ""
		Me.btnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
		Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnExit, "AR_Form_DispAgeSum.htm#DispAgeSum_btnExit")
		Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnExit, System.Windows.Forms.HelpNavigator.Topic)
		Me.btnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.btnExit.Location = New System.Drawing.Point(631, 119)
		Me.btnExit.Name = "btnExit"
		Me.SyraLioHelpProvider.SetShowHelp(Me.btnExit, True)
		Me.btnExit.Size = New System.Drawing.Size(90, 27)
		Me.btnExit.TabIndex = 6
		Me.btnExit.Text = "E&xit"
		Me.btnExit.UseVisualStyleBackColor = False
		'
		'gbHorvRule
		'
		Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
		Me.SyraLioHelpProvider.SetHelpKeyword(Me.gbHorvRule, "AR_Form_DispAgeSum.htm#DispAgeSum_gbHorvRule")
		Me.SyraLioHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
		Me.gbHorvRule.Location = New System.Drawing.Point(0, 103)
		Me.gbHorvRule.Name = "gbHorvRule"
		Me.SyraLioHelpProvider.SetShowHelp(Me.gbHorvRule, True)
		Me.gbHorvRule.Size = New System.Drawing.Size(922, 2)
		Me.gbHorvRule.TabIndex = 195
		Me.gbHorvRule.TabStop = False
		'
		'btnPreview
		'
		Me.btnPreview.AccessibleDescription = ""
		Me.btnPreview.AccessibleName = ""
		Me.btnPreview.BackColor = System.Drawing.SystemColors.ButtonHighlight
		Me.btnPreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnPreview, "AR_Form_DispAgeSum.htm#DispAgeSum_btnPreview")
		Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnPreview, System.Windows.Forms.HelpNavigator.Topic)
		Me.btnPreview.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.btnPreview.Location = New System.Drawing.Point(191, 119)
		Me.btnPreview.Name = "btnPreview"
		Me.SyraLioHelpProvider.SetShowHelp(Me.btnPreview, True)
		Me.btnPreview.Size = New System.Drawing.Size(90, 27)
		Me.btnPreview.TabIndex = 4
		Me.btnPreview.Text = "P&review"
		Me.btnPreview.UseVisualStyleBackColor = False
		'
		'Pdoc
		'
		Me.Pdoc.DocumentInfo.Creator = "C1Reports Engine version 2.6.20101.54005"
		'
		'Label20
		'
		Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
		Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label20, "AR_Form_DispAgeSum.htm#DispAgeSum_Label20")
		Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label20, System.Windows.Forms.HelpNavigator.Topic)
		Me.Label20.Location = New System.Drawing.Point(110, 77)
		Me.Label20.Name = "Label20"
		Me.SyraLioHelpProvider.SetShowHelp(Me.Label20, True)
		Me.Label20.Size = New System.Drawing.Size(153, 18)
		Me.Label20.TabIndex = 220
		Me.Label20.Text = "Currency:"
		Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'CmbCurrency
		'
		Me.CmbCurrency.BackColor = System.Drawing.Color.White
		Me.CmbCurrency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.CmbCurrency.FormattingEnabled = True
		Me.SyraLioHelpProvider.SetHelpKeyword(Me.CmbCurrency, "AR_Form_DispAgeSum.htm#DispAgeSum_CmbCurrency")
		Me.SyraLioHelpProvider.SetHelpNavigator(Me.CmbCurrency, System.Windows.Forms.HelpNavigator.Topic)
		Me.CmbCurrency.Items.AddRange(New Object() {"CDN", "USD"})
		Me.CmbCurrency.Location = New System.Drawing.Point(264, 75)
		Me.CmbCurrency.Name = "CmbCurrency"
		Me.SyraLioHelpProvider.SetShowHelp(Me.CmbCurrency, True)
		Me.CmbCurrency.Size = New System.Drawing.Size(77, 23)
		Me.CmbCurrency.TabIndex = 2
		'
		'SyraLioHelpProvider
		'
		Me.SyraLioHelpProvider.HelpNamespace = "AR.chm"
		'
		'ChkBadDebt
		'
		Me.ChkBadDebt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkBadDebt, "AR_Form_PrInvList.htm#PrInvList_ChkBadDebt")
		Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkBadDebt, System.Windows.Forms.HelpNavigator.Topic)
		Me.ChkBadDebt.Location = New System.Drawing.Point(440, 77)
		Me.ChkBadDebt.Name = "ChkBadDebt"
		Me.SyraLioHelpProvider.SetShowHelp(Me.ChkBadDebt, True)
		Me.ChkBadDebt.Size = New System.Drawing.Size(270, 24)
		Me.ChkBadDebt.TabIndex = 3
		Me.ChkBadDebt.Text = "Include Invoices Marked as Bad Debt"
		'
		'C1SLight
		'
		Me.C1SLight.SetAutoResize(Me, True)
		'
		'DispAgeSum
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(920, 152)
		Me.Controls.Add(Me.ChkBadDebt)
		Me.Controls.Add(Me.Label20)
		Me.Controls.Add(Me.CmbCurrency)
		Me.Controls.Add(Me.btnPreview)
		Me.Controls.Add(Me.lblMsg)
		Me.Controls.Add(Me.txtCust_Code)
		Me.Controls.Add(Me.lblCode)
		Me.Controls.Add(Me.lblCustName)
		Me.Controls.Add(Me.lblDate)
		Me.Controls.Add(Me.C1DToDate)
		Me.Controls.Add(Me.btnPrint)
		Me.Controls.Add(Me.btnExit)
		Me.Controls.Add(Me.gbHorvRule)
		Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.SyraLioHelpProvider.SetHelpKeyword(Me, "AR_Form_DispAgeSum.htm")
		Me.SyraLioHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.KeyPreview = True
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "DispAgeSum"
		Me.SyraLioHelpProvider.SetShowHelp(Me, True)
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Display A/R Aging Summary Totals"
		CType(Me.C1DToDate, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Pdoc, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub

End Class
