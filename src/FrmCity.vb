Imports System
Imports System.Data
Imports VistaDB
Imports VistaDB.DDA
Imports VistaDB.Provider
Imports C1.Win.C1TrueDBGrid

''' <summary>
''' City code list (CITY): each city name with its numeric code (ID). A new city takes the next
''' free ID; only the name is edited.
''' </summary>
Public Class FrmCity
    ''' <summary>
    ''' ID of the city shown in the name box, or 0 when no row is selected. For an add, btnSave
    ''' replaces it with the newly assigned ID.
    ''' </summary>
    Dim nCityId As Long
    ''' <summary>
    ''' True from Add until Save or Cancel; it makes LoadCityRec clear the name and btnSave assign a
    ''' new ID.
    ''' </summary>
    Dim lNewRec As Boolean
    ''' <summary>
    ''' Set by txtCityName_Validating for a blank or duplicate name; while it is True, btnSave
    ''' refuses to write.
    ''' </summary>
    Dim lAddErr As Boolean
    Dim dsCity As DataSet

    ''' <summary>
    ''' Same reload-with-retry as the provider screen. A Cancel after an error keeps the previous
    ''' grid data.
    ''' </summary>
    Private Sub OpenDatabases(ByVal cSearch As String)
        Dim lRetry As Boolean = True
        Dim TSql As VistaDBDataAdapter
        Dim cSrchStr As String

        cSrchStr = cSearch.ToString.Trim.ToUpper
        Do While lRetry = True
            Try
                TSql = New VistaDBDataAdapter
                If cSrchStr.ToString.Trim.Length > 0 Then
                    ' Prefix match: "TOR" becomes "TOR%".
                    TSql.SelectCommand = New VistaDBCommand("SELECT ID, CITYNAME FROM CITY WHERE CITYNAME LIKE @SrchStr ORDER BY CITYNAME", SysVar.TCon)
                    TSql.SelectCommand.Parameters.AddWithValue("@SrchStr", cSrchStr.ToString & "%")
                Else
                    TSql.SelectCommand = New VistaDBCommand("SELECT ID, CITYNAME FROM CITY ORDER BY CITYNAME", SysVar.TCon)
                End If
                dsCity = New DataSet
                TSql.Fill(dsCity, "CITY")
                DbGCity.SetDataBinding(dsCity, "CITY", True)
                lRetry = False
                TSql.Dispose()
                TSql = Nothing
            Catch tErr As Exception
                If MsgBox(tErr.Message, MsgBoxStyle.RetryCancel Or MsgBoxStyle.Critical, "City Code Database Connection - SQL Error") = MsgBoxResult.Cancel Then lRetry = False
            End Try
        Loop
        cSrchStr = Nothing
        lRetry = False
    End Sub

    Private Sub LoadCityRec()
        ' For a new record, the name is only cleared and the table is not searched.
        If lNewRec = True Then
            txtCityName.Text = ""
            Return
        End If

        ' City keys are numeric, so the search key is "ID:" followed by the number, e.g. "ID:12",
        ' with no padding.
        If SysVar.TCityTable.Find("ID:" & nCityId, "CITY_ID", False, False) = True Then
            txtCityName.Text = GetStrData(SysVar.TCityTable, "CityName").ToString.Trim
        Else
            txtCityName.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' True puts the form in edit mode: the Save and Cancel buttons show and the name opens. False
    ''' returns it to browsing the list.
    ''' </summary>
    Private Sub BtnSet(ByVal lSet As Boolean)
        btnEdit.Enabled = Not (lSet)
        btnAdd.Enabled = Not (lSet)
        btnDel.Enabled = Not (lSet)
        ' Disabling the grid stops RowColChange from replacing nCityId while a name is being
        ' edited.
        DbGCity.Enabled = Not (lSet)
        btnSave.Visible = lSet
        btnCancel.Visible = lSet
        btnBrowse.Enabled = Not (lSet)

        txtCityName.Enabled = lSet
    End Sub

    ''' <summary>The ID of the selected grid row (column 0), 0 when none is selected.</summary>
    Private Function SelectedId() As Long
        If DbGCity.Bookmark < 0 Then Return 0
        ' Val reads the leading number of the cell text, e.g. "12" gives 12; text with no leading
        ' digits gives 0.
        Return CLng(Val(DbGCity.Item(DbGCity.Bookmark, 0).ToString))
    End Function

    Private Sub FrmCity_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        nCityId = 0
        lNewRec = Nothing
        lAddErr = Nothing
        dsCity = Nothing

        GC.Collect()
    End Sub

    Private Sub FrmCity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyPreview is on, so Enter moves to the next control like Tab in every field.
        If e.KeyCode = System.Windows.Forms.Keys.Enter AndAlso Not DbGCity.ContainsFocus Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub FrmCity_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtCityName, "Enter City Name")
        ToolTip.SetToolTip(btnAdd, "Add New City Record")
        ToolTip.SetToolTip(btnEdit, "Edit Selected City Record")
        ToolTip.SetToolTip(btnDel, "Delete Selected City Record")
        ToolTip.SetToolTip(BtnExit, "Close and Exit City Code Screen")
        ToolTip.SetToolTip(btnBrowse, "View All City Records")
        ToolTip.SetToolTip(btnSave, "Save Changes / Addition to City Record")
        ToolTip.SetToolTip(btnCancel, "Cancel Addition / Changes")

        nCityId = 0
        lNewRec = False
        BtnSet(False)
        OpenDatabases(" ")
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Same group-5 "W" rights check as Edit and Delete.
        If ScrAccess(5, "W") = False Then Return
        BtnSet(True)
        lNewRec = True
        lAddErr = False
        LoadCityRec()
        txtCityName.Focus()
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        OpenDatabases(" ")
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' With lNewRec cleared, LoadCityRec reloads the stored name for nCityId. An abandoned add
        ' wrote nothing, since Insert happens only in Save.
        lNewRec = False
        LoadCityRec()
        BtnSet(False)
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim lDelCP As Boolean = False

        lNewRec = False
        If DbGCity.Bookmark < 0 Then Return
        If ScrAccess(5, "W") = False Then Return

        If MsgBox("Delete City Record Selected?", MsgBoxStyle.YesNo, "Delete City Record") = MsgBoxResult.Yes Then
            ' The record to delete is found by the selected row's ID, not by its name.
            If SysVar.TCityTable.Find("ID:" & SelectedId(), "CITY_ID", False, False) = True Then
                If LockRecord(SysVar.TCityTable, "City Record") = True Then
                    ' Read before Delete, so Unlock gets the id of the removed row.
                    Dim nRowId As Long = SysVar.TCityTable.CurrentRow.RowId
                    SysVar.TCityTable.Delete()
                    SysVar.TCityTable.Post()
                    lDelCP = True
                    SysVar.TCityTable.Unlock(nRowId)
                Else
                    MsgBox("City Record Locked by Another User. CANNOT DELETE!", MsgBoxStyle.Critical, "Delete City Record")
                End If
            End If

            If lDelCP Then
                OpenDatabases(" ")
                ' After the reload, nCityId follows the new selection; SelectedId gives 0 when no
                ' row remains.
                nCityId = SelectedId()
                LoadCityRec()
                MsgBox("City Record Deleted!", MsgBoxStyle.Critical, "Delete City Record")
            End If
        End If
        ' Browse mode is restored on every path that passes the rights check.
        BtnSet(False)
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If DbGCity.Bookmark < 0 Then Return
        ' nCityId is set before the rights check, so a refused edit still changes it.
        nCityId = SelectedId()
        If ScrAccess(5, "W") = False Then Return

        lNewRec = False
        lAddErr = False
        LoadCityRec()
        BtnSet(True)
        txtCityName.Focus()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' lAddErr is set by txtCityName_Validating when the name is blank or already on file.
        If lAddErr = True Or txtCityName.Text.ToString.Trim.Length = 0 Then
            MsgBox("Error in City Name.  Please Re-Enter City Name", MsgBoxStyle.Critical, "Add City Record")
            Return
        End If

        If lNewRec = True Then
            ' The next ID follows the highest on file (CITY_ID order).
            SysVar.TCityTable.ActiveIndex = "CITY_ID"
            ' Last on the CITY_ID order lands on the highest ID, e.g. 41 gives 42. An empty table
            ' reports EndOfTable, and the first city gets 1.
            SysVar.TCityTable.Last()
            If SysVar.TCityTable.EndOfTable Then
                nCityId = 1
            Else
                nCityId = GetInt64Data(SysVar.TCityTable, "Id") + 1
            End If
            ' The new row gets the ID just computed; only the name is written after it, on both
            ' paths.
            SysVar.TCityTable.Insert()
            SysVar.TCityTable.PutInt64("Id", nCityId)
        Else
            If SysVar.TCityTable.Find("ID:" & nCityId, "CITY_ID", False, False) = False Then
                MsgBox("City Record not on File.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to City Record")
                Return
            End If

            If LockRecord(SysVar.TCityTable, "City Record") = False Then
                MsgBox("City record Locked by Another User.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to City Record")
                Return
            End If
        End If

        ' Names are stored trimmed and uppercased, which is also the form the validation lookup
        ' searches for.
        SysVar.TCityTable.PutString("CityName", txtCityName.Text.ToString.Trim.ToUpper)
        SysVar.TCityTable.Post()
        ' Releases the lock taken for an edit; an inserted row goes through the same call.
        SysVar.TCityTable.Unlock(SysVar.TCityTable.CurrentRow.RowId)

        BtnSet(False)
        lNewRec = False
        OpenDatabases(" ")

        ' nCityId is the new ID after an add or the edited ID after a change, so the saved row is
        ' selected again.
        HighlightRec(nCityId)
    End Sub

    Private Sub DbGCity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbGCity.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub DbGCity_RowColChange(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.RowColChangeEventArgs) Handles DbGCity.RowColChange
        ' Keeps nCityId and the name box in step with the selected row.
        nCityId = SelectedId()
        LoadCityRec()
    End Sub

    ''' <summary>
    ''' Selects the row whose column 0 has the value nId. It walks forward from the row after the
    ''' current one, wrapping at the end, and leaves the selection unchanged when no row matches.
    ''' </summary>
    Private Sub HighlightRec(ByVal nId As Long)
        Dim nTotRec As Integer
        Dim nCurrRow As Integer
        Dim nNextRow As Integer

        nTotRec = DbGCity.Splits(0).Rows.Count
        If nTotRec = 0 Then Return
        nCurrRow = DbGCity.Row
        nNextRow = (nCurrRow + 1) Mod nTotRec

        ' The search starts on the row after the current one and wraps around to it.
        Do Until nNextRow = nCurrRow
            ' Val turns the cell text into a number so it can be compared with the Long ID.
            If Val(DbGCity.Item(nNextRow, 0).ToString) = nId Then Exit Do
            nNextRow = (nNextRow + 1) Mod nTotRec
        Loop

        DbGCity.Row = nNextRow
    End Sub

    Private Sub txtSchCode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSchCode.GotFocus
        ' The search box is emptied on entry, so each search starts from fresh text.
        txtSchCode.Text = ""
    End Sub

    Private Sub txtSchCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchCode.Validating
        ' A blank search leaves the current list as it is. View All reloads every city.
        If txtSchCode.Text.ToString.Trim.Length > 0 Then
            OpenDatabases(txtSchCode.Text.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the provider name, the city name stays editable on Edit, so this check runs for both
    ''' adds and edits.
    ''' </summary>
    Private Sub txtCityName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCityName.Validating
        Dim cValidStr As String

        ' Only a name being typed is checked; a disabled box (browsing) holds no entry.
        If txtCityName.Enabled = False Then Exit Sub
        cValidStr = txtCityName.Text.ToString.Trim.ToUpper
        lAddErr = False

        If cValidStr.ToString.Length > 0 Then
            ' Another city of the same name is a duplicate; the city being edited is not.
            If SysVar.TCityTable.Find("CITYNAME:" & PrepareStr(cValidStr.ToString), "CITY_CITYNAME", False, False) = True Then
                ' When editing ID 7 "TORONTO" and keeping the name, the lookup finds ID 7 itself
                ' and no error is raised. Adding "TORONTO" when it is already on file always
                ' fails, whatever nCityId holds.
                If GetInt64Data(SysVar.TCityTable, "Id") <> nCityId Or lNewRec = True Then
                    MsgBox("City Name already on file!", MsgBoxStyle.Critical, "City Name Validation")
                    ' Clearing the box also makes Save's blank-name test fail.
                    txtCityName.Text = ""
                    lAddErr = True
                End If
            End If
        Else
            MsgBox("Blank City Name. Please Enter a Unique City Name", MsgBoxStyle.Critical, "City Name Validation")
            lAddErr = True
        End If
        cValidStr = Nothing
    End Sub
End Class
