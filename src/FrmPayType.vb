' Shows payment types in a grid and lets the user add, delete, refresh or close. OpenDatabases
' fills a new DataSet from the PAYTYPE table over SysVar.TCon and binds it to the grid. It runs on
' load, on Browse, after an add dialog returns OK, and after a successful delete. Add and delete
' first check SysFunc.ScrAccess. BtnSet disables the buttons while a dialog or delete is in
' progress. Deletion does not touch the grid's DataSet: it works on SysVar.TPayTypeTable, and is
' refused when SysVar.TCashTable still references the key.
Option Strict Off
Option Explicit On
Public Class FrmPayType
#Region " User control handler. "
    Private Sub OpenDatabases()
        Dim MRetry As Boolean = True

        ' This retries until the fill and binding succeed. Each failure shows the error and asks
        ' whether to try again; Cancel leaves the loop.
        Do While MRetry = True
            ' The command and adapter are created inside the loop so each retry gets new objects,
            ' and the Finally block disposes them whether the fill succeeds or fails.
            Dim SelCmd As New VistaDB.Provider.VistaDBCommand("SELECT * FROM PAYTYPE ORDER BY PAYTYPE", SysVar.TCon)
            Dim DataAdp As New VistaDB.Provider.VistaDBDataAdapter With {.SelectCommand = SelCmd}
            Try
                ' A new DataSet on each pass lets the grid rebind to current table contents, so
                ' rows added or deleted elsewhere appear after a reload.
                Dim MDtSet As New DataSet

                DataAdp.Fill(MDtSet, "PAYTYPE")

                Me.DbGPType.SetDataBinding(MDtSet, "PAYTYPE", True)

                MRetry = False

            Catch ex As Exception
                ' Retry leaves MRetry True and loops again; Cancel ends the loop without
                ' rebinding, so the grid keeps whatever binding it had before.
                MRetry = (MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel, "Payment Type Database Connection - SQL Error") = MsgBoxResult.Retry)

            Finally
                SelCmd.Dispose()
                DataAdp.Dispose()
            End Try
        Loop

        MRetry = False

    End Sub

    ''' <summary>
    ''' The four buttons always switch together, and callers that disable them must re-enable them
    ''' on every exit path.
    ''' </summary>
    Private Sub BtnSet(ByVal lSet As Boolean)
        '=================================================================
        ' Enable / Disable Button 
        '=================================================================
        btnAdd.Enabled = lSet
        btnDel.Enabled = lSet
        btnBrowse.Enabled = lSet
        BtnExit.Enabled = lSet

    End Sub

    Private Sub FrmPayType_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Enter is swallowed and replaced by a Tab keystroke, so it moves focus to the next control
    ''' instead of triggering a default action.
    ''' </summary>
    Private Sub FrmPayType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")

        End If
    End Sub

    Private Sub FrmPayType_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '================================================================
        'Label button with tooltip text
        '================================================================
        ToolTip.SetToolTip(btnAdd, "Add New " & "Payment Type Record")
        ToolTip.SetToolTip(btnDel, "Delete Payment Type Record Highlighted")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Payment Type Screen")
        ToolTip.SetToolTip(btnBrowse, "View All Payment Type Records")

        OpenDatabases()

        '========================================================================
        ' Open Database and constuct dbGps with Data
        ' with Payment Type Files
        '========================================================================
        DbGPType.FilterBar = True
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        '=================================================================
        'Add new Payment Type Record
        '=================================================================
        Dim MAllowToAdd As Boolean

        ' Without write access the click does nothing, and the buttons are never disabled.
        MAllowToAdd = SysFunc.ScrAccess(5, "W")

        If MAllowToAdd = True Then
            BtnSet(False)

            Dim MEditPayType As EditPayType
            MEditPayType = New EditPayType(" ", True)

            ' The grid is reloaded only when the dialog returns OK, so a cancelled add leaves the
            ' current rows untouched.
            If MEditPayType.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                OpenDatabases()

            End If
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
            MEditPayType.Dispose()

            BtnSet(True)

        End If

    End Sub

    Private Sub btnBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        OpenDatabases()

    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        '================================================================
        'Delete the selected Payment Type Record
        '================================================================
        Dim MDelSuccess As Boolean = False

        '================================================================
        'Checking Grid no select or no access rights
        '================================================================
        If DbGPType.Bookmark >= 0 Then
            If SysFunc.ScrAccess(1, "W") = False Then
                Exit Sub

            End If
        Else
            Exit Sub

        End If

        '================================================================
        'User is confirmed to continue.
        '================================================================
        If MsgBox("Delete Payment Type Record Selected?", MsgBoxStyle.YesNo, "Delete Payment Type Record") = MsgBoxResult.Yes Then
            BtnSet(False)

            Dim MStrPayType As String
            ' The key comes from the first grid column, trimmed and uppercased. Keys under 20
            ' characters then go through SysFunc.FillInSpace with 20, so both Find calls below
            ' receive the same key.
            MStrPayType = DbGPType.Item(DbGPType.Bookmark, 0).ToString.Trim.ToUpper

            If MStrPayType.ToString.Length < 20 Then
                MStrPayType = SysFunc.FillInSpace(MStrPayType.ToString, 20)
            End If

            '================================================================
            'Find to check if Payment Type Record is linked to Receipts 
            'Files or not.
            '================================================================
            If SysVar.TCashTable.Find("PAYTYPE:" & SysFunc.PrepareStr(MStrPayType.ToString), "CASH_PAYTYPE", False, False) = True Then
                MsgBox("Payment Type Record Linked to Receipts " &
                        "Records. Cannot Delete!", MsgBoxStyle.Critical, "Delete Payment Type Record")

                BtnSet(True)
                Exit Sub

            End If

            ' If the key is not found, nothing is deleted and MDelSuccess stays False, so neither
            ' the reload nor the success message runs.
            If SysVar.TPayTypeTable.Find("PAYTYPE:" & SysFunc.PrepareStr(MStrPayType.ToString), "PAYTYPE_PAYTYPE", False, False) = True Then
                If DBFOpen.LockRecord(SysVar.TPayTypeTable, "Payment Type Record") = True Then
                    ' The row id is captured before Delete so the same row can be passed to Unlock
                    ' afterwards.
                    Dim MRowId As Long = SysVar.TPayTypeTable.CurrentRow.RowId
                    SysVar.TPayTypeTable.Delete()
                    SysVar.TPayTypeTable.Post()
                    SysVar.TPayTypeTable.Unlock(MRowId)
                    MDelSuccess = True

                Else
                    MsgBox("Payment Type Record Locked " & "by Another User. Cannot Delete!", MsgBoxStyle.Critical, "Delete Payment Type Record")

                End If

            End If

            MStrPayType = Nothing

        End If

        '================================================================
        ' Checking Delete Successfully 
        '================================================================
        If MDelSuccess = True Then
            ' The grid is refilled only after a real delete, so the removed row disappears from
            ' view.
            OpenDatabases()
            MsgBox("Payment Type Record Deleted!", MsgBoxStyle.Critical, "Delete Payment Type Record")
        End If

        ' This also runs when the user answered No, when the buttons were never disabled;
        ' re-enabling them then changes nothing.
        BtnSet(True)

        MDelSuccess = False

    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        ' Closing raises FormClosing, whose handler calls GC.Collect.
        Me.Close()

    End Sub
#End Region

End Class
