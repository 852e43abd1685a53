Imports C1.Win.C1TrueDBGrid
Imports VistaDB.Provider

''' <summary>
''' Jobs "Search Detail": finds a job through its dispatch detail (DRAMT moves) by driver, truck,
''' trailer or container. Select hands the job back as FrmJob does: the job number in
''' SysVar.iRetJobNo and the JOBNO index name in SysVar.iRetData.
''' </summary>
Public Class SchJobDet
    Dim lDClick As Boolean

    ''' <summary>
    ''' cSearch is the text to match and cWhich names the column it applies to. A blank cSearch
    ''' lists every move on or after the date.
    ''' </summary>
    Private Sub OpenDatabases(ByVal cSearch As String, ByVal cWhich As String)
        Dim lTrap As Boolean = True
        Dim cStatement As String, cSearchStr As String
        Dim VDA As VistaDBDataAdapter
        Dim Ds As DataSet
        Dim dFrom As Date

        Cursor.Current = Cursors.WaitCursor
        ' An empty date box falls back to 30 days before today.
        If C1DFromDate.ValueIsDbNull = True Then
            dFrom = DateAdd(DateInterval.Day, -30, Now.Date)
        Else
            dFrom = CDate(C1DFromDate.Value).Date
        End If

        ' JOBNO comes first because Select reads column 0.
        cStatement = "SELECT JOBNO, DRDATE, DRIVERID, UNITNO, TRUNITNO, CONTAINER, CONTAINER2, PICKFROM, DROPAT, DRAMTNUM FROM DRAMT WHERE DRDATE >= @FROMDATE"
        ' "%" makes the match a prefix: a driver typed as "sm" is searched as "SM%".
        cSearchStr = cSearch.ToString.Trim.ToUpper & "%"
        ' Load and Browse pass a single space, which trims to empty, so no column condition and no
        ' @SEARCH parameter are added.
        If cSearch.ToString.Trim.Length > 0 Then
            ' A cWhich not listed here adds no condition, though @SEARCH is still supplied when
            ' the text is not blank.
            Select Case cWhich
                Case "DRIVER"
                    cStatement = cStatement & " AND DRIVERID Like @SEARCH"
                Case "UNIT"
                    cStatement = cStatement & " AND UNITNO Like @SEARCH"
                Case "TRAILER"
                    cStatement = cStatement & " AND TRUNITNO Like @SEARCH"
                Case "CONTAINER"
                    cStatement = cStatement & " AND (CONTAINER Like @SEARCH OR CONTAINER2 Like @SEARCH)"
            End Select
        End If
        ' Newest moves come first.
        cStatement = cStatement & " ORDER BY DRDATE DESC"

        ' The whole query is rebuilt and run again on Retry; it stops after a fill succeeds or on
        ' Cancel.
        While lTrap = True
            Try
                VDA = New VistaDBDataAdapter
                VDA.SelectCommand = New VistaDBCommand(cStatement.ToString, SysVar.TCon)
                ' The start date goes through SysFunc.RetDBDateFormat before it is bound to
                ' @FROMDATE.
                VDA.SelectCommand.Parameters.AddWithValue("@FROMDATE", SysFunc.RetDBDateFormat(dFrom))
                If cSearch.ToString.Trim.Length > 0 Then
                    VDA.SelectCommand.Parameters.AddWithValue("@SEARCH", cSearchStr.ToString)
                End If
                ' Each run binds a fresh DataSet to the grid, replacing the previous rows.
                Ds = New DataSet
                VDA.Fill(Ds, "DRAMT")
                DbGMoves.SetDataBinding(Ds, "DRAMT", True)
                lTrap = False
                VDA.Dispose()
            Catch ex As Exception
                If MsgBox(ex.Message, MsgBoxStyle.RetryCancel Or MsgBoxStyle.Critical, "Job Dispatch Detail Database Connection - SQL Error") = MsgBoxResult.Cancel Then lTrap = False
            End Try
        End While
        cStatement = Nothing
        cSearchStr = Nothing
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub SchJobDet_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        lDClick = Nothing
        DbGMoves.Dispose()
        GC.Collect()
    End Sub

    Private Sub SchJobDet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter acts as Tab; leaving a search box runs its search.
        If e.KeyCode = Keys.Enter And Not DbGMoves.Focused Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub SchJobDet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ToolTip.SetToolTip(txtSchDriver, "Enter Driver ID you are looking for")
        ToolTip.SetToolTip(txtSchUnit, "Enter Truck Unit Number you are looking for")
        ToolTip.SetToolTip(txtSchTrailer, "Enter Trailer Unit Number you are looking for")
        ToolTip.SetToolTip(txtSchCont, "Enter Container Number you are looking for")
        ToolTip.SetToolTip(C1DFromDate, "Search moves dated on or after this date")
        ToolTip.SetToolTip(btnSelect, "Select Highlighted record and Exit to Jobs screen")
        ToolTip.SetToolTip(btnBrowse, "View All moves from the date entered")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Search Screen")

        ' Load sets the same 30-day default that OpenDatabases uses for an empty date, then lists
        ' every move since that date.
        C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        lDClick = False
        OpenDatabases(" ", "DRIVER")
        DbGMoves.FilterBar = True
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        ' The date box is kept, so Browse lists every move from the date now shown.
        txtSchDriver.Clear()
        txtSchUnit.Clear()
        txtSchTrailer.Clear()
        txtSchCont.Clear()
        OpenDatabases(" ", "DRIVER")
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        DialogResult = Windows.Forms.DialogResult.No
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' Nothing is handed back while no move is highlighted.
        If DbGMoves.Bookmark >= 0 Then
            ' The job number is read as text from column 0 of the highlighted move.
            SysVar.iRetJobNo = DbGMoves(DbGMoves.Bookmark, 0).ToString
            ' The index name tells the caller to look the job up by JOBNO.
            SysVar.iRetData = "JOBNO_ID"
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub DbGMoves_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DbGMoves.DoubleClick
        If lDClick = True Then
            btnSelect_Click(sender, e)
        End If
        lDClick = False
    End Sub

    Private Sub DbGMoves_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbGMoves.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            btnSelect_Click(sender, e)
        End If
    End Sub

    Private Sub DbGMoves_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbGMoves.MouseUp
        If DbGMoves.PointAt(e.X, e.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea Then
            lDClick = True
        Else : lDClick = False
        End If
    End Sub

    ''' <summary>
    ''' Only one search box stays filled; the others are cleared before the search runs.
    ''' </summary>
    Private Sub SearchBox(ByVal txtBox As TextBox, ByVal cWhich As String)
        Dim cSch As String = txtBox.Text.ToString.Trim.ToUpper
        ' An empty box neither clears the others nor searches, so leaving a cleared box does not
        ' reload the grid.
        If cSch.ToString.Length > 0 Then
            ' Clearing the other boxes does not move focus, so their Validating does not run and
            ' only this box's search runs.
            If Not txtBox Is txtSchDriver Then txtSchDriver.Clear()
            If Not txtBox Is txtSchUnit Then txtSchUnit.Clear()
            If Not txtBox Is txtSchTrailer Then txtSchTrailer.Clear()
            If Not txtBox Is txtSchCont Then txtSchCont.Clear()
            OpenDatabases(cSch.ToString, cWhich)
        End If
        cSch = Nothing
    End Sub

    Private Sub txtSchDriver_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchDriver.Validating
        SearchBox(txtSchDriver, "DRIVER")
    End Sub

    Private Sub txtSchUnit_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchUnit.Validating
        SearchBox(txtSchUnit, "UNIT")
    End Sub

    Private Sub txtSchTrailer_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchTrailer.Validating
        SearchBox(txtSchTrailer, "TRAILER")
    End Sub

    Private Sub txtSchCont_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchCont.Validating
        ' Container numbers are stored with a space after the first four characters, as the
        ' other container boxes save them.
        Dim cCont As String = txtSchCont.Text.ToString.Trim.ToUpper
        ' "ABCU1234567" becomes "ABCU 1234567". Text already spaced stays the same, since the part
        ' after the fourth character is trimmed; four characters or fewer are left as typed.
        If cCont.ToString.Length > 4 Then
            txtSchCont.Text = Mid(cCont.ToString, 1, 4) & " " & Mid(cCont.ToString, 5).Trim
        End If
        cCont = Nothing
        ' SearchBox reads the box after reformatting, so the spaced form is what is searched.
        SearchBox(txtSchCont, "CONTAINER")
    End Sub

End Class
