<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OeqEdit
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblUnitNo = New System.Windows.Forms.Label()
        Me.txtUnitNo = New System.Windows.Forms.TextBox()
        Me.lblSixId = New System.Windows.Forms.Label()
        Me.txtSixId = New System.Windows.Forms.TextBox()
        Me.lblVIN = New System.Windows.Forms.Label()
        Me.txtVIN = New System.Windows.Forms.TextBox()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.lblMake = New System.Windows.Forms.Label()
        Me.txtMake = New System.Windows.Forms.TextBox()
        Me.lblModel = New System.Windows.Forms.Label()
        Me.txtModel = New System.Windows.Forms.TextBox()
        Me.lblModelYear = New System.Windows.Forms.Label()
        Me.C1NModelYear = New C1.Win.C1Input.C1NumericEdit()
        Me.lblPlateNo = New System.Windows.Forms.Label()
        Me.txtPlateNo = New System.Windows.Forms.TextBox()
        Me.lblRegNo = New System.Windows.Forms.Label()
        Me.txtRegNo = New System.Windows.Forms.TextBox()
        Me.lblDecal = New System.Windows.Forms.Label()
        Me.txtDecal = New System.Windows.Forms.TextBox()
        Me.lblInsFrom = New System.Windows.Forms.Label()
        Me.C1DInsFrom = New C1.Win.C1Input.C1DateEdit()
        Me.lblInsTo = New System.Windows.Forms.Label()
        Me.C1DInsTo = New C1.Win.C1Input.C1DateEdit()
        Me.lblSafetyTo = New System.Windows.Forms.Label()
        Me.C1DSafetyTo = New C1.Win.C1Input.C1DateEdit()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.C1NModelYear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DInsFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DInsTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DSafetyTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblUnitNo
        '
        Me.lblUnitNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnitNo.Location = New System.Drawing.Point(10, 20)
        Me.lblUnitNo.Name = "lblUnitNo"
        Me.lblUnitNo.Size = New System.Drawing.Size(150, 18)
        Me.lblUnitNo.TabIndex = 0
        Me.lblUnitNo.Text = "Unit Number:"
        Me.lblUnitNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUnitNo
        '
        Me.txtUnitNo.Location = New System.Drawing.Point(175, 20)
        Me.txtUnitNo.MaxLength = 12
        Me.txtUnitNo.Name = "txtUnitNo"
        Me.txtUnitNo.Size = New System.Drawing.Size(120, 20)
        Me.txtUnitNo.TabIndex = 1
        '
        'lblSixId
        '
        Me.lblSixId.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSixId.Location = New System.Drawing.Point(10, 46)
        Me.lblSixId.Name = "lblSixId"
        Me.lblSixId.Size = New System.Drawing.Size(150, 18)
        Me.lblSixId.TabIndex = 2
        Me.lblSixId.Text = "Six ID:"
        Me.lblSixId.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSixId
        '
        Me.txtSixId.Location = New System.Drawing.Point(175, 46)
        Me.txtSixId.MaxLength = 6
        Me.txtSixId.Name = "txtSixId"
        Me.txtSixId.Size = New System.Drawing.Size(80, 20)
        Me.txtSixId.TabIndex = 3
        '
        'lblVIN
        '
        Me.lblVIN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVIN.Location = New System.Drawing.Point(10, 72)
        Me.lblVIN.Name = "lblVIN"
        Me.lblVIN.Size = New System.Drawing.Size(150, 18)
        Me.lblVIN.TabIndex = 4
        Me.lblVIN.Text = "VIN:"
        Me.lblVIN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVIN
        '
        Me.txtVIN.Location = New System.Drawing.Point(175, 72)
        Me.txtVIN.MaxLength = 20
        Me.txtVIN.Name = "txtVIN"
        Me.txtVIN.Size = New System.Drawing.Size(250, 20)
        Me.txtVIN.TabIndex = 5
        '
        'lblDescription
        '
        Me.lblDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescription.Location = New System.Drawing.Point(10, 98)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(150, 18)
        Me.lblDescription.TabIndex = 6
        Me.lblDescription.Text = "Description:"
        Me.lblDescription.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(175, 98)
        Me.txtDescription.MaxLength = 50
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(250, 20)
        Me.txtDescription.TabIndex = 7
        '
        'lblMake
        '
        Me.lblMake.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMake.Location = New System.Drawing.Point(10, 124)
        Me.lblMake.Name = "lblMake"
        Me.lblMake.Size = New System.Drawing.Size(150, 18)
        Me.lblMake.TabIndex = 8
        Me.lblMake.Text = "Make:"
        Me.lblMake.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMake
        '
        Me.txtMake.Location = New System.Drawing.Point(175, 124)
        Me.txtMake.MaxLength = 20
        Me.txtMake.Name = "txtMake"
        Me.txtMake.Size = New System.Drawing.Size(250, 20)
        Me.txtMake.TabIndex = 9
        '
        'lblModel
        '
        Me.lblModel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModel.Location = New System.Drawing.Point(10, 150)
        Me.lblModel.Name = "lblModel"
        Me.lblModel.Size = New System.Drawing.Size(150, 18)
        Me.lblModel.TabIndex = 10
        Me.lblModel.Text = "Model:"
        Me.lblModel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtModel
        '
        Me.txtModel.Location = New System.Drawing.Point(175, 150)
        Me.txtModel.MaxLength = 20
        Me.txtModel.Name = "txtModel"
        Me.txtModel.Size = New System.Drawing.Size(250, 20)
        Me.txtModel.TabIndex = 11
        '
        'lblModelYear
        '
        Me.lblModelYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModelYear.Location = New System.Drawing.Point(10, 176)
        Me.lblModelYear.Name = "lblModelYear"
        Me.lblModelYear.Size = New System.Drawing.Size(150, 18)
        Me.lblModelYear.TabIndex = 12
        Me.lblModelYear.Text = "Model Year:"
        Me.lblModelYear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NModelYear
        '
        Me.C1NModelYear.DataType = GetType(Long)
        Me.C1NModelYear.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NModelYear.FormatType = C1.Win.C1Input.FormatTypeEnum.GeneralNumber
        Me.C1NModelYear.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NModelYear.Location = New System.Drawing.Point(175, 176)
        Me.C1NModelYear.Name = "C1NModelYear"
        Me.C1NModelYear.Size = New System.Drawing.Size(80, 19)
        Me.C1NModelYear.TabIndex = 13
        Me.C1NModelYear.Tag = "MODELYEAR"
        Me.C1NModelYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPlateNo
        '
        Me.lblPlateNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlateNo.Location = New System.Drawing.Point(10, 202)
        Me.lblPlateNo.Name = "lblPlateNo"
        Me.lblPlateNo.Size = New System.Drawing.Size(150, 18)
        Me.lblPlateNo.TabIndex = 14
        Me.lblPlateNo.Text = "Plate Number:"
        Me.lblPlateNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPlateNo
        '
        Me.txtPlateNo.Location = New System.Drawing.Point(175, 202)
        Me.txtPlateNo.MaxLength = 10
        Me.txtPlateNo.Name = "txtPlateNo"
        Me.txtPlateNo.Size = New System.Drawing.Size(120, 20)
        Me.txtPlateNo.TabIndex = 15
        '
        'lblRegNo
        '
        Me.lblRegNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegNo.Location = New System.Drawing.Point(10, 228)
        Me.lblRegNo.Name = "lblRegNo"
        Me.lblRegNo.Size = New System.Drawing.Size(150, 18)
        Me.lblRegNo.TabIndex = 16
        Me.lblRegNo.Text = "Registration Number:"
        Me.lblRegNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRegNo
        '
        Me.txtRegNo.Location = New System.Drawing.Point(175, 228)
        Me.txtRegNo.MaxLength = 15
        Me.txtRegNo.Name = "txtRegNo"
        Me.txtRegNo.Size = New System.Drawing.Size(150, 20)
        Me.txtRegNo.TabIndex = 17
        '
        'lblDecal
        '
        Me.lblDecal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDecal.Location = New System.Drawing.Point(10, 254)
        Me.lblDecal.Name = "lblDecal"
        Me.lblDecal.Size = New System.Drawing.Size(150, 18)
        Me.lblDecal.TabIndex = 18
        Me.lblDecal.Text = "Decal:"
        Me.lblDecal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDecal
        '
        Me.txtDecal.Location = New System.Drawing.Point(175, 254)
        Me.txtDecal.MaxLength = 15
        Me.txtDecal.Name = "txtDecal"
        Me.txtDecal.Size = New System.Drawing.Size(150, 20)
        Me.txtDecal.TabIndex = 19
        '
        'lblInsFrom
        '
        Me.lblInsFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInsFrom.Location = New System.Drawing.Point(10, 280)
        Me.lblInsFrom.Name = "lblInsFrom"
        Me.lblInsFrom.Size = New System.Drawing.Size(150, 18)
        Me.lblInsFrom.TabIndex = 20
        Me.lblInsFrom.Text = "Insurance From:"
        Me.lblInsFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DInsFrom
        '
        Me.C1DInsFrom.AllowSpinLoop = False
        Me.C1DInsFrom.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DInsFrom.Calendar.DayNameLength = 1
        Me.C1DInsFrom.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DInsFrom.EmptyAsNull = True
        Me.C1DInsFrom.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DInsFrom.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.C1DInsFrom.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1DInsFrom.Location = New System.Drawing.Point(175, 280)
        Me.C1DInsFrom.Name = "C1DInsFrom"
        Me.C1DInsFrom.Size = New System.Drawing.Size(120, 19)
        Me.C1DInsFrom.TabIndex = 21
        Me.C1DInsFrom.Tag = "INSFROM"
        '
        'lblInsTo
        '
        Me.lblInsTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInsTo.Location = New System.Drawing.Point(10, 306)
        Me.lblInsTo.Name = "lblInsTo"
        Me.lblInsTo.Size = New System.Drawing.Size(150, 18)
        Me.lblInsTo.TabIndex = 22
        Me.lblInsTo.Text = "Insurance To:"
        Me.lblInsTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DInsTo
        '
        Me.C1DInsTo.AllowSpinLoop = False
        Me.C1DInsTo.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DInsTo.Calendar.DayNameLength = 1
        Me.C1DInsTo.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DInsTo.EmptyAsNull = True
        Me.C1DInsTo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DInsTo.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.C1DInsTo.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1DInsTo.Location = New System.Drawing.Point(175, 306)
        Me.C1DInsTo.Name = "C1DInsTo"
        Me.C1DInsTo.Size = New System.Drawing.Size(120, 19)
        Me.C1DInsTo.TabIndex = 23
        Me.C1DInsTo.Tag = "INSTO"
        '
        'lblSafetyTo
        '
        Me.lblSafetyTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSafetyTo.Location = New System.Drawing.Point(10, 332)
        Me.lblSafetyTo.Name = "lblSafetyTo"
        Me.lblSafetyTo.Size = New System.Drawing.Size(150, 18)
        Me.lblSafetyTo.TabIndex = 24
        Me.lblSafetyTo.Text = "Safety Expiry:"
        Me.lblSafetyTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DSafetyTo
        '
        Me.C1DSafetyTo.AllowSpinLoop = False
        Me.C1DSafetyTo.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DSafetyTo.Calendar.DayNameLength = 1
        Me.C1DSafetyTo.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DSafetyTo.EmptyAsNull = True
        Me.C1DSafetyTo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DSafetyTo.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.C1DSafetyTo.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1DSafetyTo.Location = New System.Drawing.Point(175, 332)
        Me.C1DSafetyTo.Name = "C1DSafetyTo"
        Me.C1DSafetyTo.Size = New System.Drawing.Size(120, 19)
        Me.C1DSafetyTo.TabIndex = 25
        Me.C1DSafetyTo.Tag = "SAFETYTO"
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 364)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.gbHorvRule.Size = New System.Drawing.Size(460, 2)
        Me.gbHorvRule.TabIndex = 26
        Me.gbHorvRule.TabStop = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnSave.Location = New System.Drawing.Point(70, 374)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(90, 27)
        Me.btnSave.TabIndex = 27
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnCancel.CausesValidation = False
        Me.btnCancel.Location = New System.Drawing.Point(300, 374)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 27)
        Me.btnCancel.TabIndex = 28
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "AR.chm"
        '
        'C1SL
        '
        Me.C1SL.SetAutoResize(Me, True)
        '
        'OeqEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(460, 414)
        Me.Controls.Add(Me.lblUnitNo)
        Me.Controls.Add(Me.txtUnitNo)
        Me.Controls.Add(Me.lblSixId)
        Me.Controls.Add(Me.txtSixId)
        Me.Controls.Add(Me.lblVIN)
        Me.Controls.Add(Me.txtVIN)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.lblMake)
        Me.Controls.Add(Me.txtMake)
        Me.Controls.Add(Me.lblModel)
        Me.Controls.Add(Me.txtModel)
        Me.Controls.Add(Me.lblModelYear)
        Me.Controls.Add(Me.C1NModelYear)
        Me.Controls.Add(Me.lblPlateNo)
        Me.Controls.Add(Me.txtPlateNo)
        Me.Controls.Add(Me.lblRegNo)
        Me.Controls.Add(Me.txtRegNo)
        Me.Controls.Add(Me.lblDecal)
        Me.Controls.Add(Me.txtDecal)
        Me.Controls.Add(Me.lblInsFrom)
        Me.Controls.Add(Me.C1DInsFrom)
        Me.Controls.Add(Me.lblInsTo)
        Me.Controls.Add(Me.C1DInsTo)
        Me.Controls.Add(Me.lblSafetyTo)
        Me.Controls.Add(Me.C1DSafetyTo)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me, "AR_Form_OeqEdit.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.Name = "OeqEdit"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Other Equipment Information"
        CType(Me.C1NModelYear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DInsFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DInsTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DSafetyTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblUnitNo As System.Windows.Forms.Label
    Friend WithEvents txtUnitNo As System.Windows.Forms.TextBox
    Friend WithEvents lblSixId As System.Windows.Forms.Label
    Friend WithEvents txtSixId As System.Windows.Forms.TextBox
    Friend WithEvents lblVIN As System.Windows.Forms.Label
    Friend WithEvents txtVIN As System.Windows.Forms.TextBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblMake As System.Windows.Forms.Label
    Friend WithEvents txtMake As System.Windows.Forms.TextBox
    Friend WithEvents lblModel As System.Windows.Forms.Label
    Friend WithEvents txtModel As System.Windows.Forms.TextBox
    Friend WithEvents lblModelYear As System.Windows.Forms.Label
    Friend WithEvents C1NModelYear As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents lblPlateNo As System.Windows.Forms.Label
    Friend WithEvents txtPlateNo As System.Windows.Forms.TextBox
    Friend WithEvents lblRegNo As System.Windows.Forms.Label
    Friend WithEvents txtRegNo As System.Windows.Forms.TextBox
    Friend WithEvents lblDecal As System.Windows.Forms.Label
    Friend WithEvents txtDecal As System.Windows.Forms.TextBox
    Friend WithEvents lblInsFrom As System.Windows.Forms.Label
    Friend WithEvents C1DInsFrom As C1.Win.C1Input.C1DateEdit
    Friend WithEvents lblInsTo As System.Windows.Forms.Label
    Friend WithEvents C1DInsTo As C1.Win.C1Input.C1DateEdit
    Friend WithEvents lblSafetyTo As System.Windows.Forms.Label
    Friend WithEvents C1DSafetyTo As C1.Win.C1Input.C1DateEdit
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
End Class
