Option Explicit On

Imports C1.C1Preview

''' <summary>
''' A/R aging list: every posted invoice with a balance at the aging date, by customer, in the
''' aging columns of DispAgeCust (current, 15-30, 30-45, over 45 days).
''' </summary>
Public Class AgedAr

    Private Sub AgedAr_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The print document is held for the whole form lifetime and released only here.
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Marking the key handled keeps the Enter from reaching the focused control, so only the sent
    ''' Tab acts and focus moves on to the next control.
    ''' </summary>
    Private Sub AgedAr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        'Send TAB Key when Enter Key pressed
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' The aging date starts at today and the currency at the one stored in the system values
    ''' table.
    ''' </summary>
    Private Sub AgedAr_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnExit, "Close and Exit Print A/R Aging List")
        ToolTip.SetToolTip(btnPrint, "Print A/R Aging List to printer")
        ToolTip.SetToolTip(btnPreview, "Preview A/R Aging List on screen")
        ToolTip.SetToolTip(CmbCurrency, "Select Currency to print A/R Aging List for")
        ToolTip.SetToolTip(ChkBadDebt, "Include Invoices Marked as Bad Debt")
        ToolTip.SetToolTip(C1DToDate, "Enter Aging To Invoice Date")
        C1DToDate.Value = Now.Date
        ' First puts the shared system values table on its first row before the Currency field is
        ' read from it.
        SysVar.TSysValueTable.First()
        ' FindStringExact returns -1 when the stored code is not an exact item of the list, which
        ' leaves the box with no selection.
        CmbCurrency.SelectedIndex = CmbCurrency.FindStringExact(DBFOpen.GetStrData(SysVar.TSysValueTable, "Currency").ToString.Trim)
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Called with False before a report is built and with True afterwards, so the buttons, the
    ''' date and the currency that PrAgedList reads cannot change during a run.
    ''' </summary>
    Private Sub EnableDisable(ByVal lAble As Boolean)
        btnPrint.Enabled = lAble
        btnPreview.Enabled = lAble
        btnExit.Enabled = lAble
        C1DToDate.Enabled = lAble
        CmbCurrency.Enabled = lAble
    End Sub

    ''' <summary>
    ''' Preview and Print run the same steps: check the date, build the table into Pdoc with
    ''' PrAgedList, Generate it, hand it to PreviewNew, then Clear. They differ only in the
    ''' PreviewNew flag and in ShowDialog versus Show.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        ' PrAgedList converts this value with CDate, so an empty date is stopped here, before the
        ' controls are disabled or the document is touched.
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in Aging TO Invoice Date!", MsgBoxStyle.OkOnly, "Aging TO Invoice Date Validation")
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        EnableDisable(False)
        PrAgedList()
        ' Generate has to follow PrAgedList, which adds the body table, and come before the
        ' document is handed to the preview window.
        Pdoc.Generate()

        Dim iPreview As New PreviewNew(Pdoc, "Print A/R Aging List", False)
        ' ShowDialog blocks until the preview is closed, so the Clear below runs only after the
        ' user is done with the pages.
        iPreview.ShowDialog(Me)
        iPreview.Dispose()

        ' PrAgedList adds a new table on every run, so the document is emptied afterwards.
        Pdoc.Clear()
        GC.Collect()
        Cursor.Current = Cursors.Default
        EnableDisable(True)
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in Aging TO Invoice Date!", MsgBoxStyle.OkOnly, "Aging TO Invoice Date Validation")
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        EnableDisable(False)
        PrAgedList()
        Pdoc.Generate()

        Dim iPreview As New PreviewNew(Pdoc, "Print A/R Aging List", True)
        iPreview.Show(Me)
        iPreview.Dispose()

        Pdoc.Clear()
        GC.Collect()
        Focus()
        Cursor.Current = Cursors.Default
        EnableDisable(True)
    End Sub

    ''' <summary>
    ''' Builds the whole report into Pdoc: a three-row page header, then one body table whose row 0
    ''' holds the column titles. Invoices come from the shared invoice table through a filter on
    ''' posted status, the chosen currency and, unless bad debt is included, BadDebt = False. Each
    ''' invoice's balance is summed from its transactions. Each customer gets a name row, one row
    ''' per nonzero invoice and a totals row, and grand totals end the table. intCurLine always
    ''' holds the next free body row.
    ''' </summary>
    Private Sub PrAgedList()
        Dim intCurLine As Integer = 0, lastCode As String, sSQL As String, iCurrType As String
        Dim CurTot(6), GrandTot(6), transTotal, AmtDue As Double
        Dim vInvoice As Long
        Dim asOfDate, invDate As Date
        Dim HeaderPrinted As Boolean
        Dim X, nCol As Integer

        iCurrType = CmbCurrency.Text.ToString
        asOfDate = CDate(C1DToDate.Value)

        Dim tblHeader As New C1.C1Preview.RenderTable(Pdoc)
        Dim tblBody As New C1.C1Preview.RenderTable(Pdoc)

        Pdoc.PageLayout.PageSettings.Landscape = True
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        SysVar.TSysValueTable.First()

        Pdoc.PageLayout.PageHeader = tblHeader
        tblHeader.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        tblHeader.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        tblHeader.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        tblHeader.Style.Spacing.Bottom = "2mm"
        tblHeader.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        tblHeader.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        tblHeader.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        tblHeader.Cells(0, 0).SpanCols = 3
        tblHeader.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        tblHeader.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        tblHeader.Cells(0, 0).Style.FontSize = 12
        tblHeader.Cells(0, 0).Style.FontBold = True
        tblHeader.Cells(0, 0).Style.FontUnderline = True
        tblHeader.Cells(1, 0).Text = "Date: " + Format(Now.Date, "MMM dd, yyyy")
        tblHeader.Cells(1, 0).Style.FontBold = True
        tblHeader.Cells(1, 1).Text = "A/R AGING LIST"
        tblHeader.Cells(1, 1).Style.FontBold = True
        ' [PageNo] and [PageCount] are C1Preview tags, filled in with the page number and page
        ' count when the document is generated.
        tblHeader.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        tblHeader.Cells(1, 2).Style.FontBold = True
        tblHeader.Rows(1).Style.FontSize = 10
        tblHeader.Cells(2, 0).SpanCols = 3
        tblHeader.Cells(2, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        ' IIf returns an Object, so & joins it to the text; the bad debt note is added only when
        ' ChkBadDebt is checked.
        tblHeader.Cells(2, 0).Text = "Aging To Invoice Date: " + Format(asOfDate, "MMMM dd, yyyy") +
            "   CURRENCY: " + iCurrType.ToString & IIf(ChkBadDebt.Checked, "  Include Bad Debt", " ")
        tblHeader.Cells(2, 0).Style.FontBold = True
        tblHeader.Rows(2).Style.FontSize = 10

        ' Row 0 is a page-header row group, so the column titles repeat at the top of every page;
        ' data rows start at row 1.
        tblBody.RowGroups(0, 1).PageHeader = True
        tblBody.Cells(0, 0).Text = "INVOICE"
        tblBody.Cells(0, 1).Text = "INV. DATE"
        tblBody.Cells(0, 2).Text = "INVOICE AMT."
        tblBody.Cells(0, 3).Text = "CURRENT"
        tblBody.Cells(0, 4).Text = "15 - 30 DAYS"
        tblBody.Cells(0, 5).Text = "30 - 45 DAYS"
        tblBody.Cells(0, 6).Text = "> 45 DAYS"
        tblBody.Cells(0, 7).Text = "OUTSTANDING"
        tblBody.Cols(0).Width = 1.2
        tblBody.Cols(1).Width = 1.2
        ' Columns 2 to 7 all hold money, so they are right aligned.
        For X = 2 To 7
            tblBody.Cols(X).Width = 1.2
            tblBody.Cols(X).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        Next
        tblBody.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 10, FontStyle.Bold)
        tblBody.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        tblBody.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        tblBody.Rows(0).Style.BackColor = System.Drawing.Color.FromArgb(225, 225, 225)

        intCurLine = 1
        ' Index 1 holds the invoice amount, 2-5 the aging buckets and 6 the outstanding total.
        For X = 1 To 6
            GrandTot(X) = 0
        Next X

        lblMsg.Visible = True
        lblMsg.Text = "Processing Aging List..."
        lblMsg.Refresh()

        ' The customer loop below treats each run of consecutive rows with the same Cust_Code as
        ' one customer, so a customer's invoices are grouped only when this index order keeps them
        ' together.
        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_CUSTINV"
        sSQL = "POSTED = True AND CURRENCY = " + SysFunc.PrepareStr(iCurrType.ToString)
        If ChkBadDebt.Checked = False Then sSQL = sSQL.ToString + " AND BadDebt = False"
        SysVar.TInvoiceTable.SetFilter(sSQL.ToString, True)
        SysVar.TInvoiceTable.First()

        ' One pass per customer run. The inner loop advances the table itself, so this loop never
        ' calls Next.
        While SysVar.TInvoiceTable.EndOfTable = False
            For X = 1 To 6
                CurTot(X) = 0
            Next X
            lastCode = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Code").ToString.Trim
            ' HeaderPrinted stays False until the customer's first invoice with a nonzero balance,
            ' so a customer whose invoices are all dropped by date or balance gets no name row and
            ' no totals row.
            HeaderPrinted = False
            Do While DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Code").ToString.Trim = lastCode.ToString And
                SysVar.TInvoiceTable.EndOfTable = False
                vInvoice = DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "Invoice")
                ' An invoice without InvDate is dated today, so it is aged only when the aging
                ' date is today or later, and then it lands in CURRENT.
                invDate = Now.Date
                If SysVar.TInvoiceTable.Get("InvDate").IsNull = False Then invDate = CDate(SysVar.TInvoiceTable.Get("InvDate").Value)
                If invDate.Date <= asOfDate.Date Then
                    ' The balance at the aging date, summed from the transactions as DispAgeCust
                    ' does: the "I" row always, the others only when dated on or before it.
                    transTotal = 0
                    AmtDue = 0
                    SysVar.TTransTable.ActiveIndex = "TRANS_INVOICE"
                    ' Find puts the row on the first transaction of this invoice in TRANS_INVOICE
                    ' order, and the loop walks forward while Invoice still matches.
                    If SysVar.TTransTable.Find("INVOICE:" + CStr(vInvoice), "TRANS_INVOICE", False, False) Then
                        While DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice") = vInvoice And SysVar.TTransTable.EndOfTable = False
                            ' A row without a TransDate adds nothing, even an "I" row.
                            If SysVar.TTransTable.Get("TransDate").IsNull = False Then
                                If DBFOpen.GetStrData(SysVar.TTransTable, "TransType").ToString.Trim = "I" Then
                                    ' AmtDue is the figure shown under INVOICE AMT.; it stays 0
                                    ' when the invoice has no dated "I" row.
                                    AmtDue = DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                                    transTotal = transTotal + AmtDue
                                ElseIf CDate(SysVar.TTransTable.Get("TransDate").Value).Date <= asOfDate.Date Then
                                    transTotal = transTotal + DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                                End If
                                ' Rounding after each addition keeps the running total in cents,
                                ' e.g. 100.00 + (-33.33) gives 66.67 and not a long binary
                                ' fraction.
                                transTotal = Math.Round(transTotal, 2)
                            End If
                            SysVar.TTransTable.Next()
                        End While
                    End If
                    ' After rounding to cents, a positive total under 0.009 can only be floating
                    ' noise. A credit of up to ten cents is treated as paid and left off the list,
                    ' e.g. -0.10 becomes 0, while -0.11 is listed.
                    If transTotal > 0 And transTotal < 0.009 Then transTotal = 0
                    If transTotal < 0 And transTotal >= -0.1 Then transTotal = 0
                    If transTotal <> 0 Then
                        If Not HeaderPrinted Then
                            HeaderPrinted = True
                            lblMsg.Text = "Processing Customer: " + lastCode.ToString
                            lblMsg.Refresh()
                            tblBody.Cells(intCurLine, 0).SpanCols = 8
                            tblBody.Cells(intCurLine, 0).Text = SysFunc.GetCustomerName(lastCode.ToString).ToString.Trim + "  " + lastCode.ToString
                            tblBody.Rows(intCurLine).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
                            tblBody.Rows(intCurLine).Style.BackColor = System.Drawing.Color.FromArgb(225, 225, 225)
                            intCurLine = intCurLine + 1
                        End If
                        ' Same boundaries as DispAgeCust, inclusive on the newer side.
                        If invDate >= DateAdd(DateInterval.Day, -15, asOfDate) Then
                            nCol = 2
                        ElseIf invDate >= DateAdd(DateInterval.Day, -30, asOfDate) Then
                            nCol = 3
                        ElseIf invDate >= DateAdd(DateInterval.Day, -45, asOfDate) Then
                            nCol = 4
                        Else
                            nCol = 5
                        End If
                        ' nCol is the CurTot index and the report column is one to the right of
                        ' it, so the balance shows in its bucket column and again under
                        ' OUTSTANDING.
                        tblBody.Cells(intCurLine, 0).Text = CStr(vInvoice)
                        tblBody.Cells(intCurLine, 1).Text = Format(invDate, "MMM dd, yyyy")
                        tblBody.Cells(intCurLine, 2).Text = Format(AmtDue, "$###,###,##0.00")
                        tblBody.Cells(intCurLine, nCol + 1).Text = Format(transTotal, "$###,###,##0.00")
                        tblBody.Cells(intCurLine, 7).Text = Format(transTotal, "$###,###,##0.00")
                        tblBody.Rows(intCurLine).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
                        intCurLine = intCurLine + 1
                        ' Index 1 adds the invoice amount, while the bucket and index 6 add the
                        ' balance, so for each customer indexes 2 to 5 add up to index 6.
                        CurTot(1) = Math.Round(CurTot(1) + AmtDue, 2)
                        CurTot(nCol) = Math.Round(CurTot(nCol) + transTotal, 2)
                        CurTot(6) = Math.Round(CurTot(6) + transTotal, 2)
                    End If
                End If
                SysVar.TInvoiceTable.Next()
            Loop
            ' Only a customer that produced at least one row gets a totals row, followed by an
            ' empty full-width spacer row; its totals go into GrandTot only here.
            If HeaderPrinted Then
                tblBody.Cells(intCurLine, 0).SpanCols = 2
                tblBody.Cells(intCurLine, 0).Text = lastCode.ToString + "  TOTALS:"
                For X = 1 To 6
                    tblBody.Cells(intCurLine, X + 1).Text = Format(CurTot(X), "$###,###,##0.00")
                    GrandTot(X) = Math.Round(GrandTot(X) + CurTot(X), 2)
                Next
                tblBody.Rows(intCurLine).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
                intCurLine = intCurLine + 1
                tblBody.Cells(intCurLine, 0).SpanCols = 8
                intCurLine = intCurLine + 1
            End If
        End While

        ' The grand totals row is written even when no invoice qualified, and it then shows zeros
        ' directly under the column titles.
        tblBody.Cells(intCurLine, 0).SpanCols = 2
        tblBody.Cells(intCurLine, 0).Text = "GRAND TOTALS:"
        For X = 1 To 6
            tblBody.Cells(intCurLine, X + 1).Text = Format(GrandTot(X), "$###,###,##0.00")
        Next
        tblBody.Rows(intCurLine).Style.Font = New Font("Times New Roman", 9, FontStyle.Bold)

        tblBody.CellStyle.FontSize = 9
        tblBody.CellStyle.Padding.All = "1mm"
        tblBody.Style.Borders.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        tblBody.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        tblBody.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", Color.Black)
        tblBody.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", Color.Black)
        ' The table joins the document only here, after every row and style is set.
        Pdoc.Body.Children.Add(tblBody)

        ' Restores the shared invoice table's unfiltered view after the report is built.
        SysVar.TInvoiceTable.ResetFilter()

        tblBody = Nothing
        tblHeader = Nothing
        lastCode = Nothing
        sSQL = Nothing
        CurTot = Nothing
        GrandTot = Nothing
        lblMsg.Visible = False
        GC.Collect()
    End Sub

End Class
