' Runs a salesman maintenance screen: it lists salesman rows in a grid, searches them by ID or
' last name, and opens add, edit and delete actions. OpenDatabases refills the grid from the
' SALESMAN table whenever the search text changes or data is changed. Add and edit open a
' SalesManEdit dialog; after OK the grid is reloaded and HighlightRec moves to the affected ID.
' Delete refuses IDs used by invoices and removes the row under a record lock. The lDClick and
' lColChg flags are shared by the grid event handlers.
Imports VistaDB.DDA
Imports System.Windows.Forms
Public Class FrmSalesMan
    ''' <summary>
    ''' Set by MouseUp only when the release lands in the grid's data area; DoubleClick edits only
    ''' while it is set and clears it every time, so double clicks elsewhere on the grid do nothing.
    ''' </summary>
    Private lDClick As Boolean
    ''' <summary>
    ''' Set by any column move or resize and cleared on load; FormClosing offers to save the layout
    ''' only when it is True.
    ''' </summary>
    Private lColChg As Boolean
    ''' <summary>
    ''' A blank or all-space cSearch lists every row by SALESID, and any other text becomes a prefix
    ''' match. cWhich "CODE" searches SALESID, and any other value searches the upper-cased
    ''' LASTNAME, so "sm" with "NAME" becomes "SM%" and matches SMITH.
    ''' </summary>
    Private Sub OpenDatabases(ByVal cSearch As String, ByVal cWhich As String)
        Dim bLoop As Boolean = True
        Dim cSchfld As String
        Dim cSQLFlds As String
        Dim lFound As Boolean = False
        Dim dsSalesMan As DataSet

        ' SALESID is the first column here; edit, delete and HighlightRec read column 0 of the
        ' grid as the ID.
        cSQLFlds = "SALESID, LASTNAME, FIRSTNAME, ADDR1, CITY, PHONE"
        ' bLoop is cleared after the fill and binding succeed; any exception shows its
        ' message, and Retry runs the query again while Cancel clears bLoop.
        While bLoop
            ' Rebuilt from cSearch on each pass, so a Retry does not add a second "%" to text that
            ' already has one.
            cSchfld = cSearch.ToString.Trim.ToUpper
            Try                
                Dim oAdapt As New VistaDB.Provider.VistaDBDataAdapter    'get records from salesman table
                ' Callers pass " " to browse; after trimming it is empty, so the unfiltered query
                ' runs.
                If cSchfld.ToString.Trim.Length > 0 Then
                    cSchfld = cSchfld.ToString.Trim + "%"  'change to wild card
                    If cWhich = "CODE" Then
                        oAdapt.SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT " & cSQLFlds & " FROM SALESMAN Where SALESID Like @cSearch ORDER BY SALESID", TCon)
                        ' The search text goes in as a parameter, not as part of the SQL string.
                        oAdapt.SelectCommand.Parameters.AddWithValue("@cSearch", cSchfld)
                        lFound = True
                    Else
                        oAdapt.SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT " & cSQLFlds & " FROM SALESMAN Where Upper(LASTNAME) Like @cSearch ORDER BY LASTNAME", TCon)
                        oAdapt.SelectCommand.Parameters.AddWithValue("@cSearch", cSchfld)
                        lFound = True
                    End If
                Else
                    oAdapt.SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT " & cSQLFlds & " FROM SALESMAN ORDER BY SALESID", TCon)
                    lFound = True
                End If
                If Not (lFound) Then
                    oAdapt.SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT " & cSQLFlds & " FROM SALESMAN ORDER BY SALESID", TCon)
                End If
                dsSalesMan = New DataSet
                ' A new DataSet on each call means rows from an earlier search are not kept
                ' alongside the new ones.
                oAdapt.Fill(dsSalesMan, "SALESMAN")    'Set C1TrueDBGrid Datasource to Dynaset
                DbGSM.SetDataBinding(dsSalesMan, "SALESMAN", True)
                bLoop = False
                oAdapt.Dispose()

            Catch ex As Exception
                ' Only Cancel ends the loop; Retry leaves bLoop True and the query runs again.
                If MsgBox(ex.Message, MsgBoxStyle.RetryCancel Or MsgBoxStyle.Critical, "Salesman Database Connection - SQL Error") = MsgBoxResult.Cancel Then bLoop = False
            End Try
        End While
        bLoop = False
        lFound = False
        cSchfld = Nothing
        cSQLFlds = Nothing
    End Sub
    ''' <summary>
    ''' Disables or re-enables all five buttons together, so no second action can start while a
    ''' dialog or delete is in progress.
    ''' </summary>
    Private Sub BtnSet(ByVal lSet As Boolean)
        btnEdit.Enabled = lSet
        btnAdd.Enabled = lSet
        btnDel.Enabled = lSet
        btnBrowse.Enabled = lSet
        BtnExit.Enabled = lSet
    End Sub
    Private Sub FrmSalesMan_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The layout goes to SALEMAN.txt under the user data path, the same file that Load reads
        ' back.
        If (lColChg) Then
            If MsgBox("Grid Layout changed. Save Changes?", MsgBoxStyle.YesNo, "Save Changes To Grid Layout") = MsgBoxResult.Yes Then
                'Save Grid Column positions and user sizes
                DbGSM.SaveLayout(ReturnUserDataPath.ToString + "SALEMAN.txt")
                Call SaveGridLayOut("SALEMAN")
            End If
        End If

        lDClick = False
        lColChg = False
        ' The grid is disposed whether or not the layout was saved.
        DbGSM.Dispose()
        GC.Collect()
    End Sub
    Private Sub FrmSalesMan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter moves to the next control, except in the grid; this relies on KeyPreview being set
        ' on the form.
        If (e.KeyCode = Keys.Enter) AndAlso Not DbGSM.ContainsFocus Then
            e.Handled = True
            ' The simulated Tab moves focus away from a search box, which raises its Validating
            ' event, so pressing Enter in a search box runs the search.
            SendKeys.Send("{Tab}")
        End If
    End Sub
    Private Sub FrmSalesMan_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtSchId, "Enter ID you are looking for")
        ToolTip.SetToolTip(txtSchName, "Enter Salesman Last Name you are looking for")
        ToolTip.SetToolTip(btnAdd, "Add New Salesman Record")
        ToolTip.SetToolTip(btnEdit, "Edit Salesman Record Selected")
        ToolTip.SetToolTip(btnDel, "Delete Salesman Record Highlighted")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Salesman Maintenance Screen")
        ToolTip.SetToolTip(btnBrowse, "View All Salesman records")

        'convert to uppercase
        txtSchId.CharacterCasing = CharacterCasing.Upper
        txtSchName.CharacterCasing = CharacterCasing.Upper

        lDClick = False

        ' The first fill shows all salesmen in ID order.
        Call OpenDatabases(" ", "CODE")

        'Open Grid Layout
        lColChg = False
        ' The layout is loaded after the grid has been bound by the first fill.
        If (ExistGridLayout("SALEMAN")) Then
            DbGSM.LoadLayout(ReturnUserDataPath.ToString + "SALEMAN.txt")
        End If

        DbGSM.FilterBar = True
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Add and edit check right 5; delete checks right 1.
        If ScrAccess(5, "W") Then  'check for appropirate write access on user rights table
            Call BtnSet(False)
            ' " " with True opens the editor for a new record; after OK the grid is refilled and
            ' HighlightRec looks for the ID held in iRetVal.
            Dim oEdit As New SalesManEdit(" ", True)
            If oEdit.ShowDialog(Me) = DialogResult.OK Then
                Call OpenDatabases(" ", "CODE")  'refresh created in new record sent back to Record Screen
                Call HighlightRec(iRetVal.ToString)
            End If
            ' The dialog is disposed whether it returned OK or not.
            oEdit.Dispose()
            Call BtnSet(True)
        End If
    End Sub
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Call OpenDatabases(" ", "CODE")
    End Sub
    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim cCode As String
        Dim lDeleted As Boolean = False
        ' A negative Bookmark means no current row, and then nothing happens.
        If DbGSM.Bookmark >= 0 Then
            If ScrAccess(1, "W") Then  'security level check on user rights table
                If MsgBox("Delete Salesman Record Selected?", MsgBoxStyle.YesNo, "Delete Salesman Record") = MsgBoxResult.Yes Then
                    Call BtnSet(False)
                    ' The ID from column 0 is upper-cased and brought to a length of 20 before it
                    ' is used as a search key.
                    cCode = DbGSM(DbGSM.Bookmark, 0).ToString.Trim.ToUpper
                    If cCode.ToString.Length < 20 Then
                        cCode = FillInSpace(cCode.ToString, 20)
                    End If
                    ' The invoice check runs first. If any invoice uses the ID, the method
                    ' re-enables the buttons and returns before the salesman table is touched.
                    If (TInvoiceTable.Find("SALESID:" & PrepareStr(cCode.ToString), "INVOICE_SALESID", False, False)) Then  'salesman id is used by invoice records
                        MsgBox("Salesman ID linked to Invoice records - Cannot Delete!", MsgBoxStyle.Critical, "Delete Salesman Record")
                        Call BtnSet(True)
                        Exit Sub
                    End If
                    If TSalesManTable.Find("SALESID:" & PrepareStr(cCode.ToString), "SALESMAN_SALESID", False, False) Then
                        If LockRecord(TSalesManTable, "Salesman Record") Then
                            ' The row id is taken before Delete, so Unlock receives the deleted
                            ' row's id rather than whichever row is current afterwards.
                            Dim nLockRowId As Long = TSalesManTable.CurrentRow.RowId
                            TSalesManTable.Delete()
                            TSalesManTable.Post()
                            lDeleted = True
                            TSalesManTable.Unlock(nLockRowId)
                        Else
                            MsgBox("Salesman Record locked by another user. Cannot Delete!", CType(MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MsgBoxStyle), "Delete Salesman Record")
                        End If
                    End If
                    cCode = Nothing
                End If
                ' The grid is refilled only after a real delete. When Find misses or the lock is
                ' refused, no refill or success message follows.
                If lDeleted Then
                    Call OpenDatabases(" ", "CODE")
                    MsgBox("Salesman Record Deleted", CType(MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MsgBoxStyle), "Delete Salesman Record")
                End If
                Call BtnSet(True)
            End If
        End If
        lDeleted = False
    End Sub
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim cCode As String = ""
        If DbGSM.Bookmark >= 0 Then
            ' The ID is used as it appears in the grid, without padding, both for the editor and
            ' for HighlightRec after the refill.
            cCode = DbGSM(DbGSM.Bookmark, 0).ToString
            If ScrAccess(5, "W") Then  'check security level on user rights table
                Call BtnSet(False)
                Dim oEdit As New SalesManEdit(cCode, False)
                If oEdit.ShowDialog(Me) = DialogResult.OK Then
                    Call OpenDatabases(" ", "CODE")  'refresh the master grid
                    Call HighlightRec(cCode.ToString)  'highlight the record we were working on
                End If
                oEdit.Dispose()
                Call BtnSet(True)
            End If
        End If
        cCode = Nothing
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()  'exit form
    End Sub
    ''' <summary>
    ''' Validating fires when focus leaves the box. Clearing the name box means only one search
    ''' field shows text, and an empty ID box leaves the grid as it is.
    ''' </summary>
    Private Sub txtSchId_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchId.Validating
        Dim cCode As String = txtSchId.Text.ToString.Trim
        If cCode.ToString.Length > 0 Then
            txtSchName.Clear()
            Call OpenDatabases(cCode.ToString, "CODE")
        End If
        cCode = Nothing
    End Sub
    Private Sub txtSchName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchName.Validating
        Dim cCode As String = txtSchName.Text.ToString.Trim.ToUpper
        If cCode.ToString.Length > 0 Then
            txtSchId.Clear()
            Call OpenDatabases(cCode.ToString, "NAME")
        End If
        cCode = Nothing
    End Sub
    Private Sub DbGSM_ColMove(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColMoveEventArgs) Handles DbGSM.ColMove
        lColChg = True
    End Sub
    Private Sub DbGSM_ColResize(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColResizeEventArgs) Handles DbGSM.ColResize
        lColChg = True
    End Sub
    ''' <summary>
    ''' Runs the edit only when the preceding MouseUp armed lDClick.
    ''' </summary>
    Private Sub DbGSM_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGSM.DoubleClick
        If lDClick Then
            Call btnEdit_Click(sender, e)
        End If
        lDClick = False
    End Sub
    Private Sub DbGSM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbGSM.KeyDown
        ' Enter in the grid edits the current row; the form's KeyDown skips its Tab when the grid
        ' has focus, so the two handlers do not both act.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Call btnEdit_Click(sender, e)
        End If
    End Sub
    Private Sub DbGSM_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbGSM.MouseUp
        ' PointAt classifies the release point; only the data area arms the double-click edit.
        If DbGSM.PointAt(e.X, e.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea Then
            lDClick = True  'look for a double click
        Else
            lDClick = False  'no double click
        End If
    End Sub
    ''' <summary>
    ''' Searches the rows in a circle, starting after the current row and wrapping with Mod, until
    ''' it finds cCode or comes back to the start. With 5 rows and the current row at 3, it checks
    ''' rows 4, 0, 1 and 2; if none matches, Row ends back at 3.
    ''' </summary>
    Private Sub HighlightRec(ByVal cCode As String)
        Dim nC, nStart, nEnd As Integer  'highlight record we were working on
        ' A row count of zero would make the Mod below throw, so an empty grid returns at once.
        nEnd = DbGSM.Splits(0).Rows.Count()
        If nEnd = 0 Then Exit Sub
        nC = DbGSM.Row  'current row
        nStart = (nC + 1) Mod nEnd
        Do While (nStart <> nC)
            ' Both sides are trimmed, so a space-padded ID in the grid still matches an unpadded
            ' cCode.
            If (DbGSM(nStart, 0).ToString.ToString.Trim = cCode.ToString.Trim) Then
                Exit Do
            End If
            nStart = (nStart + 1) Mod nEnd
        Loop
        DbGSM.Row = nStart  'highlight record we were working on
        'cleanup
        nC = 0
        nEnd = 0
        nStart = 0
    End Sub
End Class
