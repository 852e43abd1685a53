<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DbCrHead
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
    Friend WithEvents DbGDet As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents btnDebit As System.Windows.Forms.Button
    Friend WithEvents btnCredit As System.Windows.Forms.Button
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
        Me.txtSchId = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.C1NSchInv = New C1.Win.C1Input.C1NumericEdit()
        Me.DbGInv = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.DbGDet = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.btnDebit = New System.Windows.Forms.Button()
        Me.btnCredit = New System.Windows.Forms.Button()
        Me.btnView = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.SyraLioHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.C1NSchInv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DbGInv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DbGDet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label1, "AR_Form_DbCrHead.htm#DbCrHead_Label1")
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
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtSchId, "AR_Form_DbCrHead.htm#DbCrHead_txtSchId")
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
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label2, "AR_Form_DbCrHead.htm#DbCrHead_Label2")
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
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1NSchInv, "AR_Form_DbCrHead.htm#DbCrHead_C1NSchInv")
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
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.DbGInv, "AR_Form_DbCrHead.htm#DbCrHead_DbGInv")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.DbGInv, System.Windows.Forms.HelpNavigator.Topic)
        Me.DbGInv.Location = New System.Drawing.Point(8, 50)
        Me.DbGInv.Name = "DbGInv"
        Me.SyraLioHelpProvider.SetShowHelp(Me.DbGInv, True)
        Me.DbGInv.Size = New System.Drawing.Size(916, 200)
        Me.DbGInv.TabIndex = 4
        Me.DbGInv.Text = "Invoice List"
        '
        'DbGDet
        '
        Me.DbGDet.AllowUpdate = False
        Me.DbGDet.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DbGDet.Caption = "Invoice Detail Lines"
        Me.DbGDet.CaptionHeight = 17
        Me.DbGDet.ForeColor = System.Drawing.Color.Red
        Me.DbGDet.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.DbGDet.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.DbGDet.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.DbGDet.PreviewInfo.ZoomFactor = 75.0R
        Me.DbGDet.RowHeight = 18
        Me.DbGDet.RowSubDividerColor = System.Drawing.Color.White
        Me.DbGDet.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.Office2010Blue
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.DbGDet, "AR_Form_DbCrHead.htm#DbCrHead_DbGDet")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.DbGDet, System.Windows.Forms.HelpNavigator.Topic)
        Me.DbGDet.Location = New System.Drawing.Point(8, 260)
        Me.DbGDet.Name = "DbGDet"
        Me.SyraLioHelpProvider.SetShowHelp(Me.DbGDet, True)
        Me.DbGDet.Size = New System.Drawing.Size(916, 235)
        Me.DbGDet.TabIndex = 5
        Me.DbGDet.Text = "Invoice Detail Lines"
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.gbHorvRule, "AR_Form_DbCrHead.htm#DbCrHead_gbHorvRule")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 505)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.SyraLioHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(941, 2)
        Me.gbHorvRule.TabIndex = 6
        Me.gbHorvRule.TabStop = False
        '
        'btnDebit
        '
        Me.btnDebit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnDebit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnDebit, "AR_Form_DbCrHead.htm#DbCrHead_btnDebit")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnDebit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnDebit.Location = New System.Drawing.Point(124, 515)
        Me.btnDebit.Name = "btnDebit"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnDebit, True)
        Me.btnDebit.Size = New System.Drawing.Size(100, 27)
        Me.btnDebit.TabIndex = 7
        Me.btnDebit.Text = "&Debit Note"
        Me.btnDebit.UseVisualStyleBackColor = False
        '
        'btnCredit
        '
        Me.btnCredit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnCredit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnCredit, "AR_Form_DbCrHead.htm#DbCrHead_btnCredit")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnCredit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnCredit.Location = New System.Drawing.Point(309, 515)
        Me.btnCredit.Name = "btnCredit"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnCredit, True)
        Me.btnCredit.Size = New System.Drawing.Size(100, 27)
        Me.btnCredit.TabIndex = 8
        Me.btnCredit.Text = "&Credit Note"
        Me.btnCredit.UseVisualStyleBackColor = False
        '
        'btnView
        '
        Me.btnView.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnView.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnView, "AR_Form_DbCrHead.htm#DbCrHead_btnView")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnView, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnView.Location = New System.Drawing.Point(510, 515)
        Me.btnView.Name = "btnView"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnView, True)
        Me.btnView.Size = New System.Drawing.Size(100, 27)
        Me.btnView.TabIndex = 9
        Me.btnView.Text = "&View Posted"
        Me.btnView.UseVisualStyleBackColor = False
        '
        'BtnExit
        '
        Me.BtnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.BtnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.BtnExit, "AR_Form_DbCrHead.htm#DbCrHead_BtnExit")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.BtnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.BtnExit.Location = New System.Drawing.Point(678, 515)
        Me.BtnExit.Name = "BtnExit"
        Me.SyraLioHelpProvider.SetShowHelp(Me.BtnExit, True)
        Me.BtnExit.Size = New System.Drawing.Size(100, 27)
        Me.BtnExit.TabIndex = 10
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
        'DbCrHead
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(936, 553)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.btnView)
        Me.Controls.Add(Me.btnCredit)
        Me.Controls.Add(Me.btnDebit)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.DbGDet)
        Me.Controls.Add(Me.DbGInv)
        Me.Controls.Add(Me.C1NSchInv)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtSchId)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me, "AR_Form_DbCrHead.htm")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DbCrHead"
        Me.SyraLioHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Debit/Credit Notes by Line Item"
        CType(Me.C1NSchInv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DbGInv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DbGDet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
