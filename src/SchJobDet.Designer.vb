<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SchJobDet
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSchDriver As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSchUnit As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSchTrailer As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtSchCont As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents C1DFromDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents DbGMoves As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtSchDriver = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSchUnit = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtSchTrailer = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtSchCont = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.C1DFromDate = New C1.Win.C1Input.C1DateEdit()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.DbGMoves = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        CType(Me.C1DFromDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DbGMoves, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1.Text = "Driver ID:"
        '
        'txtSchDriver
        '
        Me.txtSchDriver.MaxLength = 20
        Me.txtSchDriver.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtSchDriver, "AR_Form_SchJobDet.htm#SchJobDet_txtSchDriver")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtSchDriver, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSchDriver.Location = New System.Drawing.Point(124, 12)
        Me.txtSchDriver.Name = "txtSchDriver"
        Me.CNetHelpProvider.SetShowHelp(Me.txtSchDriver, True)
        Me.txtSchDriver.Size = New System.Drawing.Size(160, 20)
        Me.txtSchDriver.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(290, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label2.Text = "Truck Unit #:"
        '
        'txtSchUnit
        '
        Me.txtSchUnit.MaxLength = 12
        Me.txtSchUnit.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtSchUnit, "AR_Form_SchJobDet.htm#SchJobDet_txtSchUnit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtSchUnit, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSchUnit.Location = New System.Drawing.Point(404, 12)
        Me.txtSchUnit.Name = "txtSchUnit"
        Me.CNetHelpProvider.SetShowHelp(Me.txtSchUnit, True)
        Me.txtSchUnit.Size = New System.Drawing.Size(120, 20)
        Me.txtSchUnit.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(530, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 20)
        Me.Label3.TabIndex = 4
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label3.Text = "Trailer Unit #:"
        '
        'txtSchTrailer
        '
        Me.txtSchTrailer.MaxLength = 12
        Me.txtSchTrailer.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtSchTrailer, "AR_Form_SchJobDet.htm#SchJobDet_txtSchTrailer")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtSchTrailer, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSchTrailer.Location = New System.Drawing.Point(654, 12)
        Me.txtSchTrailer.Name = "txtSchTrailer"
        Me.CNetHelpProvider.SetShowHelp(Me.txtSchTrailer, True)
        Me.txtSchTrailer.Size = New System.Drawing.Size(120, 20)
        Me.txtSchTrailer.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(10, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 20)
        Me.Label4.TabIndex = 6
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label4.Text = "Container:"
        '
        'txtSchCont
        '
        Me.txtSchCont.MaxLength = 20
        Me.txtSchCont.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtSchCont, "AR_Form_SchJobDet.htm#SchJobDet_txtSchCont")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtSchCont, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSchCont.Location = New System.Drawing.Point(124, 38)
        Me.txtSchCont.Name = "txtSchCont"
        Me.CNetHelpProvider.SetShowHelp(Me.txtSchCont, True)
        Me.txtSchCont.Size = New System.Drawing.Size(160, 20)
        Me.txtSchCont.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(290, 38)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 20)
        Me.Label5.TabIndex = 8
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label5.Text = "Moves From:"
        '
        'C1DFromDate
        '
        Me.C1DFromDate.AllowSpinLoop = False
        Me.C1DFromDate.BackColor = System.Drawing.Color.White
        Me.C1DFromDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DFromDate.Calendar.DayNameLength = 1
        Me.C1DFromDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DFromDate.EmptyAsNull = True
        Me.C1DFromDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.C1DFromDate.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1DFromDate.Tag = "DRDATE"
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1DFromDate, "AR_Form_SchJobDet.htm#SchJobDet_C1DFromDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1DFromDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DFromDate.Location = New System.Drawing.Point(404, 38)
        Me.C1DFromDate.Name = "C1DFromDate"
        Me.CNetHelpProvider.SetShowHelp(Me.C1DFromDate, True)
        Me.C1DFromDate.Size = New System.Drawing.Size(120, 20)
        Me.C1DFromDate.TabIndex = 9
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 66)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.gbHorvRule.Size = New System.Drawing.Size(1000, 2)
        Me.gbHorvRule.TabIndex = 10
        Me.gbHorvRule.TabStop = False
        '
        'DbGMoves
        '
        Me.DbGMoves.AllowUpdate = False
        Me.DbGMoves.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DbGMoves.Caption = "Job Dispatch Detail"
        Me.DbGMoves.CaptionHeight = 17
        Me.DbGMoves.ForeColor = System.Drawing.Color.Red
        Me.DbGMoves.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.DbGMoves.RowHeight = 18
        Me.DbGMoves.RowSubDividerColor = System.Drawing.Color.White
        Me.DbGMoves.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.Office2010Blue
        Me.CNetHelpProvider.SetHelpKeyword(Me.DbGMoves, "AR_Form_SchJobDet.htm#SchJobDet_DbGMoves")
        Me.CNetHelpProvider.SetHelpNavigator(Me.DbGMoves, System.Windows.Forms.HelpNavigator.Topic)
        Me.DbGMoves.Location = New System.Drawing.Point(10, 76)
        Me.DbGMoves.Name = "DbGMoves"
        Me.CNetHelpProvider.SetShowHelp(Me.DbGMoves, True)
        Me.DbGMoves.Size = New System.Drawing.Size(980, 420)
        Me.DbGMoves.TabIndex = 11
        Me.DbGMoves.Text = "Job Dispatch Detail"
        '
        'btnSelect
        '
        Me.btnSelect.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnSelect, "AR_Form_SchJobDet.htm#SchJobDet_btnSelect")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnSelect, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnSelect.Location = New System.Drawing.Point(250, 506)
        Me.btnSelect.Name = "btnSelect"
        Me.CNetHelpProvider.SetShowHelp(Me.btnSelect, True)
        Me.btnSelect.Size = New System.Drawing.Size(130, 27)
        Me.btnSelect.TabIndex = 12
        Me.btnSelect.Text = "&Select"
        Me.btnSelect.UseVisualStyleBackColor = False
        '
        'btnBrowse
        '
        Me.btnBrowse.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnBrowse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnBrowse, "AR_Form_SchJobDet.htm#SchJobDet_btnBrowse")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnBrowse, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnBrowse.Location = New System.Drawing.Point(435, 506)
        Me.btnBrowse.Name = "btnBrowse"
        Me.CNetHelpProvider.SetShowHelp(Me.btnBrowse, True)
        Me.btnBrowse.Size = New System.Drawing.Size(130, 27)
        Me.btnBrowse.TabIndex = 13
        Me.btnBrowse.Text = "&View All"
        Me.btnBrowse.UseVisualStyleBackColor = False
        '
        'BtnExit
        '
        Me.BtnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.BtnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.BtnExit, "AR_Form_SchJobDet.htm#SchJobDet_BtnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.BtnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.BtnExit.Location = New System.Drawing.Point(620, 506)
        Me.BtnExit.Name = "BtnExit"
        Me.CNetHelpProvider.SetShowHelp(Me.BtnExit, True)
        Me.BtnExit.Size = New System.Drawing.Size(130, 27)
        Me.BtnExit.TabIndex = 14
        Me.BtnExit.Text = "E&xit"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "AR.chm"
        '
        'SchJobDet
        '
        Me.C1SL.SetAutoResize(Me, True)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(1000, 545)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.DbGMoves)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.C1DFromDate)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtSchCont)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtSchTrailer)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtSchUnit)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtSchDriver)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.CNetHelpProvider.SetHelpKeyword(Me, "AR_Form_SchJobDet.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SchJobDet"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Search Jobs by Dispatch Detail"
        CType(Me.DbGMoves, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DFromDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
