' Lists trucks in a grid and handles search, add, edit, delete and maintenance for the selected
' unit. OpenDatabases fills the grid from TRUCK, either completely or filtered by a prefix of the
' unit number, VIN or six ID typed into one of three search boxes. Add and edit open TruckEdit as
' a modal dialog; after OK the full list reloads and HighlightRec moves the row pointer to the
' saved key. Delete first checks three linked tables, then locks the TTruckTable row and removes
' it. The two flags record a pending double-click edit and an unsaved column layout.
Imports C1.Win.C1TrueDBGrid


Public Class FrmTruck

    ''' <summary>
    ''' Set by MouseUp when the release is in the data area, then read and cleared by DoubleClick,
    ''' so double-clicking a header or filter bar does not open the editor.
    ''' </summary>
    Dim lDClick As Boolean
    ''' <summary>
    ''' Set when a column is moved or resized, and checked on closing to offer saving the layout.
    ''' </summary>
    Dim lColChg As Boolean

    '******************************************************************************************************************
    'PROCEDURE:		OpenDatabases
    'DESCRIPTION:	Open Truck table/database
    '******************************************************************************************************************
    Private Sub OpenDatabases(ByVal cSearch As String, ByVal cWhich As String)
        Dim lRetry As Boolean = True
        Dim cSearchStr As String = String.Empty
        Dim cFields As String

        ' Column 0 is the unit number: edit, delete, maintenance and HighlightRec read it by index.
        cFields = "UNITNO, VIN, SIXID, MAKE, MODEL, MODELYEAR, PLATENO, OWNID, INSTO, SAFETYTO, CURRLOC"
        ' A blank search such as the " " passed by Browse trims to empty and lists every truck.
        ' The text is upper-cased for all three searches, but only the VIN and SIXID queries also
        ' upper-case the column.
        cSearchStr = cSearch.ToString.Trim.ToUpper
        ' The loop ends after a successful fill. A failure shows the error; Retry runs the same
        ' query again and Cancel leaves the grid bound as it was before.
        While lRetry
            Try
                Dim ODA As New VistaDB.Provider.VistaDBDataAdapter
                ' Blank input goes to the Else branch, which lists all trucks in unit order.
                If cSearchStr.ToString.Trim.Length > 0 Then
                    ' A trailing % makes this a prefix match.
                    If cWhich = "UNIT" Then
                        ODA.SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT " & cFields & " FROM TRUCK Where UNITNO Like @cSearch ORDER BY UNITNO", TCon)
                    ElseIf cWhich = "SIXID" Then
                        ODA.SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT " & cFields & " FROM TRUCK Where Upper(SIXID) Like @cSearch ORDER BY SIXID", TCon)
                    Else
                        ' Any cWhich other than "UNIT" or "SIXID", including "VIN", searches the
                        ' VIN column.
                        ODA.SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT " & cFields & " FROM TRUCK Where Upper(VIN) Like @cSearch ORDER BY VIN", TCon)
                    End If
                    ' For example, typing "ab1" binds "AB1%", which matches AB1, AB10 and AB1X.
                    ODA.SelectCommand.Parameters.AddWithValue("@cSearch", cSearchStr.ToString & "%")
                Else
                    ODA.SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT " & cFields & " FROM TRUCK ORDER BY UNITNO", TCon)
                End If

                Dim DS As New DataSet
                ODA.Fill(DS, "TRUCK")
                DbGTruck.SetDataBinding(DS, "TRUCK", True)
                lRetry = False
                ODA.Dispose()
            Catch ex As Exception
                ' Retry leaves lRetry True, so the loop builds and runs the query again.
                If MsgBox(ex.Message, MsgBoxStyle.RetryCancel Or MsgBoxStyle.Critical, "Truck Database Connection - SQL Error") = MsgBoxResult.Cancel Then lRetry = False
            End Try
        End While
        lRetry = False
        cSearchStr = Nothing
        cFields = Nothing
    End Sub

    '******************************************************************************************************************
    'PROCEDURE:		BtnSet
    'DESCRIPTION:	Set/Enable Buttons on or off
    '******************************************************************************************************************
    Private Sub BtnSet(ByVal lSet As Boolean)
        ' Callers disable the buttons before a modal dialog or a delete and re-enable them on
        ' every exit path, so a second action cannot start while one is in progress.
        btnEdit.Enabled = lSet
        btnAdd.Enabled = lSet
        btnDel.Enabled = lSet
        btnBrowse.Enabled = lSet
        BtnExit.Enabled = lSet
        btnMaint.Enabled = lSet
    End Sub
    '*********************************************************************************
    'PROCEDURE:	btnEdit_Click
    'DESCRIPTION:	Edit Truck Record
    '*********************************************************************************
    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim cKey As String = ""

        ' A Bookmark below zero means there is no current row, so nothing happens.
        If DbGTruck.Bookmark >= 0 Then
            BtnSet(False)
            cKey = DbGTruck(DbGTruck.Bookmark, 0).ToString
            ' Screen 3 write access gates edit, add and maintenance, while delete checks screen 1.
            If ScrAccess(3, "W") Then
                Dim FrmTruckEdit As New TruckEdit(cKey, False)
                If FrmTruckEdit.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    ' Reloading with " " drops any active search filter, so HighlightRec can find
                    ' the edited unit in the full list.
                    OpenDatabases(" ", "UNIT")
                    HighlightRec(cKey.ToString)
                End If
                FrmTruckEdit.Dispose()
            End If
            BtnSet(True)
        End If
        cKey = Nothing
    End Sub
    '*********************************************************************************
    'PROCEDURE:	btnAdd_Click
    'DESCRIPTION:	Add Truck Record
    '*********************************************************************************
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If ScrAccess(3, "W") Then
            BtnSet(False)
            Dim FrmTruckEdit As New TruckEdit(" ", True)
            If FrmTruckEdit.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                OpenDatabases(" ", "UNIT")
                ' After an add, the row to highlight is taken from iRetVal and matched against
                ' column 0 after trimming.
                HighlightRec(iRetVal.ToString)
            End If
            FrmTruckEdit.Dispose()
            BtnSet(True)
        End If
    End Sub

    '********************  DELETE THE RECORD  *************************************************
    Private Sub btnDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim cTruckUnit As String
        Dim lDelete As Boolean = False
        If DbGTruck.Bookmark >= 0 Then
            If ScrAccess(1, "W") Then
                If MsgBox("Delete Truck Record Selected?", MsgBoxStyle.YesNo, "Delete Truck Record") = MsgBoxResult.Yes Then
                    BtnSet(False)
                    ' The unit key is trimmed, upper-cased and padded by FillInSpace to 12
                    ' characters when shorter. All four Find calls use this same key.
                    cTruckUnit = DbGTruck(DbGTruck.Bookmark, 0).ToString.Trim.ToUpper
                    If cTruckUnit.ToString.Length < 12 Then cTruckUnit = FillInSpace(cTruckUnit.ToString, 12)

                    'Make sure there are no driver payment records tied to the truck to delete.
                    If TDrAmtTable.Find("UNITNO:" & PrepareStr(cTruckUnit.ToString), "DRAMT_UNITNO", True, False) Then
                        ' Any linked record stops the delete, and the buttons are re-enabled
                        ' before leaving.
                        MsgBox("Truck Record Linked to Driver Payments Detail Records. Cannot Delete!", MsgBoxStyle.Critical, "Delete Truck Record")
                        BtnSet(True)
                        Exit Sub
                    End If
                    'Make sure there are no driver hourly pay records tied to the truck to delete.
                    If THourlyTable.Find("UNITNO:" & PrepareStr(cTruckUnit.ToString), "HOURLY_UNITNO", False, False) Then
                        MsgBox("Truck Record Linked to Driver Hourly Pay Detail Records. Cannot Delete!", MsgBoxStyle.Critical, "Delete Truck Record")
                        BtnSet(True)
                        Exit Sub
                    End If
                    'Make sure there are no maintenance records tied to the truck to delete.
                    If TTrMaintTable.Find("UNITNO:" & PrepareStr(cTruckUnit.ToString), "TRMAINT_UNITMAINT", True, False) Then
                        MsgBox("Truck Record Linked to Truck Maintenance Records. Cannot Delete!", MsgBoxStyle.Critical, "Delete Truck Record")
                        BtnSet(True)
                        Exit Sub
                    End If
                    ' This runs only after all three link checks find nothing. If the truck itself
                    ' is not found, lDelete stays False and no message is shown.
                    If TTruckTable.Find("UNITNO:" & PrepareStr(cTruckUnit.ToString), "TRUCK_UNITNO", False, False) Then
                        ' The row id is saved before Delete, so Unlock can release the row the
                        ' lock was taken on.
                        If LockRecord(TTruckTable, "Truck Record") Then
                            Dim nRowId As Long = TTruckTable.CurrentRow.RowId
                            TTruckTable.Delete()
                            TTruckTable.Post()
                            lDelete = True
                            TTruckTable.Unlock(nRowId)
                        Else
                            ' A locked record leaves lDelete False, so the grid is not reloaded.
                            MsgBox("Truck Record Locked by Another User. CANNOT DELETE!", MsgBoxStyle.Critical, "Delete Truck Record")
                        End If
                    End If
                    cTruckUnit = Nothing
                End If
                ' The grid reloads and the confirmation appears only after a real delete.
                ' Declining the prompt skips straight to re-enabling the buttons.
                If lDelete = True Then
                    OpenDatabases(" ", "UNIT")
                    MsgBox("Truck Record Deleted!", MsgBoxStyle.Critical, "Delete Truck Record")
                End If
                BtnSet(True)
            End If
        End If
        lDelete = False
    End Sub

    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        OpenDatabases(" ", "UNIT")
    End Sub

    Private Sub FrmTruck_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The layout is written to TRUCK.txt in the user data path and then registered through
        ' SaveGridLayOut. Load reads the same file back when ExistGridLayout reports it.
        If lColChg = True Then
            If MsgBox("Grid Layout changed. Save Changes?", MsgBoxStyle.YesNo, "Save Changes To Grid Layout") = MsgBoxResult.Yes Then
                DbGTruck.SaveLayout(ReturnUserDataPath.ToString & "TRUCK.txt")
                SaveGridLayOut("TRUCK")
            End If
        End If
        lDClick = False
        lColChg = False
        DbGTruck.Dispose()
        System.GC.Collect()
    End Sub

    Private Sub FrmTruck_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyPreview is on, so Enter in any control but the grid moves focus as Tab does.
        If e.KeyCode = Keys.Enter AndAlso Not DbGTruck.ContainsFocus Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub FrmTruck_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(Me.txtSchId, "Enter Unit Number you are looking for")
        ToolTip.SetToolTip(Me.txtSchVIN, "Enter Truck VIN you are looking for")
        ToolTip.SetToolTip(Me.txtSchSixId, "Enter Truck Six ID you are looking for")
        ToolTip.SetToolTip(Me.btnAdd, "Add New Truck (Unit) Record")
        ToolTip.SetToolTip(Me.btnEdit, "Edit Truck (Unit) Record Selected")
        ToolTip.SetToolTip(Me.btnDel, "Delete Truck (Unit) Record Highlighted")
        ToolTip.SetToolTip(Me.btnMaint, "Maintenance Records of Truck (Unit) Highlighted")
        ToolTip.SetToolTip(Me.BtnExit, "Close and Exit Truck (Unit) Maintenance Screen")
        ToolTip.SetToolTip(Me.btnBrowse, "View All Truck (Unit) Records")

        txtSchId.CharacterCasing = CharacterCasing.Upper
        txtSchVIN.CharacterCasing = CharacterCasing.Upper
        txtSchSixId.CharacterCasing = CharacterCasing.Upper

        lDClick = False
        ' Data is bound first, the change flag is cleared, and only then is any saved layout
        ' applied to the bound columns.
        OpenDatabases(" ", "UNIT")
        lColChg = False
        If ExistGridLayout("TRUCK") Then
            DbGTruck.LoadLayout(ReturnUserDataPath.ToString & "TRUCK.txt")
        End If
        ' The filter bar lets the user narrow the loaded rows further without running a new query.
        DbGTruck.FilterBar = True
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub txtSchId_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchId.Validating
        Dim cSearch As String = txtSchId.Text.ToString.Trim
        ' An empty box leaves the grid unchanged, so clearing a search does not bring back every
        ' row; Browse does that.
        If cSearch.ToString.Length > 0 Then
            ' The other search boxes are cleared so that only one filter is shown at a time.
            txtSchVIN.Text = ""
            txtSchSixId.Text = ""
            ' The unit text is not upper-cased here, but OpenDatabases upper-cases it before
            ' binding.
            OpenDatabases(cSearch.ToString, "UNIT")
        End If
        cSearch = Nothing
    End Sub

    Private Sub txtSchVIN_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchVIN.Validating
        Dim cSearch As String = txtSchVIN.Text.ToString.Trim.ToUpper
        If cSearch.ToString.Length > 0 Then
            txtSchId.Text = ""
            txtSchSixId.Text = ""
            OpenDatabases(cSearch.ToString, "VIN")
        End If
        cSearch = Nothing
    End Sub

    Private Sub txtSchSixId_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchSixId.Validating
        Dim cSearch As String = txtSchSixId.Text.ToString.Trim.ToUpper
        If cSearch.ToString.Length > 0 Then
            txtSchId.Text = ""
            txtSchVIN.Text = ""
            OpenDatabases(cSearch.ToString, "SIXID")
        End If
        cSearch = Nothing
    End Sub

    Private Sub btnMaint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMaint.Click
        Dim cKey As String = ""

        If DbGTruck.Bookmark >= 0 Then
            cKey = DbGTruck(DbGTruck.Bookmark, 0).ToString
            ' Maintenance needs the same screen 3 write access as editing. The grid is not
            ' reloaded afterwards because the dialog's result is ignored.
            If ScrAccess(3, "W") Then
                BtnSet(False)
                Dim FrmTruckMaint As New TruckMaint(cKey.ToString)
                FrmTruckMaint.ShowDialog(Me)
                FrmTruckMaint.Dispose()
                BtnSet(True)
            End If
        End If
        cKey = Nothing
    End Sub

    Private Sub DbGTruck_ColMove(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColMoveEventArgs) Handles DbGTruck.ColMove
        lColChg = True
    End Sub

    Private Sub DbGTruck_ColResize(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColResizeEventArgs) Handles DbGTruck.ColResize
        lColChg = True
    End Sub

    Private Sub DbGTruck_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGTruck.DoubleClick
        If lDClick = True Then
            ' The flag is cleared whether or not the edit runs, so each edit needs a fresh
            ' mouse-up in the data area.
            btnEdit_Click(sender, e)
        End If
        lDClick = False
    End Sub

    Private Sub DbGTruck_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbGTruck.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter in the grid is consumed and opens the editor for the current row instead of
            ' moving to the next row.
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub DbGTruck_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbGTruck.MouseUp
        ' Only a mouse-up in the data area arms the double-click edit.
        If DbGTruck.PointAt(e.X, e.Y) = PointAtEnum.AtDataArea Then
            lDClick = True
        Else
            lDClick = False
        End If
    End Sub

    '******************************************************************************************************************
    '*  HighLightRec Subroutine
    '******************************************************************************************************************
    Private Sub HighlightRec(ByVal cCode As String)
        'Move The Row Pointer
        Dim nTotRows As Integer = DbGTruck.Splits(0).Rows.Count
        If nTotRows = 0 Then Exit Sub
        Dim nNewRow As Integer = DbGTruck.Row
        ' The search walks the grid in a circle, starting at the row after the current one. If no
        ' row matches, the current row stays selected. An empty grid returns above.
        Dim nNewBook As Integer = (nNewRow + 1) Mod nTotRows
        Dim cCodeTest As String

        ' Example with 5 rows and current row 3: rows 4, 0, 1 and 2 are checked in that order. If
        ' row 1 matches, the loop stops there. If nothing matches, nNewBook wraps back to 3 and
        ' the loop ends.
        While nNewBook <> nNewRow
            cCodeTest = DbGTruck(nNewBook, 0).ToString
            ' Both values are trimmed before comparing, so the 12-character padded keys still
            ' match; the comparison is case-sensitive.
            If cCodeTest.ToString.Trim = cCode.ToString.Trim Then Exit While
            nNewBook = (nNewBook + 1) Mod nTotRows
        End While
        ' Setting Row moves the grid's current row, so a later edit, delete or maintenance action
        ' uses the highlighted truck.
        DbGTruck.Row = nNewBook
        nNewRow = 0
        nTotRows = 0
        nNewBook = 0
    End Sub
End Class
