<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SysValue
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
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents lblAddr1 As System.Windows.Forms.Label
    Friend WithEvents txtAddr1 As System.Windows.Forms.TextBox
    Friend WithEvents lblAddr2 As System.Windows.Forms.Label
    Friend WithEvents txtAddr2 As System.Windows.Forms.TextBox
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents lblProvince As System.Windows.Forms.Label
    Friend WithEvents txtProvince As System.Windows.Forms.TextBox
    Friend WithEvents lblPostalCode As System.Windows.Forms.Label
    Friend WithEvents txtPostalCode As System.Windows.Forms.TextBox
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents txtFax As System.Windows.Forms.TextBox
    Friend WithEvents lblEMail As System.Windows.Forms.Label
    Friend WithEvents txtEMail As System.Windows.Forms.TextBox
    Friend WithEvents lblWebSite As System.Windows.Forms.Label
    Friend WithEvents txtWebSite As System.Windows.Forms.TextBox
    Friend WithEvents lblCurrency As System.Windows.Forms.Label
    Friend WithEvents CmbCurrency As System.Windows.Forms.ComboBox
    Friend WithEvents lblApptChg As System.Windows.Forms.Label
    Friend WithEvents C1NApptChg As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents lblInvComm1 As System.Windows.Forms.Label
    Friend WithEvents txtInvComm1 As System.Windows.Forms.TextBox
    Friend WithEvents lblInvComm2 As System.Windows.Forms.Label
    Friend WithEvents txtInvComm2 As System.Windows.Forms.TextBox
    Friend WithEvents ChkArCopy As System.Windows.Forms.CheckBox
    Friend WithEvents ChkOffCopy As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBalance As System.Windows.Forms.CheckBox
    Friend WithEvents lblEMailServer As System.Windows.Forms.Label
    Friend WithEvents txtEMailServer As System.Windows.Forms.TextBox
    Friend WithEvents lblSMTPUser As System.Windows.Forms.Label
    Friend WithEvents txtSMTPUser As System.Windows.Forms.TextBox
    Friend WithEvents lblSMTPPass As System.Windows.Forms.Label
    Friend WithEvents txtSMTPPass As System.Windows.Forms.TextBox
    Friend WithEvents lblTxtPort As System.Windows.Forms.Label
    Friend WithEvents C1NTxtPort As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents ChkTxtSSL As System.Windows.Forms.CheckBox
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblCompany = New System.Windows.Forms.Label()
        Me.txtCompany = New System.Windows.Forms.TextBox()
        Me.lblAddr1 = New System.Windows.Forms.Label()
        Me.txtAddr1 = New System.Windows.Forms.TextBox()
        Me.lblAddr2 = New System.Windows.Forms.Label()
        Me.txtAddr2 = New System.Windows.Forms.TextBox()
        Me.lblCity = New System.Windows.Forms.Label()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.lblProvince = New System.Windows.Forms.Label()
        Me.txtProvince = New System.Windows.Forms.TextBox()
        Me.lblPostalCode = New System.Windows.Forms.Label()
        Me.txtPostalCode = New System.Windows.Forms.TextBox()
        Me.lblPhone = New System.Windows.Forms.Label()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.lblFax = New System.Windows.Forms.Label()
        Me.txtFax = New System.Windows.Forms.TextBox()
        Me.lblEMail = New System.Windows.Forms.Label()
        Me.txtEMail = New System.Windows.Forms.TextBox()
        Me.lblWebSite = New System.Windows.Forms.Label()
        Me.txtWebSite = New System.Windows.Forms.TextBox()
        Me.lblCurrency = New System.Windows.Forms.Label()
        Me.CmbCurrency = New System.Windows.Forms.ComboBox()
        Me.lblApptChg = New System.Windows.Forms.Label()
        Me.C1NApptChg = New C1.Win.C1Input.C1NumericEdit()
        Me.lblInvComm1 = New System.Windows.Forms.Label()
        Me.txtInvComm1 = New System.Windows.Forms.TextBox()
        Me.lblInvComm2 = New System.Windows.Forms.Label()
        Me.txtInvComm2 = New System.Windows.Forms.TextBox()
        Me.ChkArCopy = New System.Windows.Forms.CheckBox()
        Me.ChkOffCopy = New System.Windows.Forms.CheckBox()
        Me.ChkBalance = New System.Windows.Forms.CheckBox()
        Me.lblEMailServer = New System.Windows.Forms.Label()
        Me.txtEMailServer = New System.Windows.Forms.TextBox()
        Me.lblSMTPUser = New System.Windows.Forms.Label()
        Me.txtSMTPUser = New System.Windows.Forms.TextBox()
        Me.lblSMTPPass = New System.Windows.Forms.Label()
        Me.txtSMTPPass = New System.Windows.Forms.TextBox()
        Me.lblTxtPort = New System.Windows.Forms.Label()
        Me.C1NTxtPort = New C1.Win.C1Input.C1NumericEdit()
        Me.ChkTxtSSL = New System.Windows.Forms.CheckBox()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        CType(Me.C1NApptChg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NTxtPort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCompany
        '
        Me.lblCompany.Location = New System.Drawing.Point(10, 14)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(136, 20)
        Me.lblCompany.TabIndex = 0
        Me.lblCompany.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCompany.Text = "Company Name:"
        '
        'txtCompany
        '
        Me.txtCompany.MaxLength = 50
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtCompany, "AR_Form_SysValue.htm#SysValue_txtCompany")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtCompany, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCompany.Location = New System.Drawing.Point(150, 14)
        Me.txtCompany.Name = "txtCompany"
        Me.CNetHelpProvider.SetShowHelp(Me.txtCompany, True)
        Me.txtCompany.Size = New System.Drawing.Size(330, 20)
        Me.txtCompany.TabIndex = 1
        '
        'lblAddr1
        '
        Me.lblAddr1.Location = New System.Drawing.Point(10, 39)
        Me.lblAddr1.Name = "lblAddr1"
        Me.lblAddr1.Size = New System.Drawing.Size(136, 20)
        Me.lblAddr1.TabIndex = 2
        Me.lblAddr1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAddr1.Text = "Address:"
        '
        'txtAddr1
        '
        Me.txtAddr1.MaxLength = 40
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtAddr1, "AR_Form_SysValue.htm#SysValue_txtAddr1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtAddr1, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtAddr1.Location = New System.Drawing.Point(150, 39)
        Me.txtAddr1.Name = "txtAddr1"
        Me.CNetHelpProvider.SetShowHelp(Me.txtAddr1, True)
        Me.txtAddr1.Size = New System.Drawing.Size(330, 20)
        Me.txtAddr1.TabIndex = 3
        '
        'lblAddr2
        '
        Me.lblAddr2.Location = New System.Drawing.Point(10, 64)
        Me.lblAddr2.Name = "lblAddr2"
        Me.lblAddr2.Size = New System.Drawing.Size(136, 20)
        Me.lblAddr2.TabIndex = 4
        Me.lblAddr2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAddr2
        '
        Me.txtAddr2.MaxLength = 40
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtAddr2, "AR_Form_SysValue.htm#SysValue_txtAddr2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtAddr2, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtAddr2.Location = New System.Drawing.Point(150, 64)
        Me.txtAddr2.Name = "txtAddr2"
        Me.CNetHelpProvider.SetShowHelp(Me.txtAddr2, True)
        Me.txtAddr2.Size = New System.Drawing.Size(330, 20)
        Me.txtAddr2.TabIndex = 5
        '
        'lblCity
        '
        Me.lblCity.Location = New System.Drawing.Point(10, 89)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(136, 20)
        Me.lblCity.TabIndex = 6
        Me.lblCity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCity.Text = "City:"
        '
        'txtCity
        '
        Me.txtCity.MaxLength = 25
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtCity, "AR_Form_SysValue.htm#SysValue_txtCity")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtCity, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCity.Location = New System.Drawing.Point(150, 89)
        Me.txtCity.Name = "txtCity"
        Me.CNetHelpProvider.SetShowHelp(Me.txtCity, True)
        Me.txtCity.Size = New System.Drawing.Size(200, 20)
        Me.txtCity.TabIndex = 7
        '
        'lblProvince
        '
        Me.lblProvince.Location = New System.Drawing.Point(10, 114)
        Me.lblProvince.Name = "lblProvince"
        Me.lblProvince.Size = New System.Drawing.Size(136, 20)
        Me.lblProvince.TabIndex = 8
        Me.lblProvince.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblProvince.Text = "Province / State:"
        '
        'txtProvince
        '
        Me.txtProvince.MaxLength = 2
        Me.txtProvince.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtProvince, "AR_Form_SysValue.htm#SysValue_txtProvince")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtProvince, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtProvince.Location = New System.Drawing.Point(150, 114)
        Me.txtProvince.Name = "txtProvince"
        Me.CNetHelpProvider.SetShowHelp(Me.txtProvince, True)
        Me.txtProvince.Size = New System.Drawing.Size(40, 20)
        Me.txtProvince.TabIndex = 9
        '
        'lblPostalCode
        '
        Me.lblPostalCode.Location = New System.Drawing.Point(10, 139)
        Me.lblPostalCode.Name = "lblPostalCode"
        Me.lblPostalCode.Size = New System.Drawing.Size(136, 20)
        Me.lblPostalCode.TabIndex = 10
        Me.lblPostalCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblPostalCode.Text = "Postal Code:"
        '
        'txtPostalCode
        '
        Me.txtPostalCode.MaxLength = 11
        Me.txtPostalCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtPostalCode, "AR_Form_SysValue.htm#SysValue_txtPostalCode")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtPostalCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPostalCode.Location = New System.Drawing.Point(150, 139)
        Me.txtPostalCode.Name = "txtPostalCode"
        Me.CNetHelpProvider.SetShowHelp(Me.txtPostalCode, True)
        Me.txtPostalCode.Size = New System.Drawing.Size(110, 20)
        Me.txtPostalCode.TabIndex = 11
        '
        'lblPhone
        '
        Me.lblPhone.Location = New System.Drawing.Point(10, 164)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(136, 20)
        Me.lblPhone.TabIndex = 12
        Me.lblPhone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblPhone.Text = "Phone:"
        '
        'txtPhone
        '
        Me.txtPhone.MaxLength = 14
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtPhone, "AR_Form_SysValue.htm#SysValue_txtPhone")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtPhone, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPhone.Location = New System.Drawing.Point(150, 164)
        Me.txtPhone.Name = "txtPhone"
        Me.CNetHelpProvider.SetShowHelp(Me.txtPhone, True)
        Me.txtPhone.Size = New System.Drawing.Size(140, 20)
        Me.txtPhone.TabIndex = 13
        '
        'lblFax
        '
        Me.lblFax.Location = New System.Drawing.Point(10, 189)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(136, 20)
        Me.lblFax.TabIndex = 14
        Me.lblFax.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblFax.Text = "Fax:"
        '
        'txtFax
        '
        Me.txtFax.MaxLength = 14
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtFax, "AR_Form_SysValue.htm#SysValue_txtFax")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtFax, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtFax.Location = New System.Drawing.Point(150, 189)
        Me.txtFax.Name = "txtFax"
        Me.CNetHelpProvider.SetShowHelp(Me.txtFax, True)
        Me.txtFax.Size = New System.Drawing.Size(140, 20)
        Me.txtFax.TabIndex = 15
        '
        'lblEMail
        '
        Me.lblEMail.Location = New System.Drawing.Point(10, 214)
        Me.lblEMail.Name = "lblEMail"
        Me.lblEMail.Size = New System.Drawing.Size(136, 20)
        Me.lblEMail.TabIndex = 16
        Me.lblEMail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblEMail.Text = "E-Mail:"
        '
        'txtEMail
        '
        Me.txtEMail.MaxLength = 50
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtEMail, "AR_Form_SysValue.htm#SysValue_txtEMail")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtEMail, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtEMail.Location = New System.Drawing.Point(150, 214)
        Me.txtEMail.Name = "txtEMail"
        Me.CNetHelpProvider.SetShowHelp(Me.txtEMail, True)
        Me.txtEMail.Size = New System.Drawing.Size(330, 20)
        Me.txtEMail.TabIndex = 17
        '
        'lblWebSite
        '
        Me.lblWebSite.Location = New System.Drawing.Point(10, 239)
        Me.lblWebSite.Name = "lblWebSite"
        Me.lblWebSite.Size = New System.Drawing.Size(136, 20)
        Me.lblWebSite.TabIndex = 18
        Me.lblWebSite.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblWebSite.Text = "Web Site:"
        '
        'txtWebSite
        '
        Me.txtWebSite.MaxLength = 50
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtWebSite, "AR_Form_SysValue.htm#SysValue_txtWebSite")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtWebSite, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtWebSite.Location = New System.Drawing.Point(150, 239)
        Me.txtWebSite.Name = "txtWebSite"
        Me.CNetHelpProvider.SetShowHelp(Me.txtWebSite, True)
        Me.txtWebSite.Size = New System.Drawing.Size(330, 20)
        Me.txtWebSite.TabIndex = 19
        '
        'lblCurrency
        '
        Me.lblCurrency.Location = New System.Drawing.Point(500, 14)
        Me.lblCurrency.Name = "lblCurrency"
        Me.lblCurrency.Size = New System.Drawing.Size(160, 20)
        Me.lblCurrency.TabIndex = 20
        Me.lblCurrency.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCurrency.Text = "Default Currency:"
        '
        'CmbCurrency
        '
        Me.CmbCurrency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CNetHelpProvider.SetHelpKeyword(Me.CmbCurrency, "AR_Form_SysValue.htm#SysValue_CmbCurrency")
        Me.CNetHelpProvider.SetHelpNavigator(Me.CmbCurrency, System.Windows.Forms.HelpNavigator.Topic)
        Me.CmbCurrency.Location = New System.Drawing.Point(664, 14)
        Me.CmbCurrency.Name = "CmbCurrency"
        Me.CNetHelpProvider.SetShowHelp(Me.CmbCurrency, True)
        Me.CmbCurrency.Size = New System.Drawing.Size(80, 21)
        Me.CmbCurrency.TabIndex = 21
        '
        'lblApptChg
        '
        Me.lblApptChg.Location = New System.Drawing.Point(500, 39)
        Me.lblApptChg.Name = "lblApptChg"
        Me.lblApptChg.Size = New System.Drawing.Size(160, 20)
        Me.lblApptChg.TabIndex = 22
        Me.lblApptChg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblApptChg.Text = "Appointment Charge:"
        '
        'C1NApptChg
        '
        Me.C1NApptChg.BackColor = System.Drawing.Color.White
        Me.C1NApptChg.FormatType = C1.Win.C1Input.FormatTypeEnum.StandardNumber
        Me.C1NApptChg.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1NApptChg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NApptChg.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.C1NApptChg.Tag = "APPTCHG"
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NApptChg, "AR_Form_SysValue.htm#SysValue_C1NApptChg")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NApptChg, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NApptChg.Location = New System.Drawing.Point(664, 39)
        Me.C1NApptChg.Name = "C1NApptChg"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NApptChg, True)
        Me.C1NApptChg.Size = New System.Drawing.Size(110, 20)
        Me.C1NApptChg.TabIndex = 23
        '
        'lblInvComm1
        '
        Me.lblInvComm1.Location = New System.Drawing.Point(500, 64)
        Me.lblInvComm1.Name = "lblInvComm1"
        Me.lblInvComm1.Size = New System.Drawing.Size(160, 20)
        Me.lblInvComm1.TabIndex = 24
        Me.lblInvComm1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblInvComm1.Text = "Invoice Comment 1:"
        '
        'txtInvComm1
        '
        Me.txtInvComm1.MaxLength = 100
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtInvComm1, "AR_Form_SysValue.htm#SysValue_txtInvComm1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtInvComm1, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtInvComm1.Location = New System.Drawing.Point(664, 64)
        Me.txtInvComm1.Name = "txtInvComm1"
        Me.CNetHelpProvider.SetShowHelp(Me.txtInvComm1, True)
        Me.txtInvComm1.Size = New System.Drawing.Size(300, 20)
        Me.txtInvComm1.TabIndex = 25
        '
        'lblInvComm2
        '
        Me.lblInvComm2.Location = New System.Drawing.Point(500, 89)
        Me.lblInvComm2.Name = "lblInvComm2"
        Me.lblInvComm2.Size = New System.Drawing.Size(160, 20)
        Me.lblInvComm2.TabIndex = 26
        Me.lblInvComm2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblInvComm2.Text = "Invoice Comment 2:"
        '
        'txtInvComm2
        '
        Me.txtInvComm2.MaxLength = 100
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtInvComm2, "AR_Form_SysValue.htm#SysValue_txtInvComm2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtInvComm2, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtInvComm2.Location = New System.Drawing.Point(664, 89)
        Me.txtInvComm2.Name = "txtInvComm2"
        Me.CNetHelpProvider.SetShowHelp(Me.txtInvComm2, True)
        Me.txtInvComm2.Size = New System.Drawing.Size(300, 20)
        Me.txtInvComm2.TabIndex = 27
        '
        'ChkArCopy
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkArCopy, "AR_Form_SysValue.htm#SysValue_ChkArCopy")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkArCopy, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkArCopy.Location = New System.Drawing.Point(664, 114)
        Me.ChkArCopy.Name = "ChkArCopy"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkArCopy, True)
        Me.ChkArCopy.Size = New System.Drawing.Size(300, 20)
        Me.ChkArCopy.TabIndex = 28
        Me.ChkArCopy.Text = "Print Accounting Copy of Invoices"
        '
        'ChkOffCopy
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkOffCopy, "AR_Form_SysValue.htm#SysValue_ChkOffCopy")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkOffCopy, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkOffCopy.Location = New System.Drawing.Point(664, 136)
        Me.ChkOffCopy.Name = "ChkOffCopy"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkOffCopy, True)
        Me.ChkOffCopy.Size = New System.Drawing.Size(300, 20)
        Me.ChkOffCopy.TabIndex = 29
        Me.ChkOffCopy.Text = "Print Office Copy of Invoices"
        '
        'ChkBalance
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkBalance, "AR_Form_SysValue.htm#SysValue_ChkBalance")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkBalance, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkBalance.Location = New System.Drawing.Point(664, 158)
        Me.ChkBalance.Name = "ChkBalance"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkBalance, True)
        Me.ChkBalance.Size = New System.Drawing.Size(300, 20)
        Me.ChkBalance.TabIndex = 30
        Me.ChkBalance.Text = "Print Outstanding Balance on Invoices"
        '
        'lblEMailServer
        '
        Me.lblEMailServer.Location = New System.Drawing.Point(500, 185)
        Me.lblEMailServer.Name = "lblEMailServer"
        Me.lblEMailServer.Size = New System.Drawing.Size(160, 20)
        Me.lblEMailServer.TabIndex = 31
        Me.lblEMailServer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblEMailServer.Text = "E-Mail Server:"
        '
        'txtEMailServer
        '
        Me.txtEMailServer.MaxLength = 50
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtEMailServer, "AR_Form_SysValue.htm#SysValue_txtEMailServer")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtEMailServer, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtEMailServer.Location = New System.Drawing.Point(664, 185)
        Me.txtEMailServer.Name = "txtEMailServer"
        Me.CNetHelpProvider.SetShowHelp(Me.txtEMailServer, True)
        Me.txtEMailServer.Size = New System.Drawing.Size(300, 20)
        Me.txtEMailServer.TabIndex = 32
        '
        'lblSMTPUser
        '
        Me.lblSMTPUser.Location = New System.Drawing.Point(500, 210)
        Me.lblSMTPUser.Name = "lblSMTPUser"
        Me.lblSMTPUser.Size = New System.Drawing.Size(160, 20)
        Me.lblSMTPUser.TabIndex = 33
        Me.lblSMTPUser.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSMTPUser.Text = "SMTP User:"
        '
        'txtSMTPUser
        '
        Me.txtSMTPUser.MaxLength = 50
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtSMTPUser, "AR_Form_SysValue.htm#SysValue_txtSMTPUser")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtSMTPUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSMTPUser.Location = New System.Drawing.Point(664, 210)
        Me.txtSMTPUser.Name = "txtSMTPUser"
        Me.CNetHelpProvider.SetShowHelp(Me.txtSMTPUser, True)
        Me.txtSMTPUser.Size = New System.Drawing.Size(200, 20)
        Me.txtSMTPUser.TabIndex = 34
        '
        'lblSMTPPass
        '
        Me.lblSMTPPass.Location = New System.Drawing.Point(500, 235)
        Me.lblSMTPPass.Name = "lblSMTPPass"
        Me.lblSMTPPass.Size = New System.Drawing.Size(160, 20)
        Me.lblSMTPPass.TabIndex = 35
        Me.lblSMTPPass.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSMTPPass.Text = "SMTP Password:"
        '
        'txtSMTPPass
        '
        Me.txtSMTPPass.MaxLength = 40
        Me.txtSMTPPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtSMTPPass, "AR_Form_SysValue.htm#SysValue_txtSMTPPass")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtSMTPPass, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSMTPPass.Location = New System.Drawing.Point(664, 235)
        Me.txtSMTPPass.Name = "txtSMTPPass"
        Me.CNetHelpProvider.SetShowHelp(Me.txtSMTPPass, True)
        Me.txtSMTPPass.Size = New System.Drawing.Size(200, 20)
        Me.txtSMTPPass.TabIndex = 36
        '
        'lblTxtPort
        '
        Me.lblTxtPort.Location = New System.Drawing.Point(500, 260)
        Me.lblTxtPort.Name = "lblTxtPort"
        Me.lblTxtPort.Size = New System.Drawing.Size(160, 20)
        Me.lblTxtPort.TabIndex = 37
        Me.lblTxtPort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTxtPort.Text = "SMTP Port:"
        '
        'C1NTxtPort
        '
        Me.C1NTxtPort.BackColor = System.Drawing.Color.White
        Me.C1NTxtPort.FormatType = C1.Win.C1Input.FormatTypeEnum.Integer
        Me.C1NTxtPort.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1NTxtPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NTxtPort.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.C1NTxtPort.Tag = "TXTPORT"
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NTxtPort, "AR_Form_SysValue.htm#SysValue_C1NTxtPort")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NTxtPort, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NTxtPort.Location = New System.Drawing.Point(664, 260)
        Me.C1NTxtPort.Name = "C1NTxtPort"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NTxtPort, True)
        Me.C1NTxtPort.Size = New System.Drawing.Size(80, 20)
        Me.C1NTxtPort.TabIndex = 38
        '
        'ChkTxtSSL
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkTxtSSL, "AR_Form_SysValue.htm#SysValue_ChkTxtSSL")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkTxtSSL, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkTxtSSL.Location = New System.Drawing.Point(664, 285)
        Me.ChkTxtSSL.Name = "ChkTxtSSL"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkTxtSSL, True)
        Me.ChkTxtSSL.Size = New System.Drawing.Size(200, 20)
        Me.ChkTxtSSL.TabIndex = 39
        Me.ChkTxtSSL.Text = "Use SSL"
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 316)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.gbHorvRule.Size = New System.Drawing.Size(990, 2)
        Me.gbHorvRule.TabIndex = 40
        Me.gbHorvRule.TabStop = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnSave, "AR_Form_SysValue.htm#SysValue_btnSave")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnSave, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnSave.Location = New System.Drawing.Point(330, 328)
        Me.btnSave.Name = "btnSave"
        Me.CNetHelpProvider.SetShowHelp(Me.btnSave, True)
        Me.btnSave.Size = New System.Drawing.Size(130, 27)
        Me.btnSave.TabIndex = 41
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnCancel, "AR_Form_SysValue.htm#SysValue_btnCancel")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnCancel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnCancel.Location = New System.Drawing.Point(530, 328)
        Me.btnCancel.Name = "btnCancel"
        Me.CNetHelpProvider.SetShowHelp(Me.btnCancel, True)
        Me.btnCancel.Size = New System.Drawing.Size(130, 27)
        Me.btnCancel.TabIndex = 42
        Me.btnCancel.Text = "E&xit"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "AR.chm"
        '
        'SysValue
        '
        Me.C1SL.SetAutoResize(Me, True)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(990, 368)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.ChkTxtSSL)
        Me.Controls.Add(Me.C1NTxtPort)
        Me.Controls.Add(Me.lblTxtPort)
        Me.Controls.Add(Me.txtSMTPPass)
        Me.Controls.Add(Me.lblSMTPPass)
        Me.Controls.Add(Me.txtSMTPUser)
        Me.Controls.Add(Me.lblSMTPUser)
        Me.Controls.Add(Me.txtEMailServer)
        Me.Controls.Add(Me.lblEMailServer)
        Me.Controls.Add(Me.ChkBalance)
        Me.Controls.Add(Me.ChkOffCopy)
        Me.Controls.Add(Me.ChkArCopy)
        Me.Controls.Add(Me.txtInvComm2)
        Me.Controls.Add(Me.lblInvComm2)
        Me.Controls.Add(Me.txtInvComm1)
        Me.Controls.Add(Me.lblInvComm1)
        Me.Controls.Add(Me.C1NApptChg)
        Me.Controls.Add(Me.lblApptChg)
        Me.Controls.Add(Me.CmbCurrency)
        Me.Controls.Add(Me.lblCurrency)
        Me.Controls.Add(Me.txtWebSite)
        Me.Controls.Add(Me.lblWebSite)
        Me.Controls.Add(Me.txtEMail)
        Me.Controls.Add(Me.lblEMail)
        Me.Controls.Add(Me.txtFax)
        Me.Controls.Add(Me.lblFax)
        Me.Controls.Add(Me.txtPhone)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.txtPostalCode)
        Me.Controls.Add(Me.lblPostalCode)
        Me.Controls.Add(Me.txtProvince)
        Me.Controls.Add(Me.lblProvince)
        Me.Controls.Add(Me.txtCity)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.txtAddr2)
        Me.Controls.Add(Me.lblAddr2)
        Me.Controls.Add(Me.txtAddr1)
        Me.Controls.Add(Me.lblAddr1)
        Me.Controls.Add(Me.txtCompany)
        Me.Controls.Add(Me.lblCompany)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.CNetHelpProvider.SetHelpKeyword(Me, "AR_Form_SysValue.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SysValue"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Company and Invoice Defaults"
        CType(Me.C1NTxtPort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NApptChg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
