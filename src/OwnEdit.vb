''' <summary>
''' Dialog form that adds a new truck owner record to SysVar.TOwnerTable or edits an existing one,
''' returning the saved ID through SysVar.iRetVal. The caller builds it with the ID and new-record
''' flag, and the Load handler then sets tooltips and upper-case input before calling LoadOwnRec to
''' fill the fields with defaults or with the stored record. Save either inserts a row or re-finds
''' and locks the existing one, writes every field, posts and unlocks. The lAddErr flag is shared
''' state: txtOwnId_Validating sets it and btnSave_Click refuses to save while it is True. Cancel
''' clears iRetVal and closes with DialogResult.No.
''' </summary>
Public Class OwnEdit
    ''' <summary>
    ''' Owner ID passed in by the caller; in edit mode it is trimmed, upper-cased and padded before
    ''' each lookup, so it is reassigned here.
    ''' </summary>
    Dim cOwnId As String
    ''' <summary>
    ''' True when the form adds a record; chooses blank defaults in LoadOwnRec and Insert instead of
    ''' Find plus lock in btnSave_Click.
    ''' </summary>
    Dim lNewOwn As Boolean

    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Use this overload for real work, since the parameterless one leaves cOwnId Nothing and
    ''' lNewOwn False, which would make LoadOwnRec call Trim on Nothing. Because ToString is called
    ''' on cCode, a Nothing code throws here.
    ''' </summary>
    Friend Sub New(ByVal cCode As String, ByVal lNew As Boolean)
        Me.New()
        cOwnId = cCode.ToString
        lNewOwn = lNew
    End Sub

    ''' <summary>
    ''' Set by txtOwnId_Validating when the typed ID is blank or already on file; btnSave_Click
    ''' shows an error instead of saving while it is True.
    ''' </summary>
    Dim lAddErr As Boolean

    ''' <summary>
    ''' Sets up the phone masks, then fills the controls: blanks with BC and Canada defaults for a
    ''' new owner, or the stored values when the padded ID is found. If the lookup fails in edit
    ''' mode the controls keep their designer values and the ID box stays enabled.
    ''' </summary>
    Private Sub LoadOwnRec()
        lAddErr = False
        'set owners phone formats
        TdbPhone.MaxLength = 14
        TdbPhone.EditMask = "(999) 999-9999"
        TdbPhone.MaskInfo.SaveLiterals = False
        ' The same setup is repeated for fax and contact phone; 14 is the length of the mask,
        ' counting 1 + 3 + 1 + 1 + 3 + 1 + 4 characters.
        tdbFax.MaxLength = 14
        tdbFax.EditMask = "(999) 999-9999"
        tdbFax.MaskInfo.SaveLiterals = False
        tdbContPhone.MaxLength = 14
        tdbContPhone.EditMask = "(999) 999-9999"
        tdbContPhone.MaskInfo.SaveLiterals = False

        If lNewOwn = True Then
            txtOwnId.Text = ""
            txtName.Text = ""
            txtAddr1.Text = ""
            txtAddr2.Text = ""
            txtCity.Text = ""
            txtProvince.Text = "BC"
            txtPostalCode.Text = ""
            tdbFax.Clear()
            txtContact.Text = ""
            txtEMail.Text = ""
            txtBenefitDesc1.Text = ""
            txtBenefitDesc2.Text = ""
            txtCountry.Text = "Canada"
            C1NBenefitAmt1.Value = 0
            tdbContPhone.Clear()
            TdbPhone.Clear()
            C1NHourRate.Value = 0
            C1NBenefitAmt2.Value = 0
        Else
            'pad the ID with trailing spaces for the Master file seek
            cOwnId = cOwnId.ToString.Trim.ToUpper
            ' For example "ab12" becomes "AB12", has length 4, and so goes through FillInSpace
            ' with 20 so the key matches the form used by the OWNER_OWNID index lookup.
            If cOwnId.ToString.Length < 20 Then
                cOwnId = SysFunc.FillInSpace(cOwnId.ToString, 20)
            End If
            If SysVar.TOwnerTable.Find("OWNID:" & SysFunc.PrepareStr(cOwnId.ToString), "OWNER_OWNID", False, False) = True Then
                txtOwnId.Text = DBFOpen.GetStrData(SysVar.TOwnerTable, "OwnId").ToString.Trim
                txtName.Text = DBFOpen.GetStrData(SysVar.TOwnerTable, "Name").ToString.Trim
                txtAddr1.Text = DBFOpen.GetStrData(SysVar.TOwnerTable, "Addr1").ToString.Trim
                txtAddr2.Text = DBFOpen.GetStrData(SysVar.TOwnerTable, "Addr2").ToString.Trim
                txtCity.Text = DBFOpen.GetStrData(SysVar.TOwnerTable, "City").ToString.Trim
                txtProvince.Text = DBFOpen.GetStrData(SysVar.TOwnerTable, "Province").ToString.Trim
                txtPostalCode.Text = DBFOpen.GetStrData(SysVar.TOwnerTable, "PostalCode").ToString.Trim
                C1NHourRate.Value = DBFOpen.GetDoubleData(SysVar.TOwnerTable, "HourRate")
                TdbPhone.Value = DBFOpen.GetStrData(SysVar.TOwnerTable, "Phone").ToString.Trim
                tdbFax.Value = DBFOpen.GetStrData(SysVar.TOwnerTable, "Fax").ToString.Trim
                txtContact.Text = DBFOpen.GetStrData(SysVar.TOwnerTable, "Contact").ToString.Trim
                txtEMail.Text = DBFOpen.GetStrData(SysVar.TOwnerTable, "EMail").ToString.Trim
                txtBenefitDesc1.Text = DBFOpen.GetStrData(SysVar.TOwnerTable, "BenefitDesc1").ToString.Trim
                txtBenefitDesc2.Text = DBFOpen.GetStrData(SysVar.TOwnerTable, "BenefitDesc2").ToString.Trim
                tdbContPhone.Value = DBFOpen.GetStrData(SysVar.TOwnerTable, "ContPhone").ToString.Trim
                txtCountry.Text = DBFOpen.GetStrData(SysVar.TOwnerTable, "Country").ToString.Trim
                C1NBenefitAmt1.Value = DBFOpen.GetDoubleData(SysVar.TOwnerTable, "BenefitAmt1")
                C1NBenefitAmt2.Value = DBFOpen.GetDoubleData(SysVar.TOwnerTable, "BenefitAmt2")
                ' The ID is the lookup key, so it is locked in edit mode, which also keeps its
                ' Validating duplicate check from firing against the record itself.
                txtOwnId.Enabled = False
                txtName.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets the per-form state so nothing from this record carries into reuse of the instance.
    ''' </summary>
    Private Sub OwnEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        cOwnId = Nothing
        lNewOwn = False
        lAddErr = False
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Turns Enter into Tab so Enter moves to the next control; marking it handled keeps Enter from
    ''' also acting on the focused control.
    ''' </summary>
    Private Sub OwnEdit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub OwnEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtOwnId, "Enter Unique Truck Owner ID")
        ToolTip.SetToolTip(txtName, "Truck Owner Name")
        ToolTip.SetToolTip(txtAddr1, "Mailing Address Line 1")
        ToolTip.SetToolTip(txtAddr2, "Mailing Address Line 2")
        ToolTip.SetToolTip(txtCity, "Mailing City")
        ToolTip.SetToolTip(txtProvince, "Mailing Province")
        ToolTip.SetToolTip(txtPostalCode, "Mailing Postal Code")
        ToolTip.SetToolTip(TdbPhone, "Telephone Number")
        ToolTip.SetToolTip(tdbFax, "Owner FAX Number")
        ToolTip.SetToolTip(txtEMail, "Owner - E-Mail Address")
        ToolTip.SetToolTip(txtContact, "Truck Owner Contact Name")
        ToolTip.SetToolTip(txtBenefitDesc1, "Enter Truck Owner Benefit Description 1")
        ToolTip.SetToolTip(txtBenefitDesc2, "Enter Truck Owner Benefit Description 2")
        ToolTip.SetToolTip(tdbContPhone, "Truck Owner - Contact Telephone Number")
        ToolTip.SetToolTip(txtCountry, "Mailing Address - Country")
        ToolTip.SetToolTip(C1NHourRate, "Enter Amount Charged per hour by Owner")
        ToolTip.SetToolTip(C1NBenefitAmt1, "Enter Default Benefit Amount 1")
        ToolTip.SetToolTip(C1NBenefitAmt2, "Enter Default Benefit Amount 2")
        ToolTip.SetToolTip(btnSave, "Save Truck Owner Record and Exit")
        ToolTip.SetToolTip(btnCancel, "Close and Exit Truck Owner Edit Screen")
        ' Upper-casing the ID as it is typed matches the ToUpper used on every lookup and on save.
        txtOwnId.CharacterCasing = CharacterCasing.Upper
        txtProvince.CharacterCasing = CharacterCasing.Upper
        txtPostalCode.CharacterCasing = CharacterCasing.Upper
        ' Called last so the masks and casing are in place before values are loaded.
        LoadOwnRec()
    End Sub

    ''' <summary>
    ''' An empty iRetVal tells the caller nothing was saved.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        SysVar.iRetVal = ""
        Me.DialogResult = Windows.Forms.DialogResult.No
    End Sub

    ''' <summary>
    ''' New records go to Insert; existing ones must be found again and locked, because another
    ''' lookup such as validation may have moved the table's current row since loading.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If lAddErr = True Then
            MsgBox("Error in Truck Owner ID.  Please Re-Enter Owner ID", MsgBoxStyle.Critical, "Add Truck Owner Record")
        Else
            If lNewOwn = True Then
                SysVar.TOwnerTable.Insert()
            Else
                'lock record and update information
                cOwnId = cOwnId.ToString.Trim.ToUpper
                If cOwnId.ToString.Length < 20 Then
                    cOwnId = SysFunc.FillInSpace(cOwnId.ToString, 20)
                End If
                ' A failed Find leaves the current row unknown, so the save stops here rather than
                ' writing over another row.
                If SysVar.TOwnerTable.Find("OWNID:" & SysFunc.PrepareStr(cOwnId.ToString), "OWNER_OWNID", False, False) = False Then
                    MsgBox("Truck Owner Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Truck Owner Record")
                    Exit Sub
                Else
                    If DBFOpen.LockRecord(SysVar.TOwnerTable, "Truck Owner Record") = False Then
                        MsgBox("Truck Owner Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Truck Owner Record")
                        Exit Sub
                    End If
                End If
            End If
            ' Both paths reach here with the target row current, either freshly inserted or found
            ' and locked; the ID is stored trimmed and upper-case.
            SysVar.TOwnerTable.PutString("OwnId", txtOwnId.Text.ToString.Trim.ToUpper)
            SysVar.TOwnerTable.PutString("Name", txtName.Text.ToString)
            SysVar.TOwnerTable.PutString("Addr1", txtAddr1.Text.ToString)
            SysVar.TOwnerTable.PutString("Addr2", txtAddr2.Text.ToString)
            SysVar.TOwnerTable.PutString("City", txtCity.Text.ToString)
            SysVar.TOwnerTable.PutString("PostalCode", txtPostalCode.Text.ToString)
            SysVar.TOwnerTable.PutString("Province", txtProvince.Text.ToString)
            SysVar.TOwnerTable.PutString("Phone", TdbPhone.Value.ToString)
            SysVar.TOwnerTable.PutString("Fax", tdbFax.Value.ToString)
            SysVar.TOwnerTable.PutString("Contact", txtContact.Text.ToString)
            SysVar.TOwnerTable.PutString("EMail", txtEMail.Text.ToString)
            SysVar.TOwnerTable.PutString("BenefitDesc1", txtBenefitDesc1.Text.ToString)
            SysVar.TOwnerTable.PutString("BenefitDesc2", txtBenefitDesc2.Text.ToString)
            SysVar.TOwnerTable.PutString("ContPhone", tdbContPhone.Value.ToString)
            SysVar.TOwnerTable.PutString("Country", txtCountry.Text.ToString)
            SysVar.TOwnerTable.PutDouble("BenefitAmt1", CDbl(C1NBenefitAmt1.Value))
            SysVar.TOwnerTable.PutDouble("BenefitAmt2", CDbl(C1NBenefitAmt2.Value))
            SysVar.TOwnerTable.PutDouble("HourRate", CDbl(C1NHourRate.Value))
            ' Post commits the field values, and then the current row is unlocked, releasing the
            ' lock taken above for an edit.
            SysVar.TOwnerTable.Post()
            SysVar.TOwnerTable.Unlock(SysVar.TOwnerTable.CurrentRow.RowId)
            ' The caller reads the saved ID from iRetVal after seeing DialogResult.OK.
            SysVar.iRetVal = txtOwnId.Text.ToString
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' Runs only for a new owner, since the box is disabled in edit mode, and checks that the ID is
    ''' present and not already on file.
    ''' </summary>
    Private Sub txtOwnId_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtOwnId.Validating
        Dim cValue As String = txtOwnId.Text.ToString.Trim.ToUpper
        lAddErr = False

        'check for valid id
        If cValue.ToString.Length > 0 Then
            If cValue.ToString.Length < 20 Then
                cValue = SysFunc.FillInSpace(cValue.ToString, 20)
            End If
            If SysVar.TOwnerTable.Find("OWNID:" & SysFunc.PrepareStr(cValue.ToString), "OWNER_OWNID", False, False) = True Then
                lAddErr = True
                MsgBox("Owner ID Already on File. Please Enter a Unique Truck Owner ID!", MsgBoxStyle.Critical, "Truck Owner ID Validation")
                txtOwnId.Text = ""
                ' The duplicate ID is cleared and focus is held in the box; a blank ID only sets
                ' lAddErr, so focus can leave but saving stays blocked until a valid ID is
                ' entered.
                e.Cancel = True
            End If
        Else
            MsgBox("Blank Truck Owner ID. Please Enter a Unique Truck Owner ID!", MsgBoxStyle.Critical, "Truck Owner ID Validation")
            lAddErr = True
        End If
        cValue = Nothing
    End Sub

    ''' <summary>
    ''' When the main phone is filled and the contact phone is still empty, the phone is copied
    ''' across; an existing contact phone is never overwritten.
    ''' </summary>
    Private Sub TdbPhone_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TdbPhone.Validating
        'turn both to string
        Dim cContPhone As String = ""
        Dim cPhone As String = ""
        cContPhone = tdbContPhone.Value.ToString
        cPhone = TdbPhone.Value.ToString

        'if contact phone is blank, copy the phone number to it
        If cPhone.ToString.Trim.Length > 0 And cContPhone.ToString.Trim.Length = 0 Then
            tdbContPhone.Value = cPhone.ToString
        End If
        cPhone = Nothing
        cContPhone = Nothing
    End Sub
End Class
