Option Explicit On

''' <summary>
''' Edits the mail settings of the SYSVALUE row that EMail and FrmText send through: server,
''' SMTP user and password, port and SSL.
''' </summary>
Public Class EMailDef
    Inherits System.Windows.Forms.Form

    Private Sub LoadSysRec()

        ' An empty table gets one blank row posted first, so the reads below and the later save
        ' always have a row to work on.
        If TSysValueTable.RowCount = 0 Then
            TSysValueTable.Insert()
            TSysValueTable.Post()
        End If

        TSysValueTable.First()

        txtEMailServer.Text = DBFOpen.GetStrData(TSysValueTable, "EMailServer").ToString().Trim()
        txtSMTPUser.Text = DBFOpen.GetStrData(TSysValueTable, "SMTPUser").ToString().Trim()
        txtSMTPPass.Text = DBFOpen.GetStrData(TSysValueTable, "SMTPPass").ToString().Trim()
        C1NPort.Value = DBFOpen.GetInt32Data(TSysValueTable, "TxtPort")
        ChkSSL.Checked = DBFOpen.GetBooleanData(TSysValueTable, "TxtSSL")
        txtEMailServer.Focus()

    End Sub

    Private Sub EMailDef_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyPreview lets the form see Enter first; Enter moves to the next field.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub EMailDef_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtEMailServer, "Enter the E-Mail (SMTP) Server Name e.g. smtp.mycompany.com")
        ToolTip.SetToolTip(txtSMTPUser, "Enter the User Name when the Server Requires Validation")
        ToolTip.SetToolTip(txtSMTPPass, "Enter the Password when the Server Requires Validation")
        ToolTip.SetToolTip(C1NPort, "Enter the Server Port - 0 for the Standard Port 25")
        ToolTip.SetToolTip(ChkSSL, "Check when the Server Requires SSL")
        ToolTip.SetToolTip(btnSave, "Save E-Mail Defaults and Exit")
        ToolTip.SetToolTip(btnCancel, "Close and Exit E-Mail Defaults Screen")
        LoadSysRec()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        TSysValueTable.First()
        ' Fields are written only while the lock is held; if it is refused, nothing is saved.
        If (DBFOpen.LockRecord(TSysValueTable, "System E-Mail Defaults Record")) Then
            TSysValueTable.PutString("EMailServer", txtEMailServer.Text.ToString().Trim())
            TSysValueTable.PutString("SMTPUser", txtSMTPUser.Text.ToString().Trim())
            TSysValueTable.PutString("SMTPPass", txtSMTPPass.Text.ToString().Trim())
            TSysValueTable.PutInt64("TxtPort", CLng(C1NPort.Value))
            TSysValueTable.PutBoolean("TxtSSL", ChkSSL.Checked)
            TSysValueTable.Post()
            TSysValueTable.Unlock(TSysValueTable.CurrentRow.RowId)
        End If
        Close()
    End Sub

End Class
