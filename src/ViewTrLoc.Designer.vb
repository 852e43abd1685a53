<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewTrLoc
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ViewTrLoc))
        Me.DbGTrailer = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        CType(Me.DbGTrailer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DbGTrailer
        '
        Me.DbGTrailer.AllowUpdate = False
        Me.DbGTrailer.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DbGTrailer.Caption = "Trailer List"
        Me.DbGTrailer.CaptionHeight = 17
        Me.DbGTrailer.Cursor = System.Windows.Forms.Cursors.Default
        Me.DbGTrailer.ForeColor = System.Drawing.Color.Red
        Me.DbGTrailer.Images.Add(CType(resources.GetObject("DbGTrailer.Images"), System.Drawing.Image))
        Me.DbGTrailer.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DbGTrailer.Location = New System.Drawing.Point(-1, 12)
        Me.DbGTrailer.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.DbGTrailer.Name = "DbGTrailer"
        Me.DbGTrailer.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.DbGTrailer.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.DbGTrailer.PreviewInfo.ZoomFactor = 75.0R
        Me.DbGTrailer.PrintInfo.PageSettings = CType(resources.GetObject("DbGTrailer.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.DbGTrailer.PropBag = resources.GetString("DbGTrailer.PropBag")
        Me.DbGTrailer.RowHeight = 18
        Me.DbGTrailer.RowSubDividerColor = System.Drawing.Color.White
        Me.DbGTrailer.Size = New System.Drawing.Size(1200, 473)
        Me.DbGTrailer.TabIndex = 1
        Me.DbGTrailer.Text = "Trailer List"
        Me.DbGTrailer.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.Office2010Blue
        '
        'BtnExit
        '
        Me.BtnExit.AccessibleDescription = ""
        Me.BtnExit.AccessibleName = ""
        Me.BtnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.BtnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnExit.Location = New System.Drawing.Point(572, 508)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(90, 28)
        Me.BtnExit.TabIndex = 0
        Me.BtnExit.Text = "E&xit"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 499)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.gbHorvRule.Size = New System.Drawing.Size(1223, 2)
        Me.gbHorvRule.TabIndex = 78
        Me.gbHorvRule.TabStop = False
        '
        'C1SL
        '
        Me.C1SL.SetAutoResize(Me, True)
        '
        'ViewTrLoc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1211, 549)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.DbGTrailer)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ViewTrLoc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "View Trailer Location"
        CType(Me.DbGTrailer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub


    Friend WithEvents DbGTrailer As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
End Class
