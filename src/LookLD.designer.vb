<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LookLD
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LookLD))
        Me.DbGLD = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.DbGLD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DbGLD
        '
        Me.DbGLD.AllowUpdate = False
        Me.DbGLD.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DbGLD.Caption = "Load/Drop Address List"
        Me.DbGLD.CaptionHeight = 17
        Me.DbGLD.Cursor = System.Windows.Forms.Cursors.Default
        Me.DbGLD.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.DbGLD, "AR_Form_LookLD.htm#LookLD_DbGLD")
        Me.CNetHelpProvider.SetHelpNavigator(Me.DbGLD, System.Windows.Forms.HelpNavigator.Topic)
        Me.DbGLD.Images.Add(CType(resources.GetObject("DbGLD.Images"), System.Drawing.Image))
        Me.DbGLD.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DbGLD.Location = New System.Drawing.Point(3, 12)
        Me.DbGLD.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.DbGLD.Name = "DbGLD"
        Me.DbGLD.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.DbGLD.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.DbGLD.PreviewInfo.ZoomFactor = 75.0R
        Me.DbGLD.PrintInfo.PageSettings = CType(resources.GetObject("DbGLD.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.DbGLD.PropBag = resources.GetString("DbGLD.PropBag")
        Me.DbGLD.RowHeight = 18
        Me.DbGLD.RowSubDividerColor = System.Drawing.Color.White
        Me.CNetHelpProvider.SetShowHelp(Me.DbGLD, True)
        Me.DbGLD.Size = New System.Drawing.Size(1027, 456)
        Me.DbGLD.TabIndex = 0
        Me.DbGLD.Text = "Load/Drop Address List"
        Me.DbGLD.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.Office2010Blue
        '
        'btnSelect
        '
        Me.btnSelect.AccessibleDescription = ""
        Me.btnSelect.AccessibleName = ""
        Me.btnSelect.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnSelect, "AR_Form_LookLD.htm#LookLD_btnSelect")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnSelect, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnSelect.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSelect.Location = New System.Drawing.Point(282, 484)
        Me.btnSelect.Name = "btnSelect"
        Me.CNetHelpProvider.SetShowHelp(Me.btnSelect, True)
        Me.btnSelect.Size = New System.Drawing.Size(90, 28)
        Me.btnSelect.TabIndex = 1
        Me.btnSelect.Text = "&Select"
        Me.btnSelect.UseVisualStyleBackColor = False
        '
        'BtnExit
        '
        Me.BtnExit.AccessibleDescription = ""
        Me.BtnExit.AccessibleName = ""
        Me.BtnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.BtnExit, "AR_Form_LookLD.htm#LookLD_BtnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.BtnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.BtnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnExit.Location = New System.Drawing.Point(472, 484)
        Me.BtnExit.Name = "BtnExit"
        Me.CNetHelpProvider.SetShowHelp(Me.BtnExit, True)
        Me.BtnExit.Size = New System.Drawing.Size(90, 28)
        Me.BtnExit.TabIndex = 2
        Me.BtnExit.Text = "E&xit"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'btnBrowse
        '
        Me.btnBrowse.AccessibleDescription = ""
        Me.btnBrowse.AccessibleName = ""
        Me.btnBrowse.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnBrowse, "AR_Form_LookLD.htm#LookLD_btnBrowse")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnBrowse, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnBrowse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnBrowse.Location = New System.Drawing.Point(804, 484)
        Me.btnBrowse.Name = "btnBrowse"
        Me.CNetHelpProvider.SetShowHelp(Me.btnBrowse, True)
        Me.btnBrowse.Size = New System.Drawing.Size(90, 28)
        Me.btnBrowse.TabIndex = 3
        Me.btnBrowse.Text = "&View All"
        Me.btnBrowse.UseVisualStyleBackColor = False
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.gbHorvRule, "AR_Form_LookLD.htm#LookLD_gbHorvRule")
        Me.CNetHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 478)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.CNetHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(1041, 2)
        Me.gbHorvRule.TabIndex = 82
        Me.gbHorvRule.TabStop = False
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "AR.chm"
        '
        'C1SL
        '
        Me.C1SL.SetAutoResize(Me, True)
        '
        'LookLD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(1035, 524)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.DbGLD)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me, "AR_Form_LookLD.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LookLD"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Search / Browse Load/Drop Address List"
        CType(Me.DbGLD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DbGLD As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider

End Class
