Imports VistaDB.Provider

''' <summary>
''' The table lists, look-ups and global code changes, each through the job it does for its
''' caller.
''' </summary>
Public Class FormsTablesTests
    Implements IDisposable

    Public Sub New()
        TestHelp.OpenNewSet()
        ' The read connection, as FrmMain opens it after the log in.
        SysVar.TCon = DBFOpen.ReturnConn(SysVar.TCon, "R")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        SysVar.TCon.Close()
        TestHelp.CloseSet()
    End Sub

    Private Shared Function Ctl(Of T As Control)(ByVal f As Form, ByVal cName As String) As T
        Return CType(f.Controls.Find(cName, True)(0), T)
    End Function

    ''' <summary>Clicks the button of a message box or dialog whose text is one of cTexts.</summary>
    Private Shared Sub Press(ByVal f As Form, ParamArray cTexts() As String)
        For Each b As Button In f.Controls.OfType(Of Button)()
            If cTexts.Contains(b.Text.Replace("&", "")) Then b.PerformClick() : Exit Sub
        Next
        f.Close()
    End Sub

    Private Shared Function Count(ByVal cSql As String) As Long
        Dim ds As New DataSet
        Using da As New VistaDBDataAdapter(cSql, SysVar.TCon)
            da.Fill(ds, "N")
        End Using
        Return CLng(ds.Tables("N").Rows(0)(0))
    End Function

    <Fact>
    Public Sub FrmTruck_ShowsTruckAddedThroughTruckEdit()
        Using f As New FrmTruck
            f.Show()
            TestHelp.Answer(Sub() Ctl(Of Button)(f, "btnAdd").PerformClick(),
                            Sub(d)
                                Ctl(Of TextBox)(d, "txtUnitNo").Text = "T100"
                                Ctl(Of TextBox)(d, "txtVIN").Text = "VIN100"
                                Ctl(Of Button)(d, "btnSave").PerformClick()
                            End Sub)
            Assert.Equal("T100", SysVar.iRetVal)
            Dim g = Ctl(Of C1.Win.C1TrueDBGrid.C1TrueDBGrid)(f, "DbGTruck")
            Assert.Equal("T100", g(g.Row, 0).ToString.Trim)
            Assert.Equal("VIN100", g(g.Row, 1).ToString.Trim)
        End Using
    End Sub

    <Fact>
    Public Sub LookCust_ReturnsPickedCode()
        With SysVar.TCustomerTable
            .Insert() : .PutString("Cust_Code", "ACME") : .PutString("Company", "ACME LTD") : .Post()
            .Insert() : .PutString("Cust_Code", "BETA") : .PutString("Company", "BETA INC") : .Post()
        End With
        SysVar.iStrData = " "
        Using f As New LookCust("BE")
            Dim r As DialogResult
            TestHelp.Answer(Sub() r = f.ShowDialog(), Sub(d) Ctl(Of Button)(d, "btnSelect").PerformClick())
            Assert.Equal(DialogResult.OK, r)
        End Using
        Assert.Equal("BETA", SysVar.iStrData)
    End Sub

    ''' <summary>Select on an empty search result picks nothing: the dialog stays open, and Exit
    ''' then hands back no code, not the one picked before.</summary>
    <Fact>
    Public Sub LookTerm_SelectOnEmptyListReturnsNoCode()
        SysVar.iStrData = "DOCK1"
        Dim rSelect As DialogResult
        Dim r As DialogResult
        Using f As New LookTerm("ZZ")
            TestHelp.Answer(Sub() r = f.ShowDialog(),
                            Sub(d)
                                Ctl(Of Button)(d, "btnSelect").PerformClick()
                                rSelect = d.DialogResult
                                Ctl(Of Button)(d, "BtnExit").PerformClick()
                            End Sub)
        End Using
        Assert.Equal(DialogResult.None, rSelect)
        Assert.Equal(DialogResult.No, r)
        Assert.Equal(" ", SysVar.iStrData)
    End Sub

    ''' <summary>A list whose query keeps failing shows its error with Retry and Cancel: Retry runs
    ''' the query again, Cancel leaves the screen open with an empty list.</summary>
    <Fact>
    Public Sub FrmTerminal_SqlErrorOffersRetryAndCancel()
        SysVar.TCon.Close()
        Dim nBoxes As Integer = 0
        Using f As New FrmTerminal
            TestHelp.Answer(Sub() f.Show(),
                            Sub(d)
                                nBoxes += 1
                                ' A box with no way out would come back for ever: the connection
                                ' is given back after a few, so that such a run still ends.
                                If nBoxes = 4 Then SysVar.TCon.Open()
                                Press(d, If(nBoxes = 1, "Retry", "Cancel"))
                            End Sub)
            Assert.Equal(2, nBoxes)
            Assert.True(f.Visible)
            Assert.Equal(0, Ctl(Of C1.Win.C1TrueDBGrid.C1TrueDBGrid)(f, "DbGTerm").Splits(0).Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub LookTrOwn_SelectOnEmptyListKeepsDialogOpen()
        ' The ID an earlier look-up left behind.
        SysVar.iStrData = "OWN1"
        Using f As New LookTrOwn("ZZ")
            Dim r As DialogResult
            TestHelp.Answer(Sub() r = f.ShowDialog(),
                            Sub(d)
                                Ctl(Of Button)(d, "btnSelect").PerformClick()
                                If d.DialogResult = DialogResult.None Then Ctl(Of Button)(d, "BtnExit").PerformClick()
                            End Sub)
            Assert.Equal(DialogResult.No, r)
        End Using
    End Sub

    ''' <summary>A list whose query fails shows the error with Retry and Cancel: Cancel opens the
    ''' screen without rows, Retry runs the query again once the database answers.</summary>
    <Fact>
    Public Sub FrmOwn_FailingQueryCanBeCancelledOrRetried()
        With SysVar.TOwnerTable
            .Insert() : .PutString("OwnId", "O1") : .PutString("Name", "ONE") : .Post()
        End With
        Dim nBoxes As Integer
        SysVar.TCon.Close()
        Using f As New FrmOwn
            TestHelp.Answer(Sub() f.Show(),
                            Sub(d)
                                nBoxes += 1
                                ' Only so that a box without Cancel cannot repeat forever.
                                If nBoxes = 3 Then SysVar.TCon = DBFOpen.ReturnConn(SysVar.TCon, "R")
                                Press(d, "Cancel")
                            End Sub)
            Assert.Equal(1, nBoxes)
            Dim g = Ctl(Of C1.Win.C1TrueDBGrid.C1TrueDBGrid)(f, "DbGOwn")
            Assert.Equal(0, g.Splits(0).Rows.Count)

            TestHelp.Answer(Sub() Ctl(Of Button)(f, "btnBrowse").PerformClick(),
                            Sub(d)
                                SysVar.TCon = DBFOpen.ReturnConn(SysVar.TCon, "R")
                                Press(d, "Retry")
                            End Sub)
            Assert.Equal(1, g.Splits(0).Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub CustChg_RenamesCodeInEveryTable()
        With SysVar.TCustomerTable
            .Insert() : .PutString("Cust_Code", "OLD") : .PutString("Company", "OLD CO") : .Post()
        End With
        With SysVar.TInvoiceTable
            .Insert() : .PutInt64("Invoice", 1) : .PutString("Cust_Code", "OLD") : .Post()
        End With
        With SysVar.TBookingTable
            .Insert() : .PutString("Booking", "B1") : .PutString("Cust_Code", "X") : .PutString("ShipperId", "OLD") : .Post()
        End With
        With SysVar.TTransTable
            .Insert() : .PutInt64("TransNo", 1) : .PutString("CustCode", "OLD") : .Post()
        End With
        Using f As New CustChg
            f.Show()
            Ctl(Of TextBox)(f, "txtFromCustCode").Text = "OLD"
            Ctl(Of TextBox)(f, "txtToCustCode").Text = "NEW"
            TestHelp.Answer(Sub() Ctl(Of Button)(f, "btnChg").PerformClick(), Sub(d) Press(d, "Yes", "OK"))
        End Using
        Assert.Equal(0L, Count("SELECT COUNT(*) FROM CUSTOMER WHERE CUST_CODE = 'OLD'"))
        Assert.Equal(1L, Count("SELECT COUNT(*) FROM CUSTOMER WHERE CUST_CODE = 'NEW'"))
        Assert.Equal(1L, Count("SELECT COUNT(*) FROM INVOICE WHERE CUST_CODE = 'NEW'"))
        Assert.Equal(1L, Count("SELECT COUNT(*) FROM BOOKING WHERE SHIPPERID = 'NEW'"))
        Assert.Equal(1L, Count("SELECT COUNT(*) FROM TRANS WHERE CUSTCODE = 'NEW'"))
    End Sub

    <Fact>
    Public Sub CustChg_RefusesCodeAlreadyOnFile()
        With SysVar.TCustomerTable
            .Insert() : .PutString("Cust_Code", "OLD") : .Post()
            .Insert() : .PutString("Cust_Code", "NEW") : .Post()
        End With
        Dim cMsg As String = ""
        Using f As New CustChg
            f.Show()
            Ctl(Of TextBox)(f, "txtFromCustCode").Text = "OLD"
            Ctl(Of TextBox)(f, "txtToCustCode").Text = "NEW"
            TestHelp.Answer(Sub() Ctl(Of Button)(f, "btnChg").PerformClick(),
                            Sub(d)
                                cMsg &= d.Text & ";"
                                Press(d, "OK")
                            End Sub)
        End Using
        Assert.Equal("Customer Code Validation;", cMsg)
        Assert.Equal(1L, Count("SELECT COUNT(*) FROM CUSTOMER WHERE CUST_CODE = 'OLD'"))
    End Sub

    ''' <summary>Edit on the payable types list with no type on file opens nothing.</summary>
    <Fact>
    Public Sub FrmApType_EditWithEmptyListDoesNothing()
        Dim cShown As String = ""
        Using f As New FrmApType
            f.Show()
            TestHelp.Answer(Sub() Ctl(Of Button)(f, "btnEdit").PerformClick(),
                            Sub(d)
                                cShown &= d.Text & ";"
                                d.Close()
                            End Sub)
        End Using
        Assert.Equal("", cShown)
    End Sub

    ''' <summary>Other equipment maintenance: "Apply GST" on 300.00 charges GST 15.00, and a record
    ''' with manual taxes reopens with its flag and amounts and saves them unchanged.</summary>
    <Fact>
    Public Sub OeqMEdit_ChargesGstAndKeepsManualTaxes()
        OeqEdit(0, True, Sub(f) f.C1NAmount.Value = 300)
        Assert.Equal(15.0, DBFOpen.GetDoubleData(SysVar.TOtherMaintTable, "GST"))
        Assert.Equal(315.0, DBFOpen.GetDoubleData(SysVar.TOtherMaintTable, "Total"))

        OeqEdit(0, True, Sub(f)
                             f.ChkCalcTax.Checked = True
                             f.C1NAmount.Value = 300
                             f.C1NGST.Value = 1
                         End Sub)
        Dim nId As Long = CLng(SysVar.iRetVal)
        OeqEdit(nId, False, Sub(f) Assert.True(f.ChkCalcTax.Checked))
        Assert.Equal(1.0, DBFOpen.GetDoubleData(SysVar.TOtherMaintTable, "GST"))
        Assert.Equal(301.0, DBFOpen.GetDoubleData(SysVar.TOtherMaintTable, "Total"))
        Assert.True(DBFOpen.GetBooleanData(SysVar.TOtherMaintTable, "CalcTax"))
    End Sub

    ''' <summary>Opens OeqMEdit for unit E1, lets fill set its boxes, leaves the last box (which
    ''' recalculates the taxes) and saves.</summary>
    Private Shared Sub OeqEdit(ByVal nId As Long, ByVal lNew As Boolean, ByVal fill As Action(Of OeqMEdit))
        Using f As New OeqMEdit(nId, "E1", lNew)
            TestHelp.Answer(Sub()
                                f.Show()
                                Application.DoEvents()
                                f.C1NAmount.Focus()
                                fill(f)
                                f.C1NGST.Focus()
                                f.C1NOtherTax.Focus()
                                Application.DoEvents()
                                f.btnSave.PerformClick()
                            End Sub)
        End Using
    End Sub

    ''' <summary>A customer import whose ids are far below the stored next customer number
    ''' leaves that number as it was.</summary>
    <Fact>
    Public Sub ImpCust_KeepsHigherNextCustNo()
        SysVar.TSysValueTable.First()
        SysVar.TSysValueTable.PutInt64("NextCustNo", 5000)
        SysVar.TSysValueTable.Post()
        ' One sheet row as Load puts it in the grid: id, code, company, address, city line, phone.
        Dim dt As New DataTable
        For i As Integer = 1 To 6
            dt.Columns.Add("C" & i)
        Next
        dt.Rows.Add("10", "ACME", "ACME LTD", "1 MAIN ST", "VANCOUVER BC V6B 1A1", "604-555-1234")
        Using f As New ImpCust("CUST")
            f.Show()
            f.C1FCNExcel.DataSource = dt
            f.C1NFromRow.Value = 1
            f.C1NToRow.Value = 1
            TestHelp.Answer(Sub() f.btnImport.PerformClick())
        End Using
        Assert.Equal(1L, Count("SELECT COUNT(*) FROM CUSTOMER WHERE CUST_ID = 10"))
        Assert.Equal(5000L, Count("SELECT NEXTCUSTNO FROM SYSVALUE"))
    End Sub
End Class
