' Builds a receipts (payments) list report from a payment date range, a currency and an optional
' customer code. Preview and Print both check the dates, lock the form's controls, and call
' PrReceipts to fill the shared Pdoc document. They then generate Pdoc, show it in a PreviewNew
' window, and clear it for the next run. PrReceipts filters the shared SysVar.TTransTable and
' writes one row per receipt, a subtotal and spacer per customer, and a grand total. Customer
' codes go through FillInSpace to width 20 both when validated and when filtered, so lookup and
' report use the same key form.
Imports VB = Microsoft.VisualBasic
Imports C1.Win.C1Input
Imports C1.Win.C1FlexGrid
Imports C1.C1Preview
Imports C1.Win.C1Preview
Public Class PrRecList

    ''' <summary>
    ''' The LookCust dialog hands back its choice through the shared SysVar.iStrData. That value is
    ''' reset first and copied into the text box only when the dialog ends with OK, so Cancel leaves
    ''' the current code untouched.
    ''' </summary>
    Private Sub LookCustomer()

        SysVar.iStrData = " "

        Dim LookCust As New LookCust(txtCust_Code.Text.ToString)
        If LookCust.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtCust_Code.Text = SysVar.iStrData.ToString
        End If
        LookCust.Dispose()

    End Sub

    ''' <summary>
    ''' Each run only clears Pdoc, so the document is released here, once, when the form closes.
    ''' </summary>
    Private Sub PrRecList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        Pdoc.Dispose()
        GC.Collect()

    End Sub

    ''' <summary>
    ''' Turns Enter into Tab so the user can step from field to field with Enter.
    ''' </summary>
    Private Sub PrRecList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If

    End Sub

    Private Sub PrRecList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ToolTip.SetToolTip(Me.btnExit, "Close and Exit Print Receipts")
        ToolTip.SetToolTip(Me.btnPrint, "Print Receipts List to Printer")
        ToolTip.SetToolTip(Me.btnPreview, "Preview Receipts List on Screen")
        ToolTip.SetToolTip(Me.C1DFromDate, "Enter From Payment Date to Print Receipts List FROM")
        ToolTip.SetToolTip(Me.C1DToDate, "Enter To Payment Date to Print Receipts TO")
        ToolTip.SetToolTip(Me.CmbCurrency, "Select Currency for Print Receipts List - receipts matching currency will be selected for report.")
        ToolTip.SetToolTip(Me.txtCust_Code, "Enter Customer Code or Leave Blank for ALL - Press F5 or Double Click to Search / Browse Customer File")

        ' Default range is the 30 days up to today: if today is day 40 of the year, From becomes
        ' day 10 and To day 40.
        Me.C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        Me.C1DToDate.Value = Now.Date


        Me.txtCust_Code.Clear()
        Me.txtCust_Code.CharacterCasing = CharacterCasing.Upper
        Me.txtCust_Code.CharacterCasing = CharacterCasing.Upper

        ' FindStringExact returns -1 when the default currency is not in the list, which leaves
        ' the combo with no selected item.
        Me.CmbCurrency.SelectedIndex = Me.CmbCurrency.FindStringExact(SysFunc.GetDefaultCurrency)

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds the report and shows it modally; the modal call means the clean-up below runs only
    ''' after the user closes the preview.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click

        Dim rptFrom, rptTo As Date

        ' Either empty date stops the run before any report work is done.
        If C1DToDate.ValueIsDbNull = True Then
            MsgBox("Error in To Receipt Date!", MsgBoxStyle.OkOnly, "TO Receipt Date Validation")
            Exit Sub
        End If

        If C1DFromDate.ValueIsDbNull = True Then
            MsgBox("Error in From Receipt Date!", MsgBoxStyle.OkOnly, "From Receipt Date Validation")
            Exit Sub
        End If

        rptFrom = CDate(C1DFromDate.Value)
        rptTo = CDate(C1DToDate.Value)

        ' Only the date parts are compared, so a single-day range (From equal to To) passes while
        ' From one day after To is rejected.
        If rptFrom.Date > rptTo.Date Then
            MsgBox("Error in Receipt Date Range!", MsgBoxStyle.OkOnly, "Receipt Date Range Validation")
            Exit Sub
        End If

        ' Locks every input while the report is built so the date, customer or currency cannot
        ' change mid-run and no second run can start.
        Cursor.Current = Cursors.WaitCursor
        btnPrint.Enabled = False
        btnPreview.Enabled = False
        btnExit.Enabled = False
        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False
        txtCust_Code.Enabled = False
        CmbCurrency.Enabled = False

        ' PrReceipts only adds content to Pdoc; Generate must follow it to lay out pages before
        ' the document is handed to the preview window.
        PrReceipts()

        Pdoc.Generate()
        Dim prvNew As New PreviewNew(Pdoc, "Print Receipts List", False)
        prvNew.ShowDialog(Me)
        prvNew.Dispose()

        ' PrReceipts adds a new table to Pdoc.Body on every run, so without Clear a second run
        ' would append its table after the first.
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

        rptFrom = #12:00:00 AM#
        rptTo = #12:00:00 AM#

    End Sub

    ''' <summary>
    ''' Same validation, locking and report build as Preview. It differs in passing True to
    ''' PreviewNew and opening the window with Show instead of ShowDialog.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        Dim rptFrom, rptTo As Date

        If C1DToDate.ValueIsDbNull = True Then
            MsgBox("Error in To Receipt Date!", MsgBoxStyle.OkOnly, "TO Receipt Date Validation")
            Exit Sub
        End If

        If C1DFromDate.ValueIsDbNull = True Then
            MsgBox("Error in From Receipt Date!", MsgBoxStyle.OkOnly, "From Receipt Date Validation")
            Exit Sub
        End If

        rptFrom = CDate(C1DFromDate.Value)
        rptTo = CDate(C1DToDate.Value)

        If rptFrom.Date > rptTo.Date Then
            MsgBox("Error in Receipt Date Range!", MsgBoxStyle.OkOnly, "Receipt Date Range Validation")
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
        Dim prvNew As New PreviewNew(Pdoc, "Print Receipts List", True)
        prvNew.Show(Me)
        prvNew.Dispose()

        Pdoc.Clear()
        GC.Collect()

        ' Returns focus to this form once the preview window has been opened and released.
        Me.Focus()
        Cursor.Current = Cursors.Default
        btnPrint.Enabled = True
        btnPreview.Enabled = True
        btnExit.Enabled = True
        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True
        txtCust_Code.Enabled = True
        CmbCurrency.Enabled = True

        rptFrom = #12:00:00 AM#
        rptTo = #12:00:00 AM#

    End Sub

    ''' <summary>
    ''' Double-click and F5 both open the customer lookup.
    ''' </summary>
    Private Sub txtCust_Code_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCust_Code.DoubleClick
        Call LookCustomer()

    End Sub

    Private Sub txtCust_Code_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCust_Code.KeyDown

        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            Call LookCustomer()

        End If

    End Sub

    ''' <summary>
    ''' An empty code means all customers and only clears the name label. A non-empty code is
    ''' upper-cased, trimmed, passed to FillInSpace with width 20 when shorter, and looked up
    ''' through the CUSTOMER_CUSTCODE index.
    ''' </summary>
    Private Sub txtCust_Code_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCust_Code.Validating

        Dim passFill As String = Me.txtCust_Code.Text.ToString.ToUpper.Trim

        Me.lblCustName.ResetText()

        If passFill.ToString.Length > 0 Then

            If passFill.ToString.Length < 20 Then
                passFill = SysFunc.FillInSpace(passFill.ToString, 20)
            End If


            ' On a match the customer's Company field fills the label. Otherwise the box is
            ' emptied and e.Cancel keeps focus in it, so the user must enter a valid code or leave
            ' it blank.
            If SysVar.TCustomerTable.Find("CUST_CODE:" & SysFunc.PrepareStr(passFill.ToString), "CUSTOMER_CUSTCODE", False, False) = True Then
                lblCustName.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
            Else
                MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                txtCust_Code.Text = ""
                e.Cancel = True
            End If
        End If
        passFill = Nothing

    End Sub

    ''' <summary>
    ''' Fills Pdoc with a page header and one body table for the current form settings; callers must
    ''' run Generate afterwards and Clear when done.
    ''' </summary>
    Private Sub PrReceipts()

        Dim iCnt As Integer

        Dim passCust, passLastCust As String

        Dim sngTCost, sngTotalDue, sngTotBalance As Double

        Dim rptHdr As String

        ' Currency Code
        Dim myCurrency As String

        Dim strFilter As String

        ' get Currency - Default in Combo 
        myCurrency = CmbCurrency.Text.ToString

        Cursor.Current = Cursors.WaitCursor

        ' Same 20-width FillInSpace step as in validation, so the CUSTCODE filter compares against
        ' the stored key form; blank stays blank and means all customers.
        passCust = Me.txtCust_Code.Text.ToString.Trim
        If passCust.ToString.Length > 0 Then
            If passCust.ToString.Length < 20 Then
                passCust = SysFunc.FillInSpace(passCust.ToString, 20)
            End If
        End If

        '******************************************************************************
        '* System Report Setup & Preferences
        '* Define Table Layout & Column Setup
        '* Set temp variables
        '******************************************************************************

        Dim TableHeader As New RenderTable(Pdoc)
        ' TableHeader becomes the page header repeated on each page; tblOutput holds the column
        ' titles and all data rows.
        Dim tblOutput As New RenderTable(Pdoc)

        ' Define margins 
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"

        Pdoc.Style.FontName = "Times New Roman"
        ' Moves to the first system-values record so the company name for the heading is read from
        ' it.
        SysVar.TSysValueTable.First()

        '******************************************************************************
        '* System Report Heading
        '******************************************************************************

        Pdoc.PageLayout.PageHeader = TableHeader
        ' Header grid of three auto-sized columns: left for the print date, centre for the title,
        ' right for the page counter.
        TableHeader.Cols(0).SizingMode = TableSizingModeEnum.Auto
        TableHeader.Cols(1).SizingMode = TableSizingModeEnum.Auto
        TableHeader.Cols(2).SizingMode = TableSizingModeEnum.Auto
        TableHeader.Style.Spacing.Bottom = "2mm"

        TableHeader.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        TableHeader.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        TableHeader.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right

        ' Company name bold
        TableHeader.Cells(0, 0).SpanCols = 3
        TableHeader.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        TableHeader.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        TableHeader.Cells(0, 0).Style.FontSize = 12
        TableHeader.Cells(0, 0).Style.FontBold = True
        TableHeader.Cells(0, 0).Style.FontUnderline = True

        TableHeader.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        TableHeader.Cells(1, 0).Style.FontBold = True
        TableHeader.Cells(1, 1).Text = "RECEIPTS LIST"
        TableHeader.Cells(1, 1).Style.FontBold = True
        TableHeader.Cells(1, 1).Style.FontSize = 10
        ' [PageNo] and [PageCount] are C1Preview tags filled in per page when the document is
        ' generated.
        TableHeader.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        TableHeader.Cells(1, 2).Style.FontBold = True

        TableHeader.Rows(1).Style.FontSize = 10

        ' Echoes the chosen range and currency under the title so the printout shows what it
        ' covers.
        rptHdr = "From Payment Date: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & _
                "  To: " & Format(C1DToDate.Value, "MMM dd, yyyy") & "  CURRENCY: " & myCurrency.ToString

        TableHeader.Cells(2, 0).SpanCols = 3
        TableHeader.Cells(2, 0).Text = rptHdr.ToString.Trim
        TableHeader.Cells(2, 0).Style.FontBold = True
        TableHeader.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        TableHeader.Rows(2).Style.FontSize = 10

        '******************************************************************************
        '* System Report Columns, Style & Layout
        '******************************************************************************

        iCnt = 0
        ' Marks row 0 (the column titles) as a header group so it repeats at the top of every body
        ' page.
        tblOutput.RowGroups(0, 1).PageHeader = True    ' add column headers to every page

        ' define columns
        ' COL 1 Customer Code
        tblOutput.Cols(0).Width = 1.8
        tblOutput.Cols(1).Width = 0.9
        tblOutput.Cols(2).Width = 1.2
        tblOutput.Cols(3).Width = 1.5
        tblOutput.Cols(4).Width = 1.5
        tblOutput.Cols(5).Width = 1.2
        tblOutput.Cols(5).Style.TextAlignHorz = AlignHorzEnum.Right

        tblOutput.Cells(0, 0).Text = "CUSTOMER"
        tblOutput.Cells(0, 1).Text = "DATE"
        tblOutput.Cells(0, 2).Text = "INVOICE #"
        tblOutput.Cells(0, 3).Text = "TRANS TYPE"
        tblOutput.Cells(0, 4).Text = "CHEQUE #"
        tblOutput.Cells(0, 5).Text = "AMOUNT"

        tblOutput.Rows(0).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 10.0!, System.Drawing.FontStyle.Bold)
        tblOutput.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        tblOutput.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center

        tblOutput.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)
        ' iCnt is the next free row index; row 0 holds the titles, so data starts at row 1.
        iCnt = 1

        '******************************************************************************
        Dim dtefromRpt, dtetoRPt As Date
        '* Initialize Critical Data Fields & Display Area
        '* Setup File Index / Keys & Set Filtering for Report Period
        '******************************************************************************


        strFilter = ""

        lblMsg.Visible = True
        lblMsg.Text = "Processing Receipts List..."
        lblMsg.Refresh()

        sngTCost = 0

        dtefromRpt = CDate(C1DFromDate.Value)
        dtetoRPt = CDate(C1DToDate.Value)

        sngTotBalance = 0

        ' The grouping loop below expects rows of the same customer to arrive together, which is
        ' why the customer-code index is made active before the filter.
        SysVar.TTransTable.ActiveIndex = "TRANS_CUSTCODE"

        ' Payments only
        strFilter = "TRANSTYPE = 'P' AND (TRANSDATE >= '" & SysFunc.RetDBDateFormat(dtefromRpt.Date) & _
            "' AND TRANSDATE <= '" & SysFunc.RetDBDateFormatTime(dtetoRPt.Date) & "')"

        ' add customer
        If passCust.ToString.Trim.Length > 0 Then
            ' The customer condition is added only when a code was entered; otherwise every
            ' customer in range is listed.
            strFilter = strFilter.ToString & " AND CUSTCODE = " & SysFunc.PrepareStr(passCust.ToString)
        End If

        ' add currency
        strFilter = strFilter.ToString & " AND CURRENCY = " & SysFunc.PrepareStr(myCurrency.ToString)

        ' The currency condition is always added, so only receipts in the selected currency
        ' appear.
        SysVar.TTransTable.SetFilter(strFilter.ToString, True)

        SysVar.TTransTable.First()
        ' Each pass of the outer loop handles one customer. The inner loop consumes consecutive
        ' records while the untrimmed CustCode still equals the group's first code, so the
        ' subtotal restarts at zero for each group.
        While SysVar.TTransTable.EndOfTable = False

            sngTotBalance = 0

            passLastCust = DBFOpen.GetStrData(SysVar.TTransTable, "CustCode").ToString

            While SysVar.TTransTable.EndOfTable = False And DBFOpen.GetStrData(SysVar.TTransTable, "CustCode").ToString = passLastCust.ToString

                ' Total is negated for display: a stored -150.00 is printed and added to the
                ' subtotal as 150.00.
                sngTotalDue = DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")

                ' converts to positive number for reporting purposes
                sngTotalDue = sngTotalDue * -1

                sngTotBalance = sngTotBalance + sngTotalDue

                tblOutput.Cells(iCnt, 0).Text = DBFOpen.GetStrData(SysVar.TTransTable, "CustCode").ToString.Trim

                ' A null transaction date prints as a blank cell instead of failing in Format.
                If SysVar.TTransTable.Get("TransDate").IsNull Then
                    tblOutput.Cells(iCnt, 1).Text = " "
                Else
                    tblOutput.Cells(iCnt, 1).Text = Format(SysVar.TTransTable.Get("TransDate").Value, "MMM dd, yyyy")
                End If

                ' Invoice number is printed as a plain integer; zero shows as 0.
                tblOutput.Cells(iCnt, 2).Text = Format(DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice"), "########0")
                tblOutput.Cells(iCnt, 3).Text = DBFOpen.GetStrData(SysVar.TTransTable, "PayType").ToString.Trim
                tblOutput.Cells(iCnt, 4).Text = DBFOpen.GetStrData(SysVar.TTransTable, "CheqNo").ToString.Trim
                ' For example 1234.5 prints as $1,234.50.
                tblOutput.Cells(iCnt, 5).Text = Format(sngTotalDue, "$###,###,##0.00")

                tblOutput.Rows(iCnt).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 10.0!, System.Drawing.FontStyle.Regular)

                iCnt = iCnt + 1
                SysVar.TTransTable.Next()

            End While

            ' The grand total is the sum of the per-customer subtotals.
            sngTCost = sngTCost + sngTotBalance

            ' TOTAL
            tblOutput.Cells(iCnt, 0).Text = passLastCust.ToString.Trim & "   TOTAL:"
            tblOutput.Cells(iCnt, 5).Text = Format(sngTotBalance, "$###,###,##0.00")

            tblOutput.Rows(iCnt).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 10.0!, System.Drawing.FontStyle.Bold)
            iCnt = iCnt + 1

            ' Add spacer
            tblOutput.Cells(iCnt, 0).SpanCols = 6
            tblOutput.Rows(iCnt).Style.BackColor = Color.FromArgb(225, 225, 225)

            iCnt = iCnt + 1

            lblMsg.Text = "Processing Customer: " & passLastCust.ToString.Trim
            lblMsg.Refresh()

        End While

        ' get grand TOTALS        
        tblOutput.Cells(iCnt, 0).Text = " "

        iCnt = iCnt + 1
        tblOutput.Cells(iCnt, 0).Text = "TOTAL"
        tblOutput.Cells(iCnt, 5).Text = Format(sngTCost, "$###,###,##0.00")

        tblOutput.Rows(iCnt).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 10.0!, System.Drawing.FontStyle.Bold)
        iCnt = iCnt + 1

        ' Table-wide cell style and 1pt black borders and grid lines are applied after all rows
        ' exist.
        tblOutput.CellStyle.FontSize = 9
        tblOutput.CellStyle.Padding.All = "1mm"

        tblOutput.Style.Borders.All = New LineDef("1pt", Color.Black)
        tblOutput.Style.GridLines.All = New LineDef("1pt", Color.Black)
        tblOutput.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
        tblOutput.Style.GridLines.Vert = New LineDef("1pt", Color.Black)

        ' Puts the finished table into the document body, where the callers' Pdoc.Clear later
        ' removes it.
        Pdoc.Body.Children.Add(tblOutput)

        tblOutput = Nothing
        TableHeader = Nothing

        ' Drops the report filter on the shared transaction table so later use of
        ' SysVar.TTransTable sees all rows again.
        SysVar.TTransTable.ResetFilter()

        lblMsg.Visible = False

        iCnt = 0
        passCust = Nothing
        passLastCust = Nothing
        sngTCost = 0
        sngTotBalance = 0

        dtefromRpt = #12:00:00 AM#
        dtetoRPt = #12:00:00 AM#

        sngTotalDue = 0
        strFilter = Nothing
        myCurrency = Nothing
        rptHdr = Nothing
        GC.Collect()

        Cursor.Current = Cursors.Default

    End Sub

End Class
