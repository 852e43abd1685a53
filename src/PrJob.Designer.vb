<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrJob
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Pdoc As C1.C1Preview.C1PrintDocument
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PBox As System.Windows.Forms.PictureBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PrJob))
        Me.PBox = New System.Windows.Forms.PictureBox
        Me.Pdoc = New C1.C1Preview.C1PrintDocument
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider
        CType(Me.PBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pdoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PBox
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.PBox, "AR_Form_PrJob.htm#PrJob_PBox")
        Me.CNetHelpProvider.SetHelpNavigator(Me.PBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.PBox.Location = New System.Drawing.Point(-1, -2)
        Me.PBox.Name = "PBox"
        Me.CNetHelpProvider.SetShowHelp(Me.PBox, True)
        Me.PBox.Size = New System.Drawing.Size(40, 32)
        Me.PBox.TabIndex = 94
        Me.PBox.TabStop = False
        Me.PBox.Visible = False
        '
        'Pdoc
        '
        Me.Pdoc.DocumentInfo.Creator = "C1Reports Engine version 2.6.20101.54005"
        '
        'PrJob
        '
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.CNetHelpProvider.SetHelpKeyword(Me, "AR_Form_PrJob.htm")
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(139, 32)
        Me.Controls.Add(Me.PBox)
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.CNetHelpProvider.HelpNamespace = "AR.chm"
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PrJob"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Print Job Information"
        CType(Me.PBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pdoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
