<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDet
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
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents DbGDet As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnAddHour As System.Windows.Forms.Button
    Friend WithEvents btnAddBook As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents SyraLioHelpProvider As System.Windows.Forms.HelpProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblInvoice = New System.Windows.Forms.Label()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.DbGDet = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnAddHour = New System.Windows.Forms.Button()
        Me.btnAddBook = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.SyraLioHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.DbGDet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblInvoice
        '
        Me.lblInvoice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvoice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblInvoice, "AR_Form_FrmDet.htm#FrmDet_lblInvoice")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblInvoice, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblInvoice.Location = New System.Drawing.Point(12, 12)
        Me.lblInvoice.Name = "lblInvoice"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblInvoice, True)
        Me.lblInvoice.Size = New System.Drawing.Size(600, 20)
        Me.lblInvoice.TabIndex = 0
        Me.lblInvoice.Text = " "
        '
        'lblTotal
        '
        Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblTotal, "AR_Form_FrmDet.htm#FrmDet_lblTotal")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblTotal, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblTotal.Location = New System.Drawing.Point(620, 12)
        Me.lblTotal.Name = "lblTotal"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblTotal, True)
        Me.lblTotal.Size = New System.Drawing.Size(300, 20)
        Me.lblTotal.TabIndex = 1
        Me.lblTotal.Text = " "
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.DbGDet, "AR_Form_FrmDet.htm#FrmDet_DbGDet")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.DbGDet, System.Windows.Forms.HelpNavigator.Topic)
        Me.DbGDet.Location = New System.Drawing.Point(8, 40)
        Me.DbGDet.Name = "DbGDet"
        Me.SyraLioHelpProvider.SetShowHelp(Me.DbGDet, True)
        Me.DbGDet.Size = New System.Drawing.Size(916, 455)
        Me.DbGDet.TabIndex = 2
        Me.DbGDet.Text = "Invoice Detail Lines"
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.gbHorvRule, "AR_Form_FrmDet.htm#FrmDet_gbHorvRule")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 505)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.SyraLioHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(941, 2)
        Me.gbHorvRule.TabIndex = 3
        Me.gbHorvRule.TabStop = False
        '
        'btnAdd
        '
        Me.btnAdd.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnAdd, "AR_Form_FrmDet.htm#FrmDet_btnAdd")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnAdd, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnAdd.Location = New System.Drawing.Point(20, 515)
        Me.btnAdd.Name = "btnAdd"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnAdd, True)
        Me.btnAdd.Size = New System.Drawing.Size(120, 27)
        Me.btnAdd.TabIndex = 4
        Me.btnAdd.Text = "Add by &Move"
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'btnAddHour
        '
        Me.btnAddHour.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnAddHour.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnAddHour, "AR_Form_FrmDet.htm#FrmDet_btnAddHour")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnAddHour, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnAddHour.Location = New System.Drawing.Point(150, 515)
        Me.btnAddHour.Name = "btnAddHour"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnAddHour, True)
        Me.btnAddHour.Size = New System.Drawing.Size(120, 27)
        Me.btnAddHour.TabIndex = 5
        Me.btnAddHour.Text = "Add by &Hour"
        Me.btnAddHour.UseVisualStyleBackColor = False
        '
        'btnAddBook
        '
        Me.btnAddBook.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnAddBook.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnAddBook, "AR_Form_FrmDet.htm#FrmDet_btnAddBook")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnAddBook, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnAddBook.Location = New System.Drawing.Point(280, 515)
        Me.btnAddBook.Name = "btnAddBook"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnAddBook, True)
        Me.btnAddBook.Size = New System.Drawing.Size(120, 27)
        Me.btnAddBook.TabIndex = 6
        Me.btnAddBook.Text = "Add by &Booking"
        Me.btnAddBook.UseVisualStyleBackColor = False
        '
        'btnEdit
        '
        Me.btnEdit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnEdit, "AR_Form_FrmDet.htm#FrmDet_btnEdit")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnEdit.Location = New System.Drawing.Point(410, 515)
        Me.btnEdit.Name = "btnEdit"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnEdit, True)
        Me.btnEdit.Size = New System.Drawing.Size(120, 27)
        Me.btnEdit.TabIndex = 7
        Me.btnEdit.Text = "&Edit Line"
        Me.btnEdit.UseVisualStyleBackColor = False
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnDelete, "AR_Form_FrmDet.htm#FrmDet_btnDelete")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnDelete, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnDelete.Location = New System.Drawing.Point(540, 515)
        Me.btnDelete.Name = "btnDelete"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnDelete, True)
        Me.btnDelete.Size = New System.Drawing.Size(120, 27)
        Me.btnDelete.TabIndex = 8
        Me.btnDelete.Text = "&Delete Line"
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnExit, "AR_Form_FrmDet.htm#FrmDet_btnExit")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnExit.Location = New System.Drawing.Point(800, 515)
        Me.btnExit.Name = "btnExit"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnExit, True)
        Me.btnExit.Size = New System.Drawing.Size(100, 27)
        Me.btnExit.TabIndex = 9
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'C1SLight
        '
        Me.C1SLight.SetAutoResize(Me, True)
        '
        'SyraLioHelpProvider
        '
        Me.SyraLioHelpProvider.HelpNamespace = "AR.chm"
        '
        'FrmDet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(936, 553)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnAddBook)
        Me.Controls.Add(Me.btnAddHour)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.DbGDet)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.lblInvoice)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me, "AR_Form_FrmDet.htm")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmDet"
        Me.SyraLioHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Invoice Detail Lines"
        CType(Me.DbGDet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
