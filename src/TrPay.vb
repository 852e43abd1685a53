' Shows the open, non-hourly amount records for one truck unit in a grid, with a running balance,
' and lets the user add, edit, delete, pay or flag them. The unit number is typed or picked
' through the lookup dialog; Validating checks it against the truck table, then OpenDatabases
' fills the grid and TotalPay sums it. Each button handler disables the buttons with BtnSet(True)
' and opens a child dialog. On OK it reloads through OpenDatabases, and HighlightRec reselects the
' record numbered SysVar.iDrAmtNum. A Pay flag is toggled by double-clicking, which needs MouseUp
' to have set lDClick first; UpdatePay then writes the flag to the table.
Imports System.ComponentModel
Imports C1.Win.C1TrueDBGrid
Imports VistaDB
Imports VistaDB.Provider
Public Class TrPay
    ''' <summary>
    ''' Set by MouseUp only when the release lands in the grid's data area. DoubleClick acts only
    ''' while it is True and then clears it, so double-clicks on headers or the filter bar do not
    ''' toggle Pay.
    ''' </summary>
    Dim lDClick As Boolean

    Private Sub LookUnitNo()
        Dim LookTruck As LookTruck
        ' Reset before the dialog so that on OK the text box takes whatever the lookup left in
        ' SysVar.iStrData. On cancel the text is unchanged, and the grid reloads only later, when
        ' the text box validates.
        SysVar.iStrData = " "
        LookTruck = New LookTruck(txtSchUnitNo.Text.ToString)
        If LookTruck.ShowDialog = DialogResult.OK Then
            txtSchUnitNo.Text = SysVar.iStrData.ToString
        End If
        LookTruck.Dispose()
    End Sub

    ''' <summary>
    ''' Adds column 6 of each grid row, subtracting rows whose type in column 4 is "D" and adding
    ''' all others, and rounds to cents after every step. Example: I 500.00, D 120.50, O 30.00 gives
    ''' 500 - 120.50 + 30 = 409.50, shown as "Balance: $409.50"; an empty grid shows $0.00.
    ''' </summary>
    Private Sub TotalPay()
        Dim I, IRow As Integer
        Dim BalPay As Double

        IRow = DbGDrAmt.Splits(0).Rows.Count

        I = 0
        BalPay = 0
        Do While I <= IRow - 1
            If DbGDrAmt.Item(I, 4) = "D" Then
                BalPay = BalPay - DbGDrAmt.Item(I, 6)
            Else
                BalPay = BalPay + DbGDrAmt.Item(I, 6)
            End If
            BalPay = System.Math.Round(BalPay, 2)
            I = I + 1
        Loop
        lblAmt.Text = "Balance: " & Format(BalPay, "$##,###,##0.00")
        lblAmt.Refresh()
        I = 0
        BalPay = 0
    End Sub
    Private Sub OpenDatabases()
        Dim UserSelect As String
        Dim lSQLAccess As Boolean = True
        Dim AdapterTruck As VistaDBDataAdapter
        Dim Ds As DataSet
        Dim lUnitNo As String

        lUnitNo = txtSchUnitNo.Text.ToString.Trim
        ' The unit is padded to 12 characters before it is bound to @UnitNo, the same padding
        ' Validating uses for the truck lookup.
        If lUnitNo.ToString.Length < 12 Then lUnitNo = SysFunc.FillInSpace(lUnitNo.ToString, 12)

        UserSelect = "DRIVERID, UNITNO, DRDATE, OWNID, INVTYPE, PAY, AMOUNT, OUTSTAND, AMTTOPAY, JOBNO, PICKFROM, DROPAT, DRAMTNUM"
        ' Repeats until the fill succeeds or the user cancels. Each failure shows the error and,
        ' on Retry, tries again.
        Do While lSQLAccess = True
            Try
                AdapterTruck = New VistaDBDataAdapter()
                ' Only rows whose DRSTATUS is 'OPEN' padded with three spaces and whose PAYHOURLY
                ' is False are listed, oldest date first. Elsewhere the grid is read by position:
                ' 4 as the type code, 5 as the Pay flag, 6 as the amount and 10 as the record
                ' number.
                AdapterTruck.SelectCommand = New VistaDBCommand("SELECT " & UserSelect.ToString & " FROM DRAMT Where DRSTATUS = 'OPEN   ' AND DRAMT.UNITNO = @UnitNo AND PAYHOURLY = False ORDER BY DRAMT.DRDATE", SysVar.TCon)
                AdapterTruck.SelectCommand.Parameters.AddWithValue("@UnitNo", lUnitNo.ToString)
                Ds = New DataSet()
                AdapterTruck.Fill(Ds, "DRAMT")
                DbGDrAmt.SetDataBinding(Ds, "DRAMT", True)
                ' The loop ends here only after binding succeeds, and BtnSet(False) then enables
                ' the buttons, so the first successful load unlocks the form. On Cancel the old
                ' binding and button states stay, and TotalPay still runs on whatever the grid
                ' holds.
                lSQLAccess = False
                AdapterTruck.Dispose()
                Call BtnSet(False)
            Catch ex As Exception
                If MsgBox(ex.Message & " " & ex.StackTrace, MsgBoxStyle.RetryCancel Or MsgBoxStyle.Critical, "Job Detail Database Connection - SQL Error") = MsgBoxResult.Cancel Then lSQLAccess = False
            End Try
        Loop
        TotalPay()
        lUnitNo = Nothing
        lSQLAccess = False
        UserSelect = Nothing
        GC.Collect()
    End Sub
    ''' <summary>
    ''' The argument means busy: True disables all five buttons and False enables them. Callers set
    ''' True around child dialogs and deletes.
    ''' </summary>
    Private Sub BtnSet(ByVal lSet As Boolean)
        btnEdit.Enabled = Not lSet
        btnAdd.Enabled = Not lSet
        btnDel.Enabled = Not lSet
        btnPay.Enabled = Not lSet
        BtnExit.Enabled = Not lSet
    End Sub
    Private Sub TrPay_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        DbGDrAmt.Dispose()
        lDClick = False
        GC.Collect()
    End Sub

    ''' <summary>
    ''' With KeyPreview on, Enter outside the grid moves focus like Tab.
    ''' </summary>
    Private Sub TrPay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The grid is excluded so that Enter there reaches the grid's own KeyDown, which opens
        ' Edit.
        If e.KeyCode = Keys.Enter AndAlso Not DbGDrAmt.ContainsFocus Then
            e.Handled = True
            System.Windows.Forms.SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub TrPay_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(Me.txtSchUnitNo, "Enter Unit number (Truck). Press F5 or double click to browse Truck List.")
        ToolTip.SetToolTip(Me.btnAdd, "Add New Deductions / Expense Record")
        ToolTip.SetToolTip(Me.btnEdit, "Edit Selected Deductions Record")
        ToolTip.SetToolTip(Me.btnDel, "Delete Selected Deductions Record")
        ToolTip.SetToolTip(Me.BtnExit, "Close and Exit Pay Owner (Unit) Screen")
        ToolTip.SetToolTip(Me.btnPay, "Enter Payments for Selected Transactions")
        lDClick = False
        DbGDrAmt.FilterBar = True
        ' The buttons start disabled and stay so until OpenDatabases first binds a unit's rows.
        Call BtnSet(True)
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim DrDed As DrDed
        ' The same ScrAccess(7, "W") check guards add, edit, delete and pay; a False result exits
        ' silently.
        If SysFunc.ScrAccess(7, "W") = False Then Exit Sub
        If txtSchUnitNo.Text.Trim.Length = 0 Then Exit Sub
        Call BtnSet(True)
        ' Record number 0 with mode "NEW" opens an empty deduction entry for the unit in the text
        ' box.
        DrDed = New DrDed(0, "OWNER", txtSchUnitNo.Text.ToString, "NEW")
        If DrDed.ShowDialog(Me) = DialogResult.OK Then
            Call OpenDatabases()
            HighlightRec(SysVar.iDrAmtNum)
        End If
        DrDed.Dispose()
        Call BtnSet(False)
        Call TotalPay()
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim lRes As MsgBoxResult
        Dim FoundJob As Boolean = False
        Dim lDrnum As Long
        Dim lJobno As String
        Dim lStr As String

        ' Checks run in this order: a row is selected, access is allowed, the type is not "I", the
        ' user confirms, and no payment row in TDrPayTable references the record number. Only then
        ' is the record located, locked, deleted and posted.
        If DbGDrAmt.Bookmark < 0 Then Exit Sub
        If SysFunc.ScrAccess(7, "W") = False Then Exit Sub

        If CStr(DbGDrAmt.Item(DbGDrAmt.Bookmark, 4)) = "I" Then
            MsgBox("This record generated Via Invoicing and or Jobs.  Please Delete this using Jobs or Invoicing Screen", MsgBoxStyle.Critical, "Delete Jobs Transactions Record")
            Exit Sub
        End If

        lRes = MsgBox("Delete Job Transactions Record Selected?", MsgBoxStyle.YesNo, "Delete Job Transactions Record")
        If lRes = MsgBoxResult.Yes Then
            Call BtnSet(True)
            lDrnum = Val(DbGDrAmt.Item(DbGDrAmt.Bookmark, 10))
            If SysVar.TDrPayTable.Find("DRAMTNUM:" & lDrnum, "DRPAY_DRAMTNUM", False, False) = True Then
                MsgBox("Cannot Delete! Driver/Owner Payment linked to this detail record", MsgBoxStyle.Critical, "Delete Job Transactions Record")
                Call BtnSet(False)
                Exit Sub
            End If

            If SysVar.TDrAmtTable.Find("DRAMTNUM:" & lDrnum, "DRAMT_DRAMTNUM", False, False) = True Then
                lJobno = DBFOpen.GetStrData(SysVar.TDrAmtTable, "Jobno").ToString.Trim
                If DBFOpen.LockRecord(SysVar.TDrAmtTable, "Driver Payment Record") = True Then
                    ' The row id is captured before Delete so that Unlock targets the deleted
                    ' record.
                    Dim nRowId As Long = SysVar.TDrAmtTable.CurrentRow.RowId
                    SysVar.TDrAmtTable.Delete()
                    SysVar.TDrAmtTable.Post()
                    FoundJob = True
                    SysVar.TDrAmtTable.Unlock(nRowId)
                Else
                    MsgBox("Job Transactions Record Locked by Another User. CANNOT DELETE!", MsgBoxStyle.Critical, "Delete Job Transactions Record")
                End If
                ' UpdateDispatch runs with the record's job number whenever the record was found,
                ' even if the lock failed and nothing was deleted.
                lStr = SysFunc.UpdateDispatch(False, lJobno.ToString)
                lJobno = Nothing
            End If
            lDrnum = 0
        End If

        ' The grid is reloaded only when a record was actually deleted; otherwise only the balance
        ' is recomputed.
        If FoundJob = True Then
            Call OpenDatabases()
            MsgBox("Job Transactions Record Deleted!", MsgBoxStyle.Critical, "Delete Job Transactions Record")
        End If
        Call BtnSet(False)
        Call TotalPay()
        FoundJob = False
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim lDrnum As Long
        Dim lJobType As String
        Dim lTypeIOD As String

        If DbGDrAmt.Bookmark < 0 Then Exit Sub

        lDrnum = 0
        lDrnum = Val(DbGDrAmt.Item(DbGDrAmt.Bookmark, 10))
        lTypeIOD = DbGDrAmt.Item(DbGDrAmt.Bookmark, 4)

        lJobType = "EDIT"
        If SysFunc.ScrAccess(7, "W") = False Then Exit Sub
        Call BtnSet(True)
        ' A linked payment does not stop the edit; it downgrades the mode to "VIEW" so the dialog
        ' opens read-only for that record.
        If SysVar.TDrPayTable.Find("DRAMTNUM:" & lDrnum, "DRPAY_DRAMTNUM", False, False) = True Then
            MsgBox("Cannot Modify Job Transactions Record.  Driver/Owner Payment linked to this detail record", MsgBoxStyle.Critical, "Edit Job Transaction Record")
            lJobType = "VIEW"
        End If

        ' The type code picks the dialog: "I" rows open DrPay with the job number from column 7,
        ' and every other type opens DrDed for the owner and unit.
        If lTypeIOD = "I" Then
            Dim lJobno As String
            Dim DrPay As DrPay
            lJobno = DbGDrAmt.Item(DbGDrAmt.Bookmark, 7)
            DrPay = New DrPay(lDrnum, lJobno.ToString, lJobType.ToString)
            If DrPay.ShowDialog(Me) = DialogResult.OK Then
                Call OpenDatabases()
                HighlightRec(SysVar.iDrAmtNum)
            End If
            DrPay.Dispose()
            Call BtnSet(False)
            lJobno = Nothing
        Else
            Dim DrDed As DrDed
            DrDed = New DrDed(lDrnum, "OWNER", txtSchUnitNo.Text.ToString, lJobType.ToString)
            If DrDed.ShowDialog(Me) = DialogResult.OK Then
                Call OpenDatabases()
                HighlightRec(SysVar.iDrAmtNum)
            End If
            DrDed.Dispose()
            Call BtnSet(False)
        End If
        Call TotalPay()
        lDrnum = 0
        lJobType = Nothing
        lTypeIOD = Nothing
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPay.Click
        Dim lUnitNo As String

        If DbGDrAmt.Bookmark < 0 Then Exit Sub
        If SysFunc.ScrAccess(7, "W") = False Then Exit Sub

        ' Column 0 of the selected row is padded to 12 characters and looked up in the truck
        ' table. A payment header opens only when that truck has a non-blank OwnId; the grid
        ' reloads on OK without reselecting a row.
        lUnitNo = DbGDrAmt.Item(DbGDrAmt.Bookmark, 0)

        lUnitNo = SysFunc.FillFieldSpace(lUnitNo.ToString, 12)
        If SysVar.TTruckTable.Find("UNITNO:" & SysFunc.PrepareStr(lUnitNo.ToString), "TRUCK_UNITNO", False, False) = True Then
            If DBFOpen.GetStrData(SysVar.TTruckTable, "OwnId").ToString.Trim.Length > 0 Then
                Call BtnSet(True)
                Dim DrPayHead As DrPayHead
                DrPayHead = New DrPayHead("OWNER", lUnitNo.ToString, "NEW")
                If DrPayHead.ShowDialog(Me) = DialogResult.OK Then
                    Call OpenDatabases()
                End If
                DrPayHead.Dispose()
                Call BtnSet(False)
            Else
                MsgBox("No Owner on Truck - Unit Record.  Please Link Owner to this Unit. No One to pay to.", MsgBoxStyle.Critical, "Payment To Missing")
            End If
        Else
            MsgBox("Unit Number Not found in the Truck (Unit) File", MsgBoxStyle.Critical, "Unit Number Validation")
        End If
        Call TotalPay()
        lUnitNo = Nothing
    End Sub
    Private Sub DbGDrAmt_BeforeColUpdate(ByVal sender As Object, ByVal e As BeforeColUpdateEventArgs) Handles DbGDrAmt.BeforeColUpdate
        ' Only column 5 keeps an edit typed into the grid; any other column gets its old value
        ' back. A change kept in column 5 is not written to the table here; only UpdatePay writes
        ' it.
        Select Case e.ColIndex
            Case 5
            Case Else
                DbGDrAmt.Columns(e.ColIndex).Value = e.OldValue
        End Select
    End Sub
    Private Sub UpdatePay(ByVal lSet As Boolean)
        Dim lDrnum As Long

        ' Looks up the selected row's record number, locks it, writes Pay and posts. If the record
        ' is missing or the lock fails, nothing is written and no message appears, while the grid
        ' cell keeps the value DoubleClick already set.
        lDrnum = Val(DbGDrAmt.Item(DbGDrAmt.Bookmark, 10))
        If SysVar.TDrAmtTable.Find("DRAMTNUM:" & lDrnum, "DRAMT_DRAMTNUM", False, False) = True Then
            If DBFOpen.LockRecord(SysVar.TDrAmtTable, "Driver Payment Record") = True Then
                SysVar.TDrAmtTable.PutBoolean("Pay", lSet)
                SysVar.TDrAmtTable.Post()
                SysVar.TDrAmtTable.Unlock(SysVar.TDrAmtTable.CurrentRow.RowId)
            End If
        End If
        lDrnum = 0

    End Sub
    Private Sub DbGDrAmt_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGDrAmt.DoubleClick
        If Me.lDClick = False OrElse DbGDrAmt.Bookmark < 0 Then Exit Sub
        ' The grid cell is flipped first, and the same new value is then passed to UpdatePay for
        ' the table.
        If DbGDrAmt.Item(DbGDrAmt.Bookmark, 5) = True Then
            DbGDrAmt.Columns(5).Value = False
            Call UpdatePay(False)
        ElseIf DbGDrAmt.Item(DbGDrAmt.Bookmark, 5) = False Then
            DbGDrAmt.Columns(5).Value = True
            Call UpdatePay(True)
        End If
        Me.lDClick = False
    End Sub
    Private Sub DbGDrAmt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbGDrAmt.KeyDown
        ' Enter on a grid row behaves like the Edit button.
        If CType(e.KeyCode, Keys) = Keys.Enter Then
            e.Handled = True
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub DbGDrAmt_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbGDrAmt.MouseUp
        If DbGDrAmt.PointAt(e.X, e.Y) <> PointAtEnum.AtDataArea Then
            lDClick = False
        Else
            lDClick = True
        End If
    End Sub

    Private Sub txtSchUnitNo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSchUnitNo.DoubleClick
        Call LookUnitNo()
    End Sub
    Private Sub txtSchUnitNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSchUnitNo.KeyDown
        If CType(e.KeyCode, Keys) = Keys.F5 Then
            e.Handled = True
            Call LookUnitNo()
        End If
    End Sub

    Private Sub txtSchUnitNo_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchUnitNo.Validating
        Dim lStr As String

        ' Input is trimmed, upper-cased and padded to 12 characters for the truck lookup. Empty
        ' input only clears the label. An unknown unit clears the text box and leaves the grid as
        ' it was. A known unit shows model and plate, then loads the grid.
        lStr = txtSchUnitNo.Text.ToString.Trim.ToUpper
        lblSchUnit.ResetText()
        If lStr.ToString.Length <= 0 Then Exit Sub
        If lStr.ToString.Trim.Length < 12 Then lStr = SysFunc.FillInSpace(lStr.ToString, 12)

        If SysVar.TTruckTable.Find("UNITNO:" & SysFunc.PrepareStr(lStr.ToString), "TRUCK_UNITNO", False, False) = False Then
            MsgBox("Truck - Unit Number Not on File!", MsgBoxStyle.Critical, "Truck - Unit Number Validation")
            txtSchUnitNo.Text = ""
        Else
            lblSchUnit.Text = DBFOpen.GetStrData(SysVar.TTruckTable, "Model").ToString.Trim & "  " & DBFOpen.GetStrData(SysVar.TTruckTable, "PlateNo").ToString.Trim
            Call OpenDatabases()
        End If
        lStr = Nothing
    End Sub

    ''' <summary>
    ''' Searches in a circle for the row whose column 10 equals nCode, starting just after the
    ''' current row and wrapping with Mod. Example: with 5 rows and current row 3, it checks rows 4,
    ''' 0, 1 and 2, then stops back at 3. With no match, or a single row, the selection stays where
    ''' it was.
    ''' </summary>
    Private Sub HighlightRec(ByVal nCode As Long)
        Dim I, IRow, IStart As Integer
        Dim lDrnum As Long

        IRow = DbGDrAmt.Splits(0).Rows.Count
        If IRow = 0 Then Exit Sub
        IStart = DbGDrAmt.Row

        I = IStart + 1
        I = I Mod IRow

        Do While I <> IStart
            lDrnum = Val(DbGDrAmt.Item(I, 10))
            If lDrnum = nCode Then
                Exit Do
            End If
            I = (I + 1) Mod IRow
        Loop
        DbGDrAmt.Row = I
        I = 0
        IRow = 0
        IStart = 0
    End Sub

    Private Sub DbGDrAmt_FormatText(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FormatTextEventArgs) Handles DbGDrAmt.FormatText
        Select Case e.ColIndex
            Case 4
                ' This changes only the displayed text of column 4. The cell value stays a single
                ' letter, which TotalPay, btnDel and btnEdit compare against.
                If e.Value = "I" Then e.Value = "INVOICE  "
                If e.Value = "D" Then e.Value = "DEDUCTION"
                If e.Value = "O" Then e.Value = "OTHER PAY"
        End Select

    End Sub
End Class
