''' <summary>
''' A Windows form that builds a landscape report of payable invoices inside a chosen invoice-date
''' range, grouped by payables type (ApCode), and shows it through PreviewNew, either as a modal
''' preview or through the print path. On load the form fills the type combo and defaults the range
''' to the last 30 days. Both buttons check the dates, call PrintPayTypeList to fill the form-level
''' document Pdoc, generate it, hand it to PreviewNew, and then clear Pdoc. PrintPayTypeList filters
''' TPayableTable, walks it with a break on ApCode, and writes a title, detail, subtotal and
''' grand-total rows, then resets the filter. Pdoc is shared by all of these and is disposed only
''' when the form closes.
''' </summary>
Public Class PrPayPAT

#Region "Common Load Use Function"

    ''' <summary>
    ''' Fills the type combo with a title row, then one blank choice, then every row of TAPTypeTable
    ''' in APTYPE_APCODE order, each as "code;description" so the two columns split on the
    ''' semicolon.
    ''' </summary>
    Private Sub LoadApCode()
        C1CApCode.AddItemTitles("CODE;PAYABLES TYPE")
        ' This all-blank entry lets the user pick "all types": PrintPayTypeList trims the combo
        ' text to empty and then applies no ApCode filter.
        C1CApCode.AddItem(Space(20) + ";" + Space(35))
        TAPTypeTable.ActiveIndex = "APTYPE_APCODE"
        TAPTypeTable.First()
        ' The loop moves only through First/Next, so an empty type table leaves just the title and
        ' the blank choice.
        Do While Not TAPTypeTable.EndOfTable
            C1CApCode.AddItem(GetStrData(TAPTypeTable, "ApCode").ToString + ";" + GetStrData(TAPTypeTable, "Descript").ToString)
            TAPTypeTable.Next()
        Loop
    End Sub

    ''' <summary>
    ''' Pdoc lives for the whole form and is reused by every preview and print, so it is released
    ''' only here.
    ''' </summary>
    Private Sub PrPayPAT_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Enter is swallowed and turned into a Tab, so pressing Enter moves focus to the next control
    ''' instead of triggering a default button.
    ''' </summary>
    Private Sub PrPayPAT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

#End Region

#Region "Common Button, KeyPress, Validate, ItemChange, GotFocus, LostFocus"

    Private Sub PrPayPAT_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ToolTip.SetToolTip(btnExit, "Close and Exit Print Payable List by Payable Type")
        ToolTip.SetToolTip(btnPrint, "Print Payables List by Payable Type directly to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Payables List by Payable Type")
        ToolTip.SetToolTip(C1DFromDate, "Print From Payable Invoice Date")
        ToolTip.SetToolTip(C1DToDate, "Print To Payable Invoice Date")
        ToolTip.SetToolTip(C1CApCode, "Select Payabale type to print or leave blank for all")

        ' The default range runs from 30 days before today up to today, both taken as dates
        ' without a time part.
        C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        C1DToDate.Value = Now.Date

        ' The combo must be filled before the user can pick a type; nothing else reloads it later.
        LoadApCode()

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The order matters: Pdoc must be filled by PrintPayTypeList and then generated before
    ''' PreviewNew receives it.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreview.Click

        ' The To date is checked before the From date, so when both are empty only the To message
        ' appears.
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Payables Invoice Date!", MsgBoxStyle.OkOnly, "TO Payable Invoice Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Payable Invoice Date!", MsgBoxStyle.OkOnly, "From Payable Invoice Date Validation")
            Exit Sub
        End If
        Dim C1DTDF As Date = CDate(C1DFromDate.Value)
        Dim C1DTTO As Date = CDate(C1DToDate.Value)
        ' Only the date parts are compared, so equal From and To dates are a valid one-day range.
        If C1DTDF.Date > C1DTTO.Date Then
            MsgBox("Error in Payable Invoice Date Range!", MsgBoxStyle.OkOnly, "Payable Invoice Date Range Validation")
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor
        ' All three buttons stay disabled while the document is built and previewed, so a second
        ' click cannot run PrintPayTypeList on the same Pdoc again.
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        PrintPayTypeList()
        Pdoc.Generate()
        Dim prt As PreviewNew = New PreviewNew(Pdoc, "Print Payables List by Payable Type", False)
        prt.ShowDialog(Me)
        prt.Dispose()
        ' PrintPayTypeList adds a new detail table to Pdoc.Body on each call, so without this
        ' Clear the next run would add a second table after the first.
        Pdoc.Clear()
        GC.Collect()
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        C1DTDF = Nothing
        C1DTTO = Nothing
        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' This repeats the preview path and its checks, but passes True as the third PreviewNew
    ''' argument and opens it with Show instead of ShowDialog.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Payable Invoice Date!", MsgBoxStyle.OkOnly, "TO Payable Invoice Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Payable Invoice Date!", MsgBoxStyle.OkOnly, "From Payable Invoice Date Validation")
            Exit Sub
        End If
        Dim C1DTDF As Date = CDate(C1DFromDate.Value)
        Dim C1DTTO As Date = CDate(C1DToDate.Value)
        If C1DTDF.Date > C1DTTO.Date Then
            MsgBox("Error in Payable Invoice Date Range!", MsgBoxStyle.OkOnly, "Payable Invoice Date Range Validation")
            Exit Sub
        End If


        Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        Cursor.Current = Cursors.WaitCursor
        PrintPayTypeList()
        Pdoc.Generate()
        Dim prt As PreviewNew = New PreviewNew(Pdoc, "Print Payables List by Payable Type", True)
        prt.Show(Me)
        prt.Dispose()
        Pdoc.Clear()
        GC.Collect()
        Me.Focus()
        Cursor.Current = Cursors.Default
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        C1DTDF = Nothing
        C1DTTO = Nothing

    End Sub

#End Region

#Region "Payables List Report"

    ''' <summary>
    ''' Builds the whole report into Pdoc: a page header table (HeadTabl) and one detail table
    ''' (DetlTabl). TotalRow always holds the index of the next free DetlTabl row. Callers must call
    ''' Pdoc.Generate afterwards and Pdoc.Clear before the next build.
    ''' </summary>
    Private Sub PrintPayTypeList()

        Dim TotalRow As Integer = 0
        Dim StrHead, LastApCode, TmpStr, ApCode As String
        Dim ArrTotal(5) As Double
        Dim Grand(5) As Double

        Cursor.Current = Cursors.WaitCursor

        ' A blank combo choice trims to "" and turns off the type filter. A shorter code such as
        ' "GAS" (length 3) goes through FillInSpace with width 20, to match the width of the
        ' stored codes. A code of 20 or more characters is used as it stands.
        ApCode = C1CApCode.Text.ToString
        ApCode = ApCode.ToString.Trim
        If ApCode.ToString.Length > 0 AndAlso ApCode.ToString.Length < 20 Then
            ApCode = FillInSpace(ApCode.ToString, 20)
        End If

        TotalRow = 0

        ' Both tables are created against Pdoc, but only HeadTabl is attached as the page header
        ' and only DetlTabl is added to the body at the end.
        Dim HeadTabl As C1.C1Preview.RenderTable = New C1.C1Preview.RenderTable(Pdoc)
        Dim DetlTabl As C1.C1Preview.RenderTable = New C1.C1Preview.RenderTable(Pdoc)

        ' These settings are applied again on every build, so the layout stays landscape with 0.3
        ' inch margins even after Pdoc.Clear.
        Pdoc.PageLayout.PageSettings.Landscape = True
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        'Print company header in each page
        TSysValueTable.First()
        ' The company name comes from the first TSysValueTable row, which is why the table is
        ' moved to First just above.
        Pdoc.PageLayout.PageHeader = HeadTabl
        HeadTabl.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        HeadTabl.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        HeadTabl.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        HeadTabl.Style.Spacing.Bottom = ("2mm")
        HeadTabl.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        HeadTabl.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        HeadTabl.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        HeadTabl.Cells(0, 0).SpanCols = 3
        HeadTabl.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        HeadTabl.Cells(0, 0).Text = GetStrData(TSysValueTable, "Company").ToString.Trim
        HeadTabl.Cells(0, 0).Style.FontSize = 12
        HeadTabl.Cells(0, 0).Style.FontBold = True
        HeadTabl.Cells(0, 0).Style.FontUnderline = True
        HeadTabl.Cells(1, 0).Text = "Date: " + Microsoft.VisualBasic.Format(Now.Date, "MMM dd, yyyy")
        HeadTabl.Cells(1, 0).Style.FontBold = True
        HeadTabl.Cells(1, 1).Text = "PAYABLES LIST BY PAYABLES TYPE"
        HeadTabl.Cells(1, 1).Style.FontBold = True
        HeadTabl.Cells(1, 1).Style.FontSize = 10
        ' [PageNo] and [PageCount] are tags that the preview library replaces with the current
        ' page and the page total when it renders each page.
        HeadTabl.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        HeadTabl.Cells(1, 2).Style.FontBold = True
        HeadTabl.Rows(1).Style.FontSize = 10

        ' The range line uses the control values as they stand, so it shows exactly the dates that
        ' were checked in the button handler.
        StrHead = "FROM Payables Invoice Date: " + Microsoft.VisualBasic.Format(C1DFromDate.Value, "MMM dd, yyyy") + " TO: " + Microsoft.VisualBasic.Format(C1DToDate.Value, "MMM dd, yyyy")
        HeadTabl.Cells(2, 0).SpanCols = 3
        HeadTabl.Cells(2, 0).Text = StrHead.ToString.Trim
        HeadTabl.Cells(2, 0).Style.FontBold = True
        HeadTabl.Cells(2, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        HeadTabl.Rows(2).Style.FontSize = 10
        TotalRow = 0

        'Print detail in column form
        DetlTabl.RowGroups(0, 1).PageHeader = True
        ' There are nine columns (0 to 8): date, invoice, description, five money columns, then
        ' vendor. Every full-width row below spans 9 cells to cover them all.
        DetlTabl.Cols(0).Width = 0.9
        DetlTabl.Cols(1).Width = 1.1
        DetlTabl.Cols(2).Width = 2.4
        DetlTabl.Cols(3).Width = 1.0
        DetlTabl.Cols(4).Width = 0.9
        DetlTabl.Cols(5).Width = 0.9
        DetlTabl.Cols(6).Width = 1.0
        DetlTabl.Cols(7).Width = 1.0
        DetlTabl.Cols(8).Width = 1.4
        DetlTabl.Cols(3).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        DetlTabl.Cols(4).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        DetlTabl.Cols(5).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        DetlTabl.Cols(6).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        DetlTabl.Cols(7).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        DetlTabl.Cells(0, 0).Text = "INV. DATE"
        DetlTabl.Cells(0, 1).Text = "INVOICE"
        DetlTabl.Cells(0, 2).Text = "DESCRIPTION"
        DetlTabl.Cells(0, 3).Text = "AMOUNT"
        ' The tax column titles come from GetTaxText for the To date, so the same report can head
        ' these columns differently depending on the end of the range.
        DetlTabl.Cells(0, 4).Text = GetTaxText("GST", CDate(C1DToDate.Text).Date).ToString.Trim
        DetlTabl.Cells(0, 5).Text = GetTaxText("PST", CDate(C1DToDate.Text).Date).ToString.Trim
        DetlTabl.Cells(0, 6).Text = "TOTAL"
        DetlTabl.Cells(0, 7).Text = "BALANCE"
        DetlTabl.Cells(0, 8).Text = "VENDOR"
        DetlTabl.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        DetlTabl.Rows(0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        DetlTabl.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        DetlTabl.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)
        ' Row 0 is the column header, which the row group set above repeats on each page. Data
        ' therefore starts at row 1.
        TotalRow = 1

        Dim Idx As Integer = 0
        ' Index 0 of the total arrays is never used. Indices 1 to 5 hold Amount, Gst, Pst, Total
        ' and Outstand, in that order.
        For Idx = 1 To 5
            Grand(Idx) = 0
        Next

        lblMsg.Visible = True
        lblMsg.Text = "Processing Payables Invoice List..."
        ' Refresh forces a repaint because the loop below runs on the UI thread and would
        ' otherwise not show progress until it ends.
        lblMsg.Refresh()

        Dim C1DTDF, C1DTTO As Date
        C1DTTO = CDate(C1DToDate.Value)
        C1DTDF = CDate(C1DFromDate.Value)

        ' The grouping loop treats each run of equal ApCode values as one group, so the walk
        ' follows the PAYABLE_APCODE index. Rows of one type that are not next to each other would
        ' print as separate groups.
        TPayableTable.ActiveIndex = "PAYABLE_APCODE"
        If ApCode.ToString.Trim.Length > 0 Then
            ' The From bound goes through RetDBDateFormat and the To bound through
            ' RetDBDateFormatTime, and the ApCode value is passed through PrepareStr before it is
            ' joined into the filter text.
            TPayableTable.SetFilter(("INVDATE >= '" + SysFunc.RetDBDateFormat(C1DTDF.Date) + "' AND INVDATE <= '" + SysFunc.RetDBDateFormatTime(C1DTTO.Date) + "'") + " AND APCODE = " + PrepareStr(ApCode.ToString), True)
        Else
            TPayableTable.SetFilter(("INVDATE >= '" + SysFunc.RetDBDateFormat(C1DTDF.Date) + "' AND INVDATE <= '" + SysFunc.RetDBDateFormatTime(C1DTTO.Date) + "'"), True)
        End If
        TPayableTable.First()

        Dim Valid As Boolean
        ' The outer loop runs once per ApCode group. The subtotals are reset at the start of each
        ' group.
        Do While Not TPayableTable.EndOfTable
            For Idx = 1 To 5
                ArrTotal(Idx) = 0
            Next
            Valid = False
            LastApCode = GetStrData(TPayableTable, "ApCode").ToString
            ' The inner loop keeps reading while the ApCode equals the first one of the group.
            ' When it changes, control returns to the outer loop, which starts the next group with
            ' the current row.
            Do While GetStrData(TPayableTable, "ApCode").ToString = LastApCode.ToString And Not TPayableTable.EndOfTable
                ' Valid makes the shaded title row print once, before the first detail row of the
                ' group.
                If Valid = False Then
                    Valid = True
                    lblMsg.Text = "Processing Payable Type: " + LastApCode.ToString.Trim
                    lblMsg.Refresh()
                    DetlTabl.Rows(TotalRow).Style.BackColor = Color.FromArgb(225, 225, 225)
                    DetlTabl.Cells(TotalRow, 0).SpanCols = 9
                    TmpStr = ""
                    ' If the code is not found in TAPTypeTable, TmpStr stays "" and the group
                    ' title row prints blank.
                    If TAPTypeTable.Find("APCODE:" + PrepareStr(LastApCode.ToString), "APTYPE_APCODE", False, False) = True Then
                        TmpStr = GetStrData(TAPTypeTable, "ApCode").ToString.Trim + "  " + GetStrData(TAPTypeTable, "Descript").ToString.Trim
                    End If
                    DetlTabl.Cells(TotalRow, 0).Text = TmpStr.ToString
                    DetlTabl.Rows(TotalRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
                    TotalRow = TotalRow + 1
                End If
                ' A null invoice date prints as a single space, so the cell is still filled.
                If TPayableTable.Get("InvDate").IsNull Then
                    DetlTabl.Cells(TotalRow, 0).Text = " "
                Else
                    DetlTabl.Cells(TotalRow, 0).Text = Microsoft.VisualBasic.Format(TPayableTable.Get("InvDate").Value, "MMM dd, yyyy")
                End If
                DetlTabl.Cells(TotalRow, 1).Text = GetStrData(TPayableTable, "InvoiceNum").ToString.Trim
                DetlTabl.Cells(TotalRow, 2).Text = GetStrData(TPayableTable, "Descript").ToString.Trim
                DetlTabl.Cells(TotalRow, 3).Text = Microsoft.VisualBasic.Format(GetDoubleData(TPayableTable, "Amount"), "$###,###,##0.00")
                DetlTabl.Cells(TotalRow, 4).Text = Microsoft.VisualBasic.Format(GetDoubleData(TPayableTable, "Gst"), "$###,###,##0.00")
                DetlTabl.Cells(TotalRow, 5).Text = Microsoft.VisualBasic.Format(GetDoubleData(TPayableTable, "Pst"), "$###,###,##0.00")
                DetlTabl.Cells(TotalRow, 6).Text = Microsoft.VisualBasic.Format(GetDoubleData(TPayableTable, "Total"), "$###,###,##0.00")
                DetlTabl.Cells(TotalRow, 7).Text = Microsoft.VisualBasic.Format(GetDoubleData(TPayableTable, "Outstand"), "$###,###,##0.00")
                DetlTabl.Cells(TotalRow, 8).Text = GetStrData(TPayableTable, "Vendor").ToString.Trim
                ' Outstand is read here as "OutSTand" but as "Outstand" for the detail cell. The
                ' two spellings differ only in letter case.
                ArrTotal(1) = ArrTotal(1) + GetDoubleData(TPayableTable, "Amount")
                ArrTotal(2) = ArrTotal(2) + GetDoubleData(TPayableTable, "Gst")
                ArrTotal(3) = ArrTotal(3) + GetDoubleData(TPayableTable, "Pst")
                ArrTotal(4) = ArrTotal(4) + GetDoubleData(TPayableTable, "Total")
                ArrTotal(5) = ArrTotal(5) + GetDoubleData(TPayableTable, "OutSTand")
                ' The running subtotals are rounded to cents after each invoice, so floating-point
                ' error cannot build up over many rows.
                For Idx = 1 To 5
                    ArrTotal(Idx) = Math.Round(ArrTotal(Idx), 2)
                Next
                DetlTabl.Rows(TotalRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
                TotalRow = TotalRow + 1
                TPayableTable.Next()
            Loop
            ' Example: a group of two invoices that starts at row 1 uses row 1 for the title, rows
            ' 2 and 3 for details, row 4 as a blank spacer, row 5 for totals and row 6 as a shaded
            ' separator. The next group then starts at row 7.
            If Valid = True Then
                DetlTabl.Cells(TotalRow, 0).SpanCols = 9
                TotalRow = TotalRow + 1
                ' The totals label spans the date, invoice and description columns, so the amounts
                ' line up under columns 3 to 7.
                DetlTabl.Cells(TotalRow, 0).SpanCols = 3
                DetlTabl.Cells(TotalRow, 0).Text = LastApCode.ToString.Trim + "  TOTALS:"
                DetlTabl.Cells(TotalRow, 3).Text = Microsoft.VisualBasic.Format(ArrTotal(1), "$###,###,##0.00")
                DetlTabl.Cells(TotalRow, 4).Text = Microsoft.VisualBasic.Format(ArrTotal(2), "$###,###,##0.00")
                DetlTabl.Cells(TotalRow, 5).Text = Microsoft.VisualBasic.Format(ArrTotal(3), "$###,###,##0.00")
                DetlTabl.Cells(TotalRow, 6).Text = Microsoft.VisualBasic.Format(ArrTotal(4), "$###,###,##0.00")
                DetlTabl.Cells(TotalRow, 7).Text = Microsoft.VisualBasic.Format(ArrTotal(5), "$###,###,##0.00")
                DetlTabl.Rows(TotalRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
                TotalRow = TotalRow + 1
                ' Grand totals are sums of the already-rounded subtotals, and are rounded again
                ' after each addition.
                For Idx = 1 To 5
                    Grand(Idx) = Grand(Idx) + ArrTotal(Idx)
                    Grand(Idx) = Math.Round(Grand(Idx), 2)
                Next
                ' This shaded row is left empty on purpose. It only separates this group from the
                ' next.
                DetlTabl.Rows(TotalRow).Style.BackColor = Color.FromArgb(225, 225, 225)
                TotalRow = TotalRow + 1
                Valid = False
            End If
        Loop

        ' With no matching invoices this still prints: a blank spacer, then grand totals of $0.00
        ' directly under the header row. The grand label spans only two columns, so column 2 stays
        ' empty.
        DetlTabl.Cells(TotalRow, 0).SpanCols = 9
        TotalRow = TotalRow + 1
        DetlTabl.Cells(TotalRow, 0).SpanCols = 2
        DetlTabl.Cells(TotalRow, 0).Text = " GRAND TOTALS:"
        DetlTabl.Cells(TotalRow, 3).Text = Microsoft.VisualBasic.Format(Grand(1), "$###,###,##0.00")
        DetlTabl.Cells(TotalRow, 4).Text = Microsoft.VisualBasic.Format(Grand(2), "$###,###,##0.00")
        DetlTabl.Cells(TotalRow, 5).Text = Microsoft.VisualBasic.Format(Grand(3), "$###,###,##0.00")
        DetlTabl.Cells(TotalRow, 6).Text = Microsoft.VisualBasic.Format(Grand(4), "$###,###,##0.00")
        DetlTabl.Cells(TotalRow, 7).Text = Microsoft.VisualBasic.Format(Grand(5), "$###,###,##0.00")
        DetlTabl.Rows(TotalRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        TotalRow = TotalRow + 1

        ' The font, padding and grid lines are set after all rows exist, and apply to the whole
        ' detail table.
        DetlTabl.CellStyle.FontSize = 9
        DetlTabl.CellStyle.Padding.All = "1mm"
        DetlTabl.Style.Borders.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        DetlTabl.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        DetlTabl.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", Color.Black)
        DetlTabl.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", Color.Black)
        ' Adding the table to the body is the only step that puts the detail rows into Pdoc. This
        ' is why Pdoc.Clear must run between builds.
        Pdoc.Body.Children.Add(DetlTabl)

        DetlTabl = Nothing
        HeadTabl = Nothing
        TotalRow = Nothing
        StrHead = Nothing
        LastApCode = Nothing
        TmpStr = Nothing
        ApCode = Nothing
        ArrTotal = Nothing
        Grand = Nothing
        C1DTTO = Nothing
        C1DTDF = Nothing
        Idx = Nothing
        Valid = Nothing

        lblMsg.Visible = False
        ' The filter is removed before returning, so later users of TPayableTable see every row
        ' again.
        TPayableTable.ResetFilter()
        GC.Collect()

    End Sub

#End Region

End Class
