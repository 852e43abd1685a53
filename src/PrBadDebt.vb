Imports C1.C1Preview
Imports VB = Microsoft.VisualBasic

''' <summary>
''' Prints the invoices marked as bad debt (INVOICE.BadDebt) in one currency: the date each was
''' marked (AsOfBD), its total, the balance still owed from its A/R transactions and the date a
''' bad debt was paid off (BDPaid).
''' </summary>
Public Class PrBadDebt

#Region "Form"

    ''' <summary>
    ''' Enter is swallowed and replaced by a Tab keystroke, so pressing it moves focus to the next
    ''' control in tab order, as Tab would.
    ''' </summary>
    Private Sub PrBadDebt_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Pdoc belongs to the form and is released when the form closes.
        Pdoc.Dispose()
        System.GC.Collect()
    End Sub

    Private Sub PrBadDebt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub PrBadDebt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Bad Debt List")
        ToolTip.SetToolTip(btnPrint, "Print Bad Debt List to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Bad Debt List on Screen")
        ToolTip.SetToolTip(CmbCurrency, "Select Currency to Print Bad Debt List")

        ' If the default currency text is not in the list, FindStringExact returns -1, which
        ' leaves the combo with no item selected.
        CmbCurrency.SelectedIndex = CmbCurrency.FindStringExact(GetDefaultCurrency())

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The buttons and the combo stay disabled from the start of the build until the viewer closes,
    ''' so the currency cannot change and no second run can add to Pdoc while this one is in
    ''' progress. The order is fixed: fill the body, Generate, show the viewer, then Clear.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Cursor.Current = Cursors.WaitCursor
        btnPrint.Enabled = False
        btnPreview.Enabled = False
        btnExit.Enabled = False
        CmbCurrency.Enabled = False

        ' PrBadDebtList only adds content to Pdoc; Generate has to follow it before the viewer can
        ' show any pages.
        PrBadDebtList()

        Pdoc.Generate()
        ' Preview passes False as the third argument and shows the viewer modally; Print builds
        ' the same viewer with True.
        Dim PrePrtDoc As New PreviewNew(Pdoc, "Print Bad Debt List", False)
        PrePrtDoc.ShowDialog(Me)
        PrePrtDoc.Dispose()

        ' Cleared so the next Preview or Print starts from an empty body.
        Pdoc.Clear()
        System.GC.Collect()

        Cursor.Current = Cursors.Default
        btnPrint.Enabled = True
        btnPreview.Enabled = True
        btnExit.Enabled = True
        CmbCurrency.Enabled = True
    End Sub

    ''' <summary>
    ''' Print follows the same build, Generate and Clear sequence as Preview, but opens the viewer
    ''' with True and shows it modelessly, with this form as owner.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Cursor.Current = Cursors.WaitCursor
        btnPrint.Enabled = False
        btnPreview.Enabled = False
        btnExit.Enabled = False
        CmbCurrency.Enabled = False

        PrBadDebtList()

        Pdoc.Generate()
        Dim PrePrtDoc As New PreviewNew(Pdoc, "Print Bad Debt List", True)
        PrePrtDoc.Show(Me)
        PrePrtDoc.Dispose()

        Pdoc.Clear()
        System.GC.Collect()

        Me.Focus()
        Cursor.Current = Cursors.Default
        btnPrint.Enabled = True
        btnPreview.Enabled = True
        btnExit.Enabled = True
        CmbCurrency.Enabled = True
    End Sub

#End Region

#Region "Print Bad Debt List"

    ''' <summary>
    ''' Builds the whole report into Pdoc. The page header has two rows: the company name, then the
    ''' date, the title with the currency and the page counter. The body is one seven-column table
    ''' with a caption row, one row per bad-debt invoice and a closing total row. It reads the
    ''' shared invoice table under a filter and resets that filter before returning.
    ''' </summary>
    Private Sub PrBadDebtList()
        ' Index of the next table row to fill. Row 0 is the caption, so invoices start at 1, and
        ' after the loop this index points at the totals row. With three invoices they take rows 1
        ' to 3 and the totals land on row 4; with none, the totals row is row 1 and shows $0.00.
        Dim nPhysRow As Integer = 0
        Dim strCurrency As String
        Dim dbl_Total As Double = 0
        Dim dbl_Balance As Double = 0
        Dim dbl_TotTotal As Double = 0
        Dim dbl_TotBalance As Double = 0
        Dim nInv As Long = 0

        ' The same combo text feeds both the title and the invoice filter, so the printed title
        ' always names the currency that was filtered.
        strCurrency = CmbCurrency.Text.ToString

        Dim _Title As New C1.C1Preview.RenderTable(Pdoc)
        Dim _Header As New C1.C1Preview.RenderTable(Pdoc)

        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        ' Positions the system values table on its first record before the company name is read
        ' from it.
        TSysValueTable.First()

        Pdoc.PageLayout.PageHeader = _Title
        _Title.Cols(0).SizingMode = CType(2, C1.C1Preview.TableSizingModeEnum)
        _Title.Cols(1).SizingMode = CType(2, C1.C1Preview.TableSizingModeEnum)
        _Title.Cols(2).SizingMode = CType(2, C1.C1Preview.TableSizingModeEnum)

        _Title.Style.Spacing.Bottom = "2mm"

        _Title.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        _Title.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        _Title.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right

        ' Row 0 merges all three columns so the company name is centred across the page; row 1
        ' uses the three columns for the date, the title and the page counter.
        _Title.Cells(0, 0).SpanCols = 3
        _Title.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        _Title.Cells(0, 0).Text = GetStrData(TSysValueTable, "Company").ToString.Trim
        _Title.Cells(0, 0).Style.FontSize = 12
        _Title.Cells(0, 0).Style.FontBold = True
        _Title.Cells(0, 0).Style.FontUnderline = True

        _Title.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        _Title.Cells(1, 0).Style.FontBold = True
        _Title.Cells(1, 1).Text = "BAD DEBT LIST - CURRENCY: " & strCurrency.ToString
        _Title.Cells(1, 1).Style.FontBold = True
        _Title.Cells(1, 1).Style.FontSize = 10
        ' [PageNo] and [PageCount] are C1Preview tags, replaced on each page when the document is
        ' generated.
        _Title.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        _Title.Cells(1, 2).Style.FontBold = True

        _Title.Rows(1).Style.FontSize = 10

        ' Row 0 is marked as a page header so the column captions repeat on every page.
        _Header.RowGroups(0, 1).PageHeader = True

        ' There are seven columns, one for each caption cell below; CUSTOMER gets the widest (2.6)
        ' to hold names and INVOICE # the narrowest (0.9).
        _Header.Cols(0).Width = 1.0
        _Header.Cols(1).Width = 0.9
        _Header.Cols(2).Width = 2.6
        _Header.Cols(3).Width = 1.0
        _Header.Cols(4).Width = 1.0
        _Header.Cols(5).Width = 1.0
        _Header.Cols(6).Width = 1.0

        ' Only TOTAL and BALANCE are right-aligned, so their fixed two-decimal amounts line up;
        ' the caption row overrides this with centred text.
        _Header.Cols(4).Style.TextAlignHorz = AlignHorzEnum.Right
        _Header.Cols(5).Style.TextAlignHorz = AlignHorzEnum.Right

        _Header.Cells(0, 0).Text = "AS OF DATE"
        _Header.Cells(0, 1).Text = "INVOICE #"
        _Header.Cells(0, 2).Text = "CUSTOMER"
        _Header.Cells(0, 3).Text = "INV DATE"
        _Header.Cells(0, 4).Text = "TOTAL"
        _Header.Cells(0, 5).Text = "BALANCE"
        _Header.Cells(0, 6).Text = "PAID ON"

        _Header.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 10, FontStyle.Bold)
        _Header.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        _Header.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        _Header.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

        nPhysRow = 1

        lblMsg.Visible = True
        lblMsg.Text = "Processing Bad Debt List..."

        ' Bad debts in the order they were marked (ASOFBD), then customer and invoice.
        TInvoiceTable.ActiveIndex = "INVOICE_FROMBD"
        TInvoiceTable.SetFilter("BADDEBT = True AND CURRENCY = " & PrepareStr(strCurrency.ToString), True)
        TInvoiceTable.First()

        While TInvoiceTable.EndOfTable = False
            nInv = GetInt64Data(TInvoiceTable, "Invoice")
            ' Each invoice total is rounded to cents before it is printed and summed, so the
            ' printed figures and the grand total agree.
            dbl_Total = Math.Round(GetDoubleData(TInvoiceTable, "Total"), 2)
            ' The balance still owed comes from the invoice's A/R transactions.
            dbl_Balance = GetInvoiceBalance(nInv)

            ' A null AsOfBD, InvDate or BDPaid prints as a single space; otherwise the date shows
            ' as the abbreviated month, a two-digit day and a four-digit year.
            If TInvoiceTable.Get("AsOfBD").IsNull Then
                _Header.Cells(nPhysRow, 0).Text = " "
            Else
                _Header.Cells(nPhysRow, 0).Text = Format(TInvoiceTable.Get("AsOfBD").Value, "MMM dd, yyyy")
            End If
            ' "######0" prints the invoice number with no group separators and at least one digit,
            ' so 1234 prints as 1234 and 0 as 0.
            _Header.Cells(nPhysRow, 1).Text = Format(nInv, "######0")
            _Header.Cells(nPhysRow, 2).Text = GetCustomerName(GetStrData(TInvoiceTable, "Cust_Code").ToString)
            If TInvoiceTable.Get("InvDate").IsNull Then
                _Header.Cells(nPhysRow, 3).Text = " "
            Else
                _Header.Cells(nPhysRow, 3).Text = Format(TInvoiceTable.Get("InvDate").Value, "MMM dd, yyyy")
            End If
            ' "$###,###,##0.00" groups thousands and keeps two decimals, so 1234.5 prints as
            ' $1,234.50.
            _Header.Cells(nPhysRow, 4).Text = Format(dbl_Total, "$###,###,##0.00")
            _Header.Cells(nPhysRow, 5).Text = Format(dbl_Balance, "$###,###,##0.00")
            If TInvoiceTable.Get("BDPaid").IsNull Then
                _Header.Cells(nPhysRow, 6).Text = " "
            Else
                _Header.Cells(nPhysRow, 6).Text = Format(TInvoiceTable.Get("BDPaid").Value, "MMM dd, yyyy")
            End If
            _Header.Rows(nPhysRow).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
            nPhysRow = nPhysRow + 1

            ' The running sums are rounded after every addition so binary fractions do not build
            ' up: 0.10 + 0.20 gives 0.30000000000000004 before rounding and 0.3 after.
            dbl_TotTotal = Math.Round(dbl_TotTotal + dbl_Total, 2)
            dbl_TotBalance = Math.Round(dbl_TotBalance + dbl_Balance, 2)

            TInvoiceTable.Next()
        End While
        ' The shared invoice table is not left filtered after the report.
        TInvoiceTable.ResetFilter()

        ' The label spans the first four columns so the two sums fall under TOTAL and BALANCE, and
        ' PAID ON stays empty.
        _Header.Cells(nPhysRow, 0).SpanCols = 4
        _Header.Cells(nPhysRow, 0).Text = "TOTAL BAD DEBTS:"
        _Header.Cells(nPhysRow, 4).Text = Format(dbl_TotTotal, "$###,###,##0.00")
        _Header.Cells(nPhysRow, 5).Text = Format(dbl_TotBalance, "$###,###,##0.00")
        _Header.Rows(nPhysRow).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        ' Table-wide font size, padding, border and grid lines are set once after all rows exist;
        ' each row keeps the font assigned to it above.
        _Header.CellStyle.FontSize = 9
        _Header.CellStyle.Padding.All = "1mm"
        _Header.Style.Borders.All = New LineDef("1pt", Color.Black)
        _Header.Style.GridLines.All = New LineDef("1pt", Color.Black)

        ' The table joins the body only after it is complete. Setting the locals to Nothing
        ' afterwards only drops these references, while the document keeps the table it was given.
        Pdoc.Body.Children.Add(_Header)
        _Header = Nothing
        _Title = Nothing
        strCurrency = Nothing

        lblMsg.Visible = False

        Cursor.Current = Cursors.WaitCursor
    End Sub

#End Region

End Class
