<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Reverse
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

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSchCustCode As System.Windows.Forms.TextBox
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents DbGCash As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents btnReverse As System.Windows.Forms.Button
    Friend WithEvents btnView As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents SyraLioHelpProvider As System.Windows.Forms.HelpProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtSchCustCode = New System.Windows.Forms.TextBox()
        Me.lblCompany = New System.Windows.Forms.Label()
        Me.DbGCash = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.btnReverse = New System.Windows.Forms.Button()
        Me.btnView = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.SyraLioHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.DbGCash, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label1, "AR_Form_Reverse.htm#Reverse_Label1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(18, 20)
        Me.Label1.Name = "Label1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(130, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Customer Code:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSchCustCode
        '
        Me.txtSchCustCode.MaxLength = 20
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtSchCustCode, "AR_Form_Reverse.htm#Reverse_txtSchCustCode")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtSchCustCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSchCustCode.Location = New System.Drawing.Point(150, 18)
        Me.txtSchCustCode.Name = "txtSchCustCode"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtSchCustCode, True)
        Me.txtSchCustCode.Size = New System.Drawing.Size(205, 22)
        Me.txtSchCustCode.TabIndex = 1
        '
        'lblCompany
        '
        Me.lblCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompany.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblCompany, "AR_Form_Reverse.htm#Reverse_lblCompany")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblCompany, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCompany.Location = New System.Drawing.Point(365, 20)
        Me.lblCompany.Name = "lblCompany"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblCompany, True)
        Me.lblCompany.Size = New System.Drawing.Size(400, 18)
        Me.lblCompany.TabIndex = 2
        Me.lblCompany.Text = " "
        '
        'DbGCash
        '
        Me.DbGCash.AllowUpdate = False
        Me.DbGCash.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DbGCash.Caption = "Customer Receipts"
        Me.DbGCash.CaptionHeight = 17
        Me.DbGCash.ForeColor = System.Drawing.Color.Red
        Me.DbGCash.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.DbGCash.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.DbGCash.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.DbGCash.PreviewInfo.ZoomFactor = 75.0R
        Me.DbGCash.RowHeight = 18
        Me.DbGCash.RowSubDividerColor = System.Drawing.Color.White
        Me.DbGCash.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.Office2010Blue
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.DbGCash, "AR_Form_Reverse.htm#Reverse_DbGCash")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.DbGCash, System.Windows.Forms.HelpNavigator.Topic)
        Me.DbGCash.Location = New System.Drawing.Point(8, 55)
        Me.DbGCash.Name = "DbGCash"
        Me.SyraLioHelpProvider.SetShowHelp(Me.DbGCash, True)
        Me.DbGCash.Size = New System.Drawing.Size(916, 440)
        Me.DbGCash.TabIndex = 3
        Me.DbGCash.Text = "Customer Receipts"
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.gbHorvRule, "AR_Form_Reverse.htm#Reverse_gbHorvRule")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 505)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.SyraLioHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(941, 2)
        Me.gbHorvRule.TabIndex = 4
        Me.gbHorvRule.TabStop = False
        '
        'btnReverse
        '
        Me.btnReverse.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnReverse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnReverse, "AR_Form_Reverse.htm#Reverse_btnReverse")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnReverse, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnReverse.Location = New System.Drawing.Point(200, 515)
        Me.btnReverse.Name = "btnReverse"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnReverse, True)
        Me.btnReverse.Size = New System.Drawing.Size(120, 27)
        Me.btnReverse.TabIndex = 5
        Me.btnReverse.Text = "&Reverse"
        Me.btnReverse.UseVisualStyleBackColor = False
        '
        'btnView
        '
        Me.btnView.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnView.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnView, "AR_Form_Reverse.htm#Reverse_btnView")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnView, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnView.Location = New System.Drawing.Point(400, 515)
        Me.btnView.Name = "btnView"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnView, True)
        Me.btnView.Size = New System.Drawing.Size(120, 27)
        Me.btnView.TabIndex = 6
        Me.btnView.Text = "&View Detail"
        Me.btnView.UseVisualStyleBackColor = False
        '
        'BtnExit
        '
        Me.BtnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.BtnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.BtnExit, "AR_Form_Reverse.htm#Reverse_BtnExit")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.BtnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.BtnExit.Location = New System.Drawing.Point(600, 515)
        Me.BtnExit.Name = "BtnExit"
        Me.SyraLioHelpProvider.SetShowHelp(Me.BtnExit, True)
        Me.BtnExit.Size = New System.Drawing.Size(100, 27)
        Me.BtnExit.TabIndex = 7
        Me.BtnExit.Text = "E&xit"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'C1SLight
        '
        Me.C1SLight.SetAutoResize(Me, True)
        '
        'SyraLioHelpProvider
        '
        Me.SyraLioHelpProvider.HelpNamespace = "AR.chm"
        '
        'Reverse
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(936, 553)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.btnView)
        Me.Controls.Add(Me.btnReverse)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.DbGCash)
        Me.Controls.Add(Me.lblCompany)
        Me.Controls.Add(Me.txtSchCustCode)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me, "AR_Form_Reverse.htm")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Reverse"
        Me.SyraLioHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reverse Customer Payment"
        CType(Me.DbGCash, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
