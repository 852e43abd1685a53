<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SchDetail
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

    Friend WithEvents lblJob As System.Windows.Forms.Label
    Friend WithEvents txtJobNo As System.Windows.Forms.TextBox
    Friend WithEvents lblBol As System.Windows.Forms.Label
    Friend WithEvents txtBol As System.Windows.Forms.TextBox
    Friend WithEvents lblCont As System.Windows.Forms.Label
    Friend WithEvents txtContainer As System.Windows.Forms.TextBox
    Friend WithEvents lblBook As System.Windows.Forms.Label
    Friend WithEvents txtBooking As System.Windows.Forms.TextBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents DbGDet As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents btnSelect As System.Windows.Forms.Button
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
        Me.lblJob = New System.Windows.Forms.Label()
        Me.txtJobNo = New System.Windows.Forms.TextBox()
        Me.lblBol = New System.Windows.Forms.Label()
        Me.txtBol = New System.Windows.Forms.TextBox()
        Me.lblCont = New System.Windows.Forms.Label()
        Me.txtContainer = New System.Windows.Forms.TextBox()
        Me.lblBook = New System.Windows.Forms.Label()
        Me.txtBooking = New System.Windows.Forms.TextBox()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.DbGDet = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.SyraLioHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.DbGDet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblJob
        '
        Me.lblJob.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblJob, "AR_Form_SchDetail.htm#SchDetail_lblJob")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblJob, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblJob.Location = New System.Drawing.Point(10, 15)
        Me.lblJob.Name = "lblJob"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblJob, True)
        Me.lblJob.Size = New System.Drawing.Size(120, 18)
        Me.lblJob.TabIndex = 0
        Me.lblJob.Text = "Job Number:"
        Me.lblJob.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtJobNo
        '
        Me.txtJobNo.MaxLength = 10
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtJobNo, "AR_Form_SchDetail.htm#SchDetail_txtJobNo")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtJobNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtJobNo.Location = New System.Drawing.Point(132, 13)
        Me.txtJobNo.Name = "txtJobNo"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtJobNo, True)
        Me.txtJobNo.Size = New System.Drawing.Size(120, 22)
        Me.txtJobNo.TabIndex = 1
        '
        'lblBol
        '
        Me.lblBol.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblBol, "AR_Form_SchDetail.htm#SchDetail_lblBol")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblBol, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblBol.Location = New System.Drawing.Point(260, 15)
        Me.lblBol.Name = "lblBol"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblBol, True)
        Me.lblBol.Size = New System.Drawing.Size(110, 18)
        Me.lblBol.TabIndex = 2
        Me.lblBol.Text = "BOL Number:"
        Me.lblBol.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBol
        '
        Me.txtBol.MaxLength = 25
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtBol, "AR_Form_SchDetail.htm#SchDetail_txtBol")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtBol, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtBol.Location = New System.Drawing.Point(372, 13)
        Me.txtBol.Name = "txtBol"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtBol, True)
        Me.txtBol.Size = New System.Drawing.Size(160, 22)
        Me.txtBol.TabIndex = 3
        '
        'lblCont
        '
        Me.lblCont.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblCont, "AR_Form_SchDetail.htm#SchDetail_lblCont")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblCont, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCont.Location = New System.Drawing.Point(10, 45)
        Me.lblCont.Name = "lblCont"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblCont, True)
        Me.lblCont.Size = New System.Drawing.Size(120, 18)
        Me.lblCont.TabIndex = 4
        Me.lblCont.Text = "Container:"
        Me.lblCont.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtContainer
        '
        Me.txtContainer.MaxLength = 25
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtContainer, "AR_Form_SchDetail.htm#SchDetail_txtContainer")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtContainer, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtContainer.Location = New System.Drawing.Point(132, 43)
        Me.txtContainer.Name = "txtContainer"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtContainer, True)
        Me.txtContainer.Size = New System.Drawing.Size(160, 22)
        Me.txtContainer.TabIndex = 5
        '
        'lblBook
        '
        Me.lblBook.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblBook, "AR_Form_SchDetail.htm#SchDetail_lblBook")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblBook, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblBook.Location = New System.Drawing.Point(300, 45)
        Me.lblBook.Name = "lblBook"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblBook, True)
        Me.lblBook.Size = New System.Drawing.Size(70, 18)
        Me.lblBook.TabIndex = 6
        Me.lblBook.Text = "Booking:"
        Me.lblBook.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBooking
        '
        Me.txtBooking.MaxLength = 20
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtBooking, "AR_Form_SchDetail.htm#SchDetail_txtBooking")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtBooking, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtBooking.Location = New System.Drawing.Point(372, 43)
        Me.txtBooking.Name = "txtBooking"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtBooking, True)
        Me.txtBooking.Size = New System.Drawing.Size(160, 22)
        Me.txtBooking.TabIndex = 7
        '
        'btnSearch
        '
        Me.btnSearch.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnSearch, "AR_Form_SchDetail.htm#SchDetail_btnSearch")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnSearch, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnSearch.Location = New System.Drawing.Point(560, 28)
        Me.btnSearch.Name = "btnSearch"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnSearch, True)
        Me.btnSearch.Size = New System.Drawing.Size(100, 27)
        Me.btnSearch.TabIndex = 8
        Me.btnSearch.Text = "Sea&rch"
        Me.btnSearch.UseVisualStyleBackColor = False
        '
        'DbGDet
        '
        Me.DbGDet.AllowUpdate = False
        Me.DbGDet.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DbGDet.Caption = "Invoice Detail Found"
        Me.DbGDet.CaptionHeight = 17
        Me.DbGDet.ForeColor = System.Drawing.Color.Red
        Me.DbGDet.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.DbGDet.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.DbGDet.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.DbGDet.PreviewInfo.ZoomFactor = 75.0R
        Me.DbGDet.RowHeight = 18
        Me.DbGDet.RowSubDividerColor = System.Drawing.Color.White
        Me.DbGDet.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.Office2010Blue
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.DbGDet, "AR_Form_SchDetail.htm#SchDetail_DbGDet")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.DbGDet, System.Windows.Forms.HelpNavigator.Topic)
        Me.DbGDet.Location = New System.Drawing.Point(8, 80)
        Me.DbGDet.Name = "DbGDet"
        Me.SyraLioHelpProvider.SetShowHelp(Me.DbGDet, True)
        Me.DbGDet.Size = New System.Drawing.Size(916, 415)
        Me.DbGDet.TabIndex = 9
        Me.DbGDet.Text = "Invoice Detail Found"
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.gbHorvRule, "AR_Form_SchDetail.htm#SchDetail_gbHorvRule")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 505)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.SyraLioHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(941, 2)
        Me.gbHorvRule.TabIndex = 10
        Me.gbHorvRule.TabStop = False
        '
        'btnSelect
        '
        Me.btnSelect.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnSelect, "AR_Form_SchDetail.htm#SchDetail_btnSelect")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnSelect, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnSelect.Location = New System.Drawing.Point(300, 515)
        Me.btnSelect.Name = "btnSelect"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnSelect, True)
        Me.btnSelect.Size = New System.Drawing.Size(100, 27)
        Me.btnSelect.TabIndex = 11
        Me.btnSelect.Text = "&Select"
        Me.btnSelect.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnExit, "AR_Form_SchDetail.htm#SchDetail_btnExit")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnExit.Location = New System.Drawing.Point(500, 515)
        Me.btnExit.Name = "btnExit"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnExit, True)
        Me.btnExit.Size = New System.Drawing.Size(100, 27)
        Me.btnExit.TabIndex = 12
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
        'SchDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(936, 553)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.DbGDet)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.txtBooking)
        Me.Controls.Add(Me.lblBook)
        Me.Controls.Add(Me.txtContainer)
        Me.Controls.Add(Me.lblCont)
        Me.Controls.Add(Me.txtBol)
        Me.Controls.Add(Me.lblBol)
        Me.Controls.Add(Me.txtJobNo)
        Me.Controls.Add(Me.lblJob)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me, "AR_Form_SchDetail.htm")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SchDetail"
        Me.SyraLioHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Search Invoice by Detail"
        CType(Me.DbGDet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
