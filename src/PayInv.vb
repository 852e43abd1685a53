' Records a customer payment and applies it against that customer's outstanding invoice balances.
' Once a customer code passes validation, LoadData totals the transaction records of each invoice
' in the selected currency into the in-memory INVBAL table, and DbGPay shows that table. The user
' then spreads the payment over the rows with PayOne, PayAll, a double-click or a direct edit of
' the Apply column; each path keeps nToApply and nApplied in step with the grid. Posting re-totals
' the grid, requires it to balance with the amount entered, writes a cash header plus one
' transaction and one offset record per applied row, then resets the form. CreateInvTable must run
' at load before LoadData, because it creates dsInv.
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1TrueDBGrid
Imports VB = Microsoft.VisualBasic

Public Class PayInv

    ''' <summary>
    ''' Customer key padded to 20 characters; it is set only after txtSchCustCode_Validating finds
    ''' the customer, and LoadData and posting both match records on it.
    ''' </summary>
    Private cCustCode As String
    ''' <summary>
    ''' Running total of the Apply column, rounded to cents; shown in lblApplied.
    ''' </summary>
    Private nApplied As Double
    ''' <summary>
    ''' Part of the entered amount not yet applied (amount minus nApplied), shown in lblApply; every
    ''' apply or remove path adds to one field and subtracts from the other.
    ''' </summary>
    Private nToApply As Double
    ''' <summary>
    ''' Holds the single INVBAL table bound to DbGPay; created in CreateInvTable and disposed when
    ''' the form closes.
    ''' </summary>
    Private dsInv As DataSet

    Private Sub LookCustomer()
        ' SysVar.iStrData is the channel LookCust uses to return the chosen code; it is reset
        ' first so a stale code from an earlier lookup cannot be read back. It is only read when
        ' the dialog returns OK.
        SysVar.iStrData = " "
        Dim Forma As New LookCust(Me.txtSchCustCode.Text.ToString())
        If Forma.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.txtSchCustCode.Text = SysVar.iStrData.ToString
        End If
        Forma.Dispose()
    End Sub


    ''' <summary>
    ''' Releases dsInv and clears the shared payment state. dsInv always exists here because Load
    ''' creates it.
    ''' </summary>
    Private Sub PayInv_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        dsInv.Dispose()
        cCustCode = Nothing
        nApplied = 0
        nToApply = 0
        GC.Collect()
    End Sub

    Private Sub PayInv_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Swallows Enter and sends Tab so Enter moves to the next control; leaving the customer
        ' code field this way also triggers its Validating handler.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub PayInv_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        cCustCode = ""
        nApplied = 0
        nToApply = 0

        ToolTip.SetToolTip(txtSchCustCode, "Enter Customer Payment from. Press F5 or Double Click to Search")
        ToolTip.SetToolTip(CmbPayType, "Select Type of Payment received")
        ToolTip.SetToolTip(txtNotes, "Enter comments regarding this payment")
        ToolTip.SetToolTip(C1DChequeDate, "Enter Date on the Cheque")
        ToolTip.SetToolTip(txtCheqNo, "Enter Cheque or Payment reference #")
        ToolTip.SetToolTip(C1DTransDate, "Enter Date of Transaction / Payment Date")
        ToolTip.SetToolTip(C1NAmount, "Enter Payment Amount")
        ToolTip.SetToolTip(CmbCurrency, "Select Payment (Receipt) Currency")
        ToolTip.SetToolTip(ChkBadDebt, "Check - to include outstanding Bad Debt Invoices in the Outstanding List")
        ToolTip.SetToolTip(btnPayOne, "Apply Payment / Reverse Payment on Selected outstanding Invoice")
        ToolTip.SetToolTip(btnPayAll, "Distribute Payment to all outstanding Balances from the oldest")
        ToolTip.SetToolTip(btnCancel, "Cancel this Customer Payment and restart a new one")
        ToolTip.SetToolTip(btnPost, "Save and Post Payment entered")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Receipts screen")
        ToolTip.SetToolTip(DbGPay, "Outstanding Balances.  Enter Partial payment manually in Apply Column. Press Enter to Apply Payment.")

        Me.txtSchCustCode.CharacterCasing = CharacterCasing.Upper
        Me.txtCheqNo.CharacterCasing = CharacterCasing.Upper

        Me.C1NAmount.Value = 0
        Me.C1DChequeDate.Value = Now.Date
        ' Transaction date starts at the system posting date, not today; C1DTransDate_Validating
        ' later passes it through AllInCurrentPeriod.
        Me.C1DTransDate.Value = SysVar.dPostDate.Date

        ' The pay types and the empty INVBAL table must exist before a customer is validated,
        ' because LoadData clears and fills dsInv.
        LoadPayType()
        CreateInvTable()
        CmbCurrency.SelectedIndex = CmbCurrency.FindStringExact(SysFunc.GetDefaultCurrency.ToString)
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub LoadPayType()
        Dim cola As Long = 0
        Dim coli As Long = 0
        SysVar.TPayTypeTable.ActiveIndex = "PAYTYPE_PAYTYPE"
        SysVar.TPayTypeTable.First()

        While Not SysVar.TPayTypeTable.EndOfTable
            ' Remembers the index of the CHEQUE entry so it becomes the default. If no entry
            ' matches, index 0 is used; if several match, the last one wins. coli equals each
            ' item's combo index because items are added in table order.
            If DBFOpen.GetStrData(SysVar.TPayTypeTable, "PayType").ToString.Trim.ToUpper = "CHEQUE" Then
                cola = coli
            End If
            CmbPayType.Items.Add(DBFOpen.GetStrData(SysVar.TPayTypeTable, "PayType").ToString)
            coli = coli + 1
            SysVar.TPayTypeTable.Next()
        End While
        CmbPayType.SelectedIndex = cola
        cola = 0
        coli = 0
    End Sub

    Private Sub CreateInvTable()
        Dim dcColumn As DataColumn
        Dim dtInvBal As New DataTable("INVBAL")

        dcColumn = New DataColumn
        dcColumn.DataType = System.Type.GetType("System.Int64")
        dcColumn.ColumnName = "INVOICE"
        ' The invoice number cannot be edited in the grid. Other methods read grid columns by
        ' position (0 INVOICE, 3 OUTSTAND, 4 APPLY), so the order of these columns must not
        ' change.
        dcColumn.ReadOnly = True
        dcColumn.Unique = False
        dtInvBal.Columns.Add(dcColumn)

        dcColumn = New DataColumn
        dcColumn.DataType = System.Type.GetType("System.DateTime")
        dcColumn.ColumnName = "INVDATE"
        dcColumn.ReadOnly = False
        dcColumn.Unique = False
        dtInvBal.Columns.Add(dcColumn)

        dcColumn = New DataColumn
        dcColumn.DataType = System.Type.GetType("System.Double")
        dcColumn.ColumnName = "TOTAL"
        dcColumn.ReadOnly = False
        dcColumn.Unique = False
        dtInvBal.Columns.Add(dcColumn)

        dcColumn = New DataColumn
        dcColumn.DataType = System.Type.GetType("System.Double")
        dcColumn.ColumnName = "OUTSTAND"
        dcColumn.ReadOnly = False
        dcColumn.Unique = False
        dtInvBal.Columns.Add(dcColumn)

        dcColumn = New DataColumn
        dcColumn.DataType = System.Type.GetType("System.Double")
        dcColumn.ColumnName = "APPLY"
        dcColumn.ReadOnly = False
        dcColumn.Unique = False
        dtInvBal.Columns.Add(dcColumn)
        ' A new DataSet is built on each form load; LoadData only clears its rows and never
        ' recreates the table.
        dsInv = New DataSet
        dsInv.Tables.Add(dtInvBal)
        dcColumn = Nothing
        dtInvBal = Nothing
    End Sub

    Private Sub LoadData()
        ' Transaction types whose Total counts toward an invoice's balance; InStr below tests
        ' membership without regard to case.
        Dim lPosPayments As String = "IPXY"
        Dim cCurrency As String = CmbCurrency.Text.ToString
        Dim nCustTotal As Double
        Dim nInvTotal As Double
        Dim nInvBalAmt As Double
        Dim cInvBalAmt As String
        Dim dInvDate As Date
        Dim lPrint As Boolean = False
        Dim nInvNo As Long
        Dim nDrec As Long
        nApplied = 0
        nToApply = 0
        nDrec = 0

        ' Zero amount in the CheckCents text form. Invoice balances are turned into the same form
        ' and compared with it to drop invoices with nothing owing.
        cInvBalAmt = Str(nApplied)
        cInvBalAmt = SysFunc.CheckCents(cInvBalAmt.ToString)

        dsInv.Clear()
        SysVar.TTransTable.ActiveIndex = "TRANS_CUSTCODE"

        ''''outer loop is for CustCode_Currency of incoming Trans
        If SysVar.TTransTable.Find("CUSTCODE:" & SysFunc.PrepareStr(cCustCode), "TRANS_CUSTCODE", True, False) Then
            ' Walks the TRANS_CUSTCODE index from this customer's first record until the customer
            ' code changes. The inner loops assume every record of one invoice is contiguous in
            ' this index.
            While (DBFOpen.GetStrData(SysVar.TTransTable, "CustCode").ToString = cCustCode.ToString) And Not SysVar.TTransTable.EndOfTable
                ' Records in another currency are skipped one at a time, so only invoices in the
                ' selected receipt currency are listed.
                If DBFOpen.GetStrData(SysVar.TTransTable, "Currency").ToString = cCurrency.ToString Then
                    nInvBalAmt = 0
                    nInvTotal = 0
                    dInvDate = Date.Now.Date

                    nInvNo = DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice")
                    lPrint = True

                    ' Invoices flagged BadDebt in the invoice table are left out unless ChkBadDebt
                    ' is ticked. An invoice with no invoice-table record is always listed.
                    If Not ChkBadDebt.Checked Then
                        If SysVar.TInvoiceTable.Find("INVOICE:" & nInvNo, "INVOICE_INVOICE", False, False) Then
                            If DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "BadDebt") Then
                                lPrint = False
                            End If
                        End If
                    End If

                    If lPrint Then
                        '''' inner loop is for Invoice Balance
                        While (DBFOpen.GetStrData(SysVar.TTransTable, "CustCode").ToString = cCustCode.ToString) And (DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice") = nInvNo) And Not SysVar.TTransTable.EndOfTable
                            If DBFOpen.GetStrData(SysVar.TTransTable, "TransType") = "I" Then
                                nInvTotal = DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                                dInvDate = SysVar.TTransTable.Get("TransDate").Value
                            End If
                            ' I, P, X and Y records are summed, rounded to cents at each step.
                            ' Payments posted by this form are stored as negative P totals, so
                            ' they reduce the balance.
                            If InStr(lPosPayments.ToString, DBFOpen.GetStrData(SysVar.TTransTable, "TransType"), CompareMethod.Text) > 0 Then
                                nInvBalAmt = nInvBalAmt + DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                                nInvBalAmt = Math.Round(nInvBalAmt, 2)
                            End If
                            SysVar.TTransTable.Next()
                        End While
                        ' The customer total is added before small residues are zeroed, so LblOwe
                        ' can include balances of up to 10 cents that are not listed.
                        nCustTotal = nCustTotal + nInvBalAmt
                        nCustTotal = Math.Round(nCustTotal, 2)
                        ' Balances within ±0.10 count as settled. For example, 0.08 becomes 0, its
                        ' CheckCents text equals cInvBalAmt and no row is added. A credit of
                        ' -25.00 stays as a row with a negative outstanding amount.
                        If (nInvBalAmt > 0.0 And nInvBalAmt <= 0.1) Then nInvBalAmt = 0.0
                        If (nInvBalAmt < 0.0 And nInvBalAmt >= -0.1) Then nInvBalAmt = 0.0

                        If Not String.Equals(SysFunc.CheckCents(Str(nInvBalAmt).ToString).ToString, cInvBalAmt.ToString) Then
                            Dim dr As DataRow = dsInv.Tables("INVBAL").NewRow()
                            dr("INVOICE") = nInvNo
                            dr("INVDATE") = dInvDate
                            dr("TOTAL") = nInvTotal
                            dr("OUTSTAND") = nInvBalAmt
                            dr("APPLY") = 0.0
                            dsInv.Tables("INVBAL").Rows.Add(dr)
                            dr = Nothing
                            nDrec = nDrec + 1
                        End If
                    Else
                        '''' skip the records of this Invoice
                        While (DBFOpen.GetStrData(SysVar.TTransTable, "CustCode").ToString = cCustCode.ToString) And (DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice") = nInvNo) And Not SysVar.TTransTable.EndOfTable
                            SysVar.TTransTable.Next()
                        End While
                    End If
                Else
                    ' Advances only on a currency mismatch; the matching branch has already moved
                    ' past the whole invoice in its inner loops.
                    SysVar.TTransTable.Next()
                End If
            End While
        End If

        LblOwe.Text = "Total Outstanding: " & Format(nCustTotal, "$###,###,##0.00")
        lblApply.Text = Format(C1NAmount.Value, "$###,###,##0.00")
        ' Each reload starts the distribution over: nothing applied and the full entered amount
        ' left to apply.
        nToApply = C1NAmount.Value
        nApplied = 0
        lblApplied.Text = "$0.00"
        ''ReBuild Grid - expensive operation
        DbGPay.SetDataBinding(dsInv, "INVBAL", True)
        DbGPay.Refresh()
        ' Customer code and amount are locked while invoices are listed, because nToApply is
        ' derived from the amount and the rows belong to cCustCode. Cancel, Post or an empty
        ' result unlocks them.
        EnableDisAble(False)

        ' No listed invoices resets the form exactly as Cancel does, so the user can choose
        ' another customer.
        If nDrec = 0 Then
            MsgBox("No Outstanding Invoices for Customer Selected", MsgBoxStyle.OkOnly, "Check for Outstanding Invoices")
            EnableDisAble(True)
            Me.C1NAmount.Value = 0
            dsInv.Clear()
            DbGPay.Refresh()
            Me.txtSchCustCode.Text = ""
            LblOwe.Text = "Total Outstanding: "
            lblApply.Text = "$0.00"
            nToApply = 0
            nApplied = 0
            lblApplied.Text = "$0.00"
            lblCompany.Text = ""
            CmbPayType.Focus()
        End If

        nInvTotal = 0
        nInvBalAmt = 0
        nCustTotal = 0
        cInvBalAmt = Nothing
        dInvDate = Nothing
        nInvNo = 0
        nDrec = 0
        lPosPayments = Nothing
        cCurrency = Nothing
    End Sub

    ''' <summary>
    ''' True lets the user pick a new customer and amount; False freezes them during distribution.
    ''' </summary>
    Private Sub EnableDisAble(lAble As Boolean)
        txtSchCustCode.Enabled = lAble
        C1NAmount.Enabled = lAble
    End Sub

    ''' <summary>
    ''' Validates and posts the payment. Nothing happens when the grid is empty or the amount is not
    ''' positive. If validation fails or the user answers No, the form keeps its state so the
    ''' distribution can be corrected.
    ''' </summary>
    Private Sub btnPost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPost.Click
        Dim nRows As Integer = DbGPay.Splits(0).Rows.Count
        Dim nRec As Integer = 0
        Dim nTotalApplied As Double = 0
        Dim lContinue As Boolean
        Dim nTransNo As Long
        Dim nTotalEntered As Double = C1NAmount.Value
        Dim cTotalApplied As String
        Dim cTotalEntered As String
        ''''validation checks
        nRows = nRows - 1

        ' nRows is now the last row index, so -1 means an empty grid.
        If nRows >= 0 And nTotalEntered > 0 Then
            ''''total applied 
            For nRec = 0 To nRows
                ' The applied total is rebuilt from column 4 instead of trusting the running
                ' nApplied, so the balance check reflects what the grid actually holds.
                nTotalApplied = nTotalApplied + DbGPay.Item(nRec, 4)
                nTotalApplied = Math.Round(nTotalApplied, 2)
            Next

            ' Refreshes the labels from the recomputed totals before the check, so a failed check
            ' shows the real difference.
            nToApply = Math.Round(nTotalEntered - nTotalApplied, 2)
            nToApply = Math.Round(nToApply, 2)
            nApplied = Math.Round(nTotalApplied, 2)

            lblApply.Text = Format(nToApply, "$###,###,##0.00")
            lblApply.Refresh()
            lblApplied.Text = Format(nApplied, "$###,###,##0.00")
            lblApplied.Refresh()

            cTotalApplied = Str(nTotalApplied)
            cTotalEntered = Str(nTotalEntered)

            cTotalApplied = SysFunc.CheckCents(cTotalApplied.ToString)
            cTotalEntered = SysFunc.CheckCents(cTotalEntered.ToString)

            ' Exact double equality is tried first. Totals that differ only by floating-point
            ' noise still pass when their CheckCents texts match, e.g. 99.99999999 and 100 both at
            ' two decimals.
            If nTotalApplied <> nTotalEntered Then
                If Not String.Equals(cTotalApplied.ToString, cTotalEntered.ToString) Then
                    MsgBox("Can NOT Post - Not in Balance", MsgBoxStyle.Critical, "Payment and Amount Received Validation")
                    GoTo PostExit
                End If
            End If

            ''''  IF VALIDATED - Post it
            If MsgBox("Post Payment Entered?", MsgBoxStyle.YesNo, "Post Payment") = MsgBoxResult.No Then GoTo PostExit
            Cursor.Current = Cursors.WaitCursor
            lContinue = True

            nTransNo = 0
            ' One transaction number is shared by the cash header and by every P and offset record
            ' of this payment.
            nTransNo = SysFunc.ReturnNextTransNo()

            ' The loop body runs once; Exit While at the end leaves it after the single pass.
            While lContinue = True
                ''''Create the Payment Header Record
                SysVar.TCashTable.Insert()
                ' Cash header: one record per posted payment holding the full entered amount, with
                ' today's date standing in for any empty date control.
                SysVar.TCashTable.PutString("CustCode", cCustCode.ToString.Trim.ToUpper)
                If Not C1DTransDate.ValueIsDbNull Then
                    SysVar.TCashTable.PutDateTime("TransDate", C1DTransDate.Value)
                Else
                    SysVar.TCashTable.PutDateTime("TransDate", Date.Now.Date)
                End If
                If Not C1DChequeDate.ValueIsDbNull Then
                    SysVar.TCashTable.PutDateTime("CheqDate", C1DChequeDate.Value)
                Else
                    SysVar.TCashTable.PutDateTime("CheqDate", Date.Now.Date)
                End If
                SysVar.TCashTable.PutString("PayType", CmbPayType.Text.ToString.ToUpper)
                SysVar.TCashTable.PutInt64("TransNo", nTransNo)
                SysVar.TCashTable.PutString("CheqNo", txtCheqNo.Text.ToString.Trim.ToUpper)
                SysVar.TCashTable.PutString("Notes", txtNotes.Text.ToString.Trim)
                SysVar.TCashTable.PutString("Currency", CmbCurrency.Text.ToString.Trim)
                SysVar.TCashTable.PutDouble("Amount", C1NAmount.Value)
                SysVar.TCashTable.Post()

                ''''''''Create the Receivables 'P' marked records for the OnePayments
                '''''ONE 'P' Trans happens here.
                For nRec = 0 To nRows
                    ' nTotalApplied is reused here as the current row's applied amount; the
                    ' validated total is no longer needed. Rows with nothing applied get no
                    ' records.
                    nTotalApplied = DbGPay.Item(nRec, 4)

                    If nTotalApplied <> 0 Then
                        ' Sign is flipped so the P record carries a negative Total. When LoadData
                        ' sums I, P, X and Y records, an applied 40.00 lowers the invoice balance
                        ' by 40.00.
                        nTotalApplied = nTotalApplied * -1.0
                        ''''Create D NOT M if PPaid for Trans Record
                        SysVar.TTransTable.Insert()
                        SysVar.TTransTable.PutString("CustCode", cCustCode.ToString.Trim.ToUpper)
                        SysVar.TTransTable.PutInt64("TransNo", nTransNo)
                        SysVar.TTransTable.PutString("TransType", "P")
                        If Not C1DTransDate.ValueIsDbNull Then
                            SysVar.TTransTable.PutDateTime("TransDate", C1DTransDate.Value)
                            SysVar.TTransTable.PutDateTime("PostDate", SysVar.dPostDate.Date)
                        Else
                            SysVar.TTransTable.PutDateTime("TransDate", Date.Now.Date)
                            SysVar.TTransTable.PutDateTime("PostDate", SysVar.dPostDate.Date)
                        End If
                        SysVar.TTransTable.PutInt64("Invoice", DbGPay.Item(nRec, 0))
                        ' Only Total carries the payment on the P record; Amount, GstAmount and
                        ' DisCount are written as zero.
                        SysVar.TTransTable.PutDouble("Amount", 0.0)
                        SysVar.TTransTable.PutDouble("GstAmount", 0.0)
                        SysVar.TTransTable.PutDouble("DisCount", 0.0)
                        SysVar.TTransTable.PutDouble("Total", CDec(nTotalApplied))
                        SysVar.TTransTable.PutString("PayType", CmbPayType.Text.ToString.ToUpper)
                        SysVar.TTransTable.PutString("CheqNo", txtCheqNo.Text.ToString.Trim.ToUpper)
                        If Not C1DChequeDate.ValueIsDbNull Then
                            SysVar.TTransTable.PutDateTime("ChequeDate", C1DChequeDate.Value)
                        Else
                            SysVar.TTransTable.PutDateTime("ChequeDate", Date.Now.Date)
                        End If
                        SysVar.TTransTable.PutString("Notes", txtNotes.Text.ToString.Trim)
                        SysVar.TTransTable.PutBoolean("Posted", False)
                        SysVar.TTransTable.PutString("Currency", CmbCurrency.Text.ToString.Trim)
                        SysVar.TTransTable.Post()

                        ''''Post Offset record to Receivables
                        SysVar.TOffSetTable.Insert()
                        ' The offset record keeps the applied amount positive, as entered in the
                        ' grid, with LineType PAY and the same transaction number.
                        SysVar.TOffSetTable.PutString("CustCode", cCustCode.ToString.Trim.ToUpper)
                        SysVar.TOffSetTable.PutInt64("TransNo", nTransNo)
                        SysVar.TOffSetTable.PutString("TransType", "P")
                        If Not C1DTransDate.ValueIsDbNull Then
                            SysVar.TOffSetTable.PutDateTime("TransDate", C1DTransDate.Value)
                        Else
                            SysVar.TOffSetTable.PutDateTime("TransDate", Date.Now.Date)
                        End If
                        SysVar.TOffSetTable.PutInt64("Invoice", DbGPay.Item(nRec, 0))
                        'Pay Invoice offset record contains amount applied to Invoice
                        SysVar.TOffSetTable.PutDouble("Amount", DbGPay.Item(nRec, 4))
                        SysVar.TOffSetTable.PutBoolean("Posted", False)
                        SysVar.TOffSetTable.PutString("LineType", "PAY")
                        SysVar.TOffSetTable.PutString("Currency", CmbCurrency.Text.ToString.Trim)
                        SysVar.TOffSetTable.Post()

                        ''''Check to see if fully paid and if a Baddebt, if it's then update the Bad Debt Paid Date
                        If SysVar.TInvoiceTable.Find("INVOICE:" & Val(DbGPay.Item(nRec, 0)), "INVOICE_INVOICE", False, False) Then
                            ' Locks and at once unlocks the invoice header, so the bad-debt step
                            ' below runs only when the record can be locked.
                            If DBFOpen.LockRecord(SysVar.TInvoiceTable, "Invoice Header Record") Then
                                SysVar.TInvoiceTable.Unlock(SysVar.TInvoiceTable.CurrentRow.RowId)
                                ' Outstanding minus applied of 0.05 or less counts as fully paid.
                                ' For example, 120.00 outstanding with 119.97 applied leaves 0.03,
                                ' which qualifies.
                                If Math.Round(CDbl(DbGPay.Item(nRec, 3) - DbGPay.Item(nRec, 4)), 2) <= 0.05 Then
                                    If SysVar.TInvoiceTable.Find("INVOICE:" & Val(DbGPay.Item(nRec, 0)), "INVOICE_INVOICE", False, False) Then
                                        ' Only fully paid invoices flagged BadDebt get BDPaid
                                        ' stamped with the transaction date, or today if it is
                                        ' empty; the invoice is re-found and locked again for the
                                        ' write.
                                        If DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "BadDebt") Then
                                            If DBFOpen.LockRecord(SysVar.TInvoiceTable, "Invoice record") Then
                                                If Not C1DTransDate.ValueIsDbNull Then
                                                    SysVar.TInvoiceTable.PutDateTime("BDPaid", C1DTransDate.Value)
                                                Else
                                                    SysVar.TInvoiceTable.PutDateTime("BDPaid", Date.Now.Date)
                                                End If
                                                SysVar.TInvoiceTable.Post()
                                                SysVar.TInvoiceTable.Unlock(SysVar.TInvoiceTable.CurrentRow.RowId)
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If

                        '''''UPDATE Inv Status Trans
                        SysFunc.PostInvStatus(DbGPay.Item(nRec, 0))
                    End If
                Next
                ' After all rows are posted, the form is reset with the same steps as Cancel,
                ' ready for the next receipt.
                Exit While
            End While

            lContinue = False
            nTransNo = 0
            Cursor.Current = Cursors.Default
            EnableDisAble(True)
            Me.C1NAmount.Value = 0
            dsInv.Clear()
            DbGPay.Refresh()
            Me.txtSchCustCode.Text = ""
            LblOwe.Text = "Total Outstanding: "
            lblApply.Text = "$0.00"
            nToApply = 0
            nApplied = 0
            lblApplied.Text = "$0.00"
            lblCompany.Text = ""
            CmbPayType.Focus()

        End If

        nRows = 0
        nRec = 0
        nTotalApplied = 0
        cTotalApplied = Nothing
        cTotalEntered = Nothing
' GoTo targets this label so a failed check or a No answer skips both posting and the reset.
PostExit:
    End Sub

    ''' <summary>
    ''' Discards the current distribution without writing anything. dsInv keeps its empty INVBAL
    ''' table for the next LoadData.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        EnableDisAble(True)
        Me.C1NAmount.Value = 0
        dsInv.Clear()
        DbGPay.Refresh()
        Me.txtSchCustCode.Text = ""
        LblOwe.Text = "Total Outstanding: "
        lblApply.Text = "$0.00"
        nToApply = 0
        nApplied = 0
        lblApplied.Text = "$0.00"
        lblCompany.Text = ""
        CmbPayType.Focus()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Spreads the whole amount over the rows in grid order, which is the order LoadData added
    ''' invoices.
    ''' </summary>
    Private Sub btnPayAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPayAll.Click
        Dim nRows As Integer = DbGPay.Splits(0).Rows.Count
        Dim nRec As Integer = 0
        Dim nApply As Double = 0

        nRows = nRows - 1

        If nRows >= 0 And Me.C1NAmount.Value > 0 Then

            ' Every Apply cell is cleared first, so earlier manual entries never count twice.
            For nRec = 0 To nRows
                DbGPay.Item(nRec, 4) = 0
                DbGPay.Update()
            Next

            lblApply.Text = Format(C1NAmount.Value, "$###,###,##0.00")
            nToApply = C1NAmount.Value
            nApplied = 0
            lblApplied.Text = "$0.00"

            For nRec = 0 To nRows
                nApply = DbGPay.Item(nRec, 3)
                ' A row whose outstanding fits in the remainder is paid in full. For example, 150
                ' over rows of 100 and 80 pays 100, then 50 on the second row and stops. A credit
                ' row (negative outstanding) always fits, and applying it raises the remainder.
                If nApply <= nToApply Then
                    DbGPay.Item(nRec, 4) = nApply
                    nToApply = nToApply - nApply
                    nApplied = nApplied + nApply
                    nToApply = Math.Round(nToApply, 2)
                    nApplied = Math.Round(nApplied, 2)
                    DbGPay.Update()
                Else
                    ' The first row that does not fit takes whatever is left, and distribution
                    ' ends there.
                    DbGPay.Item(nRec, 4) = nToApply
                    nApplied = nApplied + nToApply
                    nToApply = 0
                    nApplied = Math.Round(nApplied, 2)
                    DbGPay.Update()
                    Exit For
                End If
                ' Stops once the remainder reaches exactly zero after a full payment.
                If nToApply = 0 Then
                    Exit For
                End If
            Next nRec

            nApplied = Math.Round(nApplied, 2)
            nToApply = Math.Round(nToApply, 2)
            lblApply.Text = Format(nToApply, "$###,###,##0.00")
            lblApply.Refresh()
            lblApplied.Text = Format(nApplied, "$###,###,##0.00")
            lblApplied.Refresh()
        End If

        nRows = 0
        nRec = 0
        nApply = 0

    End Sub

    ''' <summary>
    ''' Toggles the current row: an empty Apply cell is filled, a filled one is cleared. It refuses
    ''' to work until a positive payment amount is entered.
    ''' </summary>
    Private Sub btnPayOne_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPayOne.Click
        ''''Pay one Invoice at a time
        Dim nAmount As Double

        If Me.C1NAmount.Value > 0 Then
            If DbGPay.Bookmark >= 0 Then
                nAmount = DbGPay.Item(DbGPay.Bookmark, 3)
                ' An Apply value of zero counts as empty, so a row holding 0 is filled rather than
                ' cleared.
                If DbGPay.Item(DbGPay.Bookmark, 4) = 0.0 Then
                    'Add Amount
                    If nAmount <= nToApply Then
                        ' Pays the row's full outstanding when the remainder covers it. Otherwise
                        ' the row takes the whole remainder, which is 0 if nothing is left.
                        DbGPay.Item(DbGPay.Bookmark, 4) = nAmount
                        nToApply = nToApply - nAmount
                        nApplied = nApplied + nAmount
                        nToApply = Math.Round(nToApply, 2)
                        nApplied = Math.Round(nApplied, 2)
                        DbGPay.Update()
                    Else
                        DbGPay.Item(DbGPay.Bookmark, 4) = nToApply
                        nApplied = nApplied + nToApply
                        nToApply = 0
                        nApplied = Math.Round(nApplied, 2)
                        DbGPay.Update()
                    End If
                Else
                    'Remove amount
                    nAmount = DbGPay.Item(DbGPay.Bookmark, 4)
                    ' Clearing returns the row's applied amount to the remainder. For example,
                    ' with 30 left and 50 applied on the row, 80 becomes available again.
                    DbGPay.Item(DbGPay.Bookmark, 4) = 0
                    nToApply = nToApply + nAmount
                    nApplied = nApplied - nAmount
                    nToApply = Math.Round(nToApply, 2)
                    nApplied = Math.Round(nApplied, 2)
                    DbGPay.Update()
                End If
                nAmount = 0
            End If
            nApplied = Math.Round(nApplied, 2)
            nToApply = Math.Round(nToApply, 2)
            lblApply.Text = Format(nToApply, "$###,###,##0.00")
            lblApply.Refresh()
            lblApplied.Text = Format(nApplied, "$###,###,##0.00")
            lblApplied.Refresh()
            ' Focus goes back to the grid so the user can move to the next row and press the
            ' button again.
            DbGPay.Focus()
            Exit Sub
        End If

        MsgBox("No Payment Amount entered! Please Enter amount of Payment", MsgBoxStyle.Critical, "Total Payment Amount")
    End Sub

    ''''''GET CUSTOMER CODE WAS ENTERED
    Private Sub txtSchCustCode_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSchCustCode.DoubleClick
        LookCustomer()
    End Sub

    ''' <summary>
    ''' F5 opens the same customer search as a double-click.
    ''' </summary>
    Private Sub txtSchCustCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSchCustCode.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookCustomer()
        End If
    End Sub

    ''' <summary>
    ''' On leaving the customer code field, a known customer loads its outstanding invoices. An
    ''' unknown code keeps focus on the field; a blank code only shows a message and lets focus move
    ''' on.
    ''' </summary>
    Private Sub txtSchCustCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchCustCode.Validating
        Dim cCustCod As String = Me.txtSchCustCode.Text.ToString.ToUpper.Trim
        lblCompany.ResetText()

        If cCustCod.ToString.Length > 0 Then

            ' Codes shorter than 20 characters are padded with FillInSpace to 20, the form in
            ' which they are looked up and later matched in LoadData.
            If cCustCod.ToString.Length < 20 Then
                cCustCod = SysFunc.FillInSpace(cCustCod.ToString, 20)
            End If

            ' Only a successful lookup replaces cCustCode, so a failed entry keeps the last valid
            ' customer.
            If SysVar.TCustomerTable.Find("CUST_CODE:" & SysFunc.PrepareStr(cCustCod.ToString), "CUSTOMER_CUSTCODE", False, False) Then
                cCustCode = cCustCod.ToString
                lblCompany.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
                LblOwe.Text = "Total Outstanding:"
                lblApplied.Text = ""
                lblApply.Text = ""
                ''//////////////////////////////FILL GRID///////////////////////////////////////////
                LoadData()
            Else
                MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                e.Cancel = True
            End If
        Else
            MsgBox("Blank Customer Code.", MsgBoxStyle.Critical, "Customer Code Validation")

        End If
        cCustCod = Nothing
    End Sub

    ''' <summary>
    ''' Same toggle as btnPayOne for the current row, except focus is left where it is.
    ''' </summary>
    Private Sub DbGPay_DoubleClick(sender As Object, e As System.EventArgs) Handles DbGPay.DoubleClick
        Dim nAmount As Double
        ''''This is Pay if you doubleclick the grid
        If Me.C1NAmount.Value > 0 Then
            If DbGPay.Bookmark >= 0 Then
                nAmount = DbGPay.Item(DbGPay.Bookmark, 3)

                If DbGPay.Item(DbGPay.Bookmark, 4) = 0.0 Then
                    'Add Amount
                    If nAmount <= nToApply Then
                        DbGPay.Item(DbGPay.Bookmark, 4) = nAmount
                        nToApply = nToApply - nAmount
                        nApplied = nApplied + nAmount
                        nToApply = Math.Round(nToApply, 2)
                        nApplied = Math.Round(nApplied, 2)
                        DbGPay.Update()
                    Else
                        DbGPay.Item(DbGPay.Bookmark, 4) = nToApply
                        nApplied = nApplied + nToApply
                        nToApply = 0
                        nApplied = Math.Round(nApplied, 2)
                        DbGPay.Update()
                    End If
                Else
                    'Remove amount
                    nAmount = DbGPay.Item(DbGPay.Bookmark, 4)
                    DbGPay.Item(DbGPay.Bookmark, 4) = 0
                    nToApply = nToApply + nAmount
                    nApplied = nApplied - nAmount
                    nToApply = Math.Round(nToApply, 2)
                    nApplied = Math.Round(nApplied, 2)
                    DbGPay.Update()
                End If
                nAmount = 0
            End If
            nApplied = Math.Round(nApplied, 2)
            nToApply = Math.Round(nToApply, 2)
            lblApply.Text = Format(nToApply, "$###,###,##0.00")
            lblApply.Refresh()
            lblApplied.Text = Format(nApplied, "$###,###,##0.00")
            lblApplied.Refresh()
        Else
            MsgBox("No Payment Amount entered! Please Enter amount of Payment", MsgBoxStyle.Critical, "Total Payment Amount")
        End If
    End Sub

    ''' <summary>
    ''' Validates a typed change to a grid cell and moves the difference between old and new value
    ''' across nToApply and nApplied. Setting e.Cancel keeps the old value, so the totals remain
    ''' unchanged.
    ''' </summary>
    Private Sub DbGPay_BeforeColUpdate(sender As Object, e As C1.Win.C1TrueDBGrid.BeforeColUpdateEventArgs) Handles DbGPay.BeforeColUpdate
        Dim nOldAmount As Double
        Dim nNewAmount As Double
        Dim nCurrOut As Double
        ' The old value is handed back to the remainder before the new one is taken, so a cell can
        ' be changed directly without clearing it first.
        nOldAmount = e.OldValue
        If Me.C1NAmount.Value > 0 Then
            If DbGPay.Bookmark >= 0 Then
                nCurrOut = DbGPay.Item(DbGPay.Bookmark, 3)
                ' The new value is read from the column's DataColumn, not from the event
                ' arguments.
                nNewAmount = e.Column.DataColumn.Value

                ' Typing 0 releases the old amount entirely.
                If nNewAmount = 0.0 Then
                    'remove amount
                    nToApply = nToApply + nOldAmount
                    nApplied = nApplied - nOldAmount
                ElseIf nNewAmount < 0.0 And nCurrOut < 0.0 Then
                    'negative invoice
                    If nNewAmount < nCurrOut Then
                        ' For a credit row, entries more negative than the credit are rejected.
                        ' For example, -30 against an outstanding -20.
                        MsgBox("Amount Entered greater then Amount Outstanding!", MsgBoxStyle.Critical, "Amount Entered Validation")
                        e.Cancel = True
                    ElseIf nNewAmount > nToApply + nOldAmount Then
                        ' Only a negative value accepted here adds its size to nToApply.
                        MsgBox("Amount Entered greater then Amount left to apply!", MsgBoxStyle.Critical, "Amount Entered Validation")
                        e.Cancel = True
                    Else
                        'add amount
                        nToApply = nToApply + nOldAmount - nNewAmount
                        nApplied = nApplied - nOldAmount + nNewAmount
                        nToApply = Math.Round(nToApply, 2)
                        nApplied = Math.Round(nApplied, 2)
                    End If
                Else
                    ' Positive entries may not exceed the outstanding amount or the remainder plus
                    ' the old value. For example, with 150 left, 50 already on a row of 150 and
                    ' 120 entered, nToApply becomes 150+50-120=80 and nApplied rises by 70.
                    If nNewAmount > nCurrOut Then
                        MsgBox("Amount Entered greater then Amount Outstanding!", MsgBoxStyle.Critical, "Amount Entered Validation")
                        e.Cancel = True
                    ElseIf nNewAmount > nToApply + nOldAmount Then
                        MsgBox("Amount Entered greater then Amount left to apply!", MsgBoxStyle.Critical, "Amount Entered Validation")
                        e.Cancel = True
                    Else
                        'add amount
                        nToApply = nToApply + nOldAmount - nNewAmount
                        nApplied = nApplied - nOldAmount + nNewAmount
                        nToApply = Math.Round(nToApply, 2)
                        nApplied = Math.Round(nApplied, 2)
                    End If
                End If
                nCurrOut = 0
                nNewAmount = 0
            End If
            nApplied = Math.Round(nApplied, 2)
            nToApply = Math.Round(nToApply, 2)
            lblApply.Text = Format(nToApply, "$###,###,##0.00")
            lblApply.Refresh()
            lblApplied.Text = Format(nApplied, "$###,###,##0.00")
            lblApplied.Refresh()
        Else
            ' Edits are refused while no positive payment amount is entered.
            e.Cancel = True
        End If

        nOldAmount = 0

    End Sub

    ''' <summary>
    ''' Grid data errors are marked handled so the grid shows no message of its own; the handlers
    ''' above show their own messages.
    ''' </summary>
    Private Sub DbGPay_Error(sender As Object, e As C1.Win.C1TrueDBGrid.ErrorEventArgs) Handles DbGPay.Error
        e.Handled = True
    End Sub

    ''' <summary>
    ''' The transaction date cannot be left empty, and any value is replaced by the
    ''' AllInCurrentPeriod result before posting uses it.
    ''' </summary>
    Private Sub C1DTransDate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1DTransDate.Validating
        If C1DTransDate.ValueIsDbNull Then
            MsgBox("Transaction Date Required", MsgBoxStyle.Critical, "Transaction date validation")
            ' An empty date is filled from today through AllInCurrentPeriod, and e.Cancel keeps
            ' focus here so the user sees the substituted value.
            C1DTransDate.Value = SysFunc.AllInCurrentPeriod(Now.Date)
            e.Cancel = True
        Else
            C1DTransDate.Value = SysFunc.AllInCurrentPeriod(C1DTransDate.Value)
        End If
    End Sub

End Class
