<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewHdet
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
    Friend WithEvents lblJobNo As System.Windows.Forms.Label
    Friend WithEvents DbGHDet As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents btnEditDet As System.Windows.Forms.Button
    Friend WithEvents btnEditHead As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblJobNo = New System.Windows.Forms.Label()
        Me.DbGHDet = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.btnEditDet = New System.Windows.Forms.Button()
        Me.btnEditHead = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        CType(Me.DbGHDet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblJobNo
        '
        Me.lblJobNo.Location = New System.Drawing.Point(10, 10)
        Me.lblJobNo.Name = "lblJobNo"
        Me.lblJobNo.Size = New System.Drawing.Size(600, 20)
        Me.lblJobNo.TabIndex = 0
        Me.lblJobNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblJobNo.Text = ""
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
        Me.CNetHelpProvider.SetHelpKeyword(Me.DbGHDet, "AR_Form_ViewHdet.htm#ViewHdet_DbGHDet")
        Me.CNetHelpProvider.SetHelpNavigator(Me.DbGHDet, System.Windows.Forms.HelpNavigator.Topic)
        Me.DbGHDet.Location = New System.Drawing.Point(10, 36)
        Me.DbGHDet.Name = "DbGHDet"
        Me.CNetHelpProvider.SetShowHelp(Me.DbGHDet, True)
        Me.DbGHDet.Size = New System.Drawing.Size(900, 380)
        Me.DbGHDet.TabIndex = 1
        Me.DbGHDet.Text = "Hourly Pay Detail"
        '
        'btnEditDet
        '
        Me.btnEditDet.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnEditDet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnEditDet, "AR_Form_ViewHdet.htm#ViewHdet_btnEditDet")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnEditDet, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnEditDet.Location = New System.Drawing.Point(150, 426)
        Me.btnEditDet.Name = "btnEditDet"
        Me.CNetHelpProvider.SetShowHelp(Me.btnEditDet, True)
        Me.btnEditDet.Size = New System.Drawing.Size(150, 27)
        Me.btnEditDet.TabIndex = 2
        Me.btnEditDet.Text = "Edit &Detail"
        Me.btnEditDet.UseVisualStyleBackColor = False
        '
        'btnEditHead
        '
        Me.btnEditHead.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnEditHead.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnEditHead, "AR_Form_ViewHdet.htm#ViewHdet_btnEditHead")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnEditHead, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnEditHead.Location = New System.Drawing.Point(385, 426)
        Me.btnEditHead.Name = "btnEditHead"
        Me.CNetHelpProvider.SetShowHelp(Me.btnEditHead, True)
        Me.btnEditHead.Size = New System.Drawing.Size(150, 27)
        Me.btnEditHead.TabIndex = 3
        Me.btnEditHead.Text = "Edit &Hourly Pay"
        Me.btnEditHead.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnExit, "AR_Form_ViewHdet.htm#ViewHdet_btnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnExit.Location = New System.Drawing.Point(620, 426)
        Me.btnExit.Name = "btnExit"
        Me.CNetHelpProvider.SetShowHelp(Me.btnExit, True)
        Me.btnExit.Size = New System.Drawing.Size(150, 27)
        Me.btnExit.TabIndex = 4
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "AR.chm"
        '
        'ViewHdet
        '
        Me.C1SL.SetAutoResize(Me, True)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(920, 464)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnEditHead)
        Me.Controls.Add(Me.btnEditDet)
        Me.Controls.Add(Me.DbGHDet)
        Me.Controls.Add(Me.lblJobNo)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.CNetHelpProvider.SetHelpKeyword(Me, "AR_Form_ViewHdet.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ViewHdet"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Hourly Pay Detail"
        CType(Me.DbGHDet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
