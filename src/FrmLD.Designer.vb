<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLD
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmLD))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.DbGLD = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.txtSchName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.gbHorvRule = New System.Windows.Forms.GroupBox
        Me.btnAdd = New System.Windows.Forms.Button
        Me.BtnExit = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnDel = New System.Windows.Forms.Button
        Me.SyraLioHelpProvider = New System.Windows.Forms.HelpProvider
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DbGLD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox1, "AR_Form_FrmLD.htm#FrmLD_GroupBox1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 38)
        Me.GroupBox1.Name = "GroupBox1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(990, 2)
        Me.GroupBox1.TabIndex = 91
        Me.GroupBox1.TabStop = False
        '
        'DbGLD
        '
        Me.DbGLD.AllowUpdate = False
        Me.DbGLD.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DbGLD.Caption = "Load/Drop Address List"
        Me.DbGLD.CaptionHeight = 17
        Me.DbGLD.Cursor = System.Windows.Forms.Cursors.Default
        Me.DbGLD.ForeColor = System.Drawing.Color.Red
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.DbGLD, "AR_Form_FrmLD.htm#FrmLD_DbGLD")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.DbGLD, System.Windows.Forms.HelpNavigator.Topic)
        Me.DbGLD.Images.Add(CType(resources.GetObject("DbGLD.Images"), System.Drawing.Image))
        Me.DbGLD.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DbGLD.Location = New System.Drawing.Point(2, 56)
        Me.DbGLD.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.DbGLD.Name = "DbGLD"
        Me.DbGLD.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.DbGLD.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.DbGLD.PreviewInfo.ZoomFactor = 75
        Me.DbGLD.PrintInfo.PageSettings = CType(resources.GetObject("DbGLD.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.DbGLD.PropBag = resources.GetString("DbGLD.PropBag")
        Me.DbGLD.RowHeight = 18
        Me.DbGLD.RowSubDividerColor = System.Drawing.Color.White
        Me.SyraLioHelpProvider.SetShowHelp(Me.DbGLD, True)
        Me.DbGLD.Size = New System.Drawing.Size(979, 456)
        Me.DbGLD.TabIndex = 1
        Me.DbGLD.Text = "Load/Drop Address List"
        Me.DbGLD.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.Office2010Blue
        '
        'txtSchName
        '
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtSchName, "AR_Form_FrmLD.htm#FrmLD_txtSchName")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtSchName, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSchName.Location = New System.Drawing.Point(389, 12)
        Me.txtSchName.MaxLength = 50
        Me.txtSchName.Name = "txtSchName"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtSchName, True)
        Me.txtSchName.Size = New System.Drawing.Size(354, 20)
        Me.txtSchName.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label2, "AR_Form_FrmLD.htm#FrmLD_Label2")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(209, 12)
        Me.Label2.Name = "Label2"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(176, 18)
        Me.Label2.TabIndex = 90
        Me.Label2.Text = "Seach By Name:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnBrowse
        '
        Me.btnBrowse.AccessibleDescription = ""
        Me.btnBrowse.AccessibleName = ""
        Me.btnBrowse.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnBrowse, "AR_Form_FrmLD.htm#FrmLD_btnBrowse")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnBrowse, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnBrowse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnBrowse.Location = New System.Drawing.Point(805, 531)
        Me.btnBrowse.Name = "btnBrowse"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnBrowse, True)
        Me.btnBrowse.Size = New System.Drawing.Size(90, 28)
        Me.btnBrowse.TabIndex = 6
        Me.btnBrowse.Text = "&View All"
        Me.btnBrowse.UseVisualStyleBackColor = False
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.gbHorvRule, "AR_Form_FrmLD.htm#FrmLD_gbHorvRule")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 523)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.SyraLioHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(990, 2)
        Me.gbHorvRule.TabIndex = 88
        Me.gbHorvRule.TabStop = False
        '
        'btnAdd
        '
        Me.btnAdd.AccessibleDescription = ""
        Me.btnAdd.AccessibleName = ""
        Me.btnAdd.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnAdd, "AR_Form_FrmLD.htm#FrmLD_btnAdd")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnAdd, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnAdd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAdd.Location = New System.Drawing.Point(257, 531)
        Me.btnAdd.Name = "btnAdd"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnAdd, True)
        Me.btnAdd.Size = New System.Drawing.Size(90, 28)
        Me.btnAdd.TabIndex = 3
        Me.btnAdd.Text = "&Add"
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'BtnExit
        '
        Me.BtnExit.AccessibleDescription = ""
        Me.BtnExit.AccessibleName = ""
        Me.BtnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.BtnExit, "AR_Form_FrmLD.htm#FrmLD_BtnExit")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.BtnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.BtnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnExit.Location = New System.Drawing.Point(566, 531)
        Me.BtnExit.Name = "BtnExit"
        Me.SyraLioHelpProvider.SetShowHelp(Me.BtnExit, True)
        Me.BtnExit.Size = New System.Drawing.Size(90, 28)
        Me.BtnExit.TabIndex = 5
        Me.BtnExit.Text = "E&xit"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'btnEdit
        '
        Me.btnEdit.AccessibleDescription = ""
        Me.btnEdit.AccessibleName = ""
        Me.btnEdit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnEdit, "AR_Form_FrmLD.htm#FrmLD_btnEdit")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnEdit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnEdit.Location = New System.Drawing.Point(116, 531)
        Me.btnEdit.Name = "btnEdit"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnEdit, True)
        Me.btnEdit.Size = New System.Drawing.Size(90, 28)
        Me.btnEdit.TabIndex = 2
        Me.btnEdit.Text = "&Edit"
        Me.btnEdit.UseVisualStyleBackColor = False
        '
        'btnDel
        '
        Me.btnDel.AccessibleDescription = ""
        Me.btnDel.AccessibleName = ""
        Me.btnDel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnDel, "AR_Form_FrmLD.htm#FrmLD_btnDel")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnDel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnDel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDel.Location = New System.Drawing.Point(414, 531)
        Me.btnDel.Name = "btnDel"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnDel, True)
        Me.btnDel.Size = New System.Drawing.Size(90, 28)
        Me.btnDel.TabIndex = 4
        Me.btnDel.Text = "&Delete"
        Me.btnDel.UseVisualStyleBackColor = False
        '
        'SyraLioHelpProvider
        '
        Me.SyraLioHelpProvider.HelpNamespace = "AR.chm"
        '
        'C1SL
        '
        Me.C1SL.SetAutoResize(Me, True)
        '
        'FrmLD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(986, 567)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.DbGLD)
        Me.Controls.Add(Me.txtSchName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnDel)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me, "AR_Form_FrmLD.htm")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "FrmLD"
        Me.SyraLioHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Load/Drop Address List"
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DbGLD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DbGLD As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents txtSchName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents SyraLioHelpProvider As System.Windows.Forms.HelpProvider
End Class
