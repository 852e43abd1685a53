' Shows one job at a time from the shared job table SysVar.TJobNoTable, with its customer from
' SysVar.TCustomerTable, and handles the menu and toolbar commands for that job. Every path that
' changes the current job first positions the job table, by Load, MoveToJob or MoveBy, and then
' calls LoadJobRecord, which reads whatever row the table is on. The form-level cIndex holds the
' index name that LoadJobRecord reapplies. Dialogs report their choice through SysVar.iRetJobNo,
' SysVar.iRetData or SysVar.iRetVal, and the handler reads these only when the dialog returns OK.
Imports C1.C1Report
Imports C1.Win.C1FlexGrid
Partial Public Class Jobs
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills every label from the job table's current row; it does no searching of its own, so the
    ''' caller must position the table first. lblChg is reset before anything else so that repeated
    ''' loads do not keep appending user and date text.
    ''' </summary>
    Private Sub LoadJobRecord()
        lblChg.Text = "Updated By:"
        ' When the cursor is past either end, only lblChg is reset, and all other labels keep the
        ' previous job's values.
        If SysVar.TJobNoTable.EndOfTable = False And SysVar.TJobNoTable.StartOfTable = False Then
            Dim cCust As String
            ' Reapplying cIndex keeps Next and Previous moving in the order chosen at load or in
            ' the Find dialog.
            SysVar.TJobNoTable.ActiveIndex = cIndex.ToString()
            cCust = DBFOpen.GetStrData(SysVar.TJobNoTable, "Cust_Code").ToString()
            ' The customer code is trimmed, upper-cased and then widened to 20 with FillInSpace,
            ' so " abc" becomes "ABC" followed by padding to the fixed 20-character key width used
            ' in the CUSTOMER_CUSTCODE search.
            cCust = cCust.ToString.Trim.ToUpper()
            If cCust.ToString.Length < 20 Then
                cCust = SysFunc.FillInSpace(cCust.ToString(), 20)
            End If
            ' A failed customer lookup clears all ten customer labels, so the previous job's
            ' customer is never left on screen.
            If SysVar.TCustomerTable.Find("CUST_CODE:" + SysFunc.PrepareStr(cCust.ToString()), "CUSTOMER_CUSTCODE", False, False) = True Then
                lblCust_Code.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Cust_Code").ToString().Trim()
                lblCompany.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString().Trim()
                lblAddr1.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Addr1").ToString().Trim()
                lblAddr2.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Addr2").ToString().Trim()
                lblCity.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "City").ToString().Trim()
                lblProvince.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Province").ToString().Trim()
                lblPostalCode.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "PostalCode").ToString().Trim()
                lblPhone.Text = SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TCustomerTable, "Phone").ToString())
                lblFax.Text = SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TCustomerTable, "Fax").ToString())
                lblContact.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Contact").ToString().Trim()
            Else
                lblCust_Code.Text = ""
                lblCompany.Text = ""
                lblAddr1.Text = ""
                lblAddr2.Text = ""
                lblCity.Text = ""
                lblProvince.Text = ""
                lblPostalCode.Text = ""
                lblPhone.Text = ""
                lblFax.Text = ""
                lblContact.Text = ""
            End If
            ' lblChg is built in steps, "Updated By:", then the user id, then the change time,
            ' each joined with two spaces; either part is skipped when blank or null.
            If DBFOpen.GetStrData(SysVar.TJobNoTable, "UserId").ToString.Trim.Length > 0 Then
                lblChg.Text = lblChg.Text.ToString.Trim + "  " + DBFOpen.GetStrData(SysVar.TJobNoTable, "UserId").ToString.Trim
            End If
            If SysVar.TJobNoTable.Get("ChgDate").IsNull = False Then
                lblChg.Text = lblChg.Text.ToString.Trim + "  " + Format(SysVar.TJobNoTable.Get("ChgDate").Value, "MMM dd,yyyy hh:mm:ss tt")
            End If
            lblPickFrom.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "PickFrom").ToString()
            lblPickAddr.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "PickAddr").ToString()
            lblPickCity.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "PickCity").ToString()
            lblPickProv.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "PickProv").ToString()
            lblPickPostal.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "PickPostal").ToString()
            lblTrType.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "TrType").ToString()
            lblPickLoad.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "PickLoad").ToString()
            lblDropLoad.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "DropLoad").ToString()
            ' A JobAmt of 1234.5 is shown as "$1,234.50".
            lblJobAmt.Text = Format(DBFOpen.GetDoubleData(SysVar.TJobNoTable, "JobAmt"), "$###,###,##0.00")
            lblComments.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "Comments").ToString()
            lblJobNo.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "JobNo").ToString()
            ' A null date leaves only the caption, so an old date from the previous job is
            ' cleared.
            If SysVar.TJobNoTable.Get("PickupDate").IsNull Then
                lblPickupDate.Text = "Pickup Date: "
            Else
                lblPickupDate.Text = "Pickup Date: " + Format(SysVar.TJobNoTable.Get("PickupDate").Value, "MMM dd, yyyy")
            End If
            If SysVar.TJobNoTable.Get("DropDate").IsNull Then
                lblDropDate.Text = "Return Date: "
            Else
                lblDropDate.Text = "Return Date: " + Format(SysVar.TJobNoTable.Get("DropDate").Value, "MMM dd, yyyy")
            End If
            lblJobStatus.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "JobStatus").ToString().Trim()
            ' A positive invoice number is appended to the status text, for example status text
            ' plus "  Number: 1052"; zero or negative values show the status alone.
            If DBFOpen.GetInt64Data(SysVar.TJobNoTable, "Invoice") > 0 Then
                lblJobStatus.Text = lblJobStatus.Text.ToString + "  Number: " & DBFOpen.GetInt64Data(SysVar.TJobNoTable, "Invoice")
            End If
            lblReturnDock.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "ReturnDock").ToString().Trim()
            ' The same ReturnDock code is shown twice, once raw and once translated by
            ' GetTerminalName.
            lblTerminal.Text = SysFunc.GetTerminalName(DBFOpen.GetStrData(SysVar.TJobNoTable, "ReturnDock").ToString())
            lblDropName.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "DropName").ToString().Trim()
            lblDropAddr.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "DropAddr").ToString().Trim()
            lblDropCity.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "DropCity").ToString().Trim()
            lblDropProv.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "DropProv").ToString().Trim()
            lblDropPostal.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "DropPostal").ToString().Trim()
            lblBooking.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "Booking").ToString().Trim()
            lblCanSize.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "CanSize").ToString().Trim()
            lblSteamShip.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "SteamShip").ToString().Trim()
            lblReferencenUm.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "ReferenceNum").ToString().Trim()
            lblContainer.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "Container").ToString().Trim()
            lblContainer2.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "Container2").ToString().Trim()
            lblCurrency.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "Currency").ToString().Trim()
            lblResNum.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "ResNum").ToString().Trim()
            lblLocation.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "Location").ToString().Trim()
            ' A null ResDate is shown as a single space rather than left unchanged.
            If SysVar.TJobNoTable.Get("ResDate").IsNull Then
                lblResDate.Text = " "
            Else
                lblResDate.Text = Format(SysVar.TJobNoTable.Get("ResDate").Value, "MMM dd, yyyy")
            End If
            ' Weight keeps three decimals: 1500.25 is shown as "1,500.250".
            lblWeightKG.Text = Format(DBFOpen.GetDoubleData(SysVar.TJobNoTable, "WeightKg"), "###,###,##0.000")
            ' The flag is hidden first so that a job that is not dispatched clears a flag left
            ' visible by the previous job.
            lblDispatched.Visible = False
            If DBFOpen.GetBooleanData(SysVar.TJobNoTable, "Dispatched") Then
                lblDispatched.Visible = True
            End If
            ChkHourly.Checked = DBFOpen.GetBooleanData(SysVar.TJobNoTable, "Hourly")
            ChkPayHourly.Checked = DBFOpen.GetBooleanData(SysVar.TJobNoTable, "PayHourly")
            ChkChgAppt.Checked = DBFOpen.GetBooleanData(SysVar.TJobNoTable, "ChgAppt")
            lblPickupDock.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "PickUpDock").ToString().Trim()
            lblPickUpDockName.Text = SysFunc.GetTerminalName(DBFOpen.GetStrData(SysVar.TJobNoTable, "PickUpDock").ToString())
        End If
    End Sub

    ''' <summary>
    ''' Positions the job table on a job number, padded to 10 to match the JOBNO_JOBNO key. The
    ''' result of Find is discarded, so callers reload whatever row the table is on afterwards.
    ''' </summary>
    Private Sub MoveToJob(ByVal cJob As String)
        If cJob.ToString.Length < 10 Then
            cJob = SysFunc.FillInSpace(cJob.ToString(), 10)
        End If
        SysVar.TJobNoTable.Find("JOBNO:" + SysFunc.PrepareStr(cJob.ToString()), "JOBNO_JOBNO", False, False)
    End Sub

    Private Sub Jobs_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs on every activation, including the return from each modal dialog below, pumping
        ' pending messages and forcing a collection.
        Application.DoEvents()
        GC.Collect() 'forces collection of all free memory
    End Sub

    Private Sub Jobs_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        cIndex = Nothing  'release variable from RAM
        GC.Collect() 'forces collection of all free memory
    End Sub

    Private Sub Jobs_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form opens in JOBNO_ID order on the last row of that order.
        cIndex = "JOBNO_ID"
        SysVar.TJobNoTable.ActiveIndex = cIndex.ToString
        SysVar.TJobNoTable.Last()
        LoadJobRecord()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' The Find dialog receives the current job number and index name. On OK it returns the chosen
    ''' job in iRetJobNo and an index name in iRetData. cIndex is assigned before LoadJobRecord so
    ''' that the new order takes effect on the next browse.
    ''' </summary>
    Private Sub mnuFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFind.Click
        Dim cJob As String
        cJob = lblJobNo.Text.ToString()
        Dim Frm As New FrmJob(cJob.ToString(), cIndex.ToString())
        If Frm.ShowDialog(Me) = DialogResult.OK Then
            cJob = SysVar.iRetJobNo.ToString.Trim
            MoveToJob(cJob.ToString())
            cIndex = SysVar.iRetData.ToString()
            LoadJobRecord()
        End If
        Frm.Dispose()
        cJob = Nothing
    End Sub

    Private Sub mnuSchDriver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSchDriver.Click
        Dim cJob As String
        ' SchJobDet gets no job number. Its result comes back through the same globals as Find,
        ' including a new index name.
        Dim Frm As New SchJobDet()

        cJob = lblJobNo.Text.ToString()
        If Frm.ShowDialog(Me) = DialogResult.OK Then
            cJob = SysVar.iRetJobNo.ToString
            MoveToJob(cJob.ToString())
            cIndex = SysVar.iRetData.ToString()
            LoadJobRecord()
        End If
        Frm.Dispose()
        cJob = Nothing
    End Sub

    Private Sub mnuNewJob_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewJob.Click
        ' Requires write access to screen 8. Without a license, adding stops once the table has
        ' more than 10 rows: at 10 rows an 11th can still be added, and at 11 rows the add is
        ' refused.
        If SysFunc.ScrAccess(8, "W") = False Then Exit Sub
        If SysVar.iLicense = False Then
            If SysVar.TJobNoTable.RowCount > 10 Then
                MsgBox("LIMS - Invoicing System System Maximum Jobs reached.  DEMO SYSTEM.  Please Register system with Northwind Vendor Co.", vbCritical, "License Required")
                Exit Sub
            End If
        End If
        Dim frm As New EditJob(" ", True, False)

        ' This dialog returns the job number in iRetVal, not in iRetJobNo as the Find dialogs do.
        If frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            MoveToJob(SysVar.iRetVal.ToString)
            LoadJobRecord()
        End If
        frm.Dispose()
    End Sub

    Private Sub mnuJobDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuJobDetail.Click
        If SysFunc.ScrAccess(8, "W") = False Then Exit Sub
        Dim cJobNo As String
        Dim Frm As FrmJobDetail

        ' The displayed job number is trimmed and then padded back to 10, because the label may
        ' hold the padded field and the detail searches use the 10-character key.
        cJobNo = lblJobNo.Text.ToString().Trim()
        If cJobNo.ToString().Length > 0 Then
            If cJobNo.ToString().Length < 10 Then
                cJobNo = SysFunc.FillInSpace(cJobNo.ToString(), 10)
            End If
            ' Hourly-paid jobs use the hourly detail table. If rows exist for the job they are
            ' viewed, otherwise FrmHourly opens. Other jobs open FrmJobDetail in EDIT mode. The
            ' job table is not reloaded afterwards.
            If ChkPayHourly.Checked = True Then
                If SysVar.THDetTable.Find("JOBNO:" + SysFunc.PrepareStr(cJobNo.ToString()), "HDET_JOBNO", False, False) = True Then
                    Dim FrmView As New ViewHdet(cJobNo.ToString, " ")
                    FrmView.ShowDialog(Me)
                    FrmView.Dispose()
                Else
                    Dim FrmHour As New FrmHourly()
                    FrmHour.ShowDialog(Me)
                    FrmHour.Dispose()
                End If
            Else
                Frm = New FrmJobDetail(cJobNo.ToString(), "EDIT")
                Frm.ShowDialog(Me)
                Frm.Dispose()
            End If
        End If
        cJobNo = Nothing
    End Sub

    Private Sub mnuEditJob_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditJob.Click
        If SysFunc.ScrAccess(8, "W") = False Then Exit Sub
        Dim cJobNo As String
        cJobNo = lblJobNo.Text.ToString().Trim()
        If cJobNo.ToString().Length > 0 Then
            If cJobNo.ToString().Length < 10 Then
                cJobNo = SysFunc.FillInSpace(cJobNo.ToString(), 10)
            End If
            Dim Frm As New EditJob(cJobNo.ToString(), False, False)
            If Frm.ShowDialog(Me) = DialogResult.OK Then
                ' After a successful edit the same padded number is found again and reloaded, so
                ' saved changes appear on screen.
                MoveToJob(cJobNo.ToString())
                LoadJobRecord()
            End If
            Frm.Dispose()
        End If
        cJobNo = Nothing
    End Sub

    ''' <summary>
    ''' Reached from the TSJOBDETAIL toolbar button. Unlike mnuJobDetail, it opens FrmJobDetail
    ''' whatever the hourly flag is.
    ''' </summary>
    Private Sub mnuEditJobDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditJobDetail.Click
        If SysFunc.ScrAccess(8, "W") = False Then Exit Sub
        Dim cJobNo As String
        cJobNo = lblJobNo.Text.ToString().Trim()
        If cJobNo.ToString().Length > 0 Then
            If cJobNo.ToString().Length < 10 Then
                cJobNo = SysFunc.FillInSpace(cJobNo.ToString(), 10)
            End If
            Dim Frm As New FrmJobDetail(cJobNo.ToString(), "EDIT")
            Frm.ShowDialog(Me)
            Frm.Dispose()
        End If
        cJobNo = Nothing
    End Sub

    Private Sub mnuEditCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditCustomer.Click
        Dim cCust As String
        cCust = lblCust_Code.Text.ToString().Trim()
        ' The customer code is checked before the access check, so with no customer shown the menu
        ' does nothing and no access prompt appears. Customer edits use screen 4 rather than
        ' screen 8.
        If cCust.ToString().Length > 0 Then
            If SysFunc.ScrAccess(4, "W") = False Then Exit Sub
            Dim cJobNo As String
            cJobNo = lblJobNo.Text.ToString().Trim()
            If cJobNo.ToString().Length > 0 Then
                If cJobNo.ToString().Length < 10 Then
                    cJobNo = SysFunc.FillInSpace(cJobNo.ToString(), 10)
                End If
                Dim Frm As New CustEdit(cCust.ToString(), False, "EDIT")
                ' Customer fields come from the customer table, so the job is found again and
                ' reloaded to show the edited customer.
                If Frm.ShowDialog(Me) = DialogResult.OK Then
                    MoveToJob(cJobNo.ToString())
                    LoadJobRecord()
                End If
                Frm.Dispose()
            End If
            cJobNo = Nothing
        End If
        cCust = Nothing
    End Sub

    Private Sub mnuNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNext.Click
        ' Steps forward; if that runs past the end, it steps back, so the form stays on the last
        ' row instead of showing an empty state.
        SysVar.TJobNoTable.MoveBy(1)
        If SysVar.TJobNoTable.EndOfTable Then
            SysVar.TJobNoTable.MoveBy(-1)
        End If
        LoadJobRecord()
    End Sub

    Private Sub mnuPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrevious.Click
        ' Mirror of mnuNext: stepping before the first row is undone, so the form stays on the
        ' first row.
        SysVar.TJobNoTable.MoveBy(-1)
        If SysVar.TJobNoTable.StartOfTable Then
            SysVar.TJobNoTable.MoveBy(1)
        End If
        LoadJobRecord()
    End Sub

    Private Sub mnuPrintJob_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintJob.Click
        If SysFunc.ScrAccess(8, "W") = False Then Exit Sub
        Dim cJob As String
        cJob = lblJobNo.Text.ToString().Trim()
        If cJob.ToString.Length > 0 Then
            ' Printing widens the number with FillFieldSpace, not FillInSpace, and applies it at
            ' every length.
            cJob = SysFunc.FillFieldSpace(cJob.ToString(), 10)
            Dim Frm As New PrJob(cJob.ToString(), False)
            Frm.ShowDialog(Me)
            Frm.Dispose()
        End If
        cJob = Nothing
    End Sub

    Private Sub mnuJobsExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuJobsExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStrip_ItemClicked(sender As Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip.ItemClicked
        ' Toolbar items are matched by name, trimmed and upper-cased, and routed to the matching
        ' menu handler. Names not listed here do nothing. The handlers receive the toolbar's event
        ' arguments, which they do not use.
        Select Case e.ClickedItem.Name.ToString.Trim.ToUpper()
            Case Is = "TSEXIT"
                mnuJobsExit_Click(sender, e)
            Case Is = "TSPRINT"
                mnuPrintJob_Click(sender, e)
            Case Is = "TSFIND"
                mnuFind_Click(sender, e)
            Case Is = "TSNEW"
                mnuNewJob_Click(sender, e)
            Case Is = "TSNEXT"
                mnuNext_Click(sender, e)
            Case Is = "TSPREVIOUS"
                mnuPrevious_Click(sender, e)
            Case Is = "TSJOBDETAIL"
                mnuEditJobDetail_Click(sender, e)
            Case Is = "TSFINDDETAIL"
                mnuSchDriver_Click(sender, e)
        End Select
    End Sub

    Private Sub mnuViewJobPay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewJobPay.Click
        ' Same routing as mnuJobDetail, but it checks "WV" access, and for an hourly job with no
        ' hourly rows it shows a message instead of opening FrmHourly.
        If SysFunc.ScrAccess(8, "WV") = False Then Exit Sub
        Dim cJobNo As String
        Dim Frm As FrmJobDetail

        cJobNo = lblJobNo.Text.ToString().Trim()
        If cJobNo.ToString().Length > 0 Then
            If cJobNo.ToString().Length < 10 Then
                cJobNo = SysFunc.FillInSpace(cJobNo.ToString(), 10)
            End If
            If ChkPayHourly.Checked = True Then
                If SysVar.THDetTable.Find("JOBNO:" + SysFunc.PrepareStr(cJobNo.ToString()), "HDET_JOBNO", False, False) = True Then
                    Dim FrmView As New ViewHdet(cJobNo.ToString, " ")
                    FrmView.ShowDialog(Me)
                    FrmView.Dispose()
                Else
                    MsgBox("Job marked as pay by hour. No Hourly detail on file", vbInformation, "View Job Pay Detail")
                End If
            Else
                Frm = New FrmJobDetail(cJobNo.ToString(), "EDIT")
                Frm.ShowDialog(Me)
                Frm.Dispose()
            End If
        End If
        cJobNo = Nothing
    End Sub

    Private Sub mnuJobsToDispatch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuJobsToDispatch.Click
        Dim cJob As String
        ' The wait cursor covers construction and display of ToDispatch. On OK the returned job is
        ' loaded while cIndex stays unchanged, and the default cursor is restored either way.
        Cursor.Current = Cursors.WaitCursor
        cJob = lblJobNo.Text.ToString()
        Dim Frm As New ToDispatch(cJob.ToString())
        If Frm.ShowDialog(Me) = DialogResult.OK Then
            cJob = SysVar.iRetJobNo.ToString.Trim
            MoveToJob(cJob.ToString())
            LoadJobRecord()
        End If
        Frm.Dispose()
        cJob = Nothing
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub mnuJobsCustToDispatch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuJobsCustToDispatch.Click
        Dim cJob As String
        ' Same flow as mnuJobsToDispatch, using the ToDisCust dialog.
        Cursor.Current = Cursors.WaitCursor
        cJob = lblJobNo.Text.ToString()
        Dim Frm As New ToDisCust(cJob.ToString())
        If Frm.ShowDialog(Me) = DialogResult.OK Then
            cJob = SysVar.iRetJobNo.ToString.Trim
            MoveToJob(cJob.ToString())
            LoadJobRecord()
        End If
        Frm.Dispose()
        cJob = Nothing
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub mnuEditRemoveCompletedStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditRemoveCompletedStatus.Click
        If SysFunc.ScrAccess(8, "W") = False Then Exit Sub
        ' After confirmation, the job is found again by its padded number, locked, its Complete
        ' flag cleared, posted and unlocked. If Find or LockRecord fails, nothing is written and
        ' no message appears. The labels are not reloaded, because LoadJobRecord shows no Complete
        ' field.
        If MsgBox("Mark this Container as in-complete (Still in Dispatch)?", vbYesNo, "Dispatch Status") = MsgBoxResult.Yes Then
            Dim cJob As String
            cJob = lblJobNo.Text.ToString().Trim()
            If cJob.ToString.Length > 0 Then
                If cJob.ToString.Length < 10 Then
                    cJob = SysFunc.FillInSpace(cJob.ToString(), 10)
                End If
                If SysVar.TJobNoTable.Find("JOBNO:" + SysFunc.PrepareStr(cJob.ToString()), "JOBNO_JOBNO", False, False) Then
                    If DBFOpen.LockRecord(SysVar.TJobNoTable, "Jobs Header") Then
                        SysVar.TJobNoTable.PutBoolean("Complete", False)
                        SysVar.TJobNoTable.Post()
                        SysVar.TJobNoTable.Unlock(SysVar.TJobNoTable.CurrentRow.RowId)
                        MsgBox("Container Marked as In-Complete - In Dispatch", vbInformation, "Dispatch Status")
                    End If
                End If
            End If
            cJob = Nothing
        End If
    End Sub
End Class
