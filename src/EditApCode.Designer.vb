<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditApCode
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
        Me.lblApCode = New System.Windows.Forms.Label()
        Me.txtApCode = New System.Windows.Forms.TextBox()
        Me.lblDescript = New System.Windows.Forms.Label()
        Me.txtDescript = New System.Windows.Forms.TextBox()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblApCode
        '
        Me.lblApCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApCode.Location = New System.Drawing.Point(10, 20)
        Me.lblApCode.Name = "lblApCode"
        Me.lblApCode.Size = New System.Drawing.Size(150, 18)
        Me.lblApCode.TabIndex = 0
        Me.lblApCode.Text = "Payables Type Code:"
        Me.lblApCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtApCode
        '
        Me.txtApCode.Location = New System.Drawing.Point(175, 20)
        Me.txtApCode.MaxLength = 20
        Me.txtApCode.Name = "txtApCode"
        Me.txtApCode.Size = New System.Drawing.Size(200, 20)
        Me.txtApCode.TabIndex = 1
        '
        'lblDescript
        '
        Me.lblDescript.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescript.Location = New System.Drawing.Point(10, 46)
        Me.lblDescript.Name = "lblDescript"
        Me.lblDescript.Size = New System.Drawing.Size(150, 18)
        Me.lblDescript.TabIndex = 2
        Me.lblDescript.Text = "Description:"
        Me.lblDescript.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDescript
        '
        Me.txtDescript.Location = New System.Drawing.Point(175, 46)
        Me.txtDescript.MaxLength = 35
        Me.txtDescript.Name = "txtDescript"
        Me.txtDescript.Size = New System.Drawing.Size(250, 20)
        Me.txtDescript.TabIndex = 3
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 78)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.gbHorvRule.Size = New System.Drawing.Size(460, 2)
        Me.gbHorvRule.TabIndex = 4
        Me.gbHorvRule.TabStop = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnSave.Location = New System.Drawing.Point(70, 88)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(90, 27)
        Me.btnSave.TabIndex = 5
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnCancel.CausesValidation = False
        Me.btnCancel.Location = New System.Drawing.Point(300, 88)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 27)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "AR.chm"
        '
        'C1SL
        '
        Me.C1SL.SetAutoResize(Me, True)
        '
        'EditApCode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(460, 128)
        Me.Controls.Add(Me.lblApCode)
        Me.Controls.Add(Me.txtApCode)
        Me.Controls.Add(Me.lblDescript)
        Me.Controls.Add(Me.txtDescript)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me, "AR_Form_EditApCode.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.Name = "EditApCode"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Payables Type"
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblApCode As System.Windows.Forms.Label
    Friend WithEvents txtApCode As System.Windows.Forms.TextBox
    Friend WithEvents lblDescript As System.Windows.Forms.Label
    Friend WithEvents txtDescript As System.Windows.Forms.TextBox
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
End Class
