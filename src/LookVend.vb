Imports System.ComponentModel

''' <summary>
''' Search / browse dialog for vendors. The code of the vendor picked is handed back in
''' SysVar.iStrData with DialogResult OK; Exit returns No with iStrData blank.
''' </summary>
Public Class LookVend
    Dim lDClick As Boolean = False, cVendor As String

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Friend Sub New(ByVal cCode As String)
        ' The code passed in becomes the initial code prefix filter when the form loads.
        Me.New()
        cVendor = cCode.ToString
    End Sub

    Private Sub OpenDatabases(ByVal cSearch As String, ByVal cWhich As String)
        Dim bFlag As Boolean = True, strIn As String
        Dim cFilefld As String
        ' Column 0 is the vendor code, the value Select hands back.
        cFilefld = "VENDOR, NAME, ADDR1, CITY, PROVINCE"
        strIn = cSearch.ToString.Trim.ToUpper
        ' The query is retried until Fill succeeds or the user cancels. Each failure shows the error
        ' and, on Retry, runs the same query again.
        While bFlag
            Try
                Dim da As New VistaDB.Provider.VistaDBDataAdapter
                ' Blank input, such as the " " from View All, lists every vendor in code order.
                If strIn.ToString.Trim.Length > 0 Then
                    If cWhich = "CODE" Then
                        da.SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT " & cFilefld.ToString & " FROM VENDOR " & _
                        "Where VENDOR Like @SEARCH ORDER BY VENDOR", TCon)
                    Else
                        da.SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT " & cFilefld.ToString & " FROM VENDOR " & _
                        "Where Upper(NAME) Like @SEARCH ORDER BY NAME", TCon)
                    End If
                    ' A trailing wildcard turns the text into a prefix match.
                    da.SelectCommand.Parameters.AddWithValue("@SEARCH", strIn.ToString & "%")
                Else
                    da.SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT " & cFilefld.ToString & " FROM VENDOR " & _
                    "ORDER BY VENDOR", TCon)
                End If
                Dim ds As New DataSet
                da.Fill(ds, "VENDOR")
                DbGVend.SetDataBinding(ds, "VENDOR", True)
                bFlag = False
                da.Dispose()
            Catch ex As Exception
                If MsgBox(ex.Message, MsgBoxStyle.RetryCancel Or MsgBoxStyle.Critical, "Vendor Database Connection - SQL Error") = MsgBoxResult.Cancel Then bFlag = False
            End Try
        End While
        bFlag = False : strIn = Nothing : cFilefld = Nothing
    End Sub


    Private Sub LookVend_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        lDClick = False : cVendor = Nothing : DbGVend.Dispose() : GC.Collect()
    End Sub


    Private Sub LookVend_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter AndAlso Not DbGVend.ContainsFocus Then
            ' Enter acts as Tab, and leaving a search box raises its Validating event, which runs
            ' the search.
            e.Handled = True : SendKeys.Send("{Tab}")
        End If
    End Sub


    Private Sub LookVend_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtSchId, "Enter Vendor Code you are looking for")
        ToolTip.SetToolTip(txtSchName, "Enter Vendor Name you are looking for")
        ToolTip.SetToolTip(btnSelect, "Select Vendor Highlighted and exit")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Search Vendor Screen")
        ToolTip.SetToolTip(btnBrowse, "View All Vendor records")
        txtSchId.CharacterCasing = CharacterCasing.Upper
        txtSchName.CharacterCasing = CharacterCasing.Upper
        lDClick = False
        ' The grid opens filtered to codes starting with the constructor code.
        OpenDatabases(cVendor.ToString, "CODE")
        DbGVend.FilterBar = True
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        OpenDatabases(" ", "CODE")
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        ' A blank iStrData with No lets the caller tell cancel apart from a selection.
        iStrData = " " : Me.DialogResult = Windows.Forms.DialogResult.No
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' With no current row, nothing is chosen and the dialog stays open.
        If DbGVend.Bookmark >= 0 Then
            iStrData = DbGVend(DbGVend.Bookmark, 0).ToString.Trim : Me.DialogResult = Windows.Forms.DialogResult.OK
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


    Private Sub DbGVend_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGVend.DoubleClick
        If lDClick = True Then
            btnSelect_Click(sender, e)
        End If : lDClick = False
    End Sub

    Private Sub DbGVend_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbGVend.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            btnSelect_Click(sender, e)
        End If
    End Sub

    Private Sub DbGVend_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbGVend.MouseUp
        If DbGVend.PointAt(e.X, e.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea Then
            ' A double-click selects only when the last mouse-up was on a data row.
            lDClick = True
        Else
            lDClick = False
        End If
    End Sub

End Class
