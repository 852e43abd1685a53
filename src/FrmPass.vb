''' <summary>
''' Log-in dialog shown after the data file is opened. OK means the user is logged in and the
''' session globals are set; No ends the program (FrmMain's rule).
''' </summary>
Public Class FrmPass
    Private lLogged As Boolean

    Private Sub FrmPass_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter in the password box logs in; anywhere else it moves to the next field.
            If txtPassword.Focused Then
                btnLogin_Click(sender, e)
            Else
                SendKeys.Send("{Tab}")
            End If
        End If
    End Sub

    Private Sub FrmPass_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(Me.txtUserId, "Enter your Login Id")
        ToolTip.SetToolTip(Me.txtPassword, "Enter your Password")
        ToolTip.SetToolTip(Me.btnLogin, "Log in to the System")
        ToolTip.SetToolTip(Me.btnExit, "Cancel Log in and Exit the System")

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        lLogged = False
        lblData.Text = SysVar.iDataFilePath.ToString.Trim & SysVar.iDataFileName.ToString.Trim
        txtUserId.Focus()
    End Sub

    Private Sub FrmPass_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Any close without a successful log in (Alt+F4 included) answers No, so the caller never
        ' goes on without a user.
        If Not lLogged Then
            Me.DialogResult = DialogResult.No
        End If
    End Sub

    Private Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogin.Click
        Dim strTempUserId As String, strTempPassword As String

        strTempUserId = txtUserId.Text.ToString.Trim.ToUpper
        If strTempUserId.ToString.Length = 0 Then
            MsgBox("Please enter your Login Id", MsgBoxStyle.Critical, "System Log In")
            txtUserId.Focus()
            Exit Sub
        End If
        If strTempUserId.ToString.Length < 10 Then
            strTempUserId = FillInSpace(strTempUserId.ToString, 10)
        End If
        strTempPassword = txtPassword.Text.ToString.Trim.ToUpper

        ' Same look-up as ChgPass: the login id padded to 10 on index LOGINID, the password
        ' compared trimmed and upper case.
        If TPasswdTable.Find("LOGINID:" + PrepareStr(strTempUserId.ToString), "LOGINID", False, False) Then
            If GetStrData(TPasswdTable, "Password").ToString.Trim.ToUpper.ToString = strTempPassword.ToString Then
                SysVar.iUserId = GetStrData(TPasswdTable, "LoginId").ToString.Trim
                SysVar.iUserName = GetStrData(TPasswdTable, "UserName").ToString.Trim
                SysVar.iUserEmail = GetStrData(TPasswdTable, "EMail").ToString.Trim
                SysVar.iPassword = strTempPassword.ToString
                SysVar.iLoginSuccess = True
                lLogged = True
                Me.DialogResult = DialogResult.OK
            Else
                MsgBox("Error in User Password", MsgBoxStyle.Critical, "System Log In")
                txtPassword.Clear()
                txtPassword.Focus()
            End If
        Else
            MsgBox("Login Id not on file", MsgBoxStyle.Critical, "System Log In")
            txtPassword.Clear()
            txtUserId.Focus()
        End If
        strTempUserId = Nothing
        strTempPassword = Nothing
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.DialogResult = DialogResult.No
    End Sub

End Class
