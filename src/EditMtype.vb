' Dialog for adding a maintenance type record to TMTypeTable or editing an existing one. The
' constructor sets the code and the add-or-edit flag. Load then calls LoadMtypeRec, which in edit
' mode finds the record and shows its value. Validating sets lAddErr when the entry is blank or
' already on file, and Save refuses to write while that flag is set. The result goes back through
' iRetVal and DialogResult.
Imports System.Windows.Forms.LeftRightAlignment
Imports C1.Win.C1Input

Public Class EditMtype
    Dim cMaintType As String
    Dim lNewMType As Boolean
    Dim lAddErr As Boolean

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
    End Sub

    Friend Sub New(cCode As String, lNew As Boolean)
        Me.New()
        cMaintType = cCode.ToString
        lNewMType = lNew
    End Sub
    Private Sub LoadMtypeRec()

        lAddErr = False

        ' In add mode the box starts empty. In edit mode the code is trimmed, uppercased and
        ' passed through FillInSpace with 35 when shorter, matching the key built in Save and
        ' Validating. If no record is found, the box stays empty and editable.
        If lNewMType = True Then
            txtMaintType.Text = ""
        Else
            cMaintType = cMaintType.ToString.Trim.ToUpper
            If cMaintType.ToString.Length < 35 Then cMaintType = FillInSpace(cMaintType.ToString, 35)
            If TMTypeTable.Find("MAINTTYPE:" & PrepareStr(cMaintType.ToString), "MTYPE_MAINTTYPE", False, False) = True Then
                txtMaintType.Text = GetStrData(TMTypeTable, "MaintType").ToString.Trim
                txtMaintType.Enabled = False
            End If
        End If
    End Sub

    Private Sub btnSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSave.Click
        'SAVE

        If lAddErr = True Then
            MsgBox("Error in Maintenance Type Entered.  Please Re-Enter Maintenance Type", MsgBoxStyle.Critical, "Add Maintenance Type Record")
        Else
            If lNewMType = True Then
                ' Add mode inserts a row, and the PutString and Post below fill and commit it.
                TMTypeTable.Insert()
            Else
                cMaintType = cMaintType.ToString.Trim.ToUpper
                If cMaintType.ToString.Length < 35 Then cMaintType = FillInSpace(cMaintType.ToString, 35)
                ' Edit mode finds the row again and locks it before writing, so the write lands on
                ' the row for cMaintType; either failure shows the locked message and writes
                ' nothing.
                If TMTypeTable.Find("MAINTTYPE:" & PrepareStr(cMaintType.ToString), "MTYPE_MAINTTYPE", False, False) = False Then
                    MsgBox("Maintenance Type Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Maintenance Type Record")
                    Exit Sub
                Else
                    If LockRecord(TMTypeTable, "Maintenance Type Record") = False Then
                        MsgBox("Maintenance Type Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Maintenance Type Record")
                        Exit Sub
                    End If
                End If
            End If
            ' The value is stored trimmed and uppercased, and the row is unlocked by its RowId
            ' after Post.
            TMTypeTable.PutString("MaintType", txtMaintType.Text.ToString.Trim.ToUpper)
            TMTypeTable.Post()
            TMTypeTable.Unlock(TMTypeTable.CurrentRow.RowId)
            ' iRetVal hands the typed text to the caller; Cancel sets it to an empty string with
            ' DialogResult No.
            iRetVal = txtMaintType.Text.ToString
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel.Click
        iRetVal = ""
        Me.DialogResult = Windows.Forms.DialogResult.No
    End Sub

    Private Sub EditMtype_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Clears the mode fields when the form closes.
        cMaintType = Nothing
        lNewMType = False
        lAddErr = False
    End Sub

    Private Sub EditMtype_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            ' Marking the key handled and sending Tab makes Enter move to the next control.
            e.Handled = True
            System.Windows.Forms.SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub EditMtype_Load(sender As Object, e As EventArgs) Handles Me.Load
        ToolTip.SetToolTip(txtMaintType, "Enter a Unique Maintenance Type for Truck, Trailer and Other Equipment Maintenance Records")
        ToolTip.SetToolTip(btnSave, "Save Maintenance Type Record and Exit")
        ToolTip.SetToolTip(btnCancel, "Close and Exit Maintenance Type Edit Screen")

        ' Forcing upper case keeps typed text in line with the uppercased keys used for lookup and
        ' storage.
        txtMaintType.CharacterCasing = CharacterCasing.Upper
        LoadMtypeRec()
    End Sub

    Private Sub txtMaintType_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtMaintType.Validating
        Dim cCode As String = txtMaintType.Text.ToString.Trim.ToUpper
        lAddErr = False
        ' For example, " oil " becomes "OIL", is shorter than 35 so it goes through FillInSpace,
        ' and is then looked up. A match clears the box and cancels the focus change. A blank
        ' entry only sets lAddErr, so focus may leave but Save is refused.
        If cCode.ToString.Length > 0 Then
            If cCode.ToString.Length < 35 Then cCode = FillInSpace(cCode.ToString, 35)
            If TMTypeTable.Find("MAINTTYPE:" & PrepareStr(cCode.ToString), "MTYPE_MAINTTYPE", False, False) = True Then
                lAddErr = True
                MsgBox("Maintenance Type Already on File. Please Enter a Unique Maintenance Type!", MsgBoxStyle.Critical, "Maintenance Type Validation")
                txtMaintType.Text = ""
                e.Cancel = True
            End If
        Else
            MsgBox("Blank Maintenance Type. Please Enter a Unique Maintenance Type!", MsgBoxStyle.Critical, "Maintenance Type Validation")
            lAddErr = True
        End If

        cCode = Nothing

    End Sub
End Class
