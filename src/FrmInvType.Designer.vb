<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmInvType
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmInvType))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SizerL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.txtSchCode = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.txtInvType = New System.Windows.Forms.TextBox()
        Me.btnDel = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.txtDescript = New System.Windows.Forms.TextBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.DbGInvType = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.SyraLioHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.C1SizerL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DbGInvType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtSchCode
        '
        Me.txtSchCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtSchCode, "AR_Form_FrmInvType.htm#FrmInvType_txtSchCode")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtSchCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSchCode.Location = New System.Drawing.Point(241, 26)
        Me.txtSchCode.MaxLength = 20
        Me.txtSchCode.Name = "txtSchCode"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtSchCode, True)
        Me.txtSchCode.Size = New System.Drawing.Size(236, 20)
        Me.txtSchCode.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label4, "AR_Form_FrmInvType.htm#FrmInvType_Label4")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label4, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label4.Location = New System.Drawing.Point(25, 26)
        Me.Label4.Name = "Label4"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(212, 18)
        Me.Label4.TabIndex = 195
        Me.Label4.Text = "Search by Invoice Type Code:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnBrowse
        '
        Me.btnBrowse.AccessibleDescription = ""
        Me.btnBrowse.AccessibleName = ""
        Me.btnBrowse.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnBrowse, "AR_Form_FrmInvType.htm#FrmInvType_btnBrowse")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnBrowse, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnBrowse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnBrowse.Location = New System.Drawing.Point(575, 382)
        Me.btnBrowse.Name = "btnBrowse"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnBrowse, True)
        Me.btnBrowse.Size = New System.Drawing.Size(85, 27)
        Me.btnBrowse.TabIndex = 6
        Me.btnBrowse.Text = "&View All"
        Me.btnBrowse.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label5, "AR_Form_FrmInvType.htm#FrmInvType_Label5")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label5, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label5.Location = New System.Drawing.Point(43, 523)
        Me.Label5.Name = "Label5"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label5, True)
        Me.Label5.Size = New System.Drawing.Size(156, 18)
        Me.Label5.TabIndex = 196
        Me.Label5.Text = "Description:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnExit
        '
        Me.BtnExit.AccessibleDescription = ""
        Me.BtnExit.AccessibleName = ""
        Me.BtnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.BtnExit, "AR_Form_FrmInvType.htm#FrmInvType_BtnExit")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.BtnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.BtnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnExit.Location = New System.Drawing.Point(575, 322)
        Me.BtnExit.Name = "BtnExit"
        Me.SyraLioHelpProvider.SetShowHelp(Me.BtnExit, True)
        Me.BtnExit.Size = New System.Drawing.Size(85, 27)
        Me.BtnExit.TabIndex = 5
        Me.BtnExit.Text = "E&xit"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'txtInvType
        '
        Me.txtInvType.BackColor = System.Drawing.Color.White
        Me.txtInvType.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInvType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtInvType, "AR_Form_FrmInvType.htm#FrmInvType_txtInvType")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtInvType, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtInvType.Location = New System.Drawing.Point(203, 499)
        Me.txtInvType.MaxLength = 20
        Me.txtInvType.Name = "txtInvType"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtInvType, True)
        Me.txtInvType.Size = New System.Drawing.Size(208, 20)
        Me.txtInvType.TabIndex = 7
        Me.txtInvType.Tag = "DOCKCODE"
        '
        'btnDel
        '
        Me.btnDel.AccessibleDescription = ""
        Me.btnDel.AccessibleName = ""
        Me.btnDel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnDel, "AR_Form_FrmInvType.htm#FrmInvType_btnDel")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnDel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnDel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDel.Location = New System.Drawing.Point(575, 241)
        Me.btnDel.Name = "btnDel"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnDel, True)
        Me.btnDel.Size = New System.Drawing.Size(85, 27)
        Me.btnDel.TabIndex = 4
        Me.btnDel.Text = "&Delete"
        Me.btnDel.UseVisualStyleBackColor = False
        '
        'btnEdit
        '
        Me.btnEdit.AccessibleDescription = ""
        Me.btnEdit.AccessibleName = ""
        Me.btnEdit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnEdit, "AR_Form_FrmInvType.htm#FrmInvType_btnEdit")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnEdit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnEdit.Location = New System.Drawing.Point(575, 127)
        Me.btnEdit.Name = "btnEdit"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnEdit, True)
        Me.btnEdit.Size = New System.Drawing.Size(85, 27)
        Me.btnEdit.TabIndex = 2
        Me.btnEdit.Text = "&Edit"
        Me.btnEdit.UseVisualStyleBackColor = False
        '
        'txtDescript
        '
        Me.txtDescript.BackColor = System.Drawing.Color.White
        Me.txtDescript.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtDescript, "AR_Form_FrmInvType.htm#FrmInvType_txtDescript")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtDescript, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtDescript.Location = New System.Drawing.Point(203, 523)
        Me.txtDescript.MaxLength = 40
        Me.txtDescript.Name = "txtDescript"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtDescript, True)
        Me.txtDescript.Size = New System.Drawing.Size(304, 20)
        Me.txtDescript.TabIndex = 8
        Me.txtDescript.Tag = "COUNTRY"
        '
        'btnAdd
        '
        Me.btnAdd.AccessibleDescription = ""
        Me.btnAdd.AccessibleName = ""
        Me.btnAdd.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnAdd, "AR_Form_FrmInvType.htm#FrmInvType_btnAdd")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnAdd, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnAdd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAdd.Location = New System.Drawing.Point(575, 184)
        Me.btnAdd.Name = "btnAdd"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnAdd, True)
        Me.btnAdd.Size = New System.Drawing.Size(85, 27)
        Me.btnAdd.TabIndex = 3
        Me.btnAdd.Text = "&Add"
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.gbHorvRule, "AR_Form_FrmInvType.htm#FrmInvType_gbHorvRule")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 475)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.SyraLioHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(697, 2)
        Me.gbHorvRule.TabIndex = 193
        Me.gbHorvRule.TabStop = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label1, "AR_Form_FrmInvType.htm#FrmInvType_Label1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(40, 499)
        Me.Label1.Name = "Label1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(159, 18)
        Me.Label1.TabIndex = 194
        Me.Label1.Text = "Invoice Detail Type Code:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSave
        '
        Me.btnSave.AccessibleDescription = ""
        Me.btnSave.AccessibleName = ""
        Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnSave, "AR_Form_FrmInvType.htm#FrmInvType_btnSave")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnSave, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(573, 484)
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
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnCancel, "AR_Form_FrmInvType.htm#FrmInvType_btnCancel")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnCancel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(573, 525)
        Me.btnCancel.Name = "btnCancel"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnCancel, True)
        Me.btnCancel.Size = New System.Drawing.Size(80, 27)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'DbGInvType
        '
        Me.DbGInvType.AllowUpdate = False
        Me.DbGInvType.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DbGInvType.Caption = "Invoice Detail Type List"
        Me.DbGInvType.CaptionHeight = 17
        Me.DbGInvType.Cursor = System.Windows.Forms.Cursors.Default
        Me.DbGInvType.ForeColor = System.Drawing.Color.Red
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.DbGInvType, "AR_Form_FrmInvType.htm#FrmInvType_DbGInvType")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.DbGInvType, System.Windows.Forms.HelpNavigator.Topic)
        Me.DbGInvType.Images.Add(CType(resources.GetObject("DbGInvType.Images"), System.Drawing.Image))
        Me.DbGInvType.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DbGInvType.Location = New System.Drawing.Point(12, 61)
        Me.DbGInvType.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.DbGInvType.Name = "DbGInvType"
        Me.DbGInvType.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.DbGInvType.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.DbGInvType.PreviewInfo.ZoomFactor = 75.0R
        Me.DbGInvType.PrintInfo.PageSettings = CType(resources.GetObject("DbGInvType.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.DbGInvType.PropBag = resources.GetString("DbGInvType.PropBag")
        Me.DbGInvType.RowHeight = 18
        Me.DbGInvType.RowSubDividerColor = System.Drawing.Color.White
        Me.SyraLioHelpProvider.SetShowHelp(Me.DbGInvType, True)
        Me.DbGInvType.Size = New System.Drawing.Size(548, 408)
        Me.DbGInvType.TabIndex = 1
        Me.DbGInvType.Text = "Terminal Dock List"
        Me.DbGInvType.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.Office2010Blue
        '
        'SyraLioHelpProvider
        '
        Me.SyraLioHelpProvider.HelpNamespace = "AR.chm"
        '
        'FrmInvType
        '
        Me.C1SizerL.SetAutoResize(Me, True)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(696, 559)
        Me.Controls.Add(Me.txtSchCode)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.txtInvType)
        Me.Controls.Add(Me.btnDel)
        Me.Controls.Add(Me.DbGInvType)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.txtDescript)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me, "AR_Form_FrmInvType.htm")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "FrmInvType"
        Me.SyraLioHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Invoice Detail Type List"
        CType(Me.C1SizerL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DbGInvType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SizerL As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents txtSchCode As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents txtInvType As System.Windows.Forms.TextBox
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents DbGInvType As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents txtDescript As System.Windows.Forms.TextBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents SyraLioHelpProvider As System.Windows.Forms.HelpProvider
End Class
