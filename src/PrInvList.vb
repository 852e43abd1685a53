' Builds a landscape report of posted invoices in one currency within a chosen invoice-date range,
' optionally for one customer and optionally including bad-debt invoices, then previews or prints
' it. The Preview and Print handlers both validate the dates and lock the inputs. They then call
' PrSalesSumm to fill the form's shared Pdoc document, call Generate, and hand Pdoc to PreviewNew
' before clearing it and unlocking the inputs. PrSalesSumm filters the shared invoice table and
' sums each invoice's detail lines and transactions. It adds a debit note row for each type X or Y
' transaction and ends with a totals row. The customer code box can be filled from a lookup
' dialog, and its Validating handler checks the code against the customer table.
Imports C1.Win.C1Input
Imports C1.C1Preview
Imports C1.C1Report

Public Class PrInvList


    ''' <summary>
    ''' Opens the customer lookup, starting from the code already typed, and on OK copies the chosen
    ''' code from the shared SysVar.iStrData into the box. iStrData is set to a space first, so a
    ''' value left by an earlier lookup is never read back as this one's result.
    ''' </summary>
    Private Sub LookCustomer()
        SysVar.iStrData = " "
        Dim objlookup As New AR.LookCust(txtCust_Code.Text.ToString)
        If objlookup.ShowDialog = DialogResult.OK Then
            'set value that is passed back to the calling application.
            txtCust_Code.Text = SysVar.iStrData.ToString
        End If
        ' Disposed on both OK and Cancel, because ShowDialog does not dispose a form when it
        ' closes.
        objlookup.Dispose()
    End Sub

    ''' <summary>
    ''' Pdoc is shared by the Preview and Print paths for the form's whole life, so it is released
    ''' only when the form closes.
    ''' </summary>
    Private Sub PrInvList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Pdoc.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Makes Enter act like Tab, moving focus to the next control; Handled stops the Enter key from
    ''' being processed any further.
    ''' </summary>
    Private Sub PrInvList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub PrInvList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Invoice List (Posted)")
        ToolTip.SetToolTip(btnPrint, "Print Invoice List (Posted) to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Invoice List (Posted) on screen")
        ToolTip.SetToolTip(C1DFromDate, "Enter From Invoice Date to Print Invoice List (Posted) From")
        ToolTip.SetToolTip(C1DToDate, "Enter To Invoice Date to Print Invoice List (Posted) TO")
        ToolTip.SetToolTip(CmbCurrency, "Select Currency to Print Posted Invoice List")
        ToolTip.SetToolTip(ChkBadDebt, "Include Invoices Marked as Bad Debt")
        ToolTip.SetToolTip(txtCust_Code, "Enter Customer Code - Press F5 or Double Click to Search / Browse Customer File")

        ' The default range covers the 30 days ending today, for example today minus 30 days
        ' through today.
        C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        C1DToDate.Value = Now.Date
        txtCust_Code.CharacterCasing = CharacterCasing.Upper
        ' FindStringExact returns -1 when the default currency is not in the list, which leaves
        ' the combo box with no selection.
        CmbCurrency.SelectedIndex = CmbCurrency.FindStringExact(SysFunc.GetDefaultCurrency)
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The To date is checked first, then the From date, then their order. Because only the .Date
    ''' parts are compared, a From date equal to the To date is accepted.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Dim StrDate1 As Date
        Dim StrDate2 As Date

        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Invoice Date!", MsgBoxStyle.OkOnly, "TO TInvoice Date Validation")
            Exit Sub
        End If


        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Invoice Date!", MsgBoxStyle.OkOnly, "From Invoice Date Validation")
            Exit Sub
        End If

        StrDate1 = C1DFromDate.Value
        StrDate2 = C1DToDate.Value

        If StrDate1.Date > StrDate2.Date Then
            MsgBox("Error in Invoice Date Range!", MsgBoxStyle.OkOnly, "Invoice Date Range Validation")
            Exit Sub
        End If

        ' The buttons and range inputs stay disabled until the preview closes, so the shared Pdoc
        ' cannot be rebuilt while it is being generated or shown.
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        btnPrint.Enabled = False
        btnPreview.Enabled = False
        btnExit.Enabled = False

        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False
        CmbCurrency.Enabled = False

        ' PrSalesSumm only adds tables to Pdoc, so Generate must follow it for the content to be
        ' laid out into pages.
        PrSalesSumm()

        Pdoc.Generate()

        Dim objpreview As New PreviewNew(Pdoc, "Print Invoice List (Posted)", False)
        ' ShowDialog blocks until the user closes the preview, so the Clear below runs only after
        ' the report has been viewed.
        objpreview.ShowDialog(Me)
        objpreview.Dispose()

        ' Clear empties Pdoc so that the next Preview or Print starts from an empty body instead
        ' of adding a second table after the first.
        Pdoc.Clear()
        GC.Collect()

        Cursor.Current = System.Windows.Forms.Cursors.Default
        btnPrint.Enabled = True
        btnPreview.Enabled = True
        btnExit.Enabled = True

        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True
        CmbCurrency.Enabled = True

        StrDate2 = #12:00:00 AM#
        StrDate1 = #12:00:00 AM#
    End Sub

    ''' <summary>
    ''' Runs the same steps as Preview. The differences are that it passes True as PreviewNew's
    ''' third argument and opens the window with the modeless Show instead of ShowDialog.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim StrDate1 As Date
        Dim StrDate2 As Date

        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Invoice Date!", MsgBoxStyle.OkOnly, "TO TInvoice Date Validation")
            Exit Sub
        End If

        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Invoice Date!", MsgBoxStyle.OkOnly, "From Invoice Date Validation")
            Exit Sub
        End If

        StrDate1 = C1DFromDate.Value
        StrDate2 = C1DToDate.Value

        If StrDate1.Date > StrDate2.Date Then
            MsgBox("Error in Invoice Date Range!", MsgBoxStyle.OkOnly, "Invoice Date Range Validation")
            Exit Sub
        End If

        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        btnPrint.Enabled = False
        btnPreview.Enabled = False
        btnExit.Enabled = False

        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False
        CmbCurrency.Enabled = False

        PrSalesSumm()

        Pdoc.Generate()

        Dim objpreview As New PreviewNew(Pdoc, "Print Invoice List (Posted)", True)
        objpreview.Show(Me)
        objpreview.Dispose()

        Pdoc.Clear()
        GC.Collect()

        ' Returns focus to this form after the preview window has been opened.
        Me.Focus()
        Cursor.Current = System.Windows.Forms.Cursors.Default

        btnPrint.Enabled = True
        btnPreview.Enabled = True
        btnExit.Enabled = True

        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True
        CmbCurrency.Enabled = True

        StrDate2 = #12:00:00 AM#
        StrDate1 = #12:00:00 AM#
    End Sub
    ''' <summary>
    ''' Fills Pdoc with two tables. TILH becomes the page header: company name, date, title, page
    ''' numbers and the selection criteria. TPH is the body grid: one row per posted invoice,
    ''' followed by its debit note rows, then a final totals row. TPH row 0 holds the column
    ''' headings, and ICount tracks the next free row.
    ''' </summary>
    Private Sub PrSalesSumm()
        Dim ICount As Integer = 0
        Dim StrTotalInvAmt As Double
        Dim StrTotalTax As Double
        Dim StrTotTranAmt As Double
        Dim StrTotFsAmt As Double = 0.0
        Dim StrTotOscAmt As Double = 0.0
        Dim StrBalance As Double = 0.0
        Dim StrTotBalance As Double = 0.0
        Dim StrTotal As Double
        Dim StrTax1 As Double
        Dim StrAmount1 As Double
        Dim ITtlCnt As Double = 0
        Dim StrFsAmt As Double = 0.0
        Dim StrOsc As Double = 0.0

        Dim StrCurrency As String = CmbCurrency.Text.ToString
        Dim StrCustCode As String = txtCust_Code.Text.ToString.Trim

        ' A non-empty code shorter than 20 characters is padded to 20 with FillInSpace, the same
        ' padding the Validating handler uses, before it goes into the CUST_CODE filter. A code of
        ' 20 or more characters is used unchanged.
        If StrCustCode.ToString.Length > 0 Then
            If StrCustCode.ToString.Length < 20 Then StrCustCode = SysFunc.FillInSpace(StrCustCode.ToString, 20)
        End If

        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Dim TILH As RenderTable = New RenderTable(Pdoc)
        Dim TPH As RenderTable = New RenderTable(Pdoc)

        ICount = 0
        Me.Pdoc.PageLayout.PageSettings.Landscape = True
        Me.Pdoc.PageLayout.PageSettings.BottomMargin = CType(".3in", Unit)
        Me.Pdoc.PageLayout.PageSettings.TopMargin = CType(".3in", Unit)
        Me.Pdoc.PageLayout.PageSettings.RightMargin = CType(".3in", Unit)
        Me.Pdoc.PageLayout.PageSettings.LeftMargin = CType(".3in", Unit)
        Me.Pdoc.Style.FontName = "Times New Roman"

        ' Moves the system values table to its first record, so that the "Company" value read for
        ' the header title comes from that record.
        SysVar.TSysValueTable.First()

        ' As the page header, TILH is repeated at the top of every generated page.
        Me.Pdoc.PageLayout.PageHeader = TILH
        TILH.Cols(0).SizingMode = TableSizingModeEnum.Auto
        TILH.Cols(1).SizingMode = TableSizingModeEnum.Auto
        TILH.Cols(2).SizingMode = TableSizingModeEnum.Auto

        TILH.Style.Spacing.Bottom = CType("2mm", Unit)

        'default is left : no need to set otherwise
        TILH.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        TILH.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        TILH.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right

        ' Row 0 spans all three header columns so the company name is centred across the page.
        TILH.Cells(0, 0).SpanCols = 3
        TILH.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        TILH.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        TILH.Cells(0, 0).Style.FontSize = 12
        TILH.Cells(0, 0).Style.FontBold = True
        TILH.Cells(0, 0).Style.FontUnderline = True

        TILH.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        TILH.Cells(1, 0).Style.FontBold = True
        TILH.Cells(1, 1).Text = "INVOICE LIST (POSTED)"
        TILH.Cells(1, 1).Style.FontBold = True
        TILH.Cells(1, 1).Style.FontSize = 10
        ' [PageNo] and [PageCount] are tags that the print document fills in separately on each
        ' page.
        TILH.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        TILH.Cells(1, 2).Style.FontBold = True

        TILH.Rows(1).Style.FontSize = 10

        TILH.Cells(2, 0).SpanCols = 3
        ' Appends "Include Bad Debt" only when the box is checked. IIf evaluates both branches,
        ' and both are plain strings.
        TILH.Cells(2, 0).Text = "From Invoice Date: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & "  To: " & Format(C1DToDate.Value, "MMM dd, yyyy") & "   CURRENCY: " & StrCurrency.ToString & IIf(ChkBadDebt.Checked = True, "  Include Bad Debt", " ")
        TILH.Cells(2, 0).Style.FontBold = True
        TILH.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center

        TILH.Rows(2).Style.FontSize = 10

        ICount = 0

        ' Marks TPH row 0 as a page header, so the column headings repeat on each page the grid
        ' spills onto.
        TPH.RowGroups(0, 1).PageHeader = True

        ' The nine column widths add up to 10.4 units. The customer column is the widest at 2.8.
        TPH.Cols(0).Width = CType(1.0, Unit)
        TPH.Cols(1).Width = CType(0.9, Unit)
        TPH.Cols(2).Width = CType(2.8, Unit)
        TPH.Cols(3).Width = CType(1.0, Unit)
        TPH.Cols(4).Width = CType(0.9, Unit)
        TPH.Cols(5).Width = CType(0.9, Unit)
        TPH.Cols(6).Width = CType(0.9, Unit)
        TPH.Cols(7).Width = CType(1.0, Unit)
        TPH.Cols(8).Width = CType(1.0, Unit)


        TPH.Cols(3).Style.TextAlignHorz = AlignHorzEnum.Right
        TPH.Cols(4).Style.TextAlignHorz = AlignHorzEnum.Right
        TPH.Cols(5).Style.TextAlignHorz = AlignHorzEnum.Right
        TPH.Cols(6).Style.TextAlignHorz = AlignHorzEnum.Right
        TPH.Cols(7).Style.TextAlignHorz = AlignHorzEnum.Right
        TPH.Cols(8).Style.TextAlignHorz = AlignHorzEnum.Right

        TPH.Cells(0, 0).Text = "INVOICE DATE"
        TPH.Cells(0, 1).Text = "INVOICE #"
        TPH.Cells(0, 2).Text = "CUSTOMER"
        TPH.Cells(0, 3).Text = "AMOUNT"
        TPH.Cells(0, 4).Text = "OTHER CHARGES"
        ' The tax column's heading comes from GetTaxText for "GST" as of the To date. That date
        ' was checked for null before this method was called.
        TPH.Cells(0, 5).Text = SysFunc.GetTaxText("GST", CDate(C1DToDate.Text).Date).ToString.Trim
        TPH.Cells(0, 6).Text = "FUEL S/C"
        TPH.Cells(0, 7).Text = "TOTAL"
        TPH.Cells(0, 8).Text = "BALANCE"
        TPH.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 10, FontStyle.Bold)
        TPH.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        TPH.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        TPH.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

        Dim StrTransDateFrom As Date
        Dim StrTransDateTo As Date
        Dim ILong4 As Long = 0
        Dim StrFilter As String = ""

        ' Data rows start at 1 because row 0 holds the headings. Each invoice row and each debit
        ' note row takes the next row, and the totals row goes after the last of them.
        ICount = 1
        StrTotalInvAmt = 0.0
        StrTotTranAmt = 0.0
        StrTotalTax = 0.0
        StrTotFsAmt = 0.0
        StrTotOscAmt = 0.0
        ITtlCnt = 0

        StrTransDateFrom = C1DFromDate.Value
        StrTransDateTo = C1DToDate.Value

        StrTotal = 0.0
        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_INVDATE"

        ' Selects invoices from the start of the From day up to the To date, where the upper bound
        ' is formatted by RetDBDateFormatTime. The currency is always part of the filter. BadDebt
        ' = False is added only when bad debts are excluded, and CUST_CODE is added only when a
        ' customer code was entered.
        StrFilter = "(INVDATE >= '" & SysFunc.RetDBDateFormat(StrTransDateFrom.Date) & "' AND" &
                    " INVDATE <= '" & SysFunc.RetDBDateFormatTime(StrTransDateTo.Date) & "')"
        StrFilter = StrFilter.ToString & " AND CURRENCY = " & SysFunc.PrepareStr(StrCurrency.ToString)
        If ChkBadDebt.Checked = False Then
            StrFilter = StrFilter.ToString & " AND BadDebt = False"
        End If
        If StrCustCode.ToString.Trim.Length > 0 Then
            StrFilter = StrFilter.ToString & " AND CUST_CODE = " & SysFunc.PrepareStr(StrCustCode.ToString)
        End If
        SysVar.TInvoiceTable.SetFilter(StrFilter.ToString, True)

        SysVar.TInvoiceTable.First()

        ' Walks every filtered invoice, but only those with Posted set produce rows. Unposted
        ' invoices are skipped, and the Next at the bottom still advances past them.
        While SysVar.TInvoiceTable.EndOfTable() = False
            If DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "Posted") = True Then
                StrTotal = 0
                StrTax1 = 0
                StrAmount1 = 0
                StrFsAmt = 0
                StrOsc = 0
                ' The invoice number is the key used to find this invoice's detail lines and its
                ' transactions.
                ILong4 = DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "Invoice")
                SysVar.TInvDetTable.ActiveIndex = "INVDET_INVOICE"
                ' Find positions the detail table on this invoice's lines in INVDET_INVOICE order.
                ' The loop then keeps going only while the Invoice field still matches, so it
                ' stops at the first line that belongs to another invoice.
                SysVar.TInvDetTable.Find("INVOICE:" & ILong4, "INVDET_INVOICE", False, False)
                While SysVar.TInvDetTable.EndOfTable() = False And ILong4 = DBFOpen.GetInt64Data(SysVar.TInvDetTable, "Invoice")
                    StrOsc += DBFOpen.GetDoubleData(SysVar.TInvDetTable, "OtherCharges")
                    StrAmount1 += DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Amount")
                    StrTax1 += DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Gst")
                    StrFsAmt += DBFOpen.GetDoubleData(SysVar.TInvDetTable, "FsAmt")
                    StrTotal += DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Total")
                    ' Each running sum is rounded to two decimals after every line, so
                    ' floating-point drift does not build up. For example, 0.1 + 0.2 is stored as
                    ' 0.3.
                    StrAmount1 = Math.Round(StrAmount1, 2)
                    StrTax1 = Math.Round(StrTax1, 2)
                    StrFsAmt = Math.Round(StrFsAmt, 2)
                    StrOsc = Math.Round(StrOsc, 2)
                    StrTotal = Math.Round(StrTotal, 2)
                    SysVar.TInvDetTable.Next()
                End While
                ' The invoice's rounded sums are added to the report totals. Fuel and other
                ' charges are totalled only here, because debit note rows never add to them.
                StrTotalInvAmt += StrTotal
                StrTotalTax += StrTax1
                StrTotFsAmt += StrFsAmt
                StrTotOscAmt += StrOsc
                StrTotTranAmt += StrAmount1
                StrTotTranAmt = Math.Round(StrTotTranAmt, 2)
                StrTotalTax = Math.Round(StrTotalTax, 2)
                StrTotFsAmt = Math.Round(StrTotFsAmt, 2)
                StrTotOscAmt = Math.Round(StrTotOscAmt, 2)
                StrTotalInvAmt = Math.Round(StrTotalInvAmt, 2)

                'GET TOTAL AMOUNT PAID FOR THE CURRETN INVOICE ONLY
                StrBalance = 0.0
                SysVar.TTransTable.ActiveIndex = "TRANS_INVOICE"
                SysVar.TTransTable.Find("INVOICE:" & ILong4, "TRANS_INVOICE", False, False)
                While SysVar.TTransTable.EndOfTable() = False And ILong4 = DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice")
                    StrBalance += DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                    StrBalance = Math.Round(StrBalance, 2)
                    SysVar.TTransTable.Next()
                End While
                StrTotBalance += StrBalance
                StrTotBalance = Math.Round(StrTotBalance, 2)
                ITtlCnt += 1
                ' A null invoice date prints as a blank cell instead of a formatted date.
                If SysVar.TInvoiceTable.Get("InvDate").IsNull = True Then
                    TPH.Cells(ICount, 0).Text = " "
                Else
                    TPH.Cells(ICount, 0).Text = Format(SysVar.TInvoiceTable.Get("InvDate").Value, "MMM dd, yyyy")
                End If
                ' "######0" prints the invoice number with no thousands separators and at least
                ' one digit.
                TPH.Cells(ICount, 1).Text = Format(ILong4, "######0")
                ' The customer column shows the name returned by GetCustomerName for the invoice's
                ' Cust_Code, not the code itself.
                TPH.Cells(ICount, 2).Text = SysFunc.GetCustomerName(DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Code").ToString)
                TPH.Cells(ICount, 3).Text = Format(StrAmount1, "$###,###,##0.00")
                TPH.Cells(ICount, 4).Text = Format(StrOsc, "$###,###,##0.00")
                TPH.Cells(ICount, 5).Text = Format(StrTax1, "$###,###,##0.00")
                TPH.Cells(ICount, 6).Text = Format(StrFsAmt, "$###,###,##0.00")
                TPH.Cells(ICount, 7).Text = Format(StrTotal, "$###,###,##0.00")
                TPH.Cells(ICount, 8).Text = Format(StrBalance, "$###,###,##0.00")
                TPH.Rows(ICount).Style.Font = New Font("Times New Roman", 9, FontStyle.Regular)
                ICount = ICount + 1

                ' A second pass over the same invoice's transactions adds its debit note rows
                ' directly under the invoice row.
                SysVar.TTransTable.ActiveIndex = "TRANS_INVOICE"
                SysVar.TTransTable.Find("INVOICE:" & ILong4, "TRANS_INVOICE", False, False)
                While SysVar.TTransTable.EndOfTable() = False And ILong4 = DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice")
                    'FOR NOW, THERER ARE NO OTHER TYPES OF DEBIT NOTE, SO W/ THE CONDITION GIVEN BELOW IS USED THAN SHOULD BE FOR NOW
                    'TRANSACTION TYPE DEBIT NOTE ARE PRINTED HERE IF ANY
                    If DBFOpen.GetStrData(SysVar.TTransTable, "TransType") = "X" Then
                        ' For type X, the amount is Total minus GstAmount. For example, Total 113
                        ' and GST 13 gives an amount of 100, which adds 100 to the amount total,
                        ' 13 to the tax total and 113 to the invoice total. Columns 4, 6 and 8 are
                        ' left blank on this row.
                        StrAmount1 = DBFOpen.GetDoubleData(SysVar.TTransTable, "Total") - DBFOpen.GetDoubleData(SysVar.TTransTable, "GstAmount")
                        StrTotTranAmt += StrAmount1
                        StrTotalTax += DBFOpen.GetDoubleData(SysVar.TTransTable, "GstAmount")
                        StrTotalInvAmt += DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                        If SysVar.TTransTable.Get("TransDate").IsNull = True Then
                            TPH.Cells(ICount, 0).Text = " "
                        Else
                            TPH.Cells(ICount, 0).Text = Format(SysVar.TTransTable.Get("TransDate").Value, "MMM dd, yyyy")
                        End If
                        TPH.Cells(ICount, 1).Text = Format(ILong4, "######0")
                        TPH.Cells(ICount, 2).Text = "Debit Note"
                        TPH.Cells(ICount, 3).Text = Format(StrAmount1, "$###,###,##0.00")
                        TPH.Cells(ICount, 5).Text = Format(DBFOpen.GetDoubleData(SysVar.TTransTable, "GstAmount"), "$###,###,##0.00")
                        TPH.Cells(ICount, 7).Text = Format(DBFOpen.GetDoubleData(SysVar.TTransTable, "Total"), "$###,###,##0.00")
                        TPH.Rows(ICount).Style.Font = New Font("Times New Roman", 9, FontStyle.Regular)
                        ICount = ICount + 1
                        StrTotTranAmt = Math.Round(StrTotTranAmt, 2)
                        StrTotalTax = Math.Round(StrTotalTax, 2)
                        StrTotFsAmt = Math.Round(StrTotFsAmt, 2)
                        StrTotalInvAmt = Math.Round(StrTotalInvAmt, 2)
                    End If
                    ' A type Y row is also labelled "Debit Note", and its figures are worked
                    ' through sign changes.
                    If DBFOpen.GetStrData(SysVar.TTransTable, "TransType") = "Y" Then
                        'FOR NOW, THERER ARE NO OTHER TYPES OF DEBIT NOTE, SO W/ THE CONDITION GIVEN BELOW IS USED THAN SHOULD BE FOR NOW
                        'TRANSACTION TYPE DEBIT NOTE ARE PRINTED HERE IF ANY
                        StrTax1 = DBFOpen.GetDoubleData(SysVar.TTransTable, "GstAmount") * -1
                        StrAmount1 = DBFOpen.GetDoubleData(SysVar.TTransTable, "Total") * -1
                        StrAmount1 = StrAmount1 - StrTax1
                        StrTotTranAmt -= StrAmount1
                        StrTotalTax -= StrTax1
                        StrTotalInvAmt += DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                        ' Flips the amount back to the stored sign for display, giving -100 in the
                        ' example, to match the GST and total columns, which print the stored
                        ' values.
                        StrAmount1 = StrAmount1 * -1
                        If SysVar.TTransTable.Get("TransDate").IsNull = True Then
                            TPH.Cells(ICount, 0).Text = " "
                        Else
                            TPH.Cells(ICount, 0).Text = Format(SysVar.TTransTable.Get("TransDate").Value, "MMM dd, yyyy")
                        End If
                        TPH.Cells(ICount, 1).Text = Format(ILong4, "######0")
                        TPH.Cells(ICount, 2).Text = "Debit Note"
                        TPH.Cells(ICount, 3).Text = Format(StrAmount1, "$###,###,##0.00")
                        TPH.Cells(ICount, 5).Text = Format(DBFOpen.GetDoubleData(SysVar.TTransTable, "GstAmount"), "$###,###,##0.00")
                        TPH.Cells(ICount, 7).Text = Format(DBFOpen.GetDoubleData(SysVar.TTransTable, "Total"), "$###,###,##0.00")
                        TPH.Rows(ICount).Style.Font = New Font("Times New Roman", 9, FontStyle.Regular)
                        ICount = ICount + 1
                        StrTotTranAmt = Math.Round(StrTotTranAmt, 2)
                        StrTotalTax = Math.Round(StrTotalTax, 2)
                        StrTotFsAmt = Math.Round(StrTotFsAmt, 2)
                        StrTotalInvAmt = Math.Round(StrTotalInvAmt, 2)
                    End If
                    SysVar.TTransTable.Next()
                End While
            End If
            SysVar.TInvoiceTable.Next()
        End While
        ' The totals row goes in the first unused row. When no posted invoice matched, that is row
        ' 1, and it shows all zeros.
        TPH.Cells(ICount, 0).Text = "TOTALS:"
        TPH.Cells(ICount, 3).Text = Format(StrTotTranAmt, "$###,###,##0.00")
        TPH.Cells(ICount, 4).Text = Format(StrTotOscAmt, "$###,###,##0.00")
        TPH.Cells(ICount, 5).Text = Format(StrTotalTax, "$###,###,##0.00")
        TPH.Cells(ICount, 6).Text = Format(StrTotFsAmt, "$###,###,##0.00")
        TPH.Cells(ICount, 7).Text = Format(StrTotalInvAmt, "$###,###,##0.00")
        TPH.Cells(ICount, 8).Text = Format(StrTotBalance, "$###,###,##0.00")
        TPH.Rows(ICount).Style.Font = New Font("Times New Roman", 9, FontStyle.Bold)
        ICount = ICount + 1
        ' These cell defaults, padding and one-point black lines apply to every cell of the grid,
        ' including the heading and totals rows.
        TPH.CellStyle.FontSize = 9
        TPH.CellStyle.Padding.All = CType("1mm", Unit)
        TPH.Style.Borders.All = New LineDef(CType("1pt", Unit), Color.Black)
        TPH.Style.GridLines.All = New LineDef(CType("1pt", Unit), Color.Black)
        TPH.Style.GridLines.Horz = New LineDef(CType("1pt", Unit), Color.Black)
        TPH.Style.GridLines.Vert = New LineDef(CType("1pt", Unit), Color.Black)
        ' Adds the grid to the document body. The caller's Generate call then lays it out across
        ' pages.
        Pdoc.Body.Children.Add(TPH)
        TPH = Nothing
        TILH = Nothing
        ' Removes the date, currency, bad-debt and customer filter from the shared invoice table,
        ' so other code that uses the table sees every record again.
        SysVar.TInvoiceTable.ResetFilter()

        ICount = 0
        StrTotalInvAmt = 0.0
        StrTotalTax = 0.0
        StrTotTranAmt = 0.0
        StrTotFsAmt = 0.0
        StrTotal = 0.0
        StrTax1 = 0.0
        StrAmount1 = 0.0
        ITtlCnt = 0
        StrFsAmt = 0.0
        StrCurrency = Nothing
        StrTransDateFrom = #12:00:00 AM#
        StrTransDateTo = #12:00:00 AM#
        StrBalance = 0.0
        StrTotBalance = 0.0
        ILong4 = 0
        StrOsc = 0.0
        StrTotOscAmt = 0.0
        StrFilter = Nothing
        GC.Collect()
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Double-clicking the box and pressing F5 in it both open the same customer lookup.
    ''' </summary>
    Private Sub txtCust_Code_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCust_Code.DoubleClick
        LookCustomer()
    End Sub

    Private Sub txtCust_Code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCust_Code.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookCustomer()
        End If
    End Sub

    ''' <summary>
    ''' Uppercases and trims the code, pads it to 20 characters and looks it up on the
    ''' CUSTOMER_CUSTCODE index. When found, the company name appears in the label. When not found,
    ''' the box is cleared and e.Cancel keeps focus in it. An empty box passes, and the report then
    ''' covers all customers.
    ''' </summary>
    Private Sub txtCust_Code_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCust_Code.Validating
        Dim StrCustCode As String

        StrCustCode = txtCust_Code.Text.ToString.ToUpper.Trim

        ' Clears the previous name first, so no stale name stays shown when the box is empty or
        ' the code is not found.
        lblCustName.ResetText()

        If StrCustCode.ToString.Length > 0 Then
            If StrCustCode.ToString.Length < 20 Then StrCustCode = SysFunc.FillInSpace(StrCustCode.ToString, 20)

            If SysVar.TCustomerTable.Find("CUST_CODE:" & SysFunc.PrepareStr(StrCustCode.ToString), "CUSTOMER_CUSTCODE", False, False) = True Then
                lblCustName.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
            Else
                MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                txtCust_Code.Text = ""
                e.Cancel = True
            End If
        End If
        StrCustCode = Nothing
    End Sub

End Class
