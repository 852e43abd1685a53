' Builds and shows a printable unit payment allocation report for a job date range and an optional
' single unit, either as a per-job detail list or as one line per unit. The Preview and Print
' buttons validate the dates and lock the inputs. They then call PrDrPayList to fill the shared
' Pdoc document, generate it and hand it to a PreviewNew window, and finally clear Pdoc and unlock
' the inputs. PrDrPayList walks filtered payment records from SysVar.TDrAmtTable grouped by unit,
' looks up each job's sales amount in the invoice detail or job table, and ends with totals and
' the difference between sales and payments. The unit box is filled by typing or by a truck lookup
' on F5 or double click, and is checked against SysVar.TTruckTable when it loses focus.
Imports C1.C1Preview
Imports System.Math

Public Class PrUnitPay

#Region "Variables Declaration"
#End Region

#Region "Look Up Button"
    ''' <summary>
    ''' Opens the truck lookup seeded with the current unit text; the chosen unit is read back from
    ''' the shared SysVar.iStrData, not from the dialog, and only when the dialog returns OK, so
    ''' that field is reset to a single space before the dialog opens.
    ''' </summary>
    Private Sub LookUpId()
        SysVar.iStrData = " "

        Dim FrmLookTruck As New LookTruck(txtUnitNo.Text.ToString)
        If FrmLookTruck.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtUnitNo.Text = SysVar.iStrData.ToString
        End If
        ' Disposed explicitly because a form shown with ShowDialog is not disposed when it closes.
        FrmLookTruck.Dispose()
    End Sub
#End Region

#Region "Form"
    ''' <summary>
    ''' Pdoc is disposed only here, because the same document object is reused by every preview and
    ''' print run while the form stays open.
    ''' </summary>
    Private Sub PrUnitPay_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Pdoc.Dispose()
        GC.Collect()
    End Sub
    Private Sub PrUnitPay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter is turned into Tab so it moves focus to the next control; marking the key handled
        ' stops further KeyDown processing of the Enter itself.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub
    Private Sub PrUnitPay_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Unit Payment Allocation List")
        ToolTip.SetToolTip(btnPrint, "Print Unit Payment Allocation List to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Unit Payment Allocation List on screen")
        ToolTip.SetToolTip(C1DFromDate, "Enter From Job Date to Print Unit Payment Allocation List From")
        ToolTip.SetToolTip(C1DToDate, "Enter To Job Date to Print Unit Payment Allocation List TO")
        ToolTip.SetToolTip(txtUnitNo, "Enter Unit # to Print Unit Payment Allocation List For. Leave blank for all. Press F5 or Double Click to Browse Truck (Unit) Table.")

        ' The default range is the 30 days ending today, taken from Now.Date so both pickers start
        ' without a time part.
        C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        C1DToDate.Value = Now.Date
        ' Upper casing matches the Validating handler, which also upper cases the text before
        ' looking the unit up.
        txtUnitNo.CharacterCasing = CharacterCasing.Upper
        txtUnitNo.Clear()
        Cursor.Current = Cursors.Default
    End Sub
#End Region

#Region "Print Functions"

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click

        ' Both dates must be set and From must not be after To; only the Date parts are compared,
        ' so a range whose From and To are the same day passes.
        If C1DToDate.ValueIsDbNull = True Then
            MsgBox("Error in To Job Date!", MsgBoxStyle.OkOnly, "TO Job Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull = True Then
            MsgBox("Error in From Job Date!", MsgBoxStyle.OkOnly, "From Job Date Validation")
            Exit Sub
        End If
        Dim dFrDate As Date = CDate(C1DFromDate.Value)
        Dim dToDate As Date = CDate(C1DToDate.Value)
        If dFrDate.Date > dToDate.Date Then
            MsgBox("Error in Job Date Range!", MsgBoxStyle.OkOnly, "Job Date Range Validation")
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor

        ' The buttons and all inputs are disabled while the report is built, so the range, unit or
        ' detail choice cannot change and a second run cannot start mid-build; the same set is
        ' re-enabled below.
        btnPrint.Enabled = False
        btnPreview.Enabled = False
        btnExit.Enabled = False
        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False
        ChkDetail.Enabled = False
        txtUnitNo.Enabled = False

        ' PrDrPayList only adds content to Pdoc, so Generate must follow it to lay out the page
        ' header, page numbers and body before PreviewNew receives the document.
        PrDrPayList()
        Pdoc.Generate()
        ' The last argument is False here and True in the Print handler; that flag is the only
        ' difference in how the two buttons construct PreviewNew.
        Dim PrtPreview As New PreviewNew(Pdoc, "Print Unit Payment Allocation List", False)

        ' ShowDialog blocks until the preview window closes, so the clearing and re-enabling below
        ' run only after the user is done with it.
        PrtPreview.ShowDialog(Me)
        PrtPreview.Dispose()
        ' Pdoc is cleared after each run because PrDrPayList adds its table to Pdoc.Body rather
        ' than replacing the body, so a second run would otherwise append to the first.
        Pdoc.Clear()
        GC.Collect()
        Cursor.Current = Cursors.Default
        btnPrint.Enabled = True
        btnPreview.Enabled = True
        btnExit.Enabled = True
        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True
        ChkDetail.Enabled = True
        txtUnitNo.Enabled = True
        dToDate = Nothing
        dFrDate = Nothing
    End Sub

    ''' <summary>
    ''' Same validation and build as btnPreview_Click, but PreviewNew is constructed with True and
    ''' opened modeless.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        If C1DToDate.ValueIsDbNull = True Then
            MsgBox("Error in To Job Date!", MsgBoxStyle.OkOnly, "TO Job Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull = True Then
            MsgBox("Error in From Job Date!", MsgBoxStyle.OkOnly, "From Job Date Validation")
            Exit Sub
        End If
        Dim dFrDate As Date = CDate(C1DFromDate.Value)
        Dim dToDate As Date = CDate(C1DToDate.Value)
        If dFrDate.Date > dToDate.Date Then
            MsgBox("Error in Job Date Range!", MsgBoxStyle.OkOnly, "Job Date Range Validation")
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor

        btnPrint.Enabled = False
        btnPreview.Enabled = False
        btnExit.Enabled = False
        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False
        ChkDetail.Enabled = False
        txtUnitNo.Enabled = False

        PrDrPayList()
        Pdoc.Generate()
        Dim PrtPreview As New PreviewNew(Pdoc, "Print Unit Payment Allocation List", True)

        ' Show returns at once, unlike ShowDialog in the preview handler, so the dispose, clear
        ' and re-enable below run straight after the window opens.
        PrtPreview.Show(Me)
        PrtPreview.Dispose()
        Pdoc.Clear()
        GC.Collect()
        ' Focus is put back on this form after the print window has been opened over it.
        Me.Focus()
        Cursor.Current = Cursors.Default
        btnPrint.Enabled = True
        btnPreview.Enabled = True
        btnExit.Enabled = True
        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True
        ChkDetail.Enabled = True
        txtUnitNo.Enabled = True
        dToDate = Nothing
        dFrDate = Nothing
    End Sub
    ''' <summary>
    ''' Double click and F5 both open the truck lookup, as the tooltip set on load tells the user.
    ''' </summary>
    Private Sub txtUnitNo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUnitNo.DoubleClick
        LookUpId()
    End Sub

    Private Sub txtUnitNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUnitNo.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookUpId()
        End If
    End Sub


    ''' <summary>
    ''' Checks a typed unit against SysVar.TTruckTable when the box loses focus; a blank box means
    ''' all units and skips the check entirely.
    ''' </summary>
    Private Sub txtUnitNo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtUnitNo.Validating
        Dim strTranNo As String
        strTranNo = txtUnitNo.Text.ToString.Trim.ToUpper

        ' The label is cleared first so it never keeps the model and plate of a unit that is no
        ' longer in the box.
        lblUnitNo.ResetText()
        If strTranNo.ToString.Length > 0 Then
            ' The key goes through FillFieldSpace with width 12, the same width PrDrPayList uses
            ' for its UNITNO filter, before the TRUCK_UNITNO lookup.
            strTranNo = FillFieldSpace(strTranNo.ToString, 12)
            If SysVar.TTruckTable.Find("UNITNO:" & PrepareStr(strTranNo.ToString), "TRUCK_UNITNO", False, False) = False Then
                ' An unknown unit is reported and the box is emptied, which turns the report back
                ' to all units; the event is not cancelled, so focus still moves on.
                MsgBox("Truck - Unit Number Not on File!", MsgBoxStyle.Critical, "Truck - Unit Number Validation")
                txtUnitNo.Text = ""
            Else
                ' On a match the found truck row supplies Model and PlateNo, shown joined by two
                ' spaces.
                lblUnitNo.Text = GetStrData(SysVar.TTruckTable, "Model").ToString.Trim & "  " & GetStrData(SysVar.TTruckTable, "PlateNo").ToString.Trim
            End If
        End If
        strTranNo = Nothing
    End Sub
    ''' <summary>
    ''' Fills Pdoc with a page header table and one body table for the current form settings. Both
    ''' layouts do the same record walk: filter SysVar.TDrAmtTable, switch to the unit index, take
    ''' each unit's run of records, add each record's Amount to the unit total and its job's sales
    ''' amount to the sales total. LineNo always points at the next free row of the body table.
    ''' </summary>
    Private Sub PrDrPayList()

        Dim z1 As C1.C1Preview.RenderTable
        Dim z2 As C1.C1Preview.RenderTable
        Dim LineNo As Integer = 0
        Dim dbDifference As Double = 0
        Dim dFrDate, dToDate As Date
        Dim strUnitNoFilter As String
        Dim strJobNo10 As String
        Dim strUnitNo12 As String
        Dim strUnitNo12Desc As String
        Dim dbTotalDr As Double = 0
        Dim dbGrandTotal As Double = 0
        Dim dbTotalSales As Double = 0

        Cursor.Current = Cursors.WaitCursor

        ' SysVar.TSysValueTable is positioned on its first row so the Company value read for the
        ' header comes from that row.
        SysVar.TSysValueTable.First()
        z1 = New C1.C1Preview.RenderTable(Pdoc)
        z2 = New C1.C1Preview.RenderTable(Pdoc)

        ' Checked gives the landscape detail list with a row per payment record; unchecked gives
        ' the summary with one row per unit.
        If ChkDetail.Checked = True Then
            Pdoc.PageLayout.PageSettings.Landscape = True
            Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
            Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
            Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
            Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"

            Pdoc.Style.FontName = "Times New Roman"

            SysVar.TSysValueTable.First()

            ' As the page header, z1's three rows (company, then date with title and page number,
            ' then the job date range) repeat on every page.
            Pdoc.PageLayout.PageHeader = z1
            z1.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
            z1.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
            z1.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto

            z1.Style.Spacing.Bottom = "2mm"
            z1.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
            z1.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
            z1.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right

            ' Row 0 spans all three header columns so the company name is centred across the page.
            z1.Cells(0, 0).SpanCols = 3
            z1.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
            z1.Cells(0, 0).Text = GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
            z1.Cells(0, 0).Style.FontSize = 12
            z1.Cells(0, 0).Style.FontBold = True
            z1.Cells(0, 0).Style.FontUnderline = True

            ' The printed date is today's date, not either end of the job range.
            z1.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
            z1.Cells(1, 0).Style.FontBold = True

            z1.Cells(1, 1).Text = "Unit Payment Allocation List (DETAIL)"
            z1.Cells(1, 1).Style.FontBold = True
            z1.Cells(1, 1).Style.FontSize = 10

            ' [PageNo] and [PageCount] are tags the C1 document fills in with page numbers when it
            ' is generated.
            z1.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
            z1.Cells(1, 2).Style.FontBold = True

            z1.Rows(1).Style.FontSize = 10

            z1.Cells(2, 0).SpanCols = 3
            ' The range line formats the picker values directly, so it shows the same dates the
            ' filter below uses.
            z1.Cells(2, 0).Text = "From Job Date: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & "   TO: " & Format(C1DToDate.Value, "MMM dd, yyyy")
            z1.Cells(2, 0).Style.FontBold = True
            z1.Cells(2, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center

            z1.Rows(2).Style.FontSize = 10

            '----------------------------Print List
            LineNo = 0

            ' Row 0 of the body table is marked as a page header group, so the column headings
            ' repeat at the top of each page the table breaks onto.
            z2.RowGroups(0, 1).PageHeader = True
            ' Eight columns: date, container, booking, from, to, job, unit and amount; only the
            ' amount column is right aligned.
            z2.Cols(0).Width = 0.9
            z2.Cols(1).Width = 1.1
            z2.Cols(2).Width = 1.2
            z2.Cols(3).Width = 2.3
            z2.Cols(4).Width = 2.3
            z2.Cols(5).Width = 0.8
            z2.Cols(6).Width = 1
            z2.Cols(7).Width = 1.1

            z2.Cols(7).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
            '----------------------------------Print List Column Heading 
            z2.Cells(0, 0).Text = "DATE"
            z2.Cells(0, 1).Text = "Container #"
            z2.Cells(0, 2).Text = "Booking #"
            z2.Cells(0, 3).Text = "Moved FROM"
            z2.Cells(0, 4).Text = "Moved TO"
            z2.Cells(0, 5).Text = "JOB #"
            z2.Cells(0, 6).Text = "UNIT #"
            z2.Cells(0, 7).Text = "AMOUNT"

            z2.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
            z2.Rows(0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
            z2.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
            z2.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)
            LineNo = 1
            '-------------------------------------Get Dates and UnitNo
            dFrDate = C1DFromDate.Value
            dToDate = C1DToDate.Value
            dToDate = C1DToDate.Value
            dFrDate = C1DFromDate.Value

            ' The filter is applied while the date index is active, and the table is then switched
            ' to DRAMT_UNITNO so the walk below visits records in unit order.
            SysVar.TDrAmtTable.ActiveIndex = "DRAMT_DRDATE"
            strUnitNoFilter = txtUnitNo.Text.ToString.Trim
            ' A blank unit box adds no UNITNO clause, so every unit in the range is listed;
            ' otherwise the unit is padded to width 12, as in the Validating handler.
            If strUnitNoFilter.ToString.Trim.Length > 0 Then
                strUnitNoFilter = FillFieldSpace(strUnitNoFilter.ToString, 12)
                ' Only records in the range with INVTYPE 'I' and PAYHOURLY False are reported; the
                ' upper bound is built with RetDBDateFormatTime, while the lower bound uses
                ' RetDBDateFormat.
                SysVar.TDrAmtTable.SetFilter("DRDATE >= '" & RetDBDateFormat(dFrDate.Date) & "' AND DRDATE <= '" & RetDBDateFormatTime(dToDate.Date) & "' AND UNITNO = " & PrepareStr(strUnitNoFilter.ToString) & " AND INVTYPE = 'I'  AND PAYHOURLY = False", True)
            Else
                SysVar.TDrAmtTable.SetFilter("DRDATE >= '" & RetDBDateFormat(dFrDate.Date) & "' AND DRDATE <= '" & RetDBDateFormatTime(dToDate.Date) & "' AND INVTYPE = 'I'  AND PAYHOURLY = False", True)
            End If

            SysVar.TDrAmtTable.ActiveIndex = "DRAMT_UNITNO"
            SysVar.TDrAmtTable.First()
            ' Each pass of the outer loop handles one unit: a heading row, its detail rows, a
            ' total row and a grey spacer row. With no matching records neither loop runs and all
            ' totals print as $0.00.
            Do While SysVar.TDrAmtTable.EndOfTable = False
                dbTotalDr = 0
                ' The untrimmed UnitNo is kept as the group key because the inner loop compares it
                ' with each record's untrimmed UnitNo.
                strUnitNo12 = GetStrData(SysVar.TDrAmtTable, "UnitNo").ToString
                strUnitNo12Desc = strUnitNo12.ToString.Trim
                '------------------------------Add Unit No and Owner Name
                z2.Cells(LineNo, 0).SpanCols = 7
                ' The unit heading spans seven columns; when the truck is found and has an owner
                ' id, the name from GetOwnerName is appended after three spaces, otherwise only
                ' the trimmed unit shows.
                If SysVar.TTruckTable.Find("UNITNO:" & PrepareStr(strUnitNo12.ToString), "TRUCK_UNITNO", False, False) Then
                    If GetStrData(SysVar.TTruckTable, "OwnId").ToString.Trim.Length > 0 Then
                        strUnitNo12Desc = strUnitNo12Desc.ToString & "   " & GetOwnerName(GetStrData(SysVar.TTruckTable, "OwnId").ToString).Trim
                    End If
                End If
                z2.Cells(LineNo, 0).Text = strUnitNo12Desc.ToString.Trim
                z2.Rows(LineNo).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
                LineNo = LineNo + 1

                ' The inner loop relies on a unit's records being adjacent in DRAMT_UNITNO order.
                ' It stops at the first record with another UnitNo or at end of table, and leaves
                ' that record current for the next outer pass.
                Do While GetStrData(SysVar.TDrAmtTable, "UnitNo").ToString = strUnitNo12.ToString And SysVar.TDrAmtTable.EndOfTable = False
                    '-------------------------------------------------Date
                    If SysVar.TDrAmtTable.Get("DrDate").IsNull Then
                        ' A null DrDate leaves the date cell blank instead of formatting a missing
                        ' value.
                        z2.Cells(LineNo, 0).Text = " "
                    Else
                        z2.Cells(LineNo, 0).Text = Format(SysVar.TDrAmtTable.Get("DrDate").Value, "MMM dd, yyyy")
                    End If

                    '------------------------------------------------BOL and Container No
                    '------------------------------Set Job No
                    strJobNo10 = GetStrData(SysVar.TDrAmtTable, "JobNo").ToString.Trim
                    ' Job numbers are padded to width 10 for both the INVDET_JOBNO and JOBNO_JOBNO
                    ' lookups.
                    strJobNo10 = FillFieldSpace(strJobNo10.ToString, 10)
                    ' Container, booking and the sales amount come from the invoice detail row
                    ' when one exists, otherwise from the job table's Container, Booking and
                    ' JobAmt. If neither table has the job, no sales are added and the booking
                    ' cell stays empty.
                    If SysVar.TInvDetTable.Find("JOBNO:" & PrepareStr(strJobNo10.ToString), "INVDET_JOBNO", False, False) Then
                        z2.Cells(LineNo, 1).Text = GetStrData(SysVar.TInvDetTable, "BolNumber").ToString.Trim
                        z2.Cells(LineNo, 2).Text = GetStrData(SysVar.TInvDetTable, "Booking").ToString.Trim
                        dbTotalSales = dbTotalSales + GetDoubleData(SysVar.TInvDetTable, "Amount")
                    Else
                        If SysVar.TJobNoTable.Find("JOBNO:" & PrepareStr(strJobNo10.ToString), "JOBNO_JOBNO", False, False) Then
                            z2.Cells(LineNo, 1).Text = GetStrData(SysVar.TJobNoTable, "Container").ToString.Trim
                            z2.Cells(LineNo, 2).Text = GetStrData(SysVar.TJobNoTable, "Booking").ToString.Trim
                            dbTotalSales = dbTotalSales + GetDoubleData(SysVar.TJobNoTable, "JobAmt")
                        Else
                            z2.Cells(LineNo, 1).Text = " "
                        End If
                    End If

                    '----------------------------------------------Other
                    z2.Cells(LineNo, 3).Text = GetStrData(SysVar.TDrAmtTable, "PickFrom").ToString.Trim
                    z2.Cells(LineNo, 4).Text = GetStrData(SysVar.TDrAmtTable, "DropAt").ToString.Trim
                    z2.Cells(LineNo, 5).Text = GetStrData(SysVar.TDrAmtTable, "JobNo").ToString.Trim
                    z2.Cells(LineNo, 6).Text = GetStrData(SysVar.TDrAmtTable, "UnitNo").ToString.Trim
                    ' Amounts use $#,###,##0.00, so 1234.5 prints as $1,234.50 and 0 prints as
                    ' $0.00.
                    z2.Cells(LineNo, 7).Text = Format(GetDoubleData(SysVar.TDrAmtTable, "Amount"), "$#,###,##0.00")
                    z2.Rows(LineNo).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
                    LineNo = LineNo + 1
                    '----------------------------Container2
                    If SysVar.TInvDetTable.Find("JOBNO:" & PrepareStr(strJobNo10.ToString), "INVDET_JOBNO", False, False) Then
                        If GetStrData(SysVar.TInvDetTable, "Container2").ToString.Trim.Length > 0 Then
                            z2.Cells(LineNo, 1).Text = GetStrData(SysVar.TInvDetTable, "Container2").ToString.Trim
                            z2.Rows(LineNo).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
                            LineNo = LineNo + 1
                        End If
                    Else
                        If SysVar.TJobNoTable.Find("JOBNO:" & PrepareStr(strJobNo10.ToString), "JOBNO_JOBNO", False, False) Then
                            If GetStrData(SysVar.TJobNoTable, "Container2").ToString.Trim.Length > 0 Then
                                z2.Cells(LineNo, 1).Text = GetStrData(SysVar.TJobNoTable, "Container2").ToString.Trim
                                z2.Rows(LineNo).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
                                LineNo = LineNo + 1
                            End If
                        End If
                    End If
                    '--------------------------------------------
                    dbTotalDr = dbTotalDr + GetDoubleData(SysVar.TDrAmtTable, "Amount")
                    ' Rounding after each addition keeps the unit total at two decimals; for
                    ' example, 0.1 plus 0.2 gives 0.3 rather than 0.30000000000000004.
                    dbTotalDr = Round(dbTotalDr, 2)
                    ' Next must come last in the pass so the inner loop's condition reads the
                    ' following record's UnitNo.
                    SysVar.TDrAmtTable.Next()
                Loop

                ' The grand total is the sum of the already rounded unit totals.
                dbGrandTotal = dbGrandTotal + dbTotalDr

                ' The total row spans columns 0 to 5, leaves column 6 empty and puts the amount in
                ' column 7. For example, a unit with two jobs, one of them with a second
                ' container, uses a heading, two detail rows, one container row, a total and a
                ' spacer, six rows in all.
                z2.Cells(LineNo, 0).SpanCols = 6
                z2.Cells(LineNo, 0).Text = strUnitNo12Desc.ToString.Trim & "  TOTAL"
                z2.Cells(LineNo, 7).Text = Format(dbTotalDr, "$#,###,##0.00")
                z2.Rows(LineNo).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

                LineNo = LineNo + 1
                ' A grey row spanning all eight columns separates one unit's block from the next.
                z2.Cells(LineNo, 0).SpanCols = 8
                z2.Rows(LineNo).Style.BackColor = Color.FromArgb(225, 225, 225)
                LineNo = LineNo + 1
            Loop

            z2.Cells(LineNo, 0).SpanCols = 8
            z2.Rows(LineNo).Style.BackColor = Color.FromArgb(225, 225, 225)
            LineNo = LineNo + 1

            z2.Cells(LineNo, 0).SpanCols = 6
            z2.Cells(LineNo, 0).Text = "TOTAL"
            z2.Cells(LineNo, 7).Text = Format(dbGrandTotal, "$#,###,##0.00")
            z2.Rows(LineNo).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

            LineNo = LineNo + 1
            ' The difference is sales minus payments; for example, 500.00 in sales and 320.00 paid
            ' gives $180.00, and when payments exceed sales the result prints with a leading minus
            ' sign.
            dbDifference = dbTotalSales - dbGrandTotal

            z2.Cells(LineNo, 0).SpanCols = 8
            z2.Cells(LineNo, 0).Text = "TOTAL SALES:  " & Format(dbTotalSales, "$#,###,##0.00") & "  Minus  " & _
            Format(dbGrandTotal, "$#,###,##0.00") & "  =  " & Format(dbDifference, "$#,###,##0.00")
            z2.Rows(LineNo).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

            LineNo = LineNo + 1
        Else

            ' The summary layout uses the same margins, font and page header rows as the detail
            ' branch; only the title text differs.
            Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
            Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
            Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
            Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"

            Pdoc.Style.FontName = "Times New Roman"

            SysVar.TSysValueTable.First()

            Pdoc.PageLayout.PageHeader = z1
            z1.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
            z1.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
            z1.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto

            z1.Style.Spacing.Bottom = "2mm"
            z1.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
            z1.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
            z1.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right

            z1.Cells(0, 0).SpanCols = 3
            z1.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
            z1.Cells(0, 0).Text = GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
            z1.Cells(0, 0).Style.FontSize = 12
            z1.Cells(0, 0).Style.FontBold = True
            z1.Cells(0, 0).Style.FontUnderline = True

            z1.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
            z1.Cells(1, 0).Style.FontBold = True

            z1.Cells(1, 1).Text = "Unit Payment Allocation List (SUMMARY)"
            z1.Cells(1, 1).Style.FontBold = True
            z1.Cells(1, 1).Style.FontSize = 10

            z1.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
            z1.Cells(1, 2).Style.FontBold = True

            z1.Rows(1).Style.FontSize = 10

            z1.Cells(2, 0).SpanCols = 3
            z1.Cells(2, 0).Text = "From Job Date: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & "   TO: " & Format(C1DToDate.Value, "MMM dd, yyyy")
            z1.Cells(2, 0).Style.FontBold = True
            z1.Cells(2, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center

            z1.Rows(2).Style.FontSize = 10

            '----------------------------Print List
            LineNo = 0

            ' Two columns, unit number and amount, with the heading row again repeated on each
            ' page.
            z2.RowGroups(0, 1).PageHeader = True
            z2.Cols(0).Width = 1.6
            z2.Cols(1).Width = 1.2

            z2.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
            '----------------------------------Print List Column Heading 
            z2.Cells(0, 0).Text = "UNIT NUMBER"
            z2.Cells(0, 1).Text = "AMOUNT"

            z2.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
            z2.Rows(0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
            z2.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
            z2.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)
            LineNo = 1
            '-------------------------------------Get Dates and UnitNo
            dFrDate = C1DFromDate.Value
            dToDate = C1DToDate.Value
            dToDate = C1DToDate.Value
            dFrDate = C1DFromDate.Value

            SysVar.TDrAmtTable.ActiveIndex = "DRAMT_DRDATE"
            strUnitNoFilter = txtUnitNo.Text.ToString.Trim
            If strUnitNoFilter.ToString.Trim.Length > 0 Then
                strUnitNoFilter = FillFieldSpace(strUnitNoFilter.ToString, 12)
                SysVar.TDrAmtTable.SetFilter("DRDATE >= '" & RetDBDateFormat(dFrDate.Date) & "' AND DRDATE <= '" & RetDBDateFormatTime(dToDate.Date) & "' AND UNITNO = " & PrepareStr(strUnitNoFilter.ToString) & " AND INVTYPE = 'I' AND PAYHOURLY = False", True)
            Else
                SysVar.TDrAmtTable.SetFilter("DRDATE >= '" & RetDBDateFormat(dFrDate.Date) & "' AND DRDATE <= '" & RetDBDateFormatTime(dToDate.Date) & "' AND INVTYPE = 'I' AND PAYHOURLY = False", True)
            End If

            SysVar.TDrAmtTable.ActiveIndex = "DRAMT_UNITNO"
            SysVar.TDrAmtTable.First()
            Do While SysVar.TDrAmtTable.EndOfTable = False
                dbTotalDr = 0
                strUnitNo12 = GetStrData(SysVar.TDrAmtTable, "UnitNo").ToString
                ' Same grouping walk as the detail branch, but it only sums: sales from the
                ' invoice detail or job table, and payments into the unit total, without a row per
                ' record.
                Do While GetStrData(SysVar.TDrAmtTable, "UnitNo").ToString = strUnitNo12.ToString And SysVar.TDrAmtTable.EndOfTable = False

                    '------------------------------------------------Set Job No
                    strJobNo10 = GetStrData(SysVar.TDrAmtTable, "JobNo").ToString.Trim
                    strJobNo10 = FillFieldSpace(strJobNo10.ToString, 10)
                    If SysVar.TInvDetTable.Find("JOBNO:" & PrepareStr(strJobNo10.ToString), "INVDET_JOBNO", False, False) Then
                        dbTotalSales = dbTotalSales + GetDoubleData(SysVar.TInvDetTable, "Amount")
                    Else
                        If SysVar.TJobNoTable.Find("JOBNO:" & PrepareStr(strJobNo10.ToString), "JOBNO_JOBNO", False, False) Then
                            dbTotalSales = dbTotalSales + GetDoubleData(SysVar.TJobNoTable, "JobAmt")
                        End If
                    End If
                    '--------------------------------------------
                    dbTotalDr = dbTotalDr + GetDoubleData(SysVar.TDrAmtTable, "Amount")
                    dbTotalDr = Round(dbTotalDr, 2)
                    SysVar.TDrAmtTable.Next()
                Loop
                dbGrandTotal = dbGrandTotal + dbTotalDr

                ' One bold row per unit with the trimmed unit number and its rounded total; owner
                ' names are not looked up in this layout.
                z2.Cells(LineNo, 0).Text = strUnitNo12.ToString.Trim
                z2.Cells(LineNo, 1).Text = Format(dbTotalDr, "$#,###,##0.00")
                z2.Rows(LineNo).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

                LineNo = LineNo + 1
            Loop

            ' After the unit rows come a grey spacer, the grand TOTAL, another spacer, and then
            ' total sales, the payment total and their difference on three separate rows.
            z2.Cells(LineNo, 0).SpanCols = 2
            z2.Rows(LineNo).Style.BackColor = Color.FromArgb(225, 225, 225)

            LineNo = LineNo + 1
            z2.Cells(LineNo, 0).Text = "TOTAL"
            z2.Cells(LineNo, 1).Text = Format(dbGrandTotal, "$#,###,##0.00")
            z2.Rows(LineNo).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
            LineNo = LineNo + 1

            z2.Cells(LineNo, 0).SpanCols = 2
            z2.Rows(LineNo).Style.BackColor = Color.FromArgb(225, 225, 225)

            LineNo = LineNo + 1
            dbDifference = dbTotalSales - dbGrandTotal
            z2.Cells(LineNo, 0).Text = "TOTAL SALES"
            z2.Cells(LineNo, 1).Text = Format(dbTotalSales, "$#,###,##0.00")
            z2.Rows(LineNo).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
            LineNo = LineNo + 1

            z2.Cells(LineNo, 0).Text = "MINUS PAYMENT AMOUNT"
            z2.Cells(LineNo, 1).Text = Format(dbGrandTotal, "$#,###,##0.00")
            z2.Rows(LineNo).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
            LineNo = LineNo + 1

            z2.Cells(LineNo, 0).Text = "DIFFERENCE"
            z2.Cells(LineNo, 1).Text = Format(dbDifference, "$#,###,##0.00")
            z2.Rows(LineNo).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

            LineNo = LineNo + 1

        End If


        ' Cell font, padding and the 1pt black borders and grid lines apply to whichever body
        ' table was built, once all its rows exist.
        z2.CellStyle.FontSize = 9
        z2.CellStyle.Padding.All = "1mm"
        z2.Style.Borders.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        z2.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        z2.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", Color.Black)
        z2.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", Color.Black)

        ' The body table is added to Pdoc.Body only after every row is filled; the calling
        ' handler's Generate then lays it out.
        Pdoc.Body.Children.Add(z2)

        z2 = Nothing
        z1 = Nothing
        LineNo = 0
        dbDifference = 0
        dFrDate = Nothing : dToDate = Nothing
        strUnitNoFilter = Nothing
        strJobNo10 = Nothing
        strUnitNo12 = Nothing
        strUnitNo12Desc = Nothing
        dbTotalDr = 0
        dbGrandTotal = 0
        dbTotalSales = 0
        ' The filter is removed so later users of the shared SysVar.TDrAmtTable see all records
        ' again, while the active index is left at DRAMT_UNITNO.
        SysVar.TDrAmtTable.ResetFilter()
        GC.Collect()
        Cursor.Current = Cursors.Default
    End Sub

#End Region

End Class
