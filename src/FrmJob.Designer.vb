<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmJob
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
    Friend WithEvents DbGJob As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents txtSchCont As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents txtSchId As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents txtSchReference As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSchBooking As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents txtSchJobNo As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmJob))
        Me.txtSchJobNo = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtSchReference = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtSchBooking = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DbGJob = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.txtSchCont = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.txtSchId = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.C1DCutOffDate = New C1.Win.C1Input.C1DateEdit()
        CType(Me.DbGJob, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DCutOffDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtSchJobNo
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtSchJobNo, "AR_Form_FrmJob.htm#FrmJob_txtSchJobNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtSchJobNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSchJobNo.Location = New System.Drawing.Point(990, 38)
        Me.txtSchJobNo.MaxLength = 10
        Me.txtSchJobNo.Name = "txtSchJobNo"
        Me.CNetHelpProvider.SetShowHelp(Me.txtSchJobNo, True)
        Me.txtSchJobNo.Size = New System.Drawing.Size(140, 20)
        Me.txtSchJobNo.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label5, "AR_Form_FrmJob.htm#FrmJob_Label5")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label5, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label5.Location = New System.Drawing.Point(892, 38)
        Me.Label5.Name = "Label5"
        Me.CNetHelpProvider.SetShowHelp(Me.Label5, True)
        Me.Label5.Size = New System.Drawing.Size(98, 18)
        Me.Label5.TabIndex = 84
        Me.Label5.Text = "Job Number:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSchReference
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtSchReference, "AR_Form_FrmJob.htm#FrmJob_txtSchReference")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtSchReference, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSchReference.Location = New System.Drawing.Point(990, 12)
        Me.txtSchReference.MaxLength = 20
        Me.txtSchReference.Name = "txtSchReference"
        Me.CNetHelpProvider.SetShowHelp(Me.txtSchReference, True)
        Me.txtSchReference.Size = New System.Drawing.Size(200, 20)
        Me.txtSchReference.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label3, "AR_Form_FrmJob.htm#FrmJob_Label3")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(840, 12)
        Me.Label3.Name = "Label3"
        Me.CNetHelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(150, 18)
        Me.Label3.TabIndex = 82
        Me.Label3.Text = "Reference Number:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSchBooking
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtSchBooking, "AR_Form_FrmJob.htm#FrmJob_txtSchBooking")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtSchBooking, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSchBooking.Location = New System.Drawing.Point(620, 64)
        Me.txtSchBooking.MaxLength = 20
        Me.txtSchBooking.Name = "txtSchBooking"
        Me.CNetHelpProvider.SetShowHelp(Me.txtSchBooking, True)
        Me.txtSchBooking.Size = New System.Drawing.Size(197, 20)
        Me.txtSchBooking.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label4, "AR_Form_FrmJob.htm#FrmJob_Label4")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label4, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label4.Location = New System.Drawing.Point(483, 64)
        Me.Label4.Name = "Label4"
        Me.CNetHelpProvider.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(136, 18)
        Me.Label4.TabIndex = 81
        Me.Label4.Text = "Booking Number:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DbGJob
        '
        Me.DbGJob.AllowUpdate = False
        Me.DbGJob.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DbGJob.Caption = "Jobs List"
        Me.DbGJob.CaptionHeight = 17
        Me.DbGJob.Cursor = System.Windows.Forms.Cursors.Default
        Me.DbGJob.ForeColor = System.Drawing.Color.Red
        Me.DbGJob.GroupByCaption = "Drag a column header here to group by that column"
        Me.CNetHelpProvider.SetHelpKeyword(Me.DbGJob, "AR_Form_FrmJob.htm#FrmJob_DbGJob")
        Me.CNetHelpProvider.SetHelpNavigator(Me.DbGJob, System.Windows.Forms.HelpNavigator.Topic)
        Me.DbGJob.Images.Add(CType(resources.GetObject("DbGJob.Images"), System.Drawing.Image))
        Me.DbGJob.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DbGJob.Location = New System.Drawing.Point(12, 99)
        Me.DbGJob.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.DbGJob.Name = "DbGJob"
        Me.DbGJob.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.DbGJob.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.DbGJob.PreviewInfo.ZoomFactor = 75.0R
        Me.DbGJob.PrintInfo.PageSettings = CType(resources.GetObject("DbGJob.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.DbGJob.PropBag = resources.GetString("DbGJob.PropBag")
        Me.DbGJob.RowHeight = 18
        Me.DbGJob.RowSubDividerColor = System.Drawing.Color.White
        Me.CNetHelpProvider.SetShowHelp(Me.DbGJob, True)
        Me.DbGJob.Size = New System.Drawing.Size(1234, 502)
        Me.DbGJob.TabIndex = 5
        Me.DbGJob.Text = "Jobs List"
        Me.DbGJob.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.Office2010Silver
        '
        'btnBrowse
        '
        Me.btnBrowse.AccessibleDescription = ""
        Me.btnBrowse.AccessibleName = ""
        Me.btnBrowse.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnBrowse, "AR_Form_FrmJob.htm#FrmJob_btnBrowse")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnBrowse, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnBrowse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnBrowse.Location = New System.Drawing.Point(816, 619)
        Me.btnBrowse.Name = "btnBrowse"
        Me.CNetHelpProvider.SetShowHelp(Me.btnBrowse, True)
        Me.btnBrowse.Size = New System.Drawing.Size(90, 27)
        Me.btnBrowse.TabIndex = 8
        Me.btnBrowse.Text = "&View All"
        Me.btnBrowse.UseVisualStyleBackColor = False
        '
        'txtSchCont
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtSchCont, "AR_Form_FrmJob.htm#FrmJob_txtSchCont")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtSchCont, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSchCont.Location = New System.Drawing.Point(620, 38)
        Me.txtSchCont.MaxLength = 20
        Me.txtSchCont.Name = "txtSchCont"
        Me.CNetHelpProvider.SetShowHelp(Me.txtSchCont, True)
        Me.txtSchCont.Size = New System.Drawing.Size(200, 20)
        Me.txtSchCont.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label2, "AR_Form_FrmJob.htm#FrmJob_Label2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(470, 38)
        Me.Label2.Name = "Label2"
        Me.CNetHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(150, 18)
        Me.Label2.TabIndex = 78
        Me.Label2.Text = "Container Number:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnExit
        '
        Me.BtnExit.AccessibleDescription = ""
        Me.BtnExit.AccessibleName = ""
        Me.BtnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.BtnExit, "AR_Form_FrmJob.htm#FrmJob_BtnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.BtnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.BtnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnExit.Location = New System.Drawing.Point(592, 619)
        Me.BtnExit.Name = "BtnExit"
        Me.CNetHelpProvider.SetShowHelp(Me.BtnExit, True)
        Me.BtnExit.Size = New System.Drawing.Size(90, 27)
        Me.BtnExit.TabIndex = 7
        Me.BtnExit.Text = "E&xit"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'btnSelect
        '
        Me.btnSelect.AccessibleDescription = ""
        Me.btnSelect.AccessibleName = ""
        Me.btnSelect.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnSelect, "AR_Form_FrmJob.htm#FrmJob_btnSelect")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnSelect, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnSelect.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSelect.Location = New System.Drawing.Point(368, 619)
        Me.btnSelect.Name = "btnSelect"
        Me.CNetHelpProvider.SetShowHelp(Me.btnSelect, True)
        Me.btnSelect.Size = New System.Drawing.Size(90, 27)
        Me.btnSelect.TabIndex = 6
        Me.btnSelect.Text = "&Select"
        Me.btnSelect.UseVisualStyleBackColor = False
        '
        'txtSchId
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtSchId, "AR_Form_FrmJob.htm#FrmJob_txtSchId")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtSchId, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSchId.Location = New System.Drawing.Point(620, 12)
        Me.txtSchId.MaxLength = 20
        Me.txtSchId.Name = "txtSchId"
        Me.CNetHelpProvider.SetShowHelp(Me.txtSchId, True)
        Me.txtSchId.Size = New System.Drawing.Size(200, 20)
        Me.txtSchId.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label1, "AR_Form_FrmJob.htm#FrmJob_Label1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(483, 12)
        Me.Label1.Name = "Label1"
        Me.CNetHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(136, 18)
        Me.Label1.TabIndex = 77
        Me.Label1.Text = "Customer Code:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.gbHorvRule, "AR_Form_FrmJob.htm#FrmJob_gbHorvRule")
        Me.CNetHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 611)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.CNetHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(1260, 2)
        Me.gbHorvRule.TabIndex = 76
        Me.gbHorvRule.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox1, "AR_Form_FrmJob.htm#FrmJob_GroupBox1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 90)
        Me.GroupBox1.Name = "GroupBox1"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(1260, 2)
        Me.GroupBox1.TabIndex = 85
        Me.GroupBox1.TabStop = False
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label6, "AR_Form_FrmJob.htm#FrmJob_Label6")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label6, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label6.Location = New System.Drawing.Point(339, 40)
        Me.Label6.Name = "Label6"
        Me.CNetHelpProvider.SetShowHelp(Me.Label6, True)
        Me.Label6.Size = New System.Drawing.Size(92, 18)
        Me.Label6.TabIndex = 86
        Me.Label6.Text = "Search By:"
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "AR.chm"
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(7, 11)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(154, 18)
        Me.Label18.TabIndex = 257
        Me.Label18.Text = "FROM Cut-Off-Date:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DCutOffDate
        '
        Me.C1DCutOffDate.AllowSpinLoop = False
        Me.C1DCutOffDate.BackColor = System.Drawing.Color.White
        Me.C1DCutOffDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DCutOffDate.Calendar.DayNameLength = 1
        Me.C1DCutOffDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DCutOffDate.EmptyAsNull = True
        Me.C1DCutOffDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DCutOffDate.FormatType = C1.Win.C1Input.FormatTypeEnum.LongDate
        Me.C1DCutOffDate.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1DCutOffDate.Location = New System.Drawing.Point(162, 11)
        Me.C1DCutOffDate.Name = "C1DCutOffDate"
        Me.C1DCutOffDate.Size = New System.Drawing.Size(183, 19)
        Me.C1DCutOffDate.TabIndex = 256
        Me.C1DCutOffDate.Tag = "CUTOFFDATE"
        '
        'C1SL
        '
        Me.C1SL.SetAutoResize(Me, True)
        '
        'FrmJob
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1258, 656)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.C1DCutOffDate)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtSchJobNo)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.txtSchReference)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.txtSchBooking)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.DbGJob)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtSchCont)
        Me.Controls.Add(Me.txtSchId)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.CNetHelpProvider.SetHelpKeyword(Me, "AR_Form_FrmJob.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmJob"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Search Job"
        CType(Me.DbGJob, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DCutOffDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents C1DCutOffDate As C1.Win.C1Input.C1DateEdit
End Class
