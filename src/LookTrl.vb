''' <summary>
''' A search and browse dialog for trailer records: it loads rows from the Trailer table into the
''' grid DbGTrailer, filtered by a prefix of the unit number or of the VIN. The chosen row's first
''' column is returned through iStrData, and the dialog closes with DialogResult OK. Load runs the
''' first query with the code given to the constructor, and each search box clears the other before
''' querying again. Add and Edit open TrailEdit and, after OK, reload the grid by iRetVal. lDClick
''' is set by MouseUp over the data area, so that only a double-click there selects a row.
''' </summary>
Public Class LookTrl

    ''' <summary>
    ''' Unit-number prefix used by Load for the first query; only the Friend constructor sets it.
    ''' </summary>
    Private cUnitNo As String
    ''' <summary>
    ''' True only after a mouse-up over the grid's data area; DbGTrailer_DoubleClick reads it and
    ''' then clears it.
    ''' </summary>
    Private lDClick As Boolean

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Friend Sub New(cCode As String)
        MyClass.New()
        cUnitNo = cCode.ToString
    End Sub

    ''' <summary>
    ''' A cWhich of "UNIT" matches UNITNO, and any other value matches the upper-cased VIN. Both use
    ''' a prefix LIKE, so " ab1 " becomes the parameter "AB1%". A blank search lists every trailer
    ''' ordered by UNITNO.
    ''' </summary>
    Private Sub OpenDatabases(ByVal cSearch As String, ByVal cWhich As String)

        Dim bContinue As Boolean = True
        ' Trimming makes the " " sent by btnBrowse empty, so it takes the full-listing branch.
        Dim cSearchData As String = cSearch.ToString.Trim.ToUpper
        Dim lRecFnd As Boolean = False

        ' Retries until the fill succeeds or the user cancels; each failure shows the message and
        ' offers to run the query again.
        While bContinue
            Dim SqlDa As New VistaDB.Provider.VistaDBDataAdapter
            Try

                If cSearchData.ToString.Trim.Length > 0 Then

                    If cWhich = "UNIT" Then
                        Dim SqlCmd As New VistaDB.Provider.VistaDBCommand("SELECT * FROM Trailer Where UNITNO Like @cSearch ORDER BY UNITNO", TCon)
                        SqlCmd.Parameters.AddWithValue("@cSearch", cSearchData & "%")
                        SqlDa.SelectCommand = SqlCmd
                        lRecFnd = True
                    Else
                        Dim SqlCmd As New VistaDB.Provider.VistaDBCommand("SELECT * FROM Trailer Where Upper(VIN) Like @cSearch ORDER BY VIN", TCon)
                        SqlCmd.Parameters.AddWithValue("@cSearch", cSearchData & "%")
                        SqlDa.SelectCommand = SqlCmd
                        lRecFnd = True
                    End If

                Else

                    SqlDa.SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT * FROM Trailer ORDER BY UNITNO", TCon)
                    lRecFnd = True

                End If

                If Not lRecFnd Then
                    SqlDa.SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT * FROM Trailer ORDER BY UNITNO", TCon)
                End If

                Dim DSet As New DataSet
                SqlDa.Fill(DSet, "TRAILER")       '   This fills the dataset with my SELECT statement.

                ' The grid is rebound to the new DataSet, and the loop stops only after a fill has
                ' succeeded.
                DbGTrailer.SetDataBinding(DSet, "TRAILER", True)
                bContinue = False

            Catch SQLExcept As Exception
                ' Retry leaves bContinue True, so the loop builds a new adapter and command.
                ' Cancel keeps whatever the grid was bound to before.
                If MsgBox(SQLExcept.Message, MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel, "Trailer Database Connection - SQL Error") = MsgBoxResult.Cancel Then
                    bContinue = False
                End If
            Finally
                ' Runs on every pass, whether it succeeds or fails, because each retry creates its
                ' own adapter.
                If SqlDa.SelectCommand IsNot Nothing Then SqlDa.SelectCommand.Dispose()
                SqlDa.Dispose()
            End Try

        End While
        bContinue = False
        cSearchData = Nothing
        lRecFnd = False

    End Sub

    Private Sub LookTrl_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        lDClick = False
        cUnitNo = Nothing
        DbGTrailer.Dispose()
        GC.Collect()

    End Sub

    Private Sub LookTrl_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Enter outside the grid moves focus like Tab. Inside the grid, DbGTrailer_KeyDown handles
        ' Enter as Select.
        If e.KeyCode = Keys.Enter AndAlso Not DbGTrailer.ContainsFocus Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If

    End Sub

    Private Sub LookTrl_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        ToolTip.SetToolTip(txtSchId, "Enter Trailer Unit Number you are looking for")
        ToolTip.SetToolTip(txtSchVIN, "Enter Trailer VIN you are looking for")
        ToolTip.SetToolTip(btnAdd, "Add New Trailer Record")
        ToolTip.SetToolTip(btnEdit, "Edit Trailer Record Selected")
        ToolTip.SetToolTip(btnSelect, "Select Trailer Record Highlighted and Exit")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Search / Browse Trailer Screen")
        ToolTip.SetToolTip(btnBrowse, "View All Trailer Records")

        txtSchId.CharacterCasing = CharacterCasing.Upper
        txtSchVIN.CharacterCasing = CharacterCasing.Upper

        lDClick = False

        ' The first query treats the constructor's code as a unit-number prefix.
        OpenDatabases(cUnitNo.ToString, "UNIT")

        DbGTrailer.FilterBar = True

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub btnAdd_Click(sender As Object, e As System.EventArgs) Handles btnAdd.Click

        ' Leaves without opening the editor when ScrAccess returns False; Edit has the same check.
        If Not ScrAccess(3, "W") Then
            Exit Sub
        End If

        Dim TrailEdit500 As New TrailEdit(" ", True)
        If TrailEdit500.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' After the editor returns OK, the grid is reloaded with iRetVal as the unit-number
            ' prefix.
            OpenDatabases(iRetVal, "UNIT")
        End If
        TrailEdit500.Dispose()

    End Sub

    Private Sub btnBrowse_Click(sender As System.Object, e As System.EventArgs) Handles btnBrowse.Click

        OpenDatabases(" ", "UNIT")

    End Sub

    Private Sub btnEdit_Click(sender As System.Object, e As System.EventArgs) Handles btnEdit.Click

        Dim cUnitNo As String = ""

        ' A negative Bookmark means there is no current row, and then nothing happens. Column 0 of
        ' the current row is passed to TrailEdit as the unit number.
        If DbGTrailer.Bookmark >= 0 Then

            cUnitNo = DbGTrailer(DbGTrailer.Bookmark, 0).ToString

            If Not ScrAccess(3, "W") Then
                Exit Sub
            End If

            Dim TrailEdit500 As New TrailEdit(cUnitNo, False)
            If TrailEdit500.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                OpenDatabases(iRetVal, "UNIT")
            End If
            TrailEdit500.Dispose()

        End If

        cUnitNo = Nothing

    End Sub

    Private Sub BtnExit_Click(sender As System.Object, e As System.EventArgs) Handles BtnExit.Click

        ' Setting DialogResult to No closes the modal form, with iStrData holding a single space.
        iStrData = " "
        DialogResult = Windows.Forms.DialogResult.No

    End Sub

    Private Sub btnSelect_Click(sender As System.Object, e As System.EventArgs) Handles btnSelect.Click

        ' With no current row nothing is selected and the form stays open.
        If DbGTrailer.Bookmark >= 0 Then
            ' Sets iStrData to the trimmed column 0 of the current row. Setting DialogResult
            ' closes the dialog and returns OK to the caller.
            iStrData = DbGTrailer(DbGTrailer.Bookmark, 0).ToString.ToString.Trim
            DialogResult = Windows.Forms.DialogResult.OK
        End If

    End Sub

    Private Sub txtSchId_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtSchId.Validating

        ' Validating runs when focus leaves the box. An empty box does not query again, and a
        ' non-empty one clears the VIN box so that only one filter is shown.
        Dim csData As String = txtSchId.Text.ToString.Trim
        If csData.ToString.Length > 0 Then
            txtSchVIN.Text = ""
            OpenDatabases(csData.ToString, "UNIT")
        End If
        csData = Nothing

    End Sub

    Private Sub txtSchVIN_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtSchVIN.Validating

        ' Upper-cased to match the query's Upper(VIN) comparison.
        Dim cData As String = txtSchVIN.Text.ToString.Trim.ToUpper
        If cData.ToString.Length > 0 Then
            txtSchId.Text = ""
            OpenDatabases(cData.ToString, "VIN")
        End If
        cData = Nothing

    End Sub

    Private Sub DbGTrailer_DoubleClick(sender As System.Object, e As System.EventArgs) Handles DbGTrailer.DoubleClick

        ' A double-click on a header or scrollbar leaves lDClick False and selects nothing. The
        ' flag is reset in either case.
        If lDClick Then
            btnSelect_Click(sender, e)
        End If
        lDClick = False

    End Sub

    Private Sub DbGTrailer_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles DbGTrailer.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            btnSelect_Click(sender, e)
        End If

    End Sub

    Private Sub DbGTrailer_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles DbGTrailer.MouseUp

        Dim dHt As C1.Win.C1TrueDBGrid.PointAtEnum
        ' PointAt tells which part of the grid lies under the release point.
        dHt = DbGTrailer.PointAt(e.X, e.Y)
        If dHt = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea Then
            lDClick = True
        Else
            lDClick = False
        End If

    End Sub

End Class
