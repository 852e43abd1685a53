<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmHourly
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents RbOpen As System.Windows.Forms.RadioButton
    Friend WithEvents RbClosed As System.Windows.Forms.RadioButton
    Friend WithEvents DbGHourly As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents DbGHDet As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnEditDet As System.Windows.Forms.Button
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.RbOpen = New System.Windows.Forms.RadioButton()
        Me.RbClosed = New System.Windows.Forms.RadioButton()
        Me.DbGHourly = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.DbGHDet = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnEditDet = New System.Windows.Forms.Button()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        CType(Me.DbGHourly, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DbGHDet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RbOpen
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.RbOpen, "AR_Form_FrmHourly.htm#FrmHourly_RbOpen")
        Me.CNetHelpProvider.SetHelpNavigator(Me.RbOpen, System.Windows.Forms.HelpNavigator.Topic)
        Me.RbOpen.Location = New System.Drawing.Point(10, 10)
        Me.RbOpen.Name = "RbOpen"
        Me.CNetHelpProvider.SetShowHelp(Me.RbOpen, True)
        Me.RbOpen.Size = New System.Drawing.Size(160, 20)
        Me.RbOpen.TabIndex = 0
        Me.RbOpen.Text = "Open Hourly Pay"
        '
        'RbClosed
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.RbClosed, "AR_Form_FrmHourly.htm#FrmHourly_RbClosed")
        Me.CNetHelpProvider.SetHelpNavigator(Me.RbClosed, System.Windows.Forms.HelpNavigator.Topic)
        Me.RbClosed.Location = New System.Drawing.Point(180, 10)
        Me.RbClosed.Name = "RbClosed"
        Me.CNetHelpProvider.SetShowHelp(Me.RbClosed, True)
        Me.RbClosed.Size = New System.Drawing.Size(180, 20)
        Me.RbClosed.TabIndex = 1
        Me.RbClosed.Text = "Closed Hourly Pay"
        '
        'DbGHourly
        '
        Me.DbGHourly.AllowUpdate = False
        Me.DbGHourly.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DbGHourly.Caption = "Hourly Pay"
        Me.DbGHourly.CaptionHeight = 17
        Me.DbGHourly.ForeColor = System.Drawing.Color.Red
        Me.DbGHourly.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.DbGHourly.RowHeight = 18
        Me.DbGHourly.RowSubDividerColor = System.Drawing.Color.White
        Me.DbGHourly.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.Office2010Blue
        Me.CNetHelpProvider.SetHelpKeyword(Me.DbGHourly, "AR_Form_FrmHourly.htm#FrmHourly_DbGHourly")
        Me.CNetHelpProvider.SetHelpNavigator(Me.DbGHourly, System.Windows.Forms.HelpNavigator.Topic)
        Me.DbGHourly.Location = New System.Drawing.Point(10, 36)
        Me.DbGHourly.Name = "DbGHourly"
        Me.CNetHelpProvider.SetShowHelp(Me.DbGHourly, True)
        Me.DbGHourly.Size = New System.Drawing.Size(980, 280)
        Me.DbGHourly.TabIndex = 2
        Me.DbGHourly.Text = "Hourly Pay"
        '
        'DbGHDet
        '
        Me.DbGHDet.AllowUpdate = False
        Me.DbGHDet.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DbGHDet.Caption = "Hourly Pay Detail"
        Me.DbGHDet.CaptionHeight = 17
        Me.DbGHDet.ForeColor = System.Drawing.Color.Red
        Me.DbGHDet.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.DbGHDet.RowHeight = 18
        Me.DbGHDet.RowSubDividerColor = System.Drawing.Color.White
        Me.DbGHDet.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.Office2010Blue
        Me.CNetHelpProvider.SetHelpKeyword(Me.DbGHDet, "AR_Form_FrmHourly.htm#FrmHourly_DbGHDet")
        Me.CNetHelpProvider.SetHelpNavigator(Me.DbGHDet, System.Windows.Forms.HelpNavigator.Topic)
        Me.DbGHDet.Location = New System.Drawing.Point(10, 324)
        Me.DbGHDet.Name = "DbGHDet"
        Me.CNetHelpProvider.SetShowHelp(Me.DbGHDet, True)
        Me.DbGHDet.Size = New System.Drawing.Size(980, 200)
        Me.DbGHDet.TabIndex = 3
        Me.DbGHDet.Text = "Hourly Pay Detail"
        '
        'btnAdd
        '
        Me.btnAdd.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnAdd, "AR_Form_FrmHourly.htm#FrmHourly_btnAdd")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnAdd, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnAdd.Location = New System.Drawing.Point(60, 534)
        Me.btnAdd.Name = "btnAdd"
        Me.CNetHelpProvider.SetShowHelp(Me.btnAdd, True)
        Me.btnAdd.Size = New System.Drawing.Size(130, 27)
        Me.btnAdd.TabIndex = 4
        Me.btnAdd.Text = "&Add"
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'btnEdit
        '
        Me.btnEdit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnEdit, "AR_Form_FrmHourly.htm#FrmHourly_btnEdit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnEdit.Location = New System.Drawing.Point(240, 534)
        Me.btnEdit.Name = "btnEdit"
        Me.CNetHelpProvider.SetShowHelp(Me.btnEdit, True)
        Me.btnEdit.Size = New System.Drawing.Size(130, 27)
        Me.btnEdit.TabIndex = 5
        Me.btnEdit.Text = "&Edit"
        Me.btnEdit.UseVisualStyleBackColor = False
        '
        'btnEditDet
        '
        Me.btnEditDet.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnEditDet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnEditDet, "AR_Form_FrmHourly.htm#FrmHourly_btnEditDet")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnEditDet, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnEditDet.Location = New System.Drawing.Point(420, 534)
        Me.btnEditDet.Name = "btnEditDet"
        Me.CNetHelpProvider.SetShowHelp(Me.btnEditDet, True)
        Me.btnEditDet.Size = New System.Drawing.Size(150, 27)
        Me.btnEditDet.TabIndex = 6
        Me.btnEditDet.Text = "Edit &Detail"
        Me.btnEditDet.UseVisualStyleBackColor = False
        '
        'btnRefresh
        '
        Me.btnRefresh.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnRefresh, "AR_Form_FrmHourly.htm#FrmHourly_btnRefresh")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnRefresh, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnRefresh.Location = New System.Drawing.Point(620, 534)
        Me.btnRefresh.Name = "btnRefresh"
        Me.CNetHelpProvider.SetShowHelp(Me.btnRefresh, True)
        Me.btnRefresh.Size = New System.Drawing.Size(130, 27)
        Me.btnRefresh.TabIndex = 7
        Me.btnRefresh.Text = "&Refresh"
        Me.btnRefresh.UseVisualStyleBackColor = False
        '
        'BtnExit
        '
        Me.BtnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.BtnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.BtnExit, "AR_Form_FrmHourly.htm#FrmHourly_BtnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.BtnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.BtnExit.Location = New System.Drawing.Point(800, 534)
        Me.BtnExit.Name = "BtnExit"
        Me.CNetHelpProvider.SetShowHelp(Me.BtnExit, True)
        Me.BtnExit.Size = New System.Drawing.Size(130, 27)
        Me.BtnExit.TabIndex = 8
        Me.BtnExit.Text = "E&xit"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "AR.chm"
        '
        'FrmHourly
        '
        Me.C1SL.SetAutoResize(Me, True)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(1000, 572)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.btnEditDet)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.DbGHDet)
        Me.Controls.Add(Me.DbGHourly)
        Me.Controls.Add(Me.RbClosed)
        Me.Controls.Add(Me.RbOpen)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.CNetHelpProvider.SetHelpKeyword(Me, "AR_Form_FrmHourly.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmHourly"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Hourly Pay"
        CType(Me.DbGHDet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DbGHourly, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
