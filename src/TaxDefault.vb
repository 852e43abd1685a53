' A settings form that edits one system row holding federal and provincial/state sales tax names,
' rates, registration number and effective dates. On load it sets tooltips, then LoadSysRec
' creates the row if the table is empty, copies its fields into the controls and renames the rate
' and registration labels after the stored tax names. Save locks the first row, writes every
' control back, posts and unlocks it, then calls LoadDefaults and closes. The two name validators
' keep the labels in step with the name boxes and put a default name into a box left blank.
Option Explicit On

Imports C1.Win.C1Input
Public Class TaxDefault
    Inherits System.Windows.Forms.Form

    Private Sub LoadSysRec()

        ' An empty table gets one blank row inserted and posted, so First and every read below
        ' always have a row to work on.
        If TSysValueTable.RowCount = 0 Then
            TSysValueTable.Insert()
            TSysValueTable.Post()
        End If

        TSysValueTable.First()

        C1NGstRate.Value = DBFOpen.GetDoubleData(TSysValueTable, "GstRate")
        txtFedGSTText.Text = DBFOpen.GetStrData(TSysValueTable, "GstName").ToString().Trim()
        txtGstNo.Text = DBFOpen.GetStrData(TSysValueTable, "GstNumber").ToString().Trim()
        txtProvPstText.Text = DBFOpen.GetStrData(TSysValueTable, "PstName").ToString().Trim()

        ' A null date is shown as January 1, 1980, and Save writes that same date when the picker
        ' is empty, so a missing date is stored as that value after the next save.
        If (TSysValueTable.Get("GstDate").IsNull) Then
            C1DGstDate.Value = CDate("JANUARY 1, 1980")
        Else
            C1DGstDate.Value = TSysValueTable.Get("GstDate").Value
        End If
        If (TSysValueTable.Get("PstDate").IsNull) Then
            C1DPstDate.Value = CDate("JANUARY 1, 1980")
        Else
            C1DPstDate.Value = TSysValueTable.Get("PstDate").Value
        End If

        C1NOldPstRate.Value = DBFOpen.GetDoubleData(TSysValueTable, "OldPstRate")
        C1NOldGstRate.Value = DBFOpen.GetDoubleData(TSysValueTable, "OldGstRate")
        C1NPSTRate.Value = DBFOpen.GetDoubleData(TSysValueTable, "PstRate")

        ' Labels are renamed only when a name is stored; with a blank name they keep whatever text
        ' they already had.
        If DBFOpen.GetStrData(TSysValueTable, "GstName").ToString().Trim().Length > 0 Then
            lblGstRate.Text = DBFOpen.GetStrData(TSysValueTable, "GstName").ToString().Trim() + " Rate %:"
            lblGst.Text = DBFOpen.GetStrData(TSysValueTable, "GstName").ToString().Trim() + " Registration #:"
        End If

        If (DBFOpen.GetStrData(TSysValueTable, "PstName").ToString().Trim().Length > 0) Then
            lblPstRate.Text = DBFOpen.GetStrData(TSysValueTable, "PstName").ToString().Trim() + " Rate %:"
        End If
        txtFedGSTText.Focus()

    End Sub

    Private Sub TaxDefault_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown


        ' Enter is marked handled and replaced by a Tab keystroke, so pressing Enter moves to the
        ' next field instead of acting on the current control.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If

    End Sub

    Private Sub TaxDefault_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ToolTip.SetToolTip(C1NGstRate, "Enter Federal Sales Tax Rate %")
        ToolTip.SetToolTip(C1DGstDate, "Enter Effective date of Current Federal Sales Tax Rate")
        ToolTip.SetToolTip(C1NOldGstRate, "Enter Federal Sales Tax Rate % before effective date")
        ToolTip.SetToolTip(C1NPSTRate, "Enter Provincial/State Sales Tax Rate %")
        ToolTip.SetToolTip(C1DPstDate, "Enter Effective Date of Current Provincial/State Sales Tax Rate")
        ToolTip.SetToolTip(C1NOldPstRate, "Enter Provincial/State Sales Tax Rate % before effective Date")
        ToolTip.SetToolTip(txtFedGSTText, "Define Federal Sales Tax")
        ToolTip.SetToolTip(txtProvPstText, "Define Provincial / State Sales Tax")
        ToolTip.SetToolTip(txtGstNo, "Enter Federal Sales Tax Registration Number")
        ToolTip.SetToolTip(btnSave, "Save Sales Tax Defaults and Exit")
        ToolTip.SetToolTip(btnCancel, "Close and Exit Sales Tax Defaults Screen")
        LoadSysRec()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Save works on the first row, the same row LoadSysRec read and created if needed.
        TSysValueTable.First()
        ' When LockRecord returns false nothing is written, but LoadDefaults and Close below still
        ' run, so the edits on screen are dropped without being saved.
        If (DBFOpen.LockRecord(TSysValueTable, "System Tax Defaults Record")) Then
            TSysValueTable.PutDouble("GstRate", CDbl(C1NGstRate.Value))
            TSysValueTable.PutDouble("OldGstRate", CDbl(C1NOldGstRate.Value))
            TSysValueTable.PutDouble("PstRate", CDbl(C1NPSTRate.Value))
            TSysValueTable.PutDouble("oldPstRate", CDbl(C1NOldPstRate.Value))
            TSysValueTable.PutString("GstNumber", txtGstNo.Text.ToString())
            TSysValueTable.PutString("GstName", txtFedGSTText.Text.ToString())
            TSysValueTable.PutString("PstName", txtProvPstText.Text.ToString())

            ' An empty date picker is saved as January 1, 1980, the same value LoadSysRec shows
            ' for a null date.
            If (Not C1DGstDate.ValueIsDbNull) Then
                TSysValueTable.PutDateTime("GstDate", CDate(C1DGstDate.Value))
            Else
                TSysValueTable.PutDateTime("GstDate", CDate("JANUARY 1, 1980"))
            End If

            If (Not C1DPstDate.ValueIsDbNull) Then
                TSysValueTable.PutDateTime("PstDate", CDate(C1DPstDate.Value))
            Else
                TSysValueTable.PutDateTime("PstDate", CDate("JANUARY 1, 1980"))
            End If

            TSysValueTable.Post()
            ' The row is unlocked by its own RowId only after Post, so the lock covers every Put
            ' call above.
            TSysValueTable.Unlock(TSysValueTable.CurrentRow.RowId)

        End If
        LoadDefaults()
        Close()
    End Sub

    Private Sub txtFedGSTText_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtFedGSTText.Validating
        ' The event is never cancelled, so focus always leaves the box. A blank name becomes "GST"
        ' before the labels are rebuilt, so they never read just " Rate %:".
        If txtFedGSTText.Text.ToString().Trim().Length > 0 Then
            lblGstRate.Text = txtFedGSTText.Text.ToString().Trim() + " Rate %:"
            lblGst.Text = txtFedGSTText.Text.ToString().Trim() + " Registration #:"
        Else
            txtFedGSTText.Text = "GST"
            lblGstRate.Text = txtFedGSTText.Text.ToString().Trim() + " Rate %:"
            lblGst.Text = txtFedGSTText.Text.ToString().Trim() + " Registration #:"
        End If
    End Sub

    Private Sub txtProvPstText_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtProvPstText.Validating
        ' Same rule as the federal box: a blank name becomes "PST". Only the rate label depends on
        ' this name.
        If txtProvPstText.Text.ToString().Trim().Length > 0 Then
            lblPstRate.Text = txtProvPstText.Text.ToString().Trim() + " Rate %:"
        Else
            txtProvPstText.Text = "PST"
            lblPstRate.Text = txtProvPstText.Text.ToString().Trim() + " Rate %:"
        End If
    End Sub

End Class
