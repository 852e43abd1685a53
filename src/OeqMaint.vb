''' <summary>
''' Lists the maintenance records for one unit number in a grid, newest service date first, and lets
''' the user add, edit, browse and delete them. Load fills the grid through OpenDatabases. Add and
''' edit open an OeqMEdit dialog; when it returns OK, the grid is reloaded and HighlightRec moves to
''' the saved record. Delete finds the selected row's id in SysVar.TOtherMaintTable, locks that row,
''' deletes it, posts the change and reloads the grid. The buttons are disabled while a dialog or
''' deletion runs, and a double-click edits only when the mouse-up just before it landed in the
''' grid's data area.
''' </summary>
Public Class OeqMaint
    ''' <summary>
    ''' Set by DbGEqOMaint_MouseUp and read and then cleared by DbGEqOMaint_DoubleClick, so a
    ''' double-click opens the editor only right after a click in the data area.
    ''' </summary>
    Private lDClick As Boolean
    ''' <summary>
    ''' Set only by the unit-number constructor, then used as the query filter and passed on to
    ''' every OeqMEdit dialog.
    ''' </summary>
    Private cUnitNo As String

    Public Sub New()
        'This call is required by the designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Me.New runs the designer initialisation before the unit number is stored.
    ''' </summary>
    Friend Sub New(ByVal cUnit As String)
        Me.New()

        'Add any initialization after the InitializeComponent() call.
        cUnitNo = cUnit.ToString()
    End Sub

    Private Sub OpenDatabases()
        'Open Other Equipment Maintenance Tables
        Dim tDAdapter As VistaDB.Provider.VistaDBDataAdapter
        Dim tDataSet As DataSet
        Dim cEqUnitNo As String
        Dim lOK As Boolean

        lOK = True
        cEqUnitNo = cUnitNo.ToString().Trim()
        ' A trimmed unit number shorter than 12 characters goes through SysFunc.FillInSpace with
        ' length 12 before it is used as the query parameter. A value of 12 characters or more is
        ' used as it is.
        If cEqUnitNo.ToString().Length < 12 Then
            cEqUnitNo = SysFunc.FillInSpace(cEqUnitNo.ToString(), 12)
        End If

        ' The query is retried after each error message until the user cancels, and lOK is cleared
        ' once the fill and binding succeed or the user chooses Cancel.
        While lOK
            Try
                tDAdapter = New VistaDB.Provider.VistaDBDataAdapter
                With tDAdapter
                    .SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT * FROM OtherMaint " & _
                                     "Where UNITNO = @UNITNO ORDER BY SERVICEDATE DESC", SysVar.TCon)
                    .SelectCommand.Parameters.AddWithValue("@UNITNO", cEqUnitNo)
                End With

                tDataSet = New DataSet

                tDAdapter.Fill(tDataSet, "OTHERMAINT")
                ' Each successful pass binds the grid to a new DataSet, so every reload replaces
                ' all rows shown and resets the filter state to match the new data.
                DbGEqOMaint.SetDataBinding(tDataSet, "OTHERMAINT", True)

                lOK = False
            Catch tExcept As Exception
                If MsgBox(tExcept.Message, MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel, _
                       "Other Equipment Maintenance Database Connection - SQL Error") = MsgBoxResult.Cancel Then
                    lOK = False
                End If
            Finally
                ' Runs after every attempt, whether it succeeded or is about to be retried. A new
                ' adapter and command are then built on the next pass of the loop.
                If tDAdapter IsNot Nothing Then
                    If tDAdapter.SelectCommand IsNot Nothing Then tDAdapter.SelectCommand.Dispose()
                    tDAdapter.Dispose()
                    tDAdapter = Nothing
                End If
            End Try
        End While

        lOK = False
        cEqUnitNo = Nothing
    End Sub

    ''' <summary>
    ''' Turns all five buttons off while a dialog or deletion is in progress, so a second add, edit
    ''' or delete cannot start, and back on afterwards.
    ''' </summary>
    Private Sub BtnSet(ByVal lSet As Boolean)
        'Enable/Disable Button Controls
        btnEdit.Enabled = lSet
        btnAdd.Enabled = lSet
        btnDel.Enabled = lSet
        btnBrowse.Enabled = lSet
        BtnExit.Enabled = lSet
    End Sub

    Private Sub OeqMaint_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        lDClick = False
        cUnitNo = Nothing

        DbGEqOMaint.Dispose()
        GC.Collect()
    End Sub

    Private Sub OeqMaint_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Outside the grid, Enter moves focus the way Tab does. Inside the grid, Enter is left to
        ' DbGEqOMaint_KeyDown, which opens the editor.
        If e.KeyCode = Keys.Enter AndAlso Not DbGEqOMaint.ContainsFocus Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub OeqMaint_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Set Positions of Tooltip
        ToolTip.SetToolTip(btnAdd, "Add New Other Equipment Maintenance Record")
        ToolTip.SetToolTip(btnEdit, "Edit Other Equipment Maintenance Record Selected")
        ToolTip.SetToolTip(btnDel, "Delete Other Equipment Maintenance Record Highlighted")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Other Equipment Maintenance Screen")
        ToolTip.SetToolTip(btnBrowse, "View All Other Equipment Maintenance Records")

        lDClick = False
        OpenDatabases()
        ' The filter bar is switched on only after the first fill has bound the grid.
        DbGEqOMaint.FilterBar = True

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' Nothing happens unless SysFunc.ScrAccess grants access. The same check with 5 guards
        ' editing.
        If SysFunc.ScrAccess(5, "W") Then
            BtnSet(False)

            ' A new record is requested with id 0 and True, where editing passes the row's id and
            ' False.
            Dim OeqM As New OeqMEdit(0, cUnitNo.ToString(), True)
            If OeqM.ShowDialog(Me) = DialogResult.OK Then
                OpenDatabases()
                ' The dialog leaves the new record's id in SysVar.iRetVal. Val turns text that is
                ' not numeric into 0.
                HighlightRec(CLng(Val(SysVar.iRetVal)))
            End If

            OeqM.Dispose()
            BtnSet(True)
        End If
    End Sub

    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        OpenDatabases()
    End Sub

    Private Sub btnDel_Click(sender As Object, e As EventArgs) Handles btnDel.Click
        'Delete Current Record Selected in Primary Grid
        Dim lDelOK As Boolean
        Dim nOId As Long

        lDelOK = False

        ' A negative Bookmark means no row is selected, so the click does nothing.
        If DbGEqOMaint.Bookmark >= 0 Then
            If SysFunc.ScrAccess(1, "W") Then
                If MsgBox("Delete Other Equipment Maintenance Record Selected?", _
                          MsgBoxStyle.YesNo, "Delete Other Equipment Maintennace Record") = MsgBoxResult.Yes Then
                    BtnSet(False)

                    ' Column 5 of the grid holds the record id that is used to find the table row.
                    nOId = CLng(Val(DbGEqOMaint(DbGEqOMaint.Bookmark, 5)))
                    ' If no row has this id, nothing is deleted, no message is shown and the grid
                    ' is not reloaded.
                    If SysVar.TOtherMaintTable.Find("OTHERMAINTID:" & CStr(nOId), "OTHERMAINT_OTHERMAINTID", False, False) Then
                        If DBFOpen.LockRecord(SysVar.TOtherMaintTable, "Other Equipment Maintenance Record") = True Then
                            ' The row id is saved before Delete so that the same row can be
                            ' unlocked once the delete is posted.
                            Dim nRowId = SysVar.TOtherMaintTable.CurrentRow.RowId
                            SysVar.TOtherMaintTable.Delete()
                            SysVar.TOtherMaintTable.Post()
                            lDelOK = True
                            SysVar.TOtherMaintTable.Unlock(nRowId)
                        Else
                            MsgBox("Other Equipment Record locked by another user. CANNOT DELETE!", _
                                   MsgBoxStyle.Critical, "Delete Other Equipment Maintenance Record")
                        End If
                    End If
                    nOId = 0
                End If

                ' The grid is reloaded only after a delete has succeeded, so a refused lock leaves
                ' the current view as it is.
                If lDelOK Then
                    OpenDatabases()
                    MsgBox("Other Equipment Maintennace Record Deleted!", MsgBoxStyle.Critical, _
                           "Delete Other Equipment Maintenance Record")
                End If

                BtnSet(True)
            End If
        End If

        lDelOK = False
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        Dim nOId As Long

        nOId = 0
        If DbGEqOMaint.Bookmark >= 0 Then
            ' The id comes from column 5 of the selected row, the same column that HighlightRec
            ' searches.
            nOId = CLng(Val(DbGEqOMaint(DbGEqOMaint.Bookmark, 5).ToString()))

            If SysFunc.ScrAccess(5, "W") Then
                BtnSet(False)
                Dim RcM As New OeqMEdit(nOId, cUnitNo.ToString(), False)
                If RcM.ShowDialog(Me) = DialogResult.OK Then
                    OpenDatabases()
                    HighlightRec(nOId)
                End If
                RcM.Dispose()
                BtnSet(True)
            End If
        End If
        nOId = 0
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Close()
    End Sub

    ''' <summary>
    ''' Moves the grid's current row to the row whose column 5 matches nId, after a reload.
    ''' </summary>
    Private Sub HighlightRec(ByVal nId As Long)
        Dim nTRow, nCRow, nNRow As Integer

        nTRow = DbGEqOMaint.Splits(0).Rows.Count()
        If nTRow = 0 Then Exit Sub
        nCRow = DbGEqOMaint.Row
        ' The search starts one row after the current row and wraps round with Mod. For example,
        ' with 5 rows and the current row 3, it checks rows 4, 0, 1 and 2, then stops at 3. If no
        ' row matches, the grid stays on the current row. An empty grid, as a cancelled reload
        ' can leave, returns at once, since Integer Mod by zero raises DivideByZeroException.
        nNRow = (nCRow + 1) Mod nTRow

        While nNRow <> nCRow
            If CLng(Val(DbGEqOMaint(nNRow, 5).ToString())) = nId Then
                Exit While
            End If
            nNRow = (nNRow + 1) Mod nTRow
        End While

        DbGEqOMaint.Row = nNRow

        nTRow = 0
        nCRow = 0
        nNRow = 0
    End Sub

    ''' <summary>
    ''' Double-clicks on headers, the filter bar or other parts of the grid outside the data area do
    ''' not open the editor, because MouseUp clears the flag for them.
    ''' </summary>
    Private Sub DbGEqOMaint_DoubleClick(sender As Object, e As EventArgs) Handles DbGEqOMaint.DoubleClick
        If lDClick Then
            btnEdit_Click(sender, e)
        End If

        lDClick = False
    End Sub

    Private Sub DbGEqOMaint_KeyDown(sender As Object, e As KeyEventArgs) Handles DbGEqOMaint.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter on the grid edits the selected record, through the same access and selection
            ' checks as the Edit button.
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub DbGEqOMaint_MouseUp(sender As Object, e As MouseEventArgs) Handles DbGEqOMaint.MouseUp
        If DbGEqOMaint.PointAt(e.X, e.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea Then
            lDClick = True
        Else
            lDClick = False
        End If
    End Sub

End Class
