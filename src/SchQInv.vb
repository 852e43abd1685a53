Public Class SchQInv
    Private nInvNum As Int64

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Friend Sub New(ByVal nNum As Int64)
        Me.New()
        ' Add any initialization after the InitializeComponent() call.
        nInvNum = nNum
    End Sub

    Private Sub SchQInv_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        nInvNum = Nothing
        GC.Collect()                                                                'Do Garbage Cleanup
    End Sub

    Private Sub SchQInv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then                                              'IF ENTER KEY IS PRESSED THEN
            e.Handled = True                                                        'PREVENT AUTOMATIC BEEP
            ' Enter is turned into Tab so focus moves and the field's validation runs; KeyPreview
            ' lets the form see the key first.
            SendKeys.Send("{Tab}")                                                  'RUN THE FIRST VALIDATING EVENT
        End If
    End Sub

    ''' <summary>
    ''' Storing the constructor's number in SysVar.iInvoiceNum here means Exit hands that number
    ''' back; New() alone gives 0.
    ''' </summary>
    Private Sub SchQInv_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set tooltip information on fields.
        ToolTip.SetToolTip(C1NSchInv, "Enter Invoice Number you are looking for")
        ToolTip.SetToolTip(txtJobNo, "Enter Job # you are looking for")
        ToolTip.SetToolTip(btnExit, "Close and Exit Quick Invoice Search Screen")
        ToolTip.SetToolTip(btnOK, "Return To Invoice Screen")

        ' Set the default values of the fields.
        txtJobNo.Text = "J"
        C1NSchInv.Value = 0

        'Transfer Value if any back to calling form.
        SysVar.iInvoiceNum = nInvNum

        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' No rather than OK tells the caller the search was abandoned.
        DialogResult = System.Windows.Forms.DialogResult.No
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim nIVNum As Long = 0
        Dim sJobNo As String = Nothing

        'Find Out What user Is Looking for.
        nIVNum = C1NSchInv.Value
        sJobNo = txtJobNo.Text.ToString.Trim

        'Check If Input Is Valid.
        If nIVNum = 0 And sJobNo.ToString.Length <= 1 Then
            MsgBox("Please Enter Invoice or Job Number to search Invoice by.", MsgBoxStyle.Critical, "Search Invoice")
            Exit Sub
        End If

        'If search by job number then find out what invoice number it is on.
        'Also make sure the Job number is valid before we assign the value.
        If sJobNo.ToString.Length > 1 Then
            sJobNo = FillInSpace(sJobNo.ToString, 10)
            If SysVar.TInvDetTable.Find("JOBNO:" & PrepareStr(sJobNo.ToString), "INVDET_JOBNO", False, False) Then
                SysVar.iInvoiceNum = GetInt64Data(SysVar.TInvDetTable, "Invoice")
            Else
                MsgBox("Job Number Not Invoiced or Not on file.", MsgBoxStyle.Critical, "Search Invoice")
                Exit Sub
            End If
        End If

        ' When both fields are filled, this lookup runs after the job lookup and overwrites its
        ' result, so the invoice number wins. A bad invoice number puts the original number
        ' back before exiting.
        If nIVNum > 0 Then
            If SysVar.TInvoiceTable.Find("INVOICE:" & nIVNum, "INVOICE_INVOICE", False, False) Then
                SysVar.iInvoiceNum = GetInt64Data(SysVar.TInvoiceTable, "Invoice")
            Else
                SysVar.iInvoiceNum = nInvNum
                MsgBox("Invoice Number Not on file.", MsgBoxStyle.Critical, "Search Invoice")
                Exit Sub
            End If
        End If

        'Reset Local Variables.
        nIVNum = Nothing
        sJobNo = Nothing
        DialogResult = System.Windows.Forms.DialogResult.OK

    End Sub
End Class
