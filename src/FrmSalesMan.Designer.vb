<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSalesMan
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

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSalesMan))
        Me.DbGSM = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.txtSchName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.btnDel = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.txtSchId = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.DbGSM,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.C1SL,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'DbGSM
        '
        Me.DbGSM.AllowUpdate = false
        Me.DbGSM.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DbGSM.Caption = "Salesman List"
        Me.DbGSM.CaptionHeight = 17
        Me.DbGSM.Cursor = System.Windows.Forms.Cursors.Default
        Me.DbGSM.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.DbGSM, "AR_Form_FrmSalesMan.htm#FrmSalesMan_DbGSM")
        Me.CNetHelpProvider.SetHelpNavigator(Me.DbGSM, System.Windows.Forms.HelpNavigator.Topic)
        Me.DbGSM.Images.Add(CType(resources.GetObject("DbGSM.Images"),System.Drawing.Image))
        Me.DbGSM.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DbGSM.Location = New System.Drawing.Point(12, 61)
        Me.DbGSM.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.DbGSM.Name = "DbGSM"
        Me.DbGSM.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.DbGSM.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.DbGSM.PreviewInfo.ZoomFactor = 75
        Me.DbGSM.PrintInfo.PageSettings = CType(resources.GetObject("DbGSM.PrintInfo.PageSettings"),System.Drawing.Printing.PageSettings)
        Me.DbGSM.PropBag = resources.GetString("DbGSM.PropBag")
        Me.DbGSM.RowHeight = 18
        Me.DbGSM.RowSubDividerColor = System.Drawing.Color.White
        Me.CNetHelpProvider.SetShowHelp(Me.DbGSM, true)
        Me.DbGSM.Size = New System.Drawing.Size(1036, 415)
        Me.DbGSM.TabIndex = 2
        Me.DbGSM.Text = "Salesman List"
        Me.DbGSM.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.Office2007Blue
        '
        'btnBrowse
        '
        Me.btnBrowse.AccessibleDescription = ""
        Me.btnBrowse.AccessibleName = ""
        Me.btnBrowse.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnBrowse, "AR_Form_FrmSalesMan.htm#FrmSalesMan_btnBrowse")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnBrowse, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnBrowse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnBrowse.Location = New System.Drawing.Point(805, 498)
        Me.btnBrowse.Name = "btnBrowse"
        Me.CNetHelpProvider.SetShowHelp(Me.btnBrowse, true)
        Me.btnBrowse.Size = New System.Drawing.Size(85, 27)
        Me.btnBrowse.TabIndex = 7
        Me.btnBrowse.Text = "&View All"
        Me.btnBrowse.UseVisualStyleBackColor = false
        '
        'txtSchName
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtSchName, "AR_Form_FrmSalesMan.htm#FrmSalesMan_txtSchName")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtSchName, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSchName.Location = New System.Drawing.Point(680, 18)
        Me.txtSchName.MaxLength = 30
        Me.txtSchName.Name = "txtSchName"
        Me.CNetHelpProvider.SetShowHelp(Me.txtSchName, true)
        Me.txtSchName.Size = New System.Drawing.Size(266, 21)
        Me.txtSchName.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label2, "AR_Form_FrmSalesMan.htm#FrmSalesMan_Label2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(504, 18)
        Me.Label2.Name = "Label2"
        Me.CNetHelpProvider.SetShowHelp(Me.Label2, true)
        Me.Label2.Size = New System.Drawing.Size(175, 18)
        Me.Label2.TabIndex = 78
        Me.Label2.Text = "Salesman Last Name:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnExit
        '
        Me.BtnExit.AccessibleDescription = ""
        Me.BtnExit.AccessibleName = ""
        Me.BtnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.BtnExit, "AR_Form_FrmSalesMan.htm#FrmSalesMan_BtnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.BtnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.BtnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnExit.Location = New System.Drawing.Point(629, 498)
        Me.BtnExit.Name = "BtnExit"
        Me.CNetHelpProvider.SetShowHelp(Me.BtnExit, true)
        Me.BtnExit.Size = New System.Drawing.Size(85, 27)
        Me.BtnExit.TabIndex = 6
        Me.BtnExit.Text = "E&xit"
        Me.BtnExit.UseVisualStyleBackColor = false
        '
        'btnDel
        '
        Me.btnDel.AccessibleDescription = ""
        Me.btnDel.AccessibleName = ""
        Me.btnDel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnDel, "AR_Form_FrmSalesMan.htm#FrmSalesMan_btnDel")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnDel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnDel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDel.Location = New System.Drawing.Point(479, 498)
        Me.btnDel.Name = "btnDel"
        Me.CNetHelpProvider.SetShowHelp(Me.btnDel, true)
        Me.btnDel.Size = New System.Drawing.Size(85, 27)
        Me.btnDel.TabIndex = 5
        Me.btnDel.Text = "&Delete"
        Me.btnDel.UseVisualStyleBackColor = false
        '
        'btnEdit
        '
        Me.btnEdit.AccessibleDescription = ""
        Me.btnEdit.AccessibleName = ""
        Me.btnEdit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnEdit, "AR_Form_FrmSalesMan.htm#FrmSalesMan_btnEdit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnEdit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnEdit.Location = New System.Drawing.Point(183, 498)
        Me.btnEdit.Name = "btnEdit"
        Me.CNetHelpProvider.SetShowHelp(Me.btnEdit, true)
        Me.btnEdit.Size = New System.Drawing.Size(85, 27)
        Me.btnEdit.TabIndex = 3
        Me.btnEdit.Text = "&Edit"
        Me.btnEdit.UseVisualStyleBackColor = false
        '
        'btnAdd
        '
        Me.btnAdd.AccessibleDescription = ""
        Me.btnAdd.AccessibleName = ""
        Me.btnAdd.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnAdd, "AR_Form_FrmSalesMan.htm#FrmSalesMan_btnAdd")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnAdd, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnAdd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAdd.Location = New System.Drawing.Point(323, 498)
        Me.btnAdd.Name = "btnAdd"
        Me.CNetHelpProvider.SetShowHelp(Me.btnAdd, true)
        Me.btnAdd.Size = New System.Drawing.Size(85, 27)
        Me.btnAdd.TabIndex = 4
        Me.btnAdd.Text = "&Add"
        Me.btnAdd.UseVisualStyleBackColor = false
        '
        'txtSchId
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtSchId, "AR_Form_FrmSalesMan.htm#FrmSalesMan_txtSchId")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtSchId, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSchId.Location = New System.Drawing.Point(200, 18)
        Me.txtSchId.MaxLength = 20
        Me.txtSchId.Name = "txtSchId"
        Me.CNetHelpProvider.SetShowHelp(Me.txtSchId, true)
        Me.txtSchId.Size = New System.Drawing.Size(207, 21)
        Me.txtSchId.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label1, "AR_Form_FrmSalesMan.htm#FrmSalesMan_Label1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(63, 18)
        Me.Label1.Name = "Label1"
        Me.CNetHelpProvider.SetShowHelp(Me.Label1, true)
        Me.Label1.Size = New System.Drawing.Size(136, 18)
        Me.Label1.TabIndex = 77
        Me.Label1.Text = "Search by ID:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.gbHorvRule, "AR_Form_FrmSalesMan.htm#FrmSalesMan_gbHorvRule")
        Me.CNetHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 489)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.CNetHelpProvider.SetShowHelp(Me.gbHorvRule, true)
        Me.gbHorvRule.Size = New System.Drawing.Size(1065, 2)
        Me.gbHorvRule.TabIndex = 76
        Me.gbHorvRule.TabStop = false
        '
        'ToolTip
        '
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox1, "AR_Form_FrmSalesMan.htm#FrmSalesMan_GroupBox1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 47)
        Me.GroupBox1.Name = "GroupBox1"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox1, true)
        Me.GroupBox1.Size = New System.Drawing.Size(1065, 2)
        Me.GroupBox1.TabIndex = 79
        Me.GroupBox1.TabStop = false
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "AR.chm"
        '
        'C1SL
        '
        Me.C1SL.SetAutoResize(Me, True)
        '
        'FrmSalesMan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8!, 15!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1060, 539)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.DbGSM)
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
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me, "AR_Form_FrmSalesMan.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.KeyPreview = true
        Me.Name = "FrmSalesMan"
        Me.CNetHelpProvider.SetShowHelp(Me, true)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Salesmen Table Maintenance"
        CType(Me.DbGSM,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.C1SL,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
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
    Friend WithEvents DbGSM As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
End Class
