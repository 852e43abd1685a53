Imports C1.Win.C1TrueDBGrid
Imports VistaDB.Provider

''' <summary>
''' "Dispatch by Customer": the jobs still to dispatch (as ToDispatch) of one customer, or of all
''' customers ordered by customer. It opens on the customer of the job shown on the Jobs screen.
''' Select hands the picked job back in SysVar.iRetJobNo.
''' </summary>
Public Class ToDisCust
    ''' <summary>
    ''' lDClick is True only when the last mouse-up landed on a grid data row. cSchJob is the job
    ''' number passed in by the Jobs screen.
    ''' </summary>
    Dim lDClick As Boolean, cSchJob As String

    Public Sub New()
        InitializeComponent()
    End Sub

    Friend Sub New(ByVal cJob As String)
        Me.New()
        cSchJob = cJob.ToString
    End Sub

    ''' <summary>
    ''' A blank customer code lists every customer's jobs ordered by customer.
    ''' </summary>
    Private Sub OpenDatabases(ByVal cCust As String)
        ' lTrap keeps the retry loop below going until the grid is bound or the user cancels.
        Dim lTrap As Boolean = True
        Dim cStatement As String
        Dim VDA As VistaDBDataAdapter
        Dim Ds As DataSet

        Cursor.Current = Cursors.WaitCursor
        ' JOBNO is column 0, which btnSelect_Click reads as the chosen job.
        cStatement = "SELECT JOBNO, CUST_CODE, BOOKING, CONTAINER, CONTAINER2, CANSIZE, PICKFROM, DROPNAME, PICKUPDATE, CUTOFFDATE, REFERENCENUM " & _
                     "FROM JOBNO WHERE COMPLETE = 0 AND INVOICE = 0 AND (DISPATCHED = 0 OR DISPATCHED IS NULL)"
        ' A blank or " " code leaves out the customer test. For example, "ab1" adds CUST_CODE =
        ' @CUST, bound to "AB1".
        If cCust.ToString.Trim.Length > 0 Then
            cStatement = cStatement & " AND CUST_CODE = @CUST"
        End If
        ' With one customer the list runs by cut-off date and then job. With all customers it is
        ' grouped by customer first.
        cStatement = cStatement & " ORDER BY CUST_CODE, CUTOFFDATE, JOBNO"
        ' A failure shows the error with Retry and Cancel. Retry builds a new adapter and runs the
        ' query again. Cancel keeps whatever the grid was bound to before.
        While lTrap = True
            Try
                VDA = New VistaDBDataAdapter
                VDA.SelectCommand = New VistaDBCommand(cStatement.ToString, SysVar.TCon)
                If cCust.ToString.Trim.Length > 0 Then
                    ' The code is trimmed and upper-cased, so it matches stored codes in upper
                    ' case.
                    VDA.SelectCommand.Parameters.AddWithValue("@CUST", cCust.ToString.Trim.ToUpper)
                End If
                Ds = New DataSet
                VDA.Fill(Ds, "JOBNO")
                ' Binding a new DataSet replaces the grid's rows on each call.
                DbGJob.SetDataBinding(Ds, "JOBNO", True)
                lTrap = False
                VDA.Dispose()
            Catch ex As Exception
                If MsgBox(ex.Message, MsgBoxStyle.RetryCancel Or MsgBoxStyle.Critical, "Jobs To Dispatch Database Connection - SQL Error") = MsgBoxResult.Cancel Then lTrap = False
            End Try
        End While
        cStatement = Nothing

        ' The label is cleared first, so an all-customer list shows no name.
        lblCustName.Text = ""
        If cCust.ToString.Trim.Length > 0 Then
            lblCustName.Text = SysFunc.GetCustomerName(cCust.ToString).ToString.Trim
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub ToDisCust_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        lDClick = Nothing
        cSchJob = Nothing
        DbGJob.Dispose()
        GC.Collect()
    End Sub

    Private Sub ToDisCust_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Inside the grid, Enter is left to DbGJob_KeyDown, which selects the highlighted job.
        If e.KeyCode = Keys.Enter And Not DbGJob.Focused Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub ToDisCust_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim cJob As String
        ToolTip.SetToolTip(txtSchCust, "Enter Customer Code of the jobs to dispatch")
        ToolTip.SetToolTip(btnSelect, "Select Highlighted Job and Exit to Jobs screen")
        ToolTip.SetToolTip(btnBrowse, "View the Jobs to Dispatch of All Customers")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Jobs To Dispatch Screen")
        lDClick = False

        ' The customer of the job shown on the Jobs screen is the first one listed.
        If cSchJob Is Nothing Then cSchJob = ""
        ' cSchJob is Nothing when the form was built with the parameterless constructor.
        cJob = cSchJob.ToString.Trim
        ' Job numbers shorter than 10 characters are padded by FillInSpace to the 10-character key
        ' width before the index search.
        If cJob.ToString.Length > 0 And cJob.ToString.Length < 10 Then
            cJob = SysFunc.FillInSpace(cJob.ToString, 10)
        End If
        ' AndAlso skips Find for a blank job. A hit moves the shared TJobNoTable cursor, and only
        ' then is its customer code copied.
        If cJob.ToString.Length > 0 AndAlso SysVar.TJobNoTable.Find("JOBNO:" & SysFunc.PrepareStr(cJob.ToString), "JOBNO_JOBNO", False, False) Then
            txtSchCust.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "Cust_Code").ToString.Trim
        End If
        ' When no job was found, the box stays empty and every customer's jobs are listed.
        OpenDatabases(txtSchCust.Text.ToString)
        DbGJob.FilterBar = True
        cJob = Nothing
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub txtSchCust_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchCust.Validating
        ' Blanking the box does not reload. The current list stays until Browse is clicked.
        If txtSchCust.Text.ToString.Trim.Length > 0 Then
            OpenDatabases(txtSchCust.Text.ToString)
        End If
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        txtSchCust.Clear()
        ' " " trims to empty in OpenDatabases, so no customer filter is added.
        OpenDatabases(" ")
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        ' Setting DialogResult closes the modal form with No and leaves iRetJobNo unchanged.
        DialogResult = Windows.Forms.DialogResult.No
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' Bookmark is negative when no row is current, for example in an empty grid. The form then
        ' stays open.
        If DbGJob.Bookmark >= 0 Then
            SysVar.iRetJobNo = DbGJob(DbGJob.Bookmark, 0).ToString
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub DbGJob_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DbGJob.DoubleClick
        ' A double-click selects only when the mouse-up before it was on a data row, not on a
        ' header or the filter bar.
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
        If DbGJob.PointAt(e.X, e.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea Then
            lDClick = True
        Else : lDClick = False
        End If
    End Sub

End Class
