' Maintains truck owner records: a grid lists rows from the OWNER table, filtered by an ID or name
' prefix, and buttons add, edit, delete or show all owners. OpenDatabases is the single routine
' that rebinds the grid; load, browse, both search boxes and each successful add, edit or delete
' call it. After add or edit, HighlightRec moves the grid to the affected owner. BtnSet disables
' the buttons while a dialog or delete is running. Two flags carry state between events: MouseUp
' arms double-click editing, and column moves or resizes mark the layout for saving at close.
Imports System.Windows

Public Class FrmOwn
    ''' <summary>
    ''' lDClick is set by MouseUp only when the pointer is over data rows, and DoubleClick reads and
    ''' clears it. lColChg becomes True on column move or resize and is read by FormClosing.
    ''' </summary>
    Private lDClick, lColChg As Boolean

    ''' <summary>
    ''' cWhich "CODE" filters on OWNID and any other value filters on NAME. A search that trims to
    ''' empty, such as the " " passed by the other routines, lists all owners ordered by OWNID.
    ''' </summary>
    Private Sub OpenDatabases(ByVal cSearch As String, ByVal cWhich As String)
        Dim lExitLoop As Boolean = True
        Dim cSqlStr, cFieldList As String
        Dim lSetSrch As Boolean = False
        Dim OwnerDa As VistaDB.Provider.VistaDBDataAdapter = Nothing

        cFieldList = "" & _
                     "OWNID, " & _
                     "NAME, " & _
                     "ADDR1, " & _
                     "CITY, " & _
                     "PHONE, " & _
                     "CONTACT, " & _
                     "EMAIL"

        ' The loop ends after Fill and binding succeed. Each failure shows the message, and Retry
        ' builds and runs the query again while Cancel leaves the loop.
        Do While lExitLoop
            ' The search becomes an uppercase prefix pattern, so " ab " turns into "AB%" below and
            ' matches every ID or name starting with AB.
            cSqlStr = cSearch.ToString.Trim.ToUpper
            Dim OwnerDs As DataSet = New DataSet
            Try
                OwnerDa = New VistaDB.Provider.VistaDBDataAdapter
                If cSqlStr.ToString.Trim.Length > 0 Then
                    cSqlStr = cSqlStr.ToString.Trim & "%"
                    If cWhich = "CODE" Then
                        OwnerDa.SelectCommand = New VistaDB.Provider.VistaDBCommand("" & _
                                "SELECT " & cFieldList & " FROM OWNER Where OWNID Like @cSearch ORDER BY OWNID", SysVar.TCon)
                        OwnerDa.SelectCommand.Parameters.AddWithValue("@cSearch", cSqlStr.ToString)
                        lSetSrch = True
                    Else
                        ' Name matching compares Upper(NAME) with the already uppercased pattern,
                        ' so it ignores case. The ID branch compares OWNID as stored.
                        OwnerDa.SelectCommand = New VistaDB.Provider.VistaDBCommand("" & _
                                "SELECT " & cFieldList & " FROM OWNER Where Upper(NAME) Like @cSearch ORDER BY NAME", SysVar.TCon)
                        OwnerDa.SelectCommand.Parameters.AddWithValue("@cSearch", cSqlStr.ToString)
                        lSetSrch = True
                    End If
                Else
                    OwnerDa.SelectCommand = New VistaDB.Provider.VistaDBCommand("" & _
                            "SELECT " & cFieldList & " FROM OWNER ORDER BY OWNID", SysVar.TCon)
                    lSetSrch = True
                End If
                If Not lSetSrch Then
                    OwnerDa.SelectCommand = New VistaDB.Provider.VistaDBCommand("" & _
                            "SELECT " & cFieldList & " FROM OWNER ORDER BY OWNID", SysVar.TCon)
                End If

                ' A new DataSet is filled on every pass, so binding replaces whatever the grid
                ' showed before. If Fill throws, the grid keeps its previous rows.
                OwnerDa.Fill(OwnerDs, "OWNER")
                DbGOwn.SetDataBinding(OwnerDs, "OWNER", True)
                lExitLoop = False
                OwnerDa.Dispose()
            Catch myException As Exception
                ' Cancel ends the loop and leaves the grid unchanged. Retry builds a new adapter
                ' and command on the next pass.
                If MsgBox(myException.Message, MsgBoxStyle.RetryCancel Or MsgBoxStyle.Critical, "Truck Owner Database Connection - SQL Error") = MsgBoxResult.Cancel Then lExitLoop = False
                If OwnerDa IsNot Nothing Then
                    If OwnerDa.SelectCommand IsNot Nothing Then OwnerDa.SelectCommand.Dispose()
                    OwnerDa.Dispose()
                End If
            End Try
        Loop
        cSqlStr = Nothing
        cFieldList = Nothing
        lSetSrch = False
        lExitLoop = False
    End Sub

    ''' <summary>
    ''' Sets all five action buttons together, so a second add, edit or delete cannot start while
    ''' one is open.
    ''' </summary>
    Private Sub BtnSet(ByVal lSet As Boolean)
        btnEdit.Enabled = lSet
        btnAdd.Enabled = lSet
        btnDel.Enabled = lSet
        btnBrowse.Enabled = lSet
        BtnExit.Enabled = lSet
    End Sub

    ''' <summary>
    ''' Saves the layout only if a column was moved or resized and the user answers Yes. It writes
    ''' TROWN.txt in the user data path, the same file Load reads when a "TROWN" layout exists.
    ''' </summary>
    Private Sub FrmOwn_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If lColChg Then
            If MsgBox("Grid Layout changed. Save Changes?", MsgBoxStyle.YesNo, _
                "Save Changes To Grid Layout") = MsgBoxResult.Yes Then
                DbGOwn.SaveLayout(SysFunc.ReturnUserDataPath.ToString & "TROWN.txt")
                SaveGridLayOut("TROWN")
            End If
        End If
        lDClick = False
        lColChg = False
        DbGOwn.Dispose()
        GC.Collect()
    End Sub

    Private Sub FrmOwn_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Because KeyPreview is on, Enter acts as Tab on every control except the grid. Leaving a
        ' search box this way raises its Validating search.
        If e.KeyCode = System.Windows.Forms.Keys.Enter AndAlso Not DbGOwn.ContainsFocus Then
            e.Handled = True
            System.Windows.Forms.SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub FrmOwn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtSchId, "Enter Truck Owner ID you are looking for")
        ToolTip.SetToolTip(txtSchName, "Enter Truck Owner Name you are looking for")
        ToolTip.SetToolTip(btnAdd, "Add New Truck Owner Record")
        ToolTip.SetToolTip(btnEdit, "Edit Truck Owner Record Selected")
        ToolTip.SetToolTip(btnDel, "Delete Truck Owner Record Highlighted")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Truck Owner Maintenance Screen")
        ToolTip.SetToolTip(btnBrowse, "View All Truck Owner records")
        txtSchId.CharacterCasing = CharacterCasing.Upper
        txtSchName.CharacterCasing = CharacterCasing.Upper
        lDClick = False
        ' The grid is bound before any saved layout is loaded. lColChg is reset after that, so the
        ' initial load does not count as a change.
        OpenDatabases(" ", "CODE") 'Open Owner Maint Table
        lColChg = False
        If SysFunc.ExistGridLayout("TROWN") Then
            DbGOwn.LoadLayout(SysFunc.ReturnUserDataPath.ToString & "TROWN.txt")
        End If
        DbGOwn.FilterBar = True
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Runs only when ScrAccess(7, "W") allows it. OwnEdit is opened in add mode with a blank ID.
    ''' After OK the full list is reloaded and the row matching iRetVal is highlighted.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If ScrAccess(7, "W") Then
            BtnSet(False)
            Dim FrmOwneredit As OwnEdit = New OwnEdit(" ", True)
            If FrmOwneredit.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                OpenDatabases(" ", "CODE")
                HighlightRec(iRetVal.ToString)
            End If
            FrmOwneredit.Dispose()
            BtnSet(True)
        End If
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        OpenDatabases(" ", "CODE")
    End Sub

    ''' <summary>
    ''' Needs a selected row, ScrAccess(1, "W") and a Yes answer. The owner is refused if any truck,
    ''' driver payment or hourly pay record refers to it, and each refusal re-enables the buttons
    ''' before returning.
    ''' </summary>
    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim iSeek As Boolean = False

        If DbGOwn.Bookmark >= 0 Then
            If ScrAccess(1, "W") Then
                If MsgBox("Delete Truck Owner ID Selected?", _
                    MsgBoxStyle.YesNo, "Delete Truck Owner ID") = MsgBoxResult.Yes Then
                    BtnSet(False)
                    Dim cString As String = DbGOwn(DbGOwn.Bookmark, 0).ToString.Trim.ToUpper
                    ' IDs are padded with spaces to 20 characters before lookup, so "AB" is
                    ' searched as AB followed by 18 spaces. Longer IDs are passed as they are.
                    If cString.ToString.Length < 20 Then
                        cString = SysFunc.FillInSpace(cString.ToString, 20)
                    End If
                    If SysVar.TTruckTable.Find("OWNID:" & PrepareStr(cString.ToString), "TRUCK_OWNID", True, False) Then
                        MsgBox("Truck Owner Record Linked to Truck (Unit) Records. Cannot Delete!", MsgBoxStyle.Critical, "Delete Truck Owner Record")
                        BtnSet(True)
                        Exit Sub
                    End If
                    If SysVar.TDrAmtTable.Find("OWNID:" & PrepareStr(cString.ToString), "DRAMT_OWNID", True, False) Then
                        MsgBox("Truck Owner Record Linked to Driver Payments Records. Cannot Delete!", MsgBoxStyle.Critical, "Delete Truck Owner Record")
                        BtnSet(True)
                        Exit Sub
                    End If
                    If SysVar.THourlyTable.Find("OWNID:" & PrepareStr(cString.ToString), "HOURLY_OWNID", True, False) Then
                        MsgBox("Truck Owner Record Linked to Driver Hourly Pay Records. Cannot Delete!", MsgBoxStyle.Critical, "Delete Truck Owner Record")
                        BtnSet(True)
                        Exit Sub
                    End If
                    ' If the owner row is not found, nothing is deleted and iSeek stays False.
                    If SysVar.TOwnerTable.Find("OWNID:" & PrepareStr(cString.ToString), "OWNER_OWNID", False, False) Then
                        ' The record is deleted only while this user holds its lock. Post commits
                        ' the delete, then the lock is released by the deleted row's id.
                        If LockRecord(SysVar.TOwnerTable, "Truck Owner Record") Then
                            Dim nLockRowId As Long = SysVar.TOwnerTable.CurrentRow.RowId
                            SysVar.TOwnerTable.Delete()
                            SysVar.TOwnerTable.Post()
                            SysVar.TOwnerTable.Unlock(nLockRowId)
                            iSeek = True
                        Else
                            MsgBox("Truck Owner Record Locked by Another User. Cannot Delete!", MsgBoxStyle.Critical, "Delete Truck Owner Record")
                        End If
                    End If
                    cString = Nothing
                End If
                ' The grid is reloaded only after an actual delete. A locked or missing record
                ' leaves the current list in place.
                If iSeek Then
                    OpenDatabases(" ", "CODE")
                    MsgBox("Truck Owner Record Deleted!", MsgBoxStyle.Critical, "Delete Truck Owner Record")
                End If
                BtnSet(True)
            End If
        End If
        iSeek = False
    End Sub

    ''' <summary>
    ''' The owner ID comes from column 0 of the bookmarked row. Buttons are disabled before the
    ''' access check and re-enabled whether or not the user may edit.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim iOwner As String = ""

        If DbGOwn.Bookmark >= 0 Then
            BtnSet(False)
            iOwner = DbGOwn(DbGOwn.Bookmark, 0).ToString
            If ScrAccess(7, "W") Then
                Dim FrmOwneredit As OwnEdit = New OwnEdit(iOwner.ToString, False)
                If FrmOwneredit.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    OpenDatabases(" ", "CODE")
                    HighlightRec(iOwner.ToString)
                End If
                FrmOwneredit.Dispose()
            End If
            BtnSet(True)
        End If
        iOwner = Nothing
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' A non-empty ID search clears the name box so only one filter appears active. An empty box
    ''' leaves the grid as it is.
    ''' </summary>
    Private Sub txtSchId_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchId.Validating
        Dim cSearch As String = txtSchId.Text.ToString.Trim

        If cSearch.ToString.Length > 0 Then
            txtSchName.Text = ""
            OpenDatabases(cSearch.ToString, "CODE")            'Seek Owner Code
        End If
        cSearch = Nothing
    End Sub

    ''' <summary>
    ''' Works like the ID search, but it filters on name and clears the ID box.
    ''' </summary>
    Private Sub txtSchName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchName.Validating
        Dim cSearch As String = txtSchName.Text.ToString.Trim.ToUpper

        If cSearch.ToString.Length > 0 Then
            txtSchId.Text = ""
            OpenDatabases(cSearch.ToString, "NAME")            'Seek Owner Description
        End If
        cSearch = Nothing
    End Sub

    Private Sub DbGOwn_ColMove(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColMoveEventArgs) Handles DbGOwn.ColMove
        lColChg = True
    End Sub

    Private Sub DbGOwn_ColResize(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColResizeEventArgs) Handles DbGOwn.ColResize
        lColChg = True
    End Sub

    ''' <summary>
    ''' Edits only if the preceding MouseUp landed on data rows, so double-clicking headers or
    ''' borders does nothing. The flag is cleared after every double-click.
    ''' </summary>
    Private Sub DbGOwn_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGOwn.DoubleClick
        If lDClick Then btnEdit_Click(sender, e)
        lDClick = False
    End Sub

    ''' <summary>
    ''' Enter inside the grid opens the edit dialog. The form's KeyDown skips Enter while the grid
    ''' has focus, so no Tab is sent.
    ''' </summary>
    Private Sub DbGOwn_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbGOwn.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            e.Handled = True
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub DbGOwn_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbGOwn.MouseUp
        If DbGOwn.PointAt(e.X, e.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea Then
            lDClick = True
        Else
            lDClick = False
        End If
    End Sub

    'Highlight Last Record Added, Changed 

    Private Sub HighlightRec(ByVal cCode As String)
        ' Scans rows circularly, starting one after the current row and comparing trimmed column 0
        ' with cCode. For example, with 5 rows and current row 3, it checks rows 4, 0, 1 and 2,
        ' then stops back at row 3.
        Dim iMaxRecno, iRecno, iStartPos As Integer

        ' An empty grid returns at once, because with zero rows the Mod would divide by zero.
        iMaxRecno = DbGOwn.Splits(0).Rows.Count
        If iMaxRecno = 0 Then Exit Sub
        iRecno = DbGOwn.Row
        iStartPos = (iRecno + 1) Mod iMaxRecno
        ' If no row matches, the loop ends on the starting row and the selection does not move.
        ' The current row itself is never compared.
        While iStartPos <> iRecno
            If DbGOwn(iStartPos, 0).ToString.ToString.Trim = cCode.ToString.Trim Then
                Exit While
            End If
            iStartPos = (iStartPos + 1) Mod iMaxRecno
        End While
        DbGOwn.Row = iStartPos
        iMaxRecno = 0
        iRecno = 0
        iStartPos = 0

    End Sub
End Class
