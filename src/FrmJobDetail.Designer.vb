<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmJobDetail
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
    Friend WithEvents DbGDrAmt As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnView As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblJobNo = New System.Windows.Forms.Label()
        Me.DbGDrAmt = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnView = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        CType(Me.DbGDrAmt, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'DbGDrAmt
        '
        Me.DbGDrAmt.AllowUpdate = False
        Me.DbGDrAmt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DbGDrAmt.Caption = "Job Moves / Pay Detail"
        Me.DbGDrAmt.CaptionHeight = 17
        Me.DbGDrAmt.ForeColor = System.Drawing.Color.Red
        Me.DbGDrAmt.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.DbGDrAmt.RowHeight = 18
        Me.DbGDrAmt.RowSubDividerColor = System.Drawing.Color.White
        Me.DbGDrAmt.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.Office2010Blue
        Me.CNetHelpProvider.SetHelpKeyword(Me.DbGDrAmt, "AR_Form_FrmJobDetail.htm#FrmJobDetail_DbGDrAmt")
        Me.CNetHelpProvider.SetHelpNavigator(Me.DbGDrAmt, System.Windows.Forms.HelpNavigator.Topic)
        Me.DbGDrAmt.Location = New System.Drawing.Point(10, 36)
        Me.DbGDrAmt.Name = "DbGDrAmt"
        Me.CNetHelpProvider.SetShowHelp(Me.DbGDrAmt, True)
        Me.DbGDrAmt.Size = New System.Drawing.Size(900, 380)
        Me.DbGDrAmt.TabIndex = 1
        Me.DbGDrAmt.Text = "Job Moves / Pay Detail"
        '
        'btnAdd
        '
        Me.btnAdd.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnAdd, "AR_Form_FrmJobDetail.htm#FrmJobDetail_btnAdd")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnAdd, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnAdd.Location = New System.Drawing.Point(100, 426)
        Me.btnAdd.Name = "btnAdd"
        Me.CNetHelpProvider.SetShowHelp(Me.btnAdd, True)
        Me.btnAdd.Size = New System.Drawing.Size(130, 27)
        Me.btnAdd.TabIndex = 2
        Me.btnAdd.Text = "&Add Move"
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'btnEdit
        '
        Me.btnEdit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnEdit, "AR_Form_FrmJobDetail.htm#FrmJobDetail_btnEdit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnEdit.Location = New System.Drawing.Point(290, 426)
        Me.btnEdit.Name = "btnEdit"
        Me.CNetHelpProvider.SetShowHelp(Me.btnEdit, True)
        Me.btnEdit.Size = New System.Drawing.Size(130, 27)
        Me.btnEdit.TabIndex = 3
        Me.btnEdit.Text = "&Edit Move"
        Me.btnEdit.UseVisualStyleBackColor = False
        '
        'btnView
        '
        Me.btnView.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnView.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnView, "AR_Form_FrmJobDetail.htm#FrmJobDetail_btnView")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnView, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnView.Location = New System.Drawing.Point(480, 426)
        Me.btnView.Name = "btnView"
        Me.CNetHelpProvider.SetShowHelp(Me.btnView, True)
        Me.btnView.Size = New System.Drawing.Size(130, 27)
        Me.btnView.TabIndex = 4
        Me.btnView.Text = "&View Move"
        Me.btnView.UseVisualStyleBackColor = False
        '
        'BtnExit
        '
        Me.BtnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.BtnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.BtnExit, "AR_Form_FrmJobDetail.htm#FrmJobDetail_BtnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.BtnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.BtnExit.Location = New System.Drawing.Point(670, 426)
        Me.BtnExit.Name = "BtnExit"
        Me.CNetHelpProvider.SetShowHelp(Me.BtnExit, True)
        Me.BtnExit.Size = New System.Drawing.Size(130, 27)
        Me.BtnExit.TabIndex = 5
        Me.BtnExit.Text = "E&xit"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "AR.chm"
        '
        'FrmJobDetail
        '
        Me.C1SL.SetAutoResize(Me, True)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(920, 464)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.btnView)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.DbGDrAmt)
        Me.Controls.Add(Me.lblJobNo)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.CNetHelpProvider.SetHelpKeyword(Me, "AR_Form_FrmJobDetail.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmJobDetail"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Job Detail"
        CType(Me.DbGDrAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
