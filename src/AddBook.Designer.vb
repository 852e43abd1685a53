<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddBook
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

    Friend WithEvents txtBooking As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip

    Friend WithEvents C1CInvType As C1.Win.C1List.C1Combo
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents SyraLioHelpProvider As System.Windows.Forms.HelpProvider

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AddBook))
        Me.txtBooking = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.lblMsg = New System.Windows.Forms.Label
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1CInvType = New C1.Win.C1List.C1Combo
        Me.Label4 = New System.Windows.Forms.Label
        Me.SyraLioHelpProvider = New System.Windows.Forms.HelpProvider
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1CInvType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtBooking
        '
        Me.txtBooking.BackColor = System.Drawing.Color.White
        Me.txtBooking.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBooking.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtBooking, "AR_Form_AddBook.htm#AddBook_txtBooking")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtBooking, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtBooking.Location = New System.Drawing.Point(174, 56)
        Me.txtBooking.MaxLength = 20
        Me.txtBooking.Name = "txtBooking"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtBooking, True)
        Me.txtBooking.Size = New System.Drawing.Size(226, 21)
        Me.txtBooking.TabIndex = 0
        Me.txtBooking.Tag = "BOOKING"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label7, "AR_Form_AddBook.htm#AddBook_Label7")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label7, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label7.Location = New System.Drawing.Point(6, 56)
        Me.Label7.Name = "Label7"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label7, True)
        Me.Label7.Size = New System.Drawing.Size(166, 19)
        Me.Label7.TabIndex = 164
        Me.Label7.Text = "Booking #:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnAdd
        '
        Me.btnAdd.AccessibleDescription = ""
        Me.btnAdd.AccessibleName = ""
        Me.btnAdd.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnAdd, "AR_Form_AddBook.htm#AddBook_btnAdd")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnAdd, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnAdd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAdd.Location = New System.Drawing.Point(98, 124)
        Me.btnAdd.Name = "btnAdd"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnAdd, True)
        Me.btnAdd.Size = New System.Drawing.Size(130, 26)
        Me.btnAdd.TabIndex = 2
        Me.btnAdd.Text = "&Add by Booking #"
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = ""
        Me.btnCancel.AccessibleName = ""
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnCancel, "AR_Form_AddBook.htm#AddBook_btnCancel")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnCancel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(306, 124)
        Me.btnCancel.Name = "btnCancel"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnCancel, True)
        Me.btnCancel.Size = New System.Drawing.Size(130, 26)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "E&xit"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox1, "AR_Form_AddBook.htm#AddBook_GroupBox1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 115)
        Me.GroupBox1.Name = "GroupBox1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(542, 2)
        Me.GroupBox1.TabIndex = 167
        Me.GroupBox1.TabStop = False
        '
        'lblMsg
        '
        Me.lblMsg.BackColor = System.Drawing.Color.LightGray
        Me.lblMsg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMsg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblMsg, "AR_Form_AddBook.htm#AddBook_lblMsg")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblMsg, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblMsg.Location = New System.Drawing.Point(96, 8)
        Me.lblMsg.Name = "lblMsg"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblMsg, True)
        Me.lblMsg.Size = New System.Drawing.Size(376, 32)
        Me.lblMsg.TabIndex = 168
        Me.lblMsg.Text = "Invoice all non-hourly OPEN Jobs by Booking Number onto current Invoice"
        Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'C1CInvType
        '
        Me.C1CInvType.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.C1CInvType.Caption = ""
        Me.C1CInvType.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.C1CInvType.ComboStyle = C1.Win.C1List.ComboStyleEnum.DropdownList
        Me.C1CInvType.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.C1CInvType.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.C1CInvType.EditorBackColor = System.Drawing.SystemColors.Window
        Me.C1CInvType.EditorFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1CInvType.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.C1CInvType, "AR_Form_AddBook.htm#AddBook_C1CInvType")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.C1CInvType, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1CInvType.Images.Add(CType(resources.GetObject("C1CInvType.Images"), System.Drawing.Image))
        Me.C1CInvType.Location = New System.Drawing.Point(174, 83)
        Me.C1CInvType.MatchEntryTimeout = CType(2000, Long)
        Me.C1CInvType.MaxDropDownItems = CType(5, Short)
        Me.C1CInvType.MaxLength = 32767
        Me.C1CInvType.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.C1CInvType.Name = "C1CInvType"
        Me.C1CInvType.PropBag = resources.GetString("C1CInvType.PropBag")
        Me.C1CInvType.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.C1CInvType.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.SyraLioHelpProvider.SetShowHelp(Me.C1CInvType, True)
        Me.C1CInvType.Size = New System.Drawing.Size(348, 21)
        Me.C1CInvType.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label4, "AR_Form_AddBook.htm#AddBook_Label4")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label4, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label4.Location = New System.Drawing.Point(16, 83)
        Me.Label4.Name = "Label4"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(157, 18)
        Me.Label4.TabIndex = 170
        Me.Label4.Text = "Invoice Detail Type:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SyraLioHelpProvider
        '
        Me.SyraLioHelpProvider.HelpNamespace = "AR.chm"
        '
        'C1SL
        '
        Me.C1SL.SetAutoResize(Me, True)
        '
        'AddBook
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(541, 161)
        Me.Controls.Add(Me.C1CInvType)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtBooking)
        Me.Controls.Add(Me.Label7)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.SyraLioHelpProvider.SetHelpKeyword(Me, "AR_Form_AddBook.htm")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AddBook"
        Me.SyraLioHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Invoice Detail - Add by Booking #"
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1CInvType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
