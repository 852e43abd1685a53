' Handlers for the invoice form's reopen, search, view, envelope, bad-debt and document menus,
' plus the toolbar that forwards clicks to those menus. Most handlers read the invoice number from
' lblInvoice with Val and the customer code from lblCust_Code. They continue only when
' SysFunc.ScrAccess returns True, then show a modal dialog and dispose it. Search and bad-debt
' dialogs report back through SysVar values; on OK the handler repositions SysVar.TInvoiceTable
' with Find on INVOICE_INVOICE before LoadInvRec redraws the form, so that order matters.
' Reopening works directly on the shared TTransTable, TOffSetTable and TInvoiceTable cursors,
' locking rows, deleting or inserting them, and finally clearing the header's Posted flag.
Imports C1.Win.C1Report
Imports C1.C1Report
Imports C1.Win.C1FlexGrid

Partial Public Class FrmInv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reverses posting for the displayed invoice in five steps: refuse if the invoice is still
    ''' open or has any payment row, confirm with the user, lock the header, then either delete the
    ''' posted A/R rows or add reversing rows, and finally mark the header unposted and reload the
    ''' form.
    ''' </summary>
    Private Sub mnuPostReOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPostReOpen.Click
        Dim lInv As Long
        Dim lCurrTransNo As Long
        Dim lTemp As Long
        Dim bHaveTrans As Boolean
        Dim bHaveCurrTrans As Boolean
        Dim bHavePayment As Boolean
        Dim bHaveOff As Boolean
        lTemp = 0
        lCurrTransNo = 0

        ' Without write access the handler does nothing visible and only reaches the lInv reset.
        If SysFunc.ScrAccess(6, "W") = True Then
            'Post data
            If lblPosted.Text.ToString.Trim.ToUpper = "OPEN" Then
                MsgBox("Open Invoice!", MsgBoxStyle.Critical, "Re-Open Posted Invoice")
                Exit Sub
            End If
            Cursor.Current = Cursors.WaitCursor
            ' Val reads the leading digits of the label, so a blank or non-numeric label yields
            ' invoice 0.
            lInv = Val(lblInvoice.Text.ToString)
            ' bHavePayment starts True and is set False when a payment row is found, so False here
            ' means "payment exists" and blocks the reopen.
            bHavePayment = True
            SysVar.TTransTable.ActiveIndex = "TRANS_INVOICE"
            ' The Find positions TTransTable on the first row for this invoice under
            ' TRANS_INVOICE.
            If SysVar.TTransTable.Find("INVOICE:" & lInv, "TRANS_INVOICE", False, False) = True Then
                Do While DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice") = lInv And SysVar.TTransTable.EndOfTable = False
                    If DBFOpen.GetStrData(SysVar.TTransTable, "Transtype") = "P" Then
                        bHavePayment = False
                        Exit Do
                    End If
                    SysVar.TTransTable.Next()
                Loop
            End If
            If bHavePayment = False Then
                Cursor.Current = Cursors.Default
                MsgBox("CANNOT Re-Open this Invoice. Payment Posted against invoice.", MsgBoxStyle.Critical, "Re-Open Invoice")
                Exit Sub
            End If
            ' Answering No jumps to lxit, which skips the lInv reset; nothing has been locked yet
            ' at this point.
            If MsgBox("Re-Open Posted Invoice?", MsgBoxStyle.YesNo, "Re-Open Posted Invoice") = MsgBoxResult.No Then
                GoTo lxit
            End If
            lCurrTransNo = 0
            ' The header must be the current TInvoiceTable row before LockRecord. The Posted and
            ' EDI writes near the end also land on this row, so no other Find on TInvoiceTable may
            ' run between here and the final Post.
            SysVar.TInvoiceTable.Find("INVOICE:" & lInv, "INVOICE_INVOICE", False, False)
            If DBFOpen.LockRecord(SysVar.TInvoiceTable, "Invoice Header Record") = False Then
                Cursor.Current = Cursors.Default
                MsgBox("Invoice Record locked by another user. Cannot Re-Open", MsgBoxStyle.Critical, "Re-Open Posted Invoice")
                Exit Sub
            End If
            bHaveTrans = True
            bHaveOff = True
            ' When every transaction is in the current period, the posted rows are removed
            ' physically; otherwise the original rows stay and a reversing entry is written
            ' instead.
            If SysFunc.AllTransInCurrentPeriod(lInv) = True Then
                SysVar.TTransTable.ActiveIndex = "TRANS_INVOICE"
                ' Each pass repeats the Find from the start of the invoice's rows, because the row
                ' handled in the previous pass has been deleted. The loop ends once Find no longer
                ' matches.
                Do While bHaveTrans = True
                    If SysVar.TTransTable.Find("INVOICE:" & lInv, "TRANS_INVOICE", False, False) = True Then
                        If DBFOpen.LockRecord(SysVar.TTransTable, "A/R Transaction Record") = True Then
                            ' TransNo links this transaction row to its detail rows, which are
                            ' found through the OFFSET_TRANSNO index.
                            lCurrTransNo = DBFOpen.GetInt64Data(SysVar.TTransTable, "TransNo")
                            bHaveOff = True
                            ' Detail rows are removed in the same pattern as the transaction rows:
                            ' find the first row for the TransNo, lock it, delete it, and repeat
                            ' until the Find fails.
                            Do While bHaveOff = True
                                If SysVar.TOffSetTable.Find("TRANSNO:" & lCurrTransNo, "OFFSET_TRANSNO", False, False) = True Then
                                    If DBFOpen.LockRecord(SysVar.TOffSetTable, "A/R Transaction Detail Record") = True Then
                                        ' RowId is captured before Delete so that Unlock names the
                                        ' row that was locked, whatever the cursor points at
                                        ' afterwards.
                                        Dim nOffRowId As Long = SysVar.TOffSetTable.CurrentRow.RowId
                                        SysVar.TOffSetTable.Delete()
                                        SysVar.TOffSetTable.Post()
                                        SysVar.TOffSetTable.Unlock(nOffRowId)
                                    Else
                                        ' On a failed detail lock, the transaction-row lock and
                                        ' the header lock are both released before the handler
                                        ' aborts.
                                        SysVar.TTransTable.Unlock(SysVar.TTransTable.CurrentRow.RowId)
                                        SysVar.TInvoiceTable.Unlock(SysVar.TInvoiceTable.CurrentRow.RowId)
                                        Cursor.Current = Cursors.Default
                                        MsgBox("A/R Transaction Detail Record locked by another user. Cannot Re-Open", MsgBoxStyle.Critical, "Re-Open Posted Invoice")
                                        Exit Sub
                                    End If
                                Else
                                    bHaveOff = False
                                    Exit Do
                                End If
                            Loop
                            ' The transaction row is deleted only after all of its detail rows are
                            ' gone.
                            Dim nRowId As Long = SysVar.TTransTable.CurrentRow.RowId
                            SysVar.TTransTable.Delete()
                            SysVar.TTransTable.Post()
                            SysVar.TTransTable.Unlock(nRowId)
                        Else
                            ' Only the header lock is held at this point, so only that lock is
                            ' released before the handler aborts.
                            SysVar.TInvoiceTable.Unlock(SysVar.TInvoiceTable.CurrentRow.RowId)
                            Cursor.Current = Cursors.Default
                            MsgBox("A/R Transaction Record locked by another user. Cannot Re-Open", MsgBoxStyle.Critical, "Re-Open Posted Invoice")
                            Exit Sub
                        End If
                    Else
                        bHaveTrans = False
                        Exit Do
                    End If
                Loop
            Else
                ' Reversing branch: a single new transaction number is drawn from
                ' ReturnNextTransNo and shared by the reversing transaction row and every detail
                ' row written below.
                bHaveTrans = True
                lCurrTransNo = SysFunc.ReturnNextTransNo
                ' The Exit Do at the end of the body makes this loop run exactly once.
                Do While bHaveTrans = True
                    ' The reversing transaction row stores the header amounts negated, with the
                    ' discount set to 0. Example: a header with Amount 250.00 and Total 287.50
                    ' produces -250.00 and -287.50.
                    SysVar.TTransTable.Insert()
                    SysVar.TTransTable.PutString("CustCode", lblCust_Code.Text.ToString.Trim.ToUpper)
                    SysVar.TTransTable.PutInt64("TransNo", lCurrTransNo)
                    SysVar.TTransTable.PutString("TransType", "I")
                    ' TransDate comes from the form's dPostDate2, while PostDate comes from the
                    ' shared SysVar.dPostDate.
                    SysVar.TTransTable.PutDateTime("TransDate", dPostDate2.Date)
                    SysVar.TTransTable.PutDateTime("PostDate", SysVar.dPostDate.Date)
                    SysVar.TTransTable.PutInt64("Invoice", lInv)

                    SysVar.TTransTable.PutDouble("Amount", DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Amount") * -1)
                    SysVar.TTransTable.PutDouble("GstAmount", DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "GstTot") * -1)
                    SysVar.TTransTable.PutDouble("OtherCharges", DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OtherCharges") * -1)
                    SysVar.TTransTable.PutDouble("DisCount", 0)
                    SysVar.TTransTable.PutDouble("Total", DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total") * -1)
                    SysVar.TTransTable.PutDouble("FsAmt", DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "FSAmt") * -1)

                    SysVar.TTransTable.PutDouble("ApptCharge", DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "ApptCharge") * -1)

                    SysVar.TTransTable.PutString("PayType", " ")
                    SysVar.TTransTable.PutString("CheqNo", " ")
                    SysVar.TTransTable.PutNull("ChequeDate")
                    SysVar.TTransTable.PutString("Notes", "Re-Open Invoice Posting")
                    SysVar.TTransTable.PutString("Currency", lblCurrency.Text.ToString.Trim)
                    SysVar.TTransTable.PutBoolean("Posted", False)
                    SysVar.TTransTable.Post()
                    SysVar.TTransTable.Unlock(SysVar.TTransTable.CurrentRow.RowId)

                    ' The detail rows store the header amounts unnegated, one row per LineType.
                    ' The INV row is always written; GST, FSC, OTC and APP rows are written only
                    ' when their amount is nonzero.
                    SysVar.TOffSetTable.Insert()
                    SysVar.TOffSetTable.PutString("CustCode", lblCust_Code.Text.ToString.Trim.ToUpper)
                    SysVar.TOffSetTable.PutInt64("TransNo", lCurrTransNo)
                    SysVar.TOffSetTable.PutString("TransType", "I")
                    SysVar.TOffSetTable.PutDateTime("TransDate", dPostDate2.Date)
                    SysVar.TOffSetTable.PutInt64("Invoice", lInv)

                    SysVar.TOffSetTable.PutDouble("Amount", DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Amount"))
                    SysVar.TOffSetTable.PutBoolean("Posted", False)
                    SysVar.TOffSetTable.PutString("LineType", "INV")
                    SysVar.TOffSetTable.PutString("Currency", lblCurrency.Text.ToString.Trim)
                    SysVar.TOffSetTable.Post()
                    SysVar.TOffSetTable.Unlock(SysVar.TOffSetTable.CurrentRow.RowId)

                    ' Example: GstTot 37.50 with FSAmt, OtherCharges and ApptCharge all 0 produces
                    ' only an INV row and a GST row.
                    If DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "GstTot") <> 0 Then
                        SysVar.TOffSetTable.Insert()
                        SysVar.TOffSetTable.PutString("CustCode", lblCust_Code.Text.ToString.Trim.ToUpper)
                        SysVar.TOffSetTable.PutInt64("TransNo", lCurrTransNo)
                        SysVar.TOffSetTable.PutString("TransType", "I")
                        SysVar.TOffSetTable.PutDateTime("TransDate", dPostDate2.Date)
                        SysVar.TOffSetTable.PutInt64("Invoice", lInv)

                        SysVar.TOffSetTable.PutDouble("Amount", DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "GstTot"))
                        SysVar.TOffSetTable.PutBoolean("Posted", False)
                        SysVar.TOffSetTable.PutString("LineType", "GST")
                        SysVar.TOffSetTable.PutString("Currency", lblCurrency.Text.ToString.Trim)
                        SysVar.TOffSetTable.Post()
                        SysVar.TOffSetTable.Unlock(SysVar.TOffSetTable.CurrentRow.RowId)
                    End If

                    ' FSAmt on the header becomes an FSC detail row.
                    If DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "FSAmt") <> 0 Then
                        SysVar.TOffSetTable.Insert()
                        SysVar.TOffSetTable.PutString("CustCode", lblCust_Code.Text.ToString.Trim.ToUpper)
                        SysVar.TOffSetTable.PutInt64("TransNo", lCurrTransNo)
                        SysVar.TOffSetTable.PutString("TransType", "I")
                        SysVar.TOffSetTable.PutDateTime("TransDate", dPostDate2.Date)
                        SysVar.TOffSetTable.PutInt64("Invoice", lInv)

                        SysVar.TOffSetTable.PutDouble("Amount", DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "FSAmt"))
                        SysVar.TOffSetTable.PutBoolean("Posted", False)
                        SysVar.TOffSetTable.PutString("LineType", "FSC")
                        SysVar.TOffSetTable.PutString("Currency", lblCurrency.Text.ToString.Trim)
                        SysVar.TOffSetTable.Post()
                        SysVar.TOffSetTable.Unlock(SysVar.TOffSetTable.CurrentRow.RowId)
                    End If

                    ' OtherCharges on the header becomes an OTC detail row.
                    If DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OtherCharges") <> 0 Then
                        SysVar.TOffSetTable.Insert()
                        SysVar.TOffSetTable.PutString("CustCode", lblCust_Code.Text.ToString.Trim.ToUpper)
                        SysVar.TOffSetTable.PutInt64("TransNo", lCurrTransNo)
                        SysVar.TOffSetTable.PutString("TransType", "I")
                        SysVar.TOffSetTable.PutDateTime("TransDate", dPostDate2.Date)
                        SysVar.TOffSetTable.PutInt64("Invoice", lInv)

                        SysVar.TOffSetTable.PutDouble("Amount", DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OtherCharges"))
                        SysVar.TOffSetTable.PutBoolean("Posted", False)
                        SysVar.TOffSetTable.PutString("LineType", "OTC")
                        SysVar.TOffSetTable.PutString("Currency", lblCurrency.Text.ToString.Trim)
                        SysVar.TOffSetTable.Post()
                        SysVar.TOffSetTable.Unlock(SysVar.TOffSetTable.CurrentRow.RowId)
                    End If
                    ' ApptCharge on the header becomes an APP detail row.
                    If DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "ApptCharge") <> 0 Then
                        SysVar.TOffSetTable.Insert()
                        SysVar.TOffSetTable.PutString("CustCode", lblCust_Code.Text.ToString.Trim.ToUpper)
                        SysVar.TOffSetTable.PutInt64("TransNo", lCurrTransNo)
                        SysVar.TOffSetTable.PutString("TransType", "I")
                        SysVar.TOffSetTable.PutDateTime("TransDate", dPostDate2.Date)
                        SysVar.TOffSetTable.PutInt64("Invoice", lInv)

                        SysVar.TOffSetTable.PutDouble("Amount", DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "ApptCharge"))
                        SysVar.TOffSetTable.PutBoolean("Posted", False)
                        SysVar.TOffSetTable.PutString("LineType", "APP")
                        SysVar.TOffSetTable.PutString("Currency", lblCurrency.Text.ToString.Trim)
                        SysVar.TOffSetTable.Post()
                        SysVar.TOffSetTable.Unlock(SysVar.TOffSetTable.CurrentRow.RowId)
                    End If

                    bHaveTrans = False : Exit Do
                Loop
            End If
            ' Both branches end here. The still-locked header row gets Posted and EDI cleared, is
            ' posted, and then its lock is released.
            SysVar.TInvoiceTable.PutBoolean("Posted", False)
            SysVar.TInvoiceTable.PutBoolean("EDI", False)
            SysVar.TInvoiceTable.Post()
            SysVar.TInvoiceTable.Unlock(SysVar.TInvoiceTable.CurrentRow.RowId)
            ' PostInvStatus runs before LoadInvRec so that the reloaded form reflects the updated
            ' status of the invoice.
            SysFunc.PostInvStatus(lInv)
            LoadInvRec()
            Cursor.Current = Cursors.Default
            bHavePayment = False
            bHaveTrans = False
            lCurrTransNo = 0
            bHaveOff = False
        End If
        lInv = 0
' Target of the GoTo taken when the user declines the reopen confirmation.
lxit:
    End Sub

    ''' <summary>
    ''' Opens the envelope dialog for the customer code shown on the form, passing 0 and "CUSTOMER"
    ''' to the Envelope constructor.
    ''' </summary>
    Private Sub mnuPrintEnvelope_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintEnvelope.Click
        Dim frmE As Envelope
        Dim cCust As String
        Dim lInv As Long
        Dim [cType] As String

        [cType] = ""
        cCust = ""
        lInv = 0

        lInv = Val(lblInvoice.Text.ToString)
        cCust = lblCust_Code.Text.ToString
        frmE = New Envelope(cCust, 0, "CUSTOMER")
        frmE.ShowDialog(Me)
        frmE.Dispose()

        [cType] = Nothing
        cCust = Nothing
    End Sub

    ''' <summary>
    ''' Routes a toolbar click by the clicked item's Name, trimmed and upper-cased, so a Name of
    ''' "tsPrint" matches TSPRINT. Names not listed are ignored, and TSCLOSE runs the post-invoice
    ''' handler.
    ''' </summary>
    Private Sub ToolStrip_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip.ItemClicked
        Dim cCase As String

        cCase = e.ClickedItem.Name.ToString.Trim.ToUpper
        Select Case cCase
            Case "TSEXIT"
                mnuInvoiceExit_Click(sender, e)
            Case "TSPRINT"
                mnuPrintInvoice_Click(sender, e)
            Case "TSFIND"
                mnuInvFindInvSch_Click(sender, e)
            Case "TSNEW"
                mnuNewInvoice_Click(sender, e)
            Case "TSNEXT"
                mnuNext_Click(sender, e)
            Case "TSPREVIOUS"
                mnuPrevious_Click(sender, e)
            Case "TSCLOSE"
                mnuPostInvoice_Click(sender, e)
            Case "TSFINDQS"
                mnuInvFindQuickSearch_Click(sender, e)
            Case "TSFINDDETAIL"
                mnuSchByDetail_Click(sender, e)
            Case "TSEDIT"
                mnuEditInvDetail_Click(sender, e)
        End Select

    End Sub

    ''' <summary>
    ''' Opens the full invoice search, seeded with the current invoice number and the last index
    ''' choice held in cIndex.
    ''' </summary>
    Private Sub mnuInvFindInvSch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvFindInvSch.Click
        Dim lInv As Long
        Dim frmS As SchInv
        lInv = 0

        lInv = Val(lblInvoice.Text.ToString)
        frmS = New SchInv(lInv, cIndex.ToString)
        ' On OK the chosen invoice number comes from SysVar.iInvoiceNum. SysVar.iRetData is stored
        ' in cIndex so the next search reopens with the same index. Cancel leaves the displayed
        ' record unchanged.
        If frmS.ShowDialog(Me) = DialogResult.OK Then
            lInv = SysVar.iInvoiceNum
            SysVar.TInvoiceTable.Find("INVOICE:" & lInv, "INVOICE_INVOICE", False, False)
            cIndex = SysVar.iRetData.ToString

            LoadInvRec()
        End If
        frmS.Dispose()

        lInv = 0
    End Sub

    ''' <summary>
    ''' Shows the receipt viewer only for posted invoices. When access is granted but the label is
    ''' not POSTED, nothing happens; the message box appears only when ScrAccess returns False.
    ''' </summary>
    Private Sub mnuPaymentAllTransactions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPaymentAllTransactions.Click
        Dim lInv As Long
        Dim frmR As ViewReceipt

        lInv = 0

        If SysFunc.ScrAccess(6, "W") = True Then
            If lblPosted.Text.ToString.Trim.ToUpper = "POSTED" Then
                lInv = Val(lblInvoice.Text.ToString)
                frmR = New ViewReceipt(lInv)
                frmR.ShowDialog(Me)
                frmR.Dispose()
            End If
        Else
            MsgBox("Cannot Print Open Invoice!", MsgBoxStyle.Information, "Print Invoice Displayed")
        End If

        lInv = 0
    End Sub

    ''' <summary>
    ''' Starts the "mailto:" URI through the shell, which passes the label's trimmed address to the
    ''' system's registered mail handler.
    ''' </summary>
    Private Sub llEMail_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llEMail.LinkClicked
        Dim mail As String

        mail = ""

        mail = llEMail.Text.ToString.Trim
        System.Diagnostics.Process.Start("mailto:" & mail.ToString)

        mail = Nothing
    End Sub

    ''' <summary>
    ''' Opens the invoice header dialog with False and "VIEW" for the current invoice number.
    ''' </summary>
    Private Sub mnuViewInvoiceHeader_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewInvoiceHeader.Click
        Dim lInv As Long
        Dim frmI As InvHead
        lInv = 0

        If SysFunc.ScrAccess(6, "W") = True Then
            lInv = Val(lblInvoice.Text.ToString)
            frmI = New InvHead(lInv, False, " ", "VIEW")
            frmI.ShowDialog(Me)
            frmI.Dispose()
        End If

        lInv = 0
    End Sub

    ''' <summary>
    ''' Opens the detail dialog for the current invoice with False as its second argument.
    ''' </summary>
    Private Sub mnuViewDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewDetail.Click
        Dim lInv As Long
        Dim frmD As FrmDet
        lInv = 0

        If SysFunc.ScrAccess(6, "W") = True Then
            lInv = Val(lblInvoice.Text.ToString)
            frmD = New FrmDet(lInv, False)
            frmD.ShowDialog(Me)
            frmD.Dispose()
        End If

        lInv = 0
    End Sub

    ''' <summary>
    ''' Unlike most handlers in this class, access here is checked with code 4 instead of 6.
    ''' </summary>
    Private Sub mnuViewCustomerInformation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewCustomerInformation.Click
        Dim cCust As String
        Dim frmC As CustEdit
        cCust = ""

        cCust = lblCust_Code.Text.ToString.Trim

        If SysFunc.ScrAccess(4, "W") = True Then
            frmC = New CustEdit(cCust.ToString, False, "VIEW")
            frmC.ShowDialog(Me)
            frmC.Dispose()
        End If

        cCust = Nothing
    End Sub

    ''' <summary>
    ''' Uses access mode "VW" and returns early when no customer code is shown, before the wait
    ''' cursor is set.
    ''' </summary>
    Private Sub mnuPaymentCustomerTotalOutstanding_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPaymentCustomerTotalOutstanding.Click
        Dim cCust As String
        Dim frmC As DispBal
        cCust = ""

        If SysFunc.ScrAccess(6, "VW") = True Then
            cCust = lblCust_Code.Text.ToString.Trim

            If lblCust_Code.Text.ToString.Trim.Length = 0 Then Exit Sub
            Cursor.Current = Cursors.WaitCursor
            frmC = New DispBal(cCust.ToString)
            frmC.ShowDialog(Me)
            frmC.Dispose()
            Cursor.Current = Cursors.Default
        End If

        cCust = Nothing
    End Sub

    ''' <summary>
    ''' The "search by detail" menu item and the TSFINDDETAIL toolbar button share the same
    ''' mnuSchByDetail_Click handler.
    ''' </summary>
    Private Sub mnuInvFindSearchByDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvFindSearchByDetail.Click
        mnuSchByDetail_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Works like the full search, but the quick search returns only an invoice number, so cIndex
    ''' is left unchanged.
    ''' </summary>
    Private Sub mnuInvFindQuickSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvFindQuickSearch.Click
        Dim lInv As Long
        Dim frmS As SchQInv

        lInv = 0

        lInv = Val(lblInvoice.Text.ToString)
        frmS = New SchQInv(lInv)
        If frmS.ShowDialog(Me) = DialogResult.OK Then
            lInv = SysVar.iInvoiceNum
            SysVar.TInvoiceTable.Find("INVOICE:" & lInv, "INVOICE_INVOICE", False, False)

            LoadInvRec()
        End If
        frmS.Dispose()

        lInv = 0
    End Sub

    ''' <summary>
    ''' Clears the form-level search index and post date when the form closes, then forces a garbage
    ''' collection.
    ''' </summary>
    Private Sub FrmInv_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        cIndex = Nothing
        dPostDate2 = Nothing
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Marks or removes a bad debt only on posted invoices that still have a balance. Order: refuse
    ''' open invoices, then check the balance, then check access, then show the BadDebt dialog.
    ''' </summary>
    Private Sub mnuPostBadDebt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPostBadDebt.Click
        Dim lInv As Long
        Dim frmB As BadDebt

        lInv = 0

        If lblPosted.Text.ToString.Trim.ToUpper = "OPEN" Then
            MsgBox("OPEN Invoice. Close and Post Invoice before Invoice can be marked as Bad Debt", MsgBoxStyle.Critical, "Mark/Remove Invoice as Bad Debt")
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        lInv = Val(lblInvoice.Text.ToString)
        SysVar.TTransTable.ActiveIndex = "TRANS_INVOICE"
        ' If the invoice is not found, the zero-balance check is skipped and the flow goes on to
        ' the access check and the dialog.
        If SysVar.TInvoiceTable.Find("INVOICE:" & lInv, "INVOICE_INVOICE", False, False) = True Then
            If SysFunc.GetInvoiceBalance(lInv) = 0 Then
                MsgBox("No outstanding amount to mark or remove as Bad Debt.", MsgBoxStyle.Information, "Mark/Remove Invoice as Bad Debt")
                Exit Sub
            End If
        End If
        If SysFunc.ScrAccess(6, "W") = True Then
            frmB = New BadDebt(lInv)
            ' After OK the header is found again so that LoadInvRec shows whatever the BadDebt
            ' dialog changed.
            If frmB.ShowDialog(Me) = DialogResult.OK Then
                SysVar.TInvoiceTable.Find("INVOICE:" & lInv, "INVOICE_INVOICE", False, False)
                LoadInvRec()
            End If
            frmB.Dispose()
        End If

        lInv = 0
    End Sub

    ''' <summary>
    ''' Opens the invoice documents dialog for the current invoice number when write access is
    ''' granted.
    ''' </summary>
    Private Sub mnuInvDocuments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvDocuments.Click
        Dim lInv As Long
        Dim frmD As FrmInvDoc
        If SysFunc.ScrAccess(6, "W") = True Then
            lInv = 0

            lInv = Val(lblInvoice.Text.ToString)
            frmD = New FrmInvDoc(lInv)
            frmD.ShowDialog(Me)
            frmD.Dispose()

            lInv = 0
        End If
    End Sub


End Class
