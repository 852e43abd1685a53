<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InvJDet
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

    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtJobNo As System.Windows.Forms.TextBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents DbGJobDet As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents SyraLioHelpProvider As System.Windows.Forms.HelpProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtJobNo = New System.Windows.Forms.TextBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.DbGJobDet = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.SyraLioHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.DbGJobDet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblMsg
        '
        Me.lblMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblMsg, "AR_Form_InvJDet.htm#InvJDet_lblMsg")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblMsg, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblMsg.Location = New System.Drawing.Point(12, 12)
        Me.lblMsg.Name = "lblMsg"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblMsg, True)
        Me.lblMsg.Size = New System.Drawing.Size(640, 20)
        Me.lblMsg.TabIndex = 0
        Me.lblMsg.Text = " "
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label1, "AR_Form_InvJDet.htm#InvJDet_Label1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(12, 42)
        Me.Label1.Name = "Label1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(100, 18)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Job Number:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtJobNo
        '
        Me.txtJobNo.MaxLength = 10
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtJobNo, "AR_Form_InvJDet.htm#InvJDet_txtJobNo")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtJobNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtJobNo.Location = New System.Drawing.Point(115, 40)
        Me.txtJobNo.Name = "txtJobNo"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtJobNo, True)
        Me.txtJobNo.Size = New System.Drawing.Size(120, 22)
        Me.txtJobNo.TabIndex = 2
        '
        'btnAdd
        '
        Me.btnAdd.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnAdd, "AR_Form_InvJDet.htm#InvJDet_btnAdd")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnAdd, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnAdd.Location = New System.Drawing.Point(250, 38)
        Me.btnAdd.Name = "btnAdd"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnAdd, True)
        Me.btnAdd.Size = New System.Drawing.Size(100, 27)
        Me.btnAdd.TabIndex = 3
        Me.btnAdd.Text = "&Add Job"
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'DbGJobDet
        '
        Me.DbGJobDet.AllowUpdate = False
        Me.DbGJobDet.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DbGJobDet.Caption = "Invoiced Job List"
        Me.DbGJobDet.CaptionHeight = 17
        Me.DbGJobDet.ForeColor = System.Drawing.Color.Red
        Me.DbGJobDet.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.DbGJobDet.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.DbGJobDet.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.DbGJobDet.PreviewInfo.ZoomFactor = 75.0R
        Me.DbGJobDet.RowHeight = 18
        Me.DbGJobDet.RowSubDividerColor = System.Drawing.Color.White
        Me.DbGJobDet.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.Office2010Blue
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.DbGJobDet, "AR_Form_InvJDet.htm#InvJDet_DbGJobDet")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.DbGJobDet, System.Windows.Forms.HelpNavigator.Topic)
        Me.DbGJobDet.Location = New System.Drawing.Point(12, 75)
        Me.DbGJobDet.Name = "DbGJobDet"
        Me.SyraLioHelpProvider.SetShowHelp(Me.DbGJobDet, True)
        Me.DbGJobDet.Size = New System.Drawing.Size(647, 280)
        Me.DbGJobDet.TabIndex = 4
        Me.DbGJobDet.Text = "Invoiced Job List"
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.gbHorvRule, "AR_Form_InvJDet.htm#InvJDet_gbHorvRule")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 365)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.SyraLioHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(675, 2)
        Me.gbHorvRule.TabIndex = 5
        Me.gbHorvRule.TabStop = False
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnDelete, "AR_Form_InvJDet.htm#InvJDet_btnDelete")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnDelete, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnDelete.Location = New System.Drawing.Point(150, 375)
        Me.btnDelete.Name = "btnDelete"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnDelete, True)
        Me.btnDelete.Size = New System.Drawing.Size(100, 27)
        Me.btnDelete.TabIndex = 6
        Me.btnDelete.Text = "&Delete Job"
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnExit, "AR_Form_InvJDet.htm#InvJDet_btnExit")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnExit.Location = New System.Drawing.Point(400, 375)
        Me.btnExit.Name = "btnExit"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnExit, True)
        Me.btnExit.Size = New System.Drawing.Size(100, 27)
        Me.btnExit.TabIndex = 7
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'C1SLight
        '
        Me.C1SLight.SetAutoResize(Me, True)
        '
        'SyraLioHelpProvider
        '
        Me.SyraLioHelpProvider.HelpNamespace = "AR.chm"
        '
        'InvJDet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(671, 412)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.DbGJobDet)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.txtJobNo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblMsg)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me, "AR_Form_InvJDet.htm")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InvJDet"
        Me.SyraLioHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Invoice Hourly Job List"
        CType(Me.DbGJobDet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
