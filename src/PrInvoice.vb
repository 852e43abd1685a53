Imports VistaDB
Imports VistaDB.Provider
''' <summary>
''' Chooses the invoices to print (invoice date range, one customer or all, optionally only those
''' not printed yet), puts them in table "INVOICE" and prints them all through PrInv ("ALL").
''' </summary>
Public Class PrInvoice

    ''' <summary>
    ''' Opens the customer lookup seeded with the current code. On OK the chosen code is read back
    ''' from SysVar.iStrData, which is reset first so no earlier value is picked up. Cancel leaves
    ''' the box as it was.
    ''' </summary>
    Private Sub LookCustomer()
        SysVar.iStrData = " "
        Dim iLookupForm As New LookCust(txtCust_Code.Text.ToString)
        If iLookupForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtCust_Code.Text = SysVar.iStrData.ToString
        End If
        iLookupForm.Dispose()
    End Sub

    Private Sub PrInvoice_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next control, as Tab would.
    ''' </summary>
    Private Sub PrInvoice_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub PrInvoice_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Invoices")
        ToolTip.SetToolTip(btnPrint, "Select the Invoices and Print them")
        ToolTip.SetToolTip(C1DFromDate, "Enter From Invoice Date")
        ToolTip.SetToolTip(C1DToDate, "Enter To Invoice Date")
        ToolTip.SetToolTip(txtCust_Code, "Enter Customer Code (blank for all) - Press F5 or Double Click to Search / Browse Customer File")
        ToolTip.SetToolTip(ChkNotPrinted, "Print only Invoices not printed from this screen before")
        ' The default selection is the 30 days before today through today, for all customers,
        ' unprinted invoices only.
        C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        C1DToDate.Value = Now.Date
        txtCust_Code.Text = ""
        txtCust_Code.CharacterCasing = CharacterCasing.Upper
        ChkNotPrinted.Checked = True
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Validates the dates, selects the matching invoices into table "INVOICE" of a new DataSet,
    ''' hands them to PrInv, and then flags each of them as printed.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim cSql As String
        Dim cCust As String = txtCust_Code.Text.ToString.Trim.ToUpper
        Dim dsInv As New DataSet
        Dim nRow As Integer

        ' If either date is left empty, the handler stops here before any query runs.
        If C1DFromDate.ValueIsDbNull Or C1DToDate.ValueIsDbNull Then
            MsgBox("Error in From / To Invoice Date!", MsgBoxStyle.OkOnly, "Invoice Date Validation")
            Exit Sub
        End If
        ' Only the date parts are compared, so equal days pass and a one-day range is allowed.
        If CDate(C1DFromDate.Value).Date > CDate(C1DToDate.Value).Date Then
            MsgBox("Error in Invoice Date Range!", MsgBoxStyle.OkOnly, "Invoice Date Range Validation")
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        btnPrint.Enabled = False
        btnExit.Enabled = False

        ' Open invoices are printed only where the Invoice screen would print them too.
        cSql = "SELECT INVOICE, CUST_CODE, INVDATE, TOTAL FROM INVOICE WHERE INVDATE >= @From AND INVDATE <= @To"
        ' Each optional condition is appended only when it applies, and ORDER BY INVOICE comes
        ' last so it follows every WHERE condition.
        If Not SysFunc.RetPrintOpenInv Then cSql = cSql & " AND POSTED = 1"
        If cCust.ToString.Length > 0 Then cSql = cSql & " AND CUST_CODE = @Cust"
        ' Invoices whose PRINTED is NULL also count as not printed.
        If ChkNotPrinted.Checked Then cSql = cSql & " AND (PRINTED = 0 OR PRINTED IS NULL)"
        cSql = cSql & " ORDER BY INVOICE"
        Try
            Dim da As New VistaDBDataAdapter
            da.SelectCommand = New VistaDBCommand(cSql.ToString, SysVar.TCon)
            da.SelectCommand.Parameters.AddWithValue("@From", SysFunc.RetDBDateFormat(CDate(C1DFromDate.Value).Date))
            da.SelectCommand.Parameters.AddWithValue("@To", SysFunc.RetDBDateFormatTime(CDate(C1DToDate.Value).Date))
            ' @Cust is always supplied, but the SQL refers to it only when a customer code was
            ' entered.
            da.SelectCommand.Parameters.AddWithValue("@Cust", cCust.ToString)
            da.Fill(dsInv, "INVOICE")
            da.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Invoice Database Connection - SQL Error")
        End Try
        Cursor.Current = Cursors.Default

        If dsInv.Tables.Contains("INVOICE") AndAlso dsInv.Tables("INVOICE").Rows.Count > 0 Then
            Dim oPrint As New PrInv(0, dsInv, "ALL")
            oPrint.ShowDialog(Me)
            oPrint.Dispose()
            ' The invoices handed to the print screen count as printed from now on.
            For nRow = 0 To dsInv.Tables("INVOICE").Rows.Count - 1
                ' Each invoice is found by number through the INVOICE_INVOICE index. An invoice
                ' that is not found, or whose record cannot be locked, is skipped and stays
                ' unprinted, so it is selected again next time the not-printed box is checked.
                If SysVar.TInvoiceTable.Find("INVOICE:" & CLng(dsInv.Tables("INVOICE").Rows(nRow).Item("INVOICE")), "INVOICE_INVOICE", False, False) Then
                    If DBFOpen.LockRecord(SysVar.TInvoiceTable, "Invoice Record") Then
                        SysVar.TInvoiceTable.PutBoolean("Printed", True)
                        ' The change is posted before the lock on the current row is released.
                        SysVar.TInvoiceTable.Post()
                        SysVar.TInvoiceTable.Unlock(SysVar.TInvoiceTable.CurrentRow.RowId)
                    End If
                End If
            Next
        Else
            MsgBox("No Invoices to Print for the Selection.", MsgBoxStyle.Information, "Print Invoices")
        End If
        dsInv.Dispose()
        btnPrint.Enabled = True
        btnExit.Enabled = True
        cSql = Nothing
        cCust = Nothing
    End Sub

    Private Sub txtCust_Code_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCust_Code.DoubleClick
        LookCustomer()
    End Sub

    Private Sub txtCust_Code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCust_Code.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookCustomer()
        End If
    End Sub

    ''' <summary>
    ''' An empty code is accepted. Codes shorter than 20 characters go through FillInSpace with
    ''' length 20 before the lookup in the CUSTOMER_CUSTCODE index, while longer codes are looked up
    ''' as typed.
    ''' </summary>
    Private Sub txtCust_Code_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCust_Code.Validating
        Dim sCustCode As String = txtCust_Code.Text.ToString.ToUpper.Trim
        lblCustName.ResetText()
        ' An empty code means every customer.
        If sCustCode.ToString.Length > 0 Then
            If sCustCode.ToString.Length < 20 Then sCustCode = SysFunc.FillInSpace(sCustCode.ToString, 20)
            If SysVar.TCustomerTable.Find("CUST_CODE:" + SysFunc.PrepareStr(sCustCode.ToString), "CUSTOMER_CUSTCODE", False, False) Then
                lblCustName.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
            Else
                ' An unknown code clears the box and cancels validation, which keeps focus on the
                ' field; the customer name label was already cleared above.
                MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                txtCust_Code.Text = ""
                e.Cancel = True
            End If
        End If
        sCustCode = Nothing
    End Sub
End Class
