' Lists trailer records in a grid, filters them by unit number or VIN prefix, and opens the edit,
' add and maintenance dialogs or deletes the selected trailer. OpenDatabases rebinds the grid to a
' new query result on load, on Browse, after a dialog returns OK, after a delete, and when a
' search box is left with text in it. After a reload, HighlightRec moves the grid back to the
' edited or added key. lDClick carries state from MouseUp to DoubleClick, and lColChg carries it
' from the column events to FormClosing. BtnSet turns the buttons off and back on around each
' dialog or delete.
Imports C1.Win.C1TrueDBGrid
Imports VistaDB


Public Class FrmTrailer

    ''' <summary>
    ''' Set by MouseUp only when the pointer is over the grid's data area, and read and cleared by
    ''' DoubleClick. A double-click elsewhere on the grid therefore does not open the edit dialog.
    ''' </summary>
    Dim lDClick As Boolean
    ''' <summary>
    ''' Set by ColMove and ColResize, and cleared on load after the first bind and again on closing.
    ''' FormClosing offers to save the layout only while this is True.
    ''' </summary>
    Dim lColChg As Boolean

    '******************************************************************************************************************
    'PROCEDURE:		OpenDatabases
    'DESCRIPTION:	Open Trailer table/database
    'DATE:          08/24/2010
    '******************************************************************************************************************
    Private Sub OpenDatabases(ByVal cSearch As String, ByVal cWhich As String)
        Dim lRetry As Boolean = True
        Dim cSearchStr As String = String.Empty
        Dim lSet As Boolean = False

        ' Callers pass " " to browse, which trims to an empty string and so takes the unfiltered
        ' branch below, ordered by UNITNO.
        cSearchStr = cSearch.ToString.Trim.ToUpper
        ' The loop ends after a successful fill. A failure shows the error; Retry runs the same
        ' query again and Cancel leaves the grid bound as it was before.
        While lRetry
            Dim ODA As New VistaDB.Provider.VistaDBDataAdapter
            Try
                ' Any cWhich other than "UNIT" runs the VIN query.
                If cSearchStr.ToString.Trim.Length > 0 Then
                    If cWhich = "UNIT" Then
                        ' Prefix search: the text gets a trailing % before going through
                        ' PrepareStr, so a unit search of "T12" lists every unit number that
                        ' begins with T12. UNITNO is compared as stored, while VIN below is
                        ' wrapped in Upper so that it matches the upper-cased search text.
                        ODA.SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT * FROM Trailer Where UNITNO Like " & PrepareStr(cSearchStr & "%") & " ORDER BY UNITNO", TCon)
                        lSet = True
                    Else
                        ODA.SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT * FROM Trailer Where Upper(VIN) Like " & PrepareStr(cSearchStr & "%") & " ORDER BY VIN", TCon)
                        lSet = True
                    End If
                Else
                    ODA.SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT * FROM Trailer ORDER BY UNITNO", TCon)
                    lSet = True
                End If
                If lSet = False Then
                    ODA.SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT * FROM Trailer ORDER BY UNITNO", TCon)
                End If

                ' Each pass fills a new DataSet, so the grid shows only the rows from the latest
                ' query. Passing True to SetDataBinding keeps the grid's existing columns, so a
                ' layout loaded in FrmTrailer_Load outlasts later reloads.
                Dim DS As New DataSet
                ODA.Fill(DS, "TRAILER")
                DbGTrailer.SetDataBinding(DS, "TRAILER", True)
                lRetry = False
            Catch ex As Exception
                If MsgBox(ex.Message, MsgBoxStyle.RetryCancel Or MsgBoxStyle.Critical, "Trailer Database Connection - SQL Error") = MsgBoxResult.Cancel Then lRetry = False
            Finally
                ' The command and adapter are disposed on every pass, failed ones included, so a
                ' Retry builds a new adapter and command.
                If ODA.SelectCommand IsNot Nothing Then ODA.SelectCommand.Dispose()
                ODA.Dispose()
            End Try
        End While
        lRetry = False
        lSet = False
        cSearchStr = Nothing
    End Sub

    '******************************************************************************************************************
    'PROCEDURE:		BtnSet
    'DESCRIPTION:	Set/Enable Buttons on or off
    'DATE:          08/24/2010
    '******************************************************************************************************************
    Private Sub BtnSet(ByVal lSet As Boolean)
        ' Every handler that calls BtnSet(False) calls BtnSet(True) before it returns normally,
        ' including the two early exits in btnDel_Click.
        btnEdit.Enabled = lSet
        btnAdd.Enabled = lSet
        btnDel.Enabled = lSet
        btnBrowse.Enabled = lSet
        BtnExit.Enabled = lSet
        btnMaint.Enabled = lSet
    End Sub
    '*********************************************************************************
    'PROCEDURE:	btnEdit_Click
    'DESCRIPTION:	Edit Trailer Record
    'DATE:		08/01/05
    '*********************************************************************************
    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim cKey As String = ""

        ' A Bookmark below zero means no row is selected, for example in an empty grid, and then
        ' nothing happens.
        If DbGTrailer.Bookmark >= 0 Then
            BtnSet(False)
            ' The key is the text of column 0 of the selected row. HighlightRec matches against
            ' the same column after the reload.
            cKey = DbGTrailer(DbGTrailer.Bookmark, 0).ToString
            ' If ScrAccess returns False, the buttons are only switched back on and no dialog
            ' opens.
            If ScrAccess(3, "W") Then
                Dim FrmTrailEdit As New TrailEdit(cKey, False)
                If FrmTrailEdit.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    ' An OK result reloads the full unfiltered list, which drops any unit or VIN
                    ' filter, and then reselects the edited key. A Cancel leaves the grid as it
                    ' was.
                    OpenDatabases(" ", "UNIT")
                    HighlightRec(cKey.ToString)
                End If
                FrmTrailEdit.Dispose()
            End If
            BtnSet(True)
        End If
        cKey = Nothing
    End Sub
    '*********************************************************************************
    'PROCEDURE:	btnAdd_Click
    'DESCRIPTION:	Add Trailer Record
    'DATE:		08/01/05
    '*********************************************************************************
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Unlike Edit, Add needs no selected row, and the ScrAccess check runs before the buttons
        ' are turned off.
        If ScrAccess(3, "W") Then
            BtnSet(False)
            Dim FrmTrailEdit As New TrailEdit(" ", True)
            If FrmTrailEdit.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                OpenDatabases(" ", "UNIT")
                ' TrailEdit gets a blank key and True here. The row to reselect is the one whose
                ' column 0 matches iRetVal as text.
                HighlightRec(iRetVal.ToString)
            End If
            FrmTrailEdit.Dispose()
            BtnSet(True)
        End If
    End Sub

    '********************  DELETE THE RECORD  *************************************************
    Private Sub btnDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim cTrailerUnit As String
        Dim lDelete As Boolean = False
        If DbGTrailer.Bookmark >= 0 Then
            ' Delete passes 1 to ScrAccess, where Edit, Add and Maintenance pass 3.
            If ScrAccess(1, "W") Then
                If MsgBox("Delete Trailer Record Selected?", MsgBoxStyle.YesNo, "Delete Trailer Record") = MsgBoxResult.Yes Then
                    BtnSet(False)
                    cTrailerUnit = ""
                    cTrailerUnit = DbGTrailer(DbGTrailer.Bookmark, 0).ToString.Trim.ToUpper
                    ' The unit is upper-cased and sent through FillInSpace with 12 when it is
                    ' shorter than 12 characters, and that value is used as the key for all three
                    ' lookups below. The two link checks run first, and each one ends the delete
                    ' with the buttons re-enabled.
                    If cTrailerUnit.ToString.Length < 12 Then cTrailerUnit = FillInSpace(cTrailerUnit.ToString, 12)

                    'Make sure there are no driver payment records tied to the trailer to delete.
                    If TDrAmtTable.Find("TRUNITNO:" & PrepareStr(cTrailerUnit.ToString), "DRAMT_TRUNITNO", True, False) Then
                        MsgBox("Trailer Record Linked to Driver Payments Detail Records. Cannot Delete!", MsgBoxStyle.Critical, "Delete Trailer Record")
                        BtnSet(True)
                        Exit Sub
                    End If
                    'Make sure there are no driver hourly pay records tied to the trailer to delete.
                    If THourlyTable.Find("TRUNITNO:" & PrepareStr(cTrailerUnit.ToString), "HOURLY_TRUNITNO", False, False) Then
                        MsgBox("Trailer Record Linked to Driver Hourly Pay Detail Records. Cannot Delete!", MsgBoxStyle.Critical, "Delete Trailer Record")
                        BtnSet(True)
                        Exit Sub
                    End If
                    ' If no trailer row matches the key, nothing is deleted and lDelete stays
                    ' False, so no reload and no message follow.
                    If TTrailerTable.Find("UNITNO:" & PrepareStr(cTrailerUnit.ToString), "TRAILER_UNITNO", False, False) Then
                        ' The row is deleted only when LockRecord succeeds. Otherwise the user is
                        ' told it is locked and the grid is left as it was.
                        If LockRecord(TTrailerTable, "Trailer Record") Then
                            Dim nRowId As Long = TTrailerTable.CurrentRow.RowId
                            TTrailerTable.Delete()
                            TTrailerTable.Post()
                            lDelete = True
                            ' Unlock runs after Delete and Post, by the row id saved before the
                            ' delete.
                            TTrailerTable.Unlock(nRowId)
                        Else
                            MsgBox("Trailer Record Locked by Another User. CANNOT DELETE!", MsgBoxStyle.Critical, "Delete Trailer Record")
                        End If
                    End If
                    cTrailerUnit = Nothing
                End If
                ' lDelete becomes True only after Delete and Post, so the grid reloads unfiltered
                ' only when a row was actually removed.
                If lDelete = True Then
                    OpenDatabases(" ", "UNIT")
                    MsgBox("Trailer Record Deleted!", MsgBoxStyle.Critical, "Delete Trailer Record")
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
        ' Browse reloads every trailer ordered by UNITNO, which clears any search filter.
        OpenDatabases(" ", "UNIT")
    End Sub

    Private Sub FrmTrailer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The layout is written to TRAILER.txt under ReturnUserDataPath, the same file
        ' FrmTrailer_Load reads when ExistGridLayout("TRAILER") is True.
        If lColChg = True Then
            If MsgBox("Grid Layout changed. Save Changes?", MsgBoxStyle.YesNo, "Save Changes To Grid Layout") = MsgBoxResult.Yes Then
                DbGTrailer.SaveLayout(ReturnUserDataPath.ToString & "TRAILER.txt")
                SaveGridLayOut("TRAILER")
            End If
        End If
        lDClick = False
        lColChg = False
        ' The grid is disposed only after its layout may have been saved, because SaveLayout above
        ' needs the grid still alive.
        DbGTrailer.Dispose()
        System.GC.Collect()
    End Sub

    Private Sub FrmTrailer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyPreview is on, so Enter in any control but the grid moves focus as Tab does.
        If e.KeyCode = Keys.Enter AndAlso Not DbGTrailer.ContainsFocus Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub FrmTrailer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(Me.txtSchId, "Enter Unit Number you are looking for")
        ToolTip.SetToolTip(Me.txtSchVIN, "Enter Trailer VIN you are looking for")
        ToolTip.SetToolTip(Me.btnAdd, "Add New Trailer Record")
        ToolTip.SetToolTip(Me.btnEdit, "Edit Trailer Record Selected")
        ToolTip.SetToolTip(Me.btnDel, "Delete Trailer Record Highlighted")
        ToolTip.SetToolTip(Me.BtnExit, "Close and Exit Trailer Maintenance Screen")
        ToolTip.SetToolTip(Me.btnBrowse, "View All Trailer Records")

        ' Both search boxes force upper case as the user types, so the text matches the
        ' upper-cased search that OpenDatabases builds.
        txtSchId.CharacterCasing = CharacterCasing.Upper
        txtSchVIN.CharacterCasing = CharacterCasing.Upper

        lDClick = False
        ' The grid is bound before the saved layout is loaded, so the layout is applied to columns
        ' that already exist. lColChg is cleared after the bind, so the initial load does not
        ' trigger a save prompt on closing.
        OpenDatabases(" ", "UNIT")
        lColChg = False
        If ExistGridLayout("TRAILER") Then
            DbGTrailer.LoadLayout(ReturnUserDataPath.ToString & "TRAILER.txt")
        End If
        ' Turns on the grid's own filter bar, which filters within the rows already loaded. The
        ' search boxes start a new query instead.
        DbGTrailer.FilterBar = True
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub txtSchId_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchId.Validating
        ' Runs when focus leaves the unit box. Text in the box clears the VIN box and reloads. An
        ' empty box reloads nothing, so the grid keeps its last result. Because the VIN box is
        ' emptied here, its own Validating then finds no text and does not start a second query.
        Dim cSearch As String = txtSchId.Text.ToString.Trim
        If cSearch.ToString.Length > 0 Then
            txtSchVIN.Text = ""
            OpenDatabases(cSearch.ToString, "UNIT")
        End If
        cSearch = Nothing
    End Sub

    Private Sub txtSchVIN_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchVIN.Validating
        ' Same pattern as the unit box: text clears the unit box and runs a VIN prefix search.
        Dim cSearch As String = txtSchVIN.Text.ToString.Trim.ToUpper
        If cSearch.ToString.Length > 0 Then
            txtSchId.Text = ""
            OpenDatabases(cSearch.ToString, "VIN")
        End If
        cSearch = Nothing
    End Sub

    Private Sub btnMaint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMaint.Click
        Dim cKey As String = ""

        If DbGTrailer.Bookmark >= 0 Then
            cKey = DbGTrailer(DbGTrailer.Bookmark, 0).ToString
            If ScrAccess(3, "W") Then
                BtnSet(False)
                ' The maintenance dialog's result is not checked and the grid is not reloaded
                ' afterwards.
                Dim FrmTrailMaint As New TrailMaint(cKey.ToString)
                FrmTrailMaint.ShowDialog(Me)
                FrmTrailMaint.Dispose()
                BtnSet(True)
            End If
        End If
        cKey = Nothing
    End Sub

    '*******************************************************************************************
    'PROCEDURE:		DbGTrailer_ColMove
    'DESCRIPTION:	Flag the grid layout as changed when a column is moved
    'DATE:			06/06/06
    '*******************************************************************************************
    Private Sub DbGTrailer_ColMove(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColMoveEventArgs) Handles DbGTrailer.ColMove
        ' Any column move marks the layout as changed for the save prompt on closing.
        lColChg = True
    End Sub
    '*******************************************************************************************
    'PROCEDURE:		DbGTrailer_ColResize
    'DESCRIPTION:	Flag the grid layout as changed when a column is resized
    'DATE:			06/06/06
    '*******************************************************************************************
    Private Sub DbGTrailer_ColResize(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColResizeEventArgs) Handles DbGTrailer.ColResize
        ' Any column resize marks the layout as changed in the same way.
        lColChg = True
    End Sub
    '******************************************************************************************************************
    'PROCEDURE:		DbGTrailer_DoubleClick
    'DESCRIPTION:	Edit Record when double clicked
    'DATE:          08/24/2010
    '******************************************************************************************************************
    Private Sub DbGTrailer_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGTrailer.DoubleClick
        If lDClick = True Then
            ' Reuses the Edit button's handler, with its selected-row and ScrAccess checks.
            ' lDClick is cleared afterwards, so the next double-click needs a new MouseUp over the
            ' data area.
            btnEdit_Click(sender, e)
        End If
        lDClick = False
    End Sub
    '******************************************************************************************************************
    'PROCEDURE:		DbGTrailer_KeyDown
    'DESCRIPTION:	Edit record when enter pressed
    'DATE:          08/24/2010
    '******************************************************************************************************************
    Private Sub DbGTrailer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbGTrailer.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter on the grid opens the selected record for editing. Handled stops the grid from
            ' also acting on the key itself.
            btnEdit_Click(sender, e)
        End If
    End Sub
    '******************************************************************************************************************
    'PROCEDURE:		DbGTrailer_MouseUp
    'DESCRIPTION:	Allows you to edit the record when you double click on your selection
    'DATE:          08/24/2010
    '******************************************************************************************************************
    Private Sub DbGTrailer_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbGTrailer.MouseUp
        ' PointAt tells the data cells apart from other parts of the grid. Only a release over the
        ' data cells arms the next double-click.
        If DbGTrailer.PointAt(e.X, e.Y) = PointAtEnum.PointAtDataArea Then
            lDClick = True
        Else
            lDClick = False
        End If
    End Sub

    '******************************************************************************************************************
    '*  HighLightRec Subroutine
    '* 
    '******************************************************************************************************************
    Private Sub HighlightRec(ByVal cCode As String)
        'Move The Row Pointer
        Dim nTotRows As Integer = DbGTrailer.Splits(0).Rows.Count
        ' Returns right away when the grid has no rows, leaving the selection unchanged.
        If nTotRows = 0 Then Exit Sub

        ' The search starts from the grid's current row, so that row is checked last.
        Dim nNewRow As Integer = DbGTrailer.Row
        ' The search walks the grid in a circle, starting at the row after the current one and
        ' wrapping with Mod. With 5 rows and current row 3 it checks 4, 0, 1 and 2, then stops
        ' back at 3. If no row matches, the current row stays selected. With no rows it has
        ' returned above, because Mod by a zero row count throws.
        Dim nNewBook As Integer = (nNewRow + 1) Mod nTotRows
        Dim cCodeTest As String

        While nNewBook <> nNewRow
            cCodeTest = ""
            cCodeTest = DbGTrailer(nNewBook, 0).ToString
            ' Both sides are trimmed, so a padded cell such as "T12      " still matches the key
            ' "T12".
            If cCodeTest.ToString.Trim = cCode.ToString.Trim Then Exit While
            nNewBook = (nNewBook + 1) Mod nTotRows
        End While
        ' Sets the current row to the matched row, or back to the starting row when the loop went
        ' all the way round without a match.
        DbGTrailer.Row = nNewBook
        nNewRow = 0
        nTotRows = 0
        nNewBook = 0
    End Sub
End Class
