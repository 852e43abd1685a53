' Shows OTHEREQ records in the DbGOEq grid, narrows them by a unit number, VIN or SIXID prefix,
' and opens add, edit and maintenance dialogs or deletes the selected unit. OpenDatabases is the
' one place the grid is refilled, and after a dialog returns OK the grid is reloaded and
' HighlightRec moves to the affected unit. BtnSet turns the action buttons off while a dialog or
' delete is running. The lDClick and lColChg flags are set by grid events and read later by the
' double-click and closing handlers.
Imports C1.Win.C1Input
Imports C1.Win.C1TrueDBGrid
Imports VB = Microsoft.VisualBasic
Imports VistaDB.Provider
Imports VistaDB
Imports VistaDB.DDA
Public Class FrmOtherEq
    ''' <summary>
    ''' The button handlers declare their own local cUnitNo, which hides this field there.
    ''' </summary>
    Dim cUnitNo As String
    ''' <summary>
    ''' Set by MouseUp only when the button is released over the data area, so double-clicks on
    ''' headers or the filter bar don't open the editor.
    ''' </summary>
    Dim lDClick As Boolean
    ''' <summary>
    ''' Set when a column is moved or resized; FormClosing reads it to decide whether to offer
    ''' saving the layout.
    ''' </summary>
    Dim lColChg As Boolean
    ''' <summary>
    ''' cWhich picks the column to search. The filter is trimmed, uppercased and matched as a
    ''' prefix, so "ab1 " becomes "AB1%" and matches AB100. A blank argument such as " " trims to
    ''' empty and loads every row. A non-empty filter with an unknown cWhich leaves lFound False and
    ''' also loads every row.
    ''' </summary>
    Private Sub OpenDatabases(ByVal cSearch As String, ByVal cWhich As String)
        Dim lRetry As Boolean = True
        Dim cFilter As String
        Dim lFound As Boolean = False
        cFilter = cSearch.ToString.Trim.ToUpper
        ' Repeats until the fill succeeds or the user cancels. Each failure shows its message and
        ' offers to run the query again.
        While lRetry
            Dim DaUnit As New VistaDBDataAdapter
            Try
                If cFilter.ToString.Trim.Length > 0 Then
                    If cWhich = "UNIT" Then
                        ' UNITNO is compared as stored against the uppercased filter, while the
                        ' VIN and SIXID queries wrap the column in Upper so their match ignores
                        ' case.
                        DaUnit.SelectCommand = New VistaDBCommand("SELECT * FROM OTHEREQ Where UNITNO Like @Filter ORDER BY UNITNO", TCon)
                        DaUnit.SelectCommand.Parameters.AddWithValue("@Filter", cFilter + "%")
                        lFound = True
                    End If
                    If cWhich = "VIN" Then
                        DaUnit.SelectCommand = New VistaDBCommand("SELECT * FROM OtherEq Where Upper(VIN) Like @Filter ORDER BY VIN", TCon)
                        DaUnit.SelectCommand.Parameters.AddWithValue("@Filter", cFilter + "%")
                        lFound = True
                    End If
                    If cWhich = "SIXID" Then
                        ' SIXID matches are sorted by VIN, not by SIXID.
                        DaUnit.SelectCommand = New VistaDBCommand("SELECT * FROM OtherEq Where Upper(SIXID) Like @Filter ORDER BY VIN", TCon)
                        DaUnit.SelectCommand.Parameters.AddWithValue("@Filter", cFilter + "%")
                        lFound = True
                    End If
                Else
                    DaUnit.SelectCommand = New VistaDBCommand("SELECT * FROM OTHEREQ ORDER BY UNITNO", TCon)
                    lFound = True
                End If
                If lFound = False Then
                    DaUnit.SelectCommand = New VistaDBCommand("SELECT * FROM OTHEREQ ORDER BY UNITNO", TCon)
                End If
                Dim MyDataSet As New DataSet
                ' Each successful pass binds a fresh DataSet, replacing whatever the grid showed
                ' before.
                DaUnit.Fill(MyDataSet, "OTHEREQ")
                DbGOEq.SetDataBinding(MyDataSet, "OTHEREQ", True)
                lRetry = False
            Catch ex As Exception
                ' Retry runs the query again with a new adapter. Cancel ends the loop and leaves
                ' the grid on its previous binding.
                lRetry = (MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel, "Truck Database Connection - SQL Error") = MsgBoxResult.Retry)
            Finally
                ' The adapter is disposed on every pass, whether the fill worked or not.
                DaUnit.Dispose()
            End Try
        End While
        cFilter = Nothing
        lFound = False
        lRetry = False
    End Sub
    ''' <summary>
    ''' Callers pass False before a modal step and True afterwards, so a second action can't be
    ''' started while one is open.
    ''' </summary>
    Private Sub BtnSet(ByVal lSet As Boolean)
        btnEdit.Enabled = lSet
        btnAdd.Enabled = lSet
        btnDel.Enabled = lSet
        btnBrowse.Enabled = lSet
        BtnExit.Enabled = lSet
        btnMaint.Enabled = lSet
    End Sub

    Private Sub FrmOtherEq_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If lColChg = True Then
            If MsgBox("Grid Layout changed. Save Changes?", MsgBoxStyle.YesNo, "Save Changes To Grid Layout") = MsgBoxResult.Yes Then
                ' The layout goes to OTHEREQ.txt under the user data path, the same file
                ' FrmOtherEq_Load reads back.
                DbGOEq.SaveLayout(ReturnUserDataPath.ToString & "OTHEREQ.txt")
                SaveGridLayOut("OTHEREQ")
            End If
        End If
        cUnitNo = Nothing
        lDClick = False
        lColChg = False
        ' The grid is disposed here, so nothing may touch DbGOEq after closing starts.
        DbGOEq.Dispose()
        GC.Collect()
    End Sub
    Private Sub FrmOtherEq_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter is turned into Tab, which moves focus out of a search box and fires its
            ' Validating handler, which runs the search.
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub
    Private Sub FrmOtherEq_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ToolTip.SetToolTip(txtSchId, "Enter Other Equipment Unit Number you are looking for")
        ToolTip.SetToolTip(txtSchVIN, "Enter Other Equipment VIN you are looking for")
        ToolTip.SetToolTip(btnAdd, "Add New Other Equipment (Unit) Record")
        ToolTip.SetToolTip(btnEdit, "Edit Other Equipment (Unit) Record Selected")
        ToolTip.SetToolTip(btnDel, "Delete Other Equipment (Unit) Record Highlighted")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Other Equipment Maintenance Screen")
        ToolTip.SetToolTip(btnBrowse, "View All Other Equipment Records")
        txtSchId.CharacterCasing = CharacterCasing.Upper
        txtSchVIN.CharacterCasing = CharacterCasing.Upper
        lDClick = False
        ' The grid is bound before the saved layout is loaded, so the layout is applied to columns
        ' that already exist.
        OpenDatabases(" ", "UNIT")
        lColChg = False
        If ExistGridLayout("OTHEREQ") = True Then
            DbGOEq.LoadLayout(ReturnUserDataPath.ToString & "OTHEREQ.txt")
        End If
        DbGOEq.FilterBar = True
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If ScrAccess(5, "W") = True Then
            BtnSet(False)
            ' A blank unit number with True opens the dialog for a new record. On OK the full list
            ' is reloaded and the row whose first column equals iRetVal is selected.
            Dim aForm As New OeqEdit(" ", True)
            If aForm.ShowDialog(Me) = DialogResult.OK Then
                OpenDatabases(" ", "UNIT")
                HighlightRec(iRetVal.ToString)
            End If
            aForm.Dispose()
            BtnSet(True)
        End If
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        OpenDatabases(" ", "UNIT")
    End Sub

    Private Sub btnMaint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMaint.Click
        ' The first grid column of the bookmarked row is taken as the unit number. A negative
        ' Bookmark means there is no current row, and nothing happens.
        Dim cUnitNo As String = ""
        If DbGOEq.Bookmark >= 0 Then
            cUnitNo = DbGOEq.Item(DbGOEq.Bookmark, 0).ToString
            ' Buttons are disabled before the access check and re-enabled after it, whether or not
            ' the dialog opened. The grid is not reloaded after maintenance.
            BtnSet(False)
            If ScrAccess(5, "W") Then
                Dim aForm As New OeqMaint(cUnitNo.ToString)
                aForm.ShowDialog(Me)
                aForm.Dispose()
            End If
            BtnSet(True)
        End If
        cUnitNo = Nothing
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim cUnitNo As String = ""
        If DbGOEq.Bookmark >= 0 Then
            cUnitNo = DbGOEq.Item(DbGOEq.Bookmark, 0).ToString
            If ScrAccess(5, "W") Then
                BtnSet(False)
                Dim aForm As New OeqEdit(cUnitNo, False)
                If aForm.ShowDialog(Me) = DialogResult.OK Then
                    OpenDatabases(" ", "UNIT")
                    ' The reload can change row positions, so the edited unit is found again by
                    ' its number.
                    HighlightRec(cUnitNo.ToString)
                End If
                aForm.Dispose()
                BtnSet(True)
            End If
        End If
        cUnitNo = Nothing
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim lReturn As Boolean = False
        If DbGOEq.Bookmark >= 0 Then
            If ScrAccess(1, "W") Then
                If MsgBox("Delete Other Equipment Unit Selected?", MsgBoxStyle.YesNo, "Delete Other Equipment Record") = MsgBoxResult.Yes Then
                    Dim cUnitNo As String = ""
                    BtnSet(False)
                    ' The unit number is trimmed, uppercased and brought to 12 characters with
                    ' FillInSpace before the indexed lookups, so the search key has that fixed
                    ' width.
                    cUnitNo = DbGOEq.Item(DbGOEq.Bookmark, 0).ToString.Trim.ToUpper
                    If cUnitNo.ToString.Length < 12 Then
                        cUnitNo = FillInSpace(cUnitNo.ToString, 12)
                    End If
                    ' Any linked OTHERMAINT row blocks the delete, and nothing is removed.
                    If TOtherMaintTable.Find("UNITNO:" + PrepareStr(cUnitNo.ToString), "OTHERMAINT_UNITNO", False, False) = True Then
                        MsgBox("Other Equipment Unit Number Record Linked to Other Equipment Maintenance Records. Cannot Delete!", MsgBoxStyle.Critical, "Delete Other Equipment Unit Record")
                        BtnSet(True)
                        Exit Sub
                    End If
                    ' If no OtherEq row is found, no message is shown and lReturn stays False, so
                    ' the grid is not reloaded.
                    If TOtherEqTable.Find("UNITNO:" + PrepareStr(cUnitNo.ToString), "OTHERMAINT_UNITNO", False, False) = True Then
                        If LockRecord(TOtherEqTable, "Other Equipment Record") = True Then
                            ' RowId is read before Delete so Unlock can still name the row once it
                            ' has been removed.
                            Dim nRowId As Long = TOtherEqTable.CurrentRow.RowId
                            TOtherEqTable.Delete()
                            TOtherEqTable.Post()
                            TOtherEqTable.Unlock(nRowId)
                            lReturn = True
                            MsgBox("Other Equipment Record Deleted!", MsgBoxStyle.Critical, "Delete Other Equipment Record")
                        Else
                            MsgBox("Other Equipment Record Locked by Another User. Cannot Delete!", MsgBoxStyle.Critical, "Delete Other Equipment Record")
                        End If
                    End If
                    cUnitNo = Nothing
                End If
                ' Reloads only after a row was actually deleted. Buttons are re-enabled below even
                ' when the user answered No.
                If lReturn = True Then
                    OpenDatabases(" ", "UNIT")
                End If
                BtnSet(True)
            End If
        End If
        lReturn = False
    End Sub

    Private Sub txtSchId_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchId.Validating
        Dim cFilter As String = ""
        cFilter = txtSchId.Text.ToString.Trim
        ' An empty box leaves the grid as it is. A non-empty one clears the other two search
        ' boxes, so only one filter is in effect; clearing their text does not fire their
        ' Validating handlers.
        If cFilter.ToString.Length > 0 Then
            txtSchVIN.Text = ""
            txtSchSixId.Text = ""
            OpenDatabases(cFilter.ToString, "UNIT")
        End If
        cFilter = Nothing
    End Sub

    Private Sub txtSchSixId_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtSchSixId.Validating
        Dim cFilter As String = ""
        ' OpenDatabases uppercases the filter again, so case here only affects the local copy.
        cFilter = txtSchSixId.Text.ToString.Trim.ToUpper
        If cFilter.ToString.Length > 0 Then
            txtSchId.Text = ""
            txtSchVIN.Text = ""
            OpenDatabases(cFilter.ToString, "SIXID")
        End If
        cFilter = Nothing
    End Sub

    Private Sub txtSchVIN_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchVIN.Validating
        Dim cFilter As String = ""
        cFilter = txtSchVIN.Text.ToString.Trim.ToUpper
        If cFilter.ToString.Length > 0 Then
            txtSchId.Text = ""
            txtSchSixId.Text = ""
            OpenDatabases(cFilter.ToString, "VIN")
        End If
        cFilter = Nothing
    End Sub

    Private Sub DbGOEq_ColMove(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColMoveEventArgs) Handles DbGOEq.ColMove
        ' Any column move or resize marks the layout as changed for the prompt in FormClosing.
        lColChg = True
    End Sub

    Private Sub DbGOEq_ColResize(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColResizeEventArgs) Handles DbGOEq.ColResize
        lColChg = True
    End Sub

    Private Sub DbGOEq_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGOEq.DoubleClick
        ' The flag is cleared afterwards, so each double-click needs a fresh MouseUp over the data
        ' area.
        If lDClick = True Then
            btnEdit_Click(sender, e)
        End If
        lDClick = False
    End Sub
    Private Sub DbGOEq_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbGOEq.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter is marked handled and opens the editor for the current row instead of being
            ' passed to the grid.
            e.Handled = True
            btnEdit_Click(sender, e)
        End If
    End Sub
    Private Sub DbGOEq_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbGOEq.MouseUp
        If DbGOEq.PointAt(e.X, e.Y) = PointAtEnum.AtDataArea Then
            lDClick = True
        Else
            lDClick = False
        End If
    End Sub
    ''' <summary>
    ''' Searches in a circle, starting one row after the current row and wrapping with Mod, and
    ''' stops at the first row whose trimmed first column equals cCode. With 5 rows and the current
    ''' row 3, it checks 4, 0, 1, 2 and then stops back at 3, so if nothing matches the selection
    ''' stays where it was. A grid with zero rows exits early, which also avoids Mod by zero. The
    ''' comparison is case-sensitive.
    ''' </summary>
    Private Sub HighlightRec(ByVal cCode As String)
        Dim xRows As Integer = DbGOEq.Splits(0).Rows.Count
        If xRows = 0 Then Exit Sub
        Dim iRow As Integer = DbGOEq.Row, iRetVal As Integer = 0
        iRetVal = (iRow + 1) Mod xRows
        Do While iRetVal <> iRow
            If DbGOEq.Item(iRetVal, 0).ToString.ToString.Trim = cCode.ToString.Trim Then
                Exit Do
            End If
            iRetVal = (iRetVal + 1) Mod xRows
        Loop
        DbGOEq.Row = iRetVal
        xRows = 0
        iRow = 0
        iRetVal = 0
    End Sub
End Class
