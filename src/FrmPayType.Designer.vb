<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPayType
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPayType))
        Me.DbGPType = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.btnDel = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.DbGPType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DbGPType
        '
        Me.DbGPType.AllowUpdate = False
        Me.DbGPType.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DbGPType.Caption = "Payment Type List"
        Me.DbGPType.CaptionHeight = 17
        Me.DbGPType.Cursor = System.Windows.Forms.Cursors.Default
        Me.DbGPType.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.DbGPType, "AR_Form_FrmPayType.htm#FrmPayType_DbGPType")
        Me.CNetHelpProvider.SetHelpNavigator(Me.DbGPType, System.Windows.Forms.HelpNavigator.Topic)
        Me.DbGPType.Images.Add(CType(resources.GetObject("DbGPType.Images"), System.Drawing.Image))
        Me.DbGPType.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DbGPType.Location = New System.Drawing.Point(67, 21)
        Me.DbGPType.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.DbGPType.Name = "DbGPType"
        Me.DbGPType.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.DbGPType.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.DbGPType.PreviewInfo.ZoomFactor = 75.0R
        Me.DbGPType.PrintInfo.PageSettings = CType(resources.GetObject("DbGPType.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.DbGPType.PropBag = resources.GetString("DbGPType.PropBag")
        Me.DbGPType.RowHeight = 18
        Me.DbGPType.RowSubDividerColor = System.Drawing.Color.White
        Me.CNetHelpProvider.SetShowHelp(Me.DbGPType, True)
        Me.DbGPType.Size = New System.Drawing.Size(388, 367)
        Me.DbGPType.TabIndex = 0
        Me.DbGPType.Text = "Payment Type List"
        Me.DbGPType.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.Office2010Blue
        '
        'btnBrowse
        '
        Me.btnBrowse.AccessibleDescription = ""
        Me.btnBrowse.AccessibleName = ""
        Me.btnBrowse.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnBrowse, "AR_Form_FrmPayType.htm#FrmPayType_btnBrowse")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnBrowse, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnBrowse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnBrowse.Location = New System.Drawing.Point(404, 413)
        Me.btnBrowse.Name = "btnBrowse"
        Me.CNetHelpProvider.SetShowHelp(Me.btnBrowse, True)
        Me.btnBrowse.Size = New System.Drawing.Size(70, 27)
        Me.btnBrowse.TabIndex = 4
        Me.btnBrowse.Text = "&View All"
        Me.btnBrowse.UseVisualStyleBackColor = False
        '
        'BtnExit
        '
        Me.BtnExit.AccessibleDescription = ""
        Me.BtnExit.AccessibleName = ""
        Me.BtnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.BtnExit, "AR_Form_FrmPayType.htm#FrmPayType_BtnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.BtnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.BtnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnExit.Location = New System.Drawing.Point(276, 413)
        Me.BtnExit.Name = "BtnExit"
        Me.CNetHelpProvider.SetShowHelp(Me.BtnExit, True)
        Me.BtnExit.Size = New System.Drawing.Size(70, 27)
        Me.BtnExit.TabIndex = 3
        Me.BtnExit.Text = "E&xit"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'btnDel
        '
        Me.btnDel.AccessibleDescription = ""
        Me.btnDel.AccessibleName = ""
        Me.btnDel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnDel, "AR_Form_FrmPayType.htm#FrmPayType_btnDel")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnDel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnDel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDel.Location = New System.Drawing.Point(156, 413)
        Me.btnDel.Name = "btnDel"
        Me.CNetHelpProvider.SetShowHelp(Me.btnDel, True)
        Me.btnDel.Size = New System.Drawing.Size(70, 27)
        Me.btnDel.TabIndex = 2
        Me.btnDel.Text = "&Delete"
        Me.btnDel.UseVisualStyleBackColor = False
        '
        'btnAdd
        '
        Me.btnAdd.AccessibleDescription = ""
        Me.btnAdd.AccessibleName = ""
        Me.btnAdd.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnAdd, "AR_Form_FrmPayType.htm#FrmPayType_btnAdd")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnAdd, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnAdd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAdd.Location = New System.Drawing.Point(44, 413)
        Me.btnAdd.Name = "btnAdd"
        Me.CNetHelpProvider.SetShowHelp(Me.btnAdd, True)
        Me.btnAdd.Size = New System.Drawing.Size(70, 27)
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.Text = "&Add"
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.gbHorvRule, "AR_Form_FrmPayType.htm#FrmPayType_gbHorvRule")
        Me.CNetHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 397)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.CNetHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(532, 2)
        Me.gbHorvRule.TabIndex = 76
        Me.gbHorvRule.TabStop = False
        '
        'C1SL
        '
        Me.CNetHelpProvider.HelpNamespace = "AR.chm"
        Me.C1SL.SetAutoResize(Me, True)
        '
        'FrmPayType
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(531, 452)
        Me.Controls.Add(Me.DbGPType)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.btnDel)
        Me.Controls.Add(Me.btnAdd)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me, "AR_Form_FrmPayType.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "FrmPayType"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Payment Type Maintenance"
        CType(Me.DbGPType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
	Friend WithEvents btnBrowse As System.Windows.Forms.Button
	Friend WithEvents BtnExit As System.Windows.Forms.Button
	Friend WithEvents btnDel As System.Windows.Forms.Button
	Friend WithEvents btnAdd As System.Windows.Forms.Button
	Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
	Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
	Friend WithEvents DbGPType As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
#End Region
End Class
