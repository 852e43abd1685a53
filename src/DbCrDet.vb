' Lets the user enter a credit or debit adjustment against one invoice detail line and posts it to
' the transaction and offset tables. The constructor stores the invoice number, the detail id and
' the mode. Load then calls LoadDetRec, which sums the invoice's outstanding balance from the
' transaction table and shows the detail line's figures. The Validating handlers keep the total
' adjustment equal to the sum of its four parts, and the amount handler splits a gross figure into
' net, Gst and fuel surcharge parts. btnSave writes one transaction row and one offset row per
' non-zero part, all under one transaction number, then calls SysFunc.PostInvStatus for the
' invoice.
Imports System.Windows.Forms
Public Class DbCrDet
    Private nInvNum As Long
    Private nInvDetId As Long
    ''' <summary>
    ''' Outstanding balance of the invoice, summed by LoadDetRec over every transaction row of the
    ''' invoice and shown in C1NOutStand.
    ''' </summary>
    Private nOutStand As Double
    ''' <summary>
    ''' Fuel surcharge rate of the detail line, used as a fraction by C1NAdjAmt_Validating, where 1
    ''' + nFsPer is the divisor. It stays zero when the detail row is not found.
    ''' </summary>
    Private nFsPer As Double
    ''' <summary>
    ''' "CREDIT" selects credit mode; any other value, including Nothing, is handled as a debit
    ''' everywhere in this form.
    ''' </summary>
    Private cWhich As String
    ''' <summary>
    ''' Customer code copied from the last transaction row read for the invoice. It stays a single
    ''' space when the invoice has no rows, and it is written to every saved row.
    ''' </summary>
    Private cCust As String
    ''' <summary>
    ''' Net amount produced by the last split in C1NAdjAmt_Validating. It starts at zero and
    ''' LoadDetRec does not reset it.
    ''' </summary>
    Private nAdjNet As Double
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Only stores the values. Chaining to New() first builds the controls, and reading the data
    ''' waits for the Load event.
    ''' </summary>
    Friend Sub New(ByVal nInv As Long, ByVal nid As Long, ByVal cT As String)
        Me.New()
        ' Add any initialization after the InitializeComponent() call.
        nInvNum = nInv
        nInvDetId = nid
        cWhich = cT.ToString
    End Sub
    ''' <summary>
    ''' Fills the form from the invoice's transaction rows and from the detail row, and clears every
    ''' adjustment field to zero.
    ''' </summary>
    Private Sub LoadDetRec()
        ' When the Gst caption text is blank, the controls keep their design-time captions.
        If SysVar.iGstText.ToString.Trim.Length > 0 Then
            ChkGstYn.Text = SysVar.iGstText.ToString.Trim & " Exempt"
            lblGstText.Text = SysVar.iGstText.ToString.Trim & ":"
            lblGstAdj.Text = SysVar.iGstText.ToString.Trim & " Adjustment:"
        End If
        cCust = " "
        nOutStand = 0
        ' Seeks to the first row for this invoice on the TRANS_INVOICE index, then walks forward
        ' while rows still carry the invoice number. Rows of type D lower the balance and all
        ' other types raise it, so rows of 500 and D 200 give 300. Rounding after each row keeps
        ' the running sum in cents.
        SysVar.TTransTable.ActiveIndex = "TRANS_INVOICE"
        If SysVar.TTransTable.Find("INVOICE:" & nInvNum, "TRANS_INVOICE", False, False) Then
            While DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice") = nInvNum And Not SysVar.TTransTable.EndOfTable
                If DBFOpen.GetStrData(SysVar.TTransTable, "TransType").ToString = "D" Then
                    nOutStand -= DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                Else
                    nOutStand += DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                End If
                nOutStand = Math.Round(nOutStand, 2)
                cCust = DBFOpen.GetStrData(SysVar.TTransTable, "CustCode").ToString
                SysVar.TTransTable.Next()
            End While
        End If
        C1NOutStand.Value = nOutStand
        lblInvoice.Text = nInvNum
        ' Adjustment inputs start at zero, so saving untouched fields posts a transaction row with
        ' zero totals and no offset rows.
        C1NTotAdj.Value = 0
        C1NAdjAmt.Value = 0
        C1NGstAdj.Value = 0
        C1NFSAmtAdj.Value = 0
        C1NApptChargeAdj.Value = 0
        txtNotes.Text = ""
        nFsPer = 0
        ' Load replaces this date with the posting date right after this method returns.
        C1DTransDate.Value = DateAndTime.Now.Date
        ' If the detail row is missing, the detail fields keep whatever they held and nFsPer stays
        ' zero, so the adjustment split adds no surcharge.
        If SysVar.TInvDetTable.Find("INVDETID:" & nInvDetId, "INVDET_INVDETID", False, False) Then
            txtBolNumber.Text = DBFOpen.GetStrData(SysVar.TInvDetTable, "BolNumber").ToString.Trim
            txtContainer2.Text = DBFOpen.GetStrData(SysVar.TInvDetTable, "Container2").ToString.Trim
            txtCustRef.Text = DBFOpen.GetStrData(SysVar.TInvDetTable, "CustRef").ToString.Trim
            txtCurrency.Text = DBFOpen.GetStrData(SysVar.TInvDetTable, "Currency").ToString.Trim
            txtDescription.Text = DBFOpen.GetStrData(SysVar.TInvDetTable, "Description").ToString.Trim
            ' A null BolDate clears the picker instead of assigning a value to it.
            If SysVar.TInvDetTable.Get("BolDate").IsNull Then
                C1DBolDate.Clear()
            Else
                C1DBolDate.Value = SysVar.TInvDetTable.Get("BolDate").Value
            End If
            ChkGstYn.Checked = DBFOpen.GetBooleanData(SysVar.TInvDetTable, "GstYn")
            ChkCodCharge.Checked = DBFOpen.GetBooleanData(SysVar.TInvDetTable, "CodCharge")
            ChkFuelSurCharge.Checked = DBFOpen.GetBooleanData(SysVar.TInvDetTable, "FuelSurCharge")
            nFsPer = DBFOpen.GetDoubleData(SysVar.TInvDetTable, "FsPer")
            C1NTotal.Value = DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Total")
            ' C1NGst and C1NFSAMT decide later whether an entered amount is split into Gst and
            ' surcharge parts.
            C1NGst.Value = DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Gst")
            C1NFSAMT.Value = DBFOpen.GetDoubleData(SysVar.TInvDetTable, "FsAmt")
            C1NOtherCharges.Value = DBFOpen.GetDoubleData(SysVar.TInvDetTable, "OtherCharges")
            C1NApptCharge.Value = DBFOpen.GetDoubleData(SysVar.TInvDetTable, "ApptCharge")
            C1NAmount.Value = DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Amount")
            C1NContainers.Value = DBFOpen.GetInt64Data(SysVar.TInvDetTable, "Containers")
        End If
    End Sub
    ''' <summary>
    ''' Clears the stored fields and forces a garbage collection when the form closes.
    ''' </summary>
    Private Sub DbCrDet_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        cCust = Nothing
        nInvNum = Nothing
        nInvDetId = Nothing
        nOutStand = Nothing
        nFsPer = Nothing
        cWhich = Nothing
        GC.Collect()
    End Sub
    Private Sub DbCrDet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter is turned into Tab, so moving through fields with Enter also fires each field's
        ' Validating handler and keeps the totals current.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub
    Private Sub DbCrDet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The caption shows the mode chosen by the caller through cWhich.
        If cWhich = "CREDIT" Then
            Me.Text = "Credit Note by Invoice Detail Line"
        Else
            Me.Text = "Debit Note by Invoice Detail Line"
        End If
        ToolTip.SetToolTip(C1NTotAdj, "Enter Total Adjustment (Amount + " & SysVar.iGstText.ToString.Trim & ")")
        ToolTip.SetToolTip(C1NAdjAmt, "Enter Amount to be Adjusted")
        ToolTip.SetToolTip(C1NGstAdj, "Enter " & SysVar.iGstText.ToString.Trim & " amount to be adjusted")
        ToolTip.SetToolTip(C1NFSAmtAdj, "Enter Fuel Surcharge amount to be adjusted")
        ToolTip.SetToolTip(C1NApptChargeAdj, "Enter Reservation Fee to be adjusted")
        ToolTip.SetToolTip(C1DTransDate, "Enter Date of the Transaction")
        ToolTip.SetToolTip(txtNotes, "Enter Notes")
        ToolTip.SetToolTip(btnSave, "Save Invoice Adjustment Record and Exit")
        ToolTip.SetToolTip(btnCancel, "Cancel Adjustment")
        ' LoadDetRec sets today's date, so the posting date has to be assigned after it to take
        ' effect.
        LoadDetRec()
        C1DTransDate.Value = SysVar.dPostDate.Date
        C1DTransDate.Focus()
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Saves the adjustment after confirmation. In credit mode the controls are shown negated while
    ''' the question is open. The locals always keep the figures as entered.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim dAdjAmt As Double
        Dim dGst As Double = 0
        Dim dTot As Double = 0
        Dim dFsAmt As Double = 0
        Dim dApptCharge As Double = 0
        ' For a credit of 100, the controls are set to -100 and then dAdjAmt is flipped back to
        ' 100. The later sign choices depend on the locals being positive as entered.
        If cWhich = "CREDIT" Then
            dAdjAmt = C1NAdjAmt.Value * -1
            dGst = C1NGstAdj.Value * -1
            dTot = C1NTotAdj.Value * -1
            dFsAmt = C1NFSAmtAdj.Value * -1
            dApptCharge = C1NApptChargeAdj.Value * -1
            C1NAdjAmt.Value = dAdjAmt
            C1NGstAdj.Value = dGst
            C1NFSAmtAdj.Value = dFsAmt
            C1NApptChargeAdj.Value = dApptCharge
            C1NTotAdj.Value = dTot
            dAdjAmt = dAdjAmt * -1
            dGst = dGst * -1
            dFsAmt = dFsAmt * -1
            dApptCharge = dApptCharge * -1
            dTot = dTot * -1
        Else
            dAdjAmt = C1NAdjAmt.Value
            dGst = C1NGstAdj.Value
            dFsAmt = C1NFSAmtAdj.Value
            dApptCharge = C1NApptChargeAdj.Value
            dTot = C1NTotAdj.Value
        End If
        ' Any answer other than No saves.
        If MsgBox("Save Adjustment Entered?", MsgBoxStyle.YesNo, "Save Adjustement") <> MsgBoxResult.No Then
            Dim nTransNo As Long = 0
            Dim iAgain As Boolean = True
            ' One transaction number is shared by the transaction row and every offset row written
            ' below.
            nTransNo = SysFunc.ReturnNextTransNo()
            ' The body runs once and always leaves through Exit While.
            While iAgain
                SysVar.TTransTable.Insert()
                SysVar.TTransTable.PutString("CustCode", cCust.ToString.Trim.ToUpper)
                SysVar.TTransTable.PutInt64("TransNo", nTransNo)
                ' A credit stores type Y with negated figures, so a credit of 100 gives Total
                ' -100. A debit stores type X as entered. LoadDetRec adds both types, so a credit
                ' lowers the outstanding balance and a debit raises it.
                If cWhich = "CREDIT" Then
                    SysVar.TTransTable.PutString("TransType", "Y")
                    SysVar.TTransTable.PutDouble("GstAmount", CDec(dGst * -1))
                    SysVar.TTransTable.PutDouble("FsAmt", CDec(dFsAmt * -1))
                    SysVar.TTransTable.PutDouble("ApptCharge", CDec(dApptCharge * -1))
                    SysVar.TTransTable.PutDouble("Total", CDec(dTot * -1))
                Else
                    SysVar.TTransTable.PutString("TransType", "X")
                    SysVar.TTransTable.PutDouble("GstAmount", CDec(dGst))
                    SysVar.TTransTable.PutDouble("FsAmt", CDec(dFsAmt))
                    SysVar.TTransTable.PutDouble("ApptCharge", CDec(dApptCharge))
                    SysVar.TTransTable.PutDouble("Total", CDec(dTot))
                End If
                ' An empty date falls back to today, while PostDate always takes the system
                ' posting date.
                If Not C1DTransDate.ValueIsDbNull Then
                    SysVar.TTransTable.PutDateTime("TransDate", CDate(C1DTransDate.Value))
                    SysVar.TTransTable.PutDateTime("PostDate", SysVar.dPostDate.Date)
                Else
                    SysVar.TTransTable.PutDateTime("TransDate", Date.Now.Date)
                    SysVar.TTransTable.PutDateTime("PostDate", SysVar.dPostDate.Date)
                End If
                SysVar.TTransTable.PutInt64("Invoice", nInvNum)
                ' The transaction row carries zero Amount and DisCount; the net adjustment is
                ' recorded only in the INV offset row.
                SysVar.TTransTable.PutDouble("Amount", 0)
                SysVar.TTransTable.PutDouble("DisCount", 0)
                SysVar.TTransTable.PutString("Currency", txtCurrency.Text.ToString.Trim.ToUpper)
                ' The detail line's BOL number is stored in the CheqNo column.
                SysVar.TTransTable.PutString("CheqNo", txtBolNumber.Text.ToString.Trim.ToUpper)
                SysVar.TTransTable.PutInt64("InvDetId", nInvDetId)
                If Not C1DTransDate.ValueIsDbNull Then
                    SysVar.TTransTable.PutDateTime("ChequeDate", CDate(C1DTransDate.Value))
                Else
                    SysVar.TTransTable.PutDateTime("ChequeDate", Date.Now.Date)
                End If
                SysVar.TTransTable.PutString("Notes", txtNotes.Text.ToString.Trim)
                SysVar.TTransTable.PutBoolean("Posted", False)
                SysVar.TTransTable.Post()
                SysVar.TTransTable.Unlock(SysVar.TTransTable.CurrentRow.RowId)
                ' Each non-zero part gets its own offset row, tagged INV, GST, FSC or APP. Its
                ' sign is opposite to the transaction row's: a credit of 100 writes +100 here and
                ' a debit of 100 writes -100.
                If dAdjAmt <> 0 Then
                    SysVar.TOffSetTable.Insert()
                    SysVar.TOffSetTable.PutString("CustCode", cCust.ToString.Trim.ToUpper)
                    SysVar.TOffSetTable.PutInt64("TransNo", nTransNo)
                    If cWhich = "CREDIT" Then
                        SysVar.TOffSetTable.PutString("TransType", "Y")
                        SysVar.TOffSetTable.PutDouble("Amount", CDec(dAdjAmt))
                    Else
                        SysVar.TOffSetTable.PutString("TransType", "X")
                        SysVar.TOffSetTable.PutDouble("Amount", CDec(dAdjAmt * -1))
                    End If
                    If Not C1DTransDate.ValueIsDbNull Then
                        SysVar.TOffSetTable.PutDateTime("TransDate", CDate(C1DTransDate.Value))
                    Else
                        SysVar.TOffSetTable.PutDateTime("TransDate", Date.Now.Date)
                    End If
                    SysVar.TOffSetTable.PutInt64("Invoice", nInvNum)
                    SysVar.TOffSetTable.PutBoolean("Posted", False)
                    SysVar.TOffSetTable.PutString("LineType", "INV")
                    SysVar.TOffSetTable.PutString("Currency", txtCurrency.Text.ToString.Trim.ToUpper)
                    SysVar.TOffSetTable.Post()
                    SysVar.TOffSetTable.Unlock(SysVar.TOffSetTable.CurrentRow.RowId)
                End If
                If dGst <> 0 Then
                    SysVar.TOffSetTable.Insert()
                    SysVar.TOffSetTable.PutString("CustCode", cCust.ToString.Trim.ToUpper)
                    SysVar.TOffSetTable.PutInt64("TransNo", nTransNo)
                    If cWhich = "CREDIT" Then
                        SysVar.TOffSetTable.PutString("TransType", "Y")
                        SysVar.TOffSetTable.PutDouble("Amount", CDec(dGst))
                    Else
                        SysVar.TOffSetTable.PutString("TransType", "X")
                        SysVar.TOffSetTable.PutDouble("Amount", CDec(dGst * -1))
                    End If
                    If Not C1DTransDate.ValueIsDbNull Then
                        SysVar.TOffSetTable.PutDateTime("TransDate", CDate(C1DTransDate.Value))
                    Else
                        SysVar.TOffSetTable.PutDateTime("TransDate", Date.Now.Date)
                    End If
                    SysVar.TOffSetTable.PutInt64("Invoice", nInvNum)
                    SysVar.TOffSetTable.PutBoolean("Posted", False)
                    SysVar.TOffSetTable.PutString("LineType", "GST")
                    SysVar.TOffSetTable.PutString("Currency", txtCurrency.Text.ToString.Trim.ToUpper)
                    SysVar.TOffSetTable.Post()
                    SysVar.TOffSetTable.Unlock(SysVar.TOffSetTable.CurrentRow.RowId)
                End If
                If dFsAmt <> 0 Then
                    SysVar.TOffSetTable.Insert()
                    SysVar.TOffSetTable.PutString("CustCode", cCust.ToString.Trim.ToUpper)
                    SysVar.TOffSetTable.PutInt64("TransNo", nTransNo)
                    If cWhich = "CREDIT" Then
                        SysVar.TOffSetTable.PutString("TransType", "Y")
                        SysVar.TOffSetTable.PutDouble("Amount", CDec(dFsAmt))
                    Else
                        SysVar.TOffSetTable.PutString("TransType", "X")
                        SysVar.TOffSetTable.PutDouble("Amount", CDec(dFsAmt * -1))
                    End If
                    If Not C1DTransDate.ValueIsDbNull Then
                        SysVar.TOffSetTable.PutDateTime("TransDate", CDate(C1DTransDate.Value))
                    Else
                        SysVar.TOffSetTable.PutDateTime("TransDate", Date.Now.Date)
                    End If
                    SysVar.TOffSetTable.PutInt64("Invoice", nInvNum)
                    SysVar.TOffSetTable.PutBoolean("Posted", False)
                    SysVar.TOffSetTable.PutString("LineType", "FSC")
                    SysVar.TOffSetTable.PutString("Currency", txtCurrency.Text.ToString.Trim.ToUpper)
                    SysVar.TOffSetTable.Post()
                    SysVar.TOffSetTable.Unlock(SysVar.TOffSetTable.CurrentRow.RowId)
                End If
                If dApptCharge <> 0 Then
                    SysVar.TOffSetTable.Insert()
                    SysVar.TOffSetTable.PutString("CustCode", cCust.ToString.Trim.ToUpper)
                    SysVar.TOffSetTable.PutInt64("TransNo", nTransNo)
                    If cWhich = "CREDIT" Then
                        SysVar.TOffSetTable.PutString("TransType", "Y")
                        SysVar.TOffSetTable.PutDouble("Amount", CDec(dApptCharge))
                    Else
                        SysVar.TOffSetTable.PutString("TransType", "X")
                        SysVar.TOffSetTable.PutDouble("Amount", CDec(dApptCharge * -1))
                    End If
                    If Not C1DTransDate.ValueIsDbNull Then
                        SysVar.TOffSetTable.PutDateTime("TransDate", CDate(C1DTransDate.Value))
                    Else
                        SysVar.TOffSetTable.PutDateTime("TransDate", Date.Now.Date)
                    End If
                    SysVar.TOffSetTable.PutInt64("Invoice", nInvNum)
                    SysVar.TOffSetTable.PutBoolean("Posted", False)
                    SysVar.TOffSetTable.PutString("LineType", "APP")
                    SysVar.TOffSetTable.PutString("Currency", txtCurrency.Text.ToString.Trim.ToUpper)
                    SysVar.TOffSetTable.Post()
                    SysVar.TOffSetTable.Unlock(SysVar.TOffSetTable.CurrentRow.RowId)
                End If
                ' Runs only after the transaction row and all offset rows are posted.
                SysFunc.PostInvStatus(nInvNum)
                Exit While
            End While
            dAdjAmt = 0
            dGst = 0
            dTot = 0
            dFsAmt = 0
            nTransNo = Nothing
            dApptCharge = 0
            iAgain = Nothing
            Cursor.Current = Cursors.Default
            ' Signals OK to the caller; the locals above are simply reset.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        ElseIf cWhich = "CREDIT" Then
            C1NAdjAmt.Value = dAdjAmt
            C1NGstAdj.Value = dGst
            C1NFSAmtAdj.Value = dFsAmt
            C1NApptChargeAdj.Value = dApptCharge
            C1NTotAdj.Value = dTot
        End If
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel returns No to the caller without writing anything.
        Me.DialogResult = Windows.Forms.DialogResult.No
    End Sub

    ''' <summary>
    ''' Rebuilds the total from the four parts whenever the Gst part is left.
    ''' </summary>
    Private Sub C1NGstAdj_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles C1NGstAdj.Validating
        C1NTotAdj.Value = Math.Round(C1NGstAdj.Value + C1NFSAmtAdj.Value + C1NAdjAmt.Value + C1NApptChargeAdj.Value, 2)
    End Sub
    ''' <summary>
    ''' Any figure typed into the total is replaced by the sum of the parts, so the total can't be
    ''' entered on its own.
    ''' </summary>
    Private Sub C1NTotAdj_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles C1NTotAdj.Validating
        C1NTotAdj.Value = Math.Round(C1NGstAdj.Value + C1NFSAmtAdj.Value + C1NAdjAmt.Value + C1NApptChargeAdj.Value, 2)
    End Sub
    ''' <summary>
    ''' Treats the entered amount as gross and splits it into net, Gst and surcharge parts according
    ''' to the detail line. The Gst rate comes from the transaction date, or from today when the
    ''' date is empty.
    ''' </summary>
    Private Sub C1NAdjAmt_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles C1NAdjAmt.Validating
        Dim nAmt As Double
        Dim nGst As Double = 0
        Dim nTotPc As Double = 0
        Dim nTot As Double = 0
        Dim nFsAmt As Double = 0
        Dim nApptAmt As Double
        Dim dDate As Date = DateAndTime.Now.Date
        If Not C1DTransDate.ValueIsDbNull Then
            dDate = C1DTransDate.Value
        End If
        nAmt = C1NAdjAmt.Value
        ' A zero entry, or the amount already split, leaves the GST, surcharge and total fields as they are.
        If nAmt <> 0 And nAmt <> nAdjNet Then
            ' Gst is taken out only when the detail line has Gst. With a rate of 0.05 the divisor
            ' is 1.05, so 105 gives a net of 100 and Gst of 5. A rate of zero or less fails the >
            ' 1 check and skips the split.
            If C1NGst.Value <> 0 Then
                nTotPc = 1 + SysFunc.GetGSTPercent(dDate.Date)
                If nTotPc > 1 Then
                    nApptAmt = nAmt / nTotPc
                    nGst = nAmt - nApptAmt
                    nAmt -= nGst
                End If
            End If
            ' The surcharge is split from what remains after Gst. With nFsPer 0.10, 100 / 1.10
            ' gives 90.909, so the surcharge is 9.091. After rounding these become 90.91 and 9.09.
            If C1NFSAMT.Value <> 0 Then
                nTotPc = 0 : nTotPc = 1 + nFsPer
                If nTotPc > 1 Then
                    nApptAmt = 0 : nApptAmt = nAmt / nTotPc
                    nFsAmt = nAmt - nApptAmt
                    nAmt -= nFsAmt
                End If
            End If
            nAmt = Math.Round(nAmt, 2)
            nFsAmt = Math.Round(nFsAmt, 2)
            nGst = Math.Round(nGst, 2)
            ' The appointment charge adjustment is not split; it is only added to the total as it
            ' stands.
            nTot = nAmt + nGst + nFsAmt + C1NApptChargeAdj.Value
            nTot = Math.Round(nTot, 2)
            C1NAdjAmt.Value = nAmt
            ' Remembering the net lets a later validation with the net still showing leave the
            ' fields alone instead of splitting the net a second time.
            nAdjNet = nAmt
            C1NGstAdj.Value = nGst
            C1NFSAmtAdj.Value = nFsAmt
            C1NTotAdj.Value = nTot
        End If
        nAmt = Nothing
        nGst = Nothing
        nTotPc = Nothing
        nTot = Nothing
        nFsAmt = Nothing
        nApptAmt = Nothing
        dDate = Nothing
    End Sub
    ''' <summary>
    ''' Rebuilds the total whenever the surcharge part is left.
    ''' </summary>
    Private Sub C1NFSAmtAdj_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles C1NFSAmtAdj.Validating
        C1NTotAdj.Value = Math.Round(C1NGstAdj.Value + C1NFSAmtAdj.Value + C1NAdjAmt.Value + C1NApptChargeAdj.Value, 2)
    End Sub
    ''' <summary>
    ''' An empty date is refused: the picker is filled with SysFunc.AllInCurrentPeriod applied to
    ''' today, and e.Cancel keeps focus on it. Any other date is replaced by the result
    ''' SysFunc.AllInCurrentPeriod returns for it.
    ''' </summary>
    Private Sub C1DTransDate_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles C1DTransDate.Validating
        If C1DTransDate.ValueIsDbNull Then
            MsgBox("Transaction Date Required", MsgBoxStyle.Critical, "Transaction date validation")
            C1DTransDate.Value = SysFunc.AllInCurrentPeriod(DateAndTime.Now.Date)
            e.Cancel = True : Exit Sub
        End If
        C1DTransDate.Value = SysFunc.AllInCurrentPeriod(C1DTransDate.Value)
    End Sub
    ''' <summary>
    ''' Rebuilds the total whenever the appointment charge part is left.
    ''' </summary>
    Private Sub C1NApptChargeAdj_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles C1NApptChargeAdj.Validating
        C1NTotAdj.Value = Math.Round(C1NGstAdj.Value + C1NFSAmtAdj.Value + C1NAdjAmt.Value + C1NApptChargeAdj.Value, 2)
    End Sub
End Class
