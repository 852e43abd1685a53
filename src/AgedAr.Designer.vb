<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AgedAr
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

    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents C1DToDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents CmbCurrency As System.Windows.Forms.ComboBox
    Friend WithEvents ChkBadDebt As System.Windows.Forms.CheckBox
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
        Me.lblDate = New System.Windows.Forms.Label()
        Me.C1DToDate = New C1.Win.C1Input.C1DateEdit()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.CmbCurrency = New System.Windows.Forms.ComboBox()
        Me.ChkBadDebt = New System.Windows.Forms.CheckBox()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.SyraLioHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.Pdoc = New C1.C1Preview.C1PrintDocument()
        CType(Me.C1DToDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pdoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDate
        '
        Me.lblDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblDate, "AR_Form_AgedAr.htm#AgedAr_lblDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblDate.Location = New System.Drawing.Point(20, 20)
        Me.lblDate.Name = "lblDate"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblDate, True)
        Me.lblDate.Size = New System.Drawing.Size(180, 18)
        Me.lblDate.TabIndex = 0
        Me.lblDate.Text = "Aging To Invoice Date:"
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
        Me.C1DToDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.C1DToDate.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1DToDate, "AR_Form_AgedAr.htm#AgedAr_C1DToDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1DToDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DToDate.Location = New System.Drawing.Point(205, 18)
        Me.C1DToDate.Name = "C1DToDate"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1DToDate, True)
        Me.C1DToDate.Size = New System.Drawing.Size(141, 19)
        Me.C1DToDate.TabIndex = 1
        Me.C1DToDate.Tag = Nothing
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label20, "AR_Form_AgedAr.htm#AgedAr_Label20")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label20, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label20.Location = New System.Drawing.Point(20, 50)
        Me.Label20.Name = "Label20"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label20, True)
        Me.Label20.Size = New System.Drawing.Size(180, 18)
        Me.Label20.TabIndex = 2
        Me.Label20.Text = "Currency:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbCurrency
        '
        Me.CmbCurrency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCurrency.FormattingEnabled = True
        Me.CmbCurrency.Items.AddRange(New Object() {"CDN", "USD"})
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.CmbCurrency, "AR_Form_AgedAr.htm#AgedAr_CmbCurrency")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.CmbCurrency, System.Windows.Forms.HelpNavigator.Topic)
        Me.CmbCurrency.Location = New System.Drawing.Point(205, 48)
        Me.CmbCurrency.Name = "CmbCurrency"
        Me.SyraLioHelpProvider.SetShowHelp(Me.CmbCurrency, True)
        Me.CmbCurrency.Size = New System.Drawing.Size(100, 23)
        Me.CmbCurrency.TabIndex = 3
        '
        'ChkBadDebt
        '
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkBadDebt, "AR_Form_AgedAr.htm#AgedAr_ChkBadDebt")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkBadDebt, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkBadDebt.Location = New System.Drawing.Point(205, 80)
        Me.ChkBadDebt.Name = "ChkBadDebt"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkBadDebt, True)
        Me.ChkBadDebt.Size = New System.Drawing.Size(250, 21)
        Me.ChkBadDebt.TabIndex = 4
        Me.ChkBadDebt.Text = "Include Bad Debt Invoices"
        Me.ChkBadDebt.UseVisualStyleBackColor = False
        '
        'lblMsg
        '
        Me.lblMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMsg.Visible = False
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblMsg, "AR_Form_AgedAr.htm#AgedAr_lblMsg")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblMsg, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblMsg.Location = New System.Drawing.Point(12, 110)
        Me.lblMsg.Name = "lblMsg"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblMsg, True)
        Me.lblMsg.Size = New System.Drawing.Size(450, 18)
        Me.lblMsg.TabIndex = 5
        Me.lblMsg.Text = " "
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.gbHorvRule, "AR_Form_AgedAr.htm#AgedAr_gbHorvRule")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 135)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.SyraLioHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(480, 2)
        Me.gbHorvRule.TabIndex = 6
        Me.gbHorvRule.TabStop = False
        '
        'btnPreview
        '
        Me.btnPreview.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnPreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnPreview, "AR_Form_AgedAr.htm#AgedAr_btnPreview")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnPreview, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnPreview.Location = New System.Drawing.Point(30, 145)
        Me.btnPreview.Name = "btnPreview"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnPreview, True)
        Me.btnPreview.Size = New System.Drawing.Size(100, 27)
        Me.btnPreview.TabIndex = 7
        Me.btnPreview.Text = "Pre&view"
        Me.btnPreview.UseVisualStyleBackColor = False
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnPrint, "AR_Form_AgedAr.htm#AgedAr_btnPrint")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnPrint, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnPrint.Location = New System.Drawing.Point(180, 145)
        Me.btnPrint.Name = "btnPrint"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnPrint, True)
        Me.btnPrint.Size = New System.Drawing.Size(100, 27)
        Me.btnPrint.TabIndex = 8
        Me.btnPrint.Text = "&Print"
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnExit, "AR_Form_AgedAr.htm#AgedAr_btnExit")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnExit.Location = New System.Drawing.Point(330, 145)
        Me.btnExit.Name = "btnExit"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnExit, True)
        Me.btnExit.Size = New System.Drawing.Size(100, 27)
        Me.btnExit.TabIndex = 9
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
        'AgedAr
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(476, 182)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.ChkBadDebt)
        Me.Controls.Add(Me.CmbCurrency)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.C1DToDate)
        Me.Controls.Add(Me.lblDate)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me, "AR_Form_AgedAr.htm")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AgedAr"
        Me.SyraLioHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Print A/R Aging List"
        CType(Me.C1DToDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pdoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
