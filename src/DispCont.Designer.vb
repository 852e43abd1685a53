<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DispCont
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DispCont))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.C1DToDate = New C1.Win.C1Input.C1DateEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.C1DFromDate = New C1.Win.C1Input.C1DateEdit()
        Me.btnProceed = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.lblCont = New System.Windows.Forms.Label()
        Me.txtCust_Code = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblCustName = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.C1DToDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DFromDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label2, "AR_Form_DispCont.htm#DispCont_Label2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(80, 48)
        Me.Label2.Name = "Label2"
        Me.CNetHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(168, 18)
        Me.Label2.TabIndex = 171
        Me.Label2.Text = "To Invoice Date:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DToDate
        '
        Me.C1DToDate.AllowSpinLoop = False
        Me.C1DToDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DToDate.Calendar.DayNameLength = 1
        Me.C1DToDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DToDate.EmptyAsNull = True
        Me.C1DToDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DToDate.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1DToDate, "AR_Form_DispCont.htm#DispCont_C1DToDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1DToDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DToDate.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1DToDate.Location = New System.Drawing.Point(248, 48)
        Me.C1DToDate.Name = "C1DToDate"
        Me.CNetHelpProvider.SetShowHelp(Me.C1DToDate, True)
        Me.C1DToDate.Size = New System.Drawing.Size(136, 19)
        Me.C1DToDate.TabIndex = 1
        Me.C1DToDate.Tag = Nothing
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label1, "AR_Form_DispCont.htm#DispCont_Label1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(80, 16)
        Me.Label1.Name = "Label1"
        Me.CNetHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(168, 18)
        Me.Label1.TabIndex = 170
        Me.Label1.Text = "From Invoice Date:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DFromDate
        '
        Me.C1DFromDate.AllowSpinLoop = False
        Me.C1DFromDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DFromDate.Calendar.DayNameLength = 1
        Me.C1DFromDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DFromDate.EmptyAsNull = True
        Me.C1DFromDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DFromDate.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1DFromDate, "AR_Form_DispCont.htm#DispCont_C1DFromDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1DFromDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DFromDate.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1DFromDate.Location = New System.Drawing.Point(248, 16)
        Me.C1DFromDate.Name = "C1DFromDate"
        Me.CNetHelpProvider.SetShowHelp(Me.C1DFromDate, True)
        Me.C1DFromDate.Size = New System.Drawing.Size(136, 19)
        Me.C1DFromDate.TabIndex = 0
        Me.C1DFromDate.Tag = Nothing
        '
        'btnProceed
        '
        Me.btnProceed.AccessibleDescription = ""
        Me.btnProceed.AccessibleName = ""
        Me.btnProceed.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnProceed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnProceed, "AR_Form_DispCont.htm#DispCont_btnProceed")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnProceed, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnProceed.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnProceed.Location = New System.Drawing.Point(544, 32)
        Me.btnProceed.Name = "btnProceed"
        Me.CNetHelpProvider.SetShowHelp(Me.btnProceed, True)
        Me.btnProceed.Size = New System.Drawing.Size(80, 27)
        Me.btnProceed.TabIndex = 3
        Me.btnProceed.Text = "&Proceed"
        Me.btnProceed.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.AccessibleDescription = ""
        Me.btnExit.AccessibleName = ""
        Me.btnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnExit, "AR_Form_DispCont.htm#DispCont_btnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnExit.Location = New System.Drawing.Point(656, 32)
        Me.btnExit.Name = "btnExit"
        Me.CNetHelpProvider.SetShowHelp(Me.btnExit, True)
        Me.btnExit.Size = New System.Drawing.Size(80, 27)
        Me.btnExit.TabIndex = 4
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.gbHorvRule, "AR_Form_DispCont.htm#DispCont_gbHorvRule")
        Me.CNetHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 112)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.CNetHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(845, 2)
        Me.gbHorvRule.TabIndex = 169
        Me.gbHorvRule.TabStop = False
        '
        'lblCont
        '
        Me.lblCont.BackColor = System.Drawing.Color.SkyBlue
        Me.lblCont.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCont.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCont.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblCont, "AR_Form_DispCont.htm#DispCont_lblCont")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblCont, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCont.Location = New System.Drawing.Point(208, 128)
        Me.lblCont.Name = "lblCont"
        Me.CNetHelpProvider.SetShowHelp(Me.lblCont, True)
        Me.lblCont.Size = New System.Drawing.Size(400, 32)
        Me.lblCont.TabIndex = 172
        Me.lblCont.Text = "Total Containers"
        Me.lblCont.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCust_Code
        '
        Me.txtCust_Code.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCust_Code.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCust_Code.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtCust_Code, "AR_Form_DispCont.htm#DispCont_txtCust_Code")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtCust_Code, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCust_Code.Location = New System.Drawing.Point(248, 80)
        Me.txtCust_Code.MaxLength = 20
        Me.txtCust_Code.Name = "txtCust_Code"
        Me.CNetHelpProvider.SetShowHelp(Me.txtCust_Code, True)
        Me.txtCust_Code.Size = New System.Drawing.Size(224, 21)
        Me.txtCust_Code.TabIndex = 2
        Me.txtCust_Code.Tag = ""
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label3, "AR_Form_DispCont.htm#DispCont_Label3")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(80, 80)
        Me.Label3.Name = "Label3"
        Me.CNetHelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(168, 18)
        Me.Label3.TabIndex = 175
        Me.Label3.Text = "Customer Code:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCustName
        '
        Me.lblCustName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCustName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblCustName, "AR_Form_DispCont.htm#DispCont_lblCustName")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblCustName, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCustName.Location = New System.Drawing.Point(480, 80)
        Me.lblCustName.Name = "lblCustName"
        Me.CNetHelpProvider.SetShowHelp(Me.lblCustName, True)
        Me.lblCustName.Size = New System.Drawing.Size(352, 20)
        Me.lblCustName.TabIndex = 174
        Me.lblCustName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCustName.UseMnemonic = False
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "AR.chm"
        '
        'DispCont
        '
        Me.C1SLight.SetAutoResize(Me, True)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(840, 181)
        Me.Controls.Add(Me.txtCust_Code)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblCustName)
        Me.Controls.Add(Me.lblCont)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.C1DToDate)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.C1DFromDate)
        Me.Controls.Add(Me.btnProceed)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me, "AR_Form_DispCont.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "DispCont"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Display Number Of Containers (Summary)"
        CType(Me.C1DToDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DFromDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents C1DToDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents C1DFromDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents btnProceed As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents lblCont As System.Windows.Forms.Label
    Friend WithEvents txtCust_Code As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblCustName As System.Windows.Forms.Label
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
End Class
