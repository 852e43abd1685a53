' Builds a customer sales totals report in the shared C1Preview document Pdoc, then previews it
' modally or passes it to a non-modal print form. The user sets an invoice date range, a currency,
' an optional customer code and whether bad debt counts. Preview and Print both check the dates,
' disable the inputs, call PrCustTotals to fill Pdoc, generate it, show it, then clear Pdoc and
' enable the inputs again. PrCustTotals filters the shared invoice table, walks it in
' customer-code order, adds up posted invoice totals per customer into table rows, and ends with a
' grand total row.
Imports C1.C1Preview

Public Class PrCustTot

    ''' <summary>
    ''' Opens the LookCust browser seeded with the typed code. The chosen code comes back through
    ''' SysVar.iStrData, which is reset first so a value left from an earlier lookup is not reused.
    ''' Only an OK result replaces the text box contents, so Cancel keeps the current code.
    ''' </summary>
    Private Sub LookCustomer()

        SysVar.iStrData = " "

        Dim fLook As New LookCust(txtCust_Code.Text.ToString)


        If fLook.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.txtCust_Code.Text = SysVar.iStrData.ToString

        End If
        fLook.Dispose()

    End Sub


    ''' <summary>
    ''' Pdoc is disposed here, so no report can be built after the form starts closing.
    ''' </summary>
    Private Sub PrCustTot_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    Private Sub PrCustTot_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Enter acts like Tab and moves focus to the next control. Handled stops the Enter key
        ' from being processed further.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")

        End If

    End Sub

    Private Sub PrCustTot_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ToolTip.SetToolTip(btnExit, "Close and Exit Display Customer Sales Totals")
        ToolTip.SetToolTip(btnPrint, "Print Customer Sales Totals to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Customer Sales Totals on screen")
        ToolTip.SetToolTip(C1DFromDate, "Enter From Invoice Date to Display Customer Sales Totals From")
        ToolTip.SetToolTip(C1DToDate, "Enter To Invoice Date to Display Customer Sales Totals TO")
        ToolTip.SetToolTip(ChkBadDebt, "Include Invoices Marked as Bad Debt")
        ToolTip.SetToolTip(txtCust_Code, "Enter Customer Code - Press F5 or Double Click to Search / Browse Customer File")
        ToolTip.SetToolTip(Me.CmbCurrency, "Select Currency to print/display Customer Sales totals")


        ' The default range runs from 30 days before today through today.
        C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)

        C1DToDate.Value = Now.Date

        txtCust_Code.CharacterCasing = CharacterCasing.Upper

        ' If the default currency is not in the list, FindStringExact returns -1 and the combo is
        ' left with no selection.
        CmbCurrency.SelectedIndex = CmbCurrency.FindStringExact(GetDefaultCurrency)

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        Me.Close()
    End Sub


    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click


        ' Null dates are rejected before the range check, because the Date conversion below needs
        ' a value in both pickers.
        If Me.C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Invoice Date!", MsgBoxStyle.OkOnly, "TO Invoice Date Validation")
            Exit Sub
        End If


        If Me.C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Invoice Date!", MsgBoxStyle.OkOnly, "From Invoice Date Validation")
            Exit Sub
        End If

        Dim dFrom, dTo As Date

        dFrom = Me.C1DFromDate.Value
        dTo = C1DToDate.Value


        ' Only the date parts are compared, so times are ignored. Equal From and To dates pass and
        ' give a one-day range.
        If DateTime.Compare(dFrom.Date, dTo.Date) > 0 Then
            MsgBox("Error in Invoice Date Date Range!", MsgBoxStyle.OkOnly, "Invoice Date Date Range Validation")
            Exit Sub
        End If


        Cursor.Current = Cursors.WaitCursor

        ' The inputs stay disabled while the report is built, so the criteria cannot change
        ' partway and a second run cannot start on the same Pdoc.
        btnPrint.Enabled = False
        btnPreview.Enabled = False
        btnExit.Enabled = False

        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False
        CmbCurrency.Enabled = False
        txtCust_Code.Enabled = False
        ' PrCustTotals only adds content to Pdoc. Generate lays it out into pages. Clear
        ' afterwards empties the document so the next run does not add to this report.
        PrCustTotals()

        Pdoc.Generate()

        Dim fNew As New PreviewNew(Pdoc, "Print Customer Sales Totals", False)

        ' ShowDialog blocks until the preview closes, so Pdoc is cleared only after the user is
        ' done viewing it.
        fNew.ShowDialog(Me)
        fNew.Dispose()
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


        dTo = Nothing : dFrom = Nothing

    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        If Me.C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Invoice Date!", MsgBoxStyle.OkOnly, "TO Invoice Date Validation")
            Exit Sub
        End If

        If Me.C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Invoice Date!", MsgBoxStyle.OkOnly, "From Invoice Date Validation")
            Exit Sub
        End If

        Dim dFrom, dTo As Date

        dFrom = Me.C1DFromDate.Value
        dTo = C1DToDate.Value

        If DateTime.Compare(dFrom.Date, dTo.Date) > 0 Then
            MsgBox("Error in Invoice Date Date Range!", MsgBoxStyle.OkOnly, "Invoice Date Date Range Validation")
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

        PrCustTotals()

        Pdoc.Generate()

        Dim fNew As New PreviewNew(Pdoc, "Print Customer Sales Totals", True)
        ' Show returns at once, unlike ShowDialog in the preview handler, so the Dispose and Clear
        ' lines below run immediately afterwards.
        fNew.Show(Me)
        fNew.Dispose()

        Pdoc.Clear()
        GC.Collect()

        ' Returns focus to this form after the print form has been opened.
        Focus()

        Cursor.Current = Cursors.Default

        btnPrint.Enabled = True
        btnPreview.Enabled = True
        btnExit.Enabled = True

        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True
        txtCust_Code.Enabled = True
        CmbCurrency.Enabled = True

        dTo = Nothing : dFrom = Nothing

    End Sub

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
    ''' An empty code is accepted and means every customer. A non-empty code is trimmed, uppercased
    ''' and, if shorter than 20 characters, passed through FillInSpace with 20 before the indexed
    ''' Find, the same treatment PrCustTotals gives it.
    ''' </summary>
    Private Sub txtCust_Code_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCust_Code.Validating

        Dim sCustCode As String
        sCustCode = txtCust_Code.Text.ToString.ToUpper.Trim

        ' The name label is cleared first, so an empty or unknown code never shows the previous
        ' customer's name.
        Me.lblCustName.ResetText()

        If sCustCode.ToString.Length > 0 Then
            If sCustCode.ToString.Length < 20 Then
                sCustCode = FillInSpace(sCustCode.ToString, 20)
            End If


            If SysVar.TCustomerTable.Find("CUST_CODE:" & PrepareStr(sCustCode.ToString), "CUSTOMER_CUSTCODE", False, False) Then
                lblCustName.Text = GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
            Else
                MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                txtCust_Code.Text = ""
                ' Cancelling the validation keeps focus in the box after the unknown code is
                ' cleared.
                e.Cancel = True
            End If

        End If

        sCustCode = Nothing

    End Sub

    ''' <summary>
    ''' Puts a three-row page header and a body table into Pdoc. The body has a column header row,
    ''' one row per customer with posted sales, a spanned blank row and a TOTAL row. The invoice
    ''' filter is removed before returning.
    ''' </summary>
    Private Sub PrCustTotals()

        Dim nRows As Integer
        Dim nFont As New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)

        Dim sCustCode As String
        Dim sCurrency As String

        sCustCode = txtCust_Code.Text.ToString.Trim
        sCurrency = CmbCurrency.Text.ToString

        ' The code is padded here as it is during validation, so the CUST_CODE filter below uses
        ' the same form as the lookup.
        If sCustCode.ToString.Length > 0 Then
            If sCustCode.ToString.Length < 20 Then
                sCustCode = FillInSpace(sCustCode.ToString, 20)
            End If
        End If

        Cursor.Current = Cursors.WaitCursor

        'Header Table (cust name, cust code) Body Table - Invoice Info


        Dim tblHead As New C1.C1Preview.RenderTable(Pdoc)

        Dim tblBody As New C1.C1Preview.RenderTable(Pdoc)

        nRows = 0


        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"

        Pdoc.Style.FontName = "Times New Roman"

        ' The table is moved to its first record so that the company name read for the header
        ' comes from that row.
        SysVar.TSysValueTable.First()

        ' As the page header, tblHead repeats on every page. The [PageNo] and [PageCount] tags in
        ' cell (1,2) are filled in when the document is generated.
        Pdoc.PageLayout.PageHeader = tblHead

        tblHead.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.Proportional
        tblHead.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.Proportional
        tblHead.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Proportional

        tblHead.Style.Spacing.Bottom = "2mm"

        tblHead.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Near
        tblHead.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        tblHead.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Far


        ' Rows 0 and 2 span all three columns so the company name and the criteria line are
        ' centred across the page.
        tblHead.Cells(0, 0).SpanCols = 3
        tblHead.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        tblHead.Cells(0, 0).Text = GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        tblHead.Cells(0, 0).Style.FontSize = 12
        tblHead.Cells(0, 0).Style.FontBold = True
        tblHead.Cells(0, 0).Style.FontUnderline = True

        tblHead.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        tblHead.Cells(1, 0).Style.FontBold = True

        tblHead.Cells(1, 1).Text = "CUSTOMER SALES TOTALS"
        tblHead.Cells(1, 1).Style.FontBold = True
        tblHead.Cells(1, 1).Style.FontSize = 12

        tblHead.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        tblHead.Cells(1, 2).Style.FontBold = True
        tblHead.Rows(1).Style.FontSize = 10

        tblHead.Cells(2, 0).SpanCols = 3
        tblHead.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        tblHead.Cells(2, 0).Text = ("From Invoice Date: " & Format(Me.C1DFromDate.Value, "MMM dd, yyyy") & _
                                    "  To: " & Format(Me.C1DToDate.Value, "MMM dd, yyyy") & _
                                    "   CURRENCY: " & sCurrency.ToString) & IIf(ChkBadDebt.Checked, "  Include Bad Debt", " ")
        tblHead.Cells(2, 0).Style.FontBold = True
        tblHead.Rows(2).Style.FontSize = 10

        nRows = 0

        ' Marks row 0 as a header row that repeats at the top of each page the table runs onto.
        tblBody.RowGroups(0, 1).PageHeader = True

        tblBody.Cols(0).Width = 5
        tblBody.Cols(1).Width = 1.7
        tblBody.Cols(2).Width = 1.2

        tblBody.Cells(0, 0).Text = "CUSTOMER NAME"
        tblBody.Cells(0, 1).Text = "CUSTOMER CODE"
        tblBody.Cells(0, 2).Text = "TOTAL SALES"
        tblBody.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 10, FontStyle.Bold)
        tblBody.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Far
        tblBody.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        tblBody.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        tblBody.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

        nRows = 1


        Dim sCustLast As String = "", nInvTot As Double = 0.0

        nInvTot = 0.0

        lblMsg.Visible = True
        lblMsg.Text = "Processing Customer Record: " : lblMsg.Refresh()

        Dim dFrom, dTo As Date, lPrinted As Boolean, sustname As String
        Dim nTotInv As Double

        dFrom = Me.C1DFromDate.Value
        dTo = C1DToDate.Value

        ' The customer-code index makes a customer's invoices come together, which the grouping
        ' loop below depends on.
        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_CUSTCODE"

        ' The filter starts with the inclusive INVDATE range, adds the exact customer code if one
        ' was entered and the selected currency, and leaves out bad debt invoices unless the box
        ' is checked.
        sCustLast = "(INVDATE >= '" & RetDBDateFormat(dFrom.Date) & "' AND INVDATE <= '" & RetDBDateFormatTime(dTo.Date) & "')"

        If sCustCode.ToString.Length > 0 Then
            sCustLast = sCustLast.ToString & " AND CUST_CODE = " & PrepareStr(sCustCode.ToString)
        End If

        sCustLast = sCustLast.ToString & " AND CURRENCY = " & PrepareStr(sCurrency.ToString)

        If ChkBadDebt.Checked = False Then
            sCustLast = sCustLast.ToString & " AND BadDebt = False"
        End If

        SysVar.TInvoiceTable.SetFilter(sCustLast.ToString, True)

        SysVar.TInvoiceTable.First()

        ' Each outer pass handles one customer. The inner loop consumes every following record
        ' with the same Cust_Code, so the outer loop starts the next pass on the next customer.
        While Not SysVar.TInvoiceTable.EndOfTable
            nTotInv = 0.0
            lPrinted = False

            sustname = GetStrData(SysVar.TInvoiceTable, "Cust_Code").ToString

            While Not SysVar.TInvoiceTable.EndOfTable And sustname.ToString = GetStrData(SysVar.TInvoiceTable, "Cust_Code").ToString

                ' Only posted invoices count. For example, posted totals of 100.00 and 50.25 plus
                ' an unposted 30.00 give a row of $150.25. A customer whose invoices are all
                ' unposted gets no row, because lPrinted stays False.
                If GetBooleanData(SysVar.TInvoiceTable, "Posted") Then
                    nTotInv = nTotInv + GetDoubleData(SysVar.TInvoiceTable, "Total")
                    nTotInv = Math.Round(nTotInv, 2)
                    lPrinted = True
                End If

                SysVar.TInvoiceTable.Next()

            End While

            If lPrinted Then

                lblMsg.Text = "Processing Customer Record: " & sustname.ToString.Trim : lblMsg.Refresh()

                tblBody.Cells(nRows, 0).Text = GetCustomerName(sustname.ToString).ToString
                tblBody.Cells(nRows, 1).Text = sustname.ToString.Trim
                tblBody.Cells(nRows, 2).Text = Format(nTotInv, "$###,###,###,##0.00")

                tblBody.Rows(nRows).Style.Font = nFont
                nRows = nRows + 1

                ' The grand total is rounded to two decimals after each addition, as each customer
                ' total is.
                nInvTot = nInvTot + nTotInv
                nInvTot = Math.Round(nInvTot, 2)

            End If

            ' With a single customer code, the filter already limits the records to that customer,
            ' so the loop stops after that one group.
            If sCustCode.ToString.Length > 0 Then
                Exit While
            End If

        End While

        ' The row after the last customer row is left blank and spanned as a separator. For
        ' example, with two customers in rows 1 and 2, row 3 is blank and row 4 holds the TOTAL.
        tblBody.Cells(nRows, 0).SpanCols = 3

        nRows = nRows + 1
        tblBody.Cells(nRows, 0).Text = "TOTAL:"
        tblBody.Cells(nRows, 2).Text = Format(nInvTot, "$###,###,###,##0.00")
        tblBody.Rows(nRows).Style.Font = New Font("Times New Roman", 9, FontStyle.Bold)

        nRows = nRows + 1

        ' Fonts, padding and grid lines are set once after all rows exist, so they apply to every
        ' row.
        tblBody.CellStyle.FontSize = 9
        tblBody.CellStyle.Padding.All = "1mm"
        tblBody.Style.Borders.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        tblBody.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        tblBody.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", Color.Black)
        tblBody.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", Color.Black)

        ' Adding the table to Body is the only way this method passes its result on. The caller's
        ' Generate lays out whatever is in Body at that point.
        Pdoc.Body.Children.Add(tblBody)

        lblMsg.Visible = False

        tblBody = Nothing : tblHead = Nothing

        ' The filter is removed so other code using the shared invoice table sees every record
        ' again. The active index stays INVOICE_CUSTCODE.
        SysVar.TInvoiceTable.ResetFilter()

        nFont = Nothing : nRows = Nothing : sCustCode = Nothing
        dFrom = Nothing : dTo = Nothing : lPrinted = Nothing : sustname = Nothing
        nTotInv = Nothing : sCustLast = Nothing : sCurrency = Nothing
        nInvTot = Nothing

        GC.Collect()

        lblMsg.Visible = False
        Cursor.Current = Cursors.Default

    End Sub

End Class
