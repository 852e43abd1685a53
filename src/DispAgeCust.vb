' Builds and shows an aged accounts-receivable summary per customer for one currency, as of a
' chosen date. The Preview and Print buttons first check the date, lock the inputs, and call
' PrAgedList to fill the form's Pdoc with a header table and a body table. They then generate
' Pdoc, hand it to PrAgedList's PreviewNew window, and clear Pdoc so the next run starts from an
' empty document. PrAgedList reads the shared SysVar invoice, transaction, customer and system
' value tables by moving their record cursors and setting a temporary filter on the invoice table.
' The customer code box uses SysVar.iStrData to receive the code chosen in the lookup form.
Option Explicit On

Imports C1.C1Preview

Public Class DispAgeCust

    ''' <summary>
    ''' Opens the customer lookup seeded with the current text, and copies the choice back only on
    ''' OK. It relies on the lookup form leaving its choice in SysVar.iStrData, which is reset to a
    ''' single space first so an older value is never picked up.
    ''' </summary>
    Private Sub LookCustomer()

        SysVar.iStrData = " "
        Dim iLookupForm As New LookCust(txtCust_Code.Text.ToString)
        If iLookupForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtCust_Code.Text = SysVar.iStrData.ToString
        End If
        iLookupForm.Dispose()

    End Sub

#Region "Form Event Handling"

    ''' <summary>
    ''' Pdoc is reused by every preview and print run, so it is disposed only here when the form
    ''' closes.
    ''' </summary>
    Private Sub DispAgeCust_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Pdoc.Dispose()
        GC.Collect()

    End Sub

    ''' <summary>
    ''' Setting e.Handled stops the Enter key reaching the focused control, and the sent Tab moves
    ''' focus to the next control instead.
    ''' </summary>
    Private Sub DispAgeCust_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        'Send TAB Key when Enter Key pressed
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If

    End Sub

    Private Sub DispAgeCust_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Set tooltips and form defaults
        ToolTip.SetToolTip(btnExit, "Close and Exit Display Aged A/R Summary by Customer")
        ToolTip.SetToolTip(btnPrint, "Print Aged A/R Summary by Customer to printer")
        ToolTip.SetToolTip(btnPreview, "Preview Aged A/R Summary by Customer on screen")
        ToolTip.SetToolTip(CmbCurrency, "Select Currency to print Aged A/R Summary List for")
        ToolTip.SetToolTip(ChkBadDebt, "Include Invoices Marked as Bad Debt")
        ToolTip.SetToolTip(C1DToDate, "Enter Aging To Invoice Date")
        ToolTip.SetToolTip(txtCust_Code, "Enter Customer Code - Press F5 or Double Click to Search / Browse Customer File")
        C1DToDate.Value = Now.Date
        txtCust_Code.Text = ""
        txtCust_Code.CharacterCasing = CharacterCasing.Upper
        'obtain default currency from System Values Table 
        SysVar.TSysValueTable.First()

        'set defaults from system values file
        CmbCurrency.SelectedIndex = CmbCurrency.FindStringExact(DBFOpen.GetStrData(SysVar.TSysValueTable, "Currency").ToString.Trim)
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' The date check comes first because PrAgedList converts the date value with CDate. Controls
    ''' are locked while the report is built so the inputs cannot change midway through a run.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click

        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in Aging TO Invoice Date!", MsgBoxStyle.OkOnly, "Aging TO Invoice Date Validation")
            Exit Sub
        End If
        'output report to screen previewer
        'Set Cursor to Hour Glass
        Cursor.Current = Cursors.WaitCursor

        'Disable buttons and controls
        btnPrint.Enabled = False
        btnPreview.Enabled = False
        btnExit.Enabled = False
        C1DToDate.Enabled = False
        txtCust_Code.Enabled = False
        CmbCurrency.Enabled = False
        PrAgedList()
        ' Generate lays out the render tables that PrAgedList added to Pdoc, so the preview has
        ' pages to show.
        Pdoc.Generate()

        ' The dialog is modal, so Pdoc is cleared only after the user closes the preview.
        Dim iPreview As New PreviewNew(Pdoc, "Print Customer A/R Aging List", False)
        iPreview.ShowDialog(Me)
        iPreview.Dispose()

        'clean and dispose
        Pdoc.Clear()
        GC.Collect()

        'Set Cursor to Default
        Cursor.Current = Cursors.Default

        'Re-Enable buttons and controls
        btnPrint.Enabled = True
        C1DToDate.Enabled = True
        txtCust_Code.Enabled = True
        btnPreview.Enabled = True
        btnExit.Enabled = True
        CmbCurrency.Enabled = True

    End Sub

    ''' <summary>
    ''' Follows the same sequence as btnPreview_Click. The differences are that PreviewNew gets True
    ''' as its third argument, is opened with Show rather than ShowDialog, and is disposed right
    ''' away.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in Aging TO Invoice Date!", MsgBoxStyle.OkOnly, "Aging TO Invoice Date Validation")
            Exit Sub
        End If
        'output report to printer     

        'Set Cursor to Hour Glass
        Cursor.Current = Cursors.WaitCursor

        'Disable buttons and controls
        btnPrint.Enabled = False
        C1DToDate.Enabled = False
        txtCust_Code.Enabled = False
        btnPreview.Enabled = False
        btnExit.Enabled = False
        CmbCurrency.Enabled = False
        PrAgedList()
        Pdoc.Generate()

        Dim iPreview As New PreviewNew(Pdoc, "Print Customer A/R Aging List", True)
        iPreview.Show(Me)
        iPreview.Dispose()

        Pdoc.Clear()
        GC.Collect()
        ' Returns focus to this form once the output window has been shown.
        Focus()

        'Set Cursor to Default
        Cursor.Current = Cursors.Default
        'Re-Enable buttons and controls
        btnPrint.Enabled = True
        C1DToDate.Enabled = True
        txtCust_Code.Enabled = True
        btnPreview.Enabled = True
        CmbCurrency.Enabled = True
        btnExit.Enabled = True


    End Sub

#End Region

#Region "Customer Tab"

    ''' <summary>
    ''' A double click and F5 in the code box both lead to the same lookup.
    ''' </summary>
    Private Sub txtCust_Code_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCust_Code.DoubleClick

        LookCustomer()

    End Sub

    Private Sub txtCust_Code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCust_Code.KeyDown

        'Pressing F5 opens Lookup form
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookCustomer()
        End If

    End Sub

    ''' <summary>
    ''' An empty code passes without a check and leaves the name label blank. Codes shorter than 20
    ''' characters go through FillInSpace with width 20 before the key lookup on CUSTOMER_CUSTCODE.
    ''' Codes of 20 or more are used as typed.
    ''' </summary>
    Private Sub txtCust_Code_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCust_Code.Validating

        Dim sCustCode As String
        sCustCode = txtCust_Code.Text.ToString.ToUpper.Trim
        lblCustName.ResetText()
        'make sure that customer code is on file in Customer Table
        If sCustCode.ToString.Length > 0 Then
            If sCustCode.ToString.Length < 20 Then
                sCustCode = SysFunc.FillInSpace(sCustCode.ToString, 20)
            End If
            If SysVar.TCustomerTable.Find("CUST_CODE:" + SysFunc.PrepareStr(sCustCode.ToString), "CUSTOMER_CUSTCODE", False, False) Then
                lblCustName.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
            Else
                MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                ' Clearing the text while cancelling keeps focus in the box, and the next
                ' validation then passes because the code is empty.
                txtCust_Code.Text = ""
                e.Cancel = True
            End If
        End If

        sCustCode = Nothing

    End Sub

#End Region

   
    ''' <summary>
    ''' Fills Pdoc with a page header table and one body table. It walks the filtered invoices in
    ''' customer groups, works out each invoice's balance as of the aging date, and adds that
    ''' balance to an age column. Callers must call Pdoc.Generate afterwards and Pdoc.Clear before
    ''' the next call.
    ''' </summary>
    Private Sub PrAgedList()

        Dim intCurLine As Integer = 0, lastCode As String, sSQL As String, sCode As String, iCurrType As String, sZero As String
        ' Index 0 of both arrays is unused. Indexes 1 to 6 hold invoice amount, current, 15-30,
        ' 30-45, over 45, and outstanding.
        Dim CurTot(6), GrandTot(6), transTotal, AmtDue As Double
        Dim vInvoice        As Long
        Dim asOfDate, invDate, transDate As Date
        Dim HeaderPrinted As Boolean

        iCurrType = CmbCurrency.Text.ToString
        sCode = txtCust_Code.Text.ToString.Trim
        ' The code is padded the same way as in txtCust_Code_Validating, so the CUST_CODE filter
        ' compares values of the same shape.
        If sCode.ToString.Length > 0 Then
            If sCode.ToString.Length < 20 Then
                sCode = SysFunc.FillInSpace(sCode.ToString, 20)
            End If
        End If

        Dim tblHeader As New C1.C1Preview.RenderTable(Pdoc)
        Dim tblBody As New C1.C1Preview.RenderTable(Pdoc)

        intCurLine = 0

        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        SysVar.TSysValueTable.First()

        ' Assigning the table as the page header repeats the company, date, page and aging-date
        ' rows on every page.
        Pdoc.PageLayout.PageHeader = tblHeader
        tblHeader.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        tblHeader.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        tblHeader.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        tblHeader.Style.Spacing.Bottom = "2mm"

        tblHeader.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        tblHeader.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        tblHeader.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        ' Row 0 spans all three columns so the company name is centred across the page.
        tblHeader.Cells(0, 0).SpanCols = 3
        tblHeader.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        tblHeader.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        tblHeader.Cells(0, 0).Style.FontSize = 12
        tblHeader.Cells(0, 0).Style.FontBold = True
        tblHeader.Cells(0, 0).Style.FontUnderline = True

        tblHeader.Cells(1, 0).Text = "Date: " + Format(Now.Date, "MMM dd, yyyy")
        tblHeader.Cells(1, 0).Style.FontBold = True
        tblHeader.Cells(1, 1).Text = "AGING LIST SUMMARY"
        tblHeader.Cells(1, 1).Style.FontBold = True
        ' [PageNo] and [PageCount] are tags that are replaced with page numbers when Pdoc is
        ' generated.
        tblHeader.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        tblHeader.Cells(1, 2).Style.FontBold = True
        tblHeader.Rows(1).Style.FontSize = 10

        'set Aging To Invoice Date and currency
        tblHeader.Cells(2, 0).SpanCols = 3
        tblHeader.Cells(2, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        tblHeader.Cells(2, 0).Text = "Aging To Invoice Date: " + Format(C1DToDate.Value, "MMMM dd, yyyy") + _
            "   CURRENCY: " + iCurrType.ToString & IIf(ChkBadDebt.Checked, "  Include Bad Debt", " ")
        tblHeader.Cells(2, 0).Style.FontBold = True
        tblHeader.Rows(2).Style.FontSize = 10

        intCurLine = 0

        'create the record table

        'indicate header row
        tblBody.RowGroups(0, 1).PageHeader = True

        'indicate field names
        tblBody.Cells(0, 0).Text = "CODE"
        tblBody.Cells(0, 1).Text = "INVOICE AMT."
        tblBody.Cells(0, 2).Text = "CURRENT"
        tblBody.Cells(0, 3).Text = "15 - 30 DAYS"
        tblBody.Cells(0, 4).Text = "30 - 45 DAYS"
        tblBody.Cells(0, 5).Text = "> 45 DAYS"
        tblBody.Cells(0, 6).Text = "OUTSTANDING"

        'set column width
        tblBody.Cols(0).Width = 1.6
        tblBody.Cols(1).Width = 1.2
        tblBody.Cols(2).Width = 1.0
        tblBody.Cols(3).Width = 1.0
        tblBody.Cols(4).Width = 1.0
        tblBody.Cols(5).Width = 1.0
        tblBody.Cols(6).Width = 1.2

        tblBody.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        tblBody.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        tblBody.Cols(3).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        tblBody.Cols(4).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        tblBody.Cols(5).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        tblBody.Cols(6).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right

        'apply different style to Header defined at row 0
        tblBody.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 10, FontStyle.Bold)

        tblBody.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        tblBody.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        tblBody.Rows(0).Style.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer))

        ' Data rows start at 1 because row 0 holds the column titles. intCurLine always points at
        ' the next unused row.
        intCurLine = 1
        vInvoice = 0
        sSQL = ""
        Dim MyStyle As New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)

        'clear totals
        Dim X As Integer
        For X = 1 To 6
            GrandTot(X) = 0
        Next X

        lblMsg.Visible = True
        lblMsg.Text = "Processing Aging List..."
        lblMsg.Refresh()

        'get invoices and amounts
        asOfDate = CDate(C1DToDate.Value)
        transTotal = 0
        ' sZero is zero formatted by CheckCents. Invoice balances are later formatted the same way
        ' and compared against it as strings, to decide whether an invoice counts as zero.
        sZero = Str(transTotal)
        sZero = SysFunc.CheckCents(sZero.ToString)
        'if aging date is on or after today's date then select invoices marked DUE
        If asOfDate.Date >= Today.Date Then
            'only posted DUE invoices
            SysVar.TInvoiceTable.ActiveIndex = "INVOICE_INVSTATUS"
            sSQL = "INVSTATUS = 'DUE  '"
            If sCode.ToString.Trim.Length > 0 Then
                sSQL = sSQL.ToString + " AND CUST_CODE = " + SysFunc.PrepareStr(sCode.ToString)
            End If
            sSQL = sSQL.ToString + " AND CURRENCY = " + SysFunc.PrepareStr(iCurrType.ToString)
            If ChkBadDebt.Checked = False Then
                sSQL = sSQL.ToString + " AND BadDebt = False"
            End If
            sSQL = sSQL.ToString + " AND POSTED = True"
        Else
            'select all posted invoices
            SysVar.TInvoiceTable.ActiveIndex = "INVOICE_CUSTINV"
            sSQL = "POSTED = True"
            If sCode.ToString.Trim.Length > 0 Then
                sSQL = sSQL.ToString + " AND CUST_CODE = " + SysFunc.PrepareStr(sCode.ToString)
            End If
            sSQL = sSQL.ToString + " AND CURRENCY = " + SysFunc.PrepareStr(iCurrType.ToString)
            If ChkBadDebt.Checked = False Then
                sSQL = sSQL.ToString + " AND BadDebt = False"
            End If
        End If
        ' The filter stays on the invoice table until ResetFilter near the end of this method.
        SysVar.TInvoiceTable.SetFilter(sSQL.ToString, True)
        SysVar.TInvoiceTable.First()

        'process each of the invoices
        While SysVar.TInvoiceTable.EndOfTable = False

            For X = 1 To 6
                CurTot(X) = 0
            Next X
            lastCode = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Code").ToString.Trim
            lastCode = SysFunc.FillInSpace(lastCode.ToString, 20)
            HeaderPrinted = False

            ' Both sides are trimmed, so the padding added to lastCode does not affect the match.
            ' The loop ends at the first record with a different code or at the end of the table.
            Do While DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Code").ToString.Trim = lastCode.ToString.Trim And _
                SysVar.TInvoiceTable.EndOfTable = False

                vInvoice = DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "Invoice")
                ' An invoice with no InvDate is treated as dated today. It is included only when
                ' the aging date is today or later, and it ages as current.
                invDate = Now.Date
                If SysVar.TInvoiceTable.Get("InvDate").IsNull = False Then
                    invDate = CDate(SysVar.TInvoiceTable.Get("InvDate").Value)
                End If

                'select invoices on or before selected date regardless of invoice status
                If invDate.Date <= asOfDate.Date Then

                    ' get invoice total 
                    SysVar.TTransTable.ActiveIndex = "TRANS_INVOICE"
                    ' Find positions the transaction table at the first row for this invoice. The
                    ' loop below walks forward while the Invoice field still matches.
                    If SysVar.TTransTable.Find("INVOICE:" + CStr(vInvoice), "TRANS_INVOICE", False, False) Then
                        transTotal = 0
                        AmtDue = 0
                        transDate = Now.Date
                        'process each invoice amount
                        While DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice") = vInvoice And SysVar.TTransTable.EndOfTable = False
                            If SysVar.TTransTable.Get("TransDate").IsNull = False Then
                                If DBFOpen.GetStrData(SysVar.TTransTable, "TransType") = "I" Then
                                    AmtDue = DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                                    transTotal = transTotal + DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                                Else
                                    transDate = CDate(SysVar.TTransTable.Get("TransDate").Value)
                                    'only evaluate transactions dated on or before the aging TO DATE
                                    If transDate.Date <= asOfDate.Date Then
                                        transTotal = transTotal + DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                                        transTotal = Math.Round(transTotal, 2)
                                    End If
                                End If
                            End If
                            SysVar.TTransTable.Next()
                        End While
                        ' Residues are forced to zero: 0.005 becomes 0, and so does -0.05. A value
                        ' of -0.11 is kept.
                        If transTotal > 0 And transTotal < 0.009 Then transTotal = 0
                        If transTotal < 0 And transTotal >= -0.1 Then transTotal = 0
                        ' Invoices whose formatted balance equals sZero add nothing and do not
                        ' cause a customer header to be written.
                        If Not String.Equals(SysFunc.CheckCents(Str(transTotal).ToString).ToString, sZero.ToString) Then
                            ' The customer header is written on the customer's first non-zero
                            ' invoice only. A customer whose invoices all come to zero produces no
                            ' rows at all.
                            If Not HeaderPrinted Then
                                HeaderPrinted = True
                                lblMsg.Text = "Processing Customer: " + lastCode.ToString.Trim
                                lblMsg.Refresh()

                                tblBody.Cells(intCurLine, 0).SpanCols = 7
                                ' If the customer record is not found, the spanned row is left
                                ' blank and skipped. The contact row is then not written either.
                                If SysVar.TCustomerTable.Find("CUST_CODE:" + SysFunc.PrepareStr(lastCode.ToString), "CUSTOMER_CUSTCODE", False, False) Then
                                    sSQL = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim + _
                            "  " + lastCode.ToString.Trim
                                    tblBody.Cells(intCurLine, 0).Text = sSQL.ToString
                                    tblBody.Cells(intCurLine, 0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
                                    tblBody.Rows(intCurLine).Style.BackColor = System.Drawing.Color.FromArgb(225, 225, 225)

                                    intCurLine = intCurLine + 1
                                    tblBody.Cells(intCurLine, 0).SpanCols = 7
                                    sSQL = ""
                                    If DBFOpen.GetStrData(SysVar.TCustomerTable, "Contact").ToString.Trim.Length > 0 Then
                                        sSQL = DBFOpen.GetStrData(SysVar.TCustomerTable, "Contact").ToString.Trim
                                    End If
                                    ' The contact name is optional, so the line may begin with the
                                    ' telephone label. Trim removes the leading spaces in that
                                    ' case.
                                    sSQL = sSQL.ToString + "   TELEPHONE: " + SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TCustomerTable, "Phone").ToString) + _
                                        "   FAX: " + SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TCustomerTable, "Fax").ToString)
                                    tblBody.Cells(intCurLine, 0).Text = sSQL.ToString.Trim
                                    tblBody.Cells(intCurLine, 0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
                                    tblBody.Rows(intCurLine).Style.BackColor = System.Drawing.Color.FromArgb(225, 225, 225)
                                    intCurLine = intCurLine + 1
                                Else
                                    intCurLine = intCurLine + 1
                                End If
                            End If

                            CurTot(1) = CurTot(1) + AmtDue

                            'get age
                            Dim xAge As Date
                            xAge = invDate
                            ' Ages count back from the aging date by the invoice date. An invoice
                            ' 15 days before it is current, 16 to 30 days goes to 15-30, 31 to 45
                            ' days to 30-45, and 46 or more to over 45.
                            If xAge >= DateAdd(DateInterval.Day, -15, asOfDate) Then
                                CurTot(2) = CurTot(2) + transTotal
                            ElseIf xAge >= DateAdd(DateInterval.Day, -30, asOfDate) Then
                                CurTot(3) = CurTot(3) + transTotal
                            ElseIf xAge >= DateAdd(DateInterval.Day, -45, asOfDate) Then
                                CurTot(4) = CurTot(4) + transTotal
                            Else
                                CurTot(5) = CurTot(5) + transTotal
                            End If
                            ' Outstanding adds every counted balance, so it equals the sum of the
                            ' four age columns.
                            CurTot(6) = CurTot(6) + transTotal
                            For X = 1 To 6
                                CurTot(X) = Math.Round(CurTot(X), 2)
                            Next X
                        End If ' transtotal <> 0
                    End If 'find Trans
                End If ' invoice date <= asof Date
                ' The invoice cursor advances on every record, including skipped ones, so the
                ' inner loop always moves toward a change of code or the end of the table.
                SysVar.TInvoiceTable.Next()

            Loop
            If HeaderPrinted Then
                'print customer totals
                tblBody.Cells(intCurLine, 0).SpanCols = 7
                intCurLine = intCurLine + 1
                tblBody.Cells(intCurLine, 0).Text = lastCode.ToString.Trim.ToString + "  TOTALS:"
                tblBody.Cells(intCurLine, 1).Text = Format(CurTot(1), "$###,###,##0.00")
                tblBody.Cells(intCurLine, 2).Text = Format(CurTot(2), "$###,###,##0.00")
                tblBody.Cells(intCurLine, 3).Text = Format(CurTot(3), "$###,###,##0.00")
                tblBody.Cells(intCurLine, 4).Text = Format(CurTot(4), "$###,###,##0.00")
                tblBody.Cells(intCurLine, 5).Text = Format(CurTot(5), "$###,###,##0.00")
                tblBody.Cells(intCurLine, 6).Text = Format(CurTot(6), "$###,###,##0.00")
                tblBody.Rows(intCurLine).Style.Font = MyStyle

                intCurLine = intCurLine + 1
                ' Customer totals are added into the grand totals only for customers that printed
                ' a header. A grey spanned row is then left as a separator.
                For X = 1 To 6
                    GrandTot(X) = GrandTot(X) + CurTot(X)
                    GrandTot(X) = Math.Round(GrandTot(X), 2)
                Next
                tblBody.Cells(intCurLine, 0).SpanCols = 7
                tblBody.Rows(intCurLine).Style.BackColor = System.Drawing.Color.FromArgb(225, 225, 225)
                intCurLine = intCurLine + 1
                HeaderPrinted = False

            End If
            ' With a customer code entered, the filter already limits the invoices to that
            ' customer, so the loop stops after its single group.
            If sCode.ToString.Trim.Length > 0 Then Exit While
        End While

        'print Report Table totals
        tblBody.Cells(intCurLine, 0).SpanCols = 7
        intCurLine = intCurLine + 1
        tblBody.Cells(intCurLine, 0).Text = "GRAND TOTALS:"
        tblBody.Cells(intCurLine, 1).Text = Format(GrandTot(1), "$###,###,##0.00")
        tblBody.Cells(intCurLine, 2).Text = Format(GrandTot(2), "$###,###,##0.00")
        tblBody.Cells(intCurLine, 3).Text = Format(GrandTot(3), "$###,###,##0.00")
        tblBody.Cells(intCurLine, 4).Text = Format(GrandTot(4), "$###,###,##0.00")
        tblBody.Cells(intCurLine, 5).Text = Format(GrandTot(5), "$###,###,##0.00")
        tblBody.Cells(intCurLine, 6).Text = Format(GrandTot(6), "$###,###,##0.00")
        tblBody.Rows(intCurLine).Style.Font = New Font("Times New Roman", 9, FontStyle.Bold)
        intCurLine = intCurLine + 1

        'Font and row height control
        tblBody.CellStyle.FontSize = 9
        tblBody.CellStyle.Padding.All = "1mm"

        'set the table style 
        tblBody.Style.Borders.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        tblBody.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        tblBody.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", Color.Black)
        tblBody.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", Color.Black)

        'Add table to doc body
        Pdoc.Body.Children.Add(tblBody)

        ' Removes the report filter so other code reading the invoice table sees all records
        ' again.
        SysVar.TInvoiceTable.ResetFilter()

        'release references
        tblBody = Nothing
        tblHeader = Nothing
        intCurLine = 0

        'Clear memory
        lastCode = Nothing
        sCode = Nothing
        sSQL = Nothing
        CurTot = Nothing
        GrandTot = Nothing
        transTotal = 0.0
        vInvoice = 0
        asOfDate = Nothing
        invDate = Nothing
        transDate = Nothing
        X = 0
        AmtDue = 0.0
        HeaderPrinted = False
        sZero = Nothing
        iCurrType = Nothing
        MyStyle = Nothing
        ' Hides the progress label that was shown while invoices were being processed.
        lblMsg.Visible = False

        'garbage collection
        GC.Collect()
        Cursor.Current = Cursors.Default

    End Sub

End Class
