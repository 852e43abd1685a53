Partial Class ViewPayDet
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents DbGDrAmt As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents SyraLioHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ViewPayDet))
        Me.DbGDrAmt = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.SyraLioHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.DbGDrAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DbGDrAmt
        '
        Me.DbGDrAmt.AllowColMove = False
        Me.DbGDrAmt.AllowUpdate = False
        Me.DbGDrAmt.AllowUpdateOnBlur = False
        Me.DbGDrAmt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DbGDrAmt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DbGDrAmt.Caption = "Driver Payment Detail"
        Me.DbGDrAmt.CaptionHeight = 17
        Me.DbGDrAmt.Cursor = System.Windows.Forms.Cursors.Default
        Me.DbGDrAmt.ForeColor = System.Drawing.Color.Red
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.DbGDrAmt, "AR_Form_ViewPayDet.htm#ViewPayDet_DbGDrAmt")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.DbGDrAmt, System.Windows.Forms.HelpNavigator.Topic)
        Me.DbGDrAmt.Images.Add(CType(resources.GetObject("DbGDrAmt.Images"), System.Drawing.Image))
        Me.DbGDrAmt.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DbGDrAmt.Location = New System.Drawing.Point(12, 12)
        Me.DbGDrAmt.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.DbGDrAmt.Name = "DbGDrAmt"
        Me.DbGDrAmt.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.DbGDrAmt.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.DbGDrAmt.PreviewInfo.ZoomFactor = 75.0R
        Me.DbGDrAmt.PrintInfo.PageSettings = CType(resources.GetObject("DbGDrAmt.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.DbGDrAmt.PropBag = resources.GetString("DbGDrAmt.PropBag")
        Me.DbGDrAmt.RowHeight = 18
        Me.DbGDrAmt.RowSubDividerColor = System.Drawing.Color.White
        Me.SyraLioHelpProvider.SetShowHelp(Me.DbGDrAmt, True)
        Me.DbGDrAmt.Size = New System.Drawing.Size(958, 524)
        Me.DbGDrAmt.TabIndex = 0
        Me.DbGDrAmt.Text = "Driver Payment Detail"
        Me.DbGDrAmt.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.Office2010Blue
        '
        'BtnExit
        '
        Me.BtnExit.AccessibleDescription = ""
        Me.BtnExit.AccessibleName = ""
        Me.BtnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.BtnExit, "AR_Form_ViewPayDet.htm#ViewPayDet_BtnExit")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.BtnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.BtnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnExit.Location = New System.Drawing.Point(434, 553)
        Me.BtnExit.Name = "BtnExit"
        Me.SyraLioHelpProvider.SetShowHelp(Me.BtnExit, True)
        Me.BtnExit.Size = New System.Drawing.Size(90, 27)
        Me.BtnExit.TabIndex = 1
        Me.BtnExit.Text = "E&xit"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.gbHorvRule, "AR_Form_ViewPayDet.htm#ViewPayDet_gbHorvRule")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 545)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.SyraLioHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(980, 2)
        Me.gbHorvRule.TabIndex = 76
        Me.gbHorvRule.TabStop = False
        '
        'SyraLioHelpProvider
        '
        Me.SyraLioHelpProvider.HelpNamespace = "AR.chm"
        '
        'C1SL
        '
        Me.C1SL.SetAutoResize(Me, True)
        '
        'ViewPayDet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(978, 592)
        Me.Controls.Add(Me.DbGDrAmt)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.SyraLioHelpProvider.SetHelpKeyword(Me, "AR_Form_ViewPayDet.htm")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "ViewPayDet"
        Me.SyraLioHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "View Driver / Owner Payment Detail"
        CType(Me.DbGDrAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
