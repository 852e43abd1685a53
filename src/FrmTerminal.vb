' Maintains terminal dock code records through a grid form. Rows from the TERMINAL table are
' loaded through a VistaDB adapter into the DbGTerm grid, either all of them or only those
' matching a dock code prefix. Add and Edit open the EditTerm dialog and, when it returns OK,
' reload the grid and reselect a row with HighlightRec. Delete first checks the job and booking
' indexes for links to the code, and only then locks and removes the terminal record. The shared
' lDClick flag is set on mouse release and read on double click, and BtnSet turns the buttons off
' while a dialog or a delete is running.
Imports VB = Microsoft.VisualBasic
Imports VistaDB
Imports VistaDB.DDA
Imports VistaDB.Engine
Imports VistaDB.Provider
Public Class FrmTerminal
    ''' <summary>
    ''' Set True by DbGTerm_MouseUp only when the release lands on the data area. It is cleared
    ''' after every double click and on load and close, so double clicks elsewhere on the grid do
    ''' not open the editor.
    ''' </summary>
    Dim lDClick As Boolean

    Private Sub OpenDatabases(ByVal cSearch As String)
        Dim lProcessing As Boolean = True
        Dim ds As New DataSet, sSql As String
        Dim mDataAdapter As VistaDBDataAdapter
        Dim cSrch As String

        ' Load, Browse, Add, Edit and Delete all pass " ", which trims to an empty string and so
        ' runs the unfiltered query.
        cSrch = cSearch.ToString.Trim.ToUpper
        ' Runs until a fill succeeds. After an error message Retry runs the query again, while
        ' Cancel stops and leaves the grid as it was.
        Do While lProcessing = True
            Try
                ' Each attempt gets a new adapter and DataSet, so a retry does not add rows on top
                ' of a failed fill.
                mDataAdapter = New VistaDBDataAdapter
                ds = New DataSet

                If cSrch.ToString.Trim.Length > 0 Then
                    mDataAdapter.SelectCommand = New VistaDBCommand("SELECT * FROM TERMINAL WHERE DOCKCODE Like @DockCode ORDER BY DOCKCODE", SysVar.TCon)
                    ' The value gets a trailing "%" and is used with LIKE, so it matches by
                    ' prefix: "AB" finds every dock code that starts with AB.
                    mDataAdapter.SelectCommand.Parameters.AddWithValue("@DockCode", cSrch.ToString & "%")
                Else
                    mDataAdapter.SelectCommand = New VistaDBCommand("SELECT * FROM TERMINAL ORDER BY DOCKCODE", SysVar.TCon)
                End If

                mDataAdapter.Fill(ds, "TERMINAL")
                ' The grid is rebound only after Fill succeeds, so an error leaves the previous
                ' binding shown.
                DbGTerm.SetDataBinding(ds, "TERMINAL", True)
                lProcessing = False
                mDataAdapter.Dispose()
            Catch exc As Exception
                If mDataAdapter IsNot Nothing Then mDataAdapter.Dispose()
                If MsgBox(exc.Message, MsgBoxStyle.RetryCancel Or MsgBoxStyle.Critical, "Terminal Dock Code Database Connection - SQL Error") = MsgBoxResult.Cancel Then lProcessing = False
            End Try
        Loop
        cSrch = Nothing
        lProcessing = False
    End Sub


    ''' <summary>
    ''' All five buttons are switched together. Every caller that disables them re-enables them on
    ''' each exit path, including the early Exit Sub branches in delete.
    ''' </summary>
    Private Sub BtnSet(ByVal lSet As Boolean)
        btnEdit.Enabled = lSet
        btnAdd.Enabled = lSet
        btnDel.Enabled = lSet
        btnBrowse.Enabled = lSet
        BtnExit.Enabled = lSet
    End Sub

    Private Sub FrmTerminal_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        lDClick = False     'Reset it
        GC.Collect()
    End Sub

    Private Sub FrmTerminal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Outside the grid, Enter moves focus the way Tab does. Inside the grid, Enter is left to
        ' DbGTerm_KeyDown, which opens the editor.
        If e.KeyCode = Keys.Enter AndAlso Not DbGTerm.ContainsFocus Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub FrmTerminal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtSchId, "Enter Dock Code you are looking for")
        ToolTip.SetToolTip(btnAdd, "Add a New Dock Code Record")
        ToolTip.SetToolTip(btnEdit, "Edit Dock Code Record Selected")
        ToolTip.SetToolTip(btnDel, "Delete Dock Code Record Highlighted")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Terminal - Dock Maintenance Screen")
        ToolTip.SetToolTip(btnBrowse, "View All Terminal - Dock records")
        txtSchId.CharacterCasing = CharacterCasing.Upper
        lDClick = False     'Reset it
        OpenDatabases(" ")
        DbGTerm.FilterBar = True
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' The form does nothing unless ScrAccess returns True. Add and Edit pass 5, and Delete
        ' passes 1.
        If SysFunc.ScrAccess(5, "W") = True Then
            BtnSet(False)
            Dim dlgEditTerm As New EditTerm(" ", True, "ADD")
            If dlgEditTerm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                OpenDatabases(" ")
                ' After the reload, selection moves to the row whose code equals SysVar.iRetVal as
                ' text, not to a value read from the dialog.
                HighlightRec(SysVar.iRetVal.ToString)
            End If
            dlgEditTerm.Dispose()
            BtnSet(True)
        End If
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        OpenDatabases(" ")
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim lDel As Boolean = False

        ' A negative Bookmark means no current row, and then nothing happens.
        If DbGTerm.Bookmark >= 0 Then
            If SysFunc.ScrAccess(1, "W") = True Then
                If MsgBox("Delete Terminal Dock Code Selected?", MsgBoxStyle.YesNo, "Delete Terminal - Dock Code") = MsgBoxResult.Yes Then
                    BtnSet(False)
                    Dim cCode As String
                    cCode = DbGTerm(DbGTerm.Bookmark, 0).ToString.Trim.ToUpper
                    ' Codes shorter than 10 characters are brought to 10 with FillInSpace before
                    ' the index lookups below. Longer codes are used as they are.
                    If cCode.ToString.Length < 10 Then cCode = SysFunc.FillInSpace(cCode.ToString, 10)

                    'Check Linkage to Job Records
                    If SysVar.TJobNoTable.Find("RETURNDOCK:" & SysFunc.PrepareStr(cCode.ToString), "JOBNO_RETDOCK") = True Then
                        MsgBox("Terminal Dock Code Linked to Job Records Return Dock Code. Cannot Delete!", MsgBoxStyle.Critical, "Delete Terminal - Dock Code Record")
                        BtnSet(True)
                        Exit Sub
                    End If

                    If SysVar.TJobNoTable.Find("PICKUPDOCK:" & SysFunc.PrepareStr(cCode.ToString), "JOBNO_PICKDOCK") = True Then
                        MsgBox("Terminal Dock Code Linked to Job Records Pickup Dock Code. Cannot Delete!", MsgBoxStyle.Critical, "Delete Terminal - Dock Code Record")
                        BtnSet(True)
                        Exit Sub
                    End If

                    'Check Booking BOOKING_DOCKCODE: BOOKING_PICKCODE:
                    If SysVar.TBookingTable.Find("DOCKCODE:" & SysFunc.PrepareStr(cCode.ToString), "BOOKING_DOCKCODE") = True Then
                        MsgBox("Terminal Dock Code Linked to Booking Records Drop Dock Code. Cannot Delete!", MsgBoxStyle.Critical, "Delete Terminal - Dock Code Record")
                        BtnSet(True)
                        Exit Sub
                    End If
                    If SysVar.TBookingTable.Find("PICKDOCK:" & SysFunc.PrepareStr(cCode.ToString), "BOOKING_PICKDOCK") = True Then
                        MsgBox("Terminal Dock Code Linked to Booking Records Pickup Dock Code. Cannot Delete!", MsgBoxStyle.Critical, "Delete Terminal - Dock Code Record")
                        BtnSet(True)
                        Exit Sub
                    End If

                    ' If the code is not found in the terminal index, nothing is deleted, lDel
                    ' stays False and no message is shown.
                    If SysVar.TTerminalTable.Find("DOCKCODE:" & SysFunc.PrepareStr(cCode.ToString), "TERMINAL_DOCKCODE") = True Then
                        If DBFOpen.LockRecord(SysVar.TTerminalTable, "Terminal Dock Record") = True Then
                            ' The RowId is read before Delete, because it is needed afterwards to
                            ' release the lock on the removed row.
                            Dim nRowId As Long = SysVar.TTerminalTable.CurrentRow.RowId
                            SysVar.TTerminalTable.Delete()
                            SysVar.TTerminalTable.Post()
                            SysVar.TTerminalTable.Unlock(nRowId)
                            lDel = True
                        Else
                            MsgBox("Terminal Dock Code Record Locked by Another User. Cannot Delete!", MsgBoxStyle.Critical, "Delete Terminal - Dock Code Record")
                        End If
                    End If
                    cCode = Nothing
                End If

                ' The grid is reloaded only after a real deletion. The buttons are re-enabled
                ' whether the user answered Yes or No.
                If lDel = True Then
                    OpenDatabases(" ")
                    MsgBox("Terminal - Dock Code Record Deleted!", MsgBoxStyle.Critical, "Delete Terminal - Dock Code Record")
                End If
                BtnSet(True)
            End If
        End If
        lDel = False
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim selectedId As String = ""

        If DbGTerm.Bookmark >= 0 Then
            ' The first column is read before the access check and passed on untrimmed.
            ' HighlightRec trims both sides, so padding does not stop the match.
            selectedId = DbGTerm(DbGTerm.Bookmark, 0).ToString
            If SysFunc.ScrAccess(5, "W") = True Then
                BtnSet(False)
                Dim dlgEditTerm As New EditTerm(selectedId.ToString, False, "EDIT")
                If dlgEditTerm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    OpenDatabases(" ")
                    HighlightRec(selectedId.ToString)
                End If
                dlgEditTerm.Dispose()
                BtnSet(True)
            End If
        End If
        selectedId = Nothing
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub DbGTerm_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGTerm.DoubleClick
        ' A double click acts only when the preceding MouseUp was in the data area. The flag is
        ' cleared after every double click.
        If lDClick = True Then btnEdit_Click(sender, e)
        lDClick = False
    End Sub

    Private Sub DbGTerm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbGTerm.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Marking the key handled keeps the grid from acting on Enter itself while the editor
            ' opens for the current row.
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub DbGTerm_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbGTerm.MouseUp
        ' Any other area returns a different PointAt value, so lDClick is cleared.
        If DbGTerm.PointAt(e.X, e.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea Then
            lDClick = True
        Else
            lDClick = False
        End If
    End Sub

    Private Sub txtSchId_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchId.Validating
        Dim cSearch As String = ""

        cSearch = txtSchId.Text.ToString.Trim
        ' A blank search box leaves the grid unchanged. Browse shows the full list again.
        If cSearch.ToString.Length > 0 Then
            OpenDatabases(cSearch.ToString)
        End If
        cSearch = Nothing
    End Sub

    ''' <summary>
    ''' Scans the grid circularly, starting after the current row, for a row whose first column
    ''' matches cCode. If no row matches, the loop comes back round and the current row stays
    ''' selected. For example, with 5 rows and the current row 3, it checks rows 4, 0, 1 and 2, then
    ''' stops at 3. With no rows it returns at once, because Mod by a zero count throws.
    ''' </summary>
    Private Sub HighlightRec(ByVal cCode As String)
        Dim iCnt As Integer, iRow As Integer, i As Integer
        iCnt = DbGTerm.Splits(0).Rows.Count 'Total Rows Count
        If iCnt = 0 Then Exit Sub
        iRow = DbGTerm.Row 'Current Row

        i = (iRow + 1) Mod iCnt

        While Not i = iRow
            ' Both values are trimmed before comparing, so a stored code padded with spaces still
            ' matches the code that was typed.
            If DbGTerm.Item(i, 0).ToString.ToString.Trim = cCode.ToString.Trim Then
                Exit While
            End If
            i = (i + 1) Mod iCnt
        End While
        ' When nothing matched, i has come back round to iRow, so this assignment leaves the
        ' selection where it was.
        DbGTerm.Row = i

        iRow = Nothing : iCnt = Nothing : i = Nothing
    End Sub

End Class
