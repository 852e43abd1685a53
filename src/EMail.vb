' A Windows form that shows a prefilled e-mail and sends it over SMTP. The five-argument
' constructor stores the values in private fields, and Load copies them into the text boxes. Load
' reads those fields, so they must be set before the form is shown. Sending takes the server,
' user, password, port and SSL flag from TSysValueTable, builds a MailMessage, sends it and
' reports the outcome in a message box. It then sets DialogResult to OK whether or not the send
' succeeded.
Imports System
Imports System.Drawing
Imports System.Environment
Imports System.Net
Imports System.Net.Mail
Imports VistaDB
Imports VistaDB.DDA
Public Class EMail

#Region "New Email"

    ''' <summary>
    ''' These fields hold the constructor's values only until Load displays them; FormClosing clears
    ''' them.
    ''' </summary>
    Private cToEmail As String
    Private cCcAddr As String
    Private cSubject As String
    Private cAttachFile As String
    Private cMessage As String

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Me.New runs first so the designer controls exist. Each argument must be non-null, because
    ''' ToString is called on it.
    ''' </summary>
    Friend Sub New(ByVal cTo As String, ByVal cSub As String, ByVal cAtt As String, ByVal cC As String, ByVal cMess As String)

        Me.New()

        cToEmail = cTo.ToString
        cSubject = cSub.ToString
        cAttachFile = cAtt.ToString
        cMessage = cMess.ToString
        ' Only the CC value is trimmed here; the other values are trimmed when Load displays them.
        cCcAddr = cC.ToString.Trim
    End Sub

    Private Sub EMail_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        cToEmail = Nothing
        cSubject = Nothing
        cAttachFile = Nothing
        cMessage = Nothing
        cCcAddr = Nothing

        'Deallocate Memory
        GC.Collect()
    End Sub

    Private Sub EMail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Set Tooltips
        ToolTip.SetToolTip(txtEMailTo, "Send E-Mail TO. Recipients E-Mail Address")
        ToolTip.SetToolTip(txtFrom, "E-Mail Sent By - E-Mail address of Sender.")
        ToolTip.SetToolTip(txtCC, "CC E-Mail to addresses. ; required between e-mail addresses")
        ToolTip.SetToolTip(txtSubject, "E-Mail Subject")
        ToolTip.SetToolTip(txtMessage, "E-Mail Text Message")
        ToolTip.SetToolTip(btnEmail, "Send E-Mail")
        ToolTip.SetToolTip(BtnExit, "Close and Exit E-Mail Screen")

        'Display Email Details
        txtEMailTo.Text = cToEmail.ToString.Trim
        txtSubject.Text = cSubject.ToString.Trim
        ' The user data path and the file name are joined directly, with no separator inserted
        ' between them.
        txtAttach.Text = SysFunc.ReturnUserDataPath.ToString & cAttachFile.ToString
        txtMessage.Text = cMessage.ToString.Trim
        txtFrom.Text = iUserEmail.ToString.Trim
        ' The CC box is filled and then disabled, so the user sees the CC list but cannot change
        ' it.
        txtCC.Text = cCcAddr.ToString

        'ReadOnly CC
        txtCC.Enabled = False

        'Set Default Cursor
        Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub
   
    ''' <summary>
    ''' Enter in any control except the one named txtMessage (compared case-insensitively) is
    ''' swallowed and turned into a Tab. This moves focus to the next field, while the message box
    ''' keeps Enter for new lines.
    ''' </summary>
    Private Sub EMail_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

        'Enter Key Press
        'Carriage Return to move to next field
        If ActiveControl.Name.ToString.ToUpper <> "TXTMESSAGE" Then
            If e.KeyChar = Chr(13) Then
                e.Handled = True
                SendKeys.Send("{Tab}")
            End If
        End If

    End Sub

    Private Sub SendEMailNow()

        Dim cPassword As String = ""

        Dim cEMailServer As String = ""
        Dim cSendFrom As String = ""
        Dim cCcTo As String = ""
        Dim cSMTPAuth As String = ""

        'Validate
        If txtEMailTo.Text.ToString.Trim.Length = 0 Then
            ' Both validation exits return before the wait cursor is set and before DialogResult
            ' is changed, so the form stays open for correction.
            MsgBox("Please Enter a Valid Recipient E-Mail Address!", MsgBoxStyle.Critical, "Missing TO Email Address")
            Exit Sub
        End If

        If txtFrom.Text.ToString.Trim.Length = 0 Then
            MsgBox("Please Enter a Valid From E-Mail Address!", MsgBoxStyle.Critical, "Missing From Email Address")
            Exit Sub
        End If

        'Set Cursor
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        cSendFrom = txtFrom.Text.ToString.Trim
        cCcTo = ""

        Dim lMoreToMails As Boolean = True
        Dim lPortNbr As Int32 = 0

        ' The values are read from the current row, so the table is moved to its first row first.
        TSysValueTable.First()
        cEMailServer = GetStrData(TSysValueTable, "EMailServer").ToString.Trim
        cSMTPAuth = GetStrData(TSysValueTable, "SMTPUser").ToString.Trim
        cPassword = GetStrData(TSysValueTable, "SMTPPass").ToString.Trim
        lPortNbr = GetInt32Data(TSysValueTable, "TxtPort")

        ' A port of 0 is treated as unset and falls back to 25, the standard SMTP port.
        If lPortNbr = 0 Then
            lPortNbr = 25
        End If

        Dim msg As New MailMessage()
        ' The attachment and From address are built inside the Try, so a missing attachment file
        ' or a malformed From address is reported by the message box below.
        Dim attachFile As Attachment = Nothing
        Dim SMTPServer As New SmtpClient(cEMailServer.ToString, lPortNbr)

        Dim fromAddress As MailAddress = Nothing

        Try
            attachFile = New Attachment(txtAttach.Text.ToString.Trim)
            fromAddress = New MailAddress(cSendFrom.ToString)

            With msg
                .To.Add(txtEMailTo.Text.ToString.Trim)

                If txtFrom.Text.ToString.Trim.Length > 0 Then
                    .From = fromAddress
                End If

                'Add Multiple CC E-Mail Recipients
                If txtCC.Text.ToString.Trim.Length > 0 Then
                    cCcTo = txtCC.Text.ToString.Trim & ";"
                    lMoreToMails = True

                    Do While lMoreToMails

                        If InStr(cCcTo.ToString, ";") > 0 Then
                            If Mid(cCcTo.ToString, 1, InStr(cCcTo.ToString, ";") - 1).Trim.Length > 0 Then .CC.Add(Mid(cCcTo.ToString, 1, InStr(cCcTo.ToString, ";") - 1))
                        Else
                            lMoreToMails = False
                            Exit Do
                        End If

                        cCcTo = Mid(cCcTo.ToString, InStr(cCcTo.ToString, ";") + 1)
                    Loop
                End If

                .Subject = txtSubject.Text.ToString.Trim
                .Body = txtMessage.Text.ToString.Trim
                .Attachments.Add(attachFile)

            End With

            'Add Credentials if Server Requires Validation
            If cPassword.ToString.Trim.Length > 0 And cSMTPAuth.ToString.Trim.Length > 0 Then

                'Add Port Nbr for Some Email Server
                If GetInt32Data(TSysValueTable, "TxtPort") > 0 Then
                    SMTPServer.Port = lPortNbr
                End If

                'Set SSL
                If GetBooleanData(TSysValueTable, "TxtSSL") = True Then
                    ' SSL and the port are applied only inside this branch, so they take effect
                    ' only when both a user and a password are configured.
                    SMTPServer.EnableSsl = True
                End If

                SMTPServer.Credentials = New System.Net.NetworkCredential(cSMTPAuth.ToString.Trim, cPassword.ToString.Trim)
            End If

            ' Send is synchronous. Any failure here, including a rejected address, lands in the
            ' Catch below.
            SMTPServer.Send(msg)

            MsgBox("E-Mail Sent", MsgBoxStyle.Information, "E-Mail Queued")

        Catch oException As Exception
            ' The message shows the full exception text, including the stack trace.
            MsgBox("There was an error sending the message: " + oException.ToString)
        End Try

        'Deallocate Memory
        msg.Dispose()
        msg = Nothing
        cEMailServer = Nothing
        cSendFrom = Nothing
        ' attachFile is still Nothing if the Attachment constructor threw, so it is checked before
        ' Dispose.
        If attachFile IsNot Nothing Then attachFile.Dispose()
        SMTPServer.Dispose()
        SMTPServer = Nothing
        fromAddress = Nothing
        cPassword = Nothing
        cSMTPAuth = Nothing
        cCcTo = Nothing
        lMoreToMails = Nothing
        lPortNbr = 0

        GC.Collect()

        'Close Form
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmail.Click
        ' Both buttons are disabled while the synchronous send runs, which blocks repeat clicks
        ' and closing mid-send.
        btnEmail.Enabled = False
        BtnExit.Enabled = False

        SendEMailNow()

        btnEmail.Enabled = True
        BtnExit.Enabled = True
    End Sub

    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        ' Exit also returns OK, so a caller cannot tell a send from a cancel by DialogResult
        ' alone.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

#End Region

End Class
