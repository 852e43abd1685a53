' Runs a dialog that adds, edits or views one dock (terminal) record in TTerminalTable. The
' constructor stores the dock code, the new-record flag and the mode. Load then sets tooltips and
' upper-casing and calls LoadDockRec, which either clears the fields or fills them from the found
' record; in VIEW mode it also locks the fields and hides Save. For a new record, validating the
' dock code sets lAddErr, which Save checks before inserting. Save writes every field, posts,
' unlocks the current row and returns the trimmed code in SysVar.iRetVal with DialogResult OK;
' Cancel returns an empty string with No.
Imports System.Data.OleDb
Imports System.IO
Imports System.Math
Imports C1.Win.C1Input
Public Class EditTerm
    ''' <summary>
    ''' Code passed to the constructor; LoadDockRec replaces it with its FillInSpace width-20 form,
    ''' and the insert path replaces it with the typed code.
    ''' </summary>
    Private cDockCode As String
    ''' <summary>
    ''' Only the value "VIEW" changes behaviour; any other mode is treated as editable.
    ''' </summary>
    Private cMode As String
    Private lNewDock As Boolean
    ''' <summary>
    ''' Set by the dock code's Validating handler; while True, Save refuses to run.
    ''' </summary>
    Private lAddErr As Boolean

    Private Sub LoadDockRec()
        lAddErr = False
        Me.TdbPhone.MaxLength = 14
        Me.TdbPhone.EditMask = "(999) 999-9999"
        ' With literals not saved, the phone Value excludes the mask's parentheses, space and
        ' dash, and Save writes that Value to the Phone column.
        Me.TdbPhone.MaskInfo.SaveLiterals = False

        Me.txtDockCode.Enabled = False
        ' A new record skips the lookup and the VIEW handling entirely, so VIEW mode only ever
        ' applies to existing records.
        If lNewDock = True Then
            txtDockCode.Text = ""
            txtTerminalName.Text = ""
            Me.txtDockCode.Enabled = True
            txtAddr1.Clear()
            txtAddr2.Clear()
            txtCity.Clear()
            txtEMail.Clear()
            txtPostalCode.Clear()
            txtProvince.Clear()
            txtWebSite.Clear()
            txtContact.Clear()
            TdbPhone.Value = ""
            txtDockCode.Focus()
            Exit Sub
        End If
        ' The key is built as "DOCKCODE:" plus the prepared width-20 code on index
        ' TERMINAL_DOCKCODE; Save and Validating build it the same way. If Find fails, the fields
        ' keep their designer values.
        cDockCode = FillInSpace(cDockCode.ToString, 20)
        If TTerminalTable.Find("DOCKCODE:" & PrepareStr(cDockCode.ToString), "TERMINAL_DOCKCODE", False, False) = True Then
            txtDockCode.Text = GetStrData(TTerminalTable, "DockCode").ToString.Trim
            txtTerminalName.Text = GetStrData(TTerminalTable, "TerminalName").ToString.Trim
            txtAddr1.Text = GetStrData(TTerminalTable, "Addr1").ToString.Trim
            txtAddr2.Text = GetStrData(TTerminalTable, "Addr2").ToString.Trim
            txtCity.Text = GetStrData(TTerminalTable, "City").ToString.Trim
            txtProvince.Text = GetStrData(TTerminalTable, "Province").ToString.Trim
            txtPostalCode.Text = GetStrData(TTerminalTable, "PostalCode").ToString.Trim
            txtEMail.Text = GetStrData(TTerminalTable, "Email").ToString.Trim
            txtWebSite.Text = GetStrData(TTerminalTable, "WebSite").ToString.Trim
            txtContact.Text = GetStrData(TTerminalTable, "Contact").ToString.Trim
            TdbPhone.Value = GetStrData(TTerminalTable, "Phone").ToString.Trim
            txtTerminalName.Focus()
        End If
        ' Read-only mode disables every input, hides Save, and relabels Cancel as Exit, which
        ' still returns No.
        If cMode = "VIEW" Then
            txtDockCode.Enabled = False
            txtTerminalName.Enabled = False
            txtContact.Enabled = False
            txtAddr1.Enabled = False
            txtAddr2.Enabled = False
            txtCity.Enabled = False
            txtProvince.Enabled = False
            txtPostalCode.Enabled = False
            txtWebSite.Enabled = False
            txtEMail.Enabled = False
            TdbPhone.Enabled = False
            btnSave.Visible = False
            btnCancel.Text = "E&xit"
            ToolTip.SetToolTip(btnCancel, "Close and Exit Dock (Terminal) Information Screen")
        Else
            txtTerminalName.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Resets the per-instance state as the dialog closes.
    ''' </summary>
    Private Sub EditTerm_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        cDockCode = Nothing
        cMode = Nothing
        lNewDock = Nothing
        lAddErr = Nothing
        GC.Collect()
    End Sub

    Private Sub EditTerm_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter is swallowed and turned into a Tab, so Enter moves to the next field instead of
        ' pressing a button.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub EditTerm_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ToolTip.SetToolTip(txtDockCode, "Enter Unique Dock Code")
        ToolTip.SetToolTip(txtTerminalName, "Enter Dock Name / Description")
        ToolTip.SetToolTip(txtAddr1, "Mailing Address Line 1")
        ToolTip.SetToolTip(txtAddr2, "Mailing Address Line 2")
        ToolTip.SetToolTip(txtCity, "Mailing City")
        ToolTip.SetToolTip(txtProvince, "Mailing Province")
        ToolTip.SetToolTip(txtPostalCode, "Mailing Postal Code")
        ToolTip.SetToolTip(TdbPhone, "Telephone Number")
        ToolTip.SetToolTip(txtWebSite, "Web-Site Address")
        ToolTip.SetToolTip(txtEMail, "Company - E-Mail Address")
        ToolTip.SetToolTip(txtContact, "Company Contact Name")

        ToolTip.SetToolTip(btnSave, "Save Dock Record and Exit")
        ToolTip.SetToolTip(btnCancel, "Close and Exit Dock Code (Terminal) Edit Screen")

        Me.txtDockCode.CharacterCasing = CharacterCasing.Upper
        Me.txtProvince.CharacterCasing = CharacterCasing.Upper
        LoadDockRec()
    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        ' An empty return value tells the caller nothing was saved.
        SysVar.iRetVal = ""
        Me.DialogResult = System.Windows.Forms.DialogResult.No
    End Sub

    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        ' lAddErr only becomes True through Validating on the dock code, so it blocks only a
        ' new-record save with an empty or duplicate code.
        If lAddErr = True Then
            MsgBox("Error in Dock Code.  Please Re-Enter Dock Code", MsgBoxStyle.Critical, "Add Dock (Terminal) Record")
            Exit Sub
        End If

        If lNewDock = True Then
            TTerminalTable.Insert()
            TTerminalTable.PutString("DockCode", txtDockCode.Text.ToString.Trim)
            cDockCode = txtDockCode.Text.ToString.Trim
        Else
            ' The record is found again because the table cursor may have moved since loading; a
            ' failed find gets the same locked message.
            If TTerminalTable.Find("DOCKCODE:" & PrepareStr(cDockCode.ToString), "TERMINAL_DOCKCODE", False, False) = False Then
                MsgBox("Dock (Terminal) Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Dock (Terminal) Record")
                Exit Sub
            End If

            If LockRecord(TTerminalTable, "Dock (Terminal) Record") = False Then
                MsgBox("Dock (Terminal) Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Dock (Terminal) Record")
                Exit Sub
            End If
        End If
        TTerminalTable.PutString("TerminalName", txtTerminalName.Text.ToString.Trim)
        TTerminalTable.PutString("Addr1", txtAddr1.Text.ToString.Trim)
        TTerminalTable.PutString("Addr2", txtAddr2.Text.ToString.Trim)
        TTerminalTable.PutString("City", txtCity.Text.ToString.Trim)
        TTerminalTable.PutString("Province", txtProvince.Text.ToString.Trim)
        TTerminalTable.PutString("PostalCode", txtPostalCode.Text.ToString.Trim)
        ' Phone is taken from the masked Value untrimmed, unlike the text fields.
        TTerminalTable.PutString("Phone", CStr(Me.TdbPhone.Value))
        TTerminalTable.PutString("Contact", txtContact.Text.ToString.Trim)
        TTerminalTable.PutString("Email", txtEMail.Text.ToString.Trim)
        TTerminalTable.PutString("WebSite", txtWebSite.Text.ToString.Trim)

        ' Both the insert and edit paths post and then unlock the current row, so the lock taken
        ' by LockRecord is released here.
        TTerminalTable.Post()
        TTerminalTable.Unlock(TTerminalTable.CurrentRow.RowId)
        SysVar.iRetVal = txtDockCode.Text.ToString.Trim
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Empty text sets lAddErr. A code already on file shows a message, clears the box and sets
    ''' lAddErr. e.Cancel is never set, so focus still moves on, and only lAddErr stops the save.
    ''' </summary>
    Private Sub txtDockCode_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtDockCode.Validating
        Dim cDockCodeTxt As String
        cDockCodeTxt = txtDockCode.Text.ToString.Trim
        lAddErr = False
        If cDockCodeTxt.ToString.Length > 0 Then
            ' Run through FillInSpace with width 20 so the key matches the form used by
            ' LoadDockRec and Save.
            cDockCodeTxt = FillInSpace(cDockCodeTxt.ToString, 20)
            If TTerminalTable.Find("DOCKCODE:" & PrepareStr(cDockCodeTxt.ToString), "TERMINAL_DOCKCODE", False, False) = True Then
                MsgBox("Dock (Terminal) Code already on file. Please enter a Unique Code", MsgBoxStyle.Critical, "Dock (Terminal) Code Validation")
                txtDockCode.Text = ""

                lAddErr = True
            Else
                lAddErr = False
            End If
        Else
            lAddErr = True
        End If
        cDockCodeTxt = Nothing
    End Sub

    ''' <summary>
    ''' cId and cM must be non-null because ToString is called on them; the stored values are only
    ''' read once Load runs LoadDockRec.
    ''' </summary>
    Public Sub New(cId As String, lNew As Boolean, cM As String)
        InitializeComponent()
        cDockCode = cId.ToString
        cMode = cM.ToString
        lNewDock = lNew
    End Sub
End Class
