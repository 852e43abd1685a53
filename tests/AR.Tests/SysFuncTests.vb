Imports System.IO

''' <summary>
''' The rules the shared functions hold, through the functions themselves on a fresh copy of the
''' shipped data set.
''' </summary>
Public Class SysFuncTests
    Implements IDisposable

    Public Sub New()
        TestHelp.OpenNewSet()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        TestHelp.CloseSet()
    End Sub

    ''' <summary>Adds a TRANS row for an invoice, as posting and payments write them.</summary>
    Private Shared Sub AddTrans(ByVal nInv As Long, ByVal cTransType As String, ByVal nTotal As Double, ByVal dDate As Date)
        SysVar.TTransTable.Insert()
        SysVar.TTransTable.PutInt64("TransNo", SysFunc.ReturnNextTransNo())
        SysVar.TTransTable.PutInt64("Invoice", nInv)
        SysVar.TTransTable.PutString("CustCode", "CUST1")
        SysVar.TTransTable.PutString("TransType", cTransType)
        SysVar.TTransTable.PutString("Currency", "CDN")
        SysVar.TTransTable.PutDateTime("TransDate", dDate)
        SysVar.TTransTable.PutDouble("Total", nTotal)
        SysVar.TTransTable.Post()
    End Sub

    <Fact>
    Public Sub DefaultsAndTaxFollowTheEffectiveDate()
        ' The shipped set: GST 5% from 1 Jan 2008, 6% before; names loaded for the session.
        Assert.Equal("NEW COMPANY", SysVar.iClientName)
        Assert.Equal("GST", SysVar.iGstText)
        Assert.Equal(0.06, SysFunc.GetGSTPercent(#12/31/2007#))
        Assert.Equal(0.05, SysFunc.GetGSTPercent(#1/1/2008#))
        Assert.Equal(0.08, SysFunc.GetPSTPercent(#6/1/2026#))
        Assert.Equal("CDN", SysFunc.GetDefaultCurrency())
        ' The posting period of the shipped set is 2026: dates outside are brought to its ends.
        Assert.Equal(#1/1/2026#, SysFunc.AllInCurrentPeriod(#12/15/2025#))
        Assert.Equal(#3/4/2026#, SysFunc.AllInCurrentPeriod(#3/4/2026 10:30:00 AM#))
        Assert.False(SysFunc.GetLicenseNumber("ANY-CODE-0000"))
    End Sub

    <Fact>
    Public Sub RightsComeFromTheUsersRow()
        Assert.True(SysFunc.ScrAccess(EnumScrId.Vendor_Reports, "WV"))
        Assert.True(SysFunc.ScrAccess(1, "W"))
        ' View-only on group 2 and nothing on group 3: writes and other groups are refused with
        ' a message.
        SysVar.TPasswdTable.Find("LOGINID:" & SysFunc.PrepareStr(SysFunc.FillInSpace("ADMINSYS", 10)), "LOGINID", False, False)
        SysVar.TPasswdTable.PutString("Rights", "2=V")
        SysVar.TPasswdTable.Post()
        Assert.True(SysFunc.ScrAccess(2, "VW"))
        Dim nShown As Integer = 0
        Dim lW As Boolean = True
        Dim lOther As Boolean = True
        TestHelp.Answer(Sub()
                            lW = SysFunc.ScrAccess(2, "W")
                            lOther = SysFunc.ScrAccess(3, "WV")
                        End Sub, Sub(f)
                                     nShown += 1
                                     f.Close()
                                 End Sub)
        Assert.False(lW)
        Assert.False(lOther)
        Assert.Equal(2, nShown)
    End Sub

    <Fact>
    Public Sub KeysQuotedPaddedAndNextKeys()
        Dim nId As Long = SysFunc.ReturnCustID()
        ' Safe to call twice: nothing is used up until a row holds the key.
        Assert.Equal(nId, SysFunc.ReturnCustID())
        SysVar.TCustomerTable.Insert()
        SysVar.TCustomerTable.PutInt64("Cust_Id", nId)
        SysVar.TCustomerTable.PutString("Cust_Code", "O'NEIL")
        SysVar.TCustomerTable.PutString("Company", "O'Neil Freight")
        SysVar.TCustomerTable.Post()
        Assert.Equal(nId + 1, SysFunc.ReturnCustID())
        ' A quote inside a key and a padded key both find the row.
        Assert.Equal("O'Neil Freight", SysFunc.GetCustomerName("O'NEIL"))
        Assert.Equal("O'Neil Freight", SysFunc.GetCustomerName(SysFunc.FillInSpace("o'neil", 20)))
        Assert.Equal("", SysFunc.GetCustomerName("NONE"))
        Assert.Equal("'A ''B'''", SysFunc.PrepareStr("A 'B'"))
    End Sub

    <Fact>
    Public Sub DateTextBoundsKeepTheWholeDay()
        Dim dDay As Date = #5/1/2026#
        SysVar.TInvoiceTable.Insert()
        SysVar.TInvoiceTable.PutInt64("Invoice", SysFunc.ReturnNextInvNo())
        SysVar.TInvoiceTable.PutDateTime("InvDate", dDay.AddHours(17))
        SysVar.TInvoiceTable.Post()
        Assert.Equal("2026-05-01", SysFunc.RetDBDateFormat(dDay))
        Assert.Equal("2026-05-01 23:59:59", SysFunc.RetDBDateFormatTime(dDay))
        ' An invoice dated 5 pm on the To day is inside [day, day] and outside the next day.
        SysVar.TInvoiceTable.SetFilter("INVDATE >= '" & SysFunc.RetDBDateFormat(dDay) & "' AND INVDATE <= '" & SysFunc.RetDBDateFormatTime(dDay) & "'", True)
        SysVar.TInvoiceTable.First()
        Assert.False(SysVar.TInvoiceTable.EndOfTable)
        SysVar.TInvoiceTable.SetFilter("INVDATE >= '" & SysFunc.RetDBDateFormat(dDay.AddDays(1)) & "'", True)
        SysVar.TInvoiceTable.First()
        Assert.True(SysVar.TInvoiceTable.EndOfTable)
        SysVar.TInvoiceTable.ResetFilter()
    End Sub

    <Fact>
    Public Sub InvoiceStatusFollowsItsTransactions()
        Dim nInv As Long = SysFunc.ReturnNextInvNo()
        SysVar.TInvoiceTable.Insert()
        SysVar.TInvoiceTable.PutInt64("Invoice", nInv)
        SysVar.TInvoiceTable.PutString("Cust_Code", "CUST1")
        SysVar.TInvoiceTable.PutString("InvStatus", "DUE")
        SysVar.TInvoiceTable.PutBoolean("Posted", True)
        SysVar.TInvoiceTable.Post()
        AddTrans(nInv, "I", 100.0, #3/2/2026#)
        AddTrans(nInv, "P", -60.0, #3/10/2026#)
        SysFunc.PostInvStatus(nInv)
        Assert.Equal("DUE  ", DBFOpen.GetStrData(SysVar.TInvoiceTable, "InvStatus"))
        Assert.Equal(40.0, SysFunc.GetInvoiceBalance(nInv))
        Assert.Equal(40.0, SysFunc.GetCustomerBalance("CUST1", "CDN"))
        Assert.True(SysFunc.IsInvoicePosted(nInv))
        Assert.True(SysFunc.AllTransInCurrentPeriod(nInv))
        ' A balance of 0.05 or less counts as paid, with the last payment's date.
        AddTrans(nInv, "P", -39.96, #3/20/2026#)
        SysFunc.PostInvStatus(nInv)
        Assert.Equal("PAID ", DBFOpen.GetStrData(SysVar.TInvoiceTable, "InvStatus"))
        Assert.Equal(0.0, DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OutStand"))
        Assert.Equal(#3/20/2026#, CDate(SysVar.TInvoiceTable.Get("PayDate").Value))
        ' A row dated before the period makes the invoice not wholly in it.
        AddTrans(nInv, "X", 0.0, #12/30/2025#)
        Assert.False(SysFunc.AllTransInCurrentPeriod(nInv))
    End Sub

    <Fact>
    Public Sub GridLayoutIsKeptPerUser()
        Dim cFile As String = SysFunc.ReturnUserDataPath() & "TESTGRID.txt"
        Assert.False(SysFunc.ExistGridLayout("TESTGRID"))
        ' Saved under another case, as some screens spell it.
        File.WriteAllText(SysFunc.ReturnUserDataPath() & "TestGrid.txt", "layout 1")
        SysFunc.SaveGridLayOut("TESTGRID")
        File.Delete(SysFunc.ReturnUserDataPath() & "TestGrid.txt")
        Assert.True(SysFunc.ExistGridLayout("TESTGRID"))
        Assert.Equal("layout 1", File.ReadAllText(cFile))
        File.Delete(cFile)
    End Sub

    <Fact>
    Public Sub ChequeAmountInWords()
        Assert.Equal("One Thousand Two Hundred Thirty-Four Dollars and 56/100", DollText.Write_Num(1234.56))
        Assert.Equal("One Dollar and 00/100", DollText.Write_Num(0.999))
        Assert.Equal("Two Million Fifteen Dollars and 05/100", DollText.Write_Num(2000015.05))
        Assert.Equal("Zero Dollars and 00/100", DollText.Write_Num(0))
    End Sub

End Class
