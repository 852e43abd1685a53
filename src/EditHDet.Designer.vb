<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class EditHDet
    Inherits Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EditHDet))
        Me.txtDropCity = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtPickCity = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDropAt = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPickFrom = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.C1DDrDate = New C1.Win.C1Input.C1DateEdit()
        Me.lblJobNo = New System.Windows.Forms.Label()
        Me.txtContainer = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtBooking = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.txtContainer2 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        CType(Me.C1DDrDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtDropCity
        '
        Me.txtDropCity.BackColor = System.Drawing.Color.White
        Me.txtDropCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtDropCity.Location = New System.Drawing.Point(131, 145)
        Me.txtDropCity.MaxLength = 25
        Me.txtDropCity.Name = "txtDropCity"
        Me.txtDropCity.Size = New System.Drawing.Size(251, 21)
        Me.txtDropCity.TabIndex = 4
        Me.txtDropCity.Tag = "DROPCITY"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(18, 145)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(112, 18)
        Me.Label11.TabIndex = 223
        Me.Label11.Text = "Deliver To - City:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPickCity
        '
        Me.txtPickCity.BackColor = System.Drawing.Color.White
        Me.txtPickCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtPickCity.Location = New System.Drawing.Point(131, 98)
        Me.txtPickCity.MaxLength = 25
        Me.txtPickCity.Name = "txtPickCity"
        Me.txtPickCity.Size = New System.Drawing.Size(251, 21)
        Me.txtPickCity.TabIndex = 2
        Me.txtPickCity.Tag = "PICKCITY"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(18, 98)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(112, 18)
        Me.Label5.TabIndex = 222
        Me.Label5.Text = "Pickup City:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDropAt
        '
        Me.txtDropAt.BackColor = System.Drawing.Color.White
        Me.txtDropAt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtDropAt.Location = New System.Drawing.Point(131, 121)
        Me.txtDropAt.MaxLength = 100
        Me.txtDropAt.Name = "txtDropAt"
        Me.txtDropAt.Size = New System.Drawing.Size(745, 21)
        Me.txtDropAt.TabIndex = 3
        Me.txtDropAt.Tag = "DROPAT"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(18, 121)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 18)
        Me.Label2.TabIndex = 221
        Me.Label2.Text = "Delivered To:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPickFrom
        '
        Me.txtPickFrom.BackColor = System.Drawing.Color.White
        Me.txtPickFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtPickFrom.Location = New System.Drawing.Point(131, 75)
        Me.txtPickFrom.MaxLength = 100
        Me.txtPickFrom.Name = "txtPickFrom"
        Me.txtPickFrom.Size = New System.Drawing.Size(745, 21)
        Me.txtPickFrom.TabIndex = 1
        Me.txtPickFrom.Tag = "PICKFROM"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(18, 75)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 18)
        Me.Label1.TabIndex = 220
        Me.Label1.Text = "Pickup FROM:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(18, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(112, 18)
        Me.Label7.TabIndex = 219
        Me.Label7.Text = "Job Date:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DDrDate
        '
        Me.C1DDrDate.BackColor = System.Drawing.Color.White
        Me.C1DDrDate.Calendar.DayNameLength = 1
        Me.C1DDrDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DDrDate.EmptyAsNull = True
        Me.C1DDrDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.C1DDrDate.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.C1DDrDate.Location = New System.Drawing.Point(131, 48)
        Me.C1DDrDate.Name = "C1DDrDate"
        Me.C1DDrDate.Size = New System.Drawing.Size(133, 21)
        Me.C1DDrDate.TabIndex = 0
        Me.C1DDrDate.Tag = "DRDATE"
        '
        'lblJobNo
        '
        Me.lblJobNo.BackColor = System.Drawing.Color.SkyBlue
        Me.lblJobNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblJobNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJobNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblJobNo.Location = New System.Drawing.Point(351, 9)
        Me.lblJobNo.Name = "lblJobNo"
        Me.lblJobNo.Size = New System.Drawing.Size(189, 22)
        Me.lblJobNo.TabIndex = 224
        Me.lblJobNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtContainer
        '
        Me.txtContainer.BackColor = System.Drawing.Color.White
        Me.txtContainer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtContainer.Location = New System.Drawing.Point(131, 207)
        Me.txtContainer.MaxLength = 20
        Me.txtContainer.Name = "txtContainer"
        Me.txtContainer.Size = New System.Drawing.Size(221, 21)
        Me.txtContainer.TabIndex = 6
        Me.txtContainer.Tag = "CONTAINER"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(18, 207)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 18)
        Me.Label3.TabIndex = 247
        Me.Label3.Text = "Container 1 #:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBooking
        '
        Me.txtBooking.BackColor = System.Drawing.Color.White
        Me.txtBooking.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBooking.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtBooking.Location = New System.Drawing.Point(131, 183)
        Me.txtBooking.MaxLength = 20
        Me.txtBooking.Name = "txtBooking"
        Me.txtBooking.Size = New System.Drawing.Size(221, 21)
        Me.txtBooking.TabIndex = 5
        Me.txtBooking.Tag = "BOOKING"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(18, 183)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 18)
        Me.Label4.TabIndex = 246
        Me.Label4.Text = "Booking #:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.GroupBox1.Location = New System.Drawing.Point(0, 235)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(893, 2)
        Me.GroupBox1.TabIndex = 250
        Me.GroupBox1.TabStop = False
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = ""
        Me.btnCancel.AccessibleName = ""
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(485, 245)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(85, 27)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.AccessibleDescription = ""
        Me.btnSave.AccessibleName = ""
        Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(325, 245)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(85, 27)
        Me.btnSave.TabIndex = 8
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'txtContainer2
        '
        Me.txtContainer2.BackColor = System.Drawing.Color.White
        Me.txtContainer2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtContainer2.Location = New System.Drawing.Point(485, 204)
        Me.txtContainer2.MaxLength = 20
        Me.txtContainer2.Name = "txtContainer2"
        Me.txtContainer2.Size = New System.Drawing.Size(221, 21)
        Me.txtContainer2.TabIndex = 7
        Me.txtContainer2.Tag = "CONTAINER2"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.Point(371, 204)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(112, 18)
        Me.Label6.TabIndex = 252
        Me.Label6.Text = "Container 2 #:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1SL
        '
        Me.C1SL.SetAutoResize(Me, True)
        '
        'EditHDet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(889, 284)
        Me.Controls.Add(Me.txtContainer2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.txtContainer)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtBooking)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblJobNo)
        Me.Controls.Add(Me.txtDropCity)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtPickCity)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtDropAt)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtPickFrom)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.C1DDrDate)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5, 3, 5, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EditHDet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Hourly Pay Detail"
        CType(Me.C1DDrDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtDropCity As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents txtPickCity As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txtDropAt As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtPickFrom As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents C1DDrDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents lblJobNo As Label
    Friend WithEvents txtContainer As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtBooking As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnSave As Button
    Friend WithEvents ToolTip As ToolTip
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents txtContainer2 As TextBox
    Friend WithEvents Label6 As Label
End Class
