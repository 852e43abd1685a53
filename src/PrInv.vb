' Builds invoices on the form's Pdoc print document from the invoice, detail, job, transaction and
' offset tables reached through SysVar, then previews, prints or exports them to PDF for e-mail.
' PrHead drives each render from the buttons: it resets the running totals, sets the page layout,
' and for each ticked copy (customer, office, accounting) calls MakeHeader and MakeFooter before
' MakeBody, so the page header and footer carry that copy's label. MakeBody stacks a bill-to and
' invoice-information block, a detail grid from FillPartsDetail or FillInvDetail depending on the
' chosen format, and a comments-and-totals block. The detail fillers set the total fields and
' comment strings that FillSigNature and FillTotals read afterwards, so they must run first. Many
' steps read the current record of shared table cursors, which is why several methods find the
' invoice again before reading SysVar.TInvoiceTable.
Option Strict Off
Option Explicit On
Imports C1.C1Report
Imports C1.C1Preview
Imports System.Windows.Forms
Imports VB = Microsoft.VisualBasic

Public Class PrInv
    ''' <summary>
    ''' Invoice being rendered. In "ONE" mode it comes from the constructor; in "ALL" mode PrHead
    ''' overwrites it with each row of dvInv in turn, and every Find on the invoice, detail and
    ''' transaction tables is keyed on it.
    ''' </summary>
    Private nInvNum As Long
    ''' <summary>
    ''' Print mode passed to the constructor. PrHead renders for "ONE" and "ALL", and EnableDisable
    ''' and Load use "ONE" to decide whether the e-mail button is usable.
    ''' </summary>
    Private cStat As String
    ''' <summary>
    ''' Copy label ("CUSTOMER", "OFFICE" or "ACCOUNTING") that PrHead sets before each MakeFooter
    ''' call, so the footer's right-hand cell shows which copy a page belongs to.
    ''' </summary>
    Private cWhich As String
    ''' <summary>
    ''' Rows to print in bulk; set by the constructor only for "ALL" (invoice rows) and "STATEMENT"
    ''' (transaction rows), and left Nothing for "ONE".
    ''' </summary>
    Private dvInv As DataView
    ''' <summary>
    ''' Invoice date used by SysFunc.GetTaxText to choose the tax label; it starts as today in Load
    ''' and is replaced by the invoice's InvDate when that is not null.
    ''' </summary>
    Private dInvDate As Date
    Private n2Lines As Integer
    ''' <summary>
    ''' Remarks of the invoice and the customer's InvComment, filled by the detail fillers and
    ''' printed later by FillSigNature.
    ''' </summary>
    Private cCustComm As String
    Private cInvComm As String
    ''' <summary>
    ''' Running totals shared by the detail fillers (which add into them) and FillTotals (which
    ''' prints them). PrHead and each filler reset them, so one copy's totals never carry into the
    ''' next copy or invoice.
    ''' </summary>
    Private nAmt As Double
    Private nGst As Double
    Private nTot As Double
    ''' <summary>
    ''' Scratch value holding one offset line's amount with its sign flipped before it is added to a
    ''' total.
    ''' </summary>
    Private nDoll As Double
    Private nFsAmt As Double
    ''' <summary>
    ''' Fuel-surcharge rate shown in the totals; a detail line overwrites it only when its own FsPer
    ''' is above zero, so the last positive rate read wins.
    ''' </summary>
    Private nFsPer As Double
    Private nOtherCharge As Double
    Private nApptChg As Double

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Takes the invoice number, a data set and a mode. "ALL" binds dvInv to the INVOICE table's
    ''' default view and "STATEMENT" to the TRANS table's; any other mode, such as "ONE", leaves
    ''' dvInv Nothing and relies on nInvNum alone.
    ''' </summary>
    Friend Sub New(ByVal nInv As Long, ByVal dsInv As DataSet, ByVal cSt As String)
        Me.New()
        Me.nInvNum = nInv
        Me.cStat = cSt.ToString
        If cSt.ToString = "ALL" Then
            Me.dvInv = New DataView
            Me.dvInv = dsInv.Tables("INVOICE").DefaultView
        End If
        If cSt.ToString = "STATEMENT" Then
            Me.dvInv = New DataView
            Me.dvInv = dsInv.Tables("TRANS").DefaultView
        End If
    End Sub

    ''' <summary>
    ''' Turns the action buttons on or off while a document is being built. The e-mail button is
    ''' only touched in "ONE" mode, so in other modes it keeps the disabled state Load gave it.
    ''' </summary>
    Private Sub EnableDisable(ByVal lAble As Boolean)
        Me.btnPrint.Enabled = lAble
        Me.btnPreview.Enabled = lAble
        If Me.cStat = "ONE" Then
            Me.btnEMail.Enabled = lAble
        End If
        Me.btnExit.Enabled = lAble
    End Sub

    ''' <summary>
    ''' Renders an empty table whose BreakBefore is set to page, which forces the next rendered
    ''' block onto a new page; PrHead uses it to separate copies and invoices.
    ''' </summary>
    Private Sub InvPageBreak()
        Dim rBreak As New C1.C1Preview.RenderTable(Pdoc)
        rBreak.BreakBefore = C1.C1Preview.BreakEnum.Page
        Me.Pdoc.RenderBlock(rBreak)
        rBreak = Nothing
    End Sub

    ''' <summary>
    ''' Builds the whole document. It clears Pdoc, sets margins, font and colour, then renders one
    ''' body per ticked copy for a single invoice or for each invoice in dvInv. StartDoc and EndDoc
    ''' bracket the renders, and MakeHeader and MakeFooter run before each MakeBody so the header
    ''' and footer objects in the page layout describe the copy about to be rendered.
    ''' </summary>
    Private Sub PrHead()
        Dim X As Long = 0
        Dim J As Long = 0
        Me.n2Lines = 1
        Me.nAmt = 0
        Me.nGst = 0
        Me.nTot = 0
        Me.nDoll = 0
        Me.nFsAmt = 0
        Me.nFsPer = 0
        Me.nApptChg = 0
        Me.nOtherCharge = 0
        Me.Pdoc.Clear()
        Me.Pdoc.AllowNonReflowableDocs = True
        Me.Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Me.Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Me.Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Me.Pdoc.PageLayout.PageSettings.BottomMargin = ".35in"
        Pdoc.Style.FontName = "Times New Roman"
        Pdoc.Style.TextColor = Drawing.Color.Blue
        ' Later checks overwrite earlier ones, so the customer label wins over office, and office
        ' over accounting. With only Office and Accounting ticked, cWhich ends as "OFFICE"; with
        ' none ticked it stays empty.
        Me.cWhich = ""
        If ChkAccounting.Checked Then
            Me.cWhich = "ACCOUNTING"
        End If
        If ChkOffice.Checked Then
            Me.cWhich = "OFFICE"
        End If
        If ChkCustomer.Checked Then
            Me.cWhich = "CUSTOMER"
        End If
        ' Header and footer are built once before StartDoc so the first page has them, then
        ' rebuilt for each copy. X records whether a copy was already rendered, so a page break is
        ' added only before the second and third copies. With Customer and Accounting ticked:
        ' customer body, break, accounting body.
        If Me.cStat = "ONE" Then
            MakeHeader()
            MakeFooter(Me.cWhich.ToString)
            Me.Pdoc.StartDoc()
            X = 0
            If ChkCustomer.Checked Then
                Me.cWhich = "CUSTOMER"
                MakeHeader()
                MakeFooter(Me.cWhich.ToString)
                MakeBody()
                X = 1
            End If
            If ChkOffice.Checked Then
                Me.cWhich = "OFFICE"
                MakeHeader()
                MakeFooter(Me.cWhich.ToString)
                ' X is still 0 when Customer was unticked, so the office copy starts on the
                ' current page instead of following a blank one.
                If X > 0 Then
                    InvPageBreak()
                End If
                MakeBody()
                X = 2
            End If
            If ChkAccounting.Checked Then
                Me.cWhich = "ACCOUNTING"
                MakeHeader()
                MakeFooter(Me.cWhich.ToString)
                If X > 0 Then
                    InvPageBreak()
                End If
                MakeBody()
                X = 3
            End If
            Me.Pdoc.EndDoc()
        End If
        ' Each dvInv row supplies an invoice number; rows whose invoice is not found in
        ' TInvoiceTable are skipped entirely. The Find also leaves the invoice table on that
        ' record, which MakeHeader reads for the printed invoice number.
        If Me.cStat = "ALL" Then
            Dim nI As Long = 0
            Dim LFirst As Boolean = True
            J = 0
            X = 0
            For nI = 0 To dvInv.Count - 1
                Me.nInvNum = CLng(Me.dvInv.Item(nI).Item("INVOICE"))
                If SysVar.TInvoiceTable.Find("INVOICE:" & CStr(nInvNum), "INVOICE_INVOICE", False, False) Then
                    ' Refreshes the tax-label date per invoice; when InvDate is null the previous
                    ' invoice's date is kept.
                    If Not SysVar.TInvoiceTable.Get("InvDate").IsNull Then Me.dInvDate = CDate(SysVar.TInvoiceTable.Get("InvDate").Value)
                    ' Chooses the label for the first copy of this invoice using the opposite
                    ' priority to the copy loop below (customer first), matching the copy that is
                    ' rendered first.
                    If ChkCustomer.Checked Then
                        Me.cWhich = "CUSTOMER"
                    ElseIf ChkOffice.Checked Then
                        Me.cWhich = "OFFICE"
                    Else
                        Me.cWhich = "ACCOUNTING"
                    End If
                    ' From the second found invoice onward, X holds the last copy number of the
                    ' previous invoice, so the header and footer are rebuilt for the new invoice
                    ' and a page break separates it. LFirst keeps this from firing before anything
                    ' is rendered.
                    If X > 0 And LFirst = False Then
                        MakeHeader()
                        MakeFooter(Me.cWhich.ToString)
                        InvPageBreak()
                    End If
                    ' StartDoc is called once, on the first invoice that is actually found, after
                    ' a header and footer exist.
                    If LFirst Then
                        LFirst = False
                        MakeHeader()
                        MakeFooter(Me.cWhich.ToString)
                        Me.Pdoc.StartDoc()
                    End If
                    J = J + 1
                    ' X is reset per invoice so the copy breaks below only count copies of the
                    ' current invoice; the break between invoices is handled above.
                    X = 0
                    If ChkCustomer.Checked Then
                        Me.cWhich = "CUSTOMER"
                        MakeHeader()
                        MakeFooter(Me.cWhich.ToString)
                        If X > 0 Then
                            InvPageBreak()
                        End If
                        MakeBody()
                        X = 1
                    End If
                    If ChkOffice.Checked Then
                        Me.cWhich = "OFFICE"
                        MakeHeader()
                        MakeFooter(Me.cWhich.ToString)
                        If X > 0 Then
                            InvPageBreak()
                        End If
                        MakeBody()
                        X = 2
                    End If
                    If ChkAccounting.Checked Then
                        Me.cWhich = "ACCOUNTING"
                        MakeHeader()
                        MakeFooter(Me.cWhich.ToString)
                        If X > 0 Then
                            InvPageBreak()
                        End If
                        MakeBody()
                        X = 3
                    End If
                End If
            Next
            ' EndDoc runs only when StartDoc ran, which needs at least one dvInv invoice to be
            ' found; with an empty view or no matches nothing is started or ended.
            If LFirst = False Then
                Me.Pdoc.EndDoc()
            End If
            LFirst = False
            nI = 0
        End If
        J = 0
        X = 0
    End Sub

    ''' <summary>
    ''' Releases the bound view and the print document when the form closes and resets the field
    ''' values.
    ''' </summary>
    Private Sub PrInv_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not dvInv Is Nothing Then Me.dvInv.Dispose()
        Me.nInvNum = 0
        Me.cStat = Nothing
        Me.cWhich = Nothing
        Me.n2Lines = Nothing
        Me.cCustComm = Nothing
        Me.cInvComm = Nothing
        Me.nAmt = Nothing
        Me.nGst = Nothing
        Me.nTot = Nothing
        Me.nDoll = Nothing
        Me.nFsAmt = Nothing
        Me.nFsPer = Nothing
        Me.dInvDate = Nothing
        Me.nApptChg = Nothing
        Me.Pdoc.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Prepares the form: loads the logo through SysFunc, picks the default invoice format, and
    ''' sets the copy and balance check boxes from the first system-value record. ChkCustomer is not
    ''' set here, so it keeps its designer state.
    ''' </summary>
    Private Sub PrInv_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Invoice")
        ToolTip.SetToolTip(btnEMail, "E-Mail Invoice in PDF Format")
        Cursor.Current = Cursors.WaitCursor
        SysVar.TSysValueTable.First()
        SysFunc.LoadSysLogoFile()
        dInvDate = Now.Date
        ' The licence code decides the default entry in CmbInvoice: a match selects index 0,
        ' anything else index 1. MakeBody later compares the combo text with "FORMAT 1" to choose
        ' the detail layout.
        If SysVar.iLicCode.ToString.Trim = "LICENSE-CODE-PLACEHOLDER" Then
            CmbInvoice.SelectedIndex = 0
        Else
            CmbInvoice.SelectedIndex = 1
        End If
        ChkAccounting.Checked = False
        ChkOffice.Checked = False
        ChkOutstanding.Checked = False
        SysVar.TSysValueTable.First()
        ' ArCopy, OffCopy and ChkBalance in the system values turn on the accounting copy, the
        ' office copy and the outstanding-balance line respectively.
        If DBFOpen.GetBooleanData(SysVar.TSysValueTable, "ArCopy") Then ChkAccounting.Checked = True
        If DBFOpen.GetBooleanData(SysVar.TSysValueTable, "OffCopy") Then ChkOffice.Checked = True
        If DBFOpen.GetBooleanData(SysVar.TSysValueTable, "ChkBalance") Then ChkOutstanding.Checked = True
        ' For a single invoice the invoice table is positioned on it now so its date feeds the tax
        ' label; in bulk modes e-mail is disabled because there is no single recipient.
        If Me.cStat = "ONE" Then
            SysVar.TInvoiceTable.Find("INVOICE:" & CStr(nInvNum), "INVOICE_INVOICE", False, False)
            If Not SysVar.TInvoiceTable.Get("InvDate").IsNull Then dInvDate = CDate(SysVar.TInvoiceTable.Get("InvDate").Value)
        Else
            Me.btnEMail.Enabled = False
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnExit.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Asks for confirmation, renders the current invoice through PrHead, exports Pdoc to
    ''' INVOICE.PDF in the user data folder, then opens the EMail form with the customer's addresses
    ''' filled in. The buttons stay disabled until the EMail dialog closes.
    ''' </summary>
    Private Sub btnEMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEMail.Click
        If MsgBox("E-Mail Invoice in PDF format?", MsgBoxStyle.YesNo, "E-Mail Invoice") = MsgBoxResult.Yes Then
            EnableDisable(False)
            Cursor.Current = Cursors.WaitCursor
            Dim frmS As New frmStatus
            frmS.Show("Creating PDF File.... Please wait.....")
            Cursor.Current = Cursors.WaitCursor
            PrHead()
            ' The export overwrites the same file name on every send, and the EMail form is given
            ' only the bare name "INVOICE.PDF".
            Pdoc.Export(SysFunc.ReturnUserDataPath.ToString & "INVOICE.PDF", True)
            Cursor.Current = Cursors.WaitCursor
            frmS.Dispose()
            Dim cCust As String = ""
            Dim cEmail As String = ""
            Dim cSubject As String = ""
            Dim cBody As String = ""
            Dim cCC2 As String = ""
            ' Customer addresses come from the customer record linked by the invoice's Cust_Code.
            ' With no code or no matching customer, all address strings stay empty and the EMail
            ' form opens without recipients.
            If DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Code").ToString.Trim.Length > 0 Then
                cCust = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Code").ToString
                If SysVar.TCustomerTable.Find("CUST_CODE:" & SysFunc.PrepareStr(cCust.ToString), "CUSTOMER_CUSTCODE", False, False) Then
                    cEmail = DBFOpen.GetStrData(SysVar.TCustomerTable, "EMail").ToString.Trim.ToLower
                    If DBFOpen.GetStrData(SysVar.TCustomerTable, "EMail2").ToString.Trim.Length > 0 Then
                        cCC2 = DBFOpen.GetStrData(SysVar.TCustomerTable, "EMail2").ToString.Trim.ToLower
                    End If
                    If DBFOpen.GetStrData(SysVar.TCustomerTable, "EMail3").ToString.Trim.Length > 0 Then
                        ' EMail2 and EMail3 are joined into one CC string separated by "; ",
                        ' trimmed and lower-cased; if only EMail3 is present it becomes the whole
                        ' CC string.
                        If cCC2.ToString.Trim.Length > 0 Then
                            cCC2 = cCC2.ToString.Trim & "; " & DBFOpen.GetStrData(SysVar.TCustomerTable, "EMail3").ToString.Trim.ToLower
                        Else
                            cCC2 = DBFOpen.GetStrData(SysVar.TCustomerTable, "EMail3").ToString.Trim.ToLower
                        End If
                    End If
                End If
            End If
            ' Str puts a leading space before a positive number, which Trim removes, so invoice
            ' 1042 gives "Invoice #: 1042".
            cSubject = " Invoice #: " & Str(nInvNum).ToString.Trim & " Attached in PDF format"
            cBody = "Re: Invoice Number: " & Str(nInvNum).ToString.Trim
            Dim EM As New EMail(cEmail.ToString, cSubject.ToString, "INVOICE.PDF", cCC2.ToString, cBody.ToString)
            EM.ShowDialog()
            EM.Dispose()
            Refresh()
            Cursor.Current = Cursors.Default
            btnExit.Enabled = True
            btnEMail.Enabled = True
            cCust = Nothing
            cEmail = Nothing
            cSubject = Nothing
            cBody = Nothing
            cCC2 = Nothing
            EnableDisable(True)
        End If
    End Sub

    ''' <summary>
    ''' Renders the document and shows it in a modal PreviewNew dialog; Pdoc is cleared before and
    ''' after so a later render starts from an empty document.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Cursor.Current = Cursors.WaitCursor
        EnableDisable(False)
        Pdoc.Clear()
        PrHead()
        Dim pNew As New PreviewNew(Pdoc, "Print Invoice", False)
        pNew.ShowDialog(Me)
        pNew.Dispose()
        Pdoc.Clear()
        GC.Collect()
        EnableDisable(True)
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Renders the document and hands it to PreviewNew with its print flag set, shown modeless,
    ''' then clears Pdoc and returns focus to this form.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Cursor.Current = Cursors.WaitCursor
        Me.EnableDisable(False)
        PrHead()
        Dim pNew As New PreviewNew(Me.Pdoc, "Print Invoice", True)
        pNew.Show(Me)
        pNew.Dispose()
        Pdoc.Clear()
        GC.Collect()
        Me.Focus()
        Me.EnableDisable(True)
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Renders one invoice copy as three blocks: a two-column bill-to and invoice-information
    ''' table, the detail grid, and a row holding comments beside totals. Pdoc must already have
    ''' been started by PrHead, and TInvoiceTable is expected to be on the invoice being printed.
    ''' </summary>
    Private Sub MakeBody()
        Dim cI As String = CmbInvoice.Text.ToString.Trim
        Dim rList As New C1.C1Preview.RenderTable(Pdoc)
        ' Page numbering restarts at 1 with this table, so each copy and each invoice numbers its
        ' own pages in the footer.
        rList.PageNumberingChange = New C1.C1Preview.PageNumberingChange(C1.C1Preview.PageNumberingChangeModeEnum.Start, 1)
        rList.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        rList.Rows(0).CellStyle.Padding.All = "1mm"
        ' Rows 0 and 1 form the table header and repeat at the top of each page, so the caption
        ' row and the customer and invoice blocks reappear if the body spans pages.
        rList.RowGroups(0, 2).Header = C1.C1Preview.TableHeaderEnum.Top
        rList.RowGroups(0, 2).PageHeader = True
        rList.Rows(0).Style.Borders.Top = C1.C1Preview.LineDef.Default
        rList.Rows(0).Style.Borders.Bottom = C1.C1Preview.LineDef.Default
        rList.Rows(0).Style.Borders.Right = C1.C1Preview.LineDef.Default
        rList.Rows(0).Style.Borders.Left = C1.C1Preview.LineDef.Default
        rList.Cells(0, 1).Style.Borders.Left = C1.C1Preview.LineDef.Default
        rList.Rows(0).Style.BackColor = Color.LightGray
        rList.Cells(0, 0).Text = "BILL TO"
        rList.Cells(0, 1).Text = "INVOICE INFORMATION"
        rList.Rows(0).Style.FontBold = True
        ' FillCustInfo finds the invoice again before FillInvoiceInfo runs; FillInvoiceInfo reads
        ' the invoice and due dates from that current record before doing its own Find, so this
        ' order matters.
        Dim rCust As New C1.C1Preview.RenderTable(Pdoc)
        rCust = Me.FillCustInfo(rCust)
        Dim rInv As New C1.C1Preview.RenderTable(Pdoc)
        rInv = Me.FillInvoiceInfo(rInv)
        rList.Cells(1, 0).RenderObject = rCust
        rList.Cells(1, 1).RenderObject = rInv
        Dim rDetail As New C1.C1Preview.RenderTable(Pdoc)
        ' Any combo text other than "FORMAT 1" uses the general layout of FillInvDetail.
        If cI.ToString.Trim = "FORMAT 1" Then
            rDetail = Me.FillPartsDetail(rDetail)
        Else
            rDetail = Me.FillInvDetail(rDetail)
        End If
        rDetail.Style.GridLines.All = C1.C1Preview.LineDef.Default
        rDetail.Style.GridLines.Horz = C1.C1Preview.LineDef.Default
        rDetail.Style.GridLines.Vert = C1.C1Preview.LineDef.Default
        ' Outer one-row table placing comments in column 0 and totals in column 1; the spacing
        ' pushes it 3 mm below the detail grid.
        Dim rSigTot As New C1.C1Preview.RenderTable(Pdoc)
        rSigTot.Style.Spacing.Top = "3mm"
        Dim rSig As New C1.C1Preview.RenderTable(Pdoc)
        ' FillSigNature and FillTotals read cInvComm, cCustComm and the total fields that the
        ' detail filler above just set, so they must follow it.
        rSig = Me.FillSigNature(rSig)
        Dim rTot As New C1.C1Preview.RenderTable(Pdoc)
        rTot.Style.GridLines.All = C1.C1Preview.LineDef.Default
        rTot = Me.FillTotals(rTot)
        rSigTot.Cells(0, 0).RenderObject = rSig
        rSigTot.Cells(0, 1).RenderObject = rTot
        rSigTot.Cols(1).SizingMode = TableSizingModeEnum.Fill
        rTot.Width = Unit.Auto
        rTot.ColumnSizingMode = TableSizingModeEnum.Fill
        ' Blocks are rendered in this order into the open document; the page header and footer set
        ' by MakeHeader and MakeFooter frame each page they flow onto.
        Pdoc.RenderBlock(rList)
        Pdoc.RenderBlock(rDetail)
        Pdoc.RenderBlock(rSigTot)
        rList = Nothing
        rSigTot = Nothing
        rDetail = Nothing
        rInv = Nothing
        rCust = Nothing
    End Sub

    ''' <summary>
    ''' Builds a paragraph of the invoice remarks in bold, then optionally the customer's
    ''' outstanding balance, then the customer's invoice comment, and places it in the single cell
    ''' of rSig with 150 percent line spacing.
    ''' </summary>
    Private Function FillSigNature(ByVal rSig As C1.C1Preview.RenderTable) As C1.C1Preview.RenderTable
        Dim rText As New C1.C1Preview.RenderParagraph(Pdoc)
        Dim rs As C1.C1Preview.Style = rText.Style.Children.Add()
        rs.FontBold = True
        rText.Content.AddText(cInvComm.ToString.Trim & vbCrLf & vbCrLf, rs)
        ' The balance line needs the check box and a customer code. For a posted invoice it shows
        ' the balance from SysFunc.GetCustomerBalance in the invoice currency; for an unposted one
        ' a blank line keeps the layout steady.
        If Me.ChkOutstanding.Checked And DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Code").ToString.Trim.Length > 0 Then
            If DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "Posted") Then
                rText.Content.AddText("Total " & DBFOpen.GetStrData(SysVar.TInvoiceTable, "Currency").ToString() & " outstanding - including this Invoice: " & Format(SysFunc.GetCustomerBalance(DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Code"), DBFOpen.GetStrData(SysVar.TInvoiceTable, "Currency")), "$###,###,##0.00") & vbCrLf & vbCrLf, rs)
            Else
                rText.Content.AddText(" " & vbCrLf & vbCrLf, rs)
            End If
        End If
        rText.Content.AddText(cCustComm.ToString.Trim)
        ' Puts the invoice table back on the current invoice after the balance lookup, ahead of
        ' FillTotals reading the currency from it.
        SysVar.TInvoiceTable.Find("INVOICE:" & CStr(nInvNum), "INVOICE_INVOICE", False, False)
        rSig.Cells(0, 0).RenderObject = rText
        rSig.Cells(0, 0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        rSig.Cells(0, 0).Style.LineSpacing = 150

        rText = Nothing
        rs = Nothing
        Return rSig
    End Function

    ''' <summary>
    ''' Estimates how many lines a description takes in the detail grid by measuring it in 9 pt bold
    ''' Times New Roman. An empty or blank string counts as 1. The result is added to nGrid by the
    ''' callers.
    ''' </summary>
    Private Function ReturnLinesToAdd(ByVal cData As String) As Integer
        Dim nSize As Integer = 1
        Dim eFont As Font
        If cData.ToString.Trim.Length > 0 Then
            nSize = 1 ' initial size is one
            eFont = New System.Drawing.Font("Times New Roman", 9, FontStyle.Bold)
            Dim txtSize As System.Drawing.Size = TextRenderer.MeasureText(cData.ToString, eFont)
            ' Converts the pixel width to a count of roughly 2.7-inch lines at 96 pixels per inch.
            ' Str always uses a period as the decimal mark, which the split below depends on.
            Dim nData As String = Str(txtSize.Width / 96 / 2.7).ToString.Trim
            If InStr(nData.ToString, ".") > 0 Then
                nSize = Val(Mid(nData.ToString, 1, InStr(nData.ToString, ".") - 1))
                ' Takes the whole part and adds one line when the fraction is at least 0.05. A
                ' width of 540 px gives 540/96/2.7 = 2.083, so 2 plus 1 = 3; a width of 270 px
                ' gives 1.042, whose fraction is below 0.05, so 1. A result with no decimal point
                ' keeps the starting value of 1.
                If Val(Mid(nData.ToString, InStr(nData.ToString, "."))) >= 0.05 Then
                    nSize = nSize + 1
                End If
            End If
            eFont = Nothing
            txtSize = Nothing
            Return nSize
        Else
            Return 1
        End If
    End Function

    ''' <summary>
    ''' Same estimate as ReturnLinesToAdd but measured in 8 pt bold, used by the FillInvDetail
    ''' layout.
    ''' </summary>
    Private Function ReturnLinesToAdd2(ByVal cData As String) As Integer
        Dim nSize As Integer = 1
        Dim eFont As Font
        If cData.ToString.Trim.Length > 0 Then
            nSize = 1 ' initial size is one
            eFont = New System.Drawing.Font("Times New Roman", 8, FontStyle.Bold)
            Dim txtSize As System.Drawing.Size = TextRenderer.MeasureText(cData.ToString, eFont)
            Dim nData As String = Str(txtSize.Width / 96 / 2.7).ToString.Trim
            If InStr(nData.ToString, ".") > 0 Then
                nSize = Val(Mid(nData.ToString, 1, InStr(nData.ToString, ".") - 1))
                If Val(Mid(nData.ToString, InStr(nData.ToString, "."))) >= 0.05 Then
                    nSize = nSize + 1
                End If
            End If
            eFont = Nothing
            txtSize = Nothing
            Return nSize
        Else
            Return 1
        End If
    End Function

    ''' <summary>
    ''' Fills the "FORMAT 1" detail grid: row 0 is a repeating caption, and each invoice detail line
    ''' gives a main row, a second row for a second container or other charges, and for "H" jobs
    ''' extra rows per job detail. Credit and debit notes follow their detail line, then
    ''' invoice-level notes come last. The running totals and comment fields are filled as a side
    ''' effect for FillSigNature and FillTotals.
    ''' </summary>
    Private Function FillPartsDetail(ByVal rDetail As C1.C1Preview.RenderTable) As C1.C1Preview.RenderTable
        rDetail.CellStyle.Padding.All = "1mm"
        rDetail.Style.FontSize = 9
        rDetail.RowGroups(0, 1).PageHeader = True
        rDetail.Rows(0).Style.TextColor = Color.Black
        rDetail.Rows(0).Style.BackColor = Color.LightGray
        ' Nine columns, widths in the table's default unit: date, container, reference,
        ' description, job, R/F, F/S, amount and line total; the four money columns are
        ' right-aligned.
        rDetail.Cols(0).Width = 0.85
        rDetail.Cols(1).Width = 1
        rDetail.Cols(2).Width = 1
        rDetail.Cols(3).Width = 2.05
        rDetail.Cols(4).Width = 0.6
        rDetail.Cols(5).Width = 0.5
        rDetail.Cols(6).Width = 0.5
        rDetail.Cols(7).Width = 0.7
        rDetail.Cols(8).Width = 0.7
        rDetail.Cols(5).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        rDetail.Cols(6).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        rDetail.Cols(7).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        rDetail.Cols(8).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        rDetail.Cells(0, 0).Text = "DATE"
        rDetail.Cells(0, 1).Text = "CONTAINER #"
        rDetail.Cells(0, 2).Text = "REFERENCE"
        rDetail.Cells(0, 3).Text = "DESCRIPTION"
        rDetail.Cells(0, 4).Text = "JOB #"
        rDetail.Cells(0, 5).Text = "R/F"
        rDetail.Cells(0, 6).Text = "F/S"
        rDetail.Cells(0, 7).Text = "AMOUNT"
        rDetail.Cells(0, 8).Text = "TOTAL"
        rDetail.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        rDetail.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)
        rDetail.Rows(0).Style.FontBold = True
        rDetail.Cols(3).Style.WordWrap = True
        Dim nI As Integer = 0
        Dim nGrid As Integer = 0
        Dim cJobNo As String
        Dim J As Long
        Dim cCust As String
        ' Totals and comments are zeroed here as well as in PrHead, so each copy recomputes them
        ' from the tables instead of adding to the previous copy's figures.
        Me.cCustComm = " "
        Me.cInvComm = ""
        Me.nAmt = 0
        Me.nGst = 0
        Me.nTot = 0
        Me.nDoll = 0
        Me.nFsAmt = 0
        Me.nFsPer = 0
        Me.nApptChg = 0
        Me.nOtherCharge = 0
        SysVar.TSysValueTable.First()
        cCustComm = ""
        cInvComm = ""
        cCust = ""
        ' Reads the invoice remarks and the customer's invoice comment; when either Find fails the
        ' comment stays empty.
        If SysVar.TInvoiceTable.Find("INVOICE:" & CStr(Me.nInvNum), "INVOICE_INVOICE", False, False) Then
            Me.cInvComm = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Remarks").ToString.Trim
            cCust = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Code").ToString
            If SysVar.TCustomerTable.Find("CUST_CODE:" & SysFunc.PrepareStr(cCust.ToString), "CUSTOMER_CUSTCODE", False, False) Then Me.cCustComm = DBFOpen.GetStrData(SysVar.TCustomerTable, "InvComment").ToString.Trim
        End If
        nI = 1
        J = 0
        nTot = 0
        nGst = 0
        nAmt = 0
        nFsAmt = 0
        ' Detail rows are read in INVDET_INVBOL order starting at the first row for this invoice.
        ' The loop stops at the first row with another invoice number or at the end of the table,
        ' so it relies on the index keeping one invoice's rows together.
        SysVar.TInvDetTable.ActiveIndex = "INVDET_INVBOL"
        SysVar.TInvDetTable.Find("INVOICE:" & CStr(nInvNum), "INVDET_INVBOL", True, False)
        Do While DBFOpen.GetInt64Data(SysVar.TInvDetTable, "Invoice") = nInvNum And Not SysVar.TInvDetTable.EndOfTable()
            nAmt = nAmt + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Amount")
            nGst = nGst + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Gst")
            nTot = nTot + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Total")
            nFsAmt = nFsAmt + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "FsAmt")
            nApptChg = nApptChg + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "ApptCharge")
            nOtherCharge = nOtherCharge + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "OtherCharges")
            ' Each total is rounded to cents after every addition so the printed sums match
            ' two-decimal arithmetic.
            nAmt = Math.Round(nAmt, 2)
            nGst = Math.Round(nGst, 2)
            nTot = Math.Round(nTot, 2)
            nFsAmt = Math.Round(nFsAmt, 2)
            nOtherCharge = Math.Round(nOtherCharge, 2)
            ' Lines with no rate do not overwrite a rate read earlier.
            If DBFOpen.GetDoubleData(SysVar.TInvDetTable, "FsPer") > 0 Then Me.nFsPer = DBFOpen.GetDoubleData(SysVar.TInvDetTable, "FsPer")
            cJobNo = DBFOpen.GetStrData(SysVar.TInvDetTable, "JobNo").ToString
            ' A detail line with no job number prints its bill-of-lading date and number.
            If cJobNo.ToString.Trim.Length = 0 Then
                If Not SysVar.TInvDetTable.Get("BolDate").IsNull Then rDetail.Cells(nI, 0).Text = Format(SysVar.TInvDetTable.Get("BOLDATE").Value, "MMM dd, yyyy")
                rDetail.Cells(nI, 1).Text = DBFOpen.GetStrData(SysVar.TInvDetTable, "BolNumber").ToString.Trim
                rDetail.Cells(nI, 2).Text = DBFOpen.GetStrData(SysVar.TInvDetTable, "CustRef").ToString.Trim
                rDetail.Cells(nI, 3).Text = DBFOpen.GetStrData(SysVar.TInvDetTable, "Description").ToString.Trim
                nGrid = nGrid + ReturnLinesToAdd(DBFOpen.GetStrData(SysVar.TInvDetTable, "Description").ToString.Trim)
                rDetail.Cells(nI, 4).Text = DBFOpen.GetStrData(SysVar.TInvDetTable, "JobNo").ToString.Trim
                If DBFOpen.GetDoubleData(SysVar.TInvDetTable, "ApptCharge") <> 0 Then rDetail.Cells(nI, 5).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvDetTable, "ApptCharge"), "$##,##0.00")
                If DBFOpen.GetDoubleData(SysVar.TInvDetTable, "FsAmt") <> 0 Then rDetail.Cells(nI, 6).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvDetTable, "FsAmt"), "$##,##0.00")
                rDetail.Cells(nI, 7).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Amount"), "$###,###,##0.00")
                ' The TOTAL column is amount plus fuel surcharge plus other charges plus
                ' appointment charge; for example 100.00 + 12.50 + 0 + 25.00 prints $137.50, while
                ' the AMOUNT column shows only 100.00.
                rDetail.Cells(nI, 8).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Amount") + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "FsAmt") + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "OtherCharges") + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "ApptCharge"), "$###,###,##0.00")
                rDetail.Rows(nI).Style.Font = New Font("Times New Roman", 8, FontStyle.Bold)
                nI = nI + 1
                ' A second row is always used after the main row, holding the second container
                ' when there is one and the other-charges amount when it is not zero, so each such
                ' detail line occupies two rows.
                If DBFOpen.GetStrData(SysVar.TInvDetTable, "Container2").ToString.Trim.Length > 0 Then
                    rDetail.Cells(nI, 1).Text = DBFOpen.GetStrData(SysVar.TInvDetTable, "Container2").ToString.Trim
                    If DBFOpen.GetDoubleData(SysVar.TInvDetTable, "OtherCharges") <> 0 Then
                        rDetail.Cells(nI, 3).Text = "Other Charges"
                        rDetail.Cells(nI, 5).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvDetTable, "OtherCharges"), "$##,##0.00")
                    End If
                    rDetail.Rows(nI).Style.Font = New Font("Times New Roman", 8, FontStyle.Bold)
                    nI = nI + 1
                Else
                    If DBFOpen.GetDoubleData(SysVar.TInvDetTable, "OtherCharges") <> 0 Then
                        rDetail.Cells(nI, 3).Text = "Other Charges"
                        rDetail.Cells(nI, 5).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvDetTable, "OtherCharges"), "$##,##0.00")
                    End If
                    rDetail.Rows(nI).Style.Font = New Font("Times New Roman", 8, FontStyle.Bold)
                    nI = nI + 1
                End If
            Else
                ' Job numbers starting with "J" print the job date instead of the bill-of-lading
                ' date but otherwise fill the same columns. Job numbers starting with any other
                ' letter besides "J" or "H" print no rows, though their amounts were already added
                ' to the totals above.
                If Mid(cJobNo.ToString, 1, 1) = "J" Then
                    If Not SysVar.TInvDetTable.Get("JobDate").IsNull Then rDetail.Cells(nI, 0).Text = Format(SysVar.TInvDetTable.Get("JobDATE").Value, "MMM dd, yyyy")
                    rDetail.Cells(nI, 1).Text = DBFOpen.GetStrData(SysVar.TInvDetTable, "BolNumber").ToString.Trim
                    rDetail.Cells(nI, 2).Text = DBFOpen.GetStrData(SysVar.TInvDetTable, "CustRef").ToString.Trim
                    rDetail.Cells(nI, 3).Text = DBFOpen.GetStrData(SysVar.TInvDetTable, "Description").ToString.Trim
                    rDetail.Cells(nI, 4).Text = DBFOpen.GetStrData(SysVar.TInvDetTable, "JobNo").ToString.Trim
                    If DBFOpen.GetDoubleData(SysVar.TInvDetTable, "ApptCharge") <> 0 Then rDetail.Cells(nI, 5).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvDetTable, "ApptCharge"), "$##,##0.00")
                    If DBFOpen.GetDoubleData(SysVar.TInvDetTable, "FsAmt") <> 0 Then rDetail.Cells(nI, 6).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvDetTable, "FsAmt"), "$##,##0.00")
                    rDetail.Cells(nI, 7).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Amount"), "$###,###,##0.00")
                    rDetail.Cells(nI, 8).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Amount") + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "FsAmt") + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "OtherCharges") + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "ApptCharge"), "$###,###,##0.00")
                    rDetail.Rows(nI).Style.Font = New Font("Times New Roman", 8, FontStyle.Bold)
                    nGrid = nGrid + ReturnLinesToAdd(DBFOpen.GetStrData(SysVar.TInvDetTable, "Description").ToString.Trim)
                    nI = nI + 1
                    If DBFOpen.GetStrData(SysVar.TInvDetTable, "Container2").ToString.Trim.Length > 0 Then
                        rDetail.Cells(nI, 1).Text = DBFOpen.GetStrData(SysVar.TInvDetTable, "Container2").ToString.Trim
                        If DBFOpen.GetDoubleData(SysVar.TInvDetTable, "OtherCharges") <> 0 Then
                            rDetail.Cells(nI, 3).Text = "Other Charges"
                            rDetail.Cells(nI, 5).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvDetTable, "OtherCharges"), "$##,##0.00")
                        End If
                        rDetail.Rows(nI).Style.Font = New Font("Times New Roman", 8, FontStyle.Bold)
                        nI = nI + 1
                    Else
                        If DBFOpen.GetDoubleData(SysVar.TInvDetTable, "OtherCharges") <> 0 Then
                            rDetail.Cells(nI, 3).Text = "Other Charges"
                            rDetail.Cells(nI, 5).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvDetTable, "OtherCharges"), "$##,##0.00")
                        End If
                        rDetail.Rows(nI).Style.Font = New Font("Times New Roman", 8, FontStyle.Bold)
                        nI = nI + 1
                    End If
                End If
                ' Hourly lines show hours and rate in the container column; for example 3.5 hours
                ' at 80.00 prints "Hrs: 3.50  @  $80.00". The other-charges row appears only when
                ' the charge is not zero.
                If Mid(cJobNo.ToString, 1, 1) = "H" Then
                    If Not SysVar.TInvDetTable.Get("BolDate").IsNull Then rDetail.Cells(nI, 0).Text = Format(SysVar.TInvDetTable.Get("BolDATE").Value, "MMM dd, yyyy")
                    rDetail.Cells(nI, 1).Text = "Hrs: " & Format(DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Hours"), "###,##0.00") & "  @  " & Format(DBFOpen.GetDoubleData(SysVar.TInvDetTable, "HourRate"), "$#,###,##0.00")
                    rDetail.Cells(nI, 2).Text = DBFOpen.GetStrData(SysVar.TInvDetTable, "CustRef").ToString.Trim
                    rDetail.Cells(nI, 3).Text = DBFOpen.GetStrData(SysVar.TInvDetTable, "Description").ToString.Trim
                    rDetail.Cells(nI, 4).Text = DBFOpen.GetStrData(SysVar.TInvDetTable, "JobNo").ToString.Trim
                    If DBFOpen.GetDoubleData(SysVar.TInvDetTable, "ApptCharge") <> 0 Then rDetail.Cells(nI, 5).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvDetTable, "ApptCharge"), "$##,##0.00")
                    If DBFOpen.GetDoubleData(SysVar.TInvDetTable, "FsAmt") <> 0 Then rDetail.Cells(nI, 6).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvDetTable, "FsAmt"), "$##,##0.00")
                    rDetail.Cells(nI, 7).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Amount"), "$###,###,##0.00")
                    rDetail.Cells(nI, 8).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Amount") + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "FsAmt") + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "OtherCharges") + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "ApptCharge"), "$###,###,##0.00")
                    rDetail.Rows(nI).Style.Font = New Font("Times New Roman", 8, FontStyle.Bold)
                    nGrid = nGrid + ReturnLinesToAdd(DBFOpen.GetStrData(SysVar.TInvDetTable, "Description").ToString.Trim)
                    nI = nI + 1
                    If DBFOpen.GetDoubleData(SysVar.TInvDetTable, "OtherCharges") <> 0 Then
                        rDetail.Cells(nI, 3).Text = "Other Charges"
                        rDetail.Cells(nI, 5).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvDetTable, "OtherCharges"), "$##,##0.00")
                        rDetail.Rows(nI).Style.Font = New Font("Times New Roman", 8, FontStyle.Bold)
                        nI = nI + 1
                    End If
                    'PRINT JOBS
                    J = DBFOpen.GetInt64Data(SysVar.TInvDetTable, "InvDetId")
                    SysVar.TJobDetTable.ActiveIndex = "JOBDET_INVDETID"
                    If SysVar.TJobDetTable.Find("INVDETID:" & CStr(J), "JOBDET_INVDETID", False, False) Then
                        Do While DBFOpen.GetInt64Data(SysVar.TJobDetTable, "InvDetId") = J And Not SysVar.TJobDetTable.EndOfTable()
                            If Not SysVar.TJobDetTable.Get("DrDate").IsNull Then rDetail.Cells(nI, 0).Text = Format(SysVar.TJobDetTable.Get("DrDate").Value, "MMM dd, yyyy")
                            rDetail.Cells(nI, 1).Text = DBFOpen.GetStrData(SysVar.TJobDetTable, "Container").ToString.Trim
                            rDetail.Cells(nI, 2).Text = DBFOpen.GetStrData(SysVar.TJobDetTable, "Booking").ToString.Trim
                            rDetail.Cells(nI, 3).Text = " "
                            rDetail.Cells(nI, 4).Text = DBFOpen.GetStrData(SysVar.TJobDetTable, "JobNo").ToString.Trim
                            rDetail.Cells(nI, 5).Text = " "
                            rDetail.Cells(nI, 6).Text = " "
                            rDetail.Cells(nI, 7).Text = " "
                            rDetail.Cells(nI, 8).Text = " "
                            rDetail.Rows(nI).Style.Font = New Font("Times New Roman", 8, FontStyle.Regular)
                            nI = nI + 1
                            If DBFOpen.GetStrData(SysVar.TJobDetTable, "Container2").ToString.Trim.Length > 0 Then
                                rDetail.Cells(nI, 1).Text = DBFOpen.GetStrData(SysVar.TJobDetTable, "Container2").ToString.Trim
                                rDetail.Rows(nI).Style.Font = New Font("Times New Roman", 8, FontStyle.Regular)
                                nI = nI + 1
                            End If
                            SysVar.TJobDetTable.Next()
                        Loop
                    End If
                End If
            End If
            'PRINT  CREDIT OR DEBIT NOTES
            SysVar.TTransTable.ActiveIndex = "TRANS_INVOICE"
            ' For every detail line the whole transaction set of the invoice is scanned again,
            ' keeping only credit and debit notes ("X" or "Y") tied to this line's InvDetId.
            If SysVar.TTransTable.Find("INVOICE:" & CStr(nInvNum), "TRANS_INVOICE", False, False) Then
                Do While DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice") = nInvNum And Not SysVar.TTransTable.EndOfTable()
                    If (DBFOpen.GetStrData(SysVar.TTransTable, "TransType") = "X" Or DBFOpen.GetStrData(SysVar.TTransTable, "TransType") = "Y") AndAlso DBFOpen.GetInt64Data(SysVar.TTransTable, "InvDetId") = DBFOpen.GetInt64Data(SysVar.TInvDetTable, "InvDetId") Then
                        If SysVar.TOffSetTable.Find("TRANSNO:" & CStr(DBFOpen.GetInt64Data(SysVar.TTransTable, "TransNo")), "OFFSET_TRANSNO", False, False) Then
                            Do While DBFOpen.GetInt64Data(SysVar.TOffSetTable, "TransNo") = DBFOpen.GetInt64Data(SysVar.TTransTable, "TransNo") And Not SysVar.TOffSetTable.EndOfTable()
                                If DBFOpen.GetStrData(SysVar.TOffSetTable, "LineType").ToString.Trim = "GST" Then
                                    ' Offset amounts are added with their sign flipped: an offset
                                    ' of -15.00 adds 15.00 to GST and to the total. GST and
                                    ' fuel-surcharge offsets only change the totals and print no
                                    ' row.
                                    nDoll = DBFOpen.GetDoubleData(SysVar.TOffSetTable, "Amount") * -1
                                    nGst = nGst + nDoll
                                    nTot = nTot + nDoll
                                    nGst = Math.Round(nGst, 2)
                                    nTot = Math.Round(nTot, 2)
                                ElseIf DBFOpen.GetStrData(SysVar.TOffSetTable, "LineType").ToString.Trim = "FSC" Then
                                    nDoll = DBFOpen.GetDoubleData(SysVar.TOffSetTable, "Amount") * -1
                                    nFsAmt = nFsAmt + nDoll
                                    nTot = nTot + nDoll
                                    nFsAmt = Math.Round(nFsAmt, 2)
                                    nTot = Math.Round(nTot, 2)
                                ElseIf DBFOpen.GetStrData(SysVar.TOffSetTable, "LineType").ToString.Trim = "APP" Then
                                    nDoll = DBFOpen.GetDoubleData(SysVar.TOffSetTable, "Amount") * -1
                                    nApptChg = nApptChg + nDoll
                                    nTot = nTot + nDoll
                                    nApptChg = Math.Round(nApptChg, 2)
                                    nTot = Math.Round(nTot, 2)
                                    If Not SysVar.TOffSetTable.Get("TransDate").IsNull Then rDetail.Cells(nI, 0).Text = Format(SysVar.TOffSetTable.Get("TransDate").Value, "MMM dd, yyyy")
                                    If DBFOpen.GetStrData(SysVar.TOffSetTable, "TransType") = "Y" Then
                                        rDetail.Cells(nI, 1).Text = "Credit Note"
                                    Else
                                        rDetail.Cells(nI, 1).Text = "Debit Note"
                                    End If
                                    rDetail.Cells(nI, 2).Text = " "
                                    rDetail.Cells(nI, 3).Text = DBFOpen.GetStrData(SysVar.TTransTable, "Notes").ToString.Trim
                                    nGrid = nGrid + ReturnLinesToAdd(DBFOpen.GetStrData(SysVar.TTransTable, "Notes").ToString.Trim)
                                    rDetail.Cells(nI, 8).Text = Format(DBFOpen.GetDoubleData(SysVar.TOffSetTable, "Amount") * -1, "$###,###,##0.00")
                                    rDetail.Rows(nI).Style.Font = New Font("Times New Roman", 8, FontStyle.Bold)
                                    nI = nI + 1
                                Else
                                    ' Any other line type prints a note row with the transaction
                                    ' notes and adds the flipped amount to both the amount total
                                    ' and the grand total.
                                    If Not SysVar.TOffSetTable.Get("TransDate").IsNull Then rDetail.Cells(nI, 0).Text = Format(SysVar.TOffSetTable.Get("TransDate").Value, "MMM dd, yyyy")
                                    If DBFOpen.GetStrData(SysVar.TOffSetTable, "TransType") = "Y" Then
                                        rDetail.Cells(nI, 1).Text = "Credit Note"
                                    Else
                                        rDetail.Cells(nI, 1).Text = "Debit Note"
                                    End If
                                    rDetail.Cells(nI, 2).Text = " "
                                    rDetail.Cells(nI, 3).Text = DBFOpen.GetStrData(SysVar.TTransTable, "Notes").ToString.Trim
                                    nGrid = nGrid + ReturnLinesToAdd(DBFOpen.GetStrData(SysVar.TTransTable, "Notes").ToString.Trim)
                                    rDetail.Cells(nI, 8).Text = Format(DBFOpen.GetDoubleData(SysVar.TOffSetTable, "Amount") * -1, "$###,###,##0.00")
                                    nDoll = 0
                                    nDoll = DBFOpen.GetDoubleData(SysVar.TOffSetTable, "Amount") * -1
                                    nAmt = nAmt + nDoll
                                    nTot = nTot + nDoll
                                    nGst = Math.Round(nGst, 2)
                                    nTot = Math.Round(nTot, 2)
                                    rDetail.Rows(nI).Style.Font = New Font("Times New Roman", 8, FontStyle.Bold)
                                    nI = nI + 1
                                End If
                                SysVar.TOffSetTable.Next()
                            Loop
                        End If
                    End If
                    SysVar.TTransTable.Next()
                Loop
            End If
            SysVar.TInvDetTable.Next()
        Loop
        ' After the detail lines, notes not tied to a detail line (InvDetId of 0) are listed, with
        ' the same GST, FSC, APP and other handling as above.
        SysVar.TTransTable.ActiveIndex = "TRANS_INVOICE"
        If SysVar.TTransTable.Find("INVOICE:" & CStr(nInvNum), "TRANS_INVOICE", False, False) Then
            Do While DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice") = nInvNum And Not SysVar.TTransTable.EndOfTable()
                If (DBFOpen.GetStrData(SysVar.TTransTable, "TransType") = "X" Or DBFOpen.GetStrData(SysVar.TTransTable, "TransType") = "Y") AndAlso DBFOpen.GetInt64Data(SysVar.TTransTable, "InvDetId") = 0 Then
                    If SysVar.TOffSetTable.Find("TRANSNO:" & CStr(DBFOpen.GetInt64Data(SysVar.TTransTable, "TransNo")), "OFFSET_TRANSNO", False, False) Then
                        Do While DBFOpen.GetInt64Data(SysVar.TOffSetTable, "TransNo") = DBFOpen.GetInt64Data(SysVar.TTransTable, "TransNo") And Not SysVar.TOffSetTable.EndOfTable()
                            If DBFOpen.GetStrData(SysVar.TOffSetTable, "LineType").ToString.Trim = "GST" Then
                                nDoll = DBFOpen.GetDoubleData(SysVar.TOffSetTable, "Amount") * -1
                                nGst = nGst + nDoll
                                nTot = nTot + nDoll
                                nGst = Math.Round(nGst, 2)
                                nTot = Math.Round(nTot, 2)
                            ElseIf DBFOpen.GetStrData(SysVar.TOffSetTable, "LineType").ToString.Trim = "FSC" Then
                                nDoll = DBFOpen.GetDoubleData(SysVar.TOffSetTable, "Amount") * -1
                                nFsAmt = nFsAmt + nDoll
                                nTot = nTot + nDoll
                                nFsAmt = Math.Round(nFsAmt, 2)
                                nTot = Math.Round(nTot, 2)
                            ElseIf DBFOpen.GetStrData(SysVar.TOffSetTable, "LineType").ToString.Trim = "APP" Then
                                nDoll = DBFOpen.GetDoubleData(SysVar.TOffSetTable, "Amount") * -1
                                nApptChg = nApptChg + nDoll
                                nTot = nTot + nDoll
                                nApptChg = Math.Round(nApptChg, 2)
                                nTot = Math.Round(nTot, 2)
                                If Not SysVar.TOffSetTable.Get("TransDate").IsNull Then rDetail.Cells(nI, 0).Text = Format(SysVar.TOffSetTable.Get("TransDate").Value, "MMM dd, yyyy")
                                If DBFOpen.GetStrData(SysVar.TOffSetTable, "TransType") = "Y" Then
                                    rDetail.Cells(nI, 1).Text = "Credit Note"
                                Else
                                    rDetail.Cells(nI, 1).Text = "Debit Note"
                                End If
                                rDetail.Cells(nI, 2).Text = " "
                                rDetail.Cells(nI, 3).Text = DBFOpen.GetStrData(SysVar.TTransTable, "Notes").ToString.Trim
                                nGrid = nGrid + ReturnLinesToAdd(DBFOpen.GetStrData(SysVar.TTransTable, "Notes").ToString.Trim)
                                rDetail.Cells(nI, 8).Text = Format(DBFOpen.GetDoubleData(SysVar.TOffSetTable, "Amount") * -1, "$###,###,##0.00")
                                rDetail.Rows(nI).Style.Font = New Font("Times New Roman", 8, FontStyle.Bold)
                                nI = nI + 1
                            Else
                                If Not SysVar.TOffSetTable.Get("TransDate").IsNull Then rDetail.Cells(nI, 0).Text = Format(SysVar.TOffSetTable.Get("TransDate").Value, "MMM dd, yyyy")
                                If DBFOpen.GetStrData(SysVar.TOffSetTable, "TransType") = "Y" Then
                                    rDetail.Cells(nI, 1).Text = "Credit Note"
                                Else
                                    rDetail.Cells(nI, 1).Text = "Debit Note"
                                End If
                                rDetail.Cells(nI, 2).Text = " "
                                rDetail.Cells(nI, 3).Text = DBFOpen.GetStrData(SysVar.TTransTable, "Notes").ToString.Trim
                                nGrid = nGrid + ReturnLinesToAdd(DBFOpen.GetStrData(SysVar.TTransTable, "Notes").ToString.Trim)
                                rDetail.Cells(nI, 8).Text = Format(DBFOpen.GetDoubleData(SysVar.TOffSetTable, "Amount") * -1, "$###,###,##0.00")
                                nDoll = 0
                                nDoll = DBFOpen.GetDoubleData(SysVar.TOffSetTable, "Amount") * -1
                                nAmt = nAmt + nDoll
                                nTot = nTot + nDoll
                                nAmt = Math.Round(nAmt, 2)
                                nTot = Math.Round(nTot, 2)
                                rDetail.Rows(nI).Style.Font = New Font("Times New Roman", 8, FontStyle.Bold)
                                nI = nI + 1
                            End If
                            SysVar.TOffSetTable.Next()
                        Loop
                    End If
                End If
                SysVar.TTransTable.Next()
            Loop
        End If
        ' Blank cells are written up to row 19 so the grid has at least 20 rows and a short
        ' invoice still fills a fixed height. With 5 rows used (nI = 6), rows 6 to 19 are padded;
        ' a longer grid is left as it is.
        If nI <= 19 Then
            For nI = nI To 19
                rDetail.Cells(nI, 1).Text = " "
            Next
        End If
        nI = 0
        nGrid = 0
        J = 0
        cJobNo = Nothing
        cCust = Nothing
        Return rDetail
    End Function

    ''' <summary>
    ''' Fills the general detail grid. It follows the same row logic as FillPartsDetail but has unit
    ''' and booking columns instead of a reference column, no per-line total column, description in
    ''' column 4, and line counts estimated with the 8 pt ReturnLinesToAdd2.
    ''' </summary>
    Private Function FillInvDetail(ByVal rDetail As C1.C1Preview.RenderTable) As C1.C1Preview.RenderTable
        rDetail.CellStyle.Padding.All = "1mm"
        rDetail.Style.FontSize = 9
        rDetail.RowGroups(0, 1).PageHeader = True
        rDetail.Rows(0).Style.TextColor = Color.Black
        rDetail.Rows(0).Style.BackColor = Color.LightGray
        ' Columns: date, container, unit, booking, description, job, R/F, F/S and amount; only the
        ' last three are right-aligned.
        rDetail.Cols(0).Width = 0.8
        rDetail.Cols(1).Width = 0.9
        rDetail.Cols(2).Width = 0.5
        rDetail.Cols(3).Width = 1
        rDetail.Cols(4).Width = 2
        rDetail.Cols(5).Width = 0.5
        rDetail.Cols(6).Width = 0.5
        rDetail.Cols(7).Width = 0.5
        rDetail.Cols(8).Width = 0.8
        rDetail.Cols(6).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        rDetail.Cols(7).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        rDetail.Cols(8).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        rDetail.Cells(0, 0).Text = "DATE"
        rDetail.Cells(0, 1).Text = "CONTAINER"
        rDetail.Cells(0, 2).Text = "UNIT"
        rDetail.Cells(0, 3).Text = "BOOKING"
        rDetail.Cells(0, 4).Text = "DESCRIPTION"
        rDetail.Cells(0, 5).Text = "JOB #"
        rDetail.Cells(0, 6).Text = "R/F"
        rDetail.Cells(0, 7).Text = "F/S"
        rDetail.Cells(0, 8).Text = "AMOUNT"
        rDetail.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        rDetail.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)
        rDetail.Rows(0).Style.FontBold = True
        rDetail.Cols(4).Style.WordWrap = True
        Dim nI As Integer = 0
        Dim nGrid As Integer = 0
        Dim cJobNo As String
        Dim J As Long = 0
        Dim cCust As String
        Me.cCustComm = " "
        Me.cInvComm = ""
        Me.nAmt = 0
        Me.nGst = 0
        Me.nTot = 0
        Me.nDoll = 0
        Me.nFsAmt = 0
        Me.nFsPer = 0
        Me.nApptChg = 0
        Me.nOtherCharge = 0
        SysVar.TSysValueTable.First()
        cCustComm = ""
        cInvComm = ""
        cCust = ""
        If SysVar.TInvoiceTable.Find("INVOICE:" & CStr(Me.nInvNum), "INVOICE_INVOICE", False, False) Then
            Me.cInvComm = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Remarks").ToString.Trim
            cCust = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Code").ToString
            If SysVar.TCustomerTable.Find("CUST_CODE:" & SysFunc.PrepareStr(cCust.ToString), "CUSTOMER_CUSTCODE", False, False) Then Me.cCustComm = DBFOpen.GetStrData(SysVar.TCustomerTable, "InvComment").ToString.Trim
        End If
        nI = 1
        rDetail.Cols(4).Style.WordWrap = True
        SysVar.TInvDetTable.ActiveIndex = "INVDET_INVBOL"
        SysVar.TInvDetTable.Find("INVOICE:" & CStr(Me.nInvNum), "INVDET_INVBOL", True, False)
        Do While DBFOpen.GetInt64Data(SysVar.TInvDetTable, "Invoice") = nInvNum And Not SysVar.TInvDetTable.EndOfTable()
            nAmt = nAmt + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Amount")
            nGst = nGst + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Gst")
            nTot = nTot + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Total")
            nFsAmt = nFsAmt + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "FsAmt")
            nOtherCharge = nOtherCharge + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "OtherCharges")
            nApptChg = nApptChg + DBFOpen.GetDoubleData(SysVar.TInvDetTable, "ApptCharge")
            nAmt = Math.Round(nAmt, 2)
            nGst = Math.Round(nGst, 2)
            nTot = Math.Round(nTot, 2)
            nFsAmt = Math.Round(nFsAmt, 2)
            nApptChg = Math.Round(nApptChg, 2)
            nOtherCharge = Math.Round(nOtherCharge, 2)
            If DBFOpen.GetDoubleData(SysVar.TInvDetTable, "FsPer") > 0 Then Me.nFsPer = DBFOpen.GetDoubleData(SysVar.TInvDetTable, "FsPer")
            cJobNo = DBFOpen.GetStrData(SysVar.TInvDetTable, "JobNo").ToString
            If cJobNo.ToString.Trim.Length = 0 Then
                If Not SysVar.TInvDetTable.Get("BolDate").IsNull Then rDetail.Cells(nI, 0).Text = Format(SysVar.TInvDetTable.Get("BOLDATE").Value, "MMM dd, yyyy")
                rDetail.Cells(nI, 1).Text = DBFOpen.GetStrData(SysVar.TInvDetTable, "BolNumber").ToString.Trim
                ' Lines without a job number have no unit, so column 2 stays empty on their row.
                rDetail.Cells(nI, 3).Text = DBFOpen.GetStrData(SysVar.TInvDetTable, "Booking").ToString.Trim
                rDetail.Cells(nI, 4).Text = DBFOpen.GetStrData(SysVar.TInvDetTable, "Description").ToString.Trim
                nGrid = nGrid + ReturnLinesToAdd2(DBFOpen.GetStrData(SysVar.TInvDetTable, "Description").ToString.Trim)
                rDetail.Cells(nI, 5).Text = DBFOpen.GetStrData(SysVar.TInvDetTable, "JobNo").ToString.Trim
                If DBFOpen.GetDoubleData(SysVar.TInvDetTable, "ApptCharge") <> 0 Then rDetail.Cells(nI, 6).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvDetTable, "ApptCharge"), "$##,##0.00")
                If DBFOpen.GetDoubleData(SysVar.TInvDetTable, "FsAmt") <> 0 Then rDetail.Cells(nI, 7).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvDetTable, "FsAmt"), "$##,##0.00")
                rDetail.Cells(nI, 8).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Amount"), "$#,###,##0.00")
                rDetail.Rows(nI).Style.Font = New Font("Times New Roman", 8, FontStyle.Bold)
                nI = nI + 1
                If DBFOpen.GetStrData(SysVar.TInvDetTable, "Container2").ToString.Trim.Length > 0 Then
                    rDetail.Cells(nI, 1).Text = DBFOpen.GetStrData(SysVar.TInvDetTable, "Container2").ToString.Trim
                    If DBFOpen.GetDoubleData(SysVar.TInvDetTable, "OtherCharges") <> 0 Then
                        rDetail.Cells(nI, 4).Text = "Other Charges"
                        rDetail.Cells(nI, 6).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvDetTable, "OtherCharges"), "$##,##0.00")
                    End If
                    rDetail.Rows(nI).Style.Font = New Font("Times New Roman", 8, FontStyle.Regular)
                    nI = nI + 1
                Else
                    If DBFOpen.GetDoubleData(SysVar.TInvDetTable, "OtherCharges") <> 0 Then
                        rDetail.Cells(nI, 4).Text = "Other Charges"
                        rDetail.Cells(nI, 6).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvDetTable, "OtherCharges"), "$##,##0.00")
                    End If
                    rDetail.Rows(nI).Style.Font = New Font("Times New Roman", 8, FontStyle.Regular)
                    nI = nI + 1
                End If
            Else
                If Mid(cJobNo.ToString, 1, 1) = "J" Then
                    If Not SysVar.TInvDetTable.Get("JobDate").IsNull Then rDetail.Cells(nI, 0).Text = Format(SysVar.TInvDetTable.Get("JobDATE").Value, "MMM dd, yyyy")
                    rDetail.Cells(nI, 1).Text = DBFOpen.GetStrData(SysVar.TInvDetTable, "BolNumber").ToString.Trim
                    ' For "J" jobs the unit number comes from the first DrAmt record found for the
                    ' job number; if none is found the cell stays empty.
                    If SysVar.TDrAmtTable.Find("JOBNO:" & SysFunc.PrepareStr(cJobNo.ToString), "DRAMT_JOBNO", False, False) Then
                        rDetail.Cells(nI, 2).Text = DBFOpen.GetStrData(SysVar.TDrAmtTable, "UnitNo").ToString.Trim
                    End If
                    rDetail.Cells(nI, 3).Text = DBFOpen.GetStrData(SysVar.TInvDetTable, "Booking").ToString.Trim
                    rDetail.Cells(nI, 4).Text = DBFOpen.GetStrData(SysVar.TInvDetTable, "Description").ToString.Trim
                    nGrid = nGrid + ReturnLinesToAdd2(DBFOpen.GetStrData(SysVar.TInvDetTable, "Description").ToString.Trim)
                    rDetail.Cells(nI, 5).Text = DBFOpen.GetStrData(SysVar.TInvDetTable, "JobNo").ToString.Trim
                    If DBFOpen.GetDoubleData(SysVar.TInvDetTable, "ApptCharge") <> 0 Then rDetail.Cells(nI, 6).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvDetTable, "ApptCharge"), "$##,##0.00")
                    If DBFOpen.GetDoubleData(SysVar.TInvDetTable, "FsAmt") <> 0 Then rDetail.Cells(nI, 7).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvDetTable, "FsAmt"), "$##,##0.00")
                    rDetail.Cells(nI, 8).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Amount"), "$#,###,##0.00")
                    rDetail.Rows(nI).Style.Font = New Font("Times New Roman", 8, FontStyle.Bold)
                    nI = nI + 1
                    If DBFOpen.GetStrData(SysVar.TInvDetTable, "Container2").ToString.Trim.Length > 0 Then
                        rDetail.Cells(nI, 1).Text = DBFOpen.GetStrData(SysVar.TInvDetTable, "Container2").ToString.Trim
                        If DBFOpen.GetDoubleData(SysVar.TInvDetTable, "OtherCharges") <> 0 Then
                            rDetail.Cells(nI, 4).Text = "Other Charges"
                            rDetail.Cells(nI, 6).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvDetTable, "OtherCharges"), "$##,##0.00")
                        End If
                        rDetail.Rows(nI).Style.Font = New Font("Times New Roman", 8, FontStyle.Regular)
                        nI = nI + 1
                    Else
                        If DBFOpen.GetDoubleData(SysVar.TInvDetTable, "OtherCharges") <> 0 Then
                            rDetail.Cells(nI, 4).Text = "Other Charges"
                            rDetail.Cells(nI, 6).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvDetTable, "OtherCharges"), "$##,##0.00")
                        End If
                        rDetail.Rows(nI).Style.Font = New Font("Times New Roman", 8, FontStyle.Regular)
                        nI = nI + 1
                    End If
                End If
                ' Hourly lines follow the same pattern as in FillPartsDetail, followed by their
                ' job detail rows.
                If Mid(cJobNo.ToString, 1, 1) = "H" Then
                    If Not SysVar.TInvDetTable.Get("BolDate").IsNull Then rDetail.Cells(nI, 0).Text = Format(SysVar.TInvDetTable.Get("BolDATE").Value, "MMM dd, yyyy")
                    rDetail.Cells(nI, 1).Text = "Hrs: " & Format(DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Hours"), "###,##0.00") & "  @  " & Format(DBFOpen.GetDoubleData(SysVar.TInvDetTable, "HourRate"), "$#,###,##0.00")
                    rDetail.Cells(nI, 3).Text = DBFOpen.GetStrData(SysVar.TInvDetTable, "Booking").ToString.Trim
                    rDetail.Cells(nI, 4).Text = DBFOpen.GetStrData(SysVar.TInvDetTable, "Description").ToString.Trim
                    nGrid = nGrid + ReturnLinesToAdd2(DBFOpen.GetStrData(SysVar.TInvDetTable, "Description").ToString.Trim)
                    rDetail.Cells(nI, 5).Text = DBFOpen.GetStrData(SysVar.TInvDetTable, "JobNo").ToString.Trim
                    If DBFOpen.GetDoubleData(SysVar.TInvDetTable, "ApptCharge") <> 0 Then rDetail.Cells(nI, 6).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvDetTable, "ApptCharge"), "$##,##0.00")
                    If DBFOpen.GetDoubleData(SysVar.TInvDetTable, "FsAmt") <> 0 Then rDetail.Cells(nI, 7).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvDetTable, "FsAmt"), "$##,##0.00")
                    rDetail.Cells(nI, 8).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvDetTable, "Amount"), "$#,###,##0.00")
                    rDetail.Rows(nI).Style.Font = New Font("Times New Roman", 8, FontStyle.Bold)
                    nI = nI + 1
                    If DBFOpen.GetDoubleData(SysVar.TInvDetTable, "OtherCharges") <> 0 Then
                        rDetail.Cells(nI, 4).Text = "Other Charges"
                        rDetail.Cells(nI, 6).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvDetTable, "OtherCharges"), "$##,##0.00")
                        rDetail.Rows(nI).Style.Font = New Font("Times New Roman", 8, FontStyle.Regular)
                        nI = nI + 1
                    End If
                    J = DBFOpen.GetInt64Data(SysVar.TInvDetTable, "InvDetId")
                    SysVar.TJobDetTable.ActiveIndex = "JOBDET_INVDETID"
                    If SysVar.TJobDetTable.Find("INVDETID:" & CStr(J), "JOBDET_INVDETID", False, False) Then
                        Do While DBFOpen.GetInt64Data(SysVar.TJobDetTable, "InvDetId") = J And Not SysVar.TJobDetTable.EndOfTable()
                            If Not SysVar.TJobDetTable.Get("DrDate").IsNull Then rDetail.Cells(nI, 0).Text = Format(SysVar.TJobDetTable.Get("DrDate").Value, "MMM dd, yyyy")
                            rDetail.Cells(nI, 1).Text = DBFOpen.GetStrData(SysVar.TJobDetTable, "Container").ToString.Trim
                            rDetail.Cells(nI, 3).Text = DBFOpen.GetStrData(SysVar.TJobDetTable, "Booking").ToString.Trim
                            rDetail.Cells(nI, 4).Text = " "
                            rDetail.Cells(nI, 5).Text = DBFOpen.GetStrData(SysVar.TJobDetTable, "JobNo").ToString.Trim
                            rDetail.Cells(nI, 6).Text = " "
                            rDetail.Cells(nI, 7).Text = " "
                            rDetail.Cells(nI, 8).Text = " "
                            rDetail.Rows(nI).Style.Font = New Font("Times New Roman", 8, FontStyle.Regular)
                            nI = nI + 1
                            If DBFOpen.GetStrData(SysVar.TJobDetTable, "Container2").ToString.Trim.Length > 0 Then
                                rDetail.Cells(nI, 1).Text = DBFOpen.GetStrData(SysVar.TJobDetTable, "Container2").ToString.Trim
                                rDetail.Rows(nI).Style.Font = New Font("Times New Roman", 8, FontStyle.Regular)
                                nI = nI + 1
                            End If
                            SysVar.TJobDetTable.Next()
                        Loop
                    End If
                End If
            End If
            ' Notes tied to this detail line are found by rescanning the invoice's transactions,
            ' as in FillPartsDetail.
            SysVar.TTransTable.ActiveIndex = "TRANS_INVOICE"
            If SysVar.TTransTable.Find("INVOICE:" & CStr(nInvNum), "TRANS_INVOICE", False, False) Then
                Do While DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice") = nInvNum And Not SysVar.TTransTable.EndOfTable()
                    If (DBFOpen.GetStrData(SysVar.TTransTable, "TransType") = "X" Or DBFOpen.GetStrData(SysVar.TTransTable, "TransType") = "Y") AndAlso DBFOpen.GetInt64Data(SysVar.TTransTable, "InvDetId") = DBFOpen.GetInt64Data(SysVar.TInvDetTable, "InvDetId") Then
                        If SysVar.TOffSetTable.Find("TRANSNO:" & CStr(DBFOpen.GetInt64Data(SysVar.TTransTable, "TransNo")), "OFFSET_TRANSNO", False, False) Then
                            Do While DBFOpen.GetInt64Data(SysVar.TOffSetTable, "TransNo") = DBFOpen.GetInt64Data(SysVar.TTransTable, "TransNo") And Not SysVar.TOffSetTable.EndOfTable()
                                If DBFOpen.GetStrData(SysVar.TOffSetTable, "LineType").ToString.Trim = "GST" Then
                                    nDoll = DBFOpen.GetDoubleData(SysVar.TOffSetTable, "Amount") * -1
                                    nGst = nGst + nDoll
                                    nTot = nTot + nDoll
                                    nGst = Math.Round(nGst, 2)
                                    nTot = Math.Round(nTot, 2)
                                ElseIf DBFOpen.GetStrData(SysVar.TOffSetTable, "LineType").ToString.Trim = "FSC" Then
                                    nDoll = DBFOpen.GetDoubleData(SysVar.TOffSetTable, "Amount") * -1
                                    nFsAmt = nFsAmt + nDoll
                                    nTot = nTot + nDoll
                                    nFsAmt = Math.Round(nFsAmt, 2)
                                    nTot = Math.Round(nTot, 2)
                                ElseIf DBFOpen.GetStrData(SysVar.TOffSetTable, "LineType").ToString.Trim = "APP" Then
                                    nDoll = DBFOpen.GetDoubleData(SysVar.TOffSetTable, "Amount") * -1
                                    nApptChg = nApptChg + nDoll
                                    nTot = nTot + nDoll
                                    nApptChg = Math.Round(nApptChg, 2)
                                    nTot = Math.Round(nTot, 2)
                                    If Not SysVar.TOffSetTable.Get("TransDate").IsNull Then rDetail.Cells(nI, 0).Text = Format(SysVar.TOffSetTable.Get("TransDate").Value, "MMM dd, yyyy")
                                    If DBFOpen.GetStrData(SysVar.TOffSetTable, "TransType") = "Y" Then
                                        rDetail.Cells(nI, 1).Text = "Credit Note"
                                    Else
                                        rDetail.Cells(nI, 1).Text = "Debit Note"
                                    End If
                                    rDetail.Cells(nI, 2).Text = " "
                                    rDetail.Cells(nI, 4).Text = DBFOpen.GetStrData(SysVar.TTransTable, "Notes").ToString.Trim
                                    nGrid = nGrid + ReturnLinesToAdd2(DBFOpen.GetStrData(SysVar.TTransTable, "Notes").ToString.Trim)
                                    rDetail.Cells(nI, 8).Text = Format(DBFOpen.GetDoubleData(SysVar.TOffSetTable, "Amount") * -1, "$#,###,##0.00")
                                    nI = nI + 1
                                Else
                                    If Not SysVar.TOffSetTable.Get("TransDate").IsNull Then rDetail.Cells(nI, 0).Text = Format(SysVar.TOffSetTable.Get("TransDate").Value, "MMM dd, yyyy")
                                    If DBFOpen.GetStrData(SysVar.TOffSetTable, "TransType") = "Y" Then
                                        rDetail.Cells(nI, 1).Text = "Credit Note"
                                    Else
                                        rDetail.Cells(nI, 1).Text = "Debit Note"
                                    End If
                                    rDetail.Cells(nI, 2).Text = " "
                                    rDetail.Cells(nI, 4).Text = DBFOpen.GetStrData(SysVar.TTransTable, "Notes").ToString.Trim
                                    nGrid = nGrid + ReturnLinesToAdd2(DBFOpen.GetStrData(SysVar.TTransTable, "Notes").ToString.Trim)
                                    rDetail.Cells(nI, 8).Text = Format(DBFOpen.GetDoubleData(SysVar.TOffSetTable, "Amount") * -1, "$#,###,##0.00")
                                    nDoll = 0
                                    nDoll = DBFOpen.GetDoubleData(SysVar.TOffSetTable, "Amount") * -1
                                    nAmt = nAmt + nDoll
                                    nTot = nTot + nDoll
                                    nGst = Math.Round(nGst, 2)
                                    nTot = Math.Round(nTot, 2)
                                    rDetail.Rows(nI).Style.Font = New Font("Times New Roman", 8, FontStyle.Bold)
                                    nI = nI + 1
                                End If
                                SysVar.TOffSetTable.Next()
                            Loop
                        End If
                    End If
                    SysVar.TTransTable.Next()
                Loop
            End If
            SysVar.TInvDetTable.Next()
        Loop
        ' Invoice-level notes, those with InvDetId 0, are printed after all detail lines.
        SysVar.TTransTable.ActiveIndex = "TRANS_INVOICE"
        If SysVar.TTransTable.Find("INVOICE:" & CStr(nInvNum), "TRANS_INVOICE", False, False) Then
            Do While DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice") = nInvNum And Not SysVar.TTransTable.EndOfTable()
                If (DBFOpen.GetStrData(SysVar.TTransTable, "TransType") = "X" Or DBFOpen.GetStrData(SysVar.TTransTable, "TransType") = "Y") AndAlso DBFOpen.GetInt64Data(SysVar.TTransTable, "InvDetId") = 0 Then
                    If SysVar.TOffSetTable.Find("TRANSNO:" & CStr(DBFOpen.GetInt64Data(SysVar.TTransTable, "TransNo")), "OFFSET_TRANSNO", False, False) Then
                        Do While DBFOpen.GetInt64Data(SysVar.TOffSetTable, "TransNo") = DBFOpen.GetInt64Data(SysVar.TTransTable, "TransNo") And Not SysVar.TOffSetTable.EndOfTable()
                            If DBFOpen.GetStrData(SysVar.TOffSetTable, "LineType").ToString.Trim = "GST" Then
                                nDoll = DBFOpen.GetDoubleData(SysVar.TOffSetTable, "Amount") * -1
                                nGst = nGst + nDoll
                                nTot = nTot + nDoll
                                nGst = Math.Round(nGst, 2)
                                nTot = Math.Round(nTot, 2)
                            ElseIf DBFOpen.GetStrData(SysVar.TOffSetTable, "LineType").ToString.Trim = "FSC" Then
                                nDoll = DBFOpen.GetDoubleData(SysVar.TOffSetTable, "Amount") * -1
                                nFsAmt = nFsAmt + nDoll
                                nTot = nTot + nDoll
                                nFsAmt = Math.Round(nFsAmt, 2)
                                nTot = Math.Round(nTot, 2)
                            ElseIf DBFOpen.GetStrData(SysVar.TOffSetTable, "LineType").ToString.Trim = "APP" Then
                                nDoll = DBFOpen.GetDoubleData(SysVar.TOffSetTable, "Amount") * -1
                                nApptChg = nApptChg + nDoll
                                nTot = nTot + nDoll
                                nApptChg = Math.Round(nApptChg, 2)
                                nTot = Math.Round(nTot, 2)
                                If Not SysVar.TOffSetTable.Get("TransDate").IsNull Then rDetail.Cells(nI, 0).Text = Format(SysVar.TOffSetTable.Get("TransDate").Value, "MMM dd, yyyy")
                                If DBFOpen.GetStrData(SysVar.TOffSetTable, "TransType") = "Y" Then
                                    rDetail.Cells(nI, 1).Text = "Credit Note"
                                Else
                                    rDetail.Cells(nI, 1).Text = "Debit Note"
                                End If
                                rDetail.Cells(nI, 2).Text = " "
                                rDetail.Cells(nI, 4).Text = DBFOpen.GetStrData(SysVar.TTransTable, "Notes").ToString.Trim
                                nGrid = nGrid + ReturnLinesToAdd2(DBFOpen.GetStrData(SysVar.TTransTable, "Notes").ToString.Trim)
                                rDetail.Cells(nI, 8).Text = Format(DBFOpen.GetDoubleData(SysVar.TOffSetTable, "Amount") * -1, "$#,###,##0.00")
                                nI = nI + 1
                            Else
                                If Not SysVar.TOffSetTable.Get("TransDate").IsNull Then rDetail.Cells(nI, 0).Text = Format(SysVar.TOffSetTable.Get("TransDate").Value, "MMM dd, yyyy")
                                If DBFOpen.GetStrData(SysVar.TOffSetTable, "TransType") = "Y" Then
                                    rDetail.Cells(nI, 1).Text = "Credit Note"
                                Else
                                    rDetail.Cells(nI, 1).Text = "Debit Note"
                                End If
                                rDetail.Cells(nI, 2).Text = " "
                                rDetail.Cells(nI, 4).Text = DBFOpen.GetStrData(SysVar.TTransTable, "Notes").ToString.Trim
                                nGrid = nGrid + ReturnLinesToAdd2(DBFOpen.GetStrData(SysVar.TTransTable, "Notes").ToString.Trim)
                                rDetail.Cells(nI, 8).Text = Format(DBFOpen.GetDoubleData(SysVar.TOffSetTable, "Amount") * -1, "$#,###,##0.00")
                                nDoll = 0
                                nDoll = DBFOpen.GetDoubleData(SysVar.TOffSetTable, "Amount") * -1
                                nAmt = nAmt + nDoll
                                nTot = nTot + nDoll
                                nAmt = Math.Round(nAmt, 2)
                                nTot = Math.Round(nTot, 2)
                                rDetail.Rows(nI).Style.Font = New Font("Times New Roman", 8, FontStyle.Bold)
                                nI = nI + 1
                            End If
                            SysVar.TOffSetTable.Next()
                        Loop
                    End If
                End If
                SysVar.TTransTable.Next()
            Loop
        End If
        ' Pads the grid to at least 20 rows, as in FillPartsDetail.
        If nI <= 19 Then
            For nI = nI To 19
                rDetail.Cells(nI, 1).Text = " "
            Next
        End If
        nI = 0
        nGrid = 0
        J = 0
        cJobNo = Nothing
        cCust = Nothing
        Return rDetail
    End Function

    ''' <summary>
    ''' Builds the bill-to block: a blank first row, a row of up to six address lines from the
    ''' customer linked to the current invoice, and a bottom-aligned row with phone and contact.
    ''' </summary>
    Private Function FillCustInfo(ByVal rCust As C1.C1Preview.RenderTable) As C1.C1Preview.RenderTable
        Dim LCust(6) As String
        Dim sPh As String = ""
        Dim sCont As String = ""
        Dim cCustCode As String = ""
        Dim sCityProv As String = ""
        Dim nJ As Integer = 1
        ' LCust is used from index 1 to 6; index 0 stays unused. Clearing it means a missing
        ' invoice or customer prints blank lines instead of failing.
        For nJ = 1 To 6
            LCust(nJ) = ""
        Next
        If SysVar.TInvoiceTable.Find("INVOICE:" & CStr(Me.nInvNum), "INVOICE_INVOICE", False, False) Then
            cCustCode = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Code").ToString
            If SysVar.TCustomerTable.Find("CUST_CODE:" & SysFunc.PrepareStr(cCustCode.ToString), "CUSTOMER_CUSTCODE", False, False) Then
                nJ = 1
                LCust(nJ) = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
                nJ = nJ + 1
                LCust(nJ) = DBFOpen.GetStrData(SysVar.TCustomerTable, "Addr1").ToString.Trim
                nJ = nJ + 1
                ' Lines are packed upward, so an empty Addr2 or city line leaves no gap. Company,
                ' Addr1 and the city line would fill indexes 1 to 3 with 4 to 6 blank.
                If DBFOpen.GetStrData(SysVar.TCustomerTable, "Addr2").ToString.Trim.Length > 0 Then
                    LCust(nJ) = DBFOpen.GetStrData(SysVar.TCustomerTable, "Addr2").ToString.Trim
                    nJ = nJ + 1
                End If
                sCityProv = SysFunc.CityProv(DBFOpen.GetStrData(SysVar.TCustomerTable, "City").ToString, DBFOpen.GetStrData(SysVar.TCustomerTable, "Province").ToString, DBFOpen.GetStrData(SysVar.TCustomerTable, "PostalCode").ToString)
                ' A city line of one character or less is treated as empty.
                If sCityProv.ToString.Trim.Length > 1 Then
                    LCust(nJ) = sCityProv.ToString
                    nJ = nJ + 1
                End If
                sPh = SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TCustomerTable, "Phone").ToString)
                sCont = DBFOpen.GetStrData(SysVar.TCustomerTable, "Contact").ToString.Trim
            End If
        End If
        rCust.Cells(0, 0).Text = " "
        ' All six entries are joined with line breaks, so trailing blank entries still take up
        ' lines and keep the block a steady height.
        rCust.Cells(1, 0).Text = LCust(1).ToString & vbCrLf & LCust(2).ToString & vbCrLf & LCust(3).ToString & vbCrLf & LCust(4).ToString & vbCrLf & LCust(5).ToString & vbCrLf & LCust(6).ToString
        sCityProv = ""
        ' sCityProv is reused to build this block. The telephone line appears only when a phone
        ' number exists, while the "Attn:" line is always printed, even with an empty contact.
        If sPh.ToString.ToString.Trim.Length > 0 Then
            sCityProv = "Telephone: " & sPh.ToString.Trim & vbCrLf
        End If
        sCityProv = sCityProv.ToString & "Attn: " & sCont.ToString.Trim & vbCrLf & vbCrLf
        rCust.Cells(2, 0).Text = sCityProv.ToString
        rCust.Cells(2, 0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Bottom
        rCust.Style.FontBold = True
        rCust.Style.TextColor = Color.Black
        LCust = Nothing
        sPh = Nothing
        sCont = Nothing
        nJ = Nothing
        sCityProv = Nothing
        cCustCode = Nothing
        Return rCust
    End Function

    ''' <summary>
    ''' Fills a two-column label and value table with invoice date, due date, tax number and
    ''' currency, with blank spacer rows between them. It reads the dates from whatever invoice
    ''' record is current, which MakeBody arranges by calling FillCustInfo first.
    ''' </summary>
    Private Function FillInvoiceInfo(ByVal vInfo As C1.C1Preview.RenderTable) As C1.C1Preview.RenderTable
        vInfo.Cols(0).Size = "50%"
        vInfo.Cols(1).Size = "50%"
        vInfo.Style.MeasureTrailingSpaces = True
        vInfo.Cols(1).CellStyle.Padding.Left = "3mm"
        vInfo.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        vInfo.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        vInfo.Cols(0).Style.FontBold = True
        vInfo.Cells(0, 0).Text = " "
        vInfo.Cells(1, 0).Text = "INVOICE DATE: "
        ' A null date prints as a single space so the row keeps its height.
        If SysVar.TInvoiceTable.Get("InvDate").IsNull Then
            vInfo.Cells(1, 1).Text = " "
        Else
            vInfo.Cells(1, 1).Text = Format(SysVar.TInvoiceTable.Get("InvDate").Value, "MMM dd, yyyy")
        End If
        vInfo.Cells(2, 0).Text = "DUE DATE: "
        If SysVar.TInvoiceTable.Get("DueDate").IsNull Then
            vInfo.Cells(2, 1).Text = " "
        Else
            vInfo.Cells(2, 1).Text = Format(SysVar.TInvoiceTable.Get("DueDate").Value, "MMM dd, yyyy")
        End If
        vInfo.Cells(3, 0).Text = " "
        vInfo.Cells(3, 1).Text = " "
        ' The tax label depends on the invoice date, and the tax number comes from the current
        ' system-value record.
        vInfo.Cells(4, 0).Text = SysFunc.GetTaxText("GST", Me.dInvDate.Date).ToString.Trim & " #: "
        vInfo.Cells(4, 1).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "GstNumber").ToString.Trim
        vInfo.Cells(5, 0).Text = " "
        vInfo.Cells(5, 1).Text = " "
        ' The invoice is found again before the currency is read, so the currency comes from this
        ' invoice even if another lookup moved the cursor.
        SysVar.TInvoiceTable.Find("INVOICE:" & CStr(Me.nInvNum), "INVOICE_INVOICE", False, False)
        vInfo.Cells(6, 0).Text = "CURRENCY: "
        vInfo.Cells(6, 1).Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "CURRENCY").ToString
        vInfo.Cells(7, 0).Text = " "
        vInfo.Cells(7, 1).Text = " "
        vInfo.Style.FontBold = True
        vInfo.Style.FontSize = 10
        vInfo.Style.TextColor = Color.Black
        Return vInfo
    End Function

    ''' <summary>
    ''' Lists the totals gathered by the detail fillers, adding rows only for non-zero other
    ''' charges, fuel surcharge and reservation fee. With other charges and reservation fee at 0 and
    ''' a fuel surcharge present, the rows are Amount, Sub-Total, tax, Fuel Surcharge, Total and
    ''' Balance Due.
    ''' </summary>
    Private Function FillTotals(ByVal rTot As C1.C1Preview.RenderTable) As C1.C1Preview.RenderTable
        Dim nRow As Integer = 0
        rTot.Style.FontBold = True
        rTot.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        rTot.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        rTot.CellStyle.Padding.All = "1mm"
        rTot.Cols(0).CellStyle.Padding.Left = "15mm"
        rTot.Cols(0).CellStyle.Padding.Right = "5mm"
        rTot.Cols(1).CellStyle.Padding.Left = "15mm"
        rTot.Cells(0, 0).Text = "Amount: "
        rTot.Cells(0, 1).Text = Format(nAmt, "$###,###,##0.00")
        ' nRow tracks the next free row, so optional lines never leave gaps.
        nRow = 1
        If nOtherCharge <> 0 Then
            rTot.Cells(1, 0).Text = "Other Charges: "
            rTot.Cells(1, 1).Text = Format(nOtherCharge, "$###,###,##0.00")
            nRow = 2
        End If
        rTot.Cells(nRow, 0).Text = "Sub-Total: "
        ' Sub-total is amount plus other charges; for example 500.00 + 40.00 prints $540.00.
        rTot.Cells(nRow, 1).Text = Format(nAmt + nOtherCharge, "$###,###,##0.00")
        nRow = nRow + 1
        rTot.Cells(nRow, 0).Text = SysFunc.GetTaxText("GST", Me.dInvDate.Date).ToString.Trim & ": "
        rTot.Cells(nRow, 1).Text = Format(nGst, "$###,###,##0.00")
        nRow = nRow + 1
        If nFsAmt <> 0 Then
            ' The rate is stored as a fraction and shown as a percentage: 0.125 becomes "12.5".
            rTot.Cells(nRow, 0).Text = "Fuel Surcharge " & Format(nFsPer * 100, "###.##") & "%: - "
            rTot.Cells(nRow, 1).Text = Format(nFsAmt, "$###,###,##0.00")
            nRow = nRow + 1
        End If
        If nApptChg <> 0 Then
            rTot.Cells(nRow, 0).Text = "Reservation Fee: "
            rTot.Cells(nRow, 1).Text = Format(nApptChg, "$###,###,##0.00")
            nRow = nRow + 1
        End If
        ' Total and Balance Due both print nTot, which adds the detail lines' Total fields and the
        ' note adjustments; it is not recomputed from the rows above it.
        rTot.Cells(nRow, 0).Text = "Total: "
        rTot.Cells(nRow, 1).Text = Format(nTot, "$###,###,##0.00")
        nRow = nRow + 1
        SysVar.TInvoiceTable.Find("INVOICE:" & CStr(Me.nInvNum), "INVOICE_INVOICE", False, False)
        rTot.Cells(nRow, 0).Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "CURRENCY").ToString.Trim & " - Balance Due: "
        rTot.Cells(nRow, 1).Text = Format(nTot, "$###,###,##0.00")
        nRow = nRow + 1
        nRow = 0
        Return rTot
    End Function

    ''' <summary>
    ''' Builds the page header and installs it in Pdoc's page layout. The logo sits on the left
    ''' across four rows, the company name in the centre with address, phone and web lines below it,
    ''' and the invoice number on the right. It reads the current invoice and system-value records,
    ''' so callers position TInvoiceTable first.
    ''' </summary>
    Private Sub MakeHeader()
        Dim nL As Integer = 0
        Dim rHead As New C1.C1Preview.RenderTable(Pdoc)
        ' The header table is installed before it is filled; the layout holds the same object, so
        ' the later settings still show up in the header.
        Pdoc.PageLayout.PageHeader = rHead
        rHead.Style.Borders.Bottom = C1.C1Preview.LineDef.Default
        rHead.Style.Spacing.Bottom = ".5mm"
        rHead.Cols(0).SizingMode = TableSizingModeEnum.Fill
        rHead.Cols(1).SizingMode = TableSizingModeEnum.Fill
        rHead.Cols(2).SizingMode = TableSizingModeEnum.Fill
        rHead.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        rHead.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        rHead.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        rHead.Style.MeasureTrailingSpaces = True
        rHead.Cols(2).CellStyle.Padding.Left = "2mm"
        Dim cPath As String = SysFunc.ReturnUserDataPath.ToString
        Dim cLogo As New C1.C1Preview.RenderImage
        ' Image.FromFile throws when Logo.Bmp is missing from the user data folder. The image is
        ' copied into a bitmap and the loaded file is closed at once.
        Using imgLogo As System.Drawing.Image = System.Drawing.Image.FromFile(cPath.ToString & "Logo.Bmp")
            cLogo.Image = New System.Drawing.Bitmap(imgLogo)
        End Using
        cLogo.Height = "2.35cm"
        ' Rows 0 and 1 are marked as the table header; the logo spans four rows and the contact
        ' text spans three rows from row 1.
        rHead.RowGroups(0, 2).Header = C1.C1Preview.TableHeaderEnum.Top
        rHead.Cells(0, 0).RenderObject = cLogo
        rHead.Cells(0, 0).SpanRows = 4
        rHead.Cells(0, 1).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        rHead.Cells(0, 1).Style.TextColor = Color.Red
        rHead.Cells(0, 1).Style.FontSize = 18
        rHead.Cells(0, 1).Style.FontUnderline = True
        ' The number shown comes from the invoice table's current record, not from nInvNum, which
        ' is why PrHead finds each invoice before building its header.
        rHead.Cells(0, 2).Text = String.Format("No.: {0}", CStr(DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "Invoice")).ToString.Trim)
        rHead.Cells(0, 2).Style.TextColor = Color.Red
        rHead.Cells(0, 2).Style.FontSize = 16
        nL = 1
        Dim cPh As String = ""
        Dim cLine3 As String = ""
        Dim cLine2 As String = ""
        Dim cCityProv As String = ""
        ' Address parts are joined on one line with three spaces between them, for example Addr1,
        ' Addr2 and the city line; the phone line adds the fax number only when one is set.
        cLine3 = DBFOpen.GetStrData(SysVar.TSysValueTable, "Addr1").ToString.Trim
        If DBFOpen.GetStrData(SysVar.TSysValueTable, "Addr2").ToString.Trim.Length > 0 Then
            cLine3 = cLine3.ToString & "   " & DBFOpen.GetStrData(SysVar.TSysValueTable, "Addr2").ToString.Trim
        End If
        cCityProv = SysFunc.CityProv(DBFOpen.GetStrData(SysVar.TSysValueTable, "City").ToString.Trim, DBFOpen.GetStrData(SysVar.TSysValueTable, "Province").ToString.Trim, DBFOpen.GetStrData(SysVar.TSysValueTable, "PostalCode").ToString.Trim)
        If cCityProv.ToString.Trim.Length > 0 Then
            cLine3 = cLine3.ToString.Trim & "   " & cCityProv.ToString.Trim
        End If
        cPh = "Telephone " & SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TSysValueTable, "Phone").ToString)
        If DBFOpen.GetStrData(SysVar.TSysValueTable, "Fax").ToString.Trim.Length > 0 Then
            cPh = cPh.ToString & "   " & "FAX  " & SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TSysValueTable, "Fax").ToString)
        End If
        If DBFOpen.GetStrData(SysVar.TSysValueTable, "EMail").ToString.Trim.Length > 0 Then
            cLine2 = DBFOpen.GetStrData(SysVar.TSysValueTable, "EMail").ToString.Trim
        End If
        If DBFOpen.GetStrData(SysVar.TSysValueTable, "WebSite").ToString.Trim.Length > 0 Then
            cLine2 = cLine2.ToString & "  " & DBFOpen.GetStrData(SysVar.TSysValueTable, "WebSite").ToString.Trim
        End If
        cLine2 = cLine2.ToString.Trim
        rHead.Cells(nL, 1).Style.FontSize = 8
        ' Three lines are shown: address, phones, then e-mail and web site, in 8 pt italic centred
        ' vertically.
        rHead.Cells(nL, 1).Text = cLine3.ToString & vbCrLf & cPh.ToString & vbCrLf & cLine2.ToString
        rHead.Cells(nL, 1).SpanRows = 3
        rHead.Cells(nL, 1).Style.FontItalic = True
        rHead.Cells(nL, 1).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        rHead = Nothing
        cLogo = Nothing
        cPh = Nothing
        cLine3 = Nothing
        cLine2 = Nothing
        cCityProv = Nothing
    End Sub

    ''' <summary>
    ''' Builds the page footer from the two invoice-comment system values, a page counter and the
    ''' copy label passed in cW, and installs it in Pdoc's page layout.
    ''' </summary>
    Private Sub MakeFooter(ByVal cW As String)
        Dim rFoot As New C1.C1Preview.RenderTable(Pdoc)
        Dim cMess As String = ""
        ' The two comments are joined with three spaces and then trimmed, so an empty first
        ' comment leaves no leading gap.
        cMess = DBFOpen.GetStrData(SysVar.TSysValueTable, "InvComm1").ToString.Trim & "   " & DBFOpen.GetStrData(SysVar.TSysValueTable, "InvComm2").ToString.Trim
        Pdoc.PageLayout.PageFooter = rFoot
        rFoot.Cells(0, 0).Text = cMess.ToString.Trim
        rFoot.Cells(0, 0).Style.FontSize = 8
        rFoot.Cells(0, 0).Style.FontItalic = True
        rFoot.Cells(0, 0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        rFoot.Cells(0, 0).CellStyle.Padding.Bottom = "2mm"
        rFoot.Cells(1, 0).Text = " "
        rFoot.Cells(1, 0).Style.FontBold = True
        rFoot.Cells(1, 0).Style.FontSize = 10
        rFoot.Cells(1, 0).Style.TextColor = Color.Red
        ' The bracketed tags are page tags that the print document fills in when pages are laid
        ' out; MakeBody restarts the numbering for each body.
        rFoot.Cells(1, 1).Text = "Page: [PageNo] of [PageCount]"
        rFoot.Cells(1, 1).Style.FontSize = 11
        rFoot.Cells(1, 1).Style.FontBold = True
        rFoot.Cells(1, 1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        ' The copy label ("CUSTOMER", "OFFICE" or "ACCOUNTING") is printed bold on the right; an
        ' empty label leaves the cell blank.
        rFoot.Cells(1, 2).Text = cW.ToString.Trim
        rFoot.Cells(1, 2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        rFoot.Cells(1, 2).Style.FontBold = True
        rFoot.Cells(1, 2).Style.FontSize = 11

        rFoot = Nothing
        cMess = Nothing
    End Sub

End Class
