' Builds a receipts summary report from the cash table, filtered by a date range, a currency and
' an optional customer code, and then previews or prints it. The Preview and Print handlers
' validate the dates, lock the inputs and call PrReceipts, which fills the form-level Pdoc with a
' page-header table and a body table. They then generate Pdoc, pass it to PreviewNew and clear it,
' so Pdoc is reused on each run and disposed only when the form closes. The customer box can open
' a LookCust dialog, which returns its choice through the shared iStrData. On leaving the box, the
' code is padded and checked against TCustomerTable.
Imports Microsoft.VisualBasic
Imports C1.Win.C1FlexGrid
Imports C1.C1Preview
Imports System.IO
Public Class PrRecSumm

    ''' <summary>
    ''' Opened by both F5 and double-click. iStrData is reset to a space first so a value left by an
    ''' earlier lookup is not copied back, and the box changes only when the dialog returns OK.
    ''' </summary>
    Private Sub LookCustomer()
        iStrData = " "
        Dim LookSch As LookCust
        LookSch = New LookCust(txtCust_Code.Text.ToString)
        If LookSch.ShowDialog = DialogResult.OK Then
            txtCust_Code.Text = iStrData.ToString
        End If
        LookSch.Dispose()
    End Sub

    ''' <summary>
    ''' Pdoc lives for the whole form and is only cleared between reports, so it is disposed here
    ''' when the form closes.
    ''' </summary>
    Private Sub PrRecSumm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Turns Enter into Tab so the user can step through the fields with Enter; Handled stops the
    ''' key's default processing.
    ''' </summary>
    Private Sub PrRecSumm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub PrRecSumm_Load(sender As Object, e As EventArgs) Handles Me.Load
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Receipts Summary")
        ToolTip.SetToolTip(btnPrint, "Print Receipts Summary to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Receipts Summary on Screen")
        ToolTip.SetToolTip(C1DFromDate, "Enter From Receipt Date to Print Receipts Summary List FROM")
        ToolTip.SetToolTip(C1DToDate, "Enter To Receipt Date to Print Receipts Summary TO")
        ToolTip.SetToolTip(CmbCurrency, "Select Currency for Print Receipts Summary List - receipts matching currency will be selected for report.")
        ToolTip.SetToolTip(txtCust_Code, "Enter Customer Code or Leave Blank for ALL - Press F5 or Double Click to Search / Browse Customer File")
        ' The default range runs from 30 days before today through today, with no time part.
        C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        C1DToDate.Value = Now.Date
        txtCust_Code.Clear()
        txtCust_Code.CharacterCasing = CharacterCasing.Upper
        ' If the default currency is not in the list, FindStringExact returns -1 and no item is
        ' selected.
        CmbCurrency.SelectedIndex = CmbCurrency.FindStringExact(GetDefaultCurrency)
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks run in order: To date, From date, then the range. Comparing .Date ignores any time,
    ''' so equal From and To dates are accepted as a one-day range.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Dim dFromDate, dToDate As Date

        If Me.C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Receipt Date!", MsgBoxStyle.OkOnly, "TO Receipt Date Validation")
            Exit Sub
        End If

        If Me.C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Receipt Date!", MsgBoxStyle.OkOnly, "From Receipt Date Validation")
            Exit Sub
        End If

        dFromDate = C1DFromDate.Value
        dToDate = C1DToDate.Value

        If dFromDate.Date > dToDate.Date Then
            MsgBox("Error in Payment Date Range!", MsgBoxStyle.OkOnly, "Payment Date Range Validation")
            Exit Sub
        End If

        ' The inputs stay disabled while the report is built so they cannot change mid-run. The
        ' preview is modal, so Pdoc.Clear runs only after the user closes it.
        Cursor.Current = Cursors.WaitCursor
        btnPrint.Enabled = False
        btnPreview.Enabled = False
        btnExit.Enabled = False
        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False
        txtCust_Code.Enabled = False
        CmbCurrency.Enabled = False
        PrReceipts()
        Pdoc.Generate()
        Dim PreviewNewForm As New PreviewNew(Pdoc, "Print Receipts Summary List", False)
        PreviewNewForm.ShowDialog(Me)
        PreviewNewForm.Dispose()
        Pdoc.Clear()
        GC.Collect()

        Cursor.Current = Cursors.Default
        btnPrint.Enabled = True
        btnPreview.Enabled = True
        btnExit.Enabled = True
        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True
        txtCust_Code.Enabled = True
        CmbCurrency.Enabled = True
        dFromDate = Nothing
        dToDate = Nothing
    End Sub

    ''' <summary>
    ''' Validation and locking match the Preview handler. Here the third PreviewNew argument is
    ''' True, and the form is opened with Show instead of ShowDialog.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim dFromDate, dToDate As Date

        If Me.C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Receipt Date!", MsgBoxStyle.OkOnly, "TO Receipt Date Validation")
            Exit Sub
        End If

        If Me.C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Receipt Date!", MsgBoxStyle.OkOnly, "From Receipt Date Validation")
            Exit Sub
        End If

        dFromDate = C1DFromDate.Value
        dToDate = C1DToDate.Value

        If dFromDate.Date > dToDate.Date Then
            MsgBox("Error in Payment Date Range!", MsgBoxStyle.OkOnly, "Payment Date Range Validation")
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
        PrReceipts()
        Pdoc.Generate()
        Dim PreviewNewForm As New PreviewNew(Pdoc, "Print Receipts Summary List", True)
        PreviewNewForm.Show(Me)
        PreviewNewForm.Dispose()
        Pdoc.Clear()
        GC.Collect()
        ' Gives focus back to this form once the print form has been shown.
        Me.Focus()

        Cursor.Current = Cursors.Default
        btnPrint.Enabled = True
        btnPreview.Enabled = True
        btnExit.Enabled = True
        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True
        txtCust_Code.Enabled = True
        CmbCurrency.Enabled = True
        dFromDate = Nothing
        dToDate = Nothing
    End Sub

    Private Sub txtCust_Code_DoubleClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles txtCust_Code.DoubleClick
        LookCustomer()
    End Sub

    Private Sub txtCust_Code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCust_Code.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookCustomer()
        End If
    End Sub

    ''' <summary>
    ''' The text is uppercased, trimmed and padded to 20 characters with FillInSpace to match the
    ''' fixed-width CUSTOMER_CUSTCODE key; codes of 20 or more characters are used as typed. A blank
    ''' box skips the lookup and means all customers. The label is reset first so a stale name never
    ''' stays. On a miss, the box is cleared and Cancel keeps focus here; on a hit, the found
    ''' record's Company is shown.
    ''' </summary>
    Private Sub txtCust_Code_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCust_Code.Validating
        Dim iStr As String
        iStr = txtCust_Code.Text.ToString.ToUpper.Trim
        lblCustName.ResetText()
        If iStr.ToString.Length > 0 Then
            If iStr.ToString.Length < 20 Then
                iStr = FillInSpace(iStr.ToString, 20)
            End If
            If TCustomerTable.Find("CUST_CODE:" & PrepareStr(iStr.ToString), "CUSTOMER_CUSTCODE", False, False) = False Then
                MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                txtCust_Code.Clear()
                e.Cancel = True
            Else
                lblCustName.Text = GetStrData(TCustomerTable, "Company").ToString.Trim
            End If
        End If
        iStr = Nothing
    End Sub

    ''' <summary>
    ''' Builds the report into Pdoc. oTable becomes the page header, and oReport gets one row per
    ''' receipt, a total row and a shaded separator per customer, then a grand total. The caller
    ''' must run Generate afterwards and Clear when done.
    ''' </summary>
    Private Sub PrReceipts()
        Dim FRow As Integer = 0
        Dim iStrCustCode, iStrCustName, iStrCheqNo As String
        Dim iDoubleCustTotal, iDoubleGrandTotal, iDoubleAmount As Double
        Dim iStrCurrencyType As String = CmbCurrency.Text.ToString
        Dim iDateFrom, iDateTo As Date
        Dim iStrHdr3 As String
        Dim iStrFilter As String = ""

        Cursor.Current = Cursors.WaitCursor
        ' Padded to 20 characters the same way as in Validating, so the CUSTCODE filter compares
        ' against the stored fixed-width value.
        iStrCustCode = txtCust_Code.Text.ToString.Trim
        If iStrCustCode.ToString.Length > 0 Then
            If iStrCustCode.ToString.Length < 20 Then
                iStrCustCode = FillInSpace(iStrCustCode.ToString, 20)
            End If
        End If
        Dim oTable As New RenderTable(Pdoc)
        Dim oReport As New RenderTable(Pdoc)
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        ' Moves to the first system-value record, whose Company field becomes the report title.
        TSysValueTable.First()
        Pdoc.PageLayout.PageHeader = oTable
        oTable.Cols(0).SizingMode = TableSizingModeEnum.Star
        oTable.Cols(1).SizingMode = TableSizingModeEnum.Star
        oTable.Cols(2).SizingMode = TableSizingModeEnum.Star
        oTable.Style.Spacing.Bottom = "2mm"
        oTable.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        oTable.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        oTable.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
        ' Row 0 spans all three columns for the company name. Row 1 holds the date on the left,
        ' the title in the centre and the C1 [PageNo]/[PageCount] tags on the right, which the
        ' renderer fills on each page.
        oTable.Cells(0, 0).SpanCols = 3
        oTable.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        oTable.Cells(0, 0).Text = GetStrData(TSysValueTable, "Company").ToString.Trim
        oTable.Cells(0, 0).Style.FontSize = 12
        oTable.Cells(0, 0).Style.FontBold = True
        oTable.Cells(0, 0).Style.FontUnderline = True
        oTable.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        oTable.Cells(1, 0).Style.FontBold = True
        oTable.Cells(1, 1).Text = "RECEIPTS SUMMARY LIST"
        oTable.Cells(1, 1).Style.FontBold = True
        oTable.Cells(1, 1).Style.FontSize = 10
        oTable.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        oTable.Cells(1, 2).Style.FontBold = True
        oTable.Rows(1).Style.FontSize = 10

        iStrHdr3 = "From Payment Date: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & "  To: " & Format(C1DToDate.Value, "MMM dd, yyyy") & "  CURRENCY: " & iStrCurrencyType.ToString

        oTable.Cells(2, 0).SpanCols = 3
        oTable.Cells(2, 0).Text = iStrHdr3.ToString.Trim
        oTable.Cells(2, 0).Style.FontBold = True
        oTable.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        oTable.Rows(2).Style.FontSize = 10

        FRow = 0
        ' Marks row 0 as a header row group so the column titles repeat at the top of every page.
        oReport.RowGroups(0, 1).PageHeader = True
        oReport.Cols(0).Width = 3.4
        oReport.Cols(1).Width = 0.9
        oReport.Cols(2).Width = 1.4
        oReport.Cols(3).Width = 1.3
        oReport.Cols(4).Width = 1.1
        oReport.Cols(4).Style.TextAlignHorz = AlignHorzEnum.Right

        oReport.Cells(0, 0).Text = "CUSTOMER"
        oReport.Cells(0, 1).Text = "DATE"
        oReport.Cells(0, 2).Text = "PAY TYPE"
        oReport.Cells(0, 3).Text = "CHEQUE #"
        oReport.Cells(0, 4).Text = "AMOUNT"
        oReport.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 10, FontStyle.Bold)
        oReport.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        oReport.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        oReport.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)
        FRow = 1


        'Process cash receipts and print each customer's payments with a total per customer
        '***************************************************************

        lblMsg.Visible = True
        lblMsg.Text = "Processing Receipts List..."
        lblMsg.Refresh()

        iDoubleGrandTotal = 0
        iDateFrom = C1DFromDate.Value
        iDateTo = C1DToDate.Value
        iDoubleCustTotal = 0

        TCashTable.ActiveIndex = "CASH_CUSTPAY"
        ' Receipts are selected by TransDate between From and To. The From date goes through
        ' RetDBDateFormat and the To date through RetDBDateFormatTime. The customer clause is
        ' added only when a code was entered, while currency is always filtered.
        iStrFilter = "(" & "TRANSDATE >= '" & RetDBDateFormat(iDateFrom.Date) & "'" & " AND " & "TRANSDATE <= '" & RetDBDateFormatTime(iDateTo.Date) & "')"
        If iStrCustCode.ToString.Trim.Length > 0 Then
            iStrFilter = iStrFilter & " AND " & "CUSTCODE = " & PrepareStr(iStrCustCode.ToString)
        End If
        iStrFilter = iStrFilter & " AND " & "CURRENCY = " & PrepareStr(iStrCurrencyType.ToString)
        TCashTable.SetFilter(iStrFilter.ToString, True)
        TCashTable.First()
        ' Each outer pass makes one customer group. The inner loop runs until CustCode changes, so
        ' a group holds only consecutive rows in CASH_CUSTPAY order; rows of one customer that are
        ' not adjacent would form separate groups.
        While Not TCashTable.EndOfTable
            iDoubleCustTotal = 0
            ' Despite its name, iStrCustName holds the customer code. The detail lines show the
            ' name through GetCustomerName, while the total line shows this code.
            iStrCustName = GetStrData(TCashTable, "CustCode").ToString
            While Not TCashTable.EndOfTable And GetStrData(TCashTable, "CustCode").ToString = iStrCustName.ToString
                iDoubleAmount = GetDoubleData(TCashTable, "Amount")
                iDoubleCustTotal = iDoubleCustTotal + iDoubleAmount
                ' The running total is rounded to two places after each addition so binary
                ' fractions do not build up; for example, 10.10 + 20.20 is kept as 30.3.
                iDoubleCustTotal = System.Math.Round(iDoubleCustTotal, 2)
                oReport.Cells(FRow, 0).Text = GetCustomerName(GetStrData(TCashTable, "CustCode")).ToString.Trim
                ' A receipt with a null TransDate gets a blank date cell.
                If TCashTable.Get("TransDate").IsNull Then
                    oReport.Cells(FRow, 1).Text = " "
                Else
                    oReport.Cells(FRow, 1).Text = Format(TCashTable.Get("TransDate").Value, "MMM dd, yyyy")
                End If
                oReport.Cells(FRow, 2).Text = GetStrData(TCashTable, "PayType").ToString.Trim
                oReport.Cells(FRow, 3).Text = GetStrData(TCashTable, "CheqNo").ToString.Trim
                ' Amounts are formatted with grouping and two decimals, so 1234.5 prints as
                ' $1,234.50.
                oReport.Cells(FRow, 4).Text = Format(iDoubleAmount, "$###,###,##0.00")
                oReport.Rows(FRow).Style.Font = New Font("TIMES NEW ROMAN", 10, FontStyle.Regular)
                FRow = FRow + 1
                TCashTable.Next()
            End While
            ' The grand total is the sum of the already-rounded customer totals.
            iDoubleGrandTotal = iDoubleGrandTotal + iDoubleCustTotal
            oReport.Cells(FRow, 0).Text = iStrCustName.ToString.Trim & "   TOTAL:"
            oReport.Cells(FRow, 4).Text = Format(iDoubleCustTotal, "$###,###,##0.00")
            oReport.Rows(FRow).Style.Font = New Font("TIMES NEW ROMAN", 10, FontStyle.Bold)
            'Print Custumer Total
            '***************************************************************
            FRow = FRow + 1
            ' A blank row spanning all five columns, shaded like the header, separates one
            ' customer from the next.
            oReport.Cells(FRow, 0).SpanCols = 5
            oReport.Rows(FRow).Style.BackColor = Color.FromArgb(225, 225, 225)
            FRow = FRow + 1
            lblMsg.Text = "Processing Customer: " & iStrCustName.ToString.Trim
            lblMsg.Refresh()
        End While

        ' A blank row comes before the grand total. If no receipts match, the loop never runs, and
        ' the body holds only the header, this blank row and TOTAL $0.00.
        oReport.Cells(FRow, 0).Text = " "
        FRow = FRow + 1
        oReport.Cells(FRow, 0).Text = "TOTAL"
        oReport.Cells(FRow, 4).Text = Format(iDoubleGrandTotal, "$###,###,##0.00")
        oReport.Rows(FRow).Style.Font = New Font("TIMES NEW ROMAN", 10, FontStyle.Bold)
        FRow = FRow + 1

        ' Cell styles and grid lines are applied after all rows exist, and the finished table is
        ' then added to the document body.
        oReport.CellStyle.FontSize = 10
        oReport.CellStyle.Padding.All = "1mm"
        oReport.Style.Borders.All = New LineDef("1pt", Color.Black)
        oReport.Style.GridLines.All = New LineDef("1pt", Color.Black)
        oReport.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
        oReport.Style.GridLines.Vert = New LineDef("1pt", Color.Black)
        Pdoc.Body.Children.Add(oReport)
        oReport = Nothing
        oTable = Nothing
        lblMsg.Visible = False
        ' The filter is removed so later use of TCashTable sees all rows again.
        TCashTable.ResetFilter()
        iDateFrom = Nothing
        iDateTo = Nothing
        iStrFilter = Nothing
        iDoubleAmount = Nothing
        FRow = Nothing
        iStrCustCode = Nothing
        iStrCustName = Nothing
        iStrCurrencyType = Nothing
        iStrHdr3 = Nothing
        iDoubleCustTotal = Nothing
        iDoubleGrandTotal = Nothing
        Cursor.Current = Cursors.Default
    End Sub

End Class
