Imports System.Net
Imports System.Net.Mail

''' <summary>
''' Composes a text message to a driver and sends it as an e-mail to the driver's cell number at
''' the cell provider's gateway (DRIVER CellNum + CELLPROV ATSmtp), through the mail server of the
''' SYSVALUE settings. A message sent is logged in TXTMSG for the message screen.
''' </summary>
Public Class FrmText
    Private cDriverId As String
    Private cText As String

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' cDrv is the driver ID (blank for a new message to be addressed here); cTxt is the text to
    ''' start from (blank for none).
    ''' </summary>
    Friend Sub New(ByVal cDrv As String, ByVal cTxt As String)
        Me.New()
        cDriverId = cDrv.ToString
        cText = cTxt.ToString
    End Sub

    ''' <summary>
    ''' Shows the driver's name and the gateway address, and returns that address ("" when the
    ''' driver, the cell number or the provider is missing).
    ''' </summary>
    Private Function LoadDriver() As String
        Dim cDrv As String
        Dim cCell As String = ""
        Dim cProv As String
        Dim cAddress As String = ""
        Dim chDigit As Char

        lblDriverName.Text = ""
        lblSendTo.Text = ""
        cDrv = txtDriverId.Text.ToString.Trim.ToUpper
        If cDrv.ToString.Length = 0 Then Return ""
        If cDrv.ToString.Length < 20 Then
            cDrv = SysFunc.FillInSpace(cDrv.ToString, 20)
        End If
        If SysVar.TDriverTable.Find("ID:" & SysFunc.PrepareStr(cDrv.ToString), "DRIVER_ID", False, False) Then
            lblDriverName.Text = DBFOpen.GetStrData(SysVar.TDriverTable, "LastName").ToString.Trim & ", " & _
                                 DBFOpen.GetStrData(SysVar.TDriverTable, "FirstName").ToString.Trim
            ' Only the digits of the cell number form the gateway mailbox.
            For Each chDigit In DBFOpen.GetStrData(SysVar.TDriverTable, "CellNum").ToString
                If Char.IsDigit(chDigit) Then cCell = cCell & chDigit
            Next
            cProv = DBFOpen.GetStrData(SysVar.TDriverTable, "CellProvider").ToString.Trim
            If cCell.Length > 0 And cProv.Length > 0 Then
                If cProv.Length < 20 Then
                    cProv = SysFunc.FillInSpace(cProv.ToString, 20)
                End If
                If SysVar.TCellProvTable.Find("CELLPROVIDER:" & SysFunc.PrepareStr(cProv.ToString), "CELLPROV_CELLPROVIDER", False, False) Then
                    cAddress = DBFOpen.GetStrData(SysVar.TCellProvTable, "ATSmtp").ToString.Trim
                    If cAddress.Length > 0 Then
                        If Not cAddress.StartsWith("@") Then cAddress = "@" & cAddress
                        cAddress = cCell & cAddress
                    End If
                End If
            End If
            If cAddress.Length > 0 Then
                lblSendTo.Text = cAddress
            Else
                lblSendTo.Text = "No Cell Number or Cellular Provider on file for this Driver"
            End If
        Else
            lblDriverName.Text = "Driver ID not on file"
        End If
        cDrv = Nothing
        Return cAddress
    End Function

    Private Sub FrmText_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter moves to the next field, except in the message itself where it starts a new line.
        If e.KeyCode = Keys.Enter And Not txtMessage.Focused Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub FrmText_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtDriverId, "Enter Driver ID to text. Double click to search")
        ToolTip.SetToolTip(btnLookDrv, "Search for Driver")
        ToolTip.SetToolTip(txtMessage, "Enter Text Message")
        ToolTip.SetToolTip(btnSend, "Send Text Message to Driver")
        ToolTip.SetToolTip(btnCancel, "Close and Exit without sending")

        If cDriverId Is Nothing Then cDriverId = ""
        If cText Is Nothing Then cText = ""
        txtDriverId.Text = cDriverId.ToString.Trim
        txtMessage.Text = cText.ToString.Trim
        LoadDriver()
        If txtDriverId.Text.Length = 0 Then
            txtDriverId.Focus()
        Else
            txtMessage.Focus()
        End If
    End Sub

    Private Sub LookDriver()
        SysVar.iStrData = " "
        Dim LookFrm As New LookDrv(txtDriverId.Text.ToString)
        If LookFrm.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtDriverId.Text = SysVar.iStrData.ToString.Trim
            LoadDriver()
        End If
        LookFrm.Dispose()
    End Sub

    Private Sub btnLookDrv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLookDrv.Click
        LookDriver()
    End Sub

    Private Sub txtDriverId_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDriverId.DoubleClick
        LookDriver()
    End Sub

    Private Sub txtDriverId_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDriverId.Validating
        LoadDriver()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        Dim cSendTo As String
        Dim cFrom As String
        Dim cEMailServer As String, cSMTPAuth As String, cPassword As String
        Dim lPortNbr As Int32 = 0
        Dim nMsgId As Long = 0

        cSendTo = LoadDriver()
        If cSendTo.ToString.Length = 0 Then
            MsgBox("Cannot send: the Driver needs a Cell Number and a Cellular Provider on file.", MsgBoxStyle.Critical, "Text Driver")
            txtDriverId.Focus()
            Exit Sub
        End If
        If txtMessage.Text.ToString.Trim.Length = 0 Then
            MsgBox("Please enter the Text Message", MsgBoxStyle.Critical, "Text Driver")
            txtMessage.Focus()
            Exit Sub
        End If

        ' The mail settings are read from the first row, as the E-Mail screen does.
        SysVar.TSysValueTable.First()
        cEMailServer = DBFOpen.GetStrData(SysVar.TSysValueTable, "EMailServer").ToString.Trim
        cSMTPAuth = DBFOpen.GetStrData(SysVar.TSysValueTable, "SMTPUser").ToString.Trim
        cPassword = DBFOpen.GetStrData(SysVar.TSysValueTable, "SMTPPass").ToString.Trim
        lPortNbr = DBFOpen.GetInt32Data(SysVar.TSysValueTable, "TxtPort")
        ' A stored port of 0 falls back to 25, the standard SMTP port.
        If lPortNbr = 0 Then
            lPortNbr = 25
        End If
        ' The sender is the user's e-mail, or the company e-mail when the user has none.
        cFrom = SysVar.iUserEmail.ToString.Trim
        If cFrom.Length = 0 Then
            cFrom = DBFOpen.GetStrData(SysVar.TSysValueTable, "EMail").ToString.Trim
        End If
        If cEMailServer.Length = 0 Or cFrom.Length = 0 Then
            MsgBox("Please set the E-Mail Server and the Company or User E-Mail Address first.", MsgBoxStyle.Critical, "Text Driver")
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor
        Try
            Dim msg As New MailMessage(cFrom.ToString, cSendTo.ToString)
            msg.Subject = ""
            msg.Body = txtMessage.Text.ToString.Trim
            Dim SMTPServer As New SmtpClient(cEMailServer.ToString, lPortNbr)
            'Add Credentials if Server Requires Validation
            If cPassword.Length > 0 And cSMTPAuth.Length > 0 Then
                SMTPServer.Credentials = New NetworkCredential(cSMTPAuth.ToString, cPassword.ToString)
            End If
            SMTPServer.EnableSsl = DBFOpen.GetBooleanData(SysVar.TSysValueTable, "TxtSSL")
            SMTPServer.Send(msg)
            msg.Dispose()
            SMTPServer.Dispose()
        Catch oException As Exception
            Cursor.Current = Cursors.Default
            MsgBox("There was an error sending the message: " + oException.Message, MsgBoxStyle.Critical, "Text Driver")
            Exit Sub
        End Try

        ' The message is logged only once it was accepted by the mail server. MSGID is one more
        ' than the highest on file.
        SysVar.TTxtMsgTable.ActiveIndex = "TXTMSG_MSGID"
        If SysVar.TTxtMsgTable.RowCount > 0 Then
            SysVar.TTxtMsgTable.Last()
            If Not SysVar.TTxtMsgTable.Get("MsgId").IsNull Then
                nMsgId = CLng(Val(SysVar.TTxtMsgTable.Get("MsgId").Value.ToString))
            End If
        End If
        nMsgId = nMsgId + 1
        SysVar.TTxtMsgTable.Insert()
        SysVar.TTxtMsgTable.PutInt64("MsgId", nMsgId)
        SysVar.TTxtMsgTable.PutString("UserId", SysVar.iUserId.ToString.Trim)
        SysVar.TTxtMsgTable.PutString("DriverId", txtDriverId.Text.ToString.Trim.ToUpper)
        SysVar.TTxtMsgTable.PutDateTime("MsgDate", Now)
        SysVar.TTxtMsgTable.PutString("InOut", "OUT")
        SysVar.TTxtMsgTable.PutString("MessageText", txtMessage.Text.ToString.Trim)
        SysVar.TTxtMsgTable.Post()
        SysVar.TTxtMsgTable.Unlock(SysVar.TTxtMsgTable.CurrentRow.RowId)

        Cursor.Current = Cursors.Default
        MsgBox("Text Message Sent", MsgBoxStyle.Information, "Text Driver")
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
