' Builds an outstanding-invoice report grouped by customer for one currency, and shows it for
' preview or printing. The user can enter a customer code, or leave it blank for all customers,
' and can pick it from the LookCust dialog with F5 or a double click. The code is checked against
' TCustomerTable when the field loses focus. Both report buttons call PrSalesSumm, which walks
' TTransTable in customer/invoice order and fills the shared Pdoc with a page-header title and one
' large table. Each button then calls Generate, hands Pdoc to PreviewNew and clears it, so every
' run starts from an empty document.
Imports C1.C1Preview
Imports C1.C1Preview.RenderText
Imports C1.C1Preview.RenderArea
Imports System.Math
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic

Public Class PrOutCust

#Region "Lookup"

    ''' <summary>
    ''' Opens the customer lookup seeded with the current code; the chosen code comes back through
    ''' the shared SysVar.iStrData field.
    ''' </summary>
    Private Sub LookCustomer()
        ' Sets the shared field to a known value before the dialog opens, so a leftover value from
        ' another form is never what gets read back on OK.
        SysVar.iStrData = " "

        Dim LookCust As New LookCust(txtCust_Code.Text.ToString)

        ' Any result other than OK leaves the text box unchanged.
        If LookCust.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtCust_Code.Text = SysVar.iStrData.ToString
        End If

        LookCust.Dispose()
    End Sub

#End Region

#Region "Form"

    ''' <summary>
    ''' Pdoc lives for the whole form and is emptied after each report, so it is only disposed here.
    ''' </summary>
    Private Sub PrOutCust_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Pdoc.Dispose()
        System.GC.Collect()
    End Sub

    Private Sub PrOutCust_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Turns Enter into Tab so the user can move through the fields with Enter; marking the key
        ' handled keeps it from reaching the focused control as well.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub PrOutCust_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Outstanding Invoice List by Customer")
        ToolTip.SetToolTip(btnPrint, "Print Outstanding Invoice List by Customer to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Outstanding Invoice List by Customer on Screen")
        ToolTip.SetToolTip(txtCust_Code, "Enter Customer Code - Leave Blank for All - Press F5 or Double Click to Search / Browse Customer File")
        ToolTip.SetToolTip(CmbCurrency, "Select Currency to Print Outstanding Invoice List by Customer")
        ToolTip.SetToolTip(ChkBadDebt, "Include Invoices Marked as Bad Debt")

        txtCust_Code.Clear()
        txtCust_Code.CharacterCasing = CharacterCasing.Upper
        ' Selects the entry matching GetDefaultCurrency; if FindStringExact finds no match it
        ' returns -1, which leaves the combo with no selection.
        CmbCurrency.SelectedIndex = CmbCurrency.FindStringExact(GetDefaultCurrency())

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Locks the inputs while the report is built so the code and currency cannot change mid-run;
    ''' PrSalesSumm reads both at its start.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Cursor.Current = Cursors.WaitCursor
        btnPrint.Enabled = False
        btnPreview.Enabled = False
        btnExit.Enabled = False
        CmbCurrency.Enabled = False
        txtCust_Code.Enabled = False

        PrSalesSumm()

        ' Generate must run after PrSalesSumm has added its content and before the document is
        ' shown.
        Pdoc.Generate()
        Dim PrePrtDoc As New PreviewNew(Pdoc, "Print Outstanding Invoice List by Customer", False)
        PrePrtDoc.ShowDialog(Me)
        PrePrtDoc.Dispose()

        ' Clearing here is required because PrSalesSumm adds a new table to Pdoc on every call;
        ' without it the next run would append a second copy of the report.
        Pdoc.Clear()
        System.GC.Collect()

        Cursor.Current = Cursors.Default
        btnPrint.Enabled = True
        btnPreview.Enabled = True
        btnExit.Enabled = True
        txtCust_Code.Enabled = True
        CmbCurrency.Enabled = True

    End Sub

    ''' <summary>
    ''' Follows the same steps as preview, but passes True as the third PreviewNew argument and
    ''' shows the window with Show rather than ShowDialog.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Cursor.Current = Cursors.WaitCursor
        btnPrint.Enabled = False
        btnPreview.Enabled = False
        btnExit.Enabled = False
        txtCust_Code.Enabled = False
        CmbCurrency.Enabled = False

        PrSalesSumm()

        Pdoc.Generate()
        Dim PrePrtDoc As New PreviewNew(Pdoc, "Print Outstanding Invoice List by Customer", True)
        PrePrtDoc.Show(Me)
        PrePrtDoc.Dispose()

        Pdoc.Clear()
        System.GC.Collect()

        Me.Focus()
        Cursor.Current = Cursors.Default
        btnPrint.Enabled = True
        btnPreview.Enabled = True
        btnExit.Enabled = True
        txtCust_Code.Enabled = True
        CmbCurrency.Enabled = True
    End Sub

#End Region

#Region "Validating"

    Private Sub txtCust_Code_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCust_Code.DoubleClick
        LookCustomer()
        Exit Sub

    End Sub

    Private Sub txtCust_Code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCust_Code.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookCustomer()
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Empty input is accepted and means all customers. A non-empty code is trimmed, upper-cased
    ''' and put through FillInSpace to width 20 before lookup, the same form PrSalesSumm uses for
    ''' its filter. On a hit the company name is shown. On a miss the field is cleared and e.Cancel
    ''' keeps focus in the box.
    ''' </summary>
    Private Sub txtCust_Code_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCust_Code.Validating
        Dim strCustCode As String

        strCustCode = txtCust_Code.Text.ToString.ToUpper.Trim

        ' Clears the old name first so a failed or empty entry never leaves another customer's
        ' name on screen.
        lblCustName.ResetText()

        If strCustCode.ToString.Length > 0 Then
            If strCustCode.ToString.Length < 20 Then
                strCustCode = FillInSpace(strCustCode.ToString, 20)
            End If

            If TCustomerTable.Find("CUST_CODE:" & PrepareStr(strCustCode.ToString), "CUSTOMER_CUSTCODE", False, False) Then
                lblCustName.Text = GetStrData(TCustomerTable, "Company").ToString.Trim
            Else
                MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                txtCust_Code.Text = ""
                e.Cancel = True
            End If
        End If
        strCustCode = Nothing
    End Sub

    ''' <summary>
    ''' Returns True only when bad debts are being excluded (box unchecked) and the invoice is found
    ''' in TInvoiceTable with BadDebt set. When the box is checked, or the invoice is missing, the
    ''' result is False and the invoice stays in the report.
    ''' </summary>
    Private Function CheckBadDebt(ByVal nInv As Long) As Boolean
        CheckBadDebt = False

        If ChkBadDebt.Checked = False Then
            If TInvoiceTable.Find("INVOICE:" & nInv, "INVOICE_INVOICE", False, False) Then
                If GetBooleanData(TInvoiceTable, "BadDebt") = True Then
                    CheckBadDebt = True
                End If
            End If
        End If
    End Function

#End Region

#Region "Print Outstanding Invoices by Customer"

    ''' <summary>
    ''' Fills Pdoc with the report. The outer While walks one customer at a time. The inner Do walks
    ''' one invoice at a time. The invoice is first summed in the chosen currency to test whether it
    ''' is still open; if so, the code repositions to the invoice's first row and walks it again to
    ''' print its rows. dbl_TotDebit is a running balance across the customer's printed invoices.
    ''' dbl_BegDebit and dbl_BegCredit collect the grand totals of that balance and of GST.
    ''' </summary>
    Private Sub PrSalesSumm()
        Dim nPhysRow As Integer = 0
        Dim strCustCode As String

        Dim dbl_BegDebit As Double
        Dim dbl_BegCredit As Double
        Dim dbl_TotDebit As Double = 0
        Dim dbl_TotGst As Double = 0
        Dim strCurrency As String
        Dim dbl_Balance As Double = 0

        Dim nInv As Long = 0

        Dim strSearch As String
        Dim blnFlag As Boolean

        strCurrency = CmbCurrency.Text.ToString
        strCustCode = txtCust_Code.Text.ToString.Trim
        ' Uses the same FillInSpace width-20 form as the validation, so the filter value matches
        ' what was checked against the customer file.
        If strCustCode.ToString.Length > 0 Then
            If strCustCode.ToString.Length < 20 Then
                strCustCode = FillInSpace(strCustCode.ToString, 20)
            End If
        End If

        Dim _Title As New C1.C1Preview.RenderTable(Pdoc)
        Dim _Header As New C1.C1Preview.RenderTable(Pdoc)

        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        ' Moves to the first system record so the company name can be read for the title.
        TSysValueTable.First()

        'this is used to render the table on the document
        Pdoc.PageLayout.PageHeader = _Title
        _Title.Cols(0).SizingMode = CType(2, C1.C1Preview.TableSizingModeEnum)
        _Title.Cols(1).SizingMode = CType(2, C1.C1Preview.TableSizingModeEnum)
        _Title.Cols(2).SizingMode = CType(2, C1.C1Preview.TableSizingModeEnum)

        _Title.Style.Spacing.Bottom = "2mm"

        _Title.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        _Title.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        _Title.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right

        ' Row 0 spans all three columns for the centred company name; row 1 holds the date, the
        ' report name and the page counter in the left, centre and right columns.
        _Title.Cells(0, 0).SpanCols = 3
        _Title.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        _Title.Cells(0, 0).Text = GetStrData(TSysValueTable, "Company").ToString.Trim
        _Title.Cells(0, 0).Style.FontSize = 12
        _Title.Cells(0, 0).Style.FontBold = True
        _Title.Cells(0, 0).Style.FontUnderline = True

        _Title.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        _Title.Cells(1, 0).Style.FontBold = True
        _Title.Cells(1, 1).Text = "OUTSTANDING INVOICE LIST BY CUSTOMER - CURRENCY: " & strCurrency.ToString & IIf(ChkBadDebt.Checked = True, "  Include Bad Debt", " ")
        _Title.Cells(1, 1).Style.FontBold = True
        _Title.Cells(1, 1).Style.FontSize = 10
        _Title.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        _Title.Cells(1, 2).Style.FontBold = True

        _Title.Rows(1).Style.FontSize = 10

        nPhysRow = 0

        ' Marks row 0 of the body table as a repeating header, so the column titles appear at the
        ' top of every page the table flows onto.
        _Header.RowGroups(0, 1).PageHeader = True

        _Header.Cols(0).Width = 0.9
        _Header.Cols(1).Width = 1.2
        _Header.Cols(2).Width = 3.15
        _Header.Cols(3).Width = 0.9
        _Header.Cols(4).Width = 0.9
        _Header.Cols(5).Width = 1.1

        _Header.Cols(3).Style.TextAlignHorz = AlignHorzEnum.Right
        _Header.Cols(4).Style.TextAlignHorz = AlignHorzEnum.Right
        _Header.Cols(5).Style.TextAlignHorz = AlignHorzEnum.Right

        _Header.Cells(0, 0).Text = "INV DATE"
        _Header.Cells(0, 1).Text = "INVOICE #"
        _Header.Cells(0, 2).Text = "CUSTOMER"
        _Header.Cells(0, 3).Text = "DEBIT"
        _Header.Cells(0, 4).Text = "CREDIT"
        _Header.Cells(0, 5).Text = "BALANCE"

        _Header.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 10, FontStyle.Bold)
        _Header.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        _Header.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        _Header.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

        ' Row 0 holds the column titles, so data rows start at 1. nPhysRow always points at the
        ' next free row.
        nPhysRow = 1

        nInv = 0

        lblMsg.Visible = True
        lblMsg.Text = "Processing Outstanding List by Customer..."

        dbl_BegDebit = 0
        dbl_BegCredit = 0
        dbl_TotDebit = 0

        ' The grouping loops below rely on this index keeping each customer's rows, and each
        ' invoice's rows within them, together. The index has to be set before the filter and
        ' First.
        TTransTable.ActiveIndex = "TRANS_CUSTCODE"

        ' With a customer code given, the table is narrowed to that customer. Otherwise every
        ' customer is walked.
        If strCustCode.ToString.Trim.Length > 0 Then
            TTransTable.SetFilter("CUSTCODE = " & PrepareStr(strCustCode.ToString), True)
        End If

        TTransTable.First()

        While TTransTable.EndOfTable = False

            strSearch = GetStrData(TTransTable, "CustCode").ToString.Trim
            If strSearch.ToString.Length < 20 Then
                strSearch = FillInSpace(strSearch.ToString, 20)
            End If

            ' Resets the per-customer state. blnFlag records whether any I, X or Y row was printed
            ' for this customer, which decides whether a subtotal block is written.
            blnFlag = False
            dbl_TotDebit = 0
            dbl_TotGst = 0
            Do While TTransTable.EndOfTable = False And GetStrData(TTransTable, "CustCode").ToString.Trim = strSearch.ToString.Trim
                dbl_Balance = 0
                nInv = GetInt64Data(TTransTable, "Invoice")
                ' A bad-debt invoice jumps to GetNext, which only steps past that invoice's rows.
                If CheckBadDebt(nInv) = True Then
                    GoTo GetNext
                End If

                ' First pass over the invoice: sums Total over rows in the chosen currency,
                ' rounding to cents at each step. It ends positioned on the next invoice or
                ' customer.
                Do While TTransTable.EndOfTable = False And GetStrData(TTransTable, "CustCode").ToString.Trim = strSearch.ToString.Trim And nInv = GetInt64Data(TTransTable, "Invoice")
                    If strCurrency.ToString.Trim = GetStrData(TTransTable, "Currency").ToString.Trim Then
                        dbl_Balance = dbl_Balance + GetDoubleData(TTransTable, "Total")
                        dbl_Balance = Math.Round(dbl_Balance, 2)
                    End If
                    TTransTable.Next()
                Loop

                ' Invoices whose currency balance is below 0.05 count as settled and are skipped.
                ' For example, rows of 100.00 and -99.97 give 0.03, so nothing is printed. The
                ' cursor has already moved past them, so jumping straight to NextRecord is enough.
                If dbl_Balance < 0.05 Then
                    GoTo NextRecord
                End If

                ' Second pass: the first pass consumed the invoice's rows, so Find repositions to
                ' its first row by customer and invoice. If Find fails, nothing is printed and the
                ' cursor is left where it was.
                If TTransTable.Find("CUSTCODE:" & PrepareStr(strSearch.ToString) & ";INVOICE:" & nInv, "TRANS_CUSTCODE", False, False) Then
                    Do While TTransTable.EndOfTable = False And GetStrData(TTransTable, "CustCode").ToString.Trim = strSearch.ToString.Trim And nInv = GetInt64Data(TTransTable, "Invoice")

                        If strCurrency.ToString.Trim = GetStrData(TTransTable, "Currency").ToString.Trim Then
                            If GetStrData(TTransTable, "TransType").ToString = "I" Then
                                blnFlag = True
                                If TTransTable.Get("TransDate").IsNull Then
                                    _Header.Cells(nPhysRow, 0).Text = " "
                                Else
                                    _Header.Cells(nPhysRow, 0).Text = Format(TTransTable.Get("TransDate").Value, "MMM dd, yyyy")
                                End If
                                _Header.Cells(nPhysRow, 1).Text = Format(nInv, "######0")
                                _Header.Cells(nPhysRow, 2).Text = GetCustomerName(GetStrData(TTransTable, "CustCode").ToString)
                                _Header.Cells(nPhysRow, 3).Text = Format(GetDoubleData(TTransTable, "Total"), "$###,###,##0.00")
                                dbl_TotDebit = dbl_TotDebit + GetDoubleData(TTransTable, "Total")
                                dbl_TotGst = dbl_TotGst + GetDoubleData(TTransTable, "GstAmount")
                                dbl_TotGst = Math.Round(dbl_TotGst, 2)
                                dbl_TotDebit = Math.Round(dbl_TotDebit, 2)
                                _Header.Cells(nPhysRow, 5).Text = Format(dbl_TotDebit, "$###,###,##0.00")
                                _Header.Rows(nPhysRow).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
                                nPhysRow = nPhysRow + 1
                            End If

                            ' Type X is labelled a debit note. It is handled like I, but the label
                            ' is appended to the invoice number.
                            If GetStrData(TTransTable, "TransType").ToString = "X" Then
                                blnFlag = True
                                If TTransTable.Get("TransDate").IsNull Then
                                    _Header.Cells(nPhysRow, 0).Text = " "
                                Else
                                    _Header.Cells(nPhysRow, 0).Text = Format(TTransTable.Get("TransDate").Value, "MMM dd, yyyy")
                                End If
                                _Header.Cells(nPhysRow, 1).Text = Format(nInv, "######0") & "  Debit Note"
                                _Header.Cells(nPhysRow, 2).Text = GetCustomerName(GetStrData(TTransTable, "CustCode").ToString)
                                _Header.Cells(nPhysRow, 3).Text = Format(GetDoubleData(TTransTable, "Total"), "$###,###,##0.00")
                                dbl_TotDebit = dbl_TotDebit + GetDoubleData(TTransTable, "Total")
                                dbl_TotGst = dbl_TotGst + GetDoubleData(TTransTable, "GstAmount")
                                dbl_TotGst = Math.Round(dbl_TotGst, 2)
                                dbl_TotDebit = Math.Round(dbl_TotDebit, 2)
                                _Header.Cells(nPhysRow, 5).Text = Format(dbl_TotDebit, "$###,###,##0.00")
                                _Header.Rows(nPhysRow).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
                                nPhysRow = nPhysRow + 1
                            End If

                            ' Type Y is labelled a credit note. Its amount goes in CREDIT, but it
                            ' is still added to the running balance as stored, with no sign
                            ' change.
                            If GetStrData(TTransTable, "TransType").ToString = "Y" Then
                                blnFlag = True
                                If TTransTable.Get("TransDate").IsNull Then
                                    _Header.Cells(nPhysRow, 0).Text = " "
                                Else
                                    _Header.Cells(nPhysRow, 0).Text = Format(TTransTable.Get("TransDate").Value, "MMM dd, yyyy")
                                End If
                                _Header.Cells(nPhysRow, 1).Text = Format(nInv, "######0") & "  Credit Note"
                                _Header.Cells(nPhysRow, 2).Text = GetCustomerName(GetStrData(TTransTable, "CustCode").ToString)
                                _Header.Cells(nPhysRow, 4).Text = Format(GetDoubleData(TTransTable, "Total"), "$###,###,##0.00")
                                dbl_TotDebit = dbl_TotDebit + GetDoubleData(TTransTable, "Total")
                                dbl_TotGst = dbl_TotGst + GetDoubleData(TTransTable, "GstAmount")
                                dbl_TotGst = Math.Round(dbl_TotGst, 2)
                                dbl_TotDebit = Math.Round(dbl_TotDebit, 2)
                                _Header.Cells(nPhysRow, 5).Text = Format(dbl_TotDebit, "$###,###,##0.00")
                                _Header.Rows(nPhysRow).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
                                nPhysRow = nPhysRow + 1
                            End If

                            ' Type P is labelled a payment and shown in CREDIT, added to the
                            ' balance like Y. It does not set blnFlag, so a customer with only
                            ' payment rows printed gets no subtotal block.
                            If GetStrData(TTransTable, "TransType").ToString = "P" Then
                                If TTransTable.Get("TransDate").IsNull Then
                                    _Header.Cells(nPhysRow, 0).Text = " "
                                Else
                                    _Header.Cells(nPhysRow, 0).Text = Format(TTransTable.Get("TransDate").Value, "MMM dd, yyyy")
                                End If
                                _Header.Cells(nPhysRow, 1).Text = Format(nInv, "######0") & "  Payment"
                                _Header.Cells(nPhysRow, 2).Text = GetCustomerName(GetStrData(TTransTable, "CustCode").ToString)
                                _Header.Cells(nPhysRow, 4).Text = Format(GetDoubleData(TTransTable, "Total"), "$###,###,##0.00")
                                dbl_TotDebit = dbl_TotDebit + GetDoubleData(TTransTable, "Total")
                                dbl_TotGst = dbl_TotGst + GetDoubleData(TTransTable, "GstAmount")
                                dbl_TotGst = Math.Round(dbl_TotGst, 2)
                                dbl_TotDebit = Math.Round(dbl_TotDebit, 2)
                                _Header.Cells(nPhysRow, 5).Text = Format(dbl_TotDebit, "$###,###,##0.00")
                                _Header.Rows(nPhysRow).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
                                nPhysRow = nPhysRow + 1
                            End If
                        End If

                        ' Sets the customer/invoice index again before Next, so the walk continues
                        ' in that order.
                        TTransTable.ActiveIndex = "TRANS_CUSTCODE"
                        TTransTable.Next()

                    Loop

                End If
                GoTo NextRecord
' Bad-debt path: steps over every row of the skipped invoice, so the customer loop resumes at the
' next invoice.
GetNext:
                Do While TTransTable.EndOfTable = False And GetStrData(TTransTable, "CustCode").ToString.Trim = strSearch.ToString.Trim And nInv = GetInt64Data(TTransTable, "Invoice")
                    TTransTable.Next()
                Loop
NextRecord:
            Loop

            ' Adds this customer's final running balance and GST to the grand totals; the GST sum
            ' is kept in dbl_BegCredit.
            dbl_BegDebit = dbl_BegDebit + dbl_TotDebit
            dbl_BegCredit = dbl_BegCredit + dbl_TotGst
            dbl_BegCredit = Math.Round(dbl_BegCredit, 2)
            dbl_BegDebit = Math.Round(dbl_BegDebit, 2)
            ' A customer gets a grey spacer row, a bold subtotal row (code, GST and balance) and
            ' another spacer only if something set blnFlag.
            If blnFlag = True Then
                _Header.Cells(nPhysRow, 0).SpanCols = 6
                _Header.Rows(nPhysRow).Style.BackColor = Color.FromArgb(225, 225, 225)
                nPhysRow = nPhysRow + 1

                lblMsg.Text = "Processing Customer: " & strSearch.ToString.Trim
                lblMsg.Refresh()
                _Header.Cells(nPhysRow, 0).SpanCols = 2
                _Header.Cells(nPhysRow, 0).Text = strSearch.ToString.Trim & "  TOTAL:"
                ' The tax label comes from GetTaxText for today's date, and the amount shown is
                ' the customer's summed GstAmount.
                _Header.Cells(nPhysRow, 2).Text = GetTaxText("GST", Now.Date).ToString.Trim & ": " & Format(dbl_TotGst, "$###,###,##0.00")
                _Header.Cells(nPhysRow, 5).Text = Format(dbl_TotDebit, "$###,###,##0.00")
                _Header.Rows(nPhysRow).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
                nPhysRow = nPhysRow + 1
                blnFlag = False
                _Header.Cells(nPhysRow, 0).SpanCols = 6
                _Header.Rows(nPhysRow).Style.BackColor = Color.FromArgb(225, 225, 225)
                nPhysRow = nPhysRow + 1
            End If

            ' With one customer requested, the filter holds only that customer, so the loop stops
            ' after its group.
            If strCustCode.ToString.Trim.Length > 0 Then
                Exit While
            End If
        End While

        ' Removes the filter only when one was set, so TTransTable is left unfiltered for later
        ' use.
        If strCustCode.ToString.Trim.Length > 0 Then
            TTransTable.ResetFilter()
        End If

        ' Grand total row: GST collected in dbl_BegCredit and the sum of the customers' balances
        ' in dbl_BegDebit.
        _Header.Cells(nPhysRow, 0).SpanCols = 2
        _Header.Cells(nPhysRow, 0).Text = "TOTAL:"
        _Header.Cells(nPhysRow, 2).Text = GetTaxText("GST", Now.Date).ToString.Trim & ": " & Format(dbl_BegCredit, "$###,###,##0.00")
        _Header.Cells(nPhysRow, 5).Text = Format(dbl_BegDebit, "$###,###,##0.00")
        _Header.Rows(nPhysRow).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        nPhysRow = nPhysRow + 1

        ' Styling is applied to the whole table after every row is written, so it covers rows
        ' created dynamically above.
        _Header.CellStyle.FontSize = 9
        _Header.CellStyle.Padding.All = "1mm"
        _Header.Style.Borders.All = New LineDef("1pt", Color.Black)
        _Header.Style.GridLines.All = New LineDef("1pt", Color.Black)
        _Header.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
        _Header.Style.GridLines.Vert = New LineDef("1pt", Color.Black)

        ' Only the body table is added to the document; the title is already attached as the page
        ' header.
        Pdoc.Body.Children.Add(_Header)
        _Header = Nothing
        _Title = Nothing
        nPhysRow = 0
        strCustCode = Nothing
        strSearch = Nothing
        dbl_BegDebit = 0
        dbl_BegCredit = 0
        nInv = 0
        blnFlag = Nothing
        dbl_TotDebit = 0
        dbl_TotGst = 0
        strCurrency = Nothing
        dbl_Balance = 0

        lblMsg.Visible = False

        Cursor.Current = Cursors.WaitCursor
    End Sub

#End Region

End Class
