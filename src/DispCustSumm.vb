' Builds and shows a one-page account summary for a single customer over an invoice-date range and
' currency, as preview or print. The user picks a customer in txtCust_Code, either typed and
' checked by the Validating handler or chosen through the LookCust dialog, and sets the dates,
' currency and bad-debt option. Both the Preview and Print buttons validate the inputs, then call
' PrCustomerSumm, which fills the shared Pdoc with a page header and a totals table. They then
' generate Pdoc, hand it to PreviewNew and clear it, so the next run starts from an empty
' document. The shared tables tSysValueTable, tCustomerTable, tInvoiceTable, tInvDetTable and
' tTransTable are repositioned along the way, and the invoice filter is reset at the end.
Imports System.ComponentModel
Imports C1.C1Preview
Imports C1.Win.C1Input
Imports System
Imports System.Math
Imports Microsoft.VisualBasic


Public Class DispCustSumm
    Private Sub LookCustomer()
        ' The shared iStrData is reset before the dialog opens. After an OK result its contents
        ' become the customer code, so a cancelled search leaves the typed code unchanged.
        iStrData = " "
        Dim FindCustomer As New LookCust(Me.txtCust_Code.Text.ToString)
        If FindCustomer.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.txtCust_Code.Text = iStrData.ToString()
        End If
        ' The dialog is disposed on both the OK and the cancel paths.
        FindCustomer.Dispose()
    End Sub

    Private Sub DispCustSumm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Pdoc is shared by both buttons for the life of the form and is only disposed here, on
        ' close.
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    Private Sub DispCustSumm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter is swallowed and replaced by a Tab keystroke, so Enter moves focus to the next
        ' control like a data-entry form.
        If (e.KeyCode = Keys.Return) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub DispCustSumm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(Me.btnExit, "Close and Exit Display Customer Summary")
        ToolTip.SetToolTip(Me.btnPrint, "Print Customer Account Summary to Printer")
        ToolTip.SetToolTip(Me.btnPreview, "Preview Customer Account Summary on screen")
        ToolTip.SetToolTip(Me.C1DFromDate, "Enter From Invoice Date to Display Customer Summary From")
        ToolTip.SetToolTip(Me.C1DToDate, "Enter To Invoice Date to Display Customer Summary TO")
        ToolTip.SetToolTip(Me.CmbCurrency, "Select Currency to print Customer Account Summary")
        ToolTip.SetToolTip(Me.ChkBadDebt, "Include Invoices Marked as Bad Debt")
        ToolTip.SetToolTip(Me.txtCust_Code, "Enter Customer Code - Press F5 or Double Click to Search / Browse Customer File")
        ' The default range is the last 30 days up to today, with the time part dropped from both
        ' ends.
        Me.C1DFromDate.Value = Microsoft.VisualBasic.DateAdd(Microsoft.VisualBasic.DateInterval.Day, -30, Now.Date)
        Me.C1DToDate.Value = Now.Date
        Me.txtCust_Code.CharacterCasing = CharacterCasing.Upper
        ' The system-values cursor is moved to its first row before the default currency is read
        ' from it.
        tSysValueTable.First()
        ' FindStringExact returns -1 when the stored currency is not in the list, which leaves the
        ' combo with no selection.
        Me.CmbCurrency.SelectedIndex = Me.CmbCurrency.FindStringExact(GetStrData(tSysValueTable, "Currency").ToString().Trim())
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        ' This check, the two null-date checks and the range check below mirror btnPrint_Click, so
        ' a change to one should be made in both.
        If Me.txtCust_Code.Text.ToString().Trim().ToString.Length = 0 Then
            MsgBox("Please Enter Customer Code to Display Summary for!", , "Customer Code Validation")
            Exit Sub
        End If
        If Me.C1DToDate.ValueIsDbNull Then
            MsgBox("Error in TO Invoice Date!", , "TO Invoice Date Validation")
            Exit Sub
        End If
        If Me.C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Invoice Date!", , "From Invoice Date Validation")
            Exit Sub
        End If
        Dim bd As Date = CDate(Me.C1DFromDate.Value)
        Dim ed As Date = CDate(Me.C1DToDate.Value)
        ' Only the date parts are compared, so equal From and To dates are accepted as a
        ' single-day range.
        If Date.Compare(bd.Date, ed.Date) > 0 Then
            MsgBox("Error in Invoice Date Date Range!", , "Invoice Date Date Range Validation")
            Exit Sub
        End If

        ' Every input and button is disabled while the report is built and shown, so nothing can
        ' be edited or started twice mid-run. The same list is re-enabled after the run.
        Cursor.Current = Cursors.WaitCursor
        Me.btnPrint.Enabled = False
        Me.btnPreview.Enabled = False
        Me.btnExit.Enabled = False
        Me.C1DFromDate.Enabled = False
        Me.C1DToDate.Enabled = False
        Me.txtCust_Code.Enabled = False
        Me.CmbCurrency.Enabled = False

        ' PrCustomerSumm must run before Generate, because it puts the header and body into Pdoc.
        PrCustomerSumm()
        Pdoc.Generate()
        Dim ps As PreviewNew = New PreviewNew(Pdoc, "Print/Display Customer Account Summary", False)
        ' The preview is modal here, so the cleanup below runs only after the user closes it.
        ps.ShowDialog(Me)


        ps.Dispose()
        ' Pdoc is cleared so the next Preview or Print does not add a second copy of the tables to
        ' the previous content.
        Pdoc.Clear()
        GC.Collect()

        Cursor.Current = Cursors.Default
        Me.btnPrint.Enabled = True
        Me.btnPreview.Enabled = True
        Me.btnExit.Enabled = True
        Me.C1DFromDate.Enabled = True
        Me.C1DToDate.Enabled = True
        Me.txtCust_Code.Enabled = True
        Me.CmbCurrency.Enabled = True
        bd = Nothing
        ed = Nothing
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If Me.txtCust_Code.Text.ToString().Trim().ToString.Length = 0 Then
            MsgBox("Please Enter Customer Code to Display Summary for!", , "Customer Code Validation")
            Exit Sub
        End If
        If Me.C1DToDate.ValueIsDbNull Then
            MsgBox("Error in TO Invoice Date!", , "TO Invoice Date Validation")
            Exit Sub
        End If
        If Me.C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Invoice Date!", , "From Invoice Date Validation")
            Exit Sub
        End If
        Dim bd As Date = CDate(Me.C1DFromDate.Value)
        Dim ed As Date = CDate(Me.C1DToDate.Value)
        If Date.Compare(bd.Date, ed.Date) > 0 Then
            MsgBox("Error in Invoice Date Date Range!", , "Invoice Date Date Range Validation")
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        Me.btnPrint.Enabled = False
        Me.btnPreview.Enabled = False
        Me.btnExit.Enabled = False
        Me.C1DFromDate.Enabled = False
        Me.C1DToDate.Enabled = False
        Me.txtCust_Code.Enabled = False
        Me.CmbCurrency.Enabled = False

        PrCustomerSumm()
        Pdoc.Generate()

        ' Same pipeline as Preview, but PreviewNew gets True as its third argument and is opened
        ' with Show rather than ShowDialog.
        Dim ps As PreviewNew = New PreviewNew(Pdoc, "Print/Display Customer Account Summary", True)
        ps.Show(Me)
        ps.Dispose()
        Pdoc.Clear()
        GC.Collect()
        ' Focus is returned to this form after the preview window has been opened.
        Me.Focus()
        Cursor.Current = Cursors.Default

        Me.btnPrint.Enabled = True
        Me.btnPreview.Enabled = True
        Me.btnExit.Enabled = True
        Me.C1DFromDate.Enabled = True
        Me.C1DToDate.Enabled = True
        Me.txtCust_Code.Enabled = True
        Me.CmbCurrency.Enabled = True
        bd = Nothing
        ed = Nothing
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

    Private Sub txtCust_Code_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCust_Code.Validating
        ' The code is uppercased and trimmed before lookup, matching the CharacterCasing.Upper
        ' setting from Load.
        Dim tStrKeyValue As String = Me.txtCust_Code.Text.ToString.ToUpper.Trim
        ' The name label is cleared first, so a failed or blank lookup never leaves the previous
        ' customer's name showing.
        Me.lblCustName.ResetText()
        If tStrKeyValue.ToString.Length > 0 Then
            ' Codes shorter than 20 characters go through FillInSpace with 20 before the index
            ' lookup. PrCustomerSumm treats the code the same way, so both look up the same key
            ' form.
            If tStrKeyValue.ToString.Length < 20 Then
                tStrKeyValue = FillInSpace(tStrKeyValue.ToString, 20)
            End If
            ' The lookup also moves the tCustomerTable cursor onto the found row, and GetStrData
            ' then reads Company from that row.
            If tCustomerTable.Find("CUST_CODE:" & PrepareStr(tStrKeyValue.ToString), "CUSTOMER_CUSTCODE", False, False) = True Then
                Me.lblCustName.Text = GetStrData(tCustomerTable, "Company").ToString.Trim
            Else
                MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                ' On an unknown code the text is cleared and e.Cancel keeps focus in the box. A
                ' blank code only shows the message and does not cancel, so focus can leave an
                ' empty box.
                Me.txtCust_Code.Text = ""
                e.Cancel = True
            End If
        Else
            MsgBox("Blank Customer Code.", MsgBoxStyle.Critical, "Customer Code Validation")
        End If
        tStrKeyValue = Nothing
    End Sub
    Private Sub PrCustomerSumm()
        Dim tCount As Integer = 0
        Dim tStrCustcode As String
        Dim tStrKeyValue As String = ""
        Dim tStrCurrency As String = Me.CmbCurrency.Text.ToString
        Dim tInvTotal As Double = 0
        Dim tGstTot As Double = 0
        Dim tAmtTot As Double = 0
        Dim tFsTot As Double = 0
        Dim tPayments As Double = 0
        Dim tAmount As Double = 0
        Dim tGstTotal As Double = 0
        Dim tAmtTotal As Double = 0
        Dim tFsTotal As Double = 0

        ' The code is trimmed but not uppercased here, so the Validating handler is what
        ' guarantees upper case.
        tStrCustcode = Me.txtCust_Code.Text.ToString.Trim

        If tStrCustcode.ToString.Length > 0 Then
            If tStrCustcode.ToString.Length < 20 Then
                tStrCustcode = FillInSpace(tStrCustcode.ToString, 20)
            End If
        End If
        Dim glTable As New RenderTable(Pdoc)
        Dim objTable As New RenderTable(Pdoc)

        tCount = 0

        ' The margins and default font are applied to Pdoc on every run.
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"
        tSysValueTable.First()
        ' glTable becomes the page header, so it repeats on each page. Its rows are 0 company
        ' name, 1 date/title/page, 2 range and options, 3 blank spacer, 4 customer code and name,
        ' 5 contact and phone/fax.
        Pdoc.PageLayout.PageHeader = glTable
        glTable.Cols(0).SizingMode = TableSizingModeEnum.Auto
        glTable.Cols(1).SizingMode = TableSizingModeEnum.Auto
        glTable.Cols(2).SizingMode = TableSizingModeEnum.Auto
        glTable.Style.Spacing.Bottom = "2mm"
        glTable.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        glTable.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        glTable.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
        glTable.Cells(0, 0).SpanCols = 3
        glTable.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        glTable.Cells(0, 0).Text = GetStrData(tSysValueTable, "Company").ToString.Trim
        glTable.Cells(0, 0).Style.FontSize = 12
        glTable.Cells(0, 0).Style.FontBold = True
        glTable.Cells(0, 0).Style.FontUnderline = True
        glTable.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        glTable.Cells(1, 0).Style.FontBold = True
        glTable.Cells(1, 1).Text = "CUSTOMER ACCOUNT SUMMARY"
        glTable.Cells(1, 1).Style.FontBold = True
        glTable.Cells(1, 1).Style.FontSize = 12
        ' [PageNo] and [PageCount] are C1 Preview tags that are filled in when the document is
        ' rendered.
        glTable.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        glTable.Cells(1, 2).Style.FontBold = True
        glTable.Rows(1).Style.FontSize = 10
        glTable.Cells(2, 0).SpanCols = 3
        glTable.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        ' The header shows the dates as entered on the form, and the bad-debt note appears only
        ' when ChkBadDebt is checked.
        glTable.Cells(2, 0).Text = "From Invoice Date: " & Format(Me.C1DFromDate.Value, "MMM dd, yyyy") &
            "  To: " & Format(Me.C1DToDate.Value, "MMM dd, yyyy") & "   CURRENCY: " & tStrCurrency.ToString & IIf(ChkBadDebt.Checked = True, "  Include Bad Debt", " ")
        glTable.Cells(2, 0).Style.FontBold = True
        glTable.Rows(2).Style.FontSize = 10
        ' This Find repositions tCustomerTable so that the header rows 4 and 5 read this
        ' customer's fields.
        tCustomerTable.Find("CUST_CODE:" & PrepareStr(tStrCustcode.ToString), "CUSTOMER_CUSTCODE", False, False)
        glTable.Cells(3, 0).SpanCols = 3
        glTable.Cells(4, 0).SpanCols = 3
        glTable.Cells(4, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        glTable.Cells(4, 0).Text = GetStrData(tCustomerTable, "Cust_Code").ToString().Trim & "   " + GetStrData(tCustomerTable, "Company").ToString.Trim
        glTable.Cells(4, 0).Style.FontBold = True
        glTable.Rows(4).Style.FontSize = 10
        glTable.Cells(5, 0).SpanCols = 3
        glTable.Cells(5, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        glTable.Cells(5, 0).Text = GetStrData(tCustomerTable, "Contact").ToString().Trim & "   Telephone #: " & ReturnPhoneFormat(GetStrData(tCustomerTable, "Phone").ToString()) & "   FAX: " & ReturnPhoneFormat(GetStrData(tCustomerTable, "Fax").ToString())
        glTable.Cells(5, 0).Style.FontBold = True
        glTable.Rows(5).Style.FontSize = 10

        tCount = 0

        ' Row 0 of the body table is marked as a table header, so the Type/Amount captions repeat
        ' if the table breaks across pages.
        objTable.RowGroups(0, 1).PageHeader = True

        objTable.Cells(0, 0).Text = "Type"
        objTable.Cells(0, 2).Text = "Amount"

        objTable.Cols(0).Width = 3
        ' Column 1 is a very narrow spacer. Every totals row writes a single space into it.
        objTable.Cols(1).Width = 0.03
        objTable.Cols(2).Width = 2

        objTable.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Right
        objTable.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
        objTable.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 10, Drawing.FontStyle.Bold)
        objTable.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        objTable.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        objTable.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

        ' Body rows start at 1 because row 0 holds the captions.
        tCount = 1
        Dim lInvNo As Long = 0
        tInvTotal = 0
        tAmtTot = 0
        tGstTot = 0
        tFsTot = 0
        tPayments = 0
        Dim bd As Date = CDate(Me.C1DFromDate.Value)
        Dim ed As Date = CDate(Me.C1DToDate.Value)
        tAmount = 0
        tInvoiceTable.ActiveIndex = "INVOICE_INVDATE"
        ' The date range goes into the filter text in two different formats: RetDBDateFormat for
        ' the start and RetDBDateFormatTime for the end.
        tStrKeyValue = "(INVDATE >= '" & RetDBDateFormat(bd.Date) & "' AND INVDATE <= '" & RetDBDateFormatTime(ed.Date) & "')"
        ' The code is non-empty whenever the buttons' validation passed, so the customer condition
        ' is normally always added.
        If tStrCustcode.ToString.Trim.Length > 0 Then
            tStrKeyValue = tStrKeyValue.ToString & " AND CUST_CODE = " & PrepareStr(tStrCustcode.ToString)
        End If
        tStrKeyValue = tStrKeyValue.ToString & " AND CURRENCY = " & PrepareStr(tStrCurrency.ToString)

        ' Unless bad debt is included, invoices with BadDebt set are excluded by the filter
        ' itself.
        If Not ChkBadDebt.Checked Then
            tStrKeyValue = tStrKeyValue.ToString & " AND BadDebt = False"
        End If

        ' The filter stays active on the shared invoice table until ResetFilter at the end of this
        ' method.
        tInvoiceTable.SetFilter(tStrKeyValue.ToString, True)
        tInvoiceTable.First()
        While Not tInvoiceTable.EndOfTable
            ' Only posted invoices contribute. Unposted ones that match the filter are skipped
            ' entirely, including their payments.
            If GetBooleanData(tInvoiceTable, "Posted") Then
                ' The per-invoice sums are zeroed for each invoice, while the t...Tot variables
                ' keep accumulating across invoices.
                tAmount = 0
                tGstTotal = 0
                tAmtTotal = 0
                tFsTotal = 0
                lInvNo = GetInt64Data(tInvoiceTable, "Invoice")

                tInvDetTable.ActiveIndex = "INVDET_INVOICE"
                ' Find positions the detail cursor on the first line of this invoice. The loop
                ' then reads forward while the Invoice number still matches, relying on the
                ' INVDET_INVOICE order to keep an invoice's lines together.
                tInvDetTable.Find("INVOICE:" & lInvNo, "INVDET_INVOICE", False, False)
                While Not tInvDetTable.EndOfTable And lInvNo = GetInt64Data(tInvDetTable, "Invoice")
                    tAmtTotal = tAmtTotal + GetDoubleData(tInvDetTable, "Amount")
                    tGstTotal = tGstTotal + GetDoubleData(tInvDetTable, "Gst")
                    tAmount = tAmount + GetDoubleData(tInvDetTable, "Total")
                    tFsTotal = tFsTotal + GetDoubleData(tInvDetTable, "FsAmt")
                    ' Each running sum is rounded to 2 decimals after every addition. For example,
                    ' lines of 10.005 and 10.005 give 10.01 and then 20.02 rather than a rounded
                    ' 20.01.
                    tAmtTotal = Math.Round(tAmtTotal, 2)
                    tGstTotal = Math.Round(tGstTotal, 2)
                    tAmount = Math.Round(tAmount, 2)
                    tFsTotal = Math.Round(tFsTotal, 2)
                    tInvDetTable.Next()
                End While

                ' The detail Total feeds Total Invoiced, while Amount, Gst and FsAmt feed the
                ' three breakdown rows.
                tInvTotal = tInvTotal + tAmount
                tGstTot = tGstTot + tGstTotal
                tAmtTot = tAmtTot + tAmtTotal
                tFsTot = tFsTot + tFsTotal

                tAmtTot = Math.Round(tAmtTot, 2)
                tGstTot = Math.Round(tGstTot, 2)
                tInvTotal = Math.Round(tInvTotal, 2)
                tFsTot = Math.Round(tFsTot, 2)

                tTransTable.ActiveIndex = "TRANS_INVOICE"
                ' The transactions for the same invoice are walked the same way, through the
                ' TRANS_INVOICE index.
                tTransTable.Find("INVOICE:" & lInvNo, "TRANS_INVOICE", False, False)
                While Not tTransTable.EndOfTable And lInvNo = GetInt64Data(tTransTable, "Invoice")
                    ' Only TransType X, Y and P are added to tPayments. Any other transaction type
                    ' on the invoice is ignored.
                    If GetStrData(tTransTable, "TransType").ToString = "X" Or GetStrData(tTransTable, "TransType").ToString = "Y" Then
                        tPayments = tPayments + GetDoubleData(tTransTable, "Total")
                    End If
                    If GetStrData(tTransTable, "TransType") = "P" Then
                        tPayments = tPayments + GetDoubleData(tTransTable, "Total")
                    End If
                    tPayments = Math.Round(tPayments, 2)
                    tTransTable.Next()
                End While
            End If
            tInvoiceTable.Next()

        End While
        ' The body rows are 1 for Amount (labelled Invoice Totals), 2 for GST, 3 for fuel
        ' surcharge, 4 blank, 5 for Total Invoiced, 6 for payments, 7 blank and 8 for the balance.
        objTable.Cells(tCount, 0).Text = "Invoice Totals: "
        objTable.Cells(tCount, 1).Text = " "
        objTable.Cells(tCount, 2).Text = Format(tAmtTot, "$###,###,##0.00")
        objTable.Rows(tCount).Style.Font = New Font("Times New Roman", 12, Drawing.FontStyle.Bold)
        tCount = tCount + 1
        objTable.Cells(tCount, 0).Text = "+ Total GST: "
        objTable.Cells(tCount, 1).Text = " "
        objTable.Cells(tCount, 2).Text = Format(tGstTot, "$###,###,##0.00")
        objTable.Rows(tCount).Style.Font = New Font("Times New Roman", 12, Drawing.FontStyle.Bold)
        tCount = tCount + 1
        objTable.Cells(tCount, 0).Text = "+ Fuel Surcharge: "
        objTable.Cells(tCount, 1).Text = " "
        objTable.Cells(tCount, 2).Text = Format(tFsTot, "$###,###,##0.00")
        objTable.Rows(tCount).Style.Font = New Font("Times New Roman", 12, Drawing.FontStyle.Bold)
        tCount = tCount + 1
        ' A single cell spanning all three columns leaves an empty separator row.
        objTable.Cells(tCount, 0).SpanCols = 3
        tCount = tCount + 1
        objTable.Cells(tCount, 0).Text = "Total Invoiced: "
        objTable.Cells(tCount, 1).Text = " "
        objTable.Cells(tCount, 2).Text = Format(tInvTotal, "$###,###,##0.00")
        objTable.Rows(tCount).Style.Font = New Font("Times New Roman", 12, Drawing.FontStyle.Bold)
        tCount = tCount + 1
        objTable.Cells(tCount, 0).Text = "- Total Payments and Credits: "
        objTable.Cells(tCount, 1).Text = " "
        ' The sign of the payment sum is flipped for display and for the balance. If payment
        ' Totals add up to -400.00, the row shows $400.00, and with 1,150.00 invoiced the balance
        ' is 1,150.00 - 400.00 = 750.00. Positive payment Totals would instead increase the
        ' balance.
        tPayments = tPayments * -1
        objTable.Cells(tCount, 2).Text = Format(tPayments, "$###,###,##0.00")
        objTable.Rows(tCount).Style.Font = New Font("Times New Roman", 12, Drawing.FontStyle.Bold)
        tCount = tCount + 1
        objTable.Cells(tCount, 0).SpanCols = 3
        tCount = tCount + 1
        objTable.Cells(tCount, 0).Text = "Balance / Outstanding: "
        objTable.Cells(tCount, 1).Text = " "
        objTable.Cells(tCount, 2).Text = Format((tInvTotal - tPayments), "$###,###,##0.00")
        objTable.Rows(tCount).Style.Font = New Font("Times New Roman", 12, Drawing.FontStyle.Bold)
        tCount = tCount + 1
        ' These table-wide styles are set after the rows are filled. The explicit 12-point bold
        ' font set on each totals row still applies to those rows.
        objTable.CellStyle.FontSize = 12
        objTable.CellStyle.Padding.All = "1mm"
        objTable.Style.Borders.All = New LineDef("1pt", Color.Black)
        objTable.Style.GridLines.All = New LineDef("1pt", Color.Black)
        objTable.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
        objTable.Style.GridLines.Vert = New LineDef("1pt", Color.Black)
        ' Only objTable is added to the body. glTable reaches the document through
        ' PageLayout.PageHeader.
        Pdoc.Body.Children.Add(objTable)

        objTable = Nothing
        glTable = Nothing
        tCount = 0
        tStrCustcode = Nothing
        tStrKeyValue = Nothing
        tInvTotal = 0
        tGstTot = 0
        tAmtTot = 0
        tFsTot = 0
        tPayments = 0
        tAmount = 0
        tGstTotal = 0
        tAmtTotal = 0
        tFsTotal = 0
        tStrCurrency = Nothing

        bd = Nothing
        ed = Nothing
        lInvNo = Nothing
        ' The invoice filter is removed so that other code using the shared tInvoiceTable sees all
        ' rows again.
        tInvoiceTable.ResetFilter()
        GC.Collect()
        Cursor.Current = Cursors.Default
    End Sub

End Class
