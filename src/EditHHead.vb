' Adds, edits or shows one hourly pay record in the shared hourly table, using the id and mode
' ("ADD", "VIEW", or any other value for editing) passed to the constructor. Load turns the mode
' into the new-record flag, sets tooltips and the VIEW button layout, then LoadHourRec fills the
' controls with blanks or from the found row and resolves the driver, truck, trailer and owner
' labels. The Validating handlers check entered codes against the shared driver, truck, trailer
' and owner tables, and the hours, rate and amount handlers recompute the amount. Save writes
' every field, posts and unlocks the row, and returns the id through SysVar.iRetVal with
' DialogResult OK.
Imports C1.Win.C1Input
Public Class EditHHead
    ''' <summary>
    ''' Record id. For edits it is brought to 10 characters before each Find; after a new record is
    ''' saved it holds the generated id instead.
    ''' </summary>
    Dim cHid As String
    ''' <summary>
    ''' Trimmed and upper-cased in the constructor, so the later comparisons with "ADD" and "VIEW"
    ''' do not depend on how the caller cased the mode.
    ''' </summary>
    Dim cMode As String
    ''' <summary>
    ''' Set only in Load, and True only for "ADD". It chooses blank fields in LoadHourRec, Insert
    ''' versus Find plus lock in btnSave_Click, and whether hourly rates are copied from the driver
    ''' or owner tables.
    ''' </summary>
    Dim lNewRec As Boolean

    ''' <summary>
    ''' Only stores the id and normalised mode; no table is touched until the Load event runs.
    ''' </summary>
    Public Sub New(cId As String, cM As String)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        cHid = cId.ToString
        cMode = cM.ToString.Trim.ToUpper
    End Sub

    ''' <summary>
    ''' SysVar.iStrData is the shared slot the popup writes its choice into. It is reset to a single
    ''' space first and read only on OK, so a cancelled popup leaves the box unchanged. The unit
    ''' label and owner are refreshed only when txtUnitNo_Validating runs.
    ''' </summary>
    Private Sub LookUnitNo()
        'This Procedure calls the Trucks table in popup style allowing the selection of a single truck
        SysVar.iStrData = " "
        Dim LoChild As New LookTruck(txtUnitNo.Text.ToString)
        If LoChild.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtUnitNo.Text = SysVar.iStrData.ToString
        End If
        LoChild.Dispose()
    End Sub
    ''' <summary>
    ''' Same pattern as LookUnitNo, for the trailer box; lblTrailer is refreshed by
    ''' txtTrUnitNo_Validating, not here.
    ''' </summary>
    Private Sub LookTrailer()
        'This Procedure calls the Trailers table in popup style allowing the selection of a single Trailer
        SysVar.iStrData = " "
        Dim LoChild As New LookTrl(txtTrUnitNo.Text.ToString)
        If LoChild.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtTrUnitNo.Text = SysVar.iStrData.ToString
        End If
        LoChild.Dispose()
    End Sub

    ''' <summary>
    ''' Same pattern as LookUnitNo, for the driver box; the name label and any rate default come
    ''' from txtDriverId_Validating.
    ''' </summary>
    Private Sub LookDriver()
        'This Procedure calls the Drivers table in popup style allowing the selection of a single Driver
        SysVar.iStrData = " "
        Dim LoChild As New LookDrv(txtDriverId.Text.ToString)
        If LoChild.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtDriverId.Text = SysVar.iStrData.ToString
        End If
        LoChild.Dispose()
    End Sub

    ''' <summary>
    ''' Fills the controls for the current mode. It must run after Load has set lNewRec, because
    ''' that flag picks the branch.
    ''' </summary>
    Private Sub LoadHourRec()
        Dim cUnitNo As String
        Dim cTrUnit As String
        Dim cDriverId As String
        Dim cOwnId As String

        ' Labels are cleared first, so a code that is blank or not found leaves an empty label
        ' rather than one left over from earlier.
        lblDriverName.ResetText()
        lblUnitNo.ResetText()
        lblOwner.ResetText()
        lblTrailer.ResetText()

        ' New record: numbers are zero and the date defaults to today. The owner box stays
        ' disabled in every branch, so its value only ever comes from the truck lookup.
        If lNewRec Then
            C1NAmount.Value = 0
            C1NHours.Value = 0
            C1NHourlyRate.Value = 0
            C1DDrDate.Value = Now.Date
            txtBooking.Clear()
            txtNotes.Clear()
            txtReference.Clear()
            txtOwnId.Clear()
            txtUnitNo.Clear()
            txtTrUnitNo.Clear()
            txtDriverId.Clear()
            txtOwnId.Enabled = False
            C1DDrDate.Focus()
        Else
            cHid = cHid.ToString.Trim
            ' The id is brought to 10 characters with SysFunc.FillInSpace before the indexed Find
            ' on HOURLY_HOURLYID. btnSave_Click repeats the same step.
            If cHid.ToString.Length < 10 Then
                cHid = SysFunc.FillInSpace(cHid.ToString, 10)
            End If
            ' On success the hourly table's current row is this record, and every
            ' GetStrData/GetDoubleData read below comes from it.
            If SysVar.THourlyTable.Find("HOURLYID:" & SysFunc.PrepareStr(cHid.ToString), "HOURLY_HOURLYID", False, False) Then
                txtNotes.Text = DBFOpen.GetStrData(SysVar.THourlyTable, "Notes").ToString.Trim
                C1NAmount.Value = DBFOpen.GetDoubleData(SysVar.THourlyTable, "Amount")
                C1NHours.Value = DBFOpen.GetDoubleData(SysVar.THourlyTable, "Hours")
                C1NHourlyRate.Value = DBFOpen.GetDoubleData(SysVar.THourlyTable, "HourlyRate")
                txtBooking.Text = DBFOpen.GetStrData(SysVar.THourlyTable, "Booking").ToString.Trim
                txtDriverId.Text = DBFOpen.GetStrData(SysVar.THourlyTable, "DriverId").ToString.Trim
                txtUnitNo.Text = DBFOpen.GetStrData(SysVar.THourlyTable, "UnitNo").ToString.Trim
                txtTrUnitNo.Text = DBFOpen.GetStrData(SysVar.THourlyTable, "TrUnitNo").ToString.Trim
                txtOwnId.Text = DBFOpen.GetStrData(SysVar.THourlyTable, "OwnId").ToString.Trim
                txtReference.Text = DBFOpen.GetStrData(SysVar.THourlyTable, "Reference").ToString.Trim

                ' A null date clears the date control instead of assigning a value.
                If SysVar.THourlyTable.Get("DrDate").IsNull Then
                    C1DDrDate.Clear()
                Else
                    C1DDrDate.Value = SysVar.THourlyTable.Get("DrDate").Value
                End If
                ' These are untrimmed copies of the stored codes, used as search keys as stored.
                ' The Validating handlers instead pad what the user typed.
                cUnitNo = DBFOpen.GetStrData(SysVar.THourlyTable, "UnitNo").ToString
                cTrUnit = DBFOpen.GetStrData(SysVar.THourlyTable, "TrUnitNo").ToString
                cDriverId = DBFOpen.GetStrData(SysVar.THourlyTable, "DriverId").ToString
                cOwnId = DBFOpen.GetStrData(SysVar.THourlyTable, "OwnId").ToString
                ' Each description lookup runs only for a non-blank code. A code missing from its
                ' table just leaves its label empty, with no message.
                If cDriverId.ToString.Trim.Length > 0 Then

                    If SysVar.TDriverTable.Find("ID:" & SysFunc.PrepareStr(cDriverId.ToString), "DRIVER_ID", False, False) Then
                        lblDriverName.Text = DBFOpen.GetStrData(SysVar.TDriverTable, "LastName").ToString.Trim & ", " &
                        DBFOpen.GetStrData(SysVar.TDriverTable, "FirstName").ToString.Trim
                    End If
                End If
                If cUnitNo.ToString.Trim.Length > 0 Then

                    If SysVar.TTruckTable.Find("UNITNO:" & SysFunc.PrepareStr(cUnitNo.ToString), "TRUCK_UNITNO", False, False) Then
                        lblUnitNo.Text = DBFOpen.GetStrData(SysVar.TTruckTable, "Model").ToString.Trim & "  " &
                            DBFOpen.GetStrData(SysVar.TTruckTable, "PlateNo").ToString.Trim
                    End If
                End If

                If cTrUnit.ToString.Trim.Length > 0 Then

                    If SysVar.TTrailerTable.Find("UNITNO:" & SysFunc.PrepareStr(cTrUnit.ToString), "TRAILER_UNITNO", False, False) Then
                        lblTrailer.Text = DBFOpen.GetStrData(SysVar.TTrailerTable, "Model").ToString.Trim & "  " &
                            DBFOpen.GetStrData(SysVar.TTrailerTable, "PlateNo").ToString.Trim
                    End If
                End If
                If cOwnId.ToString.Trim.Length > 0 Then
                    If SysVar.TOwnerTable.Find("OWNID:" & SysFunc.PrepareStr(cOwnId.ToString), "OWNER_OWNID", False, False) Then
                        lblOwner.Text = DBFOpen.GetStrData(SysVar.TOwnerTable, "Name").ToString.Trim
                    End If
                End If
                txtOwnId.Enabled = False
                C1DDrDate.Focus()
            Else
                C1NAmount.Value = 0
                txtNotes.Clear()
                txtBooking.Clear()
                C1NHours.Value = 0
                C1NHourlyRate.Value = 0
                txtOwnId.Clear()
                txtUnitNo.Clear()
                txtReference.Clear()
                txtTrUnitNo.Clear()
                C1DDrDate.Value = Now.Date
                txtOwnId.Enabled = False
                C1DDrDate.Focus()
            End If
        End If
        ' Runs after either branch, so VIEW mode shows the loaded values with every input
        ' disabled.
        If cMode.ToString.Trim = "VIEW" Then
            txtNotes.Enabled = False
            C1NAmount.Enabled = False
            C1DDrDate.Enabled = False
            txtBooking.Enabled = False
            txtDriverId.Enabled = False
            txtTrUnitNo.Enabled = False
            txtUnitNo.Enabled = False
            txtOwnId.Enabled = False
            C1NHours.Enabled = False
            C1NHourlyRate.Enabled = False
            txtReference.Enabled = False
        End If
        cUnitNo = Nothing
        cTrUnit = Nothing
        cDriverId = Nothing
        cOwnId = Nothing
    End Sub

    ''' <summary>
    ''' Nothing is saved or returned here. A close that does not go through the buttons leaves
    ''' SysVar.iRetVal as it was.
    ''' </summary>
    Private Sub EditHHead_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        cHid = Nothing
        cMode = Nothing
        lNewRec = False
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Enter is turned into Tab, which moves focus on and so also fires the Validating handler of
    ''' the control being left.
    ''' </summary>
    Private Sub EditHHead_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub EditHHead_Load(sender As Object, e As EventArgs) Handles Me.Load
        lNewRec = False

        ' cMode was upper-cased in the constructor, so an "add" from the caller also gives a new
        ' record.
        If cMode = "ADD" Then
            lNewRec = True
        End If
        ToolTip.SetToolTip(C1NAmount, "Amount Calculated based on Hourly Rate and Hours.")
        ToolTip.SetToolTip(txtNotes, "Enter Notes regarding this Hourly Pay Record")
        ToolTip.SetToolTip(txtUnitNo, "Enter Truck - Unit Number. Press F5 or Double Click to Browse Truck - Unit Table")
        ToolTip.SetToolTip(txtTrUnitNo, "Enter Trailer - Unit Number. Press F5 or Double Click to Browse Trailer - Unit Table")
        ToolTip.SetToolTip(txtOwnId, "Enter Truck - Unit Owner ID. Press F5 or Double Click to Browse Truck - Unit Owner Table")
        ToolTip.SetToolTip(txtDriverId, "Enter Driver ID. Press F5 or Double Click to Browse Driver Table")
        ToolTip.SetToolTip(txtBooking, "Enter Booking Number this Pay Applies to")
        ToolTip.SetToolTip(C1NHours, "Enter Number Hours to Pay")
        ToolTip.SetToolTip(C1NHourlyRate, "Enter Rate Per Hour")
        ToolTip.SetToolTip(txtReference, "Enter Reference this payment applies to")
        ToolTip.SetToolTip(C1DDrDate, "Enter Pickup / Delivery Date. Driver / Owner will be paid based on this date")
        ToolTip.SetToolTip(btnSave, "Save Changes / Addition to Hourly Pay Record")
        ToolTip.SetToolTip(btnCancel, "Cancel Addition / Changes")

        ' In ADD mode this shows whatever id was passed in; the real id is generated only in
        ' btnSave_Click.
        lblHourlyId.Text = cHid.ToString.Trim
        If cMode.ToString = "VIEW" Then
            btnSave.Visible = False
            btnCancel.Text = "E&xit"
            ' Centres the lone Exit button as half the form width minus 42; for example, a
            ' 400-wide form gives Left = 158.
            btnCancel.Left = (Me.Width / 2) - 42
            ToolTip.SetToolTip(btnCancel, "Close and Exit")
        End If

        ' Called after the mode setup, because LoadHourRec's branch and its VIEW disabling rely on
        ' lNewRec and cMode.
        LoadHourRec()

        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Clears the shared return slot; DialogResult No closes the modal dialog without touching the
    ''' table.
    ''' </summary>
    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        SysVar.iRetVal = ""
        Me.DialogResult = DialogResult.No
    End Sub


    ''' <summary>
    ''' Saves the controls into the hourly table and returns the id to the caller.
    ''' </summary>
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        Dim cVchType As String
        Dim Ix As Long

        ' The save is refused only when both the driver and the truck unit are blank; either one
        ' on its own is enough.
        If txtDriverId.Text.ToString.Trim.Length = 0 And txtUnitNo.Text.ToString.Trim.Length = 0 Then
            MsgBox("Please Enter Driver and Or Truck - Unit Number! Both missing!", MsgBoxStyle.Critical, "Driver and Unit Validation")
            Exit Sub
        End If
        cVchType = cHid.ToString
        Ix = 0
        If lNewRec Then
            ' The next number comes from SysFunc.ReturnHourlyId. Str puts a leading space before
            ' positive numbers, which is trimmed, so 42 becomes " 42" and then "H42". HourlyId and
            ' the OPEN status are written only on insert, so edits keep the stored status.
            Ix = SysFunc.ReturnHourlyId
            cVchType = "H" & Str(Ix).ToString.TrimStart.Trim
            SysVar.THourlyTable.Insert()
            SysVar.THourlyTable.PutString("HourlyId", cVchType.ToString)
            SysVar.THourlyTable.PutString("Status", "OPEN")           'Status
            cHid = cVchType.ToString
        Else
            ' Edit path: the row is found again with the same padding as LoadHourRec, so the
            ' writes below land on it. It is then locked; failing either step exits with nothing
            ' written.
            cHid = cHid.ToString.Trim
            If cHid.ToString.Length < 10 Then
                cHid = SysFunc.FillInSpace(cHid.ToString, 10)
            End If
            If Not SysVar.THourlyTable.Find("HOURLYID:" & SysFunc.PrepareStr(cHid.ToString), "HOURLY_HOURLYID", False, False) Then
                MsgBox("Hourly Pay Record Locked by Another User.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Hourly Pay Record")
                Exit Sub
            Else
                If Not DBFOpen.LockRecord(SysVar.THourlyTable, "Hourly Pay Record") Then
                    MsgBox("Hourly Pay record Locked by Another User.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Hourly Pay Record")
                    Exit Sub
                End If
            End If
        End If
        ' Both paths meet here and every field is overwritten from the controls. The currency is
        ' restamped with the current default on every save, not only when the record is created.
        SysVar.THourlyTable.PutString("Booking", txtBooking.Text.ToString.Trim)            'Booking
        SysVar.THourlyTable.PutDouble("Hours", C1NHours.Value)                           'Hours
        SysVar.THourlyTable.PutDouble("HourlyRate", C1NHourlyRate.Value)                            'HourlyRate
        SysVar.THourlyTable.PutString("Reference", txtReference.Text.ToString.Trim)        'Reference
        SysVar.THourlyTable.PutString("Notes", txtNotes.Text.ToString.Trim)                'Notes
        SysVar.THourlyTable.PutString("DriverId", txtDriverId.Text.ToString.Trim)          'DriverId
        SysVar.THourlyTable.PutString("UnitNo", txtUnitNo.Text.ToString.Trim)              'UnitNo
        SysVar.THourlyTable.PutString("TrUnitNo", txtTrUnitNo.Text.ToString.Trim)          'TrUnitNo
        SysVar.THourlyTable.PutString("OwnId", txtOwnId.Text.ToString.Trim)                'OwnId
        SysVar.THourlyTable.PutString("Currency", SysFunc.GetDefaultCurrency)              'Currency
        SysVar.THourlyTable.PutDouble("Amount", C1NAmount.Value)                         'Amount
        ' An empty date control is stored as null, matching LoadHourRec's IsNull check.
        If Not C1DDrDate.ValueIsDbNull Then
            SysVar.THourlyTable.PutDateTime("DrDate", C1DDrDate.Value)                    'DrDate
        Else
            SysVar.THourlyTable.PutNull("DrDate")
        End If
        ' Post commits the row, then the lock is released by row id. The new-record path reaches
        ' this unlock as well.
        SysVar.THourlyTable.Post()
        SysVar.THourlyTable.Unlock(SysVar.THourlyTable.CurrentRow.RowId)
        ' The caller gets "H42"-style ids for new records, and the 10-character padded id for
        ' edits.
        SysVar.iRetVal = cHid.ToString
        Me.DialogResult = DialogResult.OK
    End Sub


    Private Sub txtDriverId_DoubleClick(sender As Object, e As EventArgs) Handles txtDriverId.DoubleClick
        LookDriver()
    End Sub

    Private Sub txtDriverId_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDriverId.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookDriver()
        End If
    End Sub

    ''' <summary>
    ''' The code is upper-cased and padded to 20 characters before the DRIVER_ID search. An unknown
    ''' code shows a message and is cleared, but e.Cancel is never set, so focus still moves on.
    ''' </summary>
    Private Sub txtDriverId_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtDriverId.Validating
        Dim cDriver As String
        cDriver = txtDriverId.Text.ToString.Trim.ToUpper
        lblDriverName.ResetText()
        If cDriver.ToString.Trim.Length > 0 Then
            If cDriver.ToString.Length < 20 Then
                cDriver = SysFunc.FillInSpace(cDriver.ToString, 20)
            End If

            If Not SysVar.TDriverTable.Find("ID:" & SysFunc.PrepareStr(cDriver.ToString), "DRIVER_ID", False, False) Then
                MsgBox("Driver ID Not on File!", MsgBoxStyle.Critical, "Driver ID Validation")
                txtDriverId.Text = ""
            Else
                lblDriverName.Text = DBFOpen.GetStrData(SysVar.TDriverTable, "LastName").ToString.Trim & ", " &
                        DBFOpen.GetStrData(SysVar.TDriverTable, "FirstName").ToString.Trim
                ' The driver's rate is copied only for a new record, only while the rate is still
                ' 0, and only if the stored rate is positive. The amount is not recomputed here;
                ' it changes when hours, rate or amount next validate.
                If lNewRec AndAlso (C1NHourlyRate.Value = 0 And DBFOpen.GetDoubleData(SysVar.TDriverTable, "HourRate") > 0) Then
                    C1NHourlyRate.Value = DBFOpen.GetDoubleData(SysVar.TDriverTable, "HourRate")
                End If
            End If
        End If
        cDriver = Nothing
    End Sub

    Private Sub txtTrUnitNo_DoubleClick(sender As Object, e As EventArgs) Handles txtTrUnitNo.DoubleClick
        LookTrailer()
    End Sub

    Private Sub txtTrUnitNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtTrUnitNo.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookTrailer()
        End If
    End Sub

    ''' <summary>
    ''' The trailer code is upper-cased and padded to 12 characters for TRAILER_UNITNO. An unknown
    ''' code is cleared after the message.
    ''' </summary>
    Private Sub txtTrUnitNo_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtTrUnitNo.Validating
        Dim cTrUnit As String
        cTrUnit = txtTrUnitNo.Text.ToString.Trim.ToUpper
        lblTrailer.ResetText()
        If cTrUnit.ToString.Length > 0 Then
            If cTrUnit.ToString.Length < 12 Then
                cTrUnit = SysFunc.FillInSpace(cTrUnit.ToString, 12)
            End If

            If Not SysVar.TTrailerTable.Find("UNITNO:" & SysFunc.PrepareStr(cTrUnit.ToString), "TRAILER_UNITNO", False, False) Then
                MsgBox("Trailer - Unit Number Not on File!", MsgBoxStyle.Critical, "Trailer - Unit Number Validation")
                txtTrUnitNo.Text = ""
            Else
                lblTrailer.Text = DBFOpen.GetStrData(SysVar.TTrailerTable, "Model").ToString.Trim & "  " & DBFOpen.GetStrData(SysVar.TTrailerTable, "PlateNo").ToString.Trim
            End If
        End If
        cTrUnit = Nothing
    End Sub

    Private Sub txtUnitNo_DoubleClick(sender As Object, e As EventArgs) Handles txtUnitNo.DoubleClick
        LookUnitNo()
    End Sub

    Private Sub txtUnitNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtUnitNo.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookUnitNo()
        End If
    End Sub

    ''' <summary>
    ''' The truck code is padded to 12 characters for TRUCK_UNITNO. A found truck also sets the
    ''' disabled owner box and owner label from the truck's OwnId, and a truck with no owner clears
    ''' the box.
    ''' </summary>
    Private Sub txtUnitNo_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtUnitNo.Validating
        Dim cUnitNo As String = ""
        Dim cOwnId As String = ""
        cUnitNo = txtUnitNo.Text.ToString.Trim.ToUpper
        lblOwner.ResetText()
        lblUnitNo.ResetText()
        If cUnitNo.ToString.Length > 0 Then
            If cUnitNo.ToString.Trim.Length < 12 Then
                cUnitNo = SysFunc.FillInSpace(cUnitNo.ToString, 12)
            End If

            If Not SysVar.TTruckTable.Find("UNITNO:" & SysFunc.PrepareStr(cUnitNo.ToString), "TRUCK_UNITNO", False, False) Then
                MsgBox("Truck - Unit Number Not on File!", MsgBoxStyle.Critical, "Truck - Unit Number Validation")
                txtUnitNo.Text = ""
            Else
                cOwnId = txtOwnId.Text.ToString.Trim
                lblUnitNo.Text = DBFOpen.GetStrData(SysVar.TTruckTable, "Model").ToString.Trim & "  " &
                                DBFOpen.GetStrData(SysVar.TTruckTable, "PlateNo").ToString.Trim
                If DBFOpen.GetStrData(SysVar.TTruckTable, "OwnId").ToString.Trim.Length > 0 Then
                    txtOwnId.Text = DBFOpen.GetStrData(SysVar.TTruckTable, "OwnId").ToString.Trim
                    lblOwner.Text = SysFunc.GetOwnerName(DBFOpen.GetStrData(SysVar.TTruckTable, "OwnId").ToString.Trim)
                    ' On new records the owner's rate fills a zero rate. Driver and truck compete
                    ' for it: if the driver is validated first with rate 25, a later owner rate of
                    ' 30 is ignored because the rate is no longer 0.
                    If lNewRec Then
                        cOwnId = txtOwnId.Text.ToString.Trim
                        ' Owner ids are padded to 20 characters for the OWNER_OWNID search.
                        cOwnId = SysFunc.FillInSpace(cOwnId.ToString, 20)
                        If SysVar.TOwnerTable.Find("OWNID:" & SysFunc.PrepareStr(cOwnId.ToString), "OWNER_OWNID", False, False) Then
                            If C1NHourlyRate.Value = 0 And DBFOpen.GetDoubleData(SysVar.TOwnerTable, "HourRate") > 0 Then
                                C1NHourlyRate.Value = DBFOpen.GetDoubleData(SysVar.TOwnerTable, "HourRate")
                            End If
                        End If
                    End If
                Else
                    txtOwnId.Text = ""
                End If
            End If
        End If
        cUnitNo = Nothing
        cOwnId = Nothing
    End Sub

    Private Sub C1NHourlyRate_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles C1NHourlyRate.Validating
        TotAmount()
    End Sub

    Private Sub C1NHours_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles C1NHours.Validating
        TotAmount()
    End Sub

    ''' <summary>
    ''' Amount is recomputed even when its own field is left, so a typed amount is replaced by hours
    ''' times rate.
    ''' </summary>
    Private Sub C1NAmount_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles C1NAmount.Validating
        TotAmount()
    End Sub

    ''' <summary>
    ''' Amount is hours times rate rounded to 2 places; for example, 3 × 12.3456 = 37.0368 becomes
    ''' 37.04. Math.Round's default sends exact midpoints to the even digit.
    ''' </summary>
    Private Sub TotAmount()
        Dim nTot As Double = 0
        nTot = C1NHours.Value * C1NHourlyRate.Value
        nTot = Math.Round(nTot, 2)
        C1NAmount.Value = nTot
        nTot = 0
    End Sub

End Class
