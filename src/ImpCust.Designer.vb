<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImpCust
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
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.C1NToRow = New C1.Win.C1Input.C1NumericEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.C1NFromRow = New C1.Win.C1Input.C1NumericEdit()
        Me.lblPhone = New System.Windows.Forms.Label()
        Me.GBLine = New System.Windows.Forms.GroupBox()
        Me.txtExcelFileName = New System.Windows.Forms.TextBox()
        Me.BtnLoad = New System.Windows.Forms.Button()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.C1FCNExcel = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.btnImport = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.OfDialog = New System.Windows.Forms.OpenFileDialog()
        CType(Me.C1NToRow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NFromRow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1FCNExcel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Gray
        Me.GroupBox2.Location = New System.Drawing.Point(0, 55)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1316, 2)
        Me.GroupBox2.TabIndex = 419
        Me.GroupBox2.TabStop = False
        '
        'C1NToRow
        '
        Me.C1NToRow.AutoOpen = False
        Me.C1NToRow.BackColor = System.Drawing.Color.White
        Me.C1NToRow.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NToRow.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NToRow.Location = New System.Drawing.Point(502, 98)
        Me.C1NToRow.Name = "C1NToRow"
        Me.C1NToRow.Size = New System.Drawing.Size(108, 19)
        Me.C1NToRow.TabIndex = 4
        Me.C1NToRow.Tag = Nothing
        Me.C1NToRow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NToRow.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(188, 98)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(313, 18)
        Me.Label3.TabIndex = 418
        Me.Label3.Text = "Highlight Row and Press F4 or TO Row #:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NFromRow
        '
        Me.C1NFromRow.AutoOpen = False
        Me.C1NFromRow.BackColor = System.Drawing.Color.White
        Me.C1NFromRow.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NFromRow.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NFromRow.Location = New System.Drawing.Point(502, 71)
        Me.C1NFromRow.Name = "C1NFromRow"
        Me.C1NFromRow.Size = New System.Drawing.Size(108, 19)
        Me.C1NFromRow.TabIndex = 3
        Me.C1NFromRow.Tag = Nothing
        Me.C1NFromRow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NFromRow.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblPhone
        '
        Me.lblPhone.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhone.Location = New System.Drawing.Point(185, 71)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(316, 18)
        Me.lblPhone.TabIndex = 417
        Me.lblPhone.Text = "Highlight Row and Press F2 or Enter FROM Row #:"
        Me.lblPhone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GBLine
        '
        Me.GBLine.BackColor = System.Drawing.Color.Gray
        Me.GBLine.Location = New System.Drawing.Point(2, 126)
        Me.GBLine.Name = "GBLine"
        Me.GBLine.Size = New System.Drawing.Size(1316, 2)
        Me.GBLine.TabIndex = 415
        Me.GBLine.TabStop = False
        '
        'txtExcelFileName
        '
        Me.txtExcelFileName.BackColor = System.Drawing.Color.White
        Me.txtExcelFileName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtExcelFileName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExcelFileName.Location = New System.Drawing.Point(257, 12)
        Me.txtExcelFileName.Name = "txtExcelFileName"
        Me.txtExcelFileName.ReadOnly = True
        Me.txtExcelFileName.Size = New System.Drawing.Size(453, 20)
        Me.txtExcelFileName.TabIndex = 0
        '
        'BtnLoad
        '
        Me.BtnLoad.AccessibleDescription = ""
        Me.BtnLoad.AccessibleName = ""
        Me.BtnLoad.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.BtnLoad.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.BtnLoad.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnLoad.Location = New System.Drawing.Point(835, 12)
        Me.BtnLoad.Name = "BtnLoad"
        Me.BtnLoad.Size = New System.Drawing.Size(100, 26)
        Me.BtnLoad.TabIndex = 2
        Me.BtnLoad.Text = "&Load File"
        Me.BtnLoad.UseVisualStyleBackColor = False
        '
        'btnBrowse
        '
        Me.btnBrowse.AccessibleDescription = ""
        Me.btnBrowse.AccessibleName = ""
        Me.btnBrowse.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnBrowse.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBrowse.ForeColor = System.Drawing.Color.Black
        Me.btnBrowse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnBrowse.Location = New System.Drawing.Point(721, 12)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(67, 24)
        Me.btnBrowse.TabIndex = 1
        Me.btnBrowse.Text = "&Browse"
        Me.btnBrowse.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(121, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(136, 16)
        Me.Label1.TabIndex = 414
        Me.Label1.Text = "Excel File Name:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1FCNExcel
        '
        Me.C1FCNExcel.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FCNExcel.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.Both
        Me.C1FCNExcel.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.C1FCNExcel.ColumnInfo = "10,1,0,0,0,95,Columns:"
        Me.C1FCNExcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1FCNExcel.Location = New System.Drawing.Point(7, 145)
        Me.C1FCNExcel.Name = "C1FCNExcel"
        Me.C1FCNExcel.Rows.DefaultSize = 19
        Me.C1FCNExcel.ScrollOptions = C1.Win.C1FlexGrid.ScrollFlags.AlwaysVisible
        Me.C1FCNExcel.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.C1FCNExcel.ShowButtons = C1.Win.C1FlexGrid.ShowButtonsEnum.WhenEditing
        Me.C1FCNExcel.ShowCellLabels = True
        Me.C1FCNExcel.Size = New System.Drawing.Size(1288, 535)
        Me.C1FCNExcel.TabIndex = 5
        Me.C1FCNExcel.Tree.LineColor = System.Drawing.Color.Black
        Me.C1FCNExcel.Tree.LineStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.C1FCNExcel.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Blue
        '
        'btnImport
        '
        Me.btnImport.AccessibleDescription = ""
        Me.btnImport.AccessibleName = ""
        Me.btnImport.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnImport.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnImport.Location = New System.Drawing.Point(486, 701)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(85, 27)
        Me.btnImport.TabIndex = 6
        Me.btnImport.Text = "&Import"
        Me.btnImport.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.GroupBox1.Location = New System.Drawing.Point(-3, 682)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1316, 2)
        Me.GroupBox1.TabIndex = 422
        Me.GroupBox1.TabStop = False
        '
        'BtnExit
        '
        Me.BtnExit.AccessibleDescription = ""
        Me.BtnExit.AccessibleName = ""
        Me.BtnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.BtnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnExit.Location = New System.Drawing.Point(751, 701)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(85, 27)
        Me.BtnExit.TabIndex = 7
        Me.BtnExit.Text = "E&xit"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'C1SL
        '
        Me.C1SL.SetAutoResize(Me, True)
        '
        'OfDialog
        '
        '
        'ImpCust
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1316, 740)
        Me.Controls.Add(Me.btnImport)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.C1NToRow)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.C1NFromRow)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.GBLine)
        Me.Controls.Add(Me.txtExcelFileName)
        Me.Controls.Add(Me.BtnLoad)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.C1FCNExcel)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "ImpCust"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Import Customers"
        CType(Me.C1NToRow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NFromRow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1FCNExcel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents C1NToRow As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents C1NFromRow As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents GBLine As System.Windows.Forms.GroupBox
    Friend WithEvents txtExcelFileName As System.Windows.Forms.TextBox
    Friend WithEvents BtnLoad As System.Windows.Forms.Button
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents C1FCNExcel As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents btnImport As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents OfDialog As System.Windows.Forms.OpenFileDialog
End Class
