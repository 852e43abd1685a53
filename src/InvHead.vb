' Edits a single invoice header row through the form's controls. On load it either fills defaults
' for a new invoice or finds the existing row by number, then copies its fields and its customer's
' details into the form. The form is made read-only when the invoice is posted or opened in VIEW
' mode. Validating handlers check the customer and salesman codes against their tables, with F5 or
' double-click opening a lookup that passes its choice back through SysVar.iStrData. The customer
' check sets lAddErr, and the save handler reads that flag before it inserts a row or finds and
' locks the existing one. Save then writes the header, posts and unlocks, and returns the invoice
' number in SysVar.iInvoiceNum.
Option Explicit On
Option Strict On

Imports VistaDB
Imports VistaDB.DDA


Public Class InvHead
    ''' <summary>
    ''' Invoice number given by the caller; the load and save steps use it as the key to find an
    ''' existing row.
    ''' </summary>
    Dim nInvNum As Long
    ''' <summary>
    ''' Chooses between insert and update in save and between defaults and a loaded row in
    ''' LoadInvRec. It also decides whether the customer's currency is applied and which
    ''' invoice-date checks run.
    ''' </summary>
    Dim lNewInv As Boolean
    ''' <summary>
    ''' True after a blank or unknown customer code, and while it is true btnSave_Click refuses to
    ''' write. It starts False on load, so an existing invoice can be saved even if the customer box
    ''' is never left.
    ''' </summary>
    Dim lAddErr As Boolean
    ''' <summary>
    ''' Payment terms in days from the customer's Days column. A stored 0 is replaced by 30 before
    ''' the due date is computed.
    ''' </summary>
    Dim nDueDays As Long
    ''' <summary>
    ''' Customer code placed in the box when a new invoice opens.
    ''' </summary>
    Dim cLastCust As String
    ''' <summary>
    ''' Stored trimmed and upper-cased, so "view" or " View " passed in both match the "VIEW" test
    ''' that makes the form read-only.
    ''' </summary>
    Dim cMode As String
    ''' <summary>
    ''' The customer code last loaded or validated; the customer's tax flag is taken only when
    ''' another code is entered.
    ''' </summary>
    Dim cInvCust As String = ""

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' cLastC and cM must not be Nothing, because ToString is called on each of them.
    ''' </summary>
    Friend Sub New(ByVal nInv As Long, ByVal lNew As Boolean, ByVal cLastC As String, ByVal cM As String)
        Me.New()
        nInvNum = nInv
        lNewInv = lNew
        cLastCust = cLastC.ToString
        cMode = cM.ToString.Trim.ToUpper

    End Sub

    Private Sub LookSalesMan()

        ' Resets the shared return slot first, so a value left from an earlier lookup is never
        ' read back. The slot is copied into the box only when the dialog returns OK.
        SysVar.iStrData = " "

        Dim Look As LookSalesId = New LookSalesId(txtSalesId.Text.ToString)
        If Look.ShowDialog() = DialogResult.OK Then
            txtSalesId.Text = SysVar.iStrData.ToString
        End If
        ' Forms shown with ShowDialog are not disposed when they close, so the dialog is disposed
        ' here.
        Look.Dispose()

    End Sub

    Private Sub LookCustomer()

        ' Same handshake as LookSalesMan: clear SysVar.iStrData, show the dialog, and copy the
        ' result back only on OK. The new code is checked by txtCust_Code_Validating when focus
        ' leaves the box.
        SysVar.iStrData = " "

        Dim Look As LookCust = New LookCust(txtCust_Code.Text.ToString)
        If Look.ShowDialog() = DialogResult.OK Then
            txtCust_Code.Text = SysVar.iStrData.ToString
        End If
        Look.Dispose()

    End Sub

    ''' <summary>
    ''' Runs once from InvHead_Load and fills every control from either defaults or the stored
    ''' invoice and customer rows.
    ''' </summary>
    Private Sub LoadInvRec()

        Dim cCustCode As String = ""

        lAddErr = False  'set initial add cust code error flag to FALSE

        LblSalesMan.ResetText()
        lblPhone.ResetText()
        lblChg.Text = "Updated By:"

        ' When a tax name is configured, the checkbox caption becomes that name followed by "
        ' Exempt"; otherwise the designer caption stays.
        If SysVar.iGstText.ToString.Trim.Length > 0 Then
            ChkGstYn.Text = SysVar.iGstText.ToString.Trim & " Exempt"
        End If

        If lNewInv Then  'if new invoiceset up defaults and move on
            lblInvoice.Text = "NEW"
            txtCust_Code.Text = cLastCust.ToString.Trim 'next enter last customer code
            txtRemarks.Text = ""
            txtSalesId.Text = ""
            C1DInvDate.Value = Now.Date
            ' A new invoice starts with no due date; it is filled in when the customer code
            ' validates.
            C1DDueDate.Clear()
            CmbCurrency.SelectedIndex = CmbCurrency.FindStringExact(SysFunc.GetDefaultCurrency.ToString) 'Set Default Currency
            lblPosted.Text = "OPEN"

        Else  'Existing Invoice
            ' If no row matches nInvNum, only the resets above take effect and the form stays
            ' editable.
            If SysVar.TInvoiceTable.Find("INVOICE:" & nInvNum, "INVOICE_INVOICE", False, False) Then
                txtCust_Code.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Code").ToString.Trim
                ' Remembers the stored customer so that re-validating the same code keeps the
                ' invoice's saved GST flag instead of taking the customer default.
                cInvCust = txtCust_Code.Text
                txtRemarks.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Remarks").ToString.Trim
                txtSalesId.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "SalesId").ToString.Trim

                If SysVar.TInvoiceTable.Get("InvDate").IsNull Then
                    C1DInvDate.Clear()

                Else
                    C1DInvDate.Value = SysVar.TInvoiceTable.Get("InvDate").Value
                    ' The tax name is looked up for the invoice's own date, so the caption can
                    ' differ from the current-date name used in the tooltip.
                    ChkGstYn.Text = SysFunc.GetTaxText("GST", CDate(SysVar.TInvoiceTable.Get("InvDate").Value)).ToString & " Exempt"

                End If

                If SysVar.TInvoiceTable.Get("DueDate").IsNull Then
                    C1DDueDate.Clear()

                Else
                    C1DDueDate.Value = SysVar.TInvoiceTable.Get("DueDate").Value

                End If

                lblInvoice.Text = CStr(DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "Invoice"))

                If DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "Posted") Then
                    lblPosted.Text = "POSTED"

                Else
                    lblPosted.Text = "OPEN"

                End If

                ' FindStringExact returns -1 when the stored currency is not in the list, which
                ' leaves the combo with no selection.
                CmbCurrency.SelectedIndex = CmbCurrency.FindStringExact(DBFOpen.GetStrData(SysVar.TInvoiceTable, "CURRENCY").ToString)  'Currency of current invoice

                cCustCode = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Code").ToString  'prepare string for searching in customer file
                cCustCode = cCustCode.ToString.Trim.ToUpper

                ' Builds the key the same way as the validation handlers do, with FillInSpace to
                ' length 20 and then PrepareStr, so all customer lookups use one key format.
                If cCustCode.ToString.Length < 20 Then
                    cCustCode = SysFunc.FillInSpace(cCustCode.ToString, 20)
                End If

                If SysVar.TCustomerTable.Find("CUST_CODE:" & SysFunc.PrepareStr(cCustCode.ToString), "CUSTOMER_CUSTCODE", False, False) Then
                    lblCompany.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
                    lblAddr1.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Addr1").ToString.Trim
                    lblAddr2.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Addr2").ToString.Trim
                    lblCity.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "City").ToString.Trim
                    lblProvince.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Province").ToString.Trim
                    lblPostalCode.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "PostalCode").ToString.Trim
                    lblPhone.Text = SysFunc.ReturnPhoneFormat((DBFOpen.GetStrData(SysVar.TCustomerTable, "Phone").ToString))
                    lblFax.Text = SysFunc.ReturnPhoneFormat((DBFOpen.GetStrData(SysVar.TCustomerTable, "Fax").ToString))
                    lblContact.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Contact").ToString.Trim
                    lblCountry.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Country").ToString.Trim
                    ' GST exemption comes from the invoice row, not the customer, and is set only
                    ' when the customer is found; otherwise the checkbox keeps its prior state.
                    ChkGstYn.Checked = DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "GSTYN")
                    nDueDays = DBFOpen.GetInt64Data(SysVar.TCustomerTable, "Days")
                End If
                LblSalesMan.Text = SysFunc.GetSalesManName(DBFOpen.GetStrData(SysVar.TInvoiceTable, "SalesId").ToString)

                ' Once any detail line exists for this invoice, the currency can no longer be
                ' changed.
                If SysVar.TInvDetTable.Find("INVOICE:" & nInvNum, "INVDET_INVOICE", False, False) Then
                    CmbCurrency.Enabled = False
                End If

                If DBFOpen.GetStrData(SysVar.TInvoiceTable, "UserId").ToString.Trim.Length > 0 Then
                    lblChg.Text = lblChg.Text.ToString.Trim & "  " & DBFOpen.GetStrData(SysVar.TInvoiceTable, "UserId").ToString.Trim
                End If

                If Not SysVar.TInvoiceTable.Get("ChgDate").IsNull Then
                    lblChg.Text = lblChg.Text.ToString.Trim & "  " & Format(SysVar.TInvoiceTable.Get("ChgDate").Value, "MMM dd,yyyy hh:mm:ss tt")
                End If

                ' Posted invoices and VIEW mode disable the edit controls and hide Save, leaving
                ' Cancel as a centred Exit button. For example, a form 600 wide puts the button's
                ' left edge at 260.
                If DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "Posted") Or cMode = "VIEW" Then
                    txtCust_Code.Enabled() = False
                    txtSalesId.Enabled() = False
                    txtRemarks.Enabled() = False
                    C1DInvDate.Enabled() = False
                    C1DDueDate.Enabled() = False
                    CmbCurrency.Enabled = False
                    btnSave.Visible() = False
                    btnCancel.Text() = "E&xit"
                    btnCancel.Left() = CInt((Me.Width / 2) - 40)
                    ToolTip.SetToolTip(btnCancel, "Close and Exit Invoice Header")

                Else
                    txtCust_Code.Focus()

                End If
            End If

        End If

        cCustCode = Nothing

    End Sub

    ''' <summary>
    ''' Clears the per-invoice fields on close. cInvCust is not reset here.
    ''' </summary>
    Private Sub InvHead_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        nInvNum = 0
        lNewInv = False
        lAddErr = False
        nDueDays = 0
        cLastCust = Nothing
        cMode = Nothing

        GC.Collect()
    End Sub

    Private Sub InvHead_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Enter is turned into Tab so that data entry moves from field to field.
        If e.KeyCode = Keys.Enter Then
            e.Handled() = True
            SendKeys.Send("{Tab}")
        End If

    End Sub

    Private Sub InvHead_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ToolTip.SetToolTip(txtCust_Code, "Enter Invoice To Customer Code")
        ToolTip.SetToolTip(txtRemarks, "Enter Invoice Remarks")
        ToolTip.SetToolTip(C1DInvDate, "Enter Invoice Date")
        ToolTip.SetToolTip(CmbCurrency, "Select Invoice Currency")
        ToolTip.SetToolTip(txtSalesId, "Enter Sales Man Id this customer belongs to")
        ToolTip.SetToolTip(ChkGstYn, "Check if Customer is " & SysFunc.GetTaxText("GST", Now.Date).ToString & " Exempt")
        ToolTip.SetToolTip(C1DDueDate, "Enter Invoice Due Date - System will calculate it automatically")
        ToolTip.SetToolTip(btnSave, "Save Invoice Header Record and Exit")
        ToolTip.SetToolTip(btnCancel, "Cancel Modification or addition")

        ' Typed codes become upper case, which matches the ToUpper applied in the lookups and in
        ' save.
        txtCust_Code.CharacterCasing = CharacterCasing.Upper
        txtSalesId.CharacterCasing = CharacterCasing.Upper

        LoadInvRec()

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim nInv As Long = 0

        ' Blocks saving while the last customer validation failed or was blank; nothing is written
        ' to the table.
        If lAddErr Then    'if error in customer code during add then dont save anything
            MsgBox("Error in Customer Code.  Please Re-Enter Customer Code", MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "Add New Invoice Record")
            Exit Sub
        End If

        If lNewInv Then
            ' A new number is taken before the insert, and the new row gets unposted flags, zero
            ' totals and status DUE. Only the common fields below are shared with the update path.
            nInv = SysFunc.ReturnNextInvNo()
            SysVar.TInvoiceTable.Insert()
            SysVar.TInvoiceTable.PutInt64("Invoice", nInv)

            SysVar.TInvoiceTable.PutBoolean("Posted", False)
            SysVar.TInvoiceTable.PutBoolean("Printed", False)
            SysVar.TInvoiceTable.PutBoolean("Edi", False)
            SysVar.TInvoiceTable.PutBoolean("BadDebt", False)
            SysVar.TInvoiceTable.PutDouble("Total", 0)
            SysVar.TInvoiceTable.PutDouble("Discount", 0)
            SysVar.TInvoiceTable.PutDouble("OutStand", 0)
            SysVar.TInvoiceTable.PutString("InvStatus", "DUE")
            SysVar.TInvoiceTable.PutDouble("GstTot", 0)

        Else
            nInv = nInvNum
            ' The invoice table is shared through SysVar, so the row is found again by number
            ' before editing rather than relying on its current position.
            If SysVar.TInvoiceTable.Find("INVOICE:" & nInvNum, "INVOICE_INVOICE", False, False) = False Then
                MsgBox("Invoice Record Not found.  Cannot Save record.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "Save Changes to Invoice Header Record")
                Exit Sub
            End If
            ' If the lock fails, the method leaves before any Put call, so the row is unchanged.
            If DBFOpen.LockRecord(SysVar.TInvoiceTable, "Invoice Header Record") = False Then
                MsgBox("Invoice Header Record Locked by another User.  Cannot Save record.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "Save Changes to Invoice Header Record")
                Exit Sub
            End If

        End If

        SysVar.TInvoiceTable.PutString("Cust_Code", txtCust_Code.Text.ToString.Trim.ToUpper)
        SysVar.TInvoiceTable.PutString("Currency", CmbCurrency.Text.ToString.Trim)
        SysVar.TInvoiceTable.PutString("Remarks", txtRemarks.Text.ToString)
        SysVar.TInvoiceTable.PutString("SalesId", txtSalesId.Text.ToString)
        SysVar.TInvoiceTable.PutBoolean("GSTYN", ChkGstYn.Checked)

        ' A cleared date control is stored as a null column, which LoadInvRec reads back as a
        ' cleared control.
        If Not C1DInvDate.ValueIsDbNull = True Then
            SysVar.TInvoiceTable.PutDateTime("InvDate", CDate(C1DInvDate.Value))
        Else
            SysVar.TInvoiceTable.PutNull("InvDate")
        End If

        If Not C1DDueDate.ValueIsDbNull = True Then
            SysVar.TInvoiceTable.PutDateTime("DueDate", CDate(C1DDueDate.Value))
        Else
            SysVar.TInvoiceTable.PutNull("DueDate")
        End If

        SysVar.TInvoiceTable.PutString("UserId", SysVar.iUserId.ToString.Trim)
        ' Records the saving user and the full date and time; LoadInvRec shows these after
        ' "Updated By:".
        SysVar.TInvoiceTable.PutDateTime("ChgDate", Now)

        SysVar.TInvoiceTable.Post()
        ' Releases the lock on the row just posted, which is the new row or the one locked above.
        SysVar.TInvoiceTable.Unlock(SysVar.TInvoiceTable.CurrentRow.RowId)

        ' The caller reads the saved invoice number from SysVar.iInvoiceNum, where 0 means nothing
        ' was saved.
        SysVar.iInvoiceNum = nInv
        nInv = 0

        Me.DialogResult = System.Windows.Forms.DialogResult.OK

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        ' Zero tells the caller that no invoice was saved.
        SysVar.iInvoiceNum = 0
        Me.DialogResult = System.Windows.Forms.DialogResult.No

    End Sub

    Private Sub txtSalesId_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSalesId.Validating

        Dim cSalesId As String = txtSalesId.Text.ToString.ToUpper.Trim

        LblSalesMan.ResetText()

        ' A blank salesman ID is allowed and leaves the name label empty.
        If cSalesId.ToString.Length > 0 Then
            If cSalesId.ToString.Length < 20 Then
                cSalesId = SysFunc.FillInSpace(cSalesId.Trim, 20)

            End If

            If SysVar.TSalesManTable.Find("SALESID:" & SysFunc.PrepareStr(cSalesId.ToString), "SALESMAN_SALESID", False, False) Then
                LblSalesMan.Text = DBFOpen.GetStrData(SysVar.TSalesManTable, "LastName").ToString.Trim & ", " & DBFOpen.GetStrData(SysVar.TSalesManTable, "FirstName").ToString.Trim
            Else
                MsgBox("Salesman ID NOT on File.", MsgBoxStyle.Critical, "Salesman ID Validation")
                txtSalesId.Text = ""
                ' An unknown ID clears the box and cancels validation, so focus stays until a
                ' valid or blank ID is entered.
                e.Cancel() = True
            End If
        End If

        cSalesId = Nothing

    End Sub

    Private Sub txtSalesId_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSalesId.KeyDown

        If e.KeyCode = Keys.F5 Then
            e.Handled() = True
            LookSalesMan()
        End If
    End Sub

    Private Sub txtSalesId_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSalesId.DoubleClick
        LookSalesMan()
    End Sub

    Private Sub txtCust_Code_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCust_Code.DoubleClick
        LookCustomer()
    End Sub

    Private Sub txtCust_Code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCust_Code.KeyDown

        If e.KeyCode = Keys.F5 Then
            e.Handled() = True
            LookCustomer()
        End If

    End Sub

    Private Sub txtCust_Code_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCust_Code.Validating
        Dim cCustCode As String = ""

        ' The flag is reset on every check, so only the result of the latest customer entry counts
        ' at save.
        lAddErr = False  'restore add cust code error flag to FALSE

        ' All customer labels are cleared first so that details from a previous customer never
        ' remain after a failed lookup.
        lblCompany.ResetText()
        lblAddr1.ResetText()
        lblAddr2.ResetText()
        lblCity.ResetText()
        lblProvince.ResetText()
        lblPostalCode.ResetText()
        lblPhone.ResetText()
        lblFax.ResetText()
        lblContact.ResetText()
        lblCountry.ResetText()

        cCustCode = txtCust_Code.Text.ToString.ToUpper.Trim

        If cCustCode.ToString.Length > 0 Then
            If cCustCode.ToString.Length < 20 Then
                cCustCode = SysFunc.FillInSpace(cCustCode.ToString, 20)
            End If
            If SysVar.TCustomerTable.Find("CUST_CODE:" & SysFunc.PrepareStr(cCustCode.ToString), "CUSTOMER_CUSTCODE", False, False) Then
                lblCompany.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
                lblAddr1.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Addr1").ToString.Trim
                lblAddr2.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Addr2").ToString.Trim
                lblCity.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "City").ToString.Trim
                lblProvince.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Province").ToString.Trim
                lblPostalCode.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "PostalCode").ToString.Trim
                lblPhone.Text = SysFunc.ReturnPhoneFormat((DBFOpen.GetStrData(SysVar.TCustomerTable, "Phone").ToString))
                lblFax.Text = SysFunc.ReturnPhoneFormat((DBFOpen.GetStrData(SysVar.TCustomerTable, "Fax").ToString))
                lblContact.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Contact").ToString.Trim
                lblCountry.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Country").ToString.Trim
                ' The GST flag changes only when the code differs from cInvCust. Reopening an
                ' invoice for the same customer and tabbing through keeps its stored flag, while
                ' choosing another customer takes that customer's default.
                If cCustCode.Trim <> cInvCust Then ChkGstYn.Checked = DBFOpen.GetBooleanData(SysVar.TCustomerTable, "Gst")
                cInvCust = cCustCode.Trim
                ' The customer's salesman ID replaces whatever is in the box, on existing invoices
                ' as well.
                txtSalesId.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "SalesId").ToString.Trim

                If lNewInv Then
                    ' Only a new invoice takes the customer's default currency; an existing
                    ' invoice keeps its stored one.
                    CmbCurrency.SelectedIndex = CmbCurrency.FindStringExact(DBFOpen.GetStrData(SysVar.TCustomerTable, "Currency").ToString) 'Set Default Currency as customer default currency if new invoice
                End If

                nDueDays = DBFOpen.GetInt64Data(SysVar.TCustomerTable, "Days")

                If C1DInvDate.ValueIsDbNull = True Then
                    C1DInvDate.Value = Now.Date
                End If

                ' For example, a customer with Days 0 gets a due date 30 days after the invoice
                ' date, and one with Days 45 gets 45 days after it.
                If nDueDays = 0 Then
                    nDueDays = 30
                End If

                C1DDueDate.Value = DateAdd(DateInterval.Day, nDueDays, CDate(C1DInvDate.Value))
                SysFunc.CustPopUpMsg()

            Else
                MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                txtCust_Code.Text = ""
                lAddErr = True     'customer code not found (i.e error) set error flag to TRUE
                e.Cancel() = True
            End If
        Else
            ' A blank code sets the error flag but does not cancel validation, so focus may leave
            ' the box while save stays blocked.
            MsgBox("Blank Customer Code.", MsgBoxStyle.Critical, "Customer Code Validation")
            lAddErr = True     'blank customer code not found so set error flag to TRUE
        End If

        cCustCode = Nothing

    End Sub

    ''' <summary>
    ''' For an existing invoice, changing the date recomputes the due date from the customer's
    ''' terms. For a new invoice, it only fills an empty date or warns about dates far from today;
    ''' the due date is not recomputed here.
    ''' </summary>
    Private Sub C1DInvDate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1DInvDate.Validating
        Dim cCustCode As String = ""

        If Not lNewInv Then

            cCustCode = txtCust_Code.Text.ToString.ToUpper.Trim

            If cCustCode.ToString.Length > 0 Then
                If cCustCode.ToString.Length < 20 Then
                    cCustCode = SysFunc.FillInSpace(cCustCode.ToString, 20)
                End If
                If SysVar.TCustomerTable.Find("CUST_CODE:" & SysFunc.PrepareStr(cCustCode.ToString), "CUSTOMER_CUSTCODE", False, False) Then
                    nDueDays = DBFOpen.GetInt64Data(SysVar.TCustomerTable, "Days")

                    If C1DInvDate.ValueIsDbNull = True Then
                        C1DInvDate.Value = Now.Date
                    End If

                    If nDueDays = 0 Then
                        nDueDays = 30
                    End If

                    C1DDueDate.Value = DateAdd(DateInterval.Day, nDueDays, CDate(C1DInvDate.Value))
                    ' If the customer is not found, no due date is recalculated and the entered
                    ' date is kept unchecked.
                    Exit Sub
                End If
            End If
        Else
            If C1DInvDate.ValueIsDbNull = True Then
                C1DInvDate.Value = Now.Date
                Exit Sub

            Else
                Dim dTempDate As Date
                Dim dTempDate1, dTempDate2 As Date
                Dim nResp As Long

                dTempDate = CDate(C1DInvDate.Value)
                ' The window is today+10 to today-30 and both ends are inclusive. A date exactly
                ' 10 days ahead prompts, but 9 days ahead does not.
                dTempDate1 = DateAdd(DateInterval.Day, 10, Now.Date)
                dTempDate2 = DateAdd(DateInterval.Day, -30, Now.Date)

                ' Both checks test the date as first entered, captured in dTempDate. Answering No
                ' resets the control to today.
                If dTempDate.Date >= dTempDate1.Date Then
                    nResp = MsgBox("Invoice Date entered greater then todays date + 10! Continue?", MsgBoxStyle.YesNo, "Invoice Date Validation")
                    If nResp = MsgBoxResult.No Then
                        C1DInvDate.Value = Now.Date
                    End If
                End If

                If dTempDate.Date <= dTempDate2 Then
                    nResp = MsgBox("Invoice Date entered 30 days less todays date! Continue?", MsgBoxStyle.YesNo, "Invoice Date Validation")
                    If nResp = MsgBoxResult.No Then
                        C1DInvDate.Value = Now.Date
                    End If
                End If
            End If
        End If
    End Sub

End Class
