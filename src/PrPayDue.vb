' Lets the user choose a due-date range and, optionally, one vendor, then builds an outstanding
' payables report in the shared Pdoc document and hands it to PreviewNew. Preview and Print follow
' the same order: they check the dates, disable the buttons, call PrintPayInvList to fill Pdoc,
' call Generate, show PreviewNew (last argument False for Preview, True for Print), and then Clear
' Pdoc. PrintPayInvList reads TPayableTable under a temporary filter, groups consecutive rows by
' vendor, and writes detail rows, vendor-total rows and grand-total rows. The vendor box is
' checked against TVendorTable on Validating, and it can be filled from the LookVend dialog with
' F5 or a double-click.
Imports C1.C1Preview

Public Class PrPayDue

    ''' <summary>
    ''' Clears iStrData before opening the dialog and reads it back only when the result is OK, so a
    ''' cancelled lookup leaves the vendor box unchanged.
    ''' </summary>
    Private Sub LookVendor()
        iStrData = " "
        Dim LookVendDlg As New LookVend(txtVendor.Text.ToString())
        If LookVendDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtVendor.Text = iStrData.ToString()
        End If
        LookVendDlg.Dispose()
    End Sub

    ''' <summary>
    ''' Pdoc is reused by every preview and print run, so it is disposed only here, when the form
    ''' closes.
    ''' </summary>
    Private Sub PrPayDue_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Pressing Enter moves focus to the next control as Tab would; marking the key handled stops
    ''' the Enter key from being processed any further.
    ''' </summary>
    Private Sub PrPayDue_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            System.Windows.Forms.SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub PrPayDue_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Outstanding Payable List by Due Date")
        ToolTip.SetToolTip(btnPrint, "Print Outstanding Payables List by Due Date directly to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Outstanding Payables List by Due Date")
        ToolTip.SetToolTip(C1DFromDate, "Print From Payable Due Date")
        ToolTip.SetToolTip(C1DToDate, "Print To Payable Due Date")
        ToolTip.SetToolTip(txtVendor, "Enter Vendor Code - Press F5 or Double Click to Search / Browse Vendor File")

        ' The default range covers the 30 days up to and including today, with both ends at
        ' midnight.
        C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        C1DToDate.Value = Now.Date
        txtVendor.Clear()
        ' Upper-casing at entry matches the ToUpper applied in txtVendor_Validating.
        txtVendor.CharacterCasing = CharacterCasing.Upper
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        ' The checks run in this order: a missing To date, a missing From date, then From later
        ' than To. Only the date parts are compared, so a range that starts and ends on the same
        ' day is accepted.
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Payables Due Date!", , "TO Payable Due Date Validation")
            Exit Sub
        End If

        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Payable Due Date!", , "From Payable Due Date Validation")
            Exit Sub
        End If

        Dim FrDate As DateTime = CType(C1DFromDate.Value, Date)
        Dim ToDate As DateTime = CType(C1DToDate.Value, Date)
        If FrDate.Date > ToDate.Date Then
            MsgBox("Error in Payable Due Date Range!", , "Payable Due Date Range Validation")
            Exit Sub
        End If

        ' The buttons stay disabled while Pdoc is built and shown, so Preview, Print and Exit
        ' cannot start another run on the same document mid-run.
        Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False

        PrintPayInvList()
        ' Generate must come after PrintPayInvList, because the table has to be in Pdoc.Body
        ' before the document is rendered.
        Pdoc.Generate()

        Dim PreviewDlg As PreviewNew
        PreviewDlg = New PreviewNew(Pdoc, "Print Outstanding Payable List by Due Date", False)
        PreviewDlg.ShowDialog(Me)
        PreviewDlg.Dispose()
        ' PrintPayInvList adds a new table to Pdoc.Body each time, so clearing Pdoc here keeps the
        ' next run from showing this report's rows as well.
        Pdoc.Clear()
        GC.Collect()

        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        FrDate = Nothing : ToDate = Nothing
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Uses the same three date checks as btnPreview_Click.
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Payables Due Date!", , "TO Payable Due Date Validation")
            Exit Sub
        End If

        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Payable Due Date!", , "From Payable Due Date Validation")
            Exit Sub
        End If
        Dim FrDate As DateTime = CType(C1DFromDate.Value, Date)
        Dim ToDate As DateTime = CType(C1DToDate.Value, Date)
        If FrDate.Date > ToDate.Date Then
            MsgBox("Error in Payable Due Date Range!", , "Payable Due Date Range Validation")
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False

        Cursor.Current = Cursors.WaitCursor

        PrintPayInvList()
        Pdoc.Generate()

        ' The only difference from the preview path is True as the last argument, and PreviewNew
        ' is opened with Show instead of ShowDialog.
        Dim PrintPreview As New PreviewNew(Pdoc, "Print Outstanding Payable List by Due Date", True)
        PrintPreview.Show(Me)
        PrintPreview.Dispose()
        Pdoc.Clear()
        GC.Collect()
        Me.Focus()
        Cursor.Current = Cursors.Default
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        FrDate = Nothing : ToDate = Nothing
    End Sub

    Private Sub txtVendor_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVendor.DoubleClick
        LookVendor()
    End Sub

    Private Sub txtVendor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVendor.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookVendor()
        End If
    End Sub

    ''' <summary>
    ''' Empty input clears the name label and lets focus leave. A code that is not found clears the
    ''' box and sets e.Cancel, which keeps focus in the box.
    ''' </summary>
    Private Sub txtVendor_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVendor.Validating
        Dim tStr As String = txtVendor.Text.ToString().ToUpper().Trim()
        lblVendName.ResetText()
        If tStr.ToString().Length > 0 Then
            ' Codes shorter than 20 characters go through FillInSpace(…, 20) before the lookup;
            ' codes of 20 or more characters are searched as entered.
            If tStr.ToString().Length < 20 Then
                tStr = FillInSpace(tStr.ToString(), 20)
            End If
            If TVendorTable.Find("VENDOR:" & PrepareStr(tStr.ToString()), "VENDOR_VENDOR", False, False) Then
                lblVendName.Text = GetStrData(TVendorTable, "Name").ToString().Trim()
            Else
                MsgBox("Vendor Code NOT on File.", MsgBoxStyle.Critical, "Vendor Code Validation")
                txtVendor.Text = ""
                e.Cancel = True
            End If
        End If
        tStr = Nothing
    End Sub

    ''' <summary>
    ''' Fills a page header table and a body table and adds the body to Pdoc.Body. The caller must
    ''' call Generate afterwards and Clear once done. Payable rows come from TPayableTable under a
    ''' filter that this method removes again before returning.
    ''' </summary>
    Private Sub PrintPayInvList()

        Dim RowCnt As Integer
        Dim RowStr, VendCode, VendCode1 As String
        ' Indexes 1 to 5 hold Amount, Gst, Pst, Total and Outstand in that order; index 0 is never
        ' used. VendList holds one vendor group's totals, and vList holds the grand totals.
        Dim vList(5), VendList(5) As Double
        Dim tDateFrom, tDateTo As Date
        Dim Msgt As String
        Dim xRow As Long

        ' The vendor code is padded in the same way as in txtVendor_Validating, so the filter
        ' compares it with the same form used for the lookup.
        VendCode = txtVendor.Text.ToString().Trim()
        If VendCode.ToString().Length > 0 Then
            If VendCode.ToString().Length < 20 Then
                VendCode = FillInSpace(VendCode.ToString(), 20)
            End If
        End If

        RowCnt = 0

        TSysValueTable.First()

        Dim tblHeader As RenderTable = New RenderTable(Pdoc)
        Dim tblBody As RenderTable = New RenderTable(Pdoc)

        Pdoc.PageLayout.PageSettings.Landscape = True
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        TSysValueTable.First()

        ' Because the header table is the page header, the company name, the page numbering and
        ' the date range repeat on every page.
        Pdoc.PageLayout.PageHeader = tblHeader
        tblHeader.Cols(0).SizingMode = TableSizingModeEnum.Stretch
        tblHeader.Cols(1).SizingMode = TableSizingModeEnum.Stretch
        tblHeader.Cols(2).SizingMode = TableSizingModeEnum.Stretch

        tblHeader.Style.Spacing.Bottom = "2mm"
        tblHeader.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Near
        tblHeader.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        tblHeader.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Far

        tblHeader.Cells(0, 0).SpanCols = 3
        tblHeader.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        tblHeader.Cells(0, 0).Text = GetStrData(TSysValueTable, "Company").ToString().Trim()
        tblHeader.Cells(0, 0).Style.FontSize = 12
        tblHeader.Cells(0, 0).Style.FontBold = True
        tblHeader.Cells(0, 0).Style.FontUnderline = True

        tblHeader.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        tblHeader.Cells(1, 0).Style.FontBold = True

        tblHeader.Cells(1, 1).Text = "OUTSTANDING PAYABLES LIST BY DUE DATE"
        tblHeader.Cells(1, 1).Style.FontBold = True
        tblHeader.Cells(1, 1).Style.FontSize = 10

        ' [PageNo] and [PageCount] are tags that C1Preview replaces with the page numbers when it
        ' renders the document.
        tblHeader.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        tblHeader.Cells(1, 2).Style.FontBold = True
        tblHeader.Rows(1).Style.FontSize = 10

        Msgt = "FROM Payables Due Date: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & " TO: " & Format(C1DToDate.Value, "MMM dd, yyyy")
        tblHeader.Cells(2, 0).SpanCols = 3
        tblHeader.Cells(2, 0).Text = Msgt.ToString().Trim()
        tblHeader.Cells(2, 0).Style.FontBold = True
        tblHeader.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        tblHeader.Rows(2).Style.FontSize = 10

        RowCnt = 0

        ' Row 0, the column captions, is marked as a page header group, so it is repeated at the
        ' top of each page the body table spans.
        tblBody.RowGroups(0, 1).PageHeader = True

        tblBody.Cols(0).Width = 0.9
        tblBody.Cols(1).Width = 1.2
        tblBody.Cols(2).Width = 2.8
        tblBody.Cols(3).Width = 1
        tblBody.Cols(4).Width = 0.9
        tblBody.Cols(5).Width = 0.9
        tblBody.Cols(6).Width = 1
        tblBody.Cols(7).Width = 1
        tblBody.Cols(8).Width = 0.9
        tblBody.Cols(3).Style.TextAlignHorz = AlignHorzEnum.Far
        tblBody.Cols(4).Style.TextAlignHorz = AlignHorzEnum.Far
        tblBody.Cols(5).Style.TextAlignHorz = AlignHorzEnum.Far
        tblBody.Cols(6).Style.TextAlignHorz = AlignHorzEnum.Far
        tblBody.Cols(7).Style.TextAlignHorz = AlignHorzEnum.Far

        tblBody.Cells(0, 0).Text = "DUE DATE"
        tblBody.Cells(0, 1).Text = "INVOICE"
        tblBody.Cells(0, 2).Text = "DESCRIPTION"
        tblBody.Cells(0, 3).Text = "AMOUNT"
        ' The tax column captions come from GetTaxText, keyed on the To date the user entered.
        tblBody.Cells(0, 4).Text = GetTaxText("GST", CDate(C1DToDate.Text).Date).ToString().Trim()
        tblBody.Cells(0, 5).Text = GetTaxText("PST", CDate(C1DToDate.Text).Date).ToString().Trim()
        tblBody.Cells(0, 6).Text = "TOTAL"
        tblBody.Cells(0, 7).Text = "BALANCE"
        tblBody.Cells(0, 8).Text = "INV. DATE"

        tblBody.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        tblBody.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        tblBody.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        tblBody.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

        ' Row 0 holds the captions, so the first vendor heading goes into row 1.
        RowCnt = 1

        For xRow = 1 To 5
            vList(xRow) = 0
        Next
        lblMsg.Visible = True
        lblMsg.Text = "Processing Payable Invoice List..."
        lblMsg.Refresh()

        tDateTo = CType(C1DToDate.Value, Date)
        tDateFrom = CType(C1DFromDate.Value, Date)
        TPayableTable.ActiveIndex = "PAYABLE_DUEDATE"
        ' With a vendor entered, the filter adds a VENDOR condition; without one, every vendor's
        ' rows in the range are kept. Both versions keep only rows whose STATUS equals the literal
        ' 'DUE '.
        If VendCode.ToString.Trim.Length > 0 Then
            TPayableTable.SetFilter("DUEDATE >= '" & RetDBDateFormat(tDateFrom.Date) &
                                    "' AND DUEDATE <= '" & RetDBDateFormatTime(tDateTo.Date) & "' AND VENDOR = " & PrepareStr(VendCode.ToString()) & " AND STATUS = 'DUE '", True)
        Else
            TPayableTable.SetFilter("DUEDATE >= '" & RetDBDateFormat(tDateFrom.Date) &
                                    "' AND DUEDATE <= '" & RetDBDateFormatTime(tDateTo.Date) & "' AND STATUS = 'DUE '", True)
        End If

        TPayableTable.First()
        Dim NewVend As Boolean
        ' Each pass of the outer loop handles one run of consecutive rows that share a Vendor
        ' value. A vendor whose rows are not next to each other in the table's current order gets
        ' more than one group, and each group has its own totals.
        While Not TPayableTable.EndOfTable()
            For xRow = 1 To 5
                VendList(xRow) = 0
            Next
            NewVend = False
            VendCode1 = GetStrData(TPayableTable, "Vendor").ToString()
            ' The inner loop stops at the first row with a different Vendor or at the end of the
            ' table. That row is then read again as the start of the next group.
            While GetStrData(TPayableTable, "Vendor").ToString() = VendCode1.ToString() And Not TPayableTable.EndOfTable
                If Not NewVend Then
                    NewVend = True
                    lblMsg.Text = "Processing Vendor: " & VendCode1.ToString().Trim()
                    lblMsg.Refresh()
                    ' The first row of a group becomes a grey heading spanning all 9 columns,
                    ' showing the name and the code. If the vendor is not on file, the heading is
                    ' left empty.
                    tblBody.Rows(RowCnt).Style.BackColor = Color.FromArgb(225, 225, 225)
                    tblBody.Cells(RowCnt, 0).SpanCols = 9
                    RowStr = ""
                    If TVendorTable.Find("VENDOR:" & PrepareStr(VendCode1.ToString()), "VENDOR_VENDOR", False, False) Then
                        RowStr = GetStrData(TVendorTable, "Name").ToString().Trim() & "  " & VendCode1.ToString().Trim()
                    End If
                    tblBody.Cells(RowCnt, 0).Text = RowStr.ToString()
                    tblBody.Rows(RowCnt).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
                    RowCnt = RowCnt + 1
                End If
                ' A null due date or invoice date is shown as a single space, so the cell is still
                ' written.
                If TPayableTable.Get("DueDate").IsNull Then
                    tblBody.Cells(RowCnt, 0).Text = " "
                Else
                    tblBody.Cells(RowCnt, 0).Text = Format(TPayableTable.Get("DueDate").Value, "MMM dd, yyyy")
                End If
                tblBody.Cells(RowCnt, 1).Text = GetStrData(TPayableTable, "InvoiceNum").ToString().Trim()
                tblBody.Cells(RowCnt, 2).Text = GetStrData(TPayableTable, "Descript").ToString().Trim()
                ' Money is formatted with a dollar sign, thousands separators and two decimals;
                ' for example, 1234.5 becomes $1,234.50.
                tblBody.Cells(RowCnt, 3).Text = Format(GetDoubleData(TPayableTable, "Amount"), "$###,###,##0.00")
                tblBody.Cells(RowCnt, 4).Text = Format(GetDoubleData(TPayableTable, "Gst"), "$###,###,##0.00")
                tblBody.Cells(RowCnt, 5).Text = Format(GetDoubleData(TPayableTable, "Pst"), "$###,###,##0.00")
                tblBody.Cells(RowCnt, 6).Text = Format(GetDoubleData(TPayableTable, "Total"), "$###,###,##0.00")
                tblBody.Cells(RowCnt, 7).Text = Format(GetDoubleData(TPayableTable, "Outstand"), "$###,###,##0.00")
                If TPayableTable.Get("InvDate").IsNull Then
                    tblBody.Cells(RowCnt, 8).Text = " "
                Else
                    tblBody.Cells(RowCnt, 8).Text = Format(TPayableTable.Get("InvDate").Value, "MMM dd, yyyy")
                End If

                tblBody.Rows(RowCnt).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)

                ' Each running total is rounded to 2 decimals after every row, so binary drift
                ' cannot build up; for example, 0.1 + 0.2 is stored as 0.3 rather than
                ' 0.30000000000000004.
                VendList(1) = VendList(1) + GetDoubleData(TPayableTable, "Amount")
                VendList(2) = VendList(2) + GetDoubleData(TPayableTable, "Gst")
                VendList(3) = VendList(3) + GetDoubleData(TPayableTable, "Pst")
                VendList(4) = VendList(4) + GetDoubleData(TPayableTable, "Total")
                VendList(5) = VendList(5) + GetDoubleData(TPayableTable, "OutSTand")

                For xRow = 1 To 5
                    VendList(xRow) = Math.Round(VendList(xRow), 2)
                Next

                RowCnt = RowCnt + 1
                TPayableTable.Next()
            End While
            ' For a group that begins at row 1 and has two invoices, the rows are: heading 1,
            ' details 2 and 3, a blank spanning row 4, totals row 5, a grey separator row 6, and
            ' the next group starts at row 7.
            If NewVend Then
                tblBody.Cells(RowCnt, 0).SpanCols = 9
                RowCnt = RowCnt + 1
                tblBody.Cells(RowCnt, 0).SpanCols = 2
                tblBody.Cells(RowCnt, 0).Text = " VENDOR TOTALS:"
                tblBody.Cells(RowCnt, 3).Text = Format(VendList(1), "$###,###,##0.00")
                tblBody.Cells(RowCnt, 4).Text = Format(VendList(2), "$###,###,##0.00")
                tblBody.Cells(RowCnt, 5).Text = Format(VendList(3), "$###,###,##0.00")
                tblBody.Cells(RowCnt, 6).Text = Format(VendList(4), "$###,###,##0.00")
                tblBody.Cells(RowCnt, 7).Text = Format(VendList(5), "$###,###,##0.00")

                tblBody.Rows(RowCnt).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
                RowCnt = RowCnt + 1

                ' The vendor totals are added into the grand totals and rounded again to 2
                ' decimals.
                For xRow = 1 To 5
                    vList(xRow) = vList(xRow) + VendList(xRow)
                    vList(xRow) = Math.Round(vList(xRow), 2)
                Next

                tblBody.Rows(RowCnt).Style.BackColor = Color.FromArgb(225, 225, 225)

                RowCnt = RowCnt + 1
                NewVend = False
            End If
            ' When a single vendor was requested, the filter already limits the rows to that
            ' vendor, so the loop stops after its first group.
            If VendCode.ToString().Trim().Length > 0 Then
                Exit While
            End If
        End While

        ' A blank spanning row comes before the grand totals. If no rows matched the filter, this
        ' row and the grand totals, all $0.00, are the only rows under the captions.
        tblBody.Cells(RowCnt, 0).SpanCols = 9
        RowCnt = RowCnt + 1
        tblBody.Cells(RowCnt, 0).SpanCols = 2
        tblBody.Cells(RowCnt, 0).Text = " GRAND TOTALS:"
        tblBody.Cells(RowCnt, 3).Text = Format(vList(1), "$###,###,##0.00")
        tblBody.Cells(RowCnt, 4).Text = Format(vList(2), "$###,###,##0.00")
        tblBody.Cells(RowCnt, 5).Text = Format(vList(3), "$###,###,##0.00")
        tblBody.Cells(RowCnt, 6).Text = Format(vList(4), "$###,###,##0.00")
        tblBody.Cells(RowCnt, 7).Text = Format(vList(5), "$###,###,##0.00")

        tblBody.Rows(RowCnt).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        RowCnt = RowCnt + 1

        ' The borders and grid lines are applied after all rows exist, so they cover every row and
        ' column the loop created.
        tblBody.CellStyle.FontSize = 9
        tblBody.CellStyle.Padding.All = ("1mm")
        tblBody.Style.Borders.All = New LineDef("1pt", Color.Black)
        tblBody.Style.GridLines.All = New LineDef("1pt", Color.Black)
        tblBody.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
        tblBody.Style.GridLines.Vert = New LineDef("1pt", Color.Black)
        Pdoc.Body.Children.Add(tblBody)

        tblBody = Nothing
        tblHeader = Nothing

        RowCnt = 0
        Msgt = Nothing
        VendCode = Nothing
        VendCode1 = Nothing
        VendList = Nothing
        vList = Nothing
        tDateTo = Nothing : tDateFrom = Nothing
        xRow = 0
        NewVend = False
        lblMsg.Visible = False
        ' Removes the filter set above before returning, so TPayableTable is not left limited to
        ' this report's date range and vendor.
        TPayableTable.ResetFilter()
        GC.Collect()
    End Sub

End Class
