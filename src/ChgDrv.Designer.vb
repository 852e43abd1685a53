<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChgDrv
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ChgDrv))
        Me.txtDriverId = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblDriverName = New System.Windows.Forms.Label
        Me.lblMsg = New System.Windows.Forms.Label
        Me.btnChg = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.gbHorvRule = New System.Windows.Forms.GroupBox
        Me.txtToDrId = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtDriverId
        '
        Me.txtDriverId.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtDriverId.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDriverId.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtDriverId, "AR_Form_ChgDrv.htm#ChgDrv_txtDriverId")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtDriverId, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtDriverId.Location = New System.Drawing.Point(146, 29)
        Me.txtDriverId.MaxLength = 20
        Me.txtDriverId.Name = "txtDriverId"
        Me.CNetHelpProvider.SetShowHelp(Me.txtDriverId, True)
        Me.txtDriverId.Size = New System.Drawing.Size(204, 21)
        Me.txtDriverId.TabIndex = 0
        Me.txtDriverId.Tag = "DRIVERID"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label3, "AR_Form_ChgDrv.htm#ChgDrv_Label3")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(12, 29)
        Me.Label3.Name = "Label3"
        Me.CNetHelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(133, 18)
        Me.Label3.TabIndex = 202
        Me.Label3.Text = "Current Driver ID:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDriverName
        '
        Me.lblDriverName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDriverName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblDriverName, "AR_Form_ChgDrv.htm#ChgDrv_lblDriverName")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblDriverName, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblDriverName.Location = New System.Drawing.Point(356, 29)
        Me.lblDriverName.Name = "lblDriverName"
        Me.CNetHelpProvider.SetShowHelp(Me.lblDriverName, True)
        Me.lblDriverName.Size = New System.Drawing.Size(358, 18)
        Me.lblDriverName.TabIndex = 203
        Me.lblDriverName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMsg
        '
        Me.lblMsg.BackColor = System.Drawing.Color.LightGray
        Me.lblMsg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsg.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblMsg, "AR_Form_ChgDrv.htm#ChgDrv_lblMsg")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblMsg, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblMsg.Location = New System.Drawing.Point(356, 56)
        Me.lblMsg.Name = "lblMsg"
        Me.CNetHelpProvider.SetShowHelp(Me.lblMsg, True)
        Me.lblMsg.Size = New System.Drawing.Size(358, 24)
        Me.lblMsg.TabIndex = 243
        Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblMsg.Visible = False
        '
        'btnChg
        '
        Me.btnChg.AccessibleDescription = ""
        Me.btnChg.AccessibleName = ""
        Me.btnChg.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnChg, "AR_Form_ChgDrv.htm#ChgDrv_btnChg")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnChg, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnChg.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnChg.Location = New System.Drawing.Point(169, 96)
        Me.btnChg.Name = "btnChg"
        Me.CNetHelpProvider.SetShowHelp(Me.btnChg, True)
        Me.btnChg.Size = New System.Drawing.Size(120, 27)
        Me.btnChg.TabIndex = 2
        Me.btnChg.Text = "&Change Driver ID"
        Me.btnChg.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.AccessibleDescription = ""
        Me.btnExit.AccessibleName = ""
        Me.btnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnExit, "AR_Form_ChgDrv.htm#ChgDrv_btnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnExit.Location = New System.Drawing.Point(433, 96)
        Me.btnExit.Name = "btnExit"
        Me.CNetHelpProvider.SetShowHelp(Me.btnExit, True)
        Me.btnExit.Size = New System.Drawing.Size(120, 27)
        Me.btnExit.TabIndex = 3
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.gbHorvRule, "AR_Form_ChgDrv.htm#ChgDrv_gbHorvRule")
        Me.CNetHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 88)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.CNetHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(735, 2)
        Me.gbHorvRule.TabIndex = 242
        Me.gbHorvRule.TabStop = False
        '
        'txtToDrId
        '
        Me.txtToDrId.BackColor = System.Drawing.Color.White
        Me.txtToDrId.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtToDrId.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtToDrId, "AR_Form_ChgDrv.htm#ChgDrv_txtToDrId")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtToDrId, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtToDrId.Location = New System.Drawing.Point(146, 56)
        Me.txtToDrId.MaxLength = 20
        Me.txtToDrId.Name = "txtToDrId"
        Me.CNetHelpProvider.SetShowHelp(Me.txtToDrId, True)
        Me.txtToDrId.Size = New System.Drawing.Size(204, 21)
        Me.txtToDrId.TabIndex = 1
        Me.txtToDrId.Tag = ""
        '
        'Label1
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label1, "AR_Form_ChgDrv.htm#ChgDrv_Label1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(12, 56)
        Me.Label1.Name = "Label1"
        Me.CNetHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(133, 18)
        Me.Label1.TabIndex = 241
        Me.Label1.Text = "To  Driver  ID:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "AR.chm"
        '
        'C1SL
        '
        Me.C1SL.SetAutoResize(Me, True)
        '
        'ChgDrv
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(731, 134)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.btnChg)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.txtToDrId)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtDriverId)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblDriverName)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.CNetHelpProvider.SetHelpKeyword(Me, "AR_Form_ChgDrv.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ChgDrv"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Change Driver ID"
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtDriverId As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblDriverName As System.Windows.Forms.Label
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents btnChg As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents txtToDrId As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
End Class
