<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustChg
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
        Me.lblFromCustCode = New System.Windows.Forms.Label()
        Me.txtFromCustCode = New System.Windows.Forms.TextBox()
        Me.lblFromCustName = New System.Windows.Forms.Label()
        Me.lblToCustCode = New System.Windows.Forms.Label()
        Me.txtToCustCode = New System.Windows.Forms.TextBox()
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
        'lblFromCustCode
        '
        Me.lblFromCustCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFromCustCode.Location = New System.Drawing.Point(10, 30)
        Me.lblFromCustCode.Name = "lblFromCustCode"
        Me.lblFromCustCode.Size = New System.Drawing.Size(190, 18)
        Me.lblFromCustCode.TabIndex = 0
        Me.lblFromCustCode.Text = "Change From Customer Code:"
        Me.lblFromCustCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFromCustCode
        '
        Me.txtFromCustCode.Location = New System.Drawing.Point(205, 30)
        Me.txtFromCustCode.MaxLength = 20
        Me.txtFromCustCode.Name = "txtFromCustCode"
        Me.txtFromCustCode.Size = New System.Drawing.Size(200, 20)
        Me.txtFromCustCode.TabIndex = 1
        '
        'lblFromCustName
        '
        Me.lblFromCustName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFromCustName.Location = New System.Drawing.Point(205, 54)
        Me.lblFromCustName.Name = "lblFromCustName"
        Me.lblFromCustName.Size = New System.Drawing.Size(300, 18)
        Me.lblFromCustName.TabIndex = 2
        Me.lblFromCustName.Text = ""
        Me.lblFromCustName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblToCustCode
        '
        Me.lblToCustCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToCustCode.Location = New System.Drawing.Point(10, 84)
        Me.lblToCustCode.Name = "lblToCustCode"
        Me.lblToCustCode.Size = New System.Drawing.Size(190, 18)
        Me.lblToCustCode.TabIndex = 3
        Me.lblToCustCode.Text = "Change To Customer Code:"
        Me.lblToCustCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtToCustCode
        '
        Me.txtToCustCode.Location = New System.Drawing.Point(205, 84)
        Me.txtToCustCode.MaxLength = 20
        Me.txtToCustCode.Name = "txtToCustCode"
        Me.txtToCustCode.Size = New System.Drawing.Size(200, 20)
        Me.txtToCustCode.TabIndex = 4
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
        'CustChg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 194)
        Me.Controls.Add(Me.lblFromCustCode)
        Me.Controls.Add(Me.txtFromCustCode)
        Me.Controls.Add(Me.lblFromCustName)
        Me.Controls.Add(Me.lblToCustCode)
        Me.Controls.Add(Me.txtToCustCode)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.btnChg)
        Me.Controls.Add(Me.btnExit)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me, "AR_Form_CustChg.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.Name = "CustChg"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Change Customer Code"
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblFromCustCode As System.Windows.Forms.Label
    Friend WithEvents txtFromCustCode As System.Windows.Forms.TextBox
    Friend WithEvents lblFromCustName As System.Windows.Forms.Label
    Friend WithEvents lblToCustCode As System.Windows.Forms.Label
    Friend WithEvents txtToCustCode As System.Windows.Forms.TextBox
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents btnChg As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
End Class
