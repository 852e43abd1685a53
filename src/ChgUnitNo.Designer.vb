<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChgUnitNo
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ChgUnitNo))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.txtUnitNo = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblUnitNo = New System.Windows.Forms.Label()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.btnChg = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.txtToUnitNo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtUnitNo
        '
        Me.txtUnitNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtUnitNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUnitNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtUnitNo, "AR_Form_ChgUnitNo.htm#ChgUnitNo_txtUnitNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtUnitNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtUnitNo.Location = New System.Drawing.Point(148, 22)
        Me.txtUnitNo.MaxLength = 12
        Me.txtUnitNo.Name = "txtUnitNo"
        Me.CNetHelpProvider.SetShowHelp(Me.txtUnitNo, True)
        Me.txtUnitNo.Size = New System.Drawing.Size(147, 21)
        Me.txtUnitNo.TabIndex = 0
        Me.txtUnitNo.Tag = "UNITNO"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label8, "AR_Form_ChgUnitNo.htm#ChgUnitNo_Label8")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label8, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label8.Location = New System.Drawing.Point(29, 22)
        Me.Label8.Name = "Label8"
        Me.CNetHelpProvider.SetShowHelp(Me.Label8, True)
        Me.Label8.Size = New System.Drawing.Size(118, 18)
        Me.Label8.TabIndex = 205
        Me.Label8.Text = "Truck - Unit #:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUnitNo
        '
        Me.lblUnitNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUnitNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblUnitNo, "AR_Form_ChgUnitNo.htm#ChgUnitNo_lblUnitNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblUnitNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblUnitNo.Location = New System.Drawing.Point(303, 22)
        Me.lblUnitNo.Name = "lblUnitNo"
        Me.CNetHelpProvider.SetShowHelp(Me.lblUnitNo, True)
        Me.lblUnitNo.Size = New System.Drawing.Size(505, 21)
        Me.lblUnitNo.TabIndex = 206
        Me.lblUnitNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMsg
        '
        Me.lblMsg.BackColor = System.Drawing.Color.LightGray
        Me.lblMsg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsg.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblMsg, "AR_Form_ChgUnitNo.htm#ChgUnitNo_lblMsg")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblMsg, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblMsg.Location = New System.Drawing.Point(303, 46)
        Me.lblMsg.Name = "lblMsg"
        Me.CNetHelpProvider.SetShowHelp(Me.lblMsg, True)
        Me.lblMsg.Size = New System.Drawing.Size(358, 24)
        Me.lblMsg.TabIndex = 249
        Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblMsg.Visible = False
        '
        'btnChg
        '
        Me.btnChg.AccessibleDescription = ""
        Me.btnChg.AccessibleName = ""
        Me.btnChg.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnChg, "AR_Form_ChgUnitNo.htm#ChgUnitNo_btnChg")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnChg, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnChg.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnChg.Location = New System.Drawing.Point(220, 89)
        Me.btnChg.Name = "btnChg"
        Me.CNetHelpProvider.SetShowHelp(Me.btnChg, True)
        Me.btnChg.Size = New System.Drawing.Size(110, 27)
        Me.btnChg.TabIndex = 2
        Me.btnChg.Text = "&Change Unit #"
        Me.btnChg.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.AccessibleDescription = ""
        Me.btnExit.AccessibleName = ""
        Me.btnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnExit, "AR_Form_ChgUnitNo.htm#ChgUnitNo_btnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnExit.Location = New System.Drawing.Point(484, 89)
        Me.btnExit.Name = "btnExit"
        Me.CNetHelpProvider.SetShowHelp(Me.btnExit, True)
        Me.btnExit.Size = New System.Drawing.Size(110, 27)
        Me.btnExit.TabIndex = 3
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.gbHorvRule, "AR_Form_ChgUnitNo.htm#ChgUnitNo_gbHorvRule")
        Me.CNetHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 81)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.CNetHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(828, 2)
        Me.gbHorvRule.TabIndex = 248
        Me.gbHorvRule.TabStop = False
        '
        'txtToUnitNo
        '
        Me.txtToUnitNo.BackColor = System.Drawing.Color.White
        Me.txtToUnitNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtToUnitNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtToUnitNo, "AR_Form_ChgUnitNo.htm#ChgUnitNo_txtToUnitNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtToUnitNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtToUnitNo.Location = New System.Drawing.Point(148, 49)
        Me.txtToUnitNo.MaxLength = 12
        Me.txtToUnitNo.Name = "txtToUnitNo"
        Me.CNetHelpProvider.SetShowHelp(Me.txtToUnitNo, True)
        Me.txtToUnitNo.Size = New System.Drawing.Size(147, 21)
        Me.txtToUnitNo.TabIndex = 1
        Me.txtToUnitNo.Tag = ""
        '
        'Label1
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label1, "AR_Form_ChgUnitNo.htm#ChgUnitNo_Label1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(14, 49)
        Me.Label1.Name = "Label1"
        Me.CNetHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(133, 18)
        Me.Label1.TabIndex = 247
        Me.Label1.Text = "Change To Unit #:"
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
        'ChgUnitNo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(822, 127)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.btnChg)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.txtToUnitNo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtUnitNo)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblUnitNo)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me, "AR_Form_ChgUnitNo.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ChgUnitNo"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Change Truck Unit Number"
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents txtUnitNo As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblUnitNo As System.Windows.Forms.Label
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents btnChg As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents txtToUnitNo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
End Class
