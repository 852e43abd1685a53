' Shows a dialog that records one payment against a single payable and can print a cheque for it.
' Load finds the payable by its id and takes its outstanding balance as both the default amount
' and the upper limit for the payment. Posting locks the payable and adds a cash row and a detail
' row that share one new transaction id. It then raises the payable's paid amount and either
' closes it as PAID or recomputes its balance. Printing builds the cheque face and two stub tables
' in Pdoc and previews them, then goes through the same posting handler.
Imports C1.C1Preview
Public Class PayOnePay
    ''' <summary>
    ''' Id of the payable this dialog works on; only the overloaded constructor sets it, so a form
    ''' built with the parameterless New searches for id 0.
    ''' </summary>
    Dim nPayId As Long
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ' initialize form for payable id passed
    Friend Sub New(ByVal nP As Long)
        Me.New()
        nPayId = nP
    End Sub
    ''' <summary>
    ''' Fills CmbPayType from the pay type table in PAYTYPE_PAYTYPE index order and preselects the
    ''' entry whose trimmed, upper-cased name is CHEQUE. If several match, the last one wins; if
    ''' none match, index 0 is selected.
    ''' </summary>
    Private Sub LoadPayType()
        Dim nFoundFlag As Long = 0
        Dim nCounter As Long = 0
        SysVar.TPayTypeTable.ActiveIndex = "PAYTYPE_PAYTYPE"
        SysVar.TPayTypeTable.First()
        Do While Not SysVar.TPayTypeTable.EndOfTable
            If DBFOpen.GetStrData(SysVar.TPayTypeTable, "PayType").ToString().Trim.ToUpper = "CHEQUE" Then
                ' nCounter equals the position the next Items.Add will use, so it is the combo
                ' index of this row.
                nFoundFlag = nCounter
            End If
            CmbPayType.Items.Add(DBFOpen.GetStrData(SysVar.TPayTypeTable, "PayType").ToString())
            nCounter = nCounter + 1
            SysVar.TPayTypeTable.Next()
        Loop
        CmbPayType.SelectedIndex = CInt(nFoundFlag)
        nFoundFlag = 0
        nCounter = 0
    End Sub

#Region " GLERV100 '999"
    ''' <summary>
    ''' Frees the print document and resets the id and balance fields when the form closes,
    ''' whichever button closed it.
    ''' </summary>
    Private Sub PayOnePay_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Pdoc.Dispose()
        nPayId = 0
        nPayAmt = 0
        GC.Collect()
    End Sub
#End Region
#Region " GLERV120 '998"
    Private Sub PayOnePay_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Turns Enter into a Tab keystroke so that Enter moves focus to the next control instead
        ' of being handled as a plain key.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub
#End Region
#Region " GLERV110 '997"
    Private Sub PayOnePay_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(Me.CmbPayType, "Select Type of Payment")
        ToolTip.SetToolTip(Me.txtNotes, "Enter comments regarding this payment")
        ToolTip.SetToolTip(Me.C1DCheqDate, "Enter Date on the Cheque")
        ToolTip.SetToolTip(Me.txtCheqNo, "Enter Cheque or Payment reference #")
        ToolTip.SetToolTip(Me.C1DPayDate, "Enter Payment Date")
        ToolTip.SetToolTip(Me.C1NAmount, "Enter Payment Amount")
        ToolTip.SetToolTip(Me.btnPost, "Save and Post Payment entered")
        ToolTip.SetToolTip(Me.BtnExit, "Close and Exit (Transaction will not be saved)")

        ' Forces the cheque number to upper case as it is typed; posting also upper-cases it
        ' before storing.
        txtCheqNo.CharacterCasing = CharacterCasing.Upper
        ' Positions TPayableTable on this payable; the reads below and the vendor and invoice
        ' lookups in the print routines depend on this current row.
        SysVar.TPayableTable.Find("PAYID:" & nPayId, "PAYABLE_PAYID", False, False)
        ' nPayAmt holds the outstanding balance at load time and is the ceiling used by both
        ' Validating and btnPost_Click. It is not refreshed after posting.
        nPayAmt = DBFOpen.GetDoubleData(SysVar.TPayableTable, "OutStand")
        Me.C1NAmount.Value = DBFOpen.GetDoubleData(SysVar.TPayableTable, "OutStand")
        C1DCheqDate.Value = Now.Date
        C1DPayDate.Value = Now.Date
        LoadPayType()
        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub
#End Region
#Region " GLERV130 '997"
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        ' Setting DialogResult ends a modal ShowDialog with No, and nothing is written.
        DialogResult = Windows.Forms.DialogResult.No
    End Sub
#End Region
#Region " GLERV140 '997"
    ''' <summary>
    ''' Outstanding balance captured in PayOnePay_Load; a payment must be greater than zero and no
    ''' larger than this value to post.
    ''' </summary>
    Dim nPayAmt As Double
    Private Sub btnPost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPost.Click
        Dim nPayment As Double = C1NAmount.Value
        Dim nOldInvPayment As Double = 0
        Dim nOldPayment As Double = 0
        ' An amount outside (0, nPayAmt] skips every step with no message, and the dialog stays
        ' open.
        If (nPayment > 0 And nPayment <= nPayAmt) Then
            nOldInvPayment = nPayment
            If (MsgBox("Post Payable Payment Entered?", MsgBoxStyle.YesNo, "Post Payable Payment") = MsgBoxResult.No) Then
                Exit Sub
            End If
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ' AndAlso tries the lock only when the payable row is found, so bLocked is true only
            ' if the row exists and is locked. Otherwise the handler stops before any table is
            ' written.
            Dim bLocked As Boolean = SysVar.TPayableTable.Find("PAYID:" & nPayId, "PAYABLE_PAYID", False, False) AndAlso DBFOpen.LockRecord(SysVar.TPayableTable, "Payable Record")
            If Not bLocked Then
                Windows.Forms.Cursor.Current = Cursors.Default
                MsgBox("Payable record is not available. Payment was not posted.", MsgBoxStyle.Critical, "Post Payable Payment")
                Exit Sub
            End If
            ' One transaction id is written into both the cash row and the detail row, and it is
            ' their only link.
            Dim nPayTransId As Long = SysFunc.ReturnPayTransId()
            SysVar.TPayCashTable.Insert()
            SysVar.TPayCashTable.PutString("Vendor", DBFOpen.GetStrData(SysVar.TPayableTable, "Vendor").ToString.Trim.ToUpper)
            ' A blank payment or cheque date falls back to today's date so that the date columns
            ' are always filled.
            If Not C1DPayDate.ValueIsDbNull Then
                SysVar.TPayCashTable.PutDateTime("PayDate", C1DPayDate.Value)
            Else
                SysVar.TPayCashTable.PutDateTime("PayDate", Date.Now.Date)
            End If
            If Not C1DCheqDate.ValueIsDbNull Then
                SysVar.TPayCashTable.PutDateTime("CheqDate", C1DCheqDate.Value)
            Else
                SysVar.TPayCashTable.PutDateTime("CheqDate", Date.Now.Date)
            End If
            SysVar.TPayCashTable.PutString("PayType", CmbPayType.Text.ToString().ToUpper)
            SysVar.TPayCashTable.PutInt64("PayTrans", nPayTransId)
            SysVar.TPayCashTable.PutString("CheqNo", txtCheqNo.Text.ToString.Trim.ToUpper)
            SysVar.TPayCashTable.PutString("Notes", txtNotes.Text.ToString.Trim)
            ' The cash row stores the amount from the control, and the detail row stores
            ' nOldInvPayment, which was copied from the same value before the confirmation prompt.
            SysVar.TPayCashTable.PutDouble("Amount", C1NAmount.Value)
            SysVar.TPayCashTable.Post()
            nOldPayment = nOldInvPayment
            SysVar.TPayDetTable.Insert()
            SysVar.TPayDetTable.PutInt64("PayTrans", nPayTransId)
            If Not C1DPayDate.ValueIsDbNull Then
                SysVar.TPayDetTable.PutDateTime("PayDate", C1DPayDate.Value)
            Else
                SysVar.TPayDetTable.PutDateTime("PayDate", Date.Now.Date)
            End If
            SysVar.TPayDetTable.PutInt64("PayId", nPayId)
            SysVar.TPayDetTable.PutString("InvoiceNum", DBFOpen.GetStrData(SysVar.TPayableTable, "InvoiceNum").ToString)
            SysVar.TPayDetTable.PutDouble("Amount", nOldInvPayment)
            SysVar.TPayDetTable.PutString("Notes", txtNotes.Text.ToString.Trim)
            SysVar.TPayDetTable.Post()
            ' The payable is searched again because inserts into the other tables may have moved
            ' the current row. The update runs only if it is found and the earlier lock succeeded.
            If (SysVar.TPayableTable.Find("PAYID:" & nPayId, "PAYABLE_PAYID", False, False)) Then
                If (bLocked) Then
                    ' New paid total = amount entered + stored Amt_Paid. Example: Total 500,
                    ' Amt_Paid 200, payment 300 gives 500, which reaches Total, so Amt_Paid is
                    ' capped at 500, OutStand set to 0 and Status set to PAID.
                    nOldPayment = nOldPayment + DBFOpen.GetDoubleData(SysVar.TPayableTable, "Amt_Paid")
                    SysVar.TPayableTable.PutDouble("Amt_Paid", nOldPayment)
                    If nOldPayment >= DBFOpen.GetDoubleData(SysVar.TPayableTable, "Total") Then
                        nOldPayment = DBFOpen.GetDoubleData(SysVar.TPayableTable, "Total")
                        SysVar.TPayableTable.PutDouble("Amt_Paid", nOldPayment)
                        SysVar.TPayableTable.PutDouble("OutSTand", 0)
                        SysVar.TPayableTable.PutString("Status", "PAID")
                    Else
                        ' The balance is recomputed as Total minus the new paid total, not as old
                        ' OutStand minus the payment. Example: Total 500, Amt_Paid 200, payment
                        ' 100 gives Amt_Paid 300 and OutStand 200.
                        nOldPayment = DBFOpen.GetDoubleData(SysVar.TPayableTable, "Total") - nOldPayment
                        SysVar.TPayableTable.PutDouble("OutStand", nOldPayment)
                    End If
                    SysVar.TPayableTable.Post()
                    ' The lock is released only on this path, after the payable row has been
                    ' posted.
                    SysVar.TPayableTable.Unlock(SysVar.TPayableTable.CurrentRow.RowId)
                End If
            End If
            Windows.Forms.Cursor.Current = Cursors.Default
            nOldInvPayment = 0
            nOldPayment = 0
            ' OK tells the caller the payment was posted; on a modal form this also closes the
            ' dialog.
            DialogResult = Windows.Forms.DialogResult.OK
        End If
        nPayment = 0
    End Sub
#End Region

#Region " GLERV150 '998"
    Private Sub C1NAmount_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1NAmount.Validating
        ' Caps the entered amount at the outstanding balance when the control loses focus, so a
        ' normal focus change cannot push the value above nPayAmt.
        If (C1NAmount.Value > nPayAmt) Then
            MsgBox("Payment Amount greater then Outstanding Amount", MsgBoxStyle.Critical, "Error in Payment Amount")
            C1NAmount.Value = nPayAmt
        End If
    End Sub
#End Region

#Region " GLERV170 '997"
    ''' <summary>
    ''' Builds the cheque in Pdoc: clears it, sets 0.3 inch margins, draws the header text and then
    ''' the stub tables, and shows the result in a preview. Pdoc is cleared again afterwards so that
    ''' the next print starts empty.
    ''' </summary>
    Private Sub PrintCheque()
        Pdoc.Clear()
        Pdoc.AllowNonReflowableDocs = True
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"

        Pdoc.Style.FontName = "Times New Roman"
        Pdoc.StartDoc()
        PrintChequeHeader()
        PrintCheqDetail()
        Pdoc.EndDoc()
        Dim prvw As New PreviewNew(Pdoc, "Print Cheque", True)
        prvw.Show(Me)
        prvw.Dispose()
        Pdoc.Clear()
        GC.Collect()
    End Sub
    Private Sub btnPrintCheque_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintCheque.Click
        ' Printing works only for the CHEQUE pay type; for any other type the button does nothing,
        ' including posting.
        If CmbPayType.Text.ToString.Trim.ToUpper = "CHEQUE" Then
            ' The cheque layout file is copied from the application folder to the data folder on
            ' first use, because PrintChequeHeader loads it from the data folder.
            If (Not IO.File.Exists(SysVar.iDataFilePath & "CHEQ_JALDANIX.XML")) Then
                IO.File.Copy((Application.StartupPath & "\CHEQ_JALDANIX.XML"), (SysVar.iDataFilePath & "CHEQ_JALDANIX.XML"))
            End If
            PrintCheque()
            Application.DoEvents()
            ' After the preview, the payment is posted through the same handler. It still asks for
            ' confirmation and still does nothing when the amount is out of range.
            btnPost_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Places the cheque face text at fixed spots read from the field positions of the CHEQUE_DATE
    ''' report definition. Only Top and Left of each field are used; the report itself is never
    ''' rendered.
    ''' </summary>
    Private Sub PrintChequeHeader()
        Dim sAmountDoll As String
        Dim samount As Double
        Dim dCheqDate As Date
        Dim nVertLoc As Double
        Dim nHorzLoc As Double = 0
        Dim styleAmount As New Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        Dim styleVendor As New Drawing.Font("TIMES NEW ROMAN", 10, FontStyle.Bold)
        C1RepCheq.Load((SysVar.iDataFilePath & "CHEQ_JALDANIX.XML"), "CHEQUE_DATE")
        Dim repcheq As New C1.C1Report.C1Report
        repcheq = C1RepCheq
        samount = C1NAmount.Value
        ' Rounded to cents so that the amount in words and the figure both show the same
        ' two-decimal value.
        samount = Math.Round(samount, 2)
        If Not C1DCheqDate.ValueIsDbNull Then
            dCheqDate = C1DCheqDate.Value
        Else
            dCheqDate = Now.Date
        End If

        ' Report field positions are in twips; adding 575 twips and dividing by 1440 twips per
        ' inch gives inches. Example: Top 1440 gives (1440 + 575) / 1440 ≈ 1.40 inches.
        nVertLoc = (repcheq.Fields("CHEQUEDATE").Top + 575) / 1440
        nHorzLoc = (repcheq.Fields("CHEQUEDATE").Left + 575) / 1440
        Pdoc.Style.Font = styleVendor
        Pdoc.RenderDirectText(nHorzLoc, nVertLoc, Format(dCheqDate.Date, "MMM dd, yyyy"), 2, 0.2, Pdoc.Style)
        Pdoc.Style.Font = styleAmount
        Pdoc.Style.TextAlignHorz = AlignHorzEnum.Left

        '-----------------printing dollar in text
        sAmountDoll = DollText.Write_Num(samount).ToString.Trim
        nVertLoc = (repcheq.Fields("WRITE_DOLL").Top + 575) / 1440
        nHorzLoc = (repcheq.Fields("WRITE_DOLL").Left + 575) / 1440
        Pdoc.RenderDirectText(nHorzLoc, nVertLoc, sAmountDoll.ToString.Trim, (6.81), (0.2), Pdoc.Style)

        Pdoc.Style.Font = styleVendor
        nVertLoc = (repcheq.Fields("AMOUNT_NUM").Top + 575) / 1440
        nHorzLoc = (repcheq.Fields("AMOUNT_NUM").Left + 575) / 1440
        ' Numeric amount with thousands separators and two decimals, for example 12345.6 prints as
        ' 12,345.60.
        Pdoc.RenderDirectText(nHorzLoc, nVertLoc, Format(samount, "###,###,##0.00"), (0.75), (0.2), Pdoc.Style)
        ' The payee name and address print only if the payable's vendor code is found in the
        ' vendor table; otherwise the cheque has no payee block.
        If SysVar.TVendorTable.Find("VENDOR:" + SysFunc.PrepareStr(DBFOpen.GetStrData(SysVar.TPayableTable, "Vendor").ToString()), "VENDOR_VENDOR", False, False) Then
            nVertLoc = (repcheq.Fields("PAYEE").Top + 575) / 1440
            nHorzLoc = (repcheq.Fields("PAYEE").Left + 575) / 1440
            Pdoc.RenderDirectText(nHorzLoc, nVertLoc, DBFOpen.GetStrData(SysVar.TVendorTable, "Name").ToString.Trim, (2.78), (0.2), Pdoc.Style)
            nVertLoc = (repcheq.Fields("ADDRESS1").Top + 575) / 1440
            nHorzLoc = (repcheq.Fields("ADDRESS1").Left + 575) / 1440
            Pdoc.RenderDirectText(nHorzLoc, nVertLoc, DBFOpen.GetStrData(SysVar.TVendorTable, "Addr1").ToString.Trim, (2.78), (0.2), Pdoc.Style)
            ' A blank second address line is skipped, leaving its slot empty rather than printing
            ' spaces.
            If DBFOpen.GetStrData(SysVar.TVendorTable, "Addr2").ToString.Trim.Length > 0 Then
                nVertLoc = (repcheq.Fields("ADDRESS2").Top + 575) / 1440
                nHorzLoc = (repcheq.Fields("ADDRESS2").Left + 575) / 1440
                Pdoc.RenderDirectText(nHorzLoc, nVertLoc, DBFOpen.GetStrData(SysVar.TVendorTable, "Addr2").ToString.Trim, (2.78), (0.2), Pdoc.Style)
            End If
            ' sAmountDoll is reused to hold the combined city, province and postal code line.
            sAmountDoll = SysFunc.CityProv(DBFOpen.GetStrData(SysVar.TVendorTable, "City").ToString(), DBFOpen.GetStrData(SysVar.TVendorTable, "Province").ToString(), DBFOpen.GetStrData(SysVar.TVendorTable, "PostalCode").ToString())
            nVertLoc = (repcheq.Fields("CITYPROV").Top + 575) / 1440
            nHorzLoc = (repcheq.Fields("CITYPROV").Left + 575) / 1440
            Pdoc.RenderDirectText(nHorzLoc, nVertLoc, sAmountDoll.ToString.Trim, (2.78), (0.2), Pdoc.Style)
        End If
        sAmountDoll = Nothing
        nHorzLoc = Nothing
        nVertLoc = Nothing
        repcheq = Nothing
        samount = Nothing
        dCheqDate = Nothing
        styleAmount = Nothing
        styleVendor = Nothing

    End Sub
    ''' <summary>
    ''' Builds two stub tables with the same content, rt and prt, and draws them at two fixed
    ''' heights on the cheque page. Row 0 holds headers, row 1 is a blank spacer, row 2 holds
    ''' vendor, amount and cheque date, and row 3 holds the single invoice line.
    ''' </summary>
    Private Sub PrintCheqDetail()
        Dim nLocCount As Int32 = 0

        Dim rt As New RenderTable(Pdoc)
        ' Rows 0 and 1 form the page header group, so they would repeat if a table ran onto
        ' another page.
        rt.RowGroups(0, 2).PageHeader = True
        rt.Cols(0).Width = (1.5)
        rt.Cols(1).Width = (1.2)
        rt.Cols(2).Width = (1.1)
        rt.Cols(3).Width = (1.5)
        rt.Cols(4).Width = (1.2)
        rt.Cols(5).Width = (1.1)
        ' The headers define two invoice columns side by side, but only the left three columns of
        ' the data row are filled, because this form pays one invoice.
        rt.Cells(0, 0).Text = "REFERENCE #"
        rt.Cells(0, 1).Text = "INVOICE DATE"
        rt.Cells(0, 2).Text = "AMOUNT PAID"
        rt.Cells(0, 3).Text = "REFERENCE #"
        rt.Cells(0, 4).Text = "INVOICE DATE"
        rt.Cells(0, 5).Text = "AMOUNT PAID"
        rt.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
        rt.Cols(5).Style.TextAlignHorz = AlignHorzEnum.Right
        rt.Rows(0).Style.BackColor = System.Drawing.Color.FromArgb(225, 225, 225)
        rt.Rows(0).Style.FontBold = True
        rt.Style.FontSize = 9
        rt.CellStyle.Padding.All = "1mm"
        rt.Style.Borders.All = New LineDef("1pt", Drawing.Color.Black)
        rt.Style.GridLines.All = New LineDef("1pt", Drawing.Color.Black)
        rt.Style.GridLines.Horz = New LineDef("1pt", Drawing.Color.Black)
        rt.Style.GridLines.Vert = New LineDef("1pt", Drawing.Color.Black)
        Dim sCheqDate As String = ""
        nLocCount = 1
        ' Repositions on the payable so that the vendor, invoice number and invoice date come from
        ' this payable whatever row is current in the table.
        SysVar.TPayableTable.Find("PAYID:" & nPayId, "PAYABLE_PAYID", False, False)
        rt.Cells(nLocCount, 0).SpanCols = 6
        rt.Cells(nLocCount, 0).Text = "   "
        nLocCount = nLocCount + 1
        If Not C1DCheqDate.ValueIsDbNull Then
            sCheqDate = "Cheque Date: " & Format(C1DCheqDate.Value, "MMM dd, yyyy")
        End If
        rt.Cells(nLocCount, 0).SpanCols = 6
        rt.Cells(nLocCount, 0).Text = SysFunc.GetVendorName(DBFOpen.GetStrData(SysVar.TPayableTable, "Vendor").ToString()).ToString.Trim & "      Cheque Amount: " & Format(C1NAmount.Value, "$###,###,##0.00") & "      " & sCheqDate.ToString.Trim
        nLocCount = nLocCount + 1
        rt.Cells(nLocCount, 0).Text = DBFOpen.GetStrData(SysVar.TPayableTable, "InvoiceNum").ToString.Trim
        ' The invoice date cell is left empty when the stored date is null.
        If Not SysVar.TPayableTable.Get("InvDate").IsNull Then
            rt.Cells(nLocCount, 1).Text = Format(SysVar.TPayableTable.Get("InvDate").Value, "MMM dd, yyyy")
        End If
        ' The amount shown is the amount in the form control, not the payable's stored paid total.
        rt.Cells(nLocCount, 2).Text = Format(C1NAmount.Value, "$###,###,##0.00")
        nLocCount = nLocCount + 1

        Dim prt As New RenderTable(Pdoc)
        prt.RowGroups(0, 2).PageHeader = True
        prt.Cols(0).Width = (1.5)
        prt.Cols(1).Width = (1.2)
        prt.Cols(2).Width = (1.1)
        prt.Cols(3).Width = (1.5)
        prt.Cols(4).Width = (1.2)
        prt.Cols(5).Width = (1.1)
        prt.Cells(0, 0).Text = "REFERENCE #"
        prt.Cells(0, 1).Text = "INVOICE DATE"
        prt.Cells(0, 2).Text = "AMOUNT PAID"
        prt.Cells(0, 3).Text = "REFERENCE #"
        prt.Cells(0, 4).Text = "INVOICE DATE"
        prt.Cells(0, 5).Text = "AMOUNT PAID"
        prt.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
        prt.Cols(5).Style.TextAlignHorz = AlignHorzEnum.Right
        prt.Rows(0).Style.BackColor = System.Drawing.Color.FromArgb(225, 225, 225)
        prt.Rows(0).Style.FontBold = True
        prt.Style.FontSize = 9
        prt.CellStyle.Padding.All = "1mm"
        prt.Style.Borders.All = New LineDef("1pt", Drawing.Color.Black)
        prt.Style.GridLines.All = New LineDef("1pt", Drawing.Color.Black)
        prt.Style.GridLines.Horz = New LineDef("1pt", Drawing.Color.Black)
        prt.Style.GridLines.Vert = New LineDef("1pt", Drawing.Color.Black)

        nLocCount = 1
        prt.Cells(nLocCount, 0).SpanCols = 6
        prt.Cells(nLocCount, 0).Text = "   "
        nLocCount = nLocCount + 1
        If Not C1DCheqDate.ValueIsDbNull Then
            sCheqDate = "Cheque Date: " & Format(C1DCheqDate.Value, "MMM dd, yyyy")
        End If

        SysVar.TPayableTable.Find("PAYID:" & nPayId, "PAYABLE_PAYID", False, False)
        If Not C1DCheqDate.ValueIsDbNull Then
            sCheqDate = "Cheque Date: " & Format(C1DCheqDate.Value, "MMM dd, yyyy")
        End If
        prt.Cells(nLocCount, 0).SpanCols = 6
        prt.Cells(nLocCount, 0).Text = SysFunc.GetVendorName(DBFOpen.GetStrData(SysVar.TPayableTable, "Vendor").ToString()).ToString.Trim & "      Cheque Amount: " & Format(C1NAmount.Value, "$###,###,##0.00") & "      " & sCheqDate.ToString.Trim
        nLocCount = nLocCount + 1
        prt.Cells(nLocCount, 0).Text = DBFOpen.GetStrData(SysVar.TPayableTable, "InvoiceNum").ToString.Trim
        If Not SysVar.TPayableTable.Get("InvDate").IsNull Then
            prt.Cells(nLocCount, 1).Text = Format(SysVar.TPayableTable.Get("InvDate").Value, "MMM dd, yyyy")
        End If
        prt.Cells(nLocCount, 2).Text = Format(C1NAmount.Value, "$###,###,##0.00")
        nLocCount = nLocCount + 1

        ' The vertical placement of both stubs depends on the licence code in SysVar.iLicCode; the
        ' two sets of positions differ by a few hundredths of an inch.
        If SysVar.iLicCode.ToString.Trim.ToUpper = "LICENSECODE00000" Then
            Pdoc.RenderDirect(0.28, 3.84, rt)
            Pdoc.RenderDirect(0.28, 7.31, prt)
        Else
            Pdoc.RenderDirect(0.28, 3.8, rt) '3.8"
            Pdoc.RenderDirect(0.28, 7.28, prt)
        End If
        nLocCount = Nothing
        sCheqDate = Nothing
        rt = Nothing
        prt = Nothing
    End Sub

#End Region
End Class
