''' <summary>
''' Lets the user pick a from/to transaction date range and builds a one-table sales, bad-debt and
''' payables summary into the shared print document Pdoc, then hands it to PreviewNew for display or
''' printing. Both button handlers validate the two date controls in the same order, lock the
''' buttons, call PrintSumm, then Generate, show PreviewNew, and finally Clear Pdoc so the next run
''' starts from an empty body. PrintSumm reads the date controls itself, filters four tables in
''' SysVar by that range, adds values into per-currency arrays, and then writes the table rows. Each
''' table filter it sets is reset after its loop, but the active indexes it picks are left in place.
''' </summary>
Public Class PrTaxSub

    ''' <summary>
    ''' Pdoc is disposed here, so once this form has closed the same document can no longer be
    ''' generated or previewed through it; GC.Collect then forces a collection of what the preview
    ''' runs left behind.
    ''' </summary>
    Private Sub PrTaxSub_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Enter is swallowed by setting Handled and replaced by a Tab keystroke, so pressing Enter in
    ''' a date box moves focus to the next control in tab order instead of triggering any default
    ''' Enter behaviour.
    ''' </summary>
    Private Sub PrTaxSub_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Sets tooltips and a default range that ends today and starts 30 days earlier. Both ends are
    ''' midnight values from Now.Date, so the default range covers 31 calendar days when both ends
    ''' are included.
    ''' </summary>
    Private Sub PrTaxSub_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Transactions Totals by Transaction Date")
        ToolTip.SetToolTip(btnPrint, "Print Transactions Totals by Transaction Date directly to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Transactions Totals by Transaction Date")
        ToolTip.SetToolTip(C1DFromDate, "Print From Transaction Date")
        ToolTip.SetToolTip(C1DToDate, "Print To Transaction Date")

        ' The date controls are cast to C1TextBox to read and write Value. The same cast is used
        ' everywhere the dates are read, including inside PrintSumm.
        CType(C1DFromDate, C1.Win.C1Input.C1TextBox).Value = DateAdd(DateInterval.Day, -30, Now.Date)
        CType(C1DToDate, C1.Win.C1Input.C1TextBox).Value = Now.Date
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Close()
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        ' Validation runs in a fixed order: To date empty, From date empty, then the range. Each
        ' failure shows a message and leaves before any button is disabled, so the form stays
        ' usable after a rejected request.
        If CType(C1DToDate, C1.Win.C1Input.C1TextBox).ValueIsDbNull = True Then
            MsgBox("Error in To Transaction Date!", MsgBoxStyle.OkOnly, "TO Transaction Date Validation")
            Exit Sub
        End If

        If CType(C1DFromDate, C1.Win.C1Input.C1TextBox).ValueIsDbNull = True Then
            MsgBox("Error in From Transaction Date!", MsgBoxStyle.OkOnly, "From Transaction Date Validation")
            Exit Sub
        End If

        Dim dDateFrom As Date = CDate(CType(C1DFromDate, C1.Win.C1Input.C1TextBox).Value)
        Dim dDateTo As Date = CDate(CType(C1DToDate, C1.Win.C1Input.C1TextBox).Value)

        ' Only the date parts are compared, so equal From and To days give Compare = 0 and pass as
        ' a one-day range; only a From day later than the To day is rejected.
        If Date.Compare(dDateFrom.Date, dDateTo.Date) > 0 Then
            MsgBox("Error in Transaction Date Range!", MsgBoxStyle.OkOnly, "Transaction Date Range Validation")
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor

        ' All three buttons stay disabled until the document has been built, shown and cleared, so
        ' a second click can't start PrintSumm again while Pdoc is still in use.
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        ' PrintSumm must run before Generate because it sets the page header and adds the body
        ' table that Generate lays out into pages.
        PrintSumm()
        Pdoc.Generate()
        ' ShowDialog blocks until the preview window is closed, so Dispose and Pdoc.Clear only run
        ' after the user is done with the preview. Clear is what stops the next PrintSumm call
        ' from adding a second table to a body that still holds the first.
        Dim iLineCnt As New PreviewNew(Pdoc, "Print Transactions Totals by Transaction Date", False)
        iLineCnt.ShowDialog(Me)
        iLineCnt.Dispose()
        Pdoc.Clear()
        GC.Collect()
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        dDateFrom = Nothing
        dDateTo = Nothing
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Uses the same three checks in the same order as the preview handler, so an invalid range
        ' is rejected before any printing work starts.
        If CType(C1DToDate, C1.Win.C1Input.C1TextBox).ValueIsDbNull = True Then
            MsgBox("Error in To Transaction Date!", MsgBoxStyle.OkOnly, "TO Transaction Date Validation")
            Exit Sub
        End If

        If CType(C1DFromDate, C1.Win.C1Input.C1TextBox).ValueIsDbNull = True Then
            MsgBox("Error in From Transaction Date!", MsgBoxStyle.OkOnly, "From Transaction Date Validation")
            Exit Sub
        End If

        Dim dDateFrom As Date = CDate(CType(C1DFromDate, C1.Win.C1Input.C1TextBox).Value)
        Dim dDateTo As Date = CDate(CType(C1DToDate, C1.Win.C1Input.C1TextBox).Value)

        If Date.Compare(dDateFrom.Date, dDateTo.Date) > 0 Then
            MsgBox("Error in Transaction Date Range!", MsgBoxStyle.OkOnly, "Transaction Date Range Validation")
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor

        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        Cursor.Current = Cursors.WaitCursor
        PrintSumm()
        Pdoc.Generate()
        ' Uses the same PrintSumm, Generate and Clear sequence as the preview path, but passes
        ' True to PreviewNew and opens it with Show instead of ShowDialog.
        Dim iLineCnt As New PreviewNew(Pdoc, "Print Transactions Totals by Transaction Date", True)
        iLineCnt.Show(Me)
        iLineCnt.Dispose()
        Pdoc.Clear()
        GC.Collect()

        ' Moves focus back to this form after the PreviewNew window has been opened.
        Me.Focus()

        Cursor.Current = Cursors.Default
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        dDateFrom = Nothing
        dDateTo = Nothing
    End Sub

    ''' <summary>
    ''' Builds the whole report into Pdoc. It assumes both date controls hold valid dates, which the
    ''' two click handlers check first. It works in three phases: it sets up the header table, it
    ''' scans four tables and adds values into arrays, and then it writes rows into the body table
    ''' in a fixed order. It never clears Pdoc itself, so the caller must call Clear between runs.
    ''' </summary>
    Private Sub PrintSumm()
        Dim i As Integer = 0

        ' RenderTab holds the report body and RenderTabH is installed as the page header a few
        ' lines below. Both are created against Pdoc.
        Dim RenderTab As New C1.C1Preview.RenderTable(Pdoc)
        Dim RenderTabH As New C1.C1Preview.RenderTable(Pdoc)

        'Print formating
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        ' Margins are set as strings in inches on all four sides, and the document font applies to
        ' any text that does not set its own font.
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        'Go to the system database 1st record
        SysVar.TSysValueTable.First()

        'Header
        Pdoc.PageLayout.PageHeader = RenderTabH
        ' The header table has three auto-sized columns aligned left, centre and right. Row 1 puts
        ' the print date on the left, the title in the middle and the page counter on the right.
        RenderTabH.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        RenderTabH.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        RenderTabH.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        RenderTabH.Style.Spacing.Bottom = "2mm"
        RenderTabH.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        RenderTabH.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        RenderTabH.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right

        ' Rows 0, 2 and 3 each span all three columns so their text is centred across the full
        ' header width. Row 0 takes the company name from the system table record reached by the
        ' First call just above.
        RenderTabH.Cells(0, 0).SpanCols = 3
        RenderTabH.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        RenderTabH.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        RenderTabH.Cells(0, 0).Style.FontSize = 12
        RenderTabH.Cells(0, 0).Style.FontBold = True
        RenderTabH.Cells(0, 0).Style.FontUnderline = True

        RenderTabH.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        RenderTabH.Cells(1, 0).Style.FontSize = 10
        RenderTabH.Cells(1, 0).Style.FontBold = True
        RenderTabH.Cells(1, 1).Text = "SALES SUMMARY (TAX SUBMISSION)"
        RenderTabH.Cells(1, 1).Style.FontSize = 10
        RenderTabH.Cells(1, 1).Style.FontBold = True
        ' [PageNo] and [PageCount] are C1Preview text tags. They are filled in for each page when
        ' the document is generated, which is why the header can show the page total before the
        ' layout exists.
        RenderTabH.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        RenderTabH.Cells(1, 2).Style.FontSize = 10
        RenderTabH.Cells(1, 2).Style.FontBold = True

        RenderTabH.Cells(2, 0).SpanCols = 3
        RenderTabH.Cells(2, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        ' The period line formats the control values directly rather than the Date variables used
        ' for filtering later. It shows the same days the filters use.
        RenderTabH.Cells(2, 0).Text = "From Posted Date: " & Format(CType(C1DFromDate, C1.Win.C1Input.C1TextBox).Value, "MMM dd, yyyy") & " TO: " & Format(CType(C1DToDate, C1.Win.C1Input.C1TextBox).Value, "MMM dd, yyyy")
        RenderTabH.Cells(2, 0).Style.FontSize = 10
        RenderTabH.Cells(2, 0).Style.FontBold = True

        RenderTabH.Cells(3, 0).SpanCols = 3
        RenderTabH.Cells(3, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        RenderTabH.Cells(3, 0).Text = "Total Invoiced for the Period MINUS Bad Debts Marked"
        RenderTabH.Cells(3, 0).Style.FontSize = 10
        RenderTabH.Cells(3, 0).Style.FontBold = True

        Dim iRowCntr As Integer = 0
        'Column headings, repeated on each page
        RenderTab.RowGroups(0, 1).PageHeader = True
        ' Row 0 holds the column headings and is marked as a page-header row group just above, so
        ' it repeats at the top of every page the table spans. Data rows start at iRowCntr = 1.
        RenderTab.Cells(0, 0).Text = "DESCRIPTION"
        RenderTab.Cells(0, 1).Text = "CDN AMOUNT"
        RenderTab.Cells(0, 2).Text = "USD AMOUNT"
        RenderTab.Rows(0).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        RenderTab.Rows(0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        RenderTab.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        RenderTab.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)
        ' Column 0 is widest for the labels. All three columns are right-aligned, so the labels
        ' sit against the amount columns.
        RenderTab.Cols(0).Width = 4
        RenderTab.Cols(1).Width = 1.5
        RenderTab.Cols(2).Width = 1.5
        RenderTab.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        RenderTab.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        RenderTab.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        iRowCntr = 1

        ' iInvQty and iHdCount are Double counters. iInvQty counts invoices in CDN and iHdCount
        ' counts invoices in any other currency, and they are printed in the CDN and USD columns
        ' of the first data row.
        Dim iInvQty, iHdCount As Double
        Dim iTransNo, iInvoice As Int64
        Dim dAmount As Double
        Dim sChrgType As String = ""

        ' Both arrays run from 0 to 23 and only 1 to 23 are used. 1–5 and 20 hold invoices, 6
        ' holds payments, 7–11 and 23 hold bad debt, 12–15 and 21 hold debit notes, and 16–19 and
        ' 22 hold credit notes. The same index means the same figure in both currency arrays.
        Dim dCdnTot(23), dUsTot(23) As Double

        For i = 1 To 23
            dCdnTot(i) = 0
            dUsTot(i) = 0
        Next

        ' The scans run on the UI thread, so Refresh is called to repaint the label right away.
        ' Without it the progress text would not appear until the method returned.
        lblMsg.Visible = True
        lblMsg.Text = "Processing Sales Summary List..."
        lblMsg.Refresh()

        Dim dDateTo, dDateFrom As Date
        dDateTo = CDate(CType(C1DToDate, C1.Win.C1Input.C1TextBox).Value)
        dDateFrom = CDate(CType(C1DFromDate, C1.Win.C1Input.C1TextBox).Value)
        '----------------------------------------------------------------------------------------------------------------------------------------
        SysVar.TTransTable.ActiveIndex = "TRANS_TDATECUST"
        ' The active index is chosen before the filter so the scan follows TRANS_TDATECUST order.
        ' The lower bound formats the From day with RetDBDateFormat and the upper bound formats
        ' the To day with RetDBDateFormatTime. Both use .Date, so any time part typed into the
        ' controls has no effect.
        SysVar.TTransTable.SetFilter("TRANSDATE >= '" & SysFunc.RetDBDateFormat(dDateFrom.Date) & "' AND TRANSDATE <= '" & SysFunc.RetDBDateFormatTime(dDateTo.Date) & "'", True)
        SysVar.TTransTable.First()
        ' Each pass reaches the Next call at the bottom whatever the transaction type is, so the
        ' loop always moves forward and ends at EndOfTable. One transaction is checked against the
        ' I, P and X/Y branches in turn.
        While SysVar.TTransTable.EndOfTable = False
            '------------------------------------------------------------------------------------------TransType = "I" -- INVOICE
            If DBFOpen.GetStrData(SysVar.TTransTable, "Transtype").ToString.Trim = "I" Then
                iInvoice = DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice")
                If SysVar.TInvoiceTable.Find("INVOICE:" & iInvoice, "INVOICE_INVOICE", False, False) = True Then
                    ' Only a currency that trims to exactly "CDN" goes to the CDN column. Any
                    ' other value, including blank or lower case, is added to the USD column and
                    ' counted in iHdCount.
                    If DBFOpen.GetStrData(SysVar.TTransTable, "Currency").ToString.Trim = "CDN" Then
                        iInvQty += 1
                        dCdnTot(1) += DBFOpen.GetDoubleData(SysVar.TTransTable, "Amount")
                        dCdnTot(2) += DBFOpen.GetDoubleData(SysVar.TTransTable, "FSAmt")
                        dCdnTot(3) += DBFOpen.GetDoubleData(SysVar.TTransTable, "OtherCharges")
                        dCdnTot(4) += DBFOpen.GetDoubleData(SysVar.TTransTable, "GstAmount")
                        dCdnTot(5) += DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                        dCdnTot(20) += DBFOpen.GetDoubleData(SysVar.TTransTable, "ApptCharge")
                    Else
                        iHdCount += 1
                        dUsTot(1) += DBFOpen.GetDoubleData(SysVar.TTransTable, "Amount")
                        dUsTot(2) += DBFOpen.GetDoubleData(SysVar.TTransTable, "FSAmt")
                        dUsTot(3) += DBFOpen.GetDoubleData(SysVar.TTransTable, "OtherCharges")
                        dUsTot(4) += DBFOpen.GetDoubleData(SysVar.TTransTable, "GstAmount")
                        dUsTot(5) += DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                        dUsTot(20) += DBFOpen.GetDoubleData(SysVar.TTransTable, "ApptCharge")
                    End If
                End If
            End If
            '--------------------------------------------------------------------------------------------------------------------------------
            lblMsg.Visible = True
            ' The progress label shows the customer code of the current row, so the user can see
            ' the scan moving forward.
            lblMsg.Text = "Processing Sales Summary List..." & DBFOpen.GetStrData(SysVar.TTransTable, "CustCode").ToString.Trim
            lblMsg.Refresh()
            '------------------------------------------------------------------------------------------TransType = "P" -- PAYMENT RECEIVED
            If DBFOpen.GetStrData(SysVar.TTransTable, "Transtype").ToString.Trim = "P" Then
                ' A payment adds only its Total into index 6. Payments are split by the
                ' transaction's currency using the same exact "CDN" test as invoices.
                If DBFOpen.GetStrData(SysVar.TTransTable, "Currency").ToString.Trim = "CDN" Then
                    dCdnTot(6) += DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                Else
                    dUsTot(6) += DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                End If
            End If
            '--------------------------------------------------------------------------------------------------------------------------------
            'Get the values in OffSet Table for Transtype X or Y
            If DBFOpen.GetStrData(SysVar.TTransTable, "TransType").ToString.Trim = "X" Or DBFOpen.GetStrData(SysVar.TTransTable, "TransType").ToString.Trim = "Y" Then
                ' For debit (X) and credit (Y) transactions, the offset lines are found by
                ' transaction number, and only lines with the same invoice number are added. Or
                ' evaluates both type reads, and either type leads to the same lookup.
                iTransNo = DBFOpen.GetInt64Data(SysVar.TTransTable, "TransNo")
                iInvoice = DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice")
                ' The index is set before Find so that all offset rows with this TransNo sit next
                ' to each other. The loop below depends on that, because it stops at the first row
                ' with a different TransNo or at the end of the table.
                SysVar.TOffSetTable.ActiveIndex = "OFFSET_TRANSNO"
                If SysVar.TOffSetTable.Find("TRANSNO:" & iTransNo, "OFFSET_TRANSNO", False, False) = True Then
                    While iTransNo = DBFOpen.GetInt64Data(SysVar.TOffSetTable, "TransNo") And SysVar.TOffSetTable.EndOfTable = False
                        If DBFOpen.GetInt64Data(SysVar.TOffSetTable, "Invoice") = iInvoice Then
                            ' The stored amount is negated before it is added. A stored -120.50
                            ' adds 120.50 to the chosen total, and a stored 30.00 adds -30.00.
                            dAmount = (DBFOpen.GetDoubleData(SysVar.TOffSetTable, "Amount")) * -1
                            ' LineType is trimmed and uppercased, so " inv" matches "INV". Line
                            ' types other than INV, FSC, OTC, GST and APP fall through every
                            ' Select Case and add nothing.
                            sChrgType = DBFOpen.GetStrData(SysVar.TOffSetTable, "LineType").ToString.Trim.ToUpper
                            'All TransTYpe = "X" -- DEBIT ARE INCREASES
                            If DBFOpen.GetStrData(SysVar.TOffSetTable, "TransType").ToString.Trim = "X" Then 'DEBIT NOTE HERE
                                ' Debit-note lines go to indices 12–15 and 21. The currency here
                                ' is read from the offset row, not from the parent transaction.
                                If DBFOpen.GetStrData(SysVar.TOffSetTable, "Currency").ToString.Trim = "CDN" Then
                                    Select Case sChrgType
                                        Case "INV" : dCdnTot(12) += dAmount
                                        Case "FSC" : dCdnTot(13) += dAmount
                                        Case "OTC" : dCdnTot(14) += dAmount
                                        Case "GST" : dCdnTot(15) += dAmount
                                        Case "APP" : dCdnTot(21) += dAmount
                                    End Select
                                Else
                                    Select Case sChrgType
                                        Case "INV" : dUsTot(12) += dAmount
                                        Case "FSC" : dUsTot(13) += dAmount
                                        Case "OTC" : dUsTot(14) += dAmount
                                        Case "GST" : dUsTot(15) += dAmount
                                        Case "APP" : dUsTot(21) += dAmount
                                    End Select
                                End If
                            Else ' ALL TRANSTYPE = "Y" -- CREDIT ARE DECREASES
                                ' Any offset row whose own type is not exactly "X" lands in this
                                ' credit branch and adds into indices 16–19 and 22.
                                If DBFOpen.GetStrData(SysVar.TOffSetTable, "Currency").ToString.Trim = "CDN" Then
                                    Select Case sChrgType
                                        Case "INV" : dCdnTot(16) += dAmount
                                        Case "FSC" : dCdnTot(17) += dAmount
                                        Case "OTC" : dCdnTot(18) += dAmount
                                        Case "GST" : dCdnTot(19) += dAmount
                                        Case "APP" : dCdnTot(22) += dAmount
                                    End Select
                                Else
                                    Select Case sChrgType
                                        Case "INV" : dUsTot(16) += dAmount
                                        Case "FSC" : dUsTot(17) += dAmount
                                        Case "OTC" : dUsTot(18) += dAmount
                                        Case "GST" : dUsTot(19) += dAmount
                                        Case "APP" : dUsTot(22) += dAmount
                                    End Select
                                End If
                            End If
                        End If
                        ' Next runs for every offset row, including those for other invoices that
                        ' were skipped. This keeps the inner loop moving until the TransNo
                        ' changes.
                        SysVar.TOffSetTable.Next()
                    End While
                End If
            End If
            SysVar.TTransTable.Next()
        End While
        ' Removing the filter gives other code the full transaction table again, but
        ' TRANS_TDATECUST is left as the active index.
        SysVar.TTransTable.ResetFilter()
        '------------------------------------------------------------------------------------------------------------------
        'BAD DEBT FOR THE PERIOD
        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_FROMBD"
        ' Bad debt is chosen by the date in ASOFBD, not by transaction date, and only rows with
        ' the BADDEBT flag set count. Tax here comes from the invoice's GstTot field, while the
        ' transaction scan used GstAmount.
        SysVar.TInvoiceTable.SetFilter("BADDEBT = True AND (ASOFBD >= '" & SysFunc.RetDBDateFormat(dDateFrom.Date) & "' AND ASOFBD <= '" & SysFunc.RetDBDateFormatTime(dDateTo.Date) & "')", True)
        SysVar.TInvoiceTable.First()
        While SysVar.TInvoiceTable.EndOfTable = False
            ' This uses the same exact "CDN" split as the transaction scan, adding into indices
            ' 7–11 and 23.
            If DBFOpen.GetStrData(SysVar.TInvoiceTable, "Currency").ToString.Trim = "CDN" Then
                dCdnTot(7) += DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Amount")
                dCdnTot(8) += DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "FSAmt")
                dCdnTot(9) += DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OtherCharges")
                dCdnTot(10) += DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "GstTot")
                dCdnTot(11) += DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total")
                dCdnTot(23) += DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "ApptCharge")
            Else
                dUsTot(7) += DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Amount")
                dUsTot(8) += DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "FSAmt")
                dUsTot(9) += DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OtherCharges")
                dUsTot(10) += DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "GstTot")
                dUsTot(11) += DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total")
                dUsTot(23) += DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "ApptCharge")
            End If
            SysVar.TInvoiceTable.Next()
        End While
        SysVar.TInvoiceTable.ResetFilter()
        '------------------------------------------------------------------------------------------------------------------
        'Payables
        Dim dPay(7) As Double
        ' dPay has no currency split. Indices 1–6 hold payable invoice fields and 7 holds cash
        ' paid, and they are printed only in the CDN column.
        For i = 1 To 7 : dPay(i) = 0 : Next
        'Payable for the Period
        SysVar.TPayableTable.ActiveIndex = "PAYABLE_APCODE"
        ' Payables are filtered by INVDATE using the same date bounds as the transaction filter,
        ' and the scan follows PAYABLE_APCODE order.
        SysVar.TPayableTable.SetFilter("INVDATE >= '" & SysFunc.RetDBDateFormat(dDateFrom.Date) & "' AND INVDATE <= '" & SysFunc.RetDBDateFormatTime(dDateTo.Date) & "'", True)
        SysVar.TPayableTable.First()
        While SysVar.TPayableTable.EndOfTable = False
            dPay(1) += DBFOpen.GetDoubleData(SysVar.TPayableTable, "Amount")
            dPay(2) += DBFOpen.GetDoubleData(SysVar.TPayableTable, "Gst")
            dPay(3) += DBFOpen.GetDoubleData(SysVar.TPayableTable, "PST")
            dPay(4) += DBFOpen.GetDoubleData(SysVar.TPayableTable, "Freight")
            dPay(5) += DBFOpen.GetDoubleData(SysVar.TPayableTable, "OtherAmt")
            dPay(6) += DBFOpen.GetDoubleData(SysVar.TPayableTable, "Total")

            ' All six running totals are rounded to two decimals after every record, not once at
            ' the end. For example, 10.126 becomes 10.13, and adding 5.001 gives 15.131, which
            ' rounds to 15.13.
            For i = 1 To 6 : dPay(i) = Math.Round(dPay(i), 2) : Next
            SysVar.TPayableTable.Next()
        End While
        SysVar.TPayableTable.ResetFilter()
        'payments
        SysVar.TPayCashTable.ActiveIndex = "PAYCASH_PAYDATE"
        ' Cash payments are filtered by PAYDATE, and only Amount is added. The total is rounded
        ' after each record in the same way as the payables.
        SysVar.TPayCashTable.SetFilter("PAYDATE >= '" & SysFunc.RetDBDateFormat(dDateFrom.Date) & "' AND PAYDATE <= '" & SysFunc.RetDBDateFormatTime(dDateTo.Date) & "'", True)
        SysVar.TPayCashTable.First()
        While SysVar.TPayCashTable.EndOfTable = False
            dPay(7) += DBFOpen.GetDoubleData(SysVar.TPayCashTable, "Amount")
            dPay(7) = Math.Round(dPay(7), 2)
            SysVar.TPayCashTable.Next()
        End While
        SysVar.TPayCashTable.ResetFilter()
        '----------------------------------------------------------------------------------------------------------------------------------------------------------------
        RenderTab.Cells(iRowCntr, 0).Text = "Total Number of Invoices: "
        RenderTab.Cells(iRowCntr, 1).Text = Format(iInvQty, "###,###,##0")
        RenderTab.Cells(iRowCntr, 2).Text = Format(iHdCount, "###,###,##0")

        iRowCntr += 1
        RenderTab.Cells(iRowCntr, 0).Text = "Amount Invoiced $$: "
        ' The money format adds a dollar sign, thousands separators and two decimals, so 1234.5
        ' prints as "$1,234.50". Each figure row is set to bold 9-point.
        RenderTab.Cells(iRowCntr, 1).Text = Format(dCdnTot(1), "$###,###,##0.00")
        RenderTab.Cells(iRowCntr, 2).Text = Format(dUsTot(1), "$###,###,##0.00")
        RenderTab.Rows(iRowCntr).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        iRowCntr += 1
        RenderTab.Cells(iRowCntr, 0).Text = "Fuel Surcharge $$: "
        RenderTab.Cells(iRowCntr, 1).Text = Format(dCdnTot(2), "$###,###,##0.00")
        RenderTab.Cells(iRowCntr, 2).Text = Format(dUsTot(2), "$###,###,##0.00")
        RenderTab.Rows(iRowCntr).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        iRowCntr += 1
        RenderTab.Cells(iRowCntr, 0).Text = "Other Charges $$: "
        RenderTab.Cells(iRowCntr, 1).Text = Format(dCdnTot(3), "$###,###,##0.00")
        RenderTab.Cells(iRowCntr, 2).Text = Format(dUsTot(3), "$###,###,##0.00")
        RenderTab.Rows(iRowCntr).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        iRowCntr += 1
        RenderTab.Cells(iRowCntr, 0).Text = "Reservation Fee $$: "
        RenderTab.Cells(iRowCntr, 1).Text = Format(dCdnTot(20), "$###,###,##0.00")
        RenderTab.Cells(iRowCntr, 2).Text = Format(dUsTot(20), "$###,###,##0.00")
        RenderTab.Rows(iRowCntr).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        iRowCntr += 1
        ' The tax label comes from SysVar.iGstText, so the printed tax name follows that setting
        ' instead of fixed text.
        RenderTab.Cells(iRowCntr, 0).Text = SysVar.iGstText.ToString.Trim & " Collected $$: "
        RenderTab.Cells(iRowCntr, 1).Text = Format(dCdnTot(4), "$###,###,##0.00")
        RenderTab.Cells(iRowCntr, 2).Text = Format(dUsTot(4), "$###,###,##0.00")
        RenderTab.Rows(iRowCntr).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        iRowCntr += 1
        ' A row with only a grey background and no text acts as a visual separator. Rows between
        ' iRowCntr values that are never written stay empty in the table.
        RenderTab.Rows(iRowCntr).Style.BackColor = Color.FromArgb(225, 225, 225)

        iRowCntr += 1
        RenderTab.Cells(iRowCntr, 0).Text = "Total Invoices Posted $$: "
        RenderTab.Cells(iRowCntr, 1).Text = Format(dCdnTot(5), "$###,###,##0.00")
        RenderTab.Cells(iRowCntr, 2).Text = Format(dUsTot(5), "$###,###,##0.00")
        RenderTab.Rows(iRowCntr).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        iRowCntr += 1
        RenderTab.Rows(iRowCntr).Style.BackColor = Color.FromArgb(225, 225, 225)

        iRowCntr += 1
        RenderTab.Cells(iRowCntr, 0).Text = "Total Payment Received $$: "
        RenderTab.Cells(iRowCntr, 1).Text = Format(dCdnTot(6), "$###,###,##0.00")
        RenderTab.Cells(iRowCntr, 2).Text = Format(dUsTot(6), "$###,###,##0.00")
        RenderTab.Rows(iRowCntr).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        iRowCntr += 1
        RenderTab.Rows(iRowCntr).Style.BackColor = Color.FromArgb(225, 225, 225)

        iRowCntr += 1
        ' Debit-note rows print indices 12, 13, 14, 21 and 15 in that order, each followed by a
        ' grey separator row. The tax row comes after the reservation fee row even though its
        ' index is lower.
        RenderTab.Cells(iRowCntr, 0).Text = "Total Debit Notes - Amount Issued $$: "
        RenderTab.Cells(iRowCntr, 1).Text = Format(dCdnTot(12), "$###,###,##0.00")
        RenderTab.Cells(iRowCntr, 2).Text = Format(dUsTot(12), "$###,###,##0.00")
        RenderTab.Rows(iRowCntr).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        iRowCntr += 1
        RenderTab.Rows(iRowCntr).Style.BackColor = Color.FromArgb(225, 225, 225)

        iRowCntr += 1
        RenderTab.Cells(iRowCntr, 0).Text = "Total Debit Notes - Fuel Surcharge Issued $$: "
        RenderTab.Cells(iRowCntr, 1).Text = Format(dCdnTot(13), "$###,###,##0.00")
        RenderTab.Cells(iRowCntr, 2).Text = Format(dUsTot(13), "$###,###,##0.00")
        RenderTab.Rows(iRowCntr).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        iRowCntr += 1
        RenderTab.Rows(iRowCntr).Style.BackColor = Color.FromArgb(225, 225, 225)

        iRowCntr += 1
        RenderTab.Cells(iRowCntr, 0).Text = "Total Debit Notes - Other Charges Issued $$: "
        RenderTab.Cells(iRowCntr, 1).Text = Format(dCdnTot(14), "$###,###,##0.00")
        RenderTab.Cells(iRowCntr, 2).Text = Format(dUsTot(14), "$###,###,##0.00")
        RenderTab.Rows(iRowCntr).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        iRowCntr += 1
        RenderTab.Rows(iRowCntr).Style.BackColor = Color.FromArgb(225, 225, 225)

        iRowCntr += 1
        RenderTab.Cells(iRowCntr, 0).Text = "Total Debit Notes - Reservation Fees $$: "
        RenderTab.Cells(iRowCntr, 1).Text = Format(dCdnTot(21), "$###,###,##0.00")
        RenderTab.Cells(iRowCntr, 2).Text = Format(dUsTot(21), "$###,###,##0.00")
        RenderTab.Rows(iRowCntr).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        iRowCntr += 1
        RenderTab.Rows(iRowCntr).Style.BackColor = Color.FromArgb(225, 225, 225)

        iRowCntr += 1
        RenderTab.Cells(iRowCntr, 0).Text = "Total Debit Notes -" & SysVar.iGstText.ToString.Trim & " Issued $$: "
        RenderTab.Cells(iRowCntr, 1).Text = Format(dCdnTot(15), "$###,###,##0.00")
        RenderTab.Cells(iRowCntr, 2).Text = Format(dUsTot(15), "$###,###,##0.00")
        RenderTab.Rows(iRowCntr).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        iRowCntr += 1
        RenderTab.Rows(iRowCntr).Style.BackColor = Color.FromArgb(225, 225, 225)

        iRowCntr += 1
        ' Credit-note rows print indices 16, 17, 18, 22 and 19, following the same pattern as the
        ' debit notes. There are two separator rows after the first credit row.
        RenderTab.Cells(iRowCntr, 0).Text = "Total Credit Notes - Amount Issued $$: "
        RenderTab.Cells(iRowCntr, 1).Text = Format(dCdnTot(16), "$###,###,##0.00")
        RenderTab.Cells(iRowCntr, 2).Text = Format(dUsTot(16), "$###,###,##0.00")
        RenderTab.Rows(iRowCntr).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        iRowCntr += 1
        RenderTab.Rows(iRowCntr).Style.BackColor = Color.FromArgb(225, 225, 225)

        iRowCntr += 1
        RenderTab.Rows(iRowCntr).Style.BackColor = Color.FromArgb(225, 225, 225)

        iRowCntr += 1
        RenderTab.Cells(iRowCntr, 0).Text = "Total Credit Notes - Fuel Surcharge Issued $$: "
        RenderTab.Cells(iRowCntr, 1).Text = Format(dCdnTot(17), "$###,###,##0.00")
        RenderTab.Cells(iRowCntr, 2).Text = Format(dUsTot(17), "$###,###,##0.00")
        RenderTab.Rows(iRowCntr).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        iRowCntr += 1
        RenderTab.Rows(iRowCntr).Style.BackColor = Color.FromArgb(225, 225, 225)

        iRowCntr += 1
        RenderTab.Cells(iRowCntr, 0).Text = "Total Credit Notes - Other Charges Issued $$: "
        RenderTab.Cells(iRowCntr, 1).Text = Format(dCdnTot(18), "$###,###,##0.00")
        RenderTab.Cells(iRowCntr, 2).Text = Format(dUsTot(18), "$###,###,##0.00")
        RenderTab.Rows(iRowCntr).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        iRowCntr += 1
        RenderTab.Rows(iRowCntr).Style.BackColor = Color.FromArgb(225, 225, 225)

        iRowCntr += 1
        RenderTab.Cells(iRowCntr, 0).Text = "Total Credit Notes - Reservation Fee $$: "
        RenderTab.Cells(iRowCntr, 1).Text = Format(dCdnTot(22), "$###,###,##0.00")
        RenderTab.Cells(iRowCntr, 2).Text = Format(dUsTot(22), "$###,###,##0.00")
        RenderTab.Rows(iRowCntr).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        iRowCntr += 1
        RenderTab.Rows(iRowCntr).Style.BackColor = Color.FromArgb(225, 225, 225)

        iRowCntr += 1
        RenderTab.Cells(iRowCntr, 0).Text = "Total Credit Notes - " & SysVar.iGstText.ToString.Trim & " Issued $$: "
        RenderTab.Cells(iRowCntr, 1).Text = Format(dCdnTot(19), "$###,###,##0.00")
        RenderTab.Cells(iRowCntr, 2).Text = Format(dUsTot(19), "$###,###,##0.00")
        RenderTab.Rows(iRowCntr).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        '---------------------------------------------------------------------------------------------------------------------
        iRowCntr += 1
        RenderTab.Rows(iRowCntr).Style.BackColor = Color.FromArgb(225, 225, 225)

        iRowCntr += 1
        ' The section heading spans all three columns and uses a 12-point font so it stands apart
        ' from the 9-point figure rows.
        RenderTab.Cells(iRowCntr, 0).SpanCols = 3
        RenderTab.Cells(iRowCntr, 0).Text = "Bad Debt During Period"
        RenderTab.Rows(iRowCntr).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 12, FontStyle.Bold)

        iRowCntr += 1
        ' Bad-debt rows print indices 7, 8, 9 and 23, then the tax figure from index 10. Index 11,
        ' the invoice Total, is shown separately as the section total.
        RenderTab.Cells(iRowCntr, 0).Text = "Invoice Amount Marked as Bad Debt During Period $$: "
        RenderTab.Cells(iRowCntr, 1).Text = Format(dCdnTot(7), "$###,###,##0.00")
        RenderTab.Cells(iRowCntr, 2).Text = Format(dUsTot(7), "$###,###,##0.00")
        RenderTab.Rows(iRowCntr).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        iRowCntr += 1
        RenderTab.Cells(iRowCntr, 0).Text = "Fuel Surcharge $$: "
        RenderTab.Cells(iRowCntr, 1).Text = Format(dCdnTot(8), "$###,###,##0.00")
        RenderTab.Cells(iRowCntr, 2).Text = Format(dUsTot(8), "$###,###,##0.00")
        RenderTab.Rows(iRowCntr).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        iRowCntr += 1
        RenderTab.Cells(iRowCntr, 0).Text = "Other Charges $$: "
        RenderTab.Cells(iRowCntr, 1).Text = Format(dCdnTot(9), "$###,###,##0.00")
        RenderTab.Cells(iRowCntr, 2).Text = Format(dUsTot(9), "$###,###,##0.00")
        RenderTab.Rows(iRowCntr).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        iRowCntr += 1
        RenderTab.Cells(iRowCntr, 0).Text = "Reservation Fee $$: "
        RenderTab.Cells(iRowCntr, 1).Text = Format(dCdnTot(23), "$###,###,##0.00")
        RenderTab.Cells(iRowCntr, 2).Text = Format(dUsTot(23), "$###,###,##0.00")
        RenderTab.Rows(iRowCntr).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        ' The counter moves forward here, with no separator, so the tax row directly follows the
        ' reservation fee row.
        iRowCntr += 1

        RenderTab.Cells(iRowCntr, 0).Text = SysVar.iGstText.ToString.Trim & " $$: "
        RenderTab.Cells(iRowCntr, 1).Text = Format(dCdnTot(10), "$###,###,##0.00")
        RenderTab.Cells(iRowCntr, 2).Text = Format(dUsTot(10), "$###,###,##0.00")
        RenderTab.Rows(iRowCntr).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        iRowCntr += 1
        RenderTab.Rows(iRowCntr).Style.BackColor = Color.FromArgb(225, 225, 225)

        iRowCntr += 1
        RenderTab.Cells(iRowCntr, 0).Text = "Total Bad Debt During Period $$: "
        RenderTab.Cells(iRowCntr, 1).Text = Format(dCdnTot(11), "$###,###,##0.00")
        RenderTab.Cells(iRowCntr, 2).Text = Format(dUsTot(11), "$###,###,##0.00")
        RenderTab.Rows(iRowCntr).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        '-----------------------------------------------------------------------------------------------------------------------------------------
        iRowCntr += 1
        RenderTab.Rows(iRowCntr).Style.BackColor = Color.FromArgb(225, 225, 225)

        iRowCntr += 1
        RenderTab.Rows(iRowCntr).Style.BackColor = Color.FromArgb(225, 225, 225)
        iRowCntr += 1
        RenderTab.Cells(iRowCntr, 0).SpanCols = 3
        ' The payables section fills only column 1. Column 2 is left blank on every payables row
        ' because these figures were never split by currency.
        RenderTab.Cells(iRowCntr, 0).Text = "PAYABLES"
        RenderTab.Rows(iRowCntr).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 12, FontStyle.Bold)

        iRowCntr += 1
        RenderTab.Cells(iRowCntr, 0).Text = "Payable Amount Invoice $$: "
        RenderTab.Cells(iRowCntr, 1).Text = Format(dPay(1), "$###,###,##0.00")
        RenderTab.Rows(iRowCntr).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        iRowCntr += 1
        RenderTab.Cells(iRowCntr, 0).Text = SysVar.iGstText.ToString.Trim & " Payable $$: "
        RenderTab.Cells(iRowCntr, 1).Text = Format(dPay(2), "$###,###,##0.00")
        RenderTab.Rows(iRowCntr).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        iRowCntr += 1
        RenderTab.Cells(iRowCntr, 0).Text = SysVar.iPstText.ToString.Trim & " Payable $$: "
        RenderTab.Cells(iRowCntr, 1).Text = Format(dPay(3), "$###,###,##0.00")
        RenderTab.Rows(iRowCntr).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        iRowCntr += 1
        RenderTab.Cells(iRowCntr, 0).Text = "Freight Payable $$: "
        RenderTab.Cells(iRowCntr, 1).Text = Format(dPay(4), "$###,###,##0.00")
        RenderTab.Rows(iRowCntr).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        iRowCntr += 1
        RenderTab.Cells(iRowCntr, 0).Text = "Other Amount Payable $$: "
        RenderTab.Cells(iRowCntr, 1).Text = Format(dPay(5), "$###,###,##0.00")
        RenderTab.Rows(iRowCntr).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        iRowCntr += 1
        RenderTab.Rows(iRowCntr).Style.BackColor = Color.FromArgb(225, 225, 225)
        iRowCntr += 1
        RenderTab.Cells(iRowCntr, 0).Text = "Total Payable Invoices $$: "
        RenderTab.Cells(iRowCntr, 1).Text = Format(dPay(6), "$###,###,##0.00")
        RenderTab.Rows(iRowCntr).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        iRowCntr += 1
        RenderTab.Rows(iRowCntr).Style.BackColor = Color.FromArgb(225, 225, 225)
        iRowCntr += 1
        ' dPay(7) is the cash paid in the period, taken from the PayCash scan, not from the
        ' payable invoices.
        RenderTab.Cells(iRowCntr, 0).Text = "Total Paid during period $$: "
        RenderTab.Cells(iRowCntr, 1).Text = Format(dPay(7), "$###,###,##0.00")
        RenderTab.Rows(iRowCntr).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        iRowCntr += 1
        RenderTab.Rows(iRowCntr).Style.BackColor = Color.FromArgb(225, 225, 225)
        iRowCntr += 1
        '-------------------------------------------------------------------------- 'CREATE TABLE FOR REPORT
        RenderTab.CellStyle.FontSize = 9
        RenderTab.CellStyle.Padding.All = "1mm"
        RenderTab.Style.Borders.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        RenderTab.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        RenderTab.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", Color.Black)
        RenderTab.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", Color.Black)
        ' Adding the table to the body is the step that puts the content into Pdoc. The page
        ' header was already set directly on the layout, so it is replaced on each call rather
        ' than added to.
        Pdoc.Body.Children.Add(RenderTab)

        ' After this point the local variables and arrays are reset or erased, and nothing from
        ' them is read again.
        RenderTab = Nothing
        RenderTabH = Nothing
        iRowCntr = 0
        dDateTo = Nothing
        dDateFrom = Nothing
        i = 0
        sChrgType = Nothing
        iTransNo = Nothing

        Erase dPay

        dDateTo = Nothing
        dDateFrom = Nothing

        iInvQty = 0
        iHdCount = 0
        dAmount = 0

        Erase dCdnTot
        Erase dUsTot
        ' The progress label is hidden only after the table has been added, so it stays visible
        ' for the whole scan.
        lblMsg.Visible = False
        GC.Collect()
    End Sub

End Class
