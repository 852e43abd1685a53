''' <summary>
''' Adds a new payables type or edits the description of an existing one, chosen by lNew.
''' </summary>
Public Class EditApCode

    Dim cApCode As String

    Dim lNewApCode As Boolean

    Private lAddErr As Boolean

    ''' <summary>
    ''' The designer constructor; the Friend overload below chains to it, so the controls exist
    ''' before the fields are set.
    ''' </summary>
    Public Sub New()

        InitializeComponent()

    End Sub

    ''' <summary>
    ''' cCode is the code to edit and lNew picks the mode: True gives blank boxes and an Insert on
    ''' save, False loads cCode's record and saves over it.
    ''' </summary>
    Friend Sub New(ByVal cCode As String,
            ByVal lNew As Boolean)

        Me.New()

        cApCode = cCode.ToString

        lNewApCode = lNew

    End Sub

    Private Sub LoadApCodeRec()

        ' Cleared on each load so an error from an earlier use of the form does not block this
        ' save.
        lAddErr = False

        If lNewApCode = True Then

            txtApCode.Text = ""
            txtDescript.Text = ""

            Exit Sub

        End If

        ' In edit mode the key is normalised the way Validating normalises a typed code, e.g. "
        ' fuel" becomes "FUEL" padded to 20, so both look up the same index key.
        cApCode = cApCode.ToString.Trim.ToUpper

        If cApCode.ToString.Length < 20 Then
            ' Keys are padded to the 20-character width of the field (the box's MaxLength).
            cApCode = FillInSpace(cApCode.ToString, 20)
        End If

        ' A successful Find leaves the shared table on the matching row, which GetStrData then
        ' reads; if nothing matches, the boxes keep their text and the code box stays enabled.
        If SysVar.TAPTypeTable.Find("APCODE:" + PrepareStr(cApCode.ToString), _
                                    "APTYPE_APCODE", False, False) = True Then
            txtApCode.Text = GetStrData(SysVar.TAPTypeTable, "ApCode").ToString.Trim
            txtDescript.Text = GetStrData(SysVar.TAPTypeTable, "Descript").ToString.Trim

            ' An existing record's key is shown but cannot be changed; only the description is
            ' edited.
            txtApCode.Enabled = False

        End If

    End Sub

    Private Sub EditApCode_FormClosing(ByVal sender As Object, _
                                       ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Resets the fields so nothing carries over to the next time this form is shown.
        cApCode = Nothing
        lNewApCode = False
        lAddErr = False

    End Sub

    Private Sub EditApCode_KeyDown(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        '   This procedure will send a Tab for return requests 

        If e.KeyCode = Keys.Return Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If

    End Sub

    Private Sub EditApCode_Load(ByVal sender As Object, _
                                ByVal e As System.EventArgs) Handles MyBase.Load

        ToolTip.SetToolTip(txtApCode, _
                   "Enter a Unique Payables Type Code")
        ToolTip.SetToolTip(txtDescript, _
                   "Enter Payables Type Description")

        ToolTip.SetToolTip(btnSave, _
                           "Save Payables Type Record and Exit")
        ToolTip.SetToolTip(btnCancel, _
                           "Close and Exit Payables Type Edit Screen")

        txtApCode.CharacterCasing = CharacterCasing.Upper

        LoadApCodeRec()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, _
                                ByVal e As System.EventArgs) Handles btnCancel.Click

        SysVar.iRetVal = ""

        ' Setting DialogResult closes the modal dialog; No tells the caller nothing was saved.
        DialogResult = System.Windows.Forms.DialogResult.No

    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, _
                              ByVal e As System.EventArgs) Handles btnSave.Click

        ' lAddErr is set by txtApCode_Validating for a blank or duplicate entry and stops the save
        ' until a valid code is entered.
        If lAddErr = True Then
            MsgBox("Error in Payables Type Entered.  Please Re-Enter Payables Type", _
                   MsgBoxStyle.Critical, _
                   "Add Payables Type Record")

            Exit Sub

        End If

        ' Insert starts the row that the writes below fill. In edit mode the shared table's
        ' current row may have moved since loading, so Find puts it back on this record before it
        ' is locked.
        If lNewApCode = True Then

            SysVar.TAPTypeTable.Insert()

        Else

            ' A record that can no longer be found gets the same locked message as a refused lock,
            ' and nothing is written.
            If Not SysVar.TAPTypeTable.Find("APCODE:" + _
                                            PrepareStr(cApCode.ToString), _
                                            "APTYPE_APCODE", False, False) Then

                MsgBox("Payables Type Record Locked by another." + _
                       "  Cannot Save record.", _
                       MsgBoxStyle.Critical, _
                       "Save Changes to Payables Type Record")

                Exit Sub

            Else

                If Not LockRecord(SysVar.TAPTypeTable, _
                               "Payables Type Record") Then
                    MsgBox("Payables Type Record Locked by another." + _
                           "  Cannot Save record.", _
                           MsgBoxStyle.Critical, _
                           "Save Changes to Payables Type Record")

                    Exit Sub

                End If
            End If

        End If

        ' The writes go to the current row, either the inserted one or the found and locked one;
        ' in edit mode the code box holds the loaded code, so the key is rewritten unchanged.
        SysVar.TAPTypeTable.PutString("ApCode", _
                                      txtApCode.Text.ToString.Trim.ToUpper)
        SysVar.TAPTypeTable.PutString("Descript", _
                                      txtDescript.Text.ToString.Trim)

        SysVar.TAPTypeTable.Post()

        ' Releases the row after Post, in both modes.
        SysVar.TAPTypeTable.Unlock(SysVar.TAPTypeTable.CurrentRow.RowId)

        ' The caller reads the saved code from SysVar.iRetVal, and Cancel sets it to "".
        SysVar.iRetVal = txtApCode.Text.ToString

        DialogResult = System.Windows.Forms.DialogResult.OK

    End Sub

    Private Sub txtApCode_Validating(ByVal sender As Object, _
                                     ByVal e As System.ComponentModel.CancelEventArgs) Handles txtApCode.Validating

        Dim cCode As String

        ' Normalised like the load key, e.g. "oil" becomes "OIL" padded to 20, so a stored code is
        ' matched whatever its case or spacing.
        cCode = txtApCode.Text.ToString.Trim.ToUpper

        lAddErr = False

        If cCode.ToString.Length > 0 Then

            If cCode.ToString.Length < 20 Then
                cCode = FillInSpace(cCode.ToString, 20)
            End If

            ' Here a match means the code is already on file. This Find also moves the shared
            ' table's current row, which is why Save finds the record again.
            If SysVar.TAPTypeTable.Find("APCODE:" + _
                                        PrepareStr(cCode.ToString), _
                                        "APTYPE_APCODE", False, False) Then
                lAddErr = True

                MsgBox("Payables Type Already on File." + _
                       " Please Enter a Unique Payables Type!", _
                       MsgBoxStyle.Critical, _
                       "Payables Type Validation")
                txtApCode.Text = ""

                ' Cancel keeps focus in the box until a unique code is entered.
                e.Cancel = True

            End If

        Else

            MsgBox("Blank Payables Type." + _
                   " Please Enter a Unique Payables Type!", _
                   MsgBoxStyle.Critical, _
                   "Payables Type Validation")

            ' A blank code does not cancel, so focus can leave, but the flag still blocks Save.
            lAddErr = True

        End If

        cCode = Nothing

    End Sub

End Class
