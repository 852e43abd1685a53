' Builds an accounts-receivable aging summary report for one currency. It can be limited to one
' customer and can include bad-debt invoices. The form collects an aging date, a customer code and
' a currency. Preview and Print both lock the inputs, call PrAgedList to fill the form's Pdoc
' document, generate it, and hand it to PreviewNew. Afterwards they clear Pdoc and unlock the
' inputs. PrAgedList filters the shared invoice table and walks it in runs of one customer. For
' each invoice it rebuilds the balance from transactions dated up to the aging date and drops that
' balance into an age bucket; the buckets roll up into grand totals.
#Region " Imports "
Imports C1.C1Preview
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Input
Imports System.IO
Imports VistaDB.Engine
Imports VistaDB
#End Region

Public Class DispAgeSum

#Region " Sub LookCustomer"
    ''' <summary>
    ''' Opens the customer lookup dialog, seeded with the current code. The dialog hands its pick
    ''' back through the shared SysVar.iStrData, which is preset to a space first so a stale value
    ''' from an earlier lookup is not reused. The box only changes when the dialog returns OK.
    ''' </summary>
    Private Sub LookCustomer()
        SysVar.iStrData = " "
        Dim look As New LookCust(txtCust_Code.Text.ToString())
        If (look.ShowDialog = Windows.Forms.DialogResult.OK) Then
            txtCust_Code.Text = SysVar.iStrData.ToString()
        End If
        look.Dispose()
    End Sub
#End Region

#Region " DispAgeSum_FormClosing Sub "

    ''' <summary>
    ''' Releases the report document built by PrAgedList when the form goes away.
    ''' </summary>
    Private Sub DispAgeSum_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Pdoc.Dispose()
        GC.Collect()
    End Sub

#End Region

#Region " DispAgeSum_KeyDown Sub "

    ''' <summary>
    ''' Turns Enter into Tab so the user can move through the fields with Enter. Handled is set so
    ''' the key is not also processed as Enter.
    ''' </summary>
    Private Sub DispAgeSum_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        '* 1.0.[KeyPreview] = True
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub
#End Region

#Region " DispAgeSum_Load Sub "
    ''' <summary>
    ''' Sets tooltips and starts the aging date at today with an empty customer code. The system
    ''' value table is moved to its first record before its Currency field is read. That field picks
    ''' the matching currency entry; if FindStringExact finds no match, the index is -1 and nothing
    ''' is selected.
    ''' </summary>
    Private Sub DispAgeSum_Load(sender As Object, e As EventArgs) Handles Me.Load
        ToolTip.SetToolTip(btnExit, "Close and Exit Display Aged A/R Summary")
        ToolTip.SetToolTip(btnPrint, "Print Aged A/R Summary to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Aged A/R Summary to screen")
        ToolTip.SetToolTip(ChkBadDebt, "Include Invoices Marked as Bad Debt")
        ToolTip.SetToolTip(CmbCurrency, "Select Currency to print Aged A/R Summary List for")
        ToolTip.SetToolTip(C1DToDate, "Enter Aging To Invoice Date")
        ToolTip.SetToolTip(txtCust_Code, "Enter Customer Code - Press F5 or Double Click to Search / Browse Customer File")
        C1DToDate.Value = Now.Date
        txtCust_Code.Clear()
        txtCust_Code.CharacterCasing = CharacterCasing.Upper
        SysVar.TSysValueTable.First()
        CmbCurrency.SelectedIndex = CmbCurrency.FindStringExact(DBFOpen.GetStrData(SysVar.TSysValueTable, "Currency").ToString.Trim())
        Cursor.Current = Cursors.Default
    End Sub
#End Region

#Region " Btn Click"

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The aging date must be set before anything runs. All inputs are disabled while the report is
    ''' built so they cannot change mid-run. Pdoc is cleared afterwards because PrAgedList adds a
    ''' new table to the body on each run; without the clear, a second preview would also contain
    ''' the first table.
    ''' </summary>
    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        If C1DToDate.ValueIsDbNull = True Then
            MsgBox("Error in Aging TO Invoice Date!", MsgBoxStyle.OkOnly, "Aging TO Invoice Date Validation")
            Exit Sub
        End If
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        btnPrint.Enabled = False
        btnPreview.Enabled = False
        btnExit.Enabled = False
        C1DToDate.Enabled = False
        txtCust_Code.Enabled = False
        CmbCurrency.Enabled = False
        PrAgedList()
        Pdoc.Generate()
        ' False here versus True in btnPrint_Click is the only argument that differs between the
        ' two buttons.
        Dim Preview As New PreviewNew(Pdoc, "Print A/R Aging Summary List", False)
        Preview.ShowDialog(CType(Me, IWin32Window))
        Preview.Dispose()

        Pdoc.Clear()
        GC.Collect()
        Cursor.Current = System.Windows.Forms.Cursors.Default
        btnPrint.Enabled = True
        C1DToDate.Enabled = True
        btnPreview.Enabled = True
        btnExit.Enabled = True
        txtCust_Code.Enabled = True
        CmbCurrency.Enabled = True
    End Sub

    ''' <summary>
    ''' Same sequence as btnPreview_Click, except PreviewNew is created with True and shown
    ''' modelessly with Show instead of ShowDialog.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        If C1DToDate.ValueIsDbNull = True Then
            MsgBox("Error in Aging TO Invoice Date!", MsgBoxStyle.OkOnly, "Aging TO Invoice Date Validation")
            Exit Sub
        End If
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        btnPrint.Enabled = False
        btnPreview.Enabled = False
        btnExit.Enabled = False
        C1DToDate.Enabled = False
        txtCust_Code.Enabled = False
        CmbCurrency.Enabled = False
        PrAgedList()
        Pdoc.Generate()
        Dim Preview As New PreviewNew(Pdoc, "Print A/R Aging Summary List", True)
        Preview.Show(CType(Me, IWin32Window))
        Preview.Dispose()
        Pdoc.Clear()
        GC.Collect()
        Me.Focus()
        Cursor.Current = System.Windows.Forms.Cursors.Default
        btnPrint.Enabled = True
        C1DToDate.Enabled = True
        txtCust_Code.Enabled = True
        btnPreview.Enabled = True
        btnExit.Enabled = True
        CmbCurrency.Enabled = True

    End Sub
#End Region

#Region " Look Customer "
    Private Sub txtCust_Code_DoubleClick(sender As Object, e As EventArgs) Handles txtCust_Code.DoubleClick
        LookCustomer()
    End Sub
    Private Sub txtCust_Code_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCust_Code.KeyDown
        If (e.KeyCode = System.Windows.Forms.Keys.F5) Then
            e.Handled = True
            LookCustomer()
        End If
    End Sub

#End Region

#Region " Customer Validation "
    ''' <summary>
    ''' An empty code is allowed and means all customers. A non-empty code is padded to the
    ''' 20-character key width and looked up on the CUSTOMER_CUSTCODE index, and the company name is
    ''' shown when found. When not found, the box is cleared and e.Cancel keeps focus here.
    ''' </summary>
    Private Sub txtCust_Code_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtCust_Code.Validating
        Dim tstr As String = txtCust_Code.Text.ToString.ToUpper.Trim()
        lblCustName.ResetText()
        If (tstr.ToString.Length > 0) Then
            If (tstr.ToString.Length < 20) Then
                tstr = SysFunc.FillInSpace(tstr.ToString, 20)
            End If
            If (SysVar.TCustomerTable.Find("CUST_CODE:" + SysFunc.PrepareStr(tstr.ToString), "CUSTOMER_CUSTCODE", False, False) = True) Then
                lblCustName.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim()
            Else
                MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                txtCust_Code.Clear()
                e.Cancel = True
            End If
        End If
        tstr = Nothing
    End Sub

#End Region

#Region " Print Aging List "
    ''' <summary>
    ''' Fills Pdoc with a page header (CustRend) and one body table (tbl2). Header rows for the
    ''' customer appear only when a single customer was entered. Otherwise the body holds just the
    ''' column titles, a blank row and the grand totals.
    ''' </summary>
    Private Sub PrAgedList()
        Dim iLine As Integer
        Dim tCompany As String
        Dim Total_Inv As Double
        Dim tInvoice As Long
        Dim tCurr As String
        Dim tCdate As Date
        Dim tInvDate As Date
        Dim Age_Date As Date
        Dim Result As Boolean
        Dim tCustCode As String
        Dim tRecCust As String
        Dim bPrint As Boolean

        Dim Inv_Amount(6) As Double
        Dim Inv_GTotal(6) As Double

        Dim itotnotapp As Double
        Dim tVal As String
        Dim tCustCurr As String
        tCustCurr = CmbCurrency.Text.ToString()

        Dim tSearch As String
        ' The customer code is padded to 20 characters to match the stored key form, the same way
        ' txtCust_Code_Validating does.
        tCustCode = txtCust_Code.Text.ToString.Trim()
        If (tCustCode.ToString.Length > 0 AndAlso tCustCode.ToString.Length < 20) Then
            tCustCode = SysFunc.FillInSpace(tCustCode.ToString, 20)
        End If
        Dim InvOutstand As Double
        Dim CustRend As C1.C1Preview.RenderTable = New C1.C1Preview.RenderTable(Pdoc)
        Dim tbl2 As C1.C1Preview.RenderTable = New C1.C1Preview.RenderTable(Pdoc)
        '* Top and Bottom
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        '* Left and right
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        '* 4.0. Set Font
        Pdoc.Style.FontName = "Times New Roman"
        SysVar.TSysValueTable.First()
        ' CustRend becomes the page header, so its three rows repeat on every page: company name,
        ' date/title/page, then the run's parameters.
        Pdoc.PageLayout.PageHeader = CustRend
        CustRend.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        CustRend.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        CustRend.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto

        CustRend.Style.Spacing.Bottom = "2mm"
        CustRend.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        CustRend.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        CustRend.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right

        CustRend.Cells(0, 0).SpanCols = 3
        CustRend.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        CustRend.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim()
        CustRend.Cells(0, 0).Style.FontSize = 12
        CustRend.Cells(0, 0).Style.FontBold = True
        CustRend.Cells(0, 0).Style.FontUnderline = True
        CustRend.Cells(1, 0).Text = "Date: " + Format(Now.Date, "MMM dd, yyyy")
        CustRend.Cells(1, 0).Style.FontBold = True
        CustRend.Cells(1, 1).Text = "A/R AGING SUMMARY"
        CustRend.Cells(1, 1).Style.FontBold = True
        ' [PageNo] and [PageCount] are C1Preview tags that are replaced with real numbers when the
        ' document is generated.
        CustRend.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        CustRend.Cells(1, 2).Style.FontBold = True
        CustRend.Rows(1).Style.FontSize = 10

        CustRend.Cells(2, 0).SpanCols = 3
        CustRend.Cells(2, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        CustRend.Cells(2, 0).Text = "Aging To Invoice Date: " + Format(C1DToDate.Value, "MMMM dd, yyyy") + "   CURRENCY: " + tCustCurr.ToString() & IIf(ChkBadDebt.Checked = True, "  Include Bad Debt", " ")
        CustRend.Cells(2, 0).Style.FontBold = True
        CustRend.Rows(2).Style.FontSize = 10

        iLine = 0

        ' Marks row 0 as a repeating header so the column titles print again on each page.
        tbl2.RowGroups(0, 1).PageHeader = True

        tbl2.Cells(0, 0).Text = "INVOICE AMOUNT"
        tbl2.Cells(0, 1).Text = "CURRENT"
        tbl2.Cells(0, 2).Text = "15 - 30 DAYS"
        tbl2.Cells(0, 3).Text = "30 - 45 DAYS"
        tbl2.Cells(0, 4).Text = "> 45 DAYS"
        tbl2.Cells(0, 5).Text = "OUTSTANDING"
        tbl2.Cols(0).Width = 1.4
        tbl2.Cols(1).Width = 1.3
        tbl2.Cols(2).Width = 1.3
        tbl2.Cols(3).Width = 1.3
        tbl2.Cols(4).Width = 1.3
        tbl2.Cols(5).Width = 1.3
        tbl2.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        tbl2.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        tbl2.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        tbl2.Cols(3).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        tbl2.Cols(4).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        tbl2.Cols(5).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right

        tbl2.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 10, FontStyle.Bold)
        tbl2.Rows(0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        tbl2.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        tbl2.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)
        ' Row 0 holds the titles, so customer and total rows start at 1. Grand totals use slots 1
        ' to 6: invoice amount, current, two middle buckets, oldest bucket, outstanding. Slot 0 is
        ' not used.
        iLine = 1
        tInvoice = 0
        tSearch = ""
        bPrint = False
        For l1 As Integer = 1 To 6
            Inv_GTotal(l1) = 0
        Next
        lblMsg.Visible = True

        lblMsg.Text = "Processing Aging List..."
        lblMsg.Refresh()
        Age_Date = CDate(C1DToDate.Value)
        InvOutstand = 0.0
        ' tVal is the CheckCents form of zero. An invoice whose balance formats to the same text
        ' is treated as fully paid and skipped.
        tVal = Str(InvOutstand)
        tVal = SysFunc.CheckCents(tVal.ToString)
        ' With an aging date of today or later, only invoices whose status is DUE are read. For an
        ' earlier date, invoices settled since then may still have been open on that date, so
        ' status is not filtered. Their balances are rebuilt from transactions dated up to the
        ' aging date.
        If (Age_Date.Date >= Today.Date) Then
            SysVar.TInvoiceTable.ActiveIndex = "INVOICE_INVSTATUS"
            tSearch = "INVSTATUS = 'DUE  '"
            If (tCustCode.ToString.Trim.Length > 0) Then
                tSearch = tSearch.ToString + " AND CUST_CODE = " + SysFunc.PrepareStr(tCustCode.ToString)
            End If
            tSearch = tSearch.ToString + " AND CURRENCY = " + SysFunc.PrepareStr(tCustCurr.ToString)

            If ChkBadDebt.Checked = False Then
                tSearch = tSearch.ToString + " AND BadDebt = False"
            End If

            tSearch = tSearch.ToString + " AND POSTED = True"
        Else
            SysVar.TInvoiceTable.ActiveIndex = "INVOICE_CUSTINV"
            tSearch = "POSTED = True"
            If (tCustCode.ToString.Trim.Length > 0) Then
                tSearch = tSearch.ToString + " AND CUST_CODE = " + SysFunc.PrepareStr(tCustCode.ToString)
            End If
            tSearch = tSearch.ToString + " AND CURRENCY = " + SysFunc.PrepareStr(tCustCurr.ToString)
            If ChkBadDebt.Checked = False Then
                tSearch = tSearch.ToString + " AND BadDebt = False"
            End If

        End If

        ' From here on the invoice table only yields matching rows. The filter is reset after the
        ' loop so other code sees the whole table again.
        SysVar.TInvoiceTable.SetFilter(tSearch.ToString, True)
        SysVar.TInvoiceTable.First()
        ' Each pass of the outer loop handles one run of consecutive invoices for one customer.
        ' Inv_Amount is zeroed so each customer's sums start fresh.
        Do Until SysVar.TInvoiceTable.EndOfTable
            For l2 As Integer = 1 To 6
                Inv_Amount(l2) = 0
            Next
            tRecCust = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Code").ToString.Trim()
            tRecCust = SysFunc.FillInSpace(tRecCust.ToString, 20)
            Dim bRec As Boolean = False
            ' Consumes invoices while the customer code stays the same. This relies on the active
            ' index keeping a customer's invoices together.
            Do While DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Code").ToString.Trim() = tRecCust.ToString.Trim() And SysVar.TInvoiceTable.EndOfTable = False
                tInvoice = DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "Invoice")
                ' An invoice with no date is treated as dated today. It is then only counted when
                ' the aging date is today or later, and it lands in the current bucket.
                tInvDate = Now.Date
                If (SysVar.TInvoiceTable.Get("InvDate").IsNull = False) Then
                    tInvDate = CDate(SysVar.TInvoiceTable.Get("InvDate").Value)
                End If
                If (tInvDate.Date <= Age_Date.Date) Then
                    SysVar.TTransTable.ActiveIndex = "TRANS_INVOICE"

                    ' Find positions the transaction table on the first row for this invoice. The
                    ' loop below walks forward until the invoice number changes.
                    Result = SysVar.TTransTable.Find("INVOICE:" + CStr(tInvoice), "TRANS_INVOICE", False, False)

                    If (Result = True) Then
                        itotnotapp = 0
                        Total_Inv = 0
                        tCdate = Now.Date
                        ' Rows with a null TransDate are skipped entirely, including invoice rows.
                        ' Total_Inv takes the total of the last "I" row, while itotnotapp adds
                        ' every invoice row. Other transaction types are added with their stored
                        ' sign, and only when dated on or before the aging date.
                        Do Until DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice") <> tInvoice Or SysVar.TTransTable.EndOfTable()
                            If SysVar.TTransTable.Get("TransDate").IsNull = False Then
                                If (DBFOpen.GetStrData(SysVar.TTransTable, "TransType") = "I") Then
                                    Total_Inv = DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                                    itotnotapp = itotnotapp + DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                                Else
                                    '* C, R, T, P, A
                                    tCdate = CDate(SysVar.TTransTable.Get("TransDate").Value)
                                    If (tCdate.Date <= Age_Date.Date) Then
                                        itotnotapp = itotnotapp + DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                                        itotnotapp = Math.Round(itotnotapp, 2)
                                    End If
                                End If
                            End If

                            SysVar.TTransTable.Next()
                        Loop
                        ' Rounding leftovers are forced to zero. For example, a balance of -0.05
                        ' becomes 0, formats the same as tVal, and the invoice is left out of
                        ' every bucket.
                        If (itotnotapp > 0 And itotnotapp < 0.009) Then
                            itotnotapp = 0
                        End If
                        If (itotnotapp < 0.0 And itotnotapp >= -0.1) Then itotnotapp = 0.0
                        tCurr = SysFunc.CheckCents(Str(itotnotapp).ToString).ToString()
                        If (Not String.Equals(tCurr.ToString, tVal.ToString)) Then
                            If (bRec = False) Then
                                bRec = True
                                lblMsg.Text = "Processing Customer: " + tRecCust.ToString.Trim()
                                lblMsg.Refresh()
                            End If
                            ' Only for a single-customer run: on that customer's first counted
                            ' invoice, adds two full-width rows. The first holds the company name
                            ' and code, the second holds contact, phone and fax. If the customer
                            ' record is missing, an empty row is left and the second row stays
                            ' blank.
                            If (tCustCode.ToString.Trim.Length > 0 And bPrint = False) Then
                                bPrint = True
                                tbl2.Cells(iLine, 0).SpanCols = 6
                                tbl2.Cells(iLine, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
                                tCompany = ""
                                If (SysVar.TCustomerTable.Find("CUST_CODE:" + SysFunc.PrepareStr(tRecCust.ToString), "CUSTOMER_CUSTCODE", False, False) = True) Then
                                    tCompany = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim() + "   " + tRecCust.ToString.Trim()
                                    tbl2.Cells(iLine, 0).Text = tCompany.ToString.Trim()
                                    iLine = iLine + 1
                                    tCompany = ""
                                    tbl2.Cells(iLine, 0).SpanCols = 6
                                    If (DBFOpen.GetStrData(SysVar.TCustomerTable, "Contact").ToString.Trim.Length > 0) Then
                                        tCompany = DBFOpen.GetStrData(SysVar.TCustomerTable, "Contact").ToString.Trim()
                                    End If
                                    tCompany = tCompany.ToString + "   PHONE: " + SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TCustomerTable, "Phone").ToString()) + "  FAX: " + SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TCustomerTable, "Fax").ToString())
                                Else
                                    iLine = iLine + 1
                                End If
                                tbl2.Cells(iLine, 0).Text = tCompany.ToString.Trim()
                                iLine = iLine + 1
                            End If
                            Inv_Amount(1) = Inv_Amount(1) + Total_Inv

                            ' Buckets are chosen by the invoice date counted back from the aging
                            ' date, and each boundary day falls in the newer bucket. An invoice 15
                            ' days old goes to current. One 20 days old goes to slot 3, one 40
                            ' days old to slot 4, and one 50 days old to slot 5. Slot 6 receives
                            ' every balance.
                            If tInvDate >= DateAdd(DateInterval.Day, -15, Age_Date) Then
                                Inv_Amount(2) = Inv_Amount(2) + itotnotapp '*Current
                            ElseIf tInvDate >= DateAdd(DateInterval.Day, -30, Age_Date) Then
                                Inv_Amount(3) = Inv_Amount(3) + itotnotapp ' * >= 15 days and less than or equal to 30 days
                            ElseIf tInvDate >= DateAdd(DateInterval.Day, -45, Age_Date) Then

                                Inv_Amount(4) = Inv_Amount(4) + itotnotapp   '*>= 30 days and less than or equal to 45 days
                            Else

                                Inv_Amount(5) = Inv_Amount(5) + itotnotapp  '* >45 days
                            End If
                            Inv_Amount(6) = Inv_Amount(6) + itotnotapp ' * Outstanding
                            ' Each running sum is rounded to cents after every invoice so
                            ' floating-point drift does not build up across many invoices.
                            For l3 As Integer = 1 To 6
                                Inv_Amount(l3) = Math.Round(Inv_Amount(l3), 2)
                            Next
                        End If
                    End If
                End If
                SysVar.TInvoiceTable.Next()
            Loop
            ' Folds this customer's sums into the grand totals. Grand totals are only written to
            ' the table once, after all customers.
            For l5 As Integer = 1 To 6
                Inv_GTotal(l5) = Inv_GTotal(l5) + Inv_Amount(l5)
                Inv_GTotal(l5) = Math.Round(Inv_GTotal(l5), 2)
            Next
            ' A single-customer run stops after its first run of invoices.
            If (tCustCode.ToString.Trim.Length > 0) Then
                Exit Do
            End If
        Loop

        ' Adds a blank full-width row between the customer rows and the totals row.
        tbl2.Cells(iLine, 0).SpanCols = 6
        iLine = iLine + 1
        ' Totals go in the six columns in slot order 1 to 6, matching the titles set on row 0.
        tbl2.Cells(iLine, 0).Text = Format(Inv_GTotal(1), "$###,###,##0.00")
        tbl2.Cells(iLine, 1).Text = Format(Inv_GTotal(2), "$###,###,##0.00")
        tbl2.Cells(iLine, 2).Text = Format(Inv_GTotal(3), "$###,###,##0.00")
        tbl2.Cells(iLine, 3).Text = Format(Inv_GTotal(4), "$###,###,##0.00")
        tbl2.Cells(iLine, 4).Text = Format(Inv_GTotal(5), "$###,###,##0.00")
        tbl2.Cells(iLine, 5).Text = Format(Inv_GTotal(6), "$###,###,##0.00")
        tbl2.Rows(iLine).Style.Font = New Font("Times New Roman", 9, FontStyle.Bold)
        iLine = iLine + 1

        ' These cell defaults apply to rows that did not set their own font, so the title and
        ' total rows keep theirs.
        tbl2.CellStyle.FontSize = 9
        tbl2.CellStyle.Padding.All = "1mm"

        tbl2.Style.Borders.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        tbl2.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        tbl2.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", Color.Black)
        tbl2.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", Color.Black)

        ' The table is attached only after it is fully built. Pdoc.Generate in the button handlers
        ' then lays it out.
        Pdoc.Body.Children.Add(tbl2)

        ' Restores the unfiltered invoice table for other code that uses the same shared table.
        SysVar.TInvoiceTable.ResetFilter()
        tbl2 = Nothing
        CustRend = Nothing
        lblMsg.Visible = False
        iLine = Nothing
        tCompany = Nothing
        Total_Inv = Nothing
        tInvoice = Nothing
        tCdate = Nothing
        tInvDate = Nothing
        Age_Date = Nothing
        Result = Nothing
        tCustCode = Nothing
        tRecCust = Nothing
        bPrint = Nothing
        Inv_Amount = Nothing
        Inv_GTotal = Nothing
        itotnotapp = Nothing
        tVal = Nothing
        tCustCurr = Nothing
        tSearch = Nothing
        InvOutstand = Nothing
        ' Restores the normal cursor after the report is built.
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

#End Region

End Class
