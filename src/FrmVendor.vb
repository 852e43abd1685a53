Imports VistaDB.Provider
Imports C1.Win.C1TrueDBGrid

''' <summary>
''' Vendor list with in-form editing: the grid lists the vendors and the boxes below it show the
''' vendor highlighted; Add and Edit open the boxes, Save writes them back.
''' </summary>
Public Class FrmVendor
    ''' <summary>
    ''' Code of the vendor the boxes show. It is set from grid column 0 on load, on a row change, on
    ''' edit and on delete, and from txtVendor after a save. LoadVendorRec rewrites it in upper case
    ''' and padded to 20, which is the form btnSave's Find uses.
    ''' </summary>
    Dim cVendor As String
    ''' <summary>
    ''' True from Add until Save or Cancel. While it is set, LoadVendorRec fills in defaults and
    ''' Save inserts instead of updating.
    ''' </summary>
    Dim lNewRec As Boolean
    ''' <summary>
    ''' Cleared by Add, Edit and each run of the code check. While it is True, Save writes nothing.
    ''' </summary>
    Dim lAddErr As Boolean
    ''' <summary>
    ''' The DataSet the grid is bound to; each OpenDatabases call replaces it.
    ''' </summary>
    Dim dsVendor As DataSet
    ''' <summary>
    ''' Armed by a mouse-up on a data row; DbGVend_DoubleClick reads it and clears it.
    ''' </summary>
    Dim lDClick As Boolean

    ''' <summary>
    ''' Fills a new DataSet from VENDOR, with an optional prefix filter on the code, and rebinds the
    ''' grid. On an error the message box offers Retry, which runs the query again, while Cancel
    ''' leaves the grid bound as it was.
    ''' </summary>
    Private Sub OpenDatabases(ByVal cSearch As String)
        Dim lRetry As Boolean = True
        Dim TSql As VistaDBDataAdapter
        Dim cSrchStr As String
        ' Column 0 is the vendor code: edit, delete and HighlightRec read it by index.
        Dim cFields As String = "VENDOR, NAME, ADDR1, CITY, PROVINCE, POSTALCODE"

        ' Only the search text is upper-cased; the VENDOR column is compared as stored.
        cSrchStr = cSearch.ToString.Trim.ToUpper
        Do While lRetry = True
            Try
                TSql = New VistaDBDataAdapter
                If cSrchStr.ToString.Trim.Length > 0 Then
                    TSql.SelectCommand = New VistaDBCommand("SELECT " & cFields & " FROM VENDOR Where VENDOR Like @SrchStr ORDER BY VENDOR", SysVar.TCon)
                    ' Adding the wildcard makes this a prefix match, so "AB" becomes "AB%".
                    TSql.SelectCommand.Parameters.AddWithValue("@SrchStr", cSrchStr.ToString & "%")
                Else
                    TSql.SelectCommand = New VistaDBCommand("SELECT " & cFields & " FROM VENDOR ORDER BY VENDOR", SysVar.TCon)
                End If
                dsVendor = New DataSet
                TSql.Fill(dsVendor, "VENDOR")
                DbGVend.SetDataBinding(dsVendor, "VENDOR", True)
                lRetry = False
                TSql.Dispose()
                TSql = Nothing
            Catch tErr As Exception
                If MsgBox(tErr.Message, MsgBoxStyle.RetryCancel Or MsgBoxStyle.Critical, "Vendor Database Connection - SQL Error") = MsgBoxResult.Cancel Then lRetry = False
            End Try
        Loop
        cSrchStr = Nothing
        cFields = Nothing
        lRetry = False
    End Sub

    ''' <summary>
    ''' Fills the boxes from one of three sources: defaults for a new record, the VENDOR row
    ''' matching cVendor, or blanks when that code is not on file (which includes an empty cVendor).
    ''' </summary>
    Private Sub LoadVendorRec()
        ' For a new record, the fields are only cleared and the table is not searched.
        If lNewRec = True Then
            txtVendor.Text = ""
            txtName.Text = ""
            txtAddr1.Text = ""
            txtAddr2.Text = ""
            txtCity.Text = ""
            ' New vendors default to province BC, with GST charged and PST not.
            txtProvince.Text = "BC"
            txtPostalCode.Text = ""
            ChkChgGst.Checked = True
            ChkChgPst.Checked = False
            Return
        End If

        ' cVendor itself is changed here, so after this call it holds the upper-cased, padded key.
        cVendor = cVendor.ToString.Trim.ToUpper
        ' Index keys are matched at the 20-character width of the code.
        If cVendor.ToString.Length < 20 Then cVendor = FillInSpace(cVendor.ToString, 20)
        If SysVar.TVendorTable.Find("VENDOR:" & PrepareStr(cVendor.ToString), "VENDOR_VENDOR", False, False) = True Then
            txtVendor.Text = GetStrData(SysVar.TVendorTable, "Vendor").ToString.Trim
            txtName.Text = GetStrData(SysVar.TVendorTable, "Name").ToString.Trim
            txtAddr1.Text = GetStrData(SysVar.TVendorTable, "Addr1").ToString.Trim
            txtAddr2.Text = GetStrData(SysVar.TVendorTable, "Addr2").ToString.Trim
            txtCity.Text = GetStrData(SysVar.TVendorTable, "City").ToString.Trim
            txtProvince.Text = GetStrData(SysVar.TVendorTable, "Province").ToString.Trim
            txtPostalCode.Text = GetStrData(SysVar.TVendorTable, "PostalCode").ToString.Trim
            ChkChgGst.Checked = GetBooleanData(SysVar.TVendorTable, "ChgGst")
            ChkChgPst.Checked = GetBooleanData(SysVar.TVendorTable, "ChgPst")
        Else
            ' When the code is not found, every box is emptied and both taxes are unticked, unlike
            ' the defaults a new record gets.
            txtVendor.Text = ""
            txtName.Text = ""
            txtAddr1.Text = ""
            txtAddr2.Text = ""
            txtCity.Text = ""
            txtProvince.Text = ""
            txtPostalCode.Text = ""
            ChkChgGst.Checked = False
            ChkChgPst.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' True puts the form in edit mode: the Save and Cancel buttons show and the fields open. False
    ''' returns it to browsing the list.
    ''' </summary>
    Private Sub BtnSet(ByVal lSet As Boolean)
        ' The list buttons are always the inverse of the edit fields, so only one of the two sets
        ' can be used at a time.
        btnEdit.Enabled = Not (lSet)
        btnAdd.Enabled = Not (lSet)
        btnDel.Enabled = Not (lSet)
        ' While editing, the grid is disabled so a change of selection cannot replace cVendor
        ' before Save.
        DbGVend.Enabled = Not (lSet)
        ' Save and Cancel are hidden, not just disabled, while the form is browsing.
        btnSave.Visible = lSet
        btnCancel.Visible = lSet
        btnBrowse.Enabled = Not (lSet)

        ' The code box is opened here even for an edit; btnEdit_Click closes it again after this
        ' call.
        txtVendor.Enabled = lSet
        txtName.Enabled = lSet
        txtAddr1.Enabled = lSet
        txtAddr2.Enabled = lSet
        txtCity.Enabled = lSet
        txtProvince.Enabled = lSet
        txtPostalCode.Enabled = lSet
        ChkChgGst.Enabled = lSet
        ChkChgPst.Enabled = lSet
    End Sub

    ''' <summary>
    ''' Only the form's fields are reset; nothing is written to the tables when the form closes.
    ''' </summary>
    Private Sub FrmVendor_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        cVendor = Nothing
        lNewRec = Nothing
        lAddErr = Nothing
        dsVendor = Nothing
        lDClick = Nothing

        GC.Collect()
    End Sub

    Private Sub FrmVendor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyPreview is on, so Enter moves to the next control like Tab in every field.
        If e.KeyCode = System.Windows.Forms.Keys.Enter AndAlso Not DbGVend.ContainsFocus Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub FrmVendor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtVendor, "Enter Unique Vendor Code")
        ToolTip.SetToolTip(txtSchCode, "Enter Vendor Code you are looking for")
        ToolTip.SetToolTip(btnAdd, "Add New Vendor Record")
        ToolTip.SetToolTip(btnEdit, "Edit Selected Vendor Record")
        ToolTip.SetToolTip(btnDel, "Delete Selected Vendor Record")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Vendor Screen")
        ToolTip.SetToolTip(btnBrowse, "View All Vendor Records")
        ToolTip.SetToolTip(btnSave, "Save Changes / Addition to Vendor Record")
        ToolTip.SetToolTip(btnCancel, "Cancel Addition / Changes")

        ' The check box captions take their tax names from GetTaxText for today's date.
        ChkChgGst.Text = "Charge " & GetTaxText("GST", Now.Date).ToString.Trim
        ChkChgPst.Text = "Charge " & GetTaxText("PST", Now.Date).ToString.Trim
        ' Typing in these boxes is upper-cased as it is entered, so saved codes match the
        ' upper-cased searches and lookups.
        txtSchCode.CharacterCasing = CharacterCasing.Upper
        txtVendor.CharacterCasing = CharacterCasing.Upper
        txtProvince.CharacterCasing = CharacterCasing.Upper
        txtPostalCode.CharacterCasing = CharacterCasing.Upper

        cVendor = ""
        lDClick = False
        lNewRec = False
        ' The form starts in browse mode with every edit field locked.
        BtnSet(False)
        ' A single space trims to an empty string, so this loads every vendor.
        OpenDatabases(" ")
        ' When at least one vendor is listed, the highlighted row is loaded into the boxes.
        If DbGVend.Bookmark >= 0 Then
            cVendor = DbGVend.Item(DbGVend.Bookmark, 0).ToString
            LoadVendorRec()
        End If
        DbGVend.FilterBar = True
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Adding needs write rights on Vendor_Setup.
        If ScrAccess(EnumScrId.Vendor_Setup, "W") = False Then Return
        BtnSet(True)
        lNewRec = True
        lAddErr = False
        ' lNewRec is set before this call, so the boxes get the new-record defaults. Focus goes to
        ' txtVendor, and its Validating runs the code check when the user leaves it.
        LoadVendorRec()
        txtVendor.Focus()
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        OpenDatabases(" ")
    End Sub

    ''' <summary>
    ''' lNewRec is cleared first, so LoadVendorRec reloads the vendor still held in cVendor instead
    ''' of defaults. After a cancelled Add, that is the vendor shown before, because Add does not
    ''' change cVendor.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        lNewRec = False
        LoadVendorRec()
        BtnSet(False)
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim cSearchVend As String
        Dim lDelVend As Boolean = False

        ' Clearing lNewRec makes any later LoadVendorRec read real data.
        lNewRec = False
        If DbGVend.Bookmark < 0 Then Return
        ' Deleting needs write rights on group 1, not on Vendor_Setup.
        If ScrAccess(1, "W") = False Then Return

        If MsgBox("Delete Vendor Record Selected?", MsgBoxStyle.YesNo, "Delete Vendor Record") = MsgBoxResult.Yes Then
            cSearchVend = DbGVend.Item(DbGVend.Bookmark, 0).ToString.Trim
            ' The code is padded to 20 to match the width of the index keys used by every Find
            ' below.
            If cSearchVend.ToString.Length < 20 Then
                cSearchVend = FillInSpace(cSearchVend.ToString, 20)
            End If

            ' Payables, payments and maintenance records are checked before anything is locked.
            ' Any row still using this vendor blocks the delete.
            If SysVar.TPayableTable.Find("VENDOR:" & PrepareStr(cSearchVend.ToString), "PAYABLE_VENDOR", True, False) = True Then
                MsgBox("Vendor Linked to Payables Records. Cannot Delete!", MsgBoxStyle.Critical, "Delete Vendor Record")
                Return
            End If
            If SysVar.TPayCashTable.Find("VENDOR:" & PrepareStr(cSearchVend.ToString), "PAYCASH_VENDOR", True, False) = True Then
                MsgBox("Vendor Linked to Payables Payment Records. Cannot Delete!", MsgBoxStyle.Critical, "Delete Vendor Record")
                Return
            End If
            ' Or, unlike OrElse, evaluates all three Finds even after one has matched. A match in
            ' any of the three blocks the delete.
            If SysVar.TTrMaintTable.Find("VENDOR:" & PrepareStr(cSearchVend.ToString), "TRMAINT_VENDOR", False, False) = True Or _
               SysVar.TEqMaintTable.Find("VENDOR:" & PrepareStr(cSearchVend.ToString), "EQMAINT_VENDOR", False, False) = True Or _
               SysVar.TOtherMaintTable.Find("VENDOR:" & PrepareStr(cSearchVend.ToString), "OTHERMAINT_VENDOR", False, False) = True Then
                MsgBox("Vendor Linked to Maintenance Records. Cannot Delete!", MsgBoxStyle.Critical, "Delete Vendor Record")
                Return
            End If

            ' If the vendor is not found, nothing is deleted, lDelVend stays False and no message
            ' is shown.
            If SysVar.TVendorTable.Find("VENDOR:" & PrepareStr(cSearchVend.ToString), "VENDOR_VENDOR", False, False) = True Then
                ' The row is deleted only while this user holds its lock.
                If LockRecord(SysVar.TVendorTable, "Vendor Record") = True Then
                    ' The row id is read before Delete so that Unlock receives the id of the
                    ' removed row.
                    Dim nRowId As Long = SysVar.TVendorTable.CurrentRow.RowId
                    SysVar.TVendorTable.Delete()
                    SysVar.TVendorTable.Post()
                    lDelVend = True
                    SysVar.TVendorTable.Unlock(nRowId)
                Else
                    MsgBox("Vendor Record Locked by Another User. CANNOT DELETE!", MsgBoxStyle.Critical, "Delete Vendor Record")
                End If
            End If
            cSearchVend = Nothing

            If lDelVend Then
                ' The list is reloaded, and the boxes then follow whichever row is highlighted
                ' afterwards.
                OpenDatabases(" ")
                ' After the reload the grid may be empty. In that case the edit fields are cleared
                ' instead of loaded.
                If DbGVend.Bookmark < 0 Then
                    cVendor = ""
                Else
                    cVendor = DbGVend.Item(DbGVend.Bookmark, 0).ToString
                End If
                LoadVendorRec()
                MsgBox("Vendor Record Deleted!", MsgBoxStyle.Critical, "Delete Vendor Record")
            End If
        End If
        ' The early Returns skip this call, but Delete can only be clicked in browse mode, where
        ' these settings already hold.
        BtnSet(False)
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If DbGVend.Bookmark < 0 Then Return
        ' cVendor is taken from the grid before the access check, so it follows the highlighted
        ' row even when access is refused.
        cVendor = DbGVend.Item(DbGVend.Bookmark, 0).ToString
        If ScrAccess(EnumScrId.Vendor_Setup, "W") = False Then Return

        lNewRec = False
        lAddErr = False
        ' The record is read again from the table before the fields open, so the user edits what
        ' is currently stored.
        LoadVendorRec()
        BtnSet(True)
        ' The code is the record key and cannot change on edit (Global > Change Vendor Code does
        ' that). Disabling the box also keeps its Validating from reporting the own code.
        txtVendor.Enabled = False
        txtName.Focus()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' lAddErr is set by txtVendor_Validating when the code is blank or already on file.
        If lAddErr = True Then
            MsgBox("Error in Vendor Code.  Please Re-Enter Vendor Code", MsgBoxStyle.Critical, "Add Vendor Record")
            Return
        End If

        ' A new record gets a fresh row from Insert. An edit must find the padded cVendor and lock
        ' it first; if either step fails, Save returns and the form stays in edit mode so the user
        ' can try again or Cancel.
        If lNewRec = True Then
            SysVar.TVendorTable.Insert()
        Else
            If SysVar.TVendorTable.Find("VENDOR:" & PrepareStr(cVendor.ToString), "VENDOR_VENDOR", False, False) = False Then
                MsgBox("Vendor Record Locked by Another User.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Vendor Record")
                Return
            End If

            If LockRecord(SysVar.TVendorTable, "Vendor Record") = False Then
                MsgBox("Vendor Record Locked by Another User.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Vendor Record")
                Return
            End If
        End If

        ' On an edit the code box is disabled but still holds the loaded code, so the key written
        ' back is unchanged.
        SysVar.TVendorTable.PutString("Vendor", txtVendor.Text.ToString.Trim.ToUpper)
        SysVar.TVendorTable.PutString("Name", txtName.Text.ToString.Trim)
        SysVar.TVendorTable.PutString("Addr1", txtAddr1.Text.ToString.Trim)
        SysVar.TVendorTable.PutString("Addr2", txtAddr2.Text.ToString.Trim)
        SysVar.TVendorTable.PutString("City", txtCity.Text.ToString.Trim)
        SysVar.TVendorTable.PutString("Province", txtProvince.Text.ToString.Trim)
        SysVar.TVendorTable.PutString("PostalCode", txtPostalCode.Text.ToString.Trim)
        SysVar.TVendorTable.PutBoolean("ChgGst", ChkChgGst.Checked)
        SysVar.TVendorTable.PutBoolean("ChgPst", ChkChgPst.Checked)
        SysVar.TVendorTable.Post()
        ' The lock is released using the row id of the current row, which is either the inserted
        ' row or the edited one.
        SysVar.TVendorTable.Unlock(SysVar.TVendorTable.CurrentRow.RowId)

        ' cVendor takes the saved code unpadded; HighlightRec compares trimmed values, so it still
        ' matches the grid.
        cVendor = txtVendor.Text.ToString
        ' The form returns to browse mode before the reload, so the grid is enabled again when the
        ' row is highlighted.
        BtnSet(False)
        lNewRec = False
        OpenDatabases(" ")

        HighlightRec(cVendor.ToString)
    End Sub

    Private Sub DbGVend_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGVend.DoubleClick
        ' Editing happens only when the mouse-up just before this was on a data row. The flag is
        ' cleared on every double-click.
        If lDClick = True Then
            btnEdit_Click(sender, e)
        End If
        lDClick = False
    End Sub

    Private Sub DbGVend_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbGVend.KeyDown
        ' Enter in the grid opens the highlighted vendor for editing instead of moving focus.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub DbGVend_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbGVend.MouseUp
        If DbGVend.PointAt(e.X, e.Y) = PointAtEnum.AtDataArea Then
            lDClick = True
        Else
            lDClick = False
        End If
    End Sub

    Private Sub DbGVend_RowColChange(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.RowColChangeEventArgs) Handles DbGVend.RowColChange
        ' The boxes follow the highlighted row while browsing.
        If DbGVend.Bookmark < 0 Then
            cVendor = ""
            LoadVendorRec()
        ElseIf DbGVend.Row <> e.LastRow Then
            cVendor = DbGVend.Item(DbGVend.Bookmark, 0).ToString
            LoadVendorRec()
        End If
    End Sub

    Private Sub HighlightRec(ByVal cCode As String)
        Dim nTotRec As Integer
        Dim nCurrRow As Integer
        Dim nNextRow As Integer

        nTotRec = DbGVend.Splits(0).Rows.Count
        ' An empty grid returns here, before the Mod below would divide by zero.
        If nTotRec = 0 Then Exit Sub
        nCurrRow = DbGVend.Row
        ' For example, with 5 rows and row 3 current, rows 4, 0, 1 and 2 are checked in that
        ' order, and the loop then stops on 3.
        nNextRow = (nCurrRow + 1) Mod nTotRec

        ' The search starts on the row after the current one and wraps around. If the code is not
        ' found, the loop stops back on the current row, which stays selected.
        Do Until nNextRow = nCurrRow
            If DbGVend.Item(nNextRow, 0).ToString.Trim = cCode.ToString.Trim Then Exit Do
            nNextRow = (nNextRow + 1) Mod nTotRec
        Loop

        DbGVend.Row = nNextRow

        nTotRec = 0
        nCurrRow = 0
        nNextRow = 0
    End Sub

    ''' <summary>
    ''' The search runs when focus leaves the box. Prefix matching is done by OpenDatabases.
    ''' </summary>
    Private Sub txtSchCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchCode.Validating
        Dim cSrchStr As String

        cSrchStr = txtSchCode.Text.ToString.Trim
        ' A blank search leaves the current list as it is. View All reloads every vendor.
        If cSrchStr.ToString.Length > 0 Then
            OpenDatabases(cSrchStr.ToString)
        End If
        cSrchStr = Nothing
    End Sub

    Private Sub txtVendor_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVendor.Validating
        Dim cValidStr As String

        ' When the box is disabled, the form is either browsing or editing an existing vendor, so
        ' only an Add reaches the check below.
        If txtVendor.Enabled = False Then Exit Sub
        cValidStr = txtVendor.Text.ToString.Trim.ToUpper
        ' The flag is reset on each run, so a corrected code clears an earlier error.
        lAddErr = False

        If cValidStr.ToString.Length > 0 Then
            If cValidStr.ToString.Length < 20 Then
                cValidStr = FillInSpace(cValidStr.ToString, 20)
            End If

            ' The code is padded to 20 like the index key. A match means the code is taken: the
            ' box is emptied and Save is refused until a code passes this check.
            If SysVar.TVendorTable.Find("VENDOR:" & PrepareStr(cValidStr.ToString), "VENDOR_VENDOR", False, False) = True Then
                MsgBox("Vendor Code already on file!", MsgBoxStyle.Critical, "Vendor Code Validation")
                txtVendor.Text = ""
                lAddErr = True
            End If
        Else
            ' A blank code is flagged too, so Save cannot insert a vendor without a code.
            MsgBox("Blank Vendor Code. Please Enter a Unique Vendor Code", MsgBoxStyle.Critical, "Vendor Code Validation")
            lAddErr = True
        End If
        cValidStr = Nothing
    End Sub
End Class
