<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmInvDoc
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

    Friend WithEvents lblInvoice As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDocDesc As System.Windows.Forms.TextBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents DbGDoc As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents btnView As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents SyraLioHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents OpenFileDlg As System.Windows.Forms.OpenFileDialog

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblInvoice = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDocDesc = New System.Windows.Forms.TextBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.DbGDoc = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.btnView = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.SyraLioHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.OpenFileDlg = New System.Windows.Forms.OpenFileDialog()
        CType(Me.DbGDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblInvoice
        '
        Me.lblInvoice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvoice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblInvoice, "AR_Form_FrmInvDoc.htm#FrmInvDoc_lblInvoice")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblInvoice, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblInvoice.Location = New System.Drawing.Point(12, 12)
        Me.lblInvoice.Name = "lblInvoice"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblInvoice, True)
        Me.lblInvoice.Size = New System.Drawing.Size(500, 20)
        Me.lblInvoice.TabIndex = 0
        Me.lblInvoice.Text = " "
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label1, "AR_Form_FrmInvDoc.htm#FrmInvDoc_Label1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(12, 42)
        Me.Label1.Name = "Label1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(100, 18)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Description:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDocDesc
        '
        Me.txtDocDesc.MaxLength = 100
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtDocDesc, "AR_Form_FrmInvDoc.htm#FrmInvDoc_txtDocDesc")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtDocDesc, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtDocDesc.Location = New System.Drawing.Point(115, 40)
        Me.txtDocDesc.Name = "txtDocDesc"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtDocDesc, True)
        Me.txtDocDesc.Size = New System.Drawing.Size(400, 22)
        Me.txtDocDesc.TabIndex = 2
        '
        'btnAdd
        '
        Me.btnAdd.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnAdd, "AR_Form_FrmInvDoc.htm#FrmInvDoc_btnAdd")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnAdd, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnAdd.Location = New System.Drawing.Point(530, 38)
        Me.btnAdd.Name = "btnAdd"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnAdd, True)
        Me.btnAdd.Size = New System.Drawing.Size(120, 27)
        Me.btnAdd.TabIndex = 3
        Me.btnAdd.Text = "&Add from File"
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'DbGDoc
        '
        Me.DbGDoc.AllowUpdate = False
        Me.DbGDoc.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DbGDoc.Caption = "Invoice Documents"
        Me.DbGDoc.CaptionHeight = 17
        Me.DbGDoc.ForeColor = System.Drawing.Color.Red
        Me.DbGDoc.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.DbGDoc.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.DbGDoc.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.DbGDoc.PreviewInfo.ZoomFactor = 75.0R
        Me.DbGDoc.RowHeight = 18
        Me.DbGDoc.RowSubDividerColor = System.Drawing.Color.White
        Me.DbGDoc.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.Office2010Blue
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.DbGDoc, "AR_Form_FrmInvDoc.htm#FrmInvDoc_DbGDoc")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.DbGDoc, System.Windows.Forms.HelpNavigator.Topic)
        Me.DbGDoc.Location = New System.Drawing.Point(8, 75)
        Me.DbGDoc.Name = "DbGDoc"
        Me.SyraLioHelpProvider.SetShowHelp(Me.DbGDoc, True)
        Me.DbGDoc.Size = New System.Drawing.Size(700, 330)
        Me.DbGDoc.TabIndex = 4
        Me.DbGDoc.Text = "Invoice Documents"
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.gbHorvRule, "AR_Form_FrmInvDoc.htm#FrmInvDoc_gbHorvRule")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 415)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.SyraLioHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(720, 2)
        Me.gbHorvRule.TabIndex = 5
        Me.gbHorvRule.TabStop = False
        '
        'btnView
        '
        Me.btnView.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnView.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnView, "AR_Form_FrmInvDoc.htm#FrmInvDoc_btnView")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnView, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnView.Location = New System.Drawing.Point(60, 425)
        Me.btnView.Name = "btnView"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnView, True)
        Me.btnView.Size = New System.Drawing.Size(110, 27)
        Me.btnView.TabIndex = 6
        Me.btnView.Text = "&View/Print"
        Me.btnView.UseVisualStyleBackColor = False
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnDelete, "AR_Form_FrmInvDoc.htm#FrmInvDoc_btnDelete")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnDelete, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnDelete.Location = New System.Drawing.Point(250, 425)
        Me.btnDelete.Name = "btnDelete"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnDelete, True)
        Me.btnDelete.Size = New System.Drawing.Size(110, 27)
        Me.btnDelete.TabIndex = 7
        Me.btnDelete.Text = "&Delete"
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnExit, "AR_Form_FrmInvDoc.htm#FrmInvDoc_btnExit")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnExit.Location = New System.Drawing.Point(440, 425)
        Me.btnExit.Name = "btnExit"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnExit, True)
        Me.btnExit.Size = New System.Drawing.Size(110, 27)
        Me.btnExit.TabIndex = 8
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'C1SLight
        '
        Me.C1SLight.SetAutoResize(Me, True)
        '
        'OpenFileDlg
        '
        Me.OpenFileDlg.Filter = "Image Files|*.bmp;*.jpg;*.jpeg;*.gif;*.png|All Files|*.*"
        Me.OpenFileDlg.Title = "Select Document Image File"
        '
        'SyraLioHelpProvider
        '
        Me.SyraLioHelpProvider.HelpNamespace = "AR.chm"
        '
        'FrmInvDoc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(716, 462)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnView)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.DbGDoc)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.txtDocDesc)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblInvoice)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me, "AR_Form_FrmInvDoc.htm")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmInvDoc"
        Me.SyraLioHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Invoice Documents"
        CType(Me.DbGDoc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
