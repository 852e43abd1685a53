Partial Class PayOnePay
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PayOnePay))
        Me.btnPrintCheque = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.C1NAmount = New C1.Win.C1Input.C1NumericEdit()
        Me.C1DPayDate = New C1.Win.C1Input.C1DateEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.C1DCheqDate = New C1.Win.C1Input.C1DateEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CmbPayType = New System.Windows.Forms.ComboBox()
        Me.txtCheqNo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.btnPost = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.Pdoc = New C1.C1Preview.C1PrintDocument()
        Me.SyraLioHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.C1RepCheq = New C1.C1Report.C1Report()
        CType(Me.C1NAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DPayDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DCheqDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pdoc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1RepCheq, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnPrintCheque
        '
        Me.btnPrintCheque.AccessibleDescription = ""
        Me.btnPrintCheque.AccessibleName = ""
        Me.btnPrintCheque.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnPrintCheque, "AR_Form_PayOnePay.htm#PayOnePay_btnPrintCheque")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnPrintCheque, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnPrintCheque.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPrintCheque.Location = New System.Drawing.Point(207, 153)
        Me.btnPrintCheque.Name = "btnPrintCheque"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnPrintCheque, True)
        Me.btnPrintCheque.Size = New System.Drawing.Size(90, 27)
        Me.btnPrintCheque.TabIndex = 6
        Me.btnPrintCheque.Text = "&Print Cheque"
        Me.btnPrintCheque.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox1, "AR_Form_PayOnePay.htm#PayOnePay_GroupBox1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 144)
        Me.GroupBox1.Name = "GroupBox1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(945, 2)
        Me.GroupBox1.TabIndex = 102
        Me.GroupBox1.TabStop = False
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label7, "AR_Form_PayOnePay.htm#PayOnePay_Label7")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label7, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label7.Location = New System.Drawing.Point(41, 118)
        Me.Label7.Name = "Label7"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label7, True)
        Me.Label7.Size = New System.Drawing.Size(125, 18)
        Me.Label7.TabIndex = 91
        Me.Label7.Text = "Notes:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNotes
        '
        Me.txtNotes.BackColor = System.Drawing.Color.White
        Me.txtNotes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtNotes.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtNotes, "AR_Form_PayOnePay.htm#PayOnePay_txtNotes")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtNotes, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtNotes.Location = New System.Drawing.Point(170, 118)
        Me.txtNotes.MaxLength = 60
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtNotes, True)
        Me.txtNotes.Size = New System.Drawing.Size(757, 22)
        Me.txtNotes.TabIndex = 5
        Me.txtNotes.Tag = "DESCRIPT"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label6, "AR_Form_PayOnePay.htm#PayOnePay_Label6")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label6, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label6.Location = New System.Drawing.Point(41, 93)
        Me.Label6.Name = "Label6"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label6, True)
        Me.Label6.Size = New System.Drawing.Size(125, 18)
        Me.Label6.TabIndex = 89
        Me.Label6.Text = "Payment Amount:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NAmount
        '
        Me.C1NAmount.BackColor = System.Drawing.Color.White
        Me.C1NAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.C1NAmount.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1NAmount, "AR_Form_PayOnePay.htm#PayOnePay_C1NAmount")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1NAmount, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NAmount.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1NAmount.Location = New System.Drawing.Point(170, 93)
        Me.C1NAmount.Name = "C1NAmount"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1NAmount, True)
        Me.C1NAmount.Size = New System.Drawing.Size(173, 18)
        Me.C1NAmount.TabIndex = 4
        Me.C1NAmount.Tag = "AMOUNT"
        Me.C1NAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'C1DPayDate
        '
        Me.C1DPayDate.AllowSpinLoop = False
        Me.C1DPayDate.BackColor = System.Drawing.Color.White
        Me.C1DPayDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DPayDate.Calendar.DayNameLength = 1
        Me.C1DPayDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DPayDate.EmptyAsNull = True
        Me.C1DPayDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.C1DPayDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1DPayDate, "AR_Form_PayOnePay.htm#PayOnePay_C1DPayDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1DPayDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DPayDate.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1DPayDate.Location = New System.Drawing.Point(466, 68)
        Me.C1DPayDate.Name = "C1DPayDate"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1DPayDate, True)
        Me.C1DPayDate.Size = New System.Drawing.Size(147, 18)
        Me.C1DPayDate.TabIndex = 3
        Me.C1DPayDate.Tag = "SERVICEDATE"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label5, "AR_Form_PayOnePay.htm#PayOnePay_Label5")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label5, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label5.Location = New System.Drawing.Point(41, 68)
        Me.Label5.Name = "Label5"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label5, True)
        Me.Label5.Size = New System.Drawing.Size(125, 18)
        Me.Label5.TabIndex = 86
        Me.Label5.Text = "Cheque Date:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label4, "AR_Form_PayOnePay.htm#PayOnePay_Label4")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label4, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label4.Location = New System.Drawing.Point(41, 44)
        Me.Label4.Name = "Label4"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(125, 18)
        Me.Label4.TabIndex = 85
        Me.Label4.Text = "Cheque / Ref. #:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DCheqDate
        '
        Me.C1DCheqDate.AllowSpinLoop = False
        Me.C1DCheqDate.BackColor = System.Drawing.Color.White
        Me.C1DCheqDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DCheqDate.Calendar.DayNameLength = 1
        Me.C1DCheqDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DCheqDate.EmptyAsNull = True
        Me.C1DCheqDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.C1DCheqDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1DCheqDate, "AR_Form_PayOnePay.htm#PayOnePay_C1DCheqDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1DCheqDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DCheqDate.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1DCheqDate.Location = New System.Drawing.Point(170, 68)
        Me.C1DCheqDate.Name = "C1DCheqDate"
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1DCheqDate, True)
        Me.C1DCheqDate.Size = New System.Drawing.Size(142, 18)
        Me.C1DCheqDate.TabIndex = 2
        Me.C1DCheqDate.Tag = Nothing
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label3, "AR_Form_PayOnePay.htm#PayOnePay_Label3")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(41, 18)
        Me.Label3.Name = "Label3"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(125, 18)
        Me.Label3.TabIndex = 83
        Me.Label3.Text = "Payment Type:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbPayType
        '
        Me.CmbPayType.BackColor = System.Drawing.Color.White
        Me.CmbPayType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.CmbPayType, "AR_Form_PayOnePay.htm#PayOnePay_CmbPayType")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.CmbPayType, System.Windows.Forms.HelpNavigator.Topic)
        Me.CmbPayType.Location = New System.Drawing.Point(170, 18)
        Me.CmbPayType.Name = "CmbPayType"
        Me.SyraLioHelpProvider.SetShowHelp(Me.CmbPayType, True)
        Me.CmbPayType.Size = New System.Drawing.Size(280, 21)
        Me.CmbPayType.TabIndex = 0
        '
        'txtCheqNo
        '
        Me.txtCheqNo.BackColor = System.Drawing.Color.White
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtCheqNo, "AR_Form_PayOnePay.htm#PayOnePay_txtCheqNo")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtCheqNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCheqNo.Location = New System.Drawing.Point(170, 44)
        Me.txtCheqNo.MaxLength = 20
        Me.txtCheqNo.Name = "txtCheqNo"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtCheqNo, True)
        Me.txtCheqNo.Size = New System.Drawing.Size(193, 20)
        Me.txtCheqNo.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label2, "AR_Form_PayOnePay.htm#PayOnePay_Label2")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(347, 68)
        Me.Label2.Name = "Label2"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(115, 18)
        Me.Label2.TabIndex = 78
        Me.Label2.Text = "Payment Date:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnExit
        '
        Me.BtnExit.AccessibleDescription = ""
        Me.BtnExit.AccessibleName = ""
        Me.BtnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.BtnExit, "AR_Form_PayOnePay.htm#PayOnePay_BtnExit")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.BtnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.BtnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnExit.Location = New System.Drawing.Point(568, 153)
        Me.BtnExit.Name = "BtnExit"
        Me.SyraLioHelpProvider.SetShowHelp(Me.BtnExit, True)
        Me.BtnExit.Size = New System.Drawing.Size(90, 27)
        Me.BtnExit.TabIndex = 8
        Me.BtnExit.Text = "E&xit"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'btnPost
        '
        Me.btnPost.AccessibleDescription = ""
        Me.btnPost.AccessibleName = ""
        Me.btnPost.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnPost, "AR_Form_PayOnePay.htm#PayOnePay_btnPost")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnPost, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnPost.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPost.Location = New System.Drawing.Point(380, 153)
        Me.btnPost.Name = "btnPost"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnPost, True)
        Me.btnPost.Size = New System.Drawing.Size(90, 27)
        Me.btnPost.TabIndex = 7
        Me.btnPost.Text = "Pos&t"
        Me.btnPost.UseVisualStyleBackColor = False
        '
        'Pdoc
        '
        Me.Pdoc.DocumentInfo.Creator = "C1Reports Engine version 2.6.20112.54405"
        '
        'SyraLioHelpProvider
        '
        Me.SyraLioHelpProvider.HelpNamespace = "AR.chm"
        '
        'C1RepCheq
        '
        Me.C1RepCheq.DisposeC1Document = True
        Me.C1RepCheq.ReportDefinition = resources.GetString("C1RepCheq.ReportDefinition")
        Me.C1RepCheq.ReportName = "C1Report1"
        '
        'C1SL
        '
        Me.C1SL.SetAutoResize(Me, True)
        '
        'PayOnePay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.PowderBlue
        Me.ClientSize = New System.Drawing.Size(944, 195)
        Me.Controls.Add(Me.btnPrintCheque)
        Me.Controls.Add(Me.CmbPayType)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnPost)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtCheqNo)
        Me.Controls.Add(Me.C1NAmount)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.C1DPayDate)
        Me.Controls.Add(Me.C1DCheqDate)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.SyraLioHelpProvider.SetHelpKeyword(Me, "AR_Form_PayOnePay.htm")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PayOnePay"
        Me.SyraLioHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "One Payables Invoice Payment"
        CType(Me.C1NAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DPayDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DCheqDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pdoc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1RepCheq, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents Pdoc As C1.C1Preview.C1PrintDocument
    Friend WithEvents SyraLioHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents C1RepCheq As C1.C1Report.C1Report
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents C1NAmount As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents C1DPayDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents C1DCheqDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CmbPayType As System.Windows.Forms.ComboBox
    Friend WithEvents txtCheqNo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents btnPost As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents btnPrintCheque As System.Windows.Forms.Button
End Class
