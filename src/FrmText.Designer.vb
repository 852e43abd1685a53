<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmText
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDriverId As System.Windows.Forms.TextBox
    Friend WithEvents btnLookDrv As System.Windows.Forms.Button
    Friend WithEvents lblDriverName As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblSendTo As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtMessage As System.Windows.Forms.TextBox
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents btnSend As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDriverId = New System.Windows.Forms.TextBox()
        Me.btnLookDrv = New System.Windows.Forms.Button()
        Me.lblDriverName = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblSendTo = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtMessage = New System.Windows.Forms.TextBox()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.btnSend = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1.Text = "Driver ID:"
        '
        'txtDriverId
        '
        Me.txtDriverId.MaxLength = 20
        Me.txtDriverId.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtDriverId, "AR_Form_FrmText.htm#FrmText_txtDriverId")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtDriverId, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtDriverId.Location = New System.Drawing.Point(124, 12)
        Me.txtDriverId.Name = "txtDriverId"
        Me.CNetHelpProvider.SetShowHelp(Me.txtDriverId, True)
        Me.txtDriverId.Size = New System.Drawing.Size(160, 20)
        Me.txtDriverId.TabIndex = 1
        '
        'btnLookDrv
        '
        Me.btnLookDrv.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnLookDrv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnLookDrv, "AR_Form_FrmText.htm#FrmText_btnLookDrv")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnLookDrv, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnLookDrv.Location = New System.Drawing.Point(290, 9)
        Me.btnLookDrv.Name = "btnLookDrv"
        Me.CNetHelpProvider.SetShowHelp(Me.btnLookDrv, True)
        Me.btnLookDrv.Size = New System.Drawing.Size(30, 25)
        Me.btnLookDrv.TabIndex = 2
        Me.btnLookDrv.Text = "..."
        Me.btnLookDrv.UseVisualStyleBackColor = False
        '
        'lblDriverName
        '
        Me.lblDriverName.Location = New System.Drawing.Point(326, 12)
        Me.lblDriverName.Name = "lblDriverName"
        Me.lblDriverName.Size = New System.Drawing.Size(300, 20)
        Me.lblDriverName.TabIndex = 3
        Me.lblDriverName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDriverName.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 20)
        Me.Label2.TabIndex = 4
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label2.Text = "Send To:"
        '
        'lblSendTo
        '
        Me.lblSendTo.Location = New System.Drawing.Point(124, 38)
        Me.lblSendTo.Name = "lblSendTo"
        Me.lblSendTo.Size = New System.Drawing.Size(500, 20)
        Me.lblSendTo.TabIndex = 5
        Me.lblSendTo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSendTo.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(10, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 20)
        Me.Label3.TabIndex = 6
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label3.Text = "Message:"
        '
        'txtMessage
        '
        Me.txtMessage.MaxLength = 1000
        Me.txtMessage.Multiline = True
        Me.txtMessage.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtMessage, "AR_Form_FrmText.htm#FrmText_txtMessage")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtMessage, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtMessage.Location = New System.Drawing.Point(124, 64)
        Me.txtMessage.Name = "txtMessage"
        Me.CNetHelpProvider.SetShowHelp(Me.txtMessage, True)
        Me.txtMessage.Size = New System.Drawing.Size(500, 200)
        Me.txtMessage.TabIndex = 7
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 276)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.gbHorvRule.Size = New System.Drawing.Size(640, 2)
        Me.gbHorvRule.TabIndex = 8
        Me.gbHorvRule.TabStop = False
        '
        'btnSend
        '
        Me.btnSend.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnSend.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnSend, "AR_Form_FrmText.htm#FrmText_btnSend")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnSend, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnSend.Location = New System.Drawing.Point(150, 288)
        Me.btnSend.Name = "btnSend"
        Me.CNetHelpProvider.SetShowHelp(Me.btnSend, True)
        Me.btnSend.Size = New System.Drawing.Size(130, 27)
        Me.btnSend.TabIndex = 9
        Me.btnSend.Text = "&Send"
        Me.btnSend.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnCancel, "AR_Form_FrmText.htm#FrmText_btnCancel")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnCancel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnCancel.Location = New System.Drawing.Point(360, 288)
        Me.btnCancel.Name = "btnCancel"
        Me.CNetHelpProvider.SetShowHelp(Me.btnCancel, True)
        Me.btnCancel.Size = New System.Drawing.Size(130, 27)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "E&xit"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "AR.chm"
        '
        'FrmText
        '
        Me.C1SL.SetAutoResize(Me, True)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(640, 326)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSend)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.txtMessage)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblSendTo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblDriverName)
        Me.Controls.Add(Me.btnLookDrv)
        Me.Controls.Add(Me.txtDriverId)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.CNetHelpProvider.SetHelpKeyword(Me, "AR_Form_FrmText.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmText"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Text Message to Driver"
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
