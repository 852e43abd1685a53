<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PreviewNew
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    Private components As System.ComponentModel.IContainer  'Required by the Windows Form Designer

    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.btnExit = New System.Windows.Forms.Button
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.C1PInv = New C1.Win.C1Preview.C1PrintPreviewControl
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1PInv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1PInv.PreviewPane, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1PInv.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnExit
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnExit, "AR_Form_PreviewNew.htm#PreviewNew_btnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnExit.Location = New System.Drawing.Point(1020, 3)
        Me.btnExit.Name = "btnExit"
        Me.CNetHelpProvider.SetShowHelp(Me.btnExit, True)
        Me.btnExit.Size = New System.Drawing.Size(109, 24)
        Me.btnExit.TabIndex = 1
        Me.btnExit.Text = "&Close Preview"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'C1PInv
        '
        Me.C1PInv.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1PInv, "AR_Form_PreviewNew.htm#PreviewNew_C1PInv")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1PInv, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1PInv.Location = New System.Drawing.Point(0, 30)
        Me.C1PInv.Name = "C1PInv"
        '
        '
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1PInv.PreviewPane, "AR_Form_PreviewNew.htm#PreviewNew_previewPane")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1PInv.PreviewPane, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1PInv.PreviewPane.IntegrateExternalTools = True
        Me.CNetHelpProvider.SetShowHelp(Me.C1PInv.PreviewPane, True)
        Me.C1PInv.PreviewPane.TabIndex = 0
        Me.C1PInv.PreviewPane.ZoomMode = C1.Win.C1Preview.ZoomModeEnum.PageWidth
        Me.CNetHelpProvider.SetShowHelp(Me.C1PInv, True)
        Me.C1PInv.Size = New System.Drawing.Size(1136, 694)
        Me.C1PInv.TabIndex = 0
        Me.C1PInv.Text = "Preview"
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "AR.chm"
        '
        'C1SLight
        '
        Me.C1SLight.SetAutoResize(Me, True)
        '
        'PreviewNew
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(1136, 724)
        Me.Controls.Add(Me.C1PInv)
        Me.Controls.Add(Me.btnExit)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.CNetHelpProvider.SetHelpKeyword(Me, "AR_Form_PreviewNew.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PreviewNew"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultBounds
        Me.Text = "Print Preview"
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1PInv.PreviewPane, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1PInv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1PInv.ResumeLayout(False)
        Me.C1PInv.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents C1PInv As C1.Win.C1Preview.C1PrintPreviewControl
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
#End Region

End Class
