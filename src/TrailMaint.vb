''' <summary>
''' Lists the maintenance records of one trailer unit in the DbGEqMaint grid and lets the user add,
''' edit or delete them. OpenDatabases queries EqMaint for the unit given to the constructor and
''' binds the result to the grid. Each successful change is made outside the grid, through the
''' EqMaint dialog or, for deletes, through SysVar.TEqMaintTable. Each one is followed by another
''' OpenDatabases call so the grid shows the stored rows. After an add or edit, HighlightRec moves
''' the grid back to the affected record by matching its id in column 5.
''' </summary>
Public Class TrailMaint
    ''' <summary>
    ''' Set by MouseUp when the pointer is over the data area and cleared after each double-click,
    ''' so only a double-click that lands on data opens the edit dialog.
    ''' </summary>
    Private lDClick As Boolean
    ''' <summary>
    ''' Only the unit constructor sets this, and OpenDatabases and the add and edit handlers call
    ''' ToString on it, so the form has to be created through that constructor.
    ''' </summary>
    Private cUnitNo As String

    Public Sub New()
        'This call is required by the designer.
        InitializeComponent()
    End Sub

    Friend Sub New(ByVal cUnit As String)
        Me.New()

        'Add any initialization after the InitializeComponent() call.
        cUnitNo = cUnit.ToString()
    End Sub

    Private Sub OpenDatabases()
        'Open Trailer Maintenance Tables
        Dim tDAdapter As VistaDB.Provider.VistaDBDataAdapter
        Dim tDataSet As DataSet
        Dim cEqUnitNo As String
        Dim lOK As Boolean

        lOK = True
        ' A trimmed unit shorter than 12 characters goes through SysFunc.FillInSpace with width
        ' 12, so the parameter is compared at the unit number's key width. A unit of 12 or more
        ' characters is passed as trimmed.
        cEqUnitNo = cUnitNo.ToString().Trim()
        If cEqUnitNo.ToString().Length < 12 Then
            cEqUnitNo = SysFunc.FillInSpace(cEqUnitNo.ToString(), 12)
        End If

        ' The query is retried after each error message until the user cancels, and lOK is cleared
        ' once the fill and binding succeed or the user chooses Cancel.
        While lOK
            Try
                tDAdapter = New VistaDB.Provider.VistaDBDataAdapter
                With tDAdapter
                    ' Column 5 is the record id read by edit, delete and HighlightRec. Sorting by
                    ' SERVICEDATE DESC puts the newest service first.
                    .SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT SERVICEDATE, MAINTTYPE, DESCRIPT, VENDOR, TOTAL, EQMAINTID FROM EqMaint " & _
                                     "Where UNITNO = @UNITNO ORDER BY SERVICEDATE DESC", SysVar.TCon)
                    .SelectCommand.Parameters.AddWithValue("@UNITNO", cEqUnitNo)
                End With

                ' Each pass builds a new DataSet, so a retry or a reload never adds rows to an
                ' earlier fill. If the user cancels, the grid keeps the binding it already had.
                tDataSet = New DataSet

                tDAdapter.Fill(tDataSet, "EQMAINT")
                DbGEqMaint.SetDataBinding(tDataSet, "EQMAINT", True)

                lOK = False
                tDAdapter.Dispose()
            Catch tExcept As Exception
                If MsgBox(tExcept.Message, MsgBoxStyle.RetryCancel Or MsgBoxStyle.Critical, _
                       "Trailer Maintenance Database Connection - SQL Error") = MsgBoxResult.Cancel Then lOK = False
            End Try
        End While

        lOK = False
        cEqUnitNo = Nothing
    End Sub

    ''' <summary>
    ''' Called with False before a dialog or delete starts and with True when it ends, so no second
    ''' action can start while one is in progress.
    ''' </summary>
    Private Sub BtnSet(ByVal lSet As Boolean)
        'Enable/Disable Button Controls
        btnEdit.Enabled = lSet
        btnAdd.Enabled = lSet
        btnDel.Enabled = lSet
        btnBrowse.Enabled = lSet
        BtnExit.Enabled = lSet
    End Sub

    Private Sub TrailMaint_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        lDClick = False
        cUnitNo = Nothing

        DbGEqMaint.Dispose()
        GC.Collect()
    End Sub

    Private Sub TrailMaint_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Enter acts as Tab on the other controls. While the grid has focus, Enter is left for
        ' DbGEqMaint_KeyDown, which opens the edit dialog instead.
        If e.KeyCode = Keys.Enter AndAlso Not DbGEqMaint.ContainsFocus Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub TrailMaint_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Set Positions of Tooltip
        ToolTip.SetToolTip(btnAdd, "Add New Trailer Maintenance Record")
        ToolTip.SetToolTip(btnEdit, "Edit Trailer Maintenance Record Selected")
        ToolTip.SetToolTip(btnDel, "Delete Trailer Maintenance Record Highlighted")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Trailer Maintenance Screen")
        ToolTip.SetToolTip(btnBrowse, "View All Trailer Maintenance Records")

        lDClick = False
        OpenDatabases()
        DbGEqMaint.FilterBar = True

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' Add and edit pass the same arguments to the access check, and delete passes different
        ' ones.
        If SysFunc.ScrAccess(3, "W") Then
            BtnSet(False)

            ' Add passes id 0 and True, where edit passes the selected id and False.
            Dim EqM As New EqMaint(0, cUnitNo.ToString(), True)
            If EqM.ShowDialog(Me) = DialogResult.OK Then
                OpenDatabases()
                ' The new record's id is read back from SysVar.iRetVal after OK. Val turns a blank
                ' or non-numeric value into 0, and if no listed id matches, HighlightRec leaves
                ' the selection on the current row.
                HighlightRec(CLng(Val(SysVar.iRetVal)))
            End If

            EqM.Dispose()
            BtnSet(True)
        End If
    End Sub

    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        ' Re-runs the query for the same unit, so rows changed outside this form since the last
        ' load are shown.
        OpenDatabases()
    End Sub

    Private Sub btnDel_Click(sender As Object, e As EventArgs) Handles btnDel.Click
        'Delete Current Record Selected in Primary Grid
        Dim lDelOK As Boolean
        Dim nTId As Long

        lDelOK = False

        ' A delete needs a current grid row (Bookmark of 0 or more). Otherwise the click does
        ' nothing.
        If DbGEqMaint.Bookmark >= 0 Then
            If SysFunc.ScrAccess(1, "W") Then
                If MsgBox("Delete Trailer Maintenance Record Selected?", _
                          MsgBoxStyle.YesNo, "Delete Trailer Maintenance Record") = MsgBoxResult.Yes Then
                    BtnSet(False)

                    ' The record is located in SysVar.TEqMaintTable by its id from column 5
                    ' through the EQMAINT_EQMAINTID index. If Find fails, nothing is deleted and
                    ' no message appears.
                    nTId = CLng(Val(DbGEqMaint(DbGEqMaint.Bookmark, 5)))
                    If SysVar.TEqMaintTable.Find("EQMAINTID:" & nTId, "EQMAINT_EQMAINTID", False, False) Then
                        If DBFOpen.LockRecord(SysVar.TEqMaintTable, "Trailer Maintenance Record") = True Then
                            ' RowId is taken before Delete and Post so that Unlock is given the
                            ' row LockRecord locked.
                            Dim nRowId As Long = SysVar.TEqMaintTable.CurrentRow.RowId
                            SysVar.TEqMaintTable.Delete()
                            SysVar.TEqMaintTable.Post()
                            lDelOK = True
                            SysVar.TEqMaintTable.Unlock(nRowId)
                        Else
                            MsgBox("Trailer Maintenance Record locked by another user. CANNOT DELETE!", _
                                   MsgBoxStyle.Critical, "Delete Trailer Maintenance Record")
                        End If
                    End If
                    nTId = 0
                End If

                ' The grid is reloaded only after a posted delete. A refused lock, a failed Find
                ' or a No answer leaves it unchanged.
                If lDelOK Then
                    OpenDatabases()
                    MsgBox("Trailer Maintenance Record Deleted!", MsgBoxStyle.Critical, _
                           "Delete Trailer Maintenance Record")
                End If

                ' Reached after both a Yes and a No answer, so the buttons are turned on again
                ' either way.
                BtnSet(True)
            End If
        End If

        lDelOK = False
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        Dim nTId As Long

        nTId = 0
        If DbGEqMaint.Bookmark >= 0 Then
            nTId = CLng(Val(DbGEqMaint(DbGEqMaint.Bookmark, 5).ToString()))

            If SysFunc.ScrAccess(3, "W") Then
                BtnSet(False)
                Dim EqM As New EqMaint(nTId, cUnitNo.ToString(), False)
                If EqM.ShowDialog(Me) = DialogResult.OK Then
                    OpenDatabases()
                    ' OpenDatabases binds a new DataSet, so the edited id is searched for again to
                    ' bring the selection back to it.
                    HighlightRec(nTId)
                End If
                EqM.Dispose()
                BtnSet(True)
            End If
        End If
        nTId = 0
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Close()
    End Sub

    Private Sub HighlightRec(ByVal nId As Long)
        Dim nTRow, nCRow, nNRow As Integer

        nTRow = DbGEqMaint.Splits(0).Rows.Count()
        If nTRow = 0 Then Exit Sub
        nCRow = DbGEqMaint.Row
        ' The search starts one row after the current row and wraps round with Mod. If no row
        ' matches, the grid stays on the current row. An empty grid returns above.
        nNRow = (nCRow + 1) Mod nTRow

        ' With 5 rows and row 3 current, the loop checks rows 4, 0, 1 and 2 and stops at the first
        ' match. With no match, nNRow comes back to 3. Row 3 itself is never compared, but ending
        ' there selects it anyway.
        While nNRow <> nCRow
            If CLng(Val(DbGEqMaint(nNRow, 5).ToString())) = nId Then
                Exit While
            End If
            nNRow = (nNRow + 1) Mod nTRow
        End While

        DbGEqMaint.Row = nNRow

        nTRow = 0
        nCRow = 0
        nNRow = 0
    End Sub

    Private Sub DbGEqMaint_DoubleClick(sender As Object, e As EventArgs) Handles DbGEqMaint.DoubleClick
        ' The edit runs only when the preceding MouseUp was over data, so a double-click outside
        ' the data area, such as on a header, does nothing.
        If lDClick Then
            btnEdit_Click(sender, e)
        End If

        lDClick = False
    End Sub

    Private Sub DbGEqMaint_KeyDown(sender As Object, e As KeyEventArgs) Handles DbGEqMaint.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter in the grid opens the selected record for editing. Marking the key handled
            ' keeps the grid from processing it further.
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub DbGEqMaint_MouseUp(sender As Object, e As MouseEventArgs) Handles DbGEqMaint.MouseUp
        If DbGEqMaint.PointAt(e.X, e.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea Then
            lDClick = True
        Else
            lDClick = False
        End If
    End Sub

End Class
