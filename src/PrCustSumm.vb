' Builds a customer sales summary report from posted invoices into the print document Pdoc, then
' shows it in a preview window. The user gives a date range, an optional customer code, a currency
' and whether to include bad-debt invoices. The Preview and Print handlers both follow the same
' order: validate the dates, lock the inputs, call GenClientSalesSumm, generate Pdoc, show it,
' then clear Pdoc and unlock the inputs. GenClientSalesSumm splits the range into calendar-month
' periods and filters TInvoiceTable. It walks the filtered table one customer group at a time and
' writes per-period, per-customer and grand totals. Customer lookups pass their result back
' through the shared iStrData value.
Imports C1.C1Preview

Public Class PrCustSumm

#Region "Form Functions"

    ''' <summary>
    ''' Resets iStrData before opening the lookup dialog, which is seeded with the current code.
    ''' Only an OK result copies iStrData back into the code box, so a cancelled lookup leaves the
    ''' box unchanged. The dialog is disposed either way.
    ''' </summary>
    Private Sub LookCustomer()
        iStrData = " "
        Dim xLookForm As New LookCust(txtCust_Code.Text.ToString)
        If xLookForm.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtCust_Code.Text = iStrData.ToString
        End If
        xLookForm.Dispose()
    End Sub

#End Region

#Region "Form Events"

    Private Sub PrCustSumm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Pdoc is disposed here, so nothing may use it after the form closes.
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    Private Sub PrCustSumm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter is turned into a Tab keystroke so that it moves focus to the next control.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub PrCustSumm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ToolTip.SetToolTip(btnExit, "Close and Exit Customer Sales Summary List")
        ToolTip.SetToolTip(btnPrint, "Print Customer Sales Summary List to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Customer Sales Summary List on screen")

        ToolTip.SetToolTip(C1DFromDate, "Enter From Invoice Date to Print")
        ToolTip.SetToolTip(C1DToDate, "Enter To Invoice Date")
        ToolTip.SetToolTip(ChkBadDebt, "Include Invoices Marked as Bad Debt")
        ToolTip.SetToolTip(txtCust_Code, "Enter Customer Code - Press F5 or Double Click to Search / Browse Customer File")
        ToolTip.SetToolTip(CmbCurrency, "Select Currency to print Customer Sales Summary For")

        ' The default range is the 30 days ending today; for example, a today of Mar 31 gives a
        ' From date of Mar 1.
        C1DFromDate.Value = DateAdd(DateInterval.Day, (-(CInt(30))), Now.Date)
        C1DToDate.Value = Now.Date

        ' Selects the combo item whose text exactly matches the default currency. If no item
        ' matches, FindStringExact returns -1 and the combo is left with no selection.
        CmbCurrency.SelectedIndex = CmbCurrency.FindStringExact(GetDefaultCurrency())

        ' Typing is forced to upper case, matching the upper-cased key that Validating looks up.
        txtCust_Code.CharacterCasing = CharacterCasing.Upper
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click

        ' Both date pickers are checked for an empty value before CDate converts them below.
        If C1DToDate.ValueIsDbNull = True Then
            MsgBox("Error in To Invoice Date!", MsgBoxStyle.OkOnly, "TO Invoice Date Validation")
            Exit Sub
        End If

        If C1DFromDate.ValueIsDbNull = True Then
            MsgBox("Error in From Invoice Date!", MsgBoxStyle.OkOnly, "From Invoice Date Validation")
            Exit Sub
        End If

        Dim iToDate As Date = CDate(C1DToDate.Value)
        Dim iFromDate As Date = CDate(C1DFromDate.Value)

        ' Only the date parts are compared, so a From date equal to the To date is accepted.
        If iFromDate.Date > iToDate.Date Then
            MsgBox("Error in Invoice Date Range!", MsgBoxStyle.OkOnly, "Invoice Date Validation")
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor

        ' The inputs are locked because GenClientSalesSumm reads the controls directly while it
        ' builds the report. Every control is re-enabled after the preview closes.
        Me.btnPrint.Enabled = False
        Me.btnPreview.Enabled = False
        Me.btnExit.Enabled = False

        C1DToDate.Enabled = False
        C1DFromDate.Enabled = False
        txtCust_Code.Enabled = False
        CmbCurrency.Enabled = False

        GenClientSalesSumm()

        ' Generate lays out the body that GenClientSalesSumm just filled. Clear empties Pdoc
        ' again, so the next run does not add a second table after the old one.
        Pdoc.Generate()

        Dim objPreview As PreviewNew = New PreviewNew(Pdoc, "Print Customer Sales Summary", False)
        objPreview.ShowDialog(Me)
        objPreview.Dispose()

        Pdoc.Clear()
        GC.Collect()

        Cursor.Current = Cursors.Default
        Me.btnPrint.Enabled = True
        Me.btnPreview.Enabled = True
        Me.btnExit.Enabled = True

        C1DToDate.Enabled = True
        C1DFromDate.Enabled = True
        txtCust_Code.Enabled = True
        CmbCurrency.Enabled = True

        iToDate = Nothing
        iFromDate = Nothing

    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        If C1DToDate.ValueIsDbNull = True Then
            MsgBox("Error in To Invoice Date!", MsgBoxStyle.OkOnly, "TO Invoice Date Validation")
            Exit Sub
        End If

        If C1DFromDate.ValueIsDbNull = True Then
            MsgBox("Error in From Invoice Date!", MsgBoxStyle.OkOnly, "From Invoice Date Validation")
            Exit Sub
        End If

        Dim iToDate As Date = CDate(C1DToDate.Value)
        Dim iFromDate As Date = CDate(C1DFromDate.Value)

        If iFromDate.Date > iToDate.Date Then
            MsgBox("Error in Invoice Date Range!", MsgBoxStyle.OkOnly, "Invoice Date Validation")
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor

        Me.btnPrint.Enabled = False
        Me.btnPreview.Enabled = False
        Me.btnExit.Enabled = False

        C1DToDate.Enabled = False
        C1DFromDate.Enabled = False
        txtCust_Code.Enabled = False
        CmbCurrency.Enabled = False

        GenClientSalesSumm()

        Pdoc.Generate()

        ' Print passes True as the third argument, while Preview passes False. It also uses Show
        ' instead of ShowDialog.
        Dim objPreview As PreviewNew = New PreviewNew(Pdoc, "Print Customer Sales Summary", True)
        objPreview.Show(Me)
        objPreview.Dispose()

        Pdoc.Clear()
        GC.Collect()

        ' Focus is returned to this form once the preview window has been handled.
        Me.Focus()

        Cursor.Current = Cursors.Default
        Me.btnPrint.Enabled = True
        Me.btnPreview.Enabled = True
        Me.btnExit.Enabled = True

        C1DToDate.Enabled = True
        C1DFromDate.Enabled = True
        txtCust_Code.Enabled = True
        CmbCurrency.Enabled = True

        iFromDate = Nothing
        iToDate = Nothing

    End Sub

    Private Sub txtCust_Code_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCust_Code.DoubleClick
        Call LookCustomer()
    End Sub

    Private Sub txtCust_Code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCust_Code.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            Call LookCustomer()
        End If
    End Sub

    ''' <summary>
    ''' A blank code is accepted and means all customers. A non-blank code must exist in the
    ''' customer file. If it does not, the box is cleared and e.Cancel keeps focus here.
    ''' </summary>
    Private Sub txtCust_Code_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCust_Code.Validating

        Dim sKey As String = txtCust_Code.Text.ToString.ToUpper.Trim

        ' The old name is cleared first so that a stale name never stays beside a new or blank
        ' code.
        lblCustName.ResetText()

        If sKey.ToString.Length > 0 Then

            ' Codes shorter than 20 characters go through FillInSpace with 20 before the lookup.
            ' GenClientSalesSumm prepares the filter key the same way.
            If sKey.ToString.Length < 20 Then
                sKey = FillInSpace(CStr(sKey.ToString), 20)
            End If

            ' Searches the CUSTOMER_CUSTCODE index. On a match the customer record is positioned,
            ' and its Company field is then read.
            If TCustomerTable.Find("CUST_CODE:" & PrepareStr(sKey.ToString), "CUSTOMER_CUSTCODE", False, False) Then

                lblCustName.Text = GetStrData(TCustomerTable, "Company").ToString.Trim

            Else

                MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")

                txtCust_Code.Text = ""
                e.Cancel = True

            End If

        End If

        sKey = Nothing

    End Sub

#End Region

#Region "Form Procedures"

    ''' <summary>
    ''' Renders the header table as Pdoc's page header and adds one body table. The body table holds
    ''' a column-title row, then a block for each customer with posted invoices, then a grand-totals
    ''' row.
    ''' </summary>
    Private Sub GenClientSalesSumm()

        Dim iLineCount As Integer = 0

        Dim iCompanyName As String
        Dim iCode, iCode2 As String
        Dim sCurrency As String = CmbCurrency.Text.ToString()
        Dim iXCount As Int64 = 0
        Dim iCount As Int64 = 0
        Dim xDaysofInMonth As Integer
        Dim iAmount As Double
        Dim iGst As Double
        Dim iToDate As Date
        Dim iFromDate As Date
        Dim objRTableMain, objRTable1 As RenderTable
        Dim iCode2DateRange(,) As Date
        Dim iCode2CurrTotal(,) As Double
        Dim iTotalGrd() As Double
        Dim objFont As Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
        Dim sWith As Boolean
        Dim sFilter As String
        Dim ix As Date

        Cursor.Current = Cursors.WaitCursor

        iToDate = CDate(C1DToDate.Value)
        iFromDate = CDate(C1DFromDate.Value)

        ' DateDiff by month counts the month boundaries crossed, and adding 1 gives the number of
        ' periods. For example, Jan 15 to Mar 3 gives 2 + 1 = 3 periods: Jan 15–31, Feb 1–end of
        ' Feb, and Mar 1–3.
        iXCount = DateDiff(DateInterval.Month, CDate(iFromDate), CDate(iToDate), Microsoft.VisualBasic.FirstDayOfWeek.Sunday, Microsoft.VisualBasic.FirstWeekOfYear.Jan1)
        iXCount = iXCount + 1


        ' The arrays are used from index 1. In iCode2DateRange, column 1 is the period start and
        ' column 2 the period end. In iCode2CurrTotal, column 1 is GST and column 2 the amount.
        ' iTotalGrd uses the same 1 and 2 split.
        ReDim iCode2DateRange(iXCount, 2), iCode2CurrTotal(iXCount, 2), iTotalGrd(2)

        For iCount = 1 To iXCount

            ' Every period starts out as today and is then overwritten by the calculation below.
            iCode2DateRange(iCount, 1) = Now.Date
            iCode2DateRange(iCount, 2) = Now.Date

        Next

        iCode2DateRange(1, 1) = iFromDate.Date
        ' Counts the days left in the first month so that the period ends on the month's last day.
        ' From Jan 15 this gives 31 − 15 = 16, so the period ends on Jan 31.
        xDaysofInMonth = DateTime.DaysInMonth(iCode2DateRange(1, 1).Year, iCode2DateRange(1, 1).Month) - iCode2DateRange(1, 1).Day
        iCode2DateRange(1, 2) = DateAdd(DateInterval.Day, xDaysofInMonth, iCode2DateRange(1, 1))

        ' If the first month end is already past the To date, the whole range lies inside one
        ' month and is simply clipped. Otherwise each later period starts the day after the
        ' previous end and runs to its own month end. The period that passes the To date is
        ' clipped to it.
        If iCode2DateRange(1, 2).Date > iToDate Then

            iCode2DateRange(1, 2) = iToDate

        Else

            For iCount = 2 To iXCount

                iCode2DateRange(iCount, 1) = DateAdd(DateInterval.Day, 1, iCode2DateRange(iCount - 1, 2))

                xDaysofInMonth = DateTime.DaysInMonth(iCode2DateRange(iCount, 1).Year, iCode2DateRange(iCount, 1).Month) - iCode2DateRange(iCount, 1).Day
                iCode2DateRange(iCount, 2) = DateAdd(DateInterval.Day, xDaysofInMonth, iCode2DateRange(iCount, 1))

                If iCode2DateRange(iCount, 2).Date > iToDate Then
                    iCode2DateRange(iCount, 2) = iToDate
                    Exit For
                End If

            Next

        End If

        ' objRTableMain becomes the page header, so it repeats on every page. objRTable1 holds the
        ' report body.
        objRTableMain = New RenderTable(Pdoc)
        objRTable1 = New RenderTable(Pdoc)

        iLineCount = 0

        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        ' Moves to the first system-values record, which supplies the company name for the title
        ' row.
        TSysValueTable.First()

        Pdoc.PageLayout.PageHeader = objRTableMain

        objRTableMain.Cols(0).SizingMode = TableSizingModeEnum.Proportional
        objRTableMain.Cols(1).SizingMode = TableSizingModeEnum.Proportional
        objRTableMain.Cols(2).SizingMode = TableSizingModeEnum.Proportional

        objRTableMain.Style.Spacing.Bottom = "2mm"
        objRTableMain.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        objRTableMain.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        objRTableMain.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right

        ' Row Zero

        objRTableMain.Cells(0, 0).SpanCols = 3
        objRTableMain.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        objRTableMain.Cells(0, 0).Text = GetStrData(TSysValueTable, "Company").ToString.Trim
        objRTableMain.Cells(0, 0).Style.FontSize = 12
        objRTableMain.Cells(0, 0).Style.FontBold = True
        objRTableMain.Cells(0, 0).Style.FontUnderline = True

        ' Row One PAGE HEADER

        objRTableMain.Cells(1, 0).Text = "Date: " & Microsoft.VisualBasic.Format(Now.Date, "MMM dd, yyyy")
        objRTableMain.Cells(1, 0).Style.FontBold = True

        objRTableMain.Cells(1, 1).Text = "CUSTOMER SALES SUMMARRY LIST"
        objRTableMain.Cells(1, 1).Style.FontBold = True
        objRTableMain.Cells(1, 1).Style.FontSize = 12

        ' [PageNo] and [PageCount] are C1 preview tags that are filled in when the document is
        ' generated.
        objRTableMain.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        objRTableMain.Cells(1, 2).Style.FontBold = True

        objRTableMain.Rows(1).Style.FontSize = 10

        ' Row Two PAGE HEADER
        objRTableMain.Cells(2, 0).SpanCols = 3
        objRTableMain.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        objRTableMain.Cells(2, 0).Text = "From Invoice Date: " & Microsoft.VisualBasic.Format(C1DFromDate.Value, "MMM dd, yyyy") & _
                                                             "  To: " & Microsoft.VisualBasic.Format(C1DToDate.Value, "MMM dd, yyyy") & _
                                                             "   CURRENCY: " & sCurrency.ToString & _
                                                             IIf(ChkBadDebt.Checked = True, "  Include Bad Debt", " ")

        objRTableMain.Cells(2, 0).Style.FontBold = True
        objRTableMain.Rows(2).Style.FontSize = 10

        ' The code is padded the same way as in Validating, so that the CUST_CODE filter below
        ' matches the stored keys.
        iCode = txtCust_Code.Text.ToString.Trim
        If iCode.ToString.Length > 0 Then
            If iCode.ToString.Length < 20 Then
                iCode = FillInSpace(CStr(iCode.ToString), 20)
            End If
        End If

        iLineCount = 0

        ' Marks row 0 as a table header, so the column titles repeat on each page.
        objRTable1.RowGroups(0, 1).PageHeader = True

        objRTable1.Cols(0).Width = 1.8
        objRTable1.Cols(1).Width = 1.8
        objRTable1.Cols(2).Width = 1.6
        objRTable1.Cols(3).Width = 1.6

        objRTable1.Cells(0, 0).Text = "FROM DATE"
        objRTable1.Cells(0, 1).Text = "TO DATE"
        ' The GST column heading comes from iGstText instead of fixed text.
        objRTable1.Cells(0, 2).Text = iGstText.ToString.Trim
        objRTable1.Cells(0, 3).Text = "AMOUNT"

        objRTable1.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 10, FontStyle.Bold)
        objRTable1.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
        objRTable1.Cols(3).Style.TextAlignHorz = AlignHorzEnum.Right
        objRTable1.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        objRTable1.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        objRTable1.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

        ' Data rows start at 1, below the title row. iLineCount is always the next free row.
        iLineCount = 1

        sFilter = ""

        iTotalGrd(1) = 0
        iTotalGrd(2) = 0

        lblMsg.Visible = True
        lblMsg.Text = "Processing Customer Sales Summary List..."
        lblMsg.Refresh()

        iToDate = CDate(C1DToDate.Value)

        iAmount = 0.0

        ' Customer-code order keeps each customer's invoices next to each other, and the grouping
        ' loop below depends on that.
        TInvoiceTable.ActiveIndex = "INVOICE_CUSTCODE"

        ' Formats the lower date bound with RetDBDateFormat and the upper bound with
        ' RetDBDateFormatTime. The customer, currency and bad-debt conditions are then added to
        ' the filter.
        sFilter = "(INVDATE >= '" & RetDBDateFormat(iFromDate.Date) & "' AND INVDATE <= '" & RetDBDateFormatTime(iToDate.Date) & "')"

        If iCode.ToString.Length > 0 Then
            sFilter = sFilter.ToString & " AND CUST_CODE = " & PrepareStr(iCode.ToString)
        End If

        sFilter = sFilter.ToString & " AND CURRENCY = " & PrepareStr(sCurrency.ToString)

        ' Invoices marked as bad debt are left out unless the check box is ticked.
        If ChkBadDebt.Checked = False Then
            sFilter = sFilter.ToString & " AND BadDebt = False"
        End If

        TInvoiceTable.SetFilter(sFilter.ToString, True)

        TInvoiceTable.First()
        While TInvoiceTable.EndOfTable = False

            ' Each customer's period totals start again from zero.
            For iCount = 1 To iXCount
                iCode2CurrTotal(iCount, 1) = 0.0
                iCode2CurrTotal(iCount, 2) = 0.0
            Next

            sWith = False

            iCode2 = GetStrData(TInvoiceTable, "Cust_Code")

            ' Reads every consecutive record with the same customer code. When the code changes,
            ' the current record belongs to the next group and is kept for the outer loop.
            While GetStrData(TInvoiceTable, "Cust_Code").ToString = iCode2.ToString And TInvoiceTable.EndOfTable = False
                ' Only posted invoices are counted, but unposted records are still passed over by
                ' Next below.
                If GetBooleanData(TInvoiceTable, "Posted") = True Then
                    iAmount = GetDoubleData(TInvoiceTable, "Total")
                    iGst = GetDoubleData(TInvoiceTable, "GstTot")
                    ix = CDate(TInvoiceTable.Get("InvDate").Value)
                    ' Adds the invoice to the one period whose start and end contain its date.
                    ' sWith records that this customer had at least one counted invoice.
                    For iCount = 1 To iXCount
                        If ix.Date >= iCode2DateRange(iCount, 1).Date And ix.Date <= iCode2DateRange(iCount, 2).Date Then
                            iCode2CurrTotal(iCount, 1) = iCode2CurrTotal(iCount, 1) + iGst
                            iCode2CurrTotal(iCount, 2) = iCode2CurrTotal(iCount, 2) + iAmount
                            sWith = True
                            Exit For
                        End If
                    Next

                End If

                TInvoiceTable.Next()

            End While

            ' Customers whose filtered invoices are all unposted get no block in the report.
            If sWith = True Then

                lblMsg.Text = "Processing Customer: " & iCode2.ToString.Trim
                lblMsg.Refresh()

                objRTable1.Cells(iLineCount, 0).SpanCols = 4

                iCompanyName = ""

                ' When the customer is found, two heading rows are written. The first holds the
                ' company name and code. The second holds the contact, or the company text if
                ' there is no contact, followed by phone and fax. When the customer is not found,
                ' a single empty heading row is written.
                If TCustomerTable.Find("CUST_CODE:" & PrepareStr(iCode2.ToString), "CUSTOMER_CUSTCODE", False, False) Then

                    iCompanyName = GetStrData(TCustomerTable, "Company").ToString.Trim & "   " & iCode2.ToString.Trim

                    objRTable1.Cells(iLineCount, 0).Text = iCompanyName.ToString.Trim

                    objRTable1.Rows(iLineCount).Style.Font = New Font("Times New Roman", 9, FontStyle.Bold)

                    iLineCount = iLineCount + 1

                    objRTable1.Cells(iLineCount, 0).SpanCols = 4

                    If GetStrData(TCustomerTable, "Contact").ToString.Trim.Length > 0 Then
                        iCompanyName = GetStrData(TCustomerTable, "Contact").ToString.Trim
                    End If

                    iCompanyName = iCompanyName.ToString & "   PHONE: " & ReturnPhoneFormat(GetStrData(TCustomerTable, "Phone").ToString) & "   FAX: " & ReturnPhoneFormat(GetStrData(TCustomerTable, "Fax").ToString)

                End If

                objRTable1.Cells(iLineCount, 0).Text = iCompanyName.ToString.Trim

                objRTable1.Rows(iLineCount).Style.Font = New Font("Times New Roman", 9, FontStyle.Bold)

                iLineCount = iLineCount + 1

                iGst = 0
                iAmount = 0

                ' Writes one row for every period, including periods with zero totals, and sums
                ' them into the customer's totals.
                For iCount = 1 To iXCount

                    objRTable1.Cells(iLineCount, 0).Text = Microsoft.VisualBasic.Format(iCode2DateRange(iCount, 1), "MMMM dd, yyyy")
                    objRTable1.Cells(iLineCount, 1).Text = Microsoft.VisualBasic.Format(iCode2DateRange(iCount, 2), "MMMM dd, yyyy")
                    objRTable1.Cells(iLineCount, 2).Text = Microsoft.VisualBasic.Format(iCode2CurrTotal(iCount, 1), "$###,###,##0.00")
                    objRTable1.Cells(iLineCount, 3).Text = Microsoft.VisualBasic.Format(iCode2CurrTotal(iCount, 2), "$###,###,##0.00")

                    objRTable1.Rows(iLineCount).Style.Font = objFont

                    iGst = iGst + iCode2CurrTotal(iCount, 1)
                    iAmount = iAmount + iCode2CurrTotal(iCount, 2)

                    iLineCount = iLineCount + 1

                Next

                ' An empty spanning row separates the period rows from the customer totals row.
                objRTable1.Cells(iLineCount, 0).SpanCols = 4

                iLineCount = iLineCount + 1
                objRTable1.Cells(iLineCount, 0).SpanCols = 2
                objRTable1.Cells(iLineCount, 0).Text = iCode2.ToString.Trim & "  TOTALS:"
                objRTable1.Cells(iLineCount, 2).Text = Microsoft.VisualBasic.Format(iGst, "$###,###,##0.00")
                objRTable1.Cells(iLineCount, 3).Text = Microsoft.VisualBasic.Format(iAmount, "$###,###,##0.00")

                iLineCount = iLineCount + 1

                iTotalGrd(1) = iTotalGrd(1) + iGst
                iTotalGrd(2) = iTotalGrd(2) + iAmount

                ' After the totals row, a grey-shaded row marks the end of the customer block.
                objRTable1.Rows(iLineCount).Style.BackColor = Color.FromArgb(225, 225, 225)

                iLineCount = iLineCount + 1

            End If

            ' When one customer code was entered, the loop stops after the first group; the filter
            ' already limits the records to that code.
            If iCode.ToString.Trim.Length > 0 Then
                Exit While
            End If

        End While

        ' An empty spanning row comes before the grand totals. The grand totals are the sums of
        ' every printed customer total.
        objRTable1.Cells(iLineCount, 0).SpanCols = 4

        iLineCount = iLineCount + 1
        objRTable1.Cells(iLineCount, 0).SpanCols = 2
        objRTable1.Cells(iLineCount, 0).Text = " GRAND TOTALS:"
        objRTable1.Cells(iLineCount, 2).Text = Microsoft.VisualBasic.Format(iTotalGrd(1), "$###,###,##0.00")
        objRTable1.Cells(iLineCount, 3).Text = Microsoft.VisualBasic.Format(iTotalGrd(2), "$###,###,##0.00")

        objRTable1.Rows(iLineCount).Style.Font = New Font("Times New Roman", 9, FontStyle.Bold)

        iLineCount = iLineCount + 1

        ' Styling for the whole table is set after all cells are filled, and it applies to every
        ' row.
        objRTable1.CellStyle.FontSize = 9

        objRTable1.CellStyle.Padding.All = "1mm"

        objRTable1.Style.Borders.All = New LineDef("1pt", Color.Black)

        objRTable1.Style.GridLines.All = New LineDef("1pt", Color.Black)
        objRTable1.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
        objRTable1.Style.GridLines.Vert = New LineDef("1pt", Color.Black)

        ' The table stays in Pdoc.Body until the calling handler clears Pdoc.
        Pdoc.Body.Children.Add(objRTable1)

        lblMsg.Visible = False

        objRTable1 = Nothing
        objRTableMain = Nothing

        ' Removes the invoice filter so that other code sees the whole table again.
        TInvoiceTable.ResetFilter()
        objFont = Nothing

        iLineCount = 0
        iCompanyName = Nothing
        iCode = Nothing
        iCode2 = Nothing
        iXCount = 0
        iCount = 0
        xDaysofInMonth = Nothing
        iAmount = Nothing
        iGst = Nothing
        iToDate = Nothing
        iFromDate = Nothing
        sWith = Nothing
        sFilter = Nothing
        sCurrency = Nothing
        ix = Nothing

        GC.Collect()

        lblMsg.Visible = False
        Cursor.Current = Cursors.Default

    End Sub

#End Region

End Class
