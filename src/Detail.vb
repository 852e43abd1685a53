''' <summary>
''' Lets a user add, view or edit one invoice detail line, fill it from the invoice, customer and
''' job records, and recalculate its charges and taxes before saving. The constructor supplies the
''' invoice number, the detail id, add mode and edit mode; Load fills the type list and then calls
''' LoadDetRec, which reads the invoice header and customer into the fields cCurr, cCustId, nFsPer
''' and dInvDate that later steps depend on. Leaving the job number runs txtJobNo_Validating, which
''' pulls job data through GetJobRec and sets lAddErr; btnSave_Click refuses to save while it is
''' set. Editing amounts or check boxes reruns TotalAll. Saving posts the line, then UpdateDollars
''' re-sums every line into the invoice header and UpdateJobRec moves job status from the old job to
''' the new one.
''' </summary>
Public Class Detail
    ''' <summary>
    ''' Invoice number that this line belongs to; it is the key for finding both the header and all
    ''' sibling detail rows.
    ''' </summary>
    Private nInvNum As Long
    ''' <summary>
    ''' Id of the detail row being edited; it is ignored in add mode until a save assigns a new id.
    ''' </summary>
    Private nInvDetId As Long
    ''' <summary>
    ''' True in add mode: selects the insert path on save, blank defaults on load, and the "add
    ''' another" prompt.
    ''' </summary>
    Private lNewDet As Boolean
    ''' <summary>
    ''' Set by job-number validation when the job is a duplicate, is missing or has another
    ''' currency; btnSave_Click refuses to save while it is true.
    ''' </summary>
    Private lAddErr As Boolean
    ''' <summary>
    ''' When false, an existing line is shown read-only and TotalAll does nothing.
    ''' </summary>
    Private lEdit As Boolean
    ''' <summary>
    ''' Job number that was stored on the line when it loaded, or empty in add mode. Validation uses
    ''' it to accept an unchanged job, and UpdateJobRec reopens that job.
    ''' </summary>
    Private cJobNo As String
    ''' <summary>
    ''' Invoice customer code padded to 20 characters, passed to the job lookup dialog as its
    ''' customer filter.
    ''' </summary>
    Private cCustId As String
    ''' <summary>
    ''' Invoice currency; a job is accepted only if its currency equals this value.
    ''' </summary>
    Private cCurr As String
    ''' <summary>
    ''' ID of the job last accepted by GetJobRec; written to the ID field of a newly inserted line,
    ''' and 0 when no job was looked up.
    ''' </summary>
    Private nJobId As Long
    ''' <summary>
    ''' Becomes true once a new line has been saved and the user chose to add another, so Cancel
    ''' still returns OK.
    ''' </summary>
    Private lSecond As Boolean
    ''' <summary>
    ''' Customer fuel surcharge rate, used as a plain multiplier: 0.1 on an amount of 250 gives a
    ''' surcharge of 25. It is 0 when the customer has no surcharge.
    ''' </summary>
    Private nFsPer As Double  '07/08/2011
    ''' <summary>
    ''' Invoice date used to choose the tax label text, which can differ by date.
    ''' </summary>
    Private dInvDate As Date
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' nInv is the invoice, nId the detail row to load (unused when lNew is true), lNew selects add
    ''' mode and lE allows editing. Me.New runs InitializeComponent first, so the controls exist
    ''' before any field is used.
    ''' </summary>
    Friend Sub New(ByVal nInv As Long, ByVal nId As Long, ByVal lNew As Boolean, ByVal lE As Boolean)
        Me.New()
        nInvNum = nInv
        lNewDet = lNew
        lEdit = lE
        nInvDetId = nId
    End Sub
    ''' <summary>
    ''' Opens the job browser filtered by customer, current job text and currency. The chosen job
    ''' number comes back through the shared iStrData, and the text box changes only when the dialog
    ''' returns OK.
    ''' </summary>
    Private Sub LookJobNo()
        ' Reset to a single space before the dialog opens, so an OK with no pick writes a space
        ' rather than an earlier result.
        iStrData = " "
        Dim FrmLook As New LookJob(cCustId.ToString, txtJobNo.Text.ToString, cCurr.ToString)
        If FrmLook.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtJobNo.Text = iStrData.ToString
        End If
        FrmLook.Dispose()
    End Sub
    ''' <summary>
    ''' Re-sums every detail row of this invoice and writes the totals onto the invoice header.
    ''' btnSave_Click calls it after posting, so the line just saved is included.
    ''' </summary>
    Private Sub UpdateDollars()
        Dim nAmount As Double = 0
        Dim nGst As Double = 0
        Dim nTotal As Double = 0
        Dim nFsAmt As Double = 0
        Dim nOthChgs As Double = 0
        Dim nSubTot As Double = 0
        Dim nApptCharge As Double = 0
        TInvDetTable.ActiveIndex = "INVDET_INVOICE"
        ' Find positions on the first row of this invoice in the INVDET_INVOICE index. The loop
        ' then walks forward and stops at the first row of another invoice or at the end of the
        ' table, so it depends on the index keeping an invoice's rows together.
        If TInvDetTable.Find("INVOICE:" & nInvNum, "INVDET_INVOICE", False, False) Then

            Do While GetInt64Data(TInvDetTable, "Invoice") = nInvNum And Not TInvDetTable.EndOfTable
                nTotal += GetDoubleData(TInvDetTable, "Total")
                nGst += GetDoubleData(TInvDetTable, "Gst")
                nFsAmt += GetDoubleData(TInvDetTable, "FsAmt")
                nAmount += GetDoubleData(TInvDetTable, "Amount")
                nOthChgs += GetDoubleData(TInvDetTable, "OtherCharges")
                nSubTot += GetDoubleData(TInvDetTable, "SubTot")
                nApptCharge += GetDoubleData(TInvDetTable, "ApptCharge")

                '07/08/2011
                nOthChgs = Math.Round(nOthChgs, 2)
                nAmount = Math.Round(nAmount, 2)
                nTotal = Math.Round(nTotal, 2)
                nGst = Math.Round(nGst, 2)
                nSubTot = Math.Round(nSubTot, 2)
                nFsAmt = Math.Round(nFsAmt, 2)
                nApptCharge = Math.Round(nApptCharge, 2)

                TInvDetTable.Next()
            Loop
        End If
        ' The header is written only if it is found and its lock is obtained; otherwise the
        ' recalculated totals are not stored.
        If TInvoiceTable.Find("INVOICE:" & nInvNum, "INVOICE_INVOICE", False, False) Then
            If LockRecord(TInvoiceTable, "Invoice Header Record") Then
                TInvoiceTable.PutDouble("Total", nTotal)
                TInvoiceTable.PutDouble("Amount", nAmount)
                TInvoiceTable.PutDouble("OtherCharges", nOthChgs)
                TInvoiceTable.PutDouble("SubTot", nSubTot)
                TInvoiceTable.PutDouble("GstTot", nGst)
                TInvoiceTable.PutDouble("FsAmt", nFsAmt)
                TInvoiceTable.PutDouble("ApptCharge", nApptCharge)
                ' Post commits the changes before the row lock is released.
                TInvoiceTable.Post()
                TInvoiceTable.Unlock(TInvoiceTable.CurrentRow.RowId)
            End If
        End If
        nAmount = 0
        nGst = 0
        nTotal = 0
        nFsAmt = 0
        nOthChgs = 0
        nSubTot = 0
    End Sub
    ''' <summary>
    ''' Fills the type combo with one "code;description" entry per type, in INVTYPE index order.
    ''' LoadDetRec relies on this list being filled first, because it selects index 0 or the stored
    ''' type.
    ''' </summary>
    Private Sub LoadInvType()
        C1CInvType.AddItemTitles("CODE;INVOICE DETAIL TYPE")
        TInvTypeTable.ActiveIndex = "INVTYPE_INVTYPE"
        TInvTypeTable.First()
        Do While Not TInvTypeTable.EndOfTable
            C1CInvType.AddItem(GetStrData(TInvTypeTable, "INVTYPE").ToString + ";" + GetStrData(TInvTypeTable, "Descript").ToString)
            TInvTypeTable.Next()
        Loop
    End Sub
    ''' <summary>
    ''' Resets per-invoice state and reads the invoice header and customer. It then either blanks
    ''' the controls for a new line or loads the stored line, and locks the controls when editing is
    ''' not allowed. Load calls it, and btnSave_Click calls it again for "add another", so every
    ''' field it uses is reset here.
    ''' </summary>
    Private Sub LoadDetRec()
        Dim cCust As String = ""
        Dim lTaxed As Boolean = False
        nFsPer = 0 '7/8/2011
        cCurr = ""
        cCustId = ""
        cJobNo = ""
        lblChg.Text = "Updated By:"

        ' Starts at today and is replaced by the header's invoice date when one is set.
        dInvDate = Now().Date   '05/22/2014 - Redefined Invoice date to get proper Tax %
        lblCurrency.ResetText()
        If TInvoiceTable.Find("INVOICE:" & nInvNum, "INVOICE_INVOICE", False, False) Then
            lblCurrency.Text = GetStrData(TInvoiceTable, "Currency").ToString
            cCurr = GetStrData(TInvoiceTable, "Currency").ToString      ' 08/15/2009
            If Not TInvoiceTable.Get("InvDate").IsNull Then dInvDate = CDate(TInvoiceTable.Get("InvDate").Value) '05/22/2014 - Redefined Invoice date to get proper Tax %
            cCust = GetStrData(TInvoiceTable, "Cust_Code").ToString.Trim
            ' The customer code is padded to 20 characters before it is used as the customer
            ' lookup key and kept in cCustId.
            If cCust.ToString.Length < 20 Then
                cCust = FillInSpace(cCust.ToString, 20)
            End If
            cCustId = cCust.ToString
            If TCustomerTable.Find("CUST_CODE:" + PrepareStr(cCust.ToString), "CUSTOMER_CUSTCODE", False, False) Then
                lTaxed = GetBooleanData(TCustomerTable, "GST")
                ' nFsPer stays 0 unless the customer's FuelSurCharge flag is set.
                If GetBooleanData(TCustomerTable, "FuelSurCharge") Then nFsPer = GetDoubleData(TCustomerTable, "FsPer") '07/08/2011
            End If
        End If

        '01/18/2016 - Added to get the Tax Label and change with the change of date
        If iGstText.ToString.Trim.Length > 0 Then
            ChkGstYn.Text = GetTaxText("GST", dInvDate.Date).ToString.Trim + " Exempt"
            lblGst.Text = GetTaxText("GST", dInvDate.Date).ToString.Trim + ":"
        End If

        'ToolTips for GST
        ToolTip.SetToolTip(ChkGstYn, "Check if " + GetTaxText("GST", dInvDate.Date).ToString.Trim + " Applies to this line item")
        ToolTip.SetToolTip(C1NGst, "Enter " + GetTaxText("GST", dInvDate.Date).ToString.Trim + " amount to apply - System will calculate automatically if Charge " + GetTaxText("GST", dInvDate.Date).ToString.Trim + " Checked")

        lblInvoice.Text = nInvNum
        lAddErr = False
        If lNewDet Then
            ' A lone "J" counts as no job: validation and UpdateJobRec ignore job numbers of one
            ' character, and save stores them blank.
            txtJobNo.Text = "J"
            txtBolNumber.Text = ""
            txtContainer2.Text = ""
            txtBooking.Text = ""
            C1DBolDate.Value = Now().Date
            C1DJobDate.Value = Now().Date
            ' The GST box defaults to the customer's GST flag.
            ChkGstYn.Checked = lTaxed
            ChkChgAppt.Checked = False         '07/08/2011
            txtDescription.Text = ""
            txtCustRef.Text = ""
            C1NTotal.Value = 0
            C1NGst.Value = 0
            C1NContainers.Value = 1
            C1NAmount.Value = 0
            C1NFSAMT.Value = 0                  '07/08/2011
            C1NApptCharge.Value = 0             '07/08/2011
            C1NSubTot.Value = 0                 '07/08/2011
            C1NOtherCharges.Value = 0           '07/08/2011
            C1CInvType.SelectedIndex = 0

            ' Surcharge starts checked whenever the customer has a positive rate.
            If nFsPer > 0 Then                      '07/08/2011
                ChkFuelSurCharge.Checked = True     '07/08/2011
            Else                                    '07/08/2011
                ChkFuelSurCharge.Checked = False    '07/08/2011
            End If                                  '07/08/2011
            txtJobNo.Focus()
        Else
            If TInvDetTable.Find("INVDETID:" & nInvDetId, "INVDET_INVDETID", False, False) Then
                txtBolNumber.Text = GetStrData(TInvDetTable, "BolNumber").ToString.Trim
                txtContainer2.Text = GetStrData(TInvDetTable, "Container2").ToString.Trim
                txtJobNo.Text = GetStrData(TInvDetTable, "JobNo").ToString.Trim
                ' Keeps the job that was originally on the line, so a change of job can be
                ' detected and the old job reopened.
                cJobNo = GetStrData(TInvDetTable, "JobNo").ToString.Trim
                txtCustRef.Text = GetStrData(TInvDetTable, "CustRef").ToString.Trim
                txtBooking.Text = GetStrData(TInvDetTable, "Booking").ToString.Trim
                ' An existing line shows its own stored currency in place of the header currency
                ' set above.
                lblCurrency.Text = GetStrData(TInvDetTable, "Currency").ToString
                txtDescription.Text = GetStrData(TInvDetTable, "Description").ToString.Trim
                If TInvDetTable.Get("BolDate").IsNull Then
                    C1DBolDate.Clear()
                Else
                    C1DBolDate.Value = TInvDetTable.Get("BolDate").Value
                End If
                If TInvDetTable.Get("JobDate").IsNull Then
                    C1DJobDate.Clear()
                Else
                    C1DJobDate.Value = TInvDetTable.Get("JobDate").Value
                End If


                ' The stored type text is matched against the combo entries built by LoadInvType.
                C1CInvType.SelectedIndex = C1CInvType.FindStringExact(GetStrData(TInvDetTable, "InvType").ToString)
                ChkGstYn.Checked = GetBooleanData(TInvDetTable, "GstYn")
                ChkChgAppt.Checked = GetBooleanData(TInvDetTable, "ChgAppt")  '07/08/2011
                C1NTotal.Value = GetDoubleData(TInvDetTable, "Total")
                C1NGst.Value = GetDoubleData(TInvDetTable, "Gst")
                C1NAmount.Value = GetDoubleData(TInvDetTable, "Amount")
                C1NOtherCharges.Value = GetDoubleData(TInvDetTable, "OtherCharges")  '07/08/2011
                C1NSubTot.Value = GetDoubleData(TInvDetTable, "SubTot")                 '07/08/2011
                C1NContainers.Value = GetInt64Data(TInvDetTable, "Containers")
                C1NFSAMT.Value = GetDoubleData(TInvDetTable, "FsAmt")
                C1NApptCharge.Value = GetDoubleData(TInvDetTable, "ApptCharge")
                ' Changing this box, or ChkChgAppt below, raises CheckedChanged. That reruns
                ' TotalAll (and, for ChkChgAppt, UpdateReservationCharge) over the values just
                ' loaded, so when lEdit is true the stored Gst, FsAmt, SubTot and Total can be
                ' replaced by recomputed ones.
                ChkFuelSurCharge.Checked = GetBooleanData(TInvDetTable, "FuelSurCharge")
                ChkChgAppt.Checked = GetBooleanData(TInvDetTable, "ChgAppt")  '07/08/2011

                ' Builds "Updated By:  user  date" from the stamp that btnSave_Click writes.
                If GetStrData(TInvDetTable, "UserId").ToString.Trim.Length > 0 Then
                    lblChg.Text = lblChg.Text.ToString.Trim + "  " + GetStrData(TInvDetTable, "UserId").ToString.Trim
                End If
                If Not TInvDetTable.Get("ChgDate").IsNull Then
                    lblChg.Text = lblChg.Text.ToString.Trim + "  " + Format(TInvDetTable.Get("ChgDate").Value, "MMM dd,yyyy hh:mm:ss tt")  '12/23/2011
                End If
                ' View-only mode applies only to existing lines; a new line always stays editable.
                If Not lEdit Then
                    txtBolNumber.ReadOnly = True
                    txtContainer2.ReadOnly = True
                    txtBooking.ReadOnly = True
                    txtJobNo.ReadOnly = True
                    txtDescription.ReadOnly = True
                    txtCustRef.ReadOnly = True
                    C1DBolDate.ReadOnly = True
                    C1DJobDate.ReadOnly = True
                    C1NTotal.ReadOnly = True
                    C1NGst.ReadOnly = True
                    C1NFSAMT.ReadOnly = True
                    C1CInvType.Enabled = False

                    C1NAmount.ReadOnly = True
                    C1NOtherCharges.ReadOnly = True          '07/08/2011
                    C1NSubTot.ReadOnly = True                '07/08/2011
                    C1NApptCharge.ReadOnly = True            '07/08/2011

                    C1NContainers.ReadOnly = True
                    ChkGstYn.Enabled = False
                    ChkFuelSurCharge.Enabled = False
                    ChkChgAppt.Enabled = False
                    ' Hiding Save and renaming Cancel to Exit leaves closing as the only action.
                    btnSave.Visible = False
                    btnCancel.Text = "E&xit"
                    ToolTip.SetToolTip(btnCancel, "Close and Exit Invoice Detail")
                Else
                    txtJobNo.Focus()
                End If
            End If
        End If
        cCust = ""
        lTaxed = False
    End Sub
    ''' <summary>
    ''' Clears all per-invoice state, so the form instance keeps no invoice context after it closes.
    ''' </summary>
    Private Sub Detail_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        nFsPer = 0 '07/08/2011
        nInvNum = 0
        nInvDetId = 0
        lNewDet = False
        lAddErr = False
        lEdit = False
        cJobNo = Nothing
        cCustId = Nothing  '01/21/2009
        nJobId = 0
        lSecond = False
        cCurr = Nothing
        dInvDate = Nothing '04/13/2016
        System.GC.Collect()
    End Sub
    Private Sub Detail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter acts as Tab, moving to the next control; the key is marked handled so it does
        ' nothing else.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub
    Private Sub Detail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Today is used provisionally, so the tax tooltips have a label before LoadDetRec reads
        ' the invoice's own date and resets them.
        dInvDate = Now().Date '04/13/2016
        ToolTip.SetToolTip(txtBolNumber, "Enter Container 1 Number")
        ToolTip.SetToolTip(txtContainer2, "Enter Container 2 Number") '05/04/2012
        ToolTip.SetToolTip(ChkGstYn, "Check if " + GetTaxText("GST", dInvDate.Date).ToString.Trim + " Applies to this line item")
        ToolTip.SetToolTip(C1DBolDate, "Enter Billing Date")
        ToolTip.SetToolTip(C1DJobDate, "Enter Job Date")
        ToolTip.SetToolTip(C1CInvType, "Select Type of Invoice Detail")
        ToolTip.SetToolTip(txtJobNo, "Enter Job Number. Press F5 or Double Click to Browse Jobs List by Customer")
        ToolTip.SetToolTip(C1NAmount, "Enter Actual Charges before other charges and taxes") '07/08/2011
        ToolTip.SetToolTip(C1NOtherCharges, "Enter Other Charges that Apply") '07/08/2011
        ToolTip.SetToolTip(C1NSubTot, "Sub-Total of Amount + Other Charges - Taxable Amount") '07/08/2011
        ToolTip.SetToolTip(C1NGst, "Enter " + GetTaxText("GST", dInvDate.Date).ToString.Trim + " amount to apply - System will calculate automatically if Charge " + GetTaxText("GST", dInvDate.Date).ToString.Trim + " Checked")
        ToolTip.SetToolTip(txtCustRef, "Enter Customer Reference")
        ToolTip.SetToolTip(txtBooking, "Enter Booking number provided by customer")
        ToolTip.SetToolTip(C1NContainers, "Enter Number of Containers")
        ToolTip.SetToolTip(txtDescription, "Enter Line Item Description")
        ToolTip.SetToolTip(C1NFSAMT, "Fuel Surcharge Amount")  '07/08/2011
        ToolTip.SetToolTip(ChkFuelSurCharge, "Check if Fuel Surcharge is to be applied") '07/08/2011
        ToolTip.SetToolTip(ChkChgAppt, "Check if Reservation Fee apply to this job")  '07/08/2011
        ToolTip.SetToolTip(C1NApptCharge, "Reservation Fee to Apply to the Invoice")  '07/08/2011
        ToolTip.SetToolTip(btnSave, "Save Invoice Detail Record and Exit")
        ToolTip.SetToolTip(btnCancel, "Cancel Modification or addition")
        ' Clears job selection state before LoadDetRec so that no earlier job ID is reused.
        nJobId = 0
        lSecond = False
        ' Identifiers are forced to upper case as they are typed; save also upper-cases the
        ' container numbers.
        txtBolNumber.CharacterCasing = CharacterCasing.Upper
        txtContainer2.CharacterCasing = CharacterCasing.Upper
        txtJobNo.CharacterCasing = CharacterCasing.Upper
        txtCustRef.CharacterCasing = CharacterCasing.Upper
        txtBooking.CharacterCasing = CharacterCasing.Upper
        ' Must run before LoadDetRec, which selects entries in the type combo.
        LoadInvType()
        LoadDetRec()
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Blocks saving after a failed job validation until a valid job number is entered.
        If lAddErr Then
            MsgBox("Error in Job Number.  Please Re-Enter Job Number", MsgBoxStyle.Critical, "Error in Job Number Validation")
            Exit Sub
        End If
        Dim nInvDetKey As Long = nInvDetId
        If lNewDet Then
            ' Add mode gets the next detail id and inserts a new row, filling fields this form
            ' does not edit with fixed defaults.
            nInvDetKey = ReturnNextInvDetId()
            TInvDetTable.Insert()
            TInvDetTable.PutInt64("Invoice", nInvNum)
            TInvDetTable.PutBoolean("Cod", False)
            TInvDetTable.PutDouble("DisCountPer", 0)
            TInvDetTable.PutInt64("ID", nJobId)
            TInvDetTable.PutInt64("InvDetId", nInvDetKey)
            TInvDetTable.PutBoolean("Hourly", False)
            TInvDetTable.PutDouble("Hours", 0)
            TInvDetTable.PutDouble("HourRate", 0)
            nInvDetId = nInvDetKey
        Else
            ' Edit mode must find and lock the existing row. If the row is missing or locked, the
            ' save stops with nothing written.
            If TInvDetTable.Find("INVDETID:" & nInvDetId, "INVDET_INVDETID", False, False) Then
                If Not LockRecord(TInvDetTable, "Invoice Detail Record") Then
                    MsgBox("Invoice Detail Record Locked by another User.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Invoice Detail Record")
                    Exit Sub
                End If
            Else
                MsgBox("Invoice Detail Record Not found.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Invoice Detail Record")
                Exit Sub
            End If
        End If
        ' An unchecked surcharge stores a rate of 0 and clears nFsPer, which stays 0 until
        ' LoadDetRec reloads it from the customer.
        If Not ChkFuelSurCharge.Checked Then  ' 6/27/2011
            nFsPer = 0
        End If
        ' A one-character job number such as the default "J" becomes a space, which the trim below
        ' stores as blank.
        If txtJobNo.Text.ToString.Trim.Length = 1 Then
            txtJobNo.Text = " "
        End If
        TInvDetTable.PutString("Currency", lblCurrency.Text.ToString.Trim)
        TInvDetTable.PutString("BolNumber", txtBolNumber.Text.ToString.Trim.ToUpper)
        TInvDetTable.PutString("Container2", txtContainer2.Text.ToString.Trim.ToUpper) '05/04/2012
        TInvDetTable.PutString("Description", txtDescription.Text.ToString)
        TInvDetTable.PutString("JobNo", txtJobNo.Text.ToString.Trim)
        TInvDetTable.PutString("InvType", C1CInvType.Text.ToString)
        TInvDetTable.PutString("CustRef", txtCustRef.Text.ToString)
        TInvDetTable.PutString("Booking", txtBooking.Text.ToString.Trim)
        TInvDetTable.PutBoolean("GSTYN", ChkGstYn.Checked)
        TInvDetTable.PutDouble("Total", C1NTotal.Value)
        TInvDetTable.PutDouble("GST", C1NGst.Value)
        TInvDetTable.PutDouble("FsAmt", C1NFSAMT.Value)
        TInvDetTable.PutDouble("OtherCharges", C1NOtherCharges.Value)  '07/08/2011
        TInvDetTable.PutDouble("SubTot", C1NSubTot.Value)  '07/08/2011
        TInvDetTable.PutDouble("FsPer", nFsPer)
        TInvDetTable.PutBoolean("FuelSurCharge", ChkFuelSurCharge.Checked)
        TInvDetTable.PutBoolean("ChgAppt", ChkChgAppt.Checked)          '07/08/2011
        TInvDetTable.PutDouble("ApptCharge", C1NApptCharge.Value)       '07/08/2011
        TInvDetTable.PutDouble("Amount", C1NAmount.Value)
        TInvDetTable.PutInt64("Containers", CInt(C1NContainers.Value))
        ' The BOL date is written as both BolDate and TransDate; a blank date control stores null
        ' in both.
        If Not C1DBolDate.ValueIsDbNull Then
            TInvDetTable.PutDateTime("BolDate", C1DBolDate.Value)
            TInvDetTable.PutDateTime("TransDate", C1DBolDate.Value)
        Else
            TInvDetTable.PutNull("BolDate")
            TInvDetTable.PutNull("TransDate")
        End If

        If Not C1DJobDate.ValueIsDbNull Then
            TInvDetTable.PutDateTime("JobDate", C1DJobDate.Value)
        Else
            TInvDetTable.PutNull("JobDate")
        End If

        ' Stamps the user and time that LoadDetRec later shows as "Updated By".
        TInvDetTable.PutString("UserId", iUserId.ToString.Trim)
        TInvDetTable.PutDateTime("ChgDate", Now())
        TInvDetTable.Post()
        TInvDetTable.Unlock(TInvDetTable.CurrentRow.RowId)
        ' Hands the saved detail id back to the caller through the shared iRetInvDetId.
        iRetInvDetId = nInvDetKey
        ' The order matters: the line is posted first so that UpdateDollars includes it, and
        ' UpdateJobRec then changes status on the jobs.
        UpdateDollars()
        UpdateJobRec()
        nInvDetKey = 0
        If lNewDet Then
            ' Answering Yes keeps the dialog open on a blank new line and sets lSecond, so that a
            ' later Cancel still reports OK for the lines already saved.
            If MsgBox("Add Another Detail Line to Invoice?", MsgBoxStyle.YesNo, "Add New Invoice Detail Line") = MsgBoxResult.Yes Then
                lSecond = True
                LoadDetRec()
            Else
                Me.DialogResult = DialogResult.OK
            End If
        Else
            Me.DialogResult = DialogResult.OK
        End If
    End Sub
    ''' <summary>
    ''' Reopens the job originally on the line (status OPEN, invoice 0), then marks the job now in
    ''' the text box as INVOICED and links it to this invoice. Moving a line from job A to job B
    ''' leaves A open and B invoiced. If the job is unchanged, the second step puts back the status
    ''' the first step cleared.
    ''' </summary>
    Private Sub UpdateJobRec()
        Dim cJ As String = txtJobNo.Text.ToString
        If cJobNo.ToString.Trim.Length > 0 Then     '12/02/2014
            ' Job numbers are padded to 10 characters to form the JOBNO_JOBNO lookup key.
            cJobNo = FillFieldSpace(cJobNo.ToString, 10)
            If TJobNoTable.Find("JOBNO:" + PrepareStr(cJobNo.ToString), "JOBNO_JOBNO", False, False) Then
                If LockRecord(TJobNoTable, "Job Record") Then
                    TJobNoTable.PutString("JobStatus", "OPEN")
                    TJobNoTable.PutInt64("INVOICE", 0)
                    TJobNoTable.Post()
                    TJobNoTable.Unlock(TJobNoTable.CurrentRow.RowId)
                End If
            End If
        End If
        ' Length above 1 skips a blank job or the lone "J" default.
        If cJ.ToString.Trim.Length > 1 Then
            cJ = FillFieldSpace(cJ.ToString, 10)
            If TJobNoTable.Find("JOBNO:" + PrepareStr(cJ.ToString), "JOBNO_JOBNO", False, False) Then
                If LockRecord(TJobNoTable, "Job Record") Then
                    TJobNoTable.PutString("JobStatus", "INVOICED")
                    ' A zero amount leaves the job's stored amount unchanged.
                    If Not C1NAmount.Value = 0 Then
                        TJobNoTable.PutDouble("JobAmt", C1NAmount.Value)
                    End If
                    TJobNoTable.PutBoolean("ChgAppt", ChkChgAppt.Checked)
                    TJobNoTable.PutInt64("INVOICE", nInvNum)
                    TJobNoTable.Post()
                    TJobNoTable.Unlock(TJobNoTable.CurrentRow.RowId)
                End If
            End If
        End If
        cJ = Nothing
    End Sub
    ''' <summary>
    ''' OK tells the caller that at least one line was saved during this session; otherwise No
    ''' reports that nothing changed.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        If lSecond Then
            Me.DialogResult = DialogResult.OK
        Else
            Me.DialogResult = DialogResult.No
        End If
    End Sub
    ''' <summary>
    ''' Recomputes the fuel surcharge, GST, subtotal and total from the amount, other charges and
    ''' reservation charge, and writes them back to the controls. Example: amount 200, other charges
    ''' 50, nFsPer 0.1, GST rate 0.05, reservation 15 gives surcharge 20, GST 12.50, subtotal 250
    ''' and total 297.50.
    ''' </summary>
    Private Sub TotalAll()
        ' Does nothing when editing is off, so view-only lines keep their stored figures.
        If Not lEdit Then Exit Sub
        Dim C1NTotal1 As Double = 0
        Dim nAmt As Double = 0
        Dim nGst As Double = 0
        Dim nFsAmt As Double = 0
        Dim nOthChgs As Double = 0
        Dim nApptAmt As Double = 0
        ' The GST rate is looked up by BOL date, or by today when the BOL date is blank.
        Dim dBolDate As Date = Now.Date
        If Not C1DBolDate.ValueIsDbNull Then dBolDate = C1DBolDate.Value '08/22/2013

        nAmt = C1NAmount.Value
        nOthChgs = C1NOtherCharges.Value

        ' The surcharge applies to the base amount only, not to other charges.
        If ChkFuelSurCharge.Checked Then nFsAmt = nAmt * nFsPer  '07/08/2011
        nFsAmt = Math.Round(nFsAmt, 2)


        ' GST is charged only when the box is unchecked, on amount plus other charges; the
        ' surcharge and reservation charge are not taxed.
        If Not ChkGstYn.Checked Then nGst = (nAmt + nOthChgs) * GetGSTPercent(dBolDate.Date)

        nGst = Math.Round(nGst, 2)

        nApptAmt = C1NApptCharge.Value
        C1NTotal1 = nGst + nAmt + nFsAmt + nOthChgs + nApptAmt

        C1NTotal1 = Math.Round(C1NTotal1, 2)

        C1NSubTot.Value = Math.Round(nAmt + nOthChgs, 2)
        C1NFSAMT.Value = nFsAmt
        C1NGst.Value = nGst
        C1NTotal.Value = C1NTotal1

        C1NTotal1 = 0
        nAmt = 0
        nGst = 0
        nFsAmt = 0
        nOthChgs = 0
        nApptAmt = 0
        dBolDate = Nothing

    End Sub
    ''' <summary>
    ''' Each amount control reruns TotalAll when it loses focus. A value typed into the GST, total,
    ''' surcharge or subtotal controls is therefore replaced by the computed one.
    ''' </summary>
    Private Sub C1NAmount_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1NAmount.Validating
        TotalAll()
    End Sub
    Private Sub C1NGst_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1NGst.Validating
        TotalAll()
    End Sub
    Private Sub C1NTotal_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1NTotal.Validating
        TotalAll()
    End Sub
    Private Sub C1NFSAMT_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1NFSAMT.Validating
        TotalAll()
    End Sub
    ''' <summary>
    ''' Double-clicking or pressing F5 in the job number opens the job browser.
    ''' </summary>
    Private Sub txtJobNo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJobNo.DoubleClick
        LookJobNo()
    End Sub
    Private Sub txtJobNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtJobNo.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookJobNo()
        End If
    End Sub
    ''' <summary>
    ''' Checks the job number when focus leaves. A duplicate clears the field and cancels the focus
    ''' change. A job that is missing or has another currency only sets lAddErr, so focus can leave
    ''' but saving is refused.
    ''' </summary>
    Private Sub txtJobNo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtJobNo.Validating
        Dim cJ As String = txtJobNo.Text.ToString.Trim.ToUpper
        lAddErr = False
        ' A single character, such as the default "J", is treated as no job and passes with no
        ' error.
        If cJ.ToString.Length = 1 Then
            cJ = ""
        End If
        If cJ.ToString.Length > 1 Then
            If lNewDet Then
                cJ = FillFieldSpace(cJ.ToString, 10)
                ' In add mode, any existing detail row for this job is rejected as already
                ' invoiced.
                If TInvDetTable.Find("JOBNO:" + PrepareStr(cJ.ToString), "INVDET_JOBNO", False, False) Then
                    MsgBox("Job # Number already Invoiced.  DUPLICATE Entered.", MsgBoxStyle.Critical, "Job Number Validation")
                    txtJobNo.Text = ""
                    lAddErr = True
                    e.Cancel = True
                    Exit Sub
                Else
                    If GetJobRec(cJ.ToString) Then
                        lAddErr = False
                    Else
                        lAddErr = True
                    End If
                End If
            Else
                ' In edit mode, keeping the line's own job, in any case, is accepted without
                ' reloading job data.
                If cJ.ToString.Trim.ToUpper = cJobNo.ToString.Trim.ToUpper Then
                    lAddErr = False
                Else
                    cJ = FillFieldSpace(cJ.ToString, 10)
                    If TInvDetTable.Find("JOBNO:" + PrepareStr(cJ.ToString), "INVDET_JOBNO", False, False) Then
                        MsgBox("Job Number Already on File (Invoiced).  DUPLICATE Entered.", MsgBoxStyle.Critical, "Job Number Validation")
                        txtJobNo.Clear()
                        lAddErr = True
                        e.Cancel = True
                        Exit Sub
                    Else
                        If GetJobRec(cJ.ToString) Then
                            lAddErr = False
                        Else
                            lAddErr = True
                        End If
                    End If
                End If
            End If
        End If
        cJ = Nothing
    End Sub
    ''' <summary>
    ''' Returns True only when the job exists and its currency matches the invoice. On success it
    ''' copies the job's amount, references, containers and pickup date into the controls, replacing
    ''' what was typed, and builds the description. A currency mismatch shows a message and returns
    ''' the default False.
    ''' </summary>
    Private Function GetJobRec(ByVal cJ As String) As Boolean
        If TJobNoTable.Find("JOBNO:" + PrepareStr(cJ.ToString), "JOBNO_JOBNO", False, False) Then
            If GetStrData(TJobNoTable, "Currency").ToString = cCurr.ToString Then
                nJobId = GetInt64Data(TJobNoTable, "ID")
                C1NAmount.Value = GetDoubleData(TJobNoTable, "JobAmt")
                txtCustRef.Text = GetStrData(TJobNoTable, "ReferenceNum").ToString.Trim
                txtBooking.Text = GetStrData(TJobNoTable, "Booking").ToString.Trim
                txtBolNumber.Text = GetStrData(TJobNoTable, "Container").ToString.Trim
                txtContainer2.Text = GetStrData(TJobNoTable, "Container2").ToString.Trim
                ChkChgAppt.Checked = GetBooleanData(TJobNoTable, "ChgAppt")   '07/08/2011
                Dim xDesc As String = ""
                xDesc = GetStrData(TJobNoTable, "PickFrom").ToString.Trim
                ' The description joins the route: PickFrom "A", DropName "B" and ReturnDock
                ' terminal "T" give "A to B to T". A blank PickFrom leaves a leading " to ", which
                ' the trim below reduces to "to B".
                If GetStrData(TJobNoTable, "DropName").ToString.Trim.Length > 0 Then xDesc = xDesc.ToString.Trim + " to " + GetStrData(TJobNoTable, "DropName").ToString.Trim
                If GetStrData(TJobNoTable, "ReturnDock").ToString.Trim.Length > 0 Then xDesc = xDesc.ToString + " to " + GetTerminalName(GetStrData(TJobNoTable, "ReturnDock").ToString).ToString.Trim

                txtDescription.Text = xDesc.ToString.Trim
                If Not TJobNoTable.Get("PickupDate").IsNull Then
                    C1DBolDate.Value = TJobNoTable.Get("PickupDate").Value
                    C1DJobDate.Value = TJobNoTable.Get("PickupDate").Value
                End If
                xDesc = ""
                GetJobRec = True
                ' The reservation charge is set before TotalAll so that the total includes it.
                UpdateReservationCharge()   '07/08/2011
                TotalAll()                  '08/22/2012
            Else
                MsgBox("Currency on Job and Invoice do not match! Cannot create a mixed currency Invoice.", MsgBoxStyle.Critical, "Currency Validation")

            End If
        Else
            MsgBox("Job Number not on File.  Press F5 to Search / Browse / Add Job", MsgBoxStyle.Critical, "Job Number Validation")
            GetJobRec = False
        End If
    End Function
    Private Sub ChkFuelSurCharge_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkFuelSurCharge.CheckedChanged
        TotalAll()
    End Sub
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
    ''' Inserts a space after the first four characters: "ABCU1234567" becomes "ABCU 1234567". Text
    ''' already in that form is unchanged, because the remainder is trimmed before the space is
    ''' added back.
    ''' </summary>
    Private Sub txtBolNumber_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBolNumber.Validating
        Dim cT As String = txtBolNumber.Text.ToString.Trim  '05/04/2012
        If cT.ToString.Length > 4 Then
            cT = Mid(cT.ToString, 1, 4) + " " + Mid(cT.ToString, 5).Trim
            txtBolNumber.Text = cT.ToString
        End If
        cT = Nothing
    End Sub
    Private Sub txtContainer2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtContainer2.Validating
        Dim cT As String = txtContainer2.Text.ToString.Trim  '05/04/2012
        If cT.ToString.Length > 4 Then
            cT = Mid(cT.ToString, 1, 4) + " " + Mid(cT.ToString, 5).Trim
            txtContainer2.Text = cT.ToString
        End If
        cT = Nothing
    End Sub
    ''' <summary>
    ''' Updates the reservation charge before recomputing, so the total reflects the checkbox
    ''' change.
    ''' </summary>
    Private Sub ChkChgAppt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkChgAppt.CheckedChanged
        UpdateReservationCharge()   '07/08/2011
        TotalAll()                  '08/22/2012
    End Sub
    ''' <summary>
    ''' When checked, fills the reservation charge only if it is zero, so a value already entered is
    ''' kept; unchecking sets it to 0.
    ''' </summary>
    Private Sub UpdateReservationCharge()       '07/08/2011
        If ChkChgAppt.Checked Then
            If C1NApptCharge.Value = 0 Then C1NApptCharge.Value = GetReservationCharge()
        Else
            C1NApptCharge.Value = 0
        End If
    End Sub
    Private Sub C1NApptCharge_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1NApptCharge.Validating
        TotalAll()
    End Sub

End Class
