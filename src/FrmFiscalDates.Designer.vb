<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFiscalDates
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
    Friend WithEvents C1DFiscalStart As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents C1DFiscalEnd As C1.Win.C1Input.C1DateEdit
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.C1DFiscalStart = New C1.Win.C1Input.C1DateEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.C1DFiscalEnd = New C1.Win.C1Input.C1DateEdit()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        CType(Me.C1DFiscalStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DFiscalEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 21)
        Me.Label1.TabIndex = 0
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1.Text = "Period Start Date:"
        '
        'C1DFiscalStart
        '
        Me.C1DFiscalStart.AllowSpinLoop = False
        Me.C1DFiscalStart.BackColor = System.Drawing.Color.White
        Me.C1DFiscalStart.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DFiscalStart.Calendar.DayNameLength = 1
        Me.C1DFiscalStart.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DFiscalStart.EmptyAsNull = True
        Me.C1DFiscalStart.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.C1DFiscalStart.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1DFiscalStart.Tag = "FISCALSTART"
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1DFiscalStart, "AR_Form_FrmFiscalDates.htm#FrmFiscalDates_C1DFiscalStart")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1DFiscalStart, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DFiscalStart.Location = New System.Drawing.Point(170, 20)
        Me.C1DFiscalStart.Name = "C1DFiscalStart"
        Me.CNetHelpProvider.SetShowHelp(Me.C1DFiscalStart, True)
        Me.C1DFiscalStart.Size = New System.Drawing.Size(130, 21)
        Me.C1DFiscalStart.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 21)
        Me.Label2.TabIndex = 2
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label2.Text = "Period End Date:"
        '
        'C1DFiscalEnd
        '
        Me.C1DFiscalEnd.AllowSpinLoop = False
        Me.C1DFiscalEnd.BackColor = System.Drawing.Color.White
        Me.C1DFiscalEnd.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DFiscalEnd.Calendar.DayNameLength = 1
        Me.C1DFiscalEnd.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DFiscalEnd.EmptyAsNull = True
        Me.C1DFiscalEnd.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.C1DFiscalEnd.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1DFiscalEnd.Tag = "FISCALEND"
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1DFiscalEnd, "AR_Form_FrmFiscalDates.htm#FrmFiscalDates_C1DFiscalEnd")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1DFiscalEnd, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DFiscalEnd.Location = New System.Drawing.Point(170, 48)
        Me.C1DFiscalEnd.Name = "C1DFiscalEnd"
        Me.CNetHelpProvider.SetShowHelp(Me.C1DFiscalEnd, True)
        Me.C1DFiscalEnd.Size = New System.Drawing.Size(130, 21)
        Me.C1DFiscalEnd.TabIndex = 3
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 84)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.gbHorvRule.Size = New System.Drawing.Size(340, 2)
        Me.gbHorvRule.TabIndex = 4
        Me.gbHorvRule.TabStop = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnSave, "AR_Form_FrmFiscalDates.htm#FrmFiscalDates_btnSave")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnSave, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnSave.Location = New System.Drawing.Point(30, 96)
        Me.btnSave.Name = "btnSave"
        Me.CNetHelpProvider.SetShowHelp(Me.btnSave, True)
        Me.btnSave.Size = New System.Drawing.Size(130, 27)
        Me.btnSave.TabIndex = 5
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnCancel, "AR_Form_FrmFiscalDates.htm#FrmFiscalDates_btnCancel")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnCancel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnCancel.Location = New System.Drawing.Point(180, 96)
        Me.btnCancel.Name = "btnCancel"
        Me.CNetHelpProvider.SetShowHelp(Me.btnCancel, True)
        Me.btnCancel.Size = New System.Drawing.Size(130, 27)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "E&xit"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "AR.chm"
        '
        'FrmFiscalDates
        '
        Me.C1SL.SetAutoResize(Me, True)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(340, 136)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.C1DFiscalEnd)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.C1DFiscalStart)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.CNetHelpProvider.SetHelpKeyword(Me, "AR_Form_FrmFiscalDates.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmFiscalDates"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Set Transactions Posting Period"
        CType(Me.C1DFiscalEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DFiscalStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
