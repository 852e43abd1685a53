''' <summary>
''' Add or edit form for one row of SysVar.TTruckTable. It reports back through DialogResult (OK
''' when saved, No when cancelled) and hands the saved unit number back in SysVar.iRetVal.
''' </summary>
Public Class TruckEdit
    Dim cUnitNo As String
    Dim lNewTruck As Boolean
    Dim lAddErr As Boolean

    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' cCode must not be Nothing, because calling ToString on Nothing throws.
    ''' </summary>
    Friend Sub New(ByVal cCode As String, ByVal lNew As Boolean)
        Me.New()
        cUnitNo = cCode.ToString
        lNewTruck = lNew
    End Sub

    ''' <summary>
    ''' Clears the fields for a new truck or fills them from the truck table. If an existing unit
    ''' is not found, the fields keep their designer defaults.
    ''' </summary>
    Private Sub LoadTruckRec()
        lAddErr = False

        If lNewTruck = True Then
            txtUnitNo.Text = ""
            txtVIN.Text = ""
            txtSixId.Text = ""
            txtMake.Text = ""
            txtModel.Text = ""
            C1NModelYear.Value = 0
            txtPlateNo.Text = ""
            txtRegNo.Text = ""
            txtDecal.Text = ""
            C1DDecalExpiry.Clear()
            C1DInsFrom.Clear()
            C1DInsTo.Clear()
            C1DSafetyTo.Clear()
            txtOwnId.Text = ""
        Else
            ' Unit numbers are matched at their 12-character key width.
            cUnitNo = cUnitNo.ToString.Trim.ToUpper
            If cUnitNo.ToString.Length < 12 Then
                cUnitNo = SysFunc.FillInSpace(cUnitNo.ToString, 12)
            End If
            If SysVar.TTruckTable.Find("UNITNO:" & SysFunc.PrepareStr(cUnitNo.ToString), "TRUCK_UNITNO", False, False) = True Then
                txtUnitNo.Text = DBFOpen.GetStrData(SysVar.TTruckTable, "UnitNo").ToString.Trim
                txtVIN.Text = DBFOpen.GetStrData(SysVar.TTruckTable, "VIN").ToString.Trim
                txtSixId.Text = DBFOpen.GetStrData(SysVar.TTruckTable, "SixId").ToString.Trim
                txtMake.Text = DBFOpen.GetStrData(SysVar.TTruckTable, "Make").ToString.Trim
                txtModel.Text = DBFOpen.GetStrData(SysVar.TTruckTable, "Model").ToString.Trim
                C1NModelYear.Value = DBFOpen.GetInt32Data(SysVar.TTruckTable, "ModelYear")
                txtPlateNo.Text = DBFOpen.GetStrData(SysVar.TTruckTable, "PlateNo").ToString.Trim
                txtRegNo.Text = DBFOpen.GetStrData(SysVar.TTruckTable, "RegNo").ToString.Trim
                txtDecal.Text = DBFOpen.GetStrData(SysVar.TTruckTable, "Decal").ToString.Trim
                LoadDate(C1DDecalExpiry, "DecalExpiry")
                LoadDate(C1DInsFrom, "InsFrom")
                LoadDate(C1DInsTo, "InsTo")
                LoadDate(C1DSafetyTo, "SafetyTo")
                txtOwnId.Text = DBFOpen.GetStrData(SysVar.TTruckTable, "OwnId").ToString.Trim
                ' The key cannot change on an existing truck. A disabled box is never validated,
                ' so its own unit number is not reported as a duplicate.
                txtUnitNo.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' A null date empties the box; otherwise the stored date is shown.
    ''' </summary>
    Private Sub LoadDate(ByVal oDate As C1.Win.C1Input.C1DateEdit, ByVal cField As String)
        If SysVar.TTruckTable.Get(cField).IsNull Then
            oDate.Clear()
        Else
            oDate.Value = SysVar.TTruckTable.Get(cField).Value
        End If
    End Sub

    ''' <summary>
    ''' A cleared date box is stored as null, not as a default date.
    ''' </summary>
    Private Sub SaveDate(ByVal oDate As C1.Win.C1Input.C1DateEdit, ByVal cField As String)
        If oDate.ValueIsDbNull Then
            SysVar.TTruckTable.PutNull(cField)
        Else
            SysVar.TTruckTable.PutDateTime(cField, oDate.Value)
        End If
    End Sub

    Private Sub LookOwner()
        ' The pick comes back through SysVar.iStrData and is only copied on OK.
        SysVar.iStrData = " "
        Dim oLook As New LookTrOwn(txtOwnId.Text.ToString)
        If oLook.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtOwnId.Text = SysVar.iStrData.ToString
        End If
        oLook.Dispose()
    End Sub

    Private Sub TruckEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        cUnitNo = Nothing
        lNewTruck = False
        lAddErr = False
        GC.Collect()
    End Sub

    Private Sub TruckEdit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter moves to the next field like Tab. This depends on KeyPreview being on.
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub TruckEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtUnitNo, "Enter Unique Truck Unit Number")
        ToolTip.SetToolTip(txtVIN, "Truck VIN")
        ToolTip.SetToolTip(txtSixId, "Truck Six ID")
        ToolTip.SetToolTip(C1DInsTo, "Insurance Expiry Date")
        ToolTip.SetToolTip(C1DSafetyTo, "Safety Expiry Date")
        ToolTip.SetToolTip(txtOwnId, "Truck Owner ID. Press F5 or Double Click to Browse Truck Owners")
        ToolTip.SetToolTip(btnSave, "Save Truck (Unit) Record and Exit")
        ToolTip.SetToolTip(btnCancel, "Close and Exit Truck (Unit) Edit Screen")
        txtUnitNo.CharacterCasing = CharacterCasing.Upper
        txtVIN.CharacterCasing = CharacterCasing.Upper
        txtSixId.CharacterCasing = CharacterCasing.Upper
        txtOwnId.CharacterCasing = CharacterCasing.Upper
        LoadTruckRec()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        SysVar.iRetVal = ""
        Me.DialogResult = Windows.Forms.DialogResult.No
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' lAddErr is set only by txtUnitNo_Validating. It stops a blank or duplicate new unit from
        ' being inserted.
        If lAddErr = True Then
            MsgBox("Error in Truck Unit Number.  Please Re-Enter Unit Number", MsgBoxStyle.Critical, "Add Truck Record")
        Else
            If lNewTruck = True Then
                SysVar.TTruckTable.Insert()
            Else
                ' Seek the truck again so it is the current row before locking it.
                If SysVar.TTruckTable.Find("UNITNO:" & SysFunc.PrepareStr(cUnitNo.ToString), "TRUCK_UNITNO", False, False) = False Then
                    MsgBox("Truck Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Truck Record")
                    Exit Sub
                Else
                    If DBFOpen.LockRecord(SysVar.TTruckTable, "Truck Record") = False Then
                        MsgBox("Truck Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Truck Record")
                        Exit Sub
                    End If
                End If
            End If
            SysVar.TTruckTable.PutString("UnitNo", txtUnitNo.Text.ToString.Trim.ToUpper)
            SysVar.TTruckTable.PutString("VIN", txtVIN.Text.ToString)
            SysVar.TTruckTable.PutString("SixId", txtSixId.Text.ToString)
            SysVar.TTruckTable.PutString("Make", txtMake.Text.ToString)
            SysVar.TTruckTable.PutString("Model", txtModel.Text.ToString)
            SysVar.TTruckTable.PutInt64("ModelYear", CLng(C1NModelYear.Value))
            SysVar.TTruckTable.PutString("PlateNo", txtPlateNo.Text.ToString)
            SysVar.TTruckTable.PutString("RegNo", txtRegNo.Text.ToString)
            SysVar.TTruckTable.PutString("Decal", txtDecal.Text.ToString)
            SaveDate(C1DDecalExpiry, "DecalExpiry")
            SaveDate(C1DInsFrom, "InsFrom")
            SaveDate(C1DInsTo, "InsTo")
            SaveDate(C1DSafetyTo, "SafetyTo")
            SysVar.TTruckTable.PutString("OwnId", txtOwnId.Text.ToString.Trim.ToUpper)
            SysVar.TTruckTable.Post()
            SysVar.TTruckTable.Unlock(SysVar.TTruckTable.CurrentRow.RowId)
            ' The caller reads the saved unit number from iRetVal. Cancel leaves it empty.
            SysVar.iRetVal = txtUnitNo.Text.ToString
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub txtUnitNo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtUnitNo.Validating
        Dim cValue As String = txtUnitNo.Text.ToString.Trim.ToUpper
        lAddErr = False

        If cValue.ToString.Length > 0 Then
            If cValue.ToString.Length < 12 Then
                cValue = SysFunc.FillInSpace(cValue.ToString, 12)
            End If
            ' A hit here means the unit is already on file. Clearing the box and setting e.Cancel
            ' keeps focus on the unit number until a new one is typed.
            If SysVar.TTruckTable.Find("UNITNO:" & SysFunc.PrepareStr(cValue.ToString), "TRUCK_UNITNO", False, False) = True Then
                lAddErr = True
                MsgBox("Unit Number Already on File. Please Enter a Unique Unit Number!", MsgBoxStyle.Critical, "Truck Unit Number Validation")
                txtUnitNo.Text = ""
                e.Cancel = True
            End If
        Else
            MsgBox("Blank Unit Number. Please Enter a Unique Unit Number!", MsgBoxStyle.Critical, "Truck Unit Number Validation")
            lAddErr = True
        End If
        cValue = Nothing
    End Sub

    Private Sub txtOwnId_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOwnId.DoubleClick
        LookOwner()
    End Sub

    Private Sub txtOwnId_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtOwnId.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookOwner()
        End If
    End Sub
End Class
