Imports C1.C1Preview

''' <summary>
''' Sales and tax summary for an invoice (transaction) date range and currency, shown on screen
''' and printed: invoices posted (amount, fuel surcharge, other charges, reservation fee, tax,
''' total), debit and credit notes, and payments received, from TRANS as PrTaxSub totals them.
''' </summary>
Public Class DispSales
    ''' <summary>
    ''' Slots: 1 amount, 2 fuel surcharge, 3 other charges, 4 reservation fee, 5 tax, 6 total,
    ''' 7 debit notes, 8 credit notes, 9 payments received; slot 0 is the number of invoices.
    ''' </summary>
    Private dTot(9) As Double

    ''' <summary>
    ''' Pdoc is reused for every preview and print, and is cleared after each one, so it is only
    ''' disposed here.
    ''' </summary>
    Private Sub DispSales_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    Private Sub DispSales_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub DispSales_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnExit, "Close and Exit Display Sales and Tax Summary")
        ToolTip.SetToolTip(btnDisplay, "Display Sales and Tax Summary on Screen")
        ToolTip.SetToolTip(btnPrint, "Print Sales and Tax Summary to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Sales and Tax Summary on Screen")
        ToolTip.SetToolTip(C1DFromDate, "Enter From Date")
        ToolTip.SetToolTip(C1DToDate, "Enter To Date")
        ToolTip.SetToolTip(CmbCurrency, "Select Currency")
        ' The range defaults to the current month up to today.
        C1DFromDate.Value = DateSerial(Now.Year, Now.Month, 1)
        C1DToDate.Value = Now.Date
        ' FindStringExact returns -1 if the default currency is not in the list, which leaves
        ' nothing selected and an empty currency text for the filter.
        CmbCurrency.SelectedIndex = CmbCurrency.FindStringExact(GetDefaultCurrency)
        ' The tax label caption is replaced only when iGstText is set. Otherwise the designer text
        ' stays.
        If iGstText.ToString.Trim.Length > 0 Then lblCGst.Text = iGstText.ToString.Trim & ":"
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Returns False after a message when either date is empty or From is later than To. Equal
    ''' dates are accepted as a one-day range.
    ''' </summary>
    Private Function DatesOk() As Boolean
        DatesOk = False
        If C1DFromDate.ValueIsDbNull Or C1DToDate.ValueIsDbNull Then
            MsgBox("Error in From / To Date!", MsgBoxStyle.OkOnly, "Date Range Validation")
            Exit Function
        End If
        ' Comparing .Date parts means the time of day stored in either control cannot make a valid
        ' range look reversed.
        If CDate(C1DFromDate.Value).Date > CDate(C1DToDate.Value).Date Then
            MsgBox("Error in Date Range!", MsgBoxStyle.OkOnly, "Date Range Validation")
            Exit Function
        End If
        DatesOk = True
    End Function

    ''' <summary>
    ''' Adds up the transactions of the range and shows the figures on screen.
    ''' </summary>
    Private Sub LoadTotals()
        Dim X As Integer
        Dim cTrType As String
        Dim dDateFrom As Date = CDate(C1DFromDate.Value)
        Dim dDateTo As Date = CDate(C1DToDate.Value)
        ' Every slot is zeroed on each run, so pressing Display twice does not add the totals
        ' twice.
        For X = 0 To 9
            dTot(X) = 0
        Next
        lblMsg.Visible = True
        lblMsg.Text = "Processing Sales Summary..."
        lblMsg.Refresh()
        SysVar.TTransTable.ActiveIndex = "TRANS_TDATECUST"
        ' The range is applied as a filter on the shared TTransTable. The lower bound uses
        ' RetDBDateFormat and the upper bound uses RetDBDateFormatTime, and the currency text goes
        ' through PrepareStr.
        SysVar.TTransTable.SetFilter("TRANSDATE >= '" & SysFunc.RetDBDateFormat(dDateFrom.Date) & "' AND TRANSDATE <= '" & SysFunc.RetDBDateFormatTime(dDateTo.Date) & "' AND CURRENCY = " & SysFunc.PrepareStr(CmbCurrency.Text.ToString), True)
        SysVar.TTransTable.First()
        While SysVar.TTransTable.EndOfTable = False
            ' Transaction types other than I, X, Y and P fall through the Select and are not
            ' counted anywhere.
            cTrType = DBFOpen.GetStrData(SysVar.TTransTable, "TransType").ToString.Trim
            Select Case cTrType
                Case "I"
                    dTot(0) += 1
                    dTot(1) += DBFOpen.GetDoubleData(SysVar.TTransTable, "Amount")
                    dTot(2) += DBFOpen.GetDoubleData(SysVar.TTransTable, "FSAmt")
                    dTot(3) += DBFOpen.GetDoubleData(SysVar.TTransTable, "OtherCharges")
                    dTot(4) += DBFOpen.GetDoubleData(SysVar.TTransTable, "ApptCharge")
                    dTot(5) += DBFOpen.GetDoubleData(SysVar.TTransTable, "GstAmount")
                    dTot(6) += DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                Case "X"
                    ' Debit notes (X) and credit notes (Y) add only their Total, not the breakdown
                    ' fields.
                    dTot(7) += DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                Case "Y"
                    dTot(8) += DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                Case "P"
                    ' Receipts are stored as negative totals; they are shown as received.
                    dTot(9) -= DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
            End Select
            ' Without Next the loop would never reach EndOfTable.
            SysVar.TTransTable.Next()
        End While
        ' The filter is removed after the loop so later users of the shared table are not limited
        ' to this range and currency.
        SysVar.TTransTable.ResetFilter()
        ' Amount slots are rounded to cents after summing, so float error from many additions does
        ' not reach the labels. Slot 0 is a whole count and is left as is.
        For X = 1 To 9
            dTot(X) = Math.Round(dTot(X), 2)
        Next
        ' The labels are the source for printing as well, e.g. 1234.5 formats as "$1,234.50".
        lblInvQty.Text = Format(dTot(0), "###,##0")
        lblAmount.Text = Format(dTot(1), "$###,###,##0.00")
        lblFsAmt.Text = Format(dTot(2), "$###,###,##0.00")
        lblOthChg.Text = Format(dTot(3), "$###,###,##0.00")
        lblAppt.Text = Format(dTot(4), "$###,###,##0.00")
        lblGst.Text = Format(dTot(5), "$###,###,##0.00")
        lblTotal.Text = Format(dTot(6), "$###,###,##0.00")
        lblDebit.Text = Format(dTot(7), "$###,###,##0.00")
        lblCredit.Text = Format(dTot(8), "$###,###,##0.00")
        lblPaid.Text = Format(dTot(9), "$###,###,##0.00")
        lblMsg.Visible = False
        cTrType = Nothing
    End Sub

    ''' <summary>
    ''' Builds the report into Pdoc from the label texts. It must run after LoadTotals and before
    ''' Pdoc.Generate.
    ''' </summary>
    Private Sub PrSalesSumm()
        Dim RenderTabH As New RenderTable(Pdoc)
        Dim RenderTab As New RenderTable(Pdoc)
        ' aLbl and aVal are paired by index, so both must keep the same order and ten entries.
        Dim aLbl() As Label = {lblCInvQty, lblCAmount, lblCFsAmt, lblCOthChg, lblCAppt, lblCGst, lblCTotal, lblCDebit, lblCCredit, lblCPaid}
        Dim aVal() As Label = {lblInvQty, lblAmount, lblFsAmt, lblOthChg, lblAppt, lblGst, lblTotal, lblDebit, lblCredit, lblPaid}
        Dim X As Integer

        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"
        ' The company name for the header is read from the first record of TSysValueTable.
        SysVar.TSysValueTable.First()

        Pdoc.PageLayout.PageHeader = RenderTabH
        RenderTabH.Cols(0).SizingMode = TableSizingModeEnum.Auto
        RenderTabH.Cols(1).SizingMode = TableSizingModeEnum.Auto
        RenderTabH.Cols(2).SizingMode = TableSizingModeEnum.Auto
        RenderTabH.Style.Spacing.Bottom = "2mm"
        RenderTabH.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        RenderTabH.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        RenderTabH.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
        ' Header row 0 is the company name across all three columns; row 1 holds date, title and
        ' page; row 2 holds the range and currency.
        RenderTabH.Cells(0, 0).SpanCols = 3
        RenderTabH.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        RenderTabH.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        RenderTabH.Cells(0, 0).Style.FontSize = 12
        RenderTabH.Cells(0, 0).Style.FontBold = True
        RenderTabH.Cells(0, 0).Style.FontUnderline = True
        RenderTabH.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        RenderTabH.Cells(1, 1).Text = "SALES AND " & SysVar.iGstText.ToString.Trim & " SUMMARY"
        RenderTabH.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        RenderTabH.Rows(1).Style.FontBold = True
        RenderTabH.Rows(1).Style.FontSize = 10
        RenderTabH.Cells(2, 0).SpanCols = 3
        RenderTabH.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        RenderTabH.Cells(2, 0).Text = "FROM: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & " TO: " & Format(C1DToDate.Value, "MMM dd, yyyy") & "   CURRENCY: " & CmbCurrency.Text.ToString
        RenderTabH.Rows(2).Style.FontBold = True
        RenderTabH.Rows(2).Style.FontSize = 10

        RenderTab.Cols(0).Width = 3.0
        RenderTab.Cols(1).Width = 1.5
        RenderTab.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Right
        ' Marks row 0 as a header row group, so the column headings repeat at the top of each
        ' page.
        RenderTab.RowGroups(0, 1).PageHeader = True
        RenderTab.Cells(0, 0).Text = "DESCRIPTION"
        RenderTab.Cells(0, 1).Text = CmbCurrency.Text.ToString & " AMOUNT"
        RenderTab.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 10, FontStyle.Bold)
        RenderTab.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        RenderTab.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)
        ' The printed figures are the ones on screen.
        For X = 0 To 9
            ' Data starts at row 1 because row 0 holds the column headings.
            RenderTab.Cells(X + 1, 0).Text = aLbl(X).Text.ToString
            RenderTab.Cells(X + 1, 1).Text = aVal(X).Text.ToString
        Next
        RenderTab.CellStyle.FontSize = 9
        RenderTab.CellStyle.Padding.All = "1mm"
        RenderTab.Style.Borders.All = New LineDef("1pt", Color.Black)
        RenderTab.Style.GridLines.All = New LineDef("1pt", Color.Black)
        RenderTab.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
        RenderTab.Style.GridLines.Vert = New LineDef("1pt", Color.Black)
        ' Only the body table is added here. The header table is attached through
        ' PageLayout.PageHeader above.
        Pdoc.Body.Children.Add(RenderTab)
        RenderTab = Nothing
        RenderTabH = Nothing
    End Sub

    ''' <summary>
    ''' Disables every button while totals are built or a report is shown, so a second click cannot
    ''' start another run.
    ''' </summary>
    Private Sub EnableDisable(ByVal lAble As Boolean)
        btnDisplay.Enabled = lAble
        btnPrint.Enabled = lAble
        btnPreview.Enabled = lAble
        btnExit.Enabled = lAble
    End Sub

    Private Sub btnDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisplay.Click
        ' Nothing is read or totalled unless the date range passes DatesOk.
        If Not DatesOk() Then Exit Sub
        Cursor.Current = Cursors.WaitCursor
        EnableDisable(False)
        LoadTotals()
        EnableDisable(True)
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        If Not DatesOk() Then Exit Sub
        Cursor.Current = Cursors.WaitCursor
        EnableDisable(False)
        LoadTotals()
        ' LoadTotals runs first because PrSalesSumm copies the label texts it fills.
        PrSalesSumm()
        Pdoc.Generate()
        ' The preview path passes False as the last PreviewNew argument; the print path passes
        ' True.
        Dim PrevDlg As New PreviewNew(Pdoc, "Print Sales and Tax Summary", False)
        PrevDlg.ShowDialog(Me)
        PrevDlg.Dispose()
        ' Clearing Pdoc means the next preview or print starts from an empty document instead of
        ' appending a second copy of the tables.
        Pdoc.Clear()
        GC.Collect()
        EnableDisable(True)
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If Not DatesOk() Then Exit Sub
        Cursor.Current = Cursors.WaitCursor
        EnableDisable(False)
        LoadTotals()
        PrSalesSumm()
        Pdoc.Generate()
        Dim PrintDlg As New PreviewNew(Pdoc, "Print Sales and Tax Summary", True)
        PrintDlg.Show(Me)
        PrintDlg.Dispose()
        ' As in preview, Pdoc is cleared so the next run rebuilds it from scratch.
        Pdoc.Clear()
        GC.Collect()
        Me.Focus()
        EnableDisable(True)
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
