Imports VistaDB
Imports VistaDB.DDA
Imports VistaDB.Provider
Imports System.IO
Imports System.Globalization
Imports System.Text.RegularExpressions

''' <summary>
''' Functions shared by every screen: rights, session defaults, tax rates, key and date text,
''' names and balances, the next free keys, and the per-user files (grid layouts, logo).
''' </summary>
Module SysFunc

#Region "Rights"
    ''' <summary>
    ''' True when the logged-in user holds the rights asked for screen group nScrId. PASSWD.RIGHTS
    ''' holds "group=rights;..." e.g. "1=WV;2=V": "W" asks for write, "WV" or "VW" for write or
    ''' view. A refusal is shown here, since no caller shows one.
    ''' </summary>
    Public Function ScrAccess(ByVal nScrId As Integer, ByVal cMode As String) As Boolean
        Dim bReturn As Boolean = False
        Dim cRights As String = ""
        Dim cUser As String = FillInSpace(SysVar.iUserId.ToString.Trim.ToUpper, 10)

        If SysVar.TPasswdTable.Find("LOGINID:" & PrepareStr(cUser), "LOGINID", False, False) Then
            For Each cGroup As String In DBFOpen.GetStrData(SysVar.TPasswdTable, "Rights").Split(";"c)
                If cGroup.Contains("=") AndAlso Val(cGroup.Split("="c)(0)) = nScrId Then
                    cRights = cGroup.Split("="c)(1).Trim.ToUpper
                End If
            Next
        End If

        If cMode.ToString.Trim.ToUpper = "W" Then
            bReturn = cRights.Contains("W")
        Else
            bReturn = cRights.Contains("W") Or cRights.Contains("V")
        End If

        If bReturn = False Then
            MsgBox("Access denied. You do not have the rights for this function.", MsgBoxStyle.Critical, "Screen Access")
        End If
        Return bReturn
    End Function
#End Region

#Region "Defaults"
    ''' <summary>
    ''' Reloads the session values kept from SYSVALUE (first row): the company shown in the title
    ''' and the current tax names.
    ''' </summary>
    Public Sub LoadDefaults()
        SysVar.TSysValueTable.First()
        SysVar.iClientName = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        SysVar.iGstText = GetTaxText("GST", Now.Date)
        SysVar.iPstText = GetTaxText("PST", Now.Date)
    End Sub

    Public Function GetDefaultCurrency() As String
        Dim cCurr As String
        SysVar.TSysValueTable.First()
        cCurr = DBFOpen.GetStrData(SysVar.TSysValueTable, "Currency").ToString.Trim
        If cCurr.Length = 0 Then cCurr = "CDN"
        Return cCurr
    End Function

    ''' <summary>One field of the company settings, e.g. "PROVINCE".</summary>
    Public Function ReturnClientInfo(ByVal cField As String) As String
        SysVar.TSysValueTable.First()
        Return DBFOpen.GetStrData(SysVar.TSysValueTable, cField.ToString).ToString.Trim
    End Function

    ''' <summary>Default appointment (reservation) charge.</summary>
    Public Function GetReservationCharge() As Double
        SysVar.TSysValueTable.First()
        Return DBFOpen.GetDoubleData(SysVar.TSysValueTable, "ApptChg")
    End Function

    ''' <summary>Default fuel surcharge factor of a customer (0.12 is 12%).</summary>
    Public Function GetFuelSurCharge() As Double
        SysVar.TSysValueTable.First()
        Return DBFOpen.GetDoubleData(SysVar.TSysValueTable, "FsPer")
    End Function

    ''' <summary>True when invoices may be printed before they are posted.</summary>
    Public Function RetPrintOpenInv() As Boolean
        SysVar.TSysValueTable.First()
        Return DBFOpen.GetBooleanData(SysVar.TSysValueTable, "PrintOpen")
    End Function
#End Region

#Region "Tax"
    ''' <summary>
    ''' The tax name ("GST" or "PST" asks which) in force at dDate. One name is kept per tax, so it
    ''' is the same at any date; a blank name reads as the kind asked for.
    ''' </summary>
    Public Function GetTaxText(ByVal cKind As String, ByVal dDate As Date) As String
        Dim cName As String
        SysVar.TSysValueTable.First()
        If cKind.ToString.Trim.ToUpper = "PST" Then
            cName = DBFOpen.GetStrData(SysVar.TSysValueTable, "PstName").ToString.Trim
        Else
            cName = DBFOpen.GetStrData(SysVar.TSysValueTable, "GstName").ToString.Trim
        End If
        If cName.Length = 0 Then cName = cKind.ToString.Trim.ToUpper
        Return cName
    End Function

    ''' <summary>Federal tax rate as a fraction (0.05 is 5%) in force at dDate.</summary>
    Public Function GetGSTPercent(ByVal dDate As Date) As Double
        Return RateAt("GstDate", "GstRate", "OldGstRate", dDate)
    End Function

    ''' <summary>Provincial tax rate as a fraction in force at dDate.</summary>
    Public Function GetPSTPercent(ByVal dDate As Date) As Double
        Return RateAt("PstDate", "PstRate", "OldPstRate", dDate)
    End Function

    ''' <summary>
    ''' The current rate from its effective date on, the old rate before it. A missing effective
    ''' date means the current rate has always applied.
    ''' </summary>
    Private Function RateAt(ByVal cDateField As String, ByVal cRateField As String, ByVal cOldField As String, ByVal dDate As Date) As Double
        SysVar.TSysValueTable.First()
        If SysVar.TSysValueTable.Get(cDateField).IsNull Then
            Return DBFOpen.GetDoubleData(SysVar.TSysValueTable, cRateField)
        End If
        If dDate.Date >= CDate(SysVar.TSysValueTable.Get(cDateField).Value).Date Then
            Return DBFOpen.GetDoubleData(SysVar.TSysValueTable, cRateField)
        End If
        Return DBFOpen.GetDoubleData(SysVar.TSysValueTable, cOldField)
    End Function
#End Region

#Region "Key, date and display text"
    ''' <summary>
    ''' A string value quoted for a Find key, a filter or SQL: 'value', with each quote inside
    ''' doubled.
    ''' </summary>
    Public Function PrepareStr(ByVal cValue As String) As String
        If cValue Is Nothing Then cValue = ""
        Return "'" & cValue.Replace("'", "''") & "'"
    End Function

    ''' <summary>Pads with blanks on the right to nLen characters (longer text is kept).</summary>
    Public Function FillInSpace(ByVal cValue As String, ByVal nLen As Integer) As String
        If cValue Is Nothing Then cValue = ""
        Return cValue.PadRight(nLen)
    End Function

    ''' <summary>Trims, then pads with blanks to nLen characters whatever the length given.</summary>
    Public Function FillFieldSpace(ByVal cValue As String, ByVal nLen As Integer) As String
        If cValue Is Nothing Then cValue = ""
        Return cValue.Trim.PadRight(nLen)
    End Function

    ''' <summary>A date as the data file stores it, for the lower bound of a filter: yyyy-MM-dd.</summary>
    Public Function RetDBDateFormat(ByVal dDate As Date) As String
        Return dDate.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' A date for the upper bound of a filter: a date at midnight gives its last second
    ''' (yyyy-MM-dd 23:59:59), so rows dated on that day stay in range; any other time is kept.
    ''' </summary>
    Public Function RetDBDateFormatTime(ByVal dDate As Date) As String
        If dDate.TimeOfDay = TimeSpan.Zero Then
            Return dDate.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture) & " 23:59:59"
        End If
        Return dDate.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>Ten digits show as (999) 999-9999, seven as 999-9999; anything else as stored.</summary>
    Public Function ReturnPhoneFormat(ByVal cPhone As String) As String
        Dim cDigits As String = Regex.Replace(cPhone.ToString, "[^0-9]", "")
        If cDigits.Length = 10 Then
            Return "(" & cDigits.Substring(0, 3) & ") " & cDigits.Substring(3, 3) & "-" & cDigits.Substring(6)
        End If
        If cDigits.Length = 7 Then
            Return cDigits.Substring(0, 3) & "-" & cDigits.Substring(3)
        End If
        Return cPhone.ToString.Trim
    End Function

    ''' <summary>One address line: "City, PROV  Postal", leaving out the parts that are blank.</summary>
    Public Function CityProv(ByVal cCity As String, ByVal cProv As String, ByVal cPostal As String) As String
        Dim cLine As String = cCity.ToString.Trim
        If cProv.ToString.Trim.Length > 0 Then
            cLine = IIf(cLine.Length > 0, cLine & ", ", "").ToString & cProv.ToString.Trim
        End If
        If cPostal.ToString.Trim.Length > 0 Then
            cLine = cLine & "  " & cPostal.ToString.Trim
        End If
        Return cLine.Trim
    End Function

    ''' <summary>
    ''' An amount given as text (from Str) rounded to the cent, as text "0.00"; a difference
    ''' under half a cent gives the same text.
    ''' </summary>
    Public Function CheckCents(ByVal cAmount As String) As String
        ' Adding 0 turns a negative zero into zero, so -0.001 reads "0.00".
        Return (Math.Round(Val(cAmount.ToString), 2, MidpointRounding.AwayFromZero) + 0.0).ToString("0.00", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>A container number as the jobs keep it: "ABCU 1234567", upper case, at most 20.</summary>
    Public Function RetrunFormattedCont(ByVal cNum As String) As String
        Dim cFinCont As String = cNum.ToString.Trim
        If cFinCont.Length > 4 Then
            cFinCont = Mid(cFinCont, 1, 4) & " " & Mid(cFinCont, 5).Trim
        End If
        cFinCont = cFinCont.ToUpper
        If cFinCont.Length > 20 Then cFinCont = Mid(cFinCont, 1, 20)
        Return cFinCont.Trim
    End Function

    ''' <summary>Report text of TRANS.TransType.</summary>
    Public Function ReturnTransTypeDesc(ByVal cTransType As String) As String
        Select Case cTransType.ToString.Trim.ToUpper
            Case "I"
                Return "INVOICE"
            Case "P"
                Return "PAYMENT"
            Case "X"
                Return "DEBIT NOTE"
            Case "Y"
                Return "CREDIT NOTE"
        End Select
        Return cTransType.ToString.Trim
    End Function

    ''' <summary>A Canadian SIN: nine digits passing the check-digit (Luhn) test.</summary>
    Public Function SinCheck(ByVal cSin As String) As Boolean
        Dim cDigits As String = Regex.Replace(cSin.ToString, "[^0-9]", "")
        Dim nSum As Integer = 0
        If cDigits.Length <> 9 Then Return False
        For i As Integer = 0 To 8
            Dim nDigit As Integer = CInt(cDigits.Substring(i, 1))
            ' Every second digit is doubled, and a two-digit result adds its digits.
            If i Mod 2 = 1 Then
                nDigit = nDigit * 2
                If nDigit > 9 Then nDigit = nDigit - 9
            End If
            nSum = nSum + nDigit
        Next
        Return nSum Mod 10 = 0
    End Function

    Public Function ValidateEmail(ByVal cEmail As String) As Boolean
        Return Regex.IsMatch(cEmail.ToString.Trim, "^[^@\s]+@[^@\s]+\.[^@\s]+$")
    End Function
#End Region

#Region "Names"
    Public Function GetCustomerName(ByVal cCode As String) As String
        If SysVar.TCustomerTable.Find("CUST_CODE:" & PrepareStr(FillInSpace(cCode.ToString.Trim.ToUpper, 20)), "CUSTOMER_CUSTCODE", False, False) Then
            Return DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
        End If
        Return ""
    End Function

    Public Function GetOwnerName(ByVal cCode As String) As String
        If SysVar.TOwnerTable.Find("OWNID:" & PrepareStr(FillInSpace(cCode.ToString.Trim.ToUpper, 20)), "OWNER_OWNID", False, False) Then
            Return DBFOpen.GetStrData(SysVar.TOwnerTable, "Name").ToString.Trim
        End If
        Return ""
    End Function

    Public Function GetDriverName(ByVal cCode As String) As String
        If SysVar.TDriverTable.Find("ID:" & PrepareStr(FillInSpace(cCode.ToString.Trim.ToUpper, 20)), "DRIVER_ID", False, False) Then
            Return (DBFOpen.GetStrData(SysVar.TDriverTable, "FirstName").ToString.Trim & " " & DBFOpen.GetStrData(SysVar.TDriverTable, "LastName").ToString.Trim).Trim
        End If
        Return ""
    End Function

    Public Function GetVendorName(ByVal cCode As String) As String
        If SysVar.TVendorTable.Find("VENDOR:" & PrepareStr(FillInSpace(cCode.ToString.Trim.ToUpper, 20)), "VENDOR_VENDOR", False, False) Then
            Return DBFOpen.GetStrData(SysVar.TVendorTable, "Name").ToString.Trim
        End If
        Return ""
    End Function

    Public Function GetTerminalName(ByVal cCode As String) As String
        If SysVar.TTerminalTable.Find("DOCKCODE:" & PrepareStr(FillInSpace(cCode.ToString.Trim.ToUpper, 10)), "TERMINAL_DOCKCODE", False, False) Then
            Return DBFOpen.GetStrData(SysVar.TTerminalTable, "TerminalName").ToString.Trim
        End If
        Return ""
    End Function

    Public Function GetSalesManName(ByVal cCode As String) As String
        If SysVar.TSalesManTable.Find("SALESID:" & PrepareStr(FillInSpace(cCode.ToString.Trim.ToUpper, 20)), "SALESMAN_SALESID", False, False) Then
            Return (DBFOpen.GetStrData(SysVar.TSalesManTable, "FirstName").ToString.Trim & " " & DBFOpen.GetStrData(SysVar.TSalesManTable, "LastName").ToString.Trim).Trim
        End If
        Return ""
    End Function

    ''' <summary>Shows the customer's pop-up message, if set, for the customer row current.</summary>
    Public Sub CustPopUpMsg()
        If DBFOpen.GetBooleanData(SysVar.TCustomerTable, "PopUpMsg") Then
            If DBFOpen.GetStrData(SysVar.TCustomerTable, "PopUpTxt").ToString.Trim.Length > 0 Then
                MsgBox(DBFOpen.GetStrData(SysVar.TCustomerTable, "PopUpTxt").ToString.Trim, MsgBoxStyle.Information, "Customer Message")
            End If
        End If
    End Sub
#End Region

#Region "Invoices and periods"
    ''' <summary>
    ''' Walks the invoice's TRANS rows on TRANS_INVOICE: type "D" subtracts its Total, every other
    ''' type adds it, rounded at each step. Also gives the date of the last dated non-"I" row
    ''' (the payment date) and whether any row was found.
    ''' </summary>
    Private Function InvoiceTrans(ByVal nInv As Long, ByRef dPayDate As Date, ByRef bPFound As Boolean, ByRef bFound As Boolean) As Double
        Dim dBalAmt As Double = 0
        bPFound = False
        bFound = False
        SysVar.TTransTable.ActiveIndex = "TRANS_INVOICE"
        If SysVar.TTransTable.Find("INVOICE:" & nInv, "TRANS_INVOICE", False, False) Then
            bFound = True
            Do While DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice") = nInv And SysVar.TTransTable.EndOfTable = False
                If DBFOpen.GetStrData(SysVar.TTransTable, "TransType").ToString.Trim = "D" Then
                    dBalAmt = dBalAmt - DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                Else
                    dBalAmt = dBalAmt + DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                    If DBFOpen.GetStrData(SysVar.TTransTable, "TransType").ToString.Trim <> "I" Then
                        If Not SysVar.TTransTable.Get("TransDate").IsNull Then
                            dPayDate = CDate(SysVar.TTransTable.Get("TransDate").Value)
                            bPFound = True
                        End If
                    End If
                End If
                dBalAmt = Math.Round(dBalAmt, 2)
                SysVar.TTransTable.Next()
            Loop
        End If
        Return dBalAmt
    End Function

    ''' <summary>Outstanding balance of one invoice, from its TRANS rows.</summary>
    Public Function GetInvoiceBalance(ByVal nInv As Long) As Double
        Return InvoiceTrans(nInv, Now.Date, False, False)
    End Function

    ''' <summary>
    ''' Sets the invoice's OutStand, PayDate and InvStatus from its TRANS rows: a balance from
    ''' -1.00 to 0.05 counts as settled (PAID), anything else stays DUE. The invoice row is left
    ''' current.
    ''' </summary>
    Public Sub PostInvStatus(ByVal nInv As Long)
        Dim dPayDate As Date = Now.Date
        Dim bPFound As Boolean = False
        Dim bFound As Boolean = False
        Dim dBalAmt As Double = InvoiceTrans(nInv, dPayDate, bPFound, bFound)

        If SysVar.TInvoiceTable.Find("INVOICE:" & nInv, "INVOICE_INVOICE", False, False) Then
            If DBFOpen.LockRecord(SysVar.TInvoiceTable, "Invoice record") Then
                If dBalAmt <= 0.05 And dBalAmt >= -1.0 Then dBalAmt = 0
                If bFound Then
                    SysVar.TInvoiceTable.PutDouble("OutStand", dBalAmt)
                    If bPFound Then SysVar.TInvoiceTable.PutDateTime("PayDate", dPayDate.Date)
                    If dBalAmt = 0 Then
                        SysVar.TInvoiceTable.PutString("InvStatus", "PAID")
                    Else
                        SysVar.TInvoiceTable.PutString("InvStatus", "DUE")
                    End If
                Else
                    SysVar.TInvoiceTable.PutDouble("OutStand", 0.0)
                    SysVar.TInvoiceTable.PutString("InvStatus", "DUE")
                End If
                SysVar.TInvoiceTable.Post()
                SysVar.TInvoiceTable.Unlock(SysVar.TInvoiceTable.CurrentRow.RowId)
            End If
        End If
    End Sub

    Public Function IsInvoicePosted(ByVal nInv As Long) As Boolean
        If SysVar.TInvoiceTable.Find("INVOICE:" & nInv, "INVOICE_INVOICE", False, False) Then
            Return DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "Posted")
        End If
        Return False
    End Function

    ''' <summary>
    ''' The customer's outstanding total in one currency, over all its TRANS rows ("D" rows
    ''' subtract). Read through SQL, so no shared cursor moves.
    ''' </summary>
    Public Function GetCustomerBalance(ByVal cCustCode As String, ByVal cCurrency As String) As Double
        Dim oValue As Object = SqlValue("SELECT SUM(CASE WHEN TRANSTYPE = 'D' THEN -TOTAL ELSE TOTAL END) AS BALANCE FROM TRANS WHERE CUSTCODE = @CUSTCODE AND CURRENCY = @CURRENCY",
                                        "@CUSTCODE", cCustCode.ToString.Trim.ToUpper, "@CURRENCY", cCurrency.ToString.Trim)
        If IsDBNull(oValue) Then Return 0
        Return Math.Round(CDbl(oValue), 2)
    End Function

    ''' <summary>
    ''' The date to store as a transaction date: dDate when it lies in the posting period
    ''' (SYSVALUE FiscalStart to FiscalEnd), else the nearer end of the period. With no period
    ''' set, dDate.
    ''' </summary>
    Public Function AllInCurrentPeriod(ByVal dDate As Date) As Date
        SysVar.TSysValueTable.First()
        If SysVar.TSysValueTable.Get("FiscalStart").IsNull Or SysVar.TSysValueTable.Get("FiscalEnd").IsNull Then
            Return dDate.Date
        End If
        If dDate.Date < CDate(SysVar.TSysValueTable.Get("FiscalStart").Value).Date Then
            Return CDate(SysVar.TSysValueTable.Get("FiscalStart").Value).Date
        End If
        If dDate.Date > CDate(SysVar.TSysValueTable.Get("FiscalEnd").Value).Date Then
            Return CDate(SysVar.TSysValueTable.Get("FiscalEnd").Value).Date
        End If
        Return dDate.Date
    End Function

    ''' <summary>True when every TRANS row of the invoice is dated inside the posting period.</summary>
    Public Function AllTransInCurrentPeriod(ByVal nInv As Long) As Boolean
        Dim bReturn As Boolean = True
        SysVar.TSysValueTable.First()
        If SysVar.TSysValueTable.Get("FiscalStart").IsNull Or SysVar.TSysValueTable.Get("FiscalEnd").IsNull Then
            Return False
        End If
        Dim dStart As Date = CDate(SysVar.TSysValueTable.Get("FiscalStart").Value).Date
        Dim dEnd As Date = CDate(SysVar.TSysValueTable.Get("FiscalEnd").Value).Date

        SysVar.TTransTable.ActiveIndex = "TRANS_INVOICE"
        If SysVar.TTransTable.Find("INVOICE:" & nInv, "TRANS_INVOICE", False, False) Then
            Do While DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice") = nInv And SysVar.TTransTable.EndOfTable = False
                If SysVar.TTransTable.Get("TransDate").IsNull Then
                    bReturn = False
                ElseIf CDate(SysVar.TTransTable.Get("TransDate").Value).Date < dStart Or CDate(SysVar.TTransTable.Get("TransDate").Value).Date > dEnd Then
                    bReturn = False
                End If
                SysVar.TTransTable.Next()
            Loop
        End If
        Return bReturn
    End Function
#End Region

#Region "Dispatch"
    ''' <summary>
    ''' Sets JOBNO.Dispatched after a move was added (True) or deleted (False, then the job stays
    ''' dispatched only while a DRAMT row is left for it). Returns the state written.
    ''' </summary>
    Public Function UpdateDispatch(ByVal lAdded As Boolean, ByVal cJobNo As String) As Boolean
        Dim cJob As String = FillInSpace(cJobNo.ToString.Trim, 10)
        Dim lDispatched As Boolean = lAdded
        If Not lAdded Then
            lDispatched = SysVar.TDrAmtTable.Find("JOBNO:" & PrepareStr(cJob), "DRAMT_JOBNO", False, False)
        End If
        If SysVar.TJobNoTable.Find("JOBNO:" & PrepareStr(cJob), "JOBNO_JOBNO", False, False) Then
            If DBFOpen.LockRecord(SysVar.TJobNoTable, "Job record") Then
                SysVar.TJobNoTable.PutBoolean("Dispatched", lDispatched)
                SysVar.TJobNoTable.Post()
                SysVar.TJobNoTable.Unlock(SysVar.TJobNoTable.CurrentRow.RowId)
            End If
        End If
        Return lDispatched
    End Function
#End Region

#Region "Next keys"
    ' Each counter returns one more than the highest key in its table(s), so calling it twice
    ' before the insert gives the same key and nothing is used up.
    Public Function ReturnNextInvNo() As Long
        Return MaxKey("INVOICE", "INVOICE") + 1
    End Function

    Public Function ReturnNextInvDetId() As Long
        Return MaxKey("INVDET", "INVDETID") + 1
    End Function

    ''' <summary>One TransNo serves a TRANS row, its OFFSET rows and a CASH header.</summary>
    Public Function ReturnNextTransNo() As Long
        Return Math.Max(Math.Max(MaxKey("TRANS", "TRANSNO"), MaxKey("OFFSET", "TRANSNO")), MaxKey("CASH", "TRANSNO")) + 1
    End Function

    ''' <summary>The JOBNO.ID of a new job; its job number is "J" and the id.</summary>
    Public Function ReturnNextJobNo() As Long
        Return MaxKey("JOBNO", "ID") + 1
    End Function

    Public Function ReturnNextDrAmtNum() As Long
        Return MaxKey("DRAMT", "DRAMTNUM") + 1
    End Function

    Public Function ReturnNextDrPayNum() As Long
        Return Math.Max(MaxKey("DRPAYHEAD", "DRPAYNUM"), MaxKey("DRPAY", "DRPAYNUM")) + 1
    End Function

    Public Function ReturnPayTransId() As Long
        Return Math.Max(MaxKey("PAYCASH", "PAYTRANS"), MaxKey("PAYDET", "PAYTRANS")) + 1
    End Function

    ''' <summary>
    ''' CUSTOMER.Cust_Id and ADDR.LDId come from this one counter. SYSVALUE.NextCustNo, set by the
    ''' customer import, is the lowest id it hands out.
    ''' </summary>
    Public Function ReturnCustID() As Long
        Return Math.Max(Math.Max(MaxKey("CUSTOMER", "CUST_ID"), MaxKey("ADDR", "LDID")) + 1, MaxKey("SYSVALUE", "NEXTCUSTNO"))
    End Function

    ''' <summary>A new driver's default ID: one more than the highest numeric ID.</summary>
    Public Function ReturnDriverId() As Long
        Return MaxKey("DRIVER", "CAST(ID AS INTEGER)") + 1
    End Function

    ''' <summary>The number of a new hourly id "H" and the number.</summary>
    Public Function ReturnHourlyId() As Long
        Return MaxKey("HOURLY", "CAST(SUBSTR(HOURLYID, 2) AS INTEGER)") + 1
    End Function

    Public Function ReturnMaintId() As Long
        Return MaxKey("TRMAINT", "MAINTID") + 1
    End Function

    Public Function ReturnEqMaintId() As Long
        Return MaxKey("EQMAINT", "EQMAINTID") + 1
    End Function

    Public Function ReturnOtherEqMaintId() As Long
        Return MaxKey("OTHERMAINT", "OTHERMAINTID") + 1
    End Function

    ''' <summary>The highest value of cExpr in table cTable, 0 when the table is empty.</summary>
    Private Function MaxKey(ByVal cTable As String, ByVal cExpr As String) As Long
        Dim oValue As Object = SqlValue("SELECT MAX(" & cExpr & ") AS MAXKEY FROM " & cTable)
        If IsDBNull(oValue) Then Return 0
        Return CLng(oValue)
    End Function

    ''' <summary>
    ''' The first value of a one-row query, on a read connection of its own, so it sees every
    ''' posted write and leaves the shared tables and TCon alone. aParms are name, value pairs.
    ''' </summary>
    Private Function SqlValue(ByVal cSql As String, ByVal ParamArray aParms() As Object) As Object
        Dim oValue As Object = DBNull.Value
        Dim oCon As New VistaDBConnection
        Try
            oCon = DBFOpen.ReturnConn(oCon, "R")
            Dim dad As New VistaDBDataAdapter()
            dad.SelectCommand = New VistaDBCommand(cSql, oCon)
            For i As Integer = 0 To aParms.Length - 2 Step 2
                dad.SelectCommand.Parameters.AddWithValue(aParms(i).ToString, aParms(i + 1))
            Next
            Dim ds As New DataSet
            dad.Fill(ds, "VALUE")
            If ds.Tables("VALUE").Rows.Count > 0 Then oValue = ds.Tables("VALUE").Rows(0)(0)
            dad.Dispose()
            ds.Dispose()
        Finally
            oCon.Close()
            oCon.Dispose()
        End Try
        Return oValue
    End Function
#End Region

#Region "User files"
    ''' <summary>
    ''' The current user's own folder for settings, layouts, the logo and exported files. It is
    ''' created when missing and ends with the separator, so file names are appended directly.
    ''' </summary>
    Public Function ReturnUserDataPath() As String
        Dim cPath As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "AR")
        If Not Directory.Exists(cPath) Then Directory.CreateDirectory(cPath)
        Return cPath & Path.DirectorySeparatorChar
    End Function

    ''' <summary>
    ''' True when the user has a saved layout for the grid; it is then written to the user's
    ''' folder as NAME.txt, where the caller loads it from.
    ''' </summary>
    Public Function ExistGridLayout(ByVal cGrid As String) As Boolean
        If FindGridLayout(cGrid) Then
            If Not SysVar.TGrLayoutTable.Get("Layout").IsNull Then
                SysVar.TGrLayoutTable.GetToFile("Layout", ReturnUserDataPath() & cGrid.ToString.Trim.ToUpper & ".txt")
                Return True
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Stores the layout file the caller has just saved for the grid (NAME.txt in the user's
    ''' folder, whatever the case of its name) in GRLAYOUT for the current user.
    ''' </summary>
    Public Sub SaveGridLayOut(ByVal cGrid As String)
        Dim cFile As String = ""
        For Each cName As String In Directory.GetFiles(ReturnUserDataPath())
            If String.Equals(Path.GetFileName(cName), cGrid.ToString.Trim & ".txt", StringComparison.OrdinalIgnoreCase) Then
                cFile = cName
            End If
        Next
        If cFile.Length = 0 Then Exit Sub

        If FindGridLayout(cGrid) Then
            If Not DBFOpen.LockRecord(SysVar.TGrLayoutTable, "Grid layout record") Then Exit Sub
        Else
            SysVar.TGrLayoutTable.Insert()
            SysVar.TGrLayoutTable.PutString("UserId", SysVar.iUserId.ToString.Trim.ToUpper)
            SysVar.TGrLayoutTable.PutString("GridName", cGrid.ToString.Trim.ToUpper)
        End If
        SysVar.TGrLayoutTable.PutFromFile("Layout", cFile)
        SysVar.TGrLayoutTable.Post()
        SysVar.TGrLayoutTable.Unlock(SysVar.TGrLayoutTable.CurrentRow.RowId)
    End Sub

    Private Function FindGridLayout(ByVal cGrid As String) As Boolean
        Return SysVar.TGrLayoutTable.Find("USERID:" & PrepareStr(FillInSpace(SysVar.iUserId.ToString.Trim.ToUpper, 10)) & ";GRIDNAME:" & PrepareStr(FillInSpace(cGrid.ToString.Trim.ToUpper, 20)), "GRLAYOUT_USERGR", False, False)
    End Function

    ''' <summary>
    ''' Writes the company logo (SYSVALUE.Logo) to Logo.Bmp in the user's folder, where the
    ''' reports open it. With no logo stored, a blank bitmap stands in.
    ''' </summary>
    Public Sub LoadSysLogoFile()
        Dim cFile As String = ReturnUserDataPath() & "Logo.Bmp"
        SysVar.TSysValueTable.First()
        If File.Exists(cFile) Then File.Delete(cFile)
        If SysVar.TSysValueTable.Get("Logo").IsNull Then
            Using bmp As New Bitmap(1, 1)
                bmp.Save(cFile, Imaging.ImageFormat.Bmp)
            End Using
        Else
            SysVar.TSysValueTable.GetToFile("Logo", cFile)
        End If
    End Sub
#End Region

#Region "Licence"
    ''' <summary>
    ''' Checks the licence code read from Calnomex.Txt. The licence scheme is not part of this
    ''' program's files, so no code is accepted: the program always runs as its demo (at most 10
    ''' invoices and 10 jobs). No key is made and nothing passes this check.
    ''' </summary>
    Public Function GetLicenseNumber(ByVal cCode As String) As Boolean
        Return False
    End Function
#End Region

End Module
