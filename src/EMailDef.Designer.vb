<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EMailDef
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

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtEMailServer As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSMTPUser As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSMTPPass As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents C1NPort As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents ChkSSL As System.Windows.Forms.CheckBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EMailDef))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtEMailServer = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSMTPUser = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtSMTPPass = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.C1NPort = New C1.Win.C1Input.C1NumericEdit()
        Me.ChkSSL = New System.Windows.Forms.CheckBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        CType(Me.C1NPort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 18)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "E-Mail (SMTP) Server:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEMailServer
        '
        Me.txtEMailServer.BackColor = System.Drawing.Color.White
        Me.txtEMailServer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEMailServer.Location = New System.Drawing.Point(176, 20)
        Me.txtEMailServer.MaxLength = 50
        Me.txtEMailServer.Name = "txtEMailServer"
        Me.txtEMailServer.Size = New System.Drawing.Size(300, 21)
        Me.txtEMailServer.TabIndex = 0
        Me.txtEMailServer.Tag = "EMAILSERVER"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(160, 18)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "SMTP User:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSMTPUser
        '
        Me.txtSMTPUser.BackColor = System.Drawing.Color.White
        Me.txtSMTPUser.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSMTPUser.Location = New System.Drawing.Point(176, 46)
        Me.txtSMTPUser.MaxLength = 50
        Me.txtSMTPUser.Name = "txtSMTPUser"
        Me.txtSMTPUser.Size = New System.Drawing.Size(300, 21)
        Me.txtSMTPUser.TabIndex = 1
        Me.txtSMTPUser.Tag = "SMTPUSER"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(160, 18)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "SMTP Password:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSMTPPass
        '
        Me.txtSMTPPass.BackColor = System.Drawing.Color.White
        Me.txtSMTPPass.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSMTPPass.Location = New System.Drawing.Point(176, 72)
        Me.txtSMTPPass.MaxLength = 50
        Me.txtSMTPPass.Name = "txtSMTPPass"
        Me.txtSMTPPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSMTPPass.Size = New System.Drawing.Size(300, 21)
        Me.txtSMTPPass.TabIndex = 2
        Me.txtSMTPPass.Tag = "SMTPPASS"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 98)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(160, 18)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Port:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NPort
        '
        Me.C1NPort.DataType = GetType(Integer)
        Me.C1NPort.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NPort.FormatType = C1.Win.C1Input.FormatTypeEnum.[Integer]
        Me.C1NPort.Location = New System.Drawing.Point(176, 98)
        Me.C1NPort.Name = "C1NPort"
        Me.C1NPort.Size = New System.Drawing.Size(80, 19)
        Me.C1NPort.TabIndex = 3
        Me.C1NPort.Tag = "TXTPORT"
        Me.C1NPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ChkSSL
        '
        Me.ChkSSL.Location = New System.Drawing.Point(176, 124)
        Me.ChkSSL.Name = "ChkSSL"
        Me.ChkSSL.Size = New System.Drawing.Size(200, 20)
        Me.ChkSSL.TabIndex = 4
        Me.ChkSSL.Tag = "TXTSSL"
        Me.ChkSSL.Text = "Server Requires SSL"
        '
        'btnSave
        '
        Me.btnSave.AccessibleDescription = ""
        Me.btnSave.AccessibleName = ""
        Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(140, 160)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(80, 27)
        Me.btnSave.TabIndex = 5
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = ""
        Me.btnCancel.AccessibleName = ""
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(280, 160)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 27)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'C1SLight
        '
        Me.C1SLight.SetAutoResize(Me, True)
        '
        'EMailDef
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(500, 200)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtEMailServer)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtSMTPUser)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtSMTPPass)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.C1NPort)
        Me.Controls.Add(Me.ChkSSL)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EMailDef"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "E-Mail Defaults"
        CType(Me.C1NPort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
