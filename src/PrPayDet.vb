' Builds and shows a landscape A/P payments report for a range of payment dates, optionally
' limited to one vendor. The Preview and Print buttons validate the dates, call PrintPaySumDet to
' fill the shared Pdoc document, generate it, hand it to PreviewNew, then clear Pdoc so the next
' run starts empty. PrintPaySumDet filters the shared SysVar.TPayCashTable and writes one row per
' payment, plus notes and, if ChkDetail is checked, invoice lines from TPayDetTable. It then adds
' a total and a breakdown by pay type taken from TPayTypeTable. The vendor box is checked against
' TVendorTable on leaving it, and F5 or a double click opens a lookup.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid
Imports C1.C1Excel
Imports System.IO
Imports C1.Win.C1Input
Imports System.Data.Common
Imports System.Math
Imports C1.C1Preview

#Region "AR.PrPayDet"


Public Class PrPayDet
    '+++ PrPayDet - A/P Payments List by Date Paid
#Region "Look Vendor Code"
    ''' <summary>
    ''' Passes the typed code to the LookVend dialog and takes the chosen code back through the
    ''' shared SysVar.iStrData, which is reset to a single space first so a stale value from an
    ''' earlier lookup is not reused.
    ''' </summary>
    Private Sub LookVendor()
        SysVar.iStrData = " "
        Dim iLookVend As New LookVend(txtVendor.Text.ToString)
        ' Only an OK result overwrites the textbox; cancelling leaves what the user typed.
        If iLookVend.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtVendor.Text = SysVar.iStrData.ToString
        End If
        iLookVend.Dispose()
    End Sub
#End Region

#Region "Form Activate"
    ''' <summary>
    ''' Pdoc is shared by both report buttons for the life of the form, so it is disposed here
    ''' rather than after each run.
    ''' </summary>
    Private Sub PrPayDet_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Turns Enter into Tab so Enter moves between fields; a form-level KeyDown sees keys typed in
    ''' child controls only when the form's KeyPreview is on.
    ''' </summary>
    Private Sub PrPayDet_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub PrPayDet_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(Me.btnExit, "Close and Exit Print Payables Payment List by Date Paid")
        ToolTip.SetToolTip(Me.btnPrint, "Print A/P Payments List by Date Paid directly to Printer")
        ToolTip.SetToolTip(Me.btnPreview, "Preview A/P Payments List by Date Paid")
        ToolTip.SetToolTip(Me.C1DFromDate, "Print From A/P Date Paid (Payment Date)")
        ToolTip.SetToolTip(Me.C1DToDate, "Print To A/P Date Paid (Payment Date)")
        ToolTip.SetToolTip(Me.txtVendor, "Enter Vendor Code - Press F5 or Double Click to Search / Browse Vendor File")

        ' The default range is the 30 days before today up to today, with time parts dropped by
        ' using Now.Date.
        Me.C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        Me.C1DToDate.Value = Now.Date
        Me.txtVendor.Clear()
        ' Upper casing at entry keeps the code in the same case as the validation and the report
        ' filter, which also upper case or compare the trimmed text.
        Me.txtVendor.CharacterCasing = CharacterCasing.Upper

        Cursor.Current = Cursors.Default
    End Sub
#End Region

#Region "Triggers"

    Private Sub btnExit_Click(sender As System.Object, e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks the dates in a fixed order: To date missing, then From date missing, then From later
    ''' than To. Any failure shows a message and builds nothing.
    ''' </summary>
    Private Sub btnPreview_Click(sender As System.Object, e As System.EventArgs) Handles btnPreview.Click
        Dim iFromDate, iToDate As Date

        If Me.C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Date Paid!", MsgBoxStyle.OkOnly, "TO Date Paid Validation")
            Exit Sub
        End If
        If Me.C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Date Paid!", MsgBoxStyle.OkOnly, "From Date Paid Validation")
            Exit Sub
        End If

        iFromDate = C1DFromDate.Value
        iToDate = C1DToDate.Value

        ' Only the date parts are compared, so equal From and To dates give a one-day report.
        If iFromDate.Date > iToDate.Date Then
            MsgBox("Error in Date Paid Range!", MsgBoxStyle.OkOnly, "Date  Paid Range Validation")
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        ' The buttons stay disabled while the report is built and previewed, so another report
        ' cannot start on the same Pdoc.
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False

        ' PrintPaySumDet only adds content to Pdoc; Generate must follow before the document can
        ' be shown.
        Call PrintPaySumDet()

        Pdoc.Generate()

        ' The False flag and ShowDialog differ from btnPrint, which passes True and uses Show; the
        ' rest of the two handlers is the same.
        Dim iShow As New PreviewNew(Pdoc, "Print A/P Payments List by Date Paid", False)
        iShow.ShowDialog(Me)
        iShow.Dispose()

        ' PrintPaySumDet appends a new table to Pdoc.Body each run, so without this Clear a second
        ' run would repeat the earlier report.
        Pdoc.Clear()
        GC.Collect()

        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True

        iFromDate = Nothing
        iToDate = Nothing

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same validation and build steps as btnPreview_Click, but the result goes to PreviewNew with
    ''' the True flag.
    ''' </summary>
    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click
        Dim iFromDate, iToDate As Date

        If Me.C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Date Paid!", MsgBoxStyle.OkOnly, "TO Date Paid Validation")
            Exit Sub
        End If
        If Me.C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Date Paid!", MsgBoxStyle.OkOnly, "From Date Paid Validation")
            Exit Sub
        End If

        iFromDate = C1DFromDate.Value
        iToDate = C1DToDate.Value

        If iFromDate.Date > iToDate.Date Then
            MsgBox("Error in Date Paid Range!", MsgBoxStyle.OkOnly, "Date  Paid Range Validation")
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False

        Cursor.Current = Cursors.WaitCursor

        Call PrintPaySumDet()
        Pdoc.Generate()

        Dim iShow As New PreviewNew(Pdoc, "Print A/P Payments List by Date Paid", True)
        iShow.Show(Me)
        iShow.Dispose()

        Pdoc.Clear()
        GC.Collect()
        Me.Focus()

        Cursor.Current = Cursors.Default

        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True

        iFromDate = Nothing
        iToDate = Nothing
    End Sub

    Private Sub txtVendor_DoubleClick(sender As System.Object, e As System.EventArgs) Handles txtVendor.DoubleClick
        Call LookVendor()
    End Sub

    Private Sub txtVendor_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtVendor.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            Call LookVendor()
        End If
    End Sub

    ''' <summary>
    ''' An empty box is accepted and means all vendors. A non-empty code is upper cased, trimmed and
    ''' passed through SysFunc.FillInSpace with width 20 when shorter, then looked up on the
    ''' VENDOR_VENDOR index.
    ''' </summary>
    Private Sub txtVendor_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles txtVendor.Validating
        Dim iVend As String
        iVend = Me.txtVendor.Text.ToString.ToUpper.Trim
        lblVendName.ResetText()
        If iVend.ToString.Length > 0 Then
            If iVend.ToString.Length < 20 Then
                iVend = SysFunc.FillInSpace(iVend.ToString, 20)
            End If
            ' When found, the vendor name is shown next to the box.
            If SysVar.TVendorTable.Find("VENDOR:" & SysFunc.PrepareStr(iVend.ToString), "VENDOR_VENDOR", False, False) Then
                lblVendName.Text = DBFOpen.GetStrData(SysVar.TVendorTable, "Name").ToString.Trim
            Else
                ' When not found, the box is cleared and e.Cancel keeps focus in it, so the user
                ' cannot move on with an unknown code.
                MsgBox("Vendor Code NOT on File.", MsgBoxStyle.Critical, "Vendor Code Validation")
                Me.txtVendor.Text = ""
                e.Cancel = True
            End If
        End If
        iVend = Nothing
    End Sub
#End Region

#Region "Prit Payments Summary"
    ''' <summary>
    ''' Fills Pdoc with a page header table and one body table. It reads three shared tables,
    ''' changes the filter and index on TPayCashTable and the index on TPayDetTable, and resets only
    ''' the TPayCashTable filter at the end.
    ''' </summary>
    Private Sub PrintPaySumDet()
        Dim iRow As Integer = 0
        Dim iX As Integer = 0
        Dim iPayDate, iFiscalDate, iToDate As Date
        Dim iText, iCode, iVendor As String
        Dim iPreTrans As Long = 0
        Dim iTotal As Double = 0.0
        Dim iY, iPayTrans As Long
        Dim iName As String

        ' Unlike the validation handler, no upper casing is done here; the text is usually already
        ' upper case because of CharacterCasing.
        iCode = Me.txtVendor.Text.ToString.Trim

        If iCode.ToString.Length > 0 Then
            If iCode.ToString.Length < 20 Then
                iCode = SysFunc.FillInSpace(iCode.ToString, 20)
            End If
        End If

        ' Collects pay type codes into slots starting at 1. iX is at least 1, so the arrays exist
        ' even when TPayTypeTable is empty. Example: 3 pay types give iX = 3 and arrays indexed 0
        ' to 3, with codes in 1 to 3 and slot 0 unused.
        SysVar.TPayTypeTable.ActiveIndex = "PAYTYPE_PAYTYPE"
        iX = SysVar.TPayTypeTable.RowCount
        If iX = 0 Then iX = 1

        Dim iArrayCodes(iX) As String
        Dim iArrayTotal(iX) As Double

        iPreTrans = 1
        SysVar.TPayTypeTable.First()
        Do While SysVar.TPayTypeTable.EndOfTable = False
            iArrayCodes(iPreTrans) = DBFOpen.GetStrData(SysVar.TPayTypeTable, "PayType").ToString.Trim
            iPreTrans = iPreTrans + 1
            SysVar.TPayTypeTable.Next()
        Loop

        ' Slots never filled become empty strings so that the matching loop and the breakdown can
        ' call ToString.Trim on every slot from 1 to iX.
        For iPreTrans = 1 To iX
            iArrayTotal(iPreTrans) = 0
            If iArrayCodes(iPreTrans) Is Nothing Then iArrayCodes(iPreTrans) = ""
        Next

        iRow = 0
        Dim itbl As New RenderTable(Pdoc)
        Dim iTbl1 As New RenderTable(Pdoc)

        Pdoc.PageLayout.PageSettings.Landscape = True
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"

        Pdoc.Style.FontName = "Times New Roman"
        ' Positions the system table on its first record so the company name read below comes from
        ' that record.
        SysVar.TSysValueTable.First()

        ' The page header table is set on every page. [PageNo] and [PageCount] in row 1 are tags
        ' filled in by the preview engine when the document is generated.
        Pdoc.PageLayout.PageHeader = itbl

        itbl.Cols(0).SizingMode = TableSizingModeEnum.Auto
        itbl.Cols(1).SizingMode = TableSizingModeEnum.Auto
        itbl.Cols(2).SizingMode = TableSizingModeEnum.Auto
        itbl.Style.Spacing.Bottom = "2mm"

        itbl.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        itbl.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        itbl.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right

        itbl.Cells(0, 0).SpanCols = 3
        itbl.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        itbl.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        itbl.Cells(0, 0).Style.FontSize = 12
        itbl.Cells(0, 0).Style.FontBold = True
        itbl.Cells(0, 0).Style.FontUnderline = True

        itbl.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        itbl.Cells(1, 0).Style.FontBold = True

        itbl.Cells(1, 1).Text = "A/P Payments List"

        itbl.Cells(1, 1).Style.FontBold = True
        itbl.Cells(1, 1).Style.FontSize = 10

        itbl.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        itbl.Cells(1, 2).Style.FontBold = True

        itbl.Rows(1).Style.FontSize = 10

        iText = "From Payment Date: " & Format(Me.C1DFromDate.Value, "MMM dd, yyyy") & " TO: " & Format(Me.C1DToDate.Value, "MMM dd, yyyy")

        itbl.Cells(2, 0).SpanCols = 3
        itbl.Cells(2, 0).Text = iText.ToString.Trim
        itbl.Cells(2, 0).Style.FontBold = True
        itbl.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        itbl.Rows(2).Style.FontSize = 10

        iRow = 0

        ' Marks row 0 of the body table as a page header, so the column titles repeat at the top
        ' of each printed page.
        iTbl1.RowGroups(0, 1).PageHeader = True

        iTbl1.Cols(0).Width = 1.5
        iTbl1.Cols(1).Width = 3.1
        iTbl1.Cols(2).Width = 0.9
        iTbl1.Cols(3).Width = 1.6
        iTbl1.Cols(4).Width = 0.9
        iTbl1.Cols(5).Width = 1.5
        iTbl1.Cols(6).Width = 1.1

        iTbl1.Cols(6).Style.TextAlignHorz = AlignHorzEnum.Right
        iTbl1.Cells(0, 0).Text = "Vendor Code"
        iTbl1.Cells(0, 1).Text = "Vendor Name"
        iTbl1.Cells(0, 2).Text = "Rec. Date"
        iTbl1.Cells(0, 3).Text = "Payment Type"
        iTbl1.Cells(0, 4).Text = "Cheq. Date"
        iTbl1.Cells(0, 5).Text = "Cheque #"
        iTbl1.Cells(0, 6).Text = "Amount"


        ' Row 0 holds the column titles and is bold, centred and grey.
        iTbl1.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        iTbl1.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        iTbl1.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        iTbl1.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

        iRow = 1
        iTotal = 0.0

        Me.lblMsg.Visible = True
        Me.lblMsg.Text = "Processing A/R Receipts List..."
        Me.lblMsg.Refresh()

        iToDate = Me.C1DToDate.Value
        iFiscalDate = Me.C1DFromDate.Value

        ' Payments are read in PAYDATE index order. The lower bound uses RetDBDateFormat and the
        ' upper bound uses RetDBDateFormatTime. The vendor condition is added only when a code was
        ' entered.
        SysVar.TPayCashTable.ActiveIndex = "PAYCASH_PAYDATE"

        If iCode.ToString.Trim.Length > 0 Then
            SysVar.TPayCashTable.SetFilter("PAYDATE >= '" & SysFunc.RetDBDateFormat(iFiscalDate.Date) & _
                                             "' AND PAYDATE <= '" & SysFunc.RetDBDateFormatTime(iToDate.Date) & _
                                             "' AND VENDOR = " & SysFunc.PrepareStr(iCode.ToString), True)
        Else
            SysVar.TPayCashTable.SetFilter("PAYDATE >= '" & SysFunc.RetDBDateFormat(iFiscalDate.Date) & _
                                             "' AND PAYDATE <= '" & SysFunc.RetDBDateFormatTime(iToDate.Date) & _
                                             "'", True)
        End If

        SysVar.TPayCashTable.First()
        Do While SysVar.TPayCashTable.EndOfTable = False
            ' A payment with a vendor code takes its name from the vendor master through
            ' GetVendorName. A payment without one uses the Name stored on the payment row itself.
            iVendor = DBFOpen.GetStrData(SysVar.TPayCashTable, "Vendor").ToString
            iPayTrans = DBFOpen.GetInt64Data(SysVar.TPayCashTable, "PayTrans")
            If iVendor.ToString.Trim.Length > 0 Then
                iName = SysFunc.GetVendorName(iVendor.ToString)
            Else
                iName = DBFOpen.GetStrData(SysVar.TPayCashTable, "Name").ToString.Trim
            End If

            Me.lblMsg.Text = "Processing A/R Receipts List for: " & iName.ToString
            Me.lblMsg.Refresh()

            iTbl1.Cells(iRow, 0).Text = DBFOpen.GetStrData(SysVar.TPayCashTable, "Vendor").ToString.Trim

            iTbl1.Cells(iRow, 1).Text = iName.ToString.Trim
            ' Null pay or cheque dates print as a single space, not a formatted empty date.
            If SysVar.TPayCashTable.Get("PayDate").IsNull Then
                iTbl1.Cells(iRow, 2).Text = " "
            Else
                iTbl1.Cells(iRow, 2).Text = Format(SysVar.TPayCashTable.Get("PayDate").Value, "MMM dd, yyyy")
            End If

            iTbl1.Cells(iRow, 3).Text = DBFOpen.GetStrData(SysVar.TPayCashTable, "PayType").ToString.Trim

            If SysVar.TPayCashTable.Get("CheqDate").IsNull Then
                iTbl1.Cells(iRow, 4).Text = " "
            Else
                iTbl1.Cells(iRow, 4).Text = Format(SysVar.TPayCashTable.Get("CheqDate").Value, "MMM dd, yyyy")

            End If
            iTbl1.Cells(iRow, 5).Text = DBFOpen.GetStrData(SysVar.TPayCashTable, "CheqNo").ToString.Trim
            iTbl1.Cells(iRow, 6).Text = Format(DBFOpen.GetDoubleData(SysVar.TPayCashTable, "Amount"), "$###,###,##0.00")
            iTbl1.Rows(iRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

            ' A payment with notes gets an extra row whose text spans columns 2 to 6 beneath the
            ' payment row.
            If DBFOpen.GetStrData(SysVar.TPayCashTable, "Notes").ToString.Trim.Length > 0 Then
                iRow = iRow + 1
                iTbl1.Cells(iRow, 2).SpanCols = 5
                iTbl1.Cells(iRow, 2).Text = DBFOpen.GetStrData(SysVar.TPayCashTable, "Notes").ToString.Trim
            End If

            ' Rounds to cents after each addition so floating error does not build up. For
            ' example, 0.10 + 0.20 gives 0.30000000000000004, which rounds back to 0.3.
            iTotal = iTotal + DBFOpen.GetDoubleData(SysVar.TPayCashTable, "Amount")
            iTotal = Math.Round(iTotal, 2)

            '*** Find the Array Position for the Pay Type

            For iY = 1 To iX
                ' Finds the slot for this payment's pay type by a linear search from 1 to iX, and
                ' stops at the first match. A pay type not found in TPayTypeTable still counts in
                ' the grand total but in no breakdown line, so the two totals can differ.
                If iArrayCodes(iY).ToString.Trim = DBFOpen.GetStrData(SysVar.TPayCashTable, "PayType").ToString.Trim Then
                    iArrayTotal(iY) = iArrayTotal(iY) + DBFOpen.GetDoubleData(SysVar.TPayCashTable, "Amount")
                    iArrayTotal(iY) = Math.Round(iArrayTotal(iY), 2)
                    Exit For
                End If
            Next

            iRow = iRow + 1

            ' Detail mode finds the first TPayDetTable row with this PayTrans and walks forward
            ' while PayTrans matches, writing each invoice number and amount under the Cheque #
            ' and Amount columns.
            If ChkDetail.Checked Then
                SysVar.TPayDetTable.ActiveIndex = "PAYDET_PAYTRANS"
                If SysVar.TPayDetTable.Find("PAYTRANS:" & iPayTrans, "PAYDET_PAYTRANS", True, False) Then
                    Do While DBFOpen.GetInt64Data(SysVar.TPayDetTable, "PayTrans") = iPayTrans And (SysVar.TPayDetTable.EndOfTable = False)
                        iTbl1.Cells(iRow, 5).Text = DBFOpen.GetStrData(SysVar.TPayDetTable, "InvoiceNum").ToString.Trim
                        iTbl1.Cells(iRow, 6).Text = Format(DBFOpen.GetDoubleData(SysVar.TPayDetTable, "Amount"), "$###,###,##0.00")
                        iRow = iRow + 1
                        SysVar.TPayDetTable.Next()
                    Loop
                End If
            End If

            ' Advancing only after the detail rows keeps the payment, notes and invoice lines
            ' together in date order.
            SysVar.TPayCashTable.Next()

        Loop

        ' The row after the last payment is left blank, with one cell spanning all 7 columns, to
        ' separate it from the total row.
        iTbl1.Cells(iRow, 0).SpanCols = 7
        iRow = iRow + 1
        iTbl1.Cells(iRow, 0).Text = " TOTAL PAYMENT:"
        iTbl1.Cells(iRow, 6).Text = Format(iTotal, "$###,###,##0.00")
        iTbl1.Rows(iRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        ' Two empty grey rows separate the payment list from the breakdown.
        iRow = iRow + 1
        iTbl1.Rows(iRow).Style.BackColor = Color.FromArgb(225, 225, 225)
        iRow = iRow + 1
        iTbl1.Rows(iRow).Style.BackColor = Color.FromArgb(225, 225, 225)

        iRow = iRow + 1
        iTbl1.Cells(iRow, 0).SpanCols = 7
        iTbl1.Cells(iRow, 0).Text = "PAYMENT BREAKDOWN"

        iTbl1.Rows(iRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        iRow = iRow + 1


        ' The breakdown total is rebuilt from the rounded per-type sums, not copied from the grand
        ' total above.
        iTotal = 0.0

        ' Writes one line for every slot from 1 to iX, including types with a zero sum and empty
        ' slots, each shown as $0.00.
        For iY = 1 To iX
            iTbl1.Cells(iRow, 0).SpanCols = 3
            iTbl1.Cells(iRow, 3).Text = iArrayCodes(iY).ToString.Trim
            iTbl1.Cells(iRow, 4).SpanCols = 2
            iTbl1.Cells(iRow, 6).Text = Format(iArrayTotal(iY), "$###,###,##0.00")
            iTbl1.Rows(iRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

            iRow = iRow + 1
            iTotal = iTotal + iArrayTotal(iY)
            iTotal = Math.Round(iTotal, 2)
        Next

        iTbl1.Cells(iRow, 0).SpanCols = 7
        iRow = iRow + 1
        iTbl1.Cells(iRow, 3).Text = " TOTAL PAYMENT:"
        iTbl1.Cells(iRow, 6).Text = Format(iTotal, "$###,###,##0.00")
        iTbl1.Rows(iRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        iRow = iRow + 1
        ' Font size, padding and black 1pt borders and grid lines are set after all cells are
        ' written and apply to the whole body table.
        iTbl1.CellStyle.FontSize = 9
        iTbl1.CellStyle.Padding.All = "1mm"

        iTbl1.Style.Borders.All = New LineDef("1pt", Color.Black)
        iTbl1.Style.GridLines.All = New LineDef("1pt", Color.Black)
        iTbl1.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
        iTbl1.Style.GridLines.Vert = New LineDef("1pt", Color.Black)

        ' The table becomes part of the document only here; the caller still has to call
        ' Pdoc.Generate.
        Pdoc.Body.Children.Add(iTbl1)

        iTbl1 = Nothing
        itbl = Nothing

        iRow = 0
        iX = 0
        iText = Nothing
        iCode = Nothing
        iVendor = Nothing
        iPreTrans = 0
        iTotal = 0.0

        Erase iArrayCodes
        Erase iArrayTotal

        iToDate = Nothing
        iPayDate = Nothing
        iFiscalDate = Nothing
        iY = 0
        iPayTrans = 0
        iName = Nothing

        Me.lblMsg.Visible = False
        ' Removes the date and vendor filter from the shared payments table, so later users of
        ' TPayCashTable see all rows again.
        SysVar.TPayCashTable.ResetFilter()

        GC.Collect()
    End Sub
#End Region

End Class


#End Region
