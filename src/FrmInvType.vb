' Maintains invoice detail type codes: a grid lists INVTYPE rows loaded into a DataSet, and the
' selected row's code, kept in cInvType, drives LoadInvTypeRec, which looks the record up in
' SysVar.TInvTypeTable and fills the two text boxes. Add and Edit switch the form into editing
' mode through BtnSet. Save inserts a new row, or finds and locks the existing one, then writes
' it, reloads the grid and reselects the saved code. lNewRec and lAddErr carry the add/edit state
' between handlers, and txtInvType_Validating must set lAddErr before Save accepts a new code.
Imports System
Imports System.Data
Imports VistaDB
Imports VistaDB.DDA
Imports VistaDB.Provider
Imports System.Drawing.Color
Imports System.Windows.Forms.Cursor
Imports C1.Win.C1TrueDBGrid
Imports System.IO

Public Class FrmInvType
    ''' <summary>
    ''' Code of the row selected in the grid; LoadInvTypeRec and the edit branch of Save both look
    ''' the record up by it.
    ''' </summary>
    Dim cInvType As String
    ''' <summary>
    ''' True from Add until Save or Cancel; it makes LoadInvTypeRec blank the fields and makes Save
    ''' insert instead of find.
    ''' </summary>
    Dim lNewRec As Boolean
    ''' <summary>
    ''' Set by txtInvType_Validating for a blank or duplicate code; Save refuses while it is True,
    ''' and Add and Edit reset it.
    ''' </summary>
    Dim lAddErr As Boolean
    ''' <summary>
    ''' Replaced with a new DataSet on every OpenDatabases call, and the grid is rebound to it.
    ''' </summary>
    Dim dsInvType As DataSet
    ''' <summary>
    ''' Set only when the last mouse-up landed on the grid's data area, so a double-click on headers
    ''' or the filter bar does not close the form.
    ''' </summary>
    Dim lDClick As Boolean

    ''' <summary>
    ''' Loads INVTYPE rows into a fresh DataSet and binds the grid. A non-blank search becomes a
    ''' prefix match, e.g. "ab" becomes "AB%"; " " trims to empty and loads every row. On any error
    ''' the user picks Retry, which repeats the whole load, or Cancel, which leaves the previous
    ''' binding in place.
    ''' </summary>
    Private Sub OpenDatabases(ByVal cSearch As String)
        Dim lRetry As Boolean = True
        Dim TSql As VistaDBDataAdapter
        Dim cSrchStr As String

        cSrchStr = cSearch.ToString.Trim.ToUpper
        ' The loop ends only after a successful fill or when the user chooses anything other than
        ' Retry.
        Do While lRetry = True
            Try
                TSql = New VistaDBDataAdapter
                If cSrchStr.ToString.Trim.Length > 0 Then
                    cSrchStr = cSrchStr.ToString.Trim & "%"
                    TSql.SelectCommand = New VistaDBCommand("SELECT * FROM INVTYPE Where INVTYPE Like @SrchStr ORDER BY INVTYPE", SysVar.TCon)
                    TSql.SelectCommand.Parameters.AddWithValue("@SrchStr", cSrchStr.ToString)
                Else
                    TSql.SelectCommand = New VistaDBCommand("SELECT * FROM INVTYPE ORDER BY INVTYPE", SysVar.TCon)
                End If
                dsInvType = New DataSet
                TSql.Fill(dsInvType, "INVTYPE")
                DbGInvType.SetDataBinding(dsInvType, "INVTYPE", True)
                lRetry = False
                TSql.Dispose()
                TSql = Nothing
            Catch tErr As Exception
                ' The failure may come after the adapter was created, so it is disposed here
                ' before the next attempt.
                If TSql IsNot Nothing Then
                    TSql.Dispose()
                    TSql = Nothing
                End If
                If MsgBox(tErr.Message, MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel, "Invoice Detail Type Database Connection - SQL Error") <> MsgBoxResult.Retry Then
                    lRetry = False
                End If
            End Try
        Loop
        cSrchStr = Nothing
        lRetry = False
    End Sub

    ''' <summary>
    ''' The record is located with Find on the INVTYPE_INVTYPE index using the key "INVTYPE:" plus
    ''' the prepared code, which also moves the shared table's current row. If the code is not
    ''' found, the fields are blanked.
    ''' </summary>
    Private Sub LoadInvTypeRec()
        If lNewRec = True Then
            txtInvType.Text = ""
            txtDescript.Text = ""
            Return
        End If

        ' Grid cells can carry trailing spaces or lower case, so the code is trimmed, uppercased
        ' and passed through FillInSpace to 20 characters before the key is built, the same way
        ' every other lookup here builds it.
        cInvType = cInvType.ToString.Trim.ToUpper
        If cInvType.ToString.Length < 20 Then cInvType = FillInSpace(cInvType.ToString, 20)
        If SysVar.TInvTypeTable.Find("INVTYPE:" & PrepareStr(cInvType.ToString), "INVTYPE_INVTYPE", False, False) = True Then
            txtInvType.Text = GetStrData(SysVar.TInvTypeTable, "InvType").ToString.Trim
            txtDescript.Text = GetStrData(SysVar.TInvTypeTable, "Descript").ToString.Trim
        Else
            txtInvType.Text = ""
            txtDescript.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' True puts the form into editing mode: the grid and the list buttons are disabled, Save and
    ''' Cancel are shown and the fields are enabled. False reverses all of this. Callers that need a
    ''' field disabled must do so after this call, because it re-enables both fields.
    ''' </summary>
    Private Sub BtnSet(ByVal lSet As Boolean)
        btnEdit.Enabled = Not (lSet)
        btnAdd.Enabled = Not (lSet)
        btnDel.Enabled = Not (lSet)
        DbGInvType.Enabled = Not (lSet)
        btnSave.Visible = lSet
        btnCancel.Visible = lSet
        btnBrowse.Enabled = Not (lSet)

        txtInvType.Enabled = lSet
        txtDescript.Enabled = lSet
    End Sub

    ''' <summary>
    ''' Clears the form's state fields and forces a garbage collection as the form closes.
    ''' </summary>
    Private Sub FrmInvType_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        cInvType = Nothing
        lNewRec = Nothing
        lAddErr = Nothing
        dsInvType = Nothing
        lDClick = Nothing

        GC.Collect()
    End Sub

    Private Sub FrmInvType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyPreview is on, so Enter moves to the next control like Tab in every field but the
        ' grid, where it opens Edit.
        If e.KeyCode = System.Windows.Forms.Keys.Enter AndAlso Not DbGInvType.ContainsFocus Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub FrmInvType_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtInvType, "Enter Invoice Detail Type Code")
        ToolTip.SetToolTip(btnAdd, "Add New Invoice Detail Type Record")
        ToolTip.SetToolTip(btnEdit, "Edit Selected Invoice Detail Type Record")
        ToolTip.SetToolTip(btnDel, "Delete Selected Invoice Detail Type Record")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Invoice Detail Type Screen")
        ToolTip.SetToolTip(btnBrowse, "View All Invoice Detail Type Records")
        ToolTip.SetToolTip(txtDescript, "Enter Invoice Detail Type Name")
        ToolTip.SetToolTip(btnSave, "Save Changes / Addition to Invoice Detail Type Record")
        ToolTip.SetToolTip(btnCancel, "Cancel Addition / Changes")

        cInvType = ""
        lDClick = False
        lNewRec = False
        BtnSet(False)
        ' A single space trims to an empty search, so the grid starts with every row.
        OpenDatabases(" ")
        ' The filter bar is switched on after the first binding; its filtering then raises
        ' AfterFilter.
        DbGInvType.FilterBar = True
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' lNewRec is set before LoadInvTypeRec so that the fields come up blank for a new code.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If ScrAccess(5, "W") = False Then Return
        BtnSet(True)
        lNewRec = True
        lAddErr = False
        LoadInvTypeRec()
        txtInvType.Focus()
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        OpenDatabases(" ")
    End Sub

    ''' <summary>
    ''' lNewRec is cleared first so that LoadInvTypeRec reloads the stored values of cInvType
    ''' instead of blanking the fields.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        lNewRec = False
        LoadInvTypeRec()
        BtnSet(False)
    End Sub

    ''' <summary>
    ''' Deletes the grid's selected code only when no invoice detail row references it through the
    ''' INVDET_INVTYPE index. The row is then found, locked, deleted, posted and unlocked, and the
    ''' grid is reloaded only after a successful delete.
    ''' </summary>
    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim cSearchType As String
        Dim lDelCP As Boolean = False

        lNewRec = False
        If DbGInvType.Bookmark >= 0 Then
            If ScrAccess(5, "W") = False Then Return

            If MsgBox("Delete Invoice Detail Type Record Selected?", MsgBoxStyle.YesNo, "Delete Invoice Detail Type Record") = MsgBoxResult.Yes Then
                cSearchType = ""

                cSearchType = DbGInvType.Item(DbGInvType.Bookmark, 0).ToString.Trim
                If cSearchType.ToString.Length < 20 Then
                    cSearchType = FillInSpace(cSearchType.ToString, 20)
                End If

                If SysVar.TInvDetTable.Find("INVTYPE:" & PrepareStr(cSearchType.ToString), "INVDET_INVTYPE", False, False) = True Then
                    MsgBox("Invoice Detail Type Linked to Invoice Records. Cannot Delete!", MsgBoxStyle.Critical, "Delete Invoice Detail Type Record")
                    BtnSet(False)
                    Return
                End If

                'search in the "INVTYPE" table
                If SysVar.TInvTypeTable.Find("INVTYPE:" & PrepareStr(cSearchType.ToString), "INVTYPE_INVTYPE", False, False) = True Then
                    If LockRecord(SysVar.TInvTypeTable, "Invoice Detail Type Record") = True Then
                        ' The RowId is read while the row to delete is still current, so the
                        ' unlock can target it after Delete and Post.
                        Dim nRowId As Long = SysVar.TInvTypeTable.CurrentRow.RowId
                        SysVar.TInvTypeTable.Delete()
                        SysVar.TInvTypeTable.Post()
                        lDelCP = True
                        SysVar.TInvTypeTable.Unlock(nRowId)
                    Else
                        MsgBox("Invoice Detail Type Record Locked by Another User. CANNOT DELETE!", MsgBoxStyle.Critical, "Delete Invoice Detail Type Record")
                    End If
                End If
                cSearchType = Nothing

                If lDelCP Then
                    'reload the dataset
                    OpenDatabases(" ")
                    ' After the reload the grid may be empty; a negative Bookmark then blanks the
                    ' fields instead of reading a cell.
                    If DbGInvType.Bookmark < 0 Then
                        cInvType = ""
                        LoadInvTypeRec()
                    Else
                        cInvType = DbGInvType.Item(DbGInvType.Bookmark, 0).ToString
                        LoadInvTypeRec()
                    End If
                    MsgBox("Invoice Detail Type Record Deleted!", MsgBoxStyle.Critical, "Delete Invoice Detail Type Record")
                End If
            End If
            BtnSet(False)
        Else
            Return
        End If
    End Sub

    ''' <summary>
    ''' The code is read from the grid before the access check, so cInvType changes even when access
    ''' is refused.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If DbGInvType.Bookmark < 0 Then Return
        cInvType = DbGInvType.Item(DbGInvType.Bookmark, 0).ToString
        If ScrAccess(5, "W") = False Then Return

        lNewRec = False
        lAddErr = False
        LoadInvTypeRec()
        BtnSet(True)
        ' This must follow BtnSet(True), which enables both fields. It keeps the key field fixed
        ' while editing, and it also makes txtInvType_Validating skip its duplicate check.
        txtInvType.Enabled = False
        txtDescript.Focus()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' A new row comes from Insert; an edit first re-finds cInvType because the shared table's
    ''' current row may have moved since it was loaded. Both fields are written, posted and unlocked
    ''' by the current RowId, then the grid is rebuilt and HighlightRec reselects the code.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If lAddErr = True Then
            MsgBox("Error in Invoice Detail Type Code.  Please Re-Enter Invoice Detail Type", MsgBoxStyle.Critical, "Add Invoice Detail Type Record")
            Return
        End If

        If lNewRec = True Then
            SysVar.TInvTypeTable.Insert()
        Else
            'search in the "INVTYPE" table
            If SysVar.TInvTypeTable.Find("INVTYPE:" & PrepareStr(cInvType.ToString), "INVTYPE_INVTYPE", False, False) = False Then
                MsgBox("Invoice Detail Type Record Locked by Another User.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Invoice Detail Type Record")
                Return
            End If

            If LockRecord(SysVar.TInvTypeTable, "Invoice Detail Type Record") = False Then
                MsgBox("Invoice Detail Type record Locked by Another User.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Invoice Detail Type Record")
                Return
            End If
        End If

        SysVar.TInvTypeTable.PutString("InvType", txtInvType.Text.ToString.Trim.ToUpper)
        SysVar.TInvTypeTable.PutString("Descript", txtDescript.Text.ToString.Trim)
        SysVar.TInvTypeTable.Post()
        SysVar.TInvTypeTable.Unlock(SysVar.TInvTypeTable.CurrentRow.RowId)

        ' The code is taken from the text box for the highlight search after the grid is reloaded.
        cInvType = txtInvType.Text.ToString
        BtnSet(False)
        lNewRec = False
        OpenDatabases(" ")

        HighlightRec(cInvType.ToString)
    End Sub

    ''' <summary>
    ''' Filtering can change or empty the row under the cursor, so the fields are reloaded from
    ''' whatever row is now selected.
    ''' </summary>
    Private Sub DbGInvType_AfterFilter(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FilterEventArgs) Handles DbGInvType.AfterFilter
        If DbGInvType.Bookmark < 0 Then
            cInvType = ""
            LoadInvTypeRec()
        Else
            cInvType = DbGInvType.Item(DbGInvType.Bookmark, 0).ToString
            LoadInvTypeRec()
        End If
    End Sub

    ''' <summary>
    ''' Sorting moves rows, so the fields are refreshed from the row now under the cursor.
    ''' </summary>
    Private Sub DbGInvType_AfterSort(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FilterEventArgs) Handles DbGInvType.AfterSort
        If DbGInvType.Bookmark < 0 Then
            cInvType = ""
            LoadInvTypeRec()
        Else
            cInvType = DbGInvType.Item(DbGInvType.Bookmark, 0).ToString
            LoadInvTypeRec()
        End If
    End Sub

    ''' <summary>
    ''' The flag is cleared after each double-click, so the next close needs a fresh mouse-up on the
    ''' data area.
    ''' </summary>
    Private Sub DbGInvType_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGInvType.DoubleClick
        If lDClick = True Then
            BtnExit_Click(sender, e)
        End If
        lDClick = False
    End Sub

    Private Sub DbGInvType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbGInvType.KeyDown
        ' The form-level KeyDown handler leaves Enter to the grid, where it starts Edit.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub DbGInvType_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbGInvType.MouseUp
        If DbGInvType.PointAt(e.X, e.Y) = PointAtEnum.AtDataArea Then
            lDClick = True
        Else
            lDClick = False
        End If
    End Sub

    ''' <summary>
    ''' Reloads only when the row changes, so moving between columns of the same row does not repeat
    ''' the Find.
    ''' </summary>
    Private Sub DbGInvType_RowColChange(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.RowColChangeEventArgs) Handles DbGInvType.RowColChange
        Dim nLastRow As Integer = e.LastRow
        Dim nCurrentRow As Integer = DbGInvType.Row

        'if current row is less than zero then clear and load.  ontherwise, proceed.q
        If DbGInvType.Bookmark < 0 Then
            cInvType = ""
            LoadInvTypeRec()
        Else
            'if current row is not equal to last row then clear and load
            If nCurrentRow <> nLastRow Then
                cInvType = DbGInvType.Item(DbGInvType.Bookmark, 0).ToString
                LoadInvTypeRec()
            End If
        End If

        nCurrentRow = 0
        nLastRow = 0
    End Sub

    ''' <summary>
    ''' Searches the grid in a circle, starting after the current row and wrapping with Mod. For
    ''' example, with 5 rows and row 3 current, it checks 4, 0, 1 and 2, then stops at 3. When
    ''' nothing matches, the loop ends on the starting row, so the selection stays put. With a
    ''' single row the loop never runs.
    ''' </summary>
    Private Sub HighlightRec(ByVal cCode As String)
        Dim nTotRec As Integer
        Dim nCurrRow As Integer
        Dim nNextRow As Integer

        nTotRec = DbGInvType.Splits(0).Rows.Count
        If nTotRec = 0 Then Exit Sub
        nCurrRow = DbGInvType.Row
        nNextRow = (nCurrRow + 1) Mod nTotRec

        Do Until nNextRow = nCurrRow
            If DbGInvType.Item(nNextRow, 0).ToString.ToString.Trim = cCode.ToString.Trim Then Exit Do
            nNextRow = (nNextRow + 1) Mod nTotRec
        Loop

        DbGInvType.Row = nNextRow

        nTotRec = 0
        nCurrRow = 0
        nNextRow = 0
    End Sub

    Private Sub txtSchCode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSchCode.GotFocus
        txtSchCode.Text = ""
    End Sub

    ''' <summary>
    ''' Only a non-empty entry reloads the grid; leaving the box empty keeps the current list.
    ''' </summary>
    Private Sub txtSchCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchCode.Validating
        Dim cSrchStr As String

        cSrchStr = txtSchCode.Text.ToString.Trim
        If cSrchStr.ToString.Length > 0 Then
            OpenDatabases(cSrchStr.ToString)
        End If
        cSrchStr = Nothing
    End Sub

    ''' <summary>
    ''' The check runs only while the code field is enabled, which is only while adding, since Edit
    ''' disables it. A blank code or one already found on the INVTYPE_INVTYPE index sets lAddErr,
    ''' and a duplicate is cleared from the box. The Find also moves the table's current row.
    ''' </summary>
    Private Sub txtInvType_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtInvType.Validating
        Dim cValidStr As String

        If txtInvType.Enabled = False Then Exit Sub
        cValidStr = txtInvType.Text.ToString.Trim.ToUpper
        lAddErr = False

        'if control text has string, proceed to validation.  Otherwise, return error
        If cValidStr.ToString.Length > 0 Then
            'if string is less than 20, fill-in to 20 characters
            If cValidStr.ToString.Length < 20 Then
                cValidStr = FillInSpace(cValidStr.ToString, 20)
            End If

            If SysVar.TInvTypeTable.Find("INVTYPE:" & PrepareStr(cValidStr.ToString), "INVTYPE_INVTYPE", False, False) = True Then
                MsgBox("Invoice Detail Type Code already on file!", MsgBoxStyle.Critical, "Invoice Detail Type Code Validation")
                txtInvType.Text = ""
                lAddErr = True
            Else
                lAddErr = False
            End If
        Else
            MsgBox("Blank Invoice Detail Type Code. Please Enter a Unique Invoice Detail Type Code", MsgBoxStyle.Critical, "Invoice Detail Type Code Validation")
            lAddErr = True
        End If
        cValidStr = Nothing
    End Sub
End Class
