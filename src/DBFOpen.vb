' Reads typed values from VistaDB direct-access tables, substituting a default when a field is
' null, and locks the current row of a table. It also builds connection strings, opens the
' database and every application table into shared SysVar fields, and closes them again. It checks
' a posting date against the fiscal period stored in the system values table. OpenAllDbf must
' succeed before OpenOneFile, CloseAllFiles or ValidatePostDate are used, because they rely on
' SysVar.VDatabase and the table fields it fills.
Imports VistaDB
Imports VistaDB.DDA
Imports VistaDB.Provider
Imports VistaDB.Diagnostic
Imports System.IO
Imports System.Environment
Imports System.Data.Common
Imports Microsoft
Imports System.Data.OleDb
Imports System.Reflection

Module DBFOpen

#Region "StringData"

    ''' <summary>
    ''' Returns the field value converted implicitly to String, or a single space when the field is
    ''' null; a VistaDBException shows a message box and also yields the single space, while other
    ''' exceptions reach the caller.
    ''' </summary>
    Public Function GetStrData(ByVal tTable As IVistaDBTable, ByVal cFieldName As String) As String
        Dim cTemp As String
        ' Set before the Try so that the error path returns a single space.
        cTemp = " "
        Try
            If tTable.Get(cFieldName.ToString).IsNull Then
                cTemp = " "
            Else
                cTemp = tTable.Get(cFieldName.ToString).Value
            End If
        Catch ex As VistaDBException
            MsgBox(ex.Message & " Error in reading data", MsgBoxStyle.Critical, "Read failed")
        End Try
        Return cTemp.ToString
    End Function

#End Region

#Region "DoubleData"

    ''' <summary>
    ''' Null gives 0; there is no Try, so an unknown field name or a value CDbl cannot convert
    ''' throws to the caller.
    ''' </summary>
    Public Function GetDoubleData(ByVal tTable As IVistaDBTable, ByVal cFieldName As String) As Double

        Dim dTmp As Double

        If tTable.Get(cFieldName.ToString).IsNull Then
            dTmp = 0
        Else
            dTmp = CDbl(tTable.Get(cFieldName.ToString).Value)
        End If
        Return dTmp

    End Function


#End Region
#Region "Int64Data"
    ''' <summary>
    ''' Null gives 0; CLng rounds fractions to the nearest even integer, so 2.5 becomes 2 and 3.5
    ''' becomes 4.
    ''' </summary>
    Public Function GetInt64Data(ByVal tTable As IVistaDBTable, ByVal cFieldName As String) As Int64

        Dim xTmp As Int64

        If tTable.Get(cFieldName.ToString).IsNull Then
            xTmp = 0
        Else
            xTmp = CLng(tTable.Get(cFieldName.ToString).Value)
        End If
        Return xTmp

    End Function


#End Region
#Region "Int32Data"
    ''' <summary>
    ''' Null gives 0; CInt rounds like CLng and throws OverflowException for values outside the
    ''' Int32 range.
    ''' </summary>
    Public Function GetInt32Data(ByVal tTable As IVistaDBTable, ByVal cFieldName As String) As Integer

        Dim eTmp As Integer

        If tTable.Get(cFieldName.ToString).IsNull Then
            eTmp = 0
        Else
            eTmp = CInt(tTable.Get(cFieldName.ToString).Value)
        End If
        Return eTmp

    End Function


#End Region
#Region "BooleanData"
    ''' <summary>
    ''' Null gives False; otherwise the stored value is converted implicitly to Boolean.
    ''' </summary>
    Public Function GetBooleanData(ByVal tTable As IVistaDBTable, ByVal cFieldName As String) As Boolean

        Dim bTmp As Boolean

        If tTable.Get(cFieldName.ToString).IsNull Then
            bTmp = False
        Else
            bTmp = tTable.Get(cFieldName.ToString).Value
        End If
        Return bTmp

    End Function

#End Region

#Region "DateData"

    ''' <summary>
    ''' Null gives today's date at midnight, so a caller cannot tell a null field from a stored
    ''' value equal to today.
    ''' </summary>
    Public Function GetData(ByVal tTable As IVistaDBTable, ByVal cFieldName As String) As Date

        Dim dTmp As Date

        If tTable.Get(cFieldName.ToString).IsNull Then
            dTmp = Now.Date
        Else
            dTmp = CDate(tTable.Get(cFieldName.ToString).Value)
        End If
        Return dTmp

    End Function
#End Region

#Region "LockRecord"
    Public Function LockRecord(ByVal tTable As IVistaDBTable, ByVal cMsg As String) As Boolean
        Dim bReturn As Boolean = True
        Try
            ' Needs the table to be positioned on a row, because the lock targets CurrentRow's
            ' RowId.
            tTable.Lock(tTable.CurrentRow.RowId)
        Catch ex As VistaDBException
            ' Any VistaDBException (ErrorId 164 when another user holds the row) returns False and
            ' shows a message.
            bReturn = False
            MsgBox(ex.Message & " Lock failed", MsgBoxStyle.Critical, "Record lock failed")
        End Try
        Return bReturn
    End Function
#End Region



#Region "ConnectionStrings"

    ''' <summary>
    ''' Sets the connection string from ConStr, opens the connection the caller passed in and
    ''' returns that same object, so the caller must close it.
    ''' </summary>
    Public Function ReturnConn(ByVal Conn As VistaDBConnection, ByVal cR As String) As VistaDBConnection
        Conn.ConnectionString = ConStr(cR)
        Conn.Open()
        Return Conn
    End Function

    ''' <summary>
    ''' The mode letter is compared case-insensitively: "R" gives shared read-only with pooling of 1
    ''' to 100 connections, "W" gives shared read-write, and "E" gives exclusive read-write; any
    ''' other letter leaves the builder's default open mode and no pooling.
    ''' </summary>
    Public Function ConStr(ByVal cRead As String) As String

        Dim ConSB As New VistaDBConnectionStringBuilder

        ' Path and name are trimmed and joined with nothing between them, so the path must end
        ' with a separator: " D:\Data\ " with "Main.vdb3 " gives "D:\Data\Main.vdb3".
        ConSB.DataSource = SysVar.iDataFilePath.ToString.Trim & SysVar.iDataFileName.ToString.Trim

        If cRead.ToString.ToUpper = "R" Then
            ConSB.OpenMode = VistaDBDatabaseOpenMode.NonexclusiveReadOnly
        End If


        If cRead.ToString.ToUpper = "W" Then
            ConSB.OpenMode = VistaDBDatabaseOpenMode.NonexclusiveReadWrite
        End If

        If cRead.ToString.ToUpper = "E" Then
            ConSB.OpenMode = VistaDBDatabaseOpenMode.ExclusiveReadWrite
        End If

        ' Pooling is enabled only for the read-only mode.
        If cRead.ToString.ToUpper = "R" Then
            ConSB.Pooling = True
            ConSB.MinPoolSize = 1
            ConSB.MaxPoolSize = 100
        End If

        Return ConSB.ConnectionString


    End Function

#End Region

#Region "DatabaseOpen"

    ''' <summary>
    ''' Uses the database opened by OpenAllDbf; it fails if SysVar.VDatabase has not been set.
    ''' </summary>
    Public Function OpenOneFile(ByVal cFile As String) As IVistaDBTable
        Dim tTable As IVistaDBTable
        ' if false the table he works on, MUST be closed, "True" and you leave it open, until you have explicitly closed it

        tTable = SysVar.VDatabase.OpenTable(cFile.ToString, False, False)

        Return tTable
    End Function
    ''' <summary>
    ''' Closes each shared table, then clears the connection pools, then closes the database, so
    ''' tables are closed before their database. Every field listed must have been filled by
    ''' OpenAllDbf.
    ''' </summary>
    Public Function CloseAllFiles() As Boolean
        SysVar.TCashTable.Close()
        SysVar.TCustomerTable.Close()
        SysVar.TDriverTable.Close()
        SysVar.TInvDetTable.Close()
        SysVar.TInvoiceTable.Close()
        SysVar.TMTypeTable.Close()
        SysVar.TSysValueTable.Close()
        SysVar.TOffSetTable.Close()
        SysVar.TTruckTable.Close()
        SysVar.TPayTypeTable.Close()
        SysVar.TTransTable.Close()
        SysVar.TTrMaintTable.Close()
        SysVar.TPasswdTable.Close()
        SysVar.TSalesManTable.Close()
        SysVar.TTrailerTable.Close()
        SysVar.TEqMaintTable.Close()
        SysVar.TOtherMaintTable.Close()
        SysVar.TOtherEqTable.Close()
        SysVar.TOwnerTable.Close()
        SysVar.TJobNoTable.Close()
        SysVar.TTerminalTable.Close()
        SysVar.TDrPayTable.Close()
        SysVar.TDrAmtTable.Close()
        SysVar.TDrPayHeadTable.Close()
        SysVar.TVendorTable.Close()
        SysVar.TPayableTable.Close()
        SysVar.TPayCashTable.Close()
        SysVar.TAPTypeTable.Close()
        SysVar.TPayDetTable.Close()
        SysVar.TGrLayoutTable.Close()
        SysVar.TInvTypeTable.Close()
        SysVar.THourlyTable.Close()
        SysVar.THDetTable.Close()
        SysVar.TJobDetTable.Close()
        SysVar.TBookingTable.Close()
        SysVar.TCityTable.Close()
        SysVar.TCellProvTable.Close()
        SysVar.TTxtMsgTable.Close()
        SysVar.TCInvDocTable.Close()
        SysVar.TAddrTable.Close()
        ' Clears pooled provider connections, such as those built by ConStr with "R", before the
        ' database itself is closed.
        VistaDBConnection.ClearAllPools()
        SysVar.VDatabase.Close()
    End Function

    ''' <summary>
    ''' Opens the database shared read-write and creates the ADDR and CITY tables from XML when they
    ''' are missing. It then opens the forty named tables into SysVar fields. It returns False only
    ''' when opening the database throws a VistaDBException. Errors from ImportXml or OpenTable are
    ''' not caught.
    ''' </summary>
    Public Function OpenAllDbf() As Boolean
        Dim bReturn As Boolean
        bReturn = True

        ' The array has slots 0 to 40, and slot 0 is never used. Adding a table means growing the
        ' array and the loop bound, adding a Case and a SysVar field, and adding a Close in
        ' CloseAllFiles.
        Dim cFile(40) As String
        Dim iCnt As Integer
        Try
            SysVar.VDatabase =
                VistaDBEngine.Connections.OpenDDA() _
                   .OpenDatabase(SysVar.iDataFilePath.ToString & SysVar.iDataFileName.ToString,
                                 VistaDBDatabaseOpenMode.NonexclusiveReadWrite, Nothing)

        Catch ex As VistaDBException
            bReturn = False
            ' Any VistaDBException lands here, whatever its cause, and no tables are opened.
            MsgBox("CANNOT Open Database. Database locked by Another User.", MsgBoxStyle.Critical, "System Data File Access")
        End Try

        If bReturn = False Then
            Return bReturn
        End If

        ' The imports must run before the loop, because slots 35 and 37 open ADDR and CITY.
        If Not SysVar.VDatabase.ContainsTable("ADDR") Then
            SysVar.VDatabase.ImportXml(Application.StartupPath & "\ADDR.XML", VistaDBXmlReadMode.IgnoreSchema, True)
        End If
        If Not SysVar.VDatabase.ContainsTable("CITY") Then
            SysVar.VDatabase.ImportXml(Application.StartupPath & "\CITY.XML", VistaDBXmlReadMode.IgnoreSchema, True)
        End If

        bReturn = True
        cFile(1) = "CASH"
        cFile(2) = "CUSTOMER"
        cFile(3) = "DRIVER"
        cFile(4) = "INVDET"
        cFile(5) = "INVOICE"

        cFile(6) = "MTYPE"
        cFile(7) = "OFFSET"

        cFile(8) = "PASSWD"
        cFile(9) = "PAYTYPE"
        cFile(10) = "SYSVALUE"
        cFile(11) = "TRANS"

        cFile(12) = "TRMAINT"
        cFile(13) = "TRUCK"
        cFile(14) = "SALESMAN"
        cFile(15) = "EQMAINT"
        cFile(16) = "TRAILER"
        cFile(17) = "OTHEREQ"
        cFile(18) = "OTHERMAINT"
        cFile(19) = "OWNER"

        cFile(20) = "JOBNO"


        cFile(21) = "TERMINAL"
        cFile(22) = "DRPAY"
        cFile(23) = "DRAMT"
        cFile(24) = "DRPAYHEAD"
        cFile(25) = "VENDOR"
        cFile(26) = "PAYABLE"
        cFile(27) = "PAYDET"
        cFile(28) = "PAYCASH"
        cFile(29) = "APTYPE"
        cFile(30) = "GRLAYOUT"
        cFile(31) = "INVTYPE"
        cFile(32) = "HOURLY"
        cFile(33) = "HDET"
        cFile(34) = "JOBDET"
        cFile(35) = "ADDR"
        cFile(36) = "BOOKING"
        cFile(37) = "CITY"
        cFile(38) = "CELLPROV"
        cFile(39) = "TXTMSG"
        cFile(40) = "CINVDOC"

        For iCnt = 1 To 40
            ' Each name maps to its own SysVar field; a name with no matching Case would be
            ' skipped without any error.
            Select Case cFile(iCnt).ToString

                Case "CASH"
                    SysVar.TCashTable = OpenOneFile("CASH")
                Case "DRIVER"
                    SysVar.TDriverTable = OpenOneFile("DRIVER")
                Case "INVDET"
                    SysVar.TInvDetTable = OpenOneFile("INVDET")

                Case "CUSTOMER"
                    SysVar.TCustomerTable = OpenOneFile("CUSTOMER")
                Case "PASSWD"
                    SysVar.TPasswdTable = OpenOneFile("PASSWD")
                Case "INVOICE"
                    SysVar.TInvoiceTable = OpenOneFile("INVOICE")

                Case "SYSVALUE"
                    SysVar.TSysValueTable = OpenOneFile("SYSVALUE")
                Case "MTYPE"
                    SysVar.TMTypeTable = OpenOneFile("MTYPE")
                Case "TRUCK"
                    SysVar.TTruckTable = OpenOneFile("TRUCK")
                Case "OFFSET"
                    SysVar.TOffSetTable = OpenOneFile("OFFSET")
                Case "PAYTYPE"
                    SysVar.TPayTypeTable = OpenOneFile("PAYTYPE")
                Case "TRANS"
                    SysVar.TTransTable = OpenOneFile("TRANS")
                Case "TRMAINT"
                    SysVar.TTrMaintTable = OpenOneFile("TRMAINT")
                Case "SALESMAN"
                    SysVar.TSalesManTable = OpenOneFile("SALESMAN")
                Case "EQMAINT"
                    SysVar.TEqMaintTable = OpenOneFile("EQMAINT")
                Case "TRAILER"
                    SysVar.TTrailerTable = OpenOneFile("TRAILER")
                Case "OTHEREQ"
                    SysVar.TOtherEqTable = OpenOneFile("OTHEREQ")
                Case "OTHERMAINT"
                    SysVar.TOtherMaintTable = OpenOneFile("OTHERMAINT")
                Case "OWNER"
                    SysVar.TOwnerTable = OpenOneFile("OWNER")

                Case "JOBNO"
                    SysVar.TJobNoTable = OpenOneFile("JOBNO")


                    'AR SECTION

                Case "TERMINAL"
                    SysVar.TTerminalTable = OpenOneFile("TERMINAL")

                Case "DRPAY"
                    SysVar.TDrPayTable = OpenOneFile("DRPAY")

                Case "DRAMT"
                    SysVar.TDrAmtTable = OpenOneFile("DRAMT")

                Case "DRPAYHEAD"
                    SysVar.TDrPayHeadTable = OpenOneFile("DRPAYHEAD")
                Case "VENDOR"
                    SysVar.TVendorTable = OpenOneFile("VENDOR")
                Case "PAYABLE"
                    SysVar.TPayableTable = OpenOneFile("PAYABLE")
                Case "PAYCASH"
                    SysVar.TPayCashTable = OpenOneFile("PAYCASH")
                Case "PAYDET"
                    SysVar.TPayDetTable = OpenOneFile("PAYDET")
                Case "APTYPE"
                    SysVar.TAPTypeTable = OpenOneFile("APTYPE")
                Case "INVTYPE"
                    SysVar.TInvTypeTable = OpenOneFile("INVTYPE")
                Case "HDET"
                    SysVar.THDetTable = OpenOneFile("HDET")
                Case "HOURLY"
                    SysVar.THourlyTable = OpenOneFile("HOURLY")
                Case "JOBDET"
                    SysVar.TJobDetTable = OpenOneFile("JOBDET")
                Case "ADDR"
                    SysVar.TAddrTable = OpenOneFile("ADDR")
                Case "BOOKING"
                    SysVar.TBookingTable = OpenOneFile("BOOKING")
                Case "CITY"
                    SysVar.TCityTable = OpenOneFile("CITY")

                Case "CELLPROV"
                    SysVar.TCellProvTable = OpenOneFile("CELLPROV")
                Case "TXTMSG"
                    SysVar.TTxtMsgTable = OpenOneFile("TXTMSG")
                Case "CINVDOC"
                    SysVar.TCInvDocTable = OpenOneFile("CINVDOC")

                Case "GRLAYOUT"
                    SysVar.TGrLayoutTable = OpenOneFile("GRLAYOUT")

            End Select
        Next iCnt

        ' Clearing the locals does not change the result.
        cFile = Nothing
        iCnt = 0
        Return bReturn
    End Function

#End Region

#Region "ValidatePostDate"
    ''' <summary>
    ''' Reads FiscalStart and FiscalEnd from the first SYSVALUE row and accepts the date when it
    ''' falls inside that inclusive range. When the date is rejected, it shows a message, opens the
    ''' fiscal dates dialog and checks again against the values that may have changed.
    ''' </summary>
    Public Function ValidatePostDate(ByVal dPDate As Date) As Boolean
        Dim bReturn As Boolean = False
        SysVar.TSysValueTable.First()

        ' VB's And evaluates both sides, so both fields are always read; a null bound leaves
        ' bReturn False.
        If Not SysVar.TSysValueTable.Get("FiscalStart").IsNull And Not SysVar.TSysValueTable.Get("FiscalEnd").IsNull Then
            If dPDate.Date >= SysVar.TSysValueTable.Get("FiscalStart").Value And dPDate.Date <= SysVar.TSysValueTable.Get("FiscalEnd").Value Then
                bReturn = True
                'if fiscal end is Date entered, display message to chagne
                If dPDate.Date = SysVar.TSysValueTable.Get("FiscalEnd").Value Then
                    If Today.Date > SysVar.TSysValueTable.Get("FiscalEnd").Value Then
                        If MsgBox("Move Transaction Date forward to Current Date and Postings period?", MsgBoxStyle.YesNo, "Transaction Posting Date") = MsgBoxResult.Yes Then
                            bReturn = False
                        End If
                    End If
                End If
            End If
        End If

        If bReturn = False Then

            ' Reached when the date is out of range, a bound is null, or the user answered Yes
            ' above.
            MsgBox("Please set System Transactions Postings period.", MsgBoxStyle.Critical, "Transaction Posting Date")
            ' The wait cursor covers loading the dialog and is reset once it closes.
            Cursor.Current = Cursors.WaitCursor
            Dim frmFiscal As New FrmFiscalDates
            frmFiscal.ShowDialog()
            frmFiscal.Dispose()
            Cursor.Current = Cursors.Default
        End If

        ' Re-reads the first row because the dialog may have changed the fiscal dates. The second
        ' check can only turn False into True, so after Yes with unchanged dates a Dec 31 date is
        ' accepted.
        SysVar.TSysValueTable.First()
        If Not SysVar.TSysValueTable.Get("FiscalStart").IsNull And Not SysVar.TSysValueTable.Get("FiscalEnd").IsNull Then
            If dPDate.Date >= SysVar.TSysValueTable.Get("FiscalStart").Value And dPDate.Date <= SysVar.TSysValueTable.Get("FiscalEnd").Value Then
                bReturn = True
            End If
        End If

        Return bReturn
    End Function
#End Region

End Module
