Imports C1.Win.C1Sizer

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMType
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents DbGMtype As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMType))
        Me.DbGMtype = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.btnDel = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.DbGMtype, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DbGMtype
        '
        Me.DbGMtype.AllowUpdate = false
        Me.DbGMtype.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DbGMtype.Caption = "Maintenance Type List"
        Me.DbGMtype.CaptionHeight = 17
        Me.DbGMtype.Cursor = System.Windows.Forms.Cursors.Default
        Me.DbGMtype.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.DbGMtype, "AR_Form_FrmMType.htm#FrmMType_DbGMtype")
        Me.CNetHelpProvider.SetHelpNavigator(Me.DbGMtype, System.Windows.Forms.HelpNavigator.Topic)
        Me.DbGMtype.Images.Add(CType(resources.GetObject("DbGMtype.Images"),System.Drawing.Image))
        Me.DbGMtype.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DbGMtype.Location = New System.Drawing.Point(74, 22)
        Me.DbGMtype.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.DbGMtype.Name = "DbGMtype"
        Me.DbGMtype.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.DbGMtype.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.DbGMtype.PreviewInfo.ZoomFactor = 75R
        Me.DbGMtype.PrintInfo.PageSettings = CType(resources.GetObject("DbGMtype.PrintInfo.PageSettings"),System.Drawing.Printing.PageSettings)
        Me.DbGMtype.PropBag = resources.GetString("DbGMtype.PropBag")
        Me.DbGMtype.RowHeight = 18
        Me.DbGMtype.RowSubDividerColor = System.Drawing.Color.White
        Me.CNetHelpProvider.SetShowHelp(Me.DbGMtype, true)
        Me.DbGMtype.Size = New System.Drawing.Size(388, 392)
        Me.DbGMtype.TabIndex = 0
        Me.DbGMtype.Text = "Maintenance Type List"
        Me.DbGMtype.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.Office2010Blue
        '
        'btnBrowse
        '
        Me.btnBrowse.AccessibleDescription = ""
        Me.btnBrowse.AccessibleName = ""
        Me.btnBrowse.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnBrowse, "AR_Form_FrmMType.htm#FrmMType_btnBrowse")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnBrowse, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnBrowse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnBrowse.Location = New System.Drawing.Point(416, 430)
        Me.btnBrowse.Name = "btnBrowse"
        Me.CNetHelpProvider.SetShowHelp(Me.btnBrowse, true)
        Me.btnBrowse.Size = New System.Drawing.Size(70, 28)
        Me.btnBrowse.TabIndex = 4
        Me.btnBrowse.Text = "&View All"
        Me.btnBrowse.UseVisualStyleBackColor = false
        '
        'BtnExit
        '
        Me.BtnExit.AccessibleDescription = ""
        Me.BtnExit.AccessibleName = ""
        Me.BtnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.BtnExit, "AR_Form_FrmMType.htm#FrmMType_BtnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.BtnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.BtnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnExit.Location = New System.Drawing.Point(288, 430)
        Me.BtnExit.Name = "BtnExit"
        Me.CNetHelpProvider.SetShowHelp(Me.BtnExit, true)
        Me.BtnExit.Size = New System.Drawing.Size(70, 28)
        Me.BtnExit.TabIndex = 3
        Me.BtnExit.Tag = "Exit"
        Me.BtnExit.Text = "E&xit"
        Me.BtnExit.UseVisualStyleBackColor = false
        '
        'btnDel
        '
        Me.btnDel.AccessibleDescription = ""
        Me.btnDel.AccessibleName = ""
        Me.btnDel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnDel, "AR_Form_FrmMType.htm#FrmMType_btnDel")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnDel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnDel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDel.Location = New System.Drawing.Point(168, 430)
        Me.btnDel.Name = "btnDel"
        Me.CNetHelpProvider.SetShowHelp(Me.btnDel, true)
        Me.btnDel.Size = New System.Drawing.Size(70, 28)
        Me.btnDel.TabIndex = 2
        Me.btnDel.Text = "&Delete"
        Me.btnDel.UseVisualStyleBackColor = false
        '
        'btnAdd
        '
        Me.btnAdd.AccessibleDescription = ""
        Me.btnAdd.AccessibleName = ""
        Me.btnAdd.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnAdd, "AR_Form_FrmMType.htm#FrmMType_btnAdd")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnAdd, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnAdd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAdd.Location = New System.Drawing.Point(56, 430)
        Me.btnAdd.Name = "btnAdd"
        Me.CNetHelpProvider.SetShowHelp(Me.btnAdd, true)
        Me.btnAdd.Size = New System.Drawing.Size(70, 28)
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.Text = "&Add"
        Me.btnAdd.UseVisualStyleBackColor = false
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.gbHorvRule, "AR_Form_FrmMType.htm#FrmMType_gbHorvRule")
        Me.CNetHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 421)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.CNetHelpProvider.SetShowHelp(Me.gbHorvRule, true)
        Me.gbHorvRule.Size = New System.Drawing.Size(545, 2)
        Me.gbHorvRule.TabIndex = 76
        Me.gbHorvRule.TabStop = false
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "AR.chm"
        '
        'C1SL
        '
        Me.C1SL.SetAutoResize(Me, true)
        '
        'FrmMType
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8!, 15!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(544, 470)
        Me.Controls.Add(Me.DbGMtype)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.btnDel)
        Me.Controls.Add(Me.btnAdd)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me, "AR_Form_FrmMType.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.KeyPreview = true
        Me.Name = "FrmMType"
        Me.CNetHelpProvider.SetShowHelp(Me, true)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Maintenance Type Table Maintenance"
        CType(Me.DbGMtype, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(false)

End Sub

End Class
