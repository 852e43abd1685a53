' Lets the user print or preview a booking list, with an optional customer code, built as a C1
' preview document from the invoice and invoice-detail tables. The user picks an invoice date
' range, a currency and, if wanted, a customer code, which is checked against the customer table
' while it is being validated. Both buttons check the dates, lock the inputs, call PrCustBook to
' fill the shared Pdoc document, generate it, hand it to PreviewNew, and then clear Pdoc so the
' next run starts from an empty document. PrCustBook filters the invoice table, takes consecutive
' invoices sharing a customer code as one block, and scans each invoice's detail rows. Only
' details with a booking are printed, each block gets a totals row, and a grand total row comes
' last.
Imports System.IO
Imports System.ComponentModel
Imports C1.C1Preview

Public Class PrBook

#Region "CREATE INSTANCE"

    Public Sub New()
        InitializeComponent()
    End Sub

#End Region

#Region "FUNCTIONS DEFINITIONS"

    ''' <summary>
    ''' SysVar.iStrData is how LookCust hands back the chosen code, so it is set to a single space
    ''' before the dialog opens. It is copied into the textbox only when the dialog returns OK, so
    ''' Cancel leaves the current text untouched.
    ''' </summary>
    Private Sub LookCustomer()

        '=================================================
        'Lookup Customer File
        '=================================================
        SysVar.iStrData = " "
        Dim lookCustomerForm As New LookCust(Me.txtCust_Code.Text.ToString)
        If lookCustomerForm.ShowDialog = Windows.Forms.DialogResult.OK Then Me.txtCust_Code.Text = SysVar.iStrData.ToString
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
        ' explicitly.
        lookCustomerForm.Dispose()

    End Sub

    ''' <summary>
    ''' Pdoc is disposed only here, when the form closes, because both report buttons reuse the same
    ''' document for every run while the form is open.
    ''' </summary>
    Private Sub PrBook_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        '=================================================
        'Dispose Objects & Variables
        '=================================================
        Pdoc.Dispose()

        '=================================================
        'Reclaims memory from unused objects
        '=================================================
        GC.Collect()

    End Sub

    ''' <summary>
    ''' Pressing Enter is marked handled and replaced by a Tab keystroke, so Enter moves focus to
    ''' the next control instead of doing its default action.
    ''' </summary>
    Private Sub PrBook_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        '=================================================
        'Convert the Enter Key Press to a tab
        ' =================================================
        If (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If

    End Sub

    ''' <summary>
    ''' Sets the tooltips and the default selections: the date range covers the last 30 days up to
    ''' today, so a to date on the 31st of a 31-day month gives a from date on the 1st.
    ''' </summary>
    Private Sub PrBook_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        '=================================================
        'Setup Help Tips =================================
        '=================================================
        ToolTip.SetToolTip(Me.btnExit, "Close and Exit Print Booking List")
        ToolTip.SetToolTip(Me.btnPrint, "Print Booking List to Printer")
        ToolTip.SetToolTip(Me.btnPreview, "Preview Booking List on Screen")
        ToolTip.SetToolTip(Me.C1DFromDate, "Enter From Invoice date to Print")
        ToolTip.SetToolTip(Me.C1DToDate, "Enter To Invoice Date")
        ToolTip.SetToolTip(Me.txtCust_Code, "Enter Customer Code - Press F5 or Double Click to Search / Browse Customer File")
        ToolTip.SetToolTip(Me.CmbCurrency, "Select Currency to print booking list for")

        '=================================================
        'Setup Defaults
        '=================================================
        Me.C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        Me.C1DToDate.Value = Now.Date
        ' Upper-case entry matches the upper-casing that txtCust_Code_Validating applies before it
        ' looks up the customer.
        Me.txtCust_Code.CharacterCasing = CharacterCasing.Upper
        ' FindStringExact returns -1 when the default currency is not in the list, which leaves
        ' the combo with no selection.
        Me.CmbCurrency.SelectedIndex = Me.CmbCurrency.FindStringExact(SysFunc.GetDefaultCurrency)

        '=================================================
        'Set Cursor & Configure Screen
        '=================================================
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub btnExit_Click(sender As Object, e As System.EventArgs) Handles btnExit.Click

        '=================================================
        'Close Form
        ' =================================================
        Me.Close()

    End Sub

    ''' <summary>
    ''' Both dates are checked for DBNull before CDate converts them, because CDate cannot convert a
    ''' null value. Only the date parts are compared, so equal dates pass and select a single day.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreview.Click

        '============================================================
        'Validate Input
        ' ============================================================

        Dim FromDate As Date
        Dim ToDate As Date

        If Me.C1DFromDate.ValueIsDbNull = True Then
            MsgBox("Please enter a valid From Invoice date.", MsgBoxStyle.Critical, "From Invoice Date Validation")
            Exit Sub
        End If

        If Me.C1DToDate.ValueIsDbNull = True Then
            MsgBox("Please enter a valid To Invoice date.", MsgBoxStyle.Critical, "To Invoice Date Validation")
            Exit Sub
        End If

        ToDate = CDate(Me.C1DToDate.Value)
        FromDate = CDate(Me.C1DFromDate.Value)

        If FromDate.Date > ToDate.Date Then
            MsgBox("Error in Invoice Date Range!", MsgBoxStyle.OkOnly, "Invoice Date Validation")
            Exit Sub
        End If

        '=================================================
        'Configure Screen
        '=================================================
        Cursor.Current = Cursors.WaitCursor
        ' All inputs and buttons, Exit included, stay disabled while the report is built so the
        ' criteria cannot change and no second run can start. They are enabled again at the end of
        ' this handler.
        Me.btnPrint.Enabled = False
        Me.btnPreview.Enabled = False
        Me.btnExit.Enabled = False
        Me.C1DToDate.Enabled = False
        Me.C1DFromDate.Enabled = False
        Me.txtCust_Code.Enabled = False
        Me.CmbCurrency.Enabled = False

        '=================================================
        'Generate Report
        '=================================================
        PrCustBook()
        ' PrCustBook only sets the page header and adds the body table. Generate lays the document
        ' out into pages, and that must happen before the preview can show it.
        Pdoc.Generate()

        '=================================================
        'Setup Print Preview Form
        '=================================================
        Cursor.Current = Cursors.Default
        ' The final argument is False here and True in btnPrint_Click. ShowDialog blocks until the
        ' preview is closed, so the cleanup below runs only after the user has finished with it.
        Dim previewForm As New PreviewNew(Pdoc, "Print Booking List", False)
        previewForm.ShowDialog(Me)

        '=================================================
        'Dispose Objects & Variables
        '=================================================
        previewForm.Dispose()
        ' Clearing removes the generated content so the next PrCustBook call builds into an empty
        ' document instead of adding a second table after the first.
        Pdoc.Clear()

        '=================================================
        'Reclaims memory from unused objects
        '=================================================
        GC.Collect()
        Cursor.Current = Cursors.Default

        '=================================================
        'Reset screen
        '=================================================
        Me.btnPrint.Enabled = True
        Me.btnPreview.Enabled = True
        Me.btnExit.Enabled = True
        Me.C1DToDate.Enabled = True
        Me.C1DFromDate.Enabled = True
        Me.txtCust_Code.Enabled = True
        Me.CmbCurrency.Enabled = True

        '=================================================
        'Reset Variables
        '=================================================
        ToDate = #12:00:00 AM#
        FromDate = #12:00:00 AM#

    End Sub

    ''' <summary>
    ''' Runs the same validation and build steps as btnPreview_Click. The dates are assigned from
    ''' Value without CDate, and the preview gets True as its last argument and is opened with Show,
    ''' which returns without waiting.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As System.EventArgs) Handles btnPrint.Click

        '============================================================
        'Validate Input
        ' ============================================================

        If Me.C1DFromDate.ValueIsDbNull = True Then
            MsgBox("Please enter a valid From Invoice date.", MsgBoxStyle.Critical, "From Invoice Date Validation")
            Exit Sub
        End If

        If Me.C1DToDate.ValueIsDbNull = True Then
            MsgBox("Please enter a valid To Invoice date.", MsgBoxStyle.Critical, "To Invoice Date Validation")
            Exit Sub
        End If

        Dim ToDate As Date
        Dim FromDate As Date

        ToDate = Me.C1DToDate.Value
        FromDate = Me.C1DFromDate.Value

        If FromDate.Date > ToDate.Date Then
            MsgBox("Error in Invoice Date Range!", MsgBoxStyle.OkOnly, "Invoice Date Validation")
            Exit Sub
        End If

        '=================================================
        'Configure Screen
        '=================================================
        Cursor.Current = Cursors.WaitCursor
        Me.btnPrint.Enabled = False
        Me.btnPreview.Enabled = False
        Me.btnExit.Enabled = False
        Me.C1DToDate.Enabled = False
        Me.C1DFromDate.Enabled = False
        Me.txtCust_Code.Enabled = False
        Me.CmbCurrency.Enabled = False

        '=================================================
        'Generate Report
        '=================================================
        PrCustBook()
        Pdoc.Generate()

        '=================================================
        'Setup Print Preview Form
        '=================================================
        Dim previewForm As New PreviewNew(Pdoc, "Print Booking List", True)
        previewForm.Show(Me)

        '=================================================
        'Dispose Objects & Variables
        '=================================================
        previewForm.Dispose()
        Pdoc.Clear()

        '=================================================
        'Reclaims memory from unused objects
        '=================================================
        GC.Collect()

        '=================================================
        'Reset screen
        '=================================================
        Me.Focus()
        Cursor.Current = Cursors.Default
        Me.btnPrint.Enabled = True
        Me.btnPreview.Enabled = True
        Me.btnExit.Enabled = True
        Me.C1DToDate.Enabled = True
        Me.C1DFromDate.Enabled = True
        Me.CmbCurrency.Enabled = True
        Me.txtCust_Code.Enabled = True

    End Sub

    ''' <summary>
    ''' A double-click and F5 both open the same customer lookup.
    ''' </summary>
    Private Sub txtCust_Code_DoubleClick(sender As Object, e As System.EventArgs) Handles txtCust_Code.DoubleClick

        '============================================================
        'LookUP on Double Click
        ' ============================================================
        Call LookCustomer()

    End Sub

    Private Sub txtCust_Code_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCust_Code.KeyDown

        '============================================================
        'Lookup on F5
        ' ============================================================
        If e.KeyCode = Keys.F5 Then
            ' Marking F5 handled keeps the key from going on to the textbox after the lookup.
            e.Handled = True
            Call LookCustomer()
        End If

    End Sub

    ''' <summary>
    ''' An empty code is allowed and means no customer filter. A non-empty code is trimmed,
    ''' upper-cased and brought to length 20 by FillInSpace when shorter, which is the same
    ''' treatment PrCustBook gives the code before filtering. A code of 20 or more characters is
    ''' used unchanged.
    ''' </summary>
    Private Sub txtCust_Code_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtCust_Code.Validating

        '=================================================
        'Setup Variables
        ' =================================================
        Dim CustToken As String

        '=================================================
        'Ensure Customer Code is entered in UPPER CASE
        ' & Validate Customer Code
        '=================================================
        CustToken = Me.txtCust_Code.Text.ToString.ToUpper.Trim
        ' The name label is cleared first, so it shows a name only after a successful lookup of
        ' the current code.
        Me.lblCustName.ResetText()

        If CustToken.ToString.Length > 0 Then

            If CustToken.ToString.Length < 20 Then
                CustToken = FillInSpace(CustToken.Trim, 20)
            End If

            ' The lookup key is "CUST_CODE:" plus the prepared code, searched on the
            ' CUSTOMER_CUSTCODE index. On a match the customer's Company is shown. On a miss the
            ' box is cleared and e.Cancel keeps focus in it; the now-empty box then passes the
            ' next validation.
            If SysVar.TCustomerTable.Find("CUST_CODE:" & PrepareStr(CustToken.ToString), "CUSTOMER_CUSTCODE", False, False) = True Then
                Me.lblCustName.Text = GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim

            Else
                MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                Me.txtCust_Code.Text = ""
                e.Cancel = True
            End If

        End If

        '=================================================
        'Dispose Variables
        '=================================================
        CustToken = Nothing

    End Sub

    ''' <summary>
    ''' Builds the report into Pdoc: a heading table used as the page header and a detail table that
    ''' goes into the body. The counter i always holds the index of the next free row in rtDetail,
    ''' and rows are added by writing to Cells(i, ...). The caller must call Pdoc.Generate
    ''' afterwards and Pdoc.Clear before the next call.
    ''' </summary>
    Private Sub PrCustBook()

        '=================================================
        'Setup Rows Counter
        ' =================================================
        Dim i As Integer = 0
        Dim CurrencyName As String = Me.CmbCurrency.Text.ToString

        '=================================================
        'Dims & Sets Fonts Type
        '=================================================
        Dim recFont = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)

        '====================================================================================================================
        'Setup report tables
        ' ====================================================================================================================
        Dim rtReportHeading As New RenderTable(Pdoc)
        Dim rtDetail As New RenderTable(Pdoc)

        '=================================================
        'Set Rows Count
        '=================================================
        i = 0

        '=================================================
        'Setup Document Layout
        '=================================================
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        '=================================================
        'Position first records
        ' =================================================
        SysVar.TSysValueTable.First()

        '=================================================
        'Render header table
        '=================================================
        Pdoc.PageLayout.PageHeader = rtReportHeading

        ' ' Setup column widths and alignment
        rtReportHeading.Cols(0).SizingMode = TableSizingModeEnum.Auto
        rtReportHeading.Cols(1).SizingMode = TableSizingModeEnum.Auto
        rtReportHeading.Cols(2).SizingMode = TableSizingModeEnum.Auto
        rtReportHeading.Style.Spacing.Bottom = "2mm"
        rtReportHeading.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        rtReportHeading.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        rtReportHeading.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right

        ' ' Headings ' Company name ------------------------------------------------------------------
        rtReportHeading.Cells(0, 0).SpanCols = 3
        rtReportHeading.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        rtReportHeading.Cells(0, 0).Text = GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        rtReportHeading.Cells(0, 0).Style.FontSize = 12
        rtReportHeading.Cells(0, 0).Style.FontBold = True
        rtReportHeading.Cells(0, 0).Style.FontUnderline = True

        ' ' Report Date --------------------------------------------------------------------------------
        rtReportHeading.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        rtReportHeading.Cells(1, 0).Style.FontBold = True


        ' ' Report Title --------------------------------------------------------------------------------
        rtReportHeading.Cells(1, 1).Text = "BOOKING LIST"
        rtReportHeading.Cells(1, 1).Style.FontBold = True
        rtReportHeading.Cells(1, 1).Style.FontSize = 12

        ' ' Page Number --------------------------------------------------------------------------------
        rtReportHeading.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        rtReportHeading.Cells(1, 2).Style.FontBold = True
        rtReportHeading.Rows(1).Style.FontSize = 10

        ' ' Date Range & Currency --------------------------------------------------------------------------------
        rtReportHeading.Cells(2, 0).SpanCols = 3
        rtReportHeading.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        rtReportHeading.Cells(2, 0).Text = "From Invoice Date: " & Format(Me.C1DFromDate.Value, "MMM dd, yyyy") & _
                                            "  To: " & Format(Me.C1DToDate.Value, "MMM dd, yyyy") & _
                                            "   CURRENCY: " & CurrencyName.ToString
        rtReportHeading.Cells(2, 0).Style.FontBold = True
        rtReportHeading.Rows(2).Style.FontSize = 10

        '=================================================
        'Setup First Const Row (Report Column Headings)
        '=================================================
        i = 0
        ' Marks row 0 as a header row group, so the column headings repeat at the top of each page
        ' the table runs onto. The six column widths add up to 8.1.
        rtDetail.RowGroups(0, 1).PageHeader = True
        rtDetail.Cols(0).Width = 1.9
        rtDetail.Cols(1).Width = 1.2
        rtDetail.Cols(2).Width = 0.9
        rtDetail.Cols(3).Width = 1.1
        rtDetail.Cols(4).Width = 1.3
        rtDetail.Cols(5).Width = 1.7

        rtDetail.Cols(3).Style.TextAlignHorz = AlignHorzEnum.Right
        rtDetail.Cols(4).Style.TextAlignHorz = AlignHorzEnum.Right
        rtDetail.Cells(0, 0).Text = "BOOKING NUMBER"
        rtDetail.Cells(0, 1).Text = "INVOICE DATE"
        rtDetail.Cells(0, 2).Text = "INVOICE #"
        rtDetail.Cells(0, 3).Text = "AMOUNT"
        rtDetail.Cells(0, 4).Text = "# OF CONTAINERS"
        rtDetail.Cells(0, 5).Text = "CONTAINER #"
        rtDetail.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 10, FontStyle.Bold)
        rtDetail.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        rtDetail.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        rtDetail.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)
        ' Detail content starts at row 1, just below the column heading row.
        i = 1

        '=================================================
        'Setup Local Variables
        '=================================================
        Dim InvDate As Date
        Dim InvDateTo As Date
        Dim Invoice As Long = 0
        Dim Filter As String
        Dim SearchFrom As Boolean
        Dim detAdded As Boolean
        ' The customer code gets the same length-20 treatment as in txtCust_Code_Validating so it
        ' equals the code used in the filter.
        Dim CustToken As String = Me.txtCust_Code.Text.ToString.Trim

        If CustToken.ToString.Length > 0 Then
            If CustToken.ToString.Length < 20 Then
                CustToken = FillInSpace(CustToken.ToString, 20)
            End If
        End If
        InvDate = CDate(Me.C1DFromDate.Value)
        InvDateTo = CDate(Me.C1DToDate.Value)
        ' The start date goes through RetDBDateFormat and the end date through
        ' RetDBDateFormatTime. The customer clause is added only when a code was entered, and the
        ' currency clause is always added, so each run covers one currency. For example, from and
        ' to on the same day with code "AB" and the chosen currency gives a one-day range for that
        ' customer only.
        Filter = "(INVDATE >= '" & RetDBDateFormat(InvDate.Date) & "' AND INVDATE <= '" & RetDBDateFormatTime(InvDateTo.Date) & "')"
        If CustToken.ToString.Length > 0 Then
            Filter = Filter.ToString & " AND CUST_CODE = " & PrepareStr(CustToken.ToString)
        End If
        Filter = Filter.ToString & " AND CURRENCY = " & PrepareStr(CurrencyName.ToString)

        '=================================================
        'Reset Cont'd Amounts
        '=================================================
        Dim CustGTotal As Double = 0
        Dim CustCGTotal As Double = 0

        '=================================================
        'Reset Filter
        '=================================================
        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_CUSTCODE"
        SysVar.TInvoiceTable.SetFilter(Filter.ToString, True)

        '=================================================
        'Position first record
        '=================================================
        SysVar.TInvoiceTable.First()
        Dim CustTotal, CustCTotal As Double
        Dim CUST_CODE As String

        ' Each pass of the outer loop handles one customer block and resets that block's totals
        ' and the two flags for it.
        Do Until SysVar.TInvoiceTable.EndOfTable
            CustTotal = 0
            CustCTotal = 0
            SearchFrom = False
            detAdded = False

            '=================================================
            'Retrieve Customer Code
            '=================================================
            CUST_CODE = GetStrData(SysVar.TInvoiceTable, "Cust_Code").ToString

            ' The inner loop takes invoices while their Cust_Code equals the code read at the
            ' start of the block. The first invoice with a different code ends the block and
            ' starts the next outer pass.
            Do While Not SysVar.TInvoiceTable.EndOfTable And CUST_CODE.ToString = GetStrData(SysVar.TInvoiceTable, "Cust_Code").ToString

                '=================================================
                'Retrieve Invoice Number
                '=================================================
                Invoice = GetInt64Data(SysVar.TInvoiceTable, "Invoice")

                '=================================================
                'Find Corresponding Detail File
                '=================================================
                SysVar.TInvDetTable.ActiveIndex = "INVDET_INVOICE"
                ' Find with the INVDET_INVOICE index positions the detail table for this invoice.
                ' The loop then reads details only while their Invoice equals the current number,
                ' and prints only those whose Booking is not blank.
                SysVar.TInvDetTable.Find("INVOICE:" & Invoice, "INVDET_INVOICE", True, False)
                Do While Not SysVar.TInvDetTable.EndOfTable And Invoice = GetInt64Data(SysVar.TInvDetTable, "Invoice")
                    If GetStrData(SysVar.TInvDetTable, "Booking").ToString.Trim.Length > 0 Then
                        ' detAdded makes the customer name row appear once per block, and only
                        ' when at least one booking detail is printed. A customer whose invoices
                        ' have no bookings adds no rows at all.
                        If Not detAdded Then
                            detAdded = True
                            rtDetail.Cells(i, 0).SpanCols = 6
                            ' The name row spans all six columns and shows the customer name
                            ' looked up from the invoice's code, followed by the trimmed code.
                            rtDetail.Cells(i, 0).Text = SysFunc.GetCustomerName(GetStrData(SysVar.TInvoiceTable, "Cust_Code").ToString) & "    " & CUST_CODE.ToString.Trim
                            rtDetail.Rows(i).Style.Font = New Font("Times New Roman", 9, FontStyle.Bold)
                            i = i + 1
                        End If

                        'Booking
                        rtDetail.Cells(i, 0).Text = GetStrData(SysVar.TInvDetTable, "Booking").ToString.Trim
                        rtDetail.Cells(i, 0).Style.Font = recFont

                        'Invoice Date
                        If SysVar.TInvoiceTable.Get("InvDate").IsNull = True Then
                            rtDetail.Cells(i, 1).Text = " "
                        Else
                            ' The invoice date comes from the current invoice record, not the
                            ' detail, and a null date prints as a blank.
                            rtDetail.Cells(i, 1).Text = Format(SysVar.TInvoiceTable.Get("InvDate").Value, "MMM dd, yyyy")
                        End If
                        rtDetail.Cells(i, 1).Style.Font = recFont

                        'Invoice #
                        rtDetail.Cells(i, 2).Text = Format(Invoice, "######0")
                        rtDetail.Cells(i, 2).Style.Font = recFont

                        'Amount 
                        rtDetail.Cells(i, 3).Text = Format(GetDoubleData(SysVar.TInvDetTable, "Amount"), "$###,###,##0.00")
                        rtDetail.Cells(i, 3).Style.Font = recFont

                        'Containers 
                        rtDetail.Cells(i, 4).Text = Format(GetInt64Data(SysVar.TInvDetTable, "Containers"), "###,###,##0")
                        rtDetail.Cells(i, 4).Style.Font = recFont

                        'BolNumber 
                        rtDetail.Cells(i, 5).Text = GetStrData(SysVar.TInvDetTable, "BolNumber").ToString.Trim
                        rtDetail.Cells(i, 5).Style.Font = recFont
                        ' Each printed detail takes one row. A non-blank Container2 adds a second
                        ' row with only column 5 filled, so such a detail moves i on by 2.
                        i = i + 1

                        'Container 2
                        If GetStrData(SysVar.TInvDetTable, "Container2").ToString.Trim.Length > 0 Then
                            'Container 2
                            rtDetail.Cells(i, 5).Text = GetStrData(SysVar.TInvDetTable, "Container2").ToString.Trim
                            rtDetail.Cells(i, 5).Style.Font = recFont
                            i = i + 1
                        End If

                        '=================================================
                        'Add to Totals
                        '=================================================
                        CustTotal = CustTotal + GetDoubleData(SysVar.TInvDetTable, "Amount")
                        CustCTotal = CustCTotal + GetInt64Data(SysVar.TInvDetTable, "Containers")

                        '=================================================
                        'Set Gen Totals
                        '=================================================
                        SearchFrom = True

                    End If
                    SysVar.TInvDetTable.Next()
                Loop

                SysVar.TInvoiceTable.Next()
            Loop
            ' The grand totals add every block, and a block without bookings adds zero.
            CustGTotal = CustGTotal + CustTotal
            CustCGTotal = CustCGTotal + CustCTotal

            '=================================================
            'Print Totals
            '=================================================
            If SearchFrom = True Then
                rtDetail.Rows(i).Style.BackColor = Color.FromArgb(225, 225, 225)
                i = i + 1
                rtDetail.Cells(i, 0).SpanCols = 2
                rtDetail.Cells(i, 0).Text = CUST_CODE.ToString.Trim & "  TOTALS:"
                rtDetail.Cells(i, 3).Text = Format(CustTotal, "$###,###,##0.00")
                rtDetail.Cells(i, 4).Text = Format(CustCTotal, "###,###,##0")
                i = i + 1
            End If

            '=================================================
            'Exit if Single Customer Search 
            '=================================================
            If CustToken.ToString.Length > 0 Then Exit Do

        Loop

        '=================================================
        'Print Gen Totals
        '=================================================
        SysVar.TInvoiceTable.ResetFilter()
        rtDetail.Rows(i).Style.BackColor = Color.FromArgb(225, 225, 225)
        i = i + 1
        rtDetail.Cells(i, 0).Text = "TOTALS:"
        rtDetail.Cells(i, 3).Text = Format(CustGTotal, "$###,###,##0.00")
        rtDetail.Cells(i, 4).Text = Format(CustCGTotal, "###,###,##0")
        rtDetail.Rows(i).Style.Font = New Font("Times New Roman", 9, FontStyle.Bold)

        '=================================================
        'Set Table Overall Cell Style
        '=================================================
        rtDetail.CellStyle.FontSize = 9
        rtDetail.CellStyle.Padding.All = "1mm"
        rtDetail.Style.Borders.All = New LineDef("1pt", Color.Black)

        '=================================================
        'Set Gridlines Style
        '=================================================
        rtDetail.Style.GridLines.All = New LineDef("1pt", Color.Black)
        rtDetail.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
        rtDetail.Style.GridLines.Vert = New LineDef("1pt", Color.Black)

        '=================================================
        'Add table
        '=================================================
        Pdoc.Body.Children.Add(rtDetail)

        '=================================================
        'Dispose Objecs
        '=================================================
        rtDetail = Nothing
        rtReportHeading = Nothing
        recFont = Nothing

        '=================================================
        'Reset Variables
        '=================================================
        i = 0
        CurrencyName = Nothing
        CustGTotal = 0
        CustCGTotal = 0
        InvDate = #12:00:00 AM#
        InvDateTo = #12:00:00 AM#
        Invoice = 0
        SearchFrom = Nothing
        detAdded = False
        CustToken = Nothing
        CUST_CODE = Nothing
        Filter = Nothing
        CustTotal = 0
        CustCTotal = 0

        '=================================================
        'Configure Screen
        '=================================================
        Cursor.Current = Cursors.Default

    End Sub

#End Region

End Class
