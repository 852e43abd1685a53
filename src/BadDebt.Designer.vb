<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BadDebt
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

    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents ChkBadDebt As System.Windows.Forms.CheckBox
    Friend WithEvents ChkRemove As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents C1DAsOfBD As C1.Win.C1Input.C1DateEdit
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents SyraLioHelpProvider As System.Windows.Forms.HelpProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblName = New System.Windows.Forms.Label()
        Me.ChkBadDebt = New System.Windows.Forms.CheckBox()
        Me.ChkRemove = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.C1DAsOfBD = New C1.Win.C1Input.C1DateEdit()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.SyraLioHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.C1DAsOfBD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblName, "AR_Form_BadDebt.htm#BadDebt_lblName")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblName, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblName.Location = New System.Drawing.Point(12, 9)
        Me.lblName.Name = "lblName"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblName, True)
        Me.lblName.Size = New System.Drawing.Size(504, 24)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = " "
        '
        'ChkBadDebt
        '
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkBadDebt, "AR_Form_BadDebt.htm#BadDebt_ChkBadDebt")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkBadDebt, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkBadDebt.Location = New System.Drawing.Point(208, 43)
        Me.ChkBadDebt.Name = "ChkBadDebt"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkBadDebt, True)
        Me.ChkBadDebt.Size = New System.Drawing.Size(224, 21)
        Me.ChkBadDebt.TabIndex = 1
        Me.ChkBadDebt.Text = "Mark Invoice as Bad Debt"
        Me.ChkBadDebt.UseVisualStyleBackColor = False
        '
        'ChkRemove
        '
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkRemove, "AR_Form_BadDebt.htm#BadDebt_ChkRemove")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkRemove, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkRemove.Location = New System.Drawing.Point(208, 74)
        Me.ChkRemove.Name = "ChkRemove"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkRemove, True)
        Me.ChkRemove.Size = New System.Drawing.Size(224, 21)
        Me.ChkRemove.TabIndex = 2
        Me.ChkRemove.Text = "Remove Invoice as Bad Debt"
        Me.ChkRemove.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label3, "AR_Form_BadDebt.htm#BadDebt_Label3")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(89, 117)
        Me.Label3.Name = "Label3"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(118, 18)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Bad Debt Date:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DAsOfBD
        '
        Me.C1DAsOfBD.AllowSpinLoop = False
        Me.C1DAsOfBD.BackColor = System.Drawing.Color.White
        Me.C1DAsOfBD.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DAsOfBD.Calendar.DayNameLength = 1
        Me.C1DAsOfBD.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DAsOfBD.EmptyAsNull = True
        Me.C1DAsOfBD.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DAsOfBD.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.C1DAsOfBD.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1DAsOfBD, "AR_Form_BadDebt.htm#BadDebt_C1DAsOfBD")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1DAsOfBD, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DAsOfBD.Location = New System.Drawing.Point(208, 117)
        Me.C1DAsOfBD.Name = "C1DAsOfBD"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1DAsOfBD, True)
        Me.C1DAsOfBD.Size = New System.Drawing.Size(141, 19)
        Me.C1DAsOfBD.TabIndex = 4
        Me.C1DAsOfBD.Tag = Nothing
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox1, "AR_Form_BadDebt.htm#BadDebt_GroupBox1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 155)
        Me.GroupBox1.Name = "GroupBox1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(538, 2)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnSave, "AR_Form_BadDebt.htm#BadDebt_btnSave")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnSave, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnSave.Location = New System.Drawing.Point(128, 165)
        Me.btnSave.Name = "btnSave"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnSave, True)
        Me.btnSave.Size = New System.Drawing.Size(120, 27)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "&Mark Bad Debt"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnCancel, "AR_Form_BadDebt.htm#BadDebt_btnCancel")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnCancel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnCancel.Location = New System.Drawing.Point(312, 165)
        Me.btnCancel.Name = "btnCancel"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnCancel, True)
        Me.btnCancel.Size = New System.Drawing.Size(120, 27)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "E&xit"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'C1SLight
        '
        Me.C1SLight.SetAutoResize(Me, True)
        '
        'SyraLioHelpProvider
        '
        Me.SyraLioHelpProvider.HelpNamespace = "AR.chm"
        '
        'BadDebt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(536, 202)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.C1DAsOfBD)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ChkRemove)
        Me.Controls.Add(Me.ChkBadDebt)
        Me.Controls.Add(Me.lblName)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me, "AR_Form_BadDebt.htm")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BadDebt"
        Me.SyraLioHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mark/Remove Invoice as Bad Debt"
        CType(Me.C1DAsOfBD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
