''' <summary>
''' Builds and shows an accounts-receivable transaction list for a chosen date range and currency as
''' a landscape C1 preview document. The Preview and Print handlers each validate the two date
''' pickers, disable the buttons and call PrintTransSumm to fill the shared document Pdoc. They then
''' generate it, hand it to a PreviewNew window and clear it, so the next run starts from an empty
''' document. PrintTransSumm filters the shared transaction table by date and currency and walks it
''' customer by customer, writing detail rows and per-customer subtotals. It then writes grand
''' totals, per-type sums and a bad-debt section taken from the invoice table, and resets the
''' filters on both shared tables before it returns.
''' </summary>
Public Class PrTransList

    ''' <summary>
    ''' Pdoc is shared by every run of the report on this form, so it is disposed only here, once
    ''' the form is going away, and not after each preview.
    ''' </summary>
    Private Sub PrTransList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Pdoc.Dispose()
        System.GC.Collect()
    End Sub
    ''' <summary>
    ''' Makes Enter move focus to the next control the way Tab does; marking the key handled keeps
    ''' the Enter from also reaching the focused control.
    ''' </summary>
    Private Sub PrTransList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            Windows.Forms.SendKeys.Send("{Tab}")
        End If
    End Sub
    ''' <summary>
    ''' Sets tooltips and defaults only; nothing is read from the transaction data until a button is
    ''' pressed.
    ''' </summary>
    Private Sub PrTransList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(Me.btnExit, "Close and Exit Print Transaction List")
        ToolTip.SetToolTip(Me.btnPrint, "Print Transaction List directly to Printer")
        ToolTip.SetToolTip(Me.btnPreview, "Preview Transaction List")
        ToolTip.SetToolTip(Me.C1DFromDate, "Print From Transaction Date")
        ToolTip.SetToolTip(Me.CmbCurrency, "Select Currency to print Transaction List for")
        ToolTip.SetToolTip(Me.C1DToDate, "Print To Transaction Date")

        ' The range defaults to the last 30 days, ending today: if today is Mar 31, From is Mar 1
        ' and To is Mar 31.
        C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        C1DToDate.Value = Now.Date

        ' The currency is read from the first row of the system values table. FindStringExact
        ' returns -1 when no entry matches, and that leaves the combo with no selection.
        SysVar.TSysValueTable.First()
        CmbCurrency.SelectedIndex = CmbCurrency.FindStringExact(DBFOpen.GetStrData(SysVar.TSysValueTable, "Currency").ToString.Trim)

        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Validates the dates, builds the report into Pdoc and shows it in a modal preview; the steps
    ''' after ShowDialog run only once the preview window is closed.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Dim FromD As Date
        Dim ToD As Date

        ' Both pickers must hold a value, because CDate on a DB null value below would fail. The
        ' To date is checked first, so if both are empty only the To error is shown.
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in " + "To Transaction Date" + "!", MsgBoxStyle.OkOnly, "TO Transaction Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in " + "From Transaction Date" + "!", MsgBoxStyle.OkOnly, "From Transaction Date Validation")
            Exit Sub
        End If

        ' Only the date parts are compared, so equal From and To dates are accepted and give a
        ' one-day report.
        FromD = CDate(C1DFromDate.Value)
        ToD = CDate(C1DToDate.Value)
        If FromD.Date > ToD.Date Then
            MsgBox("Error in " + "Transaction Date Range" + "!", MsgBoxStyle.OkOnly, "Transaction Date Range Validation")
            Exit Sub
        End If

        ' The buttons stay disabled while the report is built and shown, so a second click cannot
        ' start another build into the same Pdoc.
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False

        ' Fills Pdoc with the header and body tables. Generate must come after this so that the
        ' layout is computed from the finished content.
        PrintTransSumm()

        Pdoc.Generate()
        Dim Preview As New PreviewNew(Pdoc, "Print Sales Tax Submission by Invoice/Receipt Date", False)
        Preview.ShowDialog(Me)
        Preview.Dispose()
        ' Clearing Pdoc after the preview is what lets the next Preview or Print call build into
        ' an empty document instead of appending to the previous report.
        Pdoc.Clear()
        System.GC.Collect()

        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        FromD = Nothing
        ToD = Nothing
        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Runs the same validation and build as the Preview handler but opens PreviewNew with True as
    ''' its third argument and with the non-modal Show, so control returns here straight away.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim FromD As Date
        Dim ToD As Date

        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in " + "To Transaction Date" + "!", MsgBoxStyle.OkOnly, "TO Transaction Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in " + "From Transaction Date" + "!", MsgBoxStyle.OkOnly, "From Transaction Date Validation")
            Exit Sub
        End If

        FromD = CDate(C1DFromDate.Value)
        ToD = CDate(C1DToDate.Value)
        If FromD.Date > ToD.Date Then
            MsgBox("Error in " + "Transaction Date Range" + "!", MsgBoxStyle.OkOnly, "Transaction Date Range Validation")
            Exit Sub
        End If

        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False

        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' PrintTransSumm relies on the date checks above, because it converts both picker values
        ' with CDate again.
        PrintTransSumm()
        Pdoc.Generate()
        Dim Preview As New PreviewNew(Pdoc, "Print Sales Tax Submission by Invoice/Receipt Date", True)
        Preview.Show(Me)
        Preview.Dispose()
        Pdoc.Clear()
        System.GC.Collect()
        Me.Focus()
        Windows.Forms.Cursor.Current = Cursors.Default

        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        FromD = Nothing
        ToD = Nothing
    End Sub
    Private Sub PrintTransSumm()
        Dim I As Integer = 0
        Dim Rptcurrency = CmbCurrency.Text.ToString
        Dim FromD As Date
        Dim ToD As Date
        Dim CurrCustomer As String = ""
        Dim NewMsg As String = ""
        Dim LineType As String = ""
        ' Arrays are used from index 1 to 6 only, and index 0 is ignored. Indexes 1 to 5 match
        ' body columns 2 to 6 (amount, other charges, tax, fuel surcharge, fee), and index 6
        ' matches the Total column 7.
        Dim GrandTotArray(6) As Double
        Dim GrpTotArray(6) As Double
        ' Indexes 1 to 4 sum the Total field for transaction types I, P, X and Y, and they feed
        ' the INVOICED, PAYMENTS, DEBIT NOTES and CREDIT NOTES lines.
        Dim SumArray(4) As Double
        Dim ICnt As Integer
        Dim LInvoice As Int64 = 0
        Dim LastTranNo As Int64 = 0
        Dim FirstTrans As Boolean = True
        Dim Invoiced As Double = 0.0
        Dim PTAXAmt1 As Double = 0.0
        Dim PTAXAmt2 As Double = 0.0
        Dim PTAXAmt3 As Double = 0.0
        Dim OSAmt As Double = 0.0
        Dim OffsetAmt As Double = 0.0

        Dim pTable1 As C1.C1Preview.RenderTable
        Dim ptable2 As C1.C1Preview.RenderTable
        pTable1 = New C1.C1Preview.RenderTable(Pdoc)
        ptable2 = New C1.C1Preview.RenderTable(Pdoc)

        ' Landscape pages with 0.3 inch margins leave room for the ten body columns, whose widths
        ' add up to 11.4 in the table's units.
        Pdoc.PageLayout.PageSettings.Landscape = True
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        ' Print Header 
        With SysVar.TSysValueTable
            .First()

            ' The header table is set as the page header, so its three rows repeat on every page.
            Pdoc.PageLayout.PageHeader = pTable1
            pTable1.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
            pTable1.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
            pTable1.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
            pTable1.Style.Spacing.Bottom = "2mm"
            pTable1.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
            pTable1.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
            pTable1.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right

            ' Row 0 is one cell spanning all three columns for the company name. Row 1 uses the
            ' three columns, left, centre and right, for date, title and page number.
            pTable1.Cells(0, 0).SpanCols = 3
            pTable1.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
            pTable1.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
            pTable1.Cells(0, 0).Style.FontSize = 12
            pTable1.Cells(0, 0).Style.FontBold = True
            pTable1.Cells(0, 0).Style.FontUnderline = True

            pTable1.Cells(1, 0).Text = "Date: " + Format(Now.Date, "MMM dd, yyyy")
            pTable1.Cells(1, 0).Style.FontSize = 10
            pTable1.Cells(1, 0).Style.FontBold = True
            pTable1.Cells(1, 1).Text = "A/R TRANSACTION LIST"
            pTable1.Cells(1, 1).Style.FontSize = 10
            pTable1.Cells(1, 1).Style.FontBold = True
            ' [PageNo] and [PageCount] are C1 Preview tags that are replaced with the current page
            ' number and the page count when the document is generated.
            pTable1.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
            pTable1.Cells(1, 2).Style.FontSize = 10
            pTable1.Cells(1, 2).Style.FontBold = True

            pTable1.Cells(2, 0).SpanCols = 3
            pTable1.Cells(2, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
            ' The range and currency shown here are read from the same controls the filter uses
            ' below, so the header always describes the rows printed.
            pTable1.Cells(2, 0).Text = "From Posted Date: " + Format(C1DFromDate.Value, "MMM dd, yyyy") + " TO: " + Format(C1DToDate.Value, "MMM dd, yyyy") + "   CURRENCY: " + Rptcurrency.ToString
            pTable1.Cells(2, 0).Style.FontSize = 10
            pTable1.Cells(2, 0).Style.FontBold = True

        End With

        ' Print Line
        I = 0
        ' Marks row 0 of the body table as a repeating header, so the column titles appear again
        ' at the top of each page; data rows therefore start at row 1.
        ptable2.RowGroups(0, 1).PageHeader = True
        ptable2.Cols(0).Width = 1
        ptable2.Cols(1).Width = 1
        ptable2.Cols(2).Width = 1
        ptable2.Cols(3).Width = 1
        ptable2.Cols(4).Width = 0.9
        ptable2.Cols(5).Width = 1
        ptable2.Cols(6).Width = 1

        ptable2.Cols(7).Width = 1.2
        ptable2.Cols(8).Width = 1.2
        ptable2.Cols(9).Width = 2.1
        ptable2.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        ptable2.Cols(3).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        ptable2.Cols(4).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        ptable2.Cols(5).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        ptable2.Cols(6).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        ptable2.Cols(7).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right

        ptable2.Cells(0, 0).Text = "TRANS DATE"
        ptable2.Cells(0, 1).Text = "INVOICE #"
        ptable2.Cells(0, 2).Text = "AMOUNT"
        ptable2.Cells(0, 3).Text = "OTHER CHARGES"
        ' The tax column title is looked up for the To date, so one label covers the whole range.
        ptable2.Cells(0, 4).Text = SysFunc.GetTaxText("GST", CDate(C1DToDate.Text).Date).ToString.Trim
        ptable2.Cells(0, 5).Text = "FUEL S/C"
        ptable2.Cells(0, 6).Text = "RES. FEE"
        ptable2.Cells(0, 7).Text = "TOTAL"
        ptable2.Cells(0, 8).Text = "TRANS TYPE"
        ptable2.Cells(0, 9).Text = "NOTES"

        ptable2.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 10, FontStyle.Bold)
        ptable2.Rows(0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        ptable2.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        ptable2.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

        '' Init GTotArray
        For ICnt = 1 To 6
            ' The arrays start at zero anyway; this loop makes the zero start explicit for indexes
            ' 1 to 6 and 1 to 4.
            GrandTotArray(ICnt) = 0.0
            GrpTotArray(ICnt) = 0.0
        Next
        For ICnt = 1 To 4
            SumArray(ICnt) = 0.0
        Next
        I = 1
        ' Refresh repaints the label at once. The report is built on the UI thread, so the label
        ' would not update otherwise until the method returns.
        lblMsg.Visible = True
        lblMsg.Text = "Processing A/R Transaction List..."
        lblMsg.Refresh()
        ToD = CDate(C1DToDate.Value)
        FromD = CDate(C1DFromDate.Value)
        ' Print Transaction 

        SysVar.TTransTable.ActiveIndex = "TRANS_TDATECUST"  'SET ACTIVE INDEX

        ' The filter keeps only transactions whose TRANSDATE lies between the two bounds, both
        ' ends included, and whose CURRENCY equals the selected text. The value goes through
        ' PrepareStr before it is added to the expression.
        SysVar.TTransTable.SetFilter("TRANSDATE >= '" + RetDBDateFormat(FromD.Date) + "' AND TRANSDATE <= '" + RetDBDateFormatTime(ToD.Date) + "' AND CURRENCY = " + PrepareStr(Rptcurrency.ToString()), True)

        ' Rows are then read in the TRANS_CUSTCODE order. The grouping loop below treats each run
        ' of rows with the same CustCode as one customer, so this order has to keep a customer's
        ' rows together, or that customer would appear in more than one group.
        SysVar.TTransTable.ActiveIndex = "TRANS_CUSTCODE"  'SET ACTIVE INDEX
        SysVar.TTransTable.First()
        ' The outer loop handles one customer per pass: it resets the subtotals, prints the
        ' customer's rows, then adds a TOTALS row and adds that customer's subtotals to the grand
        ' totals.
        While Not SysVar.TTransTable.EndOfTable
            For ICnt = 1 To 6
                GrpTotArray(ICnt) = 0.0
            Next
            FirstTrans = True
            CurrCustomer = DBFOpen.GetStrData(SysVar.TTransTable, "CustCode").ToString.Trim
            ' The inner loop stops at the first row with a different CustCode, and leaves that row
            ' current for the next outer pass, or it stops at the end of the table.
            While (CurrCustomer.ToString.Trim = DBFOpen.GetStrData(SysVar.TTransTable, "CustCode").ToString().Trim) And Not SysVar.TTransTable.EndOfTable
                ' Only the first row of each customer gets the grey title row spanning all ten
                ' columns, shown before that customer's first transaction.
                If FirstTrans = True Then
                    FirstTrans = False
                    ptable2.Cells(I, 0).SpanCols = 10
                    NewMsg = CurrCustomer.ToString
                    ' The code is padded to 20 characters for the customer lookup key. If no
                    ' customer is found, the title shows only the bare code.
                    NewMsg = SysFunc.FillInSpace(NewMsg.ToString, 20)
                    If SysVar.TCustomerTable.Find("CUST_CODE:" + SysFunc.PrepareStr(NewMsg.ToString), "CUSTOMER_CUSTCODE", False, False) = True Then
                        NewMsg = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim + "   " + CurrCustomer.ToString.Trim
                    End If
                    ptable2.Cells(I, 0).Text = NewMsg.ToString.Trim
                    ptable2.Rows(I).Style.Font = New Font("Times New Roman", 9, FontStyle.Bold)
                    ptable2.Rows(I).Style.BackColor = Color.FromArgb(225, 225, 225)

                    I = I + 1
                End If

                lblMsg.Visible = True
                lblMsg.Text = "Processing A/R Transaction List... " & DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice")
                lblMsg.Refresh()
                If SysVar.TTransTable.get("TransDate").IsNull Then
                    ptable2.Cells(I, 0).Text = " "
                Else
                    ptable2.Cells(I, 0).Text = Format(SysVar.TTransTable.get("TransDate").Value, "MMM dd, yyyy")
                End If
                ptable2.Cells(I, 1).Text = Format(DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice"), "######0")
                ' For type I, the amount columns are filled and added to the subtotals only if the
                ' invoice number is found in TInvoiceTable. Otherwise columns 2 to 6 stay empty,
                ' but the Total column and subtotal index 6 below still count the row.
                If DBFOpen.GetStrData(SysVar.TTransTable, "TransType").ToString.Trim = "I" Then

                    LInvoice = DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice")
                    If SysVar.TInvoiceTable.Find("INVOICE:" & LInvoice, "INVOICE_INVOICE", False, False) = True Then

                        ptable2.Cells(I, 2).Text = Format(DBFOpen.GetDoubleData(SysVar.TTransTable, "Amount"), "$###,###,##0.00")
                        ptable2.Cells(I, 3).Text = Format(DBFOpen.GetDoubleData(SysVar.TTransTable, "OtherCharges"), "$###,###,##0.00")
                        ptable2.Cells(I, 4).Text = Format(DBFOpen.GetDoubleData(SysVar.TTransTable, "GSTAmount"), "$###,###,##0.00")
                        ptable2.Cells(I, 5).Text = Format(DBFOpen.GetDoubleData(SysVar.TTransTable, "FSAmt"), "$###,###,##0.00")
                        ptable2.Cells(I, 6).Text = Format(DBFOpen.GetDoubleData(SysVar.TTransTable, "ApptCharge"), "$###,###,##0.00")
                        GrpTotArray(1) = GrpTotArray(1) + DBFOpen.GetDoubleData(SysVar.TTransTable, "Amount")
                        GrpTotArray(2) = GrpTotArray(2) + DBFOpen.GetDoubleData(SysVar.TTransTable, "OtherCharges")
                        GrpTotArray(3) = GrpTotArray(3) + DBFOpen.GetDoubleData(SysVar.TTransTable, "GstAmount")
                        GrpTotArray(4) = GrpTotArray(4) + DBFOpen.GetDoubleData(SysVar.TTransTable, "FsAmt")
                        GrpTotArray(5) = GrpTotArray(5) + DBFOpen.GetDoubleData(SysVar.TTransTable, "ApptCharge")
                    End If
                End If

                ' The offset totals are reset for every row, so a transaction without matching
                ' offsets, or one that is not X or Y, carries nothing over from the row before.
                Invoiced = 0.0
                PTAXAmt1 = 0.0
                PTAXAmt2 = 0.0
                PTAXAmt3 = 0.0
                OffsetAmt = 0.0
                OSAmt = 0.0
                ' For types X and Y, columns 2 to 6 come from the offset rows linked by
                ' transaction number and not from the transaction row itself. Other types, such as
                ' P, leave those columns empty and only fill Total.
                If DBFOpen.GetStrData(SysVar.TTransTable, "TransType").ToString.Trim = "X" Or DBFOpen.GetStrData(SysVar.TTransTable, "TransType").ToString.Trim = "Y" Then

                    LastTranNo = DBFOpen.GetInt64Data(SysVar.TTransTable, "Transno")
                    'set offsets order
                    SysVar.TOffSetTable.ActiveIndex = "OFFSET_TRANSNO" 'SET ACTIVE INDEX
                    If SysVar.TOffSetTable.Find("TRANSNO:" & LastTranNo, "OFFSET_TRANSNO", False, False) = True Then
                        ' Find puts the offset table on the first row with this TransNo. The loop
                        ' then reads forward while TransNo still matches, so the rows for one
                        ' transaction must be next to each other in the OFFSET_TRANSNO order.
                        While LastTranNo = DBFOpen.GetInt64Data(SysVar.TOffSetTable, "TransNo") And Not SysVar.TOffSetTable.EndOfTable
                            ' Each offset amount changes sign. For example, rows INV -50.00 and
                            ' GST -2.50 give Invoiced 50.00 and PTAXAmt2 2.50, printed as $50.00
                            ' in column 2 and $2.50 in column 4.
                            OffsetAmt = DBFOpen.GetDoubleData(SysVar.TOffSetTable, "Amount") * (-1)
                            LineType = DBFOpen.GetStrData(SysVar.TOffSetTable, "LineType").ToString.Trim.ToUpper
                            ' Line types map to columns as follows: INV to 2, OTC to 3, GST to 4,
                            ' FSC to 5 and APP to 6. The type is trimmed and upper-cased first,
                            ' and any other line type adds nothing.
                            Select Case LineType
                                Case "INV"
                                    Invoiced = Invoiced + OffsetAmt

                                Case "FSC"
                                    OSAmt = OSAmt + OffsetAmt

                                Case "OTC"
                                    PTAXAmt1 = PTAXAmt1 + OffsetAmt

                                Case "GST"
                                    PTAXAmt2 = PTAXAmt2 + OffsetAmt

                                Case "APP"
                                    PTAXAmt3 = PTAXAmt3 + OffsetAmt

                            End Select
                            SysVar.TOffSetTable.Next()
                        End While
                    End If
                    ptable2.Cells(I, 2).Text = Format(Invoiced, "$###,###,##0.00")
                    ptable2.Cells(I, 3).Text = Format(PTAXAmt1, "$###,###,##0.00")
                    ptable2.Cells(I, 4).Text = Format(PTAXAmt2, "$###,###,##0.00")
                    ptable2.Cells(I, 5).Text = Format(OSAmt, "$###,###,##0.00")
                    ptable2.Cells(I, 6).Text = Format(PTAXAmt3, "$###,###,##0.00")

                    GrpTotArray(1) = GrpTotArray(1) + Invoiced
                    GrpTotArray(2) = GrpTotArray(2) + PTAXAmt1
                    GrpTotArray(3) = GrpTotArray(3) + PTAXAmt2
                    GrpTotArray(4) = GrpTotArray(4) + OSAmt
                    GrpTotArray(5) = GrpTotArray(5) + PTAXAmt3

                End If

                ptable2.Cells(I, 7).Text = Format(DBFOpen.GetDoubleData(SysVar.TTransTable, "Total"), "$###,###,##0.00")
                ptable2.Cells(I, 8).Text = ReturnTransTypeDesc(DBFOpen.GetStrData(SysVar.TTransTable, "TransType").ToString.Trim)
                ptable2.Cells(I, 9).Text = DBFOpen.GetStrData(SysVar.TTransTable, "Notes").ToString.Trim
                GrpTotArray(6) = GrpTotArray(6) + DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")

                ' Per-type sums cover the whole report and are never reset per customer. Types
                ' other than I, P, X and Y add to no sum.
                Select Case DBFOpen.GetStrData(SysVar.TTransTable, "TransType").ToString.Trim
                    Case "I"
                        SumArray(1) = SumArray(1) + DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")

                    Case "P"
                        SumArray(2) = SumArray(2) + DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")

                    Case "X"
                        SumArray(3) = SumArray(3) + DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")

                    Case "Y"
                        SumArray(4) = SumArray(4) + DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")

                End Select
                ptable2.Rows(I).Style.Font = New Font("Times New Roman", 9, FontStyle.Regular)
                I = I + 1
                SysVar.TTransTable.Next()
            End While
            ' The subtotal row uses the customer code, not the company name, in a label spanning
            ' the first two columns.
            ptable2.Cells(I, 0).SpanCols = 2
            ptable2.Cells(I, 0).Text = CurrCustomer.ToString.Trim + "  TOTALS:"

            ptable2.Cells(I, 2).Text = Format(GrpTotArray(1), "$###,###,##0.00")
            ptable2.Cells(I, 3).Text = Format(GrpTotArray(2), "$###,###,##0.00")
            ptable2.Cells(I, 4).Text = Format(GrpTotArray(3), "$###,###,##0.00")
            ptable2.Cells(I, 5).Text = Format(GrpTotArray(4), "$###,###,##0.00")
            ptable2.Cells(I, 6).Text = Format(GrpTotArray(5), "$###,###,##0.00")
            ptable2.Cells(I, 7).Text = Format(GrpTotArray(6), "$###,###,##0.00")

            ptable2.Rows(I).Style.Font = New Font("Times New Roman", 9, FontStyle.Bold)
            I = I + 1
            ' Grand totals are built only from finished customer subtotals, so they match the sum
            ' of the printed TOTALS rows.
            For ICnt = 1 To 6
                GrandTotArray(ICnt) = GrandTotArray(ICnt) + GrpTotArray(ICnt)
            Next
        End While
        ' The transaction filter is removed here, before the invoice table is used, so other users
        ' of the shared table see all rows again.
        SysVar.TTransTable.ResetFilter()

        ptable2.Cells(I, 0).SpanCols = 2
        ptable2.Cells(I, 0).Text = "TOTAL:"

        ptable2.Cells(I, 2).Text = Format(GrandTotArray(1), "$###,###,##0.00")
        ptable2.Cells(I, 3).Text = Format(GrandTotArray(2), "$###,###,##0.00")
        ptable2.Cells(I, 4).Text = Format(GrandTotArray(3), "$###,###,##0.00")
        ptable2.Cells(I, 5).Text = Format(GrandTotArray(4), "$###,###,##0.00")
        ptable2.Cells(I, 6).Text = Format(GrandTotArray(5), "$###,###,##0.00")
        ptable2.Cells(I, 7).Text = Format(GrandTotArray(6), "$###,###,##0.00")
        ptable2.Rows(I).Style.Font = New Font("Times New Roman", 9, FontStyle.Bold)
        I = I + 1

        ' A grey blank row spanning all ten columns separates the totals from the per-type
        ' summary.
        ptable2.Cells(I, 0).SpanCols = 10
        ptable2.Cells(I, 0).Text = " "
        ptable2.Rows(I).Style.BackColor = Color.FromArgb(225, 225, 225)
        ptable2.Rows(I).Style.Font = New Font("Times New Roman", 9, FontStyle.Bold)
        I = I + 1

        ' Each summary line spans the first seven columns with a right-aligned label and puts its
        ' value in the Total column, for example INVOICED: $1,234.50 for SumArray(1) = 1234.5.
        ptable2.Cells(I, 0).SpanCols = 7
        ptable2.Cells(I, 0).Text = "INVOICED:"
        ptable2.Cells(I, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        ptable2.Cells(I, 7).Text = Format(SumArray(1), "$###,###,##0.00")
        ptable2.Rows(I).Style.Font = New Font("Times New Roman", 9, FontStyle.Bold)
        I = I + 1

        ptable2.Cells(I, 0).SpanCols = 7
        ptable2.Cells(I, 0).Text = "PAYMENTS:"
        ptable2.Cells(I, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        ptable2.Cells(I, 7).Text = Format(SumArray(2), "$###,###,##0.00")
        ptable2.Rows(I).Style.Font = New Font("Times New Roman", 9, FontStyle.Bold)
        I = I + 1

        ptable2.Cells(I, 0).SpanCols = 7
        ptable2.Cells(I, 0).Text = "DEBIT NOTES:"
        ptable2.Cells(I, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        ptable2.Cells(I, 7).Text = Format(SumArray(3), "$###,###,##0.00")
        ptable2.Rows(I).Style.Font = New Font("Times New Roman", 9, FontStyle.Bold)
        I = I + 1

        ptable2.Cells(I, 0).SpanCols = 7
        ptable2.Cells(I, 0).Text = "CREDIT NOTES:"
        ptable2.Cells(I, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        ptable2.Cells(I, 7).Text = Format(SumArray(4), "$###,###,##0.00")
        ptable2.Rows(I).Style.Font = New Font("Times New Roman", 9, FontStyle.Bold)
        I = I + 1

        ptable2.Cells(I, 0).SpanCols = 10
        ptable2.Cells(I, 0).Text = " "
        ptable2.Rows(I).Style.BackColor = Color.FromArgb(225, 225, 225)
        ptable2.Rows(I).Style.Font = New Font("Times New Roman", 9, FontStyle.Bold)
        I = I + 1

        ' Print Baddebts
        For ICnt = 1 To 6
            ' Index 1 to 6 of the subtotal array are reused for the bad-debt totals. That is only
            ' safe because every customer group has already been added to the grand totals.
            GrpTotArray(ICnt) = 0.0
        Next
        Dim NoBDP As Integer = 0
        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_FROMBD"  'SET ACTIVE INDEX

        ' Selects invoices marked as bad debt whose ASOFBD date falls in the same inclusive range
        ' and currency as the transactions above.
        SysVar.TInvoiceTable.SetFilter("BADDEBT = True AND (ASOFBD >= '" + RetDBDateFormat(FromD.Date) + "' AND ASOFBD <= '" + SysFunc.RetDBDateFormatTime(ToD.Date) + "') AND CURRENCY = " + SysFunc.PrepareStr(Rptcurrency.ToString()), True)
        SysVar.TInvoiceTable.First()
        ' The section title, and the two blank rows above it, are written only when at least one
        ' bad-debt invoice matches.
        If SysVar.TInvoiceTable.EndOfTable = False Then
            ptable2.Cells(I, 0).SpanCols = 6
            I = I + 1

            ptable2.Cells(I, 0).SpanCols = 6
            I = I + 1

            ptable2.Cells(I, 0).SpanCols = 6
            ptable2.Cells(I, 0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
            ptable2.Cells(I, 0).Text = "BAD DEBTS DURING THE PERIOD"
            ptable2.Rows(I).Style.Font = New Font("Times New Roman", 10, FontStyle.Bold)
            I = I + 1
            While SysVar.TInvoiceTable.EndOfTable = False
                lblMsg.Visible = True
                lblMsg.Text = "Processing A/R Transaction List... " & DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "Invoice")
                lblMsg.Refresh()
                ' Each bad debt gets two rows: a title row spanning ten columns with company,
                ' code, contact, phone and fax, then a detail row.
                ptable2.Cells(I, 0).SpanCols = 10

                CurrCustomer = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Code").ToString.Trim
                NewMsg = CurrCustomer.ToString
                NewMsg = SysFunc.FillInSpace(NewMsg.ToString, 20)
                ' Contact, phone and fax are added only when the customer is found. A missing
                ' customer leaves just the padded code, trimmed when it is printed.
                If SysVar.TCustomerTable.Find("CUST_CODE:" + SysFunc.PrepareStr(NewMsg.ToString), "CUSTOMER_CUSTCODE", False, False) = True Then
                    NewMsg = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim + "   " + CurrCustomer.ToString.Trim
                    If DBFOpen.GetStrData(SysVar.TCustomerTable, "Contact").ToString.Trim.Length > 0 Then
                        NewMsg = NewMsg.ToString + "  " + DBFOpen.GetStrData(SysVar.TCustomerTable, "Contact").ToString.Trim
                    End If
                    NewMsg = NewMsg.ToString + "   PHONE: " + ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TCustomerTable, "Phone")) + "   FAX: " + ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TCustomerTable, "Fax"))
                End If
                ptable2.Cells(I, 0).Text = NewMsg.ToString.Trim
                ptable2.Rows(I).Style.Font = New Font("Times New Roman", 9, FontStyle.Bold)
                I = I + 1

                ' A null as-of date prints as a blank cell, so the row keeps its place in the
                ' table.
                If SysVar.TInvoiceTable.get("AsOfBD").IsNull Then
                    ptable2.Cells(I, 0).Text = " "
                Else
                    ptable2.Cells(I, 0).Text = Format(SysVar.TInvoiceTable.get("AsOfBD").Value, "MMM dd, yyyy")
                End If
                ptable2.Cells(I, 1).Text = Format(DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "Invoice"), "######0")
                ptable2.Cells(I, 2).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Amount"), "$###,###,##0.00")
                ptable2.Cells(I, 3).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OtherCharges"), "$###,###,##0.00")
                ptable2.Cells(I, 4).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "GSTtot"), "$###,###,##0.00")
                ptable2.Cells(I, 5).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "FSAmt"), "$###,###,##0.00")
                ptable2.Cells(I, 6).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "ApptCharge"), "$###,###,##0.00")
                ptable2.Cells(I, 7).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total"), "$###,###,##0.00")
                ptable2.Cells(I, 8).Text = "BAD DEBT"
                ' The tax amount here comes from the invoice's GSTtot field, and the Total from
                ' the invoice's own Total field, not from transaction rows.
                GrpTotArray(1) = GrpTotArray(1) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Amount")
                GrpTotArray(2) = GrpTotArray(2) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OtherCharges")
                GrpTotArray(3) = GrpTotArray(3) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Gsttot")
                GrpTotArray(4) = GrpTotArray(4) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "FsAmt")
                GrpTotArray(5) = GrpTotArray(5) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "ApptCharge")
                GrpTotArray(6) = GrpTotArray(6) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total")

                ptable2.Rows(I).Style.Font = New Font("Times New Roman", 9, FontStyle.Regular)
                ' NoBDP counts the printed bad-debt invoices and decides below whether a TOTAL BAD
                ' DEBTS row is written.
                NoBDP = NoBDP + 1
                I = I + 1

                SysVar.TInvoiceTable.Next()
            End While
        End If
        ' The invoice filter is removed in every case, even when no invoice matched.
        SysVar.TInvoiceTable.ResetFilter()

        ' With no bad debts, no total row or separator is written, so the report ends with the
        ' grey row below.
        If NoBDP > 0 Then

            ptable2.Cells(I, 0).SpanCols = 2
            ptable2.Cells(I, 0).Text = "TOTAL BAD DEBTS"

            ptable2.Cells(I, 2).Text = Format(GrpTotArray(1), "$###,###,##0.00")
            ptable2.Cells(I, 3).Text = Format(GrpTotArray(2), "$###,###,##0.00")
            ptable2.Cells(I, 4).Text = Format(GrpTotArray(3), "$###,###,##0.00")
            ptable2.Cells(I, 5).Text = Format(GrpTotArray(4), "$###,###,##0.00")
            ptable2.Cells(I, 6).Text = Format(GrpTotArray(5), "$###,###,##0.00")
            ptable2.Cells(I, 7).Text = Format(GrpTotArray(6), "$###,###,##0.00")
            ptable2.Rows(I).Style.Font = New Font("Times New Roman", 9, FontStyle.Bold)
            I = I + 1

            ptable2.Cells(I, 0).SpanCols = 10
            ptable2.Cells(I, 0).Text = " "
            ptable2.Rows(I).Style.BackColor = Color.FromArgb(225, 225, 225)
            ptable2.Rows(I).Style.Font = New Font("Times New Roman", 9, FontStyle.Bold)
            I = I + 1

            For ICnt = 1 To 5
                GrandTotArray(ICnt) = GrandTotArray(ICnt) - GrpTotArray(ICnt)
            Next

        End If
        ' A final grey blank row closes the table, whether or not there was a bad-debt section.
        ptable2.Cells(I, 0).SpanCols = 10
        ptable2.Cells(I, 0).Text = " "
        ptable2.Rows(I).Style.BackColor = Color.FromArgb(225, 225, 225)
        ptable2.Rows(I).Style.Font = New Font("Times New Roman", 9, FontStyle.Bold)
        I = I + 1
        ' These styles apply to the whole body table. The borders and all grid lines are 1pt
        ' black, so every cell is outlined.
        ptable2.CellStyle.FontSize = 9
        ptable2.CellStyle.Padding.All = "1mm"
        ptable2.Style.Borders.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        ptable2.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        ptable2.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", Color.Black)
        ptable2.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", Color.Black)
        ' Adding the table to the body is the last step. The callers then call Generate, which
        ' lays out the pages with pTable1 as the repeating header.
        Pdoc.Body.Children.Add(ptable2)
        ptable2 = Nothing
        pTable1 = Nothing
        I = 0
        ToD = Nothing
        FromD = Nothing
        ToD = Nothing
        FromD = Nothing
        Rptcurrency = Nothing

        NoBDP = 0
        GrandTotArray = Nothing
        GrpTotArray = Nothing
        CurrCustomer = Nothing
        NewMsg = Nothing
        LineType = Nothing
        ICnt = 0
        LInvoice = Nothing
        LastTranNo = Nothing
        FirstTrans = Nothing
        Invoiced = Nothing
        PTAXAmt1 = Nothing
        PTAXAmt2 = Nothing
        PTAXAmt3 = Nothing
        OffsetAmt = Nothing
        OSAmt = Nothing
        SumArray = Nothing
        lblMsg.Visible = False
        System.GC.Collect()
    End Sub

End Class
