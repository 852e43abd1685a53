<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmUser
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
    Friend WithEvents DbGUser As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtLoginId As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtEMail As System.Windows.Forms.TextBox
    Friend WithEvents DgvRights As System.Windows.Forms.DataGridView
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.DbGUser = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnDel = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtLoginId = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtUserName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtEMail = New System.Windows.Forms.TextBox()
        Me.DgvRights = New System.Windows.Forms.DataGridView()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        CType(Me.DbGUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvRights, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DbGUser
        '
        Me.DbGUser.AllowUpdate = False
        Me.DbGUser.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DbGUser.Caption = "System Users"
        Me.DbGUser.CaptionHeight = 17
        Me.DbGUser.ForeColor = System.Drawing.Color.Red
        Me.DbGUser.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.DbGUser.RowHeight = 18
        Me.DbGUser.RowSubDividerColor = System.Drawing.Color.White
        Me.DbGUser.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.Office2010Blue
        Me.CNetHelpProvider.SetHelpKeyword(Me.DbGUser, "AR_Form_FrmUser.htm#FrmUser_DbGUser")
        Me.CNetHelpProvider.SetHelpNavigator(Me.DbGUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.DbGUser.Location = New System.Drawing.Point(10, 10)
        Me.DbGUser.Name = "DbGUser"
        Me.CNetHelpProvider.SetShowHelp(Me.DbGUser, True)
        Me.DbGUser.Size = New System.Drawing.Size(400, 355)
        Me.DbGUser.TabIndex = 0
        Me.DbGUser.Text = "System Users"
        '
        'btnAdd
        '
        Me.btnAdd.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnAdd, "AR_Form_FrmUser.htm#FrmUser_btnAdd")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnAdd, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnAdd.Location = New System.Drawing.Point(10, 375)
        Me.btnAdd.Name = "btnAdd"
        Me.CNetHelpProvider.SetShowHelp(Me.btnAdd, True)
        Me.btnAdd.Size = New System.Drawing.Size(95, 27)
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.Text = "&Add"
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'btnEdit
        '
        Me.btnEdit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnEdit, "AR_Form_FrmUser.htm#FrmUser_btnEdit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnEdit.Location = New System.Drawing.Point(112, 375)
        Me.btnEdit.Name = "btnEdit"
        Me.CNetHelpProvider.SetShowHelp(Me.btnEdit, True)
        Me.btnEdit.Size = New System.Drawing.Size(95, 27)
        Me.btnEdit.TabIndex = 2
        Me.btnEdit.Text = "&Edit"
        Me.btnEdit.UseVisualStyleBackColor = False
        '
        'btnDel
        '
        Me.btnDel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnDel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnDel, "AR_Form_FrmUser.htm#FrmUser_btnDel")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnDel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnDel.Location = New System.Drawing.Point(214, 375)
        Me.btnDel.Name = "btnDel"
        Me.CNetHelpProvider.SetShowHelp(Me.btnDel, True)
        Me.btnDel.Size = New System.Drawing.Size(95, 27)
        Me.btnDel.TabIndex = 3
        Me.btnDel.Text = "&Delete"
        Me.btnDel.UseVisualStyleBackColor = False
        '
        'BtnExit
        '
        Me.BtnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.BtnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.BtnExit, "AR_Form_FrmUser.htm#FrmUser_BtnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.BtnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.BtnExit.Location = New System.Drawing.Point(316, 375)
        Me.BtnExit.Name = "BtnExit"
        Me.CNetHelpProvider.SetShowHelp(Me.BtnExit, True)
        Me.BtnExit.Size = New System.Drawing.Size(95, 27)
        Me.BtnExit.TabIndex = 4
        Me.BtnExit.Text = "E&xit"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(420, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 20)
        Me.Label1.TabIndex = 5
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1.Text = "Login ID:"
        '
        'txtLoginId
        '
        Me.txtLoginId.MaxLength = 10
        Me.txtLoginId.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtLoginId, "AR_Form_FrmUser.htm#FrmUser_txtLoginId")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtLoginId, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtLoginId.Location = New System.Drawing.Point(534, 10)
        Me.txtLoginId.Name = "txtLoginId"
        Me.CNetHelpProvider.SetShowHelp(Me.txtLoginId, True)
        Me.txtLoginId.Size = New System.Drawing.Size(120, 20)
        Me.txtLoginId.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(420, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 20)
        Me.Label2.TabIndex = 7
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label2.Text = "User Name:"
        '
        'txtUserName
        '
        Me.txtUserName.MaxLength = 40
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtUserName, "AR_Form_FrmUser.htm#FrmUser_txtUserName")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtUserName, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtUserName.Location = New System.Drawing.Point(534, 35)
        Me.txtUserName.Name = "txtUserName"
        Me.CNetHelpProvider.SetShowHelp(Me.txtUserName, True)
        Me.txtUserName.Size = New System.Drawing.Size(260, 20)
        Me.txtUserName.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(420, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 20)
        Me.Label3.TabIndex = 9
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label3.Text = "Password:"
        '
        'txtPassword
        '
        Me.txtPassword.MaxLength = 12
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtPassword, "AR_Form_FrmUser.htm#FrmUser_txtPassword")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtPassword, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPassword.Location = New System.Drawing.Point(534, 60)
        Me.txtPassword.Name = "txtPassword"
        Me.CNetHelpProvider.SetShowHelp(Me.txtPassword, True)
        Me.txtPassword.Size = New System.Drawing.Size(150, 20)
        Me.txtPassword.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(420, 85)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 20)
        Me.Label4.TabIndex = 11
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label4.Text = "E-Mail:"
        '
        'txtEMail
        '
        Me.txtEMail.MaxLength = 50
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtEMail, "AR_Form_FrmUser.htm#FrmUser_txtEMail")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtEMail, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtEMail.Location = New System.Drawing.Point(534, 85)
        Me.txtEMail.Name = "txtEMail"
        Me.CNetHelpProvider.SetShowHelp(Me.txtEMail, True)
        Me.txtEMail.Size = New System.Drawing.Size(260, 20)
        Me.txtEMail.TabIndex = 12
        '
        'DgvRights
        '
        Me.DgvRights.AllowUserToAddRows = False
        Me.DgvRights.AllowUserToDeleteRows = False
        Me.DgvRights.AllowUserToResizeRows = False
        Me.DgvRights.RowHeadersVisible = False
        Me.DgvRights.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DgvRights.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.CNetHelpProvider.SetHelpKeyword(Me.DgvRights, "AR_Form_FrmUser.htm#FrmUser_DgvRights")
        Me.CNetHelpProvider.SetHelpNavigator(Me.DgvRights, System.Windows.Forms.HelpNavigator.Topic)
        Me.DgvRights.Location = New System.Drawing.Point(420, 115)
        Me.DgvRights.Name = "DgvRights"
        Me.CNetHelpProvider.SetShowHelp(Me.DgvRights, True)
        Me.DgvRights.Size = New System.Drawing.Size(374, 250)
        Me.DgvRights.TabIndex = 13
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnSave, "AR_Form_FrmUser.htm#FrmUser_btnSave")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnSave, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnSave.Location = New System.Drawing.Point(534, 375)
        Me.btnSave.Name = "btnSave"
        Me.CNetHelpProvider.SetShowHelp(Me.btnSave, True)
        Me.btnSave.Size = New System.Drawing.Size(130, 27)
        Me.btnSave.TabIndex = 14
        Me.btnSave.Text = "&Save User"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "AR.chm"
        '
        'FrmUser
        '
        Me.C1SL.SetAutoResize(Me, True)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(806, 414)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.DgvRights)
        Me.Controls.Add(Me.txtEMail)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtUserName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtLoginId)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.btnDel)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.DbGUser)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.CNetHelpProvider.SetHelpKeyword(Me, "AR_Form_FrmUser.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmUser"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "User Maintenance"
        CType(Me.DgvRights, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DbGUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
