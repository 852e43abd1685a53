' Shows a lookup dialog that lists TERMINAL rows in a grid, filtered by a dock code prefix, and
' hands the chosen row's first column back through SysVar.iStrData. On load it queries with the
' code given to the constructor, and Browse queries again with a blank string to list every row.
' The Select button, Enter in the grid and a double-click all end in the same selection routine,
' which closes the dialog with OK. Exit closes it with No and sets iStrData to a single space.
Imports C1.Win.C1TrueDBGrid
Public Class LookTerm
#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Stores the prefix that Load passes to the first query.
    ''' </summary>
    Friend Sub New(ByVal cCode As String)
        Me.New()

        cDockCode = cCode.ToString

    End Sub


#End Region

    ''' <summary>
    ''' Set by a mouse-up over the grid's data area and cleared after each double-click, so
    ''' double-clicks on headers or the filter bar select nothing.
    ''' </summary>
    Dim lDClick As Boolean
    Private cDockCode As String

    Private Sub OpenDatabases(ByVal cSearch As String)
        Dim lRetry As Boolean = True
        ' Normalises the input, so " ab " becomes "AB"; the single space Browse passes trims to
        ' empty and takes the unfiltered branch.
        Dim StrTemp As String = cSearch.ToString.Trim.ToUpper

        ' Repeats until the query fills and binds. Each failure shows the error, then runs the
        ' same query again if the user chooses Retry.
        Do While lRetry
            Dim adapter As VistaDB.Provider.VistaDBDataAdapter = Nothing

            Try
                adapter = New VistaDB.Provider.VistaDBDataAdapter
                If StrTemp.ToString.Trim.Length > 0 Then
                    adapter.SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT * FROM TERMINAL Where DOCKCODE Like @DockCode ORDER BY DOCKCODE", SysVar.TCon)
                    ' Prefix match: "AB" is sent as "AB%", which matches every dock code starting
                    ' with AB.
                    adapter.SelectCommand.Parameters.AddWithValue("@DockCode", StrTemp.ToString & "%")
                Else
                    adapter.SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT * FROM TERMINAL ORDER BY DOCKCODE", SysVar.TCon)
                End If
                Dim cds As New DataSet
                adapter.Fill(cds, "TERMINAL")

                ' Rebinding replaces whatever the grid showed before, so Browse swaps a filtered
                ' list for the full table.
                DbGTerm.SetDataBinding(cds, "TERMINAL", True)
                lRetry = False
            Catch ex As Exception
                ' The dialog's Retry returns True and keeps the loop running; Cancel leaves the
                ' grid with its earlier binding.
                lRetry = (MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel, "Terminal - Dock Code Database Connection - SQL Error") = MsgBoxResult.Retry)
            Finally
                ' A new adapter and command are made on each pass, so both are disposed on each
                ' pass, whether it succeeded or failed.
                If adapter IsNot Nothing Then
                    If adapter.SelectCommand IsNot Nothing Then adapter.SelectCommand.Dispose()
                    adapter.Dispose()
                End If
            End Try

        Loop
        lRetry = False
        StrTemp = Nothing

    End Sub

    Private Sub LookTerm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        lDClick = False
        cDockCode = Nothing
        DbGTerm.Dispose()
        GC.Collect()

    End Sub

    Private Sub LookTerm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter moves focus to the next control, as Tab would.
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub LookTerm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '  ToolTip
        ToolTip.SetToolTip(Me.btnSelect, "Select Terminal Dock Code Highlighted and Exit")
        ToolTip.SetToolTip(Me.BtnExit, "Close and Exit Search / Browse Terminal Dock Code Screen")
        ToolTip.SetToolTip(Me.btnBrowse, "View All Terminal Dock records")

        lDClick = False

        OpenDatabases(cDockCode.ToString)

        'show the filter bar
        DbGTerm.FilterBar = True

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        OpenDatabases(" ")
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click

        ' A single space tells the caller no code was chosen.
        SysVar.iStrData = " "
        DialogResult = System.Windows.Forms.DialogResult.No

    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click

        ' With no current row the bookmark is negative. Nothing is selected then and the form
        ' stays open.
        If DbGTerm.Bookmark >= 0 Then
            ' Column 0 of the current row, trimmed, is the value returned to the caller.
            SysVar.iStrData = (DbGTerm.Item(DbGTerm.Bookmark, 0)).ToString.ToString.Trim
            DialogResult = System.Windows.Forms.DialogResult.OK
        End If

    End Sub

    Private Sub DbGTerm_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGTerm.DoubleClick
        If lDClick Then
            ' Reuses the button logic, so a double-click with no current row also leaves the form
            ' open.
            btnSelect_Click(sender, e)
        End If
        lDClick = False
    End Sub

    Private Sub DbGTerm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbGTerm.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Handled stops the grid's own Enter behaviour, so Enter selects the row instead.
            btnSelect_Click(sender, e)
        End If
    End Sub

    Private Sub DbGTerm_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbGTerm.MouseUp
        ' PointAt tells whether the release point lies on data cells rather than on headers, the
        ' filter bar or empty space.
        If DbGTerm.PointAt(e.X, e.Y) = PointAtEnum.AtDataArea Then
            lDClick = True
        Else
            lDClick = False
        End If
    End Sub
End Class
