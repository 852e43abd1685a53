Public Class APPay
    ' Pay Accounts Payables
    '
    Dim cVendCode As String
    Dim nApplied As Double
    Dim nToApply As Double
    '
    Dim dsPay As DataSet          ' Payable Bal Grid
    '
    '
    Private Sub LookVendor()
        SysVar.iStrData = " "
        Dim oFrmLook As New LookVend(txtVendor.Text.ToString)
        '
        Select Case oFrmLook.ShowDialog()
            Case Windows.Forms.DialogResult.OK
                '
                '  use selected value
                txtVendor.Text = SysVar.iStrData.ToString
        End Select
        oFrmLook.Dispose()
    End Sub

    Private Sub LoadPayType()
        Dim nRowPosition As Long = 0
        Dim lCount As Long = 0
        '
        SysVar.TPayTypeTable.ActiveIndex = "PAYTYPE_PAYTYPE"
        SysVar.TPayTypeTable.First()
        While Not SysVar.TPayTypeTable.EndOfTable
            If DBFOpen.GetStrData(SysVar.TPayTypeTable, "PayType").ToString.Trim.ToUpper = "CHEQUE" Then
                nRowPosition = lCount
            End If
            CmbPayType.Items.Add(DBFOpen.GetStrData(SysVar.TPayTypeTable, "PayType").ToString())
            lCount = lCount + 1
            SysVar.TPayTypeTable.Next()
        End While
        CmbPayType.SelectedIndex = nRowPosition
        nRowPosition = 0
    End Sub

    Private Sub CreateInvTable()
        ' Paybal_ Table Creattion for A/P Payable Balance Screen
        '
        Dim mTable As DataTable            ' New Payable 
        Dim mColumn As DataColumn
        '
        ' table name
        mTable = New DataTable("PAYBAL")
        ' column Invoice Number
        mColumn = New DataColumn
        mColumn.DataType = System.Type.GetType("System.String")
        mColumn.ColumnName = "INVOICENUM"
        mColumn.ReadOnly = True
        mColumn.Unique = False
        ' Add Column To the DataColumn
        mTable.Columns.Add(mColumn)
        ' column Invoice Date
        mColumn = New DataColumn
        mColumn.DataType = System.Type.GetType("System.DateTime")
        mColumn.ColumnName = "INVDATE"
        mColumn.ReadOnly = False
        mColumn.Unique = False
        ' Add Column To the DataColumn
        mTable.Columns.Add(mColumn)
        ' column invoice Cost
        mColumn = New DataColumn
        mColumn.DataType = System.Type.GetType("System.Double")
        mColumn.ColumnName = "TOTAL"
        mColumn.ReadOnly = False
        mColumn.Unique = False
        ' Add Column To the DataColumn
        mTable.Columns.Add(mColumn)
        ' column Outstanding amount
        mColumn = New DataColumn
        mColumn.DataType = System.Type.GetType("System.Double")
        mColumn.ColumnName = "OUTSTAND"
        mColumn.ReadOnly = False
        mColumn.Unique = False
        ' Add Column To the DataColumn
        mTable.Columns.Add(mColumn)
        ' column Apply amount
        mColumn = New DataColumn
        mColumn.DataType = System.Type.GetType("System.Double")
        mColumn.ColumnName = "APPLY"
        mColumn.ReadOnly = False
        mColumn.Unique = False
        ' Add Column To the DataColumn
        mTable.Columns.Add(mColumn)
        ' possible pay id from payable table
        mColumn = New DataColumn
        mColumn.DataType = System.Type.GetType("System.Int64")
        mColumn.ColumnName = "PAYID"
        mColumn.ReadOnly = False
        mColumn.Unique = False
        ' Add Column To the DataColumn
        mTable.Columns.Add(mColumn)
        ' column Due Date
        mColumn = New DataColumn
        mColumn.DataType = System.Type.GetType("System.DateTime")
        mColumn.ColumnName = "DUEDATE"
        mColumn.ReadOnly = False
        mColumn.Unique = False
        ' Add Column To the DataColumn
        mTable.Columns.Add(mColumn)
        '
        ' Create the Data Sets to Hold Temp Table.
        dsPay = New DataSet
        ' Add Table to the DataSet
        dsPay.Tables.Add(mTable)
        ' ready column variable
        mColumn = Nothing
        GC.Collect()
    End Sub

    Private Function LoadData() As Boolean
        ' Populate grid with items to pay on
        Dim bLoadStatus As Boolean

        Dim nItemTot As Double = 0.0
        Dim nInvTotal As Double = 0.0
        Dim nTotalOwe As Double = 0.0
        Dim cCheckOut As String
        Dim bCheckap As Boolean
        Dim iInvDate As Date
        Dim iDueDate As Date
        Dim ChkDueDate As Date
        Dim nPayID As Long
        Dim nRowCount As Long
        Dim bDueFlag As Boolean = True
        Dim TotRow As DataRow
        Dim cInvNum As String
        Dim cStatus As String = "DUE "
        '
        bLoadStatus = False
        ' Check for Date Due Date
        If C1DDueDate.ValueIsDbNull = True Then
            bDueFlag = False
        Else
            bDueFlag = True
            ChkDueDate = C1DDueDate.Value
        End If
        nApplied = 0
        nToApply = 0
        cVendCode = txtVendor.Text.ToString.Trim.ToUpper
        If cVendCode.ToString.Length > 0 Then
            If cVendCode.ToString.Length < 20 Then
                cVendCode = SysFunc.FillInSpace(cVendCode.ToString, 20)
            End If
        End If
        nRowCount = 0
        ' clear invoice table
        ' Str Stuff (Payable amount)
        cCheckOut = Str$(nApplied)
        cCheckOut = SysFunc.CheckCents(cCheckOut.ToString)
        ' Clear PayBal Table
        dsPay.Clear()
        '
        '  Get all payable item(s) for selected vendor
        ' 
        SysVar.TPayableTable.ActiveIndex = "PAYABLE_VENDOR"
        If SysVar.TPayableTable.Find("VENDOR:" & SysFunc.PrepareStr(cVendCode.ToString) & ";STATUS:" & SysFunc.PrepareStr(cStatus.ToString), "PAYABLE_VENDOR", True, False) Then
            Do While DBFOpen.GetStrData(SysVar.TPayableTable, "Vendor").ToString.Trim = cVendCode.ToString.ToString.Trim And DBFOpen.GetStrData(SysVar.TPayableTable, "Status").ToString = "DUE " And Not SysVar.TPayableTable.EndOfTable
                bCheckap = True
                '
                ' Check on Date
                '
                If Not SysVar.TPayableTable.Get("DueDate").IsNull Then
                    iDueDate = SysVar.TPayableTable.Get("DueDate").Value
                End If
                If bDueFlag = True Then
                    ' check due date
                    If SysVar.TPayableTable.Get("DueDate").IsNull = False Then
                        '
                        If iDueDate.Date > ChkDueDate.Date Then
                            bCheckap = False
                        End If
                    End If
                End If
                '
                If bCheckap = True Then
                    '
                    ' Good Go
                    ' Get Values
                    ' 
                    nInvTotal = 0.0
                    nItemTot = 0.0
                    iInvDate = Date.Now.Date

                    ' Start Scan of Table  Pay Id is the Key
                    '
                    ' Get Payable ID
                    nPayID = DBFOpen.GetInt64Data(SysVar.TPayableTable, "PayId")
                    ' Get Total Payable Inv. Amount
                    nItemTot = DBFOpen.GetDoubleData(SysVar.TPayableTable, "Total")
                    ' Get Invoice Num
                    cInvNum = DBFOpen.GetStrData(SysVar.TPayableTable, "InvoiceNum").ToString
                    ' check Inv Amount
                    '   Apply Amount
                    nInvTotal = nItemTot      ' Unpaid
                    If Not SysVar.TPayableTable.Get("InvDate").IsNull Then
                        iInvDate = SysVar.TPayableTable.Get("InvDate").Value
                    End If
                    '
                    ' Start Scan of Table  Pay Id is the Key
                    SysVar.TPayDetTable.ActiveIndex = "PAYDET_PAYID"
                    If SysVar.TPayDetTable.Find("PAYID:" & nPayID, "PAYDET_PAYID", False, False) = True Then
                        Do While DBFOpen.GetInt64Data(SysVar.TPayDetTable, "PayId") = nPayID And Not SysVar.TPayDetTable.EndOfTable
                            ' get running total payments
                            nInvTotal -= DBFOpen.GetDoubleData(SysVar.TPayDetTable, "Amount")
                            nInvTotal = Math.Round(nInvTotal, 2)
                            ' NEXT RECORD
                            SysVar.TPayDetTable.Next()
                        Loop
                    End If
                    nTotalOwe += nInvTotal
                    nTotalOwe = Math.Round(nTotalOwe, 2)

                    ' Check Status
                    If nInvTotal > 0.0 And nInvTotal <= 0.01 Then
                        nInvTotal = 0.0
                    End If
                    If nInvTotal < 0.0 And nInvTotal >= -0.1 Then
                        nInvTotal = 0.0
                    End If

                    '
                    ' check Zero
                    If String.Equals(SysFunc.CheckCents(Str$(nInvTotal).ToString).ToString, cCheckOut.ToString) Then
                        ' dont add
                    Else
                        ' Add record
                        ' create data row only if it has outstanding balance
                        TotRow = dsPay.Tables("PAYBAL").NewRow()
                        TotRow.Item("INVOICENUM") = cInvNum.ToString
                        TotRow.Item("INVDATE") = iInvDate
                        TotRow.Item("TOTAL") = nItemTot
                        TotRow.Item("OUTSTAND") = nInvTotal
                        TotRow.Item("APPLY") = 0.0
                        TotRow.Item("PAYID") = nPayID
                        If Not SysVar.TPayableTable.Get("DueDate").IsNull Then
                            TotRow.Item("DUEDATE") = iDueDate.Date
                        End If
                        '
                        ' Add Row to table
                        dsPay.Tables("PAYBAL").Rows.Add(TotRow)
                        nRowCount += 1
                    End If
                End If
                ' next invoice
                SysVar.TPayableTable.Next()
            Loop
        End If
        '
        LblOwe.Text = "Total Outstanding: " & Format(nTotalOwe, "$###,###,##0.00")
        lblApply.Text = Format(C1NAmount.Value, "$###,###,##0.00")
        nToApply = C1NAmount.Value
        nApplied = 0.0
        lblApplied.Text = "$0.00"
        '
        ' Bound GRID to Data Table
        DbGPay.SetDataBinding(dsPay, "PAYBAL", True)
        DbGPay.Refresh()
        '
        '
        ' Check Count
        '
        If nRowCount = 0 Then
            MsgBox("No Outstanding Invoices from Vendor Selected", MsgBoxStyle.OkOnly, "Check for Outstanding Payable Invoices")
            C1NAmount.Value = 0
            dsPay.Clear()
            DbGPay.Refresh()
            LblOwe.Text = "Total Outstanding: "
            lblApply.Text = "$0.00"
            nToApply = 0.0
            nApplied = 0.0
            lblApplied.Text = "$0.00"
            lblVendor.Text = ""
            CmbPayType.Focus()
        Else
            bLoadStatus = True
        End If
        nItemTot = 0.0
        nInvTotal = 0.0
        nTotalOwe = 0.0
        cCheckOut = Nothing
        iInvDate = Nothing
        iDueDate = Nothing
        ChkDueDate = Nothing
        nPayID = 0
        nRowCount = 0
        bCheckap = False
        bDueFlag = False
        TotRow = Nothing
        cInvNum = Nothing
        cStatus = Nothing
        Return bLoadStatus
    End Function

    Private Sub EnableDisAble(ByVal lAble As Boolean)
        txtVendor.Enabled = lAble
        C1DDueDate.Enabled = lAble
        C1NAmount.Enabled = lAble
        btnPost.Enabled = (Not lAble)
        btnCancel.Enabled = (Not lAble)
        btnPayOne.Enabled = (Not lAble)
        btnPayAll.Enabled = (Not lAble)
        btnCheque.Enabled = (Not lAble)
        DbGPay.Enabled = (Not lAble)
        btnDistribute.Enabled = lAble
    End Sub

    Private Sub APPay_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        dsPay.Dispose()
        cVendCode = Nothing
        nApplied = Nothing
        nToApply = Nothing
        GC.Collect()
    End Sub

    Private Sub APPay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                e.Handled = True
                SendKeys.Send("{Tab}")
        End Select
    End Sub

    Private Sub APPay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '
        cVendCode = ""
        nApplied = 0.0
        nToApply = 0.0
        '
        ToolTip.SetToolTip(txtVendor, "Enter Vendor Code Payment for. Press F5 or Double Click to Search")
        ToolTip.SetToolTip(CmbPayType, "Select Type of Payment")
        ToolTip.SetToolTip(txtNotes, "Enter comments regarding this payment")
        ToolTip.SetToolTip(C1DCheqDate, "Enter Date on the Cheque")
        ToolTip.SetToolTip(txtCheqNo, "Enter Cheque or Payment reference #")
        ToolTip.SetToolTip(C1DPayDate, "Enter Payment Date")
        ToolTip.SetToolTip(C1DDueDate, "Enter Due Date. Outstanding Payable Invoices Due on or before this date will be selected.")
        ToolTip.SetToolTip(C1NAmount, "Enter Payment Amount")
        ToolTip.SetToolTip(btnPayOne, "Apply Payment / Remove Payment on Selected outstanding Payable Invoice")
        ToolTip.SetToolTip(btnPayAll, "Distribute Payment to all Payables outstanding Balances from the oldest")
        ToolTip.SetToolTip(btnCancel, "Cancel this Vendor Payment and restart a new one")
        ToolTip.SetToolTip(btnPost, "Save and Post Payment entered")
        ToolTip.SetToolTip(btnDistribute, "Distribute Payment ($$) on outstanding Payable Invoices")
        ToolTip.SetToolTip(BtnExit, "Close and Exit A/P Payables Payment screen")
        ToolTip.SetToolTip(DbGPay, "Outstanding Payable Balances.  Enter Partial payment manually in Apply Column. Press Enter to Apply Payment.")
        ' 
        txtVendor.CharacterCasing = CharacterCasing.Upper
        txtCheqNo.CharacterCasing = CharacterCasing.Upper
        C1NAmount.Value = 0
        C1DCheqDate.Value = Now.Date
        C1DPayDate.Value = Now.Date
        C1DDueDate.Value = Now.Date
        txtVendor.Text = ""
        '
        EnableDisAble(True)
        LoadPayType()
        ' create temp Invoice table
        CreateInvTable()
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub
   
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        EnableDisAble(True)
        C1NAmount.Value = 0
        dsPay.Clear()
        DbGPay.Refresh()
        LblOwe.Text = "Total Outstanding: "
        lblApply.Text = "$0.00"
        nToApply = 0.0
        nApplied = 0.0
        lblApplied.Text = "$0.00"
        lblVendor.Text = ""
        txtVendor.Focus()
    End Sub

    Private Sub btnDistribute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDistribute.Click
        Dim bGood As Boolean
        If C1NAmount.Value > 0 Then
            LblOwe.Text = "Total Outstanding:"
            lblApplied.Text = ""
            lblApply.Text = ""
            bGood = LoadData()
            If bGood = True Then
                EnableDisAble(False)
            Else
                EnableDisAble(True)
            End If
        Else
            MsgBox("Please Enter Amount to Apply (Distribute)", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Distribute Payable Payment")
        End If
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPayAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPayAll.Click
        Dim nPayRowCount As Integer = Me.DbGPay.Splits(0).Rows.Count
        Dim nCount As Integer = 0
        Dim nAmtOwe As Double = 0
        '
        nPayRowCount -= 1
        If (nPayRowCount >= 0) And C1NAmount.Value > 0 Then
            '
            ' Blank out curr GRID values
            For nCount = 0 To nPayRowCount
                DbGPay.Item(nCount, 4) = 0
                DbGPay.Update()
            Next
            lblApply.Text = Format(C1NAmount.Value, "$###,###,##0.00")
            nToApply = C1NAmount.Value
            nApplied = 0.0
            lblApplied.Text = "$0.00"
            '
            ' Loop Thru GRID - set values on GRID and Provide code to mimic manual entry
            ' Like Chequing Account type and progressive Pointer.
            ' grabs oldest invoice info.
            ' GT Distribute all money to one lot.
            For nCount = 0 To nPayRowCount
                ' Total Outstanding Balance
                nAmtOwe = DbGPay.Item(nCount, 3)
                If nAmtOwe <= nToApply Then
                    ' Total and PUT
                    DbGPay.Item(nCount, 4) = nAmtOwe
                    nToApply = nToApply - nAmtOwe
                    nApplied = nApplied + nAmtOwe
                    DbGPay.Update()
                Else
                    ' Apply Amount and exit
                    DbGPay.Item(nCount, 4) = nToApply
                    nApplied = nApplied + nToApply
                    nToApply = 0.0
                    DbGPay.Update()
                    Exit For
                End If
                If nToApply = 0.0 Then Exit For
            Next
            ' Fix amounts in Case of Errors
            nToApply = Math.Round(nToApply, 2)
            nApplied = Math.Round(nApplied, 2)
            '
            ' Set Fields
            lblApply.Text = Format(nToApply, "$###,###,##0.00")
            lblApply.Refresh()
            lblApplied.Text = Format(nApplied, "$###,###,##0.00")
            lblApplied.Refresh()
        End If
        nPayRowCount = Nothing
        nCount = Nothing
        nAmtOwe = Nothing
    End Sub

    Private Sub btnPayOne_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPayOne.Click
        ' toggles paying outstanding and removing a payment
        ' checks if value is 0.0 override or not.
        Dim nAmount As Double
        If C1NAmount.Value > 0 Then
            '
            ' check
            If DbGPay.Bookmark >= 0 Then
                ' ok good to go
                '
                ' Get outstanding amount
                nAmount = DbGPay.Item(DbGPay.Bookmark, 3)
                If CDbl(DbGPay.Item(DbGPay.Bookmark, 4)) = 0 Then
                    ' PLACE IN PAYMENT
                    If nAmount <= nToApply Then
                        ' Total and PUT (Apply Full Amount)
                        DbGPay.Item(DbGPay.Bookmark, 4) = nAmount
                        nToApply = nToApply - nAmount
                        nApplied = nApplied + nAmount
                        nToApply = Math.Round(nToApply, 2)
                        nApplied = Math.Round(nApplied, 2)
                        DbGPay.Update()
                    Else
                        ' Apply Amount and exit
                        DbGPay.Item(DbGPay.Bookmark, 4) = nToApply
                        nApplied = nApplied + nToApply
                        nToApply = 0.0
                        nApplied = Math.Round(nApplied, 2)
                        DbGPay.Update()
                    End If
                Else
                    ' BACK IT OUT
                    nAmount = DbGPay.Item(DbGPay.Bookmark, 4)
                    DbGPay.Item(DbGPay.Bookmark, 4) = 0
                    nToApply = nToApply + nAmount
                    nApplied = nApplied - nAmount
                    nToApply = Math.Round(nToApply, 2)
                    nApplied = Math.Round(nApplied, 2)
                    DbGPay.Update()
                End If
                nAmount = Nothing
            End If
            nToApply = Math.Round(nToApply, 2)
            nApplied = Math.Round(nApplied, 2)
            lblApply.Text = Format(nToApply, "$###,###,##0.00")
            lblApply.Refresh()
            lblApplied.Text = Format(nApplied, "$###,###,##0.00")
            lblApplied.Refresh()
            DbGPay.Focus()
        Else
            ' error
            MsgBox("No Payment Amount entered! Please Enter amount of Payment", MsgBoxStyle.Critical, "Total Payment Amount")
        End If

    End Sub

    Private Sub btnPost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPost.Click
        Dim nPayRowCount As Integer = Me.DbGPay.Splits(0).Rows.Count
        Dim nCount As Integer = 0
        Dim nTotPay As Double = 0.0
        Dim nAmount As Double = 0.0
        Dim nUpdateAmount As Double
        Dim cCheckNo As String
        Dim cCheckAm As String
        '
        nPayRowCount -= 1
        If (nPayRowCount >= 0) And C1NAmount.Value > 0 Then
            ' Do math
            For nCount = 0 To nPayRowCount
                nTotPay += DbGPay.Item(nCount, 4)
                nTotPay = Math.Round(nTotPay, 2)
            Next
            nToApply = C1NAmount.Value - nTotPay
            nToApply = Math.Round(nToApply, 2)
            nApplied = nTotPay
            '
            ' Display
            lblApply.Text = Format(nToApply, "$###,###,##0.00")
            lblApply.Refresh()
            lblApplied.Text = Format(nApplied, "$###,###,##0.00")
            lblApplied.Refresh()
            cCheckNo = Str(nTotPay)
            cCheckAm = Str(C1NAmount.Value)
            cCheckNo = SysFunc.CheckCents(cCheckNo.ToString)
            cCheckAm = SysFunc.CheckCents(cCheckAm.ToString)
            '
            ' Check Amounts
            If String.Equals(cCheckNo.ToString, cCheckAm.ToString) Then
                ' ok continue
                If MsgBox("Post Payable Payment Entered?", MsgBoxStyle.YesNo, "Post Payable Payment") = MsgBoxResult.No Then
                    Exit Sub
                End If
            Else
                ' error
                MsgBox("Can NOT Post - Not in Balance", MsgBoxStyle.Critical, "Payment and Amount distrubuted Validation")
                Exit Sub
            End If
            '
            '
            '
            ' Do INSERT of data
            ' PAYCASH & PAYDET Table
            Dim bInsertstatus As Boolean
            Dim nPayTrans As Long
            Dim nPayId As Long

            Cursor.Current = Cursors.WaitCursor
            bInsertstatus = True
            ' - Create PayTrans No.
            nPayTrans = 0
            '
            ' Get PayTrans No.
            nPayTrans = SysFunc.ReturnPayTransId()
            '
            ' Loop until done
            Do While bInsertstatus = True 'loop  until exit in code below in Do
                '
                ' PayCash Table
                SysVar.TPayCashTable.Insert()
                SysVar.TPayCashTable.PutString("Vendor", cVendCode.ToString.Trim.ToUpper)
                If C1DPayDate.ValueIsDbNull = False Then
                    SysVar.TPayCashTable.PutDateTime("PayDate", C1DPayDate.Value)
                Else
                    SysVar.TPayCashTable.PutDateTime("PayDate", Date.Now.Date)
                End If
                If C1DCheqDate.ValueIsDbNull = False Then
                    SysVar.TPayCashTable.PutDateTime("CheqDate", C1DCheqDate.Value)
                Else
                    SysVar.TPayCashTable.PutDateTime("CheqDate", Date.Now.Date)
                End If
                SysVar.TPayCashTable.PutString("PayType", CmbPayType.Text.ToString.ToUpper)
                SysVar.TPayCashTable.PutInt64("PayTrans", nPayTrans)
                SysVar.TPayCashTable.PutString("CheqNo", txtCheqNo.Text.ToString.Trim.ToUpper)
                SysVar.TPayCashTable.PutString("Notes", txtNotes.Text.ToString.Trim)
                SysVar.TPayCashTable.PutDouble("Amount", C1NAmount.Value)
                SysVar.TPayCashTable.Post()

                ' Loop Thru GRID
                ' PayDet Table
                For nCount = 0 To nPayRowCount
                    ' Amount applied
                    nAmount = DbGPay.Item(nCount, 4)
                    If nAmount <> 0 Then
                        ' Update Payable File 
                        nUpdateAmount = nAmount
                        ' PayDet Table
                        SysVar.TPayDetTable.Insert()
                        SysVar.TPayDetTable.PutInt64("PayTrans", nPayTrans)
                        If C1DPayDate.ValueIsDbNull = False Then
                            SysVar.TPayDetTable.PutDateTime("PayDate", C1DPayDate.Value)
                        Else
                            SysVar.TPayDetTable.PutDateTime("PayDate", Date.Now.Date)
                        End If
                        ' Replace with PayId
                        nPayId = DbGPay.Item(nCount, 6)
                        SysVar.TPayDetTable.PutInt64("PayId", nPayId)
                        SysVar.TPayDetTable.PutString("InvoiceNum", DbGPay.Item(nCount, 0))
                        SysVar.TPayDetTable.PutDouble("Amount", nAmount)
                        SysVar.TPayDetTable.PutString("Notes", txtNotes.Text.ToString.Trim)
                        SysVar.TPayDetTable.Post()
                        ' paydet table done
                        ' Do payable table
                        If SysVar.TPayableTable.Find("PAYID:" & Val(DbGPay.Item(nCount, 6)), "PAYABLE_PAYID", False, False) Then
                            ' Lock Record and Update
                            If DBFOpen.LockRecord(SysVar.TPayableTable, "Payable Record") = True Then
                                nUpdateAmount = nUpdateAmount + DBFOpen.GetDoubleData(SysVar.TPayableTable, "Amt_Paid")
                                nUpdateAmount = Math.Round(nUpdateAmount, 2)
                                SysVar.TPayableTable.PutDouble("Amt_Paid", nUpdateAmount)
                                If nUpdateAmount >= DBFOpen.GetDoubleData(SysVar.TPayableTable, "Total") Then
                                    nUpdateAmount = DBFOpen.GetDoubleData(SysVar.TPayableTable, "Total")
                                    SysVar.TPayableTable.PutDouble("Amt_Paid", nUpdateAmount)
                                    SysVar.TPayableTable.PutDouble("OutSTand", 0.0)
                                    SysVar.TPayableTable.PutString("Status", "PAID")
                                Else
                                    nUpdateAmount = DBFOpen.GetDoubleData(SysVar.TPayableTable, "Total") - nUpdateAmount
                                    nUpdateAmount = Math.Round(nUpdateAmount, 2)
                                    SysVar.TPayableTable.PutDouble("OutStand", nUpdateAmount)
                                End If
                                SysVar.TPayableTable.Post()
                                SysVar.TPayableTable.Unlock(SysVar.TPayableTable.CurrentRow.RowId)
                            End If
                        End If
                    End If
                Next
                Exit Do
            Loop
            '
            ' Done 
            Cursor.Current = Cursors.Default
            ' reset screen
            EnableDisAble(True)
            C1NAmount.Value = 0
            dsPay.Clear()
            DbGPay.Refresh()
            LblOwe.Text = "Total Outstanding: "
            lblApply.Text = "$0.00"
            nToApply = 0.0
            nApplied = 0.0
            lblApplied.Text = "$0.00"
            lblVendor.Text = ""
            txtVendor.Focus()
        End If
        nPayRowCount = Nothing
        nCount = Nothing
        nTotPay = Nothing
        nAmount = Nothing
        nUpdateAmount = Nothing
        cCheckNo = Nothing
        cCheckAm = Nothing
    End Sub

    Private Sub DbGPay_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGPay.DoubleClick
        Dim nAmount As Double
        If C1NAmount.Value > 0 Then
            '
            ' check
            If DbGPay.Bookmark >= 0 Then
                ' ok good to go
                '
                ' Get outstanding amount
                nAmount = DbGPay.Item(DbGPay.Bookmark, 3)
                If CDbl(DbGPay.Item(DbGPay.Bookmark, 4)) = 0 Then
                    ' PLACE IN PAYMENT
                    If nAmount <= nToApply Then
                        ' Total and PUT (Apply Full Amount)
                        DbGPay.Item(DbGPay.Bookmark, 4) = nAmount
                        nToApply = nToApply - nAmount
                        nApplied = nApplied + nAmount
                        DbGPay.Update()
                    Else
                        ' Apply Amount and exit
                        DbGPay.Item(DbGPay.Bookmark, 4) = nToApply
                        nApplied = nApplied + nToApply
                        nToApply = 0.0
                        DbGPay.Update()
                    End If
                Else
                    ' BACK IT OUT
                    nAmount = DbGPay.Item(DbGPay.Bookmark, 4)
                    DbGPay.Item(DbGPay.Bookmark, 4) = 0
                    nToApply = nToApply + nAmount
                    nApplied = nApplied - nAmount
                    DbGPay.Update()
                End If
                nAmount = Nothing
            End If
            '
            ' Fix amounts in Case of Errors
            ' 
            nToApply = Math.Round(nToApply, 2)
            nApplied = Math.Round(nApplied, 2)

            lblApply.Text = Format(nToApply, "$###,###,##0.00")
            lblApply.Refresh()
            lblApplied.Text = Format(nApplied, "$###,###,##0.00")
            lblApplied.Refresh()
        Else
            ' error
            MsgBox("No Payment Amount entered! Please Enter amount of Payment", MsgBoxStyle.Critical, "Total Payable Payment Amount")
        End If
    End Sub

    Private Sub DbGPay_BeforeColUpdate(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.BeforeColUpdateEventArgs) Handles DbGPay.BeforeColUpdate
        ' checks if value is 0.0 override or not.
        ' entered amount zero - revert
        Dim nAmtBack As Double
        Dim nAmount As Double

        nAmtBack = e.OldValue
        If C1NAmount.Value > 0 Then
            '
            ' check
            If DbGPay.Bookmark >= 0 Then
                ' ok good to go
                '
                ' Get outstanding amount
                nAmount = DbGPay.Item(DbGPay.Bookmark, 3)
                ' PLACE IN PAYMENT
                '    force amount
                '
                Dim objValue As Double = e.Column.DataColumn.Value
                If objValue = 0 Then
                    nToApply += nAmtBack
                    nApplied -= nAmtBack
                ElseIf objValue < 0 And nAmount < 0 Then
                    If objValue < nAmount Then
                        MsgBox("Amount Entered greater then Amount Outstanding!", MsgBoxStyle.Critical, "Amount Entered Validation")
                        e.Cancel = True
                    ElseIf objValue > nToApply Then
                        MsgBox("Amount Entered greater then Amount left to apply!", MsgBoxStyle.Critical, "Amount Entered Validation")
                        e.Cancel = True
                    Else
                        ' set final amount
                        nToApply -= objValue
                        nApplied += objValue
                    End If
                ElseIf objValue > nAmount Then
                    MsgBox("Amount Entered greater then Amount Outstanding!", MsgBoxStyle.Critical, "Amount Entered Validation")
                    e.Cancel = True
                ElseIf objValue > nToApply Then
                    MsgBox("Amount Entered greater then Amount left to apply!", MsgBoxStyle.Critical, "Amount Entered Validation")
                    e.Cancel = True
                Else
                    ' set final amount
                    nToApply -= objValue
                    nApplied += objValue
                End If
                objValue = Nothing
                nAmount = Nothing

            End If
            '
            ' Fix amounts in Case of Errors
            nToApply = Math.Round(nToApply, 2)
            nApplied = Math.Round(nApplied, 2)
            lblApply.Text = Format(nToApply, "$###,###,##0.00")
            lblApply.Refresh()
            lblApplied.Text = Format(nApplied, "$###,###,##0.00")
            lblApplied.Refresh()
        Else
            ' error
            e.Cancel = True

        End If
        nAmtBack = Nothing
    End Sub

    Private Sub txtVendor_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVendor.DoubleClick
        LookVendor()
    End Sub

    Private Sub txtVendor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVendor.KeyDown
        Select Case e.KeyCode
            Case Keys.F5

                e.Handled = True
                LookVendor()
        End Select
    End Sub

    Private Sub txtVendor_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVendor.Validating
        Dim cVendor As String
        '
        cVendor = txtVendor.Text.ToString.Trim.ToUpper
        ' reset vendor
        lblVendor.ResetText()
        If cVendor.ToString.Length > 0 Then
            '
            If cVendor.ToString.Length < 20 Then
                cVendor = SysFunc.FillInSpace(cVendor.ToString, 20)
            End If
            If SysVar.TVendorTable.Find("VENDOR:" & SysFunc.PrepareStr(cVendor.ToString), "VENDOR_VENDOR", False, False) = False Then
                MsgBox("Vendor Code NOT on file!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Vendor Code Validation")
                txtVendor.Text = ""
            Else
                ' valid vendor
                ' set cVendor to record Code Value
                '
                ' check vendor Payables vs. Paid            *********************
                '
                ' Save Data
                cVendCode = cVendor.ToString
                lblVendor.Text = DBFOpen.GetStrData(SysVar.TVendorTable, "Name").ToString.Trim
                CheckPayOut()
            End If
        Else
            MsgBox("Blank Vendor Code. Enter valid Vendor Code", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Vendor Code Validation")

        End If
        cVendor = Nothing
    End Sub

    Private Sub CheckPayOut()
        ' Total outstanding for selected vendor
        '
        Dim nItemTot As Double
        Dim nTotalOwe As Double = 0.0
        Dim bCheckap As Boolean
        Dim iDueDate As Date
        Dim ChkDueDate As Date
        Dim nPayID As Long
        Dim bDueFlag As Boolean = True
        Dim cStatus As String = "DUE "
        '
        '
        ' Check for Date Due Date
        If C1DDueDate.ValueIsDbNull = True Then
            bDueFlag = False
        Else
            bDueFlag = True
            ChkDueDate = C1DDueDate.Value
        End If
        '
        cVendCode = txtVendor.Text.ToString.Trim.ToUpper
        If cVendCode.ToString.Length > 0 Then
            If cVendCode.ToString.Length < 20 Then
                cVendCode = SysFunc.FillInSpace(cVendCode.ToString, 20)
            End If
        End If
        '   Scan Table for Selected Vendor
        SysVar.TPayableTable.ActiveIndex = "PAYABLE_VENDOR"
        If SysVar.TPayableTable.Find("VENDOR:" & SysFunc.PrepareStr(cVendCode.ToString) & ";STATUS:" & SysFunc.PrepareStr(cStatus.ToString), "PAYABLE_VENDOR", True, False) Then
            Do While DBFOpen.GetStrData(SysVar.TPayableTable, "Vendor").ToString.Trim = cVendCode.ToString.Trim And DBFOpen.GetStrData(SysVar.TPayableTable, "Status").ToString = "DUE " And Not SysVar.TPayableTable.EndOfTable
                bCheckap = True
                '
                ' Check on Date
                '
                If Not SysVar.TPayableTable.Get("DueDate").IsNull Then
                    iDueDate = SysVar.TPayableTable.Get("DueDate").Value
                End If
                If bDueFlag = True Then
                    ' check due date
                    If SysVar.TPayableTable.Get("DueDate").IsNull = False Then
                        '
                        If iDueDate.Date > ChkDueDate.Date Then
                            bCheckap = False
                        End If
                    End If
                End If
                '
                If bCheckap = True Then
                    '
                    ' Good Go
                    ' Get Values
                    ' 
                    nItemTot = 0.0
                    ' Start Scan of Table  Pay Id is the Key
                    '
                    ' Get Payable ID
                    nPayID = DBFOpen.GetInt64Data(SysVar.TPayableTable, "PayId")
                    ' Get Total Payable Inv. Amount
                    nItemTot = DBFOpen.GetDoubleData(SysVar.TPayableTable, "Total")
                    ' Start Scan of Table  Pay Id is the Key
                    SysVar.TPayDetTable.ActiveIndex = "PAYDET_PAYID"
                    If SysVar.TPayDetTable.Find("PAYID:" & nPayID, "PAYDET_PAYID", False, False) = True Then
                        Do While DBFOpen.GetInt64Data(SysVar.TPayDetTable, "PayId") = nPayID And Not SysVar.TPayDetTable.EndOfTable
                            ' get running total payments
                            nItemTot -= DBFOpen.GetDoubleData(SysVar.TPayDetTable, "Amount")
                            nItemTot = Math.Round(nItemTot, 2)
                            ' NEXT RECORD
                            SysVar.TPayDetTable.Next()
                        Loop
                    End If
                    nTotalOwe += nItemTot
                    nTotalOwe = Math.Round(nTotalOwe, 2)
                End If
                ' next invoice
                SysVar.TPayableTable.Next()
            Loop
        End If
        LblOwe.Text = "Total Outstanding: " & Format(nTotalOwe, "$###,###,##0.00")
        LblOwe.Refresh()
        '
        nItemTot = 0.0
        nTotalOwe = 0.0
        iDueDate = Nothing
        ChkDueDate = Nothing
        nPayID = 0
        bCheckap = False
        bDueFlag = False
        cStatus = Nothing
    End Sub

    Private Sub PrintCheqDetail()
        Dim o3Table As C1.C1Preview.RenderTable
        Dim mTable As C1.C1Preview.RenderTable
        Dim nRowCount As Integer = 0
        Dim nRowPoint As Integer = 1
        Dim nTotalPaid As Double = 0
        Dim bDoneFlag As Boolean = False
        Dim cDueDate As String = ""
        Dim nPayCount As Integer
        '
        mTable = New C1.C1Preview.RenderTable(Pdoc)
        mTable.CellStyle.Padding.All = "1mm"
        mTable.Style.FontSize = 9

        ' set caption as a header row
        mTable.RowGroups(0, 6).Header = C1.C1Preview.TableHeaderEnum.Page
        mTable.Rows(0).Style.TextColor = Color.Black
        mTable.Rows(0).Style.BackColor = Color.LightGray
        mTable.Style.GridLines.All = C1.C1Preview.LineDef.Default
        mTable.Style.GridLines.Horz = C1.C1Preview.LineDef.Default
        mTable.Style.GridLines.Vert = C1.C1Preview.LineDef.Default
        mTable.Cells(0, 0).Text = "REFERENCE #"
        mTable.Cells(0, 1).Text = "INVOICE DATE"
        mTable.Cells(0, 2).Text = "AMOUNT PAID"
        mTable.Cells(0, 3).Text = "REFERENCE #"
        mTable.Cells(0, 4).Text = "INVOICE DATE"
        mTable.Cells(0, 5).Text = "AMOUNT PAID"
        ' col 3 auto size
        mTable.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        mTable.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        mTable.Cols(5).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        mTable.Cols(5).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        mTable.Rows(0).Style.FontBold = True
        '
        nRowCount = 0
        nRowPoint = 1
        nTotalPaid = 0.0
        bDoneFlag = False
        cDueDate = ""
        '
        'Row Group count
        nPayCount = Me.DbGPay.Splits(0).Rows.Count
        nPayCount -= 1
        '
        '
        If C1DCheqDate.ValueIsDbNull = False Then
            cDueDate = "Cheque Date: " & Format(C1DCheqDate.Value, "MMM dd, yyyy")
        End If
        mTable.Cells(nRowPoint, 0).SpanCols = 6
        mTable.Cells(nRowPoint, 0).Text = SysFunc.GetVendorName(cVendCode.ToString).ToString.Trim & _
                                               "      Cheque Amount: " & Format(C1NAmount.Value, "$###,###,##0.00") & "      " & cDueDate.ToString.Trim
        nRowPoint += 1
        '
        For nRowCount = 0 To nPayCount
            nTotalPaid = DbGPay.Item(nRowCount, 4)
            If nTotalPaid <> 0 Then
                ' good to go
                If SysVar.TPayableTable.Find("PAYID:" & Val(DbGPay.Item(nRowCount, 6)), "PAYABLE_PAYID", False, False) = True Then
                    If bDoneFlag = False Then
                        mTable.Cells(nRowPoint, 0).Text = DBFOpen.GetStrData(SysVar.TPayableTable, "InvoiceNum").ToString.Trim
                        If Not SysVar.TPayableTable.Get("InvDate").IsNull Then
                            mTable.Cells(nRowPoint, 1).Text = Format(SysVar.TPayableTable.Get("InvDate").Value, "MMM dd, yyyy")
                        End If
                        mTable.Cells(nRowPoint, 2).Text = Format(nTotalPaid, "$###,###,##0.00")
                        bDoneFlag = True
                    Else
                        ' line = 2 cell pairs
                        mTable.Cells(nRowPoint, 3).Text = DBFOpen.GetStrData(SysVar.TPayableTable, "InvoiceNum").ToString.Trim
                        If Not SysVar.TPayableTable.Get("InvDate").IsNull Then
                            mTable.Cells(nRowPoint, 4).Text = Format(SysVar.TPayableTable.Get("InvDate").Value, "MMM dd, yyyy")
                        End If
                        mTable.Cells(nRowPoint, 5).Text = Format(nTotalPaid, "$###,###,##0.00")
                        nRowPoint += 1
                        bDoneFlag = False
                    End If
                End If
            End If
        Next
        ' need second table for C1 Strange length stuff
        o3Table = New C1.C1Preview.RenderTable(Pdoc)
        o3Table.CellStyle.Padding.All = "1mm"
        o3Table.Style.FontSize = 9
        ' set caption as a header row
        o3Table.RowGroups(0, 6).Header = C1.C1Preview.TableHeaderEnum.Page
        o3Table.Rows(0).Style.TextColor = Color.Black
        o3Table.Rows(0).Style.BackColor = Color.LightGray
        o3Table.Style.GridLines.All = C1.C1Preview.LineDef.Default
        o3Table.Style.GridLines.Horz = C1.C1Preview.LineDef.Default
        o3Table.Style.GridLines.Vert = C1.C1Preview.LineDef.Default
        o3Table.Cells(0, 0).Text = "REFERENCE #"
        o3Table.Cells(0, 1).Text = "INVOICE DATE"
        o3Table.Cells(0, 2).Text = "AMOUNT PAID"
        o3Table.Cells(0, 3).Text = "REFERENCE #"
        o3Table.Cells(0, 4).Text = "INVOICE DATE"
        o3Table.Cells(0, 5).Text = "AMOUNT PAID"
        ' col 3 auto size
        o3Table.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        o3Table.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        o3Table.Cols(5).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        o3Table.Cols(5).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        o3Table.Rows(0).Style.FontBold = True
        '
        nRowCount = 0
        nRowPoint = 1
        nTotalPaid = 0.0
        bDoneFlag = False
        cDueDate = ""
        '
        '
        If C1DCheqDate.ValueIsDbNull = False Then
            cDueDate = "Cheque Date: " & Format(C1DCheqDate.Value, "MMM dd, yyyy")
        End If
        o3Table.Cells(nRowPoint, 0).SpanCols = 6
        o3Table.Cells(nRowPoint, 0).Text = SysFunc.GetVendorName(cVendCode.ToString).ToString.Trim & _
                                               "      Cheque Amount: " & Format(C1NAmount.Value, "$###,###,##0.00") & "      " & cDueDate.ToString.Trim
        nRowPoint += 1
        '
        For nRowCount = 0 To nPayCount
            nTotalPaid = DbGPay.Item(nRowCount, 4)
            If nTotalPaid <> 0 Then
                ' good to go
                If SysVar.TPayableTable.Find("PAYID:" & Val(DbGPay.Item(nRowCount, 6)), "PAYABLE_PAYID", False, False) = True Then
                    If bDoneFlag = False Then
                        o3Table.Cells(nRowPoint, 0).Text = DBFOpen.GetStrData(SysVar.TPayableTable, "InvoiceNum").ToString.Trim
                        If Not SysVar.TPayableTable.Get("InvDate").IsNull Then
                            o3Table.Cells(nRowPoint, 1).Text = Format(SysVar.TPayableTable.Get("InvDate").Value, "MMM dd, yyyy")
                        End If
                        o3Table.Cells(nRowPoint, 2).Text = Format(nTotalPaid, "$###,###,##0.00")
                        bDoneFlag = True
                    Else
                        o3Table.Cells(nRowPoint, 3).Text = DBFOpen.GetStrData(SysVar.TPayableTable, "InvoiceNum").ToString.Trim
                        If Not SysVar.TPayableTable.Get("InvDate").IsNull Then
                            o3Table.Cells(nRowPoint, 4).Text = Format(SysVar.TPayableTable.Get("InvDate").Value, "MMM dd, yyyy")
                        End If
                        o3Table.Cells(nRowPoint, 5).Text = Format(nTotalPaid, "$###,###,##0.00")
                        nRowPoint += 1
                        bDoneFlag = False
                    End If
                End If
            End If
        Next
        ' Print out first
        '
        If SysVar.iLicCode.ToString.Trim.ToUpper = "LICENSE_CODE_PLACEHOLDER" Then
            Pdoc.RenderDirect(0.28, 3.84, mTable)
            Pdoc.RenderDirect(0.28, 7.31, o3Table)
        Else
            Pdoc.RenderDirect(0.28, 3.8, mTable)
            Pdoc.RenderDirect(0.28, 7.28, o3Table)
        End If
        '
        nRowCount = 0
        nRowPoint = 0
        nTotalPaid = 0.0
        bDoneFlag = 0
        cDueDate = Nothing
        nPayCount = 0
        o3Table = Nothing
        mTable = Nothing
    End Sub
    Private Sub PrintCheque()
        '
        Pdoc.Clear()
        Pdoc.AllowNonReflowableDocs = True
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"
        '
        Pdoc.StartDoc()
        '
        PrintChequeHeader()
        '
        PrintCheqDetail()
        '
        Pdoc.EndDoc()

        ' preview
        Dim oFrmPrev As New PreviewNew(Pdoc, "Print Cheque", True)
        oFrmPrev.Show(Me)
        oFrmPrev.Dispose()
        Pdoc.Clear()
        '
        GC.Collect()
    End Sub
    Private Sub btnCheque_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheque.Click
        If CmbPayType.Text.ToString.Trim.ToUpper = "CHEQUE" Then
            If nApplied > 0.0 Then
                ' is there file ?
                ' Cheque Check file TEST  (CHEQ_JALDANIX.XML)
                If Not System.IO.File.Exists(SysVar.iDataFilePath & "CHEQ_JALDANIX.XML") Then
                    System.IO.File.Copy((Application.StartupPath & "\CHEQ_JALDANIX.XML"), SysVar.iDataFilePath & "CHEQ_JALDANIX.XML")
                End If
                ' do check
                PrintCheque()
                ' POST IT 
                btnPost_Click(sender, e)
            Else
                MsgBox("Apply payment to outstanding Invoices! Zero amount applied", MsgBoxStyle.Information, "Print Cheque")
            End If
        End If

    End Sub
    Private Sub PrintChequeHeader()
        Dim cHead As String
        Dim nTopV As Double = 0.0
        Dim nLeftH As Double = 0.0
        Dim F12Font As System.Drawing.Font
        Dim F16Font As System.Drawing.Font

        ' cheque layout report
        Dim cheqRep As New C1.C1Report.C1Report
        '
        F12Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        F16Font = New Font("TIMES NEW ROMAN", 10, FontStyle.Bold)
        '
        C1RepCheq.Load(SysVar.iDataFilePath & "CHEQ_JALDANIX.XML", "CHEQUE_DATE")
        'write & print cheque
        cheqRep = C1RepCheq
        Dim nAmountOwe As Double = C1NAmount.Value
        Dim dLetDate As DateTime
        ' round
        nAmountOwe = Math.Round(nAmountOwe, 2)
        If C1DCheqDate.ValueIsDbNull = False Then
            dLetDate = C1DCheqDate.Value
        Else
            dLetDate = Date.Now.Date
        End If
        ' Date
        nTopV = (cheqRep.Fields.Item("CHEQUEDATE").Top + 575) / 1440
        nLeftH = (cheqRep.Fields.Item("CHEQUEDATE").Left + 575) / 1440
        Pdoc.Style.Font = F16Font
        Pdoc.RenderDirectText(nLeftH, nTopV, Format(dLetDate.Date, "MMM dd, yyyy"), 2, 0.2, Pdoc.Style)
        '
        ' Amount
        Pdoc.Style.Font = F12Font
        Pdoc.Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        cHead = (DollText.Write_Num(nAmountOwe)).ToString.Trim
        nTopV = (cheqRep.Fields.Item("WRITE_DOLL").Top + 575) / 1440
        nLeftH = (cheqRep.Fields.Item("WRITE_DOLL").Left + 575) / 1440
        Pdoc.RenderDirectText(nLeftH, nTopV, cHead.ToString.Trim, 6.81, 0.2, Pdoc.Style)
        ' Amount Numeric Text
        Pdoc.Style.Font = F16Font
        nTopV = (cheqRep.Fields.Item("AMOUNT_NUM").Top + 575) / 1440
        nLeftH = (cheqRep.Fields.Item("AMOUNT_NUM").Left + 575) / 1440
        Pdoc.RenderDirectText(nLeftH, nTopV, Format(nAmountOwe, "###,###,##0.00"), 0.75, 0.2, Pdoc.Style)
        '
        ' Vendor Add
        If SysVar.TVendorTable.Find("VENDOR:" & SysFunc.PrepareStr(cVendCode.ToString), "VENDOR_VENDOR", False, False) = True Then
            ' ok sent
            nTopV = (cheqRep.Fields.Item("PAYEE").Top + 575) / 1440
            nLeftH = (cheqRep.Fields.Item("PAYEE").Left + 575) / 1440
            Pdoc.RenderDirectText(nLeftH, nTopV, DBFOpen.GetStrData(SysVar.TVendorTable, "Name").ToString.Trim, 2.78, 0.2, Pdoc.Style)
            ' 
            nTopV = (cheqRep.Fields.Item("ADDRESS1").Top + 575) / 1440
            nLeftH = (cheqRep.Fields.Item("ADDRESS1").Left + 575) / 1440
            Pdoc.RenderDirectText(nLeftH, nTopV, DBFOpen.GetStrData(SysVar.TVendorTable, "Addr1").ToString.Trim, 2.78, 0.2, Pdoc.Style)
            '
            If DBFOpen.GetStrData(SysVar.TVendorTable, "Addr2").ToString.Trim.Length > 0 Then
                ' addr 2
                nTopV = (cheqRep.Fields.Item("ADDRESS2").Top + 575) / 1440
                nLeftH = (cheqRep.Fields.Item("ADDRESS2").Left + 575) / 1440
                Pdoc.RenderDirectText(nLeftH, nTopV, DBFOpen.GetStrData(SysVar.TVendorTable, "Addr2").ToString.Trim, 2.78, 0.2, Pdoc.Style)
            End If
            ' 
            ' city 
            cHead = SysFunc.CityProv(DBFOpen.GetStrData(SysVar.TVendorTable, "City").ToString, DBFOpen.GetStrData(SysVar.TVendorTable, "Province").ToString, DBFOpen.GetStrData(SysVar.TVendorTable, "PostalCode").ToString)
            nTopV = (cheqRep.Fields.Item("CITYPROV").Top + 575) / 1440
            nLeftH = (cheqRep.Fields.Item("CITYPROV").Left + 575) / 1440
            Pdoc.RenderDirectText(nLeftH, nTopV, cHead.ToString.Trim, 2.78, 0.2, Pdoc.Style)
        End If
        '
        cHead = Nothing
        nTopV = Nothing
        nLeftH = Nothing
        cheqRep = Nothing
        nAmountOwe = Nothing
        dLetDate = Nothing
        F12Font = Nothing
        F16Font = Nothing
    End Sub
End Class
