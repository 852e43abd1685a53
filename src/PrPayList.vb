Imports C1.C1Preview
Imports VistaDB
Imports VistaDB.Provider

''' <summary>
''' Payables list by invoice date (all payables of the range, paid or not), one vendor or all,
''' grouped by vendor with vendor and grand totals, as PrPayDue lists them by due date.
''' </summary>
Public Class PrPayList

    ''' <summary>
    ''' Resets iStrData to a single space, then opens the vendor search seeded with the current box
    ''' text. The box takes whatever iStrData holds only when the dialog returns OK, so a cancelled
    ''' search leaves the vendor code as it was.
    ''' </summary>
    Private Sub LookVendor()
        iStrData = " "
        Dim LookVendDlg As New LookVend(txtVendor.Text.ToString())
        If LookVendDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtVendor.Text = iStrData.ToString()
        End If
        LookVendDlg.Dispose()
    End Sub

    Private Sub PrPayList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Pdoc is the form-level report document that every preview and print run rebuilds, so it
        ' is released only when the form closes.
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    Private Sub PrPayList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter is marked handled and replaced by a Tab keystroke, so pressing Enter moves to the
        ' next field instead of acting on the focused control.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            System.Windows.Forms.SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub PrPayList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Payables List by Invoice Date")
        ToolTip.SetToolTip(btnPrint, "Print Payables List by Invoice Date directly to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Payables List by Invoice Date")
        ToolTip.SetToolTip(C1DFromDate, "Print From Payable Invoice Date")
        ToolTip.SetToolTip(C1DToDate, "Print To Payable Invoice Date")
        ToolTip.SetToolTip(txtVendor, "Enter Vendor Code (blank for all) - Press F5 or Double Click to Search / Browse Vendor File")
        ' The range defaults to the last 30 days up to today. For example, if today is the 31st of
        ' a 31-day month, the range starts on the 1st.
        C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        C1DToDate.Value = Now.Date
        txtVendor.Clear()
        ' Typed codes are upper-cased to match the upper-casing done in txtVendor_Validating
        ' before the vendor lookup.
        txtVendor.CharacterCasing = CharacterCasing.Upper
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns True only when both dates are set and From is not after To. Only the date parts are
    ''' compared, so equal dates are accepted as a one-day range.
    ''' </summary>
    Private Function DatesOk() As Boolean
        DatesOk = False
        If C1DFromDate.ValueIsDbNull Or C1DToDate.ValueIsDbNull Then
            MsgBox("Error in From / To Payable Invoice Date!", , "Payable Invoice Date Validation")
            Exit Function
        End If
        If CType(C1DFromDate.Value, Date).Date > CType(C1DToDate.Value, Date).Date Then
            MsgBox("Error in Payable Invoice Date Range!", , "Payable Invoice Date Range Validation")
            Exit Function
        End If
        DatesOk = True
    End Function

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        ' Validation runs before the buttons are disabled, so a bad range returns with every
        ' button still usable.
        If Not DatesOk() Then Exit Sub
        Cursor.Current = Cursors.WaitCursor
        ' The buttons stay disabled while Pdoc is built and shown, so a second run cannot start on
        ' the same document.
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False

        PrintPayInvList()
        ' Generate lays out the pages after PrintPayInvList has added the header and body, which
        ' also fills in the page number tags in the header.
        Pdoc.Generate()

        ' False selects preview mode, which is opened modally here.
        Dim PreviewDlg As New PreviewNew(Pdoc, "Print Payables List by Invoice Date", False)
        PreviewDlg.ShowDialog(Me)
        PreviewDlg.Dispose()
        ' The table is added to Pdoc.Body on every run, so the document is cleared each time.
        Pdoc.Clear()
        GC.Collect()

        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If Not DatesOk() Then Exit Sub
        Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False

        PrintPayInvList()
        Pdoc.Generate()

        ' True selects print mode. PreviewNew starts the print from its Load handler and closes
        ' itself, so the form can be disposed right after Show.
        Dim PrintPreview As New PreviewNew(Pdoc, "Print Payables List by Invoice Date", True)
        PrintPreview.Show(Me)
        PrintPreview.Dispose()
        ' Cleared for the same reason as after preview: each run adds a new body table to Pdoc.
        Pdoc.Clear()
        GC.Collect()
        Me.Focus()
        Cursor.Current = Cursors.Default
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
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

    Private Sub txtVendor_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVendor.Validating
        ' The code is trimmed and upper-cased before the lookup, so stray spaces or lower case do
        ' not cause a miss.
        Dim tStr As String = txtVendor.Text.ToString().ToUpper().Trim()
        ' The name label is cleared first, so a stale name never stays beside a changed or blank
        ' code.
        lblVendName.ResetText()
        ' An empty code is accepted and means all vendors.
        If tStr.ToString().Length > 0 Then
            ' Vendor keys are looked up at 20 characters, so shorter codes are padded with
            ' FillInSpace. Codes of 20 characters or more are passed through unchanged.
            If tStr.ToString().Length < 20 Then tStr = FillInSpace(tStr.ToString(), 20)
            If TVendorTable.Find("VENDOR:" & PrepareStr(tStr.ToString()), "VENDOR_VENDOR", False, False) Then
                lblVendName.Text = GetStrData(TVendorTable, "Name").ToString().Trim()
            Else
                MsgBox("Vendor Code NOT on File.", MsgBoxStyle.Critical, "Vendor Code Validation")
                txtVendor.Text = ""
                ' An unknown code empties the box and cancels validation, which keeps focus in the
                ' vendor box.
                e.Cancel = True
            End If
        End If
        tStr = Nothing
    End Sub

    Private Sub PrintPayInvList()
        Dim RowCnt, xRow As Integer
        Dim VendCode, VendCode1 As String
        ' Both arrays use indexes 1 to 5 in step with aFld. VendList sums the current vendor's
        ' rows, and vList sums the vendor totals into the grand totals.
        Dim vList(5), VendList(5) As Double
        ' aFld(0) is left blank so that field index xRow prints in column xRow + 2. Amount goes to
        ' column 3 and Outstand to column 7.
        Dim aFld() As String = {"", "Amount", "Gst", "Pst", "Total", "Outstand"}
        Dim dsPay As New DataSet
        Dim dr As DataRow

        VendCode = txtVendor.Text.ToString().Trim()

        Try
            Dim da As New VistaDBDataAdapter
            ' The vendor clause is added only when a code was entered. The ORDER BY VENDOR keeps
            ' each vendor's rows together, which the grouping loop below depends on.
            da.SelectCommand = New VistaDBCommand("SELECT VENDOR, INVDATE, INVOICENUM, DESCRIPT, AMOUNT, GST, PST, TOTAL, OUTSTAND, DUEDATE FROM PAYABLE WHERE INVDATE >= @From AND INVDATE <= @To" &
                                                  IIf(VendCode.Length > 0, " AND VENDOR = @Vendor", "").ToString & " ORDER BY VENDOR, INVDATE", SysVar.TCon)
            da.SelectCommand.Parameters.AddWithValue("@From", RetDBDateFormat(CType(C1DFromDate.Value, Date).Date))
            da.SelectCommand.Parameters.AddWithValue("@To", RetDBDateFormatTime(CType(C1DToDate.Value, Date).Date))
            da.SelectCommand.Parameters.AddWithValue("@Vendor", VendCode.ToString)
            da.Fill(dsPay, "PAYABLE")
            da.Dispose()
        Catch ex As Exception
            ' After a failure dsPay has no PAYABLE table. The report is still built, with headers
            ' and a zero grand total row only.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Payables Database Connection - SQL Error")
        End Try

        Dim tblHeader As RenderTable = New RenderTable(Pdoc)
        Dim tblBody As RenderTable = New RenderTable(Pdoc)

        Pdoc.PageLayout.PageSettings.Landscape = True
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        ' Moves to the first row of the system values table, which supplies the company name for
        ' the header.
        TSysValueTable.First()

        ' As the page header, tblHeader is repeated at the top of every page.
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
        tblHeader.Cells(1, 1).Text = "PAYABLES LIST BY INVOICE DATE"
        tblHeader.Cells(1, 1).Style.FontBold = True
        tblHeader.Cells(1, 1).Style.FontSize = 10
        tblHeader.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        tblHeader.Cells(1, 2).Style.FontBold = True
        tblHeader.Rows(1).Style.FontSize = 10
        tblHeader.Cells(2, 0).SpanCols = 3
        tblHeader.Cells(2, 0).Text = "FROM Payables Invoice Date: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & " TO: " & Format(C1DToDate.Value, "MMM dd, yyyy")
        tblHeader.Cells(2, 0).Style.FontBold = True
        tblHeader.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        tblHeader.Rows(2).Style.FontSize = 10

        ' Marks row 0 of the body as a repeating header, so the column titles reappear on each
        ' page.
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
        ' Columns 3 to 7 hold the five money fields and are right-aligned.
        For xRow = 3 To 7
            tblBody.Cols(xRow).Style.TextAlignHorz = AlignHorzEnum.Far
        Next
        tblBody.Cells(0, 0).Text = "INV. DATE"
        tblBody.Cells(0, 1).Text = "INVOICE"
        tblBody.Cells(0, 2).Text = "DESCRIPTION"
        tblBody.Cells(0, 3).Text = "AMOUNT"
        ' The tax column titles come from GetTaxText for the To date of the range.
        tblBody.Cells(0, 4).Text = GetTaxText("GST", CDate(C1DToDate.Text).Date).ToString().Trim()
        tblBody.Cells(0, 5).Text = GetTaxText("PST", CDate(C1DToDate.Text).Date).ToString().Trim()
        tblBody.Cells(0, 6).Text = "TOTAL"
        tblBody.Cells(0, 7).Text = "BALANCE"
        tblBody.Cells(0, 8).Text = "DUE DATE"
        tblBody.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        tblBody.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        tblBody.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        tblBody.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

        ' Data starts at row 1 because row 0 holds the column titles.
        RowCnt = 1
        lblMsg.Visible = True
        lblMsg.Text = "Processing Payable Invoice List..."
        lblMsg.Refresh()

        ' Nothing means no vendor has been seen yet. The first row therefore always opens a group
        ' without writing a totals row before it.
        VendCode1 = Nothing
        If dsPay.Tables.Contains("PAYABLE") Then
            ' Rows come ordered by vendor; each vendor gets a heading row and a totals row.
            For Each dr In dsPay.Tables("PAYABLE").Rows
                If VendCode1 Is Nothing OrElse dr("VENDOR").ToString.Trim <> VendCode1.ToString.Trim Then
                    ' Closes the previous vendor with its totals row before the new vendor's
                    ' heading is written.
                    If VendCode1 IsNot Nothing Then RowCnt = VendorTotals(tblBody, RowCnt, VendList, vList)
                    VendCode1 = dr("VENDOR").ToString
                    lblMsg.Text = "Processing Vendor: " & VendCode1.ToString().Trim()
                    lblMsg.Refresh()
                    tblBody.Rows(RowCnt).Style.BackColor = Color.FromArgb(225, 225, 225)
                    tblBody.Cells(RowCnt, 0).SpanCols = 9
                    ' The vendor code is padded to 20 characters for the name lookup, the same key
                    ' width that txtVendor_Validating uses.
                    tblBody.Cells(RowCnt, 0).Text = GetVendorName(FillInSpace(VendCode1.ToString.Trim, 20)).ToString().Trim() & "  " & VendCode1.ToString().Trim()
                    tblBody.Rows(RowCnt).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
                    RowCnt = RowCnt + 1
                End If
                If Not IsDBNull(dr("INVDATE")) Then tblBody.Cells(RowCnt, 0).Text = Format(dr("INVDATE"), "MMM dd, yyyy")
                tblBody.Cells(RowCnt, 1).Text = dr("INVOICENUM").ToString().Trim()
                tblBody.Cells(RowCnt, 2).Text = dr("DESCRIPT").ToString().Trim()
                For xRow = 1 To 5
                    ' A null money field is set to 0 in the DataRow itself, so both the printed
                    ' cell and the vendor sum read 0.
                    If IsDBNull(dr(aFld(xRow))) Then dr(aFld(xRow)) = 0
                    tblBody.Cells(RowCnt, xRow + 2).Text = Format(CDbl(dr(aFld(xRow))), "$###,###,##0.00")
                    ' Each running sum is rounded to cents after every addition. For example, 0.1
                    ' plus 0.2 is kept as 0.30 rather than carrying a floating-point remainder.
                    VendList(xRow) = Math.Round(VendList(xRow) + CDbl(dr(aFld(xRow))), 2)
                Next
                If Not IsDBNull(dr("DUEDATE")) Then tblBody.Cells(RowCnt, 8).Text = Format(dr("DUEDATE"), "MMM dd, yyyy")
                tblBody.Rows(RowCnt).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
                RowCnt = RowCnt + 1
            Next
        End If
        ' Writes the totals for the last vendor. This is skipped when no rows were read, which
        ' leaves only the grand total row.
        If VendCode1 IsNot Nothing Then RowCnt = VendorTotals(tblBody, RowCnt, VendList, vList)

        ' The grand total row is always written, and it shows zeros when no rows matched.
        tblBody.Cells(RowCnt, 0).SpanCols = 3
        tblBody.Cells(RowCnt, 0).Text = " GRAND TOTALS:"
        For xRow = 1 To 5
            ' vList only receives what VendorTotals adds, so each grand total is the sum of the
            ' printed vendor totals.
            tblBody.Cells(RowCnt, xRow + 2).Text = Format(vList(xRow), "$###,###,##0.00")
        Next
        tblBody.Rows(RowCnt).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        tblBody.CellStyle.FontSize = 9
        tblBody.CellStyle.Padding.All = ("1mm")
        tblBody.Style.Borders.All = New LineDef("1pt", Color.Black)
        tblBody.Style.GridLines.All = New LineDef("1pt", Color.Black)
        tblBody.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
        tblBody.Style.GridLines.Vert = New LineDef("1pt", Color.Black)
        ' The finished body is attached to Pdoc. The caller then runs Generate and clears the
        ' document afterwards.
        Pdoc.Body.Children.Add(tblBody)

        dsPay.Dispose()
        tblBody = Nothing
        tblHeader = Nothing
        VendCode = Nothing
        VendCode1 = Nothing
        lblMsg.Visible = False
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Writes the vendor totals row, adds them to the grand totals and clears them; returns the
    ''' next free row.
    ''' </summary>
    Private Function VendorTotals(ByVal tbl As RenderTable, ByVal RowCnt As Integer, ByVal VendList() As Double, ByVal vList() As Double) As Integer
        Dim xRow As Integer
        tbl.Cells(RowCnt, 0).SpanCols = 3
        tbl.Cells(RowCnt, 0).Text = " VENDOR TOTALS:"
        For xRow = 1 To 5
            tbl.Cells(RowCnt, xRow + 2).Text = Format(VendList(xRow), "$###,###,##0.00")
            ' Arrays are reference types, so although they are passed ByVal, these element updates
            ' reach the caller's arrays. That is how the grand totals grow and the vendor sums
            ' restart at zero for the next vendor.
            vList(xRow) = Math.Round(vList(xRow) + VendList(xRow), 2)
            VendList(xRow) = 0
        Next
        tbl.Rows(RowCnt).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        RowCnt = RowCnt + 1
        ' The row after the totals is left empty with a grey background as a separator and is
        ' skipped by the return value. For example, totals at row 10 make row 11 grey and return
        ' 12.
        tbl.Rows(RowCnt).Style.BackColor = Color.FromArgb(225, 225, 225)
        Return RowCnt + 1
    End Function

End Class
