''' <summary>
''' Dialog for adding, editing or viewing one hourly line of an invoice, working on the shared
''' detail, header, customer and invoice-type tables held in SysVar. Load fills the type list, then
''' LoadDetRec reads the invoice header and customer to get currency, fuel-surcharge factor and
''' hourly rate, and either blanks the controls for a new line or copies an existing row into them.
''' Whenever hours, rate, charges or check boxes change, TotalAll recomputes amount, surcharge, tax,
''' subtotal and total in the controls. Saving writes the controls into a new or locked detail row,
''' re-sums every detail row of the invoice into the header through UpdateDollars, and then opens
''' InvJDet for the saved line. The outcome reaches the caller through DialogResult, with lSecond
''' making Cancel report OK once a line has been saved and another started.
''' </summary>
Public Class DetInvJobs
    ''' <summary>
    ''' Invoice number that ties the form to one header row and to all detail rows summed by
    ''' UpdateDollars; set once by the constructor.
    ''' </summary>
    Dim nInvNum As Long
    ''' <summary>
    ''' Id of the detail row being edited; after a new line is saved it takes the generated id, so
    ''' the InvJDet dialog that follows opens that row.
    ''' </summary>
    Dim nInvDetId As Long
    Dim lNewDet As Boolean
    ''' <summary>
    ''' When True, btnSave_Click refuses to save; LoadDetRec resets it to False each time the form
    ''' is filled.
    ''' </summary>
    Dim lAddErr As Boolean
    ''' <summary>
    ''' Trimmed, upper-cased mode; the value "VIEW" makes LoadDetRec lock every input and makes
    ''' TotalAll return without recalculating.
    ''' </summary>
    Dim cMode As String
    ''' <summary>
    ''' Becomes True after a line has been saved and the user chose to add another, so
    ''' btnCancel_Click returns OK instead of No and the caller knows at least one line was stored.
    ''' </summary>
    Dim lSecond As Boolean
    ''' <summary>
    ''' Customer fuel-surcharge factor, loaded only when the customer's FuelSurCharge flag is set;
    ''' TotalAll multiplies the amount by it directly, so 0.1 gives a ten percent surcharge.
    ''' </summary>
    Dim nFsPer As Double
    Dim cCurr As String
    ''' <summary>
    ''' Customer hourly rate, used only as the default rate for a new line.
    ''' </summary>
    Dim nHourlyRate As Double
    ''' <summary>
    ''' Invoice date, used to pick the tax wording for labels and tooltips; falls back to today when
    ''' the header has no date.
    ''' </summary>
    Dim dInvDate As Date
    ''' <summary>
    ''' nInv and nId choose the invoice and detail row, lNew chooses add versus edit, and cM is
    ''' normalised so " view " still matches "VIEW"; no table is read until Load.
    ''' </summary>
    Public Sub New(ByVal nInv As Long, ByVal nId As Long, ByVal lNew As Boolean, ByVal cM As String)
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        nInvNum = nInv
        lNewDet = lNew
        cMode = cM.ToString.Trim.ToUpper
        nInvDetId = nId
    End Sub

    ''' <summary>
    ''' Rebuilds the header totals from scratch rather than adjusting them, so it gives the same
    ''' result however many lines were added or edited; btnSave_Click calls it after posting so the
    ''' line just saved is included.
    ''' </summary>
    Private Sub UpdateDollars()
        Dim nTot As Double = 0
        Dim nGst As Double = 0
        Dim nFsAmt As Double = 0
        Dim nAmount As Double = 0
        Dim nOcharge As Double = 0
        Dim nApptCharge As Double = 0
        Dim nSubTot As Double = 0

        ' The invoice index keeps all rows of one invoice together, which lets the loop stop at
        ' the first row belonging to another invoice.
        SysVar.TInvDetTable.ActiveIndex = "INVDET_INVOICE"
        If SysVar.TInvDetTable.Find("INVOICE:" & nInvNum, "INVDET_INVOICE", False, False) = True Then
            ' Both tests are needed: the invoice test ends the walk at the next invoice's rows and
            ' the end test ends it after the last row of the table.
            Do While DBFOpen.GetInt64Data(SysVar.TInvDetTable, "Invoice") = nInvNum And SysVar.TInvDetTable.EndOfTable = False
                nTot = nTot + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Total")
                nGst = nGst + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Gst")
                nFsAmt = nFsAmt + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "FsAmt")
                nApptCharge = nApptCharge + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "ApptCharge")
                nAmount = nAmount + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Amount")
                nOcharge = nOcharge + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "OtherCharges")
                nSubTot = nSubTot + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "SubTot")
                ' Each running sum is rounded to cents after every row, so the stored total can
                ' differ by a cent from rounding a single unrounded sum at the end.
                nOcharge = Math.Round(nOcharge, 2)
                nAmount = Math.Round(nAmount, 2)
                nApptCharge = Math.Round(nApptCharge, 2)
                nTot = Math.Round(nTot, 2)
                nGst = Math.Round(nGst, 2)
                nSubTot = Math.Round(nSubTot, 2)
                nFsAmt = Math.Round(nFsAmt, 2)
                SysVar.TInvDetTable.Next()
            Loop
        End If
        ' If the header row is missing or cannot be locked, this method writes nothing and the
        ' header keeps its previous totals.
        If SysVar.TInvoiceTable.Find("INVOICE:" & nInvNum, "INVOICE_INVOICE", False, False) = True Then
            If DBFOpen.LockRecord(SysVar.TInvoiceTable, "Invoice Header Record") = True Then
                SysVar.TInvoiceTable.PutDouble("Total", nTot)
                SysVar.TInvoiceTable.PutDouble("Amount", nAmount)
                SysVar.TInvoiceTable.PutDouble("OtherCharges", nOcharge)
                SysVar.TInvoiceTable.PutDouble("SubTot", nSubTot)
                SysVar.TInvoiceTable.PutDouble("GstTot", nGst)
                SysVar.TInvoiceTable.PutDouble("FsAmt", nFsAmt)
                SysVar.TInvoiceTable.PutDouble("ApptCharge", nApptCharge)
                ' Post commits the seven sums before the row lock is released.
                SysVar.TInvoiceTable.Post()
                SysVar.TInvoiceTable.Unlock(SysVar.TInvoiceTable.CurrentRow.RowId)
            End If
        End If
        ' The local sums are cleared, though they go out of scope when the method returns.
        nAmount = 0
        nGst = 0
        nTot = 0
        nFsAmt = 0
        nApptCharge = 0
        nOcharge = 0
        nSubTot = 0
    End Sub
    ''' <summary>
    ''' Adds one semicolon-separated code and description entry per invoice-type row, in index order
    ''' under two column titles; must run before LoadDetRec, which selects an entry by position or
    ''' by exact text.
    ''' </summary>
    Private Sub LoadInvType()
        C1CInvType.AddItemTitles("CODE;INVOICE DETAIL TYPE")
        SysVar.TInvTypeTable.ActiveIndex = "INVTYPE_INVTYPE"
        SysVar.TInvTypeTable.First()
        Do While SysVar.TInvTypeTable.EndOfTable = False
            C1CInvType.AddItem(DBFOpen.GetStrData(SysVar.TInvTypeTable, "INVTYPE").ToString & ";" & DBFOpen.GetStrData(SysVar.TInvTypeTable, "Descript").ToString)
            SysVar.TInvTypeTable.Next()
        Loop
    End Sub
    ''' <summary>
    ''' Fills the controls from the database: header and customer values first, then either new-line
    ''' defaults or the stored detail row, and finally view-mode locking; btnSave_Click calls it
    ''' again to start a further new line.
    ''' </summary>
    Private Sub LoadDetRec()
        Dim cCustCode As String = ""

        Dim lGst As Boolean = False
        nFsPer = 0
        cCurr = ""
        nHourlyRate = 0
        lblChg.Text = "Updated By:"
        ' Defaults cover an invoice header that is missing or has a null InvDate.
        dInvDate = Now.Date

        If SysVar.TInvoiceTable.Find("INVOICE:" & nInvNum, "INVOICE_INVOICE", False, False) = True Then
            If Not SysVar.TInvoiceTable.Get("InvDate").IsNull Then
                dInvDate = CDate(SysVar.TInvoiceTable.Get("InvDate").Value)
            End If
            cCustCode = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Code").ToString.Trim
            cCurr = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Currency").ToString
            ' Customer codes shorter than 20 characters go through SysFunc.FillInSpace with width
            ' 20 before the CUSTOMER_CUSTCODE lookup.
            If cCustCode.ToString.Length < 20 Then
                cCustCode = SysFunc.FillInSpace(cCustCode.ToString, 20)
            End If
            If SysVar.TCustomerTable.Find("CUST_CODE:" & SysFunc.PrepareStr(cCustCode.ToString), "CUSTOMER_CUSTCODE", False, False) = True Then
                lGst = DBFOpen.GetBooleanData(SysVar.TCustomerTable, "GST")
                ' Without the customer's FuelSurCharge flag nFsPer stays 0, so new lines start
                ' unchecked and TotalAll adds no surcharge.
                If DBFOpen.GetBooleanData(SysVar.TCustomerTable, "FuelSurCharge") = True Then
                    nFsPer = DBFOpen.GetDoubleData(SysVar.TCustomerTable, "FsPer")
                End If
                nHourlyRate = DBFOpen.GetDoubleData(SysVar.TCustomerTable, "HourlyRate")
            End If
        End If
        ' The GST check box and label text change only when SysVar.iGstText is set; the two
        ' tooltips below are set in every case, using the invoice date.
        If SysVar.iGstText.ToString.Trim.Length > 0 Then
            ChkGstYn.Text = SysFunc.GetTaxText("GST", dInvDate.Date).ToString.Trim & " Exempt"
            lblGst.Text = SysFunc.GetTaxText("GST", dInvDate.Date).ToString.Trim & ":"
        End If
        ToolTip.SetToolTip(ChkGstYn, "Check if " & SysFunc.GetTaxText("GST", dInvDate.Date).ToString.Trim & " Applies to this line item")
        ToolTip.SetToolTip(C1NGst, "Enter " & SysFunc.GetTaxText("GST", dInvDate.Date).ToString.Trim & " amount to apply - System will calculate automatically if Charge " & SysFunc.GetTaxText("GST", dInvDate.Date).ToString.Trim & " Checked")
        lblCurrency.ResetText()
        lblInvoice.Text = nInvNum
        ' The job number is never typed; a new line shows the placeholder "H", and btnSave_Click
        ' writes the real number built from the new detail id.
        txtJobNo.Enabled = False
        lAddErr = False
        ' New-line defaults: one container, the customer's hourly rate, the GST box copied from
        ' the customer's GST flag, and the fuel box checked only when nFsPer is above zero.
        If lNewDet = True Then
            txtJobNo.Text = "H"
            txtBooking.Text = ""
            C1DBolDate.Value = Now.Date
            ChkGstYn.Checked = lGst
            txtDescription.Text = ""
            txtCustRef.Text = ""
            C1NTotal.Value = 0
            C1NGst.Value = 0
            C1NOtherCharges.Value = 0
            C1NSubTot.Value = 0
            C1NContainers.Value = 1
            C1NAmount.Value = 0
            C1NFSAMT.Value = 0
            ChkChgAppt.Checked = False
            C1NApptCharge.Value = 0
            C1CInvType.SelectedIndex = 0
            If nFsPer > 0 Then
                ChkFuelSurCharge.Checked = True
            Else
                ChkFuelSurCharge.Checked = False
            End If
            C1NHours.Value = 0
            C1NHourRate.Value = nHourlyRate
            lblCurrency.Text = cCurr.ToString
            ChkGstYn.Focus()
        Else
            ' Existing line: if the id is not found, the controls keep whatever they held before.
            If SysVar.TInvDetTable.Find("INVDETID:" & nInvDetId, "INVDET_INVDETID", False, False) = True Then
                txtJobNo.Text = DBFOpen.GetStrData(SysVar.TInvDetTable, "JobNo").ToString.Trim
                txtCustRef.Text = DBFOpen.GetStrData(SysVar.TInvDetTable, "CustRef").ToString.Trim
                lblCurrency.Text = DBFOpen.GetStrData(SysVar.TInvDetTable, "Currency").ToString
                txtBooking.Text = DBFOpen.GetStrData(SysVar.TInvDetTable, "Booking").ToString.Trim
                txtDescription.Text = DBFOpen.GetStrData(SysVar.TInvDetTable, "Description").ToString.Trim
                If SysVar.TInvDetTable.Get("BolDate").IsNull = True Then
                    C1DBolDate.Clear()
                Else
                    C1DBolDate.Value = SysVar.TInvDetTable.Get("BolDate").Value
                End If
                ' The stored InvType text is matched exactly against the combo entries built by
                ' LoadInvType.
                C1CInvType.SelectedIndex = C1CInvType.FindStringExact(DBFOpen.GetStrData(SysVar.TInvDetTable, "InvType").ToString)
                ChkGstYn.Checked = DBFOpen.GetBooleanData(SysVar.TInvDetTable, "GstYn")
                C1NTotal.Value = DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Total")
                C1NGst.Value = DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Gst")
                C1NHours.Value = DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Hours")
                C1NHourRate.Value = DBFOpen.GetDoubleData(SysVar.TInvDetTable, "HourRate")
                C1NAmount.Value = DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Amount")
                C1NOtherCharges.Value = DBFOpen.GetDoubleData(SysVar.TInvDetTable, "OtherCharges")
                C1NSubTot.Value = DBFOpen.GetDoubleData(SysVar.TInvDetTable, "SubTot")
                C1NContainers.Value = DBFOpen.GetInt64Data(SysVar.TInvDetTable, "Containers")
                C1NFSAMT.Value = DBFOpen.GetDoubleData(SysVar.TInvDetTable, "FsAmt")
                ChkFuelSurCharge.Checked = DBFOpen.GetBooleanData(SysVar.TInvDetTable, "FuelSurCharge")
                C1NApptCharge.Value = DBFOpen.GetDoubleData(SysVar.TInvDetTable, "ApptCharge")
                ChkChgAppt.Checked = DBFOpen.GetBooleanData(SysVar.TInvDetTable, "ChgAppt")
                ' The "Updated By:" label gets the stored user id and then the change date and
                ' time appended, each only when present.
                If DBFOpen.GetStrData(SysVar.TInvDetTable, "UserId").ToString.Trim.Length > 0 Then
                    lblChg.Text = lblChg.Text.ToString.Trim & "  " & DBFOpen.GetStrData(SysVar.TInvDetTable, "UserId").ToString.Trim
                End If
                If Not SysVar.TInvDetTable.Get("ChgDate").IsNull Then
                    lblChg.Text = lblChg.Text.ToString.Trim & "  " & Format(SysVar.TInvDetTable.Get("ChgDate").Value, "MMM dd,yyyy hh:mm:ss tt")
                End If
                ' View mode locks every input, hides Save and relabels Cancel as Exit.
                If cMode = "VIEW" Then
                    C1NHours.ReadOnly = True
                    txtBooking.ReadOnly = True
                    txtJobNo.ReadOnly = True
                    txtDescription.ReadOnly = True
                    txtCustRef.ReadOnly = True
                    C1DBolDate.ReadOnly = True
                    C1NHourRate.ReadOnly = True
                    C1NTotal.ReadOnly = True
                    C1NGst.ReadOnly = True
                    C1NFSAMT.ReadOnly = True
                    C1CInvType.Enabled = False
                    C1NAmount.ReadOnly = True
                    C1NSubTot.ReadOnly = True
                    C1NApptCharge.ReadOnly = True
                    C1NOtherCharges.ReadOnly = True
                    C1NContainers.ReadOnly = True
                    ChkGstYn.Enabled = False
                    ChkFuelSurCharge.Enabled = False
                    ChkChgAppt.Enabled = False
                    btnSave.Visible = False
                    btnCancel.Text = "E&xit"
                    ToolTip.SetToolTip(btnCancel, "Close and Exit Invoice Hourly Detail")
                Else
                    txtJobNo.Enabled = False
                    ChkGstYn.Focus()
                End If
            End If
        End If
        cCustCode = Nothing
        lGst = Nothing
    End Sub

    ''' <summary>
    ''' Clears every field back to its default and forces a garbage collection as the form closes.
    ''' </summary>
    Private Sub DetInvJobs_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        nInvNum = 0
        nInvDetId = 0
        lNewDet = Nothing
        lAddErr = Nothing
        cMode = Nothing
        lSecond = Nothing
        nFsPer = 0
        cCurr = Nothing
        nHourlyRate = 0
        dInvDate = Nothing
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Enter is swallowed and replaced by a Tab keystroke, so pressing Enter moves focus to the
    ''' next control instead of activating a button.
    ''' </summary>
    Private Sub DetInvJobs_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            System.Windows.Forms.SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Runs before LoadDetRec, so dInvDate still holds its default in the ChkGstYn and C1NGst
    ''' tooltips here; LoadDetRec sets those two tooltips again using the invoice date.
    ''' </summary>
    Private Sub DetInvJobs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ToolTip.SetToolTip(C1NHours, "Enter Total Number of Hours to Invoice")
        ToolTip.SetToolTip(ChkGstYn, "Check if " & SysFunc.GetTaxText("GST", dInvDate.Date).ToString.Trim & " Applies to this line item")
        ToolTip.SetToolTip(C1DBolDate, "Enter Billing Date")
        ToolTip.SetToolTip(C1NHourRate, "Enter Hourly Rate")
        ToolTip.SetToolTip(C1CInvType, "Select Type of Invoice Detail")
        ToolTip.SetToolTip(C1NAmount, "Enter Actual Charges before other charges and taxes")
        ToolTip.SetToolTip(C1NOtherCharges, "Enter Other Charges that Apply")
        ToolTip.SetToolTip(C1NSubTot, "Sub-Total of Amount + Other Charges - Taxable Amount")
        ToolTip.SetToolTip(C1NGst, "Enter " & SysFunc.GetTaxText("GST", dInvDate.Date).ToString.Trim & " amount to apply - System will calculate automatically if Charge " & SysFunc.GetTaxText("GST", dInvDate.Date).ToString.Trim & " Checked")
        ToolTip.SetToolTip(txtCustRef, "Enter Customer Reference")
        ToolTip.SetToolTip(txtBooking, "Enter Booking number provided by customer")
        ToolTip.SetToolTip(C1NContainers, "Enter Number of Containers")
        ToolTip.SetToolTip(txtDescription, "Enter Line Item Description")
        ToolTip.SetToolTip(C1NFSAMT, "Fuel Surcharge Amount")
        ToolTip.SetToolTip(ChkFuelSurCharge, "Check if Fuel Surcharge is to be applied")
        ToolTip.SetToolTip(ChkChgAppt, "Check if Reservation Fee apply to this job")
        ToolTip.SetToolTip(C1NApptCharge, "Reservation Fee to Apply to the Invoice")
        ToolTip.SetToolTip(btnSave, "Save Invoice Detail Record and Exit")
        ToolTip.SetToolTip(btnCancel, "Cancel Modification or addition")
        lSecond = False
        ' A new line has no stored row yet, so the job-detail button is hidden until a line
        ' exists.
        If lNewDet = True Then
            btnDetail.Visible = False
        End If
        txtCustRef.CharacterCasing = CharacterCasing.Upper
        txtBooking.CharacterCasing = CharacterCasing.Upper
        ' Order matters: the type list must be filled before LoadDetRec selects an entry in it.
        LoadInvType()
        LoadDetRec()
    End Sub

    ''' <summary>
    ''' No means nothing was saved in this session; OK means at least one line was saved before the
    ''' user started another and then cancelled.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        If lSecond = True Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            Me.DialogResult = Windows.Forms.DialogResult.No
        End If
    End Sub
    ''' <summary>
    ''' View mode opens the read-only ViewJobDet for the line; otherwise InvJDet opens for editing.
    ''' The buttons are disabled while the modal dialog is open and re-enabled when it closes.
    ''' </summary>
    Private Sub btnDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetail.Click
        If cMode.ToString = "VIEW" Then
            btnDetail.Enabled = False
            btnCancel.Enabled = False
            Dim frmviewjobdet As New ViewJobDet(nInvDetId)
            frmviewjobdet.ShowDialog(Me)
            frmviewjobdet.Dispose()
            btnDetail.Enabled = True
            btnCancel.Enabled = True
        Else
            btnDetail.Enabled = False
            btnCancel.Enabled = False
            btnSave.Enabled = False
            Dim invj As New InvJDet(nInvNum, nInvDetId)
            invj.ShowDialog(Me)
            invj.Dispose()
            btnDetail.Enabled = True
            btnCancel.Enabled = True
            btnSave.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Writes the controls into the detail row, refreshes the header totals, opens InvJDet for the
    ''' saved line, then either starts another new line or closes with OK; every failure jumps to
    ''' the exit label and leaves the dialog open.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim nNextInvDetId As Long
        Dim invj As InvJDet
        If lAddErr = True Then
            MsgBox("Error in Job Number.  Please Re-Enter Job Number", MsgBoxStyle.Critical, "Error in Job Number Validation")
            GoTo btnSave_Click_Exit
        End If
        nNextInvDetId = nInvDetId
        ' New line: the id comes from SysFunc.ReturnNextInvDetId and the job number is "H" plus
        ' that id; Str puts a leading space before positive numbers, which the trims remove, so id
        ' 1234 gives "H1234".
        If lNewDet = True Then
            nNextInvDetId = SysFunc.ReturnNextInvDetId()
            SysVar.TInvDetTable.Insert()
            SysVar.TInvDetTable.PutInt64("Invoice", nInvNum)
            SysVar.TInvDetTable.PutBoolean("Cod", False)
            SysVar.TInvDetTable.PutDouble("DisCountPer", 0)
            SysVar.TInvDetTable.PutInt64("ID", 0)
            SysVar.TInvDetTable.PutInt64("InvDetId", nNextInvDetId)
            SysVar.TInvDetTable.PutBoolean("Hourly", True)
            SysVar.TInvDetTable.PutDouble("Hours", 0)
            SysVar.TInvDetTable.PutDouble("HourRate", 0)
            SysVar.TInvDetTable.PutString("JobNo", "H" & Str(nNextInvDetId).ToString.TrimStart().Trim())
            ' Later dialogs and a repeat of this form then use the row just inserted.
            nInvDetId = nNextInvDetId
        Else
            ' Existing line: it is locked before any field is written, and if it is missing or
            ' already locked nothing is written.
            If SysVar.TInvDetTable.Find("INVDETID:" & nInvDetId, "INVDET_INVDETID", False, False) = True Then
                If DBFOpen.LockRecord(SysVar.TInvDetTable, "Invoice Detail Record") = False Then
                    MsgBox("Invoice Detail Record Locked by another User.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Invoice Detail Record")
                    GoTo btnSave_Click_Exit
                End If
            Else
                MsgBox("Invoice Detail Record Not found.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Invoice Detail Record")
                GoTo btnSave_Click_Exit
            End If
        End If
        ' With the fuel box cleared, the stored FsPer is 0 instead of the customer factor.
        If ChkFuelSurCharge.Checked = False Then
            nFsPer = 0
        End If
        SysVar.TInvDetTable.PutString("Currency", cCurr.ToString)
        SysVar.TInvDetTable.PutString("BolNumber", " ")
        SysVar.TInvDetTable.PutString("Container2", " ")
        SysVar.TInvDetTable.PutString("Description", txtDescription.Text.ToString)
        SysVar.TInvDetTable.PutString("InvType", C1CInvType.Text.ToString)
        SysVar.TInvDetTable.PutString("CustRef", txtCustRef.Text.ToString)
        SysVar.TInvDetTable.PutString("Booking", txtBooking.Text.ToString.Trim)
        SysVar.TInvDetTable.PutBoolean("GSTYN", ChkGstYn.Checked)
        SysVar.TInvDetTable.PutDouble("Total", C1NTotal.Value)
        SysVar.TInvDetTable.PutDouble("GST", C1NGst.Value)
        SysVar.TInvDetTable.PutDouble("FsAmt", C1NFSAMT.Value)
        SysVar.TInvDetTable.PutDouble("Hours", C1NHours.Value)
        SysVar.TInvDetTable.PutDouble("HourRate", C1NHourRate.Value)
        SysVar.TInvDetTable.PutDouble("FsPer", nFsPer)
        SysVar.TInvDetTable.PutDouble("OtherCharges", C1NOtherCharges.Value)
        SysVar.TInvDetTable.PutDouble("SubTot", C1NSubTot.Value)
        SysVar.TInvDetTable.PutBoolean("FuelSurCharge", ChkFuelSurCharge.Checked)
        SysVar.TInvDetTable.PutDouble("Amount", C1NAmount.Value)
        SysVar.TInvDetTable.PutInt64("Containers", CInt(C1NContainers.Value))
        SysVar.TInvDetTable.PutBoolean("ChgAppt", ChkChgAppt.Checked)
        SysVar.TInvDetTable.PutDouble("ApptCharge", C1NApptCharge.Value)
        ' BolDate and TransDate are both taken from the one date control, or both set to null when
        ' it is empty.
        If C1DBolDate.ValueIsDbNull = False Then
            SysVar.TInvDetTable.PutDateTime("BolDate", C1DBolDate.Value)
            SysVar.TInvDetTable.PutDateTime("TransDate", C1DBolDate.Value)
        Else
            SysVar.TInvDetTable.PutNull("BolDate")
            SysVar.TInvDetTable.PutNull("TransDate")
        End If
        SysVar.TInvDetTable.PutNull("JobDate")
        SysVar.TInvDetTable.PutString("UserId", SysVar.iUserId.ToString.Trim)
        SysVar.TInvDetTable.PutDateTime("ChgDate", Now)
        ' Posting completes either the insert or the edit, and the row lock is then released.
        SysVar.TInvDetTable.Post()
        SysVar.TInvDetTable.Unlock(SysVar.TInvDetTable.CurrentRow.RowId)
        ' Hands the saved line's id back to the caller through the shared SysVar; for an edit it
        ' equals the id passed in.
        SysVar.iRetInvDetId = nNextInvDetId
        ' Must follow Post so the header sums include this line's new values.
        UpdateDollars()
        nNextInvDetId = 0
        If lNewDet = False Then
            btnDetail.Enabled = False
        End If

        btnCancel.Enabled = False
        btnSave.Enabled = False
        ' Save and Cancel stay disabled while InvJDet is open, and btnDetail too when editing an
        ' existing line.
        invj = New InvJDet(nInvNum, nInvDetId)
        invj.ShowDialog(Me)
        invj.Dispose()
        If lNewDet = False Then
            btnDetail.Enabled = True
        End If

        btnCancel.Enabled = True
        btnSave.Enabled = True
        ' On Yes, lSecond is set and LoadDetRec runs again with lNewDet still True, so the form
        ' blanks for another line and the next save inserts a further row.
        If lNewDet = True Then
            If MsgBox("Add Another Detail Line to Invoice?", MsgBoxStyle.YesNo, "Add New Invoice Detail Line") = MsgBoxResult.Yes Then
                lSecond = True
                LoadDetRec()
            Else
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        Else
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
' Every early exit lands here without setting DialogResult, so the form stays open for correction.
btnSave_Click_Exit:
        Exit Sub
    End Sub
    ''' <summary>
    ''' Recomputes all money fields from hours, rate, other charges and the reservation fee. Example
    ''' with GST percent 0.05 and nFsPer 0.1: 2.5 hours at 40 gives amount 100.00; other charges 10
    ''' gives subtotal 110.00; GST 5.50; surcharge 10.00; fee 0; total 125.50.
    ''' </summary>
    Private Sub TotalAll()
        If cMode = "VIEW" Then Exit Sub
        Dim nTotal As Double = 0
        Dim nGst As Double = 0
        Dim nAmount As Double = 0
        Dim nFsAmt As Double = 0
        Dim nOtherCharge As Double = 0
        Dim nApptCharge As Double = 0
        Dim dJobDate As Date = Now.Date
        ' The bill date, or today if it is empty, chooses which GST percent SysFunc.GetGSTPercent
        ' returns.
        If C1DBolDate.ValueIsDbNull = False Then
            dJobDate = C1DBolDate.Value
        End If

        ' Amount always comes from hours times rate, so any value typed into the Amount field is
        ' replaced.
        nAmount = C1NHours.Value * C1NHourRate.Value
        nAmount = Math.Round(nAmount, 2)
        nOtherCharge = C1NOtherCharges.Value

        ' GST is computed on amount plus other charges only while ChkGstYn is unchecked; when it
        ' is checked, GST is 0.
        If ChkGstYn.Checked = False Then
            nGst = (nAmount + nOtherCharge) * SysFunc.GetGSTPercent(dJobDate.Date)
        End If
        If ChkFuelSurCharge.Checked = True Then
            ' The surcharge applies to the hourly amount alone, not to other charges or the
            ' reservation fee.
            nFsAmt = nAmount * nFsPer
        End If
        nApptCharge = C1NApptCharge.Value

        nGst = Math.Round(nGst, 2)
        nFsAmt = Math.Round(nFsAmt, 2)
        ' The reservation fee is added untaxed and without surcharge; each part is rounded to
        ' cents before it is summed.
        nTotal = nGst + nAmount + nFsAmt + nOtherCharge + nApptCharge
        nTotal = Math.Round(nTotal, 2)
        C1NSubTot.Value = Math.Round(nAmount + nOtherCharge, 2)
        C1NAmount.Value = nAmount
        C1NFSAMT.Value = nFsAmt
        C1NGst.Value = nGst
        C1NTotal.Value = nTotal
        nTotal = 0
        nGst = 0
        nAmount = 0
        nFsAmt = 0
        nOtherCharge = 0
        nApptCharge = 0
        dJobDate = Nothing
    End Sub

    ''' <summary>
    ''' Leaving any money field recomputes everything; because TotalAll overwrites Amount,
    ''' surcharge, GST, subtotal and total, values typed into those fields do not survive.
    ''' </summary>
    Private Sub C1NAmount_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1NAmount.Validating
        TotalAll()
    End Sub

    Private Sub C1NFSAMT_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1NFSAMT.Validating
        TotalAll()
    End Sub

    Private Sub C1NGst_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1NGst.Validating
        TotalAll()
    End Sub

    Private Sub C1NHourRate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1NHourRate.Validating
        TotalAll()
    End Sub

    Private Sub C1NHours_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1NHours.Validating
        TotalAll()
    End Sub

    Private Sub C1NTotal_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1NTotal.Validating
        TotalAll()
    End Sub

    ''' <summary>
    ''' Toggling the fuel box adds or removes the surcharge at once, using the customer factor
    ''' loaded by LoadDetRec.
    ''' </summary>
    Private Sub ChkFuelSurCharge_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkFuelSurCharge.CheckedChanged
        TotalAll()
    End Sub

    ''' <summary>
    ''' Toggling this box switches the GST amount between the computed value and 0.
    ''' </summary>
    Private Sub ChkGstYn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkGstYn.CheckedChanged
        TotalAll()
    End Sub

    Private Sub C1NOtherCharges_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1NOtherCharges.Validating
        TotalAll()
    End Sub

    Private Sub C1NSubTot_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1NSubTot.Validating
        TotalAll()
    End Sub
    ''' <summary>
    ''' The fee is adjusted first so the new total includes it.
    ''' </summary>
    Private Sub ChkChgAppt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkChgAppt.CheckedChanged
        UpdateReservationCharge()
        TotalAll()
    End Sub
    ''' <summary>
    ''' Checking the box fills in the standard fee from SysFunc.GetReservationCharge only when the
    ''' field is 0, so a fee typed by hand is kept; unchecking always clears the fee to 0.
    ''' </summary>
    Private Sub UpdateReservationCharge()
        If ChkChgAppt.Checked = True Then
            If C1NApptCharge.Value = 0 Then
                C1NApptCharge.Value = SysFunc.GetReservationCharge()
            End If
        Else
            C1NApptCharge.Value = 0
        End If
    End Sub

    ''' <summary>
    ''' A fee changed by hand is carried straight into the total.
    ''' </summary>
    Private Sub C1NApptCharge_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1NApptCharge.Validating
        TotalAll()
    End Sub

End Class
