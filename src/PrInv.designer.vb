<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrInv
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents ChkOutstanding As System.Windows.Forms.CheckBox
    Friend WithEvents ChkAccounting As System.Windows.Forms.CheckBox
    Friend WithEvents ChkOffice As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCustomer As System.Windows.Forms.CheckBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents GBLine As System.Windows.Forms.GroupBox
    Friend WithEvents CmbInvoice As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Private WithEvents Pdoc As C1.C1Preview.C1PrintDocument
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PrInv))
        Me.btnExit = New System.Windows.Forms.Button
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnEMail = New System.Windows.Forms.Button
        Me.ChkOutstanding = New System.Windows.Forms.CheckBox
        Me.ChkAccounting = New System.Windows.Forms.CheckBox
        Me.ChkOffice = New System.Windows.Forms.CheckBox
        Me.ChkCustomer = New System.Windows.Forms.CheckBox
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnPreview = New System.Windows.Forms.Button
        Me.GBLine = New System.Windows.Forms.GroupBox
        Me.CmbInvoice = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.Pdoc = New C1.C1Preview.C1PrintDocument
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pdoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnExit
        '
        Me.btnExit.AccessibleDescription = ""
        Me.btnExit.AccessibleName = ""
        Me.btnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnExit, "AR_Form_PrInv.htm#PrInv_btnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnExit.Location = New System.Drawing.Point(407, 155)
        Me.btnExit.Name = "btnExit"
        Me.CNetHelpProvider.SetShowHelp(Me.btnExit, True)
        Me.btnExit.Size = New System.Drawing.Size(85, 27)
        Me.btnExit.TabIndex = 8
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'btnEMail
        '
        Me.btnEMail.AccessibleDescription = ""
        Me.btnEMail.AccessibleName = ""
        Me.btnEMail.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnEMail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnEMail, "AR_Form_PrInv.htm#PrInv_btnEMail")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnEMail, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnEMail.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnEMail.Location = New System.Drawing.Point(273, 155)
        Me.btnEMail.Name = "btnEMail"
        Me.CNetHelpProvider.SetShowHelp(Me.btnEMail, True)
        Me.btnEMail.Size = New System.Drawing.Size(85, 27)
        Me.btnEMail.TabIndex = 7
        Me.btnEMail.Text = "E-&Mail"
        Me.btnEMail.UseVisualStyleBackColor = False
        '
        'ChkOutstanding
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkOutstanding, "AR_Form_PrInv.htm#PrInv_ChkOutstanding")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkOutstanding, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkOutstanding.Location = New System.Drawing.Point(163, 84)
        Me.ChkOutstanding.Name = "ChkOutstanding"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkOutstanding, True)
        Me.ChkOutstanding.Size = New System.Drawing.Size(328, 19)
        Me.ChkOutstanding.TabIndex = 3
        Me.ChkOutstanding.Text = "Print Total Outstanding Balance for Customer"
        '
        'ChkAccounting
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkAccounting, "AR_Form_PrInv.htm#PrInv_ChkAccounting")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkAccounting, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkAccounting.Location = New System.Drawing.Point(163, 60)
        Me.ChkAccounting.Name = "ChkAccounting"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkAccounting, True)
        Me.ChkAccounting.Size = New System.Drawing.Size(208, 19)
        Me.ChkAccounting.TabIndex = 2
        Me.ChkAccounting.Text = "Accounting Copy"
        '
        'ChkOffice
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkOffice, "AR_Form_PrInv.htm#PrInv_ChkOffice")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkOffice, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkOffice.Location = New System.Drawing.Point(163, 36)
        Me.ChkOffice.Name = "ChkOffice"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkOffice, True)
        Me.ChkOffice.Size = New System.Drawing.Size(208, 19)
        Me.ChkOffice.TabIndex = 1
        Me.ChkOffice.Text = "Office Copy"
        '
        'ChkCustomer
        '
        Me.ChkCustomer.Checked = True
        Me.ChkCustomer.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkCustomer, "AR_Form_PrInv.htm#PrInv_ChkCustomer")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkCustomer, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkCustomer.Location = New System.Drawing.Point(163, 12)
        Me.ChkCustomer.Name = "ChkCustomer"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkCustomer, True)
        Me.ChkCustomer.Size = New System.Drawing.Size(208, 19)
        Me.ChkCustomer.TabIndex = 0
        Me.ChkCustomer.Text = "Customer Copy"
        '
        'btnPrint
        '
        Me.btnPrint.AccessibleDescription = ""
        Me.btnPrint.AccessibleName = ""
        Me.btnPrint.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnPrint, "AR_Form_PrInv.htm#PrInv_btnPrint")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnPrint, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnPrint.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPrint.Location = New System.Drawing.Point(20, 154)
        Me.btnPrint.Name = "btnPrint"
        Me.CNetHelpProvider.SetShowHelp(Me.btnPrint, True)
        Me.btnPrint.Size = New System.Drawing.Size(85, 27)
        Me.btnPrint.TabIndex = 5
        Me.btnPrint.Text = "&Print"
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'btnPreview
        '
        Me.btnPreview.AccessibleDescription = ""
        Me.btnPreview.AccessibleName = ""
        Me.btnPreview.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnPreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnPreview, "AR_Form_PrInv.htm#PrInv_btnPreview")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnPreview, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnPreview.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPreview.Location = New System.Drawing.Point(145, 154)
        Me.btnPreview.Name = "btnPreview"
        Me.CNetHelpProvider.SetShowHelp(Me.btnPreview, True)
        Me.btnPreview.Size = New System.Drawing.Size(85, 27)
        Me.btnPreview.TabIndex = 6
        Me.btnPreview.Text = "P&review"
        Me.btnPreview.UseVisualStyleBackColor = False
        '
        'GBLine
        '
        Me.GBLine.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GBLine, "AR_Form_PrInv.htm#PrInv_GBLine")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GBLine, System.Windows.Forms.HelpNavigator.Topic)
        Me.GBLine.Location = New System.Drawing.Point(0, 146)
        Me.GBLine.Name = "GBLine"
        Me.CNetHelpProvider.SetShowHelp(Me.GBLine, True)
        Me.GBLine.Size = New System.Drawing.Size(516, 2)
        Me.GBLine.TabIndex = 99
        Me.GBLine.TabStop = False
        '
        'CmbInvoice
        '
        Me.CmbInvoice.BackColor = System.Drawing.Color.White
        Me.CmbInvoice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CNetHelpProvider.SetHelpKeyword(Me.CmbInvoice, "AR_Form_PrInv.htm#PrInv_CmbInvoice")
        Me.CNetHelpProvider.SetHelpNavigator(Me.CmbInvoice, System.Windows.Forms.HelpNavigator.Topic)
        Me.CmbInvoice.Items.AddRange(New Object() {"FORMAT 1", "FORMAT 2"})
        Me.CmbInvoice.Location = New System.Drawing.Point(163, 117)
        Me.CmbInvoice.Name = "CmbInvoice"
        Me.CNetHelpProvider.SetShowHelp(Me.CmbInvoice, True)
        Me.CmbInvoice.Size = New System.Drawing.Size(151, 23)
        Me.CmbInvoice.TabIndex = 4
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label26, "AR_Form_PrInv.htm#PrInv_Label26")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label26, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label26.Location = New System.Drawing.Point(0, 117)
        Me.Label26.Name = "Label26"
        Me.CNetHelpProvider.SetShowHelp(Me.Label26, True)
        Me.Label26.Size = New System.Drawing.Size(161, 18)
        Me.Label26.TabIndex = 210
        Me.Label26.Text = "Print using Invoice format:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Pdoc
        '
        Me.Pdoc.DocumentInfo.Author = "Chris Miller"
        Me.Pdoc.DocumentInfo.Company = "Northwind Traders Inc."
        Me.Pdoc.DocumentInfo.Creator = "C1Reports Engine version 2.6.20101.54005"
        Me.Pdoc.DocumentInfo.Subject = "Invoice"
        Me.Pdoc.DocumentInfo.Title = "Invoice"
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "AR.chm"
        '
        'C1SLight
        '
        Me.C1SLight.SetAutoResize(Me, True)
        '
        'PrInv
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(514, 194)
        Me.Controls.Add(Me.CmbInvoice)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.GBLine)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.ChkOutstanding)
        Me.Controls.Add(Me.ChkAccounting)
        Me.Controls.Add(Me.ChkOffice)
        Me.Controls.Add(Me.ChkCustomer)
        Me.Controls.Add(Me.btnEMail)
        Me.Controls.Add(Me.btnExit)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.CNetHelpProvider.SetHelpKeyword(Me, "AR_Form_PrInv.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "PrInv"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Print Invoice"
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pdoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents btnEMail As System.Windows.Forms.Button
End Class
