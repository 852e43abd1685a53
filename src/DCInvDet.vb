' Records a credit or debit note against one invoice. The Load handler calls LoadDetRec, which
' totals the invoice's existing transactions, reads the invoice, customer and salesman records
' into labels, and keeps the GST and fuel surcharge figures that later decide how an entered
' amount is split. While the user edits, the Validating handlers keep the total adjustment equal
' to the rounded sum of its five parts, and the principal handler splits a newly entered gross
' amount into net, GST and fuel surcharge. Saving writes one transaction row and up to five offset
' rows under one shared transaction number, refreshes the invoice status and closes with OK.
Option Strict Off
Option Explicit On

Imports System.ComponentModel

''' <summary>
''' Both buttons finish by setting DialogResult, which closes the form when it was opened with
''' ShowDialog.
''' </summary>
Public Class DCInvDet
#Region "Declarations"

    ''' <summary>
    ''' Invoice the note applies to; set only by the two-argument constructor and used as the key
    ''' for every lookup and every row written.
    ''' </summary>
    Dim nInvNum As Long
    ''' <summary>
    ''' Customer code from the last transaction row read for this invoice, or a single space when
    ''' none is found; it is upper-cased and space-padded to 20 characters before the customer
    ''' lookup, and trimmed again when written on save.
    ''' </summary>
    Dim cCust As String

    ''' <summary>
    ''' Signed sum of the invoice's transaction totals shown in the outstanding box: rows of type D
    ''' subtract and all other types add.
    ''' </summary>
    Dim nOutStand As Double
    ''' <summary>
    ''' Customer fuel surcharge rate, read only when the customer's FuelSurCharge flag is set and
    ''' otherwise 0; the principal split divides by 1 plus this value.
    ''' </summary>
    Dim nFsPer As Double
    ''' <summary>
    ''' Invoice GST total; when it is 0 the principal split takes no GST out of the entered amount.
    ''' </summary>
    Dim nInvGst As Double
    ''' <summary>
    ''' Fuel surcharge amount on the invoice; only whether it is nonzero matters, since that
    ''' switches on the fuel split in C1NAdjAmt_Validating. btnSave_Click declares a local of the
    ''' same name that hides this field.
    ''' </summary>
    Dim nFs As Double
    ''' <summary>
    ''' Net amount last written to C1NAdjAmt by its validating split.
    ''' </summary>
    Dim nAdjNet As Double
    ' CREDIT / DEBIT NOTE
    Dim cWhich As String

#End Region

#Region "Adding New Detail"

    ''' <summary>
    ''' Parameterless constructor; a form built this way has invoice 0 and no mode, and a Nothing
    ''' mode compares unequal to CREDIT, so it opens as a debit note.
    ''' </summary>
    Public Sub New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Only the exact string CREDIT gives credit behaviour; any other mode acts as a debit note. cT
    ''' must not be Nothing, since ToString is called on it.
    ''' </summary>
    Friend Sub New(nInv As Long, cT As String)
        Me.New()

        'Add any initialization after the InitializeComponent() call.
        nInvNum = nInv
        cWhich = cT.ToString
    End Sub

#End Region

#Region "Support Subroutines"

    ''' <summary>
    ''' Fills the form from the tables and resets every adjustment input to zero. Transactions are
    ''' scanned first because the customer code comes from them; the customer and salesman are
    ''' looked up only inside a found invoice, so when the invoice is missing the customer labels
    ''' keep their designer text and the GST and fuel fields stay 0, turning off all splitting.
    ''' </summary>
    Private Sub LoadDetRec()

        '...set the Gst Text
        If SysVar.iGstText.ToString.Trim.Length > 0 Then
            ' Runs only when the configured tax name is non-blank; otherwise the three captions
            ' keep their designer text.
            ChkGstYn.Text = SysVar.iGstText.ToString.Trim & " Exempt"
            lblGstText.Text = SysVar.iGstText.ToString.Trim & ":"
            lblGstAdj.Text = SysVar.iGstText.ToString.Trim & " Adjustment:"
        End If

        '...get the customer code
        cCust = " "
        nOutStand = 0

        '...get the total outstanding on the invoice
        '...find all transactions with this invoice
        SysVar.TTransTable.ActiveIndex = "TRANS_INVOICE"
        ' Positions on the first transaction for this invoice through the TRANS_INVOICE index,
        ' then walks forward while the Invoice field still matches, relying on the index keeping
        ' an invoice's rows together. With no match the outstanding total stays 0 and the customer
        ' code stays blank.
        If SysVar.TTransTable.Find("INVOICE:" & nInvNum, "TRANS_INVOICE", False, False) = True Then
            Do Until DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice") <> nInvNum Or SysVar.TTransTable.EndOfTable = True
                ' Example: an invoice row of 500 and a D row of 200 leave 300 outstanding.
                If DBFOpen.GetStrData(SysVar.TTransTable, "TransType") = "D" Then
                    nOutStand -= DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                Else
                    nOutStand += DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                End If
                ' Overwritten on every row, so the last matching row's customer is the one used.
                cCust = DBFOpen.GetStrData(SysVar.TTransTable, "CustCode").ToString
                SysVar.TTransTable.Next()
            Loop
        End If

        '...set the Gst value
        nInvGst = 0

        '...set the total outstanding on the invoice
        C1NOutStand.Value = nOutStand

        '...set the invoice number
        lblInvoice.Text = CStr(nInvNum)

        '...set to 0 the 'Total Adjustment' and 'Amount of Adjustment' textboxes
        C1NTotAdj.Value = 0
        C1NAdjAmt.Value = 0
        C1NGstAdj.Value = 0
        C1NFSAmtAdj.Value = 0
        C1NApptChargeAdj.Value = 0
        C1NOtherChargesAdj.Value = 0
        '...empty the 'Transaction Notes' textbox
        txtNotes.Text = ""

        '...set transaction date to the current date by default
        C1DTransDate.Value = Now.Date

        '... set fuel surcharge amount and percent
        nFsPer = 0
        nFs = 0

        Dim cSalesId As String = ""
        '...find the detail invoice record
        If SysVar.TInvoiceTable.Find("INVOICE:" & nInvNum, "INVOICE_INVOICE", False, False) Then

            '...find the customer record by customer code
            cCust = cCust.ToString.Trim.ToUpper
            ' The code is padded to 20 characters before the CUSTOMER_CUSTCODE lookup, the same
            ' way the salesman ID is padded further down.
            If cCust.ToString.Length < 20 Then
                cCust = SysFunc.FillInSpace(cCust.ToString, 20)
            End If
            If SysVar.TCustomerTable.Find("CUST_CODE:" & SysFunc.PrepareStr(cCust.ToString), "CUSTOMER_CUSTCODE", False, False) Then
                lblCust_Code.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Cust_Code").ToString.Trim
                lblCompany.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
                lblAddr1.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Addr1").ToString.Trim
                lblAddr2.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Addr2").ToString.Trim
                lblCity.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "City").ToString.Trim
                lblProvince.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Province").ToString.Trim
                lblPostalCode.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "PostalCode").ToString.Trim
                Dim tPhone As String = DBFOpen.GetStrData(SysVar.TCustomerTable, "Phone").ToString
                lblPhone.Text = SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TCustomerTable, "Phone").ToString)
                lblFax.Text = SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TCustomerTable, "Fax").ToString)
                lblContact.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Contact").ToString.Trim
                ' This is replaced a few lines down by the invoice's own SalesId, since this code
                ' runs only when the invoice was found.
                lblSalesId.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "SalesId").ToString.Trim
                lblCountry.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Country").ToString.Trim
                ' The fuel rate is kept only for customers flagged for a surcharge; otherwise it
                ' stays 0, which turns off the fuel split even when the invoice has a fuel amount.
                If DBFOpen.GetBooleanData(SysVar.TCustomerTable, "FuelSurCharge") Then
                    nFsPer = DBFOpen.GetDoubleData(SysVar.TCustomerTable, "FsPer")
                End If
            End If

            '...display salesman ID and GST yes/no
            lblSalesId.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "SalesId")
            ChkGstYn.Checked = DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "GstYn")

            '...display total, gst amount, and currency
            lblTotal.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total"), "$###,###,##0.00")
            lblGstAmount.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "GstTot"), "$###,###,##0.00")
            ' Kept for the principal split: a nonzero invoice GST turns on the GST part.
            nInvGst = DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "GstTot")
            lblCurrency.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Currency").ToString

            '...display remarks, invoice number, date, due date and posted status
            lblRemarks.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Remarks")
            lblInvoice.Text = CStr(DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "Invoice"))
            ' A null date shows the caption alone instead of formatting an empty value.
            If SysVar.TInvoiceTable.Get("InvDate").IsNull = True Then
                lblInvDate.Text = "Invoice Date: "
            Else
                lblInvDate.Text = "Invoice Date: " & Format(SysVar.TInvoiceTable.Get("InvDate").Value, "MMM dd, yyyy")
            End If
            If SysVar.TInvoiceTable.Get("DueDate").IsNull = True Then
                lblDueDate.Text = "Due Date: "
            Else
                lblDueDate.Text = "Due Date: " & Format(SysVar.TInvoiceTable.Get("DueDate").Value, "MMM dd, yyyy")
            End If
            If DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "Posted") Then
                lblPosted.Text = "POSTED"
            Else
                lblPosted.Text = "OPEN"
            End If

            '... get fuel surcharge amount
            nFs = DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "FsAmt")
            lblFsAmt.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "FsAmt"), "$###,###,##0.00")
            lblOtherCharges.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OtherCharges"), "$###,###,##0.00")
            lblApptCharge.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "ApptCharge"), "$###,###,##0.00")

            '...find the salesman's name and display
            LblSalesMan.Text = " "
            ' A blank ID leaves the salesman label as a single space; otherwise the ID is padded
            ' to 20 characters for the SALESMAN_SALESID lookup, and a miss also leaves the space.
            cSalesId = DBFOpen.GetStrData(SysVar.TInvoiceTable, "SalesId").ToString.Trim
            If cSalesId.ToString.Length > 0 Then
                If cSalesId.ToString.Length < 20 Then
                    cSalesId = SysFunc.FillInSpace(cSalesId.ToString, 20)
                End If
                If SysVar.TSalesManTable.Find("SALESID:" & SysFunc.PrepareStr(cSalesId.ToString), "SALESMAN_SALESID", False, False) Then
                    LblSalesMan.Text = DBFOpen.GetStrData(SysVar.TSalesManTable, "LastName").ToString.Trim & ", " & DBFOpen.GetStrData(SysVar.TSalesManTable, "FirstName").ToString.Trim
                End If
            End If
        End If
    End Sub

#End Region

#Region "Form Load"

    ''' <summary>
    ''' Order matters here: LoadDetRec sets the transaction date to today, and the step after it
    ''' replaces that with the system posting date, so the posting date is what the user first sees.
    ''' </summary>
    Private Sub DCInvDet_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        '...set the form title
        If cWhich = "CREDIT" Then
            Me.Text = "Credit Note by Invoice"
        Else
            Me.Text = "Debit Note by Invoice"
        End If

        '...tooltips
        ToolTip.SetToolTip(Me.C1NTotAdj, "Enter Total Adjustment (Amount +" & SysVar.iGstText.ToString.Trim & ")")
        ToolTip.SetToolTip(Me.C1NAdjAmt, "Enter Amount to be Adjusted")
        ToolTip.SetToolTip(Me.C1NGstAdj, "Enter " & SysVar.iGstText.ToString.Trim & " amount to be adjusted")
        ToolTip.SetToolTip(Me.C1NFSAmtAdj, "Enter Fuel Charge amount to be adjusted")
        ToolTip.SetToolTip(Me.C1NApptChargeAdj, "Enter Reservation Fee to be adjusted")
        ToolTip.SetToolTip(Me.C1NOtherChargesAdj, "Enter Other Charges amount to be adjusted")
        ToolTip.SetToolTip(Me.C1DTransDate, "Enter Date of the Transaction")
        ToolTip.SetToolTip(Me.txtNotes, "Enter Notes")
        ToolTip.SetToolTip(Me.btnSave, "Save Invoice Adjustment Record and Exit")
        ToolTip.SetToolTip(Me.btnCancel, "Cancel Adjustment")

        '...load the record
        LoadDetRec()

        '...get the posting date
        C1DTransDate.Value = SysVar.dPostDate.Date

        '...set focus
        C1NAdjAmt.Focus()

        '...reset the cursor
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

#End Region

#Region "Form KeyPress Event"

    ''' <summary>
    ''' Turns Enter into Tab so the user can move between fields with Enter; a form sees keys typed
    ''' in its controls only when KeyPreview is on, and marking the key handled stops the Enter from
    ''' reaching the control.
    ''' </summary>
    Private Sub DCInvDet_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress

        '...send tab when user presses enter on a field
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            System.Windows.Forms.SendKeys.Send("{Tab}")
        End If
    End Sub

#End Region

#Region "Save Button Click"

    ''' <summary>
    ''' Closes the dialog with No; no rows are written, because rows are written only in
    ''' btnSave_Click.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.No
    End Sub

    ''' <summary>
    ''' For a credit note the entered values are negated into the input boxes, so the form then
    ''' shows them negative, while the locals end up holding the values as entered; each write below
    ''' applies the sign itself. The Do loop runs once and is left through Exit Do after the invoice
    ''' status is refreshed.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        '...save the new invoice detail record
        '...when credit note is applied then insert record for TRANS and ADJUSTMENT file in deduction field
        '... but reverse with +ve which should be -ve and vice versa for applying adjustment entered by user
        '...hence nTransAdj is set up as -ve and again reverse with -ve to update it in TRANS
        Dim nAmt As Double
        Dim nGst As Double = 0
        Dim nFs As Double = 0
        Dim nTotAdj As Double = 0
        Dim nApp As Double = 0
        Dim nOther As Double = 0
        ' Answering No returns before anything is changed or written.
        If MsgBox("Save Adjustment Entered?", vbYesNo, "Save Adjustement") = vbNo Then Exit Sub
        '... if it is a credit note then multiply by -1
        If cWhich = "CREDIT" Then
            ' Example for a credit of 50: nAmt becomes -50, the box shows -50, and nAmt goes back
            ' to 50 a few lines down.
            nAmt = C1NAdjAmt.Value * -1
            nGst = C1NGstAdj.Value * -1
            nFs = C1NFSAmtAdj.Value * -1
            nTotAdj = C1NTotAdj.Value * -1
            nApp = C1NApptChargeAdj.Value * -1
            nOther = C1NOtherChargesAdj.Value * -1
            C1NAdjAmt.Value = nAmt
            C1NGstAdj.Value = nGst
            C1NFSAmtAdj.Value = nFs
            C1NOtherChargesAdj.Value = nOther
            C1NApptChargeAdj.Value = nApp
            C1NTotAdj.Value = nTotAdj
            nAmt = nAmt * -1
            nGst = nGst * -1
            nFs = nFs * -1
            nApp = nApp * -1
            nOther = nOther * -1
            nTotAdj = nTotAdj * -1
        Else
            ' Debit values are used exactly as entered.
            nAmt = C1NAdjAmt.Value
            nGst = C1NGstAdj.Value
            nFs = C1NFSAmtAdj.Value
            nApp = C1NApptChargeAdj.Value
            nOther = C1NOtherChargesAdj.Value
            nTotAdj = C1NTotAdj.Value
        End If
        Dim nTNum As Long = 0
        Dim bValid As Boolean = True
        ' One transaction number is shared by the transaction row and every offset row written
        ' below, which links them.
        nTNum = SysFunc.ReturnNextTransNo()
        Do While bValid
            SysVar.TTransTable.Insert()
            SysVar.TTransTable.PutString("CustCode", cCust.ToString.Trim.ToUpper)
            SysVar.TTransTable.PutInt64("TransNo", nTNum)
            ' Transaction row signs: a credit stores each amount negated under type Y, and a debit
            ' stores it as entered under type X. For example, a credit with total 113 stores Total
            ' -113, while a debit with the same total stores 113.
            If cWhich = "CREDIT" Then
                SysVar.TTransTable.PutString("TransType", "Y")
                SysVar.TTransTable.PutDouble("GstAmount", CDec(nGst * -1))
                SysVar.TTransTable.PutDouble("FsAmt", CDec(nFs * -1))
                SysVar.TTransTable.PutDouble("OtherCharges", CDec(nOther * -1))
                SysVar.TTransTable.PutDouble("ApptCharge", CDec(nApp * -1))
                SysVar.TTransTable.PutDouble("Total", CDec(nTotAdj * -1))
            Else
                SysVar.TTransTable.PutString("TransType", "X")
                SysVar.TTransTable.PutDouble("GstAmount", CDec(nGst))
                SysVar.TTransTable.PutDouble("FsAmt", CDec(nFs))
                SysVar.TTransTable.PutDouble("OtherCharges", CDec(nOther))
                SysVar.TTransTable.PutDouble("ApptCharge", CDec(nApp))
                SysVar.TTransTable.PutDouble("Total", CDec(nTotAdj))
            End If
            ' An empty date falls back to today; PostDate is the system posting date in both
            ' cases.
            If C1DTransDate.ValueIsDbNull = False Then
                SysVar.TTransTable.PutDateTime("TransDate", C1DTransDate.Value)
                SysVar.TTransTable.PutDateTime("PostDate", SysVar.dPostDate.Date)
            Else
                SysVar.TTransTable.PutDateTime("TransDate", Date.Now.Date)
                SysVar.TTransTable.PutDateTime("PostDate", SysVar.dPostDate.Date)
            End If
            SysVar.TTransTable.PutInt64("Invoice", nInvNum)
            ' Amount and DisCount are zero on this row; the adjustment is carried in Total and the
            ' component fields.
            SysVar.TTransTable.PutDouble("Amount", 0)
            SysVar.TTransTable.PutDouble("DisCount", 0)
            SysVar.TTransTable.PutString("CheqNo", " ")
            If C1DTransDate.ValueIsDbNull = False Then
                SysVar.TTransTable.PutDateTime("ChequeDate", C1DTransDate.Value)
            Else
                SysVar.TTransTable.PutDateTime("ChequeDate", Date.Now.Date)
            End If
            SysVar.TTransTable.PutString("Notes", txtNotes.Text.ToString.Trim)
            SysVar.TTransTable.PutString("Currency", lblCurrency.Text.ToString.Trim)
            SysVar.TTransTable.PutInt64("InvDetId", 0)
            SysVar.TTransTable.PutBoolean("Posted", False)
            ' Each row is posted and its lock released by row ID before the next insert.
            SysVar.TTransTable.Post()
            SysVar.TTransTable.Unlock(SysVar.TTransTable.CurrentRow.RowId)
            '...write transaction details to the offset file
            '...if principal is 0 then don't write to the file and check for GST
            If nAmt <> 0 Then
                SysVar.TOffSetTable.Insert()
                SysVar.TOffSetTable.PutString("CustCode", cCust.ToString.Trim)
                SysVar.TOffSetTable.PutInt64("TransNo", nTNum)
                If cWhich = "CREDIT" Then
                    SysVar.TOffSetTable.PutString("TransType", "Y")
                    SysVar.TOffSetTable.PutDouble("Amount", CDec(nAmt))
                Else
                    SysVar.TOffSetTable.PutString("TransType", "X")
                    SysVar.TOffSetTable.PutDouble("Amount", CDec(nAmt * -1))
                End If
                If C1DTransDate.ValueIsDbNull = False Then
                    SysVar.TOffSetTable.PutDateTime("TransDate", C1DTransDate.Value)
                Else
                    SysVar.TOffSetTable.PutDateTime("TransDate", Date.Now.Date)
                End If
                SysVar.TOffSetTable.PutInt64("Invoice", nInvNum)
                SysVar.TOffSetTable.PutBoolean("Posted", False)
                SysVar.TOffSetTable.PutString("LineType", "INV")
                SysVar.TOffSetTable.PutString("Currency", lblCurrency.Text.ToString.Trim)
                SysVar.TOffSetTable.Post()
                SysVar.TOffSetTable.Unlock(SysVar.TOffSetTable.CurrentRow.RowId)
            End If
            '...if GST is 0 then don't write to the file
            If nGst <> 0 Then
                SysVar.TOffSetTable.Insert()
                SysVar.TOffSetTable.PutString("CustCode", cCust.ToString.Trim.ToUpper)
                SysVar.TOffSetTable.PutInt64("TransNo", nTNum)
                If cWhich = "CREDIT" Then
                    SysVar.TOffSetTable.PutString("TransType", "Y")
                    SysVar.TOffSetTable.PutDouble("Amount", CDec(nGst))
                Else
                    SysVar.TOffSetTable.PutString("TransType", "X")
                    SysVar.TOffSetTable.PutDouble("Amount", CDec(nGst * -1))
                End If
                If C1DTransDate.ValueIsDbNull = False Then
                    SysVar.TOffSetTable.PutDateTime("TransDate", C1DTransDate.Value)
                Else
                    SysVar.TOffSetTable.PutDateTime("TransDate", Date.Now.Date)
                End If
                SysVar.TOffSetTable.PutInt64("Invoice", nInvNum)
                SysVar.TOffSetTable.PutBoolean("Posted", False)
                SysVar.TOffSetTable.PutString("LineType", "GST")
                SysVar.TOffSetTable.PutString("Currency", lblCurrency.Text.ToString.Trim)
                SysVar.TOffSetTable.Post()
                SysVar.TOffSetTable.Unlock(SysVar.TOffSetTable.CurrentRow.RowId)
            End If
            '...if Fuel Surcharge is 0 then don't write to the file
            If nFs <> 0 Then
                SysVar.TOffSetTable.Insert()
                SysVar.TOffSetTable.PutString("CustCode", cCust.ToString.Trim.ToUpper)
                SysVar.TOffSetTable.PutInt64("TransNo", nTNum)
                If cWhich = "CREDIT" Then
                    SysVar.TOffSetTable.PutString("TransType", "Y")
                    SysVar.TOffSetTable.PutDouble("Amount", CDec(nFs))
                Else
                    SysVar.TOffSetTable.PutString("TransType", "X")
                    SysVar.TOffSetTable.PutDouble("Amount", CDec(nFs * -1))
                End If
                If C1DTransDate.ValueIsDbNull = False Then
                    SysVar.TOffSetTable.PutDateTime("TransDate", C1DTransDate.Value)
                Else
                    SysVar.TOffSetTable.PutDateTime("TransDate", Date.Now.Date)
                End If
                SysVar.TOffSetTable.PutInt64("Invoice", nInvNum)
                SysVar.TOffSetTable.PutBoolean("Posted", False)
                SysVar.TOffSetTable.PutString("LineType", "FSC")
                SysVar.TOffSetTable.PutString("Currency", lblCurrency.Text.ToString.Trim)
                SysVar.TOffSetTable.Post()
                SysVar.TOffSetTable.Unlock(SysVar.TOffSetTable.CurrentRow.RowId)
            End If
            '...if other charges is 0 then don't write to the file
            If nOther <> 0 Then
                SysVar.TOffSetTable.Insert()
                SysVar.TOffSetTable.PutString("CustCode", cCust.ToString.Trim.ToUpper)
                SysVar.TOffSetTable.PutInt64("TransNo", nTNum)
                If cWhich = "CREDIT" Then
                    SysVar.TOffSetTable.PutString("TransType", "Y")
                    SysVar.TOffSetTable.PutDouble("Amount", CDec(nOther))
                Else
                    SysVar.TOffSetTable.PutString("TransType", "X")
                    SysVar.TOffSetTable.PutDouble("Amount", CDec(nOther * -1))
                End If
                If C1DTransDate.ValueIsDbNull = False Then
                    SysVar.TOffSetTable.PutDateTime("TransDate", C1DTransDate.Value)
                Else
                    SysVar.TOffSetTable.PutDateTime("TransDate", Date.Now.Date)
                End If
                SysVar.TOffSetTable.PutInt64("Invoice", nInvNum)
                SysVar.TOffSetTable.PutBoolean("Posted", False)
                SysVar.TOffSetTable.PutString("LineType", "OTC")
                SysVar.TOffSetTable.PutString("Currency", lblCurrency.Text.ToString.Trim)
                SysVar.TOffSetTable.Post()
                SysVar.TOffSetTable.Unlock(SysVar.TOffSetTable.CurrentRow.RowId)
            End If
            '...if appointment charge is 0 then don't write to the file
            If nApp <> 0 Then
                SysVar.TOffSetTable.Insert()
                SysVar.TOffSetTable.PutString("CustCode", cCust.ToString.Trim.ToUpper)
                SysVar.TOffSetTable.PutInt64("TransNo", nTNum)
                If cWhich = "CREDIT" Then
                    SysVar.TOffSetTable.PutString("TransType", "Y")
                    SysVar.TOffSetTable.PutDouble("Amount", CDec(nApp))
                Else
                    SysVar.TOffSetTable.PutString("TransType", "X")
                    SysVar.TOffSetTable.PutDouble("Amount", CDec(nApp * -1))
                End If
                If C1DTransDate.ValueIsDbNull = False Then
                    SysVar.TOffSetTable.PutDateTime("TransDate", C1DTransDate.Value)
                Else
                    SysVar.TOffSetTable.PutDateTime("TransDate", Date.Now.Date)
                End If
                SysVar.TOffSetTable.PutInt64("Invoice", nInvNum)
                SysVar.TOffSetTable.PutBoolean("Posted", False)
                SysVar.TOffSetTable.PutString("LineType", "APP")
                SysVar.TOffSetTable.PutString("Currency", lblCurrency.Text.ToString.Trim)
                SysVar.TOffSetTable.Post()
                SysVar.TOffSetTable.Unlock(SysVar.TOffSetTable.CurrentRow.RowId)
            End If
            ' The invoice status is refreshed only after every row for this transaction has been
            ' posted.
            SysFunc.PostInvStatus(nInvNum)
            Exit Do
        Loop
        nAmt = 0
        nGst = 0
        nTotAdj = 0
        nFs = 0
        nOther = 0
        nApp = 0
        nTNum = 0
        bValid = False
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        ' OK tells the caller the adjustment was saved.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

#End Region

#Region "Validation Routine"

    ''' <summary>
    ''' Treats a newly entered principal as a gross amount and splits it. When the invoice carries
    ''' GST, the amount is divided by 1 plus the GST rate for the transaction date (today if the
    ''' date is empty) and the difference becomes GST. What remains is then divided by 1 plus the
    ''' customer fuel rate when the invoice has a fuel amount. Example with rates 0.13 and 0.10: 113
    ''' gives 100 net and 13 GST, then 100 gives 90.91 and 9.09 fuel, for a total of 113.00 with no
    ''' other charges.
    ''' </summary>
    Private Sub C1NAdjAmt_Validating(sender As Object, e As CancelEventArgs) Handles C1NAdjAmt.Validating

        '...validating total adjustment amount
        Dim nTransAdj As Double
        Dim nGstAdj As Double = 0
        Dim nGstPer As Double = 0
        Dim nTotAdj As Double = 0
        Dim nFsAdj As Double = 0
        Dim nFsRate As Double = 0
        Dim nOtherAdj As Double = 0
        Dim nApptAdj As Double = 0
        nTransAdj = C1NAdjAmt.Value
        '... get the date entered by user for transactions or if nothing is entered, the get the current date
        Dim dDate As Date = Now.Date
        If C1DTransDate.ValueIsDbNull = False Then dDate = C1DTransDate.Value
        '... check the GST percentage and set the value into nGstamt
        If nTransAdj <> 0 AndAlso nTransAdj <> nAdjNet Then
            If nInvGst <> 0 Then
                nGstPer = 1 + SysFunc.GetGSTPercent(dDate.Date)
                ' A rate of 0 leaves the divisor at 1, so no GST is taken out.
                If nGstPer > 1 Then
                    nFsRate = 0
                    nFsRate = nTransAdj / nGstPer
                    nGstAdj = nTransAdj - nFsRate
                    nTransAdj -= nGstAdj
                End If
            End If
            If nFs <> 0 Then
                nGstPer = 0
                ' nGstPer is reused here as the fuel divisor, and it is the GST-reduced amount
                ' that gets divided.
                nGstPer = 1 + nFsPer
                If nGstPer > 1 Then
                    nFsRate = 0
                    nFsRate = nTransAdj / nGstPer
                    nFsAdj = nTransAdj - nFsRate
                    nTransAdj -= nFsAdj
                End If
            End If
            '...round the totals to two decimals
            nTransAdj = Math.Round(nTransAdj, 2)
            nGstAdj = Math.Round(nGstAdj, 2)
            nFsAdj = Math.Round(nFsAdj, 2)
            nTotAdj = Math.Round(nTotAdj, 2)
            ' Other charges and the appointment fee are not split; they join the total as they
            ' stand in their boxes.
            nApptAdj = C1NApptChargeAdj.Value
            nOtherAdj = C1NOtherChargesAdj.Value
            '... calculate total after adjustment
            nTotAdj = nTransAdj + nGstAdj + nFsAdj + nOtherAdj + nApptAdj
            C1NAdjAmt.Value = nTransAdj
            ' Remembers the net just written, so the next validation of the same value takes the
            ' else branch.
            nAdjNet = nTransAdj
            C1NGstAdj.Value = nGstAdj
            C1NFSAmtAdj.Value = nFsAdj
            C1NTotAdj.Value = nTotAdj
        Else
            ' With a zero or already split amount nothing is split, and the total is just the
            ' rounded sum of the five parts as they stand.
            C1NTotAdj.Value = Math.Round(C1NGstAdj.Value + C1NFSAmtAdj.Value + C1NAdjAmt.Value + C1NOtherChargesAdj.Value + C1NApptChargeAdj.Value, 2)
        End If
        nTransAdj = 0
        nGstAdj = 0
        nTotAdj = 0
        nFsAdj = 0
        nFsRate = 0
        nOtherAdj = 0
        nApptAdj = 0
        dDate = Nothing
    End Sub

    ''' <summary>
    ''' A change to any component box recomputes the total as the rounded sum of all five boxes.
    ''' </summary>
    Private Sub C1NGstAdj_Validating(sender As Object, e As CancelEventArgs) Handles C1NGstAdj.Validating

        '...validating GST adjustment
        C1NTotAdj.Value = Math.Round(C1NGstAdj.Value + C1NFSAmtAdj.Value + C1NAdjAmt.Value + C1NOtherChargesAdj.Value + C1NApptChargeAdj.Value, 2)
    End Sub

    ''' <summary>
    ''' Whatever the user types in the total box is replaced by the sum of the five parts, so the
    ''' total cannot differ from its components.
    ''' </summary>
    Private Sub C1NTotAdj_Validating(sender As Object, e As CancelEventArgs) Handles C1NTotAdj.Validating

        '...validating total adjustment
        C1NTotAdj.Value = Math.Round(C1NGstAdj.Value + C1NFSAmtAdj.Value + C1NAdjAmt.Value + C1NOtherChargesAdj.Value + C1NApptChargeAdj.Value, 2)
    End Sub

    ''' <summary>
    ''' The fuel box is only summed here; it is split out of the principal only by
    ''' C1NAdjAmt_Validating.
    ''' </summary>
    Private Sub C1NFSAmtAdj_Validating(sender As Object, e As CancelEventArgs) Handles C1NFSAmtAdj.Validating

        '...validating fuel surcharge adjustment
        C1NTotAdj.Value = Math.Round(C1NGstAdj.Value + C1NFSAmtAdj.Value + C1NAdjAmt.Value + C1NOtherChargesAdj.Value + C1NApptChargeAdj.Value, 2)
    End Sub

    ''' <summary>
    ''' An empty date shows a message, fills in the value SysFunc.AllInCurrentPeriod returns for
    ''' today, and cancels so focus stays on the date. A filled date is passed through the same
    ''' function without cancelling.
    ''' </summary>
    Private Sub C1DTransDate_Validating(sender As Object, e As CancelEventArgs) Handles C1DTransDate.Validating

        '...validating transaction date
        If C1DTransDate.ValueIsDbNull Then
            MsgBox("Transaction Date Required", vbCritical, "Transaction date validation")
            C1DTransDate.Value = SysFunc.AllInCurrentPeriod(Now.Date)
            e.Cancel = True
        Else
            C1DTransDate.Value = SysFunc.AllInCurrentPeriod(C1DTransDate.Value)
        End If
    End Sub

    ''' <summary>
    ''' Same recomputation as the other boxes; the appointment fee is never split, only summed.
    ''' </summary>
    Private Sub C1NApptChargeAdj_Validating(sender As Object, e As CancelEventArgs) Handles C1NApptChargeAdj.Validating

        '...Validating appoint Charge Adjustment 
        C1NTotAdj.Value = Math.Round(C1NGstAdj.Value + C1NFSAmtAdj.Value + C1NAdjAmt.Value + C1NOtherChargesAdj.Value + C1NApptChargeAdj.Value, 2)
    End Sub

    ''' <summary>
    ''' Same recomputation; other charges are likewise only summed into the total.
    ''' </summary>
    Private Sub C1NOtherChargesAdj_Validating(sender As Object, e As CancelEventArgs) Handles C1NOtherChargesAdj.Validating

        '...Validating Other Charges Adjustment 
        C1NTotAdj.Value = Math.Round(C1NGstAdj.Value + C1NFSAmtAdj.Value + C1NAdjAmt.Value + C1NOtherChargesAdj.Value + C1NApptChargeAdj.Value, 2)
    End Sub
#End Region

End Class
