' Windows form for reversing a vendor's payable payments. A vendor code is typed or chosen from
' the lookup dialog. Validating checks it against the vendor table and calls LoadData, which fills
' dsPayCash with that vendor's PAYCASH rows and binds them to the grid. The reverse button takes
' the highlighted row's transaction number and locks its PAYCASH record. It then deletes each
' PAYDET line for it, puts the paid amount back on the matching payable invoice, and deletes the
' PAYCASH row only once no detail lines remain. The form's methods share dsPayCash and the SysVar
' tables.
Imports System.IO
Imports VistaDB
Imports VistaDB.Provider
Imports System.Data.OleDb
Public Class ApRev
    Private dsPayCash As DataSet

    Private Sub LookVendor()
        ' The lookup dialog hands back its selection through the shared SysVar.iStrData. It is
        ' reset first, and read only when the dialog returns OK.
        SysVar.iStrData = " "
        Dim iLook As LookVend = New LookVend(txtSchVendor.Text.ToString)
        If iLook.ShowDialog() = DialogResult.OK Then
            txtSchVendor.Text = SysVar.iStrData.ToString
        End If
        iLook.Dispose()
    End Sub

    Private Sub LoadData()
        Dim fFlag As Boolean = True
        ' The trimmed, unpadded text from the box is the query value. This differs from the
        ' 20-wide value used for the vendor-table search in Validating.
        Dim lVendor As String = txtSchVendor.Text.ToString.Trim.ToUpper
        ' After each error message the query can be tried again or cancelled, and the loop ends
        ' once the fill succeeds or the user cancels.
        Do While fFlag = True
            ' A new adapter and command are made on each pass, and the Finally block disposes them
            ' whether or not the fill succeeded.
            Dim pDa As New VistaDBDataAdapter
            Try
                pDa.SelectCommand = New VistaDBCommand("SELECT * FROM PAYCASH WHERE VENDOR = @Vendor ORDER BY PAYTRANS DESC", SysVar.TCon)
                pDa.SelectCommand.Parameters.AddWithValue("@Vendor", lVendor.ToString)
                ' A fresh DataSet replaces the previous one, so the grid shows only this vendor's
                ' payments, newest PAYTRANS first.
                dsPayCash = New DataSet
                pDa.Fill(dsPayCash, "PAYCASH")
                Me.DbGPayCash.SetDataBinding(dsPayCash, "PAYCASH", True)
                fFlag = False
            Catch ex As Exception
                If MsgBox(ex.Message, MsgBoxStyle.RetryCancel Or MsgBoxStyle.Critical, "Paybale Payments Database Connection - SQL Error") = MsgBoxResult.Cancel Then fFlag = False
            Finally
                If pDa.SelectCommand IsNot Nothing Then pDa.SelectCommand.Dispose()
                pDa.Dispose()
            End Try
        Loop
        fFlag = False
        GC.Collect()
    End Sub

    Private Sub ApRev_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' dsPayCash is Nothing when no vendor was ever loaded, hence the check.
        If dsPayCash IsNot Nothing Then dsPayCash.Dispose()
        GC.Collect()
    End Sub

    Private Sub ApRev_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter moves focus to the next control as Tab would.
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub ApRev_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' ====================================
        ' Set Command Buttons ToolTip Messages
        ' ====================================
        ToolTip.SetToolTip(BtnExit, "Close and Exit Reverse Payable Payments screen")
        ToolTip.SetToolTip(btnView, "Detail List of Payable Invoices Paid by Highlighted Payment")
        ToolTip.SetToolTip(btnReverse, "Reverse Highlighted Payable Payment - This will reverse payment on all Payable Invoices Paid by this Payment")
        ToolTip.SetToolTip(txtSchVendor, "Enter Vendor Code or Press F5 or Double click to browse vendor file. Vendor Payment to Reverse")
        ' ==================================================================================
        txtSchVendor.CharacterCasing = CharacterCasing.Upper
        txtSchVendor.Text = ""
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub btnReverse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReverse.Click
        ' Bookmark is negative when no grid row is highlighted, and then nothing happens.
        If Me.DbGPayCash.Bookmark >= 0 Then
            If MsgBox("Are you Sure you want to reverse the highlighted Payable payment?", MsgBoxStyle.YesNo, "Reverse Payable Payment For Vendor") = MsgBoxResult.Yes Then
                ' Grid column index 6 is read as the payment's transaction number and matched
                ' against PAYTRANS in the tables.
                Dim lPayTransNo As Long = Me.DbGPayCash(Me.DbGPayCash.Bookmark, 6)
                If SysVar.TPayCashTable.Find("PAYTRANS:" & lPayTransNo, "PAYCASH_PAYTRANS", False, False) Then
                    ' The payment header is locked before any detail line is touched. If the lock
                    ' fails, nothing is changed.
                    If DBFOpen.LockRecord(SysVar.TPayCashTable, "Payable Payment Record") = False Then
                        MsgBox("Payable Payments File locked by Another User. CANNOT Reverse until lock released from the other users!", MsgBoxStyle.Critical, "Reverse Payable Payment")
                        Exit Sub
                    End If
                    Cursor.Current = Cursors.WaitCursor
                    ' Buttons, grid and vendor box stay disabled until the loop finishes, and they
                    ' are enabled again after it.
                    btnReverse.Enabled = False
                    btnView.Enabled = False
                    Me.DbGPayCash.Enabled = False
                    txtSchVendor.Enabled = False
                    Dim fPayAmt As Double = 0
                    Dim fTotPaid As Double
                    Dim lPayId As Long
                    Dim fFlag As Boolean = True
                    ' Each pass deletes the detail line it found, so the next Find on the same
                    ' PAYTRANS reaches the next remaining line. The loop ends when no detail line
                    ' for this payment is left, or stops early when a line or its invoice is
                    ' locked by another user.
                    Do While fFlag = True
                        If SysVar.TPayDetTable.Find("PAYTRANS:" & lPayTransNo, "PAYDET_PAYTRANS", False, False) Then
                            If DBFOpen.LockRecord(SysVar.TPayDetTable, "Payable Payment Detail Record") = True Then
                                lPayId = DBFOpen.GetInt64Data(SysVar.TPayDetTable, "PayId")
                                fPayAmt = DBFOpen.GetDoubleData(SysVar.TPayDetTable, "Amount")
                                ' AndAlso means the invoice lock is tried only when an invoice
                                ' with that PayId exists. If that invoice is locked, the detail
                                ' line is released undeleted and the loop stops with fFlag still
                                ' True.
                                If SysVar.TPayableTable.Find("PAYID:" & lPayId, "PAYABLE_PAYID", False, False) = True AndAlso DBFOpen.LockRecord(SysVar.TPayableTable, "Payable Invoice Record") = False Then
                                    SysVar.TPayDetTable.Unlock(SysVar.TPayDetTable.CurrentRow.RowId)
                                    MsgBox("Payable Invoice locked by Another User. Reversal stopped; reverse again once the lock is released.", MsgBoxStyle.Critical, "Reverse Payable Payment")
                                    Exit Do
                                End If
                                ' The row id is taken before Delete so the unlock after Post uses
                                ' the id of the detail row just removed.
                                Dim nDetRowId As Long = SysVar.TPayDetTable.CurrentRow.RowId
                                SysVar.TPayDetTable.Delete()
                                SysVar.TPayDetTable.Post()
                                SysVar.TPayDetTable.Unlock(nDetRowId)
                                ' When no invoice matches PayId, the detail line is still deleted
                                ' and no invoice is changed.
                                If SysVar.TPayableTable.Find("PAYID:" & lPayId, "PAYABLE_PAYID", False, False) = True Then
                                    ' Example: Amt_Paid 300 and a detail Amount of 100 give 200.
                                    ' This is above zero, so Amt_Paid becomes 200 and OutSTand
                                    ' becomes Total 500 minus 200, which is 300.
                                    fTotPaid = DBFOpen.GetDoubleData(SysVar.TPayableTable, "Amt_Paid") - fPayAmt
                                    ' A result of zero or less, such as Amt_Paid 100 minus Amount
                                    ' 100, resets the invoice to fully unpaid. OutSTand becomes
                                    ' Total and Amt_Paid becomes 0.
                                    If fTotPaid <= 0 Then
                                        fTotPaid = 0
                                        SysVar.TPayableTable.PutDouble("OutSTand", DBFOpen.GetDoubleData(SysVar.TPayableTable, "Total"))
                                        SysVar.TPayableTable.PutString("Status", "DUE")
                                        SysVar.TPayableTable.PutDouble("Amt_Paid", 0.0)
                                    Else
                                        SysVar.TPayableTable.PutDouble("Amt_Paid", fTotPaid)
                                        fTotPaid = DBFOpen.GetDoubleData(SysVar.TPayableTable, "Total") - fTotPaid
                                        ' Only the outstanding figure is rounded to 2 decimals.
                                        ' The Amt_Paid written above is not rounded.
                                        fTotPaid = Math.Round(fTotPaid, 2)
                                        SysVar.TPayableTable.PutString("Status", "DUE")
                                        SysVar.TPayableTable.PutDouble("OutSTand", fTotPaid)
                                    End If
                                    SysVar.TPayableTable.Post()
                                    SysVar.TPayableTable.Unlock(SysVar.TPayableTable.CurrentRow.RowId)
                                End If
                            Else
                                MsgBox("Payable Payment Detail locked by Another User. Reversal stopped; reverse again once the lock is released.", MsgBoxStyle.Critical, "Reverse Payable Payment")
                                Exit Do
                            End If
                        Else
                            ' fFlag turns False only here, when no detail line for this payment is
                            ' left. Both early exits keep it True.
                            fFlag = False
                            Exit Do
                        End If
                    Loop
                    Dim nRowId As Long = SysVar.TPayCashTable.CurrentRow.RowId
                    ' The PAYCASH row is deleted only after every detail line is gone. After an
                    ' early stop the lines already deleted stay deleted, and a later reversal
                    ' continues with the rest.
                    If fFlag = False Then
                        SysVar.TPayCashTable.Delete()
                        SysVar.TPayCashTable.Post()
                    End If
                    ' The header lock is released in both cases, using the row id read before any
                    ' Delete.
                    SysVar.TPayCashTable.Unlock(nRowId)
                    Cursor.Current = Cursors.Default
                    If fFlag = False Then MsgBox("Payable Payment Reversed", MsgBoxStyle.OkOnly, "Reverse Highlighted Payable Payment")
                    btnReverse.Enabled = True
                    btnView.Enabled = True
                    Me.DbGPayCash.Enabled = True
                    txtSchVendor.Enabled = True
                    ' The reload shows the grid without the reversed payment, or with it still
                    ' listed after an early stop.
                    Call LoadData()
                    fPayAmt = 0
                    fTotPaid = 0
                    lPayId = 0
                    fFlag = False
                End If
                lPayTransNo = 0
            End If
        End If
    End Sub

    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
        If Me.DbGPayCash.Bookmark >= 0 Then
            Dim lPayTransNo As Long = 0
            lPayTransNo = Me.DbGPayCash(Me.DbGPayCash.Bookmark, 6)
            ' The detail dialog receives the same transaction number the reverse button uses, and
            ' it is shown modally with this form as owner.
            Dim fDet As ApVDet = New ApVDet(lPayTransNo)
            fDet.ShowDialog(Me)
            fDet.Dispose()
            lPayTransNo = 0
        End If
    End Sub

    Private Sub txtSchVendor_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSchVendor.DoubleClick
        Call LookVendor()
    End Sub

    Private Sub txtSchVendor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSchVendor.KeyDown
        If e.KeyCode = Keys.F5 Then
            ' Brings up the Vendor look up dialogbox selection
            e.Handled = True
            Call LookVendor()
        End If
    End Sub

    Private Sub txtSchVendor_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchVendor.Validating
        ' CHECKS TO SEE IF IT IS A VALID VENDOR CODE. (ON THE VENDOR FILE)
        ' BRINGS UP A MESSAGE IF NOT
        Dim lVendor As String = Me.txtSchVendor.Text.ToString.ToUpper.Trim
        lblVendor.ResetText()
        If lVendor.ToString.Length > 0 Then
            ' Codes shorter than 20 characters go through FillInSpace with width 20 before the
            ' vendor-index search.
            If lVendor.ToString.Length < 20 Then
                lVendor = SysFunc.FillInSpace(lVendor.ToString, 20)
            End If
            ' Only a code found on the vendor table fills the name label and loads payments.
            If SysVar.TVendorTable.Find("VENDOR:" & SysFunc.PrepareStr(lVendor.ToString), "VENDOR_VENDOR", False, False) = True Then
                Me.lblVendor.Text = DBFOpen.GetStrData(SysVar.TVendorTable, "Name").ToString.Trim
                ' Load Data IF Payments for this Vendor on PAYCASH
                Call LoadData()
            Else
                MsgBox("Vendor Code NOT on File.", MsgBoxStyle.Critical, "Vendor Code Validation")
                ' An unknown code empties the grid rather than leaving the previous vendor's
                ' payments showing.
                If dsPayCash IsNot Nothing AndAlso dsPayCash.Tables.Contains("PAYCASH") Then
                    dsPayCash.Clear()
                    Me.DbGPayCash.Refresh()
                End If
                ' Cancelling keeps focus in the vendor box until a valid code is entered.
                e.Cancel = True
            End If
        Else
            ' dsPayCash is Nothing until the first successful load, and the resulting exception is
            ' swallowed. A blank code does not cancel validation, so focus may still leave the
            ' box.
            Try
                If dsPayCash.Tables.Contains("PAYCASH") Then
                    dsPayCash.Clear()
                    Me.DbGPayCash.Refresh()
                End If
            Catch ex As Exception

            End Try
            MsgBox("Blank Vendor Code.", MsgBoxStyle.Critical, "Vendor Code Validation")
        End If
        lVendor = Nothing
    End Sub
End Class
