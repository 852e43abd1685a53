Imports System.ComponentModel

''' <summary>
''' Search / browse dialog for bookings. The booking number of the booking picked is handed back in
''' SysVar.iStrData with DialogResult OK; Exit returns No with iStrData blank.
''' </summary>
Public Class LookBook
    Dim lDClick As Boolean = False, cBooking As String

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Friend Sub New(ByVal cCode As String)
        ' The code passed in becomes the initial code prefix filter when the form loads.
        Me.New()
        cBooking = cCode.ToString
    End Sub

    Private Sub OpenDatabases(ByVal cSearch As String, ByVal cWhich As String)
        Dim bFlag As Boolean = True, strIn As String
        Dim cFilefld As String
        ' Column 0 is the booking number, the value Select hands back.
        cFilefld = "BOOKING, CUST_CODE, REFERENCE, CUTOFFDATE, DOCKCODE, PICKFROM, TOTALCONTAINERS"
        strIn = cSearch.ToString.Trim.ToUpper
        ' The query is retried until Fill succeeds or the user cancels. Each failure shows the error
        ' and runs the same query again.
        While bFlag
            Try
                Dim da As New VistaDB.Provider.VistaDBDataAdapter
                ' Blank input, such as the " " from View All, lists every booking in booking order.
                If strIn.ToString.Trim.Length > 0 Then
                    ' A trailing wildcard turns the text into a prefix match.
                    strIn = cSearch.ToString.Trim.ToUpper & "%"
                    If cWhich = "CODE" Then
                        da.SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT " & cFilefld.ToString & " FROM BOOKING " & _
                        "Where BOOKING Like @SEARCH ORDER BY BOOKING", TCon)
                    Else
                        da.SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT " & cFilefld.ToString & " FROM BOOKING " & _
                        "Where CUST_CODE Like @SEARCH ORDER BY CUST_CODE, BOOKING", TCon)
                    End If
                    da.SelectCommand.Parameters.AddWithValue("@SEARCH", strIn.ToString)
                Else
                    da.SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT " & cFilefld.ToString & " FROM BOOKING " & _
                    "ORDER BY BOOKING", TCon)
                End If
                Dim ds As New DataSet
                da.Fill(ds, "BOOKING")
                DbGBook.SetDataBinding(ds, "BOOKING", True)
                bFlag = False
                da.Dispose()
            Catch ex As Exception
                If MsgBox(ex.Message, MsgBoxStyle.RetryCancel Or MsgBoxStyle.Critical, "Booking Database Connection - SQL Error") = MsgBoxResult.Cancel Then bFlag = False
            End Try
        End While
        bFlag = False : strIn = Nothing : cFilefld = Nothing
    End Sub


    Private Sub LookBook_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        lDClick = False : cBooking = Nothing : DbGBook.Dispose() : GC.Collect()
    End Sub


    Private Sub LookBook_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter AndAlso Not DbGBook.ContainsFocus Then
            ' Outside the grid, Enter acts as Tab, and leaving a search box raises its Validating
            ' event, which runs the search.
            e.Handled = True : SendKeys.Send("{Tab}")
        End If
    End Sub


    Private Sub LookBook_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtSchId, "Enter Booking Number you are looking for")
        ToolTip.SetToolTip(txtSchCust, "Enter Customer Code of the Bookings you are looking for")
        ToolTip.SetToolTip(btnAdd, "Add New Booking Record")
        ToolTip.SetToolTip(btnEdit, "Edit Booking Record Selected")
        ToolTip.SetToolTip(btnSelect, "Select Booking Highlighted and exit")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Search Booking Screen")
        ToolTip.SetToolTip(btnBrowse, "View All Booking records")
        txtSchId.CharacterCasing = CharacterCasing.Upper
        txtSchCust.CharacterCasing = CharacterCasing.Upper
        lDClick = False
        ' The grid opens filtered to booking numbers starting with the constructor code.
        OpenDatabases(cBooking.ToString, "CODE")
        DbGBook.FilterBar = True
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Add and Edit only act when ScrAccess grants "W" for screen 8.
        If ScrAccess(8, "W") = True Then
            Dim dlg As EditBook = New EditBook(" ", True, "ADD")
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
        If DbGBook.Bookmark >= 0 Then
            CCod = DbGBook(DbGBook.Bookmark, 0).ToString
            If ScrAccess(8, "W") = True Then
                Dim dlg As EditBook = New EditBook(CCod.ToString, False, "EDIT")
                If dlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    ' The grid reloads filtered to the edited booking so that row stays in view.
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
        ' With no current row, nothing is chosen and the dialog stays open.
        If DbGBook.Bookmark >= 0 Then
            iStrData = DbGBook(DbGBook.Bookmark, 0).ToString.Trim : Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub txtSchId_Validating(ByVal sender As System.Object, ByVal e As CancelEventArgs) Handles txtSchId.Validating
        Dim CCod As String
        CCod = txtSchId.Text.ToString.Trim
        If CCod.ToString.Length > 0 Then
            ' Only one search box is kept filled, so the grid reflects a single filter.
            txtSchCust.Text = ""
            OpenDatabases(CCod.ToString, "CODE")
        End If : CCod = Nothing
    End Sub

    Private Sub txtSchCust_Validating(ByVal sender As System.Object, ByVal e As CancelEventArgs) Handles txtSchCust.Validating
        Dim CCod As String
        CCod = txtSchCust.Text.ToString.Trim.ToUpper
        If CCod.ToString.Length > 0 Then
            txtSchId.Text = ""
            OpenDatabases(CCod.ToString, "CUST")
        End If : CCod = Nothing
    End Sub


    Private Sub DbGBook_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGBook.DoubleClick
        If lDClick = True Then
            btnSelect_Click(sender, e)
        End If : lDClick = False
    End Sub

    Private Sub DbGBook_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbGBook.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            btnSelect_Click(sender, e)
        End If
    End Sub

    Private Sub DbGBook_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbGBook.MouseUp
        If DbGBook.PointAt(e.X, e.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea Then
            ' A double-click selects only when the last mouse-up was on a data row.
            lDClick = True
        Else
            lDClick = False
        End If
    End Sub

End Class
