Imports System.IO
Imports VistaDB
Imports VistaDB.DDA
Imports VistaDB.Provider
Imports VistaDB.Diagnostic

''' <summary>
''' The program's data code (DBFOpen, SysFunc) on the database stand-in, over a copy of the shipped
''' data set: typed and padded values, index walks after Find, filters, row locks, exclusive opens,
''' SQL beside the table cursors, and the shipped XML transfer files.
''' </summary>
Public Class VistaDbTests

    ''' <summary>
    ''' Inserts a DUE invoice header in CDN for the given number and customer, with no date or
    ''' totals, so the status and balance tests start from a known row.
    ''' </summary>
    Private Shared Sub AddInvoice(ByVal nInv As Long, ByVal cCust As String)
        With SysVar.TInvoiceTable
            .Insert()
            .PutInt64("Invoice", nInv)
            .PutString("Cust_Code", cCust)
            .PutString("InvStatus", "DUE")
            .PutString("Currency", "CDN")
            .Post()
            ' Frees this row's lock once it is posted, so a later LockRecord from this handle or
            ' from a second handle starts from an unlocked row.
            .Unlock(.CurrentRow.RowId)
        End With
    End Sub

    ''' <summary>
    ''' Writes one posted TRANS row with an explicit number, so walk-order assertions can name rows
    ''' by TransNo: payments carry negative totals.
    ''' </summary>
    Private Shared Sub AddTrans(ByVal nTransNo As Long, ByVal nInv As Long, ByVal cCust As String, ByVal cKind As String, ByVal dDate As Date, ByVal nTotal As Double)
        With SysVar.TTransTable
            .Insert()
            .PutInt64("TransNo", nTransNo)
            .PutInt64("Invoice", nInv)
            .PutString("CustCode", cCust)
            .PutString("TransType", cKind)
            .PutDateTime("TransDate", dDate)
            .PutString("Currency", "CDN")
            .PutDouble("Total", nTotal)
            .PutBoolean("Posted", True)
            .Post()
            .Unlock(.CurrentRow.RowId)
        End With
    End Sub

    ''' <summary>Invoice 7001 (CUST1): invoiced 100, paid 30 on Jan 20 at 15:30; invoice 7002
    ''' (CUST2) lies between its rows in insert order.</summary>
    Private Shared Sub AddTwoInvoices()
        ' The two headers come first, so every TRANS row below points to an existing invoice.
        AddInvoice(7001, "CUST1")
        AddInvoice(7002, "CUST2")
        AddTrans(1, 7001, "CUST1", "I", #1/5/2026#, 100)
        AddTrans(2, 7002, "CUST2", "I", #1/6/2026#, 55)
        ' The 15:30 time falls inside the day, so the filter test keeps this row only because
        ' RetDBDateFormatTime reaches 23:59:59. For 7001, 100 - 30 leaves 70.
        AddTrans(3, 7001, "CUST1", "P", #1/20/2026 3:30:00 PM#, -30)
    End Sub

    <Fact>
    Public Sub OpenAllDbf_ShippedSet_GivesTypedPaddedValues_AndRefusesExclusiveOpen()
        ' cDir is kept so the same file can be opened again directly, beside the program's own
        ' handles.
        Dim cDir As String = TestHelp.OpenNewSet()
        Try
            SysVar.TSysValueTable.First()
            ' Reads the first SYSVALUE row as a typed Int64, not as text.
            Assert.Equal(10L, DBFOpen.GetInt64Data(SysVar.TSysValueTable, "SysUpdate"))
            Assert.IsType(Of Date)(SysVar.TSysValueTable.Get("FiscalStart").Value)
            Assert.True(SysFunc.ScrAccess(1, "W"))
            Assert.Equal("ADMINSYS  ", DBFOpen.GetStrData(SysVar.TPasswdTable, "LoginId"))

            ' ReIndex and Backup open the file alone: refused while the set is open.
            Dim ex As VistaDBException = Assert.Throws(Of VistaDBException)(
                Function() VistaDBEngine.Connections.OpenDDA().OpenDatabase(cDir & "TEST.VDB5", VistaDBDatabaseOpenMode.ExclusiveReadWrite, Nothing))
            ' The engine refuses the exclusive open while the program's handles are open.
            Assert.Equal(117, ex.ErrorId)
            ' CloseSet frees every handle, so the same exclusive open now succeeds and is closed
            ' at once.
            TestHelp.CloseSet()
            VistaDBEngine.Connections.OpenDDA().OpenDatabase(cDir & "TEST.VDB5", VistaDBDatabaseOpenMode.ExclusiveReadWrite, Nothing).Close()
        Finally
            ' A second CloseSet does nothing, because it only closes when its open flag is set.
            TestHelp.CloseSet()
        End Try
    End Sub

    <Fact>
    Public Sub PostInvStatus_WalksOnlyTheInvoiceRows_FromTheFirstOne()
        TestHelp.OpenNewSet()
        Try
            AddTwoInvoices()
            SysFunc.PostInvStatus(7001)
            ' Only 7001's rows count: 100 invoiced less 30 paid is 70. Invoice 7002's 55, inserted
            ' between them, is not added.
            Assert.Equal(70.0, DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OutStand"))
            Assert.Equal("DUE  ", DBFOpen.GetStrData(SysVar.TInvoiceTable, "InvStatus"))
            ' PayDate holds the payment's date without its 15:30 time.
            Assert.Equal(#1/20/2026#, SysVar.TInvoiceTable.Get("PayDate").Value)

            ' The -70 payment brings the balance to 0, so the status turns to PAID, padded to the
            ' field's five characters.
            AddTrans(4, 7001, "CUST1", "P", #1/21/2026#, -70)
            SysFunc.PostInvStatus(7001)
            Assert.Equal("PAID ", DBFOpen.GetStrData(SysVar.TInvoiceTable, "InvStatus"))
            ' Walking 7001's rows leaves 7002 at its own 55.
            Assert.Equal(55.0, SysFunc.GetInvoiceBalance(7002))
        Finally
            TestHelp.CloseSet()
        End Try
    End Sub

    <Fact>
    Public Sub Filter_SetUnderOneIndex_HoldsForTheWalkAndFind_InAnother()
        TestHelp.OpenNewSet()
        Try
            AddTwoInvoices()
            ' Key values must be padded to the field's 20 characters, because the field stores
            ' them padded.
            Dim cCust1 As String = SysFunc.FillInSpace("CUST1", 20)
            With SysVar.TTransTable
                ' The filter is set while the date index is active, then the index is switched, to
                ' show the filter holds across the switch.
                .ActiveIndex = "TRANS_TDATECUST"
                ' The range from Jan 6 to Jan 20 23:59:59 drops row 1 (Jan 5) and keeps rows 2 and
                ' 3.
                .SetFilter("TRANSDATE >= '" & SysFunc.RetDBDateFormat(#1/6/2026#) & "' AND TRANSDATE <= '" & SysFunc.RetDBDateFormatTime(#1/20/2026#) &
                           "' AND POSTED = True AND CURRENCY = " & SysFunc.PrepareStr("CDN"), True)
                .ActiveIndex = "TRANS_CUSTCODE"
                Dim cSeen As String = ""
                .First()
                While Not .EndOfTable
                    cSeen &= DBFOpen.GetInt64Data(SysVar.TTransTable, "TransNo") & ","
                    .Next()
                End While
                ' Under the customer index, CUST1's remaining row 3 comes before CUST2's row 2.
                Assert.Equal("3,2,", cSeen)
                ' Under the filter, Find for CUST1 skips row 1 and lands on row 3.
                Assert.True(.Find("CUSTCODE:" & SysFunc.PrepareStr(cCust1), "TRANS_CUSTCODE", True, False))
                Assert.Equal(3L, DBFOpen.GetInt64Data(SysVar.TTransTable, "TransNo"))
                .ResetFilter()
                ' Once the filter is reset, the same Find lands on row 1, the first CUST1 row in
                ' this index.
                Assert.True(.Find("CUSTCODE:" & SysFunc.PrepareStr(cCust1), "TRANS_CUSTCODE", True, False))
                Assert.Equal(1L, DBFOpen.GetInt64Data(SysVar.TTransTable, "TransNo"))
            End With
        Finally
            ' Resets the filter even if an assertion failed, so the shared table is not left
            ' filtered.
            SysVar.TTransTable.ResetFilter()
            TestHelp.CloseSet()
        End Try
    End Sub

    <Fact>
    Public Sub LockRecord_RowHeldByAnotherHandle_IsRefusedUntilUnlocked()
        Dim cDir As String = TestHelp.OpenNewSet()
        Dim db2 As IVistaDBDatabase = Nothing
        Try
            AddInvoice(7001, "CUST1")
            ' A second, non-exclusive handle on the same file acts as another user with its own
            ' cursor on INVOICE.
            db2 = VistaDBEngine.Connections.OpenDDA().OpenDatabase(cDir & "TEST.VDB5", VistaDBDatabaseOpenMode.NonexclusiveReadWrite, Nothing)
            Dim tOther As IVistaDBTable = db2.OpenTable("INVOICE", False, False)
            Assert.True(tOther.Find("INVOICE:" & 7001, "INVOICE_INVOICE", False, False))
            ' The program's handle takes the row lock first.
            Assert.True(DBFOpen.LockRecord(SysVar.TInvoiceTable, "Invoice record"))

            Dim lGot As Boolean = True
            ' LockRecord on the other handle is refused. Answer closes any window it opens
            ' meanwhile, so the call returns.
            TestHelp.Answer(Sub() lGot = DBFOpen.LockRecord(tOther, "Invoice record"))
            Assert.False(lGot)

            ' Once the first handle releases the row, the other handle's lock succeeds.
            SysVar.TInvoiceTable.Unlock(SysVar.TInvoiceTable.CurrentRow.RowId)
            Assert.True(DBFOpen.LockRecord(tOther, "Invoice record"))
        Finally
            If db2 IsNot Nothing Then db2.Close()
            TestHelp.CloseSet()
        End Try
    End Sub

    <Fact>
    Public Sub SqlFill_AndUpdate_SeeTheTableCursorsWrites_AndTheyTheirs()
        TestHelp.OpenNewSet()
        Try
            AddTwoInvoices()
            ' SQL runs on the read connection, after rows were written through the table cursors.
            SysVar.TCon = DBFOpen.ReturnConn(SysVar.TCon, "R")
            Dim da As New VistaDBDataAdapter
            da.SelectCommand = New VistaDBCommand("SELECT * FROM TRANS WHERE CUSTCODE = @CUST AND POSTED = True ORDER BY TRANSDATE", SysVar.TCon)
            da.SelectCommand.Parameters.AddWithValue("@CUST", SysFunc.FillInSpace("CUST1", 20))
            Dim ds As New DataSet
            da.Fill(ds, "TRANS")
            Assert.Equal(2, ds.Tables("TRANS").Rows.Count)
            Assert.Equal("TRANSNO", ds.Tables("TRANS").Columns(0).ColumnName)
            ' ORDER BY TRANSDATE puts the Jan 5 invoice row first. The payment's 15:30 time comes
            ' back intact through SQL.
            Assert.Equal(#1/20/2026 3:30:00 PM#, ds.Tables("TRANS").Rows(1)("TRANSDATE"))

            ' A code change through a write connection, as CustMerge does it.
            Dim cn As New VistaDBConnection
            cn.ConnectionString = DBFOpen.ConStr("W")
            cn.Open()
            Dim daUp As New VistaDBDataAdapter
            daUp.UpdateCommand = New VistaDBCommand("UPDATE TRANS SET CUSTCODE = @to WHERE CUSTCODE = @from", cn)
            daUp.UpdateCommand.Parameters.AddWithValue("@to", SysFunc.FillInSpace("CUST9", 20))
            daUp.UpdateCommand.Parameters.AddWithValue("@from", SysFunc.FillInSpace("CUST1", 20))
            ' The command runs directly: the adapter only holds it. Both CUST1 rows are renamed.
            daUp.UpdateCommand.ExecuteNonQuery()
            cn.Close()

            ' The table cursor sees the write made through the SQL connection.
            Assert.True(SysVar.TTransTable.Find("CUSTCODE:" & SysFunc.PrepareStr(SysFunc.FillInSpace("CUST9", 20)), "TRANS_CUSTCODE", True, False))
            ' 70 is 100 less 30, both rows now under CUST9.
            Assert.Equal(70.0, SysFunc.GetCustomerBalance("CUST9", "CDN"))
        Finally
            SysVar.TCon.Close()
            TestHelp.CloseSet()
        End Try
    End Sub

    <Fact>
    Public Sub ShippedXmlFiles_CreateTheMissingAddrAndCityTables()
        ' OpenNewSet leaves a fresh copy in cDir with the data path settings pointing at it.
        ' Closing at once leaves the file free for the DROPs.
        Dim cDir As String = TestHelp.OpenNewSet()
        TestHelp.CloseSet()
        ' An older data file without the two tables.
        Dim cn As New VistaDBConnection
        cn.ConnectionString = DBFOpen.ConStr("W")
        cn.Open()
        Dim daUp As New VistaDBDataAdapter
        daUp.UpdateCommand = New VistaDBCommand("DROP TABLE ADDR", cn)
        daUp.UpdateCommand.ExecuteNonQuery()
        daUp.UpdateCommand = New VistaDBCommand("DROP TABLE CITY", cn)
        daUp.UpdateCommand.ExecuteNonQuery()
        cn.Close()

        ' What OpenAllDbf does with StartupPath's files when the tables are missing.
        Dim db As IVistaDBDatabase = VistaDBEngine.Connections.OpenDDA().OpenDatabase(cDir & "TEST.VDB5", VistaDBDatabaseOpenMode.NonexclusiveReadWrite, Nothing)
        Try
            ' Each table is first confirmed missing, then built from its XML file in the AR.exe
            ' folder.
            For Each cTable As String In {"ADDR", "CITY"}
                Assert.False(db.ContainsTable(cTable))
                db.ImportXml(Path.Combine(TestHelp.AppDir, cTable & ".XML"), VistaDBXmlReadMode.IgnoreSchema, True)
            Next
            Dim tAddr As IVistaDBTable = db.OpenTable("ADDR", False, False)
            tAddr.Insert()
            tAddr.PutInt64("LdId", 5)
            tAddr.PutString("Name", "DOCK A")
            tAddr.Post()
            ' Both the key and the stored name come padded to the field's 50 characters.
            Assert.True(tAddr.Find("NAME:" & SysFunc.PrepareStr(SysFunc.FillInSpace("DOCK A", 50)), "ADDR_NAME", False, False))
            Assert.Equal(SysFunc.FillInSpace("DOCK A", 50), DBFOpen.GetStrData(tAddr, "Name"))
            Assert.True(tAddr.Find("LDID:" & 5, "ADDR_LDID", False, False))
            Dim oNames As New List(Of String)
            For Each oIndex As IVistaDBIndexInformation In db.OpenTable("CITY", False, False).RegularIndexes
                oNames.Add(oIndex.Name)
            Next
            ' The index names are sorted, so the comparison does not depend on the order the
            ' engine lists them.
            oNames.Sort()
            Assert.Equal(New String() {"CITY_CITYNAME", "CITY_ID"}, oNames.ToArray)
        Finally
            ' This handle was opened here, not by OpenNewSet, so CloseSet would not close it.
            db.Close()
        End Try
    End Sub

End Class
