' Builds a customer statement of account in the shared print document Pdoc and then previews it,
' prints it or exports it to PDF for e-mail. The preview, print and e-mail handlers validate the
' inputs, disable the controls and call PrStatement. PrStatement loads the customer's invoice
' comment and calls MakeHeader (which uses MakeSubHeader, FillCustInfo and FillStateInfo), then
' MakeFooter and MakeBody, and then generates the pages. After the document has been shown or
' exported, the handler clears Pdoc and re-enables the controls. Every step reads the current
' record of the shared tables TCustomerTable, TTransTable, TInvoiceTable and TSysValueTable, and
' each Find or filter call moves that record.
Imports C1.C1Preview
Imports C1.Win.C1Input
Imports System.IO

Public Class PrState
#Region "Global Variables"
    ''' <summary>
    ''' Holds the selected customer's invoice comment for the first footer row. PrStatement resets
    ''' it to " " on each run, so a code that is not on file prints a blank line rather than the
    ''' previous customer's comment.
    ''' </summary>
    Private cInvComm As String
#End Region
#Region "Search Customer Code"
    ''' <summary>
    ''' Opens the customer browse dialog seeded with the current code. The code box is overwritten
    ''' only when the dialog returns OK. iStrData is reset first, so an earlier search result cannot
    ''' leak into this one.
    ''' </summary>
    Private Sub LookCustomer()
        iStrData = " "
        Dim Temp As LookCust
        Temp = New LookCust(txtCust_Code.Text.ToString())
        If Temp.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtCust_Code.Text = iStrData.ToString
        End If
        Temp.Dispose()
    End Sub
#End Region
#Region "From Closing"
    ''' <summary>
    ''' Pdoc is disposed when the form closes, so nothing may use the document after this point.
    ''' </summary>
    Private Sub PrState_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Pdoc.Dispose()
        GC.Collect()
    End Sub
#End Region
#Region "Form KeyDown"
    ''' <summary>
    ''' Turns Enter into Tab so Enter moves between fields. For keys pressed in child controls this
    ''' fires only when the form's KeyPreview is on.
    ''' </summary>
    Private Sub PrState_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            Windows.Forms.SendKeys.Send("{Tab}")
        End If
    End Sub
#End Region
#Region "Form Load Event"
    ''' <summary>
    ''' Sets the tooltips, the default date range and the currency, and loads the company logo into
    ''' PBox, which MakeHeader later renders.
    ''' </summary>
    Private Sub PrState_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Statement")
        ToolTip.SetToolTip(btnPrint, "Generate Print Statement")
        ToolTip.SetToolTip(btnEMail, "E-Mail Statement for Customer Selected")
        ToolTip.SetToolTip(ChkBadDebt, "Include Invoices Marked as Bad Debt")
        ToolTip.SetToolTip(C1DToDate, "Enter To Transaction Date - Prints transactions to this date")
        ToolTip.SetToolTip(C1DFromDate, "Enter From Transaction Date - Prints transactions from this date. Prior transactions will be listed as balance forward")
        ToolTip.SetToolTip(txtCust_Code, "Enter Customer Code - Press F5 or Double Click to Search / Browse Customer File")
        ToolTip.SetToolTip(CmbCurrency, "Select Currency for Statement - Invoices/transactions matching currency will be selected for report.")
        ' show today
        C1DToDate.Value = Now.Date
        ' From defaults to 30 days before today and To defaults to today, so the default range
        ' covers 31 calendar days inclusive.
        C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        txtCust_Code.Clear()
        txtCust_Code.CharacterCasing = CharacterCasing.Upper
        ' FindStringExact returns -1 when the default currency is not in the list, which leaves
        ' the combo with no selection.
        CmbCurrency.SelectedIndex = CmbCurrency.FindStringExact(GetDefaultCurrency())
        ' Load Sys Logo
        Dim strPath As String = ReturnUserDataPath().ToString
        Dim fp As FileStream
        ' Moves to the first system record. LoadSysLogoFile and MakeHeader's company fields both
        ' read whatever record is current.
        TSysValueTable.First()
        Call LoadSysLogoFile()
        ' FileMode.Open throws if Logo.Bmp is not present in the user data path.
        fp = New FileStream(strPath.ToString & "Logo.Bmp", FileMode.Open, FileAccess.Read)
        Using imgLogo As Image = Image.FromStream(fp)
            ' Copying the image into a new Bitmap ends its tie to the stream, so the stream can be
            ' closed below while PBox keeps a usable image.
            PBox.Image = New Bitmap(imgLogo)
        End Using
        fp.Close()
        fp = Nothing
        strPath = Nothing
        Cursor.Current = Cursors.Default
    End Sub
#End Region
#Region "Exit"
    Private Sub btnExit_Click(sender As System.Object, e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
#End Region
#Region "Preview"
    ''' <summary>
    ''' Runs three checks before building anything: a non-blank customer code, both dates present,
    ''' and From not after To. Any failure shows a message and returns with the controls unchanged.
    ''' </summary>
    Private Sub btnPreview_Click(sender As System.Object, e As System.EventArgs) Handles btnPreview.Click
        ' validate from and to date.
        If txtCust_Code.Text.ToString.Trim.Length = 0 Then
            MsgBox("Customer Code Required.", MsgBoxStyle.Critical, "Customer Code Validation")
            Exit Sub
        End If
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Transactions Date!", MsgBoxStyle.OkOnly, "TO Transaction Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Transactions Date!", MsgBoxStyle.OkOnly, "From Transactions Date Validation")
            Exit Sub
        End If
        Dim tFdate As DateTime
        Dim tTDate As DateTime
        tFdate = C1DFromDate.Value
        tTDate = C1DToDate.Value
        ' Only the date parts are compared, so any time of day is ignored. Equal dates pass, which
        ' allows a one-day statement.
        If DateTime.Compare(tFdate.Date, tTDate.Date) > 0 Then
            MsgBox("Error in Transactions Date Range!", MsgBoxStyle.OkOnly, "Transactions Date Range Validation")
            Exit Sub
        End If
        ' The inputs and buttons stay disabled while Pdoc is built and viewed, so a second run
        ' cannot start on the same shared document.
        Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnEMail.Enabled = False
        btnPrint.Enabled = False
        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False
        txtCust_Code.Enabled = False
        txtCust_Code.Enabled = False
        CmbCurrency.Enabled = False
        PrStatement()

        Dim TTemp As PreviewNew
        ' ShowDialog is modal, so the Clear below runs only after the user closes the preview.
        TTemp = New PreviewNew(Pdoc, "Print Statement", False)
        TTemp.ShowDialog(Me)
        TTemp.Dispose()
        ' release pages from memory
        Pdoc.Clear()
        GC.Collect()
        ' re enable processing
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        btnEMail.Enabled = True
        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True
        txtCust_Code.Enabled = True
        CmbCurrency.Enabled = True
        tFdate = Nothing
        tTDate = Nothing
        Cursor.Current = Cursors.Default
    End Sub
#End Region
#Region "Print_Click"
    ''' <summary>
    ''' Follows the same validate, disable, build and re-enable steps as the preview handler, but
    ''' passes True to PreviewNew and opens it with Show instead of ShowDialog.
    ''' </summary>
    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click
        ' validate from and to date.
        If txtCust_Code.Text.ToString.Trim.Length = 0 Then
            MsgBox("Customer Code Required.", MsgBoxStyle.Critical, "Customer Code Validation")
            Exit Sub
        End If
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Transactions Date!", MsgBoxStyle.OkOnly, "TO Transaction Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Transactions Date!", MsgBoxStyle.OkOnly, "From Transactions Date Validation")
            Exit Sub
        End If
        Dim tFdate As DateTime
        Dim tTDate As DateTime
        tFdate = C1DFromDate.Value
        tTDate = C1DToDate.Value
        If DateTime.Compare(tFdate.Date, tTDate.Date) > 0 Then
            MsgBox("Error in Transactions Date Range!", MsgBoxStyle.OkOnly, "Transactions Date Range Validation")
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        btnEMail.Enabled = False
        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False
        txtCust_Code.Enabled = False
        txtCust_Code.Enabled = False
        CmbCurrency.Enabled = False
        PrStatement()

        Dim TTemp As PreviewNew
        TTemp = New PreviewNew(Pdoc, "Print Statement", True)
        TTemp.Show(Me)
        TTemp.Dispose()
        Pdoc.Clear()
        GC.Collect()
        ' make sure form has focus so buttons can be disabled.
        Me.Focus()
        ' re enable processing
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        btnEMail.Enabled = True
        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True
        txtCust_Code.Enabled = True
        CmbCurrency.Enabled = True
        tFdate = Nothing
        tTDate = Nothing
        Cursor.Current = Cursors.Default
    End Sub
#End Region
#Region "EMail_Click"
    ''' <summary>
    ''' After a Yes/No confirmation, builds the statement, exports it as STATEMNT.PDF in the user
    ''' data path and opens the EMail form with the customer's addresses. Answering No returns with
    ''' nothing changed.
    ''' </summary>
    Private Sub btnEMail_Click(sender As System.Object, e As System.EventArgs) Handles btnEMail.Click
        ' E-mail Customer
        Dim iAnswer As MsgBoxResult
        iAnswer = MsgBox("E-Mail Customer Statement in PDF format?", _
                                            MsgBoxStyle.YesNo, "E-Mail Statement")
        If iAnswer = MsgBoxResult.Yes Then
            ' validate from and to date.
            If C1DToDate.ValueIsDbNull Then
                MsgBox("Error in To Transactions Date!", MsgBoxStyle.OkOnly, "TO Transaction Date Validation")
                Exit Sub
            End If
            If C1DFromDate.ValueIsDbNull Then
                MsgBox("Error in From Transactions Date!", MsgBoxStyle.OkOnly, "From Transactions Date Validation")
                Exit Sub
            End If
            Dim tFdate As DateTime
            Dim tTDate As DateTime
            tFdate = C1DFromDate.Value
            tTDate = C1DToDate.Value
            If DateTime.Compare(tFdate.Date, tTDate.Date) > 0 Then
                MsgBox("Error in Transactions Date Range!", MsgBoxStyle.OkOnly, "Transactions Date Range Validation")
                Exit Sub
            End If
            Cursor.Current = Cursors.WaitCursor
            btnPreview.Enabled = False
            btnExit.Enabled = False
            btnEMail.Enabled = False
            btnPrint.Enabled = False
            C1DFromDate.Enabled = False
            C1DToDate.Enabled = False
            txtCust_Code.Enabled = False
            txtCust_Code.Enabled = False
            CmbCurrency.Enabled = False
            PrStatement()

            'Export to PDF
            Dim iMsg As New frmStatus
            iMsg.Show("Creating PDF File.... Please wait.....")
            Cursor.Current = Cursors.WaitCursor

            ' The file name is fixed, so each export overwrites the previous statement. The EMail
            ' form below receives only the file name, not the path.
            Pdoc.Export(ReturnUserDataPath.ToString & "STATEMNT.PDF", True)

            Cursor.Current = Cursors.WaitCursor
            iMsg.Dispose()

            Dim strCustId As String = ""
            Dim vEMail As String = ""
            Dim vEMail2 As String = ""
            ' The code is passed through FillInSpace to width 20, the same way every customer
            ' lookup in this class prepares it, before the CUSTOMER_CUSTCODE search.
            strCustId = txtCust_Code.Text.ToString.Trim
            If strCustId.ToString.Length < 20 Then
                strCustId = FillInSpace(strCustId.ToString, 20)
            End If
            ' When the customer is not found, both address strings stay empty and the EMail form
            ' opens without recipients.
            If TCustomerTable.Find("CUST_CODE:" & PrepareStr(strCustId.ToString), "CUSTOMER_CUSTCODE", False, False) Then
                vEMail = GetStrData(TCustomerTable, "EMail").ToString.Trim.ToLower()
                If GetStrData(TCustomerTable, "EMail2").ToString.Trim.Length > 0 Then
                    vEMail2 = GetStrData(TCustomerTable, "EMail2").ToString.Trim.ToLower()
                End If
                ' EMail2 and EMail3 are merged into the second recipient string. For example,
                ' EMail2 "first" and EMail3 "second" give "first; second", and if only EMail3 is
                ' set it is used alone.
                If GetStrData(TCustomerTable, "EMail3").ToString.Trim.Length > 0 Then
                    If vEMail2.ToString.Trim.Length > 0 Then
                        vEMail2 = vEMail2.ToString.Trim & "; " & GetStrData(TCustomerTable, "EMail3").ToString.Trim.ToLower()
                    Else
                        vEMail2 = GetStrData(TCustomerTable, "EMail3").ToString.Trim.ToLower()
                    End If
                End If
            End If
            Dim vBody As String = "Statement Attached in PDF format"
            Dim vSbj As String = "Re: Statement"
            ' display email screen
            Dim TTemp As EMail
            ' The arguments are passed in the order primary address, body, attachment name, second
            ' recipient list, subject.
            TTemp = New EMail(vEMail.ToString, vBody.ToString, "STATEMNT.PDF", vEMail2.ToString, vSbj.ToString)
            TTemp.ShowDialog()
            TTemp.Dispose()
            ' release pages from memory
            Pdoc.Clear()
            GC.Collect()
            ' Repaints the form and processes pending messages before the controls are re-enabled.
            Me.Refresh()
            Application.DoEvents()
            Cursor.Current = Cursors.Default

            ' Re-Enable Processing
            btnPreview.Enabled = True
            btnExit.Enabled = True
            btnEMail.Enabled = True
            btnPrint.Enabled = True
            C1DFromDate.Enabled = True
            C1DToDate.Enabled = True
            txtCust_Code.Enabled = True
            txtCust_Code.Enabled = True
            CmbCurrency.Enabled = True

            strCustId = Nothing
            vEMail = Nothing
            vEMail2 = Nothing
            vBody = Nothing
            vSbj = Nothing
            tFdate = Nothing
            tTDate = Nothing
        End If
    End Sub
#End Region
#Region "Double Click Code"
    Private Sub txtCust_Code_DoubleClick(sender As Object, e As System.EventArgs) Handles txtCust_Code.DoubleClick
        LookCustomer()
    End Sub
#End Region
#Region "Key Down Code"
    Private Sub txtCust_Code_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCust_Code.KeyDown
        If e.KeyCode = Windows.Forms.Keys.F5 Then
            e.Handled = True
            LookCustomer()
        End If
    End Sub
#End Region
#Region "Validating"
    ''' <summary>
    ''' Looks up the typed code whenever focus leaves the box. The customer name label and the
    ''' e-mail button are cleared first and are set again only on a match.
    ''' </summary>
    Private Sub txtCust_Code_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtCust_Code.Validating
        Dim vCustCode As String = txtCust_Code.Text.ToString.ToUpper.Trim()
        lblCustName.ResetText()
        btnEMail.Enabled = False
        ' A blank code passes without a lookup. The label stays empty and e-mail stays disabled;
        ' preview and print reject a blank code themselves.
        If vCustCode.ToString.Length > 0 Then
            If vCustCode.ToString.Length < 20 Then
                vCustCode = FillInSpace(vCustCode.ToString, 20)
            End If
            If TCustomerTable.Find("CUST_CODE:" & PrepareStr(vCustCode.ToString), "CUSTOMER_CUSTCODE", False, False) Then
                lblCustName.Text = GetStrData(TCustomerTable, "Company").ToString.Trim
                btnEMail.Enabled = True
            Else
                MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                txtCust_Code.Clear()
                ' Cancelling the event keeps focus in the cleared box until a code on file or a
                ' blank code is entered.
                e.Cancel = True
            End If
        End If
        vCustCode = Nothing
    End Sub
#End Region
#Region "Prepare Document"
    ''' <summary>
    ''' Fills Pdoc in a fixed order: margins and style, the customer comment, header, footer, body
    ''' and then Generate. cInvComm must be set before MakeFooter reads it.
    ''' </summary>
    Private Sub PrStatement()

        Pdoc.AllowNonReflowableDocs = True
        ' setup page
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"
        Pdoc.Style.TextColor = Drawing.Color.Blue
        Dim strCustId As String = txtCust_Code.Text.ToString.Trim
        ' Reset before the lookup so a failed Find leaves a blank comment.
        cInvComm = " "
        If strCustId.ToString.Length < 20 Then
            strCustId = FillInSpace(strCustId.ToString, 20)
        End If
        If TCustomerTable.Find("CUST_CODE:" & PrepareStr(strCustId.ToString), "CUSTOMER_CUSTCODE", False, False) Then
            cInvComm = GetStrData(TCustomerTable, "InvComment").ToString.Trim
        End If
        MakeHeader()
        MakeFooter()
        MakeBody(strCustId.ToString)
        ' Generate lays out the pages only after header, footer and body are all attached.
        Pdoc.Generate()
    End Sub
#End Region
#Region "Make Body"
    ''' <summary>
    ''' Builds the transaction table for the padded customer code cCustId. It first sums
    ''' transactions dated before From into a balance-forward row, then lists the non-bad-debt
    ''' transactions from From to To with a running balance. Blank rows pad the table, and the tax
    ''' and balance-due rows close it.
    ''' </summary>
    Private Sub MakeBody(ByVal cCustId As String)

        Dim rt As RenderTable = New RenderTable(Pdoc)
        rt.CellStyle.Padding.All = "1mm"
        rt.Style.FontSize = 10
        ' Row 0 is marked as a page header, so the column titles repeat on every page the table
        ' spans.
        rt.RowGroups(0, 1).Header = TableHeaderEnum.Page
        rt.Rows(0).Style.TextColor = Drawing.Color.Black
        rt.Rows(0).Style.BackColor = Drawing.Color.LightGray
        rt.Cells(0, 0).Text = "INVOICE DATE"
        rt.Cells(0, 1).Text = "DESCRIPTION"
        rt.Cells(0, 2).Text = "DEBIT"
        rt.Cells(0, 3).Text = "CREDIT"
        rt.Cells(0, 4).Text = "BALANCE"
        rt.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
        rt.Cols(3).Style.TextAlignHorz = AlignHorzEnum.Right
        rt.Cols(4).Style.TextAlignHorz = AlignHorzEnum.Right
        rt.Rows(0).Style.FontBold = True
        rt.Style.GridLines.All = LineDef.Default
        rt.Style.GridLines.Horz = LineDef.Default
        rt.Style.GridLines.Vert = LineDef.Default
        rt.Cols(0).Width = 1.1
        rt.Cols(1).Width = 3.1
        rt.Cols(2).Width = 1.1
        rt.Cols(3).Width = 1.1
        rt.Cols(4).Width = 1.1

        Dim vStr As String
        Dim strFilter As String = ""
        Dim cCurr As String = CmbCurrency.Text.ToString()

        Cursor.Current = Cursors.WaitCursor

        'initialize row counter
        Dim nRow As Int32 = 0

        Dim dFDate As Date = C1DFromDate.Value
        Dim dTDate As Date = C1DToDate.Value

        ' dOwingAmount is the running balance shown in column 4 and in BALANCE DUE. dBalForward
        ' holds the total of prior transactions. dGstTot sums GstAmount over the listed range
        ' only.
        Dim dOwingAmount As Double
        Dim dBalForward As Double
        Dim dGstTot As Double

        dBalForward = 0
        dGstTot = 0
        dOwingAmount = 0
        ' Row 0 is the column header, so data rows start at 1.
        nRow = 1

        'dBalForward
        'Format Transactions Date Range Filter to Calculate remaing owing from before transaction Date
        strFilter = "(TRANSDATE < '" & RetDBDateFormat(dFDate.Date) & "')"
        If cCustId.ToString.Trim.Length > 0 Then
            strFilter = "CUSTCODE = " & PrepareStr(cCustId.ToString) & " AND " & strFilter.ToString
        End If
        strFilter = strFilter.ToString & " AND CURRENCY = " & PrepareStr(cCurr.ToString)
        TTransTable.ActiveIndex = "TRANS_CUSTCODE"
        TTransTable.SetFilter(strFilter.ToString, True)

        ' The loop walks the TRANS_CUSTCODE index from the found record and stops when CustCode no
        ' longer equals the padded code, compared exactly as read, or when the table ends.
        If TTransTable.Find("CUSTCODE:" & PrepareStr(cCustId.ToString), "TRANS_CUSTCODE", True, False) Then
            Do While GetStrData(TTransTable, "CustCode").ToString = cCustId.ToString And Not TTransTable.EndOfTable
                ' Bad-debt invoices are skipped unless ChkBadDebt is checked, because CheckBadDebt
                ' then always returns False.
                If TTransTable.Get("TransDate").Value < dFDate.Date AndAlso CheckBadDebt(GetInt64Data(TTransTable, "Invoice")) = False Then
                    ' Type "D" subtracts its Total and every other type adds it. For example,
                    ' invoices of 100 and 50 plus a "D" of 30 give 120. The sum is rounded to 2
                    ' places after each step.
                    If GetStrData(TTransTable, "TransType").ToString = "D" Then
                        dBalForward = dBalForward - GetDoubleData(TTransTable, "Total")
                    Else
                        dBalForward = dBalForward + GetDoubleData(TTransTable, "Total")
                    End If
                    dBalForward = Math.Round(dBalForward, 2)
                End If
                TTransTable.Next()
            Loop

            ' The balance-forward row is written whenever the Find succeeds, even if every prior
            ' transaction was skipped as bad debt, in which case it shows 0.00. It is dated at
            ' From. When no prior record exists, no row is written and the running balance starts
            ' at 0.
            rt.Cells(nRow, 0).Text = Format(dFDate, "MMM dd, yyyy")
            rt.Cells(nRow, 1).Text = "Balance Forward"
            rt.Cells(nRow, 4).Text = Format(dBalForward, "$###,###,##0.00")
            rt.Rows(nRow).Style.Font = New Font("Times New Roman", 10, FontStyle.Bold)
            nRow = nRow + 1
            dOwingAmount = dOwingAmount + dBalForward
            dOwingAmount = Math.Round(dOwingAmount, 2)
        End If

        ' activate transactions table.
        TTransTable.ResetFilter()
        GC.Collect()

        'Format Transactions Date Range Filter
        strFilter = "(TRANSDATE >= '" & RetDBDateFormat(dFDate.Date) & "' AND TRANSDATE <= '" & RetDBDateFormatTime(dTDate.Date) & "')"
        If cCustId.ToString.Trim.Length > 0 Then
            strFilter = "CUSTCODE = " & PrepareStr(cCustId.ToString) & " AND " & strFilter.ToString
        End If
        strFilter = strFilter.ToString & " AND CURRENCY = " & PrepareStr(cCurr.ToString)
        TTransTable.ActiveIndex = "TRANS_CUSTCODE"
        TTransTable.SetFilter(strFilter.ToString, True)

        TTransTable.First()
        If TTransTable.Find("CUSTCODE:" & PrepareStr(cCustId.ToString), "TRANS_CUSTCODE", True, False) Then
            Do While GetStrData(TTransTable, "CustCode").ToString = cCustId.ToString And Not (TTransTable.EndOfTable)
                ' calc other balance
                ' include GST with Invoices
                ' include bad debt? marks
                If CheckBadDebt(GetInt64Data(TTransTable, "Invoice")) = False Then
                    dGstTot = dGstTot + GetDoubleData(TTransTable, "GstAmount")
                    dOwingAmount = dOwingAmount + GetDoubleData(TTransTable, "Total")
                    dOwingAmount = Math.Round(dOwingAmount, 2)
                    dGstTot = Math.Round(dGstTot, 2)
                    rt.Cells(nRow, 0).Text = Format(TTransTable.Get("TransDate").Value, "MMM dd, yyyy")
                    If GetStrData(TTransTable, "TransType") = "I" Then
                        rt.Cells(nRow, 1).Text = "INVOICE: " & Format(GetInt64Data(TTransTable, "Invoice"), "########0")
                        rt.Cells(nRow, 2).Text = Format(GetDoubleData(TTransTable, "Total"), "$###,###,##0.00")
                        rt.Cells(nRow, 4).Text = Format(dOwingAmount, "$###,###,##0.00")
                    End If
                    If GetStrData(TTransTable, "TransType") = "X" Then
                        rt.Cells(nRow, 1).Text = "DEBIT NOTE: " & Format(GetInt64Data(TTransTable, "Invoice"), "########0")
                        rt.Cells(nRow, 2).Text = Format(GetDoubleData(TTransTable, "Total"), "$###,###,##0.00")
                        rt.Cells(nRow, 4).Text = Format(dOwingAmount, "$###,###,##0.00")
                    End If
                    If GetStrData(TTransTable, "TransType") = "P" Then
                        ' IIf evaluates both branches, and the cheque number is added to the
                        ' description only when CheqNo is not blank.
                        rt.Cells(nRow, 1).Text = "PAYMENT: " & IIf(GetStrData(TTransTable, "CheqNo").ToString.Trim.Length > 0, " Cheque #: " & GetStrData(TTransTable, "CheqNo").ToString.Trim, " ")
                        rt.Cells(nRow, 3).Text = Format(GetDoubleData(TTransTable, "Total"), "$###,###,##0.00")
                        rt.Cells(nRow, 4).Text = Format(dOwingAmount, "$###,###,##0.00")
                    End If
                    If GetStrData(TTransTable, "TransType") = "Y" Then
                        rt.Cells(nRow, 1).Text = "CREDIT NOTE: " & Format(GetInt64Data(TTransTable, "Invoice"), "########0")
                        rt.Cells(nRow, 3).Text = Format(GetDoubleData(TTransTable, "Total"), "$###,###,##0.00")
                        rt.Cells(nRow, 4).Text = Format(dOwingAmount, "$###,###,##0.00")
                    End If
                    rt.Rows(nRow).Style.Font = New Font("Times New Roman", 10, FontStyle.Bold)
                    nRow = nRow + 1
                End If
                TTransTable.Next()
            Loop
        End If

        ' Pads with blank rows so the summary starts at row 24 or later. If the data ends at nRow
        ' 5, the loop runs nCount from 5 through 23, 19 passes, and leaves nRow at 24. When nRow
        ' is already 23 or more, no padding is added.
        Dim nCount As Int32 = 0
        nCount = nRow
        If nRow < 23 Then
            For nCount = nCount To 23 Step 1
                rt.Cells(nRow, 1).Text = " "
                nRow = nRow + 1
            Next
        End If

        ' A single cell spanning all five columns forms a blank separator above the tax line.
        rt.Cells(nRow, 0).SpanCols = 5
        nRow = nRow + 1

        ' The tax label is taken as of the To date, followed by the GST total of the listed range.
        vStr = GetTaxText("GST", CDate(C1DToDate.Text).Date).ToString.Trim & " Included: " & Format(dGstTot, "$###,###,##0.00")
        rt.Cells(nRow, 0).SpanCols = 5
        rt.Cells(nRow, 0).Style.TextAlignHorz = AlignHorzEnum.Left
        rt.Cells(nRow, 0).Text = vStr.ToString
        rt.Rows(nRow).Style.TextColor = Drawing.Color.Blue
        rt.Rows(nRow).Style.FontBold = True
        rt.Rows(nRow).Style.FontSize = 11
        nRow = nRow + 1

        ' The label spans the first four columns and the amount sits in column 4. It equals the
        ' balance forward plus every listed Total.
        rt.Cells(nRow, 0).SpanCols = 4
        rt.Cells(nRow, 0).Style.TextAlignHorz = AlignHorzEnum.Right
        rt.Cells(nRow, 0).Text = "BALANCE DUE: "
        rt.Cells(nRow, 4).Style.TextAlignHorz = AlignHorzEnum.Right
        rt.Cells(nRow, 4).Text = Format(dOwingAmount, "$###,###,##0.00")
        rt.Rows(nRow).Style.TextColor = Drawing.Color.Blue
        rt.Rows(nRow).Style.FontBold = True
        nRow = nRow + 1

        Pdoc.Body.Children.Add(rt)

        ' The filter is removed so later lookups on TTransTable see all records.
        TTransTable.ResetFilter()

        nRow = 0
        vStr = Nothing
        strFilter = Nothing
        dFDate = Nothing
        dTDate = Nothing
        dBalForward = Nothing
        dGstTot = Nothing
        dOwingAmount = Nothing
        nCount = Nothing
        cCurr = Nothing
        rt = Nothing

        GC.Collect()
        Cursor.Current = Cursors.Default


    End Sub
#End Region
#Region "Check Bad Debt"
    ''' <summary>
    ''' Returns True only when ChkBadDebt is unchecked, the invoice number is found in
    ''' INVOICE_INVOICE and its BadDebt flag is set. An invoice that is not found counts as not bad
    ''' debt, so its transaction is listed.
    ''' </summary>
    Private Function CheckBadDebt(ByVal nInv As Int64) As Boolean
        Dim rtnValue As Boolean = False
        If ChkBadDebt.Checked = False Then
            If TInvoiceTable.Find("INVOICE:" & nInv, "INVOICE_INVOICE", False, False) Then
                If GetBooleanData(TInvoiceTable, "BadDebt") = True Then
                    rtnValue = True
                End If
            End If
        End If
        CheckBadDebt = rtnValue
    End Function
#End Region
#Region "Make Header"
    ''' <summary>
    ''' Builds the page header: the logo in column 0, the company name and contact lines in column
    ''' 1, space-filled cells in column 2, and the statement sub-header in row 5.
    ''' </summary>
    Private Sub MakeHeader()

        Dim rtHead As RenderTable = New RenderTable(Pdoc)
        ' Setting the table as PageHeader repeats the whole block, including the sub-header, on
        ' every page.
        Pdoc.PageLayout.PageHeader = rtHead
        rtHead.Style.Borders.Bottom = LineDef.Default
        rtHead.Style.Spacing.Bottom = ".5mm"
        rtHead.Cols(0).SizingMode = TableSizingModeEnum.Auto
        rtHead.Cols(2).SizingMode = TableSizingModeEnum.Auto
        rtHead.Cols(3).SizingMode = TableSizingModeEnum.Auto
        rtHead.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        rtHead.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
        rtHead.Style.MeasureTrailingSpaces = True

        ' Uses the logo loaded into PBox at form load, scaled to 2.25 cm high and spanning rows 0
        ' to 3.
        Dim r As RenderImage = New RenderImage(PBox.Image)
        r.Height = "2.25cm"
        rtHead.RowGroups(0, 2).Header = TableHeaderEnum.Page
        rtHead.Cells(0, 0).RenderObject = r
        rtHead.Cells(0, 0).SpanRows = 4

        rtHead.Cells(0, 1).Text = GetStrData(TSysValueTable, "Company").ToString().Trim()
        rtHead.Cells(0, 1).Style.TextColor = Drawing.Color.Red
        rtHead.Cells(0, 1).Style.FontSize = 18
        rtHead.Cells(0, 1).Style.FontUnderline = True

        Dim StrPhone As String = ""
        Dim StrAddr As String = ""
        Dim StrCity As String = ""
        Dim strEMail As String = ""

        StrAddr = GetStrData(TSysValueTable, "Addr1").ToString().Trim
        If GetStrData(TSysValueTable, "Addr2").ToString().Trim.Length > 0 Then
            StrAddr = StrAddr.ToString & "   " & GetStrData(TSysValueTable, "Addr2").ToString().Trim
        End If
        ' City, province and postal code are combined by CityProv and added to the address only
        ' when the result is not blank.
        StrCity = CityProv(GetStrData(TSysValueTable, "City").ToString().Trim, GetStrData(TSysValueTable, "Province").ToString().Trim, GetStrData(TSysValueTable, "PostalCode").ToString().Trim)
        If StrCity.ToString.Trim.Length > 0 Then
            StrAddr = StrAddr.ToString.Trim & "   " & StrCity.ToString.Trim
        End If
        ' "Telephone " is always printed. The fax number is added only when it is present.
        StrPhone = "Telephone " & ReturnPhoneFormat(GetStrData(TSysValueTable, "Phone").ToString())
        If GetStrData(TSysValueTable, "Fax").ToString().Trim.Length > 0 Then
            StrPhone = StrPhone.ToString & "   FAX  " & ReturnPhoneFormat(GetStrData(TSysValueTable, "Fax").ToString())
        End If
        If GetStrData(TSysValueTable, "EMail").ToString().Trim.Length > 0 Then
            strEMail = GetStrData(TSysValueTable, "EMail").ToString().Trim
        End If

        If GetStrData(TSysValueTable, "WebSite").ToString().Trim.Length > 0 Then
            strEMail = strEMail.ToString & "  " & GetStrData(TSysValueTable, "WebSite").ToString().Trim
        End If
        ' The trim removes the leading spaces left when only a website is present.
        strEMail = strEMail.ToString.Trim()
        rtHead.Cells(1, 1).Style.FontSize = 8
        rtHead.Cells(1, 1).Text = StrAddr.ToString & vbCrLf & StrPhone.ToString & vbCrLf & strEMail.ToString
        rtHead.Cells(1, 1).SpanRows = 4
        rtHead.Cells(1, 1).Style.FontItalic() = True
        rtHead.Cells(1, 1).Style.TextAlignVert = AlignVertEnum.Center

        ' MeasureTrailingSpaces is on, so these space-only strings reserve width in the auto-sized
        ' column 2.
        rtHead.Cells(1, 2).Text = "                   "
        rtHead.Cells(2, 2).Text = "                   "
        rtHead.Cells(3, 2).Text = "                   "
        rtHead.Cols(2).Style.FontBold = True
        rtHead.Cols(3).Style.FontBold = True

        rtHead.Cells(4, 2).Text = " "


        Dim rtTable As RenderTable = New RenderTable(Pdoc)
        rtTable = MakeSubHeader(rtTable)

        ' The sub-header spans columns 0 to 2 of row 5.
        rtHead.Cells(5, 0).SpanCols = 3
        rtHead.Cells(5, 0).RenderObject = rtTable

        rtHead = Nothing
        r = Nothing
        StrPhone = Nothing
        StrAddr = Nothing
        StrCity = Nothing
        strEMail = Nothing
        rtTable = Nothing
    End Sub
#End Region
#Region "Sub Header"
    ''' <summary>
    ''' Fills rTop with the title row and places the customer block and the statement-info block
    ''' side by side in row 1, then returns the same table.
    ''' </summary>
    Private Function MakeSubHeader(ByVal rTop As RenderTable) As RenderTable

        ' Restarts page numbering at 1 where this sub-header renders, which drives the [PageNo]
        ' value in the footer.
        rTop.PageNumberingChange = New PageNumberingChange(PageNumberingChangeModeEnum.Set, 1)

        rTop.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        rTop.Rows(0).CellStyle.Padding.All = "1mm"
        rTop.RowGroups(0, 2).Header = TableHeaderEnum.Page

        rTop.Rows(0).Style.Borders.Top = LineDef.Default
        rTop.Rows(0).Style.Borders.Bottom = LineDef.Default
        rTop.Rows(0).Style.Borders.Right = LineDef.Default
        rTop.Rows(0).Style.Borders.Left = LineDef.Default
        rTop.Cells(0, 1).Style.Borders.Left = LineDef.Default
        rTop.Rows(0).Style.BackColor = Drawing.Color.LightGray
        ' The title cell spans both columns so it is centred over the customer and statement
        ' blocks.
        rTop.Cells(0, 0).SpanCols = 2
        rTop.Cells(0, 0).Text = "STATEMENT OF ACCOUNT"
        rTop.Rows(0).Style.FontBold = True
        rTop.Rows(0).Style.FontSize = 14
        rTop.Rows(0).Style.TextColor = Drawing.Color.Red

        Dim rCust As RenderTable = New RenderTable(Pdoc)
        rCust = FillCustInfo(rCust)

        Dim rState As RenderTable
        rState = New RenderTable(Pdoc)
        rState = FillStateInfo(rState)
        rTop.Cells(1, 0).RenderObject = rCust
        rTop.Cells(1, 1).RenderObject = rState

        rState = Nothing
        rCust = Nothing

        MakeSubHeader = rTop
    End Function
#End Region
#Region "Make Footer"
    ''' <summary>
    ''' Builds the page footer with the customer comment in row 0, the GST registration and
    ''' thank-you text in row 2, and the page counter.
    ''' </summary>
    Private Sub MakeFooter()

        Dim rt As RenderTable = New RenderTable(Pdoc)
        Pdoc.PageLayout.PageFooter = rt

        rt.Cells(0, 0).SpanCols = 3
        rt.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Left
        rt.Cells(0, 0).Text = cInvComm.ToString.Trim
        rt.Cells(0, 0).Style.FontBold = True
        rt.Cells(0, 0).Style.FontSize = 10
        rt.Cells(1, 0).Text = " "

        ' The GST number line is printed only when the shared iGstText is not blank. Its label is
        ' taken as of the To date.
        If iGstText.ToString.Trim.Length > 0 Then
            rt.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Left
            rt.Cells(2, 0).Text = GetTaxText("GST", CDate(C1DToDate.Text).Date).ToString.Trim & " #: " & GetStrData(TSysValueTable, "GstNumber").ToString.Trim
            rt.Cells(2, 0).Style.FontBold = True
            rt.Cells(2, 0).Style.FontSize = 10
        End If

        ' When bad debts are included, the thank-you text notes this so the reader knows the
        ' balance counts them.
        If ChkBadDebt.Checked Then
            rt.Cells(2, 1).Text = "Thank you for your business!    (Includes Invoices marked as Bad Debt)"
        Else
            rt.Cells(2, 1).Text = "Thank you for your business!"
        End If
        rt.Cells(2, 1).Style.TextAlignHorz = AlignHorzEnum.Right
        rt.Cells(2, 1).Style.FontBold = True
        rt.Cells(2, 1).Style.FontItalic = True
        rt.Cells(2, 1).Style.FontSize = 10

        ' C1Preview replaces [PageNo] and [PageCount] when the document is generated.
        rt.Cells(2, 2).Text = "Page: [PageNo] of [PageCount]"
        rt.Cells(2, 2).Style.TextAlignHorz = AlignHorzEnum.Right
        rt.Cells(2, 2).Style.FontBold = True
        rt.Cells(2, 2).Style.FontSize = 10

        rt = Nothing
    End Sub
#End Region
#Region "Fill Cust Info"
    ''' <summary>
    ''' Collects the customer's name and address lines into vHead in order, skipping a blank Addr2
    ''' or address line so no gaps appear. It then writes them to rows 1 onward and pads the rest
    ''' with blanks up to row 6.
    ''' </summary>
    Private Function FillCustInfo(ByVal rCust As RenderTable) As RenderTable
        ' vHead has indices 0 to 6. Index 0 is unused so the indices match the table rows.
        Dim vHead(6) As String
        Dim vAddr3 As String = ""
        Dim strCustCode As String = txtCust_Code.Text.ToString.Trim
        Dim nRow As Int32 = 1
        ' issue blank lines 1 to 6
        For nRow = 1 To 6
            vHead(nRow) = " "
        Next
        nRow = 1
        If strCustCode.ToString.Length < 20 Then
            strCustCode = FillInSpace(strCustCode.ToString, 20)
        End If
        ' When the code is not found, rows 1 to 4 print blank.
        If TCustomerTable.Find("CUST_CODE:" & PrepareStr(strCustCode.ToString), "CUSTOMER_CUSTCODE", False, False) Then
            vHead(nRow) = GetStrData(TCustomerTable, "Company").ToString.Trim
            nRow = nRow + 1
            vHead(nRow) = GetStrData(TCustomerTable, "Addr1").ToString.Trim
            nRow = nRow + 1
            If GetStrData(TCustomerTable, "Addr2").ToString.Trim.Length > 0 Then
                vHead(nRow) = GetStrData(TCustomerTable, "Addr2").ToString.Trim
                nRow = nRow + 1
            End If
            vAddr3 = CityProv(GetStrData(TCustomerTable, "City").ToString, GetStrData(TCustomerTable, "Province").ToString, GetStrData(TCustomerTable, "PostalCode").ToString)
            ' The address line is kept only when its trimmed text is longer than one character,
            ' not merely non-blank.
            If vAddr3.ToString.Trim.Length > 1 Then
                vHead(nRow) = vAddr3.ToString.Trim
                nRow = nRow + 1
            End If
        End If

        ' Rows 0 and 1 are marked to repeat at the top of each page if the block breaks.
        rCust.RowGroups(0, 2).Header = TableHeaderEnum.Page
        Dim K As Int32 = 1
        rCust.Cells(0, 0).Text = " "
        rCust.Cells(K, 0).Text = vHead(1).ToString.Trim    'CustName

        K = K + 1
        rCust.Cells(K, 0).Text = vHead(2).ToString.Trim
        K = K + 1
        rCust.Cells(K, 0).Text = vHead(3).ToString.Trim
        K = K + 1
        rCust.Cells(K, 0).Text = vHead(4).ToString.Trim
        K = K + 1
        If vHead(5).ToString.Trim.Length > 0 Then
            rCust.Cells(K, 0).Text = vHead(5).ToString.Trim
            K = K + 1
        End If
        If vHead(6).ToString.Trim.Length > 0 Then
            rCust.Cells(K, 0).Text = vHead(6).ToString.Trim
            K = K + 1
        End If
        ' Padding to row 6 gives this block the same rows, 0 to 6, as FillStateInfo, so the two
        ' line up side by side.
        If K <= 6 Then
            For K = K To 6
                rCust.Cells(K, 0).Text = "  "
            Next
        End If
        rCust.Style.FontBold = True

        ' return values to empty if needed
        vHead = Nothing
        nRow = Nothing
        vAddr3 = Nothing
        strCustCode = Nothing
        K = Nothing

        Return rCust

    End Function
#End Region
#Region "Fill State Info"
    ''' <summary>
    ''' Fills a two-column label/value table showing the statement date and currency, with blank
    ''' rows 4 to 6 so it matches the customer block's height.
    ''' </summary>
    Private Function FillStateInfo(ByVal vInfo As RenderTable) As RenderTable
        vInfo.Cols(0).SizingMode = TableSizingModeEnum.Auto
        vInfo.Cols(0).CellStyle.Padding.Left = "1mm"
        vInfo.Cols(1).CellStyle.Padding.Left = "2mm"
        vInfo.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Right
        vInfo.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Left
        vInfo.Cols(0).Style.FontBold = True
        vInfo.Cols(1).Style.FontBold = True

        vInfo.Cells(0, 0).Text = " "

        vInfo.Cells(1, 0).Text = "Statement Date: "
        ' The statement date printed is the To date, not the run date.
        vInfo.Cells(1, 1).Text = Format(C1DToDate.Value, "MMM dd, yyyy")
        vInfo.Rows(1).Style.FontSize = 12

        vInfo.Cells(2, 0).Text = " "

        vInfo.Cells(3, 0).Text = "CURRENCY: "
        ' The currency shown is the same combo text that MakeBody used to filter the transactions.
        vInfo.Cells(3, 1).Text = CmbCurrency.Text.ToString()
        vInfo.Rows(3).Style.FontSize = 12

        Dim K As Int32 = 4
        If K <= 6 Then
            For K = K To 6
                vInfo.Cells(K, 0).Text = "  "
            Next
        End If
        vInfo.Style.FontBold = True
        vInfo.Style.FontSize = 10

        K = Nothing

        FillStateInfo = vInfo
    End Function
#End Region
End Class
