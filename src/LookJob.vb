' Shows one customer's open, non-hourly jobs in a single currency in a grid, and hands the chosen
' job number back through SysVar.iStrData. The constructor stores the customer, job and currency.
' Load fills the grid through OpenDatabases and moves to the given job with HighlightRec. Add and
' Edit open EditJob, then reload the grid and move to the affected job when it returns OK. Select
' sets DialogResult to OK, and Exit sets it to No with a single space in iStrData.
Imports VistaDB.Provider

Public Class LookJob
    ''' <summary>
    ''' Set by MouseUp only when the button is released over the data area, so a double-click on
    ''' headers or the filter bar selects nothing.
    ''' </summary>
    Dim lDClick As Boolean
    Dim cCustId As String
    Dim cJobNo As String
    Dim cCurr As String

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' None of the three arguments may be Nothing, because ToString is called on each.
    ''' </summary>
    Friend Sub New(ByVal cCode As String, ByVal cJob As String, ByVal cC As String)
        Me.New()
        cCustId = cCode.ToString
        cJobNo = cJob.ToString
        cCurr = cC.ToString
    End Sub

    Private Sub OpenDatabases()
        Dim bRetry As Boolean = True
        Dim cCustStr As String
        Dim cSql As String = "JOBNO, CUST_CODE, BOOKING, REFERENCENUM, CONTAINER, PICKFROM, DROPNAME, PICKUPDATE, JOBSTATUS, JOBAMT, " & _
                             "CURRENCY"
        ' The query uses the trimmed, upper-case code in cCustStr, while cCustId itself is
        ' replaced by the FillFieldSpace result at width 20.
        cCustStr = cCustId.ToString.Trim.ToUpper
        cCustId = SysFunc.FillFieldSpace(cCustId.ToString, 20)
        ' Repeats until one fill succeeds or the error box is cancelled; each error shows its
        ' message and offers to run the query again.
        Do While bRetry
            Dim TsY As New VistaDBDataAdapter
            Try
                ' The status literal carries trailing spaces, so only rows whose JOBSTATUS holds
                ' exactly that padded text match.
                TsY.SelectCommand = New VistaDBCommand("SELECT " & cSql.ToString & " " & _
                                                       "FROM JOBNO " & _
                                                       "WHERE CUST_CODE = @CustCode " & _
                                                       "AND JOBSTATUS = 'OPEN    ' " & _
                                                       "AND HOURLY = False " & _
                                                       "AND CURRENCY = @Currency " & _
                                                       "ORDER BY JOBNO", SysVar.TCon)
                TsY.SelectCommand.Parameters.AddWithValue("@CustCode", cCustStr.ToString)
                TsY.SelectCommand.Parameters.AddWithValue("@Currency", cCurr.ToString)
                Dim objDs As New DataSet
                TsY.Fill(objDs, "JOBNO")
                ' Each call binds a new DataSet, so a reload after Add or Edit replaces the rows
                ' instead of merging them.
                DbGJob.SetDataBinding(objDs, "JOBNO", True)
                bRetry = False
            Catch ex As Exception
                If MsgBox(ex.Message, MsgBoxStyle.RetryCancel Or MsgBoxStyle.Critical, "Job Database Connection - SQL Error") <> MsgBoxResult.Retry Then bRetry = False
            Finally
                ' The command and adapter are disposed on every pass, so a retry builds fresh
                ' ones.
                If TsY.SelectCommand IsNot Nothing Then TsY.SelectCommand.Dispose()
                TsY.Dispose()
            End Try
        Loop
        cCustStr = Nothing
        cSql = Nothing
        bRetry = False
    End Sub

    Private Sub LookJob_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        lDClick = False
        cCustId = Nothing
        cJobNo = Nothing
        DbGJob.Dispose()
        GC.Collect()
    End Sub

    Private Sub LookJob_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter outside the grid moves on like Tab, and inside the grid it is left to
        ' DbGJob_KeyDown, which selects.
        If e.KeyCode = Keys.Enter AndAlso Not DbGJob.ContainsFocus Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub LookJob_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnAdd, "Add New Job Record")
        ToolTip.SetToolTip(btnEdit, "Edit Job Record Selected")
        ToolTip.SetToolTip(btnSelect, "Select Job Highlighted and exit")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Search Jobs Screen")
        ToolTip.SetToolTip(btnBrowse, "View All Customer records")
        lDClick = False
        OpenDatabases()
        ' Positions on the passed job only when the grid has a current row and a non-blank job
        ' number was given.
        If DbGJob.Bookmark >= 0 AndAlso cJobNo.ToString.Trim.Length > 0 Then HighlightRec(cJobNo.ToString)
        DbGJob.FilterBar = True
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Adding or editing stops silently unless ScrAccess allows "W" for screen 8.
        If SysFunc.ScrAccess(8, "W") = False Then
            Exit Sub
        End If
        ' A blank code opens EditJob for a new record, and after OK the new job number is read
        ' from SysVar.iRetVal.
        Dim mdiForm As New EditJob(" ", True, False)
        If mdiForm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            OpenDatabases()
            HighlightRec(SysVar.iRetVal.ToString)
        End If
        mdiForm.Dispose()
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        OpenDatabases()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If DbGJob.Bookmark >= 0 Then
            If SysFunc.ScrAccess(8, "W") = False Then
                Exit Sub
            End If
            ' Column 0 holds the job number, and codes shorter than 10 characters go through
            ' FillInSpace at width 10 before being passed to EditJob.
            Dim cJobCode As String = DbGJob(DbGJob.Bookmark, 0).ToString
            If cJobCode.ToString.Length > 0 Then
                If cJobCode.ToString.Length < 10 Then cJobCode = SysFunc.FillInSpace(cJobCode.ToString, 10)
                Dim mdiForm As New EditJob(cJobCode.ToString, False, False)
                If mdiForm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    OpenDatabases()
                    HighlightRec(cJobCode.ToString)
                End If
                mdiForm.Dispose()
            End If
            cJobCode = Nothing
        End If
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        ' The caller sees a single space and a No result when nothing was chosen.
        SysVar.iStrData = " "
        Me.DialogResult = Windows.Forms.DialogResult.No
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        If DbGJob.Bookmark >= 0 Then
            ' With no current row, nothing is chosen and the dialog stays open.
            SysVar.iStrData = DbGJob(DbGJob.Bookmark, 0).ToString.ToString.Trim
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub DbGJob_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGJob.DoubleClick
        If lDClick = True Then btnSelect_Click(sender, e)
        ' Cleared after each double-click, so the next one needs a fresh MouseUp in the data area.
        lDClick = False
    End Sub

    Private Sub DbGJob_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbGJob.KeyDown
        'On ENTER key
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            btnSelect_Click(sender, e)
        End If
    End Sub

    Private Sub DbGJob_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbGJob.MouseUp
        If DbGJob.PointAt(e.X, e.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea Then
            lDClick = True
        Else
            lDClick = False
        End If
    End Sub

    Private Sub HighlightRec(ByVal cCode As String)
        'Get last row number
        Dim iLastRec, iFirstRec As Integer
        Dim i As Integer
        ' Searches circularly from the row after the current one, wrapping with Mod. With 5 rows
        ' and current row 3, rows 4, 0, 1 and 2 are checked. With no match the loop ends back on
        ' row 3, so the position does not change. Codes are compared trimmed, so padded and
        ' unpadded job numbers match.
        iLastRec = DbGJob.Splits(0).Rows.Count
        ' An empty grid returns here, which also keeps the Mod below from dividing by zero.
        If iLastRec = 0 Then Exit Sub
        iFirstRec = DbGJob.Row
        i = (iFirstRec + 1) Mod iLastRec
        Do Until i = iFirstRec
            If DbGJob(i, 0).ToString.ToString.Trim = cCode.ToString.Trim Then Exit Do
            i = (i + 1) Mod iLastRec
        Loop
        DbGJob.Row = i
        iLastRec = Nothing
        iFirstRec = Nothing
        i = Nothing
    End Sub
End Class
