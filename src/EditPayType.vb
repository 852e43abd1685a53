' Adds a new payment type record or edits an existing one in SysVar.TPayTypeTable. The constructor
' stores the key and mode, and on load LoadPTypeRec fills the text box. Validating rejects blank
' or duplicate entries by setting lAddErr, and btnSave checks that flag before writing. Save
' inserts a row, or re-finds and locks the existing row, then posts, unlocks and returns the
' entered text through SysVar.iRetVal with DialogResult OK. Cancel clears iRetVal and returns No.
Imports VB = Microsoft.VisualBasic

Public Class EditPayType


    ''' <summary>
    ''' Key of the record being edited; ignored when lNewPayType is True.
    ''' </summary>
    Dim cPayType As String

    Dim lNewPayType As Boolean

    ''' <summary>
    ''' Set by txtPayType_Validating when the entry is blank or already on file; btnSave refuses to
    ''' save while it is True.
    ''' </summary>
    Private lAddErr As Boolean

    Public Sub New()

        InitializeComponent()

    End Sub

    ''' <summary>
    ''' The caller passes the existing payment type code, or any code with lNew True to add a
    ''' record.
    ''' </summary>
    Friend Sub New(ByVal cCode As String,
            ByVal lNew As Boolean)

        Me.New()


        cPayType = cCode.ToString

        lNewPayType = lNew

    End Sub
   
    Private Sub LoadPTypeRec()


        lAddErr = False

        ' A new record starts with an empty box that stays enabled, so the user can type the code.
        If lNewPayType = True Then

            txtPayType.Text = ""

            Exit Sub

        End If

        ' Keys are upper-cased and brought to 20 characters by FillInSpace, e.g. "cash" becomes
        ' "CASH" padded to width 20, matching the PAYTYPE_PAYTYPE index.
        cPayType = cPayType.ToString.Trim.ToUpper

        If cPayType.ToString.Length < 20 Then
            cPayType = FillInSpace(cPayType.ToString, 20)
        End If

        If SysVar.TPayTypeTable.Find("PAYTYPE:" + PrepareStr(cPayType.ToString), _
                                     "PAYTYPE_PAYTYPE", False, False) = True Then
            txtPayType.Text = GetStrData(SysVar.TPayTypeTable, _
                                         "PayType").ToString.Trim

            ' An existing code cannot be retyped, so the key used by btnSave still points at this
            ' row.
            txtPayType.Enabled = False


        End If

    End Sub
    
    Private Sub EditPayType_FormClosing(ByVal sender As Object, _
                                        ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Clears the per-dialog state as the form closes.
        cPayType = Nothing
        lNewPayType = False
        lAddErr = False

    End Sub

    Private Sub EditPayType_KeyDown(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        '   This procedure will send a Tab for return requests 

        If e.KeyCode = Keys.Return Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If

    End Sub

    Private Sub EditPayType_Load(ByVal sender As Object, _
                                 ByVal e As System.EventArgs) Handles MyBase.Load


        ToolTip.SetToolTip(txtPayType, _
                   "Enter a Unique Payment Type for type of receipts accepted")


        ToolTip.SetToolTip(btnSave, _
                           "Save Payment Type Record and Exit")
        ToolTip.SetToolTip(btnCancel, _
                           "Close and Exit Payment Type Edit Screen")


        ' Typed input is upper-cased, matching the upper-cased keys used for lookups.
        txtPayType.CharacterCasing = CharacterCasing.Upper

        LoadPTypeRec()


    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, _
                                ByVal e As System.EventArgs) Handles btnCancel.Click


        SysVar.iRetVal = ""

        DialogResult = System.Windows.Forms.DialogResult.No

    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, _
                              ByVal e As System.EventArgs) Handles btnSave.Click

        ' This flag holds the outcome of the last validation of the text box.
        If lAddErr = True Then
            MsgBox("Error in Payment Type Entered.  Please Re-Enter Payment Type", _
                   MsgBoxStyle.Critical, _
                   "Add Payment Type Record")

            Exit Sub

        End If

        If lNewPayType = True Then

            ' Starts a new row; PutString and Post below fill and save it.
            SysVar.TPayTypeTable.Insert()

        Else

            cPayType = cPayType.ToString.Trim.ToUpper

            If cPayType.ToString.Length < 20 Then
                cPayType = FillInSpace(cPayType.ToString, 20)
            End If

            ' Find repositions the table's current row so that LockRecord, PutString and Post act
            ' on this record. If the row is not found, the locked message is shown and nothing is
            ' saved.
            If Not SysVar.TPayTypeTable.Find("PAYTYPE:" + _
                                             PrepareStr(cPayType.ToString), _
                                             "PAYTYPE_PAYTYPE", False, False) Then


                MsgBox("Payment Type Record Locked by another." + _
                       "  Cannot Save record.", _
                       MsgBoxStyle.Critical, _
                       "Save Changes to Payment Type Record")

                Exit Sub

            Else

                If Not LockRecord(SysVar.TPayTypeTable, _
                               "Payment Type Record") Then
                    MsgBox("Payment Type Record Locked by another." + _
                           "  Cannot Save record.", _
                           MsgBoxStyle.Critical, _
                           "Save Changes to Payment Type Record")

                    Exit Sub

                End If
            End If

        End If

        ' For an existing record this rewrites the same key, because the text box is disabled.
        SysVar.TPayTypeTable.PutString("PayType", _
                                       txtPayType.Text.ToString.Trim.ToUpper)

        SysVar.TPayTypeTable.Post()

        ' Releases the lock on the row that was just posted.
        SysVar.TPayTypeTable.Unlock(SysVar.TPayTypeTable.CurrentRow.RowId)

        ' Hands the saved code back to the caller through the shared SysVar.iRetVal.
        SysVar.iRetVal = txtPayType.Text.ToString

        DialogResult = System.Windows.Forms.DialogResult.OK

    End Sub

    Private Sub txtPayType_Validating(ByVal sender As Object, _
                                      ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPayType.Validating

        ' This local shadows the form-level cPayType, so validation leaves the edited record's key
        ' untouched.
        Dim cPayType As String

        cPayType = txtPayType.Text.ToString.Trim.ToUpper

        lAddErr = False

        If cPayType.ToString.Length > 0 Then

            If cPayType.ToString.Length < 20 Then
                cPayType = FillInSpace(cPayType.ToString, 20)
            End If

            If SysVar.TPayTypeTable.Find("PAYTYPE:" + _
                                         PrepareStr(cPayType.ToString), _
                                         "PAYTYPE_PAYTYPE", False, False) Then
                ' A match means the code is already on file, so the duplicate is cleared and the
                ' field is flagged.
                lAddErr = True

                MsgBox("Payment Type Already on File." + _
                       " Please Enter a Unique Payment Type!", _
                       MsgBoxStyle.Critical, _
                       "Payment Type Validation")
                txtPayType.Text = ""

                ' Cancelling keeps focus in the text box until a unique code is entered.
                e.Cancel = True

            End If

        Else

            MsgBox("Blank Payment Type." + _
                   " Please Enter a Unique Payment Type!", _
                   MsgBoxStyle.Critical, _
                   "Payment Type Validation")

            ' A blank entry sets the flag but does not cancel, so focus may leave while Save stays
            ' blocked.
            lAddErr = True

        End If

        cPayType = Nothing

    End Sub

End Class
