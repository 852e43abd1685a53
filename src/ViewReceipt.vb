' Shows the transaction rows of one invoice in a grid. The invoice number is passed to the Friend
' constructor and stored in nInvNo. On Load it is copied into the label and used to query the
' Trans table. The filled DataSet is then bound to DbGInvDet, and the grid's FormatText handler
' turns the one-letter type codes into readable labels. Closing resets the number and disposes the
' grid.
Imports VistaDB
Imports VistaDB.Provider

Public Class ViewReceipt
    Dim nInvNo As Long

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Chains to the parameterless constructor so the controls exist before the number is stored; a
    ''' form built without this constructor keeps nInvNo at 0 and queries INVOICE = 0.
    ''' </summary>
    Friend Sub New(ByVal nInv As Long)
        Me.New()
        nInvNo = nInv
    End Sub

    ''' <summary>
    ''' Loads the invoice's rows and, after each error message, tries again while the user chooses
    ''' Retry, so Load returns with the grid unbound only if the user cancels.
    ''' </summary>
    Private Sub OpenDatabases()
        Dim lServed As Boolean = True
        While lServed = True
            Try
                Using DbCMD As New VistaDBDataAdapter
                    Using DbSel As New VistaDBCommand("SELECT * FROM Trans Where INVOICE = " & nInvNo _
                                                             , SysVar.TCon)
                        DbCMD.SelectCommand = DbSel
                        Dim data As New DataSet
                        DbCMD.Fill(data, "TRANS")

                        DbGInvDet.SetDataBinding(data, "TRANS", True)

                        ' Reached only after Fill and binding both succeed, which ends the loop.
                        lServed = False
                    End Using
                End Using
            Catch ex As Exception
                ' Retry leaves lServed True, so the query runs again; Cancel ends the loop with
                ' the grid left unbound.
                If MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel, "Invoice Receipts Database Connection - SQL Error") = MsgBoxResult.Cancel Then
                    lServed = False
                End If
            End Try
        End While
        lServed = 0
    End Sub

    Private Sub ViewReceipt_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        nInvNo = 0
        DbGInvDet.Dispose()
        GC.Collect()
    End Sub

    Private Sub ViewReceipt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ToolTip.SetToolTip(Me.BtnExit, "Close and Exit View Receipts screen")

        ' The Long is converted implicitly to text, so invoice 1234 shows as "1234".
        lblInvoice.Text = nInvNo

        OpenDatabases()

    End Sub

    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub DbGInvDet_FormatText(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FormatTextEventArgs) Handles DbGInvDet.FormatText

        'let's do the column formatting here

        If e.ColIndex = 4 Then

            ' Column 4 holds a one-letter transaction type; each known letter becomes an
            ' 11-character padded label, so "P" shows as "PAYMENT    ". Any other value is shown
            ' unchanged.
            If e.Value = "I" Then e.Value = "INVOICE    "
            If e.Value = "P" Then e.Value = "PAYMENT    "
            If e.Value = "X" Then e.Value = "DEBIT NOTE "
            If e.Value = "Y" Then e.Value = "CREDIT NOTE"

        End If

    End Sub
End Class
