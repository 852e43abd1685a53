Imports System.IO
Imports System.Reflection
Imports VistaDB
Imports VistaDB.DDA

''' <summary>
''' One test per job of the invoice, receipt, report and payables forms, driven through the
''' forms as the program opens them.
''' </summary>
Public Class FormsInvoiceTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of this class for every test, so each test starts on a freshly
    ''' opened set of tables and never sees rows left by another test.
    ''' </summary>
    Public Sub New()
        TestHelp.OpenNewSet()
    End Sub

    ''' <summary>
    ''' xUnit calls Dispose after each test, whether it passed or failed, closing the set that the
    ''' constructor opened.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        TestHelp.CloseSet()
    End Sub

    ''' <summary>
    ''' Searches every nested level by name and returns the first match. It throws if no control has
    ''' that name. The result is typed Object so that callers can set members such as Value
    ''' late-bound on the numeric and date boxes.
    ''' </summary>
    Private Shared Function Ctl(ByVal f As Control, ByVal cName As String) As Object
        Return f.Controls.Find(cName, True)(0)
    End Function

    ''' <summary>
    ''' The named control must be a Button, or the cast throws. PerformClick runs the same Click
    ''' handler a mouse click would.
    ''' </summary>
    Private Shared Sub Click(ByVal f As Form, ByVal cName As String)
        CType(Ctl(f, cName), Button).PerformClick()
    End Sub

    ''' <summary>Calls a private member of a form (a handler or a loader).</summary>
    Private Shared Sub CallPrivate(ByVal f As Form, ByVal cName As String, ParamArray args() As Object)
        ' Only non-public instance methods declared on the form's own type are found this way. A
        ' wrong name yields Nothing and the Invoke fails. The args are the handler's own
        ' parameters, for example the form as sender plus a CancelEventArgs.
        f.GetType().GetMethod(cName, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, args)
    End Sub

    ''' <summary>The text of a report form's document, as its Export writes it.</summary>
    Private Shared Function DocText(ByVal f As Form) As String
        ' Pdoc is looked up whether it is public or not, and both it and its Export are reached
        ' late-bound, so the form's document type is not referenced here.
        Dim doc As Object = f.GetType().GetProperty("Pdoc", BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(f, Nothing)
        ' GetTempFileName creates an empty file with a unique name, which Export then writes over.
        Dim cFile As String = Path.GetTempFileName()
        doc.Export(cFile, True)
        ' The whole export comes back as one string, so tests can search it for formatted amounts
        ' such as "$124.50" or for names.
        Return File.ReadAllText(cFile)
    End Function

    ''' <summary>Answers a message box with the button named (Yes, No, OK); other windows close.</summary>
    Private Shared Sub Press(ByVal f As Form, ByVal cButton As String)
        ' Button texts carry "&" as a mnemonic marker, so "&Yes" matches "Yes". The first matching
        ' button found depth-first is clicked, and the walk stops there.
        For Each b As Button In AllButtons(f)
            If b.Text.Replace("&", "") = cButton Then
                b.PerformClick()
                Exit Sub
            End If
        Next
        ' With no matching button, the window is closed instead. This covers previews and any form
        ' that is not a message box.
        f.Close()
    End Sub

    ''' <summary>
    ''' Depth-first walk: each control that is a Button is added, then its children are searched
    ''' too, so buttons inside panels or group boxes are found.
    ''' </summary>
    Private Shared Function AllButtons(ByVal c As Control) As List(Of Button)
        Dim l As New List(Of Button)
        For Each x As Control In c.Controls
            If TypeOf x Is Button Then l.Add(CType(x, Button))
            l.AddRange(AllButtons(x))
        Next
        Return l
    End Function

    ''' <summary>
    ''' Every other helper and test refers to CUST1, in CDN. The company and first address line are
    ''' asserted later in the envelope preview.
    ''' </summary>
    Private Shared Sub AddCustomer()
        SysVar.TCustomerTable.Insert()
        SysVar.TCustomerTable.PutString("Cust_Code", "CUST1")
        SysVar.TCustomerTable.PutString("Company", "Acme Test Cartage")
        SysVar.TCustomerTable.PutString("Addr1", "12 Dock Road")
        SysVar.TCustomerTable.PutString("Currency", "CDN")
        SysVar.TCustomerTable.Post()
    End Sub

    ''' <summary>
    ''' After Post the new row stays current, so a test may put more fields and Post again, as the
    ''' header, tax-flag and bad-debt tests do. Printed is False so the invoice printing run picks
    ''' it up.
    ''' </summary>
    Private Shared Sub AddInvoice(ByVal nInv As Long, ByVal lPosted As Boolean, ByVal nTotal As Double)
        SysVar.TInvoiceTable.Insert()
        SysVar.TInvoiceTable.PutInt64("Invoice", nInv)
        SysVar.TInvoiceTable.PutString("Cust_Code", "CUST1")
        SysVar.TInvoiceTable.PutDateTime("InvDate", Now.Date)
        SysVar.TInvoiceTable.PutString("Currency", "CDN")
        SysVar.TInvoiceTable.PutString("InvStatus", "DUE")
        SysVar.TInvoiceTable.PutBoolean("Posted", lPosted)
        SysVar.TInvoiceTable.PutBoolean("BadDebt", False)
        SysVar.TInvoiceTable.PutBoolean("Printed", False)
        SysVar.TInvoiceTable.PutDouble("Total", nTotal)
        SysVar.TInvoiceTable.Post()
    End Sub

    ''' <summary>
    ''' Total is Amount plus GstAmount: 100 and 5 give 105. Receipts are passed as negative amounts
    ''' under type "P", for example -40.
    ''' </summary>
    Private Shared Sub AddTrans(ByVal nTransNo As Long, ByVal nInv As Long, ByVal cTrType As String, ByVal nAmount As Double, ByVal nGst As Double)
        SysVar.TTransTable.Insert()
        SysVar.TTransTable.PutInt64("TransNo", nTransNo)
        SysVar.TTransTable.PutInt64("Invoice", nInv)
        SysVar.TTransTable.PutString("CustCode", "CUST1")
        SysVar.TTransTable.PutString("TransType", cTrType)
        SysVar.TTransTable.PutDateTime("TransDate", Now.Date)
        SysVar.TTransTable.PutString("Currency", "CDN")
        SysVar.TTransTable.PutDouble("Amount", nAmount)
        SysVar.TTransTable.PutDouble("GstAmount", nGst)
        SysVar.TTransTable.PutDouble("Total", nAmount + nGst)
        SysVar.TTransTable.Post()
    End Sub

    <Fact>
    Public Sub LineAddedShowsInInvoiceTotal()
        AddCustomer()
        AddInvoice(1, False, 0)
        ' An unposted invoice with a zero total is opened. Any box the form raises on showing is
        ' answered OK.
        Dim f As New FrmDet(1, True)
        TestHelp.Answer(Sub() f.Show(), Sub(w) Press(w, "OK"))
        TestHelp.Answer(Sub() Click(f, "btnAdd"),
                        Sub(w)
                            ' Only the Detail dialog gets the amounts; every other window raised
                            ' while adding the line is answered No.
                            If TypeOf w Is Detail Then
                                Ctl(w, "C1NAmount").Value = 100
                                Ctl(w, "C1NTotal").Value = 100
                                ' Posted, so the answerer returns before the dialog asks its next question.
                                w.BeginInvoke(New Action(Sub() Click(w, "btnSave")))
                            Else
                                Press(w, "No")
                            End If
                        End Sub)
        ' The single line of 100 must show in the invoice form's total label as $100.00.
        Assert.Contains("$100.00", CType(Ctl(f, "lblTotal"), Label).Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub ReversedReceiptRestoresOutstanding()
        AddCustomer()
        AddInvoice(1, True, 150)
        AddTrans(1, 1, "I", 150, 0)
        ' A receipt of 40.00 as PayInv posts it: CASH header, TRANS "P" and OFFSET rows.
        SysVar.TCashTable.Insert()
        SysVar.TCashTable.PutInt64("TransNo", 2)
        SysVar.TCashTable.PutString("CustCode", "CUST1")
        SysVar.TCashTable.PutDateTime("TransDate", Now.Date)
        SysVar.TCashTable.PutDouble("Amount", 40)
        SysVar.TCashTable.Post()
        AddTrans(2, 1, "P", -40, 0)
        SysVar.TOffSetTable.Insert()
        SysVar.TOffSetTable.PutInt64("TransNo", 2)
        SysVar.TOffSetTable.PutInt64("Invoice", 1)
        SysVar.TOffSetTable.PutString("TransType", "P")
        SysVar.TOffSetTable.PutString("LineType", "PAY")
        SysVar.TOffSetTable.PutDouble("Amount", 40)
        SysVar.TOffSetTable.Post()
        ' 150 invoiced less the 40 received leaves 110 before the reversal.
        Assert.Equal(110.0, SysFunc.GetInvoiceBalance(1), 2)

        Dim f As New Reverse
        TestHelp.Answer(Sub() f.Show(), Sub(w) Press(w, "OK"))
        CType(Ctl(f, "txtSchCustCode"), TextBox).Text = "CUST1"
        ' Setting Text raises no Validating event, so the form's handler is called directly, with
        ' the form as sender.
        TestHelp.Answer(Sub() CallPrivate(f, "txtSchCustCode_Validating", f, New System.ComponentModel.CancelEventArgs), Sub(w) Press(w, "OK"))
        TestHelp.Answer(Sub() Click(f, "btnReverse"),
                        Sub(w)
                            ' A confirmation that offers Yes is accepted; any other box is
                            ' acknowledged with OK.
                            If AllButtons(w).Exists(Function(b) b.Text.Replace("&", "") = "Yes") Then Press(w, "Yes") Else Press(w, "OK")
                        End Sub)
        f.Close()
        ' After the reversal the full 150 is owed again, both by the computed balance and by the
        ' invoice's OutStand field, and the CASH row for transaction 2 is gone.
        Assert.Equal(150.0, SysFunc.GetInvoiceBalance(1), 2)
        Assert.True(SysVar.TInvoiceTable.Find("INVOICE:1", "INVOICE_INVOICE", False, False))
        Assert.Equal(150.0, DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OutStand"), 2)
        Assert.False(SysVar.TCashTable.Find("TRANSNO:2", "CASH_TRANSNO", False, False))
    End Sub

    <Fact>
    Public Sub AgingListShowsOutstandingInvoice()
        AddCustomer()
        AddInvoice(1, True, 150)
        AddTrans(1, 1, "I", 150, 0)
        ' A 25.50 receipt against the 150 invoice leaves 124.50 in the aging.
        AddTrans(2, 1, "P", -25.5, 0)
        Dim f As New AgedAr
        TestHelp.Answer(Sub() f.Show(), Sub(w) Press(w, "OK"))
        ' The first entry in the currency list is chosen before previewing.
        CType(Ctl(f, "CmbCurrency"), ComboBox).SelectedIndex = 0
        Dim cText As String = ""
        TestHelp.Answer(Sub() Click(f, "btnPreview"),
                        Sub(w)
                            ' The text is taken from the report form's document while its preview
                            ' window is open, then the preview is closed.
                            If TypeOf w Is PreviewNew Then cText = DocText(f)
                            w.Close()
                        End Sub)
        f.Close()
        ' 150.00 invoiced less 25.50 received is current and outstanding.
        Assert.Contains("$124.50", cText)
        Assert.Contains("GRAND TOTALS", cText)
    End Sub

    <Fact>
    Public Sub SalesSummaryAddsInvoicesAndReceipts()
        AddCustomer()
        ' Two invoices, of 100 plus 5 tax and 200 plus 10 tax, and one receipt of 105. The
        ' expected labels follow from these three TRANS rows: 2 invoices, 5 + 10 = 15 tax, 105 +
        ' 210 = 315 total, and 105 paid shown as a positive amount.
        AddTrans(1, 1, "I", 100, 5)
        AddTrans(2, 2, "I", 200, 10)
        AddTrans(3, 1, "P", -105, 0)
        Dim f As New DispSales
        TestHelp.Answer(Sub() f.Show(), Sub(w) Press(w, "OK"))
        CType(Ctl(f, "CmbCurrency"), ComboBox).SelectedIndex = 0
        TestHelp.Answer(Sub() Click(f, "btnDisplay"))
        Assert.Equal("2", CType(Ctl(f, "lblInvQty"), Label).Text)
        Assert.Equal("$15.00", CType(Ctl(f, "lblGst"), Label).Text)
        Assert.Equal("$315.00", CType(Ctl(f, "lblTotal"), Label).Text)
        Assert.Equal("$105.00", CType(Ctl(f, "lblPaid"), Label).Text)
        f.Close()
    End Sub

    ''' <summary>Presses Reverse and answers Yes to its question; every other box is closed. A
    ''' reversal that asks again and again is let go (the lock released) after six boxes, so the
    ''' count shows it. Returns the number of boxes shown.</summary>
    Private Function ReverseHighlighted(ByVal f As Form, ByVal tLocked As IVistaDBTable) As Integer
        ' Every window the reversal raises is counted.
        Dim nBoxes As Integer = 0
        TestHelp.Answer(Sub() Click(f, "btnReverse"),
                        Sub(w)
                            nBoxes += 1
                            ' On the sixth window the other user's row is released, so a reversal
                            ' that retries without end finishes, and the test fails on its count
                            ' instead of hanging. tLocked must still be positioned on the locked
                            ' row.
                            If nBoxes = 6 Then tLocked.Unlock(tLocked.CurrentRow.RowId)
                            If AllButtons(w).Exists(Function(b) b.Text.Replace("&", "") = "Yes") Then Press(w, "Yes") Else Press(w, "OK")
                        End Sub)
        Return nBoxes
    End Function

    ''' <summary>A payable payment whose detail line another user holds is not reversed, and the
    ''' reversal does not keep asking: the payment stays, as does the amount paid on the invoice,
    ''' for a later reversal.</summary>
    <Fact>
    Public Sub PayablePaymentReversalStopsAtLockedLine()
        ' Payable 1 is fully paid by payment transaction 5. PAYDET links that payment to the
        ' payable, and PAYCASH holds the payment header.
        SysVar.TVendorTable.Insert() : SysVar.TVendorTable.PutString("Vendor", "V1") : SysVar.TVendorTable.Post()
        With SysVar.TPayableTable
            .Insert() : .PutInt64("PayId", 1) : .PutString("Vendor", "V1") : .PutString("Status", "PAID")
            .PutDouble("Total", 100) : .PutDouble("Amt_Paid", 100) : .PutDouble("OutStand", 0) : .Post()
        End With
        With SysVar.TPayCashTable
            .Insert() : .PutInt64("PayTrans", 5) : .PutString("Vendor", "V1") : .PutDouble("Amount", 100) : .Post()
        End With
        With SysVar.TPayDetTable
            .Insert() : .PutInt64("PayTrans", 5) : .PutInt64("PayId", 1) : .PutDouble("Amount", 100) : .Post()
        End With
        ' A second user locks the PAYDET row found by key PAYTRANS:5 on index PAYDET_PAYTRANS. The
        ' returned table keeps that lock until it is unlocked.
        Dim tOther As IVistaDBTable = TestHelp.LockByOtherUser("PAYDET", "PAYTRANS:5", "PAYDET_PAYTRANS")
        Dim f As New ApRev
        TestHelp.Answer(Sub() f.Show(), Sub(w) Press(w, "OK"))
        CType(Ctl(f, "txtSchVendor"), TextBox).Text = "V1"
        CallPrivate(f, "txtSchVendor_Validating", f, New System.ComponentModel.CancelEventArgs)
        Dim nBoxes As Integer = ReverseHighlighted(f, tOther)
        f.Close()
        ' Fewer than six boxes means the reversal gave up without waiting for the release. The
        ' header, the payable and its 100 paid must all remain.
        Assert.True(nBoxes < 6)
        Assert.True(SysVar.TPayCashTable.Find("PAYTRANS:5", "PAYCASH_PAYTRANS", False, False))
        Assert.True(SysVar.TPayableTable.Find("PAYID:1", "PAYABLE_PAYID", False, False))
        Assert.Equal(100.0, DBFOpen.GetDoubleData(SysVar.TPayableTable, "Amt_Paid"), 2)
    End Sub

    ''' <summary>The same for a driver/owner payment whose cleared item another user holds: the
    ''' payment header stays, so the payment can be reversed once the item is free.</summary>
    <Fact>
    Public Sub OwnerPaymentReversalStopsAtLockedItem()
        ' Owner OWN1 was paid 250 on item 3 under payment 9. DRPAYHEAD is the header, DRPAY links
        ' payment to item, and DRAMT holds the cleared item.
        SysVar.TOwnerTable.Insert() : SysVar.TOwnerTable.PutString("OwnId", "OWN1") : SysVar.TOwnerTable.PutString("Name", "Road Owner") : SysVar.TOwnerTable.Post()
        With SysVar.TDrPayHeadTable
            .Insert() : .PutInt64("DrPayNum", 9) : .PutString("PaidType", "O") : .PutString("PaidTo", "OWN1") : .PutDateTime("PayDate", Now.Date) : .Post()
        End With
        With SysVar.TDrPayTable
            .Insert() : .PutInt64("DrPayNum", 9) : .PutInt64("DrAmtNum", 3) : .PutString("PaidType", "O") : .PutString("PaidTo", "OWN1") : .Post()
        End With
        With SysVar.TDrAmtTable
            .Insert() : .PutInt64("DrAmtNum", 3) : .PutInt64("DrPayNum", 9) : .PutString("OwnId", "OWN1") : .PutDouble("Amount", 250)
            .PutDouble("AmtPaid", 250) : .PutDouble("Outstand", 0) : .PutString("DrStatus", "PAID") : .Post()
        End With
        ' The DRAMT row for item 3 is held by another user throughout the reversal.
        Dim tOther As IVistaDBTable = TestHelp.LockByOtherUser("DRAMT", "DRAMTNUM:3", "DRAMT_DRAMTNUM")
        Dim f As New RevDrPay
        TestHelp.Answer(Sub() f.Show(), Sub(w) Press(w, "OK"))
        CType(Ctl(f, "txtSchId"), TextBox).Text = "OWN1"
        CallPrivate(f, "txtSchId_Validating", f, New System.ComponentModel.CancelEventArgs)
        Dim nBoxes As Integer = ReverseHighlighted(f, tOther)
        f.Close()
        Assert.True(nBoxes < 6)
        ' The payment header surviving is what lets the payment be reversed once the item is free.
        Assert.True(SysVar.TDrPayHeadTable.Find("DRPAYNUM:9", "DRPAYHEAD_DRPAYNUM", False, False))
    End Sub

    ''' <summary>A payment on a payable invoice that another user holds is not posted: no cash or
    ''' detail row without the invoice's balance.</summary>
    <Fact>
    Public Sub PayablePaymentOnLockedInvoiceIsNotPosted()
        ' One payable of 80, nothing paid, locked by another user before the payment form opens.
        With SysVar.TPayableTable
            .Insert() : .PutInt64("PayId", 1) : .PutString("Vendor", "V1") : .PutString("Status", "DUE")
            .PutDouble("Total", 80) : .PutDouble("Amt_Paid", 0) : .PutDouble("OutStand", 80) : .Post()
        End With
        TestHelp.LockByOtherUser("PAYABLE", "PAYID:1", "PAYABLE_PAYID")
        ' Using disposes the payment form even if an assertion or handler throws.
        Using f As New PayOnePay(1)
            f.Show()
            TestHelp.Answer(Sub() Click(f, "btnPost"),
                            Sub(w)
                                If AllButtons(w).Exists(Function(b) b.Text.Replace("&", "") = "Yes") Then Press(w, "Yes") Else Press(w, "OK")
                            End Sub)
        End Using
        ' First followed by EndOfTable being true means the table has no rows at all, so neither a
        ' cash header nor a detail line was written.
        SysVar.TPayCashTable.First()
        Assert.True(SysVar.TPayCashTable.EndOfTable)
        SysVar.TPayDetTable.First()
        Assert.True(SysVar.TPayDetTable.EndOfTable)
    End Sub

    <Fact>
    Public Sub PayablesListTotalsByVendor()
        ' PayId and the invoice number come from CLng, which rounds half to even: 80.5 becomes 80
        ' and 19.25 becomes 19. The list's vendor total is 80.50 + 19.25 = 99.75.
        For Each n As Double In {80.5, 19.25}
            SysVar.TPayableTable.Insert()
            SysVar.TPayableTable.PutInt64("PayId", CLng(n))
            SysVar.TPayableTable.PutString("Vendor", "V1")
            SysVar.TPayableTable.PutString("InvoiceNum", "A" & CLng(n))
            SysVar.TPayableTable.PutDateTime("InvDate", Now.Date)
            SysVar.TPayableTable.PutDouble("Amount", n)
            SysVar.TPayableTable.PutDouble("Total", n)
            SysVar.TPayableTable.PutDouble("OutStand", n)
            SysVar.TPayableTable.Post()
        Next
        Dim f As New PrPayList
        TestHelp.Answer(Sub() f.Show(), Sub(w) Press(w, "OK"))
        Dim cText As String = ""
        TestHelp.Answer(Sub() Click(f, "btnPreview"),
                        Sub(w)
                            If TypeOf w Is PreviewNew Then cText = DocText(f)
                            w.Close()
                        End Sub)
        f.Close()
        Assert.Contains("$99.75", cText)
    End Sub

    <Fact>
    Public Sub PrintInvoicesHandsUnprintedInvoicesToPrInv()
        AddCustomer()
        AddInvoice(1, True, 150)
        AddInvoice(2, True, 60)
        Dim f As New PrInvoice
        TestHelp.Answer(Sub() f.Show(), Sub(w) Press(w, "OK"))
        ' Starts at -1 so the assertion fails if the PrInv window never opens.
        Dim nCount As Integer = -1
        TestHelp.Answer(Sub() Click(f, "btnPrint"),
                        Sub(w)
                            If TypeOf w Is PrInv Then
                                ' dvInv is a private field of PrInv, read by reflection; its row
                                ' count is the number of invoices handed over.
                                nCount = CType(w.GetType().GetField("dvInv", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(w), DataView).Count
                            Else
                                Press(w, "OK")
                            End If
                            w.Close()
                        End Sub)
        Assert.Equal(2, nCount)
        ' Both now count as printed, so a second run finds none.
        Dim cMsg As String = ""
        ' Whatever window opens on the second run is recorded by type name. If none opens, cMsg
        ' stays empty and still differs from "PrInv".
        TestHelp.Answer(Sub() Click(f, "btnPrint"),
                        Sub(w)
                            cMsg = w.GetType().Name
                            w.Close()
                        End Sub)
        f.Close()
        Assert.NotEqual("PrInv", cMsg)
    End Sub

    <Fact>
    Public Sub PayableInvoiceSavedWithTotalOutstanding()
        SysVar.TVendorTable.Insert()
        SysVar.TVendorTable.PutString("Vendor", "V1")
        SysVar.TVendorTable.PutString("Name", "Fuel Supply")
        SysVar.TVendorTable.Post()
        Dim f As New Payable
        TestHelp.Answer(Sub() f.Show(), Sub(w) Press(w, "OK"))
        CType(Ctl(f, "txtVendor"), TextBox).Text = "V1"
        TestHelp.Answer(Sub() CallPrivate(f, "txtVendor_Validating", f, New System.ComponentModel.CancelEventArgs), Sub(w) Press(w, "OK"))
        CType(Ctl(f, "txtInvoiceNum"), TextBox).Text = "F-77"
        ' 50 net plus 2.50 tax must be saved as a total of 52.50, all of it outstanding.
        Ctl(f, "C1NAmount").Value = 50
        Ctl(f, "C1NGst").Value = 2.5
        TestHelp.Answer(Sub() Click(f, "btnSave"))
        f.Close()
        ' PAYID:1 is the first payable id in an empty set.
        Assert.True(SysVar.TPayableTable.Find("PAYID:1", "PAYABLE_PAYID", False, False))
        Assert.Equal(52.5, DBFOpen.GetDoubleData(SysVar.TPayableTable, "Total"), 2)
        Assert.Equal(52.5, DBFOpen.GetDoubleData(SysVar.TPayableTable, "OutStand"), 2)
        Assert.Equal("DUE", DBFOpen.GetStrData(SysVar.TPayableTable, "Status").Trim)
    End Sub

    <Fact>
    Public Sub EnvelopeAndFaxCoverPrintWhatWasEntered()
        AddCustomer()
        ' The envelope is addressed from customer CUST1, so its company and address line must
        ' appear in the preview.
        Dim e As New Envelope("CUST1", 0, "CUSTOMER")
        TestHelp.Answer(Sub() e.Show(), Sub(w) Press(w, "OK"))
        Dim cText As String = ""
        TestHelp.Answer(Sub() Click(e, "btnPreview"),
                        Sub(w)
                            If TypeOf w Is PreviewNew Then cText = DocText(e)
                            w.Close()
                        End Sub)
        e.Close()
        Assert.Contains("Acme Test Cartage", cText)
        Assert.Contains("12 Dock Road", cText)

        Dim f As New PrFaxCover
        TestHelp.Answer(Sub() f.Show(), Sub(w) Press(w, "OK"))
        CType(Ctl(f, "txtTo"), TextBox).Text = "Dispatch Desk"
        TestHelp.Answer(Sub() Click(f, "btnPreview"),
                        Sub(w)
                            If TypeOf w Is PreviewNew Then cText = DocText(f)
                            w.Close()
                        End Sub)
        f.Close()
        ' cText is reused; it now holds only the fax cover's text.
        Assert.Contains("Dispatch Desk", cText)
    End Sub
    ''' <summary>Another user's lock on a transaction row stops the reopen at once.</summary>
    <Fact>
    Public Sub ReopenStopsAtTransactionLockedByAnotherUser()
        AddCustomer()
        AddInvoice(1, True, 150)
        ' Dated inside the fiscal year, so the reopen deletes the rows instead of reversing them.
        SysVar.TSysValueTable.First()
        AddTrans(1, 1, "I", 150, 0)
        ' AddTrans left the TRANS row current, so its date is overwritten and the row posted
        ' again.
        SysVar.TTransTable.PutDateTime("TransDate", SysVar.TSysValueTable.Get("FiscalStart").Value)
        SysVar.TTransTable.Post()
        Dim tOther As IVistaDBTable = TestHelp.LockByOtherUser("TRANS", "TRANSNO:1", "TRANS_TRANSNO")
        Dim f As New FrmInv
        TestHelp.Answer(Sub() f.Show(), Sub(w) Press(w, "OK"))
        Dim nLockMsgs As Integer = 0
        ' The menu handler is private, so it is invoked directly with the form as sender.
        TestHelp.Answer(Sub() CallPrivate(f, "mnuPostReOpen_Click", f, EventArgs.Empty),
                        Sub(w)
                            ' Before the mend every pass met the lock again; after the third
                            ' message the other user lets go, so such a run ends.
                            If w.Text = "Record lock failed" Then nLockMsgs += 1
                            If nLockMsgs = 3 Then tOther.Unlock(tOther.CurrentRow.RowId)
                            If AllButtons(w).Exists(Function(b) b.Text.Replace("&", "") = "Yes") Then Press(w, "Yes") Else Press(w, "OK")
                        End Sub)
        f.Close()
        ' Exactly one lock message means the reopen stopped at the first failure. The transaction
        ' survives and the invoice is still posted.
        Assert.Equal(1, nLockMsgs)
        Assert.True(SysVar.TTransTable.Find("TRANSNO:1", "TRANS_TRANSNO", False, False))
        Assert.True(SysFunc.IsInvoicePosted(1))
    End Sub

    ''' <summary>A credit note keeps its sign when the first save is declined, and an amount
    ''' already split into net and tax is not split again.</summary>
    <Fact>
    Public Sub CreditNoteSavedAfterDeclinedSaveLowersBalance()
        AddCustomer()
        AddInvoice(1, True, 105)
        AddTrans(1, 1, "I", 100, 5)
        SysVar.TInvDetTable.Insert()
        SysVar.TInvDetTable.PutInt64("InvDetId", 1)
        SysVar.TInvDetTable.PutInt64("Invoice", 1)
        SysVar.TInvDetTable.PutDouble("Amount", 100)
        SysVar.TInvDetTable.PutDouble("Gst", 5)
        SysVar.TInvDetTable.PutDouble("Total", 105)
        SysVar.TInvDetTable.Post()
        Dim d As New DbCrDet(1, 1, "CREDIT")
        TestHelp.Answer(Sub() d.Show(), Sub(w) Press(w, "OK"))
        ' 105.00 with tax at 5% is 100.00 net and 5.00 tax, however often the field is left.
        Ctl(d, "C1NAdjAmt").Value = 105
        CallPrivate(d, "C1NAdjAmt_Validating", d, New System.ComponentModel.CancelEventArgs)
        CallPrivate(d, "C1NAdjAmt_Validating", d, New System.ComponentModel.CancelEventArgs)
        Assert.Equal(100.0, CDbl(Ctl(d, "C1NAdjAmt").Value), 2)
        Assert.Equal(105.0, CDbl(Ctl(d, "C1NTotAdj").Value), 2)
        ' The first save is declined with No and the second accepted with Yes; the credit must
        ' still lower the balance.
        TestHelp.Answer(Sub() Click(d, "btnSave"), Sub(w) Press(w, "No"))
        TestHelp.Answer(Sub() Click(d, "btnSave"), Sub(w) Press(w, "Yes"))
        d.Close()
        ' 105 owed less a 105 credit leaves 0.
        Assert.Equal(0.0, SysFunc.GetInvoiceBalance(1), 2)

        AddInvoice(2, True, 50)
        AddTrans(2, 2, "I", 50, 0)
        Dim n As New DCInvDet(2, "CREDIT")
        TestHelp.Answer(Sub() n.Show(), Sub(w) Press(w, "OK"))
        ' A 20 credit with no tax on the 50 invoice leaves 30.
        Ctl(n, "C1NAdjAmt").Value = 20
        Ctl(n, "C1NTotAdj").Value = 20
        TestHelp.Answer(Sub() Click(n, "btnSave"), Sub(w) Press(w, "No"))
        TestHelp.Answer(Sub() Click(n, "btnSave"), Sub(w) Press(w, "Yes"))
        n.Close()
        Assert.Equal(30.0, SysFunc.GetInvoiceBalance(2), 2)
    End Sub

    ''' <summary>Saving an invoice header keeps its remarks and its own tax-exempt flag.</summary>
    <Fact>
    Public Sub InvoiceHeaderSaveKeepsRemarksAndTaxFlag()
        AddCustomer()
        AddInvoice(1, False, 0)
        ' AddInvoice left the invoice row current, so remarks and the tax flag are added and
        ' posted again.
        SysVar.TInvoiceTable.PutString("Remarks", "Deliver to dock 4")
        SysVar.TInvoiceTable.PutBoolean("GstYn", True)
        SysVar.TInvoiceTable.Post()
        Dim f As New InvHead(1, False, " ", "EDIT")
        TestHelp.Answer(Sub() f.Show(), Sub(w) Press(w, "OK"))
        ' Leaving the customer code box, as every save does, looks the customer up again.
        TestHelp.Answer(Sub() CallPrivate(f, "txtCust_Code_Validating", f, New System.ComponentModel.CancelEventArgs), Sub(w) Press(w, "OK"))
        TestHelp.Answer(Sub() Click(f, "btnSave"), Sub(w) Press(w, "OK"))
        f.Close()
        Assert.True(SysVar.TInvoiceTable.Find("INVOICE:1", "INVOICE_INVOICE", False, False))
        Assert.Equal("Deliver to dock 4", DBFOpen.GetStrData(SysVar.TInvoiceTable, "Remarks").Trim)
        Assert.True(DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "GstYn"))
    End Sub

    <Fact>
    Public Sub TransactionListNamesBadDebtsOwnCustomer()
        AddCustomer()
        SysVar.TCustomerTable.Insert()
        SysVar.TCustomerTable.PutString("Cust_Code", "CUST2")
        SysVar.TCustomerTable.PutString("Company", "Harbour Lines")
        SysVar.TCustomerTable.PutString("Currency", "CDN")
        SysVar.TCustomerTable.Post()
        ' Invoice 1 for CUST1 has a TRANS row on 3/2. Invoice 2, for CUST2, is written off as a
        ' bad debt on 3/5. Both fall inside the 3/1 to 3/31 range set below.
        AddTrans(1, 1, "I", 100, 0)
        SysVar.TTransTable.PutDateTime("TransDate", #3/2/2026#)
        SysVar.TTransTable.Post()
        AddInvoice(2, True, 80)
        SysVar.TInvoiceTable.PutString("Cust_Code", "CUST2")
        SysVar.TInvoiceTable.PutBoolean("BadDebt", True)
        SysVar.TInvoiceTable.PutDateTime("AsOfBD", #3/5/2026#)
        SysVar.TInvoiceTable.Post()
        Dim f As New PrTransList
        TestHelp.Answer(Sub() f.Show(), Sub(w) Press(w, "OK"))
        Ctl(f, "C1DFromDate").Value = #3/1/2026#
        Ctl(f, "C1DToDate").Value = #3/31/2026#
        Dim cText As String = ""
        TestHelp.Answer(Sub() Click(f, "btnPreview"),
                        Sub(w)
                            If TypeOf w Is PreviewNew Then cText = DocText(f)
                            w.Close()
                        End Sub)
        f.Close()
        ' The bad debt's line must carry CUST2's company and code, in this exact spacing, not
        ' those of CUST1.
        Assert.Contains("Harbour Lines   CUST2", cText)
    End Sub
End Class
