<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrFaxCover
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

    Friend WithEvents PBox As System.Windows.Forms.PictureBox
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents txtTo As System.Windows.Forms.TextBox
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents txtFax As System.Windows.Forms.TextBox
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents txtFrom As System.Windows.Forms.TextBox
    Friend WithEvents lblPages As System.Windows.Forms.Label
    Friend WithEvents C1NPages As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents lblSubject As System.Windows.Forms.Label
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents lblComments As System.Windows.Forms.Label
    Friend WithEvents txtComments As System.Windows.Forms.TextBox
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents SyraLioHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents Pdoc As C1.C1Preview.C1PrintDocument

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.PBox = New System.Windows.Forms.PictureBox()
        Me.lblTo = New System.Windows.Forms.Label()
        Me.txtTo = New System.Windows.Forms.TextBox()
        Me.lblCompany = New System.Windows.Forms.Label()
        Me.txtCompany = New System.Windows.Forms.TextBox()
        Me.lblFax = New System.Windows.Forms.Label()
        Me.txtFax = New System.Windows.Forms.TextBox()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.txtFrom = New System.Windows.Forms.TextBox()
        Me.lblPages = New System.Windows.Forms.Label()
        Me.C1NPages = New C1.Win.C1Input.C1NumericEdit()
        Me.lblSubject = New System.Windows.Forms.Label()
        Me.txtSubject = New System.Windows.Forms.TextBox()
        Me.lblComments = New System.Windows.Forms.Label()
        Me.txtComments = New System.Windows.Forms.TextBox()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.SyraLioHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.Pdoc = New C1.C1Preview.C1PrintDocument()
        CType(Me.PBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NPages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pdoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PBox
        '
        Me.PBox.Visible = False
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.PBox, "AR_Form_PrFaxCover.htm#PrFaxCover_PBox")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.PBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.PBox.Location = New System.Drawing.Point(0, 0)
        Me.PBox.Name = "PBox"
        Me.SyraLioHelpProvider.SetShowHelp(Me.PBox, True)
        Me.PBox.Size = New System.Drawing.Size(40, 32)
        Me.PBox.TabIndex = 0
        '
        'lblTo
        '
        Me.lblTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblTo, "AR_Form_PrFaxCover.htm#PrFaxCover_lblTo")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblTo, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblTo.Location = New System.Drawing.Point(10, 15)
        Me.lblTo.Name = "lblTo"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblTo, True)
        Me.lblTo.Size = New System.Drawing.Size(110, 18)
        Me.lblTo.TabIndex = 1
        Me.lblTo.Text = "To:"
        Me.lblTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTo
        '
        Me.txtTo.MaxLength = 50
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtTo, "AR_Form_PrFaxCover.htm#PrFaxCover_txtTo")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtTo, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtTo.Location = New System.Drawing.Point(125, 13)
        Me.txtTo.Name = "txtTo"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtTo, True)
        Me.txtTo.Size = New System.Drawing.Size(300, 22)
        Me.txtTo.TabIndex = 2
        '
        'lblCompany
        '
        Me.lblCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblCompany, "AR_Form_PrFaxCover.htm#PrFaxCover_lblCompany")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblCompany, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCompany.Location = New System.Drawing.Point(10, 43)
        Me.lblCompany.Name = "lblCompany"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblCompany, True)
        Me.lblCompany.Size = New System.Drawing.Size(110, 18)
        Me.lblCompany.TabIndex = 3
        Me.lblCompany.Text = "Company:"
        Me.lblCompany.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCompany
        '
        Me.txtCompany.MaxLength = 50
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtCompany, "AR_Form_PrFaxCover.htm#PrFaxCover_txtCompany")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtCompany, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCompany.Location = New System.Drawing.Point(125, 41)
        Me.txtCompany.Name = "txtCompany"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtCompany, True)
        Me.txtCompany.Size = New System.Drawing.Size(300, 22)
        Me.txtCompany.TabIndex = 4
        '
        'lblFax
        '
        Me.lblFax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblFax, "AR_Form_PrFaxCover.htm#PrFaxCover_lblFax")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblFax, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblFax.Location = New System.Drawing.Point(10, 71)
        Me.lblFax.Name = "lblFax"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblFax, True)
        Me.lblFax.Size = New System.Drawing.Size(110, 18)
        Me.lblFax.TabIndex = 5
        Me.lblFax.Text = "Fax Number:"
        Me.lblFax.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFax
        '
        Me.txtFax.MaxLength = 20
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtFax, "AR_Form_PrFaxCover.htm#PrFaxCover_txtFax")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtFax, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtFax.Location = New System.Drawing.Point(125, 69)
        Me.txtFax.Name = "txtFax"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtFax, True)
        Me.txtFax.Size = New System.Drawing.Size(160, 22)
        Me.txtFax.TabIndex = 6
        '
        'lblFrom
        '
        Me.lblFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblFrom, "AR_Form_PrFaxCover.htm#PrFaxCover_lblFrom")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblFrom, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblFrom.Location = New System.Drawing.Point(10, 99)
        Me.lblFrom.Name = "lblFrom"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblFrom, True)
        Me.lblFrom.Size = New System.Drawing.Size(110, 18)
        Me.lblFrom.TabIndex = 7
        Me.lblFrom.Text = "From:"
        Me.lblFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFrom
        '
        Me.txtFrom.MaxLength = 50
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtFrom, "AR_Form_PrFaxCover.htm#PrFaxCover_txtFrom")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtFrom, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtFrom.Location = New System.Drawing.Point(125, 97)
        Me.txtFrom.Name = "txtFrom"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtFrom, True)
        Me.txtFrom.Size = New System.Drawing.Size(300, 22)
        Me.txtFrom.TabIndex = 8
        '
        'lblPages
        '
        Me.lblPages.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblPages, "AR_Form_PrFaxCover.htm#PrFaxCover_lblPages")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblPages, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPages.Location = New System.Drawing.Point(10, 127)
        Me.lblPages.Name = "lblPages"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblPages, True)
        Me.lblPages.Size = New System.Drawing.Size(110, 18)
        Me.lblPages.TabIndex = 9
        Me.lblPages.Text = "Pages:"
        Me.lblPages.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NPages
        '
        Me.C1NPages.BackColor = System.Drawing.Color.White
        Me.C1NPages.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NPages.FormatType = C1.Win.C1Input.FormatTypeEnum.GeneralNumber
        Me.C1NPages.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NPages.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NPages.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1NPages, "AR_Form_PrFaxCover.htm#PrFaxCover_C1NPages")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1NPages, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NPages.Location = New System.Drawing.Point(125, 125)
        Me.C1NPages.Name = "C1NPages"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1NPages, True)
        Me.C1NPages.Size = New System.Drawing.Size(80, 19)
        Me.C1NPages.TabIndex = 10
        Me.C1NPages.Tag = Nothing
        '
        'lblSubject
        '
        Me.lblSubject.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblSubject, "AR_Form_PrFaxCover.htm#PrFaxCover_lblSubject")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblSubject, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblSubject.Location = New System.Drawing.Point(10, 155)
        Me.lblSubject.Name = "lblSubject"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblSubject, True)
        Me.lblSubject.Size = New System.Drawing.Size(110, 18)
        Me.lblSubject.TabIndex = 11
        Me.lblSubject.Text = "Subject:"
        Me.lblSubject.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSubject
        '
        Me.txtSubject.MaxLength = 100
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtSubject, "AR_Form_PrFaxCover.htm#PrFaxCover_txtSubject")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtSubject, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSubject.Location = New System.Drawing.Point(125, 153)
        Me.txtSubject.Name = "txtSubject"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtSubject, True)
        Me.txtSubject.Size = New System.Drawing.Size(300, 22)
        Me.txtSubject.TabIndex = 12
        '
        'lblComments
        '
        Me.lblComments.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblComments, "AR_Form_PrFaxCover.htm#PrFaxCover_lblComments")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblComments, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblComments.Location = New System.Drawing.Point(10, 183)
        Me.lblComments.Name = "lblComments"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblComments, True)
        Me.lblComments.Size = New System.Drawing.Size(110, 18)
        Me.lblComments.TabIndex = 13
        Me.lblComments.Text = "Comments:"
        Me.lblComments.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtComments
        '
        Me.txtComments.Multiline = True
        Me.txtComments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtComments, "AR_Form_PrFaxCover.htm#PrFaxCover_txtComments")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtComments, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtComments.Location = New System.Drawing.Point(125, 181)
        Me.txtComments.Name = "txtComments"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtComments, True)
        Me.txtComments.Size = New System.Drawing.Size(300, 100)
        Me.txtComments.TabIndex = 14
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.gbHorvRule, "AR_Form_PrFaxCover.htm#PrFaxCover_gbHorvRule")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 310)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.SyraLioHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(450, 2)
        Me.gbHorvRule.TabIndex = 15
        Me.gbHorvRule.TabStop = False
        '
        'btnPreview
        '
        Me.btnPreview.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnPreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnPreview, "AR_Form_PrFaxCover.htm#PrFaxCover_btnPreview")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnPreview, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnPreview.Location = New System.Drawing.Point(30, 320)
        Me.btnPreview.Name = "btnPreview"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnPreview, True)
        Me.btnPreview.Size = New System.Drawing.Size(100, 27)
        Me.btnPreview.TabIndex = 16
        Me.btnPreview.Text = "Pre&view"
        Me.btnPreview.UseVisualStyleBackColor = False
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnPrint, "AR_Form_PrFaxCover.htm#PrFaxCover_btnPrint")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnPrint, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnPrint.Location = New System.Drawing.Point(170, 320)
        Me.btnPrint.Name = "btnPrint"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnPrint, True)
        Me.btnPrint.Size = New System.Drawing.Size(100, 27)
        Me.btnPrint.TabIndex = 17
        Me.btnPrint.Text = "&Print"
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnExit, "AR_Form_PrFaxCover.htm#PrFaxCover_btnExit")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnExit.Location = New System.Drawing.Point(310, 320)
        Me.btnExit.Name = "btnExit"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnExit, True)
        Me.btnExit.Size = New System.Drawing.Size(100, 27)
        Me.btnExit.TabIndex = 18
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'C1SLight
        '
        Me.C1SLight.SetAutoResize(Me, True)
        '
        'Pdoc
        '
        Me.Pdoc.DocumentInfo.Creator = "C1Reports Engine version 2.6.20112.54405"
        '
        'SyraLioHelpProvider
        '
        Me.SyraLioHelpProvider.HelpNamespace = "AR.chm"
        '
        'PrFaxCover
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(444, 357)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.txtComments)
        Me.Controls.Add(Me.lblComments)
        Me.Controls.Add(Me.txtSubject)
        Me.Controls.Add(Me.lblSubject)
        Me.Controls.Add(Me.C1NPages)
        Me.Controls.Add(Me.lblPages)
        Me.Controls.Add(Me.txtFrom)
        Me.Controls.Add(Me.lblFrom)
        Me.Controls.Add(Me.txtFax)
        Me.Controls.Add(Me.lblFax)
        Me.Controls.Add(Me.txtCompany)
        Me.Controls.Add(Me.lblCompany)
        Me.Controls.Add(Me.txtTo)
        Me.Controls.Add(Me.lblTo)
        Me.Controls.Add(Me.PBox)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me, "AR_Form_PrFaxCover.htm")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PrFaxCover"
        Me.SyraLioHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Print Fax Cover Sheet"
        CType(Me.PBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NPages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pdoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
