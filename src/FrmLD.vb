''' <summary>
''' Shows Load/Drop address records from the ADDR table in a grid, which the search box filters by
''' name prefix, and lets the user add or edit a record in the EditLD dialog or delete the selected
''' one. Each change reloads the grid through OpenDatabases. After an add or edit, HighlightRec
''' moves the cursor to the affected record by the LDID held in grid column 6. Two flags carry state
''' between events: lDClick links a mouse-up on the data area to the double-click that follows, and
''' lColChg records column moves or resizes so that closing the form can offer to save the layout.
''' </summary>
Public Class FrmLD

    ''' <summary>
    ''' Set only when the last mouse-up fell on the grid's data area, so a double-click on headers
    ''' or the filter bar does not open the editor.
    ''' </summary>
    Private lDClick As Boolean
    ''' <summary>
    ''' Any column move or resize sets this, and FormClosing checks it before asking whether to save
    ''' the layout.
    ''' </summary>
    Private lColChg As Boolean

    Private Sub OpenDatabases(ByVal cSearch As String)
        Dim X As Integer = 0
        Dim SqlStr As String
        Dim cSQLField As String
        Dim sqlrstds As DataSet
        Dim SqlDa As VistaDB.Provider.VistaDBDataAdapter = Nothing

        ' LDID must stay the seventh column (index 6), because btnDel, btnEdit and HighlightRec
        ' read the record key from that index.
        cSQLField = "NAME, ADDRESS, CITY, PROVINCE, CONTACT, TELEPHONE, LDID"
        ' Callers pass " " to ask for all records; trimming turns it into an empty string, which
        ' selects the unfiltered query below.
        SqlStr = cSearch.ToString.Trim.ToUpper
        ' Repeats until a fill and bind both succeed. Each failure shows the error and, if Retry is
        ' chosen, tries the same query again; Cancel stops trying.
        While X = 0
            Try
                SqlDa = New VistaDB.Provider.VistaDBDataAdapter
                sqlrstds = New DataSet
                If SqlStr.ToString.Trim.Length > 0 Then
                    SqlDa.SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT " & cSQLField & _
                                                 " FROM ADDR Where Upper(NAME) Like @NAME ORDER BY NAME", _
                                                  SysVar.TCon)
                    ' A search of "SMI" becomes the parameter "SMI%" and is compared with
                    ' upper-cased NAME, giving a case-insensitive starts-with match.
                    SqlDa.SelectCommand.Parameters.AddWithValue("@NAME", SqlStr & "%")
                Else
                    SqlDa.SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT " & cSQLField & _
                                                " FROM ADDR ORDER BY NAME", SysVar.TCon)
                End If
                SqlDa.Fill(sqlrstds, "ADDR")
                DbGLD.SetDataBinding(sqlrstds, "ADDR", True)
                X = 1
            Catch e As Exception
                If MsgBox(e.Message, MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel, _
                    "Load/Drop Database Connection - SQL Error") = MsgBoxResult.Cancel Then
                    Exit While
                End If
            Finally
                If SqlDa IsNot Nothing Then
                    ' This runs on every attempt, whether it succeeds or fails, so each retry
                    ' builds a new adapter and command. The filled DataSet is not disposed here
                    ' because the grid is bound to it.
                    If SqlDa.SelectCommand IsNot Nothing Then SqlDa.SelectCommand.Dispose()
                    SqlDa.Dispose()
                    SqlDa = Nothing
                End If
            End Try
        End While
        SqlStr = Nothing
        X = Nothing
        cSQLField = Nothing
    End Sub

    ''' <summary>
    ''' Every caller disables the buttons before a modal dialog or a delete and re-enables them
    ''' afterwards, which blocks re-entry while that work runs.
    ''' </summary>
    Private Sub BtnSet(ByVal lSet As Boolean)
        btnEdit.Enabled = lSet
        btnAdd.Enabled = lSet
        btnDel.Enabled = lSet
        btnBrowse.Enabled = lSet
        BtnExit.Enabled = lSet
    End Sub

    Private Sub FrmLD_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If lColChg Then
            If MsgBox("Grid Layout changed. Save Changes?", MsgBoxStyle.YesNo, "Save Changes To Grid Layout") = MsgBoxResult.Yes Then
                ' The layout file and the SaveGridLayOut record share the key DROPL, which
                ' ExistGridLayout checks when the form loads.
                DbGLD.SaveLayout(ReturnUserDataPath.ToString & "DROPL.txt")
                SaveGridLayOut("DROPL")
            End If
        End If
        lDClick = False
        lColChg = False
        DbGLD.Dispose()
        GC.Collect()
    End Sub

    Private Sub FrmLD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Outside the grid, Enter acts like Tab. Inside the grid, DbGLD_KeyDown treats Enter as
        ' Edit instead.
        If e.KeyCode = Keys.Enter AndAlso Not DbGLD.ContainsFocus Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub FrmLD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtSchName, "Enter Name you are looking for")
        ToolTip.SetToolTip(btnAdd, "Add New Load/Drop Address Record")
        ToolTip.SetToolTip(btnEdit, "Edit Load/Drop Address Record Selected")
        ToolTip.SetToolTip(btnDel, "Delete Load/Drop Address Record Highlighted")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Load/Drop Address Maintenance Screen")
        ToolTip.SetToolTip(btnBrowse, "View All Load/Drop Address records")
        txtSchName.CharacterCasing = CharacterCasing.Upper
        lDClick = False
        OpenDatabases(" ")
        lColChg = False
        If ExistGridLayout("DROPL") Then
            ' The layout is applied after the data is bound, so it covers the bound columns.
            DbGLD.LoadLayout(ReturnUserDataPath.ToString & "DROPL.txt")
        End If
        DbGLD.FilterBar = True
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If ScrAccess(4, "W") Then
            BtnSet(False)
            ' A code of 0 with True opens the dialog for a new record. On OK, the new key is read
            ' from iRetVal, and Val gives 0 if that value is not numeric.
            Dim tForm As New EditLD(0, True)
            If tForm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                OpenDatabases(" ")
                HighlightRec(CLng(Val(iRetVal.ToString)))
            End If
            tForm.Dispose()
            BtnSet(True)
        End If
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        OpenDatabases(" ")
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim nCode As Long
        Dim lDeleted As Boolean = False

        ' A negative bookmark means no row is selected, so the click does nothing.
        If DbGLD.Bookmark >= 0 Then
            If ScrAccess(1, "W") Then
                If MsgBox("Delete Load/Drop Address Selected?", MsgBoxStyle.YesNo, "Delete Load/Drop Address Record") = MsgBoxResult.Yes Then
                    BtnSet(False)
                    nCode = CLng(DbGLD(DbGLD.Bookmark, 6))
                    ' If no row has this LDID in the ADDR_LDID index, nothing is deleted and no
                    ' message is shown.
                    If TAddrTable.Find("LDID:" & CStr(nCode), "ADDR_LDID", False, False) Then
                        If LockRecord(TAddrTable, "Load/Drop Address Record") Then
                            Dim nRowId As Long = TAddrTable.CurrentRow.RowId
                            TAddrTable.Delete()
                            TAddrTable.Post()
                            ' Unlock uses the row id saved before Delete.
                            TAddrTable.Unlock(nRowId)
                            lDeleted = True
                        Else
                            MsgBox("Load/Drop Address Record Locked by Another User. Cannot Delete!", MsgBoxStyle.Critical, "Delete Load/Drop Address Record")
                        End If
                    End If
                    nCode = Nothing
                End If
                If lDeleted Then
                    OpenDatabases(" ")
                    MsgBox("Load/Drop Address Record Deleted!", MsgBoxStyle.Critical, "Delete Load/Drop Address Record")
                End If
                ' This also runs when the user answers No. In that case the buttons were never
                ' disabled, so it changes nothing.
                BtnSet(True)
            End If
        End If
        lDeleted = Nothing
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim nCode As Long = 0
        If DbGLD.Bookmark >= 0 Then
            nCode = CLng(DbGLD(DbGLD.Bookmark, 6))
            If ScrAccess(4, "W") Then
                BtnSet(False)
                Dim tForm As New EditLD(nCode, False)
                If tForm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    OpenDatabases(" ")
                    HighlightRec(nCode)
                End If
                tForm.Dispose()
                BtnSet(True)
            End If
        End If
        nCode = Nothing
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub txtSchName_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSchName.Validated
        Dim SeaStr As String = txtSchName.Text.ToString.Trim.ToUpper
        ' An empty box leaves the current grid contents as they are; Browse reloads all records.
        If SeaStr.ToString.Length > 0 Then
            OpenDatabases(SeaStr.ToString)
        End If
        SeaStr = Nothing
    End Sub

    Private Sub DbGLD_ColMove(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColMoveEventArgs) Handles DbGLD.ColMove
        lColChg = True
    End Sub

    Private Sub DbGLD_ColResize(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColResizeEventArgs) Handles DbGLD.ColResize
        lColChg = True
    End Sub

    Private Sub DbGLD_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGLD.DoubleClick
        If lDClick Then
            ' Reusing btnEdit_Click applies the same bookmark and permission checks as the Edit
            ' button.
            btnEdit_Click(sender, e)
        End If
        ' The flag is cleared on every double-click, so each one needs a new mouse-up on the data
        ' area first.
        lDClick = False
    End Sub

    Private Sub DbGLD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbGLD.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub DbGLD_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbGLD.MouseUp
        If DbGLD.PointAt(e.X, e.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea Then
            lDClick = True
            Exit Sub
        End If
        lDClick = False
    End Sub

    ''' <summary>
    ''' Scans the rows in a circle, starting after the current row and wrapping with Mod. For
    ''' example, with 5 rows and the current row at 3, it checks rows 4, 0, 1 and 2. If none
    ''' matches, it stops at 3 and the cursor stays where it was.
    ''' </summary>
    Private Sub HighlightRec(ByVal nCode As Long)
        Dim nRecCnt As Integer = DbGLD.Splits(0).Rows.Count
        ' With no rows, Mod by zero would throw, so the method exits early.
        If nRecCnt = 0 Then Exit Sub
        Dim nCurRow As Integer = DbGLD.Row
        Dim nCnt As Integer = (nCurRow + 1) Mod nRecCnt
        While nCnt <> nCurRow
            If CLng(DbGLD(nCnt, 6)) = nCode Then
                Exit While
            End If
            nCnt = (nCnt + 1) Mod nRecCnt
        End While
        DbGLD.Row = nCnt
        nRecCnt = Nothing
        nCnt = Nothing
        nCurRow = Nothing
    End Sub

End Class
