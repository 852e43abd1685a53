Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustMerge
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents txtFromCustCode As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblFromCustName As System.Windows.Forms.Label
    Friend WithEvents txtToCustCode As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblToCustName As System.Windows.Forms.Label
    Friend WithEvents btnMerge As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CustMerge))
        Me.txtFromCustCode = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblFromCustName = New System.Windows.Forms.Label()
        Me.txtToCustCode = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblToCustName = New System.Windows.Forms.Label()
        Me.btnMerge = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtFromCustCode
        '
        Me.txtFromCustCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtFromCustCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFromCustCode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtFromCustCode, "AR_Form_CustMerge.htm#CustMerge_txtFromCustCode")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtFromCustCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtFromCustCode.Location = New System.Drawing.Point(208, 24)
        Me.txtFromCustCode.MaxLength = 20
        Me.txtFromCustCode.Name = "txtFromCustCode"
        Me.CNetHelpProvider.SetShowHelp(Me.txtFromCustCode, True)
        Me.txtFromCustCode.Size = New System.Drawing.Size(224, 21)
        Me.txtFromCustCode.TabIndex = 0
        Me.txtFromCustCode.Tag = ""
        '
        'Label3
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label3, "AR_Form_CustMerge.htm#CustMerge_Label3")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(32, 24)
        Me.Label3.Name = "Label3"
        Me.CNetHelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(176, 18)
        Me.Label3.TabIndex = 202
        Me.Label3.Text = "From Customer Code:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFromCustName
        '
        Me.lblFromCustName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFromCustName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblFromCustName, "AR_Form_CustMerge.htm#CustMerge_lblFromCustName")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblFromCustName, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblFromCustName.Location = New System.Drawing.Point(440, 24)
        Me.lblFromCustName.Name = "lblFromCustName"
        Me.CNetHelpProvider.SetShowHelp(Me.lblFromCustName, True)
        Me.lblFromCustName.Size = New System.Drawing.Size(416, 20)
        Me.lblFromCustName.TabIndex = 201
        Me.lblFromCustName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFromCustName.UseMnemonic = False
        '
        'txtToCustCode
        '
        Me.txtToCustCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtToCustCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtToCustCode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtToCustCode, "AR_Form_CustMerge.htm#CustMerge_txtToCustCode")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtToCustCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtToCustCode.Location = New System.Drawing.Point(208, 56)
        Me.txtToCustCode.MaxLength = 20
        Me.txtToCustCode.Name = "txtToCustCode"
        Me.CNetHelpProvider.SetShowHelp(Me.txtToCustCode, True)
        Me.txtToCustCode.Size = New System.Drawing.Size(224, 21)
        Me.txtToCustCode.TabIndex = 1
        Me.txtToCustCode.Tag = ""
        '
        'Label1
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label1, "AR_Form_CustMerge.htm#CustMerge_Label1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(12, 56)
        Me.Label1.Name = "Label1"
        Me.CNetHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(196, 18)
        Me.Label1.TabIndex = 205
        Me.Label1.Text = "Merge To Customer Code:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblToCustName
        '
        Me.lblToCustName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblToCustName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblToCustName, "AR_Form_CustMerge.htm#CustMerge_lblToCustName")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblToCustName, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblToCustName.Location = New System.Drawing.Point(440, 56)
        Me.lblToCustName.Name = "lblToCustName"
        Me.CNetHelpProvider.SetShowHelp(Me.lblToCustName, True)
        Me.lblToCustName.Size = New System.Drawing.Size(416, 20)
        Me.lblToCustName.TabIndex = 204
        Me.lblToCustName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblToCustName.UseMnemonic = False
        '
        'btnMerge
        '
        Me.btnMerge.AccessibleDescription = ""
        Me.btnMerge.AccessibleName = ""
        Me.btnMerge.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnMerge, "AR_Form_CustMerge.htm#CustMerge_btnMerge")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnMerge, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnMerge.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnMerge.Location = New System.Drawing.Point(264, 104)
        Me.btnMerge.Name = "btnMerge"
        Me.CNetHelpProvider.SetShowHelp(Me.btnMerge, True)
        Me.btnMerge.Size = New System.Drawing.Size(85, 27)
        Me.btnMerge.TabIndex = 2
        Me.btnMerge.Text = "&Merge"
        Me.btnMerge.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.AccessibleDescription = ""
        Me.btnExit.AccessibleName = ""
        Me.btnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnExit, "AR_Form_CustMerge.htm#CustMerge_btnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnExit.Location = New System.Drawing.Point(456, 104)
        Me.btnExit.Name = "btnExit"
        Me.CNetHelpProvider.SetShowHelp(Me.btnExit, True)
        Me.btnExit.Size = New System.Drawing.Size(85, 27)
        Me.btnExit.TabIndex = 3
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.gbHorvRule, "AR_Form_CustMerge.htm#CustMerge_gbHorvRule")
        Me.CNetHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 88)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.CNetHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(874, 2)
        Me.gbHorvRule.TabIndex = 208
        Me.gbHorvRule.TabStop = False
        '
        'lblMsg
        '
        Me.lblMsg.BackColor = System.Drawing.Color.LightGray
        Me.lblMsg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsg.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblMsg, "AR_Form_CustMerge.htm#CustMerge_lblMsg")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblMsg, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblMsg.Location = New System.Drawing.Point(580, 104)
        Me.lblMsg.Name = "lblMsg"
        Me.CNetHelpProvider.SetShowHelp(Me.lblMsg, True)
        Me.lblMsg.Size = New System.Drawing.Size(280, 24)
        Me.lblMsg.TabIndex = 209
        Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblMsg.Visible = False
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "AR.chm"
        '
        'C1SL
        '
        Me.C1SL.SetAutoResize(Me, True)
        '
        'CustMerge
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(872, 141)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.btnMerge)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.txtToCustCode)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblToCustName)
        Me.Controls.Add(Me.txtFromCustCode)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblFromCustName)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me, "AR_Form_CustMerge.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CustMerge"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Merge Customer Codes"
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
