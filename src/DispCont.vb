''' <summary>
''' Totals the container counts from invoice detail rows for invoices dated within a chosen range,
''' optionally for one customer. The proceed handler checks the two dates, locks the inputs and runs
''' the totalling routine. That routine filters the shared invoice table by date and customer, seeks
''' each invoice's detail rows in the shared detail table and adds up their Containers values. The
''' customer code is checked against the shared customer table when the field is left, and F5 or a
''' double-click opens a lookup dialog that returns its choice through SysVar.iStrData.
''' </summary>
Public Class DispCont

    '+----------------------------------------------------------------------------------------------+
    '|	To View / Display Customer # of Containers (Summary) INvoices Records
    '+----------------------------------------------------------------------------------------------+

    Private Sub LookCustomer()
        ' The lookup dialog returns the chosen code through SysVar.iStrData, so it is reset before
        ' the dialog opens and read back only when the dialog returns OK.
        SysVar.iStrData = " "

        Dim LookCust As New LookCust(txtCust_Code.Text.ToString)
        If LookCust.ShowDialog = DialogResult.OK Then
            txtCust_Code.Text = SysVar.iStrData.ToString
        End If
        LookCust.Dispose()

    End Sub

    Private Sub DispCont_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        GC.Collect()
    End Sub

    Private Sub DispCont_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Enter is swallowed and replaced with a Tab keystroke, so pressing Enter moves focus to
        ' the next control instead of acting on the current one.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub DispCont_Load(sender As Object, e As EventArgs) Handles Me.Load
        '------------------------------------------------------------------------
        'Set Control Tool Tip
        '------------------------------------------------------------------------
        ToolTip.SetToolTip(btnExit, "Close and Exit Display # of Container Summary")

        ToolTip.SetToolTip(btnProceed, "Generate Display # of Container Summary")

        ToolTip.SetToolTip(C1DFromDate, "Enter From Invoice Date to Display # of Container Summary")

        ToolTip.SetToolTip(C1DToDate, "Enter To Invoice Date to Display # of Container Summary TO")

        ToolTip.SetToolTip(txtCust_Code, "Enter Customer Code - Press F5 or Double Click to Search / Browse Customer File")
        ' The default range runs from 30 days before today through today.
        C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        C1DToDate.Value = Now.Date
        '----End of User Setting Label Tooltip----

        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub


#Region "Control Button Pressing"
    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnProceed_Click(sender As Object, e As EventArgs) Handles btnProceed.Click
        Dim FromDate As Date, ToDate As Date

        ' Both pickers must hold a value and From must not fall after To; only the date parts are
        ' compared, so equal days always pass.
        If C1DToDate.ValueIsDbNull = True Then
            MsgBox("Error in TO Invoice Date!", MsgBoxStyle.OkOnly, "TO Invoice Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull = True Then
            MsgBox("Error in From Invoice Date!", MsgBoxStyle.OkOnly, "From Invoice Date Validation")
            Exit Sub
        End If
        FromDate = C1DFromDate.Value
        ToDate = C1DToDate.Value
        If FromDate.Date > ToDate.Date Then
            MsgBox("Error in Invoice Date Range!", MsgBoxStyle.OkOnly, "Invoice Date Range Validation")
            Exit Sub
        End If

        ' The inputs stay disabled while the totalling loop runs on the UI thread, so the range
        ' and customer cannot change mid-run.
        Cursor.Current = Cursors.WaitCursor
        btnProceed.Enabled = False
        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False
        txtCust_Code.Enabled = False

        Call TotalCont()

        Cursor.Current = Cursors.Default
        btnProceed.Enabled = True
        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True
        txtCust_Code.Enabled = True
    End Sub
#End Region

    Private Sub txtCust_Code_DoubleClick(sender As Object, e As EventArgs) Handles txtCust_Code.DoubleClick
        Call LookCustomer()

    End Sub

    Private Sub txtCust_Code_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCust_Code.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            Call LookCustomer()
        End If
    End Sub

    Private Sub txtCust_Code_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtCust_Code.Validating
        Dim sCustCode As String

        ' The code is upper-cased, trimmed and padded to 20 characters by FillInSpace, so the key
        ' passed to Find has that padded form; a blank field skips the check, which leaves the
        ' report open to all customers.
        sCustCode = txtCust_Code.Text.ToString.ToUpper.Trim

        lblCustName.ResetText()

        If sCustCode.ToString.Length > 0 Then
            If sCustCode.ToString.Length < 20 Then
                sCustCode = FillInSpace(sCustCode.ToString, 20)
            End If

            If SysVar.TCustomerTable.Find("CUST_CODE:" & PrepareStr(sCustCode.ToString), "CUSTOMER_CUSTCODE", False, False) = True Then
                lblCustName.Text = GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
            Else
                MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                txtCust_Code.Text = ""
                ' An unknown code clears the box and cancels validation, which keeps focus in the
                ' field.
                e.Cancel = True
            End If
        End If

        sCustCode = Nothing
    End Sub

    Private Sub TotalCont()
        Dim FromDate As Date, ToDate As Date, sCustCode As String, iInvoice As Int64 = 0, iCont As Int64 = 0
        'Variable defined for SQL Select Command
        Dim sSQLCommand As String

        ' The code gets the same padding as in validation, so the CUST_CODE condition matches the
        ' code that was accepted there; when it is blank, no customer condition is added.
        sCustCode = txtCust_Code.Text.ToString.ToUpper.Trim

        If sCustCode.ToString.Length > 0 Then
            If sCustCode.ToString.Length < 20 Then
                sCustCode = FillInSpace(sCustCode.ToString, 20)
            End If
        End If

        FromDate = C1DFromDate.Value
        ToDate = C1DToDate.Value

        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_INVDATE"

        ' Both bounds are inclusive; the From side uses RetDBDateFormat and the To side uses
        ' RetDBDateFormatTime.
        sSQLCommand = "(INVDATE >= '" & RetDBDateFormat(FromDate.Date) & "' AND INVDATE <= '" & RetDBDateFormatTime(ToDate.Date) & "')"
        If sCustCode.ToString.Trim.Length > 0 Then
            sSQLCommand = sSQLCommand.ToString & " AND CUST_CODE = " & PrepareStr(sCustCode.ToString)
        End If

        ' This filter changes the shared invoice table, and ResetFilter after the loop removes it.
        SysVar.TInvoiceTable.SetFilter(sSQLCommand.ToString, True)
        SysVar.TInvoiceTable.First()
        Do While SysVar.TInvoiceTable.EndOfTable = False
            iInvoice = GetInt64Data(SysVar.TInvoiceTable, "Invoice")

            SysVar.TInvDetTable.ActiveIndex = "INVDET_INVOICE"
            ' Find positions the detail table at this invoice's first row, and the loop stops at
            ' the first row with another invoice number. iCont is never reset per invoice, so the
            ' total builds up across all invoices; details of 2 and 3 containers on one invoice
            ' add 5.
            SysVar.TInvDetTable.Find("INVOICE:" & iInvoice, "INVDET_INVOICE", True, False)
            Do While SysVar.TInvDetTable.EndOfTable = False And iInvoice = GetInt64Data(SysVar.TInvDetTable, "Invoice")
                iCont = iCont + GetInt64Data(SysVar.TInvDetTable, "Containers")
                SysVar.TInvDetTable.Next()
            Loop


            ' The label is refreshed on every invoice so progress shows while the loop blocks the
            ' form.
            lblCont.Text = "Processing Invoice #: " & GetInt64Data(SysVar.TInvoiceTable, "Invoice")
            lblCont.Refresh()
            SysVar.TInvoiceTable.Next()
        Loop

        ' The pattern groups thousands, so 1234567 shows as 1,234,567, and a run with no matching
        ' invoices shows 0.
        lblCont.Text = "Number of Containers: " & Format(iCont, "###,###,###,##0")
        lblCont.Refresh()
        SysVar.TInvoiceTable.ResetFilter()

        FromDate = Nothing : ToDate = Nothing
        iInvoice = 0 : iCont = 0
        sCustCode = Nothing : sSQLCommand = Nothing
        GC.Collect()
    End Sub
End Class
