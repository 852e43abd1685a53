<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditPayType
    Inherits System.Windows.Forms.Form

    Friend WithEvents SyraLioHelpProvider As System.Windows.Forms.HelpProvider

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

    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPayType As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EditPayType))
Me.btnSave = New System.Windows.Forms.Button
Me.btnCancel = New System.Windows.Forms.Button
Me.GroupBox1 = New System.Windows.Forms.GroupBox
Me.txtPayType = New System.Windows.Forms.TextBox
Me.Label2 = New System.Windows.Forms.Label
Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
Me.SyraLioHelpProvider = New System.Windows.Forms.HelpProvider
CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
Me.SuspendLayout()
'
'btnSave
'
Me.btnSave.AccessibleDescription = ""
Me.btnSave.AccessibleName = ""
Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonHighlight
Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnSave, "AR_Form_EditPayType.htm#EditPayType_btnSave")
Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnSave, System.Windows.Forms.HelpNavigator.Topic)
Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
Me.btnSave.Location = New System.Drawing.Point(176, 66)
Me.btnSave.Name = "btnSave"
Me.SyraLioHelpProvider.SetShowHelp(Me.btnSave, True)
Me.btnSave.Size = New System.Drawing.Size(80, 27)
Me.btnSave.TabIndex = 1
Me.btnSave.Text = "&Save"
Me.btnSave.UseVisualStyleBackColor = False
'
'btnCancel
'
Me.btnCancel.AccessibleDescription = ""
Me.btnCancel.AccessibleName = ""
Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonHighlight
Me.btnCancel.CausesValidation = False
Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnCancel, "AR_Form_EditPayType.htm#EditPayType_btnCancel")
Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnCancel, System.Windows.Forms.HelpNavigator.Topic)
Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
Me.btnCancel.Location = New System.Drawing.Point(306, 66)
Me.btnCancel.Name = "btnCancel"
Me.SyraLioHelpProvider.SetShowHelp(Me.btnCancel, True)
Me.btnCancel.Size = New System.Drawing.Size(80, 27)
Me.btnCancel.TabIndex = 2
Me.btnCancel.Text = "&Cancel"
Me.btnCancel.UseVisualStyleBackColor = False
'
'GroupBox1
'
Me.GroupBox1.BackColor = System.Drawing.Color.Gray
Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox1, "AR_Form_EditPayType.htm#EditPayType_GroupBox1")
Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
Me.GroupBox1.Location = New System.Drawing.Point(0, 58)
Me.GroupBox1.Name = "GroupBox1"
Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox1, True)
Me.GroupBox1.Size = New System.Drawing.Size(564, 2)
Me.GroupBox1.TabIndex = 135
Me.GroupBox1.TabStop = False
'
'txtPayType
'
Me.txtPayType.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
Me.txtPayType.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtPayType, "AR_Form_EditPayType.htm#EditPayType_txtPayType")
Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtPayType, System.Windows.Forms.HelpNavigator.Topic)
Me.txtPayType.Location = New System.Drawing.Point(188, 28)
Me.txtPayType.MaxLength = 20
Me.txtPayType.Name = "txtPayType"
Me.SyraLioHelpProvider.SetShowHelp(Me.txtPayType, True)
Me.txtPayType.Size = New System.Drawing.Size(319, 21)
Me.txtPayType.TabIndex = 0
Me.txtPayType.Tag = "PAYTYPE"
'
'Label2
'
Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label2, "AR_Form_EditPayType.htm#EditPayType_Label2")
Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
Me.Label2.Location = New System.Drawing.Point(40, 28)
Me.Label2.Name = "Label2"
Me.SyraLioHelpProvider.SetShowHelp(Me.Label2, True)
Me.Label2.Size = New System.Drawing.Size(147, 18)
Me.Label2.TabIndex = 126
Me.Label2.Text = "Payment Type:"
Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
'
'SyraLioHelpProvider
'
Me.SyraLioHelpProvider.HelpNamespace = "AR.chm"
'
'C1SL
'
Me.C1SL.SetAutoResize(Me, True)
'
'EditPayType
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
Me.ClientSize = New System.Drawing.Size(559, 100)
Me.Controls.Add(Me.btnSave)
Me.Controls.Add(Me.btnCancel)
Me.Controls.Add(Me.txtPayType)
Me.Controls.Add(Me.GroupBox1)
Me.Controls.Add(Me.Label2)
Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.SyraLioHelpProvider.SetHelpKeyword(Me, "AR_Form_EditPayType.htm")
Me.SyraLioHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
Me.KeyPreview = True
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.Name = "EditPayType"
Me.SyraLioHelpProvider.SetShowHelp(Me, True)
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
Me.Text = "Payment Type"
CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
Me.ResumeLayout(False)
Me.PerformLayout()

End Sub
End Class
