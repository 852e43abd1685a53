<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SchInv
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
    Friend WithEvents txtSchId As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents C1NSchInv As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents DbGInv As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents btnSelect As System.Windows.Forms.Button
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtSchId = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.C1NSchInv = New C1.Win.C1Input.C1NumericEdit()
        Me.DbGInv = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.SyraLioHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.C1NSchInv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DbGInv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label1, "AR_Form_SchInv.htm#SchInv_Label1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(18, 24)
        Me.Label1.Name = "Label1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(181, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Search by Customer Code:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSchId
        '
        Me.txtSchId.MaxLength = 20
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtSchId, "AR_Form_SchInv.htm#SchInv_txtSchId")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtSchId, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSchId.Location = New System.Drawing.Point(201, 22)
        Me.txtSchId.Name = "txtSchId"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtSchId, True)
        Me.txtSchId.Size = New System.Drawing.Size(205, 22)
        Me.txtSchId.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label2, "AR_Form_SchInv.htm#SchInv_Label2")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(413, 22)
        Me.Label2.Name = "Label2"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(180, 18)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Invoice Number:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NSchInv
        '
        Me.C1NSchInv.BackColor = System.Drawing.Color.White
        Me.C1NSchInv.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NSchInv.FormatType = C1.Win.C1Input.FormatTypeEnum.GeneralNumber
        Me.C1NSchInv.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NSchInv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NSchInv.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1NSchInv, "AR_Form_SchInv.htm#SchInv_C1NSchInv")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1NSchInv, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NSchInv.Location = New System.Drawing.Point(594, 22)
        Me.C1NSchInv.Name = "C1NSchInv"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1NSchInv, True)
        Me.C1NSchInv.Size = New System.Drawing.Size(160, 19)
        Me.C1NSchInv.TabIndex = 3
        Me.C1NSchInv.Tag = Nothing
        '
        'DbGInv
        '
        Me.DbGInv.AllowUpdate = False
        Me.DbGInv.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DbGInv.Caption = "Invoice List"
        Me.DbGInv.CaptionHeight = 17
        Me.DbGInv.ForeColor = System.Drawing.Color.Red
        Me.DbGInv.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.DbGInv.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.DbGInv.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.DbGInv.PreviewInfo.ZoomFactor = 75.0R
        Me.DbGInv.RowHeight = 18
        Me.DbGInv.RowSubDividerColor = System.Drawing.Color.White
        Me.DbGInv.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.Office2010Blue
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.DbGInv, "AR_Form_SchInv.htm#SchInv_DbGInv")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.DbGInv, System.Windows.Forms.HelpNavigator.Topic)
        Me.DbGInv.Location = New System.Drawing.Point(8, 63)
        Me.DbGInv.Name = "DbGInv"
        Me.SyraLioHelpProvider.SetShowHelp(Me.DbGInv, True)
        Me.DbGInv.Size = New System.Drawing.Size(916, 433)
        Me.DbGInv.TabIndex = 4
        Me.DbGInv.Text = "Invoice List"
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.gbHorvRule, "AR_Form_SchInv.htm#SchInv_gbHorvRule")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 505)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.SyraLioHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(941, 2)
        Me.gbHorvRule.TabIndex = 5
        Me.gbHorvRule.TabStop = False
        '
        'btnSelect
        '
        Me.btnSelect.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnSelect, "AR_Form_SchInv.htm#SchInv_btnSelect")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnSelect, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnSelect.Location = New System.Drawing.Point(300, 515)
        Me.btnSelect.Name = "btnSelect"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnSelect, True)
        Me.btnSelect.Size = New System.Drawing.Size(100, 27)
        Me.btnSelect.TabIndex = 6
        Me.btnSelect.Text = "&Select"
        Me.btnSelect.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnExit, "AR_Form_SchInv.htm#SchInv_btnExit")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnExit.Location = New System.Drawing.Point(500, 515)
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
        'SchInv
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(936, 553)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.DbGInv)
        Me.Controls.Add(Me.C1NSchInv)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtSchId)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me, "AR_Form_SchInv.htm")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SchInv"
        Me.SyraLioHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Search Invoice by Customer / Invoice Number"
        CType(Me.C1NSchInv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DbGInv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
