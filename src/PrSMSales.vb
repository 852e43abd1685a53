''' <summary>
''' Builds, previews and prints a report of posted invoices grouped by salesman, for a date range,
''' one currency and optionally one salesman. The Preview and Print handlers check the date pickers
''' and lock the inputs. They then call PrSMSumm to fill the shared Pdoc document, generate it and
''' hand it to a PreviewNew window. Pdoc is cleared afterwards so the next run starts empty.
''' PrSMSumm filters TInvoiceTable and walks it one salesman group at a time, totalling each
''' invoice's TInvDetTable lines and adding TTransTable entries of types X and Y as extra rows. The
''' salesman box offers lookup by F5 or double-click and is checked against TSalesManTable when
''' focus leaves it.
''' </summary>
Public Class PrSMSales
    '-----------------------------------------------------------------------------------------
    Private Sub LookSalesMan()
        Dim LookSalesId As LookSalesId
        ' iStrData is shared with the lookup dialog. It is reset here and read back only on OK, so
        ' a cancelled lookup leaves the text box as it was.
        iStrData = " "
        ' The current box text is passed in, so the dialog can start from what the user already
        ' typed.
        LookSalesId = New LookSalesId(txtSalesId.Text.ToString)
        If LookSalesId.ShowDialog = Windows.Forms.DialogResult.OK Then txtSalesId.Text = iStrData.ToString
        LookSalesId.Dispose()
    End Sub
    Private Sub PrSMSales_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Pdoc is reused by every preview and print and cleared after each run, so it is disposed
        ' only once, here, when the form goes away.
        Pdoc.Dispose()
        GC.Collect()
    End Sub
    '----------------------------
    Private Sub PrSMSales_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Return Then
            ' Marking the Enter key handled and sending Tab makes Enter move to the next control
            ' instead of acting on the focused one.
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub
    Private Sub PrSMSales_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Sales List by Salesman")
        ToolTip.SetToolTip(btnPrint, "Print Sales List by Salesman to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Sales List by Salesman on Screen")
        ToolTip.SetToolTip(C1DFromDate, "Enter From Invoice Date to Print Sales List by Salesman From")
        ToolTip.SetToolTip(C1DToDate, "Enter To Invoice Date to Print Sales List by Salesman TO")
        ToolTip.SetToolTip(ChkBadDebt, "Include Invoices Marked as Bad Debt")
        ToolTip.SetToolTip(txtSalesId, "Enter Salesman ID or Leave Blank for ALL.  Press F5 or Double Click to Browse Salesman File")
        ToolTip.SetToolTip(CmbCurrency, "Select Currency for Print Salemans Sales List - Invoices matching currency will be selected for report.")
        ' The default range runs from 30 days before today up to today, both ends inclusive,
        ' because the report filter uses >= and <=.
        C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        C1DToDate.Value = Now.Date
        txtSalesId.Clear()
        ' Upper-case entry means typed IDs already match the upper-case form that Validating
        ' builds before its lookup.
        txtSalesId.CharacterCasing = CharacterCasing.Upper
        txtSalesId.CharacterCasing = CharacterCasing.Upper
        ' If the default currency text is not in the list, FindStringExact returns -1 and the
        ' combo is left with no selection.
        CmbCurrency.SelectedIndex = CmbCurrency.FindStringExact(GetDefaultCurrency)
        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub
    '--------------------------------- 
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        ' The To date is checked first, then the From date, so with both empty only the To message
        ' is shown.
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Invoice Date!", vbOKOnly, "TO Invoice Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Invoice Date!", vbOKOnly, "From Invoice Date Validation")
            Exit Sub
        End If
        Dim StartDate As Date = CDate(C1DFromDate.Value)
        Dim EndDate As Date = CDate(C1DToDate.Value)
        ' Only the date parts are compared, so equal days with different times still pass and give
        ' a one-day report.
        If StartDate.Date > EndDate.Date Then
            MsgBox("Error in Invoice Date Date Range!", vbOKOnly, "Invoice Date Date Range Validation")
            Exit Sub
        End If
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' Buttons and inputs are disabled while the document is built, so a second run cannot
        ' start and the criteria cannot change mid-report.
        btnPrint.Enabled = False
        btnPreview.Enabled = False
        btnExit.Enabled = False
        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False
        CmbCurrency.Enabled = False
        ' PrSMSumm only adds content to Pdoc; Generate must follow it before the document is
        ' shown.
        PrSMSumm()
        Pdoc.Generate()
        ' The False flag and modal ShowDialog are what set this path apart from Print, which
        ' passes True and uses Show.
        Dim PrObj As New PreviewNew(Pdoc, "Print Sales List by Salesman", False)
        PrObj.ShowDialog(Me)
        PrObj.Dispose()
        ' Clearing Pdoc removes the table PrSMSumm added. Without this, the next run would add a
        ' second table to the same body.
        Pdoc.Clear()
        GC.Collect()
        Windows.Forms.Cursor.Current = Cursors.Default
        btnPrint.Enabled = True
        btnPreview.Enabled = True
        btnExit.Enabled = True
        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True
        CmbCurrency.Enabled = True
        StartDate = Nothing
        EndDate = Nothing
    End Sub
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Validation and input locking match the Preview handler step for step.
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Invoice Date!", vbOKOnly, "TO Invoice Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Invoice Date!", vbOKOnly, "From Invoice Date Validation")
            Exit Sub
        End If
        Dim StartDate As Date = CDate(C1DFromDate.Value)
        Dim EndDate As Date = CDate(C1DToDate.Value)
        If StartDate.Date > EndDate.Date Then
            MsgBox("Error in Invoice Date Date Range!", vbOKOnly, "Invoice Date Date Range Validation")
            Exit Sub
        End If
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        btnPrint.Enabled = False
        btnPreview.Enabled = False
        btnExit.Enabled = False
        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False
        CmbCurrency.Enabled = False
        PrSMSumm()
        Pdoc.Generate()
        ' Same steps as Preview, but PreviewNew gets True and is opened with Show instead of
        ' ShowDialog.
        Dim PrObj As New PreviewNew(Pdoc, "Print Sales List by Salesman", True)
        PrObj.Show(Me)
        PrObj.Dispose()
        Pdoc.Clear()
        GC.Collect()
        ' Focus is put back on this form after the print window has been opened and released.
        Me.Focus()
        Windows.Forms.Cursor.Current = Cursors.Default
        btnPrint.Enabled = True
        btnPreview.Enabled = True
        btnExit.Enabled = True
        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True
        CmbCurrency.Enabled = True
        StartDate = Nothing
        EndDate = Nothing
    End Sub
    '--------------------------------
    Private Sub txtSalesId_DoubleClick(sender As System.Object, e As System.EventArgs) Handles txtSalesId.DoubleClick
        LookSalesMan()
    End Sub
    Private Sub txtSalesId_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtSalesId.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookSalesMan()
        End If
    End Sub
    Private Sub txtSalesId_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtSalesId.Validating
        ' The value is trimmed and upper-cased before lookup. A blank ID is accepted and later
        ' means every salesman.
        Dim strSalesId As String = txtSalesId.Text.ToString.ToUpper.Trim
        ' The name label is cleared first, so it only ever shows the name for an ID that was just
        ' found.
        lblSalesMan.ResetText()
        If strSalesId.ToString.Length > 0 Then
            If strSalesId.ToString.Length < 20 Then
                ' IDs shorter than 20 characters go through FillInSpace with width 20. PrSMSumm
                ' does the same before filtering, so both compare the same form of the ID.
                strSalesId = FillInSpace(strSalesId.ToString, 20)
            End If
            ' The lookup uses the SALESMAN_SALESID index with the ID passed through PrepareStr. On
            ' success the current record supplies the name shown in the label.
            If TSalesManTable.Find("SALESID:" & PrepareStr(strSalesId.ToString), "SALESMAN_SALESID", False, False) Then
                lblSalesMan.Text = GetStrData(TSalesManTable, "LastName").ToString.Trim & ", " & GetStrData(TSalesManTable, "FirstName").ToString.Trim
            Else
                MsgBox("Salesman ID NOT on File.", vbCritical, "Salesman ID Validation")
                txtSalesId.Clear()
                ' Cancelling the event keeps focus in the box after the bad ID is cleared, so the
                ' user must enter a valid ID or leave it blank.
                e.Cancel = True
            End If
        End If
        strSalesId = Nothing
    End Sub
    '-------------------------------- Printing Summary Report -------------------------------------
    Private Sub PrSMSumm()
        Dim Rowcnt As Integer = 0
        Dim pubT As C1.C1Preview.RenderTable
        Dim T As C1.C1Preview.RenderTable
        Dim Ln As String = ""
        Dim strSalesName As String
        Dim strSalesId As String
        Dim TGamount As Double
        Dim SGSTTotal As Double
        Dim PSTTotal As Double
        Dim TRecTotal As Double
        Dim TGSTRec As Double
        Dim InvAmt As Double
        Dim TInvNo As Double = 0.0R
        Dim InvNo As Long = 0
        Dim X As Boolean
        Dim strInvInd As String = ""
        Dim strCur As String = CmbCurrency.Text.ToString
        pubT = New C1.C1Preview.RenderTable(Pdoc)
        T = New C1.C1Preview.RenderTable(Pdoc)
        ' Page margins and font are set on every run, because Pdoc is shared and cleared between
        ' runs.
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"
        '------------------------------------- Page Header Details ------------------------------------------
        TSysValueTable.First()
        ' Assigning pubT as PageHeader repeats the company, date, title, page count and criteria
        ' on every page. [PageNo] and [PageCount] are C1 Preview tags filled in when the document
        ' is rendered.
        Pdoc.PageLayout.PageHeader = pubT
        pubT.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        pubT.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        pubT.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        pubT.Style.Spacing.Bottom = "2mm"
        pubT.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        pubT.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        pubT.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        pubT.Cells(0, 0).SpanCols = 3
        pubT.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        pubT.Cells(0, 0).Text = GetStrData(TSysValueTable, "Company").ToString.Trim
        pubT.Cells(0, 0).Style.FontSize = 12
        pubT.Cells(0, 0).Style.FontBold = True
        pubT.Cells(0, 0).Style.FontUnderline = True
        pubT.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        pubT.Cells(1, 0).Style.FontBold = True
        pubT.Cells(1, 1).Text = "SALESMAN SALES LIST"
        pubT.Cells(1, 1).Style.FontBold = True
        pubT.Cells(1, 1).Style.FontSize = 10
        pubT.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        pubT.Cells(1, 2).Style.FontBold = True
        pubT.Rows(1).Style.FontSize = 10
        ' The criteria line records the date range, currency and bad-debt choice, so a printed
        ' page shows how it was selected.
        Ln = "From Invoice Date: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & "  To: " & Format(C1DToDate.Value, "MMM dd, yyyy") & "  CURRENCY: " & strCur.ToString & IIf(ChkBadDebt.Checked, "  Include Bad Debt", " ")
        pubT.Cells(2, 0).SpanCols = 3
        pubT.Cells(2, 0).Text = Ln.ToString.Trim
        pubT.Cells(2, 0).Style.FontBold = True
        pubT.Cells(2, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        pubT.Rows(2).Style.FontSize = 10
        '------------------------------------- Body Details ------------------------------------------
        Rowcnt = 0
        ' Row 0 is marked as a repeating header group, so the column titles are printed again at
        ' the top of each page the table spans.
        T.RowGroups(0, 1).PageHeader = True
        T.Cols(0).Width = 1.1
        T.Cols(1).Width = 0.8
        T.Cols(2).Width = 3.1
        T.Cols(3).Width = 1.0
        T.Cols(4).Width = 1.0
        T.Cols(5).Width = 1.0
        T.Cols(3).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        T.Cols(4).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        T.Cols(5).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        T.Cells(0, 0).Text = "INVOICE DATE"
        T.Cells(0, 1).Text = "INVOICE #"
        T.Cells(0, 2).Text = "CUSTOMER"
        T.Cells(0, 3).Text = "AMOUNT"
        ' The tax column heading comes from GetTaxText for the To date, so the label follows the
        ' end of the selected range.
        T.Cells(0, 4).Text = GetTaxText("GST", CDate(C1DToDate.Text).Date).ToString.Trim
        T.Cells(0, 5).Text = "TOTAL"
        T.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9.0!, FontStyle.Bold)
        T.Rows(0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        T.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        T.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)
        Rowcnt = 1
        TGamount = 0.0R
        PSTTotal = 0.0R
        SGSTTotal = 0.0R
        TInvNo = 0.0R
        ' The salesman ID is padded the same way as in txtSalesId_Validating, so the filter
        ' compares the padded form.
        strSalesId = txtSalesId.Text.ToString.Trim
        If strSalesId.ToString.Length > 0 Then
            If strSalesId.ToString.Length < 20 Then
                strSalesId = FillInSpace(strSalesId.ToString, 20)
            End If
        End If
        Dim MyStartDate As Date = CDate(C1DFromDate.Value)
        Dim MyEndDate As Date = CDate(C1DToDate.Value)
        TRecTotal = 0.0R
        ' The inner loop below groups only consecutive records with the same SalesId, so the
        ' grouping relies on this active index keeping each salesman's invoices together.
        TInvoiceTable.ActiveIndex = "INVOICE_SALESID"
        ' Both date bounds are inclusive and only posted invoices are kept. The upper bound is
        ' formatted with RetDBDateFormatTime, not RetDBDateFormat.
        strInvInd = "(INVDATE >= '" & RetDBDateFormat(MyStartDate.Date) & "' AND INVDATE <= '" & RetDBDateFormatTime(MyEndDate.Date) & "') AND POSTED = True"
        ' The SALESID condition is added only when an ID was entered; a blank box leaves every
        ' salesman in the report.
        If strSalesId.ToString.Trim.Length > 0 Then
            strInvInd = strInvInd.ToString & " AND SALESID = " & PrepareStr(strSalesId.ToString)
        End If
        strInvInd = strInvInd.ToString & " AND CURRENCY = " & PrepareStr(strCur.ToString)
        ' Bad-debt invoices are kept out unless the checkbox is ticked; when it is ticked no
        ' BadDebt condition is added at all.
        If ChkBadDebt.Checked = False Then strInvInd = strInvInd.ToString & " AND BadDebt = False"
        TInvoiceTable.SetFilter(strInvInd.ToString, True)
        TInvoiceTable.First()
        Dim TRecordAmount As Double
        Dim SGstAmnt As Double
        Dim PstAmnt As Double
        Do While Not TInvoiceTable.EndOfTable
            ' The salesman subtotals and the heading flag X are reset at the start of each
            ' salesman group.
            PstAmnt = 0.0R
            SGstAmnt = 0.0R
            TRecordAmount = 0.0R
            X = False
            strSalesName = GetStrData(TInvoiceTable, "Salesid").ToString
            ' The group runs while the SalesId stays the same as the first record's. The next
            ' outer pass then picks up the next salesman.
            Do While Not TInvoiceTable.EndOfTable And strSalesName.ToString = GetStrData(TInvoiceTable, "SalesId").ToString
                ' Invoices with a blank SalesId add no rows and nothing to any total, so they are
                ' absent from the grand total as well.
                If strSalesName.ToString.Trim.Length > 0 Then
                    TGSTRec = 0.0R
                    TRecTotal = 0.0R
                    InvAmt = 0.0R
                    InvNo = GetInt64Data(TInvoiceTable, "Invoice")
                    TInvDetTable.ActiveIndex = "INVDET_INVOICE"
                    ' Find positions TInvDetTable on the first detail line of this invoice. The
                    ' loop then reads lines until the invoice number changes.
                    TInvDetTable.Find("INVOICE:" & InvNo, "INVDET_INVOICE", True, False)
                    Do While Not TInvDetTable.EndOfTable And InvNo = GetInt64Data(TInvDetTable, "Invoice")
                        ' Lines are summed per invoice. Lines of Amount 50 and 30, Gst 2.5 and
                        ' 1.5, and Total 52.5 and 31.5 give a row showing 80, 4 and 84.
                        InvAmt = InvAmt + GetDoubleData(TInvDetTable, "Amount")
                        TGSTRec = TGSTRec + GetDoubleData(TInvDetTable, "Gst")
                        TRecTotal = TRecTotal + GetDoubleData(TInvDetTable, "Total")
                        TInvDetTable.Next()
                    Loop
                    TRecordAmount = TRecordAmount + TRecTotal
                    SGstAmnt = SGstAmnt + TGSTRec
                    PstAmnt = PstAmnt + InvAmt
                    TInvNo = TInvNo + 1
                    ' X makes the salesman heading row appear once per group, just above the
                    ' group's first invoice row.
                    If X = False Then
                        X = True
                        T.Cells(Rowcnt, 0).SpanCols = 6
                        T.Cells(Rowcnt, 0).Text = GetSalesManName(GetStrData(TInvoiceTable, "SalesId").ToString) & "    " & strSalesName.ToString.Trim
                        T.Rows(Rowcnt).Style.Font = New Font("TIMES NEW ROMAN", 9.0!, FontStyle.Bold)
                        Rowcnt = Rowcnt + 1
                    End If
                    If TInvoiceTable.Get("InvDate").IsNull Then
                        T.Cells(Rowcnt, 0).Text = " "
                    Else
                        T.Cells(Rowcnt, 0).Text = Format(TInvoiceTable.Get("InvDate").Value, "MMM dd, yyyy")
                    End If
                    T.Cells(Rowcnt, 1).Text = Format(InvNo, "######0")
                    T.Cells(Rowcnt, 2).Text = GetCustomerName(GetStrData(TInvoiceTable, "Cust_Code").ToString)
                    T.Cells(Rowcnt, 3).Text = Format(InvAmt, "$###,###,##0.00")
                    T.Cells(Rowcnt, 4).Text = Format(TGSTRec, "$###,###,##0.00")
                    T.Cells(Rowcnt, 5).Text = Format(TRecTotal, "$###,###,##0.00")
                    T.Rows(Rowcnt).Style.Font = New Font("TIMES NEW ROMAN", 9.0!, FontStyle.Regular)
                    Rowcnt = Rowcnt + 1
                    '--------------------------------------- Credit Notes -----------------------------------------
                    TTransTable.ActiveIndex = "TRANS_INVOICE"
                    ' Each invoice's TTransTable entries are listed under the invoice row. Only
                    ' TransType X and Y add rows and totals; other types are passed over.
                    TTransTable.Find("INVOICE:" & InvNo, "TRANS_INVOICE", True, False)
                    Do While Not TTransTable.EndOfTable And InvNo = GetInt64Data(TTransTable, "Invoice")
                        If GetStrData(TTransTable, "TransType") = "X" Then
                            ' For type X the amount column is Total minus GstAmount. Total 105
                            ' with GstAmount 5 gives 100, 5 and 105 added to the salesman's
                            ' amount, tax and total.
                            InvAmt = GetDoubleData(TTransTable, "Total") - GetDoubleData(TTransTable, "GstAmount")
                            PstAmnt = PstAmnt + InvAmt
                            SGstAmnt = SGstAmnt + GetDoubleData(TTransTable, "GstAmount")
                            TRecordAmount = TRecordAmount + GetDoubleData(TTransTable, "Total")
                            If TTransTable.Get("TransDate").IsNull Then
                                T.Cells(Rowcnt, 0).Text = " "
                            Else
                                T.Cells(Rowcnt, 0).Text = Format(TTransTable.Get("TransDate").Value, "MMM dd, yyyy")
                            End If
                            T.Cells(Rowcnt, 1).Text = Format(InvNo, "######0")
                            T.Cells(Rowcnt, 2).Text = "Debit Note"
                            T.Cells(Rowcnt, 3).Text = Format(InvAmt, "$###,###,##0.00")
                            T.Cells(Rowcnt, 4).Text = Format(GetDoubleData(TTransTable, "GstAmount"), "$###,###,##0.00")
                            T.Cells(Rowcnt, 5).Text = Format(GetDoubleData(TTransTable, "Total"), "$###,###,##0.00")
                            T.Rows(Rowcnt).Style.Font = New Font("TIMES NEW ROMAN", 9.0!, FontStyle.Regular)
                            Rowcnt = Rowcnt + 1
                        End If
                        If GetStrData(TTransTable, "TransType") = "Y" Then
                            ' Type Y reaches the same figures through sign flips. With Total 105
                            ' and GstAmount 5: TGSTRec is -5, InvAmt is -105 then -100, PstAmnt
                            ' gains 100, SGstAmnt gains 5, TRecordAmount gains 105, and the row
                            ' shows 100.
                            TGSTRec = GetDoubleData(TTransTable, "GstAmount") * -1
                            InvAmt = GetDoubleData(TTransTable, "Total") * -1
                            InvAmt = InvAmt - TGSTRec
                            PstAmnt = PstAmnt - InvAmt
                            SGstAmnt = SGstAmnt - TGSTRec
                            TRecordAmount = TRecordAmount + GetDoubleData(TTransTable, "Total")
                            InvAmt = InvAmt * -1
                            If TTransTable.Get("TransDate").IsNull Then
                                T.Cells(Rowcnt, 0).Text = " "
                            Else
                                T.Cells(Rowcnt, 0).Text = Format(TTransTable.Get("TransDate").Value, "MMM dd, yyyy")
                            End If
                            T.Cells(Rowcnt, 1).Text = Format(InvNo, "######0")
                            T.Cells(Rowcnt, 2).Text = "Debit Note"
                            T.Cells(Rowcnt, 3).Text = Format(InvAmt, "$###,###,##0.00")
                            T.Cells(Rowcnt, 4).Text = Format(GetDoubleData(TTransTable, "GstAmount"), "$###,###,##0.00")
                            T.Cells(Rowcnt, 5).Text = Format(GetDoubleData(TTransTable, "Total"), "$###,###,##0.00")
                            T.Rows(Rowcnt).Style.Font = New Font("TIMES NEW ROMAN", 9.0!, FontStyle.Regular)
                            Rowcnt = Rowcnt + 1
                        End If
                        TTransTable.Next()
                    Loop
                End If
                TInvoiceTable.Next()
            Loop
            ' A salesman's subtotals are folded into the grand totals once, after the whole group
            ' is read. Groups with a blank ID add zeros.
            TGamount = TGamount + TRecordAmount
            SGSTTotal = SGSTTotal + SGstAmnt
            PSTTotal = PSTTotal + PstAmnt
            If strSalesName.ToString.Trim.Length > 0 Then
                ' The current row is left empty and shaded grey as a separator before the
                ' salesman's totals row.
                T.Rows(Rowcnt).Style.BackColor = Color.FromArgb(225, 225, 225)
                Rowcnt = Rowcnt + 1
                T.Cells(Rowcnt, 0).SpanCols = 2
                T.Cells(Rowcnt, 0).Text = strSalesName.ToString.Trim & "  TOTALS:"
                T.Cells(Rowcnt, 3).Text = Format(PstAmnt, "$###,###,##0.00")
                T.Cells(Rowcnt, 4).Text = Format(SGstAmnt, "$###,###,##0.00")
                T.Cells(Rowcnt, 5).Text = Format(TRecordAmount, "$###,###,##0.00")
                T.Rows(Rowcnt).Style.Font = New Font("TIMES NEW ROMAN", 9.0!, FontStyle.Bold)
                Rowcnt = Rowcnt + 1
            End If
        Loop
        ' The grand total uses the same pattern: a grey spacer row, then bold totals built only
        ' from groups that had a non-blank salesman.
        T.Rows(Rowcnt).Style.BackColor = Color.FromArgb(225, 225, 225)
        Rowcnt = Rowcnt + 1
        T.Cells(Rowcnt, 0).Text = "TOTALS:"
        T.Cells(Rowcnt, 3).Text = Format(PSTTotal, "$###,###,##0.00")
        T.Cells(Rowcnt, 4).Text = Format(SGSTTotal, "$###,###,##0.00")
        T.Cells(Rowcnt, 5).Text = Format(TGamount, "$###,###,##0.00")
        T.Rows(Rowcnt).Style.Font = New Font("TIMES NEW ROMAN", 9.0!, FontStyle.Bold)
        Rowcnt = Rowcnt + 1
        ' Font, padding, borders and grid lines are applied to the whole table after all rows
        ' exist, so they cover every row written above.
        T.CellStyle.FontSize = 9
        T.CellStyle.Padding.All = "1mm"
        T.Style.Borders.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        T.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        T.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", Color.Black)
        T.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", Color.Black)
        ' The table is added to the body only here; Generate in the caller lays it out over pages.
        Pdoc.Body.Children.Add(T)
        T = Nothing
        pubT = Nothing
        ' The filter is removed so later users of the shared TInvoiceTable see all records again.
        TInvoiceTable.ResetFilter()
        '-----------------------------------------------------------------------------------------------------
        Rowcnt = Nothing
        TRecordAmount = Nothing
        SGstAmnt = Nothing
        PstAmnt = Nothing
        TGamount = Nothing
        SGSTTotal = Nothing
        PSTTotal = Nothing
        TInvNo = Nothing
        MyStartDate = Nothing
        Ln = Nothing
        MyEndDate = Nothing
        InvNo = Nothing
        X = Nothing
        strSalesName = Nothing
        strSalesId = Nothing
        strInvInd = Nothing
        TGSTRec = Nothing
        TRecTotal = Nothing
        InvAmt = Nothing
        strCur = Nothing
        GC.Collect()
        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub
End Class
