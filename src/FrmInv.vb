' Declares form fields for labels, a group box, a checkbox and a menu item, which
' InitializeComponent creates when the constructor runs, and Dispose releases the shared
' components container before the base form tears down its own resources.
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Report
Imports C1.Win.C1List
Imports System.Drawing.Drawing2D
Partial Public Class FrmInv
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    Private cIndex As String
    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in the class attach to this item's events, and
    ''' rebinds them whenever the field is reassigned.
    ''' </summary>
    Friend WithEvents mnuInvDocuments As System.Windows.Forms.ToolStripMenuItem
    Dim dPostDate2 As DateTime
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
    End Sub
    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are only released when disposing is True, meaning an explicit Dispose
        ' call; a finalizer-driven call skips them.
        If disposing Then
            ' The container stays Nothing when no designer components were added, so it is tested
            ' first.
            If Not (components Is Nothing) Then components.Dispose()
        End If
        ' Runs on both paths so the base form always frees its handle.
        MyBase.Dispose(disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents LblSalesMan As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblInvDate As System.Windows.Forms.Label
    Friend WithEvents lblInvoice As System.Windows.Forms.Label
    Friend WithEvents lblDueDate As System.Windows.Forms.Label
    Friend WithEvents ChkGstYn As System.Windows.Forms.CheckBox
#End Region
End Class
