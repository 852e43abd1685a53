' Searches the JOBNO table and lets the user pick one job, returning it through SysVar. Each
' search box runs its search when it loses focus: it clears the other four boxes and calls
' OpenDatabases with a prefix match on one column. A blank search instead lists jobs whose cut-off
' date is on or after the date picker value. OpenDatabases also records in cInd an index name that
' fits the search column, and btnSelect_Click hands back that name with the highlighted row's
' first column. Moving or resizing grid columns sets lColChg, so the layout can be saved when the
' form closes and reloaded on the next Load.
Imports C1.Win.C1TrueDBGrid
Imports C1.Win.C1List
Imports VistaDB.Provider

Public Class FrmJob
    ''' <summary>
    ''' lDClick is set by MouseUp only over the grid's data area; cSchJob is the opening search and
    ''' the fallback result; cInd is the index name handed back on selection.
    ''' </summary>
    Dim lDClick As Boolean, lColChg As Boolean, cSchJob As String, cInd As String


    Public Sub New()

        InitializeComponent()

    End Sub


    ''' <summary>
    ''' Load calls cSchJob.ToString, so the form must be built through this constructor with
    ''' non-Nothing arguments; cSort stays the returned index name unless a later search replaces
    ''' it.
    ''' </summary>
    Friend Sub New(ByVal cJob As String, ByVal cSort As String)

        Me.New()

        cSchJob = cJob.ToString
        cInd = cSort.ToString
    End Sub


    Private Sub OpenDatabases(ByVal cSearch As String, ByVal cWhich As String)

        Cursor.Current = Cursors.WaitCursor

        Dim lTrap As Boolean = True
        Dim cShowFieldList As String, cStatement As String, cSearchStr As String
        Dim VDA As VistaDBDataAdapter = Nothing
        Dim Ds As New DataSet
        Dim cStartDate As String = ""

        cStatement = ""

        ' An empty date picker falls back to 200 days before today, the same default Load puts in
        ' the picker.
        If C1DCutOffDate.ValueIsDbNull = True Then
            cStartDate = SysFunc.RetDBDateFormat(DateAdd(DateInterval.Day, -200, Now.Date))
        Else : cStartDate = SysFunc.RetDBDateFormat(C1DCutOffDate.Value)
        End If

        cShowFieldList = "JOBNO, CUST_CODE, BOOKING, REFERENCENUM, JOBNO.CONTAINER, CONTAINER2, PICKFROM, DROPNAME, PICKUPDATE, JOBSTATUS, INVOICE, CURRENCY, CUTOFFDATE, COMPLETE"
        cSearchStr = cSearch.ToString.Trim.ToUpper

        ' Repeats the query after each error message until Fill and binding have both succeeded
        ' or the user cancels.
        While lTrap = True
            Try
                VDA = New VistaDBDataAdapter
                cStatement = "SELECT " & cShowFieldList.ToString & " FROM JOBNO "

                If cSearchStr.ToString.Trim.Length > 0 Then
                    ' Rebuilt from cSearch rather than from cSearchStr, so a retry of the loop
                    ' does not append a second "%".
                    cSearchStr = cSearch.ToString.Trim.ToUpper & "%"

                    ' A cWhich value matching none of these adds no WHERE clause, returns every
                    ' row and leaves cInd unchanged.
                    If cWhich = "JOBNO" Then
                        cStatement = cStatement.ToString & " WHERE JOBNO Like @SEARCH ORDER BY JOBNO"
                        cInd = "JOBNO_ID"
                    End If
                    If cWhich = "CODE" Then
                        cStatement = cStatement.ToString & "WHERE CUST_CODE Like @SEARCH ORDER BY CUST_CODE"
                        cInd = "JOBNO_CUSTID"
                    End If
                    If cWhich = "REFERENCE" Then
                        cStatement = cStatement.ToString & "WHERE REFERENCENUM Like @SEARCH ORDER BY REFERENCENUM"
                        cInd = "JOBNO_REFNUM"
                    End If
                    If cWhich = "BOOKING" Then
                        cStatement = cStatement.ToString & "WHERE BOOKING Like @SEARCH ORDER BY BOOKING"
                        cInd = "JOBNO_BOOKING"
                    End If
                    If cWhich = "CONTAINER" Then
                        ' Both container columns are matched against the same pattern, which goes
                        ' in as two separately named parameters.
                        cStatement = cStatement.ToString & "WHERE JOBNO.CONTAINER Like @SEARCH OR CONTAINER2 Like @SEARCH2 ORDER BY JOBNO.CONTAINER"
                        cInd = "JOBNO_CONTAINER"
                    End If
                Else
                    ' Date mode builds its filter into the SQL text through PrepareStr, adds no
                    ' parameters and leaves cInd as it was.
                    cStatement = cStatement.ToString & "WHERE CUTOFFDATE >= " & SysFunc.PrepareStr(cStartDate.ToString)
                    cStatement = cStatement.ToString & " ORDER BY JOBNO.CONTAINER"
                End If
                VDA.SelectCommand = New VistaDBCommand(cStatement.ToString, SysVar.TCon)
                If cSearchStr.ToString.Trim.Length > 0 Then
                    VDA.SelectCommand.Parameters.AddWithValue("@SEARCH", cSearchStr.ToString)
                    VDA.SelectCommand.Parameters.AddWithValue("@SEARCH2", cSearchStr.ToString)
                End If
                ' Clears rows left by a failed earlier pass, so a retry does not add to them.
                Ds.Clear()
                VDA.Fill(Ds, "JOBNO")
                DbGJob.SetDataBinding(Ds, "JOBNO", True)

                lTrap = False

            Catch ex As Exception
                ' Cancel ends the loop, and the grid keeps whatever it was bound to before this
                ' call.
                If MsgBox(ex.Message, MsgBoxStyle.RetryCancel Or MsgBoxStyle.Critical, "Jobs Database Connection - SQL Error") = MsgBoxResult.Cancel Then lTrap = False
            Finally
                ' Runs on every pass, success or failure, so each retry starts with a new adapter
                ' and command.
                If VDA IsNot Nothing Then
                    If VDA.SelectCommand IsNot Nothing Then VDA.SelectCommand.Dispose()
                    VDA.Dispose()
                    VDA = Nothing
                End If
            End Try
        End While
        lTrap = Nothing
        cStatement = Nothing
        cStartDate = Nothing
        cSearchStr = Nothing
        cShowFieldList = Nothing

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' The layout is written to JOB.txt in the user data path, the file Load reads when
    ''' ExistGridLayout("JOB") is true. The user is asked only if a column was moved or resized.
    ''' </summary>
    Private Sub FrmJob_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim lReturnValue As MsgBoxResult

        If lColChg = True Then
            lReturnValue = MsgBox("Grid Layout changed. Save Changes?", MsgBoxStyle.YesNo, "Save Changes To Grid Layout")
            If lReturnValue = MsgBoxResult.Yes Then
                DbGJob.SaveLayout(SysFunc.ReturnUserDataPath.ToString & "JOB.txt")
                SysFunc.SaveGridLayOut("JOB")
            End If
        End If

        lDClick = Nothing
        lColChg = Nothing
        cSchJob = Nothing
        cInd = Nothing

        DbGJob.Dispose()
        GC.Collect()
    End Sub

    Private Sub FrmJob_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyPreview is set, so Enter outside the grid acts as Tab. Leaving a search box raises its
        ' Validating handler, which runs the search.
        If e.KeyCode = Keys.Enter AndAlso Not DbGJob.ContainsFocus Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub FrmJob_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ToolTip.SetToolTip(txtSchId, "Enter Customer Code you are looking for")
        ToolTip.SetToolTip(txtSchReference, "Enter Customer Reference Number you are looking for")
        ToolTip.SetToolTip(txtSchBooking, "Enter Booking Number you are looking for")
        ToolTip.SetToolTip(txtSchJobNo, "Enter Job Number you are looking for")
        ToolTip.SetToolTip(txtSchCont, "Enter Container Number you are looking for")
        ToolTip.SetToolTip(C1DCutOffDate, "Enter Cut-Off Date to display records from")
        ' Set on the same control as the line above, so only this second text is shown.
        ToolTip.SetToolTip(C1DCutOffDate, "Search for Containers with Cut-Off Date equal or greater then date displayed / entered")

        ToolTip.SetToolTip(btnSelect, "Select Highlighted record and Exit to Jobs screen")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Search Jobs Screen")
        ToolTip.SetToolTip(btnBrowse, "View All Job records on file")

        ' Upper-case entry matches the ToUpper applied to every search string.
        txtSchId.CharacterCasing = CharacterCasing.Upper
        txtSchCont.CharacterCasing = CharacterCasing.Upper
        txtSchBooking.CharacterCasing = CharacterCasing.Upper
        txtSchReference.CharacterCasing = CharacterCasing.Upper
        txtSchJobNo.CharacterCasing = CharacterCasing.Upper

        ' Set before the first query so that a blank opening search filters on this date.
        C1DCutOffDate.Value = DateAdd(DateInterval.Day, -200, Now.Date)
        lDClick = False
        ' An opening value such as "J12" lists jobs whose JOBNO starts with "J12" and sets cInd to
        ' "JOBNO_ID".
        OpenDatabases(cSchJob.ToString, "JOBNO")

        lColChg = False
        ' The saved layout is applied after the data is bound, so it acts on the bound columns.
        If SysFunc.ExistGridLayout("JOB") = True Then
            DbGJob.LoadLayout(SysFunc.ReturnUserDataPath.ToString & "JOB.txt")
        End If
        DbGJob.FilterBar = True

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        ' A single space trims to empty, so this lists by cut-off date and leaves cInd unchanged.
        OpenDatabases(" ", "JOBNO")
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        ' Closes a modal form without writing SysVar, so the caller gets no job.
        DialogResult = Windows.Forms.DialogResult.No
    End Sub

    Private Sub DbGJob_ColMove(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColMoveEventArgs) Handles DbGJob.ColMove
        lColChg = True
    End Sub

    Private Sub DbGJob_ColResize(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColResizeEventArgs) Handles DbGJob.ColResize
        lColChg = True
    End Sub

    ''' <summary>
    ''' Only a double-click that ends over a data row selects. The flag is cleared afterwards, so
    ''' the next double-click needs a fresh MouseUp over the data area.
    ''' </summary>
    Private Sub DbGJob_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DbGJob.DoubleClick
        If lDClick = True Then
            btnSelect_Click(sender, e)
        End If
        lDClick = False
    End Sub

    Private Sub DbGJob_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbGJob.KeyDown
        ' Enter in the grid selects the current row instead of moving focus.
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

    Private Sub txtSchBooking_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchBooking.Validating
        Dim cJob As String

        cJob = txtSchBooking.Text.ToString.Trim.ToUpper
        If cJob.ToString.Length > 0 Then
            txtSchId.Text = ""
            txtSchReference.Text = ""
            txtSchJobNo.Text = ""
            txtSchCont.Text = ""

            OpenDatabases(cJob.ToString, "BOOKING")
        End If

        cJob = Nothing
    End Sub

    Private Sub txtSchCont_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchCont.Validating
        Dim cJob As String

        cJob = txtSchCont.Text.ToString.Trim.ToUpper
        If cJob.ToString.Length > 0 Then
            ' Puts a space after the first four characters. "ABCU1234567" becomes "ABCU 1234567",
            ' and an entry already spaced stays the same because the remainder is trimmed.
            If cJob.ToString.Length > 4 Then
                cJob = Mid(cJob.ToString, 1, 4) & " " & Mid(cJob.ToString, 5).Trim
                ' Writes the spaced form back into the box, so the text shown matches what was
                ' searched.
                txtSchCont.Text = cJob.ToString
            End If
            txtSchId.Text = ""
            txtSchReference.Text = ""
            txtSchJobNo.Text = ""
            txtSchBooking.Text = ""

            OpenDatabases(cJob.ToString, "CONTAINER")
        End If

        cJob = Nothing
    End Sub

    Private Sub txtSchId_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchId.Validating
        Dim cJob As String

        cJob = txtSchId.Text.ToString.Trim.ToUpper
        If cJob.ToString.Length > 0 Then
            txtSchBooking.Text = ""
            txtSchReference.Text = ""
            txtSchJobNo.Text = ""
            txtSchCont.Text = ""

            OpenDatabases(cJob.ToString, "CODE")
        End If

        cJob = Nothing
    End Sub

    Private Sub txtSchReference_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchReference.Validating
        Dim cJob As String

        cJob = txtSchReference.Text.ToString.Trim.ToUpper
        If cJob.ToString.Length > 0 Then
            txtSchId.Text = ""
            txtSchBooking.Text = ""
            txtSchJobNo.Text = ""
            txtSchCont.Text = ""

            OpenDatabases(cJob.ToString, "REFERENCE")
        End If

        cJob = Nothing
    End Sub

    Private Sub txtSchJobNo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchJobNo.Validating
        Dim cJob As String

        cJob = txtSchJobNo.Text.ToString.Trim.ToUpper
        If cJob.ToString.Length > 0 Then
            txtSchId.Text = ""
            txtSchBooking.Text = ""
            txtSchReference.Text = ""
            txtSchCont.Text = ""

            OpenDatabases(cJob.ToString, "JOBNO")
        End If

        cJob = Nothing
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        Dim cJob As String = ""

        ' A Bookmark of 0 or more means the grid has a current row, and column 0 holds JOBNO, the
        ' first field in the query. Without a row, the opening search value is returned.
        If DbGJob.Bookmark >= 0 Then
            cJob = DbGJob(DbGJob.Bookmark, 0).ToString
        Else : cJob = cSchJob.ToString
        End If

        ' The caller reads the job from iRetJobNo and the index name from iRetData.
        SysVar.iRetJobNo = cJob.ToString
        SysVar.iRetData = cInd.ToString

        cJob = Nothing
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub C1DCutOffDate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1DCutOffDate.Validating
        ' Changing the date always runs the date-filtered list, even when a search box still has
        ' text, and does not clear those boxes.
        OpenDatabases(" ", "JOBNO")
    End Sub
End Class
