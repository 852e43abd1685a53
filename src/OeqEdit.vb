''' <summary>
''' Add or edit form for one row of SysVar.TOtherEqTable. It reports back through DialogResult (OK
''' when saved, No when cancelled) and hands the saved unit number back in SysVar.iRetVal.
''' </summary>
Public Class OeqEdit
    Dim cUnitNo As String
    Dim lNewOeq As Boolean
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
        lNewOeq = lNew
    End Sub

    ''' <summary>
    ''' Clears the fields for a new other equipment or fills them from the other equipment table. If an existing unit
    ''' is not found, the fields keep their designer defaults.
    ''' </summary>
    Private Sub LoadOeqRec()
        lAddErr = False

        If lNewOeq = True Then
            txtUnitNo.Text = ""
            txtVIN.Text = ""
            txtSixId.Text = ""
            txtDescription.Text = ""
            txtMake.Text = ""
            txtModel.Text = ""
            C1NModelYear.Value = 0
            txtPlateNo.Text = ""
            txtRegNo.Text = ""
            txtDecal.Text = ""
            C1DInsFrom.Clear()
            C1DInsTo.Clear()
            C1DSafetyTo.Clear()
        Else
            ' Unit numbers are matched at their 12-character key width.
            cUnitNo = cUnitNo.ToString.Trim.ToUpper
            If cUnitNo.ToString.Length < 12 Then
                cUnitNo = SysFunc.FillInSpace(cUnitNo.ToString, 12)
            End If
            If SysVar.TOtherEqTable.Find("UNITNO:" & SysFunc.PrepareStr(cUnitNo.ToString), "OTHEREQ_UNITNO", False, False) = True Then
                txtUnitNo.Text = DBFOpen.GetStrData(SysVar.TOtherEqTable, "UnitNo").ToString.Trim
                txtVIN.Text = DBFOpen.GetStrData(SysVar.TOtherEqTable, "VIN").ToString.Trim
                txtSixId.Text = DBFOpen.GetStrData(SysVar.TOtherEqTable, "SixId").ToString.Trim
                txtDescription.Text = DBFOpen.GetStrData(SysVar.TOtherEqTable, "Description").ToString.Trim
                txtMake.Text = DBFOpen.GetStrData(SysVar.TOtherEqTable, "Make").ToString.Trim
                txtModel.Text = DBFOpen.GetStrData(SysVar.TOtherEqTable, "Model").ToString.Trim
                C1NModelYear.Value = DBFOpen.GetInt32Data(SysVar.TOtherEqTable, "ModelYear")
                txtPlateNo.Text = DBFOpen.GetStrData(SysVar.TOtherEqTable, "PlateNo").ToString.Trim
                txtRegNo.Text = DBFOpen.GetStrData(SysVar.TOtherEqTable, "RegNo").ToString.Trim
                txtDecal.Text = DBFOpen.GetStrData(SysVar.TOtherEqTable, "Decal").ToString.Trim
                LoadDate(C1DInsFrom, "InsFrom")
                LoadDate(C1DInsTo, "InsTo")
                LoadDate(C1DSafetyTo, "SafetyTo")
                ' The key cannot change on an existing other equipment. A disabled box is never validated,
                ' so its own unit number is not reported as a duplicate.
                txtUnitNo.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' A null date empties the box; otherwise the stored date is shown.
    ''' </summary>
    Private Sub LoadDate(ByVal oDate As C1.Win.C1Input.C1DateEdit, ByVal cField As String)
        If SysVar.TOtherEqTable.Get(cField).IsNull Then
            oDate.Clear()
        Else
            oDate.Value = SysVar.TOtherEqTable.Get(cField).Value
        End If
    End Sub

    ''' <summary>
    ''' A cleared date box is stored as null, not as a default date.
    ''' </summary>
    Private Sub SaveDate(ByVal oDate As C1.Win.C1Input.C1DateEdit, ByVal cField As String)
        If oDate.ValueIsDbNull Then
            SysVar.TOtherEqTable.PutNull(cField)
        Else
            SysVar.TOtherEqTable.PutDateTime(cField, oDate.Value)
        End If
    End Sub

    Private Sub OeqEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        cUnitNo = Nothing
        lNewOeq = False
        lAddErr = False
        GC.Collect()
    End Sub

    Private Sub OeqEdit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter moves to the next field like Tab. This depends on KeyPreview being on.
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub OeqEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtUnitNo, "Enter Unique Other Equipment Unit Number")
        ToolTip.SetToolTip(txtVIN, "Other Equipment VIN")
        ToolTip.SetToolTip(txtSixId, "Other Equipment Six ID")
        ToolTip.SetToolTip(C1DInsTo, "Insurance Expiry Date")
        ToolTip.SetToolTip(C1DSafetyTo, "Safety Expiry Date")
        ToolTip.SetToolTip(btnSave, "Save Other Equipment Record and Exit")
        ToolTip.SetToolTip(btnCancel, "Close and Exit Other Equipment Edit Screen")
        txtUnitNo.CharacterCasing = CharacterCasing.Upper
        txtVIN.CharacterCasing = CharacterCasing.Upper
        txtSixId.CharacterCasing = CharacterCasing.Upper
        LoadOeqRec()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        SysVar.iRetVal = ""
        Me.DialogResult = Windows.Forms.DialogResult.No
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' lAddErr is set only by txtUnitNo_Validating. It stops a blank or duplicate new unit from
        ' being inserted.
        If lAddErr = True Then
            MsgBox("Error in Other Equipment Unit Number.  Please Re-Enter Unit Number", MsgBoxStyle.Critical, "Add Other Equipment Record")
        Else
            If lNewOeq = True Then
                SysVar.TOtherEqTable.Insert()
            Else
                ' Seek the other equipment again so it is the current row before locking it.
                If SysVar.TOtherEqTable.Find("UNITNO:" & SysFunc.PrepareStr(cUnitNo.ToString), "OTHEREQ_UNITNO", False, False) = False Then
                    MsgBox("Other Equipment Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Other Equipment Record")
                    Exit Sub
                Else
                    If DBFOpen.LockRecord(SysVar.TOtherEqTable, "Other Equipment Record") = False Then
                        MsgBox("Other Equipment Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Other Equipment Record")
                        Exit Sub
                    End If
                End If
            End If
            SysVar.TOtherEqTable.PutString("UnitNo", txtUnitNo.Text.ToString.Trim.ToUpper)
            SysVar.TOtherEqTable.PutString("VIN", txtVIN.Text.ToString)
            SysVar.TOtherEqTable.PutString("SixId", txtSixId.Text.ToString)
            SysVar.TOtherEqTable.PutString("Description", txtDescription.Text.ToString)
            SysVar.TOtherEqTable.PutString("Make", txtMake.Text.ToString)
            SysVar.TOtherEqTable.PutString("Model", txtModel.Text.ToString)
            SysVar.TOtherEqTable.PutInt64("ModelYear", CLng(C1NModelYear.Value))
            SysVar.TOtherEqTable.PutString("PlateNo", txtPlateNo.Text.ToString)
            SysVar.TOtherEqTable.PutString("RegNo", txtRegNo.Text.ToString)
            SysVar.TOtherEqTable.PutString("Decal", txtDecal.Text.ToString)
            SaveDate(C1DInsFrom, "InsFrom")
            SaveDate(C1DInsTo, "InsTo")
            SaveDate(C1DSafetyTo, "SafetyTo")
            SysVar.TOtherEqTable.Post()
            SysVar.TOtherEqTable.Unlock(SysVar.TOtherEqTable.CurrentRow.RowId)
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
            If SysVar.TOtherEqTable.Find("UNITNO:" & SysFunc.PrepareStr(cValue.ToString), "OTHEREQ_UNITNO", False, False) = True Then
                lAddErr = True
                MsgBox("Unit Number Already on File. Please Enter a Unique Unit Number!", MsgBoxStyle.Critical, "Other Equipment Unit Number Validation")
                txtUnitNo.Text = ""
                e.Cancel = True
            End If
        Else
            MsgBox("Blank Unit Number. Please Enter a Unique Unit Number!", MsgBoxStyle.Critical, "Other Equipment Unit Number Validation")
            lAddErr = True
        End If
        cValue = Nothing
    End Sub

End Class
