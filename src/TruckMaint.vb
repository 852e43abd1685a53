''' <summary>
''' Shows the maintenance history of one truck unit in the DbGTrMaint grid and lets the user add,
''' edit or delete entries. OpenDatabases queries TrMaint for the unit given to the constructor and
''' binds the result to the grid. Adds and edits go through the TrMEdit dialog, and deletes go
''' directly against SysVar.TTrMaintTable. Each success is followed by a fresh OpenDatabases call.
''' HighlightRec then finds the added or edited id in column 5 so the grid selection returns to that
''' record.
''' </summary>
Public Class TruckMaint
    ''' <summary>
    ''' True only when the last mouse release in the grid was over the data area. The double-click
    ''' handler reads it and then clears it.
    ''' </summary>
    Private lDClick As Boolean
    ''' <summary>
    ''' Filled only by the unit constructor. OpenDatabases, btnAdd_Click and btnEdit_Click all call
    ''' ToString on it, so it must be set before the form loads.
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
        'Open Truck Maintenance Tables
        Dim tDAdapter As VistaDB.Provider.VistaDBDataAdapter
        Dim tDataSet As DataSet
        Dim cTrUnitNo As String
        Dim lOK As Boolean

        lOK = True
        ' If the trimmed unit is shorter than 12 characters, SysFunc.FillInSpace brings it to
        ' width 12 so it matches the unit number at its key width. A longer unit is used as
        ' trimmed.
        cTrUnitNo = cUnitNo.ToString().Trim()
        If cTrUnitNo.ToString().Length < 12 Then
            cTrUnitNo = SysFunc.FillInSpace(cTrUnitNo.ToString(), 12)
        End If

        ' The query is retried after each error message until the user cancels, and lOK is cleared
        ' once the fill and binding succeed or the user chooses Cancel.
        While lOK
            Try
                tDAdapter = New VistaDB.Provider.VistaDBDataAdapter
                With tDAdapter
                    ' Column 5 is the record id read by edit, delete and HighlightRec. Sorting by
                    ' SERVICEDATE DESC puts the newest service first.
                    .SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT SERVICEDATE, MAINTTYPE, DESCRIPT, VENDOR, TOTAL, MAINTID FROM TrMaint " & _
                                     "Where UNITNO = @UNITNO ORDER BY SERVICEDATE DESC", SysVar.TCon)
                    .SelectCommand.Parameters.AddWithValue("@UNITNO", cTrUnitNo)
                End With

                ' A new DataSet per attempt keeps retries and reloads from stacking rows. Choosing
                ' Cancel leaves the grid with its previous binding.
                tDataSet = New DataSet

                tDAdapter.Fill(tDataSet, "TRMAINT")
                DbGTrMaint.SetDataBinding(tDataSet, "TRMAINT", True)

                lOK = False
                tDAdapter.Dispose()
            Catch tExcept As Exception
                If MsgBox(tExcept.Message, MsgBoxStyle.RetryCancel Or MsgBoxStyle.Critical, _
                       "Truck Maintenance Database Connection - SQL Error") = MsgBoxResult.Cancel Then lOK = False
            End Try
        End While

        lOK = False
        cTrUnitNo = Nothing
    End Sub

    ''' <summary>
    ''' Switched off before a dialog or delete and back on afterwards, so a second action cannot
    ''' start while the first is running.
    ''' </summary>
    Private Sub BtnSet(ByVal lSet As Boolean)
        'Enable/Disable Button Controls
        btnEdit.Enabled = lSet
        btnAdd.Enabled = lSet
        btnDel.Enabled = lSet
        btnBrowse.Enabled = lSet
        BtnExit.Enabled = lSet
    End Sub

    Private Sub TruckMaint_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        lDClick = False
        cUnitNo = Nothing

        DbGTrMaint.Dispose()
        GC.Collect()
    End Sub

    Private Sub TruckMaint_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Outside the grid, Enter moves to the next control as Tab does. Inside the grid, Enter is
        ' handled by DbGTrMaint_KeyDown, which opens the selected record.
        If e.KeyCode = Keys.Enter AndAlso Not DbGTrMaint.ContainsFocus Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub TruckMaint_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Set Positions of Tooltip
        ToolTip.SetToolTip(btnAdd, "Add New Truck Maintenance Record")
        ToolTip.SetToolTip(btnEdit, "Edit Truck Maintenance Record Selected")
        ToolTip.SetToolTip(btnDel, "Delete Truck Maintenance Record Highlighted")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Truck Maintenance Screen")
        ToolTip.SetToolTip(btnBrowse, "View All Truck Maintenance Records")

        lDClick = False
        OpenDatabases()
        DbGTrMaint.FilterBar = True

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' Add and edit share one set of access-check arguments, and delete uses another.
        If SysFunc.ScrAccess(3, "W") Then
            BtnSet(False)

            ' Add opens the dialog with id 0 and True. Edit uses the selected id and False.
            Dim TrM As New TrMEdit(0, cUnitNo.ToString(), True)
            If TrM.ShowDialog(Me) = DialogResult.OK Then
                OpenDatabases()
                ' After OK, the new record's id is taken from SysVar.iRetVal. A blank or
                ' non-numeric value becomes 0 through Val, and if nothing matches, the grid stays
                ' on its current row.
                HighlightRec(CLng(Val(SysVar.iRetVal)))
            End If

            TrM.Dispose()
            BtnSet(True)
        End If
    End Sub

    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        ' Runs the same unit query again, picking up rows changed elsewhere since the grid was
        ' last filled.
        OpenDatabases()
    End Sub

    Private Sub btnDel_Click(sender As Object, e As EventArgs) Handles btnDel.Click
        'Delete Current Record Selected in Primary Grid
        Dim lDelOK As Boolean
        Dim nTId As Long

        lDelOK = False

        ' Without a current row (Bookmark below 0), the click has no effect.
        If DbGTrMaint.Bookmark >= 0 Then
            If SysFunc.ScrAccess(1, "W") Then
                If MsgBox("Delete Truck Maintenance Record Selected?", _
                          MsgBoxStyle.YesNo, "Delete Truck Maintenance Record") = MsgBoxResult.Yes Then
                    BtnSet(False)

                    ' The id in column 5 is looked up in SysVar.TTrMaintTable through the
                    ' TRMAINT_MAINTID index. A failed Find deletes nothing and shows no message.
                    nTId = CLng(Val(DbGTrMaint(DbGTrMaint.Bookmark, 5)))
                    If SysVar.TTrMaintTable.Find("MAINTID:" & nTId, "TRMAINT_MAINTID", False, False) Then
                        If DBFOpen.LockRecord(SysVar.TTrMaintTable, "Truck Maintenance Record") = True Then
                            ' The row id is saved before Delete and Post so that Unlock releases
                            ' the row LockRecord locked.
                            Dim nRowId As Long = SysVar.TTrMaintTable.CurrentRow.RowId
                            SysVar.TTrMaintTable.Delete()
                            SysVar.TTrMaintTable.Post()
                            lDelOK = True
                            SysVar.TTrMaintTable.Unlock(nRowId)
                        Else
                            MsgBox("Truck Maintenance Record locked by another user. CANNOT DELETE!", _
                                   MsgBoxStyle.Critical, "Delete Truck Maintenance Record")
                        End If
                    End If
                    nTId = 0
                End If

                ' Only a posted delete reloads the grid. A lock refusal, a failed Find or a No
                ' answer leaves the grid as it was.
                If lDelOK Then
                    OpenDatabases()
                    MsgBox("Truck Maintenance Record Deleted!", MsgBoxStyle.Critical, _
                           "Delete Truck Maintenance Record")
                End If

                ' Runs after both Yes and No, so the buttons are always enabled again once access
                ' was granted.
                BtnSet(True)
            End If
        End If

        lDelOK = False
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        Dim nTId As Long

        nTId = 0
        If DbGTrMaint.Bookmark >= 0 Then
            nTId = CLng(Val(DbGTrMaint(DbGTrMaint.Bookmark, 5).ToString()))

            If SysFunc.ScrAccess(3, "W") Then
                BtnSet(False)
                Dim TrM As New TrMEdit(nTId, cUnitNo.ToString(), False)
                If TrM.ShowDialog(Me) = DialogResult.OK Then
                    OpenDatabases()
                    ' Because OpenDatabases rebinds a new DataSet, the edited id is searched for
                    ' again to reselect its row.
                    HighlightRec(nTId)
                End If
                TrM.Dispose()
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

        nTRow = DbGTrMaint.Splits(0).Rows.Count()
        If nTRow = 0 Then Exit Sub
        nCRow = DbGTrMaint.Row
        ' The search starts one row after the current row and wraps round with Mod. If no row
        ' matches, the grid stays on the current row. An empty grid returns above.
        nNRow = (nCRow + 1) Mod nTRow

        ' With 4 rows and row 1 current, the loop checks rows 2, 3 and 0 and stops on the first
        ' match. If none matches, nNRow wraps back to 1 and that row stays selected.
        While nNRow <> nCRow
            If CLng(Val(DbGTrMaint(nNRow, 5).ToString())) = nId Then
                Exit While
            End If
            nNRow = (nNRow + 1) Mod nTRow
        End While

        DbGTrMaint.Row = nNRow

        nTRow = 0
        nCRow = 0
        nNRow = 0
    End Sub

    Private Sub DbGTrMaint_DoubleClick(sender As Object, e As EventArgs) Handles DbGTrMaint.DoubleClick
        ' The edit dialog opens only when the preceding MouseUp landed on data, so a double-click
        ' outside the data area, for example on a header, is ignored.
        If lDClick Then
            btnEdit_Click(sender, e)
        End If

        lDClick = False
    End Sub

    Private Sub DbGTrMaint_KeyDown(sender As Object, e As KeyEventArgs) Handles DbGTrMaint.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter inside the grid opens the current record for editing. Setting Handled keeps
            ' the grid from acting on the key itself.
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub DbGTrMaint_MouseUp(sender As Object, e As MouseEventArgs) Handles DbGTrMaint.MouseUp
        If DbGTrMaint.PointAt(e.X, e.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea Then
            lDClick = True
        Else
            lDClick = False
        End If
    End Sub

End Class
