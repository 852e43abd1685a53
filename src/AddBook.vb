' The form adds invoice detail rows to one existing invoice, one row per open, non-hourly job
' under a booking number for the invoice's customer and currency. On load it fills the detail-type
' combo and reads the invoice header and customer record into the form's fields. Those fields
' (customer code, currency, GST flag, fuel surcharge rate) drive the filter and the money worked
' out later. Clicking Add checks that open jobs exist, asks for confirmation, then
' InvoiceByBooking writes the rows, marks the job of every detail row on the invoice as INVOICED,
' and UpdateDollars re-totals the invoice header.
Imports C1.Win.C1TrueDBGrid
Public Class AddBook

    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Invoice being extended; set only by the Long constructor, so the parameterless constructor
    ''' leaves it 0 and every lookup keyed on it then uses invoice 0.
    ''' </summary>
    Dim nInvNum As Long
    ''' <summary>
    ''' Read from the customer's GST flag; when False, InvoiceByBooking computes GST on each job,
    ''' and when True it writes zero GST.
    ''' </summary>
    Dim lGst As Boolean
    Dim cCustId As String
    ''' <summary>
    ''' Fuel surcharge multiplier from the customer record; stays 0 unless the customer's
    ''' FuelSurCharge flag is set, which turns the surcharge off.
    ''' </summary>
    Dim nFSPer As Double
    Dim cCurr As String

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Constructor callers should use, since Load and both invoicing steps look up records by
    ''' nInvNum.
    ''' </summary>
    Friend Sub New(ByVal nInv As Long)
        Me.New()
        Me.nInvNum = nInv
    End Sub

    ''' <summary>
    ''' Recomputes the invoice header totals by summing every detail row of nInvNum, including rows
    ''' added before this form opened, so the header always matches its details after a run.
    ''' </summary>
    Private Sub UpdateDollars()
        Dim nAmt, nGst, nTot, nOthChgs, nSubT, nApptChg As Double
        Dim nFsAmt As Double
        nAmt = 0
        nGst = 0
        nTot = 0
        nFsAmt = 0
        nOthChgs = 0
        nSubT = 0
        nApptChg = 0
        SysVar.TInvDetTable.ActiveIndex = "INVDET_INVOICE"
        ' Find positions on the first row for the invoice; the loop then walks forward while the
        ' Invoice column still matches, relying on INVDET_INVOICE keeping one invoice's rows
        ' together.
        If SysVar.TInvDetTable.Find("INVOICE:" & nInvNum, "INVDET_INVOICE", False, False) = True Then
            Do While DBFOpen.GetInt64Data(SysVar.TInvDetTable, "Invoice") = nInvNum And SysVar.TInvDetTable.EndOfTable = False
                nTot = nTot + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Total")
                nGst = nGst + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Gst")
                nFsAmt = nFsAmt + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "FsAmt")
                nApptChg = nApptChg + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "ApptCharge")
                nAmt = nAmt + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Amount")
                nOthChgs = nOthChgs + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "OtherCharges")
                nSubT = nSubT + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "SubTot")
                ' Each running sum is rounded to cents after every row so floating-point drift
                ' cannot build up, e.g. 0.1 + 0.2 gives 0.30000000000000004 as a Double and is
                ' stored as 0.3.
                nOthChgs = Math.Round(nOthChgs, 2)
                nAmt = Math.Round(nAmt, 2)
                nTot = Math.Round(nTot, 2)
                nGst = Math.Round(nGst, 2)
                nSubT = Math.Round(nSubT, 2)
                nApptChg = Math.Round(nApptChg, 2)
                nFsAmt = Math.Round(nFsAmt, 2)
                SysVar.TInvDetTable.Next()
            Loop


        End If

        ' The header is written only if it is found and its lock succeeds; otherwise the computed
        ' totals are dropped without a message.
        If SysVar.TInvoiceTable.Find("INVOICE:" & nInvNum, "INVOICE_INVOICE", False, False) = True Then
            If DBFOpen.LockRecord(SysVar.TInvoiceTable, "Invoice Header Record") = True Then
                SysVar.TInvoiceTable.PutDouble("Total", nTot)
                SysVar.TInvoiceTable.PutDouble("Amount", nAmt)
                SysVar.TInvoiceTable.PutDouble("OtherCharges", nOthChgs)
                SysVar.TInvoiceTable.PutDouble("ApptCharge", nApptChg)
                SysVar.TInvoiceTable.PutDouble("SubTot", nSubT)
                SysVar.TInvoiceTable.PutDouble("GstTot", nGst)
                SysVar.TInvoiceTable.PutDouble("FsAmt", nFsAmt)
                SysVar.TInvoiceTable.Post()
                SysVar.TInvoiceTable.Unlock(SysVar.TInvoiceTable.CurrentRow.RowId)
            End If
        End If
        nAmt = 0
        nGst = 0
        nTot = 0
        nFsAmt = 0
        nApptChg = 0
        nOthChgs = 0
        nSubT = 0
    End Sub

    ''' <summary>
    ''' Resets the customer fields first so a missing invoice or customer leaves blank currency, GST
    ''' charged and no fuel surcharge rather than stale values.
    ''' </summary>
    Private Sub LoadCustInv()
        cCustId = ""
        cCurr = ""
        lGst = False
        nFSPer = 0
        If SysVar.TInvoiceTable.Find("INVOICE:" & nInvNum, "INVOICE_INVOICE", False, False) Then
            cCurr = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Currency").ToString.Trim
            cCustId = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Code").ToString.Trim
            ' Customer codes are compared against a fixed-width key, so shorter codes are padded
            ' to 20 characters with FillInSpace before the Find.
            If cCustId.ToString.Length < 20 Then cCustId = SysFunc.FillInSpace(cCustId.ToString, 20)
            If SysVar.TCustomerTable.Find("CUST_CODE:" & SysFunc.PrepareStr(cCustId.ToString), "CUSTOMER_CUSTCODE", False, False) Then
                lGst = DBFOpen.GetBooleanData(SysVar.TCustomerTable, "GST")
                If DBFOpen.GetBooleanData(SysVar.TCustomerTable, "FuelSurCharge") Then
                    nFSPer = DBFOpen.GetDoubleData(SysVar.TCustomerTable, "FsPer")
                End If
            End If
        End If
    End Sub

    Private Sub LoadInvType()

        ' Two columns, code and description; the code column's text is what InvoiceByBooking later
        ' stores as InvType.
        C1CInvType.AddItemTitles("CODE;INVOICE DETAIL TYPE")
        SysVar.TInvTypeTable.ActiveIndex = "INVTYPE_INVTYPE"
        SysVar.TInvTypeTable.First()
        Do While Not SysVar.TInvTypeTable.EndOfTable
            C1CInvType.AddItem(DBFOpen.GetStrData(SysVar.TInvTypeTable, "INVTYPE").ToString & ";" & DBFOpen.GetStrData(SysVar.TInvTypeTable, "Descript").ToString)
            SysVar.TInvTypeTable.Next()
        Loop
        ' Preselects the first type so a row is never written with an empty InvType when at least
        ' one type exists.
        C1CInvType.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Clears the per-invoice fields so a reused instance cannot carry one invoice's customer
    ''' settings into another.
    ''' </summary>
    Private Sub AddBook_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        nInvNum = 0
        lGst = False
        cCustId = Nothing
        nFSPer = 0
        cCurr = Nothing

        GC.Collect()
    End Sub

    Private Sub AddBook_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter is swallowed and turned into Tab so the user moves between controls instead of
        ' triggering a button.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub AddBook_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtBooking, "Enter Booking number to Invoice")
        ToolTip.SetToolTip(btnAdd, "Add Jobs by Booking to Invoice")
        ToolTip.SetToolTip(C1CInvType, "Select Type of Invoice Detail")
        ToolTip.SetToolTip(btnCancel, "Exit Invoice Detail by Booking")


        txtBooking.Text = ""
        txtBooking.CharacterCasing = CharacterCasing.Upper
        ' LoadCustInv must run before Add is clicked, as the job search and filter use cCustId and
        ' cCurr.
        LoadInvType()
        LoadCustInv()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim cBooking As String
        cBooking = txtBooking.Text.ToString.Trim
        If cBooking.ToString.Length > 0 Then
            ' Booking is padded to 20 characters to match the fixed-width key field used by
            ' JOBNO_CUSTBOOK.
            If cBooking.ToString.Length < 20 Then cBooking = SysFunc.FillInSpace(cBooking.ToString, 20)
            SysVar.TJobNoTable.ActiveIndex = "JOBNO_CUSTBOOK"
            ' This check matches only customer, booking and OPEN status; the filter in
            ' InvoiceByBooking also excludes hourly jobs and other currencies, so it can pass yet
            ' add no rows.
            If SysVar.TJobNoTable.Find("CUST_CODE:" & SysFunc.PrepareStr(cCustId.ToString) & ";BOOKING:" & SysFunc.PrepareStr(cBooking.ToString) & ";JOBSTATUS:'OPEN    '", "JOBNO_CUSTBOOK", True, False) = False Then
                MsgBox("No Jobs under Booking Number to Invoice", MsgBoxStyle.Information, "Invoice By Booking #")
                Exit Sub
            End If
            If MsgBox("Invoice Jobs by Booking Number?", MsgBoxStyle.YesNo, "Invoice Jobs by Booking #") = MsgBoxResult.Yes Then
                InvoiceByBooking(cBooking.ToString)
            End If
        End If
        cBooking = Nothing
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        SysVar.iRetVal = ""
        ' Setting DialogResult closes the modal form and tells the caller nothing was invoiced.
        DialogResult = Windows.Forms.DialogResult.No

    End Sub

    ''' <summary>
    ''' Writes one detail row for each matching job not yet on an invoice, then links jobs to the
    ''' invoice and refreshes the header totals.
    ''' </summary>
    Private Sub InvoiceByBooking(ByVal cBook As String)
        Dim nId, nInvDetId As Long
        Dim nAmtDollars, nTGst, nTot, nDp, nApptCharge As Double
        Dim cFilter, cJobNum, cFromDesc As String
        nApptCharge = 0
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' Buttons stay disabled for the rest of the run; the form closes with OK at the end, so
        ' they are not re-enabled.
        btnAdd.Enabled = False
        btnCancel.Enabled = False
        ' JOBSTATUS is compared against an 8-character padded literal, matching the padded value
        ' stored in the field.
        cFilter = "CUST_CODE = " & SysFunc.PrepareStr(cCustId.ToString) & " AND BOOKING = " & SysFunc.PrepareStr(cBook.ToString) & " AND JOBSTATUS = 'OPEN    '"
        cFilter = cFilter.ToString & " AND PAYHOURLY = False AND CURRENCY = " & SysFunc.PrepareStr(cCurr.ToString)

        SysVar.TJobNoTable.ActiveIndex = "JOBNO_CUSTBOOK"
        SysVar.TJobNoTable.SetFilter(cFilter.ToString, True)
        SysVar.TJobNoTable.First()
        Do While SysVar.TJobNoTable.EndOfTable = False

            ' Jobs that already carry an invoice number are skipped, so running the same booking
            ' twice does not add duplicate rows.
            If DBFOpen.GetInt64Data(SysVar.TJobNoTable, "Invoice") = 0 Then
                nId = DBFOpen.GetInt64Data(SysVar.TJobNoTable, "ID")
                lblMsg.Text = "Invoicing Job Number: " & DBFOpen.GetStrData(SysVar.TJobNoTable, "JobNo").ToString.Trim
                lblMsg.Refresh()
                nInvDetId = SysFunc.ReturnNextInvDetId()
                SysVar.TInvDetTable.Insert()
                SysVar.TInvDetTable.PutInt64("Invoice", nInvNum)
                SysVar.TInvDetTable.PutInt64("InvDetId", nInvDetId)
                SysVar.TInvDetTable.PutBoolean("Cod", False)
                SysVar.TInvDetTable.PutDouble("DisCountPer", 0)
                SysVar.TInvDetTable.PutInt64("ID", nId)
                SysVar.TInvDetTable.PutString("InvType", C1CInvType.Text.ToString)
                SysVar.TInvDetTable.PutString("Currency", cCurr.ToString)
                nApptCharge = 0
                'Appt Charge
                SysVar.TInvDetTable.PutBoolean("ChgAppt", DBFOpen.GetBooleanData(SysVar.TJobNoTable, "ChgAppt"))
                If DBFOpen.GetBooleanData(SysVar.TJobNoTable, "ChgAppt") = True Then
                    ' A job with ChgAppt set gets the reservation charge, which is added into the
                    ' row total below.
                    nApptCharge = SysFunc.GetReservationCharge()
                    SysVar.TInvDetTable.PutDouble("ApptCharge", nApptCharge)
                Else
                    SysVar.TInvDetTable.PutDouble("ApptCharge", 0)
                End If
                'end Appt Charge
                nAmtDollars = 0
                nTGst = 0
                nTot = 0
                nDp = 0
                nAmtDollars = DBFOpen.GetDoubleData(SysVar.TJobNoTable, "JobAmt")
                ' Worked example: JobAmt 200, GetGSTPercent returning 0.05, nFSPer 0.1 and
                ' ApptCharge 15 give GST 10.00, surcharge 20.00 and Total 245.00.
                If lGst = False Then
                    nTGst = nAmtDollars * SysFunc.GetGSTPercent(Now.Date)
                    nTGst = Math.Round(nTGst, 2)
                End If
                'Fuel Surcharge
                If nFSPer > 0 Then
                    nDp = Math.Round(nAmtDollars * nFSPer, 2)
                End If
                nTot = nTGst + nAmtDollars + nDp + nApptCharge
                nTot = Math.Round(nTot, 2)
                SysVar.TInvDetTable.PutString("BolNumber", DBFOpen.GetStrData(SysVar.TJobNoTable, "Container").ToString.Trim)
                SysVar.TInvDetTable.PutString("Container2", DBFOpen.GetStrData(SysVar.TJobNoTable, "Container2").ToString.Trim)
                ' Description reads "pickup to drop to return terminal", each part appended only
                ' when its field is non-blank.
                cFromDesc = DBFOpen.GetStrData(SysVar.TJobNoTable, "PickFrom").ToString.Trim
                If DBFOpen.GetStrData(SysVar.TJobNoTable, "DropName").ToString.Trim.Length > 0 Then
                    cFromDesc = cFromDesc.ToString.Trim & " to " & DBFOpen.GetStrData(SysVar.TJobNoTable, "DropName").ToString.Trim
                End If
                If DBFOpen.GetStrData(SysVar.TJobNoTable, "ReturnDock").ToString.Trim.Length > 0 Then
                    cFromDesc = cFromDesc.ToString & " to " & SysFunc.GetTerminalName(DBFOpen.GetStrData(SysVar.TJobNoTable, "ReturnDock").ToString).ToString.Trim
                End If
                SysVar.TInvDetTable.PutString("Description", cFromDesc.ToString.Trim)
                SysVar.TInvDetTable.PutString("JobNo", DBFOpen.GetStrData(SysVar.TJobNoTable, "JobNo").ToString)
                SysVar.TInvDetTable.PutString("CustRef", DBFOpen.GetStrData(SysVar.TJobNoTable, "ReferenceNum").ToString.Trim)
                ' The booking is taken trimmed from the text box, not the padded cBook used for
                ' the search.
                SysVar.TInvDetTable.PutString("Booking", txtBooking.Text.ToString.Trim)
                SysVar.TInvDetTable.PutBoolean("GSTYN", lGst)
                SysVar.TInvDetTable.PutDouble("Total", nTot)
                SysVar.TInvDetTable.PutDouble("GST", nTGst)
                SysVar.TInvDetTable.PutDouble("FsAmt", nDp)
                SysVar.TInvDetTable.PutDouble("FsPer", nFSPer)
                If nFSPer > 0 Then SysVar.TInvDetTable.PutBoolean("FuelSurCharge", True) Else SysVar.TInvDetTable.PutBoolean("FuelSurCharge", False)

                SysVar.TInvDetTable.PutBoolean("Hourly", False)
                SysVar.TInvDetTable.PutDouble("Amount", nAmtDollars)
                SysVar.TInvDetTable.PutDouble("OtherCharges", 0)
                ' SubTot holds the job amount only, without GST, surcharge or appointment charge.
                SysVar.TInvDetTable.PutDouble("SubTot", nAmtDollars)
                SysVar.TInvDetTable.PutInt64("Containers", 1)
                SysVar.TInvDetTable.PutDouble("Hours", 0)
                SysVar.TInvDetTable.PutDouble("HourRate", 0)
                SysVar.TInvDetTable.PutDateTime("BolDate", Date.Now.Date)
                SysVar.TInvDetTable.PutDateTime("TransDate", Date.Now.Date)
                ' JobDate is set only when the job has a pickup date; otherwise the column keeps
                ' whatever the insert gave it.
                If SysVar.TJobNoTable.Get("PickupDate").IsNull = False Then
                    SysVar.TInvDetTable.PutDateTime("JobDate", CDate(SysVar.TJobNoTable.Get("PickupDate").Value))
                End If
                SysVar.TInvDetTable.Post()
                SysVar.TInvDetTable.Unlock(SysVar.TInvDetTable.CurrentRow.RowId)
            End If

            SysVar.TJobNoTable.Next()
        Loop
        ' The filter must be cleared before the Find on JOBNO_JOBNO below, or jobs outside the
        ' booking filter could not be located.
        SysVar.TJobNoTable.ResetFilter()
        GC.Collect()
        'mark jobs record invoiced
        SysVar.TInvDetTable.ActiveIndex = "INVDET_INVOICE"
        SysVar.TInvDetTable.First()
        ' Second pass covers every detail row on the invoice, so jobs of earlier rows are also
        ' stamped INVOICED with this invoice number.
        If SysVar.TInvDetTable.Find("INVOICE:" & nInvNum, "INVDET_INVOICE", False, False) = True Then
            Do While DBFOpen.GetInt64Data(SysVar.TInvDetTable, "INVOICE") = nInvNum And SysVar.TInvDetTable.EndOfTable = False
                cJobNum = DBFOpen.GetStrData(SysVar.TInvDetTable, "JOBNO").ToString.Trim
                ' Job numbers are padded to 10 characters to match the fixed-width JOBNO key.
                If cJobNum.ToString.Length < 10 Then cJobNum = SysFunc.FillInSpace(cJobNum.ToString, 10)

                If SysVar.TJobNoTable.Find("JOBNO:" & SysFunc.PrepareStr(cJobNum.ToString), "JOBNO_JOBNO", False, False) = True Then
                    ' A job whose lock fails keeps its status and no invoice number, though its
                    ' detail row was already written.
                    If DBFOpen.LockRecord(SysVar.TJobNoTable, "Job Record") = True Then
                        SysVar.TJobNoTable.PutString("JobStatus", "INVOICED")
                        SysVar.TJobNoTable.PutInt64("Invoice", nInvNum)
                        SysVar.TJobNoTable.Post()
                        SysVar.TJobNoTable.Unlock(SysVar.TJobNoTable.CurrentRow.RowId)
                    End If
                End If
                SysVar.TInvDetTable.Next()
            Loop
        End If
        ' Runs after both passes so the header totals include the rows just added.
        UpdateDollars()
        System.Windows.Forms.Cursor.Current = Cursors.Default
        MsgBox("Jobs by Booking Invoiced", MsgBoxStyle.Information, "Invoice Jobs by Booking")

        SysVar.iRetVal = ""
        cFilter = Nothing
        cJobNum = Nothing
        nId = 0
        nTot = 0
        nAmtDollars = 0
        nTGst = 0
        nDp = 0
        nApptCharge = 0
        cFromDesc = Nothing
        nInvDetId = 0

        ' OK closes the modal form and tells the caller the invoice changed.
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

End Class
