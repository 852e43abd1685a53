<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EMail
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents SyraLioHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCC As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EMail))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtEMailTo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtFrom = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtSubject = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtMessage = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtAttach = New System.Windows.Forms.TextBox()
        Me.btnEmail = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.GBLine = New System.Windows.Forms.GroupBox()
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.SyraLioHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtCC = New System.Windows.Forms.TextBox()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtEMailTo
        '
        Me.txtEMailTo.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtEMailTo, "AR_Form_EMail.htm#EMail_txtEMailTo")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtEMailTo, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtEMailTo.Location = New System.Drawing.Point(176, 27)
        Me.txtEMailTo.MaxLength = 80
        Me.txtEMailTo.Name = "txtEMailTo"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtEMailTo, True)
        Me.txtEMailTo.Size = New System.Drawing.Size(606, 20)
        Me.txtEMailTo.TabIndex = 0
        '
        'Label1
        '
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label1, "AR_Form_EMail.htm#EMail_Label1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(24, 27)
        Me.Label1.Name = "Label1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(152, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "E-Mail To Address:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label2, "AR_Form_EMail.htm#EMail_Label2")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(24, 128)
        Me.Label2.Name = "Label2"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(152, 20)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "From E-Mail Address:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFrom
        '
        Me.txtFrom.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtFrom, "AR_Form_EMail.htm#EMail_txtFrom")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtFrom, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtFrom.Location = New System.Drawing.Point(176, 128)
        Me.txtFrom.MaxLength = 80
        Me.txtFrom.Name = "txtFrom"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtFrom, True)
        Me.txtFrom.Size = New System.Drawing.Size(400, 20)
        Me.txtFrom.TabIndex = 1
        '
        'Label3
        '
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label3, "AR_Form_EMail.htm#EMail_Label3")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(48, 200)
        Me.Label3.Name = "Label3"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(128, 20)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Subject:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSubject
        '
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtSubject, "AR_Form_EMail.htm#EMail_txtSubject")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtSubject, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSubject.Location = New System.Drawing.Point(176, 200)
        Me.txtSubject.MaxLength = 100
        Me.txtSubject.Name = "txtSubject"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtSubject, True)
        Me.txtSubject.Size = New System.Drawing.Size(520, 20)
        Me.txtSubject.TabIndex = 3
        '
        'Label4
        '
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label4, "AR_Form_EMail.htm#EMail_Label4")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label4, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label4.Location = New System.Drawing.Point(48, 232)
        Me.Label4.Name = "Label4"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(128, 20)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Message:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMessage
        '
        Me.txtMessage.AcceptsReturn = True
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtMessage, "AR_Form_EMail.htm#EMail_txtMessage")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtMessage, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtMessage.Location = New System.Drawing.Point(176, 232)
        Me.txtMessage.Multiline = True
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtMessage, True)
        Me.txtMessage.Size = New System.Drawing.Size(608, 280)
        Me.txtMessage.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label5, "AR_Form_EMail.htm#EMail_Label5")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label5, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label5.Location = New System.Drawing.Point(16, 168)
        Me.Label5.Name = "Label5"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label5, True)
        Me.Label5.Size = New System.Drawing.Size(160, 20)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Attachment:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAttach
        '
        Me.txtAttach.BackColor = System.Drawing.Color.White
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtAttach, "AR_Form_EMail.htm#EMail_txtAttach")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtAttach, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtAttach.Location = New System.Drawing.Point(176, 168)
        Me.txtAttach.MaxLength = 80
        Me.txtAttach.Name = "txtAttach"
        Me.txtAttach.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtAttach, True)
        Me.txtAttach.Size = New System.Drawing.Size(400, 20)
        Me.txtAttach.TabIndex = 2
        '
        'btnEmail
        '
        Me.btnEmail.AccessibleDescription = ""
        Me.btnEmail.AccessibleName = ""
        Me.btnEmail.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnEmail, "AR_Form_EMail.htm#EMail_btnEmail")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnEmail, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnEmail.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnEmail.Location = New System.Drawing.Point(272, 536)
        Me.btnEmail.Name = "btnEmail"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnEmail, True)
        Me.btnEmail.Size = New System.Drawing.Size(85, 27)
        Me.btnEmail.TabIndex = 5
        Me.btnEmail.Text = "Send E-&Mail"
        Me.btnEmail.UseVisualStyleBackColor = False
        '
        'BtnExit
        '
        Me.BtnExit.AccessibleDescription = ""
        Me.BtnExit.AccessibleName = ""
        Me.BtnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.BtnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.BtnExit, "AR_Form_EMail.htm#EMail_BtnExit")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.BtnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.BtnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnExit.Location = New System.Drawing.Point(464, 536)
        Me.BtnExit.Name = "BtnExit"
        Me.SyraLioHelpProvider.SetShowHelp(Me.BtnExit, True)
        Me.BtnExit.Size = New System.Drawing.Size(85, 27)
        Me.BtnExit.TabIndex = 6
        Me.BtnExit.Text = "E&xit"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'GBLine
        '
        Me.GBLine.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GBLine, "AR_Form_EMail.htm#EMail_GBLine")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GBLine, System.Windows.Forms.HelpNavigator.Topic)
        Me.GBLine.Location = New System.Drawing.Point(0, 520)
        Me.GBLine.Name = "GBLine"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GBLine, True)
        Me.GBLine.Size = New System.Drawing.Size(795, 2)
        Me.GBLine.TabIndex = 93
        Me.GBLine.TabStop = False
        '
        'SyraLioHelpProvider
        '
        Me.SyraLioHelpProvider.HelpNamespace = "AR.chm"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox1, "AR_Form_EMail.htm#EMail_GBLine")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 120)
        Me.GroupBox1.Name = "GroupBox1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(795, 2)
        Me.GroupBox1.TabIndex = 101
        Me.GroupBox1.TabStop = False
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(24, 53)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(152, 18)
        Me.Label7.TabIndex = 100
        Me.Label7.Text = "CC:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCC
        '
        Me.txtCC.AllowDrop = True
        Me.txtCC.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.HistoryList
        Me.txtCC.BackColor = System.Drawing.Color.White
        Me.txtCC.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtCC.Location = New System.Drawing.Point(176, 53)
        Me.txtCC.MaxLength = 500
        Me.txtCC.Multiline = True
        Me.txtCC.Name = "txtCC"
        Me.txtCC.Size = New System.Drawing.Size(606, 53)
        Me.txtCC.TabIndex = 99
        '
        'C1SL
        '
        Me.C1SL.SetAutoResize(Me, True)
        '
        'EMail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(794, 586)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtCC)
        Me.Controls.Add(Me.btnEmail)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.GBLine)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtAttach)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtMessage)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtSubject)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtFrom)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtEMailTo)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.SyraLioHelpProvider.SetHelpKeyword(Me, "AR_Form_EMail.htm")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EMail"
        Me.SyraLioHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "E-Mail"
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents txtEMailTo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtFrom As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtAttach As System.Windows.Forms.TextBox
    Friend WithEvents btnEmail As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents GBLine As System.Windows.Forms.GroupBox
    Friend WithEvents txtMessage As System.Windows.Forms.TextBox
End Class
