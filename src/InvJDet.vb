Imports VistaDB
Imports VistaDB.Provider
''' <summary>
''' Jobs (JOBDET) covered by one hourly invoice line: add a job by its number, delete one.
''' ViewJobDet shows the same list read-only.
''' </summary>
Public Class InvJDet
    ''' <summary>
    ''' Invoice number that each added JOBDET row stores, that the job record gets when it is marked
    ''' invoiced, and that lblMsg shows.
    ''' </summary>
    Private nInvNum As Long
    ''' <summary>
    ''' Invoice line id that filters the grid and is stored on each added JOBDET row. Both fields
    ''' stay 0 when the parameterless constructor is used.
    ''' </summary>
    Private nInvDetId As Long

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Public Sub New(ByVal nInv As Long, ByVal nId As Long)
        Me.New()
        nInvNum = nInv
        nInvDetId = nId
    End Sub

    Private Sub OpenJobDet()
        Try
            ' Column 5 is JOBDETID, the key Delete acts on.
            Dim da As New VistaDBDataAdapter
            ' The grid is always refilled from a fresh query, so after an add or a delete it shows
            ' what the table holds for this line.
            da.SelectCommand = New VistaDBCommand("SELECT JOBNO, CONTAINER, CONTAINER2, BOOKING, DRDATE, JOBDETID FROM JOBDET WHERE INVDETID = @InvDetId ORDER BY JOBNO", SysVar.TCon)
            da.SelectCommand.Parameters.AddWithValue("@InvDetId", nInvDetId)
            Dim TDs As New DataSet
            da.Fill(TDs, "JOBDET")
            DbGJobDet.SetDataBinding(TDs, "JOBDET", True)
            da.Dispose()
        Catch ex As Exception
            ' The error is only reported, so the grid keeps whatever binding it had before.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Jobs Hourly Invoicing Detail Database Connection - SQL Error")
        End Try
    End Sub

    ''' <summary>
    ''' Marks the job invoiced on this invoice, or reopens it, as Detail does for a line's job.
    ''' </summary>
    Private Sub UpdateJobRec(ByVal cJob As String, ByVal lInvoiced As Boolean)
        ' The trimmed number is padded to width 10, the key form that the Find on JOBNO_JOBNO
        ' expects.
        cJob = SysFunc.FillFieldSpace(cJob.ToString.Trim, 10)
        If SysVar.TJobNoTable.Find("JOBNO:" & SysFunc.PrepareStr(cJob.ToString), "JOBNO_JOBNO", False, False) Then
            ' If the job is missing or the lock is refused, the job record is left as it was and
            ' nothing is reported, while the JOBDET change stays posted.
            If DBFOpen.LockRecord(SysVar.TJobNoTable, "Job Record") Then
                If lInvoiced Then
                    SysVar.TJobNoTable.PutString("JobStatus", "INVOICED")
                    SysVar.TJobNoTable.PutInt64("Invoice", nInvNum)
                Else
                    SysVar.TJobNoTable.PutString("JobStatus", "OPEN")
                    SysVar.TJobNoTable.PutInt64("Invoice", 0)
                End If
                ' Post comes before Unlock, which releases the row by the current RowId.
                SysVar.TJobNoTable.Post()
                SysVar.TJobNoTable.Unlock(SysVar.TJobNoTable.CurrentRow.RowId)
            End If
        End If
    End Sub

    Private Sub InvJDet_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        DbGJobDet.Dispose()
        nInvDetId = 0
        GC.Collect()
    End Sub

    Private Sub InvJDet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter is turned into Tab, so the focus moves to the next control. Handled stops the
        ' Enter key itself from being processed further.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub InvJDet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ToolTip.SetToolTip(txtJobNo, "Enter Job Number covered by this Hourly Invoice Line")
        ToolTip.SetToolTip(btnAdd, "Add the Job to the Hourly Invoice Line")
        ToolTip.SetToolTip(btnDelete, "Remove the Job Highlighted from the Hourly Invoice Line")
        ToolTip.SetToolTip(btnExit, "Close and Exit Hourly Invoice Job List")
        txtJobNo.CharacterCasing = CharacterCasing.Upper
        ' The field starts with the "J" prefix. btnAdd ignores text of one character or less, so
        ' the untouched prefix adds nothing.
        txtJobNo.Text = "J"
        lblMsg.Text = "Invoice #: " & nInvNum
        OpenJobDet()
        DbGJobDet.FilterBar = True
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim cJob As String = txtJobNo.Text.ToString.Trim.ToUpper
        Dim nJobDetId As Long = 0
        ' Empty input or "J" alone exits here.
        If cJob.ToString.Length <= 1 Then Exit Sub
        cJob = SysFunc.FillFieldSpace(cJob.ToString, 10)
        ' This Find also positions TJobNoTable on the job, and the Container, Booking and
        ' PickUpDate reads below depend on that position.
        If Not SysVar.TJobNoTable.Find("JOBNO:" & SysFunc.PrepareStr(cJob.ToString), "JOBNO_JOBNO", False, False) Then
            MsgBox("Job Number NOT on File.", MsgBoxStyle.Critical, "Job Number Validation")
            Exit Sub
        End If
        SysVar.TJobDetTable.ActiveIndex = "JOBDET_JOBNO"
        ' A job found on any JOBDET row is refused, whatever invoice that row belongs to.
        If SysVar.TJobDetTable.Find("JOBNO:" & SysFunc.PrepareStr(cJob.ToString), "JOBDET_JOBNO", False, False) Then
            MsgBox("Job Number already Invoiced on an Hourly Line.", MsgBoxStyle.Critical, "Job Number Validation")
            Exit Sub
        End If
        ' The next JOBDETID follows the highest one on file.
        SysVar.TJobDetTable.ActiveIndex = "JOBDET_JOBDETID"
        SysVar.TJobDetTable.Last()
        ' On an empty table nJobDetId stays 0, so the first row gets id 1. If the highest id is
        ' 41, the new row gets 42.
        If Not SysVar.TJobDetTable.EndOfTable Then nJobDetId = DBFOpen.GetInt64Data(SysVar.TJobDetTable, "JobDetId")
        SysVar.TJobDetTable.Insert()
        SysVar.TJobDetTable.PutInt64("JobDetId", nJobDetId + 1)
        SysVar.TJobDetTable.PutInt64("InvDetId", nInvDetId)
        SysVar.TJobDetTable.PutInt64("Invoice", nInvNum)
        SysVar.TJobDetTable.PutString("JobNo", cJob.ToString.Trim)
        SysVar.TJobDetTable.PutString("Container", DBFOpen.GetStrData(SysVar.TJobNoTable, "Container").ToString.Trim)
        SysVar.TJobDetTable.PutString("Container2", DBFOpen.GetStrData(SysVar.TJobNoTable, "Container2").ToString.Trim)
        SysVar.TJobDetTable.PutString("Booking", DBFOpen.GetStrData(SysVar.TJobNoTable, "Booking").ToString.Trim)
        ' The job's PickUpDate becomes DrDate, and a null date stays null.
        If Not SysVar.TJobNoTable.Get("PickUpDate").IsNull Then
            SysVar.TJobDetTable.PutDateTime("DrDate", SysVar.TJobNoTable.Get("PickUpDate").Value)
        Else
            SysVar.TJobDetTable.PutNull("DrDate")
        End If
        SysVar.TJobDetTable.Post()
        ' The job is marked only after the JOBDET row is posted. UpdateJobRec pads the number and
        ' finds the job again itself.
        UpdateJobRec(cJob.ToString, True)
        txtJobNo.Text = "J"
        OpenJobDet()
        cJob = Nothing
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' A Bookmark below 0 means no row is highlighted.
        If DbGJobDet.Bookmark < 0 Then Exit Sub
        If MsgBox("Remove Job Highlighted from Invoice Line?", MsgBoxStyle.YesNo, "Remove Job") = MsgBoxResult.No Then Exit Sub
        ' Column 0 holds JOBNO, which UpdateJobRec needs in order to reopen the job.
        Dim cJob As String = DbGJobDet(DbGJobDet.Bookmark, 0).ToString
        ' The row is found by its JOBDETID key rather than its job number.
        If SysVar.TJobDetTable.Find("JOBDETID:" & CLng(DbGJobDet(DbGJobDet.Bookmark, 5)), "JOBDET_JOBDETID", False, False) Then
            SysVar.TJobDetTable.Delete()
            SysVar.TJobDetTable.Post()
            ' The job goes back to OPEN with Invoice 0 only when the JOBDET row was found and
            ' deleted.
            UpdateJobRec(cJob.ToString, False)
        End If
        ' The grid is reloaded even when no row matched.
        OpenJobDet()
        cJob = Nothing
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Setting DialogResult closes the modal form with OK.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
End Class
