Imports C1.Win.C1Input

Partial Class DispBal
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

    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents lblCust As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1NOutstandCDN As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents C1NOutStandUSD As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents C1NUsdBD As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents C1NCdnBD As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DispBal))
        Me.Label3 = New System.Windows.Forms.Label()
        Me.C1NOutstandCDN = New C1.Win.C1Input.C1NumericEdit()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblCust = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.C1NOutStandUSD = New C1.Win.C1Input.C1NumericEdit()
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.C1NUsdBD = New C1.Win.C1Input.C1NumericEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.C1NCdnBD = New C1.Win.C1Input.C1NumericEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        CType(Me.C1NOutstandCDN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NOutStandUSD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NUsdBD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NCdnBD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label3, "AR_Form_DispBal.htm#DispBal_Label3")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(16, 55)
        Me.Label3.Name = "Label3"
        Me.CNetHelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(248, 18)
        Me.Label3.TabIndex = 139
        Me.Label3.Text = "CDN - Total Outstanding Balance:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NOutstandCDN
        '
        Me.C1NOutstandCDN.BackColor = System.Drawing.Color.White
        Me.C1NOutstandCDN.DataType = GetType(Double)
        Me.C1NOutstandCDN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NOutstandCDN.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NOutstandCDN, "AR_Form_DispBal.htm#DispBal_C1NOutstandCDN")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NOutstandCDN, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NOutstandCDN.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1NOutstandCDN.Location = New System.Drawing.Point(265, 55)
        Me.C1NOutstandCDN.Name = "C1NOutstandCDN"
        Me.C1NOutstandCDN.ReadOnly = True
        Me.CNetHelpProvider.SetShowHelp(Me.C1NOutstandCDN, True)
        Me.C1NOutstandCDN.Size = New System.Drawing.Size(192, 20)
        Me.C1NOutstandCDN.TabIndex = 2
        Me.C1NOutstandCDN.Tag = Nothing
        Me.C1NOutstandCDN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnExit
        '
        Me.btnExit.AccessibleDescription = ""
        Me.btnExit.AccessibleName = ""
        Me.btnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnExit, "AR_Form_DispBal.htm#DispBal_btnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnExit.Location = New System.Drawing.Point(224, 219)
        Me.btnExit.Name = "btnExit"
        Me.CNetHelpProvider.SetShowHelp(Me.btnExit, True)
        Me.btnExit.Size = New System.Drawing.Size(90, 27)
        Me.btnExit.TabIndex = 0
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox1, "AR_Form_DispBal.htm#DispBal_GroupBox1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 117)
        Me.GroupBox1.Name = "GroupBox1"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(518, 2)
        Me.GroupBox1.TabIndex = 135
        Me.GroupBox1.TabStop = False
        '
        'lblCust
        '
        Me.lblCust.BackColor = System.Drawing.Color.SkyBlue
        Me.lblCust.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCust.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblCust, "AR_Form_DispBal.htm#DispBal_lblCust")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblCust, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCust.Location = New System.Drawing.Point(11, 19)
        Me.lblCust.Name = "lblCust"
        Me.CNetHelpProvider.SetShowHelp(Me.lblCust, True)
        Me.lblCust.Size = New System.Drawing.Size(488, 19)
        Me.lblCust.TabIndex = 126
        Me.lblCust.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label1, "AR_Form_DispBal.htm#DispBal_Label1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(19, 83)
        Me.Label1.Name = "Label1"
        Me.CNetHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(245, 18)
        Me.Label1.TabIndex = 141
        Me.Label1.Text = "USD - Total Outstanding Balance:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NOutStandUSD
        '
        Me.C1NOutStandUSD.BackColor = System.Drawing.Color.White
        Me.C1NOutStandUSD.DataType = GetType(Double)
        Me.C1NOutStandUSD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NOutStandUSD.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NOutStandUSD, "AR_Form_DispBal.htm#DispBal_C1NOutStandUSD")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NOutStandUSD, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NOutStandUSD.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1NOutStandUSD.Location = New System.Drawing.Point(265, 83)
        Me.C1NOutStandUSD.Name = "C1NOutStandUSD"
        Me.C1NOutStandUSD.ReadOnly = True
        Me.CNetHelpProvider.SetShowHelp(Me.C1NOutStandUSD, True)
        Me.C1NOutStandUSD.Size = New System.Drawing.Size(192, 20)
        Me.C1NOutStandUSD.TabIndex = 140
        Me.C1NOutStandUSD.Tag = Nothing
        Me.C1NOutStandUSD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "AR.chm"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label2, "AR_Form_DispBal.htm#DispBal_Label1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(19, 183)
        Me.Label2.Name = "Label2"
        Me.CNetHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(245, 18)
        Me.Label2.TabIndex = 145
        Me.Label2.Text = "USD - Total Outstanding Balance:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NUsdBD
        '
        Me.C1NUsdBD.BackColor = System.Drawing.Color.White
        Me.C1NUsdBD.DataType = GetType(Double)
        Me.C1NUsdBD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NUsdBD.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NUsdBD, "AR_Form_DispBal.htm#DispBal_C1NOutStandUSD")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NUsdBD, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NUsdBD.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1NUsdBD.Location = New System.Drawing.Point(265, 183)
        Me.C1NUsdBD.Name = "C1NUsdBD"
        Me.C1NUsdBD.ReadOnly = True
        Me.CNetHelpProvider.SetShowHelp(Me.C1NUsdBD, True)
        Me.C1NUsdBD.Size = New System.Drawing.Size(192, 20)
        Me.C1NUsdBD.TabIndex = 144
        Me.C1NUsdBD.Tag = Nothing
        Me.C1NUsdBD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label4, "AR_Form_DispBal.htm#DispBal_Label3")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label4, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label4.Location = New System.Drawing.Point(16, 155)
        Me.Label4.Name = "Label4"
        Me.CNetHelpProvider.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(248, 18)
        Me.Label4.TabIndex = 143
        Me.Label4.Text = "CDN - Total Outstanding Balance:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NCdnBD
        '
        Me.C1NCdnBD.BackColor = System.Drawing.Color.White
        Me.C1NCdnBD.DataType = GetType(Double)
        Me.C1NCdnBD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NCdnBD.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NCdnBD, "AR_Form_DispBal.htm#DispBal_C1NOutstandCDN")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NCdnBD, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NCdnBD.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1NCdnBD.Location = New System.Drawing.Point(265, 155)
        Me.C1NCdnBD.Name = "C1NCdnBD"
        Me.C1NCdnBD.ReadOnly = True
        Me.CNetHelpProvider.SetShowHelp(Me.C1NCdnBD, True)
        Me.C1NCdnBD.Size = New System.Drawing.Size(192, 20)
        Me.C1NCdnBD.TabIndex = 142
        Me.C1NCdnBD.Tag = Nothing
        Me.C1NCdnBD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.SkyBlue
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label5, "AR_Form_DispBal.htm#DispBal_lblCust")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label5, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label5.Location = New System.Drawing.Point(14, 128)
        Me.Label5.Name = "Label5"
        Me.CNetHelpProvider.SetShowHelp(Me.Label5, True)
        Me.Label5.Size = New System.Drawing.Size(488, 19)
        Me.Label5.TabIndex = 146
        Me.Label5.Text = "Outstanding balance Including Invoices Marked as Bad Debt"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox2, "AR_Form_DispBal.htm#DispBal_GroupBox1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox2, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 211)
        Me.GroupBox2.Name = "GroupBox2"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox2, True)
        Me.GroupBox2.Size = New System.Drawing.Size(518, 2)
        Me.GroupBox2.TabIndex = 147
        Me.GroupBox2.TabStop = False
        '
        'C1SLight
        '
        Me.C1SLight.SetAutoResize(Me, True)
        '
        'DispBal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(517, 254)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.C1NUsdBD)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.C1NCdnBD)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.C1NOutStandUSD)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblCust)
        Me.Controls.Add(Me.C1NOutstandCDN)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.CNetHelpProvider.SetHelpKeyword(Me, "AR_Form_DispBal.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DispBal"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Customer Oustanding Balance"
        CType(Me.C1NOutstandCDN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NOutStandUSD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NUsdBD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NCdnBD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
