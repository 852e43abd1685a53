''' <summary>
''' Lists a driver's open, non-hourly DRAMT records in the DbGDrAmt grid, shows their running
''' balance, and lets the user flag records for payment or open dialogs to add, edit, delete or pay
''' them. Validating a driver ID in txtSchDriverId looks it up in TDriverTable and then calls
''' OpenDatabases, which rebinds the grid and calls TotalPay. After an add, edit or pay dialog
''' returns OK, the grid is reloaded, and after add or edit HighlightRec moves to the row numbered
''' iDrAmtNum. Two flags link the grid events: lDClick lets a double click toggle the pay column
''' only after a MouseUp over data, and lColChg makes closing offer to save the layout. BtnSet(True)
''' disables the action buttons at load and while a dialog is open, and a successful OpenDatabases
''' enables them.
''' </summary>
Public Class PayDr
    Dim lDClick, lColChg As Boolean

    Private Sub LookDriver()
        ' iStrData is read back after OK, so it is reset first; otherwise a value left from an
        ' earlier lookup could be copied into the box.
        iStrData = " "
        Dim DDriverId As New LookDrv(txtSchDriverId.Text.ToString)
        If DDriverId.ShowDialog() = DialogResult.OK Then
            txtSchDriverId.Text = iStrData.ToString
        End If
        DDriverId.Dispose()
    End Sub
    ''' <summary>
    ''' Adds column 6 over the rows of the grid's first split, subtracting rows whose column 4 code
    ''' is "D". Example: an "I" row of 100.00, a "D" row of 25.50 and an "O" row of 10.00 give 100 -
    ''' 25.50 + 10 = 84.50, shown as "Balance: $84.50".
    ''' </summary>
    Private Sub TotalPay()
        Dim nRows, ctr As Integer
        Dim Amount As Double
        ctr = 0

        ' Always initialize variables.
        nRows = DbGDrAmt.Splits(0).Rows.Count
        Amount = 0.0
        ' The Do...While statement checks 
        ' whether or not an expression is True 
        ' before going through the loop.
        Do While ctr < nRows

            If DbGDrAmt(ctr, 4) = "D" Then
                Amount -= DbGDrAmt(ctr, 6)
            Else
                Amount += DbGDrAmt(ctr, 6)
            End If
            ' Rounding after every row keeps binary floating-point error from building up over
            ' many rows.
            Amount = Math.Round(Amount, 2)
            ctr += 1
        Loop
        lblAmt.Text = "Balance: " & Format(Amount, "$##,###,##0.00")
        lblAmt.Refresh()
        ctr = 0
        Amount = 0.0

    End Sub


    Private Sub OpenDatabases()
        Dim SqlStr1 As String
        Dim cmd As VistaDB.Provider.VistaDBDataAdapter
        Dim CopyDrAmtDs As DataSet

        Dim CopySchDriverId As String
        Dim LoopDbOpen As Boolean = True

        ' The ID is trimmed and padded to 20 characters, the same padded form
        ' txtSchDriverId_Validating uses when it looks the driver up.
        CopySchDriverId = txtSchDriverId.Text.ToString.Trim
        CopySchDriverId = FillFieldSpace(CopySchDriverId.ToString, 20)

        ' With this column order, index 4 is INVTYPE, 5 is PAY and 6 is AMOUNT, which are the
        ' indexes TotalPay, FormatText, BeforeColUpdate and the double click handler read.
        SqlStr1 = "DRIVERID, UNITNO, DRDATE, OWNID, INVTYPE, PAY, AMOUNT, OUTSTAND, AMTTOPAY, JOBNO, PICKFROM, DROPAT, DRAMTNUM"

        ' The loop ends when the fill and binding succeed or the user cancels. Any exception shows
        ' the message and, on Retry, runs the same query again.
        Do While LoopDbOpen
            Try
                cmd = New VistaDB.Provider.VistaDBDataAdapter
                ' Rows are limited to this driver, a status of 'OPEN   ' with its trailing spaces,
                ' and PAYHOURLY false, oldest DRDATE first; the driver ID is sent as a parameter,
                ' not joined into the text.
                cmd.SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT " & SqlStr1.ToString & " FROM DRAMT Where DRSTATUS = 'OPEN   ' AND DRAMT.DRIVERID = @DriverId AND PAYHOURLY = FALSE ORDER BY DRAMT.DRDATE", TCon)
                cmd.SelectCommand.Parameters.AddWithValue("@DriverId", CopySchDriverId.ToString)
                CopyDrAmtDs = New DataSet
                cmd.Fill(CopyDrAmtDs, "DRAMT")
                ' The third argument keeps the grid's existing columns, so a layout loaded in
                ' PayDr_Load survives each reload.
                DbGDrAmt.SetDataBinding(CopyDrAmtDs, "DRAMT", True)
                ' The flag is cleared before Dispose and BtnSet, so if either of those throws, the
                ' message still shows but the loop ends whichever button is pressed.
                LoopDbOpen = False
                cmd.Dispose()

                ' Buttons are enabled only once a driver's rows are bound; they start disabled
                ' from PayDr_Load.
                Call BtnSet(False)
            Catch myerror As Exception
                ' cmd is Nothing here when the constructor itself threw; otherwise the failed
                ' adapter and its command are released before a retry builds new ones.
                If cmd IsNot Nothing Then
                    If cmd.SelectCommand IsNot Nothing Then cmd.SelectCommand.Dispose()
                    cmd.Dispose()
                End If
                If MsgBox(myerror.Message & " " & myerror.StackTrace, MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel, "Driver Job Detail Database Connection - SQL Error") = MsgBoxResult.Cancel Then
                    LoopDbOpen = False
                End If
            End Try
        Loop

        ' TotalPay runs even after Cancel, and then totals whatever the grid still holds from its
        ' last binding.
        Call TotalPay()
        SqlStr1 = Nothing
        LoopDbOpen = False
        CopySchDriverId = Nothing
    End Sub

    ''' <summary>
    ''' The flag is inverted: True disables the four action buttons and False enables them.
    ''' </summary>
    Private Sub BtnSet(ByVal lSet As Boolean)
        btnEdit.Enabled = Not lSet
        btnAdd.Enabled = Not lSet
        btnDel.Enabled = Not lSet
        btnPay.Enabled = Not lSet
    End Sub


    Private Sub PayDr_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If lColChg Then
            If MsgBox("Grid Layout changed. Save Changes?", MsgBoxStyle.YesNo, "Save Changes To Grid Layout") = MsgBoxResult.Yes Then
                ' The file name and the "PAYDR" key match the ones PayDr_Load checks and loads, so
                ' a saved layout comes back next time.
                DbGDrAmt.SaveLayout(ReturnUserDataPath.ToString + "PAYDR.txt")
                Call SaveGridLayOut("PAYDR")
            End If
        End If
        lDClick = False
        lColChg = False
        ' The grid is disposed here, so nothing may touch DbGDrAmt after the form starts closing.
        DbGDrAmt.Dispose()
        GC.Collect()
    End Sub
    Private Sub PayDr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Outside the grid, Enter moves focus like Tab. This only reaches here because KeyPreview
        ' is set on the form.
        If e.KeyCode = Keys.Enter AndAlso Not DbGDrAmt.ContainsFocus Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub


    Private Sub PayDr_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ToolTip.SetToolTip(txtSchDriverId, "Enter Driver ID. Press F5 or double click to browse Driver List.")
        ToolTip.SetToolTip(btnAdd, "Add New Deductions / Expense Record")
        ToolTip.SetToolTip(btnEdit, "Edit Selected Deductions Record")
        ToolTip.SetToolTip(btnDel, "Delete Selected Deductions Record")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Pay Driver Screen")
        ToolTip.SetToolTip(btnPay, "Enter Payments for Selected Transactions")


        lDClick = False
        Call BtnSet(True)
        lColChg = False
        ' A saved layout is loaded only when ExistGridLayout reports one under the same "PAYDR"
        ' key used on close.
        If ExistGridLayout("PAYDR") Then
            DbGDrAmt.LoadLayout(ReturnUserDataPath.ToString + "PAYDR.txt")
        End If
        DbGDrAmt.FilterBar = True
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If ScrAccess(7, "W") Then
            ' Adding needs a driver ID in the box; the new record is opened in DrDed with number 0
            ' and "NEW".
            If txtSchDriverId.Text.Trim.Length > 0 Then
                Call BtnSet(True)
                Dim DrDed As New DrDed(0, "DRIVER", txtSchDriverId.Text.ToString, "NEW")
                If DrDed.ShowDialog(Me) = DialogResult.OK Then
                    Call OpenDatabases()
                    ' After the reload, HighlightRec searches column 10 for the value in iDrAmtNum
                    ' and moves the current row there if found.
                    Call HighlightRec(iDrAmtNum)
                End If
                DrDed.Dispose()
                ' Buttons are enabled again even when the dialog was cancelled.
                Call BtnSet(False)
                Call TotalPay()
            End If
        End If
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click

        Dim PDeleted As Boolean = False
        ' A negative Bookmark means no row is current, so nothing is done.
        If DbGDrAmt.Bookmark >= 0 Then
            If ScrAccess(7, "W") Then
                ' Rows with code "I" are refused here and must be removed from other screens.
                If CType(DbGDrAmt(DbGDrAmt.Bookmark, 4), String) = "I" Then
                    MsgBox("This record generated Via Invoicing and or Jobs.  Please Delete this using Jobs or Invoicing Screen", MsgBoxStyle.Critical, "Delete Jobs Transactions Record")
                    Exit Sub
                End If
                If MsgBox("Delete Job Transactions Record Selected?", MsgBoxStyle.YesNo, "Delete Job Transactions Record") = MsgBoxResult.Yes Then


                    Call BtnSet(True)
                    Dim DrAmtNum As Long = 0
                    DrAmtNum = Val(DbGDrAmt(DbGDrAmt.Bookmark, 10))
                    ' A record with a linked entry in TDrPayTable is never deleted; the buttons
                    ' are enabled again before leaving.
                    If TDrPayTable.Find("DRAMTNUM:" & DrAmtNum, "DRPAY_DRAMTNUM", False, False) Then
                        MsgBox("Cannot Delete! Driver Payment linked to this detail record", MsgBoxStyle.Critical, "Delete Job Transactions Record")
                        Call BtnSet(False)
                        Exit Sub
                    Else
                        If TDrAmtTable.Find("DRAMTNUM:" & DrAmtNum, "DRAMT_DRAMTNUM", False, False) Then
                            ' The job number is read before Delete, because afterwards the row is
                            ' gone.
                            Dim JobNo As String = GetStrData(TDrAmtTable, "Jobno").ToString.Trim
                            If LockRecord(TDrAmtTable, "Driver Payment Record") Then
                                ' The row id is saved before Delete so the same row can be
                                ' unlocked after the current row moves.
                                Dim nRowId As Long = TDrAmtTable.CurrentRow.RowId
                                TDrAmtTable.Delete()
                                TDrAmtTable.Post()
                                PDeleted = True
                                TDrAmtTable.Unlock(nRowId)
                            Else
                                MsgBox("Job Transactions Record Locked by Another User. CANNOT DELETE!", MsgBoxStyle.Critical, "Delete Job Transactions Record")
                            End If
                            ' UpdateDispatch is called with the job number whenever the record was
                            ' found, whether or not the lock succeeded.
                            Call UpdateDispatch(False, JobNo.ToString)
                            JobNo = Nothing
                        End If
                    End If
                    DrAmtNum = 0
                End If

                ' The grid is reloaded only when a row was actually deleted.
                If PDeleted Then
                    Call OpenDatabases()
                    MsgBox("Job Transactions Record Deleted!", MsgBoxStyle.Critical, "Delete Job Transactions Record")
                End If
                Call BtnSet(False)
                Call TotalPay()
            End If
        End If
        PDeleted = False
    End Sub


    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If DbGDrAmt.Bookmark >= 0 Then
            Dim TrType, SaveStatus As String
            Dim DrAmtNum As Long = 0
            DrAmtNum = Val(DbGDrAmt(DbGDrAmt.Bookmark, 10))
            TrType = CType(DbGDrAmt(DbGDrAmt.Bookmark, 4), String)
            SaveStatus = "EDIT"
            If ScrAccess(7, "W") Then
                Call BtnSet(True)
                If TDrPayTable.Find("DRAMTNUM:" & DrAmtNum, "DRPAY_DRAMTNUM", False, False) Then
                    MsgBox("Cannot Modify Job Transactions Record.  Driver Payment linked to this detail record", MsgBoxStyle.Critical, "Edit Job Transaction Record")
                    ' A record with a linked payment still opens, but as "VIEW" instead of "EDIT".
                    SaveStatus = "VIEW"
                End If
                ' Rows with code "I" open in DrPay with the column 7 value; all other codes open
                ' in DrDed for the current driver.
                If TrType = "I" Then
                    Dim ReferNum As String = DbGDrAmt(DbGDrAmt.Bookmark, 7)
                    Dim EditDr As New DrPay(DrAmtNum, ReferNum.ToString, SaveStatus.ToString)
                    If EditDr.ShowDialog(Me) = DialogResult.OK Then
                        Call OpenDatabases()
                        Call HighlightRec(iDrAmtNum)
                    End If
                    EditDr.Dispose()
                    ReferNum = Nothing
                    Call BtnSet(False)
                Else
                    Dim EditDrPay As New DrDed(DrAmtNum, "DRIVER", txtSchDriverId.Text.ToString, SaveStatus.ToString)
                    If EditDrPay.ShowDialog(Me) = DialogResult.OK Then
                        Call OpenDatabases()
                        Call HighlightRec(iDrAmtNum)
                    End If
                    EditDrPay.Dispose()
                    Call BtnSet(False)
                End If
                Call TotalPay()
            End If
            DrAmtNum = 0
            TrType = Nothing
            SaveStatus = Nothing
        End If
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPay.Click
        If DbGDrAmt.Bookmark >= 0 Then
            If ScrAccess(7, "W") Then
                Call BtnSet(True)
                ' A new payment is opened for the driver in the box; unlike add and edit, the row
                ' position is not restored after the reload.
                Dim FPayDr As New DrPayHead("DRIVER", txtSchDriverId.Text.ToString, "NEW")
                If FPayDr.ShowDialog(Me) = DialogResult.OK Then
                    Call OpenDatabases()
                End If
                FPayDr.Dispose()
                Call BtnSet(False)
            End If
            Call TotalPay()
        End If
    End Sub

    Private Sub DbGDrAmt_BeforeColUpdate(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.BeforeColUpdateEventArgs) Handles DbGDrAmt.BeforeColUpdate
        ' Only column 5, the pay flag, can be changed in the grid; edits to any other column are
        ' put back to their old value.
        If e.ColIndex <> 5 Then
            DbGDrAmt.Columns(e.ColIndex).Value = e.OldValue
        End If
    End Sub

    ''' <summary>
    ''' Writes the pay flag of the current grid row to its TDrAmtTable record. AndAlso means the
    ''' lock is tried only when Find succeeds, and nothing is written or unlocked unless both
    ''' succeed, with no message shown.
    ''' </summary>
    Private Sub UpdatePay(ByVal lSet As Boolean)
        Dim DrAmtNum As Long = 0
        DrAmtNum = Val(DbGDrAmt(DbGDrAmt.Bookmark, 10))
        If TDrAmtTable.Find("DRAMTNUM:" & DrAmtNum, "DRAMT_DRAMTNUM", False, False) AndAlso LockRecord(TDrAmtTable, "Driver Payment Record") Then
            TDrAmtTable.PutBoolean("Pay", lSet)
            TDrAmtTable.Post()
            TDrAmtTable.Unlock(TDrAmtTable.CurrentRow.RowId)
        End If
        DrAmtNum = 0
    End Sub

    Private Sub DbGDrAmt_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DbGDrAmt.DoubleClick
        ' During a double click, the first click's MouseUp fires before DoubleClick, so lDClick
        ' shows whether that click landed on data and not on headers or scroll bars.
        If lDClick = False Then Exit Sub
        If DbGDrAmt(DbGDrAmt.Bookmark, 5) = True Then
            DbGDrAmt.Columns(5).Value = False
            Call UpdatePay(False)
        ElseIf DbGDrAmt(DbGDrAmt.Bookmark, 5) = False Then
            DbGDrAmt.Columns(5).Value = True
            Call UpdatePay(True)
        End If
        ' Clearing the flag means the next toggle needs a fresh MouseUp over the data area.
        lDClick = False
    End Sub

    Private Sub DbGDrAmt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbGDrAmt.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter on the grid opens the current row as if Edit were pressed, so it gets the same
            ' access and link checks.
            btnEdit_Click(sender, e)

        End If
    End Sub

    Private Sub DbGDrAmt_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbGDrAmt.MouseUp
        If DbGDrAmt.PointAt(e.X, e.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea Then
            lDClick = True
        Else
            lDClick = False
        End If
    End Sub

    Private Sub txtSchDriverId_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSchDriverId.DoubleClick
        Call LookDriver()
    End Sub

    Private Sub txtSchDriverId_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSchDriverId.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            Call LookDriver()
        End If
    End Sub

    Private Sub txtSchDriverId_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchDriverId.Validating
        Dim GetIdStr As String = txtSchDriverId.Text.ToString.Trim.ToUpper

        lblSchDriver.ResetText()
        ' An empty box only clears the label; the grid keeps what it last showed.
        If GetIdStr.ToString.Length > 0 Then
            GetIdStr = FillFieldSpace(GetIdStr.ToString, 20)
            ' The ID is uppercased, padded to 20 and passed through PrepareStr before the
            ' DRIVER_ID search. When it is not found, the box is cleared but e.Cancel is not set,
            ' so focus still moves on.
            If Not TDriverTable.Find("ID:" & PrepareStr(GetIdStr.ToString), "DRIVER_ID", False, False) Then
                MsgBox("Driver ID Not on File!", MsgBoxStyle.Critical, "Driver ID Validation")
                txtSchDriverId.Text = ""
            Else
                lblSchDriver.Text = (GetStrData(TDriverTable, "LastName").ToString.Trim & ", " & GetStrData(TDriverTable, "FirstName").ToString.Trim)
                Call OpenDatabases()
            End If
        End If
        GetIdStr = Nothing
    End Sub

    Private Sub HighlightRec(ByVal nCode As Long)
        Dim nRows, LastRow, ctr As Integer
        nRows = DbGDrAmt.Splits(0).Rows.Count
        If nRows = 0 Then Exit Sub
        LastRow = DbGDrAmt.Row
        ' This is a circular search that starts after the current row. With 5 rows and current row
        ' 3, it checks 4, 0, 1 and 2, then stops on 3 if nothing matches. An empty list is left as
        ' it is, because Mod by zero raises an exception.
        ctr = (LastRow + 1) Mod nRows
        Do While ctr <> LastRow
            ' Val reads non-numeric text as 0, so such a cell can match only when nCode is 0. The
            ' current row itself is never compared; when nothing else matches, it stays selected.
            If CLng(Val(DbGDrAmt(ctr, 10))) = nCode Then Exit Do
            ctr = (ctr + 1) Mod nRows
        Loop
        DbGDrAmt.Row = ctr
        nRows = Nothing
        LastRow = Nothing
        ctr = Nothing
    End Sub

    Private Sub DbGDrAmt_FormatText(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FormatTextEventArgs) Handles DbGDrAmt.FormatText
        ' This changes only the displayed text of the type column; codes other than I, D and O are
        ' shown as stored.
        If e.ColIndex = 4 Then
            If e.Value = "I" Then e.Value = "INVOICE  "
            If e.Value = "D" Then e.Value = "DEDUCTION"
            If e.Value = "O" Then e.Value = "OTHER PAY"
        End If

    End Sub

    Private Sub DbGDrAmt_ColMove(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColMoveEventArgs) Handles DbGDrAmt.ColMove
        ' Any column move or resize sets lColChg, which makes closing ask whether to save the
        ' layout.
        lColChg = True
    End Sub

    Private Sub DbGDrAmt_ColResize(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColResizeEventArgs) Handles DbGDrAmt.ColResize
        lColChg = True
    End Sub
End Class
