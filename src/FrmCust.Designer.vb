<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCust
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
    Friend WithEvents CustMenu As System.Windows.Forms.MainMenu
    Friend WithEvents mnuCustOutBal As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCustBadDebt As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCustEnvelope As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCustExit As System.Windows.Forms.MenuItem
    Friend WithEvents TBarSCust As System.Windows.Forms.ToolStrip
    Friend WithEvents TBBalance As System.Windows.Forms.ToolStripButton
    Friend WithEvents TBBadDebt As System.Windows.Forms.ToolStripButton
    Friend WithEvents TBEnvelope As System.Windows.Forms.ToolStripButton
    Friend WithEvents TBExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCust))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.DbGCust = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.txtSchName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.BtnExit = New System.Windows.Forms.Button
        Me.btnDel = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.txtSchId = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.gbHorvRule = New System.Windows.Forms.GroupBox
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.SyraLioHelpProvider = New System.Windows.Forms.HelpProvider
        Me.TBarSCust = New System.Windows.Forms.ToolStrip
        Me.TBBalance = New System.Windows.Forms.ToolStripButton
        Me.TBBadDebt = New System.Windows.Forms.ToolStripButton
        Me.TBEnvelope = New System.Windows.Forms.ToolStripButton
        Me.TBExit = New System.Windows.Forms.ToolStripButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.CustMenu = New System.Windows.Forms.MainMenu(Me.components)
        Me.mnuCustOutBal = New System.Windows.Forms.MenuItem
        Me.mnuCustBadDebt = New System.Windows.Forms.MenuItem
        Me.mnuCustEnvelope = New System.Windows.Forms.MenuItem
        Me.mnuCustExit = New System.Windows.Forms.MenuItem
        CType(Me.DbGCust, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TBarSCust.SuspendLayout()
        Me.SuspendLayout()
        '
        'DbGCust
        '
        Me.DbGCust.AllowUpdate = False
        Me.DbGCust.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DbGCust.Caption = "Customer List"
        Me.DbGCust.CaptionHeight = 17
        Me.DbGCust.Cursor = System.Windows.Forms.Cursors.Default
        Me.DbGCust.ForeColor = System.Drawing.Color.Red
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.DbGCust, "AR_Form_FrmCust.htm#FrmCust_DbGCust")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.DbGCust, System.Windows.Forms.HelpNavigator.Topic)
        Me.DbGCust.Images.Add(CType(resources.GetObject("DbGCust.Images"), System.Drawing.Image))
        Me.DbGCust.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DbGCust.Location = New System.Drawing.Point(3, 103)
        Me.DbGCust.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.DbGCust.Name = "DbGCust"
        Me.DbGCust.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.DbGCust.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.DbGCust.PreviewInfo.ZoomFactor = 75
        Me.DbGCust.PrintInfo.PageSettings = CType(resources.GetObject("DbGCust.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.DbGCust.PropBag = resources.GetString("DbGCust.PropBag")
        Me.DbGCust.RowHeight = 18
        Me.DbGCust.RowSubDividerColor = System.Drawing.Color.White
        Me.SyraLioHelpProvider.SetShowHelp(Me.DbGCust, True)
        Me.DbGCust.Size = New System.Drawing.Size(1249, 456)
        Me.DbGCust.TabIndex = 2
        Me.DbGCust.Text = "Customer List"
        Me.DbGCust.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.Office2010Blue
        '
        'btnBrowse
        '
        Me.btnBrowse.AccessibleDescription = ""
        Me.btnBrowse.AccessibleName = ""
        Me.btnBrowse.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnBrowse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnBrowse, "AR_Form_FrmCust.htm#FrmCust_btnBrowse")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnBrowse, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnBrowse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnBrowse.Location = New System.Drawing.Point(959, 578)
        Me.btnBrowse.Name = "btnBrowse"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnBrowse, True)
        Me.btnBrowse.Size = New System.Drawing.Size(85, 27)
        Me.btnBrowse.TabIndex = 7
        Me.btnBrowse.Text = "&View All"
        Me.btnBrowse.UseVisualStyleBackColor = False
        '
        'txtSchName
        '
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtSchName, "AR_Form_FrmCust.htm#FrmCust_txtSchName")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtSchName, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSchName.Location = New System.Drawing.Point(690, 50)
        Me.txtSchName.MaxLength = 50
        Me.txtSchName.Name = "txtSchName"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtSchName, True)
        Me.txtSchName.Size = New System.Drawing.Size(354, 21)
        Me.txtSchName.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label2, "AR_Form_FrmCust.htm#FrmCust_Label2")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(510, 50)
        Me.Label2.Name = "Label2"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(176, 18)
        Me.Label2.TabIndex = 78
        Me.Label2.Text = "Company Name:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnExit
        '
        Me.BtnExit.AccessibleDescription = ""
        Me.BtnExit.AccessibleName = ""
        Me.BtnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.BtnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.BtnExit, "AR_Form_FrmCust.htm#FrmCust_BtnExit")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.BtnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.BtnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnExit.Location = New System.Drawing.Point(708, 578)
        Me.BtnExit.Name = "BtnExit"
        Me.SyraLioHelpProvider.SetShowHelp(Me.BtnExit, True)
        Me.BtnExit.Size = New System.Drawing.Size(85, 27)
        Me.BtnExit.TabIndex = 6
        Me.BtnExit.Text = "E&xit"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'btnDel
        '
        Me.btnDel.AccessibleDescription = ""
        Me.btnDel.AccessibleName = ""
        Me.btnDel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnDel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnDel, "AR_Form_FrmCust.htm#FrmCust_btnDel")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnDel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnDel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDel.Location = New System.Drawing.Point(556, 578)
        Me.btnDel.Name = "btnDel"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnDel, True)
        Me.btnDel.Size = New System.Drawing.Size(85, 27)
        Me.btnDel.TabIndex = 5
        Me.btnDel.Text = "&Delete"
        Me.btnDel.UseVisualStyleBackColor = False
        '
        'btnEdit
        '
        Me.btnEdit.AccessibleDescription = ""
        Me.btnEdit.AccessibleName = ""
        Me.btnEdit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnEdit, "AR_Form_FrmCust.htm#FrmCust_btnEdit")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnEdit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnEdit.Location = New System.Drawing.Point(258, 578)
        Me.btnEdit.Name = "btnEdit"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnEdit, True)
        Me.btnEdit.Size = New System.Drawing.Size(85, 27)
        Me.btnEdit.TabIndex = 3
        Me.btnEdit.Text = "&Edit"
        Me.btnEdit.UseVisualStyleBackColor = False
        '
        'btnAdd
        '
        Me.btnAdd.AccessibleDescription = ""
        Me.btnAdd.AccessibleName = ""
        Me.btnAdd.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnAdd, "AR_Form_FrmCust.htm#FrmCust_btnAdd")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnAdd, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnAdd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAdd.Location = New System.Drawing.Point(399, 578)
        Me.btnAdd.Name = "btnAdd"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnAdd, True)
        Me.btnAdd.Size = New System.Drawing.Size(85, 27)
        Me.btnAdd.TabIndex = 4
        Me.btnAdd.Text = "&Add"
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'txtSchId
        '
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtSchId, "AR_Form_FrmCust.htm#FrmCust_txtSchId")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtSchId, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSchId.Location = New System.Drawing.Point(283, 50)
        Me.txtSchId.MaxLength = 20
        Me.txtSchId.Name = "txtSchId"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtSchId, True)
        Me.txtSchId.Size = New System.Drawing.Size(209, 21)
        Me.txtSchId.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label1, "AR_Form_FrmCust.htm#FrmCust_Label1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(144, 50)
        Me.Label1.Name = "Label1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(137, 18)
        Me.Label1.TabIndex = 77
        Me.Label1.Text = "Search by Code:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.gbHorvRule, "AR_Form_FrmCust.htm#FrmCust_gbHorvRule")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 570)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.SyraLioHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(1259, 2)
        Me.gbHorvRule.TabIndex = 76
        Me.gbHorvRule.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox1, "AR_Form_FrmCust.htm#FrmCust_GroupBox1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 85)
        Me.GroupBox1.Name = "GroupBox1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(1259, 2)
        Me.GroupBox1.TabIndex = 79
        Me.GroupBox1.TabStop = False
        '
        'SyraLioHelpProvider
        '
        Me.SyraLioHelpProvider.HelpNamespace = "AR.chm"
        '
        'TBarSCust
        '
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.TBarSCust, "AR_Form_FrmCust.htm#FrmCust_TBarSCust")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.TBarSCust, System.Windows.Forms.HelpNavigator.Topic)
        Me.TBarSCust.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.TBarSCust.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TBBalance, Me.TBBadDebt, Me.TBEnvelope, Me.TBExit})
        Me.TBarSCust.Location = New System.Drawing.Point(0, 0)
        Me.TBarSCust.Name = "TBarSCust"
        Me.SyraLioHelpProvider.SetShowHelp(Me.TBarSCust, True)
        Me.TBarSCust.Size = New System.Drawing.Size(1252, 27)
        Me.TBarSCust.TabIndex = 171
        '
        'TBBalance
        '
        Me.TBBalance.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TBBalance.Image = CType(resources.GetObject("TBBalance.Image"), System.Drawing.Image)
        Me.TBBalance.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TBBalance.Name = "TBBalance"
        Me.TBBalance.Size = New System.Drawing.Size(24, 24)
        Me.TBBalance.Text = "Balance"
        Me.TBBalance.ToolTipText = "Outstanding Balance"
        '
        'TBBadDebt
        '
        Me.TBBadDebt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.TBBadDebt.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TBBadDebt.Image = CType(resources.GetObject("TBBadDebt.Image"), System.Drawing.Image)
        Me.TBBadDebt.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TBBadDebt.Name = "TBBadDebt"
        Me.TBBadDebt.Size = New System.Drawing.Size(24, 24)
        Me.TBBadDebt.Text = "Bad Debt"
        Me.TBBadDebt.ToolTipText = "Bad Debt"
        '
        'TBEnvelope
        '
        Me.TBEnvelope.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TBEnvelope.Image = CType(resources.GetObject("TBEnvelope.Image"), System.Drawing.Image)
        Me.TBEnvelope.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TBEnvelope.Name = "TBEnvelope"
        Me.TBEnvelope.Size = New System.Drawing.Size(24, 24)
        Me.TBEnvelope.Text = "Envelope"
        Me.TBEnvelope.ToolTipText = "Print Address on Envelope"
        '
        'TBExit
        '
        Me.TBExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TBExit.Image = CType(resources.GetObject("TBExit.Image"), System.Drawing.Image)
        Me.TBExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TBExit.Name = "TBExit"
        Me.TBExit.Size = New System.Drawing.Size(24, 24)
        Me.TBExit.Text = "Exit"
        Me.TBExit.ToolTipText = "Close and Exit Customer Screen"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox2, "AR_Form_FrmCust.htm#FrmCust_gbHorvRule")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox2, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 30)
        Me.GroupBox2.Name = "GroupBox2"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox2, True)
        Me.GroupBox2.Size = New System.Drawing.Size(1259, 2)
        Me.GroupBox2.TabIndex = 172
        Me.GroupBox2.TabStop = False
        '
        'CustMenu
        '
        Me.CustMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCustOutBal, Me.mnuCustBadDebt, Me.mnuCustEnvelope, Me.mnuCustExit})
        '
        'mnuCustOutBal
        '
        Me.mnuCustOutBal.Index = 0
        Me.mnuCustOutBal.Text = "Ba&lance"
        '
        'mnuCustBadDebt
        '
        Me.mnuCustBadDebt.Index = 1
        Me.mnuCustBadDebt.Text = "&Bad Debt"
        '
        'mnuCustEnvelope
        '
        Me.mnuCustEnvelope.Index = 2
        Me.mnuCustEnvelope.Text = "&Envelope"
        '
        'mnuCustExit
        '
        Me.mnuCustExit.Index = 3
        Me.mnuCustExit.Text = "E&xit"
        '
        'C1SL
        '
        Me.C1SL.SetAutoResize(Me, True)
        '
        'FrmCust
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1252, 616)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.TBarSCust)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.DbGCust)
        Me.Controls.Add(Me.txtSchName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.txtSchId)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnDel)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me, "AR_Form_FrmCust.htm")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Menu = Me.CustMenu
        Me.Name = "FrmCust"
        Me.SyraLioHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Customer Maintenance"
        CType(Me.DbGCust, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TBarSCust.ResumeLayout(False)
        Me.TBarSCust.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents txtSchName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents txtSchId As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents DbGCust As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
End Class
