Imports C1.Win.C1TrueDBGrid
Imports VistaDB.Provider

''' <summary>
''' "To Dispatch": the jobs not yet dispatched, completed or invoiced (Dispatch's open-job rule
''' plus DISPATCHED). Select hands the picked job back in SysVar.iRetJobNo.
''' </summary>
Public Class ToDispatch
    ''' <summary>
    ''' lDClick marks a mouse-up on a grid data row. cSchJob is the job to highlight after each
    ''' load.
    ''' </summary>
    Dim lDClick As Boolean, cSchJob As String

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' cJob is the job shown on the Jobs screen; it is highlighted when it is in the list.
    ''' </summary>
    Friend Sub New(ByVal cJob As String)
        Me.New()
        cSchJob = cJob.ToString
    End Sub

    Private Sub OpenDatabases()
        Dim lTrap As Boolean = True
        Dim cStatement As String
        Dim VDA As VistaDBDataAdapter
        Dim Ds As DataSet

        ' The filter is the same as in ToDisCust. Here the list is ordered only by cut-off date
        ' and job.
        Cursor.Current = Cursors.WaitCursor
        ' JOBNO comes first because Select reads column 0.
        cStatement = "SELECT JOBNO, CUST_CODE, BOOKING, CONTAINER, CONTAINER2, CANSIZE, PICKFROM, DROPNAME, PICKUPDATE, CUTOFFDATE, REFERENCENUM " & _
                     "FROM JOBNO WHERE COMPLETE = 0 AND INVOICE = 0 AND (DISPATCHED = 0 OR DISPATCHED IS NULL) ORDER BY CUTOFFDATE, JOBNO"
        ' Retry runs the query again, and Cancel keeps the grid's previous binding.
        While lTrap = True
            Try
                VDA = New VistaDBDataAdapter
                VDA.SelectCommand = New VistaDBCommand(cStatement.ToString, SysVar.TCon)
                Ds = New DataSet
                VDA.Fill(Ds, "JOBNO")
                DbGJob.SetDataBinding(Ds, "JOBNO", True)
                lTrap = False
                VDA.Dispose()
            Catch ex As Exception
                If MsgBox(ex.Message, MsgBoxStyle.RetryCancel Or MsgBoxStyle.Critical, "Jobs To Dispatch Database Connection - SQL Error") = MsgBoxResult.Cancel Then lTrap = False
            End Try
        End While
        cStatement = Nothing
        ' The passed-in job is reselected after every load, including Refresh. cSchJob is never
        ' Nothing here because the Load handler sets it first.
        HighlightRec(cSchJob.ToString)
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Scans from row 0 and compares trimmed column 0 with the trimmed job. The first match becomes
    ''' the current row; with no match the current row is left as it was.
    ''' </summary>
    Private Sub HighlightRec(ByVal cJob As String)
        Dim nC As Integer
        For nC = 0 To DbGJob.Splits(0).Rows.Count - 1
            If DbGJob(nC, 0).ToString.Trim = cJob.ToString.Trim Then
                DbGJob.Row = nC
                Exit For
            End If
        Next
    End Sub

    Private Sub ToDispatch_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        lDClick = Nothing
        cSchJob = Nothing
        DbGJob.Dispose()
        GC.Collect()
    End Sub

    Private Sub ToDispatch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ToolTip.SetToolTip(btnSelect, "Select Highlighted Job and Exit to Jobs screen")
        ToolTip.SetToolTip(btnRefresh, "Reload the Jobs to Dispatch")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Jobs To Dispatch Screen")
        ' This replaces Nothing from the parameterless constructor, so HighlightRec can call
        ' ToString.
        If cSchJob Is Nothing Then cSchJob = ""
        lDClick = False
        OpenDatabases()
        DbGJob.FilterBar = True
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Refresh re-highlights the job passed in, not the row selected before the reload.
        OpenDatabases()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        DialogResult = Windows.Forms.DialogResult.No
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' With no current row, Select does nothing and the form stays open.
        If DbGJob.Bookmark >= 0 Then
            ' The job number goes back as the grid holds it, untrimmed.
            SysVar.iRetJobNo = DbGJob(DbGJob.Bookmark, 0).ToString
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub DbGJob_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DbGJob.DoubleClick
        ' Only a double-click following a mouse-up on a data row selects, so one on the header or
        ' the filter bar does nothing.
        If lDClick = True Then
            btnSelect_Click(sender, e)
        End If
        lDClick = False
    End Sub

    Private Sub DbGJob_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbGJob.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            btnSelect_Click(sender, e)
        End If
    End Sub

    Private Sub DbGJob_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbGJob.MouseUp
        ' PointAt tells data cells apart from headers, the filter bar and empty grid space.
        If DbGJob.PointAt(e.X, e.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea Then
            lDClick = True
        Else : lDClick = False
        End If
    End Sub

End Class
