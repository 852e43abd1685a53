<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChqLayout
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
    Friend WithEvents lblFile As System.Windows.Forms.Label
    Friend WithEvents lstReports As System.Windows.Forms.ListBox
    Friend WithEvents lvFields As System.Windows.Forms.ListView
    Friend WithEvents colField As System.Windows.Forms.ColumnHeader
    Friend WithEvents colLeft As System.Windows.Forms.ColumnHeader
    Friend WithEvents colTop As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents NudLeft As System.Windows.Forms.NumericUpDown
    Friend WithEvents NudTop As System.Windows.Forms.NumericUpDown
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ChqLayout))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblFile = New System.Windows.Forms.Label()
        Me.lstReports = New System.Windows.Forms.ListBox()
        Me.lvFields = New System.Windows.Forms.ListView()
        Me.colField = New System.Windows.Forms.ColumnHeader()
        Me.colLeft = New System.Windows.Forms.ColumnHeader()
        Me.colTop = New System.Windows.Forms.ColumnHeader()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.NudLeft = New System.Windows.Forms.NumericUpDown()
        Me.NudTop = New System.Windows.Forms.NumericUpDown()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 18)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Layout File:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFile
        '
        Me.lblFile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFile.Location = New System.Drawing.Point(116, 12)
        Me.lblFile.Name = "lblFile"
        Me.lblFile.Size = New System.Drawing.Size(420, 20)
        Me.lblFile.TabIndex = 11
        Me.lblFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFile.UseMnemonic = False
        '
        'lstReports
        '
        Me.lstReports.Location = New System.Drawing.Point(12, 44)
        Me.lstReports.Name = "lstReports"
        Me.lstReports.Size = New System.Drawing.Size(160, 214)
        Me.lstReports.TabIndex = 0
        '
        'lvFields
        '
        Me.lvFields.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colField, Me.colLeft, Me.colTop})
        Me.lvFields.FullRowSelect = True
        Me.lvFields.GridLines = True
        Me.lvFields.Location = New System.Drawing.Point(184, 44)
        Me.lvFields.MultiSelect = False
        Me.lvFields.Name = "lvFields"
        Me.lvFields.Size = New System.Drawing.Size(352, 214)
        Me.lvFields.TabIndex = 1
        Me.lvFields.UseCompatibleStateImageBehavior = False
        Me.lvFields.View = System.Windows.Forms.View.Details
        '
        'colField
        '
        Me.colField.Text = "Field"
        Me.colField.Width = 140
        '
        'colLeft
        '
        Me.colLeft.Text = "Left (twips)"
        Me.colLeft.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colLeft.Width = 100
        '
        'colTop
        '
        Me.colTop.Text = "Top (twips)"
        Me.colTop.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colTop.Width = 100
        '
        'btnExit
        '
        Me.btnExit.AccessibleDescription = ""
        Me.btnExit.AccessibleName = ""
        Me.btnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnExit.Location = New System.Drawing.Point(451, 270)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(85, 27)
        Me.btnExit.TabIndex = 5
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'NudLeft
        '
        Me.NudLeft.Location = New System.Drawing.Point(184, 272)
        Me.NudLeft.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.NudLeft.Name = "NudLeft"
        Me.NudLeft.Size = New System.Drawing.Size(80, 21)
        Me.NudLeft.TabIndex = 2
        '
        'NudTop
        '
        Me.NudTop.Location = New System.Drawing.Point(272, 272)
        Me.NudTop.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.NudTop.Name = "NudTop"
        Me.NudTop.Size = New System.Drawing.Size(80, 21)
        Me.NudTop.TabIndex = 3
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnSave.Location = New System.Drawing.Point(360, 270)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(85, 27)
        Me.btnSave.TabIndex = 4
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'ChqLayout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(548, 308)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblFile)
        Me.Controls.Add(Me.lstReports)
        Me.Controls.Add(Me.lvFields)
        Me.Controls.Add(Me.NudLeft)
        Me.Controls.Add(Me.NudTop)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnExit)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ChqLayout"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cheque Layout"
        Me.ResumeLayout(False)

    End Sub

End Class
