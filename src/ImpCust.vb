' Runs a spreadsheet import screen: it loads an Excel file into the grid, lets the user mark a
' first and last row, and then imports those rows according to the mode text given to the
' constructor. The constructor stores the mode, Load picks the window title from it, and the
' Import button sends "CUST" to the customer import and "COMMGRADE" to the commodity and grade
' import. The customer import splits each row into customer fields, breaks a combined city line
' into city, province, postal code and fax, and inserts one customer record per row. It then
' raises the stored next customer number. While either import runs, BtnSet disables every input
' control and turns them back on at the end.
Imports VB = Microsoft.VisualBasic
Public Class ImpCust
    ''' <summary>
    ''' Mode text, set once in the constructor as the trimmed, upper-cased argument; Load and the
    ''' Import button compare it with exact literals, so any other value gives the Else title and
    ''' makes Import do nothing.
    ''' </summary>
    Private cWhich As String

    Private Sub ImpCust_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        GC.Collect()
    End Sub

    Private Sub ImpCust_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter acts like Tab, moving focus to the next control; marking the key handled stops the
        ' Enter from also reaching the focused control.
        If e.KeyCode = Keys.Return Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub ImpCust_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each time the form opens it starts with an empty range and no file, so an import cannot
        ' reuse a range from an earlier load.
        C1NFromRow.Value = 0
        C1NToRow.Value = 0
        txtExcelFileName.Text = ""

        If cWhich = "CUST" Then
            Me.Text = "Import Customers"
        Else
            Me.Text = "Import Commodity and Grade"
        End If

        ' These exact matches run after the If/Else and override its title, so "DESTCITY" first
        ' gets the commodity title and then ends with "Import Destinations".
        If cWhich = "CUST" Then Me.Text = "Import Customers"
        If cWhich = "COMMGRADE" Then Me.Text = "Import Commodity and Grade"
        If cWhich = "DESTCITY" Then Me.Text = "Import Destinations"
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub 'ImpCust_Load

    Private Sub btnBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Try
            Dim cName As String

            With OfDialog
                ' Reset clears the settings from any earlier browse, so every browse starts from
                ' the same configuration set below.
                .Reset()
                ' Set Properties
                .AddExtension = True
                .CheckFileExists = True
                .CheckPathExists = True
                .DefaultExt = "xls"
                .DereferenceLinks = True
                .Filter = "Data files (*.xls;*.xlsx)|*.xls;*.xlsx|All files|*.*"
                .Multiselect = False
                .RestoreDirectory = True
                .ShowHelp = True
                .ShowReadOnly = False
                .Title = "Select In-Transit Excel File to Import"
                .ValidateNames = True
                ' Query User
                If .ShowDialog() = DialogResult.OK Then
                    cName = .FileName
                    txtExcelFileName.Text = cName.ToString
                    cName = Nothing
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text)
        End Try
    End Sub 'btnBrowse_Click

    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub 'BtnExit_Click

    ''' <summary>
    ''' Enables or disables all input controls together; the imports call it with False before their
    ''' row loop and with True after it, so the range, file and buttons cannot change while rows are
    ''' read.
    ''' </summary>
    Private Sub BtnSet(ByVal lSet As Boolean)
        btnBrowse.Enabled = lSet
        btnImport.Enabled = lSet
        BtnLoad.Enabled = lSet
        C1NFromRow.Enabled = lSet
        C1NToRow.Enabled = lSet
        txtExcelFileName.Enabled = lSet
    End Sub 'BtnSet

    Private Sub btnImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImport.Click
        ' Only these two modes import anything; for "DESTCITY" or any other mode the button does
        ' nothing.
        If cWhich = "CUST" Then ImpCustRec()
        If cWhich = "COMMGRADE" Then ImpCommGrade()
    End Sub

    Private Sub BtnLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnLoad.Click
        ' The name is trimmed both here and when it is loaded below, so a name with surrounding
        ' spaces still passes the existence check.
        If txtExcelFileName.Text.ToString.Trim.Length = 0 Then
            MsgBox("Please Select Excel File Name to Select Data from!", MsgBoxStyle.Critical, "Enter File Name")
            Exit Sub
        End If
        If System.IO.File.Exists(txtExcelFileName.Text.ToString.Trim) = False Then
            MsgBox("File Name Selected Does not Exist!", MsgBoxStyle.Critical, "File does not exist")
            Exit Sub
        End If
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Try
            ' Clears any binding first, so the grid's contents come only from the file loaded
            ' next.
            C1FCNExcel.DataSource = ""
            C1FCNExcel.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
            C1FCNExcel.LoadExcelSheetNames(txtExcelFileName.Text.ToString.Trim)
            ' VisibleOnly brings in only visible content, so the grid row numbers used for F2/F4
            ' and by the imports count only what is shown here.
            C1FCNExcel.LoadGrid(txtExcelFileName.Text.ToString.Trim, C1.Win.C1FlexGrid.FileFormatEnum.Excel, C1.Win.C1FlexGrid.FileFlags.VisibleOnly)
            C1FCNExcel.AllowEditing = False
            C1FCNExcel.AllowAddNew = False
            Dim cc As Integer = 1
            ' Column 0 keeps its own caption; data columns 1, 2, 3 get A, B, C, so the captions
            ' match spreadsheet column letters.
            For cc = 1 To C1FCNExcel.Cols.Count - 1
                C1FCNExcel.Cols.Item(cc).Caption = ColCaption(cc)
            Next
            cc = 0

        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error in Loading Excel file")
        End Try
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub 'BtnLoad_Click

    ''' <summary>
    ''' Converts a 1-based column number to spreadsheet letters in bijective base 26. For 28: (27
    ''' Mod 26)=1 gives "B" and n becomes 1, then (0 Mod 26)=0 gives "A" and n becomes 0, so the
    ''' result is "AB". For 26: 25 gives "Z" and n becomes 0, so "Z". Zero or a negative number
    ''' returns "".
    ''' </summary>
    Private Function ColCaption(ByVal n As Integer) As String
        Dim s As String = ""
        Do While n > 0
            s = Chr(65 + (n - 1) Mod 26) & s
            n = (n - 1) \ 26
        Loop
        Return s
    End Function 'ColCaption

    Private Sub C1FCNExcel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles C1FCNExcel.KeyDown
        ' F2 sets the first import row and F4 the last from the grid's current row; the imports
        ' read the grid with these same row numbers.
        If e.KeyCode = Keys.F2 Then
            e.Handled = True
            C1NFromRow.Value = C1FCNExcel.Row
        End If
        If e.KeyCode = Keys.F4 Then
            e.Handled = True
            C1NToRow.Value = C1FCNExcel.Row
        End If
    End Sub

    Private Sub ImpCommGrade()
        ' Rejects a reversed range or a range where both ends are zero; a range that starts at 0
        ' but ends above it is accepted.
        If (C1NFromRow.Value > C1NToRow.Value) Or (C1NFromRow.Value = 0 And C1NToRow.Value = 0) Then
            MsgBox("Error in Row Selection", MsgBoxStyle.Critical, "Select Rows to Import")
            Exit Sub
        End If
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        BtnSet(False)

        Dim ct As Integer = 0
        Dim cj As Integer = 0
        Dim iStartRow As Integer = 0
        Dim iEndRow As Integer = 0

        iStartRow = C1NFromRow.Value
        iEndRow = C1NToRow.Value
        ' Column 1 holds field names and column 2 holds the value read for the current row; index
        ' 0 is never used.
        Dim aField(0 To 4, 0 To 2) As String

        For ct = 1 To 4
            aField(ct, 2) = ""
        Next ct
        ' Set Commodity Fields
        aField(1, 1) = "TXTCOMMCODE"
        aField(2, 1) = "TXTCOMMODITY"
        ' Set Grade Fields
        aField(3, 1) = "TXTGRADECODE"
        aField(4, 1) = "TXTGRADEDESC"
        For ct = iStartRow To iEndRow
            ' Values are cleared for every row, so a blank cell cannot leave in place a value from
            ' the row before.
            For cj = 1 To 4
                aField(cj, 2) = ""
            Next cj
            ' Begin Commodity Record
            aField(1, 2) = C1FCNExcel.GetDataDisplay(ct, 1).ToString
            If aField(1, 2).ToString.Trim.Length > 0 Then
                SysFunc.FillInSpace(aField(1, 2).ToString.Trim.ToUpper.ToString, 20)
                aField(2, 2) = C1FCNExcel.GetDataDisplay(ct, 2).ToString
            End If
            ' Begin Grade Record
            aField(3, 2) = C1FCNExcel.GetDataDisplay(ct, 4).ToString
            If aField(3, 2).ToString.Trim.Length > 0 Then
                SysFunc.FillInSpace(aField(3, 2).ToString.Trim.ToUpper.ToString, 10)
                aField(4, 2) = C1FCNExcel.GetDataDisplay(ct, 5).ToString
            End If
        Next ct
        MsgBox("Commodity / Grade Import Complete", MsgBoxStyle.Information, "Import Commodity / Grade Infor")
        BtnSet(True)
        Cursor.Current = System.Windows.Forms.Cursors.Default
        iStartRow = 0
        iEndRow = 0
        ct = 0
        cj = 0
        Erase aField
    End Sub 'ImpCommGrade

    ''' <summary>
    ''' Keeps only the digits, in order, so "(604) 555-1234" becomes "6045551234"; empty or
    ''' all-space input returns "".
    ''' </summary>
    Private Function StripPhoneChar(ByVal cPh As String) As String
        Dim cPhone As String = ""
        If cPh.ToString.Trim.Length > 0 Then
            Dim ci As Integer = 1
            For ci = 1 To cPh.ToString.Length
                If GetIfNumber(Mid(cPh.ToString, ci, 1)) Then cPhone = cPhone.ToString & Mid(cPh.ToString, ci, 1)
            Next ci
            ci = 0
        End If
        Return cPhone.ToString
    End Function 'StripPhoneChar

    Private Function GetIfNumber(ByVal cCh As String) As Boolean
        ' Callers always pass one character from Mid, and InStr finds it only when it is one of
        ' the ten digits.
        If InStr("1234567890", cCh.ToString) > 0 Then
            Return True
        Else
            Return False
        End If
    End Function 'GetIfNumber

    ''' <summary>
    ''' Returns False when any character of the ID is a digit, a period, a bracket or brace, a
    ''' parenthesis, a dash, an underscore or one of the listed symbols, and True otherwise. "ACME"
    ''' gives True and "ACME1" gives False; empty or all-space input gives True.
    ''' </summary>
    Private Function CleanId(ByVal cPh As String) As Boolean
        Dim lRet As Boolean = True
        If cPh.ToString.Trim.Length > 0 Then
            Dim ci As Integer = 1
            For ci = 1 To cPh.ToString.Length
                If GetIfIDClean(Mid(cPh.ToString, ci, 1)) Then
                    lRet = False
                    Exit For
                End If
            Next ci
            ci = 0
        End If
        Return lRet
    End Function 'CleanId

    Private Function GetIfIDClean(ByVal cCh As String) As Boolean
        If InStr("1234567890.{[}}()-_*&^%$#@!", cCh.ToString) > 0 Then
            Return True
        Else
            Return False
        End If
    End Function 'GetIfIDClean

    ''' <summary>
    ''' Drops commas, dashes and parentheses and keeps all other characters, spaces included, so
    ''' callers trim afterwards.
    ''' </summary>
    Private Function CleanCharsNotNeeded(ByVal cCh As String) As String
        Dim cPhone As String = ""
        If cCh.ToString.Trim.Length > 0 Then
            Dim ci As Integer = 1
            For ci = 1 To cCh.ToString.Length
                If InStr(",-()", Mid(cCh.ToString, ci, 1)) <= 0 Then cPhone = cPhone.ToString & Mid(cCh.ToString, ci, 1)
            Next ci
            ci = 0
        End If
        Return cPhone.ToString
    End Function 'CleanCharsNotNeeded

    ''' <summary>
    ''' Drops only commas and periods; used last on a postal code after the other cleaning.
    ''' </summary>
    Private Function CleanPostalCode(ByVal cCh As String) As String
        Dim cPhone As String = ""
        If cCh.ToString.Trim.Length > 0 Then
            Dim ci As Integer = 1
            For ci = 1 To cCh.ToString.Length
                If InStr(",.", Mid(cCh.ToString, ci, 1)) <= 0 Then cPhone = cPhone.ToString & Mid(cCh.ToString, ci, 1)
            Next ci
            ci = 0
        End If
        Return cPhone.ToString
    End Function 'CleanPostalCode

    Private Sub ImpCustRec()
        ' Same range check as the commodity import: the range cannot be reversed, and it cannot be
        ' zero at both ends.
        If (C1NFromRow.Value > C1NToRow.Value) Or (C1NFromRow.Value = 0 And C1NToRow.Value = 0) Then
            MsgBox("Error in Row Selection", MsgBoxStyle.Critical, "Select Rows to Import")
            Exit Sub
        End If
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        BtnSet(False)

        ' nSr is the numeric ID of the current row; nHigh is the largest ID seen in this run and
        ' is used after the loop to raise NextCustNo.
        Dim nSr As Long = 0
        Dim nHigh As Long = 0
        Dim ct As Integer = 0
        Dim cj As Integer = 0
        Dim iStartRow As Integer = 0
        Dim iEndRow As Integer = 0

        iStartRow = C1NFromRow.Value
        iEndRow = C1NToRow.Value
        ' Ten names are set, but only value slots 1 to 6 are filled from grid columns 1 to 6 for
        ' each row.
        Dim aField(0 To 10, 0 To 2) As String
        Dim cCustId As String = ""
        Dim cCity As String = ""
        Dim cPostalCode As String = ""
        Dim cProv As String = ""
        Dim cCityLine As String = ""
        Dim cAddr1 As String = ""
        Dim cAddr2 As String = ""
        Dim cFPhone As String = ""

        For ct = 1 To 10
            aField(ct, 2) = ""
        Next ct
        ' Set Customer Fields
        aField(1, 1) = "TXTCOLUMNRAILINIT"
        aField(2, 1) = "TXTCOLUMNRAILNUM"
        aField(3, 1) = "TXTCOLUMNSHIPPER"
        aField(4, 1) = "TXTCOLUMNWEIGHT"
        aField(5, 1) = "TXTCOLUMNCOMMODITY"
        aField(6, 1) = "TXTCOLUMNARRDATE"
        aField(7, 1) = "TXTCOLUMNORIGIN"
        aField(8, 1) = "TXTCOLUMNCARRIER"
        aField(9, 1) = "TXTCOLUMNLOCATION"
        aField(10, 1) = "TXTCOLUMNETA"
        cCustId = ""

        For ct = iStartRow To iEndRow
            For cj = 1 To 10
                aField(cj, 2) = ""
            Next cj
            nSr = 0
            ' Begin Customer Record
            aField(1, 2) = C1FCNExcel.GetDataDisplay(ct, 3).ToString
            ' A row is imported only when grid column 3 is not blank; column 3 is stored as
            ' Company, so rows with no company are skipped.
            If aField(1, 2).ToString.Trim.Length > 0 Then
                aField(1, 2) = C1FCNExcel.GetDataDisplay(ct, 1).ToString
                aField(2, 2) = C1FCNExcel.GetDataDisplay(ct, 2).ToString
                aField(3, 2) = C1FCNExcel.GetDataDisplay(ct, 3).ToString
                aField(4, 2) = C1FCNExcel.GetDataDisplay(ct, 4).ToString
                aField(5, 2) = C1FCNExcel.GetDataDisplay(ct, 5).ToString
                aField(6, 2) = C1FCNExcel.GetDataDisplay(ct, 6).ToString

                ' The code comes from column 2, upper-cased and cut to 19 characters. If it is
                ' blank or CleanId rejects it, column 1's text is used instead, so "SMITH-FARMS"
                ' falls back to a value such as "1042" because of its dash.
                cCustId = aField(2, 2).ToString.Trim.ToUpper
                If cCustId.ToString.Length > 0 Then
                    If cCustId.ToString.Length > 19 Then cCustId = Mid(cCustId.ToString, 1, 19)
                    If CleanId(cCustId.ToString) = False Then cCustId = aField(1, 2).ToString.Trim.ToUpper
                Else
                    cCustId = aField(1, 2).ToString.Trim.ToUpper
                End If
                cCustId = SysFunc.FillInSpace(cCustId.ToString, 20)
                ' Check if Customer ID has been assigned already
                If SysVar.TCustomerTable.Find("CUST_CODE:" & SysFunc.PrepareStr(cCustId.ToString), "CUSTOMER_CUSTCODE", False, False) = True Then
                    cCustId = aField(1, 2).ToString.Trim.ToUpper
                End If
                cAddr1 = aField(4, 2).ToString.Trim
                cAddr2 = ""
                ' An address over 38 characters is split: Addr1 takes characters 1 to 37 and Addr2
                ' starts at character 38, so a 45-character address gives 37 and 8 characters. A
                ' 38-character address stays whole in Addr1.
                If cAddr1.ToString.Length > 38 Then
                    cAddr2 = Mid(cAddr1.ToString, 38)
                    cAddr1 = Mid(cAddr1.ToString, 1, 37)
                End If

                If aField(6, 2).ToString.Trim.Length > 0 Then
                    aField(6, 2) = aField(6, 2).ToString.Trim
                    aField(6, 2) = StripPhoneChar(aField(6, 2).ToString)
                End If

                cFPhone = ""
                cCityLine = aField(5, 2).ToString.Trim.ToUpper ' Jus Casting Field
                ' Text from "(FAX" onward becomes the fax digits and is cut off the city line. In
                ' "VANCOUVER, BC V6B 1A1 (FAX 604-555-0000)" the fax is "6045550000" and the line
                ' ends before "(FAX". The bare "FAX" check below handles lines without the
                ' parenthesis.
                If InStr(cCityLine.ToString.ToUpper, "(FAX") > 0 Then
                    cFPhone = Mid(cCityLine.ToString, InStr(cCityLine.ToString.ToUpper, "(FAX"))
                    cFPhone = StripPhoneChar(cFPhone.ToString)
                    cCityLine = Mid(cCityLine.ToString, 1, InStr(cCityLine.ToString.ToUpper, "(FAX") - 1)
                End If
                If InStr(cCityLine.ToString.ToUpper, "FAX") > 0 Then
                    cFPhone = Mid(cCityLine.ToString, InStr(cCityLine.ToString.ToUpper, "FAX"))
                    cFPhone = StripPhoneChar(cFPhone.ToString)
                    cCityLine = Mid(cCityLine.ToString, 1, InStr(cCityLine.ToString.ToUpper, "FAX") - 1)
                End If
                cCity = ""
                cPostalCode = ""
                cProv = ""
                ' In the BC branch, text before the province mark is the city and text after it is
                ' the postal code. "VANCOUVER, BC V6B 1A1 " gives city "VANCOUVER " (the comma is
                ' removed and the value is trimmed when stored) and postal code "V6B 1A1".
                If InStr(cCityLine.ToString, "BC") > 0 Or InStr(cCityLine.ToString, "B.C") > 0 Or InStr(cCityLine.ToString, "B.C.") > 0 Then
                    If InStr(cCityLine.ToString, "BC") > 0 Then
                        cCity = Mid(cCityLine.ToString, 1, InStr(cCityLine.ToString, "BC") - 1)
                        cCity = CleanCharsNotNeeded(cCity.ToString)
                        cCityLine = Mid(cCityLine.ToString, InStr(cCityLine.ToString, "BC"))
                        If cCityLine.ToString.Length > 2 Then
                            cPostalCode = Mid(cCityLine.ToString, InStr(cCityLine.ToString, "BC") + 2)
                            cPostalCode = CleanCharsNotNeeded(cPostalCode.ToString).ToString.Trim
                        End If
                    End If
                    ' After the "BC" step the city line starts at "BC", so this only runs for
                    ' lines written with "B.C.". "SURREY B.C. V3T 0A1" gives city "SURREY " and,
                    ' from 4 characters past the mark, postal code "V3T 0A1".
                    If InStr(cCityLine.ToString, "B.C.") > 0 Then
                        cCity = Mid(cCityLine, 1, InStr(cCityLine.ToString, "B.C.") - 1)
                        cCity = CleanCharsNotNeeded(cCity.ToString)
                        cCityLine = Mid(cCityLine.ToString, InStr(cCityLine.ToString, "B.C."))
                        If cCityLine.ToString.Length > 4 Then
                            cPostalCode = Mid(cCityLine.ToString, InStr(cCityLine.ToString, "B.C.") + 4)
                            cPostalCode = CleanCharsNotNeeded(cPostalCode.ToString).ToString.Trim
                        End If
                    End If
                    ' Handles "B.C" with no final period and skips 3 characters to reach the
                    ' postal code, so "B.C V3T 0A1" gives "V3T 0A1".
                    If InStr(cCityLine.ToString, "B.C") > 0 And InStr(cCityLine.ToString, "B.C.") <= 0 Then
                        cCity = Mid(cCityLine, 1, InStr(cCityLine.ToString, "B.C") - 1)
                        cCity = CleanCharsNotNeeded(cCity.ToString)
                        cCityLine = Mid(cCityLine.ToString, InStr(cCityLine.ToString, "B.C"))
                        If cCityLine.ToString.Length > 4 Then
                            cPostalCode = Mid(cCityLine.ToString, InStr(cCityLine.ToString, "B.C") + 3)
                            cPostalCode = CleanCharsNotNeeded(cPostalCode.ToString).ToString.Trim
                        End If
                    End If
                    cProv = "BC"
                Else
                    If cCityLine.ToString.Trim.Length > 0 Then
                        ' Other provinces are read as comma-separated parts: "CALGARY, AB, T2P
                        ' 1J9" gives city "CALGARY", province "AB" and postal code "T2P 1J9". Each
                        ' comma is removed by moving the line past it with Mid(…, 2).
                        If InStr(cCityLine.ToString, ",") > 0 Then
                            cCity = Mid(cCityLine, 1, InStr(cCityLine.ToString, ",") - 1)
                            cCityLine = Mid(cCityLine, InStr(cCityLine.ToString, ","))
                            If cCityLine.ToString.Trim.Length > 1 Then
                                cCityLine = Mid(cCityLine, 2)
                            End If
                            cCity = cCity.ToString.Trim
                        End If
                        If cCityLine.ToString.Trim.Length > 0 Then
                            If InStr(cCityLine.ToString, ",") > 0 Then
                                cProv = Mid(cCityLine, 1, InStr(cCityLine.ToString, ",") - 1)
                                cCityLine = Mid(cCityLine, InStr(cCityLine.ToString, ","))
                                If cCityLine.ToString.Trim.Length > 1 Then
                                    cCityLine = Mid(cCityLine, 2)
                                End If
                                cProv = cProv.ToString.Trim.ToUpper
                            End If
                        End If
                        If cCityLine.ToString.Trim.Length > 0 Then cPostalCode = cCityLine.ToString.Trim
                    End If
                End If

                If cPostalCode.ToString.Trim.Length > 0 Then cPostalCode = CleanPostalCode(cPostalCode.ToString).ToString.Trim

                ' Add Record
                nSr = Val(aField(1, 2))
                If nSr > nHigh Then nHigh = nSr

                ' Each imported row becomes a new customer with fixed defaults (GST on, 15 days,
                ' CDN currency, a thank-you invoice comment, today's date as start date). Contact,
                ' e-mail, sales and country fields are left empty.
                SysVar.TCustomerTable.Insert()
                SysVar.TCustomerTable.PutInt64("Cust_Id", nSr)
                SysVar.TCustomerTable.PutString("Cust_Code", cCustId.ToString.Trim.ToUpper)
                SysVar.TCustomerTable.PutString("Company", aField(3, 2).ToString.Trim)
                SysVar.TCustomerTable.PutString("Addr1", cAddr1.ToString.Trim)
                SysVar.TCustomerTable.PutString("Addr2", cAddr2.ToString.Trim)
                SysVar.TCustomerTable.PutString("City", cCity.ToString.Trim)
                SysVar.TCustomerTable.PutString("PostalCode", cPostalCode.ToString.Trim)
                SysVar.TCustomerTable.PutString("Province", cProv.ToString.Trim)
                SysVar.TCustomerTable.PutString("Phone", aField(6, 2).ToString.Trim)
                SysVar.TCustomerTable.PutString("Fax", cFPhone.ToString.Trim)
                ' The raw city line from column 5 is kept, trimmed but not upper-cased or split,
                ' as the user comment; column 2 is kept the same way as the customer comment
                ' below.
                SysVar.TCustomerTable.PutString("UserComment", aField(5, 2).ToString.Trim)
                SysVar.TCustomerTable.PutString("Contact", "")
                SysVar.TCustomerTable.PutString("EMail", "")
                SysVar.TCustomerTable.PutString("EMail2", "")
                SysVar.TCustomerTable.PutString("EMail3", "")
                SysVar.TCustomerTable.PutString("InvComment", "Thank you for your business!")
                SysVar.TCustomerTable.PutString("CustComment", aField(2, 2).ToString.Trim)
                SysVar.TCustomerTable.PutString("Currency", "CDN")
                SysVar.TCustomerTable.PutString("SalesId", "")
                SysVar.TCustomerTable.PutString("ContPhone", "")
                SysVar.TCustomerTable.PutString("Country", "")
                SysVar.TCustomerTable.PutBoolean("GST", True)
                SysVar.TCustomerTable.PutBoolean("FuelSurCharge", False)
                SysVar.TCustomerTable.PutDouble("FSPer", 0)
                SysVar.TCustomerTable.PutDouble("InvLimit", 0.0)
                SysVar.TCustomerTable.PutDouble("Discount", 0.0)
                SysVar.TCustomerTable.PutDouble("HourlyRate", 0)
                SysVar.TCustomerTable.PutInt64("Days", 15)
                SysVar.TCustomerTable.PutDateTime("CustFrom", Now.Date)
                SysVar.TCustomerTable.Post()
                SysVar.TCustomerTable.Unlock(SysVar.TCustomerTable.CurrentRow.RowId)

            End If
        Next ct
        ' NextCustNo is set 100 above the highest imported id when that is above its stored value.
        ' For example, a highest id of 2450 gives 2550. It is never lowered, also when no row was
        ' inserted. First() positions on the first row before it is locked and written.
        SysVar.TSysValueTable.First()
        nHigh = Math.Max(nHigh + 100, DBFOpen.GetInt64Data(SysVar.TSysValueTable, "NextCustNo"))
        DBFOpen.LockRecord(SysVar.TSysValueTable, "System Defaults Record")
        SysVar.TSysValueTable.PutInt64("NextCustNo", nHigh)
        SysVar.TSysValueTable.Post()
        SysVar.TSysValueTable.Unlock(SysVar.TSysValueTable.CurrentRow.RowId)

        MsgBox("Container Import Complete", MsgBoxStyle.Information, "Import Container Infor")
        BtnSet(True)
        Cursor.Current = System.Windows.Forms.Cursors.Default
        iStartRow = 0
        iEndRow = 0
        nSr = 0
        ct = 0
        cj = 0
        Erase aField
        cCustId = Nothing
        cCity = Nothing
        cPostalCode = Nothing
        cProv = Nothing
        cCityLine = Nothing
    End Sub 'ImpCustRec

    ''' <summary>
    ''' Stores the mode as trimmed upper-case text; calling ToString on a Nothing argument throws,
    ''' so callers must pass a string.
    ''' </summary>
    Public Sub New(ByVal cW As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        cWhich = cW.ToString.Trim.ToUpper
    End Sub
End Class
