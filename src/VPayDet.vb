' Shows a grid of the Trans table rows for one transaction number. The parameterised constructor
' stores the number, then the Load handler calls OpenDatabases, which fills a DataSet through a
' VistaDB adapter on TCon and binds the grid to its TRANS table.
Imports VistaDB.Provider
Public Class VPayDet
    Dim nTransNo As Long
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Use this constructor to pass a number; the parameterless one leaves nTransNo at 0 for the
    ''' query.
    ''' </summary>
    Friend Sub New(ByVal nTrans As Long)
        Me.New()
        nTransNo = nTrans
    End Sub
    Private Sub OpenDatabases()
        Dim q As Boolean = True
        ' q is cleared on success and on error alike, so the body runs once.
        While (q = True)
            Dim DaPayDet As VistaDBDataAdapter = Nothing
            Try
                DaPayDet = New VistaDBDataAdapter
                Dim cSQL As String = "SELECT * FROM Trans Where TRANSNO = @TransNo"
                DaPayDet.SelectCommand = New VistaDBCommand(cSQL, TCon)
                DaPayDet.SelectCommand.Parameters.AddWithValue("@TransNo", nTransNo)
                Dim DsPayDet As DataSet = New DataSet
                'Throws exception if misspelled word
                DaPayDet.Fill(DsPayDet, "TRANS")
                'Copies from DataSet information into the C1
                DbGPayDet.SetDataBinding(DsPayDet, "TRANS", True)
                q = False
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Invoice Receipts Database Connection - SQL Error")
                q = False
            Finally
                ' Disposing the adapter and its command here runs on both paths, while the filled
                ' DataSet stays bound to the grid.
                If DaPayDet IsNot Nothing Then
                    If DaPayDet.SelectCommand IsNot Nothing Then DaPayDet.SelectCommand.Dispose()
                    DaPayDet.Dispose()
                End If
            End Try
        End While
        q = False
    End Sub
    Private Sub VPayDet_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        nTransNo = 0
        System.GC.Collect()
    End Sub
    Private Sub VPayDet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Call ToolTip.SetToolTip(BtnExit, "Close and Exit View Payments Detail screen")
        OpenDatabases()
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        ' Setting DialogResult closes a form shown modally.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
