Imports VistaDB.DDA
Imports VistaDB.Provider
''' <summary>
''' User maintenance: the PASSWD users (login id, name, password, e-mail) and the screen rights
''' of each user. Rights are kept in PASSWD.RIGHTS as "group=rights;" pairs, e.g. "1=WV;8=V;",
''' where W is write and V is view; SysFunc.ScrAccess reads them for the logged-in user.
''' </summary>
Public Class FrmUser
    ''' <summary>
    ''' Armed by a mouse-up on a data row and cleared after every double-click, so only a
    ''' double-click on a row loads that user for editing.
    ''' </summary>
    Private lDClick As Boolean
    ''' <summary>
    ''' True from Add (or from a load with no users on file) until a save succeeds. btnSave uses it
    ''' to choose between inserting a new PASSWD row and updating the row found by login id.
    ''' </summary>
    Private lNewRec As Boolean

    ''' <summary>
    ''' Screen groups as the menus and screens check them (group 1 also guards every Delete).
    ''' </summary>
    Private aGroups() As String = {"", "System, Users and Deletes", "Drivers", "Trucks, Trailers and Equipment", _
                                   "Customers", "Tables", "Invoicing and Receipts", "Owners and Driver Pay", _
                                   "Jobs, Dispatch and Messages", "Displays and A/R Reports", "Payables"}

    ''' <summary>
    ''' Fills a new DataSet from PASSWD and rebinds the user grid. On an error the message box
    ''' offers Retry, which runs the query again, while Cancel ends the loop and leaves the grid
    ''' bound as it was.
    ''' </summary>
    Private Sub OpenDatabases()
        Dim bLoop As Boolean = True
        Dim dsUser As DataSet
        ' The columns are selected in the order the grid is read: column 0 is the login id.
        While bLoop
            Try
                Dim oAdapt As New VistaDBDataAdapter
                oAdapt.SelectCommand = New VistaDBCommand("SELECT LOGINID, USERNAME, EMAIL FROM PASSWD ORDER BY LOGINID", TCon)
                dsUser = New DataSet
                oAdapt.Fill(dsUser, "PASSWD")
                DbGUser.SetDataBinding(dsUser, "PASSWD", True)
                ' The loop flag is cleared only after both the fill and the rebind have succeeded.
                bLoop = False
                oAdapt.Dispose()
            Catch ex As Exception
                If MsgBox(ex.Message, MsgBoxStyle.RetryCancel Or MsgBoxStyle.Critical, "Users Database Connection - SQL Error") = MsgBoxResult.Cancel Then bLoop = False
            End Try
        End While
    End Sub

    ''' <summary>
    ''' Builds four columns (group number, group name, and Write and View check boxes) and one row
    ''' for each entry of aGroups from index 1. Row n-1 therefore holds group n, the mapping that
    ''' ShowRights and RightsText both rely on; with 11 entries in aGroups, 10 rows result.
    ''' </summary>
    Private Sub LoadRightsGrid()
        ' Clearing the columns first means a second call starts from an empty grid instead of
        ' adding a second set of columns.
        DgvRights.Columns.Clear()
        DgvRights.Columns.Add("GROUP", "#")
        DgvRights.Columns.Add("SCREENS", "Screens")
        DgvRights.Columns.Add(New DataGridViewCheckBoxColumn With {.Name = "WRITE", .HeaderText = "Write"})
        DgvRights.Columns.Add(New DataGridViewCheckBoxColumn With {.Name = "VIEW", .HeaderText = "View"})
        DgvRights.Columns(0).Width = 30
        DgvRights.Columns(1).Width = 210
        DgvRights.Columns(2).Width = 50
        DgvRights.Columns(3).Width = 50
        ' Only the two check box columns stay editable.
        DgvRights.Columns(0).ReadOnly = True
        DgvRights.Columns(1).ReadOnly = True
        Dim nG As Integer
        ' Index 0 of aGroups is empty and is skipped, so numbering starts at group 1.
        For nG = 1 To aGroups.Length - 1
            DgvRights.Rows.Add(nG.ToString, aGroups(nG), False, False)
        Next
    End Sub

    ''' <summary>
    ''' Ticks the boxes from a rights text such as "1=WV;2=V;".
    ''' </summary>
    Private Sub ShowRights(ByVal cRights As String)
        Dim nG As Integer
        Dim cPair As String
        ' Every box is unticked first, so a group missing from the text ends up unticked. An empty
        ' text just clears the grid, which is how ClearUser uses it.
        For nG = 0 To DgvRights.Rows.Count - 1
            DgvRights.Rows(nG).Cells(2).Value = False
            DgvRights.Rows(nG).Cells(3).Value = False
        Next
        ' Splitting "1=WV;8=V;" on ';' gives "1=WV", "8=V" and a trailing empty piece. The empty
        ' piece, and any piece with no '=' or with '=' in first place, fail the InStr test and are
        ' skipped.
        For Each cPair In cRights.ToString.Split(";"c)
            If InStr(cPair, "=") > 1 Then
                ' Val reads the number before '=', so "8=V" gives 8. Text that is not a number
                ' gives 0, which the range check below rejects.
                nG = CInt(Val(Mid(cPair, 1, InStr(cPair, "=") - 1)))
                ' Group numbers outside 1 to the row count are ignored, e.g. "12=W" when there are
                ' 10 rows.
                If nG >= 1 And nG <= DgvRights.Rows.Count Then
                    ' The letters after '=' are upper-cased and searched in any order, so "8=vw"
                    ' ticks both Write and View on row 7.
                    DgvRights.Rows(nG - 1).Cells(2).Value = (InStr(Mid(cPair, InStr(cPair, "=") + 1).ToUpper, "W") > 0)
                    DgvRights.Rows(nG - 1).Cells(3).Value = (InStr(Mid(cPair, InStr(cPair, "=") + 1).ToUpper, "V") > 0)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds the rights text from the boxes. Groups with neither box ticked are left out.
    ''' </summary>
    Private Function RightsText() As String
        Dim cRights As String = ""
        Dim cOne As String
        Dim nG As Integer
        ' EndEdit commits a check box the user is still toggling, so its latest state is the one
        ' read.
        DgvRights.EndEdit()
        For nG = 0 To DgvRights.Rows.Count - 1
            cOne = ""
            If CBool(DgvRights.Rows(nG).Cells(2).Value) Then cOne = cOne & "W"
            If CBool(DgvRights.Rows(nG).Cells(3).Value) Then cOne = cOne & "V"
            If cOne.Length > 0 Then
                ' Row nG maps back to group nG+1, and W is always written before V. For example,
                ' row 0 with both boxes ticked and row 7 with View only give "1=WV;8=V;". If
                ' nothing is ticked the result is an empty string.
                cRights = cRights & (nG + 1).ToString & "=" & cOne & ";"
            End If
        Next
        Return cRights
    End Function

    ''' <summary>
    ''' Blanks the four text boxes and unticks every rights box. It does not change lNewRec or
    ''' whether the login box is enabled; the callers set those.
    ''' </summary>
    Private Sub ClearUser()
        txtLoginId.Clear()
        txtUserName.Clear()
        txtPassword.Clear()
        txtEMail.Clear()
        ShowRights("")
    End Sub

    ''' <summary>
    ''' Looks up a user by login id and fills the boxes and the rights grid from the PASSWD row. If
    ''' the id is not found, the form and lNewRec are left as they were.
    ''' </summary>
    Private Sub LoadUser(ByVal cCode As String)
        cCode = cCode.ToString.Trim.ToUpper
        ' Shorter ids go through FillInSpace with a width of 10 before the index lookup. btnSave
        ' and btnDel prepare the key the same way, so all three look up the same form of the id.
        If cCode.ToString.Length < 10 Then
            cCode = FillInSpace(cCode.ToString, 10)
        End If
        If TPasswdTable.Find("LOGINID:" & PrepareStr(cCode.ToString), "LOGINID", False, False) Then
            ' Clearing lNewRec makes the next Save update this row instead of inserting one.
            lNewRec = False
            txtLoginId.Text = GetStrData(TPasswdTable, "LoginId").ToString.Trim
            txtUserName.Text = GetStrData(TPasswdTable, "UserName").ToString.Trim
            txtPassword.Text = GetStrData(TPasswdTable, "Password").ToString.Trim
            txtEMail.Text = GetStrData(TPasswdTable, "EMail").ToString.Trim
            ShowRights(GetStrData(TPasswdTable, "Rights").ToString)
            ' The login id is the key, so it is fixed once the user exists.
            txtLoginId.Enabled = False
            txtUserName.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter becomes Tab only while neither grid has focus. In the user grid, Enter loads the
    ''' highlighted user instead (DbGUser_KeyDown).
    ''' </summary>
    Private Sub FrmUser_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter And Not DgvRights.Focused And Not DbGUser.Focused Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub FrmUser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(DbGUser, "System Users List")
        ToolTip.SetToolTip(btnAdd, "Add a New User")
        ToolTip.SetToolTip(btnEdit, "Edit the Highlighted User")
        ToolTip.SetToolTip(btnDel, "Delete the Highlighted User")
        ToolTip.SetToolTip(BtnExit, "Close and Exit User Maintenance")
        ToolTip.SetToolTip(btnSave, "Save User and Screen Rights")
        ToolTip.SetToolTip(DgvRights, "Tick Write and / or View for each group of screens")

        ' The rights grid must exist before any user is loaded, because LoadUser and btnAdd_Click
        ' tick or clear its rows.
        LoadRightsGrid()
        OpenDatabases()
        DbGUser.FilterBar = True
        ' The first user listed is shown for editing.
        If DbGUser.Bookmark >= 0 Then
            LoadUser(DbGUser(DbGUser.Bookmark, 0).ToString)
        Else
            ' With no users on file, the form opens ready to add one.
            btnAdd_Click(sender, e)
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Starts a new user: the form is cleared, the login box is opened and the record is marked
    ''' new. Nothing is written until Save, which is where the access check happens.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        lNewRec = True
        ClearUser()
        txtLoginId.Enabled = True
        txtLoginId.Focus()
    End Sub

    ''' <summary>
    ''' Reloads the highlighted user into the boxes. Double-click and Enter in the grid also come
    ''' here.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If DbGUser.Bookmark >= 0 Then
            LoadUser(DbGUser(DbGUser.Bookmark, 0).ToString)
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim cCode As String
        ' Saving needs write rights on group 1, the same right that guards deletes. Without it,
        ' Save returns without writing anything.
        If Not ScrAccess(1, "W") Then Exit Sub

        ' The id is trimmed and upper-cased, so "bob " and "BOB" are the same user.
        cCode = txtLoginId.Text.ToString.Trim.ToUpper
        If cCode.ToString.Length = 0 Then
            MsgBox("Please enter Login ID", MsgBoxStyle.Critical, "Save User")
            txtLoginId.Focus()
            Exit Sub
        End If
        If txtPassword.Text.ToString.Trim.Length = 0 Then
            MsgBox("Please enter Password", MsgBoxStyle.Critical, "Save User")
            txtPassword.Focus()
            Exit Sub
        End If
        If cCode.ToString.Length < 10 Then
            cCode = FillInSpace(cCode.ToString, 10)
        End If

        ' A new id must not be on file yet. Insert starts the new row, and only after that is the
        ' id written into it.
        If lNewRec Then
            If TPasswdTable.Find("LOGINID:" & PrepareStr(cCode.ToString), "LOGINID", False, False) Then
                MsgBox("Login ID already on file!", MsgBoxStyle.Critical, "Save User")
                txtLoginId.Focus()
                Exit Sub
            End If
            TPasswdTable.Insert()
            ' The trimmed id is stored, not the padded lookup key.
            TPasswdTable.PutString("LoginId", cCode.ToString.Trim)
        Else
            ' For an edit, the row is found again and locked before any field is written, so a
            ' missing row or another user's lock stops the save with nothing changed.
            If Not TPasswdTable.Find("LOGINID:" & PrepareStr(cCode.ToString), "LOGINID", False, False) Then
                MsgBox("User not on file!", MsgBoxStyle.Critical, "Save User")
                Exit Sub
            End If
            If Not LockRecord(TPasswdTable, "System User Record") Then
                MsgBox("User Record Locked by Another User Cannot Update User File!", MsgBoxStyle.Critical, "Save User")
                Exit Sub
            End If
        End If
        ' These writes go to the current row, which is either the inserted row or the one found
        ' and locked above.
        TPasswdTable.PutString("UserName", txtUserName.Text.ToString.Trim)
        ' Passwords are stored upper case, as the log in compares them.
        TPasswdTable.PutString("Password", txtPassword.Text.ToString.Trim.ToUpper)
        TPasswdTable.PutString("EMail", txtEMail.Text.ToString.Trim)
        ' The rights are stored as the text RightsText builds, e.g. "1=WV;8=V;".
        TPasswdTable.PutString("Rights", RightsText())
        TPasswdTable.Post()
        TPasswdTable.Unlock(TPasswdTable.CurrentRow.RowId)

        ' After a save the form stays on this user with the login id fixed. The grid is reloaded,
        ' and HighlightRec compares trimmed values, so the padded cCode still matches the grid's
        ' id.
        lNewRec = False
        txtLoginId.Enabled = False
        OpenDatabases()
        HighlightRec(cCode.ToString)
        cCode = Nothing
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim cCode As String
        If DbGUser.Bookmark >= 0 Then
            If ScrAccess(1, "W") Then
                ' This is compared with SysVar.iUserId after both sides are trimmed and
                ' upper-cased.
                cCode = DbGUser(DbGUser.Bookmark, 0).ToString.Trim.ToUpper
                ' The user who is logged in cannot remove himself.
                If cCode.ToString = SysVar.iUserId.ToString.Trim.ToUpper Then
                    MsgBox("Cannot Delete the User logged in!", MsgBoxStyle.Critical, "Delete User")
                    Exit Sub
                End If
                If MsgBox("Delete User " & cCode.ToString & "?", MsgBoxStyle.YesNo, "Delete User") = MsgBoxResult.Yes Then
                    If cCode.ToString.Length < 10 Then
                        cCode = FillInSpace(cCode.ToString, 10)
                    End If
                    ' If the id is not found, nothing is deleted and no message is shown. The grid
                    ' is still reloaded and the form still switches to add mode.
                    If TPasswdTable.Find("LOGINID:" & PrepareStr(cCode.ToString), "LOGINID", False, False) Then
                        If LockRecord(TPasswdTable, "System User Record") Then
                            ' The row id is read before Delete so that Unlock receives the id of
                            ' the removed row.
                            Dim nLockRowId As Long = TPasswdTable.CurrentRow.RowId
                            TPasswdTable.Delete()
                            TPasswdTable.Post()
                            TPasswdTable.Unlock(nLockRowId)
                        Else
                            MsgBox("User Record locked by another user. Cannot Delete!", MsgBoxStyle.Critical, "Delete User")
                        End If
                    End If
                    ' On every path after Yes, the grid is reloaded and the form switches to add
                    ' mode, so the boxes never keep showing a removed user.
                    OpenDatabases()
                    btnAdd_Click(sender, e)
                End If
                cCode = Nothing
            End If
        End If
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Editing happens only when the mouse-up just before this was on a data row. The flag is
    ''' cleared every time, so a double-click on a header or the filter bar does nothing.
    ''' </summary>
    Private Sub DbGUser_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGUser.DoubleClick
        If lDClick Then
            btnEdit_Click(sender, e)
        End If
        lDClick = False
    End Sub

    Private Sub DbGUser_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbGUser.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            btnEdit_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' This sets the flag that DbGUser_DoubleClick checks.
    ''' </summary>
    Private Sub DbGUser_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbGUser.MouseUp
        If DbGUser.PointAt(e.X, e.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea Then
            lDClick = True
        Else
            lDClick = False
        End If
    End Sub

    ''' <summary>
    ''' Scans from the first row and selects the first row whose trimmed column 0 equals the trimmed
    ''' code. If nothing matches, or the grid is empty, the current row is kept.
    ''' </summary>
    Private Sub HighlightRec(ByVal cCode As String)
        Dim nC As Integer
        For nC = 0 To DbGUser.Splits(0).Rows.Count - 1
            If DbGUser(nC, 0).ToString.Trim = cCode.ToString.Trim Then
                DbGUser.Row = nC
                Exit For
            End If
        Next
    End Sub

End Class
