' Fills a job edit form either with defaults for a new job or from the record found in
' SysVar.TJobNoTable, and turns it into a read-only view when the caller asks or when the stored
' job carries an invoice number. The lookup helpers open modal browse dialogs and read the chosen
' value back through the shared SysVar.iStrData string, which each helper blanks first. The
' constructor stores the job number and the new/view flags, and Load sets tooltips and
' upper-casing, clears lAdded and then calls LoadJobRec, which depends on those stored fields.
' Cancel reports OK or No from lAdded, and FormClosing resets the form's fields.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Public Class EditJob
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chains to the parameterless constructor before storing state, so cJobNo, lNewJob and
    ''' cEditMode are in place when Load calls LoadJobRec; a True lView always wins over edit mode,
    ''' but the new-job branch of LoadJobRec never reads cEditMode, so lView has no effect when lNew
    ''' is True.
    ''' </summary>
    Friend Sub New(ByVal cJob As String, ByVal lNew As Boolean, ByVal lView As Boolean)
        Me.New()

        cJobNo = cJob.ToString()
        lNewJob = lNew
        cEditMode = "EDIT"
        If lView Then cEditMode = "VIEW"
    End Sub
    Private Sub LookBooking()
        ' The shared result string is set to a single space before the dialog opens, so an OK
        ' result that leaves it untouched gives a blank value rather than the result of an earlier
        ' lookup.
        SysVar.iStrData = " "
        Dim sForm As New LookBook(txtBooking.Text.ToString())

        If sForm.ShowDialog() = DialogResult.OK Then
            txtBooking.Text = SysVar.iStrData.ToString()
        End If
        ' Forms shown with ShowDialog are not disposed when they close, so each lookup helper
        ' disposes its dialog itself.
        sForm.Dispose()
    End Sub
    Private Sub LookCustCode()
        SysVar.iStrData = " "
        Dim sForm As New LookCust(Me.txtCust_Code.Text.ToString())

        If sForm.ShowDialog() = DialogResult.OK Then
            txtCust_Code.Text = SysVar.iStrData.ToString()
        End If
        sForm.Dispose()
    End Sub
    Private Sub LookDropName()
        SysVar.iStrData = " "
        ' The drop name is uppercased before it goes to the dialog, and the result is read as a
        ' numeric address id: Val turns "42" into 42, while the untouched " " gives 0, which
        ' UpdateDropPickName ignores.
        Dim sForm As New LookLD(Me.txtDropName.Text.ToString().ToUpper())

        If sForm.ShowDialog() = DialogResult.OK Then
            UpdateDropPickName(Val(SysVar.iStrData.ToString()), "DROP")
        End If
        sForm.Dispose()
    End Sub
    Private Sub LookPickFrom()
        SysVar.iStrData = " "
        ' Same dialog as the drop lookup, but the chosen id fills the pickup block instead of the
        ' drop block.
        Dim sForm As New LookLD(Me.txtPickFrom.Text.ToString.ToUpper())
        If sForm.ShowDialog() = DialogResult.OK Then
            UpdateDropPickName(Val(SysVar.iStrData.ToString()), "PICK")
        End If
        sForm.Dispose()
    End Sub
    Private Sub LookTerminal()
        SysVar.iStrData = " "
        ' Both dock lookups share the LookTerm dialog and differ only in which text box they seed
        ' and fill.
        Dim sForm As New LookTerm(Me.txtReturnDock.Text.ToString())

        If sForm.ShowDialog() = DialogResult.OK Then
            txtReturnDock.Text = SysVar.iStrData.ToString()
        End If
        sForm.Dispose()
    End Sub
    Private Sub LookPickUp()
        SysVar.iStrData = " "
        Dim sForm As New LookTerm(Me.txtPickUpDock.Text.ToString())

        If sForm.ShowDialog() = DialogResult.OK Then
            txtPickUpDock.Text = SysVar.iStrData.ToString()
        End If
        sForm.Dispose()
    End Sub

    ''' <summary>
    ''' Copies name, address, city, province and postal code of one address record into either the
    ''' drop or the pickup fields; any cW other than "DROP" fills the pickup fields, and an id of
    ''' zero or less, or an id not found, leaves every field unchanged.
    ''' </summary>
    Private Sub UpdateDropPickName(ByVal nId As Int64, ByVal cW As String)
        If nId > 0 Then

            ' The search key joins the prefix and the id, so an id of 42 looks up "LDID:42" on the
            ' ADDR_LDID index.
            If SysVar.TAddrTable.Find("LDID:" & nId, "ADDR_LDID", False, False) Then
                If cW = "DROP" Then
                    txtDropName.Text = DBFOpen.GetStrData(SysVar.TAddrTable, "Name").ToString.Trim()
                    txtDropAddr.Text = DBFOpen.GetStrData(SysVar.TAddrTable, "Address").ToString.Trim()
                    txtDropCity.Text = DBFOpen.GetStrData(SysVar.TAddrTable, "City").ToString.Trim()
                    txtDropProv.Text = DBFOpen.GetStrData(SysVar.TAddrTable, "Province").ToString.Trim()
                    txtDropPostal.Text = DBFOpen.GetStrData(SysVar.TAddrTable, "PostalCode").ToString.Trim()
                Else
                    txtPickFrom.Text = DBFOpen.GetStrData(SysVar.TAddrTable, "Name").ToString.Trim()
                    txtPickAddr.Text = DBFOpen.GetStrData(SysVar.TAddrTable, "Address").ToString.Trim()
                    txtPickCity.Text = DBFOpen.GetStrData(SysVar.TAddrTable, "City").ToString.Trim()
                    txtPickProv.Text = DBFOpen.GetStrData(SysVar.TAddrTable, "Province").ToString.Trim()
                    txtPickPostal.Text = DBFOpen.GetStrData(SysVar.TAddrTable, "PostalCode").ToString.Trim()
                End If
            End If
        End If
    End Sub
    Private Sub LoadJobRec()
        ' The flags, labels and enable states below are reset on every load, because the invoiced
        ' and view branches further down disable controls and extend labels.
        lAddErr = False
        Me.lblCustName.ResetText()
        Me.lblReturnDock.ResetText()
        Me.lblJobStatus.ResetText()
        Me.lblPickupDock.ResetText()
        ' Both date editors are set to treat an empty entry as null, matching the Clear calls used
        ' for new jobs and for null stored dates.
        Me.C1DPickupDate.EmptyAsNull = True
        Me.C1DDropDate.EmptyAsNull = True
        Me.C1NJobAmt.Enabled = True
        Me.CmbCurrency.Enabled = True
        ' Holds the booking as it was loaded, kept apart from the editable text box; a new job
        ' starts with an empty value.
        cOldBooking = ""
        Me.lblChg.Text = "Updated By:"

        If lNewJob Then
            Me.txtCust_Code.Text = ""
            Me.txtJobNo.Text = ""
            Me.txtPickFrom.Text = ""
            Me.txtPickAddr.Text = ""
            Me.txtPickCity.Text = ""
            ' Both province boxes default to the client's own province from
            ' SysFunc.ReturnClientInfo, while every other address field starts blank.
            Me.txtPickProv.Text = SysFunc.ReturnClientInfo("PROVINCE").ToString()
            Me.txtPickPostal.Text = ""
            Me.txtDropName.Text = ""
            Me.txtDropAddr.Text = ""
            Me.txtDropCity.Text = ""
            Me.txtDropProv.Text = SysFunc.ReturnClientInfo("PROVINCE").ToString()
            Me.txtDropPostal.Text = ""
            ' These fixed indexes depend on the order of items already in each combo box, so
            ' reordering the lists changes the defaults.
            Me.CmbCanSize.SelectedIndex = 2
            Me.cmbTrType.SelectedIndex = 1
            ' A client name containing "TIGER" in any case replaces the trailer type default with
            ' index 3.
            If InStr(SysVar.iClientName.ToString.Trim.ToUpper(), "TIGER") > 0 Then Me.cmbTrType.SelectedIndex = 3
            Me.txtSteamShip.Text = ""
            Me.txtBooking.Text = ""
            Me.txtReferenceNum.Text = ""
            Me.txtContainer.Text = ""
            Me.txtContainer2.Text = ""
            Me.txtReturnDock.Text = ""
            Me.txtComments.Text = ""
            Me.txtLocation.Text = ""
            Me.txtPickUpDock.Text = ""
            Me.txtResNum.Text = ""
            Me.C1NJobAmt.Value = 0
            Me.lblJobStatus.Text = "OPEN"
            Me.C1DPickupDate.Clear()
            Me.C1DDropDate.Clear()
            Me.C1DResDate.Clear()
            Me.C1NWeightKG.Value = 0
            Me.C1DCutOffDate.Value = Now()
            Me.ChkHourly.Checked = False
            Me.ChkPayHourly.Checked = False
            Me.ChkChgAppt.Checked = False
            Me.CmbDropLoad.SelectedIndex = 0
            Me.CmbPickLoad.SelectedIndex = 0
            ' FindStringExact returns -1 when the default currency is not in the list, and a
            ' SelectedIndex of -1 leaves no currency selected.
            Me.CmbCurrency.SelectedIndex = Me.CmbCurrency.FindStringExact(SysFunc.GetDefaultCurrency())
            txtJobNo.Enabled = False
        Else
            ' The job key is trimmed, uppercased and, when shorter than 10 characters, passed
            ' through SysFunc.FillInSpace with a width of 10, so "ab12" is searched as the filled
            ' form of "AB12"; a key of 10 or more characters is left as is.
            cJobNo = cJobNo.ToString().Trim.ToUpper()
            If cJobNo.ToString().Length < 10 Then cJobNo = SysFunc.FillInSpace(cJobNo.ToString(), 10)

            ' If no record matches, nothing below runs: the fields keep their designer values and,
            ' because the view lockdown is inside this block, the form is not locked.
            If SysVar.TJobNoTable.Find("JOBNO:" + SysFunc.PrepareStr(cJobNo.ToString()), "JOBNO_JOBNO", False, False) Then
                ' A record with an invoice number is always forced into view mode; the warning
                ' appears only when the caller opened it for editing.
                If DBFOpen.GetInt64Data(SysVar.TJobNoTable, "Invoice") > 0 Then
                    If cEditMode <> "VIEW" Then
                        MsgBox("This Job already Invoiced. Cannot Edit. Remove from Invoice to Dispatch and Edit", MsgBoxStyle.Information, "CANNOT change Invoiced Job")
                    End If
                    cEditMode = "VIEW"
                End If
                If DBFOpen.GetStrData(SysVar.TJobNoTable, "UserId").ToString.Trim.Length > 0 Then
                    ' User id and change date are appended to the label, giving text such as
                    ' "Updated By:  JSMITH  Mar 05,2021 02:15:30 PM" in 12-hour time.
                    Me.lblChg.Text = Me.lblChg.Text.ToString.Trim & "  " & DBFOpen.GetStrData(SysVar.TJobNoTable, "UserId").ToString.Trim
                End If
                If SysVar.TJobNoTable.Get("ChgDate").IsNull = False Then
                    Me.lblChg.Text = Me.lblChg.Text.ToString.Trim & "  " & Format(SysVar.TJobNoTable.Get("ChgDate").Value, "MMM dd,yyyy hh:mm:ss tt")
                End If
                Me.txtCust_Code.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "Cust_Code").ToString.Trim()
                Me.txtJobNo.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "JobNo").ToString.Trim()
                Me.txtResNum.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "ResNum").ToString.Trim()
                Me.txtPickFrom.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "PickFrom").ToString.Trim()
                Me.txtPickAddr.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "PickAddr").ToString.Trim()
                Me.txtPickCity.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "PickCity").ToString.Trim()
                Me.txtPickProv.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "PickProv").ToString.Trim()
                Me.txtPickPostal.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "PickPostal").ToString.Trim()
                ' Stored codes not found exactly in a combo box give index -1, so an unknown
                ' currency, size, load or type shows as no selection rather than raising an error.
                Me.CmbCurrency.SelectedIndex = Me.CmbCurrency.FindStringExact(DBFOpen.GetStrData(SysVar.TJobNoTable, "Currency").ToString())
                Me.txtDropName.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "DropName").ToString.Trim()
                Me.txtDropAddr.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "DropAddr").ToString.Trim()
                Me.txtDropCity.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "DropCity").ToString.Trim()
                Me.txtDropProv.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "DropProv").ToString.Trim()
                Me.txtDropPostal.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "DropPostal").ToString.Trim()
                Me.CmbCanSize.SelectedIndex = Me.CmbCanSize.FindStringExact(DBFOpen.GetStrData(SysVar.TJobNoTable, "Cansize").ToString().Trim())
                Me.CmbDropLoad.SelectedIndex = Me.CmbDropLoad.FindStringExact(DBFOpen.GetStrData(SysVar.TJobNoTable, "Dropload").ToString().Trim())
                Me.CmbPickLoad.SelectedIndex = Me.CmbPickLoad.FindStringExact(DBFOpen.GetStrData(SysVar.TJobNoTable, "Pickload").ToString().Trim())
                Me.cmbTrType.SelectedIndex = Me.cmbTrType.FindStringExact(DBFOpen.GetStrData(SysVar.TJobNoTable, "TrType").ToString().Trim())
                Me.txtReturnDock.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "ReturnDock").ToString.Trim()
                Me.txtSteamShip.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "SteamShip").ToString.Trim()
                Me.txtBooking.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "Booking").ToString.Trim()
                ' Keeps the booking number as stored, apart from the text box that the user can
                ' change.
                cOldBooking = DBFOpen.GetStrData(SysVar.TJobNoTable, "Booking").ToString.Trim()
                Me.txtReferenceNum.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "Referencenum").ToString.Trim()
                Me.txtContainer.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "Container").ToString.Trim()
                Me.txtContainer2.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "Container2").ToString.Trim()
                Me.txtComments.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "Comments").ToString.Trim()
                Me.txtLocation.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "Location").ToString.Trim()
                Me.C1NJobAmt.Value = DBFOpen.GetDoubleData(SysVar.TJobNoTable, "JobAmt")
                Me.C1NWeightKG.Value = DBFOpen.GetDoubleData(SysVar.TJobNoTable, "WeightKG")
                Me.txtPickUpDock.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "PickUpDock").ToString.Trim()

                Me.ChkHourly.Checked = DBFOpen.GetBooleanData(SysVar.TJobNoTable, "Hourly")
                Me.ChkPayHourly.Checked = DBFOpen.GetBooleanData(SysVar.TJobNoTable, "PayHourly")
                Me.ChkChgAppt.Checked = DBFOpen.GetBooleanData(SysVar.TJobNoTable, "ChgAppt")
                ' Each stored date is checked for null first; a null date clears its editor
                ' instead of being assigned.
                If SysVar.TJobNoTable.Get("CutOffDate").IsNull = True Then
                    Me.C1DCutOffDate.Clear()
                Else
                    Me.C1DCutOffDate.Value = SysVar.TJobNoTable.Get("CutOffDate").Value
                End If
                If SysVar.TJobNoTable.Get("PickUpDate").IsNull = True Then
                    Me.C1DPickupDate.Clear()
                Else
                    Me.C1DPickupDate.Value = SysVar.TJobNoTable.Get("PickUpDate").Value
                End If
                If SysVar.TJobNoTable.Get("DropDate").IsNull = True Then
                    Me.C1DDropDate.Clear()
                Else
                    Me.C1DDropDate.Value = SysVar.TJobNoTable.Get("DropDate").Value
                End If

                If SysVar.TJobNoTable.Get("ResDate").IsNull = True Then
                    Me.C1DResDate.Clear()
                Else
                    Me.C1DResDate.Value = SysVar.TJobNoTable.Get("ResDate").Value
                End If

                Me.lblJobStatus.Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "JobStatus").ToString.Trim()
                If DBFOpen.GetInt64Data(SysVar.TJobNoTable, "Invoice") > 0 Then
                    ' An invoiced job shows its number after the status, for example "INVOICED
                    ' Number: 1234".
                    Me.lblJobStatus.Text = Me.lblJobStatus.Text.ToString() & "  Number: " & DBFOpen.GetInt64Data(SysVar.TJobNoTable, "Invoice")
                End If
                Me.lblCustName.Text = SysFunc.GetCustomerName(DBFOpen.GetStrData(SysVar.TJobNoTable, "Cust_Code").ToString())
                Me.lblReturnDock.Text = SysFunc.GetTerminalName(DBFOpen.GetStrData(SysVar.TJobNoTable, "ReturnDock").ToString())
                Me.lblPickupDock.Text = SysFunc.GetTerminalName(DBFOpen.GetStrData(SysVar.TJobNoTable, "PickUpDock").ToString())
                ' Amount and currency are locked when the status text is exactly "INVOICED", a
                ' check separate from the invoice number test above.
                If DBFOpen.GetStrData(SysVar.TJobNoTable, "JobStatus").ToString.Trim() = "INVOICED" Then
                    Me.C1NJobAmt.Enabled = False
                    Me.CmbCurrency.Enabled = False
                End If
                ' View mode disables every input and hides Save, leaving only the renamed Exit
                ' button.
                If cEditMode = "VIEW" Then
                    Me.txtCust_Code.Enabled = False
                    Me.txtJobNo.Enabled = False
                    Me.txtPickFrom.Enabled = False
                    Me.txtPickAddr.Enabled = False
                    Me.txtPickCity.Enabled = False
                    Me.txtPickPostal.Enabled = False
                    Me.txtPickProv.Enabled = False
                    Me.txtDropName.Enabled = False
                    Me.txtDropAddr.Enabled = False
                    Me.txtDropPostal.Enabled = False
                    Me.txtDropCity.Enabled = False
                    Me.txtDropProv.Enabled = False
                    Me.txtResNum.Enabled = False
                    Me.C1DResDate.Enabled = False
                    Me.C1NJobAmt.Enabled = False
                    Me.CmbCanSize.Enabled = False
                    Me.cmbTrType.Enabled = False
                    Me.txtPickUpDock.Enabled = False
                    Me.txtSteamShip.Enabled = False
                    Me.txtBooking.Enabled = False
                    Me.txtReferenceNum.Enabled = False
                    Me.txtContainer.Enabled = False
                    Me.txtContainer2.Enabled = False
                    Me.txtReturnDock.Enabled = False
                    Me.txtComments.Enabled = False
                    Me.C1DPickupDate.Enabled = False
                    Me.C1DDropDate.Enabled = False
                    Me.txtLocation.Enabled = False
                    Me.C1NJobAmt.Enabled = False
                    Me.CmbPickLoad.Enabled = False
                    Me.CmbDropLoad.Enabled = False
                    Me.CmbCurrency.Enabled = False

                    Me.btnSave.Visible = False
                    ' The cancel button is moved to near the centre; with a form width of 600 its
                    ' Left becomes 255, and Option Strict Off lets the Double result be stored
                    ' into the integer property.
                    Me.btnCancel.Left = Me.Width / 2 - 45
                    ' This tooltip replaces the one Load sets, since LoadJobRec runs after the
                    ' tooltips are assigned.
                    btnCancel.Text = "E&xit"
                    ToolTip.SetToolTip(Me.btnCancel, "Close and Exit Job Information Screen")
                    Me.Text = "View Job Information"
                Else
                    ' In edit mode the job number stays fixed and focus starts on the customer
                    ' code.
                    txtJobNo.Enabled = False
                    txtCust_Code.Focus()
                End If
            End If
        End If
    End Sub

    Private Sub EditJob_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Every form field is reset to its default value when the form closes, and a garbage
        ' collection is then forced.
        cJobNo = Nothing
        lNewJob = Nothing
        cEditMode = Nothing
        lAddErr = Nothing
        cOldBooking = Nothing
        lAdded = Nothing
        GC.Collect()


    End Sub

    ''' <summary>
    ''' Tooltips and upper-casing are set before LoadJobRec, so the view branch can override the
    ''' cancel button's tooltip and text.
    ''' </summary>
    Private Sub EditJob_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(Me.txtCust_Code, "Enter Customer Code. Press F5 or Double Click to Browse Customers on File")
        ToolTip.SetToolTip(Me.txtJobNo, "Enter a Unique Job Number")
        ToolTip.SetToolTip(Me.txtPickFrom, "Enter Container Pickup Location Name")
        ToolTip.SetToolTip(Me.txtPickAddr, "Enter Container Pickup Location Address")
        ToolTip.SetToolTip(Me.txtPickCity, "Enter Container Pickup Location City")
        ToolTip.SetToolTip(Me.txtPickProv, "Enter Container Pickup Location Province / State")
        ToolTip.SetToolTip(Me.txtPickPostal, "Enter Container Pickup Location - Postal / Zip Code")

        ToolTip.SetToolTip(Me.txtDropName, "Enter Container Delivery Location Name")
        ToolTip.SetToolTip(Me.txtDropAddr, "Enter Container Delivery Location Address")
        ToolTip.SetToolTip(Me.txtDropCity, "Enter Container Delivery Location City")
        ToolTip.SetToolTip(Me.txtDropProv, "Enter Container Delivery Location Province / State")
        ToolTip.SetToolTip(Me.txtDropPostal, "Enter Container Delivery Location Postal / Zip Code")

        ToolTip.SetToolTip(Me.CmbCanSize, "Select Container Size from Drop Down List")
        ToolTip.SetToolTip(Me.cmbTrType, "Select Container Type from Drop Down List")
        ToolTip.SetToolTip(Me.txtLocation, "Enter Location Where to pick up the Container - e.g GATE 1,2....")
        ToolTip.SetToolTip(Me.txtSteamShip, "Enter Steamship Line Name")
        ToolTip.SetToolTip(Me.txtBooking, "Enter Booking/Release Number. Press F5 or Double Click to Browse / Select from Booking List.")
        ToolTip.SetToolTip(Me.txtReferenceNum, "Enter Customer Reference Number")
        ToolTip.SetToolTip(Me.txtContainer, "Enter Container 1 Number")
        ToolTip.SetToolTip(Me.txtContainer2, "Enter Container 2 Number")
        ToolTip.SetToolTip(Me.C1NWeightKG, "Enter Container Weight in KG")
        ToolTip.SetToolTip(Me.txtReturnDock, "Enter Return Dock Code.  Press F5 or Double Click to Browse Terminal - Dock Codes File")
        ToolTip.SetToolTip(Me.txtComments, "Enter job Comments")
        ToolTip.SetToolTip(Me.txtResNum, "Enter Reservation Number Assigned to Container")
        ToolTip.SetToolTip(Me.C1DResDate, "Enter Reservation Date and Time Assigned to Container")
        ToolTip.SetToolTip(Me.CmbDropLoad, "Select Load - Full or Empty")
        ToolTip.SetToolTip(Me.CmbPickLoad, "Select Load - Full or Empty")
        ToolTip.SetToolTip(Me.C1DPickupDate, "Enter Container pick-up date")
        ToolTip.SetToolTip(Me.CmbCurrency, "Select Currency this Job is to be invoiced")
        ToolTip.SetToolTip(Me.C1DCutOffDate, "Enter Cut-Off Date")
        ToolTip.SetToolTip(Me.C1DDropDate, "Enter Container Delivery date")
        ToolTip.SetToolTip(Me.C1NJobAmt, "Enter Amount to charge for this Job")
        ToolTip.SetToolTip(Me.txtPickUpDock, "Enter Pickup Dock.  Press F5 or Double Click to Browse Terminal - Dock Codes List")
        ToolTip.SetToolTip(Me.txtCust_Code, "Enter Customer Code to Bill To.  Press F5 or Double Click to Browse Customer List")
        ToolTip.SetToolTip(Me.ChkHourly, "Check if billing is on Hourly basis")
        ToolTip.SetToolTip(Me.ChkPayHourly, "Check if Driver/Owner will be paid on Hourly basis")
        ToolTip.SetToolTip(Me.ChkChgAppt, "Check if Reservation Fee apply to this job")
        ToolTip.SetToolTip(Me.btnSave, "Save Job Record and Exit")
        ToolTip.SetToolTip(Me.btnCancel, "Close and Exit Job Edit Screen")
        ' These boxes convert typed letters to upper case, matching the uppercased keys used for
        ' customer, booking, dock and job lookups.
        Me.txtCust_Code.CharacterCasing = CharacterCasing.Upper
        Me.txtBooking.CharacterCasing = CharacterCasing.Upper
        Me.txtContainer.CharacterCasing = CharacterCasing.Upper
        Me.txtReturnDock.CharacterCasing = CharacterCasing.Upper
        Me.txtPickUpDock.CharacterCasing = CharacterCasing.Upper
        Me.txtPickProv.CharacterCasing = CharacterCasing.Upper
        Me.txtDropProv.CharacterCasing = CharacterCasing.Upper
        Me.txtDropPostal.CharacterCasing = CharacterCasing.Upper
        Me.txtPickPostal.CharacterCasing = CharacterCasing.Upper
        Me.txtResNum.CharacterCasing = CharacterCasing.Upper
        ' lAdded starts False on every load, so Cancel reports No unless it becomes True before
        ' the button is pressed.
        lAdded = False
        LoadJobRec()
    End Sub

    ''' <summary>
    ''' Setting DialogResult closes the modal form; when lAdded is False the shared return value is
    ''' also emptied, so the caller receives No and a blank SysVar.iRetVal.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        If Not lAdded Then
            SysVar.iRetVal = ""
            DialogResult = DialogResult.No
        Else
            DialogResult = DialogResult.OK
        End If
    End Sub


End Class
