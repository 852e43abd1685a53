' Event handlers of the job edit form that check and fill its fields against shared tables and
' then write the job record. Address name fields fill the rest of their address from the address
' table. Container, job number, customer, dock, date and booking fields are checked when each
' field is left, through Validating, where e.Cancel holds focus on a refused value. Most lookup
' keys are built the same way: the text is trimmed and uppercased, passed through
' SysFunc.FillInSpace with the field's width and through SysFunc.PrepareStr, and prefixed with the
' field name for the table's Find. lNewJob switches the checks between a new job and an edited
' one, and btnSave_Click checks the customer and dates again before writing the fields to the jobs
' table.
#Region " Imports Statements "

Imports System.ComponentModel

#End Region

Partial Public Class EditJob
    Inherits System.Windows.Forms.Form

#Region " Private Variables "

#End Region

#Region " Address Handling "

    ''' <summary>
    ''' F5 opens the drop-name lookup. Marking the key handled keeps the text box from also acting
    ''' on it.
    ''' </summary>
    Private Sub txtDropName_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDropName.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookDropName()
        End If
    End Sub

    ''' <summary>
    ''' When the typed name is on file, this fills the whole drop address from that record. An
    ''' unknown name is left as typed and focus is not held, so an address can still be entered by
    ''' hand.
    ''' </summary>
    Private Sub txtDropName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDropName.Validating
        Dim cName As String
        cName = txtDropName.Text.ToString.Trim.ToUpper
        If cName.ToString.Length > 0 Then
            ' FillInSpace is given width 50 for address names. Other lookups in this file use 20
            ' for containers, bookings and customer codes, and 10 for job numbers and dock codes.
            ' An empty name skips the lookup entirely.
            cName = SysFunc.FillInSpace(cName.ToString, 50)
            If SysVar.TAddrTable.Find("NAME:" & SysFunc.PrepareStr(cName.ToString), "ADDR_NAME", False, False) = True Then
                ' The name is rewritten from the record, so the field shows the stored text rather
                ' than the uppercased input.
                txtDropName.Text = DBFOpen.GetStrData(SysVar.TAddrTable, "Name").ToString.Trim
                txtDropAddr.Text = DBFOpen.GetStrData(SysVar.TAddrTable, "Address").ToString.Trim
                txtDropCity.Text = DBFOpen.GetStrData(SysVar.TAddrTable, "City").ToString.Trim
                txtDropPostal.Text = DBFOpen.GetStrData(SysVar.TAddrTable, "PostalCode").ToString.Trim
                txtDropProv.Text = DBFOpen.GetStrData(SysVar.TAddrTable, "Province").ToString.Trim
            End If
        End If
        cName = Nothing
    End Sub

    ''' <summary>
    ''' Double-click and F5 both open the same pick-up address lookup.
    ''' </summary>
    Private Sub txtPickFrom_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPickFrom.DoubleClick
        LookPickFrom()
    End Sub

    Private Sub txtPickFrom_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPickFrom.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookPickFrom()
        End If
    End Sub

    ''' <summary>
    ''' Follows the same rules as the drop name, but fills the pick-up address fields.
    ''' </summary>
    Private Sub txtPickFrom_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPickFrom.Validating
        Dim cName As String
        cName = txtPickFrom.Text.ToString.Trim.ToUpper
        If cName.ToString.Length > 0 Then
            cName = SysFunc.FillInSpace(cName.ToString, 50)
            If SysVar.TAddrTable.Find("NAME:" & SysFunc.PrepareStr(cName.ToString), "ADDR_NAME", False, False) = True Then
                txtPickFrom.Text = DBFOpen.GetStrData(SysVar.TAddrTable, "Name").ToString.Trim
                txtPickAddr.Text = DBFOpen.GetStrData(SysVar.TAddrTable, "Address").ToString.Trim
                txtPickCity.Text = DBFOpen.GetStrData(SysVar.TAddrTable, "City").ToString.Trim
                txtPickPostal.Text = DBFOpen.GetStrData(SysVar.TAddrTable, "PostalCode").ToString.Trim
                txtPickProv.Text = DBFOpen.GetStrData(SysVar.TAddrTable, "Province").ToString.Trim
            End If
        End If
        cName = Nothing
    End Sub

#End Region

#Region " Container and Booking Number Handling "

    ''' <summary>
    ''' Reformats the container number into the 'XXXX nnnnnnn' layout and warns when it is already
    ''' held by a job. A duplicate can be kept by answering Yes.
    ''' </summary>
    Private Sub txtContainer_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtContainer.Validating
        Dim cContainer As String
        Dim cJobNumber As String
        ' For a new job, any job with this container in either container column is a duplicate.
        If lNewJob Then
            cContainer = txtContainer.Text.ToString.Trim.ToUpper
            If cContainer.ToString.Length > 0 Then
                'needs to be 11 char i.e. 'XXXX nnnnnnn'
                If cContainer.ToString.Length > 4 Then
                    ' Example: "abcd1234567" becomes "ABCD1234567" after ToUpper, then "ABCD" & "
                    ' " & "1234567". Input "ABCD 123" gives Mid(5) = " 123", which trims to "123",
                    ' so a space is never doubled. Input of four characters or fewer is left as it
                    ' is.
                    cContainer = Mid(cContainer.ToString, 1, 4) & " " & Mid(cContainer.ToString, 5).ToString.Trim
                End If
                ' The formatted number goes back into the box before padding, so the user sees it
                ' without the trailing width.
                txtContainer.Text = cContainer.ToString
                cContainer = SysFunc.FillInSpace(cContainer.ToString, 20)
                SysVar.TJobNoTable.ActiveIndex = "JOBNO_CONTAINER"
                ' Both indexes are searched because a number may be stored as another job's first
                ' or second container. Each search that matches can raise its own prompt.
                If SysVar.TJobNoTable.Find("CONTAINER:" & SysFunc.PrepareStr(cContainer.ToString), "JOBNO_CONTAINER", False, False) = True Then
                    ' Answering No clears the box and holds focus. Answering Yes keeps the number
                    ' and moves on.
                    If MsgBox("Container Number Already on File under Job #: " & DBFOpen.GetStrData(SysVar.TJobNoTable, "JobNo").ToString.Trim & ". Continue?", MsgBoxStyle.YesNo, "Container Number Already on File") = MsgBoxResult.No Then
                        txtContainer.Clear()
                        e.Cancel = True
                    End If
                End If
                SysVar.TJobNoTable.ActiveIndex = "JOBNO_CONTAINER2"
                If SysVar.TJobNoTable.Find("CONTAINER2:" & SysFunc.PrepareStr(cContainer.ToString), "JOBNO_CONTAINER2", False, False) = True Then
                    If MsgBox("Container Number Already on File under Job #: " & DBFOpen.GetStrData(SysVar.TJobNoTable, "JobNo").ToString.Trim & ". Continue?", MsgBoxStyle.YesNo, "Container Number Already on File") = MsgBoxResult.No Then
                        txtContainer.Clear()
                        e.Cancel = True
                    End If
                End If
            End If
            cContainer = Nothing
        Else
            ' For an edited job, no check or reformat happens unless the job number box has text.
            cJobNumber = txtJobNo.Text.ToString.Trim
            If cJobNumber.ToString.Length > 0 Then
                cJobNumber = SysFunc.FillInSpace(cJobNumber.ToString, 10)
                cContainer = txtContainer.Text.ToString.Trim.ToUpper
                If cContainer.ToString.Length > 0 Then
                    'needs to be 11 char i.e. 'XXXX nnnnnnn'
                    If cContainer.ToString.Length > 4 Then
                        cContainer = Mid(cContainer.ToString, 1, 4) & " " & Mid(cContainer.ToString, 5).ToString.Trim
                    End If
                    txtContainer.Text = cContainer.ToString
                    cContainer = SysFunc.FillInSpace(cContainer.ToString, 20)
                    SysVar.TJobNoTable.ActiveIndex = "JOBNO_CONTAINER"
                    If SysVar.TJobNoTable.Find("CONTAINER:" & SysFunc.PrepareStr(cContainer.ToString), "JOBNO_CONTAINER", False, False) = True Then
                        ' Both job numbers are trimmed before they are compared, so the padding
                        ' added above does not matter. A match on this job's own record is not
                        ' treated as a duplicate.
                        If DBFOpen.GetStrData(SysVar.TJobNoTable, "JobNo").ToString.Trim <> cJobNumber.ToString.Trim Then
                            If MsgBox("Container Number Already on File under Job #: " & DBFOpen.GetStrData(SysVar.TJobNoTable, "JobNo").ToString.Trim & ". Continue?", MsgBoxStyle.YesNo, "Container Number Already on File") = MsgBoxResult.No Then
                                txtContainer.Clear()
                                e.Cancel = True
                            End If
                        End If
                    End If
                    SysVar.TJobNoTable.ActiveIndex = "JOBNO_CONTAINER2"
                    If SysVar.TJobNoTable.Find("CONTAINER2:" & SysFunc.PrepareStr(cContainer.ToString), "JOBNO_CONTAINER2", False, False) = True Then
                        If DBFOpen.GetStrData(SysVar.TJobNoTable, "JobNo").ToString.Trim <> cJobNumber.ToString.Trim Then
                            If MsgBox("Container Number Already on File under Job #: " & DBFOpen.GetStrData(SysVar.TJobNoTable, "JobNo").ToString.Trim & ". Continue?", MsgBoxStyle.YesNo, "Container Number Already on File") = MsgBoxResult.No Then
                                txtContainer.Clear()
                                e.Cancel = True
                            End If
                        End If
                    End If
                End If
                cContainer = Nothing
            End If
            cJobNumber = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Applies the same formatting and duplicate rules to the second container. Here too, a match
    ''' in either container column of another job counts.
    ''' </summary>
    Private Sub txtContainer2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtContainer2.Validating
        Dim cContainer As String
        Dim cJobNumber As String
        If lNewJob Then
            cContainer = txtContainer2.Text.ToString.Trim.ToUpper
            If cContainer.ToString.Length > 0 Then
                'needs to be 11 char i.e. 'XXXX nnnnnnn'
                If cContainer.ToString.Length > 4 Then
                    cContainer = Mid(cContainer.ToString, 1, 4) & " " & Mid(cContainer.ToString, 5).ToString.Trim
                End If
                txtContainer2.Text = cContainer.ToString
                cContainer = SysFunc.FillInSpace(cContainer.ToString, 20)
                If SysVar.TJobNoTable.Find("CONTAINER:" & SysFunc.PrepareStr(cContainer.ToString), "JOBNO_CONTAINER", False, False) = True Then
                    If MsgBox("Container Number Already on File under Job #: " & DBFOpen.GetStrData(SysVar.TJobNoTable, "JobNo").ToString.Trim & ". Continue?", MsgBoxStyle.YesNo, "Container Number Already on File") = MsgBoxResult.No Then
                        txtContainer2.Clear()
                        e.Cancel = True
                    End If
                End If
                If SysVar.TJobNoTable.Find("CONTAINER2:" & SysFunc.PrepareStr(cContainer.ToString), "JOBNO_CONTAINER2", False, False) = True Then
                    If MsgBox("Container Number Already on File under Job #: " & DBFOpen.GetStrData(SysVar.TJobNoTable, "JobNo").ToString.Trim & ". Continue?", MsgBoxStyle.YesNo, "Container Number Already on File") = MsgBoxResult.No Then
                        txtContainer2.Clear()
                        e.Cancel = True
                    End If
                End If
            End If
            cContainer = Nothing
        Else
            cJobNumber = txtJobNo.Text.ToString.Trim
            If cJobNumber.ToString.Length > 0 Then
                cJobNumber = SysFunc.FillInSpace(cJobNumber.ToString, 10)
                cContainer = txtContainer2.Text.ToString.Trim.ToUpper
                If cContainer.ToString.Length > 0 Then
                    'needs to be 11 char i.e. 'XXXX nnnnnnn'
                    If cContainer.ToString.Length > 4 Then
                        cContainer = Mid(cContainer.ToString, 1, 4) & " " & Mid(cContainer.ToString, 5).ToString.Trim
                    End If
                    txtContainer2.Text = cContainer.ToString
                    cContainer = SysFunc.FillInSpace(cContainer.ToString, 20)
                    SysVar.TJobNoTable.ActiveIndex = "JOBNO_CONTAINER"
                    If SysVar.TJobNoTable.Find("CONTAINER:" & SysFunc.PrepareStr(cContainer.ToString), "JOBNO_CONTAINER", False, False) = True Then
                        If DBFOpen.GetStrData(SysVar.TJobNoTable, "JobNo").ToString.Trim <> cJobNumber.ToString.Trim Then
                            If MsgBox("Container Number Already on File under Job #: " & DBFOpen.GetStrData(SysVar.TJobNoTable, "JobNo").ToString.Trim & ". Continue?", MsgBoxStyle.YesNo, "Container Number Already on File") = MsgBoxResult.No Then
                                txtContainer2.Clear()
                                e.Cancel = True
                            End If
                        End If
                    End If
                    SysVar.TJobNoTable.ActiveIndex = "JOBNO_CONTAINER2"
                    If SysVar.TJobNoTable.Find("CONTAINER2:" & SysFunc.PrepareStr(cContainer.ToString), "JOBNO_CONTAINER2", False, False) = True Then
                        If DBFOpen.GetStrData(SysVar.TJobNoTable, "JobNo").ToString.Trim <> cJobNumber.ToString.Trim Then
                            If MsgBox("Container Number Already on File under Job #: " & DBFOpen.GetStrData(SysVar.TJobNoTable, "JobNo").ToString.Trim & ". Continue?", MsgBoxStyle.YesNo, "Container Number Already on File") = MsgBoxResult.No Then
                                txtContainer2.Clear()
                                e.Cancel = True
                            End If
                        End If
                    End If
                End If
                cContainer = Nothing
            End If
            cJobNumber = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Double-click and F5 both open the booking lookup.
    ''' </summary>
    Private Sub txtBooking_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBooking.DoubleClick
        LookBooking()
    End Sub

    Private Sub txtBooking_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBooking.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookBooking()
        End If
    End Sub

    ''' <summary>
    ''' Checks the booking against its container limit and copies the booking's reference and
    ''' shipping line into the job. A booking that is not found raises no message and keeps its
    ''' text.
    ''' </summary>
    Private Sub txtBooking_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBooking.Validating
        Dim cBookingNum As String
        Dim nContainerCount As Int64

        cBookingNum = txtBooking.Text.ToString.Trim.ToUpper
        If cBookingNum.ToString.Trim.Length > 0 Then
            ' The key is padded only when it is shorter than 20 characters. A longer entry is
            ' searched unchanged.
            If cBookingNum.ToString.Trim.Length < 20 Then
                cBookingNum = SysFunc.FillInSpace(cBookingNum.ToString, 20)
            End If
            If SysVar.TBookingTable.Find("BOOKING:" & SysFunc.PrepareStr(cBookingNum.ToString), "BOOKING_BOOKING", False, False) = True Then
                'check if the booking table has enough space if using old or new booking numbers
                If DBFOpen.GetInt64Data(SysVar.TBookingTable, "TotalContainers") = DBFOpen.GetInt64Data(SysVar.TBookingTable, "ContainersLoaded") Then
                    ' A booking whose loaded count already equals its total is refused only for a
                    ' new job or a changed booking. A job that keeps its booking (cOldBooking) is
                    ' already counted in ContainersLoaded. The box is cleared but e.Cancel is not
                    ' set, so focus still moves on.
                    If lNewJob Or cOldBooking.ToString.Trim <> cBookingNum.ToString.Trim Then
                        MsgBox("Maximum number of Containers on Booking reached. Cannot Add any more containers on this booking", MsgBoxStyle.Critical, "Container Total on Booking Validation")
                        txtBooking.Clear()
                    End If
                End If
                ' Counts the container numbers on the form, from 0 to 2, which this job would add
                ' to the booking.
                nContainerCount = 0
                If txtContainer.Text.ToString.Trim.Length > 0 Then nContainerCount = nContainerCount + 1
                If txtContainer2.Text.ToString.Trim.Length > 0 Then nContainerCount = nContainerCount + 1
                'check the booking table to see if it has enough containers to support adding more
                If (lNewJob = True) Or (cOldBooking.ToString.Trim <> cBookingNum.ToString.Trim) Then
                    ' Example: with TotalContainers 5, ContainersLoaded 4 and both containers
                    ' filled, 4 + 2 = 6 > 5, so the booking is refused. With one container filled,
                    ' 4 + 1 = 5 is not greater than 5, so it passes.
                    If DBFOpen.GetInt64Data(SysVar.TBookingTable, "ContainersLoaded") + nContainerCount > DBFOpen.GetInt64Data(SysVar.TBookingTable, "TotalContainers") Then
                        MsgBox("Adding " & Format(nContainerCount, "##0") & " Containers will be greater than Maximum Number of Containers on this booking", MsgBoxStyle.Critical, "Container Total on Booking Validation")
                        txtBooking.Clear()
                    End If
                    ' Reference and shipping line are copied only when the booking holds them, so
                    ' values already typed are not wiped by blanks. An edited job that keeps its
                    ' booking is never overwritten here.
                    If DBFOpen.GetStrData(SysVar.TBookingTable, "Reference").ToString.Trim.Length > 0 Then
                        txtReferenceNum.Text = DBFOpen.GetStrData(SysVar.TBookingTable, "Reference").ToString.Trim
                    End If
                    If DBFOpen.GetStrData(SysVar.TBookingTable, "ShippingLine").ToString.Trim.Length > 0 Then
                        txtSteamShip.Text = DBFOpen.GetStrData(SysVar.TBookingTable, "ShippingLine").ToString.Trim
                    End If
                End If
                nContainerCount = 0
            End If
        End If
        cBookingNum = Nothing
    End Sub

    ''' <summary>
    ''' Selecting all text on focus lets a new booking number replace the old one in a single entry.
    ''' </summary>
    Private Sub txtBooking_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBooking.GotFocus
        txtBooking.SelectAll()
    End Sub

    Private Sub txtSteamShip_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSteamShip.GotFocus
        txtSteamShip.SelectAll()
    End Sub

#End Region

#Region " Job Fields and Save "

    ''' <summary>
    ''' Enter acts as Tab, moving focus to the next control and so triggering the Validating
    ''' handlers of the field being left.
    ''' </summary>
    Private Sub EditJob_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub txtCust_Code_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCust_Code.DoubleClick
        LookCustCode()
    End Sub

    Private Sub txtCust_Code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCust_Code.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookCustCode()
        End If
    End Sub

    ''' <summary>
    ''' Shows the company name for a valid customer code. An unknown code is cleared and focus is
    ''' held.
    ''' </summary>
    Private Sub txtCust_Code_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCust_Code.Validating
        Dim cCust As String

        cCust = txtCust_Code.Text.ToString.ToUpper.Trim
        ' The label is reset first, so a name from an earlier code never stays next to a cleared
        ' or changed code.
        lblCustName.ResetText()
        ' An empty code is allowed through here and refused on Save. An unknown one is cleared
        ' and focus is held.
        If cCust.ToString.Length > 0 Then
            If cCust.ToString.Length < 20 Then cCust = SysFunc.FillInSpace(cCust.ToString, 20)
            ' This Find is called with two arguments, unlike the address, job and container
            ' lookups in this file.
            If SysVar.TCustomerTable.Find("CUST_CODE:" & SysFunc.PrepareStr(cCust.ToString), "CUSTOMER_CUSTCODE") = True Then
                Me.lblCustName.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
            Else
                MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                txtCust_Code.Clear()
                e.Cancel = True
            End If
        End If
        cCust = Nothing
    End Sub

    Private Sub txtDropName_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDropName.DoubleClick
        LookDropName()
    End Sub

    ''' <summary>
    ''' Job numbers are checked only for a new job. An edited job's number is not tested here.
    ''' </summary>
    Private Sub txtJobNo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtJobNo.Validating
        Dim cJob As String

        cJob = txtJobNo.Text.ToString.ToUpper.Trim
        ' A job number typed for a new job must not be on file already.
        If lNewJob And cJob.ToString.Length > 0 Then
            ' Example: "J12" is padded to width 10 before the JOBNO_JOBNO search.
            If cJob.ToString.Length < 10 Then cJob = SysFunc.FillInSpace(cJob.ToString, 10)
            If SysVar.TJobNoTable.Find("JOBNO:" & SysFunc.PrepareStr(cJob.ToString), "JOBNO_JOBNO", False, False) = True Then
                MsgBox("Job Number already on File.", MsgBoxStyle.Critical, "Job Number Validation")
                txtJobNo.Clear()
                e.Cancel = True
            End If
        End If
        cJob = Nothing
    End Sub

    ''' <summary>
    ''' The pick-up dock opens LookPickUp and the return dock opens LookTerminal. Both docks are
    ''' validated against the terminal table through ValidDock.
    ''' </summary>
    Private Sub txtPickUpDock_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPickUpDock.DoubleClick
        LookPickUp()
    End Sub

    Private Sub txtPickUpDock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPickUpDock.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookPickUp()
        End If
    End Sub

    Private Sub txtPickUpDock_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPickUpDock.Validating
        ' ValidDock returns False only for an unknown code. Inverting the result holds focus on
        ' that field alone.
        e.Cancel = Not ValidDock(txtPickUpDock, lblPickupDock)
    End Sub

    Private Sub txtReturnDock_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReturnDock.DoubleClick
        LookTerminal()
    End Sub

    Private Sub txtReturnDock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtReturnDock.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookTerminal()
        End If
    End Sub

    Private Sub txtReturnDock_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtReturnDock.Validating
        e.Cancel = Not ValidDock(txtReturnDock, lblReturnDock)
    End Sub

    ''' <summary>
    ''' An empty dock code passes. A code on file shows its terminal name in the label; an unknown
    ''' one is cleared and refused.
    ''' </summary>
    Private Function ValidDock(ByVal txtDock As TextBox, ByVal lblDock As Label) As Boolean
        Dim cDock As String

        cDock = txtDock.Text.ToString.ToUpper.Trim
        lblDock.ResetText()
        ' The result starts as True, so an empty code passes and leaves the label blank.
        ValidDock = True
        If cDock.ToString.Length > 0 Then
            ' Dock codes are padded to width 10 before being prefixed with DOCKCODE: for the
            ' terminal search.
            If cDock.ToString.Length < 10 Then cDock = SysFunc.FillInSpace(cDock.ToString, 10)
            If SysVar.TTerminalTable.Find("DOCKCODE:" & SysFunc.PrepareStr(cDock.ToString), "TERMINAL_DOCKCODE") = True Then
                lblDock.Text = DBFOpen.GetStrData(SysVar.TTerminalTable, "TerminalName").ToString.Trim
            Else
                MsgBox("Terminal (Dock) Code NOT on File.", MsgBoxStyle.Critical, "Terminal (Dock) Code  Validation")
                txtDock.Clear()
                ValidDock = False
            End If
        End If
        cDock = Nothing
    End Function

    Private Sub C1DPickupDate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1DPickupDate.Validating
        ' Both date controls run the same check, so the message appears from whichever date was
        ' changed last.
        e.Cancel = Not ValidJobDates()
    End Sub

    Private Sub C1DDropDate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1DDropDate.Validating
        e.Cancel = Not ValidJobDates()
    End Sub

    ''' <summary>
    ''' Either date may be empty. When both are set, the container cannot be delivered before it
    ''' is picked up.
    ''' </summary>
    Private Function ValidJobDates() As Boolean
        ValidJobDates = True
        If Not C1DPickupDate.ValueIsDbNull And Not C1DDropDate.ValueIsDbNull Then
            ' Only the calendar dates are compared. A drop on the same day as the pick-up passes,
            ' whatever the times; a drop one day earlier fails.
            If CDate(C1DDropDate.Value).Date < CDate(C1DPickupDate.Value).Date Then
                MsgBox("Delivery Date cannot be before the Pick-up Date", MsgBoxStyle.Critical, "Job Date Validation")
                ValidJobDates = False
            End If
        End If
    End Function

    ''' <summary>
    ''' A job billed by the hour is invoiced from its hours, so it carries no job amount.
    ''' </summary>
    Private Sub ChkHourly_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ChkHourly.Validating
        ' Unchecking Hourly does not restore the amount that was zeroed here.
        If ChkHourly.Checked = True Then C1NJobAmt.Value = 0
        ' The amount is editable only when the job is not hourly and the currency box is enabled,
        ' so both controls are locked together.
        C1NJobAmt.Enabled = Not ChkHourly.Checked And CmbCurrency.Enabled
    End Sub

    ''' <summary>
    ''' A job paid by the hour keeps its pay in the hourly detail, and any other job in its moves.
    ''' The choice cannot change once the job has pay recorded the other way.
    ''' </summary>
    Private Sub ChkPayHourly_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ChkPayHourly.Validating
        Dim cJob As String

        ' A new job has no moves or hourly detail yet, so either choice is accepted.
        If lNewJob Then Exit Sub
        ' The job key is rebuilt from the form's job number at width 10, matching the JOBNO: keys
        ' of both pay tables.
        cJob = SysFunc.FillInSpace(txtJobNo.Text.ToString.Trim, 10)
        If ChkPayHourly.Checked Then
            ' Any DrAmt record for this job means pay is already recorded per move, so the box is
            ' switched back off.
            If SysVar.TDrAmtTable.Find("JOBNO:" & SysFunc.PrepareStr(cJob.ToString), "DRAMT_JOBNO", False, False) = True Then
                MsgBox("This Job already has Moves dispatched. Cannot pay it Hourly", MsgBoxStyle.Critical, "Pay Hourly Validation")
                ChkPayHourly.Checked = False
            End If
        ElseIf SysVar.THDetTable.Find("JOBNO:" & SysFunc.PrepareStr(cJob.ToString), "HDET_JOBNO", False, False) = True Then
            MsgBox("This Job already has Hourly Pay detail. It must stay Paid Hourly", MsgBoxStyle.Critical, "Pay Hourly Validation")
            ChkPayHourly.Checked = True
        End If
        cJob = Nothing
    End Sub

    ''' <summary>
    ''' Writes the job from the form, the reverse of LoadJobRec. A new job takes its key from
    ''' SysFunc.ReturnNextJobNo as "J" and the number; an edited job is found by its key and
    ''' locked. The job number is handed back in SysVar.iRetVal.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim nId As Int64

        ' The customer is checked here as well, because its Validating handler lets an empty code
        ' through.
        If txtCust_Code.Text.ToString.Trim.Length = 0 Then
            MsgBox("Customer Code Required", MsgBoxStyle.Critical, "Customer Code Validation")
            txtCust_Code.Focus()
            Exit Sub
        End If
        ' The dates are checked again so their order holds even if neither date control was
        ' validated before Save.
        If Not ValidJobDates() Then Exit Sub

        If lNewJob Then
            nId = SysFunc.ReturnNextJobNo
            ' Str puts a leading space before a positive number, and Trim removes it. For example,
            ' nId 1234 gives " 1234", which becomes "J1234".
            cJobNo = "J" & Str(nId).Trim
            ' A new record starts OPEN, not dispatched, with invoice 0, and stores the numeric Id
            ' next to the text key.
            SysVar.TJobNoTable.Insert()
            SysVar.TJobNoTable.PutString("JobStatus", "OPEN")
            SysVar.TJobNoTable.PutInt64("Id", nId)
            SysVar.TJobNoTable.PutInt64("Invoice", 0)
            SysVar.TJobNoTable.PutString("JobNo", cJobNo.ToString)
            SysVar.TJobNoTable.PutBoolean("Dispatched", False)
        Else
            ' If the job cannot be found or locked, Save stops without writing anything and the
            ' form stays open.
            If SysVar.TJobNoTable.Find("JOBNO:" + SysFunc.PrepareStr(cJobNo.ToString()), "JOBNO_JOBNO", False, False) = False Then Exit Sub
            If DBFOpen.LockRecord(SysVar.TJobNoTable, "Jobs File") = False Then Exit Sub
        End If
        ' The customer code is stored uppercased, the same form its validation searched for.
        SysVar.TJobNoTable.PutString("Cust_Code", txtCust_Code.Text.ToString.Trim.ToUpper)
        SysVar.TJobNoTable.PutString("ResNum", txtResNum.Text.ToString.Trim)
        SysVar.TJobNoTable.PutString("PickFrom", txtPickFrom.Text.ToString.Trim)
        SysVar.TJobNoTable.PutString("PickAddr", txtPickAddr.Text.ToString.Trim)
        SysVar.TJobNoTable.PutString("PickCity", txtPickCity.Text.ToString.Trim)
        SysVar.TJobNoTable.PutString("PickProv", txtPickProv.Text.ToString.Trim)
        SysVar.TJobNoTable.PutString("PickPostal", txtPickPostal.Text.ToString.Trim)
        ' Currency and Comments are stored without Trim. Comments therefore keep their leading and
        ' trailing spaces and line breaks.
        SysVar.TJobNoTable.PutString("Currency", CmbCurrency.Text.ToString)
        SysVar.TJobNoTable.PutString("DropName", txtDropName.Text.ToString.Trim)
        SysVar.TJobNoTable.PutString("DropAddr", txtDropAddr.Text.ToString.Trim)
        SysVar.TJobNoTable.PutString("DropCity", txtDropCity.Text.ToString.Trim)
        SysVar.TJobNoTable.PutString("DropProv", txtDropProv.Text.ToString.Trim)
        SysVar.TJobNoTable.PutString("DropPostal", txtDropPostal.Text.ToString.Trim)
        SysVar.TJobNoTable.PutString("Cansize", CmbCanSize.Text.ToString.Trim)
        SysVar.TJobNoTable.PutString("DropLoad", CmbDropLoad.Text.ToString.Trim)
        SysVar.TJobNoTable.PutString("PickLoad", CmbPickLoad.Text.ToString.Trim)
        SysVar.TJobNoTable.PutString("TrType", cmbTrType.Text.ToString.Trim)
        SysVar.TJobNoTable.PutString("ReturnDock", txtReturnDock.Text.ToString.Trim)
        SysVar.TJobNoTable.PutString("SteamShip", txtSteamShip.Text.ToString.Trim)
        SysVar.TJobNoTable.PutString("Booking", txtBooking.Text.ToString.Trim)
        SysVar.TJobNoTable.PutString("ReferenceNum", txtReferenceNum.Text.ToString.Trim)
        SysVar.TJobNoTable.PutString("Container", txtContainer.Text.ToString.Trim)
        SysVar.TJobNoTable.PutString("Container2", txtContainer2.Text.ToString.Trim)
        SysVar.TJobNoTable.PutString("Comments", txtComments.Text.ToString)
        SysVar.TJobNoTable.PutString("Location", txtLocation.Text.ToString.Trim)
        ' The job amount is written even when hourly, where ChkHourly has set it to 0.
        SysVar.TJobNoTable.PutDouble("JobAmt", C1NJobAmt.Value)
        SysVar.TJobNoTable.PutDouble("WeightKG", C1NWeightKG.Value)
        SysVar.TJobNoTable.PutString("PickUpDock", txtPickUpDock.Text.ToString.Trim)
        SysVar.TJobNoTable.PutBoolean("Hourly", ChkHourly.Checked)
        SysVar.TJobNoTable.PutBoolean("PayHourly", ChkPayHourly.Checked)
        SysVar.TJobNoTable.PutBoolean("ChgAppt", ChkChgAppt.Checked)
        ' Each date goes through PutJobDate so an empty control is stored as null rather than as a
        ' date.
        PutJobDate("CutOffDate", C1DCutOffDate)
        PutJobDate("PickUpDate", C1DPickupDate)
        PutJobDate("DropDate", C1DDropDate)
        PutJobDate("ResDate", C1DResDate)
        ' Every save stamps the current user and time, whether the job is new or edited.
        SysVar.TJobNoTable.PutString("UserId", SysVar.iUserId.ToString.Trim)
        SysVar.TJobNoTable.PutDateTime("ChgDate", Now())
        ' Post writes the record, and Unlock then frees the current row. A new row is unlocked
        ' this way as well.
        SysVar.TJobNoTable.Post()
        SysVar.TJobNoTable.Unlock(SysVar.TJobNoTable.CurrentRow.RowId)

        ' lAdded and SysVar.iRetVal report the saved job and its number to the caller. Setting
        ' DialogResult to OK closes a form shown as a dialog.
        lAdded = True
        SysVar.iRetVal = cJobNo.ToString.Trim
        DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' An empty date is stored as null, the reverse of LoadJobRec's Clear.
    ''' </summary>
    Private Sub PutJobDate(ByVal cField As String, ByVal dDate As C1.Win.C1Input.C1DateEdit)
        ' ValueIsDbNull marks an empty date control, and that maps to a null field.
        If dDate.ValueIsDbNull Then
            SysVar.TJobNoTable.PutNull(cField)
        Else
            SysVar.TJobNoTable.PutDateTime(cField, dDate.Value)
        End If
    End Sub

#End Region

End Class
