' A Windows form views or edits one hourly pay detail row in the shared table SysVar.THDetTable,
' chosen by the id passed to the constructor. On Load it sets tooltips and, in view mode, hides
' Save and turns Cancel into a centred Exit button. It then calls LoadHDetData, which seeks the
' row on the HDET_HDETID index, fills the controls, and disables them in view mode. Save seeks the
' row again, locks it, writes the editable fields, posts, and releases the lock in a Finally
' block. The container boxes are reformatted when they are validated.
Imports VistaDB.DDA

Public Class EditHDet
    Private nHDetId As Long
    Private cMode As String

    Public Sub New(nId As Long, cM As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        nHDetId = nId
        ' The mode is trimmed and upper-cased so the later "VIEW" comparisons match whatever case
        ' or padding the caller used.
        cMode = cM.ToString.Trim.ToUpper

    End Sub

    Private Sub LoadHDetData()

        ' The seek key is "HDETID:" followed by the id. A match makes that row current, so the
        ' GetStrData and Get calls below read from it.
        If SysVar.THDetTable.Find("HDETID:" & nHDetId, "HDET_HDETID", False, False) Then

            Me.lblJobNo.Text = DBFOpen.GetStrData(SysVar.THDetTable, "JobNo").ToString.Trim

            Me.txtPickFrom.Text = DBFOpen.GetStrData(SysVar.THDetTable, "PickFrom").ToString.Trim
            Me.txtDropAt.Text = DBFOpen.GetStrData(SysVar.THDetTable, "DropAt").ToString.Trim

            Me.txtBooking.Text = DBFOpen.GetStrData(SysVar.THDetTable, "Booking").ToString.Trim
            Me.txtContainer.Text = DBFOpen.GetStrData(SysVar.THDetTable, "Container").ToString.Trim
            Me.txtContainer2.Text = DBFOpen.GetStrData(SysVar.THDetTable, "Container2").ToString.Trim

            Me.txtDropCity.Text = DBFOpen.GetStrData(SysVar.THDetTable, "DropCity").ToString.Trim
            Me.txtPickCity.Text = DBFOpen.GetStrData(SysVar.THDetTable, "PickCity").ToString.Trim

            ' A null date clears the picker instead of showing a default date.
            If SysVar.THDetTable.Get("DrDate").IsNull Then
                Me.C1DDrDate.Clear()
            Else
                Me.C1DDrDate.Value = SysVar.THDetTable.Get("DrDate").Value
            End If

        Else

            ' When no row matches, the inputs are blanked and the date defaults to today. The
            ' JobNo label is left unchanged.
            Me.txtPickFrom.Text = ""
            Me.txtDropAt.Text = ""
            Me.txtBooking.Text = ""
            Me.txtDropCity.Text = ""
            Me.txtPickCity.Text = ""
            Me.C1DDrDate.Value = Now.Date
            Me.txtContainer.Clear()
            Me.txtContainer2.Clear()

            Me.C1DDrDate.Focus()

        End If

        ' View mode disables every input after loading, so values stay visible but cannot be
        ' edited.
        If cMode.ToString.Trim = "VIEW" Then

            Me.txtContainer.Enabled = False
            Me.txtContainer2.Enabled = False
            Me.C1DDrDate.Enabled = False
            Me.txtPickFrom.Enabled = False
            Me.txtDropAt.Enabled = False
            Me.txtBooking.Enabled = False
            Me.txtDropCity.Enabled = False
            Me.txtPickCity.Enabled = False

        End If

    End Sub

    Private Sub EditHDet_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '------------------
        nHDetId = Nothing
        Me.cMode = Nothing
        GC.Collect()
        '------------------
    End Sub

    Private Sub EditHDet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        '------------------
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter is turned into Tab so the user can move between fields with Enter. Setting
            ' Handled keeps the key from being processed further.
            SendKeys.Send("{Tab}")
        End If
        '------------------
    End Sub

    Private Sub EditHDet_Load(sender As Object, e As EventArgs) Handles Me.Load
        '------------------
        ToolTip.SetToolTip(Me.txtBooking, "Enter Booking Number")
        ToolTip.SetToolTip(Me.txtContainer, "Enter Container 1 Number")
        ToolTip.SetToolTip(Me.txtContainer2, "Enter Container 2 Number")
        ToolTip.SetToolTip(Me.txtPickFrom, "Enter Pickup Location")
        ToolTip.SetToolTip(Me.txtDropAt, "Enter Delivery Location")
        ToolTip.SetToolTip(Me.txtDropCity, "Enter Delivery Location - City Name")
        ToolTip.SetToolTip(Me.txtPickCity, "Enter Pickup Location - City Name")
        ToolTip.SetToolTip(Me.C1DDrDate, "Enter Pickup or Delivery Date.")
        ToolTip.SetToolTip(Me.btnSave, "Save Changes / Addition to Hourly Pay Detail Record")
        ToolTip.SetToolTip(Me.btnCancel, "Cancel Addition / Changes")

        If cMode.ToString = "VIEW" Then
            Me.btnSave.Visible = False
            Me.btnCancel.Text = "E&xit"
            ' Example: with a form 500 pixels wide, Left becomes 250 - 42 = 208.
            Me.btnCancel.Left = CInt(Me.Width / 2 - 42)
            ToolTip.SetToolTip(Me.btnCancel, "Close and Exit")
        End If

        LoadHDetData()
        Cursor.Current = Cursors.Default
        '------------------
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' No lets the caller tell a cancel apart from a successful save, which returns OK.
        Me.DialogResult = Windows.Forms.DialogResult.No
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        '------------------
        If Not SysVar.THDetTable.Find("HDETID:" & nHDetId, "HDET_HDETID", False, False) Then
            '-------
            MsgBox("Hourly Pay Detail Record Locked by Another User.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Hourly Pay Detail Record")
            Exit Sub
            '-------
        End If

        ' The row was re-sought just above because the table is shared through SysVar, so this
        ' id's row must be made current again. The lock must also succeed before any field is
        ' written.
        If Not DBFOpen.LockRecord(SysVar.THDetTable, "Hourly Pay Detail Record") Then
            '-------
            MsgBox("Hourly Pay Detail record Locked by Another User.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Hourly Pay Detail Record")
            Exit Sub
            '-------
        End If

        Try
        SysVar.THDetTable.PutString("PickFrom", Me.txtPickFrom.Text.ToString.Trim)
        SysVar.THDetTable.PutString("DropAt", Me.txtDropAt.Text.ToString.Trim)
        SysVar.THDetTable.PutString("DropCity", Me.txtDropCity.Text.ToString.Trim)
        SysVar.THDetTable.PutString("PickCity", Me.txtPickCity.Text.ToString.Trim)

        SysVar.THDetTable.PutString("Booking", Me.txtBooking.Text.ToString.Trim)
        SysVar.THDetTable.PutString("Container", Me.txtContainer.Text.ToString.Trim)
        SysVar.THDetTable.PutString("Container2", Me.txtContainer2.Text.ToString.Trim)

        ' An empty picker is stored as today's date, so this form never writes a null DrDate.
        If Not Me.C1DDrDate.ValueIsDbNull Then
            SysVar.THDetTable.PutDateTime("DrDate", CDate(Me.C1DDrDate.Value))
        Else
            SysVar.THDetTable.PutDateTime("DrDate", Now.Date)
        End If

        ' If a Put or Post throws, the Finally still unlocks the current row. The exception then
        ' escapes, so DialogResult is set to OK only after a save completes.
        SysVar.THDetTable.Post()

        Finally
        '-------
        SysVar.THDetTable.Unlock(SysVar.THDetTable.CurrentRow.RowId)
        End Try

        Me.DialogResult = Windows.Forms.DialogResult.OK
        '------------------

    End Sub


    Private Sub txtContainer_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtContainer.Validating
        '------------------
        Dim cTryCont As String

        cTryCont = Me.txtContainer.Text.ToString.Trim

        If cTryCont.ToString.Length > 4 Then

            ' The first four characters are split from the rest with one space. For example,
            ' "ABCU1234567" becomes "ABCU 1234567", and "ABCU 123" stays "ABCU 123" because the
            ' remainder is trimmed. Text of four characters or fewer is left unchanged.
            cTryCont = Mid(cTryCont.ToString, 1, 4) & " " & Mid(cTryCont.ToString, 5).Trim
            Me.txtContainer.Text = cTryCont.ToString

        End If

        cTryCont = Nothing
        '------------------
    End Sub

    Private Sub txtContainer2_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles txtContainer2.Validating
        '------------------
        Dim cTryCont As String

        cTryCont = Me.txtContainer2.Text.ToString.Trim

        If cTryCont.ToString.Length > 4 Then

            ' Same four-character split as the first container box. For example, "MSCU7654321"
            ' becomes "MSCU 7654321".
            cTryCont = Mid(cTryCont.ToString, 1, 4) & " " & Mid(cTryCont.ToString, 5).Trim
            Me.txtContainer2.Text = cTryCont.ToString

        End If

        cTryCont = Nothing
        '------------------
    End Sub
End Class
