<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RevDrPay
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RevDrPay))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CmbTo = New System.Windows.Forms.ComboBox()
        Me.btnDetail = New System.Windows.Forms.Button()
        Me.lblSchName = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSchId = New System.Windows.Forms.TextBox()
        Me.DbGDrPay = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.btnReverse = New System.Windows.Forms.Button()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.DbGDrPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox1, "AR_Form_RevDrPay.htm#RevDrPay_GroupBox1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 38)
        Me.GroupBox1.Name = "GroupBox1"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(974, 2)
        Me.GroupBox1.TabIndex = 215
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label1, "AR_Form_RevDrPay.htm#RevDrPay_Label1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(16, 13)
        Me.Label1.Name = "Label1"
        Me.CNetHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(125, 18)
        Me.Label1.TabIndex = 214
        Me.Label1.Text = "Payment To:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbTo
        '
        Me.CmbTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CNetHelpProvider.SetHelpKeyword(Me.CmbTo, "AR_Form_RevDrPay.htm#RevDrPay_CmbTo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.CmbTo, System.Windows.Forms.HelpNavigator.Topic)
        Me.CmbTo.Items.AddRange(New Object() {"DRIVER", "OWNER"})
        Me.CmbTo.Location = New System.Drawing.Point(145, 13)
        Me.CmbTo.Name = "CmbTo"
        Me.CNetHelpProvider.SetShowHelp(Me.CmbTo, True)
        Me.CmbTo.Size = New System.Drawing.Size(137, 21)
        Me.CmbTo.TabIndex = 0
        '
        'btnDetail
        '
        Me.btnDetail.AccessibleDescription = ""
        Me.btnDetail.AccessibleName = ""
        Me.btnDetail.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnDetail, "AR_Form_RevDrPay.htm#RevDrPay_btnDetail")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnDetail, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnDetail.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDetail.Location = New System.Drawing.Point(383, 520)
        Me.btnDetail.Name = "btnDetail"
        Me.CNetHelpProvider.SetShowHelp(Me.btnDetail, True)
        Me.btnDetail.Size = New System.Drawing.Size(85, 27)
        Me.btnDetail.TabIndex = 4
        Me.btnDetail.Text = "&View Detail"
        Me.btnDetail.UseVisualStyleBackColor = False
        '
        'lblSchName
        '
        Me.lblSchName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblSchName, "AR_Form_RevDrPay.htm#RevDrPay_lblSchName")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblSchName, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblSchName.Location = New System.Drawing.Point(583, 13)
        Me.lblSchName.Name = "lblSchName"
        Me.CNetHelpProvider.SetShowHelp(Me.lblSchName, True)
        Me.lblSchName.Size = New System.Drawing.Size(365, 19)
        Me.lblSchName.TabIndex = 212
        Me.lblSchName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label2, "AR_Form_RevDrPay.htm#RevDrPay_Label2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(316, 13)
        Me.Label2.Name = "Label2"
        Me.CNetHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(48, 18)
        Me.Label2.TabIndex = 211
        Me.Label2.Text = "ID:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSchId
        '
        Me.txtSchId.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSchId.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSchId.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtSchId, "AR_Form_RevDrPay.htm#RevDrPay_txtSchId")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtSchId, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSchId.Location = New System.Drawing.Point(368, 13)
        Me.txtSchId.MaxLength = 20
        Me.txtSchId.Name = "txtSchId"
        Me.CNetHelpProvider.SetShowHelp(Me.txtSchId, True)
        Me.txtSchId.Size = New System.Drawing.Size(211, 20)
        Me.txtSchId.TabIndex = 1
        Me.txtSchId.Tag = "ID"
        '
        'DbGDrPay
        '
        Me.DbGDrPay.AllowColMove = False
        Me.DbGDrPay.AllowUpdate = False
        Me.DbGDrPay.AllowUpdateOnBlur = False
        Me.DbGDrPay.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DbGDrPay.Caption = "Payment List"
        Me.DbGDrPay.CaptionHeight = 17
        Me.DbGDrPay.Cursor = System.Windows.Forms.Cursors.Default
        Me.DbGDrPay.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.DbGDrPay, "AR_Form_RevDrPay.htm#RevDrPay_DbGDrPay")
        Me.CNetHelpProvider.SetHelpNavigator(Me.DbGDrPay, System.Windows.Forms.HelpNavigator.Topic)
        Me.DbGDrPay.Images.Add(CType(resources.GetObject("DbGDrPay.Images"), System.Drawing.Image))
        Me.DbGDrPay.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DbGDrPay.Location = New System.Drawing.Point(4, 52)
        Me.DbGDrPay.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.DbGDrPay.Name = "DbGDrPay"
        Me.DbGDrPay.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.DbGDrPay.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.DbGDrPay.PreviewInfo.ZoomFactor = 75.0R
        Me.DbGDrPay.PrintInfo.PageSettings = CType(resources.GetObject("DbGDrPay.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.DbGDrPay.PropBag = resources.GetString("DbGDrPay.PropBag")
        Me.DbGDrPay.RowHeight = 18
        Me.DbGDrPay.RowSubDividerColor = System.Drawing.Color.White
        Me.CNetHelpProvider.SetShowHelp(Me.DbGDrPay, True)
        Me.DbGDrPay.Size = New System.Drawing.Size(961, 451)
        Me.DbGDrPay.TabIndex = 2
        Me.DbGDrPay.Text = "Payment List"
        Me.DbGDrPay.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.Office2010Blue
        '
        'BtnExit
        '
        Me.BtnExit.AccessibleDescription = ""
        Me.BtnExit.AccessibleName = ""
        Me.BtnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.BtnExit, "AR_Form_RevDrPay.htm#RevDrPay_BtnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.BtnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.BtnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnExit.Location = New System.Drawing.Point(583, 520)
        Me.BtnExit.Name = "BtnExit"
        Me.CNetHelpProvider.SetShowHelp(Me.BtnExit, True)
        Me.BtnExit.Size = New System.Drawing.Size(85, 27)
        Me.BtnExit.TabIndex = 5
        Me.BtnExit.Text = "E&xit"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'btnReverse
        '
        Me.btnReverse.AccessibleDescription = ""
        Me.btnReverse.AccessibleName = ""
        Me.btnReverse.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnReverse, "AR_Form_RevDrPay.htm#RevDrPay_btnReverse")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnReverse, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnReverse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnReverse.Location = New System.Drawing.Point(149, 520)
        Me.btnReverse.Name = "btnReverse"
        Me.CNetHelpProvider.SetShowHelp(Me.btnReverse, True)
        Me.btnReverse.Size = New System.Drawing.Size(85, 27)
        Me.btnReverse.TabIndex = 3
        Me.btnReverse.Text = "&Reverse"
        Me.btnReverse.UseVisualStyleBackColor = False
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.gbHorvRule, "AR_Form_RevDrPay.htm#RevDrPay_gbHorvRule")
        Me.CNetHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 511)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.CNetHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(974, 2)
        Me.gbHorvRule.TabIndex = 76
        Me.gbHorvRule.TabStop = False
        '
        'btnBrowse
        '
        Me.btnBrowse.AccessibleDescription = ""
        Me.btnBrowse.AccessibleName = ""
        Me.btnBrowse.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnBrowse, "AR_Form_RevDrPay.htm#RevDrPay_btnBrowse")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnBrowse, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnBrowse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnBrowse.Location = New System.Drawing.Point(840, 518)
        Me.btnBrowse.Name = "btnBrowse"
        Me.CNetHelpProvider.SetShowHelp(Me.btnBrowse, True)
        Me.btnBrowse.Size = New System.Drawing.Size(85, 27)
        Me.btnBrowse.TabIndex = 6
        Me.btnBrowse.Text = "&View All"
        Me.btnBrowse.UseVisualStyleBackColor = False
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "AR.chm"
        '
        'RevDrPay
        '
        Me.C1SL.SetAutoResize(Me, True)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(970, 556)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.CmbTo)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.lblSchName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnDetail)
        Me.Controls.Add(Me.txtSchId)
        Me.Controls.Add(Me.btnReverse)
        Me.Controls.Add(Me.DbGDrPay)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.CNetHelpProvider.SetHelpKeyword(Me, "AR_Form_RevDrPay.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "RevDrPay"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reverse Payment to Driver / Owner"
        CType(Me.DbGDrPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents btnDetail As System.Windows.Forms.Button
    Friend WithEvents lblSchName As System.Windows.Forms.Label
    Friend WithEvents txtSchId As System.Windows.Forms.TextBox
    Friend WithEvents btnReverse As System.Windows.Forms.Button
    Friend WithEvents CmbTo As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents DbGDrPay As C1.Win.C1TrueDBGrid.C1TrueDBGrid
End Class
