Imports System.ComponentModel

''' <summary>
''' Search / browse dialog for customers. The code of the customer picked is handed back in
''' SysVar.iStrData with DialogResult OK; Exit returns No with iStrData blank.
''' </summary>
Public Class LookCust
    Dim lDClick As Boolean = False, cCustCode As String

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Friend Sub New(ByVal cCode As String)
        ' The code passed in becomes the initial code prefix filter when the form loads.
        Me.New()
        cCustCode = cCode.ToString
    End Sub

    Private Sub OpenDatabases(ByVal cSearch As String, ByVal cWhich As String)
        Dim bFlag As Boolean = True, strIn As String
        Dim cFilefld As String
        ' Column 0 is CUST_CODE, the value Select hands back.
        cFilefld = "CUST_CODE, COMPANY, ADDR1, CITY, PHONE, CONTACT, EMAIL"
        ' The query is retried until Fill succeeds. Each failure shows the error and runs the same
        ' query again unless the user chooses Cancel, which stops retrying.
        While bFlag
            strIn = cSearch.ToString.Trim.ToUpper
            Try
                Dim da As New VistaDB.Provider.VistaDBDataAdapter
                ' Blank input, such as the " " from View All, lists every customer in code order.
                If strIn.ToString.Trim.Length > 0 Then
                    ' A trailing wildcard turns the text into a prefix match.
                    strIn = strIn.ToString.Trim & "%"
                    If cWhich = "CODE" Then
                        da.SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT " & cFilefld.ToString & " FROM CUSTOMER " & _
                        "Where CUST_CODE Like @SEARCH ORDER BY CUST_CODE", TCon)
                    Else
                        da.SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT " & cFilefld.ToString & " FROM CUSTOMER " & _
                        "Where Upper(COMPANY) Like @SEARCH ORDER BY COMPANY", TCon)
                    End If
                    da.SelectCommand.Parameters.AddWithValue("@SEARCH", strIn.ToString)
                Else
                    da.SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT " & cFilefld.ToString & " FROM CUSTOMER " & _
                    "ORDER BY CUST_CODE", TCon)
                End If
                Dim ds As New DataSet
                da.Fill(ds, "CUSTOMER")
                DbGCust.SetDataBinding(ds, "CUSTOMER", True)
                bFlag = False
                da.Dispose()
            Catch ex As Exception
                If MsgBox(ex.Message, MsgBoxStyle.RetryCancel Or MsgBoxStyle.Critical, "Customer Database Connection - SQL Error") = MsgBoxResult.Cancel Then bFlag = False
            End Try
        End While
        bFlag = False : strIn = Nothing : cFilefld = Nothing
    End Sub


    Private Sub LookCust_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        lDClick = False : cCustCode = Nothing : DbGCust.Dispose() : GC.Collect()
    End Sub


    Private Sub LookCust_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter AndAlso Not DbGCust.ContainsFocus Then
            ' Outside the grid, Enter acts as Tab, and leaving a search box raises its Validating
            ' event, which runs the search.
            e.Handled = True : SendKeys.Send("{Tab}")
        End If
    End Sub


    Private Sub LookCust_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtSchId, "Enter Customer Code you are looking for")
        ToolTip.SetToolTip(txtSchName, "Enter Customer Company Name you are looking for")
        ToolTip.SetToolTip(btnAdd, "Add New Customer Record")
        ToolTip.SetToolTip(btnEdit, "Edit Customer Record Selected")
        ToolTip.SetToolTip(btnSelect, "Select Customer Highlighted and exit")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Search Customer Screen")
        ToolTip.SetToolTip(btnBrowse, "View All Customer records")
        txtSchId.CharacterCasing = CharacterCasing.Upper
        txtSchName.CharacterCasing = CharacterCasing.Upper
        lDClick = False
        ' The grid opens filtered to codes starting with the constructor code.
        OpenDatabases(cCustCode.ToString, "CODE")
        DbGCust.FilterBar = True
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Add and Edit only act when ScrAccess grants "W" for screen 4.
        If ScrAccess(4, "W") = True Then
            Dim dlg As CustEdit = New CustEdit(" ", True, "ADD")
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
        If DbGCust.Bookmark >= 0 Then
            CCod = DbGCust(DbGCust.Bookmark, 0).ToString
            If ScrAccess(4, "W") = True Then
                Dim dlg As CustEdit = New CustEdit(CCod.ToString, False, "EDIT")
                If dlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    ' The grid reloads filtered to the edited code so that row stays in view.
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
        If DbGCust.Bookmark >= 0 Then
            iStrData = DbGCust(DbGCust.Bookmark, 0).ToString.Trim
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


    Private Sub DbGCust_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGCust.DoubleClick
        If lDClick = True Then
            btnSelect_Click(sender, e)
        End If : lDClick = False
    End Sub

    Private Sub DbGCust_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbGCust.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            btnSelect_Click(sender, e)
        End If
    End Sub

    Private Sub DbGCust_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbGCust.MouseUp
        If DbGCust.PointAt(e.X, e.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea Then
            ' A double-click selects only when the last mouse-up was on a data row.
            lDClick = True
        Else
            lDClick = False
        End If
    End Sub

End Class
