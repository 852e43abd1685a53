''' <summary>
''' Records a payment to a driver, or to the owner of a truck unit, for the open amounts dated in a
''' chosen range, and can print a cheque for it. On load, the pay type list and the payee fields are
''' filled from the shared SysVar tables. The from and to dates then drive TotalPayAmt, which sums
''' the open payable amounts into the amount box. Saving writes one payment head row under a new pay
''' number and one detail row for each open amount it can lock, then marks those amounts cleared
''' with that number. The cheque button recalculates, renders the cheque and two stubs through Pdoc
''' at positions taken from a report layout, and then runs the same save path. The mode string given
''' to the constructor decides at every step whether lookups and filters go by unit number or by
''' driver ID.
''' </summary>
Public Class DrPayHead
    ''' <summary>
    ''' Holds the unit number in owner mode and the driver ID otherwise. Every lookup and filter
    ''' trims it and passes it through SysFunc.FillInSpace before use.
    ''' </summary>
    Dim cOwnDrv As String
    Dim cMode As String
    ''' <summary>
    ''' Upper-cased mode. Only the exact value OWNER selects owner handling; any other value is
    ''' handled as a driver.
    ''' </summary>
    Dim cWhich As String

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' No argument may be Nothing, since each is converted with ToString. cW is upper-cased, so a
    ''' lower-case owner still selects owner mode. No table is read here; that happens when the form
    ''' loads.
    ''' </summary>
    Friend Sub New(ByVal cW As String, ByVal cId As String, ByVal cM As String)
        Me.New()
        cOwnDrv = cId.ToString
        cMode = cM.ToString
        cWhich = cW.ToString.ToUpper

    End Sub
    ''' <summary>
    ''' Fills the pay type combo from the pay type table in PAYTYPE_PAYTYPE index order. It
    ''' preselects the entry whose trimmed, upper-cased text is CHEQUE.
    ''' </summary>
    Private Sub LoadPayType()
        Dim nCtr As Long = 0
        Dim nCnt As Long = 0
        SysVar.TPayTypeTable.ActiveIndex = "PAYTYPE_PAYTYPE"
        SysVar.TPayTypeTable.First()
        Do While Not SysVar.TPayTypeTable.EndOfTable
            ' If several rows read CHEQUE, the position of the last one wins. If none does, nCtr
            ' stays 0 and the first entry is selected.
            If DBFOpen.GetStrData(SysVar.TPayTypeTable, "PayType").ToString.Trim.ToUpper = "CHEQUE" Then
                nCtr = nCnt
            End If
            CmbPayType.Items.Add(DBFOpen.GetStrData(SysVar.TPayTypeTable, "PayType").ToString) 'Field PayType : String
            nCnt += 1
            SysVar.TPayTypeTable.Next()
        Loop
        ' Needs at least one pay type row, because index 0 is selected even when nothing was added
        ' to the combo.
        CmbPayType.SelectedIndex = CInt(nCtr)
        nCtr = Nothing
    End Sub
    ''' <summary>
    ''' Resets the entry fields and fills the payee from cOwnDrv. In owner mode the payee is reached
    ''' through the truck to its owner; in driver mode the driver record is read directly.
    ''' </summary>
    Private Sub LoadPayDetail()
        Dim cMDrv As String = ""
        Dim cMOwn As String = ""
        Dim cNOw As String = ""
        ' The range defaults to 30 days before today through today. TotalPayAmt is not run here,
        ' so the amount box stays 0 until the to date is validated, Save is pressed or the cheque
        ' button is used.
        C1DFromDate.Value = DateAdd(DateInterval.Day, -30.0, Now.Date)
        lblPaidTo.ResetText()

        C1DToDate.Value = Now.Date
        C1DPayDate.Value = Now.Date
        C1DCheqDate.Value = Now.Date
        txtPaidTo.Text = ""
        txtCheqNo.Text = ""
        txtDescription.Text = ""
        C1NCheqAmt.Value = 0

        If cWhich = "OWNER" Then 'OWNER

            cMDrv = cOwnDrv.ToString.Trim
            ' Unit numbers shorter than 12 characters go through SysFunc.FillInSpace with width 12
            ' before the TRUCK_UNITNO lookup. Owner and driver IDs use width 20 instead. Longer
            ' values are used as they are.
            If cMDrv.ToString.Length < 12 Then
                cMDrv = SysFunc.FillInSpace(cMDrv.ToString, 12)
            End If
            If SysVar.TTruckTable.Find("UNITNO:" & SysFunc.PrepareStr(cMDrv.ToString), "TRUCK_UNITNO", False, False) Then
                ' Only a truck with a non-blank OwnId fills the payee. txtPaidTo then holds that
                ' owner ID, which PrintChequeHeader reads back as its OWNID key.
                If DBFOpen.GetStrData(SysVar.TTruckTable, "OwnId").ToString.Trim.Length > 0 Then
                    txtPaidTo.Text = DBFOpen.GetStrData(SysVar.TTruckTable, "OwnId").ToString.Trim
                    cNOw = DBFOpen.GetStrData(SysVar.TTruckTable, "OwnId").ToString.Trim
                    If cNOw.ToString.Length < 20 Then
                        cNOw = SysFunc.FillInSpace(cNOw.ToString, 20)
                    End If
                    If SysVar.TOwnerTable.Find("OWNID:" & SysFunc.PrepareStr(cNOw.ToString), "OWNER_OWNID", False, False) Then
                        ' If no owner record matches, txtPaidTo keeps the ID but the label stays
                        ' blank, and the stubs later print a blank name.
                        lblPaidTo.Text = DBFOpen.GetStrData(SysVar.TOwnerTable, "Name").ToString.Trim
                    End If
                End If
            End If
            ' The payee box is disabled in both modes, so the payee can only come from the
            ' constructor argument.
            txtPaidTo.Enabled = False
            LblType.Text = "OWNER"

        Else ' DRIVER
            ' In driver mode the payee box holds the trimmed driver ID, which TotalPayAmt and the
            ' cheque header read back. A blank ID skips the lookup and leaves the label empty.
            txtPaidTo.Text = cOwnDrv.ToString.Trim
            cMOwn = cOwnDrv.ToString.Trim
            If cMOwn.ToString.Length > 0 Then
                If cMOwn.ToString.Length < 20 Then
                    cMOwn = SysFunc.FillInSpace(cMOwn.ToString, 20)
                End If
                If SysVar.TDriverTable.Find("ID:" & SysFunc.PrepareStr(cMOwn.ToString), "DRIVER_ID", False, False) Then
                    ' The label shows the name as LastName, FirstName. PrintCheqDetail reuses this
                    ' label text on both stubs.
                    lblPaidTo.Text = DBFOpen.GetStrData(SysVar.TDriverTable, "LastName").ToString.Trim & ", " & DBFOpen.GetStrData(SysVar.TDriverTable, "FirstName").ToString.Trim
                End If
            End If
            txtPaidTo.Enabled = False
            LblType.Text = "DRIVER"
        End If
        cMOwn = Nothing
        cMDrv = Nothing
        cNOw = Nothing
    End Sub
#Region "Form Events"
    ''' <summary>
    ''' Disposes the print document that every cheque render reuses, then clears the mode and ID
    ''' fields.
    ''' </summary>
    Private Sub DrPayHead_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Pdoc.Dispose()
        cOwnDrv = Nothing
        cMode = Nothing
        cWhich = Nothing
        GC.Collect()
    End Sub

    Private Sub DrPayHead_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown
        ' Enter is marked handled and replaced by a Tab keystroke, so it moves focus to the next
        ' control.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub DrPayHead_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(C1NCheqAmt, "$$ Pay Amount")
        ToolTip.SetToolTip(txtDescription, "Enter Notes regarding this Payment")
        ToolTip.SetToolTip(C1DFromDate, "Enter From Date to Select outstanding Transaction to pay for")
        ToolTip.SetToolTip(C1DToDate, "Enter To Date to select outstanding transaction to pay for")
        ToolTip.SetToolTip(C1DCheqDate, "Enter Cheque Date")
        ToolTip.SetToolTip(C1DPayDate, "Enter Payment Date")
        ToolTip.SetToolTip(CmbPayType, "Select Payment Type")
        ToolTip.SetToolTip(txtDescription, "Enter Notes regarding this payment")
        ToolTip.SetToolTip(btnSave, "Save Changes / Addition to Payment Record")
        ToolTip.SetToolTip(btnCancel, "Cancel Addition / Changes")

        ' Pay types load before the payee details. Both must finish before any total or save,
        ' because TotalPayAmt reads txtPaidTo in driver mode.
        LoadPayType()
        LoadPayDetail()
        Cursor.Current = Cursors.Default
    End Sub
#End Region

#Region "WHEN CANCEL IS HIT"
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Setting DialogResult closes a modally shown dialog with No. Nothing is written to any
        ' table on this path.
        Me.DialogResult = Windows.Forms.DialogResult.No
    End Sub
#End Region

#Region "WHEN SAVE IS HIT"
    ''' <summary>
    ''' Validates the range, recalculates the amount and asks for confirmation. It then posts the
    ''' payment head, its detail rows and the cleared amounts, all under one new pay number.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Transactions Date!", MsgBoxStyle.OkOnly, "TO Transactions Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Transactions Date!", MsgBoxStyle.OkOnly, "From Transactions Date Validation")
            Exit Sub
        End If
        ' Dates are compared by day only, so a from date equal to the to date is a valid one-day
        ' range.
        Dim aDate As Date = CDate(C1DFromDate.Value)
        Dim dDate As Date = CDate(C1DToDate.Value)
        If aDate.Date > dDate.Date Then
            MsgBox("Error in Transactions Date Range!", MsgBoxStyle.OkOnly, "Transactions Date Range Validation")
            Exit Sub
        End If
        ' The amount box is recalculated before the check below, so a value typed by hand is
        ' replaced by the total of open payable rows.
        TotalPayAmt()
        ' A range whose InvType D amounts equal or exceed the other amounts yields 0 or less and
        ' is refused here. An empty range yields 0 and is refused as well.
        If CDbl(C1NCheqAmt.Value) <= 0 Then
            MsgBox("Pay Amount <= 0. Cannot post 0 or negative amount as pay", MsgBoxStyle.Critical, "Pay amount Validation")
            Exit Sub
        End If

        If MsgBox("Post Payment?", MsgBoxStyle.YesNo, "Post Payment to Driver / Owner for the Period Selected") = MsgBoxResult.No Then
            Exit Sub
        Else
            Cursor.Current = Cursors.WaitCursor
            Dim nPayNum As Long = 0

            ' The pay number from SysFunc.ReturnNextDrPayNum ties together the head row, each
            ' detail row and each cleared amount row. PrDrChqDet is later opened with the same
            ' number.
            nPayNum = SysFunc.ReturnNextDrPayNum
            SysVar.TDrPayHeadTable.Insert()
            SysVar.TDrPayHeadTable.PutInt64("DrPayNum", nPayNum)
            ' PaidType O marks an owner payment and D a driver payment. The detail rows written
            ' below use the same letter.
            If cWhich = "OWNER" Then
                SysVar.TDrPayHeadTable.PutString("PaidType", "O")
            Else 'same as driver id
                SysVar.TDrPayHeadTable.PutString("PaidType", "D")
            End If
            SysVar.TDrPayHeadTable.PutString("PaidTo", txtPaidTo.Text.ToString.Trim)
            SysVar.TDrPayHeadTable.PutString("PayType", CmbPayType.Text.ToString.Trim)
            SysVar.TDrPayHeadTable.PutString("CheqNo", txtCheqNo.Text.ToString.Trim)
            SysVar.TDrPayHeadTable.PutString("Notes", txtDescription.Text.ToString.Trim)
            SysVar.TDrPayHeadTable.PutString("Currency", SysFunc.GetDefaultCurrency)
            ' CheqAmt is whatever the box holds, recounted above for the current date range.
            SysVar.TDrPayHeadTable.PutDouble("CheqAmt", CDbl(C1NCheqAmt.Value))
            ' An empty pay date falls back to today, but an empty cheque date is stored as null.
            ' The detail rows follow the same rule.
            If Not C1DPayDate.ValueIsDbNull Then
                SysVar.TDrPayHeadTable.PutDateTime("PayDate", CDate(C1DPayDate.Value))
            Else
                SysVar.TDrPayHeadTable.PutDateTime("PayDate", Now.Date)
            End If
            If Not C1DCheqDate.ValueIsDbNull Then
                SysVar.TDrPayHeadTable.PutDateTime("CheqDate", CDate(C1DCheqDate.Value))
            Else
                SysVar.TDrPayHeadTable.PutNull("CheqDate")
            End If
            ' The head row is posted and unlocked by its row id before the amount rows are
            ' scanned.
            SysVar.TDrPayHeadTable.Post()
            SysVar.TDrPayHeadTable.Unlock(SysVar.TDrPayHeadTable.CurrentRow.RowId)

            Dim bAdd As Boolean = True
            Dim cMDrv As String
            If cWhich = "OWNER" Then
                cMDrv = cOwnDrv.ToString.Trim
                If cMDrv.ToString.Length < 12 Then
                    cMDrv = SysFunc.FillInSpace(cMDrv.ToString, 12)
                End If
                ' Owner payments pick amount rows by UNITNO in the DRAMT_DRDATE index; driver
                ' payments use DRIVERID in DRAMT_DRIDDATE. Both keep only rows with PAYHOURLY
                ' false and compare DRDATE against the range ends with >= and <=. Unlike in
                ' TotalPayAmt, DrStatus is not part of this filter and is tested row by row
                ' instead.
                SysVar.TDrAmtTable.ActiveIndex = "DRAMT_DRDATE"
                SysVar.TDrAmtTable.SetFilter("(DRDATE >= '" & SysFunc.RetDBDateFormat(aDate.Date) & "' AND " & _
                "DRDATE <= '" & SysFunc.RetDBDateFormatTime(dDate.Date) & "') AND UNITNO = " & SysFunc.PrepareStr(cMDrv.ToString) & " AND PAYHOURLY = False", True)
                SysVar.TDrAmtTable.First()
                Do While Not SysVar.TDrAmtTable.EndOfTable
                    bAdd = True
                    ' A row is paid only when its trimmed status is OPEN and its Pay flag is set.
                    ' These are the same two conditions TotalPayAmt applies when summing.
                    If DBFOpen.GetStrData(SysVar.TDrAmtTable, "DrStatus").ToString.Trim.ToUpper <> "OPEN" Then bAdd = False
                    If DBFOpen.GetBooleanData(SysVar.TDrAmtTable, "Pay") = False Then bAdd = False
                    ' A row that LockRecord cannot lock gets no detail row and keeps its OPEN
                    ' status.
                    If bAdd AndAlso DBFOpen.LockRecord(SysVar.TDrAmtTable, "Driver Payment Record") Then
                        SysVar.TDrPayTable.Insert()
                        SysVar.TDrPayTable.PutInt64("DrPayNum", nPayNum)
                        SysVar.TDrPayTable.PutString("PaidType", "O")
                        SysVar.TDrPayTable.PutString("PaidTo", txtPaidTo.Text.ToString.Trim)
                        SysVar.TDrPayTable.PutString("PayType", CmbPayType.Text.ToString.Trim)
                        SysVar.TDrPayTable.PutString("CheqNo", txtCheqNo.Text.ToString.Trim)
                        SysVar.TDrPayTable.PutString("Notes", txtDescription.Text.ToString.Trim)
                        ' Every detail row carries the whole cheque total in CheqAmt and its own
                        ' figure in Amount. DrAmtNum links it back to the source amount row.
                        SysVar.TDrPayTable.PutDouble("CheqAmt", CDbl(C1NCheqAmt.Value))
                        SysVar.TDrPayTable.PutString("Currency", SysFunc.GetDefaultCurrency)
                        SysVar.TDrPayTable.PutDouble("Amount", DBFOpen.GetDoubleData(SysVar.TDrAmtTable, "Amount"))
                        SysVar.TDrPayTable.PutInt64("DrAmtNum", DBFOpen.GetInt64Data(SysVar.TDrAmtTable, "DrAmtNum"))
                        If Not C1DPayDate.ValueIsDbNull Then
                            SysVar.TDrPayTable.PutDateTime("PayDate", CDate(C1DPayDate.Value))
                        Else
                            SysVar.TDrPayTable.PutDateTime("PayDate", Now.Date)
                        End If
                        If Not C1DCheqDate.ValueIsDbNull Then
                            SysVar.TDrPayTable.PutDateTime("CheqDate", CDate(C1DCheqDate.Value))
                        Else
                            SysVar.TDrPayTable.PutNull("CheqDate")
                        End If
                        SysVar.TDrPayTable.Post()
                        SysVar.TDrPayTable.Unlock(SysVar.TDrPayTable.CurrentRow.RowId)

                        If bAdd Then
                            ' The source row is settled in full: AmtPaid becomes its Amount,
                            ' Outstand becomes 0, status becomes CLEARED and DrPayNum points at
                            ' this payment. The status change keeps the row out of later totals
                            ' and later saves.
                            SysVar.TDrAmtTable.PutDouble("AmtPaid", DBFOpen.GetDoubleData(SysVar.TDrAmtTable, "Amount"))
                            SysVar.TDrAmtTable.PutDouble("Outstand", 0.0)
                            SysVar.TDrAmtTable.PutString("DrStatus", "CLEARED")
                            SysVar.TDrAmtTable.PutInt64("DrPayNum", nPayNum)
                            SysVar.TDrAmtTable.Post()
                            SysVar.TDrAmtTable.Unlock(SysVar.TDrAmtTable.CurrentRow.RowId)
                        End If
                    End If
                    SysVar.TDrAmtTable.Next()
                Loop
                ' Resetting the filter means later code that uses the shared SysVar amount table
                ' is not limited to this unit and range.
                SysVar.TDrAmtTable.ResetFilter()

            Else 'DRIVER
                ' Driver IDs are widened to 20 characters, where unit numbers above use 12.
                cMDrv = cOwnDrv.ToString.Trim
                If cMDrv.ToString.Length < 20 Then
                    cMDrv = SysFunc.FillInSpace(cMDrv.ToString, 20)
                End If
                SysVar.TDrAmtTable.ActiveIndex = "DRAMT_DRIDDATE"
                SysVar.TDrAmtTable.SetFilter("DRIVERID = " & SysFunc.PrepareStr(cMDrv.ToString) & " AND " & _
                "(DRDATE >= '" & SysFunc.RetDBDateFormat(aDate.Date) & "' AND " & _
                "DRDATE <= '" & SysFunc.RetDBDateFormatTime(dDate.Date) & "') AND PAYHOURLY = False", True)
                SysVar.TDrAmtTable.First()
                Do While Not SysVar.TDrAmtTable.EndOfTable
                    bAdd = True
                    If DBFOpen.GetStrData(SysVar.TDrAmtTable, "DrStatus").ToString.Trim.ToUpper <> "OPEN" Then bAdd = False
                    If DBFOpen.GetBooleanData(SysVar.TDrAmtTable, "Pay") = False Then bAdd = False
                    ' Uses the same lock, detail and clearing steps as the owner branch, but
                    ' writes PaidType D.
                    If bAdd AndAlso DBFOpen.LockRecord(SysVar.TDrAmtTable, "Driver Payment Record") Then
                        SysVar.TDrPayTable.Insert()
                        SysVar.TDrPayTable.PutInt64("DrPayNum", nPayNum)
                        SysVar.TDrPayTable.PutString("PaidType", "D")
                        SysVar.TDrPayTable.PutString("PaidTo", txtPaidTo.Text.ToString.Trim)
                        SysVar.TDrPayTable.PutString("PayType", CmbPayType.Text.ToString.Trim)
                        SysVar.TDrPayTable.PutString("CheqNo", txtCheqNo.Text.ToString.Trim)
                        SysVar.TDrPayTable.PutString("Notes", txtDescription.Text.ToString.Trim)
                        SysVar.TDrPayTable.PutDouble("CheqAmt", CDbl(C1NCheqAmt.Value))
                        SysVar.TDrPayTable.PutString("Currency", SysFunc.GetDefaultCurrency)
                        SysVar.TDrPayTable.PutDouble("Amount", DBFOpen.GetDoubleData(SysVar.TDrAmtTable, "Amount"))
                        SysVar.TDrPayTable.PutInt64("DrAmtNum", DBFOpen.GetInt64Data(SysVar.TDrAmtTable, "DrAmtNum"))
                        If Not C1DPayDate.ValueIsDbNull Then
                            SysVar.TDrPayTable.PutDateTime("PayDate", CDate(C1DPayDate.Value))
                        Else
                            SysVar.TDrPayTable.PutDateTime("PayDate", Now.Date)
                        End If
                        If Not C1DCheqDate.ValueIsDbNull Then
                            SysVar.TDrPayTable.PutDateTime("CheqDate", CDate(C1DCheqDate.Value))
                        Else
                            SysVar.TDrPayTable.PutNull("CheqDate")
                        End If
                        SysVar.TDrPayTable.Post()
                        SysVar.TDrPayTable.Unlock(SysVar.TDrPayTable.CurrentRow.RowId)

                        If bAdd Then
                            SysVar.TDrAmtTable.PutDouble("AmtPaid", DBFOpen.GetDoubleData(SysVar.TDrAmtTable, "Amount"))
                            SysVar.TDrAmtTable.PutDouble("Outstand", 0.0)
                            SysVar.TDrAmtTable.PutString("DrStatus", "CLEARED")
                            SysVar.TDrAmtTable.PutInt64("DrPayNum", nPayNum)
                            SysVar.TDrAmtTable.Post()
                            SysVar.TDrAmtTable.Unlock(SysVar.TDrAmtTable.CurrentRow.RowId)
                        End If
                    End If
                    SysVar.TDrAmtTable.Next()
                Loop
                SysVar.TDrAmtTable.ResetFilter()
            End If

            ' The detail report opens modally with the new pay number, after all rows are posted,
            ' so it can list the amounts just cleared.
            If MsgBox("Print Payment Detail?", MsgBoxStyle.YesNo, "Print List of Transaction Payment Applied To") = MsgBoxResult.Yes Then
                Dim rptWin As New PrDrChqDet(nPayNum)
                rptWin.ShowDialog()
            End If
            Cursor.Current = Cursors.Default
            aDate = Nothing
            dDate = Nothing
            nPayNum = Nothing
            bAdd = Nothing
            cMDrv = Nothing

            Me.DialogResult = Windows.Forms.DialogResult.OK 'thus doesnt have to update Pay amount
        End If

    End Sub
#End Region

#Region "WHEN LOST FOCUS"
    ''' <summary>
    ''' The pay amount is recalculated here, before a cheque is printed and on save. The event is
    ''' never cancelled, so focus moves on even after an error message.
    ''' </summary>
    Private Sub C1DToDate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1DToDate.Validating
        ' The wait cursor covers the table scan in TotalPayAmt.
        Cursor.Current = Cursors.WaitCursor
        TotalPayAmt()
        Cursor.Current = Cursors.Default
    End Sub
#End Region

#Region "TOTAL Payment Amount by transaction dates selected"
    ''' <summary>
    ''' Sums the open, payable, non-hourly amounts for the payee in the date range and writes the
    ''' net figure to C1NCheqAmt. On a missing or reversed date it shows a message and leaves the
    ''' box as it was. Callers use the value left in C1NCheqAmt, not the return value.
    ''' </summary>
    Private Function TotalPayAmt() As Boolean
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Transactions Date!", MsgBoxStyle.OkOnly, "TO Transactions Date Validation")
            Exit Function
        End If
        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Transactions Date!", MsgBoxStyle.OkOnly, "From Transactions Date Validation")
            Exit Function
        End If
        Dim aDate As Date = CDate(C1DFromDate.Value)
        Dim dDate As Date = CDate(C1DToDate.Value)
        If aDate.Date > dDate.Date Then
            MsgBox("Error in Transactions Date Range!", MsgBoxStyle.OkOnly, "Transactions Date Range Validation")
            Exit Function
        End If

        Dim cMDrv As String
        Dim nDrAmt As Double = 0.0
        Dim nTaxAmt As Double = 0.0
        ' Owner mode filters by UNITNO, using cOwnDrv widened to 12 characters. Driver mode
        ' filters by DRIVERID, using txtPaidTo widened to 20, which LoadPayDetail set from the
        ' same ID.
        If cWhich = "OWNER" Then
            cMDrv = cOwnDrv.ToString.Trim
            If cMDrv.ToString.Trim.Length < 12 Then
                cMDrv = SysFunc.FillInSpace(cMDrv.ToString, 12)
            End If
            SysVar.TDrAmtTable.ActiveIndex = "DRAMT_DRSTATUS"
            ' The status literal is compared with trailing spaces inside the quotes, as written.
            ' btnSave_Click instead trims the status before comparing.
            SysVar.TDrAmtTable.SetFilter("DRSTATUS = 'OPEN   ' AND " & _
            "UNITNO = " & SysFunc.PrepareStr(cMDrv.ToString) & " AND " & _
            "(DRDATE >= '" & SysFunc.RetDBDateFormat(aDate.Date) & "' AND " & _
            "DRDATE <= '" & SysFunc.RetDBDateFormatTime(dDate.Date) & "')  AND " & _
            "PAYHOURLY = False", True)
            SysVar.TDrAmtTable.First()
            Do While Not SysVar.TDrAmtTable.EndOfTable
                If DBFOpen.GetBooleanData(SysVar.TDrAmtTable, "Pay") = True Then
                    ' Rows with InvType D are gathered separately and subtracted at the end; every
                    ' other type adds to the pay. Both running totals are rounded to cents after
                    ' each payable row.
                    If DBFOpen.GetStrData(SysVar.TDrAmtTable, "InvType").ToString = "D" Then
                        nTaxAmt += DBFOpen.GetDoubleData(SysVar.TDrAmtTable, "Amount")
                    Else
                        nDrAmt += DBFOpen.GetDoubleData(SysVar.TDrAmtTable, "Amount")
                    End If
                    nDrAmt = Math.Round(nDrAmt, 2)
                    nTaxAmt = Math.Round(nTaxAmt, 2)
                End If
                SysVar.TDrAmtTable.Next()
            Loop
        Else
            cMDrv = txtPaidTo.Text.ToString.Trim
            If cMDrv.ToString.Trim.Length < 20 Then
                cMDrv = SysFunc.FillInSpace(cMDrv.ToString, 20)
            End If
            SysVar.TDrAmtTable.ActiveIndex = "DRAMT_DRSTATUS"
            SysVar.TDrAmtTable.SetFilter("DRSTATUS='OPEN   ' AND " & _
            "DRIVERID = " & SysFunc.PrepareStr(cMDrv.ToString) & " AND " & _
            "(DRDATE >= '" & SysFunc.RetDBDateFormat(aDate.Date) & "' AND " & _
            "DRDATE <= '" & SysFunc.RetDBDateFormatTime(dDate.Date) & "')  AND " & _
            "PAYHOURLY = False", True)
            SysVar.TDrAmtTable.First()
            Do While Not SysVar.TDrAmtTable.EndOfTable
                If DBFOpen.GetBooleanData(SysVar.TDrAmtTable, "Pay") = True Then
                    If DBFOpen.GetStrData(SysVar.TDrAmtTable, "InvType").ToString = "D" Then
                        nTaxAmt += DBFOpen.GetDoubleData(SysVar.TDrAmtTable, "Amount")
                    Else
                        nDrAmt += DBFOpen.GetDoubleData(SysVar.TDrAmtTable, "Amount")
                    End If
                    nDrAmt = Math.Round(nDrAmt, 2)
                    nTaxAmt = Math.Round(nTaxAmt, 2)
                End If
                SysVar.TDrAmtTable.Next()
            Loop
        End If
        SysVar.TDrAmtTable.ResetFilter()

        ' Example: payable rows of 100.00 and 50.25 of other types plus one of 20.00 with type D
        ' give nDrAmt 150.25 and nTaxAmt 20.00, so the box receives 130.25. If no rows match, it
        ' receives 0.
        nDrAmt -= nTaxAmt
        nDrAmt = Math.Round(nDrAmt, 2)
        C1NCheqAmt.Value = nDrAmt

        aDate = Nothing
        dDate = Nothing
        cMDrv = Nothing
        nDrAmt = Nothing
        nTaxAmt = Nothing
        GC.Collect()
    End Function
#End Region

#Region "WHEN PRINT CHEQUE is hit"
    ''' <summary>
    ''' Acts only when the selected pay type reads CHEQUE; for any other type the button does
    ''' nothing.
    ''' </summary>
    Private Sub btnCheque_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheque.Click
        If CmbPayType.Text.ToString.Trim.ToUpper = "CHEQUE" Then
            ' On first use the layout file is copied from the program folder into the data path.
            ' An existing copy in the data path is kept and never overwritten.
            If Not System.IO.File.Exists(SysVar.iDataFilePath & "CHEQ_JALDANIX.XML") Then
                System.IO.File.Copy(Application.StartupPath & "\CHEQ_JALDANIX.XML", SysVar.iDataFilePath & "CHEQ_JALDANIX.XML")
            End If

            ' The cheque is printed first, using a freshly recalculated amount. btnSave_Click runs
            ' afterwards, so its validation and confirmation prompts follow the preview, and
            ' answering No there posts nothing.
            TotalPayAmt()
            PrintCheque()
            Application.DoEvents() 'dont delete need this so that the preview is getting hit
            btnSave_Click(sender, e)
        End If
    End Sub
#End Region

#Region "PRINTING THE CHEQUE"
    ''' <summary>
    ''' Builds the cheque page in Pdoc from scratch: it clears the document, sets 0.3 inch margins
    ''' and Times New Roman, and renders the header fields and both stubs at absolute positions.
    ''' </summary>
    Private Sub PrintCheque()
        Pdoc.Clear()
        Pdoc.AllowNonReflowableDocs = True
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"
        Pdoc.StartDoc()

        PrintChequeHeader()
        PrintCheqDetail()

        Pdoc.EndDoc()
        ' The preview is shown modeless, with this form as its owner.
        Dim ppvTest As PreviewNew = New PreviewNew(Pdoc, "Print Cheque", True)
        ppvTest.Show(Me)
        ppvTest.Dispose()

        Pdoc.Clear()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Places the cheque date, the amount in words and in figures, and the payee name and address
    ''' on the cheque. Each item goes at the position of the like-named field in the CHEQUE_DATE
    ''' report of the layout file.
    ''' </summary>
    Private Sub PrintChequeHeader() 'headerC1
        Dim cMPayee As String = ""
        Dim cCityProv As String
        Dim nTop As Double
        Dim nLeft As Double
        Dim nAmt As Double = 0.0
        Dim aDate As Date
        Dim newFont As New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        Dim dFont As New Font("TIMES NEW ROMAN", 10, FontStyle.Bold)

        ' The layout supplies only coordinates; no report is rendered from it.
        C1RepCheq.Load(SysVar.iDataFilePath & "CHEQ_JALDANIX.XML", "CHEQUE_DATE") 'load LAYOUT

        Dim CRpt As New C1.C1Report.C1Report
        ' After this assignment CRpt refers to the form's C1RepCheq, so the field positions read
        ' below are the ones just loaded.
        CRpt = C1RepCheq

        'Get Cheque Amount
        nAmt = CDbl(C1NCheqAmt.Value)
        nAmt = Math.Round(nAmt, 2)

        'Cheque DATE
        If Not C1DCheqDate.ValueIsDbNull Then
            aDate = CDate(C1DCheqDate.Value)
        Else
            aDate = Now.Date
        End If
        'PAY DATE
        nTop = ((CRpt.Fields("CHEQUEDATE").Top + 575.0) / 1440)
        ' Together with the line above, this adds 575 to each field position in twips and divides
        ' by 1440 to get inches for RenderDirectText. For example, a field at Top 865 prints at
        ' (865 + 575) / 1440 = 1.0 inch.
        nLeft = (CRpt.Fields("CHEQUEDATE").Left + 575.0) / 1440
        With Pdoc
            .Style.Font = dFont
            ' The date is drawn in 10 point bold. The style then switches to 9 point bold with
            ' left alignment for the words and the address lines.
            .RenderDirectText(nLeft, nTop, Format(aDate.Date, "MMM dd, yyyy"), 2, 0.2, Pdoc.Style)
            .Style.Font = newFont
            .Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        End With

        'Write amount in words
        Dim cAmt As String = DollText.Write_Num(nAmt).ToString.Trim
        ' The words come from DollText.Write_Num applied to the amount rounded to cents, which is
        ' the same figure printed in numbers below.
        nTop = ((CRpt.Fields("WRITE_DOLL").Top + 575.0) / 1440)
        nLeft = (CRpt.Fields("WRITE_DOLL").Left + 575.0) / 1440
        Pdoc.RenderDirectText(nLeft, nTop, cAmt.ToString.Trim, 6.81, 0.2, Pdoc.Style)

        'cheque amount
        With Pdoc
            .Style.Font = dFont
        End With
        nTop = ((CRpt.Fields("AMOUNT_NUM").Top + 575.0) / 1440)
        nLeft = (CRpt.Fields("AMOUNT_NUM").Left + 575.0) / 1440
        ' The figure uses thousands separators and two decimals, so 1234.5 prints as 1,234.50 in a
        ' box 0.75 inch wide.
        Pdoc.RenderDirectText(nLeft, nTop, Format(nAmt, "###,###,##0.00"), 0.75, 0.2, Pdoc.Style)

        cMPayee = ""

        ' The payee key is read from txtPaidTo: the owner ID in owner mode and the driver ID
        ' otherwise.
        cMPayee = txtPaidTo.Text.ToString.Trim
        'OWNER
        If cWhich = "OWNER" Then

            If cMPayee.ToString.Length < 20 Then
                cMPayee = SysFunc.FillInSpace(cMPayee.ToString, 20)
            End If
            ' When this lookup fails, nothing is printed for the payee or the address, but the
            ' date and amounts already drawn remain.
            If SysVar.TOwnerTable.Find("OWNID:" & SysFunc.PrepareStr(cMPayee.ToString), "OWNER_OWNID", False, False) Then
                nTop = ((CRpt.Fields("PAYEE").Top + 575.0) / 1440)
                nLeft = (CRpt.Fields("PAYEE").Left + 575.0) / 1440
                Pdoc.RenderDirectText(nLeft, nTop, DBFOpen.GetStrData(SysVar.TOwnerTable, "Name").ToString.Trim, 2.78, 0.2, Pdoc.Style)

                nTop = ((CRpt.Fields("ADDRESS1").Top + 575.0) / 1440)
                nLeft = (CRpt.Fields("ADDRESS1").Left + 575.0) / 1440
                Pdoc.RenderDirectText(nLeft, nTop, DBFOpen.GetStrData(SysVar.TOwnerTable, "Addr1").ToString.Trim, 2.78, 0.2, Pdoc.Style)

                If DBFOpen.GetStrData(SysVar.TOwnerTable, "Addr2").ToString.Trim.Length > 0 Then
                    nTop = ((CRpt.Fields("ADDRESS2").Top + 575.0) / 1440)
                    nLeft = (CRpt.Fields("ADDRESS2").Left + 575.0) / 1440
                    Pdoc.RenderDirectText(nLeft, nTop, DBFOpen.GetStrData(SysVar.TOwnerTable, "Addr2").ToString.Trim, 2.78, 0.2, Pdoc.Style)
                End If
                cCityProv = SysFunc.CityProv(DBFOpen.GetStrData(SysVar.TOwnerTable, "City").ToString, _
                DBFOpen.GetStrData(SysVar.TOwnerTable, "Province").ToString, _
                    DBFOpen.GetStrData(SysVar.TOwnerTable, "PostalCode").ToString)

                nTop = ((CRpt.Fields("CITYPROV").Top + 575.0) / 1440)
                nLeft = (CRpt.Fields("CITYPROV").Left + 575.0) / 1440
                Pdoc.RenderDirectText(nLeft, nTop, cCityProv.ToString.Trim, 2.78, 0.2, Pdoc.Style)
            End If
        Else ' DRIVER
            If cMPayee.ToString.Length > 0 Then
                If cMPayee.ToString.Length < 20 Then
                    cMPayee = SysFunc.FillInSpace(cMPayee.ToString, 20)
                End If
                If SysVar.TDriverTable.Find("ID:" & SysFunc.PrepareStr(cMPayee.ToString), "DRIVER_ID", False, False) Then
                    nTop = ((CRpt.Fields("PAYEE").Top + 575.0) / 1440)
                    nLeft = (CRpt.Fields("PAYEE").Left + 575.0) / 1440
                    Pdoc.RenderDirectText(nLeft, nTop, DBFOpen.GetStrData(SysVar.TDriverTable, "LastName").ToString.Trim & ", " & DBFOpen.GetStrData(SysVar.TDriverTable, "FirstName").ToString.Trim, 2.78, 0.2, Pdoc.Style)

                    nTop = ((CRpt.Fields("ADDRESS1").Top + 575.0) / 1440)
                    nLeft = (CRpt.Fields("ADDRESS1").Left + 575.0) / 1440
                    Pdoc.RenderDirectText(nLeft, nTop, DBFOpen.GetStrData(SysVar.TDriverTable, "Addr1").ToString.Trim, 2.78, 0.2, Pdoc.Style)

                    If DBFOpen.GetStrData(SysVar.TDriverTable, "Addr2").ToString.Trim.Length > 0 Then
                        nTop = ((CRpt.Fields("ADDRESS2").Top + 575.0) / 1440)
                        nLeft = (CRpt.Fields("ADDRESS2").Left + 575.0) / 1440
                        Pdoc.RenderDirectText(nLeft, nTop, DBFOpen.GetStrData(SysVar.TDriverTable, "Addr2").ToString.Trim, 2.78, 0.2, Pdoc.Style)
                    End If
                    cCityProv = SysFunc.CityProv(DBFOpen.GetStrData(SysVar.TDriverTable, "City").ToString, _
                        DBFOpen.GetStrData(SysVar.TDriverTable, "Province").ToString, _
                        DBFOpen.GetStrData(SysVar.TDriverTable, "PostalCode").ToString)

                    nTop = ((CRpt.Fields("CITYPROV").Top + 575.0) / 1440)
                    nLeft = (CRpt.Fields("CITYPROV").Left + 575.0) / 1440
                    Pdoc.RenderDirectText(nLeft, nTop, cCityProv.ToString.Trim, 2.78, 0.2, Pdoc.Style)
                End If
            End If
        End If

        cCityProv = Nothing
        aDate = Nothing
        nTop = Nothing
        nLeft = Nothing
        nAmt = Nothing
        dFont = Nothing
        cMPayee = Nothing
        CRpt = Nothing

    End Sub
    ''' <summary>
    ''' Builds two stub tables with the same content and renders them at fixed heights below the
    ''' cheque. Each has a line with the payee and cheque date, and a line with the name, amount and
    ''' job date range.
    ''' </summary>
    Private Sub PrintCheqDetail() 'header C1
        Dim rTable As New C1.C1Preview.RenderTable(Pdoc)
        Dim aDat As Date
        If Not C1DCheqDate.ValueIsDbNull Then
            aDat = CDate(C1DCheqDate.Value)
        Else
            aDat = Now.Date
        End If
        rTable.CellStyle.Padding.All = "1mm"
        rTable.Style.FontSize = 9
        ' Row 0 is the page header row and is styled gray, but no text is set in it. Rows 1 and 2
        ' carry the content, and each spans two columns.
        rTable.RowGroups(0, 1).Header = C1.C1Preview.TableHeaderEnum.Page
        rTable.Rows(0).Style.TextColor = Color.Black
        rTable.Rows(0).Style.BackColor = Color.LightGray
        rTable.Style.GridLines.All = C1.C1Preview.LineDef.Default
        rTable.Style.GridLines.Horz = C1.C1Preview.LineDef.Default
        rTable.Style.GridLines.Vert = C1.C1Preview.LineDef.Default

        rTable.Cols(0).Width = 6.0 'drivs
        ' The later width assignment is the one that stands, so column 0 ends up 0.1 inch wide.
        rTable.Cols(0).Width = 0.1 'drivs

        Dim nRow As Integer = 1
        Dim cMStr1 As String = ""
        ' The job range prints both dates as Mon dd, yyyy after leading spaces. It is appended
        ' after the amount in row 2 of each stub.
        cMStr1 = "        JOBS FROM: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & _
                "  TO: " & Format(C1DToDate.Value, "MMM dd, yyyy")
        rTable.Cells(nRow, 0).SpanCols = 2
        If cWhich = "OWNER" Then
            rTable.Cells(nRow, 0).Text = "PAID TO OWNER:  " & lblPaidTo.Text.ToString.Trim & _
                "       CHEQUE DATE: " & Format(aDat.Date, "MMM dd, yyyy")
        Else
            rTable.Cells(nRow, 0).Text = "PAID TO DRIVER:  " & lblPaidTo.Text.ToString.Trim & _
                "       CHEQUE DATE: " & Format(aDat.Date, "MMM dd, yyyy")
        End If
        rTable.Rows(0).Style.FontBold = True
        nRow += 1

        rTable.Cells(nRow, 0).SpanCols = 2
        rTable.Cells(nRow, 0).Text = lblPaidTo.Text.ToString.Trim & "    " & Format(C1NCheqAmt.Value, "$###,###,##0.00") & cMStr1.ToString
        nRow += 1

        ' rTable2 repeats the first stub's content for the second stub, with the same styling.
        Dim rTable2 As New C1.C1Preview.RenderTable(Pdoc)
        rTable2.CellStyle.Padding.All = "1mm"
        rTable2.Style.FontSize = 9
        rTable2.RowGroups(0, 1).Header = C1.C1Preview.TableHeaderEnum.Page
        rTable2.Rows(0).Style.TextColor = Color.Black
        rTable2.Rows(0).Style.BackColor = Color.LightGray
        rTable2.Style.GridLines.All = C1.C1Preview.LineDef.Default
        rTable2.Style.GridLines.Horz = C1.C1Preview.LineDef.Default
        rTable2.Style.GridLines.Vert = C1.C1Preview.LineDef.Default

        rTable2.Cols(0).Width = 6.0 'drivs
        rTable2.Cols(0).Width = 0.1 'drivs

        nRow = 1
        rTable2.Cells(nRow, 0).SpanCols = 2
        If cWhich = "OWNER" Then
            rTable2.Cells(nRow, 0).Text = "PAID TO OWNER:  " & lblPaidTo.Text.ToString.Trim & _
                "       CHEQUE DATE: " & Format(aDat.Date, "MMM dd, yyyy")
        Else
            rTable2.Cells(nRow, 0).Text = "PAID TO DRIVER:  " & lblPaidTo.Text.ToString.Trim & _
                "       CHEQUE DATE: " & Format(aDat.Date, "MMM dd, yyyy")
        End If
        rTable.Rows(0).Style.FontBold = True
        nRow += 1

        rTable2.Cells(nRow, 0).SpanCols = 2
        rTable2.Cells(nRow, 0).Text = lblPaidTo.Text.ToString.Trim & "    " & Format(C1NCheqAmt.Value, "$###,###,##0.00") & cMStr1.ToString
        nRow += 1

        ' Stub positions are in inches from the page's top left. When the licence code equals the
        ' value tested here, the first stub sits 0.04 inch lower and the second 0.03 inch lower.
        If SysVar.iLicCode.ToString.Trim.ToUpper = "LICENSE-CODE-PLACEHOLDER" Then
            Pdoc.RenderDirect(0.28, 3.84, rTable)
            Pdoc.RenderDirect(0.28, 7.31, rTable2)
        Else
            Pdoc.RenderDirect(0.28, 3.8, rTable)
            Pdoc.RenderDirect(0.28, 7.28, rTable2)
        End If

        nRow = Nothing
        rTable = Nothing
        rTable2 = Nothing
        cMStr1 = Nothing
        aDat = Nothing
    End Sub
#End Region

    '------- END CHEQUE
End Class
