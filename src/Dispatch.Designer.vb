<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dispatch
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Dispatch))
        Me.DbGJobs = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.DbGTruck = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.DbGDrAmt = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.btnDispatch = New System.Windows.Forms.Button()
        Me.btnEditContainer = New System.Windows.Forms.Button()
        Me.btnViewContainer = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.BtnEditDispatch = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.TSet = New System.Windows.Forms.Timer(Me.components)
        Me.btnDelDispatch = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.C1DCutOffDate = New C1.Win.C1Input.C1DateEdit()
        Me.btnCopy = New System.Windows.Forms.Button()
        Me.btnTxtMsg = New System.Windows.Forms.Button()
        Me.btnTrailer = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ChkColor = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnAddCont = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        CType(Me.DbGJobs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DbGTruck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DbGDrAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DCutOffDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DbGJobs
        '
        Me.DbGJobs.AllowUpdate = False
        Me.DbGJobs.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DbGJobs.Caption = "Containers to Dispatch"
        Me.DbGJobs.CaptionHeight = 17
        Me.DbGJobs.CellTips = C1.Win.C1TrueDBGrid.CellTipEnum.Anchored
        Me.DbGJobs.CellTipsDelay = 700
        Me.DbGJobs.CellTipsWidth = 300
        Me.DbGJobs.Cursor = System.Windows.Forms.Cursors.Default
        Me.DbGJobs.ForeColor = System.Drawing.Color.Red
        Me.DbGJobs.Images.Add(CType(resources.GetObject("DbGJobs.Images"), System.Drawing.Image))
        Me.DbGJobs.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DbGJobs.Location = New System.Drawing.Point(12, 50)
        Me.DbGJobs.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.DbGJobs.Name = "DbGJobs"
        Me.DbGJobs.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.DbGJobs.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.DbGJobs.PreviewInfo.ZoomFactor = 75.0R
        Me.DbGJobs.PrintInfo.PageSettings = CType(resources.GetObject("DbGJobs.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.DbGJobs.PropBag = resources.GetString("DbGJobs.PropBag")
        Me.DbGJobs.RowHeight = 18
        Me.DbGJobs.RowSubDividerColor = System.Drawing.Color.White
        Me.DbGJobs.Size = New System.Drawing.Size(1645, 499)
        Me.DbGJobs.TabIndex = 0
        Me.DbGJobs.Text = "Containers to Dispatch"
        Me.DbGJobs.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.Office2010Blue
        '
        'DbGTruck
        '
        Me.DbGTruck.AllowUpdate = False
        Me.DbGTruck.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DbGTruck.Caption = "Truck (Unit) List"
        Me.DbGTruck.CaptionHeight = 17
        Me.DbGTruck.Cursor = System.Windows.Forms.Cursors.Default
        Me.DbGTruck.ForeColor = System.Drawing.Color.Red
        Me.DbGTruck.Images.Add(CType(resources.GetObject("DbGTruck.Images"), System.Drawing.Image))
        Me.DbGTruck.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DbGTruck.Location = New System.Drawing.Point(12, 563)
        Me.DbGTruck.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.DbGTruck.Name = "DbGTruck"
        Me.DbGTruck.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.DbGTruck.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.DbGTruck.PreviewInfo.ZoomFactor = 75.0R
        Me.DbGTruck.PrintInfo.PageSettings = CType(resources.GetObject("DbGTruck.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.DbGTruck.PropBag = resources.GetString("DbGTruck.PropBag")
        Me.DbGTruck.RowHeight = 18
        Me.DbGTruck.RowSubDividerColor = System.Drawing.Color.White
        Me.DbGTruck.Size = New System.Drawing.Size(558, 267)
        Me.DbGTruck.TabIndex = 11
        Me.DbGTruck.Text = "Truck (Unit) List"
        Me.DbGTruck.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.Office2010Blue
        '
        'DbGDrAmt
        '
        Me.DbGDrAmt.AllowUpdate = False
        Me.DbGDrAmt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DbGDrAmt.Caption = "Dispatched To"
        Me.DbGDrAmt.CaptionHeight = 17
        Me.DbGDrAmt.Cursor = System.Windows.Forms.Cursors.Default
        Me.DbGDrAmt.ForeColor = System.Drawing.Color.Red
        Me.DbGDrAmt.Images.Add(CType(resources.GetObject("DbGDrAmt.Images"), System.Drawing.Image))
        Me.DbGDrAmt.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DbGDrAmt.Location = New System.Drawing.Point(594, 610)
        Me.DbGDrAmt.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.DbGDrAmt.Name = "DbGDrAmt"
        Me.DbGDrAmt.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.DbGDrAmt.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.DbGDrAmt.PreviewInfo.ZoomFactor = 75.0R
        Me.DbGDrAmt.PrintInfo.PageSettings = CType(resources.GetObject("DbGDrAmt.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.DbGDrAmt.PropBag = resources.GetString("DbGDrAmt.PropBag")
        Me.DbGDrAmt.RowHeight = 18
        Me.DbGDrAmt.RowSubDividerColor = System.Drawing.Color.White
        Me.DbGDrAmt.Size = New System.Drawing.Size(850, 220)
        Me.DbGDrAmt.TabIndex = 12
        Me.DbGDrAmt.Text = "Dispatched To"
        Me.DbGDrAmt.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.Office2010Blue
        '
        'btnDispatch
        '
        Me.btnDispatch.AccessibleDescription = ""
        Me.btnDispatch.AccessibleName = ""
        Me.btnDispatch.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnDispatch.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDispatch.Location = New System.Drawing.Point(654, 574)
        Me.btnDispatch.Name = "btnDispatch"
        Me.btnDispatch.Size = New System.Drawing.Size(149, 27)
        Me.btnDispatch.TabIndex = 1
        Me.btnDispatch.Text = "&Dispatch Highlighted"
        Me.btnDispatch.UseVisualStyleBackColor = False
        '
        'btnEditContainer
        '
        Me.btnEditContainer.AccessibleDescription = ""
        Me.btnEditContainer.AccessibleName = ""
        Me.btnEditContainer.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnEditContainer.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnEditContainer.Location = New System.Drawing.Point(1495, 642)
        Me.btnEditContainer.Name = "btnEditContainer"
        Me.btnEditContainer.Size = New System.Drawing.Size(149, 27)
        Me.btnEditContainer.TabIndex = 6
        Me.btnEditContainer.Text = "&Edit Container"
        Me.btnEditContainer.UseVisualStyleBackColor = False
        '
        'btnViewContainer
        '
        Me.btnViewContainer.AccessibleDescription = ""
        Me.btnViewContainer.AccessibleName = ""
        Me.btnViewContainer.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnViewContainer.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnViewContainer.Location = New System.Drawing.Point(1495, 563)
        Me.btnViewContainer.Name = "btnViewContainer"
        Me.btnViewContainer.Size = New System.Drawing.Size(149, 27)
        Me.btnViewContainer.TabIndex = 4
        Me.btnViewContainer.Text = "&View Container"
        Me.btnViewContainer.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.AccessibleDescription = ""
        Me.btnExit.AccessibleName = ""
        Me.btnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnExit.Location = New System.Drawing.Point(1495, 812)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(149, 27)
        Me.btnExit.TabIndex = 10
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'BtnEditDispatch
        '
        Me.BtnEditDispatch.AccessibleDescription = ""
        Me.BtnEditDispatch.AccessibleName = ""
        Me.BtnEditDispatch.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.BtnEditDispatch.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnEditDispatch.Location = New System.Drawing.Point(965, 574)
        Me.BtnEditDispatch.Name = "BtnEditDispatch"
        Me.BtnEditDispatch.Size = New System.Drawing.Size(149, 27)
        Me.BtnEditDispatch.TabIndex = 2
        Me.BtnEditDispatch.Text = "Edi&t Dispatch"
        Me.BtnEditDispatch.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.GroupBox1.Location = New System.Drawing.Point(0, 555)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1679, 2)
        Me.GroupBox1.TabIndex = 251
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Gray
        Me.GroupBox2.Location = New System.Drawing.Point(1478, 555)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(2, 298)
        Me.GroupBox2.TabIndex = 252
        Me.GroupBox2.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Gray
        Me.GroupBox3.Location = New System.Drawing.Point(586, 555)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(2, 298)
        Me.GroupBox3.TabIndex = 253
        Me.GroupBox3.TabStop = False
        '
        'TSet
        '
        Me.TSet.Interval = 100000
        '
        'btnDelDispatch
        '
        Me.btnDelDispatch.AccessibleDescription = ""
        Me.btnDelDispatch.AccessibleName = ""
        Me.btnDelDispatch.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnDelDispatch.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDelDispatch.Location = New System.Drawing.Point(1228, 574)
        Me.btnDelDispatch.Name = "btnDelDispatch"
        Me.btnDelDispatch.Size = New System.Drawing.Size(149, 27)
        Me.btnDelDispatch.TabIndex = 3
        Me.btnDelDispatch.Text = "&Remove Dispatch"
        Me.btnDelDispatch.UseVisualStyleBackColor = False
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(12, 12)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(154, 18)
        Me.Label18.TabIndex = 255
        Me.Label18.Text = "FROM Cut-Off-Date:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DCutOffDate
        '
        Me.C1DCutOffDate.BackColor = System.Drawing.Color.White
        Me.C1DCutOffDate.Calendar.DayNameLength = 1
        Me.C1DCutOffDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DCutOffDate.EmptyAsNull = True
        Me.C1DCutOffDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DCutOffDate.FormatType = C1.Win.C1Input.FormatTypeEnum.LongDate
        Me.C1DCutOffDate.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1DCutOffDate.Location = New System.Drawing.Point(167, 12)
        Me.C1DCutOffDate.Name = "C1DCutOffDate"
        Me.C1DCutOffDate.Size = New System.Drawing.Size(231, 19)
        Me.C1DCutOffDate.TabIndex = 254
        Me.C1DCutOffDate.Tag = "CUTOFFDATE"
        '
        'btnCopy
        '
        Me.btnCopy.AccessibleDescription = ""
        Me.btnCopy.AccessibleName = ""
        Me.btnCopy.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnCopy.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCopy.Location = New System.Drawing.Point(1495, 768)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(149, 27)
        Me.btnCopy.TabIndex = 9
        Me.btnCopy.Text = "Copy Container #'s"
        Me.btnCopy.UseVisualStyleBackColor = False
        '
        'btnTxtMsg
        '
        Me.btnTxtMsg.AccessibleDescription = ""
        Me.btnTxtMsg.AccessibleName = ""
        Me.btnTxtMsg.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnTxtMsg.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnTxtMsg.Location = New System.Drawing.Point(1495, 694)
        Me.btnTxtMsg.Name = "btnTxtMsg"
        Me.btnTxtMsg.Size = New System.Drawing.Size(149, 27)
        Me.btnTxtMsg.TabIndex = 7
        Me.btnTxtMsg.Text = "Text &Messages"
        Me.btnTxtMsg.UseVisualStyleBackColor = False
        '
        'btnTrailer
        '
        Me.btnTrailer.AccessibleDescription = ""
        Me.btnTrailer.AccessibleName = ""
        Me.btnTrailer.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnTrailer.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnTrailer.Location = New System.Drawing.Point(1495, 730)
        Me.btnTrailer.Name = "btnTrailer"
        Me.btnTrailer.Size = New System.Drawing.Size(149, 27)
        Me.btnTrailer.TabIndex = 8
        Me.btnTrailer.Text = "Vie&w Trailer"
        Me.btnTrailer.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.SkyBlue
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(3, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 16)
        Me.Label1.TabIndex = 256
        Me.Label1.Text = "Monday"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.CadetBlue
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(82, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 16)
        Me.Label2.TabIndex = 257
        Me.Label2.Text = "Tuesday"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(161, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 16)
        Me.Label3.TabIndex = 258
        Me.Label3.Text = "Wednesday"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Khaki
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(250, 4)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 16)
        Me.Label4.TabIndex = 259
        Me.Label4.Text = "Thursday"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(329, 4)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 16)
        Me.Label5.TabIndex = 260
        Me.Label5.Text = "Friday"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ChkColor
        '
        Me.ChkColor.AutoSize = True
        Me.ChkColor.Location = New System.Drawing.Point(1024, 18)
        Me.ChkColor.Name = "ChkColor"
        Me.ChkColor.Size = New System.Drawing.Size(130, 17)
        Me.ChkColor.TabIndex = 261
        Me.ChkColor.Text = "Use Color Scheme"
        Me.ChkColor.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(1180, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(409, 29)
        Me.Panel1.TabIndex = 263
        '
        'btnAddCont
        '
        Me.btnAddCont.AccessibleDescription = ""
        Me.btnAddCont.AccessibleName = ""
        Me.btnAddCont.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnAddCont.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAddCont.Location = New System.Drawing.Point(1495, 602)
        Me.btnAddCont.Name = "btnAddCont"
        Me.btnAddCont.Size = New System.Drawing.Size(149, 27)
        Me.btnAddCont.TabIndex = 5
        Me.btnAddCont.Text = "&Add Container"
        Me.btnAddCont.UseVisualStyleBackColor = False
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Gray
        Me.GroupBox4.Location = New System.Drawing.Point(1478, 675)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(195, 2)
        Me.GroupBox4.TabIndex = 265
        Me.GroupBox4.TabStop = False
        '
        'C1SL
        '
        Me.C1SL.SetAutoResize(Me, True)
        '
        'Dispatch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1669, 842)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.btnAddCont)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ChkColor)
        Me.Controls.Add(Me.btnTrailer)
        Me.Controls.Add(Me.btnTxtMsg)
        Me.Controls.Add(Me.btnCopy)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.C1DCutOffDate)
        Me.Controls.Add(Me.btnDelDispatch)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.BtnEditDispatch)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnViewContainer)
        Me.Controls.Add(Me.btnEditContainer)
        Me.Controls.Add(Me.btnDispatch)
        Me.Controls.Add(Me.DbGDrAmt)
        Me.Controls.Add(Me.DbGTruck)
        Me.Controls.Add(Me.DbGJobs)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "Dispatch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dispatch"
        CType(Me.DbGJobs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DbGTruck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DbGDrAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DCutOffDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DbGJobs As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents DbGTruck As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents DbGDrAmt As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents btnDispatch As System.Windows.Forms.Button
    Friend WithEvents btnEditContainer As System.Windows.Forms.Button
    Friend WithEvents btnViewContainer As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents BtnEditDispatch As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents TSet As System.Windows.Forms.Timer
    Friend WithEvents btnDelDispatch As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents C1DCutOffDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents btnCopy As System.Windows.Forms.Button
    Friend WithEvents btnTxtMsg As System.Windows.Forms.Button
    Friend WithEvents btnTrailer As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ChkColor As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnAddCont As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
End Class
