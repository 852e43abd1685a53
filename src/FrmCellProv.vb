Imports System
Imports System.Data
Imports VistaDB
Imports VistaDB.DDA
Imports VistaDB.Provider
Imports C1.Win.C1TrueDBGrid

''' <summary>
''' Cellular provider list (CELLPROV): the provider name a driver record picks, and the e-mail
''' gateway (ATSmtp, e.g. "@txt.example.com") that FrmText sends a driver's text messages through.
''' </summary>
Public Class FrmCellProv
    ''' <summary>
    ''' Key of the provider shown in the fields, taken from grid column 0. LoadCellProvRec pads it
    ''' in place to 20 characters, and btnSave searches with that padded value.
    ''' </summary>
    Dim cCellProv As String
    ''' <summary>
    ''' True from Add until Save or Cancel. It makes LoadCellProvRec clear the fields instead of
    ''' searching, and makes btnSave Insert instead of finding and locking.
    ''' </summary>
    Dim lNewRec As Boolean
    ''' <summary>
    ''' Set by txtCellProv_Validating for a blank or duplicate name; while it is True, btnSave
    ''' refuses to write.
    ''' </summary>
    Dim lAddErr As Boolean
    ''' <summary>
    ''' The grid's data source, replaced by a new DataSet on every OpenDatabases call.
    ''' </summary>
    Dim dsCellProv As DataSet

    ''' <summary>
    ''' Reloads the grid, filtered by a name prefix or unfiltered. On any error the user can Retry,
    ''' which repeats the whole query, or Cancel, which leaves the grid bound to the previous data.
    ''' </summary>
    Private Sub OpenDatabases(ByVal cSearch As String)
        Dim lRetry As Boolean = True
        Dim TSql As VistaDBDataAdapter
        Dim cSrchStr As String

        ' Callers pass " " for the full list; trimming makes it empty, which selects the
        ' unfiltered query.
        cSrchStr = cSearch.ToString.Trim.ToUpper
        Do While lRetry = True
            Try
                TSql = New VistaDBDataAdapter
                If cSrchStr.ToString.Trim.Length > 0 Then
                    ' Prefix match: "RO" becomes "RO%".
                    TSql.SelectCommand = New VistaDBCommand("SELECT CELLPROVIDER, COMPANY, ATSMTP FROM CELLPROV WHERE CELLPROVIDER LIKE @SrchStr ORDER BY CELLPROVIDER", SysVar.TCon)
                    ' The search text is passed as a parameter, not pasted into the SQL. It is
                    ' uppercased, like the names btnSave stores.
                    TSql.SelectCommand.Parameters.AddWithValue("@SrchStr", cSrchStr.ToString & "%")
                Else
                    TSql.SelectCommand = New VistaDBCommand("SELECT CELLPROVIDER, COMPANY, ATSMTP FROM CELLPROV ORDER BY CELLPROVIDER", SysVar.TCon)
                End If
                dsCellProv = New DataSet
                TSql.Fill(dsCellProv, "CELLPROV")
                DbGCellProv.SetDataBinding(dsCellProv, "CELLPROV", True)
                lRetry = False
                TSql.Dispose()
                TSql = Nothing
            Catch tErr As Exception
                If MsgBox(tErr.Message, MsgBoxStyle.RetryCancel Or MsgBoxStyle.Critical, "Cellular Provider Database Connection - SQL Error") = MsgBoxResult.Cancel Then lRetry = False
            End Try
        Loop
        cSrchStr = Nothing
        lRetry = False
    End Sub

    Private Sub LoadCellProvRec()
        ' For a new record, the fields are only cleared and the table is not searched.
        If lNewRec = True Then
            txtCellProv.Text = ""
            txtCompany.Text = ""
            txtATSmtp.Text = ""
            Return
        End If

        ' The padding is written back into cCellProv. A later Save's Find therefore uses the same
        ' 20-character key, e.g. "ABC" followed by 17 spaces.
        cCellProv = cCellProv.ToString.Trim.ToUpper
        If cCellProv.ToString.Length < 20 Then cCellProv = FillInSpace(cCellProv.ToString, 20)
        ' When the key is not found, for example an empty grid giving "", all three fields are
        ' cleared.
        If SysVar.TCellProvTable.Find("CELLPROVIDER:" & PrepareStr(cCellProv.ToString), "CELLPROV_CELLPROVIDER", False, False) = True Then
            txtCellProv.Text = GetStrData(SysVar.TCellProvTable, "CellProvider").ToString.Trim
            txtCompany.Text = GetStrData(SysVar.TCellProvTable, "Company").ToString.Trim
            txtATSmtp.Text = GetStrData(SysVar.TCellProvTable, "ATSmtp").ToString.Trim
        Else
            txtCellProv.Text = ""
            txtCompany.Text = ""
            txtATSmtp.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' True puts the form in edit mode: the Save and Cancel buttons show and the fields open. False
    ''' returns it to browsing the list.
    ''' </summary>
    Private Sub BtnSet(ByVal lSet As Boolean)
        btnEdit.Enabled = Not (lSet)
        btnAdd.Enabled = Not (lSet)
        btnDel.Enabled = Not (lSet)
        ' With the grid disabled during an edit, RowColChange cannot fire to change cCellProv or
        ' reload the fields under the user.
        DbGCellProv.Enabled = Not (lSet)
        btnSave.Visible = lSet
        btnCancel.Visible = lSet
        btnBrowse.Enabled = Not (lSet)

        txtCellProv.Enabled = lSet
        txtCompany.Enabled = lSet
        txtATSmtp.Enabled = lSet
    End Sub

    Private Sub FrmCellProv_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        cCellProv = Nothing
        lNewRec = Nothing
        lAddErr = Nothing
        dsCellProv = Nothing

        GC.Collect()
    End Sub

    Private Sub FrmCellProv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyPreview is on, so Enter moves to the next control like Tab in every field.
        If e.KeyCode = System.Windows.Forms.Keys.Enter AndAlso Not DbGCellProv.ContainsFocus Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub FrmCellProv_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtCellProv, "Enter Cellular Provider Name")
        ToolTip.SetToolTip(btnAdd, "Add New Cellular Provider Record")
        ToolTip.SetToolTip(btnEdit, "Edit Selected Cellular Provider Record")
        ToolTip.SetToolTip(btnDel, "Delete Selected Cellular Provider Record")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Cellular Provider Screen")
        ToolTip.SetToolTip(btnBrowse, "View All Cellular Provider Records")
        ToolTip.SetToolTip(txtCompany, "Enter Cellular Provider Company Name")
        ToolTip.SetToolTip(txtATSmtp, "Enter the E-Mail Gateway for Text Messages, e.g. @txt.provider.com")
        ToolTip.SetToolTip(btnSave, "Save Changes / Addition to Cellular Provider Record")
        ToolTip.SetToolTip(btnCancel, "Cancel Addition / Changes")

        cCellProv = ""
        lNewRec = False
        BtnSet(False)
        ' " " loads every provider, as View All does.
        OpenDatabases(" ")
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Checks the user's rights for screen group 5 (the number of EnumScrId.Terminal_Setup)
        ' with "W" before any change; Edit and Delete make the same check.
        If ScrAccess(5, "W") = False Then Return
        BtnSet(True)
        ' lNewRec is set before LoadCellProvRec, so that call clears the fields instead of loading
        ' the selected row.
        lNewRec = True
        lAddErr = False
        LoadCellProvRec()
        ' Focus goes to the name box, so its Validating check runs when the user leaves it.
        txtCellProv.Focus()
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        OpenDatabases(" ")
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' lNewRec is cleared first, so LoadCellProvRec reloads the stored record for cCellProv. An
        ' abandoned add has written nothing, since Insert happens only in Save.
        lNewRec = False
        LoadCellProvRec()
        BtnSet(False)
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim cSearchProv As String
        Dim lDelCP As Boolean = False

        lNewRec = False
        ' A Bookmark below zero means no row is selected, for example when the list is empty.
        If DbGCellProv.Bookmark < 0 Then Return
        If ScrAccess(5, "W") = False Then Return

        If MsgBox("Delete Cellular Provider Record Selected?", MsgBoxStyle.YesNo, "Delete Cellular Provider Record") = MsgBoxResult.Yes Then
            ' Column 0 holds the provider name; it is padded to 20 characters to match the stored
            ' key.
            cSearchProv = FillInSpace(DbGCellProv.Item(DbGCellProv.Bookmark, 0).ToString.Trim, 20)

            ' A provider still named on a driver record is not deleted.
            If SysVar.TDriverTable.Find("CELLPROVIDER:" & PrepareStr(cSearchProv.ToString), "DRIVER_CELLPROVIDER", False, False) = True Then
                MsgBox("Cellular Provider Linked to Driver Records. Cannot Delete!", MsgBoxStyle.Critical, "Delete Cellular Provider Record")
                Return
            End If

            If SysVar.TCellProvTable.Find("CELLPROVIDER:" & PrepareStr(cSearchProv.ToString), "CELLPROV_CELLPROVIDER", False, False) = True Then
                If LockRecord(SysVar.TCellProvTable, "Cellular Provider Record") = True Then
                    ' The row id is taken before Delete, so Unlock is given the id of the row that
                    ' was removed.
                    Dim nRowId As Long = SysVar.TCellProvTable.CurrentRow.RowId
                    SysVar.TCellProvTable.Delete()
                    SysVar.TCellProvTable.Post()
                    lDelCP = True
                    SysVar.TCellProvTable.Unlock(nRowId)
                Else
                    MsgBox("Cellular Provider Record Locked by Another User. CANNOT DELETE!", MsgBoxStyle.Critical, "Delete Cellular Provider Record")
                End If
            End If
            cSearchProv = Nothing

            If lDelCP Then
                OpenDatabases(" ")
                ' After the reload, the fields follow whichever row the grid now selects, or are
                ' cleared when the list is empty.
                If DbGCellProv.Bookmark < 0 Then cCellProv = "" Else cCellProv = DbGCellProv.Item(DbGCellProv.Bookmark, 0).ToString
                LoadCellProvRec()
                MsgBox("Cellular Provider Record Deleted!", MsgBoxStyle.Critical, "Delete Cellular Provider Record")
            End If
        End If
        ' Browse mode is restored on every path that passes the rights check, including a No
        ' answer or a failed lock.
        BtnSet(False)
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If DbGCellProv.Bookmark < 0 Then Return
        cCellProv = DbGCellProv.Item(DbGCellProv.Bookmark, 0).ToString
        If ScrAccess(5, "W") = False Then Return

        lNewRec = False
        lAddErr = False
        LoadCellProvRec()
        BtnSet(True)
        ' The provider name is the record key and cannot change on edit.
        txtCellProv.Enabled = False
        txtCompany.Focus()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' An add inserts a new row without taking a lock. An edit must first find the record by its
    ''' padded key and lock it. Both paths then write the three fields, Post, and Unlock the current
    ''' row.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' lAddErr is set by txtCellProv_Validating when the name is blank or already on file.
        If lAddErr = True Or txtCellProv.Text.ToString.Trim.Length = 0 Then
            MsgBox("Error in Cellular Provider Name.  Please Re-Enter Cellular Provider", MsgBoxStyle.Critical, "Add Cellular Provider Record")
            Return
        End If

        If lNewRec = True Then
            SysVar.TCellProvTable.Insert()
        Else
            ' cCellProv is still the padded key set by LoadCellProvRec when the edit began.
            If SysVar.TCellProvTable.Find("CELLPROVIDER:" & PrepareStr(cCellProv.ToString), "CELLPROV_CELLPROVIDER", False, False) = False Then
                MsgBox("Cellular Provider Record not on File.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Cellular Provider Record")
                Return
            End If

            If LockRecord(SysVar.TCellProvTable, "Cellular Provider Record") = False Then
                MsgBox("Cellular Provider record Locked by Another User.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Cellular Provider Record")
                Return
            End If
        End If

        ' Names are stored trimmed and uppercased, as the driver record and SelVdb store them.
        SysVar.TCellProvTable.PutString("CellProvider", txtCellProv.Text.ToString.Trim.ToUpper)
        SysVar.TCellProvTable.PutString("Company", txtCompany.Text.ToString.Trim)
        SysVar.TCellProvTable.PutString("ATSmtp", txtATSmtp.Text.ToString.Trim)
        SysVar.TCellProvTable.Post()
        SysVar.TCellProvTable.Unlock(SysVar.TCellProvTable.CurrentRow.RowId)

        ' HighlightRec compares trimmed text, so the typed name is kept here to reselect the saved
        ' row after the reload.
        cCellProv = txtCellProv.Text.ToString
        BtnSet(False)
        lNewRec = False
        OpenDatabases(" ")

        HighlightRec(cCellProv.ToString)
    End Sub

    Private Sub DbGCellProv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbGCellProv.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter on the grid opens the selected row for editing. The form's KeyDown leaves the
            ' grid alone, so this handler receives the key.
            btnEdit_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Keeps the fields in step with the selected grid row while browsing.
    ''' </summary>
    Private Sub DbGCellProv_RowColChange(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.RowColChangeEventArgs) Handles DbGCellProv.RowColChange
        If DbGCellProv.Bookmark < 0 Then
            cCellProv = ""
        Else
            cCellProv = DbGCellProv.Item(DbGCellProv.Bookmark, 0).ToString
        End If
        LoadCellProvRec()
    End Sub

    ''' <summary>
    ''' Moves the grid selection to the row whose column 0 equals cCode. With 5 rows and the current
    ''' row at 3, rows 4, 0, 1 and 2 are tried; if none matches, the loop ends back at 3 and the
    ''' selection stays where it was.
    ''' </summary>
    Private Sub HighlightRec(ByVal cCode As String)
        Dim nTotRec As Integer
        Dim nCurrRow As Integer
        Dim nNextRow As Integer

        nTotRec = DbGCellProv.Splits(0).Rows.Count
        If nTotRec = 0 Then Return
        nCurrRow = DbGCellProv.Row
        nNextRow = (nCurrRow + 1) Mod nTotRec

        ' The search starts on the row after the current one and wraps around to it.
        Do Until nNextRow = nCurrRow
            If DbGCellProv.Item(nNextRow, 0).ToString.Trim = cCode.ToString.Trim Then Exit Do
            nNextRow = (nNextRow + 1) Mod nTotRec
        Loop

        DbGCellProv.Row = nNextRow
    End Sub

    Private Sub txtSchCode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSchCode.GotFocus
        ' The search box is emptied on entry, so each search starts from fresh text.
        txtSchCode.Text = ""
    End Sub

    Private Sub txtSchCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchCode.Validating
        ' A blank search leaves the current list as it is. View All reloads every provider.
        If txtSchCode.Text.ToString.Trim.Length > 0 Then
            OpenDatabases(txtSchCode.Text.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Only a name that is not yet on file is accepted. Edit disables this box, so on an edit the
    ''' check returns at once.
    ''' </summary>
    Private Sub txtCellProv_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCellProv.Validating
        Dim cValidStr As String

        ' Only a name being typed is checked; a disabled box (browsing) holds no entry.
        If txtCellProv.Enabled = False Then Exit Sub
        cValidStr = txtCellProv.Text.ToString.Trim.ToUpper
        lAddErr = False

        If cValidStr.ToString.Length > 0 Then
            ' The typed name is padded like the stored key before the lookup.
            If cValidStr.ToString.Length < 20 Then cValidStr = FillInSpace(cValidStr.ToString, 20)

            If SysVar.TCellProvTable.Find("CELLPROVIDER:" & PrepareStr(cValidStr.ToString), "CELLPROV_CELLPROVIDER", False, False) = True Then
                MsgBox("Cellular Provider already on file!", MsgBoxStyle.Critical, "Cellular Provider Validation")
                ' Clearing the box also makes Save's blank-name test fail, even if lAddErr were
                ' reset.
                txtCellProv.Text = ""
                lAddErr = True
            End If
        Else
            MsgBox("Blank Cellular Provider. Please Enter a Unique Cellular Provider Name", MsgBoxStyle.Critical, "Cellular Provider Validation")
            lAddErr = True
        End If
        cValidStr = Nothing
    End Sub
End Class
