' Lets the user search the OWNER table and pick one owner, returning that row's first grid column
' through iStrData with a DialogResult of OK, or a single space in iStrData with No on exit. Every
' search goes through OpenDatabases, which binds the grid to a new DataSet: the Load handler, both
' search boxes, the browse button and the add and edit dialogs all call it. The ID passed to the
' Friend constructor seeds the first search. The lDClick flag, set on MouseUp, decides whether a
' later double-click counts as a selection.
Imports System.ComponentModel

Public Class LookTrOwn
    ''' <summary>
    ''' lDClick is True only after the mouse is released over the grid's data area. cOwnId holds the
    ''' starting search text; Load calls cOwnId.ToString, so the form expects to be built through
    ''' the Friend constructor.
    ''' </summary>
    Dim lDClick As Boolean = False,cOwnId As String

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Friend Sub New(ByVal cCode As String)
        Me.New()
        cOwnId = cCode.ToString
    End Sub

    Private Sub OpenDatabases(ByVal cSearch As String, ByVal cWhich As String)
        Dim bFlag As Boolean = True, strIn As String, cString As String
        Dim cFilefld As String, lFlag As Boolean = False
        cFilefld = "OWNID, NAME, ADDR1, CITY, PHONE, CONTACT, EMAIL"
        ' The query is retried until Fill succeeds. Each failure shows the error and runs the same
        ' query again unless the user chooses Cancel, which stops retrying.
        While bFlag
            strIn = cSearch.ToString.Trim.ToUpper
            Try
                Dim da As New VistaDB.Provider.VistaDBDataAdapter
                If strIn.ToString.Trim.Length > 0 Then
                    strIn = strIn.ToString.Trim & "%"
                    If cWhich = "CODE" Then
                        da.SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT " & cFilefld.ToString & " FROM OWNER " & _
                        "Where OWNID Like @SEARCH ORDER BY OWNID", TCon)
                        da.SelectCommand.Parameters.AddWithValue("@SEARCH", strIn.ToString)
                        lFlag = True
                    Else
                        da.SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT " & cFilefld.ToString & " FROM OWNER " & _
                        "Where Upper(NAME) Like @SEARCH ORDER BY NAME", TCon)
                        da.SelectCommand.Parameters.AddWithValue("@SEARCH", strIn.ToString)
                        lFlag = True
                    End If
                Else
                    da.SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT " & cFilefld.ToString & " FROM OWNER " & _
                    "ORDER BY OWNID", TCon)
                    lFlag = True
                End If
                If lFlag = False Then
                    da.SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT " & cFilefld.ToString & " FROM OWNER " & _
                    "ORDER BY OWNID", TCon)
                End If
                Dim ds As New DataSet
                da.Fill(ds, "OWNER")
                ' The grid is rebound only after Fill succeeds, so if the user cancels a failed
                ' query the grid keeps its previous rows.
                DbgLkOwn.SetDataBinding(ds, "OWNER", True)
                bFlag = False
                da.Dispose()
            Catch ex As Exception
                If MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel, "Truck Owner Database Connection - SQL Error") = MsgBoxResult.Cancel Then
                    bFlag = False
                End If
            End Try
        End While
        bFlag = False : strIn = Nothing : lFlag = False : cFilefld = Nothing
    End Sub


    Private Sub LookTrOwn_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing clears both fields and disposes the grid whichever button or path closed the
        ' form.
        lDClick = False : cOwnId = Nothing : DbgLkOwn.Dispose() : GC.Collect()
    End Sub


    Private Sub LookTrOwn_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter AndAlso Not DbgLkOwn.ContainsFocus Then
            ' Outside the grid, Enter acts as Tab, and leaving a search box raises its Validating
            ' event, which runs the search.
            e.Handled = True : SendKeys.Send("{Tab}")
        End If
    End Sub


    Private Sub LookTrOwn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtSchId, "Enter Truck Owner ID you are looking for")
        ToolTip.SetToolTip(txtSchName, "Enter Truck Owner Name you are looking for")
        ToolTip.SetToolTip(btnAdd, "Add New Truck Owner Record")
        ToolTip.SetToolTip(btnEdit, "Edit Truck Owner Record Selected")
        ToolTip.SetToolTip(btnSelect, "Select Truck Owner Highlighted and exit")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Search Truck Owner Screen")
        ToolTip.SetToolTip(btnBrowse, "View All Truck Owner records")
        txtSchId.CharacterCasing = CharacterCasing.Upper
        txtSchName.CharacterCasing = CharacterCasing.Upper
        lDClick = False
        ' The first search uses the constructor's ID as a code prefix; a blank ID trims to empty
        ' and lists all owners.
        OpenDatabases(cOwnId.ToString, "CODE")
        DbgLkOwn.FilterBar = True
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' The dialog opens only when ScrAccess(7, "W") returns True; otherwise the click does
        ' nothing.
        If ScrAccess(7, "W") = True Then
            Dim dlg As OwnEdit = New OwnEdit(" ", True)
            If dlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                ' After a confirmed add, the grid is reloaded using iRetVal as an ID prefix.
                OpenDatabases(iRetVal.ToString, "CODE")
            End If
            dlg.Dispose()
        End If
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        ' A single space trims to empty in OpenDatabases, which then lists every owner ordered by
        ' OWNID.
        OpenDatabases(" ", "CODE")
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim CCod As String = ""
        ' A Bookmark below zero means there is no current row, so nothing happens. Column 0
        ' follows the SELECT's column order, which puts OWNID first.
        If DbgLkOwn.Bookmark >= 0 Then
            CCod = DbgLkOwn(DbgLkOwn.Bookmark, 0).ToString
            If ScrAccess(7, "W") = True Then
                Dim dlg As OwnEdit = New OwnEdit(CCod.ToString, False)
                If dlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    ' Reloading with the edited ID as prefix keeps the edited row in view with its
                    ' new values.
                    OpenDatabases(CCod.ToString, "CODE")
                End If
                dlg.Dispose()
            End If
        End If : CCod = Nothing
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        ' Setting DialogResult closes the modal form, so the caller sees No together with a single
        ' space in iStrData.
        iStrData = " " : Me.DialogResult = Windows.Forms.DialogResult.No
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' With no current row, no selection is returned and the form stays open.
        If DbgLkOwn.Bookmark >= 0 Then
            iStrData = DbgLkOwn(DbgLkOwn.Bookmark, 0).ToString.ToString.Trim
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub txtSchId_Validating(ByVal sender As System.Object, ByVal e As CancelEventArgs) Handles txtSchId.Validating
        Dim CCod As String
        CCod = txtSchId.Text.ToString.Trim
        If CCod.ToString.Length > 0 Then
            ' The other box is cleared so only one search applies at a time. An empty box leaves
            ' the grid as it is.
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


    Private Sub DbgLkOwn_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbgLkOwn.DoubleClick
        ' Only a double-click whose preceding MouseUp landed in the data area selects a row, so
        ' double-clicking a header or scrollbar does nothing. The flag is cleared either way.
        If lDClick = True Then
            btnSelect_Click(sender, e)
        End If : lDClick = False
    End Sub

    Private Sub DbgLkOwn_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbgLkOwn.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter inside the grid selects the current row, while the form's KeyDown handler
            ' leaves Enter alone when the grid has focus.
            btnSelect_Click(sender, e)
        End If
    End Sub

    Private Sub DbgLkOwn_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbgLkOwn.MouseUp
        If DbgLkOwn.PointAt(e.X, e.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea Then
            lDClick = True
        Else
            lDClick = False
        End If
    End Sub

End Class
