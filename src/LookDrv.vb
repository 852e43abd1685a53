Imports System.ComponentModel

''' <summary>
''' Search / browse dialog for drivers. The ID of the driver picked is handed back in
''' SysVar.iStrData with DialogResult OK; Exit returns No with iStrData blank.
''' </summary>
Public Class LookDrv
    Dim lDClick As Boolean = False, cDriverId As String

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Friend Sub New(ByVal cCode As String)
        ' The code passed in becomes the initial code prefix filter when the form loads.
        Me.New()
        cDriverId = cCode.ToString
    End Sub

    Private Sub OpenDatabases(ByVal cSearch As String, ByVal cWhich As String)
        Dim bFlag As Boolean = True, strIn As String
        Dim cFilefld As String
        ' Column 0 is the driver ID, the value Select hands back.
        cFilefld = "ID, LASTNAME, FIRSTNAME, CITY, PHONE, CELLNUM"
        ' The query is retried until Fill succeeds. Each failure shows the error and runs the same
        ' query again unless the user chooses Cancel, which stops retrying.
        While bFlag
            strIn = cSearch.ToString.Trim.ToUpper
            Try
                Dim da As New VistaDB.Provider.VistaDBDataAdapter
                ' Blank input, such as the " " from View All, lists every driver in ID order.
                If strIn.ToString.Trim.Length > 0 Then
                    ' A trailing wildcard turns the text into a prefix match.
                    strIn = strIn.ToString.Trim & "%"
                    If cWhich = "CODE" Then
                        da.SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT " & cFilefld.ToString & " FROM DRIVER " & _
                        "Where ID Like @SEARCH ORDER BY ID", TCon)
                    Else
                        da.SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT " & cFilefld.ToString & " FROM DRIVER " & _
                        "Where Upper(LASTNAME) Like @SEARCH ORDER BY LASTNAME, FIRSTNAME", TCon)
                    End If
                    da.SelectCommand.Parameters.AddWithValue("@SEARCH", strIn.ToString)
                Else
                    da.SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT " & cFilefld.ToString & " FROM DRIVER " & _
                    "ORDER BY ID", TCon)
                End If
                Dim ds As New DataSet
                da.Fill(ds, "DRIVER")
                DbGDrv.SetDataBinding(ds, "DRIVER", True)
                bFlag = False
                da.Dispose()
            Catch ex As Exception
                If MsgBox(ex.Message, MsgBoxStyle.RetryCancel Or MsgBoxStyle.Critical, "Driver Database Connection - SQL Error") = MsgBoxResult.Cancel Then bFlag = False
            End Try
        End While
        bFlag = False : strIn = Nothing : cFilefld = Nothing
    End Sub


    Private Sub LookDrv_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        lDClick = False : cDriverId = Nothing : DbGDrv.Dispose() : GC.Collect()
    End Sub


    Private Sub LookDrv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter AndAlso Not DbGDrv.ContainsFocus Then
            ' Outside the grid, Enter acts as Tab, and leaving a search box raises its Validating
            ' event, which runs the search.
            e.Handled = True : SendKeys.Send("{Tab}")
        End If
    End Sub


    Private Sub LookDrv_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtSchId, "Enter Driver ID you are looking for")
        ToolTip.SetToolTip(txtSchName, "Enter Driver Last Name you are looking for")
        ToolTip.SetToolTip(btnAdd, "Add New Driver Record")
        ToolTip.SetToolTip(btnEdit, "Edit Driver Record Selected")
        ToolTip.SetToolTip(btnSelect, "Select Driver Highlighted and exit")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Search Driver Screen")
        ToolTip.SetToolTip(btnBrowse, "View All Driver records")
        txtSchId.CharacterCasing = CharacterCasing.Upper
        txtSchName.CharacterCasing = CharacterCasing.Upper
        lDClick = False
        ' The grid opens filtered to IDs starting with the constructor code.
        OpenDatabases(cDriverId.ToString, "CODE")
        DbGDrv.FilterBar = True
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Add and Edit only act when ScrAccess grants "W" for screen 2.
        If ScrAccess(2, "W") = True Then
            Dim dlg As DrvEdit = New DrvEdit(" ", True, "ADD")
            If dlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                OpenDatabases(iRetVal.ToString, "CODE")
            End If
            dlg.Dispose()
        End If
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        OpenDatabases(" ", "CODE")
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim CCod As String = ""
        If DbGDrv.Bookmark >= 0 Then
            CCod = DbGDrv(DbGDrv.Bookmark, 0).ToString
            If ScrAccess(2, "W") = True Then
                Dim dlg As DrvEdit = New DrvEdit(CCod.ToString, False, "EDIT")
                If dlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    ' The grid reloads filtered to the edited ID so that row stays in view.
                    OpenDatabases(CCod.ToString, "CODE")
                End If
                dlg.Dispose()
            End If
        End If : CCod = Nothing
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        ' A blank iStrData with No lets the caller tell cancel apart from a selection.
        iStrData = " " : Me.DialogResult = Windows.Forms.DialogResult.No
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' With no current row, nothing is returned and the form stays open.
        If DbGDrv.Bookmark >= 0 Then
            iStrData = DbGDrv(DbGDrv.Bookmark, 0).ToString.Trim
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub txtSchId_Validating(ByVal sender As System.Object, ByVal e As CancelEventArgs) Handles txtSchId.Validating
        Dim CCod As String
        CCod = txtSchId.Text.ToString.Trim
        If CCod.ToString.Length > 0 Then
            ' Only one search box is kept filled, so the grid reflects a single filter.
            txtSchName.Text = ""
            OpenDatabases(CCod.ToString, "CODE")
        End If : CCod = Nothing
    End Sub

    Private Sub txtSchName_Validating(ByVal sender As System.Object, ByVal e As CancelEventArgs) Handles txtSchName.Validating
        Dim CCod As String
        CCod = txtSchName.Text.ToString.Trim.ToUpper
        If CCod.ToString.Length > 0 Then
            txtSchId.Text = ""
            OpenDatabases(CCod.ToString, "NAME")
        End If : CCod = Nothing
    End Sub


    Private Sub DbGDrv_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGDrv.DoubleClick
        If lDClick = True Then
            btnSelect_Click(sender, e)
        End If : lDClick = False
    End Sub

    Private Sub DbGDrv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbGDrv.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            btnSelect_Click(sender, e)
        End If
    End Sub

    Private Sub DbGDrv_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbGDrv.MouseUp
        If DbGDrv.PointAt(e.X, e.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea Then
            ' A double-click selects only when the last mouse-up was on a data row.
            lDClick = True
        Else
            lDClick = False
        End If
    End Sub

End Class
