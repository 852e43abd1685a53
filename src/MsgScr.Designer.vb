<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MsgScr
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MsgScr))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.DBGComm = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnReply = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnNewMsg = New System.Windows.Forms.Button()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.C1DFromDate = New C1.Win.C1Input.C1DateEdit()
        Me.BtnSearch = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtMessage = New System.Windows.Forms.TextBox()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DBGComm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DFromDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DBGComm
        '
        Me.DBGComm.AllowUpdate = False
        Me.DBGComm.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DBGComm.Caption = "Communications"
        Me.DBGComm.CaptionHeight = 23
        Me.DBGComm.CellTips = CType(1, C1.Win.C1TrueDBGrid.CellTipEnum)
        Me.DBGComm.CellTipsWidth = 500
        Me.DBGComm.Cursor = System.Windows.Forms.Cursors.Default
        Me.DBGComm.ForeColor = System.Drawing.Color.Red
        Me.DBGComm.Images.Add(CType(resources.GetObject("DBGComm.Images"), System.Drawing.Image))
        Me.DBGComm.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DBGComm.Location = New System.Drawing.Point(12, 83)
        Me.DBGComm.MarqueeStyle = CType(3, C1.Win.C1TrueDBGrid.MarqueeEnum)
        Me.DBGComm.Name = "DBGComm"
        Me.DBGComm.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.DBGComm.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.DBGComm.PreviewInfo.ZoomFactor = 75.0R
        Me.DBGComm.PrintInfo.PageSettings = CType(resources.GetObject("DBGComm.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.DBGComm.PropBag = resources.GetString("DBGComm.PropBag")
        Me.DBGComm.RowHeight = 18
        Me.DBGComm.RowSubDividerColor = System.Drawing.Color.White
        Me.DBGComm.Size = New System.Drawing.Size(601, 387)
        Me.DBGComm.TabIndex = 3
        Me.DBGComm.Text = "Communications"
        Me.DBGComm.VisualStyle = CType(5, C1.Win.C1TrueDBGrid.VisualStyle)
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.GroupBox1.Location = New System.Drawing.Point(0, 476)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(785, 2)
        Me.GroupBox1.TabIndex = 599
        Me.GroupBox1.TabStop = False
        '
        'btnReply
        '
        Me.btnReply.AccessibleDescription = ""
        Me.btnReply.AccessibleName = ""
        Me.btnReply.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnReply.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnReply.Location = New System.Drawing.Point(633, 100)
        Me.btnReply.Name = "btnReply"
        Me.btnReply.Size = New System.Drawing.Size(138, 27)
        Me.btnReply.TabIndex = 4
        Me.btnReply.Text = "&Reply"
        Me.btnReply.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.AccessibleDescription = ""
        Me.btnExit.AccessibleName = ""
        Me.btnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnExit.Location = New System.Drawing.Point(633, 227)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(138, 27)
        Me.btnExit.TabIndex = 7
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'btnNewMsg
        '
        Me.btnNewMsg.AccessibleDescription = ""
        Me.btnNewMsg.AccessibleName = ""
        Me.btnNewMsg.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnNewMsg.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnNewMsg.Location = New System.Drawing.Point(633, 167)
        Me.btnNewMsg.Name = "btnNewMsg"
        Me.btnNewMsg.Size = New System.Drawing.Size(138, 27)
        Me.btnNewMsg.TabIndex = 6
        Me.btnNewMsg.Text = "&New Message"
        Me.btnNewMsg.UseVisualStyleBackColor = False
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label34.Location = New System.Drawing.Point(8, 28)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(213, 18)
        Me.Label34.TabIndex = 724
        Me.Label34.Text = "Display from Message Date:"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DFromDate
        '
        Me.C1DFromDate.BackColor = System.Drawing.Color.White
        Me.C1DFromDate.Calendar.DayNameLength = 1
        Me.C1DFromDate.Calendar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DFromDate.DisplayFormat.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.C1DFromDate.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.C1DFromDate.EmptyAsNull = True
        Me.C1DFromDate.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.C1DFromDate.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1DFromDate.Location = New System.Drawing.Point(223, 28)
        Me.C1DFromDate.Name = "C1DFromDate"
        Me.C1DFromDate.Size = New System.Drawing.Size(156, 18)
        Me.C1DFromDate.TabIndex = 0
        Me.C1DFromDate.Tag = Nothing
        '
        'BtnSearch
        '
        Me.BtnSearch.AccessibleDescription = ""
        Me.BtnSearch.AccessibleName = ""
        Me.BtnSearch.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.BtnSearch.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnSearch.Location = New System.Drawing.Point(440, 24)
        Me.BtnSearch.Name = "BtnSearch"
        Me.BtnSearch.Size = New System.Drawing.Size(85, 27)
        Me.BtnSearch.TabIndex = 2
        Me.BtnSearch.Text = "&Search"
        Me.BtnSearch.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Gray
        Me.GroupBox2.Location = New System.Drawing.Point(0, 65)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(785, 2)
        Me.GroupBox2.TabIndex = 727
        Me.GroupBox2.TabStop = False
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(13, 540)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 57)
        Me.Label4.TabIndex = 729
        Me.Label4.Text = "Message:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMessage
        '
        Me.txtMessage.AcceptsReturn = True
        Me.txtMessage.ForeColor = System.Drawing.Color.Black
        Me.txtMessage.Location = New System.Drawing.Point(92, 495)
        Me.txtMessage.MaxLength = 1000
        Me.txtMessage.Multiline = True
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.ReadOnly = True
        Me.txtMessage.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtMessage.Size = New System.Drawing.Size(670, 150)
        Me.txtMessage.TabIndex = 728
        '
        'C1SL
        '
        Me.C1SL.SetAutoResize(Me, True)
        '
        'MsgScr
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 673)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtMessage)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.BtnSearch)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.C1DFromDate)
        Me.Controls.Add(Me.btnNewMsg)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnReply)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.DBGComm)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MsgScr"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Text Message List"
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DBGComm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DFromDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents DBGComm As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnReply As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnNewMsg As System.Windows.Forms.Button
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents C1DFromDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents BtnSearch As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtMessage As System.Windows.Forms.TextBox
End Class
