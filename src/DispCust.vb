''' <summary>
''' Shows one customer's account activity over a date range as a printable report. The user picks a
''' customer, dates, a currency and whether to include bad debt; the customer code is checked
''' against the customer table when the field is left. The Preview and Print buttons both check the
''' inputs, lock the controls and call PrCustomerActivity to fill the shared Pdoc document. They
''' then generate it, hand it to PreviewNew and clear it for the next run. The report is built from
''' the shared SysVar invoice, invoice-detail, transaction and customer tables, and the invoice
''' table's filter is reset afterwards.
''' </summary>
Public Class DispCust
    ''' <summary>
    ''' Opens the customer lookup seeded with the current code. SysVar.iStrData is reset to a single
    ''' space first, so a stale value from an earlier lookup is never copied in. The lookup writes
    ''' the chosen code there, and it reaches the textbox only when the dialog returns OK.
    ''' </summary>
    Private Sub LookCustomer()
        SysVar.iStrData = " "
        Dim LookF As New LookCust(txtCust_Code.Text.ToString)
        If LookF.ShowDialog() = Windows.Forms.DialogResult.OK Then txtCust_Code.Text = SysVar.iStrData.ToString
        LookF.Dispose()
    End Sub

    ''' <summary>
    ''' Pdoc is the one report document shared by Preview and Print, so it is disposed only when the
    ''' form itself closes.
    ''' </summary>
    Private Sub DispCust_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Turns Enter into Tab so the user can move through the fields with Enter; marking the key
    ''' handled stops any other Enter processing.
    ''' </summary>
    Private Sub DispCust_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Sets tooltips and defaults: a range from 30 days before today up to today, upper-case
    ''' customer codes, and the currency stored in the system values table.
    ''' </summary>
    Private Sub DispCust_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnExit, "Close and Exit Display Customer Activity")
        ToolTip.SetToolTip(btnPrint, "Print Customer Activity to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Customer Activity to Printer on Screen")
        ToolTip.SetToolTip(C1DFromDate, "Enter From Invoice Date to Display activity")
        ToolTip.SetToolTip(C1DToDate, "Enter To Invoice Date to Display Activity TO")
        ToolTip.SetToolTip(CmbCurrency, "Select Currency to print Customer Activity List")
        ToolTip.SetToolTip(ChkBadDebt, "Include Invoices Marked as Bad Debt")
        ToolTip.SetToolTip(txtCust_Code, "Enter Customer Code - Press F5 or Double Click to Search / Browse Customer File")
        C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        C1DToDate.Value = Now.Date
        txtCust_Code.CharacterCasing = CharacterCasing.Upper
        SysVar.TSysValueTable.First()
        ' The currency is read from the first system values record. FindStringExact returns -1
        ' when no item matches, which leaves the combo with no selection, and the report then
        ' filters on the combo's text.
        CmbCurrency.SelectedIndex = CmbCurrency.FindStringExact(DBFOpen.GetStrData(SysVar.TSysValueTable, "Currency").ToString.Trim)
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks the inputs in order: To date present, From date present, From not after To, customer
    ''' code not blank. Any failure shows a message and stops before the document is touched.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        If C1DToDate.ValueIsDbNull = True Then
            MsgBox("Error in TO Invoice Date!", MsgBoxStyle.OkOnly, "TO Invoice Date Validation")
            Exit Sub
        End If

        If C1DFromDate.ValueIsDbNull = True Then
            MsgBox("Error in From Invoice Date!", MsgBoxStyle.OkOnly, "From Invoice Date Validation")
            Exit Sub
        End If

        Dim DFrom As DateTime = C1DFromDate.Value
        Dim DTo As DateTime = C1DToDate.Value
        ' Only the date parts are compared, so a range that starts and ends on the same day is
        ' accepted.
        If DFrom.Date > DTo.Date Then
            MsgBox("Error in Invoice Date Range!", MsgBoxStyle.OkOnly, "Invoice Date Range Validation")
            Exit Sub
        End If

        If txtCust_Code.Text.ToString.ToString.Trim.Length = 0 Then
            MsgBox("Please Enter Customer Code to Display Activity for!", MsgBoxStyle.OkOnly, "Customer Code Validation")
            DFrom = Nothing
            DTo = Nothing
            Exit Sub
        End If

        ' Locks every input and button while the report is built so the values PrCustomerActivity
        ' reads cannot change mid-run.
        Cursor.Current = Cursors.WaitCursor
        btnPrint.Enabled = False
        btnPreview.Enabled = False
        btnExit.Enabled = False
        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False
        txtCust_Code.Enabled = False
        CmbCurrency.Enabled = False
        ' The order matters: PrCustomerActivity fills Pdoc, Generate lays it out, and the preview
        ' shows it modally. Clear then empties the document so the next run's header and table are
        ' not added to this one's.
        PrCustomerActivity()
        Pdoc.Generate()
        Dim prevF As New PreviewNew(Me.Pdoc, "Print/Display Customer Activity", False)
        prevF.ShowDialog(Me)
        prevF.Dispose()
        Pdoc.Clear()
        GC.Collect()
        Cursor.Current = Cursors.Default
        btnPrint.Enabled = True
        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True
        txtCust_Code.Enabled = True
        btnPreview.Enabled = True
        btnExit.Enabled = True
        CmbCurrency.Enabled = True
        DFrom = Nothing
        DTo = Nothing
    End Sub
    ''' <summary>
    ''' Runs the same checks and build steps as Preview, but passes True to PreviewNew and opens it
    ''' with the non-modal Show.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If C1DToDate.ValueIsDbNull = True Then
            MsgBox("Error in TO Invoice Date!", MsgBoxStyle.OkOnly, "TO Invoice Date Validation")
            Exit Sub
        End If

        If C1DFromDate.ValueIsDbNull = True Then
            MsgBox("Error in From Invoice Date!", MsgBoxStyle.OkOnly, "From Invoice Date Validation")
            Exit Sub
        End If

        Dim DFrom As DateTime = C1DFromDate.Value
        Dim DTo As DateTime = C1DToDate.Value
        If DFrom.Date > DTo.Date Then
            MsgBox("Error in Invoice Date Range!", MsgBoxStyle.OkOnly, "Invoice Date Range Validation")
            Exit Sub
        End If

        If txtCust_Code.Text.ToString.ToString.Trim.Length = 0 Then
            MsgBox("Please Enter Customer Code to Display Activity for!", MsgBoxStyle.OkOnly, "Customer Code Validation")
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor
        btnPrint.Enabled = False
        btnPreview.Enabled = False
        btnExit.Enabled = False
        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False
        txtCust_Code.Enabled = False
        CmbCurrency.Enabled = False
        PrCustomerActivity()
        Pdoc.Generate()
        Dim prevF As New PreviewNew(Me.Pdoc, "Print/Display Customer Activity", True)
        prevF.Show(Me)
        prevF.Dispose()
        Pdoc.Clear()
        GC.Collect()
        ' Gives focus back to this form once the controls are enabled again.
        Me.Focus()
        Cursor.Current = Cursors.Default
        btnPrint.Enabled = True
        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True
        txtCust_Code.Enabled = True
        btnPreview.Enabled = True
        btnExit.Enabled = True
        CmbCurrency.Enabled = True
        DFrom = Nothing
        DTo = Nothing
    End Sub

    ''' <summary>
    ''' Builds the whole report into Pdoc. A page-header table carries the company, title, page
    ''' count, range, currency and customer details. A body grid has one row per posted invoice in
    ''' the filter, followed by that invoice's debit note, credit note and payment transactions,
    ''' then totals and a count line.
    ''' </summary>
    Private Sub PrCustomerActivity()
        Dim I As Integer = 0
        Dim iStr, strCustCode, strInv As String
        Dim strCurr As String
        Dim TotalAging, TotalGST, TotalSubtotal, TotalFsAmt, TotalInv, GST, Subtotal As Double
        Dim cnt As Double = 0
        Dim FsAmt As Double = 0

        Cursor.Current = Cursors.WaitCursor
        '*************Clean Code and Set up to Print Customer Acitvity ********************************
        strCurr = CmbCurrency.Text.ToString
        '*************************************************************************************
        strCustCode = txtCust_Code.Text.ToString.Trim
        ' Codes shorter than 20 characters go through FillInSpace with width 20. The Validating
        ' handler takes the same step before its lookup, so both Find calls build the key the same
        ' way.
        If strCustCode.ToString.Length > 0 And strCustCode.ToString.Length < 20 Then
            strCustCode = SysFunc.FillInSpace(strCustCode.ToString, 20)
        End If
        ' Render becomes the page header repeated on every page, and Rtg is the data grid added to
        ' the body at the end.
        Dim Render As New C1.C1Preview.RenderTable(Pdoc)
        Dim Rtg As New C1.C1Preview.RenderTable(Pdoc)
        '***initilize variable
        I = 0
        '**** Set The Page Margins
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        SysVar.TSysValueTable.First()
        Pdoc.PageLayout.PageHeader = Render
        ' Star sizing shares the header width equally among the three columns.
        Render.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.Star
        Render.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.Star
        Render.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Star
        Render.Style.Spacing.Bottom = "2mm"
        Render.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        Render.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        Render.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        '**** Rows
        Render.Cells(0, 0).SpanCols = 3
        Render.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        Render.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        Render.Cells(0, 0).Style.FontSize = 12
        Render.Cells(0, 0).Style.FontBold = True
        Render.Cells(0, 0).Style.FontUnderline = True

        Render.Cells(1, 0).Text = "Date: " + Format(Now.Date, "MMM dd, yyyy")
        Render.Cells(1, 0).Style.FontBold = True

        Render.Cells(1, 1).Text = "CUSTOMER ACTIVITY DETAIL"
        Render.Cells(1, 1).Style.FontBold = True
        Render.Cells(1, 1).Style.FontSize = 12

        ' [PageNo] and [PageCount] are tags the preview engine fills in per page when the document
        ' is generated.
        Render.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        Render.Cells(1, 2).Style.FontBold = True
        Render.Rows(1).Style.FontSize = 10

        Render.Cells(2, 0).SpanCols = 3
        Render.Cells(2, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        ' The bad-debt note is added only when the checkbox is ticked, so the printed header shows
        ' whether those invoices were included.
        Render.Cells(2, 0).Text = "From Invoice Date: " + Format(C1DFromDate.Value, "MMM dd, yyyy") + "  To: " + Format(C1DToDate.Value, "MMM dd, yyyy") + "   CURRENCY: " & strCurr.ToString & IIf(ChkBadDebt.Checked = True, "  Include Bad Debt", " ")
        Render.Cells(2, 0).Style.FontBold = True
        Render.Rows(2).Style.FontSize = 10
        '*************************************************************************************
        I = 0

        ' Positions the customer table on this code. Rows 3 and 4 read Company, Contact, Phone and
        ' Fax from whatever record the table is on afterwards.
        SysVar.TCustomerTable.Find("CUST_CODE:" + SysFunc.PrepareStr(strCustCode.ToString), "CUSTOMER_CUSTCODE", False, False)
        Render.Cells(3, 0).SpanCols = 3
        Render.Cells(3, 0).Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim + "    " + strCustCode.ToString.Trim
        Render.Cells(3, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        Render.Cells(3, 0).Style.FontBold = True
        Render.Cells(3, 0).Style.FontSize = 10

        iStr = DBFOpen.GetStrData(SysVar.TCustomerTable, "Contact").ToString
        iStr = iStr.ToString.Trim + "    Telephone:  " + SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TCustomerTable, "Phone").ToString) + "   FAX:  " + SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TCustomerTable, "Fax").ToString)

        Render.Cells(4, 0).SpanCols = 3
        Render.Cells(4, 0).Text = iStr.ToString.Trim
        Render.Cells(4, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        Render.Cells(4, 0).Style.FontBold = True
        Render.Cells(4, 0).Style.FontSize = 12

        '##################################################################################################
        I = 0
        '*********************************************************************************
        '**** Begin Printing Report
        I = 0
        '***** set repeat header, in this case repeats the first row
        Rtg.RowGroups(0, 1).PageHeader = True
        Rtg.Cells(0, 0).Text = "INV. DATE"
        Rtg.Cells(0, 1).Text = "INVOICE #"
        Rtg.Cells(0, 2).Text = "TRANS TYPE"
        Rtg.Cells(0, 3).Text = "AMOUNT"
        ' The tax column heading comes from GetTaxText for the To date, so it uses the label in
        ' force at the end of the range.
        Rtg.Cells(0, 4).Text = SysFunc.GetTaxText("GST", CDate(C1DToDate.Text).Date).ToString.Trim
        Rtg.Cells(0, 5).Text = "FUEL S/C"
        Rtg.Cells(0, 6).Text = "TOTAL"
        Rtg.Cols(0).Width = 1.1
        Rtg.Cols(1).Width = 1.0
        Rtg.Cols(2).Width = 1.1
        Rtg.Cols(3).Width = 1.2
        Rtg.Cols(4).Width = 1.2
        Rtg.Cols(5).Width = 1.2
        Rtg.Cols(6).Width = 1.3
        Rtg.Cols(3).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        Rtg.Cols(4).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        Rtg.Cols(5).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        Rtg.Cols(6).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        Rtg.Rows(0).Style.Font = New Drawing.Font("TIMES NEW ROMAN", 10, Drawing.FontStyle.Bold)
        Rtg.Rows(0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        Rtg.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        Rtg.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)
        I = 1
        Dim InvNo As Long
        InvNo = 0
        TotalAging = 0
        TotalSubtotal = 0
        TotalGST = 0
        TotalFsAmt = 0
        Dim DTo As DateTime
        Dim DFrom As DateTime
        DFrom = CDate(C1DFromDate.Value)
        DTo = CDate(C1DToDate.Value)

        TotalInv = 0
        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_INVDATE"
        ' The filter keeps invoices dated within the range, both ends included. It then narrows to
        ' the customer, excludes BadDebt invoices unless the box is ticked, and requires an exact
        ' currency match.
        strInv = "(INVDATE >= '" + SysFunc.RetDBDateFormat(DFrom.Date) + "' AND INVDATE <= '" + SysFunc.RetDBDateFormatTime(DTo.Date) + "')"
        If strCustCode.ToString.Trim.Length > 0 Then strInv = strInv.ToString + " AND CUST_CODE = " + SysFunc.PrepareStr(strCustCode.ToString)
        If ChkBadDebt.Checked = False Then strInv = strInv.ToString + " AND BadDebt = False"
        strInv = strInv.ToString + " AND CURRENCY = " + SysFunc.PrepareStr(strCurr.ToString)
        SysVar.TInvoiceTable.SetFilter(strInv.ToString, True)
        ' Every filtered invoice is visited, but only Posted ones produce rows. An unposted
        ' invoice's transactions are skipped too, because the transaction loop sits inside the
        ' Posted check.
        SysVar.TInvoiceTable.First()
        While Not SysVar.TInvoiceTable.EndOfTable
            If DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "Posted") = True Then
                ' These per-invoice sums are reset so each invoice row shows only its own detail
                ' lines.
                TotalInv = 0
                GST = 0
                Subtotal = 0
                FsAmt = 0
                If SysVar.TInvoiceTable.Get("InvDate").IsNull = True Then
                    Rtg.Cells(I, 0).Text = " "
                Else
                    Rtg.Cells(I, 0).Text = Format(SysVar.TInvoiceTable.Get("InvDate").Value, "MMM dd, yyyy")
                End If
                Rtg.Cells(I, 1).Text = Format(DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "Invoice"), "#######0")
                Rtg.Cells(I, 2).Text = "Invoice"
                InvNo = DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "Invoice")
                SysVar.TInvDetTable.ActiveIndex = "INVDET_INVOICE"
                ' Finds the first detail line for the invoice, then walks forward while the
                ' Invoice field still matches. This relies on the INVDET_INVOICE index keeping an
                ' invoice's lines together.
                SysVar.TInvDetTable.Find("INVOICE:" + CStr(InvNo), "INVDET_INVOICE", False, False)
                While Not SysVar.TInvDetTable.EndOfTable And InvNo = DBFOpen.GetInt64Data(SysVar.TInvDetTable, "Invoice")
                    ' Each sum is rounded to 2 places after every line; Math.Round uses banker's
                    ' rounding by default. Example: lines of 100.00 and 50.00 Amount, 5.00 and
                    ' 2.50 Gst, 3.00 and 1.50 FsAmt, and 108.00 and 54.00 Total print as 150.00,
                    ' 7.50, 4.50 and 162.00.
                    Subtotal = Subtotal + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Amount")
                    GST = GST + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Gst")
                    TotalInv = TotalInv + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Total")
                    FsAmt = FsAmt + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "FsAmt")
                    Subtotal = Math.Round(Subtotal, 2)
                    GST = Math.Round(GST, 2)
                    TotalInv = Math.Round(TotalInv, 2)
                    FsAmt = Math.Round(FsAmt, 2)
                    SysVar.TInvDetTable.Next()
                End While
                Rtg.Cells(I, 3).Text = Format(Subtotal, "###,###,##0.00")
                Rtg.Cells(I, 4).Text = Format(GST, "###,###,##0.00")
                Rtg.Cells(I, 5).Text = Format(FsAmt, "###,###,##0.00")
                Rtg.Cells(I, 6).Text = Format(TotalInv, "###,###,##0.00")
                I = I + 1
                ' TotalAging accumulates the TOTAL column and is later printed both as a total and
                ' as OUTSTANDING.
                TotalAging = TotalAging + TotalInv
                TotalGST = TotalGST + GST
                TotalSubtotal = TotalSubtotal + Subtotal
                TotalFsAmt = TotalFsAmt + FsAmt
                TotalSubtotal = Math.Round(TotalSubtotal, 2)
                TotalGST = Math.Round(TotalGST, 2)
                TotalAging = Math.Round(TotalAging, 2)
                TotalFsAmt = Math.Round(TotalFsAmt, 2)

                ' cnt counts every printed data row: invoices here, plus each debit note, credit
                ' note and payment row below.
                cnt = cnt + 1
                SysVar.TTransTable.ActiveIndex = "TRANS_INVOICE"
                ' The invoice's transactions are walked the same way as its detail lines, by Find
                ' on TRANS_INVOICE and then while the Invoice field matches.
                SysVar.TTransTable.Find("INVOICE:" + CStr(InvNo), "TRANS_INVOICE", False, False)
                While Not SysVar.TTransTable.EndOfTable And InvNo = DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice")
                    ' Only types X and Y print as debit or credit notes; any other type except P
                    ' below is skipped.
                    If DBFOpen.GetStrData(SysVar.TTransTable, "TransType").ToString = "X" Or DBFOpen.GetStrData(SysVar.TTransTable, "TransType").ToString = "Y" Then
                        If SysVar.TTransTable.Get("TransDate").IsNull = True Then
                            Rtg.Cells(I, 0).Text = " "
                        Else
                            Rtg.Cells(I, 0).Text = Format(SysVar.TTransTable.Get("TransDate").Value, "MMM dd, yyyy")
                        End If
                        Rtg.Cells(I, 1).Text = Format(DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice"), "#######0")
                        If DBFOpen.GetStrData(SysVar.TTransTable, "TransType") = "X" Then
                            Rtg.Cells(I, 2).Text = "Debit Note"
                            ' For a debit note the amount column is Total minus GstAmount.
                            ' Example: Total 56.50 with GstAmount 6.50 prints 50.00 and 6.50, and
                            ' both add to the grand totals.
                            Subtotal = DBFOpen.GetDoubleData(SysVar.TTransTable, "Total") - DBFOpen.GetDoubleData(SysVar.TTransTable, "GstAmount")
                            Rtg.Cells(I, 3).Text = Format(Subtotal, "###,###,##0.00")
                            Rtg.Cells(I, 4).Text = Format(DBFOpen.GetDoubleData(SysVar.TTransTable, "GstAmount"), "###,###,##0.00")

                            TotalSubtotal = TotalSubtotal + Subtotal
                            TotalGST = TotalGST + DBFOpen.GetDoubleData(SysVar.TTransTable, "GstAmount")
                            TotalSubtotal = Math.Round(TotalSubtotal, 2)
                            TotalGST = Math.Round(TotalGST, 2)
                        Else
                            Rtg.Cells(I, 2).Text = "Credit Note"
                            ' The sign flips cancel out, so a credit note changes the grand totals
                            ' by its stored Total minus GstAmount and by its stored GstAmount, as
                            ' a debit note does. Example: Total -113.00 with GstAmount -13.00
                            ' gives GST 13 and Subtotal 100. The totals drop by 100 and 13, and
                            ' the row prints -100.00 and -13.00.
                            GST = DBFOpen.GetDoubleData(SysVar.TTransTable, "GstAmount") * -1
                            Subtotal = DBFOpen.GetDoubleData(SysVar.TTransTable, "Total") * -1
                            Subtotal = Subtotal - GST
                            Subtotal = Math.Round(Subtotal, 2)
                            TotalSubtotal = TotalSubtotal - Subtotal
                            TotalGST = TotalGST - GST
                            TotalSubtotal = Math.Round(TotalSubtotal, 2)
                            TotalGST = Math.Round(TotalGST, 2)
                            Subtotal = Subtotal * -1
                            GST = GST * -1
                            Rtg.Cells(I, 3).Text = Format(Subtotal, "###,###,##0.00")
                            Rtg.Cells(I, 4).Text = Format(GST, "###,###,##0.00")
                        End If
                        ' Debit and credit notes leave FUEL S/C empty. Their stored Total is
                        ' printed and added to TotalAging as is.
                        Rtg.Cells(I, 6).Text = Format(DBFOpen.GetDoubleData(SysVar.TTransTable, "Total"), "###,###,##0.00")
                        TotalAging = TotalAging + DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                        TotalAging = Math.Round(TotalAging, 2)
                        I = I + 1
                        cnt = cnt + 1
                    End If

                    ' A payment fills only the date, invoice, type and TOTAL columns. Its stored
                    ' Total is added to TotalAging unchanged, so its sign decides whether the
                    ' outstanding figure goes down.
                    If DBFOpen.GetStrData(SysVar.TTransTable, "TransType").ToString = "P" Then
                        If SysVar.TTransTable.Get("TransDate").IsNull = True Then
                            Rtg.Cells(I, 0).Text = " "
                        Else
                            Rtg.Cells(I, 0).Text = Format(SysVar.TTransTable.Get("TransDate").Value, "MMM dd, yyyy")
                        End If
                        Rtg.Cells(I, 1).Text = Format(DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice"), "#######0")
                        Rtg.Cells(I, 2).Text = "Payment"
                        Rtg.Cells(I, 6).Text = Format(DBFOpen.GetDoubleData(SysVar.TTransTable, "Total"), "###,###,##0.00")
                        TotalAging = TotalAging + DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                        TotalAging = Math.Round(TotalAging, 2)
                        I = I + 1
                        cnt = cnt + 1
                    End If
                    SysVar.TTransTable.Next()
                End While
            End If
            ' Next runs outside the Posted check, so unposted invoices still advance the loop.
            SysVar.TInvoiceTable.Next()
        End While

        '' Print Totals 
        Rtg.Cells(I, 0).SpanCols = 6
        I = I + 1
        Rtg.Cells(I, 1).Text = "TOTALS"
        Rtg.Cells(I, 3).Text = Format(TotalSubtotal, "$###,###,##0.00")
        Rtg.Cells(I, 4).Text = Format(TotalGST, "$###,###,##0.00")
        Rtg.Cells(I, 5).Text = Format(TotalFsAmt, "$###,###,##0.00")
        Rtg.Cells(I, 6).Text = Format(TotalAging, "$###,###,##0.00")
        Rtg.Rows(I).Style.Font = New Drawing.Font("Times New Roman", 10, Drawing.FontStyle.Bold)
        '************************************************************************************************************
        I = I + 1
        Rtg.Cells(I, 0).SpanCols = 6
        I = I + 1
        Rtg.Cells(I, 0).SpanCols = 6
        ' The summary row repeats TotalAging as the outstanding amount, alongside the count of
        ' printed rows.
        Rtg.Cells(I, 1).Text = "TOTAL TRANSACTIONS PRINTED:  " + Format(cnt, "###,###,##0") + "  OUTSTANDING: " + Format(TotalAging, "$###,###,##0.00")
        Rtg.Rows(I).Style.Font = New Drawing.Font("Times New Roman", 10, Drawing.FontStyle.Bold)
        '**** END Report
        Rtg.CellStyle.FontSize = 9
        Rtg.CellStyle.Padding.All = "1mm"
        Rtg.Style.Borders.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        Rtg.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        Rtg.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", Color.Black)
        Rtg.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", Color.Black)
        ' The grid is appended to the body. The callers clear Pdoc after previewing, so each run
        ' starts with an empty body.
        Pdoc.Body.Children.Add(Rtg)
        Rtg = Nothing
        Render = Nothing
        I = 0
        iStr = Nothing
        strCustCode = Nothing
        strInv = Nothing
        TotalAging = Nothing
        TotalGST = Nothing
        TotalSubtotal = Nothing
        TotalFsAmt = Nothing
        TotalInv = Nothing
        GST = Nothing
        Subtotal = Nothing
        cnt = Nothing
        FsAmt = Nothing
        DFrom = Nothing
        DTo = Nothing
        strCurr = Nothing
        InvNo = Nothing
        ' TInvoiceTable is shared through SysVar, so its filter is removed once the loop is done;
        ' other code then sees the full table.
        SysVar.TInvoiceTable.ResetFilter()
        GC.Collect()
        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Double-click and F5 both open the same customer lookup.
    ''' </summary>
    Private Sub txtCust_Code_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCust_Code.DoubleClick
        LookCustomer()
    End Sub

    Private Sub txtCust_Code_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCust_Code.KeyDown
        If e.KeyCode = Keys.F5 Then
            ' Marking F5 handled stops the key reaching the textbox after the lookup opens.
            e.Handled = True
            LookCustomer()
        End If
    End Sub

    ''' <summary>
    ''' Checks the code when focus leaves the field. The code is trimmed, upper-cased and brought to
    ''' width 20 the same way the report does it, then looked up; a match shows the company name
    ''' under the field.
    ''' </summary>
    Private Sub txtCust_Code_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCust_Code.Validating
        Dim strCustCode As String
        strCustCode = txtCust_Code.Text.ToString.ToUpper.Trim
        lblCustName.ResetText()
        If strCustCode.ToString.Length > 0 Then
            If strCustCode.ToString.Length < 20 Then
                strCustCode = SysFunc.FillInSpace(strCustCode.ToString, 20)
            End If
            If SysVar.TCustomerTable.Find("CUST_CODE:" + SysFunc.PrepareStr(strCustCode.ToString), "CUSTOMER_CUSTCODE", False, False) = True Then
                lblCustName.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
            Else
                ' An unknown code is cleared and the event cancelled, so focus stays in the field
                ' until a valid code is entered.
                MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                txtCust_Code.Text = ""
                e.Cancel = True
            End If
        Else
            ' A blank code only shows a message and does not cancel, so focus can leave; the
            ' Preview and Print checks then reject the empty code.
            MsgBox("Blank Customer Code.", MsgBoxStyle.Critical, "Customer Code Validation")
        End If
        strCustCode = Nothing
    End Sub
End Class
