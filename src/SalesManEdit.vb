''' <summary>
''' Shows a dialog that adds a salesman record or edits one in the salesman table, with the mode
''' chosen by the constructor's flag. On Load the form sets tooltips and upper-casing and then calls
''' LoadSalesManRec. That method sets the input masks and either blanks the fields or fills them
''' from the row found by the trimmed, upper-cased, space-padded ID. Save looks the row up again
''' with the same padding rule, locks it, writes every field back, posts and unlocks. The ID's
''' Validating handler sets the error flag that Save checks first, and Save and Cancel report back
''' through DialogResult and the shared return value.
''' </summary>
Public Class SalesManEdit
    ''' <summary>
    ''' ID of the record to edit; LoadSalesManRec and btnSave_Click both rewrite it to its trimmed,
    ''' upper-cased, 20-wide key form before searching.
    ''' </summary>
    Private cSalesId As String
    ''' <summary>
    ''' True means add mode: fields start blank and Save calls Insert. False means the existing row
    ''' is found and locked.
    ''' </summary>
    Private iNewSalesMan As Boolean
    ''' <summary>
    ''' Set by txtSalesID_Validating when the ID is blank or already on file, cleared at the start
    ''' of LoadSalesManRec, and checked first by btnSave_Click.
    ''' </summary>
    Private lAddErr As Boolean

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Chains to the designer constructor first so the controls exist before the mode fields are
    ''' set.
    ''' </summary>
    Friend Sub New(ByVal cCode As String, ByVal lNew As Boolean)
        Me.New()
        cSalesId = cCode.ToString
        iNewSalesMan = lNew
    End Sub

    Private Sub LoadSalesManRec()
        lAddErr = False
        'Config Phone Numbers
        TdbPhone.MaxLength = 14
        TdbPhone.EditMask = "(999) 999-9999"
        ' With literals off, the Value read in btnSave_Click holds only the typed digits, not the
        ' parentheses, space or dash.
        TdbPhone.MaskInfo.SaveLiterals = False

        tdbFax.MaxLength = 14
        tdbFax.EditMask = "(999) 999-9999"
        tdbFax.MaskInfo.SaveLiterals = False

        TdbCellNum.MaxLength = 14
        TdbCellNum.EditMask = "(999) 999-9999"
        TdbCellNum.MaskInfo.SaveLiterals = False

        ' Eleven characters: nine digits plus the two dashes shown by the mask.
        TdbSINNo.MaxLength = 11
        TdbSINNo.EditMask = "999-999-999"
        TdbSINNo.MaskInfo.SaveLiterals = False

        ' Add mode: the ID stays enabled so txtSalesID_Validating can check it. Province defaults
        ' to BC and Active defaults to checked.
        If iNewSalesMan Then

            txtSalesID.Text = ""

            txtAddr1.Text = ""
            txtAddr2.Text = ""
            txtCity.Text = ""
            txtProvince.Text = "BC"
            txtPostalCode.Text = ""
            tdbFax.Clear()
            TdbPhone.Clear()
            TdbCellNum.Clear()
            TxtLastName.Text = ""
            txtFirstName.Text = ""
            txtEMail.Text = ""
            TdbSINNo.Clear()
            ChkActive.Checked = True
            C1DStartDate.Clear()

        Else
            ' The key is padded with spaces to 20 characters to match the index, e.g. "ab1 "
            ' becomes "AB1" followed by 17 spaces. IDs of 20 or more characters are left as they
            ' are.
            cSalesId = cSalesId.ToString.Trim.ToUpper
            If cSalesId.ToString.Length < 20 Then
                cSalesId = SysFunc.FillInSpace(cSalesId.ToString, 20)
            End If

            ' If no row matches, no message is shown, the controls keep their designer values and
            ' the ID box stays enabled.
            If TSalesManTable.Find("SALESID:" & SysFunc.PrepareStr(cSalesId.ToString), "SALESMAN_SALESID", False, False) Then
                txtSalesID.Text = DBFOpen.GetStrData(TSalesManTable, "SalesID").ToString.Trim

                txtAddr1.Text = DBFOpen.GetStrData(TSalesManTable, "Addr1").ToString.Trim
                txtAddr2.Text = DBFOpen.GetStrData(TSalesManTable, "Addr2").ToString.Trim
                txtCity.Text = DBFOpen.GetStrData(TSalesManTable, "City").ToString.Trim
                txtProvince.Text = DBFOpen.GetStrData(TSalesManTable, "Province").ToString.Trim
                txtPostalCode.Text = DBFOpen.GetStrData(TSalesManTable, "PostalCode").ToString.Trim
                TxtLastName.Text = DBFOpen.GetStrData(TSalesManTable, "LastName").ToString.Trim
                txtFirstName.Text = DBFOpen.GetStrData(TSalesManTable, "FirstName").ToString.Trim
                TdbSINNo.Value = DBFOpen.GetStrData(TSalesManTable, "Sinno").ToString.Trim
                TdbCellNum.Value = DBFOpen.GetStrData(TSalesManTable, "CellNum").ToString.Trim
                TdbPhone.Value = DBFOpen.GetStrData(TSalesManTable, "Phone").ToString.Trim
                tdbFax.Value = DBFOpen.GetStrData(TSalesManTable, "Fax").ToString.Trim
                txtEMail.Text = DBFOpen.GetStrData(TSalesManTable, "EMail").ToString.Trim
                ChkActive.Checked = IIf(DBFOpen.GetBooleanData(TSalesManTable, "Active"), True, False)
                ' A null start date leaves the date control cleared instead of reading its Value.
                If TSalesManTable.Get("StartDate").IsNull Then
                    C1DStartDate.Clear()
                Else
                    C1DStartDate.Value = TSalesManTable.Get("StartDate").Value
                End If
                ' Disabling the ID keeps the key unchanged in edit mode, so the SalesID that Save
                ' writes back is the loaded value.
                txtSalesID.Enabled = False
                TxtLastName.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Resets the mode fields and forces a garbage collection as the dialog closes.
    ''' </summary>
    Private Sub SalesManEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        cSalesId = Nothing
        iNewSalesMan = Nothing
        lAddErr = Nothing
        GC.Collect()
    End Sub
    Private Sub SalesManEdit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Turns Enter into Tab so Enter moves to the next field.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If

    End Sub
    Private Sub SalesManEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ToolTip.SetToolTip(txtSalesID, "Enter Unique Salesman ID")

        ToolTip.SetToolTip(txtAddr1, "Mailing Address Line 1")
        ToolTip.SetToolTip(txtAddr2, "Mailing Address Line 2")
        ToolTip.SetToolTip(txtCity, "Mailing City")
        ToolTip.SetToolTip(txtProvince, "Mailing Province")
        ToolTip.SetToolTip(txtPostalCode, "Mailing Postal Code")
        ToolTip.SetToolTip(TdbPhone, "Telephone Number")
        ToolTip.SetToolTip(tdbFax, "FAX Number")
        ToolTip.SetToolTip(txtEMail, "E-Mail Address")

        ToolTip.SetToolTip(TxtLastName, "Enter Salesman Last Name")
        ToolTip.SetToolTip(txtFirstName, "Enter Salesman First Name")
        ToolTip.SetToolTip(TdbSINNo, "Enter Salesman Social Insurance Number (SIN)")
        ToolTip.SetToolTip(TdbCellNum, "Enter Cellular Number")
        ToolTip.SetToolTip(C1DStartDate, "Enter Date Employment Start Date")
        ToolTip.SetToolTip(ChkActive, "Check if still employed and active")

        ToolTip.SetToolTip(btnSave, "Save Salesman Record and Exit")
        ToolTip.SetToolTip(btnCancel, "Close and Exit Salesman Edit Screen")

        ' Typed IDs and codes are upper-cased as they are entered, matching the ToUpper used when
        ' keys are compared.
        txtSalesID.CharacterCasing = CharacterCasing.Upper
        txtProvince.CharacterCasing = CharacterCasing.Upper
        txtPostalCode.CharacterCasing = CharacterCasing.Upper

        ' Runs after the casing settings so loaded values go into controls that are already
        ' configured.
        LoadSalesManRec()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel clears the shared return value; DialogResult.No closes the dialog.
        iRetVal = ""
        Me.DialogResult = Windows.Forms.DialogResult.No
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        ' Blocks saving while the last ID validation failed, whether the ID was blank or a
        ' duplicate.
        If lAddErr = True Then
            MsgBox("Error in Salesman ID.  Please Re-Enter Salesman ID", MsgBoxStyle.Critical, "Add New Salesman Record")
            Exit Sub
        End If

        If iNewSalesMan Then
            'Add New Record
            TSalesManTable.Insert()
        Else
            cSalesId = cSalesId.ToString.Trim.ToUpper
            If cSalesId.ToString.Length < 20 Then
                cSalesId = SysFunc.FillInSpace(cSalesId.ToString, 20)
            End If
            ' Find moves the table's current row onto this record. If the record is not found,
            ' nothing is written.
            If TSalesManTable.Find("SALESID:" & SysFunc.PrepareStr(cSalesId.ToString), "SALESMAN_SALESID", False, False) = False Then
                'Record doesn't exist
                MsgBox("Salesman Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Salesman Record")
                Exit Sub
            End If
            ' The row must be locked before the Put calls so another user cannot edit it during
            ' the update.
            If DBFOpen.LockRecord(TSalesManTable, "Salesman Record") = False Then
                MsgBox("Salesman Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Salesman Record")
                Exit Sub
            End If
        End If

        ' In add mode this is the ID that passed txtSalesID_Validating.
        TSalesManTable.PutString("SalesID", txtSalesID.Text.ToString.Trim.ToUpper)

        TSalesManTable.PutString("Addr1", txtAddr1.Text.ToString)
        TSalesManTable.PutString("Addr2", txtAddr2.Text.ToString)
        TSalesManTable.PutString("City", txtCity.Text.ToString)
        TSalesManTable.PutString("PostalCode", txtPostalCode.Text.ToString)
        TSalesManTable.PutString("Province", txtProvince.Text.ToString)
        ' Masked controls are read through Value, so their literal characters are not stored.
        TSalesManTable.PutString("Phone", TdbPhone.Value.ToString)
        TSalesManTable.PutString("Fax", tdbFax.Value.ToString)

        TSalesManTable.PutString("LastName", TxtLastName.Text.ToString)
        TSalesManTable.PutString("FirstName", txtFirstName.Text.ToString)
        TSalesManTable.PutString("EMail", txtEMail.Text.ToString)
        TSalesManTable.PutString("Sinno", TdbSINNo.Value.ToString)
        TSalesManTable.PutString("CellNum", TdbCellNum.Value.ToString)
        TSalesManTable.PutBoolean("Active", ChkActive.Checked)
        ' An empty date is stored as null, matching the null check in LoadSalesManRec.
        If Not C1DStartDate.ValueIsDbNull Then
            TSalesManTable.PutDateTime("StartDate", CDate(C1DStartDate.Value))
        Else
            TSalesManTable.PutNull("StartDate")
        End If


        ' Commits the new or changed row, then releases the lock on the current row by its RowId.
        TSalesManTable.Post()
        TSalesManTable.Unlock(TSalesManTable.CurrentRow.RowId)

        ' Hands the saved ID back to the caller through SysVar.iRetVal; DialogResult.OK closes the
        ' dialog.
        SysVar.iRetVal = txtSalesID.Text.ToString
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Private Sub txtSalesID_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSalesID.Validating

        Dim cCheckID As String = txtSalesID.Text.ToString.Trim.ToUpper

        lAddErr = False

        ' A blank ID sets the error flag but does not cancel, so focus can leave the field; Save
        ' still refuses.
        If cCheckID.ToString.Length > 0 Then
            If cCheckID.ToString.Length < 20 Then
                cCheckID = SysFunc.FillInSpace(cCheckID.ToString, 20)
            End If
            ' The ID is padded the same way as in LoadSalesManRec. A match means a duplicate: the
            ' box is cleared and Cancel keeps focus in it.
            If TSalesManTable.Find("SALESID:" & SysFunc.PrepareStr(cCheckID.ToString), "SALESMAN_SALESID", False, False) Then
                lAddErr = True
                MsgBox("Salesman ID Already on File. Please Enter a Unique Salesman ID!", MsgBoxStyle.Critical, "Salesman ID Validation")
                txtSalesID.Text = ""
                e.Cancel = True
                GoTo ExitSub
            End If
        Else
            MsgBox("Blank Salesman ID. Please Enter a Unique Salesman ID!", MsgBoxStyle.Critical, "Salesman ID Validation")
            lAddErr = True
            GoTo ExitSub
        End If

ExitSub:
        cCheckID = Nothing

    End Sub

    Private Sub TdbSINNo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TdbSINNo.Validating
        Dim cSin As String = TdbSINNo.Value.ToString

        ' An empty SIN is accepted. A non-empty value that fails SysFunc.SinCheck is cleared and
        ' focus stays on the field.
        If cSin.ToString.Trim.Length > 0 Then
            If SysFunc.SinCheck(cSin.ToString) = False Then
                TdbSINNo.Clear()
                e.Cancel = True
            End If
        End If

        cSin = Nothing

    End Sub


End Class
