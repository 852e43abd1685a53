''' <summary>
''' Changes the signed-in user's password. The form loads with the user id fixed to iUserId and
''' focus on the current-password box. Save checks the new entries, finds the user's row in
''' TPasswdTable, checks the current password against the stored one, then writes the new password
''' under a record lock. Exit closes the form with Cancel, and Enter acts as Tab between fields.
''' </summary>
Public Class ChgPass

    Private Sub ChgPass_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter is marked handled and replaced with a Tab keystroke, so it moves focus to the next
        ' field instead of acting on its own.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub
    Private Sub ChgPass_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(Me.txtUserId, "Enter Current User Id")
        ToolTip.SetToolTip(Me.txtPassword, "Enter Current Password")
        ToolTip.SetToolTip(Me.txtNewPassword, "Enter New Password")
        ToolTip.SetToolTip(Me.txtRetype, "Re-Type your New Password")
        ToolTip.SetToolTip(Me.btnLogin, "Save Changed Password")
        ToolTip.SetToolTip(Me.btnExit, "Cancel and Exit Change Password")

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        ' The id box is read-only, so only the current user's record can be targeted.
        txtUserId.Enabled = False
        txtUserId.Text = iUserId.ToString
        txtPassword.Focus()
    End Sub

    Private Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogin.Click
        Dim strTempUserId As String, strTempPassword As String
        Dim strNewPassword As String

        ' Both entries are trimmed and upper-cased before they are compared, so "abc " matches
        ' "ABC". A blank new password is rejected first.
        strNewPassword = txtNewPassword.Text.ToString.Trim.ToUpper
        If strNewPassword.ToString.Length > 0 Then
            If strNewPassword.ToString <> txtRetype.Text.ToString.Trim.ToUpper.ToString Then
                MsgBox("New Password does not match Re-Type Password", MsgBoxStyle.Critical, "Change Password")
                Exit Sub
            End If
        Else
            MsgBox("New Password cannot be blank", MsgBoxStyle.Critical, "Change Password")
            Exit Sub
        End If


        strTempUserId = txtUserId.Text.ToString.Trim.ToUpper
        If strTempUserId.ToString.Length > 0 Then
            ' Ids shorter than 10 characters go through FillInSpace with length 10 before the
            ' "LOGINID:" search key is built.
            If strTempUserId.ToString.Length < 10 Then
                strTempUserId = FillInSpace(strTempUserId.ToString, 10)
            End If

            strTempPassword = txtPassword.Text.ToString.Trim.ToUpper

            If TPasswdTable.Find("LOGINID:" + PrepareStr(strTempUserId.ToString), "LOGINID", False, False) Then
                If GetStrData(TPasswdTable, "Password").ToString.Trim.ToUpper.ToString = strTempPassword.ToString Then

                    ' The write happens only after the lock succeeds. Post is followed by Unlock,
                    ' and iPassword is updated to the saved value.
                    If LockRecord(TPasswdTable, "System User Record") Then
                        TPasswdTable.PutString("Password", strNewPassword.ToString)
                        TPasswdTable.Post()
                        TPasswdTable.Unlock(TPasswdTable.CurrentRow.RowId)
                        iPassword = strNewPassword.ToString
                    Else
                        MsgBox("User Record Locked by Another User Cannot Update User File!", MsgBoxStyle.Critical, "Change Password")
                    End If

                Else
                    MsgBox("Error in User Password", MsgBoxStyle.Critical, "Change Password")
                End If
            End If
        End If

        ' This runs after any outcome past the new-password checks, including a row that isn't
        ' found, a wrong password or a failed lock, so the caller gets OK in each case.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub


End Class
