' Shows ADDR address rows in a grid, optionally filtered by a name prefix, and hands back the
' chosen row's LDID through iStrData. The constructor stores the search text, Load queries with it
' and restores any saved grid layout, and Browse queries again with a blank search. A row is
' picked with the Select button, with Enter in the grid, or with a double-click after a mouse-up
' in the data area. Column moves or resizes mark the layout as changed, so closing offers to save
' it.
Imports VistaDB.Provider
Public Class LookLD

    ''' <summary>
    ''' Set by MouseUp only when the pointer is in the grid's data area; DoubleClick reads it and
    ''' then clears it, so double-clicks on headers or empty space select nothing.
    ''' </summary>
    Dim lDClick As Boolean
    Dim cLDName As String
    ''' <summary>
    ''' Layout-changed flag, set by column move or resize and read when the form closes.
    ''' </summary>
    Dim lColChg As Boolean

    Sub New(ByVal cCode As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        cLDName = cCode.ToString
    End Sub

    Private Sub OpenDatabases(ByVal cSearch As String)
        Dim bSuccess As Boolean = True
        Dim cTemp As String
        Dim sTemp As String = "NAME, ADDRESS, CITY, PROVINCE, CONTACT, TELEPHONE, LDID"

        ' Upper-casing matches the Upper(NAME) comparison; blank or whitespace-only input trims to
        ' empty and takes the unfiltered query.
        cTemp = cSearch.ToString.Trim.ToUpper

        ' The query is retried after an error message until it succeeds or Cancel is chosen.
        While bSuccess
            Dim sqlDataAdapter1 As New VistaDB.Provider.VistaDBDataAdapter
            Try
                If cTemp.ToString.Trim.Length > 0 Then
                    Dim cmdSelect As New VistaDBCommand("SELECT " + sTemp + " FROM ADDR Where Upper(NAME) Like @NAME ORDER BY NAME", TCon)
                    ' The appended % makes this a prefix match, so "ab" finds every name starting
                    ' with AB in any case.
                    cmdSelect.Parameters.AddWithValue("@NAME", cTemp.ToString + "%")
                    sqlDataAdapter1.SelectCommand = cmdSelect
                Else
                    sqlDataAdapter1.SelectCommand = New VistaDBCommand("SELECT " + sTemp + " FROM ADDR ORDER BY NAME", TCon)
                End If
                Dim dataSet1 As New DataSet
                sqlDataAdapter1.Fill(dataSet1, "ADDR")
                ' A fresh DataSet is bound on each call, replacing the rows shown before.
                DbGLD.SetDataBinding(dataSet1, "ADDR", True)

                bSuccess = False

            Catch ex As Exception
                If MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel, "Load/Drop Address List Database Connection - SQL Error") = MsgBoxResult.Cancel Then
                    bSuccess = False
                End If
            Finally
                ' This runs after success and after failure alike, so each retry builds a new
                ' adapter and command.
                If sqlDataAdapter1.SelectCommand IsNot Nothing Then sqlDataAdapter1.SelectCommand.Dispose()
                sqlDataAdapter1.Dispose()
            End Try
        End While

        bSuccess = False
        cTemp = Nothing
        sTemp = Nothing
    End Sub

    Private Sub LookLD_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If lColChg = True Then
            If MsgBox("Grid Layout changed. Save Changes?", MsgBoxStyle.YesNo, "Save Changes To Grid Layout") = MsgBoxResult.Yes Then
                ' The file name matches the one Load reads when ExistGridLayout reports a saved
                ' layout.
                DbGLD.SaveLayout(ReturnUserDataPath.ToString + "LOOKLD.txt")
                SaveGridLayOut("LOOKLD")
            End If
        End If

        DbGLD.Dispose()

        lDClick = Nothing
        cLDName = Nothing
        lColChg = Nothing

        GC.Collect()
    End Sub

    Private Sub LookLD_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' Inside the grid, Enter is left to DbGLD_KeyDown, which treats it as a selection;
                ' elsewhere it moves focus like Tab.
                If DbGLD.ContainsFocus Then Exit Sub
                e.Handled = True
                SendKeys.Send("{Tab}")
        End Select
    End Sub

    Private Sub LookLD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnSelect, "Select Load/Drop Address record Highlighted and exit")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Search Load/Drop Address Screen")
        ToolTip.SetToolTip(btnBrowse, "View All Load/Drop Address records")

        lDClick = False
        OpenDatabases(cLDName.ToString)

        lColChg = False
        If ExistGridLayout("LOOKLD") = True Then
            DbGLD.LoadLayout(ReturnUserDataPath.ToString + "LOOKLD.txt")
        End If

        DbGLD.FilterBar = True
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        ' A single space, not an empty string, signals that nothing was chosen.
        iStrData = " "
        DialogResult = Windows.Forms.DialogResult.No
    End Sub
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' Bookmark is negative when no row is current; nothing is selected then and the form
        ' stays open.
        If DbGLD.Bookmark >= 0 Then
            ' Index 6 is LDID, the seventh field in the SELECT list; Str puts a leading space
            ' before positive numbers, so Trim turns 42 into "42".
            iStrData = Str(CLng(DbGLD(DbGLD.Bookmark, 6))).ToString.Trim
            DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub DbGLD_ColMove(ByVal sender As System.Object, ByVal e As C1.Win.C1TrueDBGrid.ColMoveEventArgs) Handles DbGLD.ColMove
        lColChg = True
    End Sub

    Private Sub DbGLD_ColResize(ByVal sender As System.Object, ByVal e As C1.Win.C1TrueDBGrid.ColResizeEventArgs) Handles DbGLD.ColResize
        lColChg = True
    End Sub

    Private Sub DbGLD_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGLD.DoubleClick
        If lDClick = True Then
            btnSelect_Click(sender, e)
        End If
        lDClick = False
    End Sub

    Private Sub DbGLD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbGLD.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                e.Handled = True
                btnSelect_Click(sender, e)
        End Select
    End Sub

    Private Sub DbGLD_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbGLD.MouseUp
        If DbGLD.PointAt(e.X, e.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea Then
            lDClick = True
            Exit Sub
        End If
        lDClick = False
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        ' The single space trims to empty in OpenDatabases, so every ADDR row is listed.
        OpenDatabases(" ")
    End Sub
End Class
