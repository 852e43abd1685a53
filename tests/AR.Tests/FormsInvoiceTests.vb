Imports System.IO
Imports System.Reflection

''' <summary>
''' One test per job of the invoice, receipt, report and payables forms of issues 12 and 14,
''' driven through the forms as the program opens them.
''' </summary>
Public Class FormsInvoiceTests
    Implements IDisposable

    Public Sub New()
        TestHelp.OpenNewSet()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        TestHelp.CloseSet()
    End Sub

    Private Shared Function Ctl(ByVal f As Control, ByVal cName As String) As Object
        Return f.Controls.Find(cName, True)(0)
    End Function

    Private Shared Sub Click(ByVal f As Form, ByVal cName As String)
        CType(Ctl(f, cName), Button).PerformClick()
    End Sub

    ''' <summary>Calls a private member of a form (a handler or a loader).</summary>
    Private Shared Sub CallPrivate(ByVal f As Form, ByVal cName As String, ParamArray args() As Object)
        f.GetType().GetMethod(cName, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, args)
    End Sub

    ''' <summary>The text of a report form's document, as its Export writes it.</summary>
    Private Shared Function DocText(ByVal f As Form) As String
        Dim doc As Object = f.GetType().GetProperty("Pdoc", BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(f, Nothing)
        Dim cFile As String = Path.GetTempFileName()
        doc.Export(cFile, True)
        Return File.ReadAllText(cFile)
    End Function

    ''' <summary>Answers a message box with the button named (Yes, No, OK); other windows close.</summary>
    Private Shared Sub Press(ByVal f As Form, ByVal cButton As String)
        For Each b As Button In AllButtons(f)
            If b.Text.Replace("&", "") = cButton Then
                b.PerformClick()
                Exit Sub
            End If
        Next
        f.Close()
    End Sub

    Private Shared Function AllButtons(ByVal c As Control) As List(Of Button)
        Dim l As New List(Of Button)
        For Each x As Control In c.Controls
            If TypeOf x Is Button Then l.Add(CType(x, Button))
            l.AddRange(AllButtons(x))
        Next
        Return l
    End Function

    Private Shared Sub AddCustomer()
        SysVar.TCustomerTable.Insert()
        SysVar.TCustomerTable.PutString("Cust_Code", "CUST1")
        SysVar.TCustomerTable.PutString("Company", "Acme Test Cartage")
        SysVar.TCustomerTable.PutString("Addr1", "12 Dock Road")
        SysVar.TCustomerTable.PutString("Currency", "CDN")
        SysVar.TCustomerTable.Post()
    End Sub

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
        Dim f As New FrmDet(1, True)
        TestHelp.Answer(Sub() f.Show(), Sub(w) Press(w, "OK"))
        TestHelp.Answer(Sub() Click(f, "btnAdd"),
                        Sub(w)
                            If TypeOf w Is Detail Then
                                Ctl(w, "C1NAmount").Value = 100
                                Ctl(w, "C1NTotal").Value = 100
                                ' Posted, so the answerer returns before the dialog asks its next question.
                                w.BeginInvoke(New Action(Sub() Click(w, "btnSave")))
                            Else
                                Press(w, "No")
                            End If
                        End Sub)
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
        Assert.Equal(110.0, CDbl(SysFunc.GetInvoiceBalance(1)), 2)

        Dim f As New Reverse
        TestHelp.Answer(Sub() f.Show(), Sub(w) Press(w, "OK"))
        CType(Ctl(f, "txtSchCustCode"), TextBox).Text = "CUST1"
        TestHelp.Answer(Sub() CallPrivate(f, "txtSchCustCode_Validating", f, New System.ComponentModel.CancelEventArgs), Sub(w) Press(w, "OK"))
        TestHelp.Answer(Sub() Click(f, "btnReverse"),
                        Sub(w)
                            If AllButtons(w).Exists(Function(b) b.Text.Replace("&", "") = "Yes") Then Press(w, "Yes") Else Press(w, "OK")
                        End Sub)
        f.Close()
        Assert.Equal(150.0, CDbl(SysFunc.GetInvoiceBalance(1)), 2)
        Assert.True(SysVar.TInvoiceTable.Find("INVOICE:1", "INVOICE_INVOICE", False, False))
        Assert.Equal(150.0, DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OutStand"), 2)
        Assert.False(SysVar.TCashTable.Find("TRANSNO:2", "CASH_TRANSNO", False, False))
    End Sub

    <Fact>
    Public Sub AgingListShowsOutstandingInvoice()
        AddCustomer()
        AddInvoice(1, True, 150)
        AddTrans(1, 1, "I", 150, 0)
        AddTrans(2, 1, "P", -25.5, 0)
        Dim f As New AgedAr
        TestHelp.Answer(Sub() f.Show(), Sub(w) Press(w, "OK"))
        CType(Ctl(f, "CmbCurrency"), ComboBox).SelectedIndex = 0
        Dim cText As String = ""
        TestHelp.Answer(Sub() Click(f, "btnPreview"),
                        Sub(w)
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

    <Fact>
    Public Sub PayablesListTotalsByVendor()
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
        Dim nCount As Integer = -1
        TestHelp.Answer(Sub() Click(f, "btnPrint"),
                        Sub(w)
                            If TypeOf w Is PrInv Then
                                nCount = CType(w.GetType().GetField("dvInv", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(w), DataView).Count
                            Else
                                Press(w, "OK")
                            End If
                            w.Close()
                        End Sub)
        Assert.Equal(2, nCount)
        ' Both now count as printed, so a second run finds none.
        Dim cMsg As String = ""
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
        Ctl(f, "C1NAmount").Value = 50
        Ctl(f, "C1NGst").Value = 2.5
        TestHelp.Answer(Sub() Click(f, "btnSave"))
        f.Close()
        Assert.True(SysVar.TPayableTable.Find("PAYID:1", "PAYABLE_PAYID", False, False))
        Assert.Equal(52.5, DBFOpen.GetDoubleData(SysVar.TPayableTable, "Total"), 2)
        Assert.Equal(52.5, DBFOpen.GetDoubleData(SysVar.TPayableTable, "OutStand"), 2)
        Assert.Equal("DUE", DBFOpen.GetStrData(SysVar.TPayableTable, "Status").Trim)
    End Sub

    <Fact>
    Public Sub EnvelopeAndFaxCoverPrintWhatWasEntered()
        AddCustomer()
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
        Assert.Contains("Dispatch Desk", cText)
    End Sub
End Class
