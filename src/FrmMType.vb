' Lists maintenance types in a grid and lets the user add or delete them. OpenDatabases fills a
' new DataSet from the MTYPE table and binds it to the grid. Load, Browse, a confirmed add and a
' successful delete all call it to reload the grid. Adding goes through the EditMtype dialog.
' Deleting uses the shared SysVar table objects: it refuses when truck, other-equipment or trailer
' maintenance records use the code, and otherwise locks the row and removes it. BtnSet disables
' the buttons while an add or delete runs.
Imports C1.Win.C1TrueDBGrid
Imports VistaDB.Provider

Public Class FrmMType

#Region " Data Buffer "

#End Region

#Region " Open Database Connections "
    ' Connection to Maintenance Type Table
    Private Sub OpenDatabases()
        Dim lRetry As Boolean = True
        ' Loops until the fill succeeds. Each failure shows the error and offers to try again,
        ' so this returns once the grid has been loaded or the user cancels.
        While lRetry = True
            Try
                ' A new adapter and DataSet are built on every call, reading all columns sorted by
                ' MAINTTYPE through the shared SysVar.TCon connection.
                Dim objDA As New VistaDBDataAdapter With {.SelectCommand = New VistaDBCommand("SELECT * FROM MTYPE ORDER BY MAINTTYPE", SysVar.TCon)}

                Dim ds As New DataSet
                objDA.Fill(ds, "MTYPE")
                ' Binding a new DataSet replaces the previous one, so the grid shows the table as
                ' it is now.
                DbGMtype.SetDataBinding(ds, "MTYPE", True)
                lRetry = False
                objDA.Dispose()
            Catch ex As Exception
                If MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel, "Maintenance Type Database Connection - SQL Error") = MsgBoxResult.Cancel Then lRetry = False
            End Try
        End While
        lRetry = False
    End Sub
#End Region

#Region " Add/Delete "

    ''' <summary>
    ''' Switches the add, delete, browse and exit buttons together. Each caller that turns them off
    ''' turns them back on before it returns, including on the early exits in btnDel_Click.
    ''' </summary>
    Private Sub BtnSet(ByVal lSet As Boolean)
        btnAdd.Enabled = lSet
        btnDel.Enabled = lSet
        btnBrowse.Enabled = lSet
        BtnExit.Enabled = lSet
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Without write access for the screen, the click does nothing and shows no message.
        If SysFunc.ScrAccess(5, "W") = True Then
            BtnSet(False)
            Dim objAdd As New EditMtype(" ", True)
            ' The grid is reloaded only when the dialog returns OK, so a cancelled add leaves it
            ' untouched.
            If objAdd.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                OpenDatabases()
            End If
            objAdd.Dispose()
            BtnSet(True)
        End If
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim lChange As Boolean = False
        ' A negative Bookmark means no row is selected, so nothing happens.
        If DbGMtype.Bookmark >= 0 Then
            If SysFunc.ScrAccess(1, "W") = True Then
                Dim ans As MsgBoxResult
                ans = MsgBox("Delete Maintenance Type Record Selected?", MsgBoxStyle.YesNo, "Delete Maintenance Type Record")
                If ans = MsgBoxResult.Yes Then
                    BtnSet(False)
                    ' The code comes from column 0 of the selected row, trimmed and uppercased. A
                    ' code shorter than 35 characters, such as one of 3, goes through FillInSpace
                    ' with 35, and all four Find calls use that same key.
                    Dim lMTypeCode As String = DbGMtype(DbGMtype.Bookmark, 0).ToString.Trim.ToUpper
                    If lMTypeCode.ToString.Length < 35 Then lMTypeCode = SysFunc.FillInSpace(lMTypeCode.ToString, 35)
                    ' Find out if Maintenance Type Linked to a Truck Maintenance Record
                    If SysVar.TTrMaintTable.Find("MAINTTYPE:" & SysFunc.PrepareStr(lMTypeCode.ToString), "TRMAINT_MAINTTYPE", False, False) = True Then
                        ' The three link checks run in order and stop at the first table that uses
                        ' the code. Each one re-enables the buttons itself, because Exit Sub skips
                        ' the BtnSet(True) further down.
                        MsgBox("Maintenance Type Record Linked to Truck Maintenance Records. Cannot Delete!", MsgBoxStyle.Critical, "Delete Maintenance Type Record")
                        BtnSet(True)
                        Exit Sub
                    End If

                    ' Find out if Maintenance Type Linked to a Other Equipment Maintenance Record
                    If SysVar.TOtherMaintTable.Find("MAINTTYPE:" & SysFunc.PrepareStr(lMTypeCode.ToString), "OTHERMAINT_MAINTTYPE", False, False) = True Then
                        MsgBox("Maintenance Type Record Linked to Other Equipment Maintenance Records. Cannot Delete!", MsgBoxStyle.Critical, "Delete Maintenance Type Record")
                        BtnSet(True)
                        Exit Sub
                    End If

                    ' Find out if Maintenance Type Linked to a Trailer Maintenance Record
                    If SysVar.TEqMaintTable.Find("MAINTTYPE:" & SysFunc.PrepareStr(lMTypeCode.ToString), "EQMAINT_MAINTTYPE", False, False) = True Then
                        MsgBox("Maintenance Type Record Linked to Trailer Maintenance Records. Cannot Delete!", MsgBoxStyle.Critical, "Delete Maintenance Type Record")
                        BtnSet(True)
                        Exit Sub
                    End If

                    ' Check for Maintenance Type Record Lock
                    If SysVar.TMTypeTable.Find("MAINTTYPE:" & SysFunc.PrepareStr(lMTypeCode.ToString), "MTYPE_MAINTTYPE", False, False) = True Then
                        If DBFOpen.LockRecord(SysVar.TMTypeTable, "Maintenance Type Record") = True Then
                            ' The row id is read while the locked row is still current.
                            Dim lRowId = SysVar.TMTypeTable.CurrentRow.RowId
                            SysVar.TMTypeTable.Delete()
                            SysVar.TMTypeTable.Post()
                            ' Release the lock taken above, using the deleted row's id.
                            SysVar.TMTypeTable.Unlock(lRowId)
                            lChange = True
                            MsgBox("Maintenance Type Record Deleted!", MsgBoxStyle.Critical, "Delete Maintenance Type Record")
                        Else
                            MsgBox("Maintenance Type Record Locked by Another User. Cannot Delete!", MsgBoxStyle.Critical, "Delete Maintenance Type Record")
                        End If
                    End If
                    ' The reload happens only when a record was actually deleted.
                    If lChange = True Then OpenDatabases()
                    BtnSet(True)
                    lMTypeCode = Nothing
                End If
            End If
        End If
        lChange = False
    End Sub
#End Region

#Region " Browse / Exit "

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        ' Re-reads the whole MTYPE table so that changes made since the last load appear.
        OpenDatabases()
    End Sub
#End Region

#Region "Enter Key Press"
    Private Sub FrmMType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            ' Marking the key handled and sending Tab moves focus to the next control instead of
            ' applying Enter's default action.
            e.Handled = True
            Windows.Forms.SendKeys.Send("{Tab}")
        End If
    End Sub
#End Region

    Private Sub FrmMType_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnAdd, "Add New Maintenance Type Record")
        ToolTip.SetToolTip(btnDel, "Delete Maintenance Type Record Highlighted")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Maintenance Type Screen")
        ToolTip.SetToolTip(btnBrowse, "View All Maintenance Type Records")
        ' The grid is loaded before its filter bar is switched on.
        OpenDatabases()
        DbGMtype.FilterBar = True
        Cursor.Current = Cursors.Default    ' Turn off Hour Glass 
    End Sub

End Class
