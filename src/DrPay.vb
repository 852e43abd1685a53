''' <summary>
''' Creates or edits one driver/owner pay record in TDrAmtTable for a single job, prefilling it from
''' the job record and then spreading the saved values to related records. The constructor stores
''' the pay record number, job number and mode. Load turns the mode into lNewRec and calls
''' LoadJobDetail, which fills the controls and builds the driver text in cTxtMsg. btnSave_Click
''' writes the pay row, then calls UpdateContNumrec, UpdateTruckDriver, UpdateDispatch and
''' ToMsgScreen in that order. cContainer1/cContainer2 keep the container numbers as loaded so the
''' save can tell whether they changed. Results go back to the caller through DialogResult and the
''' shared iDrAmtNum, and the lookup dialogs hand back their picks through the shared iStrData.
''' </summary>
Public Class DrPay
    ''' <summary>
    ''' Job number this pay record belongs to. It is widened to 10 characters with FillInSpace
    ''' before index lookups, and that widened value is stored back here. A leading "H" switches the
    ''' form to hourly handling.
    ''' </summary>
    Private cJobNo As String
    ''' <summary>
    ''' Key of the pay record being edited. On a first insert it is replaced by the number from
    ''' ReturnNextDrAmtNum, so later saves and Cancel report the new key.
    ''' </summary>
    Private nDrAmtNum As Long
    ''' <summary>
    ''' True only when the form was opened in "ADD" mode. It makes LoadJobDetail prefill from the
    ''' job record and makes each save insert a new row instead of updating one.
    ''' </summary>
    Private lNewRec As Boolean
    ''' <summary>
    ''' Becomes True once any row has been inserted during this form session, so Cancel still
    ''' reports OK after the user picks "add another" and then backs out.
    ''' </summary>
    Private lAdded As Boolean
    ''' <summary>
    ''' Job's PayHourly flag, read in LoadJobDetail. In add mode it hides the hours, rate and amount
    ''' controls, and on save it is written to the pay row's PayHourly field.
    ''' </summary>
    Private lHourly As Boolean
    ''' <summary>
    ''' Mode text from the caller. "ADD" means insert and "VIEW" means read-only; any other value is
    ''' treated as an edit of an existing record.
    ''' </summary>
    Private cMode As String
    ''' <summary>
    ''' First container number as loaded from the job. UpdateContNumrec compares txtContainer
    ''' against it to decide whether to push a change to every record of the job.
    ''' </summary>
    Private cContainer1 As String
    ''' <summary>
    ''' Second container number as loaded. It has the same role as cContainer1, for txtContainer2.
    ''' </summary>
    Private cContainer2 As String
    ''' <summary>
    ''' Body of the text message for the driver. LoadJobDetail builds the container and load lines,
    ''' and ToMsgScreen adds the pickup block in front and the delivery block after it.
    ''' </summary>
    Private cTxtMsg As String

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' cJob and cM must not be Nothing, because ToString is called on both; cM must be "ADD",
    ''' "VIEW" or an edit mode. Me.New() runs first so the controls exist before any field is set.
    ''' </summary>
    Friend Sub New(ByVal nId As Long, ByVal cJob As String, ByVal cM As String)
        Me.New()
        nDrAmtNum = nId
        cJobNo = cJob.ToString
        cMode = cM.ToString()
    End Sub

    Private Sub LookUnitNo()
        ' iStrData is reset before the lookup opens, so a value left over from an earlier lookup
        ' cannot be copied in. The text box changes only when the dialog returns OK.
        iStrData = " "
        Dim LookFrm As New LookTruck(txtUnitNo.Text.ToString)
        If LookFrm.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtUnitNo.Text = iStrData.ToString
        End If
        LookFrm.Dispose()
    End Sub

    Private Sub LookTrailer()
        ' Same shared-result pattern as LookUnitNo, for the trailer unit box.
        iStrData = " "
        Dim LookFrm As New LookTrl(txtTrUnitNo.Text.ToString)
        If LookFrm.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtTrUnitNo.Text = iStrData.ToString
        End If
        LookFrm.Dispose()
    End Sub

    Private Sub LookDriver()
        ' Same shared-result pattern as LookUnitNo, for the driver id box.
        iStrData = " "
        Dim LookFrm As New LookDrv(txtDriverId.Text.ToString)
        If LookFrm.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtDriverId.Text = iStrData.ToString
        End If
        LookFrm.Dispose()
    End Sub

    ''' <summary>
    ''' Turns a trailer type name into the short code used in the driver text. The input is trimmed
    ''' but matched case-sensitively, and any other value returns an empty string. For example,
    ''' "REEFER " gives "RF" and "reefer" gives "".
    ''' </summary>
    Private Function RetShortTrType(ByVal cT As String) As String
        RetShortTrType = ""
        Select Case cT.ToString.Trim
            Case "STANDARD"
                RetShortTrType = "STD"
            Case "REEFER"
                RetShortTrType = "RF"
            Case "HIGH CUBE"
                RetShortTrType = "HC"
            Case "OPEN TOP"
                RetShortTrType = "OT"
        End Select
    End Function


    ''' <summary>
    ''' Fills the form for either a new or an existing pay record. Both paths look up the job by its
    ''' padded number and build cTxtMsg from the job's container, booking, size, type, weight and
    ''' reservation fields. Only the edit path then overlays the saved pay row and looks up the
    ''' driver, truck, trailer and owner labels. It runs from Load and again after a save when the
    ''' user adds another record.
    ''' </summary>
    Private Sub LoadJobDetail()
        Dim cTrUnitNo, cTrlNo, cDriverCode, cOwnId As String
        Dim cRes, cPickLoad, cDropLoad As String
        ' Resets per-load state so a second call, after "add another", does not carry over the
        ' previous job's message, hourly flag or original container numbers.
        cRes = ""
        cPickLoad = "EMPTY"
        cDropLoad = "EMPTY"
        lHourly = False
        cContainer1 = ""
        cContainer2 = ""
        cTxtMsg = ""
        ' Add path: the pay row does not exist yet, so the addresses, date and load status come
        ' from the job record.
        If lNewRec Then
            C1NHours.Value = 0
            C1NHourlyRate.Value = 0
            ChkDispatched.Checked = False
            lblHours.Visible = False
            lblRate.Visible = False
            C1NHours.Enabled = False
            C1NHourlyRate.Enabled = False
            C1NHours.Visible = False
            C1NHourlyRate.Visible = False
            txtCurrLoc.Text = ""
            C1NAmount.Value = 0
            ' Example: job "1234" is trimmed and then widened to 10 characters with FillInSpace,
            ' matching the width the JOBNO index lookup is given everywhere else in this form.
            cJobNo = cJobNo.ToString.Trim
            If cJobNo.ToString.Length < 10 Then
                cJobNo = FillInSpace(cJobNo.ToString, 10)
            End If
            If TJobNoTable.Find("JOBNO:" & PrepareStr(cJobNo.ToString), "JOBNO_JOBNO", False, False) Then
                ChkDispatched.Checked = GetBooleanData(TJobNoTable, "Complete")
                ' An existing pay row for this job means an earlier leg has already been recorded.
                ' This leg is then prefilled from the job's drop side to its return dock, and the
                ' date comes from DropDate.
                If TDrAmtTable.Find("JOBNO:" & PrepareStr(cJobNo.ToString), "DRAMT_JOBNO", False, False) Then
                    If TJobNoTable.Get("DropDate").IsNull Then
                        C1DDrDate.Value = Now
                    Else
                        C1DDrDate.Value = TJobNoTable.Get("DropDate").Value
                    End If
                    txtPickFrom.Text = GetStrData(TJobNoTable, "DropName").ToString.Trim
                    txtPickAddr.Text = GetStrData(TJobNoTable, "DropAddr").ToString.Trim
                    txtPickCity.Text = GetStrData(TJobNoTable, "DropCity").ToString.Trim
                    ' The return dock code is widened to 10 characters before the terminal lookup.
                    ' If the dock is blank or unknown, the drop fields keep whatever they held
                    ' before.
                    Dim cDock As String = GetStrData(TJobNoTable, "ReturnDock").ToString.Trim
                    If cDock.ToUpper.Length > 0 Then
                        If cDock.ToString.Length < 10 Then
                            cDock = FillInSpace(cDock.ToString, 10)
                        End If
                        If TTerminalTable.Find("DOCKCODE:" & PrepareStr(cDock.ToString), "TERMINAL_DOCKCODE", False, False) Then
                            txtDropAt.Text = GetStrData(TTerminalTable, "TerminalName").ToString.Trim
                            txtDropAddr.Text = GetStrData(TTerminalTable, "Addr1").ToString.Trim
                            txtDropCity.Text = GetStrData(TTerminalTable, "City").ToString.Trim
                        End If
                    End If
                    ' On this leg the load status follows DropLoad; the first-leg branch below
                    ' uses PickLoad. Only "FULL" (case-insensitive) counts as loaded.
                    If GetStrData(TJobNoTable, "DropLoad").ToString.Trim.ToUpper = "FULL" Then
                        cPickLoad = "LOADED"
                        cDropLoad = "LOADED"
                    Else
                        cPickLoad = "EMPTY"
                        cDropLoad = "EMPTY"
                    End If
                    cDock = Nothing
                Else
                    ' First leg for the job: the fields run from the job's pickup to its drop, and
                    ' the date comes from PickUpDate, or from now when that field is null.
                    If GetStrData(TJobNoTable, "PickLoad").ToString.Trim.ToUpper = "FULL" Then
                        cPickLoad = "LOADED"
                        cDropLoad = "LOADED"
                    Else
                        cPickLoad = "EMPTY"
                        cDropLoad = "EMPTY"
                    End If
                    txtPickFrom.Text = GetStrData(TJobNoTable, "DropName").ToString.Trim
                    txtPickAddr.Text = GetStrData(TJobNoTable, "PickAddr").ToString.Trim
                    txtPickCity.Text = GetStrData(TJobNoTable, "PickCity").ToString.Trim
                    txtDropCity.Text = GetStrData(TJobNoTable, "DropCity").ToString.Trim
                    txtDropAddr.Text = GetStrData(TJobNoTable, "DropAddr").ToString.Trim
                    If TJobNoTable.Get("PickUpDate").IsNull Then
                        C1DDrDate.Value = Now
                    Else
                        C1DDrDate.Value = TJobNoTable.Get("PickUpDate").Value
                    End If
                    txtPickFrom.Text = GetStrData(TJobNoTable, "PickFrom").ToString.Trim
                    ' A named drop location is preferred. When DropName is blank, the terminal
                    ' name for the return dock is shown instead.
                    If GetStrData(TJobNoTable, "DropName").ToString.Trim.Length > 0 Then
                        txtDropAt.Text = GetStrData(TJobNoTable, "DropName").ToString.Trim
                        txtDropAddr.Text = GetStrData(TJobNoTable, "DropAddr").ToString.Trim
                    Else
                        txtDropAt.Text = GetTerminalName(GetStrData(TJobNoTable, "ReturnDock")).ToString.Trim
                    End If
                    txtPickCity.Text = GetStrData(TJobNoTable, "PickCity").ToString.Trim
                    txtDropCity.Text = GetStrData(TJobNoTable, "DropCity").ToString.Trim
                End If
                ' The originals are kept next to the text boxes so that a save can detect edits to
                ' either container number.
                txtContainer.Text = GetStrData(TJobNoTable, "Container").ToString.Trim
                txtContainer2.Text = GetStrData(TJobNoTable, "Container2").ToString.Trim
                cContainer1 = GetStrData(TJobNoTable, "Container").ToString.Trim
                cContainer2 = GetStrData(TJobNoTable, "Container2").ToString.Trim
                lHourly = GetBooleanData(TJobNoTable, "PayHourly")
                If cPickLoad.ToString.Trim.ToUpper = "EMPTY" Then
                    cPickLoad = cPickLoad.ToString & " - " & GetStrData(TJobNoTable, "SteamShip").ToString.Trim
                End If
                ' Example: containers "ABCU1" and "XYZU2" give "CNT#:ABCU1   XYZU2" and a newline.
                ' Trim runs before the newline is added, so a blank first container leaves just
                ' "CNT#:".
                cTxtMsg = "CNT#:" & GetStrData(TJobNoTable, "Container").ToString.Trim
                If GetStrData(TJobNoTable, "Container2").ToString.Trim.Length > 0 Then
                    cTxtMsg = cTxtMsg.ToString.Trim & "   " & GetStrData(TJobNoTable, "Container2").ToString.Trim
                End If
                cTxtMsg = cTxtMsg.ToString.Trim & vbNewLine
                If GetStrData(TJobNoTable, "Booking").ToString.Trim.Length > 0 Then
                    cTxtMsg = cTxtMsg.ToString & "BKG#:" & GetStrData(TJobNoTable, "BOOKING").ToString.Trim & vbNewLine
                End If
                ' Example of an empty load: size "40" with type "REEFER" gives "EMPTY-40-RF". When
                ' there is a reservation number, the RES# line and the steamship line follow it.
                If cDropLoad = "EMPTY" Then
                    cTxtMsg = cTxtMsg.ToString & "EMPTY-" & GetStrData(TJobNoTable, "CanSize").ToString.Trim & "-" & RetShortTrType(GetStrData(TJobNoTable, "TrType").ToString) & vbNewLine
                    If GetStrData(TJobNoTable, "ResNum").ToString.Trim.Length > 0 Then
                        cRes = "RES#:" & GetStrData(TJobNoTable, "ResNum").ToString.Trim
                        cTxtMsg = cTxtMsg.ToString & cRes.ToString & vbNewLine & GetStrData(TJobNoTable, "SteamShip").ToString.Trim & vbNewLine
                    End If
                Else
                    ' The loaded line adds the weight with thousands separators and no decimals;
                    ' for example, 12345.6 kg shows as "12,346". The LOC# line is always added,
                    ' even when Location is blank.
                    cTxtMsg = cTxtMsg.ToString & "LOADED: " & GetStrData(TJobNoTable, "CanSize").ToString.Trim & "  " & RetShortTrType(GetStrData(TJobNoTable, "TrType").ToString) & " " & Format(GetDoubleData(TJobNoTable, "WeightKg"), "###,###,###") & vbNewLine
                    cTxtMsg = cTxtMsg.ToString & "LOC#:" & GetStrData(TJobNoTable, "Location").ToString.Trim & vbNewLine
                    If GetStrData(TJobNoTable, "ResNum").ToString.Trim.Length > 0 Then
                        cRes = "RES#:" & GetStrData(TJobNoTable, "ResNum").ToString.Trim
                        cTxtMsg = cTxtMsg.ToString & cRes.ToString & vbNewLine
                    End If
                End If
                ' The customer charge code line is added only when iLicCode equals this fixed code
                ' and the load is loaded.
                If iLicCode.ToString.Trim = "LICENSE-CODE-PLACEHOLDER" And cDropLoad = "LOADED" Then
                    cTxtMsg = cTxtMsg.ToString & "CHG:" & GetStrData(TJobNoTable, "Cust_Code").ToString.Trim & vbNewLine
                End If
            Else
                ' No job record was found, so the date is set to today and the location fields are
                ' cleared. The message stays empty.
                C1DDrDate.Value = Now.Date
                txtPickFrom.Text = ""
                txtDropAt.Text = ""
                txtDropCity.Text = ""
                txtPickCity.Text = ""
            End If
            ' Hourly jobs hide every pay amount control in add mode. The amount then stays at the
            ' 0 set above unless the user can reach it some other way.
            If lHourly Then
                lblHours.Visible = False
                lblRate.Visible = False
                C1NHours.Enabled = False
                C1NHourlyRate.Enabled = False
                C1NHours.Visible = False
                C1NHourlyRate.Visible = False
                C1NAmount.Visible = False
                lblPay.Visible = False
            End If
            ' Owner id is never typed in directly. It is filled from the truck record in
            ' txtUnitNo_Validating.
            txtOwnId.Enabled = False
            C1DDrDate.Focus()
        Else
            ' Edit path: a job number starting with "H" shows and enables the hours and rate
            ' inputs so TotAmount can work out the amount from them.
            If Mid(cJobNo.ToString(), 1, 1) = "H" Then
                lblHours.Visible = True
                lblRate.Visible = True
                C1NHours.Enabled = True
                C1NHourlyRate.Enabled = True
                C1NHours.Visible = True
                C1NHourlyRate.Visible = True
                C1NAmount.Visible = True
                lblPay.Visible = True
            Else
                lblHours.Visible = False
                lblRate.Visible = False
                C1NHours.Enabled = False
                C1NHourlyRate.Enabled = False
                C1NHours.Visible = False
                C1NHourlyRate.Visible = False
            End If
            ' The message is rebuilt the same way as in the add path, except that the load status
            ' here always comes from PickLoad.
            If TJobNoTable.Find("JOBNO:" & PrepareStr(cJobNo.ToString), "JOBNO_JOBNO", False, False) Then
                ChkDispatched.Checked = GetBooleanData(TJobNoTable, "Complete")
                txtContainer.Text = GetStrData(TJobNoTable, "Container").ToString.Trim
                txtContainer2.Text = GetStrData(TJobNoTable, "Container2").ToString.Trim
                cContainer1 = GetStrData(TJobNoTable, "Container").ToString.Trim
                cContainer2 = GetStrData(TJobNoTable, "Container2").ToString.Trim
                lHourly = GetBooleanData(TJobNoTable, "PayHourly")
                If GetStrData(TJobNoTable, "PickLoad").ToString.Trim.ToUpper = "FULL" Then
                    cPickLoad = "LOADED"
                    cDropLoad = "LOADED"
                Else
                    cPickLoad = "EMPTY"
                    cDropLoad = "EMPTY"
                End If
                If cPickLoad.ToString.Trim.ToUpper = "EMPTY" Then
                    cPickLoad = cPickLoad.ToString & " - " & GetStrData(TJobNoTable, "SteamShip").ToString.Trim
                End If
                cTxtMsg = "CNT#:" & GetStrData(TJobNoTable, "Container").ToString.Trim
                If GetStrData(TJobNoTable, "Container2").ToString.Trim.Length > 0 Then
                    cTxtMsg = cTxtMsg.ToString.Trim & "  " & GetStrData(TJobNoTable, "Container2").ToString.Trim
                End If
                cTxtMsg = cTxtMsg.ToString.Trim & vbNewLine
                If GetStrData(TJobNoTable, "Booking").ToString.Trim.Length > 0 Then
                    cTxtMsg = cTxtMsg.ToString & "BKG#:" & GetStrData(TJobNoTable, "BOOKING").ToString.Trim & vbNewLine
                End If
                If cDropLoad = "EMPTY" Then
                    cTxtMsg = cTxtMsg.ToString & "EMPTY-" & GetStrData(TJobNoTable, "CanSize").ToString.Trim & "-" & RetShortTrType(GetStrData(TJobNoTable, "TrType").ToString) & vbNewLine
                    If GetStrData(TJobNoTable, "ResNum").ToString.Trim.Length > 0 Then
                        cRes = "RES#:" & GetStrData(TJobNoTable, "ResNum").ToString.Trim
                        cTxtMsg = cTxtMsg.ToString & cRes.ToString & vbNewLine & GetStrData(TJobNoTable, "SteamShip").ToString.Trim & vbNewLine
                    End If
                Else
                    cTxtMsg = cTxtMsg.ToString & "LOADED:" & GetStrData(TJobNoTable, "CanSize").ToString.Trim & "  " & RetShortTrType(GetStrData(TJobNoTable, "TrType").ToString) & " " & Format(GetDoubleData(TJobNoTable, "WeightKg"), "###,###,###") & vbNewLine
                    cTxtMsg = cTxtMsg.ToString & "LOC#:" & GetStrData(TJobNoTable, "Location").ToString.Trim & vbNewLine
                    If GetStrData(TJobNoTable, "ResNum").ToString.Trim.Length > 0 Then
                        cRes = "RES#:" & GetStrData(TJobNoTable, "ResNum").ToString.Trim
                        cTxtMsg = cTxtMsg.ToString & cRes.ToString & vbNewLine & GetStrData(TJobNoTable, "SteamShip").ToString.Trim & vbNewLine
                    End If
                End If
                If iLicCode.ToString.Trim = "LICENSE-CODE-PLACEHOLDER" And cDropLoad = "LOADED" Then
                    cTxtMsg = cTxtMsg.ToString & "CHG:" & GetStrData(TJobNoTable, "Cust_Code").ToString.Trim & vbNewLine
                End If
                ' The labels are cleared first so that values from a previous record do not remain
                ' when a lookup below finds nothing.
                lblTrailer.ResetText()
                lblOwner.ResetText()
                lblUnitNo.ResetText()
                lblDriverName.ResetText()
                ' The pay row is found by its number and its saved values replace the job-based
                ' prefill. A null DrDate leaves the date control empty rather than showing today.
                If TDrAmtTable.Find("DRAMTNUM:" & nDrAmtNum, "DRAMT_DRAMTNUM", False, False) Then
                    txtDescription.Text = GetStrData(TDrAmtTable, "Notes").ToString.Trim
                    C1NAmount.Value = GetDoubleData(TDrAmtTable, "Amount")
                    txtPickFrom.Text = GetStrData(TDrAmtTable, "PickFrom").ToString.Trim
                    txtDropAt.Text = GetStrData(TDrAmtTable, "DropAt").ToString.Trim
                    txtDropAddr.Text = GetStrData(TDrAmtTable, "DropAddr").ToString.Trim
                    txtPickAddr.Text = GetStrData(TDrAmtTable, "PickAddr").ToString.Trim
                    txtDriverId.Text = GetStrData(TDrAmtTable, "DriverId").ToString.Trim
                    txtUnitNo.Text = GetStrData(TDrAmtTable, "UnitNo").ToString.Trim
                    txtTrUnitNo.Text = GetStrData(TDrAmtTable, "TrUnitNo").ToString.Trim
                    txtOwnId.Text = GetStrData(TDrAmtTable, "OwnId").ToString.Trim
                    txtDropCity.Text = GetStrData(TDrAmtTable, "DropCity").ToString.Trim
                    txtPickCity.Text = GetStrData(TDrAmtTable, "PickCity").ToString.Trim
                    If TDrAmtTable.Get("DrDate").IsNull Then
                        C1DDrDate.Clear()
                    Else
                        C1DDrDate.Value = TDrAmtTable.Get("DrDate").Value
                    End If
                    C1NHours.Value = GetDoubleData(TDrAmtTable, "Hours")
                    C1NHourlyRate.Value = GetDoubleData(TDrAmtTable, "HourlyRate")
                    ' Raw ids are copied so that each related record is looked up only when its id
                    ' is non-blank.
                    cTrUnitNo = GetStrData(TDrAmtTable, "UnitNo").ToString()
                    cTrlNo = GetStrData(TDrAmtTable, "TrUnitNo").ToString()
                    cDriverCode = GetStrData(TDrAmtTable, "DriverId").ToString()
                    cOwnId = GetStrData(TDrAmtTable, "OwnId")
                    If cDriverCode.ToString.Trim.Length > 0 Then
                        If TDriverTable.Find("ID:" & PrepareStr(cDriverCode.ToString), "DRIVER_ID", False, False) Then
                            lblDriverName.Text = GetStrData(TDriverTable, "LastName").ToString.Trim & ", " & GetStrData(TDriverTable, "FirstName").ToString.Trim
                        End If
                    End If
                    If cTrUnitNo.ToString.Trim.Length > 0 Then
                        If TTruckTable.Find("UNITNO:" & PrepareStr(cTrUnitNo.ToString), "TRUCK_UNITNO", False, False) Then
                            lblUnitNo.Text = GetStrData(TTruckTable, "Model").ToString.Trim & "  " & GetStrData(TTruckTable, "PlateNo").ToString.Trim
                        End If
                    End If
                    If cTrlNo.ToString.Trim.Length > 0 Then
                        If TTrailerTable.Find("UNITNO:" & PrepareStr(cTrlNo.ToString), "TRAILER_UNITNO", False, False) Then
                            lblTrailer.Text = GetStrData(TTrailerTable, "Model").ToString.Trim & "  " & GetStrData(TTrailerTable, "PlateNo").ToString.Trim
                            ' The trailer's stored current location is shown, and the user may
                            ' overwrite it before saving.
                            txtCurrLoc.Text = GetStrData(TTrailerTable, "CurrLoc").ToString.Trim
                        End If
                    End If
                    If cOwnId.ToString.Trim.Length > 0 Then
                        If TOwnerTable.Find("OWNID:" & PrepareStr(cOwnId.ToString), "OWNER_OWNID", False, False) Then
                            lblOwner.Text = GetStrData(TOwnerTable, "Name").ToString.Trim
                        End If
                    End If
                    txtOwnId.Enabled = False
                    C1DDrDate.Focus()
                Else
                    ' The pay record number was not found, so every input and label is cleared and
                    ' the date is set to today, leaving a blank form.
                    C1NAmount.Value = 0
                    txtDescription.Text = ""
                    txtPickFrom.Text = ""
                    txtDropAt.Text = ""
                    txtDriverId.Text = ""
                    txtOwnId.Text = ""
                    txtUnitNo.Text = ""
                    txtDropCity.Text = ""
                    txtPickCity.Text = ""
                    txtPickAddr.Text = ""
                    txtDropAddr.Text = ""
                    txtTrUnitNo.Text = ""
                    C1DDrDate.Value = Now.Date
                    lblTrailer.Text = " "
                    lblOwner.Text = " "
                    lblUnitNo.Text = " "
                    txtCurrLoc.Text = ""
                    lblDriverName.Text = " "
                    txtOwnId.Enabled = False
                    C1DDrDate.Focus()
                End If
            End If
        End If
        ' View mode disables every input. Hours and rate need disabling only for "H" jobs, because
        ' for all other jobs both branches above have already disabled them.
        If cMode.ToString.Trim = "VIEW" Then
            txtDescription.Enabled = False
            C1NAmount.Enabled = False
            C1DDrDate.Enabled = False
            txtPickFrom.Enabled = False
            txtDropAt.Enabled = False
            txtDriverId.Enabled = False
            txtTrUnitNo.Enabled = False
            txtUnitNo.Enabled = False
            txtOwnId.Enabled = False
            txtDropCity.Enabled = False
            txtPickCity.Enabled = False
            txtPickAddr.Enabled = False
            txtDropAddr.Enabled = False
            txtContainer.Enabled = False
            txtContainer2.Enabled = False
            txtCurrLoc.Enabled = False
            ChkDispatched.Enabled = False

            If Mid(cJobNo.ToString(), 1, 1) = "H" Then
                C1NHours.Enabled = False
                C1NHourlyRate.Enabled = False
            End If
        End If
        cTrUnitNo = Nothing
        cTrlNo = Nothing
        cDriverCode = Nothing
        cOwnId = Nothing
        cRes = Nothing
        cPickLoad = Nothing
        cDropLoad = Nothing
    End Sub

    ''' <summary>
    ''' Clears the form's fields and forces a garbage collection when the form closes; this has no
    ''' effect on any table.
    ''' </summary>
    Private Sub DrPay_FormClosing(ByVal sender As Object, _
      ByVal e As System.Windows.Forms.FormClosingEventArgs) _
      Handles Me.FormClosing
        cJobNo = Nothing
        nDrAmtNum = Nothing
        lNewRec = Nothing
        lAdded = Nothing
        cMode = Nothing
        cTxtMsg = Nothing
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Turns Enter into Tab so that Enter moves to the next control. This handler sees keys typed
    ''' in child controls only when the form's KeyPreview is on.
    ''' </summary>
    Private Sub DrPay_KeyDown(ByVal sender As Object, _
      ByVal e As System.Windows.Forms.KeyEventArgs) _
      Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Setup order matters here: lNewRec and the view-mode layout must be set before LoadJobDetail
    ''' runs, because it branches on both.
    ''' </summary>
    Private Sub DrPay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lAdded = False

        ToolTip.SetToolTip(Me.C1NAmount, "Enter $$ Amount to be paid to Driver or Unit Owner.")
        ToolTip.SetToolTip(Me.txtDescription, "Enter Notes regarding this Job Detail Record")
        ToolTip.SetToolTip(Me.txtUnitNo, "Enter Truck - Unit Number. Press F5 or Double Click to Browse Truck - Unit Table")
        ToolTip.SetToolTip(Me.txtTrUnitNo, "Enter Trailer - Unit Number. Press F5 or Double Click to Browse Trailer - Unit Table")
        ToolTip.SetToolTip(Me.txtOwnId, "Enter Truck - Unit Owner ID. Press F5 or Double Click to Browse Truck - Unit Owner Table")
        ToolTip.SetToolTip(Me.txtDriverId, "Enter Driver ID. Press F5 or Double Click to Browse Driver Table")
        ToolTip.SetToolTip(Me.txtPickFrom, "Enter Pickup Location")
        ToolTip.SetToolTip(Me.txtDropAt, "Enter Delivery Location")
        ToolTip.SetToolTip(Me.txtDropAddr, "Enter Delivery Addresss")
        ToolTip.SetToolTip(Me.txtPickAddr, "Enter Pick up Address")
        ToolTip.SetToolTip(Me.txtContainer, "Enter 1st Container Number")
        ToolTip.SetToolTip(Me.txtContainer2, "Enter 2st Container Number")
        ToolTip.SetToolTip(Me.txtDropCity, "Enter Delivery Location - City Name")
        ToolTip.SetToolTip(Me.txtPickCity, "Enter Pickup Location - City Name")
        ToolTip.SetToolTip(Me.C1NHours, "Enter Number Hours to Pay")
        ToolTip.SetToolTip(Me.ChkDispatched, "Check if Dispatch is complete")
        ToolTip.SetToolTip(Me.C1NHourlyRate, "Enter Rate Per Hour")
        ToolTip.SetToolTip(Me.txtCurrLoc, "Enter Final Destination of the Trailer. If Different the default")
        ToolTip.SetToolTip(Me.C1DDrDate, "Enter Pickup / Delivery Date. Driver / Owner will be paid based on this date")
        ToolTip.SetToolTip(Me.btnSave, "Save Changes / Addition to Job Detail Record")
        ToolTip.SetToolTip(Me.btnCancel, "Cancel Addition / Changes")
        ' The job label shows the number as given, before any padding is applied.
        lblJobNo.Text = cJobNo.ToString.Trim
        lHourly = False
        cTxtMsg = ""
        txtContainer.Text = ""
        txtContainer2.Text = ""
        ' Container entries are forced to upper case as they are typed. The Validating handlers
        ' format them further.
        txtContainer.CharacterCasing = CharacterCasing.Upper
        txtContainer2.CharacterCasing = CharacterCasing.Upper
        ' The "ADD" check is exact and case-sensitive, with no trim. Any other mode value opens
        ' the form as an edit of nDrAmtNum.
        lNewRec = False
        If cMode = "ADD" Then
            lNewRec = True
        End If
        ' Save is hidden in view mode, and Cancel becomes a centred Exit button. For example, a
        ' width of 601 gives 300.5 - 42 = 258.5, which banker's rounding stores as 258.
        If cMode.ToString = "VIEW" Then
            btnSave.Visible = False
            btnCancel.Text = "E&xit"
            btnCancel.Left = (Me.Width / 2) - 42
            ToolTip.SetToolTip(btnCancel, "Close and Exit")
        End If
        LoadJobDetail()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' The caller always receives the current key, which is the new one if a row was inserted.
        ' OK means at least one row was added in this session; No means nothing was added, even if
        ' edits were made.
        iDrAmtNum = nDrAmtNum
        If lAdded Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            Me.DialogResult = Windows.Forms.DialogResult.No
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim cUNumber As String

        cUNumber = ""
        cUNumber = txtUnitNo.Text.ToString.Trim
        ' At least one of the driver id and the truck unit must be entered. A record with only one
        ' of them is accepted.
        If txtDriverId.Text.ToString.Trim.ToString.Length = 0 And cUNumber.ToString.Length = 0 Then
            MsgBox("Please Enter Driver and Or Truck - Unit Number! Both missing!", MsgBoxStyle.Critical, "Driver and Unit Validation")
            Exit Sub
        End If
        Dim nDrAmtx As Long
        nDrAmtx = nDrAmtNum
        ' New record: a fresh number is taken and the row is inserted with default status,
        ' currency and payment fields. The common writes below overwrite Hours, HourlyRate and
        ' PayHourly, so only the other defaults last.
        If lNewRec Then
            nDrAmtx = ReturnNextDrAmtNum()
            TDrAmtTable.Insert()
            TDrAmtTable.PutInt64("DrAmtNum", nDrAmtx)
            TDrAmtTable.PutString("InvType", "I")
            TDrAmtTable.PutString("DRStatus", "OPEN")
            TDrAmtTable.PutString("Currency", GetDefaultCurrency())
            TDrAmtTable.PutString("JobNo", cJobNo.ToString)
            TDrAmtTable.PutDouble("AmtPaid", 0)
            TDrAmtTable.PutDouble("Hours", 0)
            TDrAmtTable.PutDouble("HourlyRate", 0)
            TDrAmtTable.PutBoolean("PayHourly", False)
            TDrAmtTable.PutDouble("OutStand", C1NAmount.Value)
            TDrAmtTable.PutBoolean("Pay", True)
            ' From here on the form works with the new key, so a later Cancel or repositioning
            ' uses the inserted row.
            nDrAmtNum = nDrAmtx
            lAdded = True
        Else
            ' Edit: the row must be found and locked before any field is written. Both failure
            ' paths show a message and stop without writing anything.
            If TDrAmtTable.Find("DRAMTNUM:" & nDrAmtNum, "DRAMT_DRAMTNUM", False, False) Then
                If Not LockRecord(TDrAmtTable, "Driver Payment Record") Then
                    MsgBox("Job Detail record Locked by Another User.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Job Detail Record")
                    Exit Sub
                End If
            Else
                MsgBox("Job Detail Record Locked by Another User.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Job Detail Record")
                Exit Sub
            End If
        End If
        ' These writes go to the row currently under the cursor, which is either the row just
        ' inserted or the row just locked above.
        TDrAmtTable.PutString("PickFrom", txtPickFrom.Text.ToString.Trim)
        TDrAmtTable.PutString("DropAt", txtDropAt.Text.ToString.Trim)
        TDrAmtTable.PutString("DropCity", txtDropCity.Text.ToString.Trim)
        TDrAmtTable.PutString("PickCity", txtPickCity.Text.ToString.Trim)
        TDrAmtTable.PutString("PickAddr", txtPickAddr.Text.ToString.Trim)
        TDrAmtTable.PutString("DropAddr", txtDropAddr.Text.ToString.Trim)
        TDrAmtTable.PutString("Notes", txtDescription.Text.ToString.Trim)
        TDrAmtTable.PutString("DriverId", txtDriverId.Text.ToString.Trim)
        TDrAmtTable.PutString("UnitNo", txtUnitNo.Text.ToString.Trim)
        TDrAmtTable.PutString("TrUnitNo", txtTrUnitNo.Text.ToString.Trim)
        TDrAmtTable.PutString("Container", txtContainer.Text.ToString.Trim)
        TDrAmtTable.PutString("Container2", txtContainer2.Text.ToString.Trim)
        TDrAmtTable.PutString("OwnId", txtOwnId.Text.ToString.Trim)
        TDrAmtTable.PutBoolean("PayHourly", lHourly)
        TDrAmtTable.PutDouble("Amount", C1NAmount.Value)
        TDrAmtTable.PutDouble("Outstand", C1NAmount.Value)
        TDrAmtTable.PutDouble("Hours", C1NHours.Value)
        TDrAmtTable.PutDouble("HourlyRate", C1NHourlyRate.Value)
        ' An empty date control stores a null DrDate instead of a default date.
        If Not C1DDrDate.ValueIsDbNull Then
            TDrAmtTable.PutDateTime("DrDate", C1DDrDate.Value)
        Else
            TDrAmtTable.PutNull("DrDate")
        End If
        TDrAmtTable.Post()
        ' The lock is released right after the post. Follow-up updates below lock their own rows
        ' one at a time.
        TDrAmtTable.Unlock(TDrAmtTable.CurrentRow.RowId)
        iDrAmtNum = nDrAmtNum
        ' UpdateContNumrec moves the TDrAmtTable cursor while it spreads container changes. It
        ' re-finds this row by nDrAmtNum before it returns.
        UpdateContNumrec(nDrAmtNum)
        UpdateTruckDriver()
        ' The dispatch update runs only for non-hourly jobs, which are those not starting with
        ' "H".
        If Mid(cJobNo.ToString, 1, 1) <> "H" Then
            UpdateDispatch(True, cJobNo.ToString)
        End If
        ' This runs after every successful save. It changes cTxtMsg in place, which is safe only
        ' because LoadJobDetail rebuilds the message before the next save.
        ToMsgScreen()
        If lNewRec Then
            ' "Add another" reloads the form in add mode. The driver, truck, trailer, owner and
            ' notes boxes are not cleared by the add path, so they carry over into the next
            ' record.
            If MsgBox("Add Another Driver/Owner Pay Record?", MsgBoxStyle.YesNo, "Add New Record") = MsgBoxResult.Yes Then
                LoadJobDetail()
            Else
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        Else
            ' On an edit of an hourly job, the matching hourly row also receives the hours, rate,
            ' ids and amount. If that row is missing or locked, the step is skipped without a
            ' message.
            If Mid(cJobNo.ToString, 1, 1) = "H" Then
                If THourlyTable.Find("HOURLYID:" & PrepareStr(cJobNo.ToString), "HOURLY_HOURLYID", False, False) Then
                    If LockRecord(THourlyTable, "Hourly Pay Record") Then
                        THourlyTable.PutDouble("Hours", C1NHours.Value)
                        THourlyTable.PutDouble("HourlyRate", C1NHourlyRate.Value)
                        THourlyTable.PutString("DriverId", txtDriverId.Text.ToString.Trim)
                        THourlyTable.PutString("UnitNo", txtUnitNo.Text.ToString.Trim)
                        THourlyTable.PutString("TrUnitNo", txtTrUnitNo.Text.ToString.Trim)
                        THourlyTable.PutString("OwnId", txtOwnId.Text.ToString.Trim)
                        THourlyTable.PutString("Currency", GetDefaultCurrency)
                        THourlyTable.PutDouble("Amount", C1NAmount.Value)
                        THourlyTable.Post()
                        THourlyTable.Unlock(THourlyTable.CurrentRow.RowId)
                    End If
                End If
            End If
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
        cUNumber = Nothing
    End Sub

    ''' <summary>
    ''' Builds the final driver text and offers to send it, but only when a driver id is present.
    ''' Example: pickup "YARD A" with city "CITY" gives "PKU:YARD A", a newline, "CITY", a newline,
    ''' then the LoadJobDetail lines, then the "DEL:" block.
    ''' </summary>
    Private Sub ToMsgScreen()
        If txtDriverId.Text.ToString.Length > 0 Then
            Dim cPkTxt As String = ""
            cPkTxt = "PKU:" & txtPickFrom.Text.ToString.Trim & vbNewLine
            If txtPickAddr.Text.ToString.Trim.Length > 0 Then
                cPkTxt = cPkTxt.ToString & txtPickAddr.Text.ToString.Trim & vbNewLine
            End If
            If txtPickCity.Text.ToString.Trim.Length > 0 Then
                cPkTxt = cPkTxt.ToString & txtPickCity.Text.ToString.Trim & vbNewLine
            End If
            ' Trim removes the pickup block's trailing newline before exactly one newline is
            ' added, so the block and the container lines are separated by a single line break.
            cTxtMsg = cPkTxt.ToString.Trim & vbNewLine & cTxtMsg.ToString
            If txtDropAt.Text.ToString.Trim.Length > 0 Then
                cTxtMsg = cTxtMsg.ToString & "DEL:" & txtDropAt.Text.ToString.Trim & vbNewLine
            End If
            If txtDropAddr.Text.ToString.Trim.Length > 0 Then
                cTxtMsg = cTxtMsg.ToString & txtDropAddr.Text.ToString.Trim & vbNewLine
            End If
            If txtDropCity.Text.ToString.Trim.Length > 0 Then
                cTxtMsg = cTxtMsg.ToString & txtDropCity.Text.ToString.Trim & vbNewLine
            End If
            cPkTxt = Nothing
            If MsgBox("Send Message to Driver?", MsgBoxStyle.YesNo, "Text Driver") = MsgBoxResult.Yes Then
                ' FrmText receives the raw driver id text and the full message. Whether anything
                ' is sent is decided inside that dialog.
                Dim TxtFrm As New FrmText(txtDriverId.Text.ToString, cTxtMsg.ToString)
                TxtFrm.ShowDialog()
                TxtFrm.Dispose()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Records where the driver, truck and trailer ended up. For each one that is found and locked,
    ''' it sets CurrLoc and LastMove. A move is skipped when the pay date is earlier than the unit's
    ''' LastMove; when the unit has no LastMove, a pay date earlier than yesterday is skipped
    ''' instead.
    ''' </summary>
    Private Sub UpdateTruckDriver()
        Dim cDriver As String
        Dim cLoct As String = ""
        Dim cDateCurr As Date
        cDriver = txtDriverId.Text.ToString.Trim.ToUpper
        ' Yesterday is the default threshold used when the driver has no LastMove. It is replaced
        ' by LastMove when one is stored.
        cDateCurr = DateAdd(DateInterval.Day, -1, Now.Date)
        If cDriver.ToString.Length > 0 Then
            ' Driver ids are widened to 20 characters for the DRIVER_ID lookup, the same width
            ' that txtDriverId_Validating uses.
            If cDriver.ToString.Length < 20 Then
                cDriver = FillInSpace(cDriver.ToString, 20)
            End If
            If TDriverTable.Find("ID:" & PrepareStr(cDriver.ToString), "DRIVER_ID", False, False) Then
                ' Drop locations shorter than 2 characters are treated as blank and leave the
                ' driver untouched.
                If txtDropAt.Text.ToString.Trim.Length >= 2 Then
                    If LockRecord(TDriverTable, "Set Location for Driver") Then
                        cLoct = txtDropAt.Text.ToString.Trim & "  " & txtDropCity.Text.ToString.Trim
                        If Not C1DDrDate.ValueIsDbNull Then
                            If Not TDriverTable.Get("LastMove").IsNull Then
                                cDateCurr = TDriverTable.Get("LastMove").Value
                            End If
                            ' Example: with LastMove two days after the pay date, the stored
                            ' location is kept, though the row is still posted. An equal or later
                            ' pay date replaces it.
                            If C1DDrDate.Value >= cDateCurr Then
                                TDriverTable.PutString("CurrLoc", cLoct.ToString.Trim)
                                TDriverTable.PutDateTime("LastMove", C1DDrDate.Value)
                            End If
                        Else
                            TDriverTable.PutString("CurrLoc", cLoct.ToString.Trim)
                            TDriverTable.PutNull("LastMove")
                        End If
                        TDriverTable.Post()
                        TDriverTable.Unlock(TDriverTable.CurrentRow.RowId)
                    End If
                End If
            End If
        End If
        cDriver = Nothing
        Dim cUnitNo As String = ""
        ' The threshold is reset to yesterday because the driver block may have overwritten it
        ' with the driver's LastMove.
        cDateCurr = DateAdd(DateInterval.Day, -1, Now.Date)
        cUnitNo = txtUnitNo.Text.ToString.Trim.ToUpper
        If cUnitNo.ToString.Length > 0 Then
            ' Truck unit numbers are widened to 12 characters for the TRUCK_UNITNO lookup.
            If cUnitNo.ToString.Trim.Length < 12 Then
                cUnitNo = FillInSpace(cUnitNo.ToString, 12)
            End If
            If TTruckTable.Find("UNITNO:" & PrepareStr(cUnitNo.ToString), "TRUCK_UNITNO", False, False) Then
                If txtDropAt.Text.ToString.Trim.Length >= 2 Then
                    If LockRecord(TTruckTable, "Set Location for Truck") Then
                        cLoct = txtDropAt.Text.ToString.Trim & "  " & txtDropCity.Text.ToString.Trim
                        If Not C1DDrDate.ValueIsDbNull Then
                            If Not TTruckTable.Get("LastMove").IsNull Then
                                cDateCurr = TTruckTable.Get("LastMove").Value
                            End If
                            If C1DDrDate.Value >= cDateCurr Then
                                TTruckTable.PutString("CurrLoc", cLoct.ToString.Trim)
                                TTruckTable.PutDateTime("LastMove", C1DDrDate.Value)
                            End If
                        Else
                            TTruckTable.PutString("CurrLoc", cLoct.ToString.Trim)
                            TTruckTable.PutNull("LastMove")
                        End If
                        TTruckTable.Post()
                        TTruckTable.Unlock(TTruckTable.CurrentRow.RowId)
                    End If
                End If
            End If
        End If
        cUnitNo = ""
        ' Reset again so that the truck's LastMove does not become the trailer's threshold.
        cDateCurr = DateAdd(DateInterval.Day, -1, Now.Date)
        cUnitNo = txtTrUnitNo.Text.ToString.Trim.ToUpper
        If cUnitNo.ToString.Length > 0 Then
            If cUnitNo.ToString.Trim.Length < 12 Then
                cUnitNo = FillInSpace(cUnitNo.ToString, 12)
            End If
            If TTrailerTable.Find("UNITNO:" & PrepareStr(cUnitNo.ToString), "TRAILER_UNITNO", False, False) Then
                ' The trailer takes its location from txtCurrLoc rather than from the drop fields.
                ' txtCurrLoc is prefilled in LoadJobDetail or txtTrUnitNo_Validating and can be
                ' edited by the user.
                If txtCurrLoc.Text.ToString.Trim.Length >= 2 Then
                    If LockRecord(TTrailerTable, "Set Location for Truck") Then
                        cLoct = txtCurrLoc.Text.ToString.Trim
                        If Not C1DDrDate.ValueIsDbNull Then
                            If Not TTrailerTable.Get("LastMove").IsNull Then
                                cDateCurr = TTrailerTable.Get("LastMove").Value
                            End If
                            If C1DDrDate.Value >= cDateCurr Then
                                TTrailerTable.PutString("CurrLoc", cLoct.ToString.Trim)
                                TTrailerTable.PutDateTime("LastMove", C1DDrDate.Value)
                            End If
                        Else
                            TTrailerTable.PutString("CurrLoc", cLoct.ToString.Trim)
                            TTrailerTable.PutNull("LastMove")
                        End If
                        TTrailerTable.Post()
                        TTrailerTable.Unlock(TTrailerTable.CurrentRow.RowId)
                    End If
                End If
            End If
        End If
        cUnitNo = Nothing
        cDateCurr = Nothing
    End Sub

    ''' <summary>
    ''' First marks the job dispatched and copies the Complete checkbox to it. Then, only when
    ''' either container number differs from the values loaded, it writes the new numbers to every
    ''' pay, HDet, job detail and invoice detail row of this job, and to the job itself. nId is used
    ''' only at the end, to put the pay table's cursor back.
    ''' </summary>
    Private Sub UpdateContNumrec(ByVal nId As Long)
        If TJobNoTable.Find("JOBNO:" & PrepareStr(cJobNo.ToString), "JOBNO_JOBNO", False, False) Then
            If LockRecord(TJobNoTable, "Container Job Records") Then
                TJobNoTable.PutBoolean("Dispatched", True)
                TJobNoTable.PutBoolean("Complete", ChkDispatched.Checked)
                TJobNoTable.Post()
                TJobNoTable.Unlock(TJobNoTable.CurrentRow.RowId)
            End If
        End If
        Dim lNum As Boolean
        lNum = False
        ' The comparison trims both sides, so adding or removing spaces alone does not trigger the
        ' update.
        If txtContainer.Text.ToString.Trim <> cContainer1.ToString.Trim Then
            lNum = True
        End If
        If txtContainer2.Text.ToString.Trim <> cContainer2.ToString.Trim Then
            lNum = True
        End If
        If lNum Then
            ' The index is set before the scans because each loop walks rows in job-number order
            ' and stops at the first row for a different job.
            TDrAmtTable.ActiveIndex = "DRAMT_JOBNO"
            ' This pads the cJobNo field itself, not a copy, so later callers such as
            ' UpdateDispatch receive the 10-character form.
            cJobNo = cJobNo.ToString.Trim
            If cJobNo.ToString.Length < 10 Then
                cJobNo = FillInSpace(cJobNo.ToString, 10)
            End If
            If TDrAmtTable.Find("JOBNO:" & PrepareStr(cJobNo.ToString), "DRAMT_JOBNO", False, False) Then
                Do While GetStrData(TDrAmtTable, "JobNo").ToString.Trim = cJobNo.ToString.Trim And Not TDrAmtTable.EndOfTable
                    ' A row that cannot be locked is skipped without a message and the scan
                    ' continues, so some rows of the job may keep the old numbers.
                    If LockRecord(TDrAmtTable, "Dispatch Records") Then
                        TDrAmtTable.PutString("Container", txtContainer.Text.ToString.Trim)
                        TDrAmtTable.PutString("Container2", txtContainer2.Text.ToString.Trim)
                        TDrAmtTable.Post()
                        TDrAmtTable.Unlock(TDrAmtTable.CurrentRow.RowId)
                    End If
                    TDrAmtTable.Next()
                Loop
            End If
            THDetTable.ActiveIndex = "HDET_JOBNO"
            If THDetTable.Find("JOBNO:" & PrepareStr(cJobNo.ToString), "HDET_JOBNO", False, False) Then
                Do While GetStrData(THDetTable, "JobNo").ToString.Trim = cJobNo.ToString.Trim And Not THDetTable.EndOfTable
                    If LockRecord(THDetTable, "Dispatch Records") Then
                        THDetTable.PutString("Container", txtContainer.Text.ToString.Trim)
                        THDetTable.PutString("Container2", txtContainer2.Text.ToString.Trim)
                        THDetTable.Post()
                        THDetTable.Unlock(THDetTable.CurrentRow.RowId)
                    End If
                    THDetTable.Next()
                Loop
            End If
            TJobDetTable.ActiveIndex = "JOBDET_JOBNO"
            If TJobDetTable.Find("JOBNO:" & PrepareStr(cJobNo.ToString), "JOBDET_JOBNO", False, False) Then
                Do While GetStrData(TJobDetTable, "JobNo").ToString.Trim = cJobNo.ToString.Trim And Not TJobDetTable.EndOfTable
                    If LockRecord(TJobDetTable, "Dispatch Records") Then
                        TJobDetTable.PutString("Container", txtContainer.Text.ToString.Trim)
                        TJobDetTable.PutString("Container2", txtContainer2.Text.ToString.Trim)
                        TJobDetTable.Post()
                        TJobDetTable.Unlock(TJobDetTable.CurrentRow.RowId)
                    End If
                    TJobDetTable.Next()
                Loop
            End If
            TInvDetTable.ActiveIndex = "INVDET_JOBNO"
            If TInvDetTable.Find("JOBNO:" & PrepareStr(cJobNo.ToString), "INVDET_JOBNO", False, False) Then
                Do While GetStrData(TInvDetTable, "JobNo").ToString.Trim = cJobNo.ToString.Trim And Not TInvDetTable.EndOfTable
                    If LockRecord(TInvDetTable, "Invoice Detail Records") Then
                        ' On invoice detail rows, the first container number is stored in
                        ' BolNumber, while the second goes to Container2.
                        TInvDetTable.PutString("BolNumber", txtContainer.Text.ToString.Trim)
                        TInvDetTable.PutString("Container2", txtContainer2.Text.ToString.Trim)
                        TInvDetTable.Post()
                        TInvDetTable.Unlock(TInvDetTable.CurrentRow.RowId)
                    End If
                    TInvDetTable.Next()
                Loop
            End If
            If TJobNoTable.Find("JOBNO:" & PrepareStr(cJobNo.ToString), "JOBNO_JOBNO", False, False) Then
                If LockRecord(TJobNoTable, "Container Job Records") Then
                    TJobNoTable.PutString("Container", txtContainer.Text.ToString.Trim)
                    TJobNoTable.PutString("Container2", txtContainer2.Text.ToString.Trim)
                    TJobNoTable.Post()
                    TJobNoTable.Unlock(TJobNoTable.CurrentRow.RowId)
                End If
            End If
            ' This re-finds the pay row just saved, so the TDrAmtTable cursor is back on it after
            ' the job-wide scans have moved it.
            TDrAmtTable.Find("DRAMTNUM:" & nId, "DRAMT_DRAMTNUM", False, False)
        End If
    End Sub

    ''' <summary>
    ''' Double-click and F5 both open the driver lookup.
    ''' </summary>
    Private Sub txtDriverId_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDriverId.DoubleClick
        LookDriver()
    End Sub

    Private Sub txtDriverId_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDriverId.KeyDown
        ' e.Handled stops the F5 key from reaching the text box after the lookup dialog has run.
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookDriver()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Checks the typed driver id against the driver table, after trimming, upper-casing and
    ''' widening it to 20 characters. An unknown id shows a message and is cleared. e.Cancel is
    ''' never set, so focus always moves on.
    ''' </summary>
    Private Sub txtDriverId_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDriverId.Validating
        Dim cUnitNo As String
        cUnitNo = txtDriverId.Text.ToString.Trim.ToUpper
        lblDriverName.ResetText()
        If cUnitNo.ToString.Length > 0 Then
            If cUnitNo.ToString.Length < 20 Then
                cUnitNo = FillInSpace(cUnitNo.ToString, 20)
            End If
            Dim xDate As Date
            If Not TDriverTable.Find("ID:" & PrepareStr(cUnitNo.ToString), "DRIVER_ID", False, False) Then
                MsgBox("Driver ID Not on File!", MsgBoxStyle.Critical, "Driver ID Validation")
                txtDriverId.Text = ""
            Else
                lblDriverName.Text = GetStrData(TDriverTable, "LastName").ToString.Trim & ", " & GetStrData(TDriverTable, "FirstName").ToString.Trim
                ' An expired licence (expiry today or earlier) only raises a warning. The id stays
                ' in place and can still be saved.
                If Not TDriverTable.Get("DlExpiry").IsNull Then
                    xDate = TDriverTable.Get("DlExpiry").Value
                    If Now.Date >= xDate.Date Then
                        MsgBox("Driver License Expired on: " & Format(xDate.Date, "MMM dd, yyyy"), MsgBoxStyle.Critical, "Expired Driver License")
                    End If
                End If
                xDate = Nothing
            End If
        End If
        cUnitNo = Nothing
    End Sub

    ''' <summary>
    ''' Double-click and F5 both open the trailer lookup.
    ''' </summary>
    Private Sub txtTrUnitNo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTrUnitNo.DoubleClick
        LookTrailer()
    End Sub

    Private Sub txtTrUnitNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTrUnitNo.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookTrailer()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Checks the trailer unit number, widened to 12 characters, and proposes a current location.
    ''' The proposal is the drop name, address and city joined by two spaces. An unknown unit is
    ''' cleared after a message.
    ''' </summary>
    Private Sub txtTrUnitNo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtTrUnitNo.Validating
        Dim cUnitNo As String
        cUnitNo = txtTrUnitNo.Text.ToString.Trim.ToUpper
        lblTrailer.ResetText()
        If cUnitNo.ToString.Length > 0 Then
            If cUnitNo.ToString.Length < 12 Then
                cUnitNo = FillInSpace(cUnitNo.ToString, 12)
            End If
            If Not TTrailerTable.Find("UNITNO:" & PrepareStr(cUnitNo.ToString), "TRAILER_UNITNO", False, False) Then
                MsgBox("Trailer - Unit Number Not on File!", MsgBoxStyle.Critical, "Trailer - Unit Number Validation")
                txtTrUnitNo.Clear()
            Else
                lblTrailer.Text = GetStrData(TTrailerTable, "Model").ToString.Trim & "  " & GetStrData(TTrailerTable, "PlateNo").ToString.Trim
                Dim cCurLoct As String = txtDropAt.Text.ToString.Trim & "  " & txtDropAddr.Text.ToString.Trim & "  " & txtDropCity.Text.ToString.Trim
                If Not TTrailerTable.Get("LastMove").IsNull Then
                    If Not C1DDrDate.ValueIsDbNull Then
                        ' The proposal replaces the stored location only when the pay date is
                        ' strictly after the trailer's LastMove; an equal date keeps the stored
                        ' CurrLoc. Example: a 120-character proposal is cut to 99 characters,
                        ' while one of exactly 100 is kept whole.
                        If C1DDrDate.Value > TTrailerTable.Get("LastMove").Value Then
                            cCurLoct = cCurLoct.ToString.Trim
                            If cCurLoct.ToString.Length > 100 Then
                                cCurLoct = Mid(cCurLoct.ToString, 1, 99)
                            End If
                            txtCurrLoc.Text = cCurLoct.ToString.Trim
                        Else
                            txtCurrLoc.Text = GetStrData(TTrailerTable, "CurrLoc").ToString.Trim
                        End If
                    Else
                        txtCurrLoc.Text = cCurLoct.ToString.Trim
                    End If
                Else
                    txtCurrLoc.Text = cCurLoct.ToString.Trim
                End If
                cCurLoct = Nothing
            End If
        End If
        cUnitNo = Nothing
    End Sub

    ''' <summary>
    ''' Double-click and F5 both open the truck lookup.
    ''' </summary>
    Private Sub txtUnitNo_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUnitNo.DoubleClick
        LookUnitNo()
    End Sub

    Private Sub txtUnitNo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUnitNo.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookUnitNo()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Checks the truck unit number, widened to 12 characters. It warns when the decal or insurance
    ''' has expired (today or earlier) but still accepts the unit. An unknown unit is cleared after
    ''' a message.
    ''' </summary>
    Private Sub txtUnitNo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtUnitNo.Validating
        Dim cUnitNo As String = ""
        cUnitNo = txtUnitNo.Text.ToString.Trim.ToUpper
        lblOwner.ResetText()
        lblUnitNo.ResetText()
        If cUnitNo.ToString.Length > 0 Then
            If cUnitNo.ToString.Trim.Length < 12 Then
                cUnitNo = FillInSpace(cUnitNo.ToString, 12)
            End If
            If Not TTruckTable.Find("UNITNO:" & PrepareStr(cUnitNo.ToString), "TRUCK_UNITNO", False, False) Then
                MsgBox("Truck - Unit Number Not on File!", MsgBoxStyle.Critical, "Truck - Unit Number Validation")
                txtUnitNo.Text = ""
            Else
                Dim cOwnId As String = txtOwnId.Text.ToString.Trim
                lblUnitNo.Text = GetStrData(TTruckTable, "Model").ToString.Trim & "  " & GetStrData(TTruckTable, "PlateNo").ToString.Trim
                Dim xDate As Date
                If Not TTruckTable.Get("DecalExpiry").IsNull Then
                    xDate = TTruckTable.Get("DecalExpiry").Value
                    If Now.Date >= xDate.Date Then
                        MsgBox("Decal Expired on: " & Format(xDate.Date, "MMM dd, yyyy"), MsgBoxStyle.Critical, "Expired Decal")
                    End If
                End If
                If Not TTruckTable.Get("InsTo").IsNull Then
                    xDate = TTruckTable.Get("InsTo").Value
                    If Now.Date >= xDate.Date Then
                        MsgBox("Insurance Expired on: " & Format(xDate.Date, "MMM dd, yyyy"), MsgBoxStyle.Critical, "Expired Insurance")
                    End If
                End If
                xDate = Nothing
                ' This is the only place txtOwnId gets its value, since that box is disabled
                ' elsewhere. A truck without an owner clears the owner id.
                If GetStrData(TTruckTable, "OwnId").ToString.Trim.Length > 0 Then
                    txtOwnId.Text = GetStrData(TTruckTable, "OwnId").ToString.Trim
                    lblOwner.Text = GetOwnerName(GetStrData(TTruckTable, "OwnId").ToString.Trim)
                Else
                    txtOwnId.Text = ""
                End If
            End If
        End If
        cUnitNo = Nothing
    End Sub

    ''' <summary>
    ''' Leaving the rate, hours or amount field recalculates the amount. For hourly edits, this
    ''' means a hand-typed amount is replaced by hours times rate.
    ''' </summary>
    Private Sub C1NHourlyRate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1NHourlyRate.Validating
        TotAmount()
    End Sub

    Private Sub C1NHours_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1NHours.Validating
        TotAmount()
    End Sub

    Private Sub C1NAmount_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1NAmount.Validating
        TotAmount()
    End Sub

    ''' <summary>
    ''' Works only when editing an "H" job; in add mode and for all other jobs the amount is left as
    ''' typed. Example: 7.5 hours at 22.40 gives 168.00, rounded to 2 decimals.
    ''' </summary>
    Private Sub TotAmount()
        If Not lNewRec Then
            If Mid(cJobNo.ToString(), 1, 1) = "H" Then
                Dim nAmount As Double = 0
                nAmount = C1NHours.Value * C1NHourlyRate.Value
                nAmount = Math.Round(nAmount, 2)
                C1NAmount.Value = nAmount
                nAmount = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each time the box is validated, its text is trimmed, upper-cased and replaced by
    ''' RetrunFormattedCont's result. The save and UpdateContNumrec then compare the formatted value
    ''' against cContainer1.
    ''' </summary>
    Private Sub txtContainer_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtContainer.Validating
        txtContainer.Text = RetrunFormattedCont(txtContainer.Text.ToString.Trim.ToUpper)
    End Sub

    ''' <summary>
    ''' Same formatting for the second container, which is compared against cContainer2.
    ''' </summary>
    Private Sub txtContainer2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtContainer2.Validating
        txtContainer2.Text = RetrunFormattedCont(txtContainer2.Text.ToString.Trim.ToUpper)
    End Sub

End Class
