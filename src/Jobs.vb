' A partial Windows Forms form that declares labels for a customer's contact and address details,
' two group boxes, a C1 sizer and a help provider as WithEvents fields. The constructor runs
' InitializeComponent, and Dispose releases the components container before the base form.
Partial Public Class Jobs : Inherits System.Windows.Forms.Form
	Dim cIndex As String
    ''' <summary>
    ''' May still be Nothing when Dispose runs, which is why Dispose checks it first.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents lblPostalCode As System.Windows.Forms.Label
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents lblProvince As System.Windows.Forms.Label
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents lblAddr2 As System.Windows.Forms.Label
    Friend WithEvents lblAddr1 As System.Windows.Forms.Label
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents lblContact As System.Windows.Forms.Label
    Friend WithEvents lblCust_Code As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblFaxCap As System.Windows.Forms.Label
    Friend WithEvents lblPhoneCap As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents SyraLioHelpProvider As System.Windows.Forms.HelpProvider

    ''' <summary>
    ''' InitializeComponent runs first so the WithEvents fields hold controls before any code uses
    ''' them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit Dispose call, not during finalization,
        ' where other managed objects may already be gone.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs whether or not the container existed, so the base form still releases its own
        ' resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
