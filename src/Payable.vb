Imports VistaDB
Imports VistaDB.Provider
''' <summary>
''' Payables invoices of one vendor: list them, add, edit and delete a payable invoice, pay one
''' through PayOnePay and view its payments through ApVDet.
''' </summary>
Public Class Payable
    ''' <summary>
    ''' Holds the invoice rows bound to the grid. LoadData replaces it on each load,
    ''' txtVendor_Validating empties it when a vendor code is not found, and FormClosing disposes
    ''' it.
    ''' </summary>
    Private dsPay As DataSet
    ''' <summary>
    ''' PAYID of the invoice in the entry fields; 0 while a new one is entered.
    ''' </summary>
    Private nPayId As Long
    ''' <summary>
    ''' Set by DbGPay_MouseUp only when the pointer is over a data row, so a double-click on a
    ''' header or scroll bar does not load an invoice. DbGPay_DoubleClick resets it after each use.
    ''' </summary>
    Private lDClick As Boolean

    ''' <summary>
    ''' Seeds iStrData with a blank and passes the current text to LookVend as its starting code
    ''' filter. The picked code is copied in only on OK. The vendor name and grid are not refreshed
    ''' here; that happens in txtVendor_Validating when the box loses focus.
    ''' </summary>
    Private Sub LookVendor()
        SysVar.iStrData = " "
        Dim iLook As LookVend = New LookVend(txtVendor.Text.ToString)
        If iLook.ShowDialog() = DialogResult.OK Then
            txtVendor.Text = SysVar.iStrData.ToString
        End If
        iLook.Dispose()
    End Sub

    ''' <summary>
    ''' Fills the payable type list, with the blank entry at index 0. LoadPayRec and ClearFields
    ''' both rely on that index 0 meaning no type.
    ''' </summary>
    Private Sub LoadApCode()
        CmbApCode.Items.Clear()
        ' The blank first row means no payable type.
        CmbApCode.Items.Add(" ")
        ' Setting the index before First makes the walk, and so the list, follow ApCode order.
        SysVar.TAPTypeTable.ActiveIndex = "APTYPE_APCODE"
        SysVar.TAPTypeTable.First()
        Do While Not SysVar.TAPTypeTable.EndOfTable
            CmbApCode.Items.Add(DBFOpen.GetStrData(SysVar.TAPTypeTable, "ApCode").ToString.Trim)
            SysVar.TAPTypeTable.Next()
        Loop
        CmbApCode.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Rebinds the grid to every invoice of the vendor in txtVendor, matched on the trimmed,
    ''' upper-cased code. If the query fails, the message is shown and the grid keeps its previous
    ''' binding.
    ''' </summary>
    Private Sub LoadData()
        Try
            Dim pDa As New VistaDBDataAdapter
            ' Column 7 is PAYID, the key the buttons act on. Newest invoices come first.
            pDa.SelectCommand = New VistaDBCommand("SELECT INVOICENUM, INVDATE, DUEDATE, DESCRIPT, TOTAL, OUTSTAND, STATUS, PAYID FROM PAYABLE WHERE VENDOR = @Vendor ORDER BY INVDATE DESC, PAYID DESC", SysVar.TCon)
            pDa.SelectCommand.Parameters.AddWithValue("@Vendor", txtVendor.Text.ToString.Trim.ToUpper)
            dsPay = New DataSet
            pDa.Fill(dsPay, "PAYABLE")
            Me.DbGPay.SetDataBinding(dsPay, "PAYABLE", True)
            pDa.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Payables Database Connection - SQL Error")
        End Try
    End Sub

    ''' <summary>
    ''' Resetting nPayId to 0 makes the next Save insert a new invoice rather than update one. The
    ''' due date defaults to 30 days after today.
    ''' </summary>
    Private Sub ClearFields()
        nPayId = 0
        txtInvoiceNum.Text = ""
        C1DInvDate.Value = Now.Date
        C1DDueDate.Value = DateAdd(DateInterval.Day, 30, Now.Date)
        CmbApCode.SelectedIndex = 0
        txtDescript.Text = ""
        C1NAmount.Value = 0
        C1NGst.Value = 0
        C1NPst.Value = 0
        C1NFreight.Value = 0
        C1NOtherAmt.Value = 0
        C1NTotal.Value = 0
        ' With this pattern, 1234.5 shows as $1,234.50 and 0 as $0.00.
        lblOutAmt.Text = Format(0, "$###,###,##0.00")
    End Sub

    ''' <summary>
    ''' Loads the invoice whose PAYID is in nPayId into the entry fields. If no row has that PAYID,
    ''' the fields are left as they were.
    ''' </summary>
    Private Sub LoadPayRec()
        If SysVar.TPayableTable.Find("PAYID:" & nPayId, "PAYABLE_PAYID", False, False) Then
            txtInvoiceNum.Text = DBFOpen.GetStrData(SysVar.TPayableTable, "InvoiceNum").ToString.Trim
            If Not SysVar.TPayableTable.Get("InvDate").IsNull Then C1DInvDate.Value = SysVar.TPayableTable.Get("InvDate").Value Else C1DInvDate.Clear()
            If Not SysVar.TPayableTable.Get("DueDate").IsNull Then C1DDueDate.Value = SysVar.TPayableTable.Get("DueDate").Value Else C1DDueDate.Clear()
            ' FindStringExact returns -1 for a code that is no longer in the list, and Math.Max
            ' turns that into the blank entry.
            CmbApCode.SelectedIndex = Math.Max(0, CmbApCode.FindStringExact(DBFOpen.GetStrData(SysVar.TPayableTable, "ApCode").ToString.Trim))
            txtDescript.Text = DBFOpen.GetStrData(SysVar.TPayableTable, "Descript").ToString.Trim
            C1NAmount.Value = DBFOpen.GetDoubleData(SysVar.TPayableTable, "Amount")
            C1NGst.Value = DBFOpen.GetDoubleData(SysVar.TPayableTable, "Gst")
            C1NPst.Value = DBFOpen.GetDoubleData(SysVar.TPayableTable, "Pst")
            C1NFreight.Value = DBFOpen.GetDoubleData(SysVar.TPayableTable, "Freight")
            C1NOtherAmt.Value = DBFOpen.GetDoubleData(SysVar.TPayableTable, "OtherAmt")
            C1NTotal.Value = DBFOpen.GetDoubleData(SysVar.TPayableTable, "Total")
            lblOutAmt.Text = Format(DBFOpen.GetDoubleData(SysVar.TPayableTable, "OutStand"), "$###,###,##0.00")
        End If
    End Sub

    ''' <summary>
    ''' Sums the five amount boxes and rounds to cents. For example, 100 + 5 + 7 + 10.25 + 0 gives
    ''' 122.25.
    ''' </summary>
    Private Sub TotalAll()
        C1NTotal.Value = Math.Round(CDbl(C1NAmount.Value) + CDbl(C1NGst.Value) + CDbl(C1NPst.Value) + CDbl(C1NFreight.Value) + CDbl(C1NOtherAmt.Value), 2)
    End Sub

    ''' <summary>
    ''' Turns all six action buttons off while a child dialog is open and back on when it closes.
    ''' </summary>
    Private Sub BtnSet(ByVal lSet As Boolean)
        btnNew.Enabled = lSet
        btnSave.Enabled = lSet
        btnDel.Enabled = lSet
        btnPay.Enabled = lSet
        btnView.Enabled = lSet
        btnExit.Enabled = lSet
    End Sub

    Private Sub Payable_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If dsPay IsNot Nothing Then dsPay.Dispose()
        GC.Collect()
    End Sub

    Private Sub Payable_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter acts as Tab everywhere except on the grid. There, DbGPay_KeyDown uses Enter to
        ' load the highlighted invoice.
        If e.KeyCode = Keys.Enter And Not DbGPay.Focused Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub Payable_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtVendor, "Enter Vendor Code or Press F5 or Double click to browse vendor file")
        ToolTip.SetToolTip(DbGPay, "Double Click or Press Enter on a Payable Invoice to Edit it")
        ToolTip.SetToolTip(btnNew, "Clear the Fields to Enter a New Payable Invoice")
        ToolTip.SetToolTip(btnSave, "Save the Payable Invoice Entered")
        ToolTip.SetToolTip(btnDel, "Delete the Payable Invoice Highlighted")
        ToolTip.SetToolTip(btnPay, "Pay the Payable Invoice Highlighted")
        ToolTip.SetToolTip(btnView, "View Payments made on the Payable Invoice Highlighted")
        ToolTip.SetToolTip(btnExit, "Close and Exit Payables Invoices")
        txtVendor.CharacterCasing = CharacterCasing.Upper
        txtInvoiceNum.CharacterCasing = CharacterCasing.Upper
        ' A configured tax caption replaces the label text. For example, "HST" shows as "HST:".
        If SysVar.iGstText.ToString.Trim.Length > 0 Then lblGst.Text = SysVar.iGstText.ToString.Trim & ":"
        If SysVar.iPstText.ToString.Trim.Length > 0 Then lblPst.Text = SysVar.iPstText.ToString.Trim & ":"
        LoadApCode()
        ' ClearFields sets the type list to index 0, so it must run after LoadApCode has added the
        ' blank entry.
        ClearFields()
        lDClick = False
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        ClearFields()
        txtInvoiceNum.Focus()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim fPaid As Double = 0
        If SysFunc.ScrAccess(EnumScrId.Vendor_Setup, "W") = False Then Exit Sub
        ' lblVendName is filled only when txtVendor_Validating finds the code, so a blank label
        ' means no vendor on file has been entered.
        If lblVendName.Text.ToString.Trim.Length = 0 Then
            MsgBox("Please Enter a Vendor Code on File", MsgBoxStyle.Critical, "Save Payable Invoice")
            Exit Sub
        End If
        If txtInvoiceNum.Text.ToString.Trim.Length = 0 Then
            MsgBox("Please Enter the Vendor Invoice Number", MsgBoxStyle.Critical, "Save Payable Invoice")
            Exit Sub
        End If
        If C1DInvDate.ValueIsDbNull Then
            MsgBox("Please Enter the Invoice Date", MsgBoxStyle.Critical, "Save Payable Invoice")
            Exit Sub
        End If
        ' The total is recomputed here so that the stored Total always equals the sum of the
        ' stored parts.
        TotalAll()
        If nPayId = 0 Then
            ' The next PAYID follows the highest one on file.
            SysVar.TPayableTable.ActiveIndex = "PAYABLE_PAYID"
            ' If the table is empty, EndOfTable is true and nPayId stays 0, so the first invoice
            ' gets PAYID 1. If the highest PAYID is 41, the new one is 42.
            SysVar.TPayableTable.Last()
            If Not SysVar.TPayableTable.EndOfTable Then nPayId = DBFOpen.GetInt64Data(SysVar.TPayableTable, "PayId")
            nPayId = nPayId + 1
            SysVar.TPayableTable.Insert()
            SysVar.TPayableTable.PutInt64("PayId", nPayId)
            SysVar.TPayableTable.PutString("Vendor", txtVendor.Text.ToString.Trim.ToUpper)
        Else
            ' If the invoice is no longer on file, the save stops without a message.
            If SysVar.TPayableTable.Find("PAYID:" & nPayId, "PAYABLE_PAYID", False, False) = False Then Exit Sub
            If DBFOpen.LockRecord(SysVar.TPayableTable, "Payable Invoice Record") = False Then
                MsgBox("Payable Invoice Record Locked by another User.  Cannot Save record.", MsgBoxStyle.Critical, "Save Payable Invoice")
                Exit Sub
            End If
            ' An edit keeps what was already paid. A new invoice has fPaid 0.
            fPaid = DBFOpen.GetDoubleData(SysVar.TPayableTable, "Amt_Paid")
        End If
        SysVar.TPayableTable.PutString("InvoiceNum", txtInvoiceNum.Text.ToString.Trim.ToUpper)
        SysVar.TPayableTable.PutDateTime("InvDate", CDate(C1DInvDate.Value))
        ' When the due date is cleared, the invoice date is stored in its place.
        If Not C1DDueDate.ValueIsDbNull Then
            SysVar.TPayableTable.PutDateTime("DueDate", CDate(C1DDueDate.Value))
        Else
            SysVar.TPayableTable.PutDateTime("DueDate", CDate(C1DInvDate.Value))
        End If
        SysVar.TPayableTable.PutString("ApCode", CmbApCode.Text.ToString.Trim)
        SysVar.TPayableTable.PutString("Descript", txtDescript.Text.ToString.Trim)
        SysVar.TPayableTable.PutDouble("Amount", C1NAmount.Value)
        SysVar.TPayableTable.PutDouble("Gst", C1NGst.Value)
        SysVar.TPayableTable.PutDouble("Pst", C1NPst.Value)
        SysVar.TPayableTable.PutDouble("Freight", C1NFreight.Value)
        SysVar.TPayableTable.PutDouble("OtherAmt", C1NOtherAmt.Value)
        SysVar.TPayableTable.PutDouble("Total", C1NTotal.Value)
        ' What is still owed is the new total less what was paid on it already.
        SysVar.TPayableTable.PutDouble("Amt_Paid", fPaid)
        ' For example, a total of 500 with 200 paid stores 300 as DUE. Lowering the total to 150
        ' stores -50 as PAID, since Status is PAID whenever the result is zero or less.
        SysVar.TPayableTable.PutDouble("OutStand", Math.Round(CDbl(C1NTotal.Value) - fPaid, 2))
        If Math.Round(CDbl(C1NTotal.Value) - fPaid, 2) > 0 Then
            SysVar.TPayableTable.PutString("Status", "DUE")
        Else
            SysVar.TPayableTable.PutString("Status", "PAID")
        End If
        SysVar.TPayableTable.Post()
        SysVar.TPayableTable.Unlock(SysVar.TPayableTable.CurrentRow.RowId)
        ' Clearing after the reload puts nPayId back to 0, so the next Save adds a new invoice.
        LoadData()
        ClearFields()
        fPaid = 0
    End Sub

    ''' <summary>
    ''' Acts on the grid's highlighted row, through PAYID in column 7, not on the invoice in the
    ''' entry fields. The invoice is refused if any payment detail row still names its PAYID.
    ''' </summary>
    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim lId As Long
        If DbGPay.Bookmark < 0 Then Exit Sub
        If ScrAccess(1, "W") = False Then Exit Sub
        If MsgBox("Delete Payable Invoice Highlighted?", MsgBoxStyle.YesNo, "Delete Payable Invoice") = MsgBoxResult.No Then Exit Sub
        lId = CLng(DbGPay(DbGPay.Bookmark, 7))
        ' An invoice with payments is reversed first (Reverse Payables Payments).
        If SysVar.TPayDetTable.Find("PAYID:" & lId, "PAYDET_PAYID", False, False) Then
            MsgBox("Payable Invoice Linked to Payments Records. Cannot Delete!", MsgBoxStyle.Critical, "Delete Payable Invoice")
            Exit Sub
        End If
        If SysVar.TPayableTable.Find("PAYID:" & lId, "PAYABLE_PAYID", False, False) Then
            If DBFOpen.LockRecord(SysVar.TPayableTable, "Payable Invoice Record") Then
                ' The row id is read before Delete, so Unlock receives the id of the row that was
                ' locked.
                Dim nRowId As Long = SysVar.TPayableTable.CurrentRow.RowId
                SysVar.TPayableTable.Delete()
                SysVar.TPayableTable.Post()
                SysVar.TPayableTable.Unlock(nRowId)
            Else
                MsgBox("Payable Invoice Record Locked by Another User. Cannot Delete!", MsgBoxStyle.Critical, "Delete Payable Invoice")
            End If
        End If
        ' If the deleted invoice was the one being edited, the fields are cleared so that Save no
        ' longer targets its PAYID.
        If lId = nPayId Then ClearFields()
        LoadData()
        lId = 0
    End Sub

    ''' <summary>
    ''' Column 5 is OUTSTAND, so an invoice with zero or less still owed is not passed to PayOnePay.
    ''' The grid is reloaded after the dialog closes, whatever its result.
    ''' </summary>
    Private Sub btnPay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPay.Click
        If DbGPay.Bookmark < 0 Then Exit Sub
        If ScrAccess(EnumScrId.Vendor_Setup, "W") = False Then Exit Sub
        If CDbl(DbGPay(DbGPay.Bookmark, 5)) <= 0 Then
            MsgBox("Payable Invoice has no Outstanding Amount.", MsgBoxStyle.Information, "Pay Payable Invoice")
            Exit Sub
        End If
        BtnSet(False)
        Dim fPay As New PayOnePay(CLng(DbGPay(DbGPay.Bookmark, 7)))
        fPay.ShowDialog(Me)
        fPay.Dispose()
        BtnSet(True)
        LoadData()
    End Sub

    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
        If DbGPay.Bookmark < 0 Then Exit Sub
        ' The payment that paid the invoice first is shown with all the invoices it paid.
        If SysVar.TPayDetTable.Find("PAYID:" & CLng(DbGPay(DbGPay.Bookmark, 7)), "PAYDET_PAYID", False, False) Then
            BtnSet(False)
            Dim fDet As ApVDet = New ApVDet(DBFOpen.GetInt64Data(SysVar.TPayDetTable, "PayTrans"))
            fDet.ShowDialog(Me)
            fDet.Dispose()
            BtnSet(True)
        Else
            MsgBox("No Payments made on Payable Invoice.", MsgBoxStyle.Information, "View Payable Payments")
        End If
    End Sub

    ''' <summary>
    ''' One handler serves all five amount boxes, so the total updates as each one is left.
    ''' </summary>
    Private Sub C1NAmounts_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1NAmount.Validating, C1NGst.Validating, C1NPst.Validating, C1NFreight.Validating, C1NOtherAmt.Validating
        TotalAll()
    End Sub

    Private Sub DbGPay_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles DbGPay.DoubleClick
        If lDClick Then
            ' Setting nPayId before loading makes the next Save update this invoice instead of
            ' adding one.
            nPayId = CLng(DbGPay(DbGPay.Bookmark, 7))
            LoadPayRec()
        End If
        lDClick = False
    End Sub

    Private Sub DbGPay_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DbGPay.KeyDown
        ' Enter loads the highlighted invoice for editing, just as a double-click does.
        If e.KeyCode = Keys.Enter And DbGPay.Bookmark >= 0 Then
            e.Handled = True
            nPayId = CLng(DbGPay(DbGPay.Bookmark, 7))
            LoadPayRec()
        End If
    End Sub

    Private Sub DbGPay_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles DbGPay.MouseUp
        lDClick = (DbGPay.PointAt(e.X, e.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea)
    End Sub

    Private Sub txtVendor_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVendor.DoubleClick
        Call LookVendor()
    End Sub

    ''' <summary>
    ''' F5 opens the vendor lookup, as does a double-click on the box.
    ''' </summary>
    Private Sub txtVendor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVendor.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            Call LookVendor()
        End If
    End Sub

    ''' <summary>
    ''' The code is padded to the 20-character key width before the lookup. For example, "ACME" is
    ''' padded with 16 trailing spaces. A blank code only clears the name, so the grid keeps its
    ''' rows while Save refuses.
    ''' </summary>
    Private Sub txtVendor_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVendor.Validating
        Dim lVendor As String = Me.txtVendor.Text.ToString.ToUpper.Trim
        ' The name is cleared first, so an unknown or blank code leaves it empty, which
        ' btnSave_Click checks.
        lblVendName.ResetText()
        If lVendor.ToString.Length > 0 Then
            If lVendor.ToString.Length < 20 Then lVendor = SysFunc.FillInSpace(lVendor.ToString, 20)
            If SysVar.TVendorTable.Find("VENDOR:" & SysFunc.PrepareStr(lVendor.ToString), "VENDOR_VENDOR", False, False) = True Then
                Me.lblVendName.Text = DBFOpen.GetStrData(SysVar.TVendorTable, "Name").ToString.Trim
                ClearFields()
                Call LoadData()
            Else
                MsgBox("Vendor Code NOT on File.", MsgBoxStyle.Critical, "Vendor Code Validation")
                If dsPay IsNot Nothing AndAlso dsPay.Tables.Contains("PAYABLE") Then
                    dsPay.Clear()
                    Me.DbGPay.Refresh()
                End If
                ' Cancelling keeps focus in the vendor box until a code on file is entered.
                e.Cancel = True
            End If
        End If
        lVendor = Nothing
    End Sub
End Class
