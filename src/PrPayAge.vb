' Builds a payables aging report from the payable and vendor tables and shows it through a preview
' dialog. The user picks a to-date and, optionally, one vendor code. The vendor code is checked
' against the vendor table, and F5 or a double-click opens a lookup. Preview and Print both check
' the date, disable the buttons, call PrPayAgedList to fill the shared Pdoc document, generate it
' and pass it to PreviewNew. They then clear Pdoc so the next run starts empty. Pdoc is disposed
' only when the form closes.
Imports System
Imports System.IO
Imports C1.C1Preview
Imports C1.Win.C1List
Imports C1.Win.C1Input

Public Class PrPayAge

#Region "Form Load/Close Area"

    ''' <summary>
    ''' Resets SysVar.iStrData, then opens the lookup seeded with the current box text. Only on OK
    ''' is SysVar.iStrData copied back into the box, so the selection travels through that shared
    ''' variable rather than a dialog property.
    ''' </summary>
    Private Sub LookVendor()
        SysVar.iStrData = " "
        Dim LookVendorForm As New LookVend(Me.txtVendor.Text.ToString)
        If LookVendorForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtVendor.Text = SysVar.iStrData.ToString
        End If
        LookVendorForm.Dispose()
    End Sub

    ''' <summary>
    ''' Pdoc belongs to the form, is reused by every Preview and Print, and is disposed only here.
    ''' </summary>
    Private Sub PrPayAge_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Turns Enter into Tab so the user can move between input fields with Enter. Marking the key
    ''' handled stops Enter from also doing its default action.
    ''' </summary>
    Private Sub PrPayAge_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

#End Region

#Region "Form Load/Close Area"

    ''' <summary>
    ''' Defaults the aging date to today and leaves the vendor box empty, which the report treats as
    ''' all vendors. Upper-casing input keeps typed codes consistent with the upper-cased value
    ''' checked in Validating.
    ''' </summary>
    Private Sub PrPayAge_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ToolTip.SetToolTip(Me.btnExit, "Close and Exit Payable Aging List")
        ToolTip.SetToolTip(Me.btnPrint, "Print Aged Payable List directly to Printer")
        ToolTip.SetToolTip(Me.btnPreview, "Preview Aged Payable List")

        ToolTip.SetToolTip(Me.C1DToDate, "Enter Payable Aging To Invoice Date")
        ToolTip.SetToolTip(Me.txtVendor, "Enter Vendor Code - Press F5 or Double Click to Search / Browse Vendor File")


        Me.C1DToDate.Value = Now.Date
        txtVendor.Clear()
        txtVendor.CharacterCasing = CharacterCasing.Upper

        Windows.Forms.Cursor.Current = Cursors.Default

    End Sub

#End Region

#Region "Command Button Area"

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Close()
    End Sub

    ''' <summary>
    ''' A null date is rejected before any work starts. The buttons stay disabled while Pdoc is
    ''' filled and shown so a second click cannot start another run. Pdoc.Clear after the dialog is
    ''' needed because PrPayAgedList adds a new body table to Pdoc on every call.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in Payable Aging TO Invoice Date!", MsgBoxStyle.OkOnly, "Payable Aging TO Invoice Date Validation")
            Exit Sub
        End If

        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor

        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False

        PrPayAgedList()

        Pdoc.Generate()

        Dim theDialog As New PreviewNew(Pdoc, "Print Aged Payable List", False)
        theDialog.ShowDialog(Me)
        theDialog.Dispose()

        Pdoc.Clear()
        GC.Collect()

        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Follows the same steps as Preview, but passes True to PreviewNew and opens it with Show
    ''' instead of ShowDialog. Pdoc is still cleared afterwards for the same reason.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in Payable Aging TO Invoice Date!", MsgBoxStyle.OkOnly, "Payable Aging TO Invoice Date Validation")
            Exit Sub
        End If

        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor

        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False

        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
        PrPayAgedList()

        Pdoc.Generate()
        Dim theDialog As New PreviewNew(Pdoc, "Print Aged Payable List", True)
        theDialog.Show(Me)
        theDialog.Dispose()
        Pdoc.Clear()
        GC.Collect()
        Me.Focus()
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default

        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True

    End Sub

#End Region

#Region "Text Box Area"

    Private Sub txtVendor_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVendor.DoubleClick
        LookVendor()
    End Sub

    Private Sub txtVendor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVendor.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookVendor()
        End If
    End Sub

    ''' <summary>
    ''' An empty box is accepted and means all vendors. A non-empty code is trimmed, upper-cased
    ''' and, if shorter than 20 characters, run through SysFunc.FillInSpace with width 20, the same
    ''' handling PrPayAgedList applies before filtering. An unknown code shows a message, empties
    ''' the box and cancels validation so focus stays on the box.
    ''' </summary>
    Private Sub txtVendor_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVendor.Validating
        Dim strvend As String

        strvend = txtVendor.Text.ToString.ToUpper.Trim
        lblVendName.ResetText()
        If strvend.ToString.Length > 0 Then
            If strvend.ToString.Length < 20 Then
                strvend = SysFunc.FillInSpace(strvend.ToString, 20)
            End If

            If SysVar.TVendorTable.Find("VENDOR:" + SysFunc.PrepareStr(strvend.ToString), "VENDOR_VENDOR", False, False) Then
                lblVendName.Text = DBFOpen.GetStrData(SysVar.TVendorTable, "Name").ToString.Trim
            Else
                MsgBox("Vendor Code NOT on File.", MsgBoxStyle.Critical, "Vendor Code Validation")
                txtVendor.Text = ""
                e.Cancel = True
            End If
        End If

        strvend = Nothing

    End Sub

#End Region

#Region "Aged Payable List Process Area"

    ''' <summary>
    ''' Fills Pdoc with two tables: VendorcRow1 as the page header and VendorcRow2 as the body. The
    ''' body is built one vendor group at a time from the filtered payable records: a shaded vendor
    ''' heading, one row per invoice with an outstanding amount, a vendor totals row and a shaded
    ''' spacer. Grand totals come last. intLine always points to the next unused body row.
    ''' </summary>
    Private Sub PrPayAgedList()
        Dim intLine As Integer = 0                                      'Report Row Count
        Dim i As Long                                                   'Counter

        Dim strRTitle As String                                         'Report Title
        Dim strVendName As String                                       'Vendor Name
        Dim strVendor As String                                         'Vendor Code Filter
        Dim strOldVendor As String                                      'Old Vendor Code

        ' Slots 1 to 6 hold invoice amount, current, 15-30, 30-45, over 45 and balance, matching
        ' body columns 2 to 7. Slot 0 is never used.
        Dim arrVendTotal(6) As Double                                   'Vendor Totals
        Dim arrGrandTotal(6) As Double                                  'Report Grand Totals

        Dim VendorcRow1 As C1.C1Preview.RenderTable
        Dim VendorcRow2 As C1.C1Preview.RenderTable

        Dim dAmtOutstand As Double                                      'Out-Standing Amount
        Dim dInvAmount As Double                                        'Payable Invoice Amount

        Dim dToDate As Date
        Dim dInvDate As Date
        Dim dAgeDate As Date
        Dim lDays As Long

        Dim bFoundData As Boolean

        ' Applies the same width handling as txtVendor_Validating, so the filter value has the
        ' same form as the code that was checked.
        strVendor = txtVendor.Text.ToString.Trim
        If strVendor.ToString.Length > 0 Then
            If strVendor.ToString.Length < 20 Then
                strVendor = SysFunc.FillInSpace(strVendor.ToString, 20)
            End If
        End If

        VendorcRow1 = New C1.C1Preview.RenderTable(Me.Pdoc)
        VendorcRow2 = New C1.C1Preview.RenderTable(Me.Pdoc)

        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        'OPEN FILES FOR PROCESSING
        SysVar.TSysValueTable.First()

        ' Used as the page header, so this three-column table repeats on every page. Row 0 is the
        ' company name, row 1 is date, title and page number, and row 2 is the aging date.
        Pdoc.PageLayout.PageHeader = VendorcRow1
        VendorcRow1.Cols(0).SizingMode = TableSizingModeEnum.Auto
        VendorcRow1.Cols(1).SizingMode = TableSizingModeEnum.Auto
        VendorcRow1.Cols(2).SizingMode = TableSizingModeEnum.Auto
        VendorcRow1.Style.Spacing.Bottom = "2mm"

        VendorcRow1.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        VendorcRow1.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        VendorcRow1.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right

        VendorcRow1.Cells(0, 0).SpanCols = 3
        VendorcRow1.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        ' Reads the record that First() just positioned in the system values table.
        VendorcRow1.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        VendorcRow1.Cells(0, 0).Style.FontSize = 12
        VendorcRow1.Cells(0, 0).Style.FontBold = True
        VendorcRow1.Cells(0, 0).Style.FontUnderline = True
        VendorcRow1.Cells(1, 0).Text = "Date: " + Format(Now.Date(), "MMM dd, yyyy")
        VendorcRow1.Cells(1, 0).Style.FontBold = True

        VendorcRow1.Cells(1, 1).Text = "PAYABLES AGING LIST"
        VendorcRow1.Cells(1, 1).Style.FontBold = True
        VendorcRow1.Cells(1, 1).Style.FontSize = 10

        ' [PageNo] and [PageCount] are tags that the preview library fills in when the document is
        ' generated.
        VendorcRow1.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        VendorcRow1.Cells(1, 2).Style.FontBold = True
        VendorcRow1.Rows(1).Style.FontSize = 10

        strRTitle = "Aging To Invoice Date: " + Microsoft.VisualBasic.Format(C1DToDate.Value, "MMM dd, yyyy")
        VendorcRow1.Cells(2, 0).SpanCols = 3
        VendorcRow1.Cells(2, 0).Text = strRTitle.ToString.Trim
        VendorcRow1.Cells(2, 0).Style.FontBold = True
        VendorcRow1.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center

        VendorcRow1.Rows(2).Style.FontSize = 10

        intLine = 0
        ' Marks body row 0 as a page-header row group so the column headings repeat on each page
        ' of the body table.
        VendorcRow2.RowGroups(0, 1).PageHeader = True           'First Row as a Group Header

        ' Eight columns in all: date, invoice, amount, the four aging buckets and balance.
        VendorcRow2.Cols(0).Width = 0.9     'INV Date
        VendorcRow2.Cols(1).Width = 0.9     'INV#
        VendorcRow2.Cols(2).Width = 1.1     'INV Amount
        VendorcRow2.Cols(3).Width = 1       'Current
        VendorcRow2.Cols(4).Width = 1       '15-30 days
        VendorcRow2.Cols(5).Width = 1       '30-45 days
        VendorcRow2.Cols(6).Width = 1       '> 45 days
        VendorcRow2.Cols(7).Width = 1.2       'Balance

        VendorcRow2.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
        VendorcRow2.Cols(3).Style.TextAlignHorz = AlignHorzEnum.Right
        VendorcRow2.Cols(4).Style.TextAlignHorz = AlignHorzEnum.Right
        VendorcRow2.Cols(5).Style.TextAlignHorz = AlignHorzEnum.Right
        VendorcRow2.Cols(6).Style.TextAlignHorz = AlignHorzEnum.Right
        VendorcRow2.Cols(7).Style.TextAlignHorz = AlignHorzEnum.Right

        VendorcRow2.Cells(0, 0).Text = "INV. DATE"
        VendorcRow2.Cells(0, 1).Text = "INVOICE #"
        VendorcRow2.Cells(0, 2).Text = "AMOUNT"
        VendorcRow2.Cells(0, 3).Text = "CURRENT"
        VendorcRow2.Cells(0, 4).Text = "15-30 DAYS"
        VendorcRow2.Cells(0, 5).Text = "30-45 DAYS"
        VendorcRow2.Cells(0, 6).Text = "> 45 DAYS"
        VendorcRow2.Cells(0, 7).Text = "BALANCE"

        VendorcRow2.Rows(0).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 10, System.Drawing.FontStyle.Bold)
        VendorcRow2.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        VendorcRow2.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        VendorcRow2.Rows(0).Style.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer))

        ' Row 0 holds the column headings, so data starts at row 1.
        intLine = 1
        For i = 1 To 6 Step 1
            arrGrandTotal(i) = 0.0
        Next i

        lblMsg.Visible = True
        lblMsg.Text = "Processing Payable Aging List..."
        lblMsg.Refresh()

        dToDate = C1DToDate.Value

        dAmtOutstand = 0.0
        ' The loop below groups only adjacent records that share a Vendor value, so record order
        ' matters. The active index set here decides that order.
        SysVar.TPayableTable.ActiveIndex = "PAYABLE_VENDOR"

        If strVendor.ToString.Trim.Length > 0 Then
            ' Only invoices dated on or before the to-date with STATUS 'DUE ' are included. A
            ' non-empty vendor code adds an exact vendor match. The status literal carries a
            ' trailing space, while the inner loop compares the trimmed status with "DUE".
            SysVar.TPayableTable.SetFilter("INVDATE <= '" + SysFunc.RetDBDateFormat(dToDate.Date) + "' AND VENDOR = " + _
                                            SysFunc.PrepareStr(strVendor.ToString) + " AND STATUS = 'DUE '", True)
        Else
            SysVar.TPayableTable.SetFilter("INVDATE <= '" + SysFunc.RetDBDateFormat(dToDate.Date) + "' AND STATUS = 'DUE '", True)
        End If

        SysVar.TPayableTable.First()

        ' Each pass of this loop handles one run of adjacent records with the same vendor and
        ' resets that vendor's totals first.
        While Not SysVar.TPayableTable.EndOfTable    'Process the Payable Table Data...
            'Reset Vendor Totals

            For i = 1 To 6 Step 1
                arrVendTotal(i) = 0.0
            Next i

            bFoundData = False
            strOldVendor = DBFOpen.GetStrData(SysVar.TPayableTable, "Vendor").ToString

            ' The vendor value is compared untrimmed, so a group ends as soon as the stored value
            ' changes in any way, or at a non-DUE record, or at the end of the table.
            Do While DBFOpen.GetStrData(SysVar.TPayableTable, "Vendor").ToString = strOldVendor.ToString And DBFOpen.GetStrData(SysVar.TPayableTable, "Status").ToString.Trim = "DUE" And Not SysVar.TPayableTable.EndOfTable

                ' A record with no invoice date is aged as of today, which puts it in the current
                ' bucket unless the to-date is in the future.
                If SysVar.TPayableTable.Get("InvDate").IsNull Then
                    dInvDate = Now.Date()
                Else
                    dInvDate = SysVar.TPayableTable.Get("InvDate").Value
                End If

                dAmtOutstand = 0.0
                dInvAmount = 0.0

                dAmtOutstand = DBFOpen.GetDoubleData(SysVar.TPayableTable, "OutStand")
                dInvAmount = DBFOpen.GetDoubleData(SysVar.TPayableTable, "Total")

                ' Records with zero outstanding produce no row and add nothing, not even to the
                ' amount total. A vendor whose records are all zero gets no heading and no totals,
                ' because bFoundData stays False.
                If dAmtOutstand <> 0.0 Then
                    ' The heading row is written only on the first counted record of the group, so
                    ' empty vendors leave no trace in the report.
                    If Not bFoundData Then
                        bFoundData = True

                        lblMsg.Text = "Processing Vendor: " + strOldVendor.ToString.Trim
                        lblMsg.Refresh()

                        VendorcRow2.Cells(intLine, 0).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, System.Drawing.FontStyle.Bold)
                        VendorcRow2.Rows(intLine).Style.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer))

                        VendorcRow2.Cells(intLine, 0).SpanCols = 8
                        strVendName = ""
                        ' If the vendor is not found, the heading row stays blank, though the
                        ' invoices below it are still listed.
                        If SysVar.TVendorTable.Find("VENDOR:" + SysFunc.PrepareStr(strOldVendor.ToString), "VENDOR_VENDOR", True, False) Then
                            strVendName = DBFOpen.GetStrData(SysVar.TVendorTable, "Name").ToString.Trim + "  " + strOldVendor.ToString.Trim

                        End If
                        VendorcRow2.Cells(intLine, 0).Text = strVendName.ToString
                        intLine += 1

                    End If

                    VendorcRow2.Cells(intLine, 0).Text = Microsoft.VisualBasic.Format(dInvDate, "MMM dd, yyyy")
                    VendorcRow2.Cells(intLine, 1).Text = DBFOpen.GetStrData(SysVar.TPayableTable, "InvoiceNum").ToString.Trim
                    VendorcRow2.Cells(intLine, 2).Text = Microsoft.VisualBasic.Format(dInvAmount, "$###,###,##0.00")

                    ' All four bucket cells start as 0.00, and exactly one of them is overwritten
                    ' below.
                    VendorcRow2.Cells(intLine, 3).Text = "0.00"
                    VendorcRow2.Cells(intLine, 4).Text = "0.00"
                    VendorcRow2.Cells(intLine, 5).Text = "0.00"
                    VendorcRow2.Cells(intLine, 6).Text = "0.00"

                    arrVendTotal(1) = arrVendTotal(1) + dInvAmount

                    dAgeDate = dInvDate.Date()

                    ' Age is counted back from the to-date. With a to-date 15 days after the
                    ' invoice, the invoice is current. At 16 to 30 days it falls in 15-30, at 31
                    ' to 45 days in 30-45, and at 46 days or more in over 45. Each boundary day
                    ' belongs to the younger bucket.
                    If dAgeDate >= DateAdd(DateInterval.Day, -(15), dToDate.Date) Then
                        VendorcRow2.Cells(intLine, 3).Text = Microsoft.VisualBasic.Format(dAmtOutstand, "$###,###,##0.00")
                        arrVendTotal(2) = arrVendTotal(2) + dAmtOutstand
                    ElseIf dAgeDate >= DateAdd(DateInterval.Day, -(30), dToDate.Date) Then
                        VendorcRow2.Cells(intLine, 4).Text = Microsoft.VisualBasic.Format(dAmtOutstand, "$###,###,##0.00")
                        arrVendTotal(3) = arrVendTotal(3) + dAmtOutstand
                    ElseIf dAgeDate >= DateAdd(DateInterval.Day, -(45), dToDate.Date) Then
                        VendorcRow2.Cells(intLine, 5).Text = Microsoft.VisualBasic.Format(dAmtOutstand, "$###,###,##0.00")
                        arrVendTotal(4) = arrVendTotal(4) + dAmtOutstand
                    Else
                        VendorcRow2.Cells(intLine, 6).Text = Microsoft.VisualBasic.Format(dAmtOutstand, "$###,###,##0.00")
                        arrVendTotal(5) = arrVendTotal(5) + dAmtOutstand
                    End If

                    ' The balance is always the full outstanding amount, so slot 6 tracks the sum
                    ' of slots 2 to 5. Slot 1 instead sums invoice totals.
                    VendorcRow2.Cells(intLine, 7).Text = Microsoft.VisualBasic.Format(dAmtOutstand, "$###,###,##0.00")
                    arrVendTotal(6) = arrVendTotal(6) + dAmtOutstand

                    VendorcRow2.Rows(intLine).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, System.Drawing.FontStyle.Regular)
                    intLine += 1
                End If

                ' Rounding the running totals to cents after every record keeps floating-point
                ' error from building up across many invoices.
                For i = 1 To 6 Step 1
                    arrVendTotal(i) = Math.Round(arrVendTotal(i), 2)
                Next i

                SysVar.TPayableTable.Next()
            Loop

            ' Writes an empty spanned row, then the totals row, then adds the vendor totals into
            ' the grand totals and leaves a shaded spacer row.
            If bFoundData Then
                'Print Payable Vendor Total...
                VendorcRow2.Cells(intLine, 0).SpanCols = 8
                intLine += 1
                VendorcRow2.Cells(intLine, 0).SpanCols = 2
                VendorcRow2.Cells(intLine, 0).Text = " VENDOR TOTALS:"
                VendorcRow2.Cells(intLine, 2).Text = Microsoft.VisualBasic.Format(arrVendTotal(1), "$###,###,##0.00")
                VendorcRow2.Cells(intLine, 3).Text = Microsoft.VisualBasic.Format(arrVendTotal(2), "$###,###,##0.00")
                VendorcRow2.Cells(intLine, 4).Text = Microsoft.VisualBasic.Format(arrVendTotal(3), "$###,###,##0.00")
                VendorcRow2.Cells(intLine, 5).Text = Microsoft.VisualBasic.Format(arrVendTotal(4), "$###,###,##0.00")
                VendorcRow2.Cells(intLine, 6).Text = Microsoft.VisualBasic.Format(arrVendTotal(5), "$###,###,##0.00")
                VendorcRow2.Cells(intLine, 7).Text = Microsoft.VisualBasic.Format(arrVendTotal(6), "$###,###,##0.00")
                VendorcRow2.Rows(intLine).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, System.Drawing.FontStyle.Bold)
                intLine += 1

                For i = 1 To 6 Step 1
                    ' Grand totals add up the vendor totals that were already rounded, so they are
                    ' rounded again to keep them at cents.
                    arrGrandTotal(i) = arrGrandTotal(i) + arrVendTotal(i)
                    arrGrandTotal(i) = Math.Round(arrGrandTotal(i), 2)
                Next

                VendorcRow2.Rows(intLine).Style.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer))
                intLine += 1
                bFoundData = False
            End If

            ' When one vendor was requested, the filter already limits records to that vendor, so
            ' only the first group is processed.
            If strVendor.ToString.Trim.Length > 0 Then      'Only ONE Vendor Aged Listing Request...
                Exit While
            End If
        End While

        'Print Payable Grand Total...
        VendorcRow2.Cells(intLine, 0).SpanCols = 8
        ' The grand totals are written even when no records qualify, in which case every total
        ' shows zero.
        intLine += 1
        VendorcRow2.Cells(intLine, 0).SpanCols = 2
        VendorcRow2.Cells(intLine, 0).Text = " GRAND TOTALS:"
        VendorcRow2.Cells(intLine, 2).Text = Microsoft.VisualBasic.Format(arrGrandTotal(1), "$###,###,##0.00")
        VendorcRow2.Cells(intLine, 3).Text = Microsoft.VisualBasic.Format(arrGrandTotal(2), "$###,###,##0.00")
        VendorcRow2.Cells(intLine, 4).Text = Microsoft.VisualBasic.Format(arrGrandTotal(3), "$###,###,##0.00")
        VendorcRow2.Cells(intLine, 5).Text = Microsoft.VisualBasic.Format(arrGrandTotal(4), "$###,###,##0.00")
        VendorcRow2.Cells(intLine, 6).Text = Microsoft.VisualBasic.Format(arrGrandTotal(5), "$###,###,##0.00")
        VendorcRow2.Cells(intLine, 7).Text = Microsoft.VisualBasic.Format(arrGrandTotal(6), "$###,###,##0.00")
        VendorcRow2.Rows(intLine).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, System.Drawing.FontStyle.Bold)
        intLine += 1

        ' These styles are set after all cells are filled and apply to the whole body table.
        VendorcRow2.CellStyle.FontSize = 9
        VendorcRow2.CellStyle.Padding.All = "1mm"
        VendorcRow2.Style.Borders.All = New LineDef("1pt", Color.Black)

        VendorcRow2.Style.GridLines.All = New LineDef("1pt", Color.Black)
        VendorcRow2.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
        VendorcRow2.Style.GridLines.Vert = New LineDef("1pt", Color.Black)

        ' Each call adds another body table to Pdoc, which is why both callers clear Pdoc after
        ' showing it.
        Pdoc.Body.Children.Add(VendorcRow2)

        'Free Up Resources...
        VendorcRow2 = Nothing
        ' The body table is already in Pdoc, so clearing these locals does not change the
        ' generated report.
        VendorcRow1 = Nothing
        VendorcRow2 = Nothing
        intLine = 0
        strRTitle = Nothing
        strVendor = Nothing
        strOldVendor = Nothing
        arrVendTotal = Nothing
        arrGrandTotal = Nothing
        dAmtOutstand = Nothing
        dInvAmount = Nothing
        dToDate = Nothing
        dInvDate = Nothing
        lDays = Nothing
        bFoundData = Nothing

        ' Hides the progress label that showed the current vendor while records were read.
        lblMsg.Visible = False
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default

    End Sub

#End Region

End Class
