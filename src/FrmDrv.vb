''' <summary>
''' Driver list screen. Searches by driver ID or last name, adds and edits drivers through
''' DrvEdit, deletes drivers that nothing else refers to, and can save the grid's column layout on
''' close.
''' </summary>
Public Class FrmDrv
    ''' <summary>
    ''' lDClick is set by a mouse-up on the grid's data area and cleared after every double-click,
    ''' so only a double-click there opens the edit. lColChg records any column move or resize since
    ''' load, and FormClosing uses it to offer saving the layout.
    ''' </summary>
    Private lDClick, lColChg As Boolean

    ''' <summary>
    ''' cSearch is the search text, and cWhich picks the column: "CODE" filters on ID, and any other
    ''' value filters on the upper-cased LASTNAME. Each call rebinds the grid to a new result, so
    ''' callers refresh the list by passing " " and "CODE".
    ''' </summary>
    Private Sub OpenDatabases(ByVal cSearch As String, ByVal cWhich As String)
        Dim lExitLoop As Boolean = True
        Dim cSqlStr, cFieldList As String
        Dim DriverDa As VistaDB.Provider.VistaDBDataAdapter

        ' Column 0 is the driver ID: edit, delete and HighlightRec read it by index.
        cFieldList = "ID, LASTNAME, FIRSTNAME, ADDR1, CITY, PHONE, CELLNUM"

        ' The loop ends after Fill and binding succeed. Each failure shows the message, and Retry
        ' builds and runs the query again while Cancel leaves the loop.
        Do While lExitLoop
            ' Callers pass " " to mean no filter, which trims to empty and lists every driver.
            cSqlStr = cSearch.ToString.Trim.ToUpper
            ' A new DataSet is made on each pass, so a retry after a failed Fill does not start
            ' with rows left over from that attempt.
            Dim DriverDs As DataSet = New DataSet
            Try
                DriverDa = New VistaDB.Provider.VistaDBDataAdapter
                If cSqlStr.ToString.Trim.Length > 0 Then
                    ' Prefix match: "AB" becomes "AB%".
                    cSqlStr = cSqlStr.ToString.Trim & "%"
                    If cWhich = "CODE" Then
                        DriverDa.SelectCommand = New VistaDB.Provider.VistaDBCommand("" & _
                                "SELECT " & cFieldList & " FROM DRIVER Where ID Like @cSearch ORDER BY ID", SysVar.TCon)
                    Else
                        DriverDa.SelectCommand = New VistaDB.Provider.VistaDBCommand("" & _
                                "SELECT " & cFieldList & " FROM DRIVER Where Upper(LASTNAME) Like @cSearch ORDER BY LASTNAME, FIRSTNAME", SysVar.TCon)
                    End If
                    ' The search text goes in as a parameter rather than being joined into the
                    ' SQL, so a quote typed into a search box reaches LIKE as plain text.
                    DriverDa.SelectCommand.Parameters.AddWithValue("@cSearch", cSqlStr.ToString)
                Else
                    DriverDa.SelectCommand = New VistaDB.Provider.VistaDBCommand("" & _
                            "SELECT " & cFieldList & " FROM DRIVER ORDER BY ID", SysVar.TCon)
                End If

                ' If either Fill or SetDataBinding throws, control jumps to Catch before lExitLoop
                ' is cleared, so the Retry choice runs the whole query again.
                DriverDa.Fill(DriverDs, "DRIVER")
                DbGDrv.SetDataBinding(DriverDs, "DRIVER", True)
                lExitLoop = False
                DriverDa.Dispose()
            Catch myException As Exception
                If MsgBox(myException.Message, MsgBoxStyle.RetryCancel Or MsgBoxStyle.Critical, "Driver Database Connection - SQL Error") = MsgBoxResult.Cancel Then lExitLoop = False
            End Try
        Loop
        cSqlStr = Nothing
        cFieldList = Nothing
        lExitLoop = False
    End Sub

    ''' <summary>
    ''' BtnSet turns all five buttons off while a dialog or a delete is running. Each handler here
    ''' that passes False passes True again on every way out.
    ''' </summary>
    Private Sub BtnSet(ByVal lSet As Boolean)
        btnEdit.Enabled = lSet
        btnAdd.Enabled = lSet
        btnDel.Enabled = lSet
        btnBrowse.Enabled = lSet
        BtnExit.Enabled = lSet
    End Sub

    Private Sub FrmDrv_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If lColChg Then
            If MsgBox("Grid Layout changed. Save Changes?", MsgBoxStyle.YesNo, _
                "Save Changes To Grid Layout") = MsgBoxResult.Yes Then
                ' The layout goes to DRIVER.txt under the user data path, which is the file Load
                ' reads back. SaveGridLayOut gets the same "DRIVER" key that Load passes to
                ' ExistGridLayout.
                DbGDrv.SaveLayout(SysFunc.ReturnUserDataPath.ToString & "DRIVER.txt")
                SaveGridLayOut("DRIVER")
            End If
        End If
        lDClick = False
        lColChg = False
        ' The grid is disposed while the form closes, so nothing here touches it after this point.
        DbGDrv.Dispose()
        GC.Collect()
    End Sub

    Private Sub FrmDrv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Because KeyPreview is on, Enter acts as Tab on every control except the grid. Leaving a
        ' search box this way raises its Validating search.
        If e.KeyCode = Keys.Enter AndAlso Not DbGDrv.ContainsFocus Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub FrmDrv_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtSchId, "Enter Driver ID you are looking for")
        ToolTip.SetToolTip(txtSchName, "Enter Driver Last Name you are looking for")
        ToolTip.SetToolTip(btnAdd, "Add New Driver Record")
        ToolTip.SetToolTip(btnEdit, "Edit Driver Record Selected")
        ToolTip.SetToolTip(btnDel, "Delete Driver Record Highlighted")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Driver Maintenance Screen")
        ToolTip.SetToolTip(btnBrowse, "View All Driver records")
        ' Both search boxes force upper case to match the upper-case comparison that OpenDatabases
        ' builds.
        txtSchId.CharacterCasing = CharacterCasing.Upper
        txtSchName.CharacterCasing = CharacterCasing.Upper
        lDClick = False
        ' The full list is bound first. Only then is the saved layout loaded and the filter bar
        ' turned on, so both act on the bound columns.
        OpenDatabases(" ", "CODE")
        lColChg = False
        If SysFunc.ExistGridLayout("DRIVER") Then
            DbGDrv.LoadLayout(SysFunc.ReturnUserDataPath.ToString & "DRIVER.txt")
        End If
        DbGDrv.FilterBar = True
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Adding goes ahead only when ScrAccess(2, "W") is true. Otherwise the click does nothing
        ' and shows no message.
        If ScrAccess(2, "W") Then
            BtnSet(False)
            ' DrvEdit opens with a blank ID and "ADD". After OK the full list is reloaded, and
            ' HighlightRec looks for iRetVal, which is read once the dialog has closed.
            Dim FrmDrvEdit As DrvEdit = New DrvEdit(" ", True, "ADD")
            If FrmDrvEdit.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                OpenDatabases(" ", "CODE")
                HighlightRec(iRetVal.ToString)
            End If
            FrmDrvEdit.Dispose()
            BtnSet(True)
        End If
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        OpenDatabases(" ", "CODE")
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim iSeek As Boolean = False

        ' A Bookmark of 0 or more means the grid has a current row. With no row, the click does
        ' nothing.
        If DbGDrv.Bookmark >= 0 Then
            If ScrAccess(1, "W") Then
                If MsgBox("Delete Driver ID Selected?", _
                    MsgBoxStyle.YesNo, "Delete Driver ID") = MsgBoxResult.Yes Then
                    BtnSet(False)
                    ' The ID from column 0 is trimmed, upper-cased and padded to 20 so it matches
                    ' the key width used by the Find calls below. For example, "D7" becomes "D7"
                    ' followed by 18 spaces.
                    Dim cString As String = DbGDrv(DbGDrv.Bookmark, 0).ToString.Trim.ToUpper
                    If cString.ToString.Length < 20 Then
                        cString = SysFunc.FillInSpace(cString.ToString, 20)
                    End If
                    ' The reference checks run before any delete. Any match stops here, the buttons
                    ' come back, and nothing is removed.
                    If SysVar.TDrAmtTable.Find("DRIVERID:" & PrepareStr(cString.ToString), "DRAMT_DRIVERID", True, False) Then
                        MsgBox("Driver Record Linked to Driver Payments Records. Cannot Delete!", MsgBoxStyle.Critical, "Delete Driver Record")
                        BtnSet(True)
                        Exit Sub
                    End If
                    If SysVar.THourlyTable.Find("DRIVERID:" & PrepareStr(cString.ToString), "HOURLY_DRIVERID", False, False) Then
                        MsgBox("Driver Record Linked to Driver Hourly Pay Records. Cannot Delete!", MsgBoxStyle.Critical, "Delete Driver Record")
                        BtnSet(True)
                        Exit Sub
                    End If
                    If SysVar.TDriverTable.Find("ID:" & PrepareStr(cString.ToString), "DRIVER_ID", False, False) Then
                        ' The record is deleted only while this user holds its lock.
                        If LockRecord(SysVar.TDriverTable, "Driver Record") Then
                            ' The RowId is saved before Delete so that Unlock still has the row
                            ' number after the row is removed.
                            Dim nLockRowId As Long = SysVar.TDriverTable.CurrentRow.RowId
                            SysVar.TDriverTable.Delete()
                            SysVar.TDriverTable.Post()
                            SysVar.TDriverTable.Unlock(nLockRowId)
                            ' iSeek is set only after the delete is posted. If the driver is not
                            ' found or the lock fails, iSeek stays False, so the list is not
                            ' reloaded and no "Deleted" message appears.
                            iSeek = True
                        Else
                            MsgBox("Driver Record Locked by Another User. Cannot Delete!", MsgBoxStyle.Critical, "Delete Driver Record")
                        End If
                    End If
                    cString = Nothing
                End If
                If iSeek Then
                    OpenDatabases(" ", "CODE")
                    MsgBox("Driver Record Deleted!", MsgBoxStyle.Critical, "Delete Driver Record")
                End If
                BtnSet(True)
            End If
        End If
        iSeek = False
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim iDriver As String = ""

        If DbGDrv.Bookmark >= 0 Then
            BtnSet(False)
            ' The ID is taken from column 0 before the access check and passed to DrvEdit. After
            ' OK, HighlightRec uses it to put the selection back on the same driver in the
            ' reloaded list.
            iDriver = DbGDrv(DbGDrv.Bookmark, 0).ToString
            If ScrAccess(2, "W") Then
                Dim FrmDrvEdit As DrvEdit = New DrvEdit(iDriver.ToString, False, "EDIT")
                If FrmDrvEdit.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    OpenDatabases(" ", "CODE")
                    HighlightRec(iDriver.ToString)
                End If
                FrmDrvEdit.Dispose()
            End If
            BtnSet(True)
        End If
        iDriver = Nothing
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub txtSchId_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchId.Validating
        ' Validating runs whenever the box loses focus, including through Enter acting as Tab. An
        ' empty box does not reload anything, so clearing it leaves the current filter in place
        ' until Browse is used.
        Dim cSearch As String = txtSchId.Text.ToString.Trim

        If cSearch.ToString.Length > 0 Then
            ' The other box is cleared so only one filter is shown as active.
            txtSchName.Text = ""
            OpenDatabases(cSearch.ToString, "CODE")
        End If
        cSearch = Nothing
    End Sub

    Private Sub txtSchName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchName.Validating
        ' The name is upper-cased here and again inside OpenDatabases, and it is searched as a
        ' prefix of LASTNAME.
        Dim cSearch As String = txtSchName.Text.ToString.Trim.ToUpper

        If cSearch.ToString.Length > 0 Then
            txtSchId.Text = ""
            OpenDatabases(cSearch.ToString, "NAME")
        End If
        cSearch = Nothing
    End Sub

    ''' <summary>
    ''' Moving or resizing a column marks the layout as changed. Nothing on this form clears the
    ''' flag except Load and FormClosing.
    ''' </summary>
    Private Sub DbGDrv_ColMove(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColMoveEventArgs) Handles DbGDrv.ColMove
        lColChg = True
    End Sub

    Private Sub DbGDrv_ColResize(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColResizeEventArgs) Handles DbGDrv.ColResize
        lColChg = True
    End Sub

    Private Sub DbGDrv_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGDrv.DoubleClick
        ' Only a double-click that follows a mouse-up on the data area opens the edit.
        If lDClick Then btnEdit_Click(sender, e)
        lDClick = False
    End Sub

    ''' <summary>
    ''' Enter on the grid opens the edit, the same as a double-click on the data. The form's KeyDown
    ''' skips Enter while the grid has focus, so the key arrives here unchanged.
    ''' </summary>
    Private Sub DbGDrv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbGDrv.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub DbGDrv_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbGDrv.MouseUp
        ' PointAt finds which part of the grid the mouse-up landed on. Only the data area arms
        ' lDClick, and anywhere else, such as column headers, disarms it.
        If DbGDrv.PointAt(e.X, e.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea Then
            lDClick = True
        Else
            lDClick = False
        End If
    End Sub

    'Highlight Last Record Added, Changed 

    Private Sub HighlightRec(ByVal cCode As String)
        Dim iMaxRecno, iRecno, iStartPos As Integer

        ' An empty grid returns at once, because with zero rows the Mod would divide by zero.
        iMaxRecno = DbGDrv.Splits(0).Rows.Count
        If iMaxRecno = 0 Then Exit Sub
        ' The search starts from the grid's current row, so after a reload it begins wherever the
        ' grid has placed the selection.
        iRecno = DbGDrv.Row
        ' Wrapping search that starts after the current row. If no row matches, the selection
        ' stays on the current row.
        iStartPos = (iRecno + 1) Mod iMaxRecno
        ' Worked example: with 5 rows and the current row 3, rows 4, 0, 1 and 2 are checked in
        ' that order. The loop stops on a match or when iStartPos comes back to 3. Row 3 itself is
        ' never compared, but if it matches, the selection stays there anyway.
        While iStartPos <> iRecno
            If DbGDrv(iStartPos, 0).ToString.Trim = cCode.ToString.Trim Then
                Exit While
            End If
            iStartPos = (iStartPos + 1) Mod iMaxRecno
        End While
        ' Row is set to the matching row, or back to iRecno when no other row matched.
        DbGDrv.Row = iStartPos
        iMaxRecno = 0
        iRecno = 0
        iStartPos = 0
    End Sub
End Class
