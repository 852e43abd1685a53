<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmOtherEq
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents txtSchSixId As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnMaint As System.Windows.Forms.Button
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents txtSchVIN As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents txtSchId As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents DbGOEq As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmOtherEq))
        Me.txtSchSixId = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnMaint = New System.Windows.Forms.Button()
        Me.DbGOEq = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.txtSchVIN = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.btnDel = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.txtSchId = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.SyraLioHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.DbGOEq, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtSchSixId
        '
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtSchSixId, "AR_Form_FrmOtherEq.htm#FrmOtherEq_txtSchSixId")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtSchSixId, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSchSixId.Location = New System.Drawing.Point(820, 26)
        Me.txtSchSixId.MaxLength = 6
        Me.txtSchSixId.Name = "txtSchSixId"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtSchSixId, True)
        Me.txtSchSixId.Size = New System.Drawing.Size(111, 20)
        Me.txtSchSixId.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label3, "AR_Form_FrmOtherEq.htm#FrmOtherEq_Label3")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(676, 26)
        Me.Label3.Name = "Label3"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(140, 18)
        Me.Label3.TabIndex = 79
        Me.Label3.Text = "Last 6 Digits of VIN:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnMaint
        '
        Me.btnMaint.AccessibleDescription = ""
        Me.btnMaint.AccessibleName = ""
        Me.btnMaint.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnMaint, "AR_Form_FrmOtherEq.htm#FrmOtherEq_btnMaint")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnMaint, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnMaint.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnMaint.Location = New System.Drawing.Point(520, 494)
        Me.btnMaint.Name = "btnMaint"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnMaint, True)
        Me.btnMaint.Size = New System.Drawing.Size(90, 28)
        Me.btnMaint.TabIndex = 7
        Me.btnMaint.Text = "&Maintenance"
        Me.btnMaint.UseVisualStyleBackColor = False
        '
        'DbGOEq
        '
        Me.DbGOEq.AllowUpdate = False
        Me.DbGOEq.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DbGOEq.Caption = "Other Equipment List"
        Me.DbGOEq.CaptionHeight = 17
        Me.DbGOEq.Cursor = System.Windows.Forms.Cursors.Default
        Me.DbGOEq.ForeColor = System.Drawing.Color.Red
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.DbGOEq, "AR_Form_FrmOtherEq.htm#FrmOtherEq_DbGOEq")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.DbGOEq, System.Windows.Forms.HelpNavigator.Topic)
        Me.DbGOEq.Images.Add(CType(resources.GetObject("DbGOEq.Images"), System.Drawing.Image))
        Me.DbGOEq.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DbGOEq.Location = New System.Drawing.Point(7, 65)
        Me.DbGOEq.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.DbGOEq.Name = "DbGOEq"
        Me.DbGOEq.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.DbGOEq.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.DbGOEq.PreviewInfo.ZoomFactor = 75.0R
        Me.DbGOEq.PrintInfo.PageSettings = CType(resources.GetObject("DbGOEq.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.DbGOEq.PropBag = resources.GetString("DbGOEq.PropBag")
        Me.DbGOEq.RowHeight = 18
        Me.DbGOEq.RowSubDividerColor = System.Drawing.Color.White
        Me.SyraLioHelpProvider.SetShowHelp(Me.DbGOEq, True)
        Me.DbGOEq.Size = New System.Drawing.Size(924, 411)
        Me.DbGOEq.TabIndex = 3
        Me.DbGOEq.Text = "Other Equipment List"
        Me.DbGOEq.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.Office2010Blue
        '
        'btnBrowse
        '
        Me.btnBrowse.AccessibleDescription = ""
        Me.btnBrowse.AccessibleName = ""
        Me.btnBrowse.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnBrowse, "AR_Form_FrmOtherEq.htm#FrmOtherEq_btnBrowse")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnBrowse, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnBrowse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnBrowse.Location = New System.Drawing.Point(820, 494)
        Me.btnBrowse.Name = "btnBrowse"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnBrowse, True)
        Me.btnBrowse.Size = New System.Drawing.Size(90, 28)
        Me.btnBrowse.TabIndex = 9
        Me.btnBrowse.Text = "&View All"
        Me.btnBrowse.UseVisualStyleBackColor = False
        '
        'txtSchVIN
        '
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtSchVIN, "AR_Form_FrmOtherEq.htm#FrmOtherEq_txtSchVIN")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtSchVIN, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSchVIN.Location = New System.Drawing.Point(440, 26)
        Me.txtSchVIN.MaxLength = 20
        Me.txtSchVIN.Name = "txtSchVIN"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtSchVIN, True)
        Me.txtSchVIN.Size = New System.Drawing.Size(205, 20)
        Me.txtSchVIN.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label2, "AR_Form_FrmOtherEq.htm#FrmOtherEq_Label2")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(331, 26)
        Me.Label2.Name = "Label2"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(105, 18)
        Me.Label2.TabIndex = 78
        Me.Label2.Text = "Search By VIN:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnExit
        '
        Me.BtnExit.AccessibleDescription = ""
        Me.BtnExit.AccessibleName = ""
        Me.BtnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.BtnExit, "AR_Form_FrmOtherEq.htm#FrmOtherEq_BtnExit")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.BtnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.BtnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnExit.Location = New System.Drawing.Point(676, 494)
        Me.BtnExit.Name = "BtnExit"
        Me.SyraLioHelpProvider.SetShowHelp(Me.BtnExit, True)
        Me.BtnExit.Size = New System.Drawing.Size(90, 28)
        Me.BtnExit.TabIndex = 8
        Me.BtnExit.Text = "E&xit"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'btnDel
        '
        Me.btnDel.AccessibleDescription = ""
        Me.btnDel.AccessibleName = ""
        Me.btnDel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnDel, "AR_Form_FrmOtherEq.htm#FrmOtherEq_btnDel")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnDel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnDel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDel.Location = New System.Drawing.Point(364, 494)
        Me.btnDel.Name = "btnDel"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnDel, True)
        Me.btnDel.Size = New System.Drawing.Size(90, 28)
        Me.btnDel.TabIndex = 6
        Me.btnDel.Text = "&Delete"
        Me.btnDel.UseVisualStyleBackColor = False
        '
        'btnEdit
        '
        Me.btnEdit.AccessibleDescription = ""
        Me.btnEdit.AccessibleName = ""
        Me.btnEdit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnEdit, "AR_Form_FrmOtherEq.htm#FrmOtherEq_btnEdit")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnEdit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnEdit.Location = New System.Drawing.Point(36, 494)
        Me.btnEdit.Name = "btnEdit"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnEdit, True)
        Me.btnEdit.Size = New System.Drawing.Size(90, 28)
        Me.btnEdit.TabIndex = 4
        Me.btnEdit.Text = "&Edit"
        Me.btnEdit.UseVisualStyleBackColor = False
        '
        'btnAdd
        '
        Me.btnAdd.AccessibleDescription = ""
        Me.btnAdd.AccessibleName = ""
        Me.btnAdd.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnAdd, "AR_Form_FrmOtherEq.htm#FrmOtherEq_btnAdd")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnAdd, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnAdd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAdd.Location = New System.Drawing.Point(200, 494)
        Me.btnAdd.Name = "btnAdd"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnAdd, True)
        Me.btnAdd.Size = New System.Drawing.Size(90, 28)
        Me.btnAdd.TabIndex = 5
        Me.btnAdd.Text = "&Add"
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'txtSchId
        '
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtSchId, "AR_Form_FrmOtherEq.htm#FrmOtherEq_txtSchId")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtSchId, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSchId.Location = New System.Drawing.Point(152, 26)
        Me.txtSchId.MaxLength = 20
        Me.txtSchId.Name = "txtSchId"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtSchId, True)
        Me.txtSchId.Size = New System.Drawing.Size(155, 20)
        Me.txtSchId.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label1, "AR_Form_FrmOtherEq.htm#FrmOtherEq_Label1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(19, 26)
        Me.Label1.Name = "Label1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(129, 18)
        Me.Label1.TabIndex = 77
        Me.Label1.Text = "Search by Unit #:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.gbHorvRule, "AR_Form_FrmOtherEq.htm#FrmOtherEq_gbHorvRule")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 484)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.SyraLioHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(955, 2)
        Me.gbHorvRule.TabIndex = 76
        Me.gbHorvRule.TabStop = False
        '
        'SyraLioHelpProvider
        '
        Me.SyraLioHelpProvider.HelpNamespace = "AR.chm"
        '
        'FrmOtherEq
        '
        Me.C1SL.SetAutoResize(Me, True)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(952, 535)
        Me.Controls.Add(Me.txtSchSixId)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.DbGOEq)
        Me.Controls.Add(Me.btnMaint)
        Me.Controls.Add(Me.txtSchVIN)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.txtSchId)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnDel)
        Me.Controls.Add(Me.BtnExit)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me, "AR_Form_FrmOtherEq.htm")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmOtherEq"
        Me.SyraLioHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Other Equipment Maintenance"
        CType(Me.DbGOEq, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
