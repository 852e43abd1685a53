Imports C1.Win.C1Sizer

Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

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

    Friend WithEvents StatBar As System.Windows.Forms.StatusBar
    Friend WithEvents StatBarPan1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatBarPan2 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatBarPan3 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents C1SL As C1SizerLight
    Friend WithEvents mnuReportsPostingDetail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator44 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSystemImpCust As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator45 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuDriverPaymentList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSystemTeamViewer As System.Windows.Forms.ToolStripMenuItem

End Class
