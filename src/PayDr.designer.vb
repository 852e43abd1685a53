<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PayDr
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents SyraLioHelpProvider As System.Windows.Forms.HelpProvider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PayDr))
        Me.btnPay = New System.Windows.Forms.Button
        Me.lblAmt = New System.Windows.Forms.Label
        Me.lblSchDriver = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtSchDriverId = New System.Windows.Forms.TextBox
        Me.DbGDrAmt = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.BtnExit = New System.Windows.Forms.Button
        Me.btnDel = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.gbHorvRule = New System.Windows.Forms.GroupBox
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SizerL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.SyraLioHelpProvider = New System.Windows.Forms.HelpProvider
        CType(Me.DbGDrAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SizerL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnPay
        '
        Me.btnPay.AccessibleDescription = ""
        Me.btnPay.AccessibleName = ""
        Me.btnPay.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnPay, "AR_Form_PayDr.htm#PayDr_btnPay")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnPay, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnPay.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPay.Location = New System.Drawing.Point(620, 526)
        Me.btnPay.Name = "btnPay"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnPay, True)
        Me.btnPay.Size = New System.Drawing.Size(90, 27)
        Me.btnPay.TabIndex = 5
        Me.btnPay.Text = "&Payment"
        Me.btnPay.UseVisualStyleBackColor = False
        '
        'lblAmt
        '
        Me.lblAmt.BackColor = System.Drawing.Color.SkyBlue
        Me.lblAmt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAmt.ForeColor = System.Drawing.Color.Navy
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblAmt, "AR_Form_PayDr.htm#PayDr_lblAmt")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblAmt, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblAmt.Location = New System.Drawing.Point(714, 21)
        Me.lblAmt.Name = "lblAmt"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblAmt, True)
        Me.lblAmt.Size = New System.Drawing.Size(230, 18)
        Me.lblAmt.TabIndex = 213
        Me.lblAmt.Text = "Balance:"
        Me.lblAmt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSchDriver
        '
        Me.lblSchDriver.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblSchDriver, "AR_Form_PayDr.htm#PayDr_lblSchDriver")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblSchDriver, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblSchDriver.Location = New System.Drawing.Point(328, 21)
        Me.lblSchDriver.Name = "lblSchDriver"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblSchDriver, True)
        Me.lblSchDriver.Size = New System.Drawing.Size(382, 18)
        Me.lblSchDriver.TabIndex = 212
        Me.lblSchDriver.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label2, "AR_Form_PayDr.htm#PayDr_Label2")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(19, 21)
        Me.Label2.Name = "Label2"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(90, 18)
        Me.Label2.TabIndex = 211
        Me.Label2.Text = "Driver ID:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSchDriverId
        '
        Me.txtSchDriverId.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSchDriverId.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSchDriverId.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtSchDriverId, "AR_Form_PayDr.htm#PayDr_txtSchDriverId")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtSchDriverId, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSchDriverId.Location = New System.Drawing.Point(113, 21)
        Me.txtSchDriverId.MaxLength = 20
        Me.txtSchDriverId.Name = "txtSchDriverId"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtSchDriverId, True)
        Me.txtSchDriverId.Size = New System.Drawing.Size(211, 20)
        Me.txtSchDriverId.TabIndex = 0
        Me.txtSchDriverId.Tag = "SCHDriverId"
        '
        'DbGDrAmt
        '
        Me.DbGDrAmt.AllowColMove = False
        Me.DbGDrAmt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DbGDrAmt.Caption = "Outstanding Driver Pay List"
        Me.DbGDrAmt.CaptionHeight = 17
        Me.DbGDrAmt.Cursor = System.Windows.Forms.Cursors.Default
        Me.DbGDrAmt.ForeColor = System.Drawing.Color.Red
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.DbGDrAmt, "AR_Form_PayDr.htm#PayDr_DbGDrAmt")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.DbGDrAmt, System.Windows.Forms.HelpNavigator.Topic)
        Me.DbGDrAmt.Images.Add(CType(resources.GetObject("DbGDrAmt.Images"), System.Drawing.Image))
        Me.DbGDrAmt.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DbGDrAmt.Location = New System.Drawing.Point(7, 58)
        Me.DbGDrAmt.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightCell
        Me.DbGDrAmt.Name = "DbGDrAmt"
        Me.DbGDrAmt.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.DbGDrAmt.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.DbGDrAmt.PreviewInfo.ZoomFactor = 75
        Me.DbGDrAmt.PrintInfo.PageSettings = CType(resources.GetObject("DbGDrAmt.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.DbGDrAmt.PropBag = resources.GetString("DbGDrAmt.PropBag")
        Me.DbGDrAmt.RowHeight = 18
        Me.DbGDrAmt.RowSubDividerColor = System.Drawing.Color.White
        Me.SyraLioHelpProvider.SetShowHelp(Me.DbGDrAmt, True)
        Me.DbGDrAmt.Size = New System.Drawing.Size(952, 449)
        Me.DbGDrAmt.TabIndex = 1
        Me.DbGDrAmt.Text = "Outstanding Driver Pay List"
        Me.DbGDrAmt.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.Office2010Blue
        '
        'BtnExit
        '
        Me.BtnExit.AccessibleDescription = ""
        Me.BtnExit.AccessibleName = ""
        Me.BtnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.BtnExit, "AR_Form_PayDr.htm#PayDr_BtnExit")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.BtnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.BtnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnExit.Location = New System.Drawing.Point(783, 526)
        Me.BtnExit.Name = "BtnExit"
        Me.SyraLioHelpProvider.SetShowHelp(Me.BtnExit, True)
        Me.BtnExit.Size = New System.Drawing.Size(90, 27)
        Me.BtnExit.TabIndex = 6
        Me.BtnExit.Text = "E&xit"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'btnDel
        '
        Me.btnDel.AccessibleDescription = ""
        Me.btnDel.AccessibleName = ""
        Me.btnDel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnDel, "AR_Form_PayDr.htm#PayDr_btnDel")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnDel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnDel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDel.Location = New System.Drawing.Point(438, 526)
        Me.btnDel.Name = "btnDel"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnDel, True)
        Me.btnDel.Size = New System.Drawing.Size(90, 27)
        Me.btnDel.TabIndex = 4
        Me.btnDel.Text = "&Delete"
        Me.btnDel.UseVisualStyleBackColor = False
        '
        'btnEdit
        '
        Me.btnEdit.AccessibleDescription = ""
        Me.btnEdit.AccessibleName = ""
        Me.btnEdit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnEdit, "AR_Form_PayDr.htm#PayDr_btnEdit")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnEdit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnEdit.Location = New System.Drawing.Point(42, 526)
        Me.btnEdit.Name = "btnEdit"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnEdit, True)
        Me.btnEdit.Size = New System.Drawing.Size(142, 27)
        Me.btnEdit.TabIndex = 2
        Me.btnEdit.Text = "&Edit Deductions / Job"
        Me.btnEdit.UseVisualStyleBackColor = False
        '
        'btnAdd
        '
        Me.btnAdd.AccessibleDescription = ""
        Me.btnAdd.AccessibleName = ""
        Me.btnAdd.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnAdd, "AR_Form_PayDr.htm#PayDr_btnAdd")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnAdd, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnAdd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAdd.Location = New System.Drawing.Point(236, 526)
        Me.btnAdd.Name = "btnAdd"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnAdd, True)
        Me.btnAdd.Size = New System.Drawing.Size(120, 27)
        Me.btnAdd.TabIndex = 3
        Me.btnAdd.Text = "&Add Deductions"
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.gbHorvRule, "AR_Form_PayDr.htm#PayDr_gbHorvRule")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 518)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.SyraLioHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(970, 2)
        Me.gbHorvRule.TabIndex = 76
        Me.gbHorvRule.TabStop = False
        '
        'SyraLioHelpProvider
        '
        Me.SyraLioHelpProvider.HelpNamespace = "AR.chm"
        '
        'C1SizerL
        '
        Me.C1SizerL.SetAutoResize(Me, True)
        '
        'PayDr
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(968, 566)
        Me.Controls.Add(Me.lblAmt)
        Me.Controls.Add(Me.lblSchDriver)
        Me.Controls.Add(Me.btnPay)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtSchDriverId)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.DbGDrAmt)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnDel)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me, "AR_Form_PayDr.htm")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "PayDr"
        Me.SyraLioHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Driver Pay"
        CType(Me.DbGDrAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SizerL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnPay As System.Windows.Forms.Button
    Friend WithEvents lblAmt As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DbGDrAmt As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents lblSchDriver As System.Windows.Forms.Label
    Friend WithEvents txtSchDriverId As System.Windows.Forms.TextBox
    Friend WithEvents C1SizerL As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
End Class
