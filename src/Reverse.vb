Imports VistaDB
Imports VistaDB.Provider
''' <summary>
''' Reverses a customer receipt posted by PayInv: its TRANS "P" rows, OFFSET rows and CASH header
''' (all sharing one TRANSNO) are deleted, and each invoice it paid gets its status back.
''' </summary>
Public Class Reverse
    ''' <summary>
    ''' Holds the receipts of the customer last loaded. LoadData replaces it on each load, the code
    ''' box's Validating empties it when the code is not on file, and FormClosing disposes it.
    ''' </summary>
    Private dsCash As DataSet

    Private Sub LookCustomer()
        ' The lookup dialog hands back its choice through SysVar.iStrData. If it is cancelled, the
        ' customer text stays as it was.
        SysVar.iStrData = " "
        Dim iLook As LookCust = New LookCust(txtSchCustCode.Text.ToString)
        If iLook.ShowDialog() = DialogResult.OK Then
            txtSchCustCode.Text = SysVar.iStrData.ToString
        End If
        ' The dialog is disposed whichever button closed it; only OK copies SysVar.iStrData into
        ' the box.
        iLook.Dispose()
    End Sub

    ''' <summary>
    ''' Fills the grid with every CASH receipt of the customer code in the box. It runs after a code
    ''' passes validation and again after a reversal.
    ''' </summary>
    Private Sub LoadData()
        Dim fFlag As Boolean = True
        ' The code is read once, before the loop, so every retry runs the same query with the same
        ' code.
        Dim lCust As String = txtSchCustCode.Text.ToString.Trim.ToUpper
        ' After each error message the query can be tried again or cancelled, as in ApRev.
        Do While fFlag = True
            Try
                Dim pDa As New VistaDBDataAdapter
                ' Column 0 is TRANSNO, the receipt the buttons act on. Newest receipts come first.
                pDa.SelectCommand = New VistaDBCommand("SELECT TRANSNO, TRANSDATE, CHEQDATE, PAYTYPE, CHEQNO, AMOUNT, CURRENCY, NOTES FROM CASH WHERE CUSTCODE = @Cust ORDER BY TRANSNO DESC", SysVar.TCon)
                pDa.SelectCommand.Parameters.AddWithValue("@Cust", lCust.ToString)
                dsCash = New DataSet
                pDa.Fill(dsCash, "CASH")
                ' Binding to the newly filled DataSet replaces whatever rows the grid showed
                ' before.
                Me.DbGCash.SetDataBinding(dsCash, "CASH", True)
                fFlag = False
                pDa.Dispose()
            Catch ex As Exception
                ' Retry leaves fFlag True, so the adapter, command and fill are all built again;
                ' Cancel ends the loop with no new rows bound.
                If MsgBox(ex.Message, MsgBoxStyle.RetryCancel Or MsgBoxStyle.Critical, "Customer Receipts Database Connection - SQL Error") = MsgBoxResult.Cancel Then fFlag = False
            End Try
        Loop
        fFlag = False
        GC.Collect()
    End Sub

    Private Sub Reverse_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' The field is Nothing when no customer was ever loaded, hence the check.
        If dsCash IsNot Nothing Then dsCash.Dispose()
        GC.Collect()
    End Sub

    Private Sub Reverse_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter is turned into Tab, so pressing Enter in the code box moves focus on and raises
        ' its Validating, which looks the customer up and loads the grid.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub Reverse_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnExit, "Close and Exit Reverse Customer Payments screen")
        ToolTip.SetToolTip(btnView, "Detail List of Invoices Paid by Highlighted Payment")
        ToolTip.SetToolTip(btnReverse, "Reverse Highlighted Payment - This will reverse payment on all Invoices Paid by this Payment")
        ToolTip.SetToolTip(txtSchCustCode, "Enter Customer Code or Press F5 or Double click to browse customer file. Customer Payment to Reverse")
        txtSchCustCode.CharacterCasing = CharacterCasing.Upper
        txtSchCustCode.Text = ""
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub btnReverse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReverse.Click
        ' A Bookmark below zero means no row is highlighted, as with an empty grid, so nothing is
        ' asked or deleted.
        If Me.DbGCash.Bookmark < 0 Then Exit Sub
        If MsgBox("Are you Sure you want to reverse the highlighted payment?", MsgBoxStyle.YesNo, "Reverse Customer Payment") = MsgBoxResult.No Then Exit Sub
        ' Column 0 of the highlighted row is TRANSNO; for receipt 1045 each table is searched with
        ' the key "TRANSNO:1045".
        Dim lTransNo As Long = CLng(Me.DbGCash(Me.DbGCash.Bookmark, 0))
        Dim aInv As New List(Of Long)
        Dim lInv As Long
        ' The receipt header must be found and locked before any of its rows is touched.
        SysVar.TCashTable.ActiveIndex = "CASH_TRANSNO"
        ' When no CASH header has that TRANSNO, the click ends with no message and nothing
        ' deleted.
        If SysVar.TCashTable.Find("TRANSNO:" & lTransNo, "CASH_TRANSNO", False, False) = False Then Exit Sub
        If DBFOpen.LockRecord(SysVar.TCashTable, "Customer Payment Record") = False Then
            MsgBox("Customer Payment locked by Another User. CANNOT Reverse until lock released from the other users!", MsgBoxStyle.Critical, "Reverse Customer Payment")
            Exit Sub
        End If
        ' The grid, buttons and code box stay disabled while rows are deleted, so neither a second
        ' reversal nor a change of customer can start midway.
        Cursor.Current = Cursors.WaitCursor
        btnReverse.Enabled = False
        btnView.Enabled = False
        Me.DbGCash.Enabled = False
        txtSchCustCode.Enabled = False
        ' Each pass deletes the "P" row it found, so the next Find reaches the next one.
        SysVar.TTransTable.ActiveIndex = "TRANS_TRANSNO"
        Do While SysVar.TTransTable.Find("TRANSNO:" & lTransNo, "TRANS_TRANSNO", False, False)
            ' Each invoice number is collected once. Rows for invoices 500, 500 and 501 leave aInv
            ' holding 500 and 501, so each invoice is handled once below.
            lInv = DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice")
            If Not aInv.Contains(lInv) Then aInv.Add(lInv)
            SysVar.TTransTable.Delete()
            SysVar.TTransTable.Post()
        Loop
        SysVar.TOffSetTable.ActiveIndex = "OFFSET_TRANSNO"
        ' OFFSET rows of the receipt are removed the same way, with nothing collected from them.
        Do While SysVar.TOffSetTable.Find("TRANSNO:" & lTransNo, "OFFSET_TRANSNO", False, False)
            SysVar.TOffSetTable.Delete()
            SysVar.TOffSetTable.Post()
        Loop
        ' The header's RowId is kept before Delete, so the lock taken above can be released by id
        ' once the row is gone.
        Dim nRowId As Long = SysVar.TCashTable.CurrentRow.RowId
        SysVar.TCashTable.Delete()
        SysVar.TCashTable.Post()
        SysVar.TCashTable.Unlock(nRowId)
        ' Invoices are visited only after the TRANS, OFFSET and CASH rows are deleted.
        ' SysFunc.PostInvStatus is called for every collected invoice, whether or not it was found
        ' in INVOICE and whether or not BDPaid changed.
        For Each lInv In aInv
            ' A bad debt invoice this receipt paid in full is no longer paid.
            If SysVar.TInvoiceTable.Find("INVOICE:" & lInv, "INVOICE_INVOICE", False, False) Then
                ' Only an invoice with BadDebt set and a non-null BDPaid is touched; all other
                ' invoices go straight to PostInvStatus.
                If DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "BadDebt") And Not SysVar.TInvoiceTable.Get("BDPaid").IsNull Then
                    ' If the invoice row cannot be locked, BDPaid is left as it was and the loop
                    ' moves on with no message of its own.
                    If DBFOpen.LockRecord(SysVar.TInvoiceTable, "Invoice Record") Then
                        SysVar.TInvoiceTable.PutNull("BDPaid")
                        SysVar.TInvoiceTable.Post()
                        SysVar.TInvoiceTable.Unlock(SysVar.TInvoiceTable.CurrentRow.RowId)
                    End If
                End If
            End If
            '''''UPDATE Inv Status Trans
            SysFunc.PostInvStatus(lInv)
        Next
        Cursor.Current = Cursors.Default
        MsgBox("Customer Payment Reversed", MsgBoxStyle.OkOnly, "Reverse Highlighted Customer Payment")
        ' The controls are re-enabled only here. The early exits above all return before they were
        ' disabled.
        btnReverse.Enabled = True
        btnView.Enabled = True
        Me.DbGCash.Enabled = True
        txtSchCustCode.Enabled = True
        ' Reloading the grid drops the reversed payment from the list.
        Call LoadData()
        aInv = Nothing
        lTransNo = 0
    End Sub

    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
        ' Column 0 is TRANSNO, and VPayDet is given that number for the highlighted receipt.
        If Me.DbGCash.Bookmark >= 0 Then
            Dim fDet As VPayDet = New VPayDet(CLng(Me.DbGCash(Me.DbGCash.Bookmark, 0)))
            fDet.ShowDialog(Me)
            fDet.Dispose()
        End If
    End Sub

    Private Sub txtSchCustCode_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSchCustCode.DoubleClick
        Call LookCustomer()
    End Sub

    Private Sub txtSchCustCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSchCustCode.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            Call LookCustomer()
        End If
    End Sub

    Private Sub txtSchCustCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchCustCode.Validating
        Dim lCust As String = Me.txtSchCustCode.Text.ToString.ToUpper.Trim
        ' The label is cleared first, so it only shows a company name when the code is found.
        lblCompany.ResetText()
        ' An empty box passes validation with no lookup and leaves the grid as it was.
        If lCust.ToString.Length > 0 Then
            ' Codes shorter than 20 characters go through SysFunc.FillInSpace with 20 before the
            ' index lookup; longer codes are used as typed.
            If lCust.ToString.Length < 20 Then lCust = SysFunc.FillInSpace(lCust.ToString, 20)
            If SysVar.TCustomerTable.Find("CUST_CODE:" & SysFunc.PrepareStr(lCust.ToString), "CUSTOMER_CUSTCODE", False, False) = True Then
                Me.lblCompany.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
                Call LoadData()
            Else
                MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                ' Emptying the DataSet keeps the grid from showing the previous customer's
                ' receipts under a code that is not on file.
                If dsCash IsNot Nothing AndAlso dsCash.Tables.Contains("CASH") Then
                    dsCash.Clear()
                    Me.DbGCash.Refresh()
                End If
                ' Cancelling keeps focus in the box until a code on file is entered or the box is
                ' emptied.
                e.Cancel = True
            End If
        End If
        lCust = Nothing
    End Sub
End Class
