<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChgVendor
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
        Me.lblVendor = New System.Windows.Forms.Label()
        Me.txtVendor = New System.Windows.Forms.TextBox()
        Me.lblVendorName = New System.Windows.Forms.Label()
        Me.lblToVendor = New System.Windows.Forms.Label()
        Me.txtToVendor = New System.Windows.Forms.TextBox()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.btnChg = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblVendor
        '
        Me.lblVendor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVendor.Location = New System.Drawing.Point(10, 30)
        Me.lblVendor.Name = "lblVendor"
        Me.lblVendor.Size = New System.Drawing.Size(190, 18)
        Me.lblVendor.TabIndex = 0
        Me.lblVendor.Text = "Change From Vendor Code:"
        Me.lblVendor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVendor
        '
        Me.txtVendor.Location = New System.Drawing.Point(205, 30)
        Me.txtVendor.MaxLength = 20
        Me.txtVendor.Name = "txtVendor"
        Me.txtVendor.Size = New System.Drawing.Size(200, 20)
        Me.txtVendor.TabIndex = 1
        '
        'lblVendorName
        '
        Me.lblVendorName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVendorName.Location = New System.Drawing.Point(205, 54)
        Me.lblVendorName.Name = "lblVendorName"
        Me.lblVendorName.Size = New System.Drawing.Size(300, 18)
        Me.lblVendorName.TabIndex = 2
        Me.lblVendorName.Text = ""
        Me.lblVendorName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblToVendor
        '
        Me.lblToVendor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToVendor.Location = New System.Drawing.Point(10, 84)
        Me.lblToVendor.Name = "lblToVendor"
        Me.lblToVendor.Size = New System.Drawing.Size(190, 18)
        Me.lblToVendor.TabIndex = 3
        Me.lblToVendor.Text = "Change To Vendor Code:"
        Me.lblToVendor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtToVendor
        '
        Me.txtToVendor.Location = New System.Drawing.Point(205, 84)
        Me.txtToVendor.MaxLength = 20
        Me.txtToVendor.Name = "txtToVendor"
        Me.txtToVendor.Size = New System.Drawing.Size(200, 20)
        Me.txtToVendor.TabIndex = 4
        '
        'lblMsg
        '
        Me.lblMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsg.Location = New System.Drawing.Point(10, 118)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(495, 18)
        Me.lblMsg.TabIndex = 5
        Me.lblMsg.Text = ""
        Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblMsg.Visible = False
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 144)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.gbHorvRule.Size = New System.Drawing.Size(522, 2)
        Me.gbHorvRule.TabIndex = 6
        Me.gbHorvRule.TabStop = False
        '
        'btnChg
        '
        Me.btnChg.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnChg.Location = New System.Drawing.Point(100, 154)
        Me.btnChg.Name = "btnChg"
        Me.btnChg.Size = New System.Drawing.Size(90, 27)
        Me.btnChg.TabIndex = 7
        Me.btnChg.Text = "&Change"
        Me.btnChg.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnExit.Location = New System.Drawing.Point(330, 154)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(90, 27)
        Me.btnExit.TabIndex = 8
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "AR.chm"
        '
        'C1SL
        '
        Me.C1SL.SetAutoResize(Me, True)
        '
        'ChgVendor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 194)
        Me.Controls.Add(Me.lblVendor)
        Me.Controls.Add(Me.txtVendor)
        Me.Controls.Add(Me.lblVendorName)
        Me.Controls.Add(Me.lblToVendor)
        Me.Controls.Add(Me.txtToVendor)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.btnChg)
        Me.Controls.Add(Me.btnExit)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me, "AR_Form_ChgVendor.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.Name = "ChgVendor"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Change Vendor Code"
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblVendor As System.Windows.Forms.Label
    Friend WithEvents txtVendor As System.Windows.Forms.TextBox
    Friend WithEvents lblVendorName As System.Windows.Forms.Label
    Friend WithEvents lblToVendor As System.Windows.Forms.Label
    Friend WithEvents txtToVendor As System.Windows.Forms.TextBox
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents btnChg As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
End Class
