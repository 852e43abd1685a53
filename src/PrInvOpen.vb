' Builds and shows a report of unposted invoices for one currency within a chosen invoice-date
' range, either in an on-screen preview or sent to the printer. Both button handlers check the
' dates, lock the inputs, call PrSalesSumm to fill the shared document Pdoc, generate it, hand it
' to a PreviewNew window, then clear Pdoc and unlock the inputs. PrSalesSumm reads
' SysVar.TInvoiceTable filtered by date and currency, sums each invoice's rows in
' SysVar.TInvDetTable, adds matching X and Y rows from SysVar.TTransTable, and ends with a totals
' row. Pdoc is reused by every run and is disposed only when the form closes.
Imports System.Windows.Forms
Imports System.ComponentModel.Container
Imports System.Globalization.CultureInfo
Imports C1.Win.C1Input
Imports C1.C1Preview
Public Class PrInvOpen
    ''' <summary>
    ''' Pdoc lives as long as the form, so it is disposed here rather than after each report run.
    ''' </summary>
    Private Sub PrInvOpen_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Pdoc.Dispose()
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Turns Enter into Tab so the user can move from field to field with Enter; Handled stops the
    ''' Enter key from being processed any further.
    ''' </summary>
    Private Sub PrInvOpen_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub
    Private Sub PrInvOpen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Invoice List (Open)")
        ToolTip.SetToolTip(btnPrint, "Print Invoice List (Open) to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Invoice List (Open) on Screen")
        ToolTip.SetToolTip(C1DFromDate, "Enter From Invoice Date to Print Invoice List (Open) From")
        ToolTip.SetToolTip(C1DToDate, "Enter To Invoice Date to Print Invoice List (Open) TO")
        ToolTip.SetToolTip(CmbCurrency, "Select Currency to Print Open Invoice List")
        ' The range defaults to the 30 days ending today, e.g. a From date 30 days back and a To
        ' date of today, both at midnight.
        C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        C1DToDate.Value = Now.Date
        ' Selects the combo item whose text exactly equals GetDefaultCurrency; with no exact match
        ' FindStringExact returns -1, which leaves nothing selected.
        CmbCurrency.SelectedIndex = CmbCurrency.FindStringExact(GetDefaultCurrency)
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' Shows the report in a modal preview; because ShowDialog blocks, Pdoc.Clear runs only after
    ''' the user closes the preview.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        ' The To date is checked before the From date, so when both are empty only the To message
        ' appears.
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Invoice Date!", MsgBoxStyle.OkOnly, "TO TInvoice Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Invoice Date!", MsgBoxStyle.OkOnly, "From Invoice Date Validation")
            Exit Sub
        End If
        Dim C1DFromDateChk, C1DToDateChk As Date
        C1DFromDateChk = CDate(C1DFromDate.Value)
        C1DToDateChk = CDate(C1DToDate.Value)
        ' Only the date parts are compared, so equal days with different times still pass and give
        ' a one-day range.
        If C1DFromDateChk.Date > C1DToDateChk.Date Then
            MsgBox("Error in Invoice Date Range!", MsgBoxStyle.OkOnly, "Invoice Date Range Validation")
            Exit Sub
        End If
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ' The inputs stay disabled while the report is built so the range and currency cannot
        ' change partway through.
        btnPrint.Enabled = False
        btnPreview.Enabled = False
        btnExit.Enabled = False
        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False
        CmbCurrency.Enabled = False
        PrSalesSumm()
        ' Generate lays out the pages that PrSalesSumm added to Pdoc; it must run before
        ' PreviewNew receives the document.
        Pdoc.Generate()
        Dim PrevDlg As New PreviewNew(Pdoc, "Print Invoice List (Open)", False)
        PrevDlg.ShowDialog(Me)
        PrevDlg.Dispose()
        ' Empties Pdoc so the next run starts from a blank document instead of adding its tables
        ' after this run's output.
        Pdoc.Clear()
        GC.Collect()
        Cursor.Current = System.Windows.Forms.Cursors.Default
        btnPrint.Enabled = True
        btnPreview.Enabled = True
        btnExit.Enabled = True
        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True
        CmbCurrency.Enabled = True
    End Sub
    ''' <summary>
    ''' Same checks and document build as btnPreview_Click, except the preview window is created
    ''' with True and shown with Show, which returns at once, so Dispose, Clear and the re-enabling
    ''' of the inputs follow right away.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Invoice Date!", MsgBoxStyle.OkOnly, "TO TInvoice Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Invoice Date!", MsgBoxStyle.OkOnly, "From Invoice Date Validation")
            Exit Sub
        End If
        Dim C1DFromDateChk, C1DToDateChk As Date
        C1DFromDateChk = CDate(C1DFromDate.Value)
        C1DToDateChk = CDate(C1DToDate.Value)
        If C1DFromDateChk.Date > C1DToDateChk.Date Then
            MsgBox("Error in Invoice Date Range!", MsgBoxStyle.OkOnly, "Invoice Date Range Validation")
            Exit Sub
        End If
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        btnPrint.Enabled = False
        btnPreview.Enabled = False
        btnExit.Enabled = False
        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False
        CmbCurrency.Enabled = False
        PrSalesSumm()
        Pdoc.Generate()
        Dim PrevDlg As New PreviewNew(Pdoc, "Print Invoice List (Open)", True)
        PrevDlg.Show(Me)
        PrevDlg.Dispose()
        Pdoc.Clear()
        GC.Collect()
        ' Returns focus to this form after the non-modal preview window has been opened.
        Me.Focus()
        Cursor.Current = System.Windows.Forms.Cursors.Default
        btnPrint.Enabled = True
        btnPreview.Enabled = True
        btnExit.Enabled = True
        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True
        CmbCurrency.Enabled = True
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Fills Pdoc with a page header (MainTable) and one grid (DetailTable) holding a row per
    ''' unposted invoice, a row per X or Y transaction of that invoice, and a final totals row.
    ''' ExpInt is the next free grid row; row 0 holds the column titles.
    ''' </summary>
    Private Sub PrSalesSumm()
        Dim ExpInt As Integer
        Dim DetGst, DetTotal, DetAmount, GstTot, SubTot, TotalAll As Double
        Dim InvInt As Double
        Dim C1DFromDateChk, C1DToDateChk As Date
        Dim LstInv As Long
        Dim FilterString As String
        Dim Currency As String

        Currency = CmbCurrency.Text.ToString

        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim MainTable As New RenderTable(Pdoc)
        Dim DetailTable As New RenderTable(Pdoc)
        ExpInt = 0

        ' Sets all four page margins to 0.3 inch before any content is added.
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"

        Pdoc.Style.FontName = "Times New Roman"

        ' Moves to the first row of the system value table so that the Company value read below
        ' comes from that row.
        SysVar.TSysValueTable.First()

        'tablelayout (MainTable)
        '************************************
        Pdoc.PageLayout.PageHeader = MainTable
        MainTable.Cols(0).SizingMode = TableSizingModeEnum.Auto
        MainTable.Cols(1).SizingMode = TableSizingModeEnum.Auto
        MainTable.Cols(2).SizingMode = TableSizingModeEnum.Auto

        MainTable.Style.Spacing.Bottom = "2mm"
        MainTable.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        MainTable.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        MainTable.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right

        ' Row 0 spans all three columns so the company name is centred across the whole header.
        MainTable.Cells(0, 0).SpanCols = 3
        MainTable.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        MainTable.Cells(0, 0).Text = GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        MainTable.Cells(0, 0).Style.FontSize = 12
        MainTable.Cells(0, 0).Style.FontBold = True
        MainTable.Cells(0, 0).Style.FontUnderline = True

        MainTable.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        MainTable.Cells(1, 0).Style.FontBold = True
        MainTable.Cells(1, 1).Text = "INVOICE LIST (OPEN)"
        MainTable.Cells(1, 1).Style.FontBold = True
        MainTable.Cells(1, 1).Style.FontSize = 10
        ' [PageNo] and [PageCount] are tags that the C1 document replaces with the page number and
        ' page total when it renders each page.
        MainTable.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        MainTable.Cells(1, 2).Style.FontBold = True
        MainTable.Rows(1).Style.FontSize = 10

        MainTable.Cells(2, 0).SpanCols = 3
        MainTable.Cells(2, 0).Text = "From Invoice Date: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & "  To: " & Format(C1DToDate.Value, "MMM dd, yyyy") & "   CURRENCY: " & Currency.ToString
        MainTable.Cells(2, 0).Style.FontBold = True
        MainTable.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        MainTable.Rows(2).Style.FontSize = 10

        ExpInt = 0

        'DetailTable
        '************************************
        DetailTable.RowGroups(0, 1).PageHeader = True

        DetailTable.Cols(0).Width = 1.1
        DetailTable.Cols(1).Width = 0.8
        DetailTable.Cols(2).Width = 3.1
        DetailTable.Cols(3).Width = 1.0
        DetailTable.Cols(4).Width = 1.0
        DetailTable.Cols(5).Width = 1.0
        DetailTable.Cols(3).Style.TextAlignHorz = AlignHorzEnum.Right
        DetailTable.Cols(4).Style.TextAlignHorz = AlignHorzEnum.Right
        DetailTable.Cols(5).Style.TextAlignHorz = AlignHorzEnum.Right

        DetailTable.Cells(0, 0).Text = "INVOICE DATE"
        DetailTable.Cells(0, 1).Text = "INVOICE #"
        DetailTable.Cells(0, 2).Text = "CUSTOMER"
        DetailTable.Cells(0, 3).Text = "AMOUNT"
        ' The GST column title comes from GetTaxText, looked up with the To date, so its wording
        ' can depend on the end of the range.
        DetailTable.Cells(0, 4).Text = GetTaxText("GST", CDate(C1DToDate.Text).Date).ToString.Trim
        DetailTable.Cells(0, 5).Text = "TOTAL"

        DetailTable.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        DetailTable.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        DetailTable.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        DetailTable.Rows(0).Style.BackColor = System.Drawing.Color.FromArgb(225, 225, 225)

        ' Data rows start at 1 because row 0 is the column title row.
        ExpInt = 1
        LstInv = 0
        FilterString = ""
        GstTot = 0.00
        SubTot = 0.00
        TotalAll = 0.00
        InvInt = 0.00

        C1DFromDateChk = CDate(C1DFromDate.Value)
        C1DToDateChk = CDate(C1DToDate.Value)
        DetTotal = 0.00

        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_INVDATE"
        ' The From bound uses the plain date format and the To bound uses the time-format helper,
        ' and both are compared against INVDATE as quoted text; the currency is passed through
        ' PrepareStr before it joins the filter.
        FilterString = "(INVDATE >= '" & RetDBDateFormat(C1DFromDateChk.Date) & "' AND INVDATE <= '" & RetDBDateFormatTime(C1DToDateChk.Date) & "')"
        FilterString = FilterString.ToString & " AND CURRENCY = " & PrepareStr(Currency.ToString)
        ' The filter is applied under the INVOICE_INVDATE index set just above, and it stays on
        ' the table until ResetFilter at the end of this method.
        SysVar.TInvoiceTable.SetFilter(FilterString.ToString, True)
        SysVar.TInvoiceTable.First()
        While Not (SysVar.TInvoiceTable.EndOfTable)
            ' Posted invoices are skipped, so only unposted invoices add rows and amounts to the
            ' totals.
            If Not GetBooleanData(SysVar.TInvoiceTable, "Posted") Then
                DetTotal = 0.00
                DetGst = 0.00
                DetAmount = 0.00
                LstInv = GetInt64Data(SysVar.TInvoiceTable, "Invoice")

                SysVar.TInvDetTable.ActiveIndex = "INVDET_INVOICE"
                ' Positions the detail table at the first row for this invoice; the loop below
                ' stops at the first row with a different invoice number, so it depends on that
                ' invoice's rows being next to each other under INVDET_INVOICE.
                SysVar.TInvDetTable.Find("INVOICE:" & LstInv, "INVDET_INVOICE", False, False)
                While Not (SysVar.TInvDetTable.EndOfTable) And (LstInv = GetInt64Data(SysVar.TInvDetTable, "Invoice"))
                    DetAmount = DetAmount + GetDoubleData(SysVar.TInvDetTable, "Amount")
                    DetGst = DetGst + GetDoubleData(SysVar.TInvDetTable, "Gst")
                    DetTotal = DetTotal + GetDoubleData(SysVar.TInvDetTable, "Total")
                    ' The running sums are rounded to 2 decimals after each detail row so that
                    ' floating-point drift never builds up over many rows.
                    DetTotal = Math.Round(DetTotal, 2)
                    DetGst = Math.Round(DetGst, 2)
                    DetAmount = Math.Round(DetAmount, 2)
                    SysVar.TInvDetTable.Next()
                End While
                ' The invoice's rounded sums are added to the report totals, which are rounded
                ' again to 2 decimals.
                TotalAll = TotalAll + DetTotal
                GstTot = GstTot + DetGst
                SubTot = SubTot + DetAmount
                TotalAll = Math.Round(TotalAll, 2)
                GstTot = Math.Round(GstTot, 2)
                SubTot = Math.Round(SubTot, 2)

                ' InvInt counts the invoices listed, but nothing in this method reads it.
                InvInt = InvInt + 1
                'Row:
                '-----------------------------------------------------------
                If SysVar.TInvoiceTable.Get("InvDate").IsNull Then
                    DetailTable.Cells(ExpInt, 0).Text = " "
                Else
                    DetailTable.Cells(ExpInt, 0).Text = Format(SysVar.TInvoiceTable.Get("InvDate").Value, "MMM dd, yyyy")
                End If
                ' The format has no group separators, so an invoice number such as 1234 prints as
                ' 1234.
                DetailTable.Cells(ExpInt, 1).Text = Format(LstInv, "######0")
                DetailTable.Cells(ExpInt, 2).Text = GetCustomerName(GetStrData(SysVar.TInvoiceTable, "Cust_Code").ToString)
                DetailTable.Cells(ExpInt, 3).Text = Format(DetAmount, "$###,###,##0.00")
                DetailTable.Cells(ExpInt, 4).Text = Format(DetGst, "$###,###,##0.00")
                DetailTable.Cells(ExpInt, 5).Text = Format(DetTotal, "$###,###,##0.00")
                DetailTable.Rows(ExpInt).Style.Font = New Font("Times New Roman", 9, FontStyle.Regular)
                ExpInt = ExpInt + 1

                SysVar.TTransTable.ActiveIndex = "TRANS_INVOICE"
                ' Walks the transaction rows for the same invoice; only the types X and Y add grid
                ' rows, and every other type is passed over.
                SysVar.TTransTable.Find("INVOICE:" & LstInv, "TRANS_INVOICE", False, False)
                While Not (SysVar.TTransTable.EndOfTable) And (LstInv = GetInt64Data(SysVar.TTransTable, "Invoice"))
                    ' For type X the amount is Total minus GstAmount, and all three values are
                    ' added to the totals; e.g. Total 113 and GstAmount 13 give Amount 100, GST 13
                    ' and Total 113.
                    If GetStrData(SysVar.TTransTable, "TransType") = "X" Then
                        DetAmount = GetDoubleData(SysVar.TTransTable, "Total") - GetDoubleData(SysVar.TTransTable, "GstAmount")
                        SubTot = SubTot + DetAmount
                        GstTot = GstTot + GetDoubleData(SysVar.TTransTable, "GstAmount")
                        TotalAll = TotalAll + GetDoubleData(SysVar.TTransTable, "Total")

                        If SysVar.TTransTable.Get("TransDate").IsNull Then
                            DetailTable.Cells(ExpInt, 0).Text = " "
                        Else
                            DetailTable.Cells(ExpInt, 0).Text = Format(SysVar.TTransTable.Get("TransDate").Value, "MMM dd, yyyy")
                        End If
                        DetailTable.Cells(ExpInt, 1).Text = Format(LstInv, "######0")
                        DetailTable.Cells(ExpInt, 2).Text = "Debit Note"
                        DetailTable.Cells(ExpInt, 3).Text = Format(DetAmount, "$###,###,##0.00")
                        DetailTable.Cells(ExpInt, 4).Text = Format(GetDoubleData(SysVar.TTransTable, "GstAmount"), "$###,###,##0.00")
                        DetailTable.Cells(ExpInt, 5).Text = Format(GetDoubleData(SysVar.TTransTable, "Total"), "$###,###,##0.00")
                        DetailTable.Rows(ExpInt).Style.Font = New Font("Times New Roman", 9, FontStyle.Regular)
                        ExpInt = ExpInt + 1

                        TotalAll = Math.Round(TotalAll, 2)
                        GstTot = Math.Round(GstTot, 2)
                        SubTot = Math.Round(SubTot, 2)
                    End If
                    ' For type Y the signs are flipped to get the amount; e.g. Total -113 and
                    ' GstAmount -13 give DetGst 13 and DetAmount 113-13=100, so SubTot falls by
                    ' 100, GstTot by 13 and TotalAll by 113.
                    If GetStrData(SysVar.TTransTable, "TransType") = "Y" Then
                        DetGst = GetDoubleData(SysVar.TTransTable, "GstAmount") * -1
                        DetAmount = GetDoubleData(SysVar.TTransTable, "Total") * -1
                        DetAmount = DetAmount - DetGst
                        SubTot = SubTot - DetAmount
                        GstTot = GstTot - DetGst
                        TotalAll = TotalAll + GetDoubleData(SysVar.TTransTable, "Total")

                        ' Flipping the sign again makes the Amount column print -100 in that
                        ' example, matching the signs of the GST and Total columns, which print
                        ' the stored values as they are.
                        DetAmount = DetAmount * -1

                        If SysVar.TTransTable.Get("TransDate").IsNull Then
                            DetailTable.Cells(ExpInt, 0).Text = " "
                        Else
                            DetailTable.Cells(ExpInt, 0).Text = Format(SysVar.TTransTable.Get("TransDate").Value, "MMM dd, yyyy")
                        End If
                        DetailTable.Cells(ExpInt, 1).Text = Format(LstInv, "######0")
                        DetailTable.Cells(ExpInt, 2).Text = "Debit Note"
                        DetailTable.Cells(ExpInt, 3).Text = Format(DetAmount, "$###,###,##0.00")
                        DetailTable.Cells(ExpInt, 4).Text = Format(GetDoubleData(SysVar.TTransTable, "GstAmount"), "$###,###,##0.00")
                        DetailTable.Cells(ExpInt, 5).Text = Format(GetDoubleData(SysVar.TTransTable, "Total"), "$###,###,##0.00")
                        DetailTable.Rows(ExpInt).Style.Font = New Font("Times New Roman", 9, FontStyle.Regular)
                        ExpInt = ExpInt + 1

                        TotalAll = Math.Round(TotalAll, 2)
                        GstTot = Math.Round(GstTot, 2)
                        SubTot = Math.Round(SubTot, 2)
                    End If

                    SysVar.TTransTable.Next()
                End While
            End If
            SysVar.TInvoiceTable.Next()
        End While
        ' The totals row goes in the first unused row, so when no invoice matches it lands in row
        ' 1 with every total at 0.00.
        DetailTable.Cells(ExpInt, 0).Text = "TOTALS:"
        DetailTable.Cells(ExpInt, 3).Text = Format(SubTot, "$###,###,##0.00")
        DetailTable.Cells(ExpInt, 4).Text = Format(GstTot, "$###,###,##0.00")
        DetailTable.Cells(ExpInt, 5).Text = Format(TotalAll, "$###,###,##0.00")
        DetailTable.Rows(ExpInt).Style.Font = New Font("Times New Roman", 9, FontStyle.Bold)
        ExpInt = ExpInt + 1

        ' The cell, border and grid-line styles are set after the rows are filled, and they apply
        ' to the whole table.
        DetailTable.CellStyle.FontSize = 9
        DetailTable.CellStyle.Padding.All = "1mm"
        DetailTable.Style.Borders.All = New LineDef("1pt", System.Drawing.Color.Black)
        DetailTable.Style.GridLines.All = New LineDef("1pt", System.Drawing.Color.Black)
        DetailTable.Style.GridLines.Horz = New LineDef("1pt", System.Drawing.Color.Black)
        DetailTable.Style.GridLines.Vert = New LineDef("1pt", System.Drawing.Color.Black)

        ' Only DetailTable becomes body content; MainTable reaches the output only as the page
        ' header set earlier.
        Pdoc.Body.Children.Add(DetailTable)
        DetailTable = Nothing
        MainTable = Nothing
        ' Removes the date and currency filter so that other code using TInvoiceTable sees all
        ' rows again.
        SysVar.TInvoiceTable.ResetFilter()

        ExpInt = 0
        GstTot = 0.00
        DetTotal = 0.00
        DetGst = 0.00
        DetAmount = 0.00
        SubTot = 0.00
        TotalAll = 0.00
        InvInt = 0.00
        Currency = Nothing
        C1DFromDateChk = Nothing
        C1DToDateChk = Nothing
        LstInv = Nothing
        FilterString = Nothing
        System.GC.Collect()
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
End Class
