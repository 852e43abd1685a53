' Keeps the list of payable types in a grid bound to APTYPE rows sorted by code. OpenDatabases
' refills the grid on load, on Browse, and after each successful add, edit or delete. Add and edit
' open an EditApCode dialog, and HighlightRec then selects the row whose code matches
' SysVar.iRetVal. Delete is refused while any payable record uses the code; otherwise it locks,
' deletes, posts and unlocks the type row. BtnSet turns the buttons off while a dialog or
' confirmation is open, and lDClick links MouseUp to DoubleClick.
Imports VistaDB.Provider
Public Class FrmApType
    ''' <summary>
    ''' Set by MouseUp only when the pointer is in the grid's data area, and cleared after each
    ''' double-click, so double-clicks on headers or the filter bar do not open the editor.
    ''' </summary>
    Private lDClick As Boolean
    Private Sub OpenDatabases()
        Dim lDataFnd As Boolean = True
        ' Retries until the fill succeeds or the user cancels. Each failure shows the error and,
        ' on Retry, tries again; Cancel leaves the grid as it was.
        Do While lDataFnd = True
            Try
                ' A new DataSet on each pass means a refill rebinds the grid to fresh rows instead
                ' of adding to an earlier table.
                Dim cnnTemp As New DataSet
                Using cmdTemp As New VistaDBCommand("SELECT * FROM APTYPE ORDER BY APCODE", SysVar.TCon)
                    Using adpTemp As New VistaDBDataAdapter With
                          {
                              .SelectCommand = cmdTemp
                          }
                        adpTemp.Fill(cnnTemp, "APTYPE")
                        ' Binding comes only after Fill succeeds, so a failed attempt keeps the
                        ' previous binding.
                        DbGPType.SetDataBinding(cnnTemp, "APTYPE", True)
                        lDataFnd = False
                    End Using
                End Using
            Catch ex As Exception
                If MsgBox(ex.Message, MsgBoxStyle.RetryCancel Or MsgBoxStyle.Critical, "Payables Type Database Connection - SQL Error") = MsgBoxResult.Cancel Then lDataFnd = False
            End Try
        Loop
        lDataFnd = False
    End Sub

    Private Sub BtnSet(ByVal lSet As Boolean)
        btnAdd.Enabled = lSet
        btnDel.Enabled = lSet
        btnBrowse.Enabled = lSet
        btnEdit.Enabled = lSet
        BtnExit.Enabled = lSet
    End Sub

    Private Sub FrmApType_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        lDClick = False
        GC.Collect()
    End Sub

    Private Sub FrmApType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter moves focus like Tab outside the grid; inside the grid, DbGPType_KeyDown handles
        ' Enter as an edit.
        If e.KeyCode = Keys.Enter AndAlso Not DbGPType.ContainsFocus Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub FrmApType_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ToolTip.SetToolTip(Me.btnAdd, "Add New Payable Type Record")
        Me.ToolTip.SetToolTip(Me.btnDel, "Delete Payable Type Record Highlighted")
        Me.ToolTip.SetToolTip(Me.btnEdit, "Edit Payable type description on Record Highlighted")
        Me.ToolTip.SetToolTip(Me.BtnExit, "Close and Exit Payable Type Screen")
        Me.ToolTip.SetToolTip(Me.btnBrowse, "View All Payable Type Records")

        lDClick = False
        OpenDatabases()

        DbGPType.FilterBar = True
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim EditApCode As EditApCode
        Dim objResult As DialogResult

        If SysFunc.ScrAccess(10, "W") Then
            ' A blank code with True opens the dialog for a new record; edit passes the padded
            ' existing code with False.
            EditApCode = New EditApCode(" ", True)
            BtnSet(False)
            objResult = EditApCode.ShowDialog(Me)
            If objResult = Windows.Forms.DialogResult.OK Then
                OpenDatabases()
                ' HighlightRec compares the text of iRetVal with column 0, so the row selected
                ' after the refill is the one whose code matches it.
                HighlightRec(SysVar.iRetVal.ToString())
            End If
            EditApCode.Dispose()
            BtnSet(True)
        End If
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        OpenDatabases()
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim lCanDelete As Boolean = False

        ' Nothing happens unless the grid's Bookmark is 0 or more.
        If DbGPType.Bookmark >= 0 Then
            If SysFunc.ScrAccess(1, "W") Then
                BtnSet(False)
                If MsgBox("Delete Payable Type Record Selected?", _
                          MsgBoxStyle.YesNo, "Delete Payable Type Record") = MsgBoxResult.Yes Then
                    Dim cCode As String = DbGPType(DbGPType.Bookmark, 0).ToString.Trim.ToUpper()
                    ' The code is padded to 20 characters, so "RENT" becomes "RENT" plus 16
                    ' spaces. Both table lookups use this padded key.
                    If cCode.ToString.Length < 20 Then cCode = SysFunc.FillInSpace(cCode.ToString, 20)
                    ' Find on the PAYABLE_APCODE index of the payable table. A hit blocks the
                    ' delete and turns the buttons back on before leaving, because the later
                    ' BtnSet(True) is skipped.
                    If SysVar.TPayableTable.Find("APCODE:" & SysFunc.PrepareStr(cCode.ToString()), "PAYABLE_APCODE", True, False) Then
                        MsgBox("Payable Type Record Linked to Payable Records. Cannot Delete!", _
                               MsgBoxStyle.Critical, "Delete Payable Type Record")
                        BtnSet(True)
                        Exit Sub
                    End If
                    If SysVar.TAPTypeTable.Find("APCODE:" & SysFunc.PrepareStr(cCode.ToString()), "APTYPE_APCODE", False, False) Then
                        If (DBFOpen.LockRecord(SysVar.TAPTypeTable, "Payable Type Record")) Then
                            ' RowId is read before Delete so that Unlock can name the locked row
                            ' after it has been removed.
                            Dim nRowId As Long = SysVar.TAPTypeTable.CurrentRow.RowId
                            SysVar.TAPTypeTable.Delete()
                            SysVar.TAPTypeTable.Post()
                            SysVar.TAPTypeTable.Unlock(nRowId)
                            lCanDelete = True
                            MsgBox("Payable Type Record Deleted!", _
                                   MsgBoxStyle.Critical, "Delete Payable Type Record")
                        Else
                            MsgBox("Payable Type Record Locked by Another User. Cannot Delete!", _
                                   MsgBoxStyle.Critical, "Delete Payable Type Record")
                        End If
                    End If
                    cCode = Nothing
                End If
                BtnSet(True)
                ' The grid is refilled only when a row was really deleted. Answering No, a missing
                ' code or a lock failure leaves the grid as it was.
                If lCanDelete Then OpenDatabases()
            End If
        End If
        lCanDelete = False
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim EditApCode As EditApCode
        Dim objResult As DialogResult

        If SysFunc.ScrAccess(10, "W") AndAlso DbGPType.Bookmark >= 0 Then
            Dim cDesc As String = ""
            cDesc = DbGPType(DbGPType.Bookmark, 0).ToString.Trim.ToUpper()
            If cDesc.ToString.Length < 20 Then cDesc = SysFunc.FillInSpace(cDesc.ToString, 20)
            EditApCode = New EditApCode(cDesc.ToString(), False)
            BtnSet(False)
            objResult = EditApCode.ShowDialog(Me)
            If objResult = Windows.Forms.DialogResult.OK Then
                OpenDatabases()
                HighlightRec(SysVar.iRetVal.ToString())
            End If
            EditApCode.Dispose()
            cDesc = Nothing
            BtnSet(True)
        End If
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub DbGPType_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGPType.DoubleClick
        If lDClick Then
            ' Reusing the edit handler gives the double-click the same access and row checks.
            btnEdit_Click(sender, e)
        End If
        lDClick = False
    End Sub

    Private Sub DbGPType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbGPType.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' e.Handled stops the grid's own Enter handling, so Enter edits the current row.
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub DbGPType_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbGPType.MouseUp
        If DbGPType.PointAt(e.X, e.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea Then
            lDClick = True
        Else
            lDClick = False
        End If
    End Sub

    Private Sub HighlightRec(ByVal cCode As String)
        Dim iRowCount As Integer = DbGPType.Splits(0).Rows.Count
        ' With no rows the Mod below would divide by zero, so the method leaves first.
        If iRowCount = 0 Then Exit Sub
        Dim iCurRow As Integer = DbGPType.Row
        ' The search starts at the row after the current one and wraps with Mod. With 5 rows and
        ' current row 3, it checks 4, 0, 1 and 2, then stops back at 3. If nothing matches, iCtr
        ' ends equal to iCurRow and the selection stays where it was.
        Dim iCtr As Integer = (iCurRow + 1) Mod iRowCount
        Do While iCtr <> iCurRow
            ' Both sides are trimmed, so the padded code still matches the grid text.
            If DbGPType(iCtr, 0).ToString.ToString.Trim = cCode.ToString.Trim Then Exit Do
            iCtr = (iCtr + 1) Mod iRowCount
        Loop
        DbGPType.Row = iCtr

        iCurRow = Nothing
        iCtr = Nothing
        iRowCount = Nothing
    End Sub
End Class
