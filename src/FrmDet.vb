Imports VistaDB
Imports VistaDB.Provider
''' <summary>
''' Detail lines (INVDET) of one invoice. With lEdit the lines are added, edited and deleted
''' through the line editors Detail (by move), DetInvJobs (by hour) and AddBook (by booking);
''' without it the lines are only viewed. The editors keep the invoice header totals.
''' </summary>
Public Class FrmDet
    ''' <summary>
    ''' Invoice number that keys the grid query and every table lookup on this form. The
    ''' parameterless constructor leaves it 0.
    ''' </summary>
    Private nInvNum As Long
    ''' <summary>
    ''' Gates the add and delete buttons, chooses edit or view mode for the line editors, and
    ''' controls whether an OK from Edit counts as a change. It is False unless the second
    ''' constructor sets it.
    ''' </summary>
    Private lEdit As Boolean
    ''' <summary>
    ''' Set once a line was saved or deleted, so Exit tells the caller to reload the invoice.
    ''' </summary>
    Private lChanged As Boolean
    ''' <summary>
    ''' Set by a mouse-up over grid data and cleared after each double-click, so a double-click on a
    ''' header or scrollbar does not open a line.
    ''' </summary>
    Private lDClick As Boolean
    ''' <summary>
    ''' One DataSet is reused for every reload and disposed when the form closes.
    ''' </summary>
    Dim dsDet As DataSet = New DataSet

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Chains to New() so the designer controls exist before the invoice number and mode are
    ''' stored.
    ''' </summary>
    Public Sub New(ByVal nInv As Long, ByVal lE As Boolean)
        Me.New()
        nInvNum = nInv
        lEdit = lE
    End Sub

    ''' <summary>
    ''' Called after every editor closes and after a delete, so the grid and header labels always
    ''' show what the tables now hold.
    ''' </summary>
    Private Sub OpenDatabases()
        Try
            ' Column 0 is INVDETID and column 8 HOURLY; the code reads them by these positions.
            Dim da As New VistaDBDataAdapter
            da.SelectCommand = New VistaDBCommand("SELECT INVDETID, JOBNO, INVTYPE, DESCRIPTION, CONTAINERS, AMOUNT, GST, TOTAL, HOURLY FROM INVDET WHERE INVOICE = @Invoice ORDER BY INVDETID", SysVar.TCon)
            da.SelectCommand.Parameters.AddWithValue("@Invoice", nInvNum)
            ' Fill appends to an existing table, so without Clear each reload would list every
            ' line again.
            dsDet.Clear()
            da.Fill(dsDet, "INVDET")
            DbGDet.SetDataBinding(dsDet, "INVDET", True)
            da.Dispose()
        Catch ex As Exception
            ' On a failed query the grid keeps its last rows, and the header labels below are
            ' still refreshed.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Invoice Detail Database Connection - SQL Error")
        End Try
        ' The header total is shown as the line editors left it.
        lblTotal.ResetText()
        ' If the header record is not found, the total label stays blank after the reset above.
        If SysVar.TInvoiceTable.Find("INVOICE:" & nInvNum, "INVOICE_INVOICE", False, False) Then
            lblInvoice.Text = "Invoice #: " & nInvNum & "   " & DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Code").ToString.Trim
            ' The format gives two decimals and thousands separators, e.g. 1234.5 shows as
            ' "$1,234.50".
            lblTotal.Text = "Invoice Total: " & Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total"), "$###,###,##0.00")
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the invoice header totals from the lines left, as the line editors do after a save.
    ''' </summary>
    Private Sub UpdateDollars()
        ' All sums start at 0, so an invoice with no lines left gets zero totals written to its
        ' header.
        Dim nAmount, nGst, nTotal, nFsAmt, nOthChgs, nSubTot, nApptCharge As Double
        ' The index is set before Find so that Next walks this invoice's lines in key order.
        SysVar.TInvDetTable.ActiveIndex = "INVDET_INVOICE"
        If SysVar.TInvDetTable.Find("INVOICE:" & nInvNum, "INVDET_INVOICE", False, False) Then
            ' The loop stops at the first line of another invoice or at the end of the table.
            Do While DBFOpen.GetInt64Data(SysVar.TInvDetTable, "Invoice") = nInvNum And Not SysVar.TInvDetTable.EndOfTable
                ' Each running sum is rounded after every add, e.g. 0.1 + 0.2 stores 0.3 rather
                ' than 0.30000000000000004.
                nTotal = Math.Round(nTotal + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Total"), 2)
                nGst = Math.Round(nGst + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Gst"), 2)
                nFsAmt = Math.Round(nFsAmt + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "FsAmt"), 2)
                nAmount = Math.Round(nAmount + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Amount"), 2)
                nOthChgs = Math.Round(nOthChgs + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "OtherCharges"), 2)
                nSubTot = Math.Round(nSubTot + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "SubTot"), 2)
                nApptCharge = Math.Round(nApptCharge + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "ApptCharge"), 2)
                SysVar.TInvDetTable.Next()
            Loop
        End If
        ' The header is written only while its lock is held. If LockRecord fails, the old totals
        ' stay.
        If SysVar.TInvoiceTable.Find("INVOICE:" & nInvNum, "INVOICE_INVOICE", False, False) Then
            If DBFOpen.LockRecord(SysVar.TInvoiceTable, "Invoice Header Record") Then
                SysVar.TInvoiceTable.PutDouble("Total", nTotal)
                SysVar.TInvoiceTable.PutDouble("Amount", nAmount)
                SysVar.TInvoiceTable.PutDouble("OtherCharges", nOthChgs)
                SysVar.TInvoiceTable.PutDouble("SubTot", nSubTot)
                SysVar.TInvoiceTable.PutDouble("GstTot", nGst)
                SysVar.TInvoiceTable.PutDouble("FsAmt", nFsAmt)
                SysVar.TInvoiceTable.PutDouble("ApptCharge", nApptCharge)
                SysVar.TInvoiceTable.Post()
                SysVar.TInvoiceTable.Unlock(SysVar.TInvoiceTable.CurrentRow.RowId)
            End If
        End If
    End Sub

    ''' <summary>
    ''' False turns everything off while a dialog runs. Edit and Exit depend only on lSet, so a
    ''' view-only form can still open and close lines.
    ''' </summary>
    Private Sub BtnSet(ByVal lSet As Boolean)
        ' Adding and deleting stay off for a posted invoice (lEdit False).
        btnAdd.Enabled = lSet And lEdit
        btnAddHour.Enabled = lSet And lEdit
        btnAddBook.Enabled = lSet And lEdit
        btnDelete.Enabled = lSet And lEdit
        btnEdit.Enabled = lSet
        btnExit.Enabled = lSet
    End Sub

    Private Sub FrmDet_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not dsDet Is Nothing Then dsDet.Dispose()
        GC.Collect()
    End Sub

    Private Sub FrmDet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter acts as Tab everywhere except the grid, where DbGDet_KeyDown opens the selected
        ' line instead.
        If e.KeyCode = Keys.Enter And Not DbGDet.Focused Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' The buttons are set before OpenDatabases binds the grid, and the filter bar is switched on
    ''' after binding.
    ''' </summary>
    Private Sub FrmDet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ToolTip.SetToolTip(btnAdd, "Add Invoice Detail Line by Move (Job)")
        ToolTip.SetToolTip(btnAddHour, "Add Invoice Detail Line by Hour")
        ToolTip.SetToolTip(btnAddBook, "Add Invoice Detail Lines for all Jobs of a Booking Number")
        ToolTip.SetToolTip(btnEdit, "Edit (or View) the Invoice Detail Line Highlighted")
        ToolTip.SetToolTip(btnDelete, "Delete the Invoice Detail Line Highlighted")
        ToolTip.SetToolTip(btnExit, "Close and Exit Invoice Detail Lines")
        lChanged = False
        lDClick = False
        BtnSet(True)
        ' The ampersand makes Alt+V the access key for the renamed button.
        If Not lEdit Then btnEdit.Text = "&View Line"
        OpenDatabases()
        DbGDet.FilterBar = True
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim n As Detail
        BtnSet(False)
        ' The grid is reloaded after the dialog whether or not it returned OK, so a cancelled add
        ' still shows current data.
        n = New Detail(nInvNum, 0, True, True)
        ' Only an OK result marks the invoice as changed for btnExit.
        If n.ShowDialog(Me) = DialogResult.OK Then lChanged = True
        n.Dispose()
        OpenDatabases()
        BtnSet(True)
    End Sub

    Private Sub btnAddHour_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddHour.Click
        Dim n As DetInvJobs
        BtnSet(False)
        n = New DetInvJobs(nInvNum, 0, True, "ADD")
        If n.ShowDialog(Me) = DialogResult.OK Then lChanged = True
        n.Dispose()
        OpenDatabases()
        BtnSet(True)
    End Sub

    Private Sub btnAddBook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddBook.Click
        Dim n As AddBook
        BtnSet(False)
        ' A booking can add several lines at once. The reload afterwards shows all of them.
        n = New AddBook(nInvNum)
        If n.ShowDialog(Me) = DialogResult.OK Then lChanged = True
        n.Dispose()
        OpenDatabases()
        BtnSet(True)
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim nId As Long
        ' A negative bookmark means no row is selected. Then nothing opens and the buttons are not
        ' touched.
        If DbGDet.Bookmark >= 0 Then
            BtnSet(False)
            nId = CLng(DbGDet(DbGDet.Bookmark, 0))
            ' Hourly lines (column 8) open in the hourly editor, all others in the move editor.
            If CBool(DbGDet(DbGDet.Bookmark, 8)) Then
                ' IIf returns Object, so ToString turns the chosen mode into the string the hourly
                ' editor takes.
                Dim h As New DetInvJobs(nInvNum, nId, False, IIf(lEdit, "EDIT", "VIEW").ToString)
                ' In view mode an OK result never sets lChanged, so closing a viewed line does not
                ' make the caller reload.
                If h.ShowDialog(Me) = DialogResult.OK And lEdit Then lChanged = True
                h.Dispose()
            Else
                Dim d As New Detail(nInvNum, nId, False, lEdit)
                If d.ShowDialog(Me) = DialogResult.OK And lEdit Then lChanged = True
                d.Dispose()
            End If
            OpenDatabases()
            BtnSet(True)
        End If
        nId = 0
    End Sub

    ''' <summary>
    ''' Runs in order: confirm, lock and delete the line, reopen its job, remove its JOBDET rows,
    ''' rebuild the header totals, then reload. The button is off unless lEdit is set.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim nId As Long
        Dim cJob As String
        ' No selection or a No answer leaves before any table is touched.
        If DbGDet.Bookmark < 0 Then Exit Sub
        If MsgBox("Delete Invoice Detail Line Highlighted?", MsgBoxStyle.YesNo, "Delete Invoice Detail Line") = MsgBoxResult.No Then Exit Sub
        nId = CLng(DbGDet(DbGDet.Bookmark, 0))
        ' If the line is not found in the table, nothing is deleted, but the grid is still
        ' reloaded below.
        If SysVar.TInvDetTable.Find("INVDETID:" & nId, "INVDET_INVDETID", False, False) Then
            If Not DBFOpen.LockRecord(SysVar.TInvDetTable, "Invoice Detail Record") Then
                MsgBox("Invoice Detail Record Locked by another User.  Cannot Delete!", MsgBoxStyle.Critical, "Delete Invoice Detail Line")
                Exit Sub
            End If
            ' The job number is read before Delete, while the current row is still this line.
            cJob = DBFOpen.GetStrData(SysVar.TInvDetTable, "JobNo").ToString
            ' The RowId is kept because Unlock runs after Delete and Post, when the current row
            ' can no longer be used to name it.
            Dim nRowId As Long = SysVar.TInvDetTable.CurrentRow.RowId
            SysVar.TInvDetTable.Delete()
            SysVar.TInvDetTable.Post()
            SysVar.TInvDetTable.Unlock(nRowId)
            ' The job of the line goes back to OPEN so it can be invoiced again, as Detail does
            ' when a line changes job.
            If cJob.ToString.Trim.Length > 1 Then
                cJob = SysFunc.FillFieldSpace(cJob.ToString.Trim, 10)
                If SysVar.TJobNoTable.Find("JOBNO:" & SysFunc.PrepareStr(cJob.ToString), "JOBNO_JOBNO", False, False) Then
                    ' If the job record is locked, the job keeps its status and invoice, and the
                    ' delete still goes on.
                    If DBFOpen.LockRecord(SysVar.TJobNoTable, "Job Record") Then
                        SysVar.TJobNoTable.PutString("JobStatus", "OPEN")
                        SysVar.TJobNoTable.PutInt64("Invoice", 0)
                        SysVar.TJobNoTable.Post()
                        SysVar.TJobNoTable.Unlock(SysVar.TJobNoTable.CurrentRow.RowId)
                    End If
                End If
            End If
            ' The jobs an hourly line covered go with it.
            Do While SysVar.TJobDetTable.Find("INVDETID:" & nId, "JOBDET_INVDETID", False, False)
                SysVar.TJobDetTable.Delete()
                SysVar.TJobDetTable.Post()
            Loop
            ' Totals are rebuilt only after the line is gone, so its amounts drop out of the
            ' header.
            UpdateDollars()
            lChanged = True
            cJob = Nothing
        End If
        OpenDatabases()
        nId = 0
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' OK makes FrmInv find the invoice again and show the new totals.
        If lChanged Then
            ' Setting DialogResult on a modal form also closes it.
            Me.DialogResult = DialogResult.OK
        Else
            Me.DialogResult = DialogResult.No
        End If
    End Sub

    Private Sub DbGDet_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles DbGDet.DoubleClick
        ' The flag is cleared after every double-click, so the next one needs a fresh mouse-up on
        ' data.
        If lDClick Then btnEdit_Click(sender, e)
        lDClick = False
    End Sub

    Private Sub DbGDet_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DbGDet.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub DbGDet_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles DbGDet.MouseUp
        ' True only when the pointer is over data cells. Headers, the filter bar and other areas
        ' clear it.
        lDClick = (DbGDet.PointAt(e.X, e.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea)
    End Sub

    Private Sub DbGDet_FormatText(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FormatTextEventArgs) Handles DbGDet.FormatText
        ' Column 8 is HOURLY.
        If e.ColIndex = 8 Then
            ' Only the displayed text changes. The bound HOURLY value stays a Boolean for
            ' btnEdit_Click to read.
            If CBool(e.Value) Then
                e.Value = "HOUR"
            Else
                e.Value = "MOVE"
            End If
        End If
    End Sub
End Class
