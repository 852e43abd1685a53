' Shows one invoice at a time from the shared invoice table. It fills the labels from the invoice
' row, the matching customer and salesperson rows, and a sum of adjustment transactions. Every
' handler first moves the shared table cursor, either by stepping or by a Find on invoice number,
' and then calls LoadInvRec, which displays whatever row is current. Later handlers read state
' back from the labels: the invoice number from lblInvoice and the OPEN/POSTED status from
' lblPosted. Posting totals the invoice's detail rows and locks the header. It then writes a
' transaction row and offset rows, marks the header posted and redisplays it.
Imports System.ComponentModel
Imports C1.Win.C1FlexGrid
Imports VistaDB.DDA
Imports VistaDB
Imports C1.Win.C1ReportDesigner
Imports C1.Win.C1Sizer
Imports C1.Win.C1Report
Imports C1.Win.C1TrueDBGrid

Partial Public Class FrmInv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the form from the invoice table's current row, so callers must position the cursor
    ''' before calling. It also moves the customer, salesperson and transaction table cursors as a
    ''' side effect.
    ''' </summary>
    Private Sub LoadInvRec()

        ' If the cursor is on either boundary marker, for example after a Find that left it past
        ' the end, nothing is reset and the form keeps showing the previous invoice.
        If SysVar.TInvoiceTable.EndOfTable Or SysVar.TInvoiceTable.StartOfTable Then

        Else
            Dim sSalesId As String = ""
            Dim sCust_Code As String = ""
            Dim dOutStand As Double = 0.0
            Dim nInvNum As Long = 0

            '    ************* INTIALIZE FORM ***************
            LblSalesMan.ResetText()
            lblBadDebt.Visible = False
            llEMail.Visible = False
            lblCust_Code.ResetText()
            lblCompany.ResetText()
            lblAddr1.ResetText()
            lblAddr2.ResetText()
            lblCity.ResetText()
            lblProvince.ResetText()
            lblPostalCode.ResetText()
            lblPhone.ResetText()
            lblFax.ResetText()
            lblContact.ResetText()
            lblSalesId.ResetText()
            lblCountry.ResetText()
            lblSalesId.ResetText()
            lblTotal.ResetText()
            lblGstAmount.ResetText()
            lblFsAmt.ResetText()
            lblRemarks.ResetText()
            lblInvoice.ResetText()
            lblInvDate.ResetText()
            lblDueDate.ResetText()
            lblPosted.ResetText()
            LblSalesMan.ResetText()
            lblCurrency.ResetText()
            lblOutStand.ResetText()

            ' Sets a default tax caption from the system setting. When the invoice has an InvDate,
            ' the date-dependent caption set further down replaces it.
            If SysVar.iGstText.ToString.Trim.Length > 0 Then lblGstText.Text = SysVar.iGstText.ToString.Trim & ":" : ChkGstYn.Text = SysVar.iGstText.ToString.Trim & " Exempt"

            lblChg.Text = "Updated By:"

            '    ************* FILL IN FORM *****************

            SysVar.TInvoiceTable.ActiveIndex = cIndex.ToString
            ' Trims and uppercases the customer code, and widens it to 20 characters with
            ' FillInSpace when shorter, before the lookup in the CUSTOMER_CUSTCODE index. For
            ' example, "ab" becomes "AB" widened to 20.
            sCust_Code = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Code").ToString
            sCust_Code = sCust_Code.ToString.Trim.ToUpper
            If sCust_Code.ToString.Length < 20 Then sCust_Code = SysFunc.FillInSpace(sCust_Code.ToString, 20)
            ' If no customer matches, the customer labels stay blank from the reset above, and the
            ' invoice fields below still load.
            If SysVar.TCustomerTable.Find("CUST_CODE:" & SysFunc.PrepareStr(sCust_Code.ToString), "CUSTOMER_CUSTCODE", False, False) Then

                lblCust_Code.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Cust_Code").ToString.Trim
                lblCompany.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
                lblAddr1.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Addr1").ToString.Trim
                lblAddr2.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Addr2").ToString.Trim
                lblCity.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "City").ToString.Trim
                lblProvince.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Province").ToString.Trim
                lblPostalCode.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "PostalCode").ToString.Trim
                DBFOpen.GetStrData(SysVar.TCustomerTable, "Phone").ToString()
                lblPhone.Text = SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TCustomerTable, "Phone").ToString)
                lblFax.Text = SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TCustomerTable, "Fax").ToString)
                lblContact.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Contact").ToString.Trim
                lblSalesId.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "SalesId").ToString.Trim
                lblCountry.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Country").ToString.Trim

                ' The e-mail link is made visible only when the customer has a non-empty EMail
                ' value, and otherwise stays hidden from the reset.
                If DBFOpen.GetStrData(SysVar.TCustomerTable, "EMail").ToString.Trim.Length > 0 Then llEMail.Visible = True : llEMail.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "EMail").ToString.Trim

            End If

            ' This overwrites the SalesId taken from the customer row, so the invoice's own
            ' SalesId is the one shown and later used by mnuEditSalesMan_Click.
            lblSalesId.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "SalesId").ToString()
            ChkGstYn.Checked = IIf((DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "GstYn")), True, False)
            ' Money values use a dollar sign, thousands separators and two decimals. For example,
            ' 1234.5 shows as "$1,234.50" and 0 shows as "$0.00".
            lblTotal.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total"), "$###,###,##0.00")
            lblGstAmount.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "GstTot"), "$###,###,##0.00")
            lblFsAmt.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "FsAMt"), "$###,###,##0.00")
            lblApptCharge.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "ApptCharge"), "$###,###,##0.00")
            lblRemarks.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Remarks").ToString
            lblCurrency.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Currency").ToString
            lblOtherCharges.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OtherCharges"), "$###,###,##0.00")
            lblAmount.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Amount"), "$###,###,##0.00")
            lblSubTot.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "SubTot"), "$###,###,##0.00")

            ' lblInvoice becomes the form's record of the current invoice number. The edit, print
            ' and post handlers read it back with Val rather than rereading the table.
            lblInvoice.Text = DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "Invoice")
            nInvNum = DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "Invoice")
            ' A null InvDate leaves just the caption and keeps the default tax captions set from
            ' SysVar.iGstText.
            If SysVar.TInvoiceTable.Get("InvDate").IsNull Then
                lblInvDate.Text = "Invoice Date: "
            Else
                lblInvDate.Text = "Invoice Date: " & Format(SysVar.TInvoiceTable.Get("InvDate").Value, "MMM dd, yyyy")
                ' Both tax captions come from GetTaxText for the invoice date, so an invoice dated
                ' under a different tax regime shows that regime's label.
                lblGstText.Text = SysFunc.GetTaxText("GST", SysVar.TInvoiceTable.Get("InvDate").Value).ToString.Trim & ":"
                ChkGstYn.Text = SysFunc.GetTaxText("GST", SysVar.TInvoiceTable.Get("InvDate").Value).ToString.Trim & " Exempt"
            End If
            If SysVar.TInvoiceTable.Get("DueDate").IsNull Then
                lblDueDate.Text = "Due Date: "
            Else
                lblDueDate.Text = "Due Date: " & Format(SysVar.TInvoiceTable.Get("DueDate").Value, "MMM dd, yyyy")
            End If

            ' The exact texts "OPEN" and "POSTED" are compared by the detail, print and post
            ' handlers, so changing these strings changes their behaviour.
            If DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "Posted") Then lblPosted.Text = "POSTED" Else lblPosted.Text = "OPEN"
            If DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "BadDebt") Then lblBadDebt.Visible = True
            sSalesId = DBFOpen.GetStrData(SysVar.TInvoiceTable, "SalesId").ToString
            ' The salesperson name is shown as "Last, First" only when the invoice has a non-empty
            ' SalesId that is found in SALESMAN_SALESID. Otherwise LblSalesMan stays blank.
            If sSalesId.ToString.Trim.Length > 0 Then
                If SysVar.TSalesManTable.Find("SALESID:" & SysFunc.PrepareStr(sSalesId.ToString), "SALESMAN_SALESID", False, False) Then
                    LblSalesMan.Text = DBFOpen.GetStrData(SysVar.TSalesManTable, "LastName").ToString.Trim & ", " & DBFOpen.GetStrData(SysVar.TSalesManTable, "FirstName").ToString.Trim
                End If
            End If

            ' Builds the audit line by appending the user, then the change timestamp, to "Updated
            ' By:", each separated by two spaces. A missing part is simply left out.
            If DBFOpen.GetStrData(SysVar.TInvoiceTable, "UserId").ToString.Trim.Length > 0 Then lblChg.Text = lblChg.Text.ToString.Trim & "  " & DBFOpen.GetStrData(SysVar.TInvoiceTable, "UserId").ToString.Trim
            If Not SysVar.TInvoiceTable.Get("ChgDate").IsNull Then lblChg.Text = lblChg.Text.ToString.Trim & "  " & Format(SysVar.TInvoiceTable.Get("ChgDate").Value, "MMM dd,yyyy hh:mm:ss tt")
            dOutStand = 0.0
            dOutStand = DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OutStand")
            lblOutStand.Text = Format(dOutStand, "$###,###,##0.00")

            ' lblDue shows the InvStatus text stored on the invoice, which mnuPostInvoice_Click
            ' refreshes through PostInvStatus after posting.
            lblDue.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "InvStatus")
            ' DispAdjustments changes TTransTable's active index and cursor position.
            DispAdjustments(nInvNum)

            sSalesId = Nothing
            sCust_Code = Nothing
            dOutStand = 0.0
            nInvNum = 0

        End If

    End Sub

    ''' <summary>
    ''' Sums the Total of every transaction row for this invoice whose TransType is "X" or "Y" and
    ''' shows the sum in lblAdjustment. For example, rows X 10.00, I 100.00 and Y -2.50 give
    ''' "$7.50". If no row is found, it shows "$0.00".
    ''' </summary>
    Private Sub DispAdjustments(ByVal nInv As Long)
        Dim tPay As Double = 0.0

        SysVar.TTransTable.ActiveIndex = "TRANS_INVOICE"
        If SysVar.TTransTable.Find("INVOICE:" & nInv, "TRANS_INVOICE", False, False) Then

            ' Walks forward from the first matching row in TRANS_INVOICE order. It stops at the
            ' first row for a different invoice or at the end of the table, so it relies on the
            ' index keeping each invoice's rows together.
            While DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice") = nInv And Not SysVar.TTransTable.EndOfTable

                If DBFOpen.GetStrData(SysVar.TTransTable, "TransType") = "X" Or DBFOpen.GetStrData(SysVar.TTransTable, "TransType") = "Y" Then
                    tPay = tPay + DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                End If

                SysVar.TTransTable.Next()
            End While

        End If
        lblAdjustment.Text = Format(tPay, "$###,###,##0.00")
        tPay = 0.0

    End Sub

    ''' <summary>
    ''' Each time the form is activated, pending window messages are processed and a full garbage
    ''' collection is forced.
    ''' </summary>
    Private Sub FrmInv_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Application.DoEvents()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Starts each session with dPostDate2 set to today, which posting uses when an invoice has no
    ''' InvDate. It then displays the last row in invoice-number index order.
    ''' </summary>
    Private Sub FrmInv_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dPostDate2 = Now.Date
        cIndex = "INVOICE_INVOICE"
        SysVar.TInvoiceTable.ActiveIndex = cIndex.ToString
        SysVar.TInvoiceTable.Last()

        LoadInvRec()

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Turns Enter into a Tab keystroke so that Enter moves focus to the next control instead of
    ''' acting as a default button.
    ''' </summary>
    Private Sub FrmInv_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        If e.KeyChar = Chr(13) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If

    End Sub

    ''' <summary>
    ''' If stepping forward lands past the end, the cursor steps back, so the last invoice stays
    ''' displayed instead of LoadInvRec seeing EndOfTable.
    ''' </summary>
    Private Sub mnuNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNext.Click

        SysVar.TInvoiceTable.MoveBy(1)
        If SysVar.TInvoiceTable.EndOfTable Then SysVar.TInvoiceTable.MoveBy(-1)
        LoadInvRec()

    End Sub

    ''' <summary>
    ''' Mirrors mnuNext_Click: stepping back before the first row is undone, so the first invoice
    ''' stays displayed.
    ''' </summary>
    Private Sub mnuPrevious_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrevious.Click

        SysVar.TInvoiceTable.MoveBy(-1)
        If SysVar.TInvoiceTable.StartOfTable Then SysVar.TInvoiceTable.MoveBy(1)
        LoadInvRec()

    End Sub

    Private Sub mnuInvoiceExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuInvoiceExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Creates an invoice in two dialogs, first the header in ADD mode and then the detail lines.
    ''' After each OK, the invoice is re-found and redisplayed.
    ''' </summary>
    Private Sub mnuNewInvoice_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNewInvoice.Click

        If SysFunc.ScrAccess(6, "W") Then

            ' Without a license, adding is refused once the table holds more than 10 rows. With 10
            ' rows one more can be added, giving 11; with 11 the message appears.
            If Not SysVar.iLicense Then
                If SysVar.TInvoiceTable.RowCount > 10 Then
                    MsgBox("LIMS - Invoicing System System Maximum Invoice reached.  DEMO SYSTEM.  Please Register system with Contoso Vendor Inc.", MsgBoxStyle.Critical, "License Required")
                    Exit Sub
                End If
            End If

            Dim oInv As InvHead

            oInv = New InvHead(0, True, " ", "ADD")
            If oInv.ShowDialog(Me) = DialogResult.OK Then

                ' The Find result is not checked; LoadInvRec displays whatever row the cursor ends
                ' up on.
                SysVar.TInvoiceTable.Find("INVOICE:" & SysVar.iInvoiceNum, "INVOICE_INVOICE", False, False)

                LoadInvRec()

                Dim nRow As Long = 0
                ' The invoice number for the detail dialog is read back from the label that
                ' LoadInvRec just filled, and the dialog is opened with editing enabled (True).
                nRow = Val(lblInvoice.Text.ToString)
                Dim oInvDet As FrmDet

                oInvDet = New FrmDet(nRow, True)
                If oInvDet.ShowDialog(Me) = DialogResult.OK Then

                    SysVar.TInvoiceTable.Find("INVOICE:" & nRow, "INVOICE_INVOICE", False, False)

                    LoadInvRec()

                End If
                oInvDet.Dispose()
                nRow = 0
            End If
            oInv.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Edits the current invoice's header in EDIT mode. After OK it re-finds the invoice by
    ''' SysVar.iInvoiceNum, redisplays it and goes straight on to the detail dialog.
    ''' </summary>
    Private Sub mnuEditInvHeader_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEditInvHeader.Click

        Dim nRow As Long = 0
        Dim oInv As InvHead

        If SysFunc.ScrAccess(6, "W") Then

            nRow = Val(lblInvoice.Text.ToString)

            oInv = New InvHead(nRow, False, " ", "EDIT")
            If oInv.ShowDialog(Me) = DialogResult.OK Then

                nRow = SysVar.iInvoiceNum
                SysVar.TInvoiceTable.Find("INVOICE:" & nRow, "INVOICE_INVOICE", False, False)

                LoadInvRec()

                ' Calls the detail handler directly with the same arguments. That handler repeats
                ' the access check and reads the invoice number again from the refreshed label.
                mnuEditInvDetail_Click(sender, e)

            End If

            oInv.Dispose()

        End If
        nRow = 0
    End Sub

    ''' <summary>
    ''' Opens the detail dialog for the displayed invoice. On OK it re-finds the same number,
    ''' captured before the dialog opened, and redisplays it.
    ''' </summary>
    Private Sub mnuEditInvDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEditInvDetail.Click

        Dim nRow As Long = 0
        Dim nEdit As Boolean = False

        ' FrmDet receives True only when the label reads "OPEN", so a posted invoice is opened
        ' with False.
        If lblPosted.Text.ToString.Trim.ToUpper = "OPEN" Then nEdit = True

        If SysFunc.ScrAccess(6, "W") Then

            nRow = Val(lblInvoice.Text.ToString)

            Dim oInvDet As FrmDet

            oInvDet = New FrmDet(nRow, nEdit)
            If oInvDet.ShowDialog(Me) = DialogResult.OK Then

                SysVar.TInvoiceTable.Find("INVOICE:" & nRow, "INVOICE_INVOICE", False, False)

                LoadInvRec()

            End If

            oInvDet.Dispose()

        End If
        nRow = 0
        nEdit = False

    End Sub

    ''' <summary>
    ''' Opens the detail search dialog without an access check. On OK it jumps to the invoice
    ''' numbered SysVar.iInvoiceNum and displays it.
    ''' </summary>
    Private Sub mnuSchByDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSchByDetail.Click

        Dim nRow As Long = 0

        nRow = Val(lblInvoice.Text.ToString)

        Dim oInvDet As SchDetail

        oInvDet = New SchDetail(nRow)
        If oInvDet.ShowDialog(Me) = DialogResult.OK Then

            nRow = SysVar.iInvoiceNum
            SysVar.TInvoiceTable.Find("INVOICE:" & nRow, "INVOICE_INVOICE", False, False)

            LoadInvRec()

        End If

        oInvDet.Dispose()
        nRow = 0

    End Sub

    ''' <summary>
    ''' Edits the displayed customer in EDIT mode. The invoice number is captured before the dialog
    ''' so that, on OK, the same invoice is re-found and redisplayed with the changed customer
    ''' details.
    ''' </summary>
    Private Sub mnuEditCustomer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEditCustomer.Click

        Dim sCustCode As String = ""

        sCustCode = lblCust_Code.Text.ToString.Trim
        If SysFunc.ScrAccess(4, "W") Then
            Dim nRow As Long = 0
            nRow = Val(lblInvoice.Text.ToString)
            Dim oCustEdit As CustEdit

            oCustEdit = New CustEdit(sCustCode.ToString, False, "EDIT")
            If oCustEdit.ShowDialog(Me) = DialogResult.OK Then

                SysVar.TInvoiceTable.Find("INVOICE:" & nRow, "INVOICE_INVOICE", False, False)

                LoadInvRec()

            End If

            oCustEdit.Dispose()
            nRow = 0
        End If
        sCustCode = Nothing
    End Sub

    ''' <summary>
    ''' Opens the salesperson dialog only when lblSalesId is non-empty. Nothing is reloaded
    ''' afterwards, so LblSalesMan keeps the old name until the next LoadInvRec.
    ''' </summary>
    Private Sub mnuEditSalesMan_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEditSalesMan.Click

        Dim sSalesId As String = ""

        sSalesId = lblSalesId.Text.ToString.Trim
        If sSalesId.ToString.Length > 0 Then
            If SysFunc.ScrAccess(5, "W") Then
                Dim oSalesManEdit As SalesManEdit
                oSalesManEdit = New SalesManEdit(sSalesId.ToString, False)
                oSalesManEdit.ShowDialog(Me)
                oSalesManEdit.Dispose()
            End If
        End If
        sSalesId = Nothing
    End Sub

    ''' <summary>
    ''' Printing is allowed for a posted invoice, or for an open one when RetPrintOpenInv returns
    ''' True. A new empty DataSet is handed to PrInv in "ONE" mode and disposed after the dialog
    ''' closes.
    ''' </summary>
    Private Sub mnuPrintInvoice_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrintInvoice.Click
        Dim nInv As Long = 0
        If SysFunc.ScrAccess(6, "W") Then

            If lblPosted.Text.ToString.Trim.ToUpper = "POSTED" Or SysFunc.RetPrintOpenInv Then
                nInv = Val(lblInvoice.Text.ToString)
                Dim dst As New DataSet
                Dim oRecipt As PrInv
                oRecipt = New PrInv(nInv, dst, "ONE")
                oRecipt.ShowDialog(Me)
                oRecipt.Dispose()
                dst.Dispose()
                dst = Nothing
            Else
                MsgBox("Cannot Print Open Invoice", MsgBoxStyle.Information, "Print Invoice")
            End If

        End If
        nInv = 0
    End Sub

    ''' <summary>
    ''' Posts the displayed invoice. The posted flag is checked three times: on the label, on the
    ''' table row, and again under the record lock, so a post by another user in between is caught.
    ''' </summary>
    Private Sub mnuPostInvoice_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPostInvoice.Click
        Dim nInv As Long = 0

        If SysFunc.ScrAccess(6, "W") Then
            If lblPosted.Text.ToString.Trim.ToUpper = "POSTED" Then
                MsgBox("Invoice Already Posted!", MsgBoxStyle.Critical, "Post Open Invoice")
                Exit Sub
            End If
            nInv = Val(lblInvoice.Text.ToString)
            If SysVar.TInvoiceTable.Find("INVOICE:" & nInv, "INVOICE_INVOICE", False, False) Then
                If DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "Posted") Then
                    MsgBox("Invoice Already Posted!", MsgBoxStyle.Critical, "Post Open Invoice")
                    Exit Sub
                End If
            End If

            If MsgBox("Post Invoice?", MsgBoxStyle.YesNo, "Post Open Invoice") = MsgBoxResult.No Then Exit Sub
            Cursor.Current = Cursors.WaitCursor

            Dim nAmtPaid As Double = 0.0
            Dim nGstPaid As Double = 0.0
            Dim nTotal As Double = 0.0
            Dim nFsAmt As Double = 0.0
            Dim nOther As Double = 0.0
            Dim nApptCharge As Double = 0.0
            ' Totals every detail row for the invoice in INVDET_INVOICE order, stopping at the
            ' first row for another invoice or at the end of the table.
            SysVar.TInvDetTable.ActiveIndex = "INVDET_INVOICE"
            If SysVar.TInvDetTable.Find("INVOICE:" & nInv, "INVDET_INVOICE", False, False) Then

                While DBFOpen.GetInt64Data(SysVar.TInvDetTable, "Invoice") = nInv And Not SysVar.TInvDetTable.EndOfTable

                    nTotal = nTotal + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Total")
                    nGstPaid = nGstPaid + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Gst")
                    nFsAmt = nFsAmt + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "FsAmt")
                    nApptCharge = nApptCharge + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "ApptCharge")
                    nOther = nOther + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "OtherCharges")
                    nAmtPaid = nAmtPaid + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Amount")
                    ' Each running sum is rounded to cents after every addition, so floating-point
                    ' error cannot build up. For example, 0.1 + 0.2 gives 0.30000000000000004,
                    ' which rounds to 0.3.
                    nTotal = Math.Round(nTotal, 2)
                    nGstPaid = Math.Round(nGstPaid, 2)
                    nFsAmt = Math.Round(nFsAmt, 2)
                    nApptCharge = Math.Round(nApptCharge, 2)
                    nOther = Math.Round(nOther, 2)
                    nAmtPaid = Math.Round(nAmtPaid, 2)

                    SysVar.TInvDetTable.Next()
                End While

            End If

            ' An invoice with no detail rows, or whose line totals sum to exactly zero, is refused
            ' before any row is written. A negative total still posts.
            If nTotal = 0 Then
                Cursor.Current = Cursors.Default
                MsgBox("No Dollar value to Post.  Cannot Post.", MsgBoxStyle.Critical, "Post Invoice")
                Exit Sub
            End If

            Dim nTrans As Long = 0
            Dim bLocked As Boolean = True

            ' One transaction number is taken before any write. The transaction row and every
            ' offset row share it, which ties them to this posting.
            nTrans = SysFunc.ReturnNextTransNo

            ' The body runs at most once, because every path ends in Exit Do. Exit Do is used to
            ' skip the remaining writes when the lock fails or the invoice is already posted.
            ' LoadInvRec and the follow-up prompt still run in those cases.
            Do While bLocked

                SysVar.TInvoiceTable.Find("INVOICE:" & nInv, "INVOICE_INVOICE", False, False)
                ' The header lock is held through all the writes below and released only after the
                ' header is marked posted, or at once when it turns out to be posted already.
                If Not DBFOpen.LockRecord(SysVar.TInvoiceTable, "Invoice Header Record") Then
                    Cursor.Current = Cursors.Default
                    MsgBox("Invoice Record locked by another user. Cannot Post", MsgBoxStyle.Critical, "Post Invoice")
                    Exit Do
                End If
                If DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "Posted") Then
                    SysVar.TInvoiceTable.Unlock(SysVar.TInvoiceTable.CurrentRow.RowId)
                    Cursor.Current = Cursors.Default
                    MsgBox("Invoice Already Posted!", MsgBoxStyle.Critical, "Post Open Invoice")
                    Exit Do
                End If
                ' The transaction date is the invoice date when present. Otherwise dPostDate2
                ' keeps its current value, which Load sets to today.
                If Not SysVar.TInvoiceTable.Get("InvDate").IsNull Then dPostDate2 = SysVar.TInvoiceTable.Get("InvDate").Value
                ' Writes one "I" transaction holding the component totals. It carries the shared
                ' SysVar.dPostDate as PostDate and Posted False.
                SysVar.TTransTable.Insert()
                SysVar.TTransTable.PutString("CustCode", lblCust_Code.Text.ToString.Trim.ToUpper)
                SysVar.TTransTable.PutInt64("TransNo", nTrans)
                SysVar.TTransTable.PutString("TransType", "I")
                SysVar.TTransTable.PutDateTime("TransDate", dPostDate2.Date)
                SysVar.TTransTable.PutDateTime("PostDate", SysVar.dPostDate.Date)
                SysVar.TTransTable.PutInt64("Invoice", nInv)
                SysVar.TTransTable.PutDouble("Amount", nAmtPaid)
                SysVar.TTransTable.PutDouble("GstAmount", nGstPaid)
                SysVar.TTransTable.PutDouble("OtherCharges", nOther)
                SysVar.TTransTable.PutDouble("DisCount", 0.0)
                SysVar.TTransTable.PutDouble("Total", nTotal)
                SysVar.TTransTable.PutDouble("FsAmt", nFsAmt)
                SysVar.TTransTable.PutDouble("ApptCharge", nApptCharge)
                SysVar.TTransTable.PutString("PayType", " ")
                SysVar.TTransTable.PutString("CheqNo", " ")
                SysVar.TTransTable.PutNull("ChequeDate")
                SysVar.TTransTable.PutString("Notes", "Invoice Posting")
                SysVar.TTransTable.PutString("Currency", lblCurrency.Text.ToString.Trim)
                SysVar.TTransTable.PutBoolean("Posted", False)
                SysVar.TTransTable.Post()
                SysVar.TTransTable.Unlock(SysVar.TTransTable.CurrentRow.RowId)

                ' nAmtPaid is reused as the net amount, total minus tax, for the "INV" offset
                ' line. For example, a total of 113.00 with GST of 13.00 gives an INV line of
                ' -100.00 and a GST line of -13.00.
                nAmtPaid = nTotal - nGstPaid

                SysVar.TOffSetTable.Insert()
                SysVar.TOffSetTable.PutString("CustCode", lblCust_Code.Text.ToString.Trim.ToUpper)
                SysVar.TOffSetTable.PutInt64("TransNo", nTrans)
                SysVar.TOffSetTable.PutString("TransType", "I")
                SysVar.TOffSetTable.PutDateTime("TransDate", dPostDate2.Date)
                SysVar.TOffSetTable.PutInt64("Invoice", nInv)
                ' Offset amounts are stored negated. They pass through CDec before PutDouble
                ' converts them back to Double.
                SysVar.TOffSetTable.PutDouble("Amount", CDec(nAmtPaid * -1))
                SysVar.TOffSetTable.PutBoolean("Posted", False)
                SysVar.TOffSetTable.PutString("LineType", "INV")
                SysVar.TOffSetTable.PutString("Currency", lblCurrency.Text.ToString.Trim)
                SysVar.TOffSetTable.Post()
                SysVar.TOffSetTable.Unlock(SysVar.TOffSetTable.CurrentRow.RowId)

                ' The GST, FSC, OTC and APP offset lines are written only when their component is
                ' non-zero. The INV line is always written.
                If nGstPaid <> 0 Then
                    SysVar.TOffSetTable.Insert()
                    SysVar.TOffSetTable.PutString("CustCode", lblCust_Code.Text.ToString.Trim.ToUpper)
                    SysVar.TOffSetTable.PutInt64("TransNo", nTrans)
                    SysVar.TOffSetTable.PutString("TransType", "I")
                    SysVar.TOffSetTable.PutDateTime("TransDate", dPostDate2.Date)
                    SysVar.TOffSetTable.PutInt64("Invoice", nInv)
                    SysVar.TOffSetTable.PutDouble("Amount", CDec(nGstPaid * -1))
                    SysVar.TOffSetTable.PutBoolean("Posted", False)
                    SysVar.TOffSetTable.PutString("LineType", "GST")
                    SysVar.TOffSetTable.PutString("Currency", lblCurrency.Text.ToString.Trim)
                    SysVar.TOffSetTable.Post()
                    SysVar.TOffSetTable.Unlock(SysVar.TOffSetTable.CurrentRow.RowId)
                End If

                If nFsAmt <> 0 Then
                    SysVar.TOffSetTable.Insert()
                    SysVar.TOffSetTable.PutString("CustCode", lblCust_Code.Text.ToString.Trim.ToUpper)
                    SysVar.TOffSetTable.PutInt64("TransNo", nTrans)
                    SysVar.TOffSetTable.PutString("TransType", "I")
                    SysVar.TOffSetTable.PutDateTime("TransDate", dPostDate2.Date)
                    SysVar.TOffSetTable.PutInt64("Invoice", nInv)
                    SysVar.TOffSetTable.PutDouble("Amount", CDec(nFsAmt * -1))
                    SysVar.TOffSetTable.PutBoolean("Posted", False)
                    SysVar.TOffSetTable.PutString("LineType", "FSC")
                    SysVar.TOffSetTable.PutString("Currency", lblCurrency.Text.ToString.Trim)
                    SysVar.TOffSetTable.Post()
                    SysVar.TOffSetTable.Unlock(SysVar.TOffSetTable.CurrentRow.RowId)
                End If

                If nOther <> 0 Then
                    SysVar.TOffSetTable.Insert()
                    SysVar.TOffSetTable.PutString("CustCode", lblCust_Code.Text.ToString.Trim.ToUpper)
                    SysVar.TOffSetTable.PutInt64("TransNo", nTrans)
                    SysVar.TOffSetTable.PutString("TransType", "I")
                    SysVar.TOffSetTable.PutDateTime("TransDate", dPostDate2.Date)
                    SysVar.TOffSetTable.PutInt64("Invoice", nInv)
                    SysVar.TOffSetTable.PutDouble("Amount", CDec(nOther * -1))
                    SysVar.TOffSetTable.PutBoolean("Posted", False)
                    SysVar.TOffSetTable.PutString("LineType", "OTC")
                    SysVar.TOffSetTable.PutString("Currency", lblCurrency.Text.ToString.Trim)
                    SysVar.TOffSetTable.Post()
                    SysVar.TOffSetTable.Unlock(SysVar.TOffSetTable.CurrentRow.RowId)
                End If

                If nApptCharge <> 0 Then
                    SysVar.TOffSetTable.Insert()
                    SysVar.TOffSetTable.PutString("CustCode", lblCust_Code.Text.ToString.Trim.ToUpper)
                    SysVar.TOffSetTable.PutInt64("TransNo", nTrans)
                    SysVar.TOffSetTable.PutString("TransType", "I")
                    SysVar.TOffSetTable.PutDateTime("TransDate", dPostDate2.Date)
                    SysVar.TOffSetTable.PutInt64("Invoice", nInv)
                    SysVar.TOffSetTable.PutDouble("Amount", CDec(nApptCharge * -1))
                    SysVar.TOffSetTable.PutBoolean("Posted", False)
                    SysVar.TOffSetTable.PutString("LineType", "APP")
                    SysVar.TOffSetTable.PutString("Currency", lblCurrency.Text.ToString.Trim)
                    SysVar.TOffSetTable.Post()
                    SysVar.TOffSetTable.Unlock(SysVar.TOffSetTable.CurrentRow.RowId)
                End If
                ' The header is marked Posted and EDI, then saved and unlocked, only after the
                ' transaction and offset rows exist. An exception before this point leaves the
                ' header unposted.
                SysVar.TInvoiceTable.PutBoolean("Posted", True)
                SysVar.TInvoiceTable.PutBoolean("EDI", True)
                SysVar.TInvoiceTable.Post()
                SysVar.TInvoiceTable.Unlock(SysVar.TInvoiceTable.CurrentRow.RowId)

                ' PostInvStatus runs with the invoice number, and LoadInvRec then shows its
                ' InvStatus in lblDue along with "POSTED".
                SysFunc.PostInvStatus(nInv)

                Exit Do
            Loop

            LoadInvRec()

            Cursor.Current = Cursors.Default
            ' Offers a new invoice for the same customer, reusing the new-invoice flow with the
            ' customer code passed to the header dialog. This prompt appears even when the post
            ' was abandoned above.
            If MsgBox("Create Another Invoice?", MsgBoxStyle.YesNo, "Add New Invoice") = vbYes Then
                Dim sCust As String = ""
                sCust = lblCust_Code.Text.ToString.Trim.ToUpper
                Dim oInv As InvHead
                oInv = New InvHead(0, True, sCust.ToString, "ADD")
                If oInv.ShowDialog(Me) = DialogResult.OK Then
                    SysVar.TInvoiceTable.Find("INVOICE:" & SysVar.iInvoiceNum, "INVOICE_INVOICE", False, False)
                    LoadInvRec()
                    nInv = Val(lblInvoice.Text.ToString())
                    Dim oFrmDet As FrmDet
                    oFrmDet = New FrmDet(nInv, True)
                    If oFrmDet.ShowDialog(Me) = DialogResult.OK Then
                        SysVar.TInvoiceTable.Find("INVOICE:" & nInv, "INVOICE_INVOICE", False, False)
                        LoadInvRec()

                    End If
                    oFrmDet.Dispose()
                End If
                oInv.Dispose()
                sCust = Nothing
            End If
            nAmtPaid = 0.0
            nGstPaid = 0.0
            nTotal = 0.0
            nFsAmt = 0.0
            nTrans = 0
            nApptCharge = 0.0
            bLocked = False
        End If
        nInv = 0
    End Sub

End Class
