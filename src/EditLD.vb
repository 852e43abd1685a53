''' <summary>
''' Creates or edits one load/drop address record in the shared TAddrTable, chosen by the id and
''' new-record flag passed to the constructor. On load the form sets tooltips and upper-case entry,
''' then LoadAddrRec either blanks the fields (province defaulting to BC) or fills them from the row
''' found by an "LDID:" lookup. Saving either inserts a row under an id from ReturnCustID, or finds
''' and locks the existing row; it then writes every field, posts, unlocks, and reports the id
''' through iRetVal with DialogResult OK. Cancel clears iRetVal and returns No. Enter acts like Tab,
''' and F8 sends a screen capture of the form to PrScreen.
''' </summary>
Public Class EditLD
    ''' <summary>
    ''' Id of the record being edited; after saving a new record it holds the id just inserted,
    ''' which is what iRetVal reports.
    ''' </summary>
    Private nCustId As Long
    ''' <summary>
    ''' Chooses blank-versus-loaded fields in LoadAddrRec and insert-versus-update in btnSave_Click.
    ''' </summary>
    Private lNewLD As Boolean

    Public Sub New(ByVal nCode As Long, ByVal lNew As Boolean)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        nCustId = nCode
        lNewLD = lNew
    End Sub
    'PuRpoSe: Load The Addr Record Data Into Form For Edit
    Private Sub LoadAddrRec()
        llEMail.Visible = False
        ' Length 14 matches the 14 characters of the mask pattern, e.g. "(604) 555-1234".
        TdbPhone.MaxLength = 14
        TdbPhone.EditMask = "(999) 999-9999"
        ' With SaveLiterals off, the mask punctuation is kept out of Value, and Value is what the
        ' save writes to TelePhone.
        TdbPhone.MaskInfo.SaveLiterals = False
        If lNewLD Then
            txtName.Text = ""
            txtAddress.Text = ""
            txtCity.Text = ""
            txtProvince.Text = "BC"
            txtPostalCode.Text = ""
            txtContact.Text = ""
            txtEMail.Text = ""
            TdbPhone.Clear()
        Else
            ' The key is built as "LDID:" plus the id, so id 42 searches "LDID:42" on ADDR_LDID;
            ' if no row matches, the fields keep their designer values.
            If TAddrTable.Find("LDID:" & nCustId, "ADDR_LDID", False, False) Then
                txtName.Text = GetStrData(TAddrTable, "Name").ToString.Trim
                txtAddress.Text = GetStrData(TAddrTable, "Address").ToString.Trim
                txtCity.Text = GetStrData(TAddrTable, "City").ToString.Trim
                txtProvince.Text = GetStrData(TAddrTable, "Province").ToString.Trim
                txtPostalCode.Text = GetStrData(TAddrTable, "PostalCode").ToString.Trim
                TdbPhone.Value = GetStrData(TAddrTable, "TelePhone").ToString.Trim
                txtContact.Text = GetStrData(TAddrTable, "Contact").ToString.Trim
                txtEMail.Text = GetStrData(TAddrTable, "EMail").ToString.Trim
                ' The e-mail link label appears only when the stored address is non-blank after
                ' trimming.
                If GetStrData(TAddrTable, "EMail").ToString.Trim.Length > 0 Then
                    llEMail.Visible = True
                    llEMail.Text = GetStrData(TAddrTable, "EMail").ToString.Trim
                End If
            End If
        End If
        txtName.Focus()
    End Sub

    Private Sub EditLD_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        nCustId = 0
        lNewLD = False
        GC.Collect()
    End Sub

    Private Sub EditLD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Marking the key handled stops the Enter from reaching the focused control, so it
            ' only advances focus.
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
        If e.KeyCode = Keys.F8 Then
            ' The buttons are hidden only while the capture is taken, so they do not appear in the
            ' printed image.
            btnSave.Visible = False
            btnCancel.Visible = False
            Dim s As New Size(Width, Height)
            Dim bm As New Bitmap(Width, Height)
            Dim graph As Graphics = Graphics.FromImage(bm)
            ' The capture copies whatever is on screen over the form's bounds, starting at its
            ' Left and Top.
            graph.CopyFromScreen(New Point(Left, Top), New Point(0, 0), s)
            Dim ps As New PrScreen(bm, "Print Customer Screen", True)
            ps.Show(Me)
            ps.Dispose()
            graph.Dispose()
            bm.Dispose()
            s = Nothing
            btnSave.Visible = True
            btnCancel.Visible = True
        End If
    End Sub

    'PuRpoSe: Formload Activities - Label Control Etc
    Private Sub EditLD_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtName, "Load/Drop Address - Name")
        ToolTip.SetToolTip(txtAddress, "Address Line")
        ToolTip.SetToolTip(txtCity, "Load/Drop Address - City")
        ToolTip.SetToolTip(txtProvince, "Load/Drop Address - Province")
        ToolTip.SetToolTip(txtPostalCode, "Load/Drop Address - Postal Code")
        ToolTip.SetToolTip(TdbPhone, "Telephone Number")
        ToolTip.SetToolTip(txtEMail, "Company - E-Mail Address")
        ToolTip.SetToolTip(txtContact, "Company Contact Name")
        ToolTip.SetToolTip(btnSave, "Save Load/Drop Address Record and Exit")
        ToolTip.SetToolTip(btnCancel, "Close and Exit Load/Drop Address Edit Screen")
        txtProvince.CharacterCasing = CharacterCasing.Upper
        txtPostalCode.CharacterCasing = CharacterCasing.Upper
        LoadAddrRec()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' An empty iRetVal tells the caller nothing was saved.
        iRetVal = ""
        DialogResult = Windows.Forms.DialogResult.No
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim lID As Long = nCustId
        If lNewLD Then
            'Insert a New Addr Record.
            lID = ReturnCustID()
            TAddrTable.Insert()
            TAddrTable.PutInt64("LDId", lID)
            nCustId = lID
        Else
            'Edit the Addr Record
            If Not TAddrTable.Find("LDID:" & nCustId, "ADDR_LDID", False, False) Then
                MsgBox("Load/Drop Address Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Load/Drop Address Record")
                Exit Sub
            End If
            ' The lock must succeed before any field is written, or the save stops with the row
            ' unchanged.
            If Not LockRecord(TAddrTable, "Customer Record") Then
                MsgBox("Load/Drop Address Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Load/Drop Address Record")
                Exit Sub
            End If
        End If
        TAddrTable.PutString("Name", txtName.Text.ToString)
        TAddrTable.PutString("Address", txtAddress.Text.ToString)
        TAddrTable.PutString("City", txtCity.Text.ToString)
        TAddrTable.PutString("PostalCode", txtPostalCode.Text.ToString)
        TAddrTable.PutString("Province", txtProvince.Text.ToString)
        TAddrTable.PutString("TelePhone", TdbPhone.Value.ToString)
        TAddrTable.PutString("Contact", txtContact.Text.ToString)
        TAddrTable.PutString("EMail", txtEMail.Text.ToString)
        TAddrTable.Post()
        TAddrTable.Unlock(TAddrTable.CurrentRow.RowId)
        ' Str adds a leading space for positive numbers, so id 42 is returned as " 42".
        iRetVal = Str(nCustId)

        lID = 0
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

End Class
