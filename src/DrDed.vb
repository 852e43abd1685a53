' Adds, edits or shows one payment or deduction entry in the DrAmt table for a truck owner or a
' driver, and can print a cheque for it. The constructor stores the record number, the
' owner/driver switch, a preset ID and the mode. Load turns the mode into lNewRec and calls
' LoadJobDetail, which fills the controls and looks up truck, owner and driver details for the
' labels. Validating handlers check typed IDs, and F5 or double-click opens lookup dialogs that
' return their pick through SysVar.iStrData. Save writes the controls to the shared
' SysVar.TDrAmtTable and reports the record number in SysVar.iDrAmtNum; the cheque button prints
' and then saves.
Option Strict Off
Option Explicit On

Imports C1.C1Preview
Imports C1.Win.C1Sizer
Imports C1.C1Report
Imports System.IO

Public Class DrDed
    ''' <summary>
    ''' Key of the DrAmt record being edited or viewed; after a new record is saved it holds the
    ''' newly allocated number.
    ''' </summary>
    Dim nDrAmtNum As Long
    ''' <summary>
    ''' Preset owner-side unit number or driver ID passed in by the caller; only read when a new
    ''' record is started.
    ''' </summary>
    Dim cOwnDrv As String
    ''' <summary>
    ''' True only when cMode is "NEW"; set in Load and read by LoadJobDetail and btnSave_Click to
    ''' choose between insert and update.
    ''' </summary>
    Dim lNewRec As Boolean
    ''' <summary>
    ''' "VIEW" makes the form read-only and hides Save and Cheque; "NEW" starts a blank record; any
    ''' other value edits the existing record nDrAmtNum.
    ''' </summary>
    Dim cMode As String
    ''' <summary>
    ''' Held in upper case; "OWNER" selects the owner path everywhere, and any other value is
    ''' handled as the driver path.
    ''' </summary>
    Dim cWhich As String

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The caller must use this overload, because Load and LoadJobDetail read cMode and cWhich, and
    ''' those stay Nothing with the parameterless constructor. Calling .ToString on a Nothing
    ''' argument throws here.
    ''' </summary>
    Friend Sub New(ByVal nId As Long, ByVal cW As String, ByVal cId As String, ByVal cM As String)
        Me.New()
        nDrAmtNum = nId
        cOwnDrv = cId.ToString
        cMode = cM.ToString
        cWhich = cW.ToString.ToUpper
    End Sub

    ''' <summary>
    ''' SysVar.iStrData serves as the return channel from the lookup form. It is reset to a space
    ''' first so a stale value from an earlier lookup is not picked up, and it is copied into the
    ''' text box only when the dialog ends with OK.
    ''' </summary>
    Private Sub LookUnitNo()
        SysVar.iStrData = " "
        Dim oForm As LookTruck = New LookTruck(txtUnitNo.Text.ToString())
        If oForm.ShowDialog() = DialogResult.OK Then
            txtUnitNo.Text = SysVar.iStrData.ToString
        End If

        oForm.Dispose()
    End Sub

    Private Sub LookOwner()
        SysVar.iStrData = " "
        Dim oForm As LookTrOwn = New LookTrOwn(txtOwnId.Text.ToString())
        If oForm.ShowDialog() = DialogResult.OK Then
            txtOwnId.Text = SysVar.iStrData.ToString
        End If

        oForm.Dispose()
    End Sub

    Private Sub LookDriver()
        SysVar.iStrData = " "
        Dim oForm As LookDrv = New LookDrv(txtDriverId.Text.ToString())
        If oForm.ShowDialog() = DialogResult.OK Then
            txtDriverId.Text = SysVar.iStrData.ToString
        End If

        oForm.Dispose()
    End Sub

    ''' <summary>
    ''' Fills every control from either defaults or the stored record, then locks fields by mode.
    ''' The labels it fills (lblOwner, lblDriverName) are read later by PrintCheqDetail, so they
    ''' need to be current before a cheque prints.
    ''' </summary>
    Private Sub LoadJobDetail()
        Dim [cChar] As String = ""
        Dim cChar1 As String = ""
        Dim cChar2 As String = ""

        lblOwnDed.ResetText()
        lblDriverName.ResetText()
        lblUnitNo.ResetText()
        ' New record: blank values, today's date and the first transaction type, which
        ' btnSave_Click stores as "D" when its text is "DEDUCTION".
        If lNewRec = True Then
            C1NAmount.Value = 0
            C1DDrDate.Value = Now.Date
            txtPickFrom.Text = ""
            txtUnitNo.Text = ""
            txtOwnId.Text = ""
            txtDriverId.Text = ""
            txtDescription.Text = ""
            CmbInvType.SelectedIndex = 0

            ' On the owner path the preset value is a truck unit number. The owner is taken from
            ' that truck record, so both unit and owner boxes are locked afterwards.
            If cWhich = "OWNER" Then
                txtUnitNo.Text = cOwnDrv.ToString.Trim
                [cChar] = cOwnDrv.ToString.Trim
                ' Unit keys are brought to width 12 with FillInSpace before the indexed Find;
                ' values 12 or longer are used as is. Owner and driver keys use width 20 the same
                ' way.
                If [cChar].ToString.Length < 12 Then
                    [cChar] = SysFunc.FillInSpace([cChar].ToString(), 12)
                End If
                ' If the truck is not found, the labels stay empty and txtOwnId stays blank, but
                ' the boxes are still disabled below.
                If SysVar.TTruckTable.Find("UNITNO:" & SysFunc.PrepareStr([cChar].ToString), "TRUCK_UNITNO", False, False) Then
                    lblUnitNo.Text = DBFOpen.GetStrData(SysVar.TTruckTable, "Model").ToString().Trim & "  " & DBFOpen.GetStrData(SysVar.TTruckTable, "PlateNo").ToString().Trim
                    If DBFOpen.GetStrData(SysVar.TTruckTable, "OwnId").ToString().Trim.Length > 0 Then
                        txtOwnId.Text = DBFOpen.GetStrData(SysVar.TTruckTable, "OwnId").ToString().Trim
                        cChar1 = DBFOpen.GetStrData(SysVar.TTruckTable, "OwnId").ToString().Trim
                        If cChar1.ToString.Length < 20 Then
                            cChar1 = SysFunc.FillInSpace(cChar1.ToString(), 20)
                        End If
                        If SysVar.TOwnerTable.Find("OWNID:" & SysFunc.PrepareStr(cChar1.ToString), "OWNER_OWNID", False, False) Then
                            lblOwner.Text = DBFOpen.GetStrData(SysVar.TOwnerTable, "Name").ToString().Trim
                            ' Each benefit appears only when its description is non-blank. The
                            ' second is appended after seven spaces, so with only the second
                            ' present the label begins with those spaces. Example: amount 1234.5
                            ' formats as "$1,234.50".
                            If DBFOpen.GetStrData(SysVar.TOwnerTable, "BenefitDesc1").ToString().Trim.Length > 0 Then
                                lblOwnDed.Text = DBFOpen.GetStrData(SysVar.TOwnerTable, "BenefitDesc1").ToString().Trim & ":  " & Format(DBFOpen.GetDoubleData(SysVar.TOwnerTable, "BenefitAmt1"), "$###,###,##0.00")
                            End If
                            If DBFOpen.GetStrData(SysVar.TOwnerTable, "BenefitDesc2").ToString().Trim.Length > 0 Then
                                lblOwnDed.Text = lblOwnDed.Text & "       " & DBFOpen.GetStrData(SysVar.TOwnerTable, "BenefitDesc2").ToString().Trim & ":  " & Format(DBFOpen.GetDoubleData(SysVar.TOwnerTable, "BenefitAmt2"), "$###,###,##0.00")
                            End If
                        End If
                    End If
                End If
                txtUnitNo.Enabled = False
                txtOwnId.Enabled = False
            Else
                ' Driver path: the preset is a driver ID. An empty ID skips the lookup, but the
                ' box is still locked.
                txtDriverId.Text = cOwnDrv.ToString.Trim
                cChar2 = cOwnDrv.ToString.Trim
                If cChar2.ToString.Length > 0 Then
                    If cChar2.ToString.Length < 20 Then
                        cChar2 = SysFunc.FillInSpace(cChar2.ToString, 20)
                    End If
                    If SysVar.TDriverTable.Find("ID:" & SysFunc.PrepareStr(cChar2.ToString), "DRIVER_ID", False, False) Then
                        lblDriverName.Text = DBFOpen.GetStrData(SysVar.TDriverTable, "LastName").ToString().Trim & ", " & DBFOpen.GetStrData(SysVar.TDriverTable, "FirstName").ToString().Trim
                    End If
                End If
                txtDriverId.Enabled = False
            End If
        Else
            ' Existing record: the labels are cleared first so no details from a previous lookup
            ' remain when a referenced row is missing.
            lblOwner.Text = ""
            lblUnitNo.Text = ""
            lblDriverName.Text = ""
            lblOwnDed.Text = ""
            ' If the record number is not found, every control keeps its designer value and only
            ' the VIEW lock below applies.
            If SysVar.TDrAmtTable.Find("DRAMTNUM:" & nDrAmtNum, "DRAMT_DRAMTNUM", False, False) Then
                txtDescription.Text = DBFOpen.GetStrData(SysVar.TDrAmtTable, "Notes").ToString().Trim
                C1NAmount.Value = DBFOpen.GetDoubleData(SysVar.TDrAmtTable, "Amount")
                txtPickFrom.Text = DBFOpen.GetStrData(SysVar.TDrAmtTable, "PickFrom").ToString().Trim
                txtDriverId.Text = DBFOpen.GetStrData(SysVar.TDrAmtTable, "DriverId").ToString().Trim
                txtUnitNo.Text = DBFOpen.GetStrData(SysVar.TDrAmtTable, "UnitNo").ToString().Trim
                txtOwnId.Text = DBFOpen.GetStrData(SysVar.TDrAmtTable, "OwnId").ToString().Trim
                ' A null DrDate clears the date control; btnSave_Click writes that state back as
                ' null.
                If SysVar.TDrAmtTable.Get("DrDate").IsNull Then
                    C1DDrDate.Clear()
                Else
                    C1DDrDate.Value = SysVar.TDrAmtTable.Get("DrDate").Value
                End If
                ' Stored type "D" maps to index 0 and any other code to index 1. The cheque button
                ' is enabled only for "D" records outside VIEW mode.
                If DBFOpen.GetStrData(SysVar.TDrAmtTable, "InvType").ToString().ToUpper = "D" Then
                    CmbInvType.SelectedIndex = 0
                    If cMode.ToString <> "VIEW" Then
                        btnCheque.Enabled = True
                    End If
                Else
                    CmbInvType.SelectedIndex = 1
                End If
                ' Here the raw, untrimmed field values serve as lookup keys without FillInSpace.
                ' Each lookup runs only when the trimmed value is non-blank.
                [cChar] = DBFOpen.GetStrData(SysVar.TDrAmtTable, "UnitNo").ToString()
                cChar1 = DBFOpen.GetStrData(SysVar.TDrAmtTable, "DriverId").ToString()
                cChar2 = DBFOpen.GetStrData(SysVar.TDrAmtTable, "OwnId").ToString()
                If cChar1.ToString.Trim.Length > 0 Then
                    If SysVar.TDriverTable.Find("ID:" & SysFunc.PrepareStr(cChar1.ToString), "DRIVER_ID", False, False) Then
                        lblDriverName.Text = DBFOpen.GetStrData(SysVar.TDriverTable, "LastName").ToString().Trim & ", " & DBFOpen.GetStrData(SysVar.TDriverTable, "FirstName").ToString().Trim
                    End If
                End If
                If [cChar].ToString.Trim.Length > 0 Then
                    If SysVar.TTruckTable.Find("UNITNO:" & SysFunc.PrepareStr([cChar].ToString), "TRUCK_UNITNO", False, False) Then
                        lblUnitNo.Text = DBFOpen.GetStrData(SysVar.TTruckTable, "Model").ToString().Trim & "  " & DBFOpen.GetStrData(SysVar.TTruckTable, "PlateNo").ToString().Trim
                    End If
                End If
                If cChar2.ToString.Trim.Length > 0 Then
                    If SysVar.TOwnerTable.Find("OWNID:" & SysFunc.PrepareStr(cChar2.ToString), "OWNER_OWNID", False, False) Then
                        lblOwner.Text = DBFOpen.GetStrData(SysVar.TOwnerTable, "Name").ToString().Trim
                        If DBFOpen.GetStrData(SysVar.TOwnerTable, "BenefitDesc1").ToString().Trim.Length > 0 Then
                            lblOwnDed.Text = DBFOpen.GetStrData(SysVar.TOwnerTable, "BenefitDesc1").ToString().Trim & ":  " & Format(DBFOpen.GetDoubleData(SysVar.TOwnerTable, "BenefitAmt1"), "$###,###,##0.00")
                        End If
                        If DBFOpen.GetStrData(SysVar.TOwnerTable, "BenefitDesc2").ToString().Trim.Length > 0 Then
                            lblOwnDed.Text = lblOwnDed.Text.ToString & "       " & DBFOpen.GetStrData(SysVar.TOwnerTable, "BenefitDesc2").ToString().Trim & ":  " & Format(DBFOpen.GetDoubleData(SysVar.TOwnerTable, "BenefitAmt2"), "$###,###,##0.00")
                        End If
                    End If
                End If
                ' The side this form was opened for stays locked on existing records, so the
                ' owning unit/owner or driver cannot be reassigned here.
                If cWhich = "OWNER" Then
                    txtUnitNo.Enabled = False
                    txtOwnId.Enabled = False
                Else
                    txtDriverId.Enabled = False
                End If
            End If
        End If
        ' Runs after both branches, so VIEW disables every input regardless of new or existing
        ' state.
        If cMode.ToString.Trim = "VIEW" Then
            txtDescription.Enabled = False
            C1NAmount.Enabled = False
            C1DDrDate.Enabled = False
            txtPickFrom.Enabled = False
            CmbInvType.Enabled = False
            txtDriverId.Enabled = False
            txtUnitNo.Enabled = False
            txtOwnId.Enabled = False
        End If
        [cChar] = Nothing
        cChar1 = Nothing
        cChar2 = Nothing
    End Sub

    Private Sub DrDed_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        nDrAmtNum = Nothing
        cOwnDrv = Nothing
        lNewRec = Nothing
        cMode = Nothing
        cWhich = Nothing
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Turns Enter into Tab so Enter moves between fields. e.Handled stops the default Enter
    ''' handling.
    ''' </summary>
    Private Sub DrDed_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' lNewRec must be set before LoadJobDetail runs, because that method branches on it.
    ''' </summary>
    Private Sub DrDed_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(C1NAmount, "Enter $$ Amount")
        ToolTip.SetToolTip(txtDescription, "Enter Notes regarding this Job Detail Record")
        ToolTip.SetToolTip(txtUnitNo, "Enter Truck - Unit Number. Press F5 or Double Click to Browse Truck - Unit Table")
        ToolTip.SetToolTip(txtOwnId, "Enter Truck - Unit Owner ID. Press F5 or Double Click to Browse Truck - Unit Owner Table")
        ToolTip.SetToolTip(txtDriverId, "Enter Driver ID. Press F5 or Double Click to Browse Driver Table")
        ToolTip.SetToolTip(txtPickFrom, "Enter Deduction or Other Pay description for printing")
        ToolTip.SetToolTip(CmbInvType, "Select Transaction Type")
        ToolTip.SetToolTip(C1DDrDate, "Enter Effective Transaction Date")
        ToolTip.SetToolTip(btnCheque, "Print Cheque")
        ToolTip.SetToolTip(btnSave, "Save Changes / Addition to Job Detail Record")
        ToolTip.SetToolTip(btnCancel, "Cancel Addition / Changes")

        ' Any mode other than "NEW" loads the existing record nDrAmtNum, including "VIEW".
        lNewRec = False
        If cMode.ToString = "VIEW" Then
            btnSave.Visible = False
            btnCheque.Visible = False
            btnCancel.Text = "E&xit"
        End If
        If cMode.ToString = "NEW" Then
            lNewRec = True
        End If

        LoadJobDetail()

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Reports the unchanged record number to the caller and returns DialogResult.No, which closes
    ''' the modal form without writing anything.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        SysVar.iDrAmtNum = nDrAmtNum
        DialogResult = DialogResult.No
    End Sub

    ''' <summary>
    ''' Writes the form to SysVar.TDrAmtTable. A new record is inserted with fixed defaults; an
    ''' existing one must first be found and locked. Then both cases share the same field writes,
    ''' Post and Unlock.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim nNum As Long = nDrAmtNum

        If lNewRec = True Then
            ' Takes the next DrAmt number from SysFunc before Insert so the key field is filled on
            ' the new row.
            nNum = SysFunc.ReturnNextDrAmtNum()
            SysVar.TDrAmtTable.Insert()
            SysVar.TDrAmtTable.PutInt64("DrAmtNum", nNum)
            SysVar.TDrAmtTable.PutString("DRStatus", "OPEN")
            SysVar.TDrAmtTable.PutString("JobNo", " ")
            SysVar.TDrAmtTable.PutBoolean("PayHourly", False)
            SysVar.TDrAmtTable.PutString("Currency", SysFunc.GetDefaultCurrency())
            SysVar.TDrAmtTable.PutDouble("AmtPaid", 0)
            SysVar.TDrAmtTable.PutDouble("Hours", 0)
            SysVar.TDrAmtTable.PutDouble("HourlyRate", 0)
            ' OutStand starts equal to the entered amount, with AmtPaid at 0, and is only set on
            ' insert; later edits of Amount leave it as is.
            SysVar.TDrAmtTable.PutDouble("OutStand", C1NAmount.Value)
            SysVar.TDrAmtTable.PutBoolean("Pay", True)

            ' Updated right away so later code on this form refers to the new record.
            nDrAmtNum = nNum
        Else
            ' Both a failed Find and a failed lock show the same message and leave without
            ' changes, so the caller gets no DialogResult and the form stays open.
            If Not SysVar.TDrAmtTable.Find("DRAMTNUM:" & nDrAmtNum, "DRAMT_DRAMTNUM", False, False) Then
                MsgBox("Job Detail Record Locked by Another User.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Job Detail Record")
                Exit Sub
            End If
            If Not DBFOpen.LockRecord(SysVar.TDrAmtTable, "Driver Payment Record") Then
                MsgBox("Job Detail record Locked by Another User.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Job Detail Record")
                Exit Sub
            End If
        End If
        ' Only the exact combo text "DEDUCTION" stores "D"; every other choice stores "O".
        If CmbInvType.Text.ToString.Trim = "DEDUCTION" Then
            SysVar.TDrAmtTable.PutString("InvType", "D")
        Else
            SysVar.TDrAmtTable.PutString("InvType", "O")
        End If
        SysVar.TDrAmtTable.PutBoolean("PayHourly", False)
        SysVar.TDrAmtTable.PutString("PickFrom", txtPickFrom.Text.ToString.Trim)
        SysVar.TDrAmtTable.PutString("Notes", txtDescription.Text.ToString.Trim)
        SysVar.TDrAmtTable.PutString("DriverId", txtDriverId.Text.ToString.Trim)
        SysVar.TDrAmtTable.PutString("UnitNo", txtUnitNo.Text.ToString.Trim)
        SysVar.TDrAmtTable.PutString("OwnId", txtOwnId.Text.ToString.Trim)
        SysVar.TDrAmtTable.PutDouble("Amount", C1NAmount.Value)
        ' A cleared date control is stored as null instead of a date.
        If Not C1DDrDate.ValueIsDbNull Then
            SysVar.TDrAmtTable.PutDateTime("DrDate", C1DDrDate.Value)
        Else
            SysVar.TDrAmtTable.PutNull("DrDate")
        End If
        ' Post commits the row and Unlock releases the lock on the current row. On insert no
        ' explicit lock was taken, yet Unlock is still called with the same row id.
        SysVar.TDrAmtTable.Post()
        SysVar.TDrAmtTable.Unlock(SysVar.TDrAmtTable.CurrentRow.RowId)
        ' The caller reads SysVar.iDrAmtNum to learn which record was saved; for a new record this
        ' is the freshly allocated number.
        SysVar.iDrAmtNum = nNum
        nNum = Nothing
        DialogResult = DialogResult.OK
    End Sub

    Private Sub txtDriverId_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDriverId.DoubleClick
        LookDriver()
    End Sub

    Private Sub txtDriverId_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDriverId.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookDriver()
        End If
    End Sub

    ''' <summary>
    ''' Blank IDs are accepted with the label cleared. An unknown ID shows a message and empties the
    ''' box without setting e.Cancel, so focus still leaves the field. The typed value is
    ''' upper-cased for the search, but the box keeps its original case.
    ''' </summary>
    Private Sub txtDriverId_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDriverId.Validating
        Dim [cChar] As String = txtDriverId.Text.ToString.Trim.ToUpper

        lblDriverName.ResetText()
        If [cChar].ToString.Length > 0 Then
            If [cChar].ToString.Length < 20 Then
                [cChar] = SysFunc.FillInSpace([cChar].ToString, 20)
            End If
            If Not SysVar.TDriverTable.Find("ID:" & SysFunc.PrepareStr([cChar].ToString), "DRIVER_ID", False, False) Then
                MsgBox("Driver ID Not on File!", MsgBoxStyle.Critical, "Driver ID Validation")
                txtDriverId.Clear()
            Else
                lblDriverName.Text = DBFOpen.GetStrData(SysVar.TDriverTable, "LastName").ToString().Trim & ", " & DBFOpen.GetStrData(SysVar.TDriverTable, "FirstName").ToString().Trim
            End If
        End If

        [cChar] = Nothing
    End Sub

    Private Sub txtOwnId_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOwnId.DoubleClick
        LookOwner()
    End Sub

    Private Sub txtOwnId_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtOwnId.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookOwner()
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the driver check. A valid owner also rebuilds the benefit text in lblOwnDed,
    ''' with the second benefit appended after the first.
    ''' </summary>
    Private Sub txtOwnId_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtOwnId.Validating
        Dim [cChar] As String = txtOwnId.Text.ToString.Trim.ToUpper

        lblOwner.ResetText()
        lblOwnDed.ResetText()
        If [cChar].ToString.Length > 0 Then
            If [cChar].ToString.Length < 20 Then
                [cChar] = SysFunc.FillInSpace([cChar].ToString, 20)
            End If
            If Not SysVar.TOwnerTable.Find("OWNID:" & SysFunc.PrepareStr([cChar].ToString), "OWNER_OWNID", False, False) Then
                MsgBox("Truck - Owner ID Not on File!", MsgBoxStyle.Critical, "Truc Owner ID Validation")
                txtOwnId.Text = ""
            Else
                lblOwner.Text = DBFOpen.GetStrData(SysVar.TOwnerTable, "Name").ToString().Trim
                If DBFOpen.GetStrData(SysVar.TOwnerTable, "BenefitDesc1").ToString().Trim.Length > 0 Then
                    lblOwnDed.Text = DBFOpen.GetStrData(SysVar.TOwnerTable, "BenefitDesc1").ToString().Trim & ":  " & Format(DBFOpen.GetDoubleData(SysVar.TOwnerTable, "BenefitAmt1"), "$###,###,##0.00")
                End If
                If DBFOpen.GetStrData(SysVar.TOwnerTable, "BenefitDesc2").ToString().Trim.Length > 0 Then
                    lblOwnDed.Text = lblOwnDed.Text & "       " & DBFOpen.GetStrData(SysVar.TOwnerTable, "BenefitDesc2").ToString().Trim & ":  " & Format(DBFOpen.GetDoubleData(SysVar.TOwnerTable, "BenefitAmt2"), "$###,###,##0.00")
                End If
            End If
        End If

        [cChar] = Nothing
    End Sub

    Private Sub txtUnitNo_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUnitNo.DoubleClick
        LookUnitNo()
    End Sub

    Private Sub txtUnitNo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUnitNo.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookUnitNo()
        End If
    End Sub

    ''' <summary>
    ''' A valid unit number also copies the truck's owner ID into txtOwnId when one is stored.
    ''' lblOwner is not refreshed here; it updates only when txtOwnId itself is validated.
    ''' </summary>
    Private Sub txtUnitNo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtUnitNo.Validating
        Dim [cChar] As String = txtUnitNo.Text.ToString.Trim.ToUpper

        lblUnitNo.ResetText()
        If [cChar].ToString.Length > 0 Then
            If [cChar].ToString.Length < 12 Then
                [cChar] = SysFunc.FillInSpace([cChar].ToString, 12)
            End If
            If Not SysVar.TTruckTable.Find("UNITNO:" & SysFunc.PrepareStr([cChar].ToString), "TRUCK_UNITNO", False, False) Then
                MsgBox("Truck - Unit Number Not on File!", MsgBoxStyle.Critical, "Truck - Unit Number Validation")
                txtUnitNo.Text = ""
            Else
                lblUnitNo.Text = DBFOpen.GetStrData(SysVar.TTruckTable, "Model").ToString().Trim & "  " & DBFOpen.GetStrData(SysVar.TTruckTable, "PlateNo").ToString().Trim
                If DBFOpen.GetStrData(SysVar.TTruckTable, "OwnId").ToString().Trim.Length > 0 Then
                    txtOwnId.Text = DBFOpen.GetStrData(SysVar.TTruckTable, "OwnId").ToString().Trim
                End If
            End If
        End If
        [cChar] = Nothing
    End Sub

    ''' <summary>
    ''' Before the first print, the cheque layout file is copied from the program folder into the
    ''' data folder, since PrintChequeHeader loads it from there.
    ''' </summary>
    Private Sub btnCheque_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheque.Click
        If Not File.Exists(SysVar.iDataFilePath & "CHEQ_JALDANIX.XML") Then
            File.Copy(Application.StartupPath & "\CHEQ_JALDANIX.XML", SysVar.iDataFilePath & "CHEQ_JALDANIX.XML")
        End If
        PrintCheque()
        Application.DoEvents()
        ' Printing always ends in a save. On success that returns DialogResult.OK and closes the
        ' form, so a printed cheque is never left unsaved.
        btnSave_Click(sender, e)
    End Sub

    Private Sub CmbInvType_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CmbInvType.Validating
        If cMode.ToString <> "VIEW" Then
            If CmbInvType.Text.ToString.Trim = "DEDUCTION" Then
            Else
            End If
        End If
    End Sub


    ''' <summary>
    ''' Builds the cheque as one page of directly placed text in Pdoc: header fields first, then two
    ''' summary tables. The page is shown in PreviewNew and Pdoc is cleared again so the next print
    ''' starts empty.
    ''' </summary>
    Private Sub PrintCheque()
        Pdoc.Clear()
        Pdoc.AllowNonReflowableDocs = True

        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"

        Pdoc.Style.FontName = "Times New Roman"

        ' PrintChequeHeader and PrintCheqDetail only draw between StartDoc and EndDoc, so this
        ' order is required.
        Pdoc.StartDoc()
        PrintChequeHeader()
        PrintCheqDetail()
        Pdoc.EndDoc()

        Dim oPrevFrm As PreviewNew = New PreviewNew(Pdoc, "Print Cheque", True)
        oPrevFrm.Show(Me)
        oPrevFrm.Dispose()
        Pdoc.Clear()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Loads the "CHEQUE_DATE" report definition only to read field positions, then draws date,
    ''' amount in words, numeric amount and payee address onto Pdoc at those positions.
    ''' </summary>
    Private Sub PrintChequeHeader()
        Dim [cChar] As String = ""
        Dim cChar1 As String
        Dim nAmount As Double
        Dim dDrDate As Date
        Dim nTop As Double
        Dim nLeft As Double = 0
        Dim fontSmall As Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        Dim fontLarge As Font = New Font("TIMES NEW ROMAN", 10, FontStyle.Bold)

        ' C1RepCheq is reused for each print; oC1Rep just refers to it, so the New instance
        ' created on the next line is replaced right away.
        C1RepCheq.Load(SysVar.iDataFilePath & "CHEQ_JALDANIX.XML", "CHEQUE_DATE")
        Dim oC1Rep As New C1Report
        oC1Rep = C1RepCheq

        nAmount = C1NAmount.Value
        ' Rounded to cents so the words and the figures describe the same value. Example: 1234.567
        ' becomes 1234.57, printed as "1,234.57".
        nAmount = Math.Round(nAmount, 2)
        ' A cleared date prints as today's date, while the saved record keeps a null date.
        If Not C1DDrDate.ValueIsDbNull Then
            dDrDate = C1DDrDate.Value
        Else
            dDrDate = Now.Date
        End If
        ' Report field positions are in twips, 1440 per inch. The 575-twip offset is added before
        ' converting. Example: Top 1000 gives (1000 + 575) / 1440 = 1.09375 inches.
        nTop = (CDbl(oC1Rep.Fields("CHEQUEDATE").Top) + 575) / 1440
        nLeft = (CDbl(oC1Rep.Fields("CHEQUEDATE").Left) + 575) / 1440
        Pdoc.Style.Font = fontLarge
        Pdoc.RenderDirectText(nLeft, nTop, Format(dDrDate.Date, "MMM dd, yyyy"), 2, 0.2, Pdoc.Style)
        Pdoc.Style.Font = fontSmall
        Pdoc.Style.TextAlignHorz = AlignHorzEnum.Left
        ' DollText.Write_Num turns the rounded amount into text, drawn left-aligned in a box 6.81
        ' wide.
        cChar1 = DollText.Write_Num(nAmount).ToString.Trim
        nTop = (CDbl(oC1Rep.Fields("WRITE_DOLL").Top) + 575) / 1440
        nLeft = (CDbl(oC1Rep.Fields("WRITE_DOLL").Left) + 575) / 1440
        Pdoc.RenderDirectText(nLeft, nTop, cChar1.ToString.Trim, 6.81, 0.2, Pdoc.Style)

        Pdoc.Style.Font = fontLarge
        nTop = (CDbl(oC1Rep.Fields("AMOUNT_NUM").Top) + 575) / 1440
        nLeft = (CDbl(oC1Rep.Fields("AMOUNT_NUM").Left) + 575) / 1440
        Pdoc.RenderDirectText(nLeft, nTop, Format(nAmount, "###,###,##0.00"), 0.75, 0.2, Pdoc.Style)

        ' The payee comes from the current text box, not from the stored record, so unsaved edits
        ' appear on the cheque. The owner branch searches even when the ID is blank, while the
        ' driver branch skips a blank ID.
        If cWhich = "OWNER" Then
            [cChar] = txtOwnId.Text.ToString.Trim
            If [cChar].ToString.Length < 20 Then
                [cChar] = SysFunc.FillInSpace([cChar].ToString, 20)
            End If
            If SysVar.TOwnerTable.Find("OWNID:" & SysFunc.PrepareStr([cChar].ToString), "OWNER_OWNID", False, False) Then
                nTop = (CDbl(oC1Rep.Fields("PAYEE").Top) + 575) / 1440
                nLeft = (CDbl(oC1Rep.Fields("PAYEE").Left) + 575) / 1440
                ' Refreshes lblOwner because PrintCheqDetail, which runs next, prints its text.
                lblOwner.Text = DBFOpen.GetStrData(SysVar.TOwnerTable, "Name").ToString().Trim
                Pdoc.RenderDirectText(nLeft, nTop, DBFOpen.GetStrData(SysVar.TOwnerTable, "Name").ToString().Trim, 2.78, 0.2, Pdoc.Style)
                nTop = (CDbl(oC1Rep.Fields("ADDRESS1").Top) + 575) / 1440
                nLeft = (CDbl(oC1Rep.Fields("ADDRESS1").Left) + 575) / 1440
                Pdoc.RenderDirectText(nLeft, nTop, DBFOpen.GetStrData(SysVar.TOwnerTable, "Addr1").ToString().Trim, 2.78, 0.2, Pdoc.Style)
                ' The second address line is drawn only when non-blank, and CITYPROV keeps its own
                ' fixed position either way.
                If DBFOpen.GetStrData(SysVar.TOwnerTable, "Addr2").ToString().Trim.Length > 0 Then
                    nTop = (CDbl(oC1Rep.Fields("ADDRESS2").Top) + 575) / 1440
                    nLeft = (CDbl(oC1Rep.Fields("ADDRESS2").Left) + 575) / 1440
                    Pdoc.RenderDirectText(nLeft, nTop, DBFOpen.GetStrData(SysVar.TOwnerTable, "Addr2").ToString().Trim, 2.78, 0.2, Pdoc.Style)
                End If
                ' City, province and postal code are combined by SysFunc.CityProv into the single
                ' line drawn at CITYPROV.
                cChar1 = SysFunc.CityProv(DBFOpen.GetStrData(SysVar.TOwnerTable, "City").ToString(), DBFOpen.GetStrData(SysVar.TOwnerTable, "Province").ToString(), DBFOpen.GetStrData(SysVar.TOwnerTable, "PostalCode").ToString())
                nTop = (CDbl(oC1Rep.Fields("CITYPROV").Top) + 575) / 1440
                nLeft = (CDbl(oC1Rep.Fields("CITYPROV").Left) + 575) / 1440
                Pdoc.RenderDirectText(nLeft, nTop, cChar1.ToString.Trim, 2.78, 0.2, Pdoc.Style)
            End If
        Else
            [cChar] = txtDriverId.Text.ToString.Trim
            If [cChar].ToString.Length > 0 Then
                If [cChar].ToString.Length < 20 Then
                    [cChar] = SysFunc.FillInSpace([cChar].ToString, 20)
                End If
                If SysVar.TDriverTable.Find("ID:" & SysFunc.PrepareStr([cChar].ToString), "DRIVER_ID", False, False) Then
                    nTop = (CDbl(oC1Rep.Fields("PAYEE").Top) + 575) / 1440
                    nLeft = (CDbl(oC1Rep.Fields("PAYEE").Left) + 575) / 1440
                    Pdoc.RenderDirectText(nLeft, nTop, DBFOpen.GetStrData(SysVar.TDriverTable, "LastName").ToString().Trim & ", " & DBFOpen.GetStrData(SysVar.TDriverTable, "FirstName").ToString().Trim, 2.78, 0.2, Pdoc.Style)
                    nTop = (CDbl(oC1Rep.Fields("ADDRESS1").Top) + 575) / 1440
                    nLeft = (CDbl(oC1Rep.Fields("ADDRESS1").Left) + 575) / 1440
                    Pdoc.RenderDirectText(nLeft, nTop, DBFOpen.GetStrData(SysVar.TDriverTable, "Addr1").ToString().Trim, 2.78, 0.2, Pdoc.Style)
                    If DBFOpen.GetStrData(SysVar.TDriverTable, "Addr2").ToString().Trim.Length > 0 Then
                        nTop = (CDbl(oC1Rep.Fields("ADDRESS2").Top) + 575) / 1440
                        nLeft = (CDbl(oC1Rep.Fields("ADDRESS2").Left) + 575) / 1440
                        Pdoc.RenderDirectText(nLeft, nTop, DBFOpen.GetStrData(SysVar.TDriverTable, "Addr2").ToString().Trim, 2.78, 0.2, Pdoc.Style)
                    End If
                    cChar1 = SysFunc.CityProv(DBFOpen.GetStrData(SysVar.TDriverTable, "City").ToString(), DBFOpen.GetStrData(SysVar.TDriverTable, "Province").ToString(), DBFOpen.GetStrData(SysVar.TDriverTable, "PostalCode").ToString())
                    nTop = (CDbl(oC1Rep.Fields("CITYPROV").Top) + 575) / 1440
                    nLeft = (CDbl(oC1Rep.Fields("CITYPROV").Left) + 575) / 1440
                    Pdoc.RenderDirectText(nLeft, nTop, cChar1.ToString.Trim, 2.78, 0.2, Pdoc.Style)
                End If
            End If
        End If
        cChar1 = Nothing
        dDrDate = Nothing
        nTop = Nothing
        nLeft = Nothing
        nAmount = Nothing
        fontLarge = Nothing
        [cChar] = Nothing
        oC1Rep = Nothing
    End Sub

    ''' <summary>
    ''' Builds two identical summary tables: a header row naming the payee type, a row with payee
    ''' name and amount, and a third row with the notes, or the pick-from text when notes are blank.
    ''' The payee name comes from lblOwner or lblDriverName, so these labels must already be filled.
    ''' </summary>
    Private Sub PrintCheqDetail()
        Dim x As Integer = 0

        Dim rt As New RenderTable(Pdoc)
        rt.CellStyle.Padding.All = "1mm"
        rt.Style.FontSize = 9
        ' Rows 0 to 5 form a group marked as page header.
        rt.RowGroups(0, 6).Header = TableHeaderEnum.Page
        rt.Rows(0).Style.TextColor = Color.Black
        rt.Rows(0).Style.BackColor = Color.LightGray
        rt.Style.GridLines.All = LineDef.Default
        rt.Style.GridLines.Horz = LineDef.Default
        rt.Style.GridLines.Vert = LineDef.Default
        rt.Cols(0).Width = 6
        rt.Cols(1).Width = 0.1
        If cWhich = "OWNER" Then
            rt.Cells(0, 0).Text = "PAID TO OWNER"
        Else
            rt.Cells(0, 0).Text = "PAID TO DRIVER"
        End If
        rt.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        rt.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        rt.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)
        rt.Rows(0).Style.FontBold = True
        ' x tracks the next free row; it ends at 2 or 3 depending on whether a notes or pick-from
        ' row was added.
        x = 1
        If cWhich = "OWNER" Then
            rt.Cells(x, 0).Text = lblOwner.Text.ToString.Trim & "    " & Format(C1NAmount.Value, "$###,###,##0.00")
        Else
            rt.Cells(x, 0).Text = lblDriverName.Text.ToString.Trim & "    " & Format(C1NAmount.Value, "$###,###,##0.00")
        End If
        x = x + 1
        If txtDescription.Text.ToString.Trim.Length > 0 Then
            rt.Cells(x, 0).Text = txtDescription.Text.ToString.Trim
            x = x + 1
        Else
            If txtPickFrom.Text.ToString.Trim.Length > 0 Then
                rt.Cells(x, 0).Text = txtPickFrom.Text.ToString.Trim
                x = x + 1
            End If
        End If

        ' Second copy of the same table, drawn lower on the page by RenderDirect below.
        Dim rt1 As New RenderTable(Pdoc)
        rt1.CellStyle.Padding.All = "1mm"
        rt1.Style.FontSize = 9
        rt1.RowGroups(0, 6).Header = TableHeaderEnum.Page
        rt1.Rows(0).Style.TextColor = Color.Black
        rt1.Rows(0).Style.BackColor = Color.LightGray
        rt1.Style.GridLines.All = LineDef.Default
        rt1.Style.GridLines.Horz = LineDef.Default
        rt1.Style.GridLines.Vert = LineDef.Default
        rt1.Cols(0).Width = 6
        rt1.Cols(1).Width = 0.1
        If cWhich = "OWNER" Then
            rt1.Cells(0, 0).Text = "PAID TO OWNER"
        Else
            rt1.Cells(0, 0).Text = "PAID TO DRIVER"
        End If
        rt1.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        rt1.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        rt1.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)
        rt1.Rows(0).Style.FontBold = True
        x = 1
        If cWhich = "OWNER" Then
            rt1.Cells(x, 0).Text = lblOwner.Text.ToString.Trim & "    " & Format(C1NAmount.Value, "$###,###,##0.00")
        Else
            rt1.Cells(x, 0).Text = lblDriverName.Text.ToString.Trim & "    " & Format(C1NAmount.Value, "$###,###,##0.00")
        End If
        x = x + 1
        If txtDescription.Text.ToString.Trim.Length > 0 Then
            rt1.Cells(x, 0).Text = txtDescription.Text.ToString.Trim
            x = x + 1
        Else
            If txtPickFrom.Text.ToString.Trim.Length > 0 Then
                rt1.Cells(x, 0).Text = txtPickFrom.Text.ToString.Trim
                x = x + 1
            End If
        End If
        ' The vertical positions of both tables depend on whether the license code equals this one
        ' value: 3.84 and 7.31 inches for that code, 3.9 and 7.38 otherwise.
        If SysVar.iLicCode.ToString.Trim.ToUpper = "G432CG65HA761265" Then
            Pdoc.RenderDirect(0.28, 3.84, rt)
            Pdoc.RenderDirect(0.28, 7.31, rt1)
        Else
            Pdoc.RenderDirect(0.28, 3.9, rt)
            Pdoc.RenderDirect(0.28, 7.38, rt1)
        End If
        x = 0
        rt = Nothing
        rt1 = Nothing
    End Sub
End Class
