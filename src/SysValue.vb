Imports C1.Win.C1Input
''' <summary>
''' "Company and Invoice Defaults": edits the company, address and contact lines, the default
''' currency, the invoice options and the mail settings on the first SYSVALUE row. FrmMain reloads
''' the session defaults after opening it; a save reloads them again.
''' </summary>
Public Class SysValue

    ''' <summary>
    ''' Runs from the Load handler after the currency list is filled. The fallback below depends on
    ''' index 0 being CDN.
    ''' </summary>
    Private Sub LoadSysRec()
        ' As in TaxDefault, an empty table gets one blank row posted first.
        If TSysValueTable.RowCount = 0 Then
            ' Insert plus Post leaves one stored row. First then lands on a record, and
            ' btnSave_Click later has a row to lock and overwrite.
            TSysValueTable.Insert()
            TSysValueTable.Post()
        End If

        ' Every screen shares the one TSysValueTable cursor, so it may rest anywhere. First makes
        ' the fields below come from the first row.
        TSysValueTable.First()

        ' Trim drops any padding around the stored text. btnSave_Click trims again, so a load and
        ' save keeps the same text.
        txtCompany.Text = DBFOpen.GetStrData(TSysValueTable, "Company").ToString.Trim
        txtAddr1.Text = DBFOpen.GetStrData(TSysValueTable, "Addr1").ToString.Trim
        txtAddr2.Text = DBFOpen.GetStrData(TSysValueTable, "Addr2").ToString.Trim
        txtCity.Text = DBFOpen.GetStrData(TSysValueTable, "City").ToString.Trim
        txtProvince.Text = DBFOpen.GetStrData(TSysValueTable, "Province").ToString.Trim
        txtPostalCode.Text = DBFOpen.GetStrData(TSysValueTable, "PostalCode").ToString.Trim
        txtPhone.Text = DBFOpen.GetStrData(TSysValueTable, "Phone").ToString.Trim
        txtFax.Text = DBFOpen.GetStrData(TSysValueTable, "Fax").ToString.Trim
        txtEMail.Text = DBFOpen.GetStrData(TSysValueTable, "EMail").ToString.Trim
        txtWebSite.Text = DBFOpen.GetStrData(TSysValueTable, "WebSite").ToString.Trim

        ' Only CDN and USD are offered; anything else shows CDN.
        CmbCurrency.SelectedIndex = CmbCurrency.FindStringExact(DBFOpen.GetStrData(TSysValueTable, "Currency").ToString.Trim)
        ' A blank or unknown stored code, such as "EUR", gives -1 from FindStringExact. Index 0
        ' then selects CDN, so the next save writes CDN.
        If CmbCurrency.SelectedIndex < 0 Then
            CmbCurrency.SelectedIndex = 0
        End If
        ' The numeric box takes the double as stored. btnSave_Click converts it back with CDbl.
        C1NApptChg.Value = DBFOpen.GetDoubleData(TSysValueTable, "ApptChg")
        txtInvComm1.Text = DBFOpen.GetStrData(TSysValueTable, "InvComm1").ToString.Trim
        txtInvComm2.Text = DBFOpen.GetStrData(TSysValueTable, "InvComm2").ToString.Trim
        ChkArCopy.Checked = DBFOpen.GetBooleanData(TSysValueTable, "ArCopy")
        ChkOffCopy.Checked = DBFOpen.GetBooleanData(TSysValueTable, "OffCopy")
        ChkBalance.Checked = DBFOpen.GetBooleanData(TSysValueTable, "ChkBalance")

        txtEMailServer.Text = DBFOpen.GetStrData(TSysValueTable, "EMailServer").ToString.Trim
        txtSMTPUser.Text = DBFOpen.GetStrData(TSysValueTable, "SMTPUser").ToString.Trim
        txtSMTPPass.Text = DBFOpen.GetStrData(TSysValueTable, "SMTPPass").ToString.Trim
        ' The port is read as Int32 but written back with PutInt64 after CLng.
        C1NTxtPort.Value = DBFOpen.GetInt32Data(TSysValueTable, "TxtPort")
        ChkTxtSSL.Checked = DBFOpen.GetBooleanData(TSysValueTable, "TxtSSL")

        ' Focus goes to the first field once every control has its value.
        txtCompany.Focus()
    End Sub

    Private Sub SysValue_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The form sees keys pressed in child controls only while KeyPreview is on. Handled stops
        ' the usual Enter action, and the Tab moves to the next field.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub SysValue_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtCompany, "Enter Company Name printed on Invoices, Statements and Reports")
        ToolTip.SetToolTip(CmbCurrency, "Select Default Currency")
        ToolTip.SetToolTip(C1NApptChg, "Enter default Appointment Charge")
        ToolTip.SetToolTip(txtInvComm1, "Enter Comment printed on every Invoice")
        ToolTip.SetToolTip(txtEMailServer, "Enter E-Mail (SMTP) Server used to send E-Mail and Text Messages")
        ToolTip.SetToolTip(C1NTxtPort, "Enter E-Mail Server Port. 0 uses port 25")
        ToolTip.SetToolTip(btnSave, "Save Company and Invoice Defaults and Exit")
        ToolTip.SetToolTip(btnCancel, "Close and Exit Company and Invoice Defaults Screen")

        ' Clear first, so the list holds exactly CDN then USD before LoadSysRec searches it.
        CmbCurrency.Items.Clear()
        CmbCurrency.Items.Add("CDN")
        CmbCurrency.Items.Add("USD")
        LoadSysRec()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Nothing has been written, so closing drops every edit.
        Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The shared cursor may have moved while the form was open. LockRecord and the Put calls
        ' act on the current row, so this puts them back on the first row.
        TSysValueTable.First()
        ' As in TaxDefault, fields are written only while the lock is held.
        If DBFOpen.LockRecord(TSysValueTable, "System Defaults Record") Then
            TSysValueTable.PutString("Company", txtCompany.Text.ToString.Trim)
            TSysValueTable.PutString("Addr1", txtAddr1.Text.ToString.Trim)
            TSysValueTable.PutString("Addr2", txtAddr2.Text.ToString.Trim)
            TSysValueTable.PutString("City", txtCity.Text.ToString.Trim)
            TSysValueTable.PutString("Province", txtProvince.Text.ToString.Trim)
            TSysValueTable.PutString("PostalCode", txtPostalCode.Text.ToString.Trim)
            TSysValueTable.PutString("Phone", txtPhone.Text.ToString.Trim)
            TSysValueTable.PutString("Fax", txtFax.Text.ToString.Trim)
            TSysValueTable.PutString("EMail", txtEMail.Text.ToString.Trim)
            TSysValueTable.PutString("WebSite", txtWebSite.Text.ToString.Trim)
            ' Text is the item shown, which is CDN or USD after LoadSysRec's fallback.
            TSysValueTable.PutString("Currency", CmbCurrency.Text.ToString.Trim)
            TSysValueTable.PutDouble("ApptChg", CDbl(C1NApptChg.Value))
            TSysValueTable.PutString("InvComm1", txtInvComm1.Text.ToString.Trim)
            TSysValueTable.PutString("InvComm2", txtInvComm2.Text.ToString.Trim)
            TSysValueTable.PutBoolean("ArCopy", ChkArCopy.Checked)
            TSysValueTable.PutBoolean("OffCopy", ChkOffCopy.Checked)
            TSysValueTable.PutBoolean("ChkBalance", ChkBalance.Checked)
            TSysValueTable.PutString("EMailServer", txtEMailServer.Text.ToString.Trim)
            TSysValueTable.PutString("SMTPUser", txtSMTPUser.Text.ToString.Trim)
            TSysValueTable.PutString("SMTPPass", txtSMTPPass.Text.ToString.Trim)
            TSysValueTable.PutInt64("TxtPort", CLng(C1NTxtPort.Value))
            TSysValueTable.PutBoolean("TxtSSL", ChkTxtSSL.Checked)
            ' Unlock reads the row id from CurrentRow. It must follow Post while the cursor is
            ' still on this row.
            TSysValueTable.Post()
            TSysValueTable.Unlock(TSysValueTable.CurrentRow.RowId)
        Else
            MsgBox("System Record Locked by Another User. Cannot Save Defaults!", MsgBoxStyle.Critical, "Company and Invoice Defaults")
            ' Leaving here skips LoadDefaults and Close. The edits stay on screen, so the user can
            ' save again or cancel.
            Exit Sub
        End If
        ' Re-reads SYSVALUE into the session values, such as iClientName. Screens opened
        ' afterwards then use the saved defaults.
        LoadDefaults()
        Close()
    End Sub

End Class
