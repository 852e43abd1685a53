Imports C1.Win.C1Input
''' <summary>
''' Sets the transactions posting period: SYSVALUE FiscalStart and FiscalEnd on the first row.
''' DBFOpen.ValidatePostDate opens it when a posting date falls outside the period.
''' </summary>
Public Class FrmFiscalDates

    ''' <summary>
    ''' LoadSysRec fills both date pickers from the first SYSVALUE row. A null field falls back to
    ''' the current calendar month, so the dialog always opens with a complete range.
    ''' </summary>
    Private Sub LoadSysRec()
        ' As in TaxDefault, an empty table gets one blank row so that the save has a row to write.
        If TSysValueTable.RowCount = 0 Then
            TSysValueTable.Insert()
            TSysValueTable.Post()
        End If

        ' The save handler also calls First, so loading and saving use the same row whatever
        ' position the table had before.
        TSysValueTable.First()

        If TSysValueTable.Get("FiscalStart").IsNull Then
            C1DFiscalStart.Value = New Date(Now.Year, Now.Month, 1)
        Else
            C1DFiscalStart.Value = TSysValueTable.Get("FiscalStart").Value
        End If
        If TSysValueTable.Get("FiscalEnd").IsNull Then
            ' Adding one month to the first of this month and subtracting one day gives this
            ' month's last day, whether that is the 28th, 29th, 30th or 31st.
            C1DFiscalEnd.Value = DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Month, 1, New Date(Now.Year, Now.Month, 1)))
        Else
            C1DFiscalEnd.Value = TSysValueTable.Get("FiscalEnd").Value
        End If
        C1DFiscalStart.Focus()
    End Sub

    Private Sub FrmFiscalDates_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub FrmFiscalDates_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(C1DFiscalStart, "Enter first date of the Transactions Posting Period")
        ToolTip.SetToolTip(C1DFiscalEnd, "Enter last date of the Transactions Posting Period")
        ToolTip.SetToolTip(btnSave, "Save Posting Period and Exit")
        ToolTip.SetToolTip(btnCancel, "Close and Exit without saving")
        LoadSysRec()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Or checks both pickers, and either one being blank stops the save before anything is
        ' locked or written.
        If C1DFiscalStart.ValueIsDbNull Or C1DFiscalEnd.ValueIsDbNull Then
            MsgBox("Please enter both Start and End Dates of the Posting Period", MsgBoxStyle.Critical, "Transactions Posting Period")
            Exit Sub
        End If
        ' Only the day parts are compared, so a start equal to the end is accepted as a one-day
        ' period.
        If CDate(C1DFiscalStart.Value).Date > CDate(C1DFiscalEnd.Value).Date Then
            MsgBox("Start Date must not be after End Date", MsgBoxStyle.Critical, "Transactions Posting Period")
            Exit Sub
        End If

        TSysValueTable.First()
        ' Both dates are written only while the row is locked. If the lock fails, the dialog stays
        ' open with its values kept.
        If DBFOpen.LockRecord(TSysValueTable, "System Posting Period Record") Then
            TSysValueTable.PutDateTime("FiscalStart", CDate(C1DFiscalStart.Value).Date)
            TSysValueTable.PutDateTime("FiscalEnd", CDate(C1DFiscalEnd.Value).Date)
            TSysValueTable.Post()
            TSysValueTable.Unlock(TSysValueTable.CurrentRow.RowId)
            ' The dialog returns OK only after the row has been posted and unlocked.
            Me.DialogResult = DialogResult.OK
        Else
            MsgBox("System Record Locked by Another User. Cannot Save Posting Period!", MsgBoxStyle.Critical, "Transactions Posting Period")
        End If
    End Sub

End Class
