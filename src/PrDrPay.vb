' Builds and shows a landscape transaction report for one driver or one truck unit over a chosen
' job-date range, using the C1 preview document Pdoc. The user picks DRIVER or a unit in CmbTo,
' types or browses an ID into txtSchId, and sets the date range. txtSchId_Validating checks the ID
' against the driver or truck table and fills lblSchName. The Preview and Print buttons repeat the
' same checks, lock the inputs, and call PrDrPayList to fill Pdoc. They then generate Pdoc, hand
' it to a PreviewNew form, and clear it so the next run starts empty. PrDrPayList filters
' TDrAmtTable once and walks it three times for job rows ("I"), deductions ("D") and other items
' ("O"), then prints the combined totals.
Imports C1.C1Preview
Imports C1.C1Preview.Style
Imports C1.Win.C1Input
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Public Class PrDrPay

    ''' <summary>
    ''' Opens the driver lookup when CmbTo reads DRIVER and the truck lookup otherwise; both forms
    ''' receive the current box text. iStrData is set to a single space before either dialog opens,
    ''' and the box takes its value only when the dialog returns OK, so Cancel leaves the typed ID
    ''' untouched.
    ''' </summary>
    Private Sub LookUpId()
        ' Lookup - SubDriver ID, Truck - Unit No, Trailer - Id
        iStrData = " "
        If Me.CmbTo.Text.ToString.Trim = "DRIVER" Then
            Dim LookDL As New LookDrv(Me.txtSchId.Text.ToString)
            If LookDL.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Me.txtSchId.Text = iStrData.ToString
            End If
            ' Each lookup form is disposed whichever way it closed, because ShowDialog does not
            ' dispose a modal form.
            LookDL.Dispose()
        Else
            Dim LookTruck As New LookTruck(Me.txtSchId.Text.ToString)
            If LookTruck.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Me.txtSchId.Text = iStrData.ToString
            End If
            LookTruck.Dispose()
        End If

    End Sub

    Private Sub PrDrPay_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Pdoc is reused by every Preview and Print run and is only disposed here, when the form
        ' goes away.
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    Private Sub PrDrPay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter is swallowed and turned into a Tab keystroke, so pressing Enter moves focus to the
        ' next control instead of activating a button.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            System.Windows.Forms.SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub PrDrPay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Driver / Owner Transactions List")
        ToolTip.SetToolTip(btnPrint, "Print Driver / Owner Transactions List to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Driver / Owner Transactions List on screen")
        ToolTip.SetToolTip(C1DFromDate, "Enter From Job Date to Print Driver / Owner Transactions List From")
        ToolTip.SetToolTip(C1DToDate, "Enter To Job Date to Print Driver / Owner Transactions List TO")
        ToolTip.SetToolTip(txtSchId, "Enter Driver / Unit # to Print Transactions for. Press F5 or Double Click to Browse")
        ToolTip.SetToolTip(CmbTo, "Select Driver or Unit to Print Transactions for")

        ' Defaults the range to the last 30 days; on the 31st of a month the From date lands on
        ' the 1st of the same 31-day month.
        C1DFromDate.Value = VB.DateAdd(DateInterval.Day, -30, Now.Date)
        C1DToDate.Value = Now.Date

        ' Index 0 is the first CmbTo entry, so that entry is the starting mode; the Validating and
        ' report code compare the trimmed text with "DRIVER".
        Me.CmbTo.SelectedIndex = 0
        ' IDs are upper-cased as typed to match the upper-cased keys that Validating looks up.
        txtSchId.CharacterCasing = CharacterCasing.Upper
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order: To date empty, From date empty, From after To (dates only,
    ''' times ignored), then a blank ID. The first failure shows a message and builds nothing.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Job Date!", MsgBoxStyle.OkOnly, "TO Job Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Job Date!", MsgBoxStyle.OkOnly, "From Job Date Validation")
            Exit Sub
        End If

        Dim FromDate As DateTime = CDate(C1DFromDate.Value)
        Dim ToDate As DateTime = CDate(C1DToDate.Value)
        If FromDate.Date > ToDate.Date Then
            MsgBox("Error in Job Date Range!", MsgBoxStyle.OkOnly, "Job Date Range Validation")
            Exit Sub
        End If
        If Me.txtSchId.Text.ToString.Trim.Length = 0 Then
            MsgBox("Enter Unit or Driver to Print for", MsgBoxStyle.Critical, "Select Driver or Unit Number to Print List for")
            Exit Sub
        End If
        ' Inputs and buttons stay disabled while the report is built and shown, so the criteria
        ' cannot change between PrDrPayList reading them and the preview using the result.
        Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Me.btnPrint.Enabled = False
        Me.btnPreview.Enabled = False
        Me.btnExit.Enabled = False
        Me.C1DFromDate.Enabled = False
        Me.C1DToDate.Enabled = False
        Me.CmbTo.Enabled = False
        Me.txtSchId.Enabled = False

        ' PrDrPayList only adds content to Pdoc; Generate lays that content out into pages before
        ' any viewer can show it.
        PrDrPayList()

        Pdoc.Generate()

        Dim frm As PreviewNew = New PreviewNew(Pdoc, "Print Driver / Owner Transactions List", False)
        frm.ShowDialog(Me)
        frm.Dispose()

        ' PrDrPayList appends its table to Pdoc.Body on every call, so clearing here keeps the
        ' next run from printing the earlier report as well.
        Pdoc.Clear()

        GC.Collect()
        'enable buttons for next report
        Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        ' Everything disabled above is re-enabled in the same set, so the form returns to its
        ' starting state.
        Me.btnPrint.Enabled = True
        Me.btnPreview.Enabled = True
        Me.btnExit.Enabled = True
        Me.C1DFromDate.Enabled = True
        Me.C1DToDate.Enabled = True
        Me.CmbTo.Enabled = True
        Me.txtSchId.Enabled = True
        FromDate = Nothing
        ToDate = Nothing
    End Sub

    ''' <summary>
    ''' Same validation, locking and build sequence as Preview; the only difference is the third
    ''' PreviewNew argument and the form being shown with Show rather than ShowDialog.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Job Date!", MsgBoxStyle.OkOnly, "TO Job Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Job Date!", MsgBoxStyle.OkOnly, "From Job Date Validation")
            Exit Sub
        End If

        Dim FromDate As DateTime = CDate(C1DFromDate.Value)
        Dim ToDate As DateTime = CDate(C1DToDate.Value)
        If FromDate.Date > ToDate.Date Then
            MsgBox("Error in Job Date Range!", MsgBoxStyle.OkOnly, "Job Date Range Validation")
            Exit Sub
        End If
        If Me.txtSchId.Text.ToString.Trim.Length = 0 Then
            MsgBox("Enter Unit or Driver to Print for", MsgBoxStyle.Critical, "Select Driver or Unit Number to Print List for")
            Exit Sub
        End If
        Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Me.btnPrint.Enabled = False
        Me.btnPreview.Enabled = False
        Me.btnExit.Enabled = False
        Me.C1DFromDate.Enabled = False
        Me.C1DToDate.Enabled = False
        Me.CmbTo.Enabled = False
        Me.txtSchId.Enabled = False
        PrDrPayList()

        Pdoc.Generate()

        Dim frm As PreviewNew = New PreviewNew(Pdoc, "Print Driver / Owner Transactions List", True)
        frm.Show(Me)
        frm.Dispose()

        Pdoc.Clear()
        GC.Collect()
        ' Focus returns to this form after the preview form is shown.
        Me.Focus()
        'enable buttons for next report
        Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Me.btnPrint.Enabled = True
        Me.btnPreview.Enabled = True
        Me.btnExit.Enabled = True
        Me.C1DFromDate.Enabled = True
        Me.C1DToDate.Enabled = True
        Me.CmbTo.Enabled = True
        Me.txtSchId.Enabled = True
        FromDate = Nothing
        ToDate = Nothing
    End Sub

    ''' <summary>
    ''' Double-click and F5 (below) both run the same lookup.
    ''' </summary>
    Private Sub txtSchId_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSchId.DoubleClick
        LookUpId()
    End Sub

    Private Sub txtSchId_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSchId.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookUpId()
        End If
    End Sub

    ''' <summary>
    ''' Looks up the typed ID and puts a readable name into lblSchName. On a miss it blanks the ID
    ''' but does not cancel, so focus still moves and the empty box is caught later by the blank-ID
    ''' check in Preview and Print.
    ''' </summary>
    Private Sub txtSchId_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchId.Validating
        Dim tmpId As String = Me.txtSchId.Text.ToString.Trim.ToUpper
        ' The label is cleared first, so a blank or unknown ID never leaves an earlier name
        ' showing.
        lblSchName.ResetText()
        If tmpId.ToString.Length > 0 Then
            'ID:XXXXXXXX 20 Char left adjusted with trailing spaces
            If Me.CmbTo.Text.ToString.Trim = "DRIVER" Then
                ' Driver keys are stored as "ID:" plus the ID left-aligned in 20 characters, so
                ' "D7" is padded to D7 followed by 18 spaces before the search.
                tmpId = FillFieldSpace(tmpId.ToString, 20)
                If Not TDriverTable.Find("ID:" & PrepareStr(tmpId.ToString), "DRIVER_ID", False, False) Then
                    MsgBox("Driver ID Not on File!", MsgBoxStyle.Critical, "Driver ID Validation")
                    Me.txtSchId.Text = ""
                Else
                    ' The driver label reads "Last, First". PrDrPayList later reuses this label
                    ' text as the driver report title.
                    lblSchName.Text = GetStrData(TDriverTable, "LastName").ToString.Trim & ", " & GetStrData(TDriverTable, "FirstName").ToString.Trim
                End If
            Else
                ' Truck unit keys use a 12-character padded width instead of the driver's 20.
                tmpId = FillFieldSpace(tmpId.ToString, 12)
                If Not TTruckTable.Find("UNITNO:" & PrepareStr(tmpId.ToString), "TRUCK_UNITNO", False, False) Then
                    MsgBox("Truck - Unit Number Not on File!", MsgBoxStyle.Critical, "Truck - Unit Number Validation")
                    Me.txtSchId.Text = ""
                Else
                    ' For a unit the label shows model and plate, separated by two spaces.
                    lblSchName.Text = GetStrData(TTruckTable, "Model").ToString.Trim & "  " & GetStrData(TTruckTable, "PlateNo").ToString.Trim
                End If
            End If
        End If
        tmpId = Nothing
    End Sub
    '*****************************************************
    '*****   Create Driver / Owner Transactions List      ******
    '*****************************************************
    Private Sub PrDrPayList()
        ' Fills Pdoc with a repeating page header and one detail table. It reads the form's
        ' current date range, mode and ID, which Preview and Print have already checked. Jobs,
        ' deductions and other items each get a section from their own pass over the same filtered
        ' TDrAmtTable. The summary rows combine the three passes' running totals.
        Dim rwCnt As Integer
        Dim FromDate, ToDate As DateTime
        Dim Bkg As String
        Dim PrintStr1, PrintStr2, JobNo As String
        ' TotalAmount, TotalPaid and TotalBal start as job-only sums. Later the deduction and
        ' other passes adjust TotalPaid, and the summary rows fold OtherTotalAmount and
        ' DedTotalAmount into TotalAmount.
        Dim TotalAmount, TotalPaid, TotalBal, OtherTotalAmount, DedTotalAmount As Double

        PrintStr1 = ""
        PrintStr2 = ""
        Dim hdrTable As New C1.C1Preview.RenderTable(Pdoc)
        Dim dtlTable As New C1.C1Preview.RenderTable(Pdoc)
        Pdoc.PageLayout.PageSettings.Landscape = True
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"

        Pdoc.Style.FontName = "Times New Roman"

        ' Moves to the first system-values record, from which the company name for the header is
        ' read.
        TSysValueTable.First()

        ' Used as the page header, this table repeats on every page; the [PageNo] and [PageCount]
        ' tags in its cells are replaced by C1 with the real numbers when the document is
        ' generated.
        Pdoc.PageLayout.PageHeader = hdrTable

        ' Star sizing splits the header width equally across its three columns.
        hdrTable.Cols(0).SizingMode = TableSizingModeEnum.Star
        hdrTable.Cols(1).SizingMode = TableSizingModeEnum.Star
        hdrTable.Cols(2).SizingMode = TableSizingModeEnum.Star

        hdrTable.Style.Spacing.Bottom = "2mm"

        hdrTable.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Near
        hdrTable.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        hdrTable.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Far

        ' Row 0 spans all three columns so the company name is centred across the page.
        hdrTable.Cells(0, 0).SpanCols = 3
        hdrTable.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        hdrTable.Cells(0, 0).Text = GetStrData(TSysValueTable, "Company").ToString.Trim
        hdrTable.Cells(0, 0).Style.FontSize = 12.0
        hdrTable.Cells(0, 0).Style.FontBold = True
        hdrTable.Cells(0, 0).Style.FontUnderline = True

        hdrTable.Cells(1, 0).Text = "Date: " & Format$(Now.Date, "MMM dd, yyyy")
        hdrTable.Cells(1, 0).Style.FontBold = True

        hdrTable.Cells(1, 1).Text = "TRANSACTION LIST"
        hdrTable.Cells(1, 1).Style.FontBold = True
        hdrTable.Cells(1, 1).Style.FontSize = 12.0

        hdrTable.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        hdrTable.Cells(1, 2).Style.FontBold = True

        hdrTable.Rows(1).Style.FontSize = 10.0

        ' In DRIVER mode the title reuses lblSchName, so it relies on Validating having filled
        ' that label. In unit mode the truck is looked up again by its padded 12-character unit
        ' number to show the owner's name, and only the unit number is shown if that lookup fails.
        If Me.CmbTo.Text.ToString.Trim.ToUpper = "DRIVER" Then
            PrintStr1 = "Driver Payment Transactions   " & Me.lblSchName.Text.ToString.Trim
        Else
            JobNo = Me.txtSchId.Text.ToString.Trim
            JobNo = FillFieldSpace(JobNo.ToString, 12)
            If TTruckTable.Find("UNITNO:" & PrepareStr(JobNo.ToString), "TRUCK_UNITNO", False, False) Then
                PrintStr1 = "Unit: " & Me.txtSchId.Text.ToString.Trim & "  -Payment Transactions-   " & GetOwnerName(GetStrData(TTruckTable, "OwnId")).ToString.Trim
            Else
                PrintStr1 = "Unit: " & Me.txtSchId.Text.ToString.Trim & "  Payment Transactions"
            End If
        End If

        hdrTable.Cells(2, 0).SpanCols = 3
        hdrTable.Cells(2, 0).Text = PrintStr1.ToString.Trim
        hdrTable.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        hdrTable.Cells(2, 0).Style.FontBold = True
        hdrTable.Cells(2, 0).Style.FontSize = 12.0


        ' The range line is built from the controls' raw values rather than the parsed dates.
        PrintStr1 = "From Job Date: " & Format(Me.C1DFromDate.Value, "MMM dd, yyyy") & "   TO: " & Format(Me.C1DToDate.Value, "MMM dd, yyyy")
        hdrTable.Cells(3, 0).SpanCols = 3
        hdrTable.Cells(3, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        hdrTable.Cells(3, 0).Text = PrintStr1.ToString.Trim
        hdrTable.Cells(3, 0).Style.FontBold = True
        hdrTable.Rows(3).Style.FontSize = 10.0
        rwCnt = 0

        ' Marks row 0 as a table header so the column titles repeat at the top of each page the
        ' table spans.
        dtlTable.RowGroups(0, 1).PageHeader = True

        ' The nine column widths sum to 10.4, sized for the landscape page with 0.3-inch margins.
        dtlTable.Cols(0).Width = 0.9
        dtlTable.Cols(1).Width = 1.1
        dtlTable.Cols(2).Width = 1.2
        dtlTable.Cols(3).Width = 2
        dtlTable.Cols(4).Width = 2
        dtlTable.Cols(5).Width = 0.7
        dtlTable.Cols(6).Width = 0.8
        dtlTable.Cols(7).Width = 0.8
        dtlTable.Cols(8).Width = 0.9

        ' The amount, paid and balance columns are right-aligned so their decimal places line up.
        dtlTable.Cols(6).Style.TextAlignHorz = AlignHorzEnum.Far
        dtlTable.Cols(7).Style.TextAlignHorz = AlignHorzEnum.Far
        dtlTable.Cols(8).Style.TextAlignHorz = AlignHorzEnum.Far

        dtlTable.Cells(0, 0).Text = "DATE"
        dtlTable.Cells(0, 1).Text = "Container #"
        dtlTable.Cells(0, 2).Text = "Booking #"
        dtlTable.Cells(0, 3).Text = "Moved FROM"
        dtlTable.Cells(0, 4).Text = "Moved TO"
        dtlTable.Cells(0, 5).Text = "JOB #"
        dtlTable.Cells(0, 6).Text = "AMOUNT"
        dtlTable.Cells(0, 7).Text = "PAID"
        dtlTable.Cells(0, 8).Text = "BALANCE"

        dtlTable.Rows(0).Style.Font = New Font("Times New Roman", 9.0, FontStyle.Bold)
        dtlTable.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        dtlTable.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        dtlTable.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)
        ' Row 0 holds the column titles, so data starts at row 1. rwCnt is the next free row
        ' throughout and must be advanced after every row written.
        rwCnt = 1
        TotalAmount = 0.0
        TotalPaid = 0.0
        TotalBal = 0.0
        'get search date range 
        FromDate = CDate(Me.C1DFromDate.Value)
        ToDate = CDate(Me.C1DToDate.Value)
        ' The table is read in DRAMT_DRDATE index order, so each section lists its rows in that
        ' key's order.
        TDrAmtTable.ActiveIndex = "DRAMT_DRDATE"
        JobNo = Me.txtSchId.Text.ToString.Trim

        ' The ID is padded to the same width its key uses (20 for drivers, 12 for units) before
        ' being placed in the filter. Rows with PAYHOURLY True are left out in every branch.
        If JobNo.ToString.Length > 0 Then
            If Me.CmbTo.Text.ToString.Trim.ToUpper = "DRIVER" Then
                JobNo = FillFieldSpace(JobNo.ToString, 20)
                TDrAmtTable.SetFilter("(DRDATE >= '" & RetDBDateFormat(FromDate.Date) & "' AND DRDATE <= '" & RetDBDateFormatTime(ToDate.Date) & "') AND DRIVERID = " & PrepareStr(JobNo.ToString) & " AND PAYHOURLY = False", True)
            Else
                JobNo = FillFieldSpace(JobNo.ToString, 12)
                TDrAmtTable.SetFilter("(DRDATE >= '" & RetDBDateFormat(FromDate.Date) & "' AND DRDATE <= '" & RetDBDateFormatTime(ToDate.Date) & "') AND UNITNO = " & PrepareStr(JobNo.ToString) & " AND PAYHOURLY = False", True)
            End If
        Else
            ' This no-ID branch filters by date and PAYHOURLY only; Preview and Print never reach
            ' it because they reject a blank ID first.
            TDrAmtTable.SetFilter("DRDATE >= '" & RetDBDateFormat(FromDate.Date) & "' AND DRDATE <= '" & RetDBDateFormatTime(ToDate.Date) & "' AND PAYHOURLY = False", True)
        End If

        ' First pass: only InvType "I" rows are printed as job lines and added into the three job
        ' totals.
        TDrAmtTable.First()
        TDrAmtTable.ActiveIndex = "DRAMT_DRDATE"
        While Not TDrAmtTable.EndOfTable
            If GetStrData(TDrAmtTable, "InvType").ToString = "I" Then
                If TDrAmtTable.Get("DrDate").IsNull Then
                    dtlTable.Cells(rwCnt, 0).Text = " "
                Else
                    dtlTable.Cells(rwCnt, 0).Text = Format(TDrAmtTable.Get("DrDate").Value, "MMM dd, yyyy")
                End If
                'get container and booking #
                JobNo = GetStrData(TDrAmtTable, "JobNo").ToString.Trim
                ' Job numbers are keyed at a padded width of 10; the padded value is also used for
                ' the "H" prefix test, the Container2 lookup and the hourly-detail match below.
                JobNo = FillFieldSpace(JobNo.ToString, 10)
                ' A job missing from TJobNoTable gets a blank container cell and no booking
                ' number.
                If TJobNoTable.Find("JOBNO:" & PrepareStr(JobNo.ToString), "JOBNO_JOBNO", False, False) Then
                    dtlTable.Cells(rwCnt, 1).Text = GetStrData(TJobNoTable, "Container").ToString.Trim
                    dtlTable.Cells(rwCnt, 2).Text = GetStrData(TJobNoTable, "Booking").ToString.Trim
                Else
                    dtlTable.Cells(rwCnt, 1).Text = " "
                End If
                ' Job numbers starting with "H" are treated as hourly summaries: hours and rate
                ' are appended to the pick-up text, and the cell is widened over both location
                ' columns, so there is no separate drop-off column.
                If Mid$(JobNo.ToString, 1, 1) = "H" Then
                    PrintStr1 = GetStrData(TDrAmtTable, "PickFrom").ToString.Trim
                    PrintStr1 = PrintStr1.ToString & "   Hours:  " & Format$(GetDoubleData(TDrAmtTable, "Hours"), "###,##0.00")
                    PrintStr1 = PrintStr1.ToString & "   @ Rate:  " & Format$(GetDoubleData(TDrAmtTable, "HourlyRate"), "$###,##0.00")
                    dtlTable.Cells(rwCnt, 3).SpanCols = 2
                    dtlTable.Cells(rwCnt, 3).Text = PrintStr1.ToString.Trim
                Else
                    dtlTable.Cells(rwCnt, 3).Text = GetStrData(TDrAmtTable, "PickFrom").ToString.Trim
                    dtlTable.Cells(rwCnt, 4).Text = GetStrData(TDrAmtTable, "DropAt").ToString.Trim
                End If
                dtlTable.Cells(rwCnt, 5).Text = GetStrData(TDrAmtTable, "JobNo").ToString.Trim
                dtlTable.Cells(rwCnt, 6).Text = Format$(GetDoubleData(TDrAmtTable, "Amount"), "$#,###,##0.00")
                dtlTable.Cells(rwCnt, 7).Text = Format$(GetDoubleData(TDrAmtTable, "AmtPaid"), "$#,###,##0.00")
                dtlTable.Cells(rwCnt, 8).Text = Format$(GetDoubleData(TDrAmtTable, "OutStand"), "$#,###,##0.00")

                dtlTable.Rows(rwCnt).Style.Font = New Font("Times New Roman", 9.0, FontStyle.Regular)
                rwCnt += 1
                ' A second container, if the job has one, goes on its own row under the job with
                ' only the container column filled.
                If TJobNoTable.Find("JOBNO:" & PrepareStr(JobNo.ToString), "JOBNO_JOBNO", False, False) Then
                    'get and print container2 if on file
                    Bkg = GetStrData(TJobNoTable, "Container2").ToString.Trim
                    If Bkg.ToString.Length > 0 Then
                        dtlTable.Cells(rwCnt, 1).Text = GetStrData(TJobNoTable, "Container2").ToString.Trim
                        dtlTable.Rows(rwCnt).Style.Font = New Font("Times New Roman", 9.0, FontStyle.Regular)
                        rwCnt += 1
                    End If
                End If
                ' Each total is rounded to 2 places after every addition to keep binary rounding
                ' drift out of the printed sums; for example, 0.10 + 0.20 is stored as 0.30 rather
                ' than 0.30000000000000004.
                TotalAmount += GetDoubleData(TDrAmtTable, "Amount")
                TotalAmount = Math.Round(TotalAmount, 2)
                TotalPaid += GetDoubleData(TDrAmtTable, "AmtPaid")
                TotalPaid = Math.Round(TotalPaid, 2)
                TotalBal += GetDoubleData(TDrAmtTable, "OutStand")
                TotalBal = Math.Round(TotalBal, 2)

                ' For an hourly job, the hourly-detail rows sharing its padded ID are listed right
                ' after it. These rows show date, container, booking, locations and job number but
                ' no amounts, and they are not added to any total.
                If Mid$(JobNo.ToString, 1, 1) = "H" Then
                    THDetTable.ActiveIndex = "HDET_HJOB"
                    If THDetTable.Find("HOURLYID:" & PrepareStr(JobNo.ToString), "HDET_HJOB", True, False) Then
                        ' The loop stops at the first record whose HourlyId differs from the job
                        ' or at end of table, so it relies on the HDET_HJOB index keeping one
                        ' job's details together.
                        Do While GetStrData(THDetTable, "HourlyId").ToString = JobNo.ToString And Not THDetTable.EndOfTable
                            If THDetTable.Get("DrDate").IsNull Then
                                dtlTable.Cells(rwCnt, 0).Text = " "
                            Else
                                dtlTable.Cells(rwCnt, 0).Text = Format(THDetTable.Get("DrDate").Value, "MMM dd, yyyy")
                            End If


                            ' Each detail row looks up its own job number for container and
                            ' booking; unlike the outer job, this number is passed as read without
                            ' padding.
                            If TJobNoTable.Find("JOBNO:" & PrepareStr(GetStrData(THDetTable, "JobNo").ToString), "JOBNO_JOBNO", False, False) Then
                                dtlTable.Cells(rwCnt, 1).Text = GetStrData(TJobNoTable, "Container").ToString.Trim
                                dtlTable.Cells(rwCnt, 2).Text = GetStrData(TJobNoTable, "Booking").ToString.Trim
                            Else
                                dtlTable.Cells(rwCnt, 1).Text = " "
                            End If
                            dtlTable.Cells(rwCnt, 3).Text = GetStrData(THDetTable, "PickFrom").ToString.Trim
                            dtlTable.Cells(rwCnt, 4).Text = GetStrData(THDetTable, "DropAt").ToString.Trim
                            dtlTable.Cells(rwCnt, 5).Text = GetStrData(THDetTable, "JobNo").ToString.Trim
                            dtlTable.Rows(rwCnt).Style.Font = New Font("Times New Roman", 9.0, FontStyle.Regular)
                            rwCnt += 1

                            If TJobNoTable.Find("JOBNO:" & PrepareStr(GetStrData(THDetTable, "JobNo").ToString), "JOBNO_JOBNO", False, False) Then
                                'get and print container2 if on file
                                Bkg = GetStrData(TJobNoTable, "Container2").ToString.Trim
                                If Bkg.ToString.Length > 0 Then
                                    dtlTable.Cells(rwCnt, 1).Text = GetStrData(TJobNoTable, "Container2").ToString.Trim
                                    dtlTable.Rows(rwCnt).Style.Font = New Font("Times New Roman", 9.0, FontStyle.Regular)
                                    rwCnt += 1
                                End If
                            End If
                            THDetTable.Next()
                        Loop
                    End If
                End If
            End If
            ' Rows of any type are stepped over here, so this first pass visits every filtered
            ' record once.
            TDrAmtTable.Next()
        End While

        ' The job-totals label spans the first six columns so the three sums sit under their own
        ' columns.
        dtlTable.Cells(rwCnt, 0).SpanCols = 6
        dtlTable.Cells(rwCnt, 0).Text = "Job Totals:"
        dtlTable.Cells(rwCnt, 0).Style.TextAlignHorz = AlignHorzEnum.Far
        dtlTable.Cells(rwCnt, 6).Text = Format$(TotalAmount, "$#,###,##0.00")
        dtlTable.Cells(rwCnt, 7).Text = Format$(TotalPaid, "$#,###,##0.00")
        dtlTable.Cells(rwCnt, 8).Text = Format$(TotalBal, "$#,###,##0.00")
        dtlTable.Rows(rwCnt).Style.Font = New Font("Times New Roman", 9.0, FontStyle.Bold)

        ' A spanning grey row separates the sections, followed by a centred section title.
        rwCnt += 1
        dtlTable.Cells(rwCnt, 0).SpanCols = 9
        dtlTable.Rows(rwCnt).Style.BackColor = Color.FromArgb(225, 225, 225)
        rwCnt += 1
        dtlTable.Cells(rwCnt, 0).SpanCols = 9
        dtlTable.Cells(rwCnt, 0).Text = "DEDUCTIONS"
        dtlTable.Cells(rwCnt, 0).Style.TextAlignHorz = AlignHorzEnum.Center

        dtlTable.Rows(rwCnt).Style.Font = New Font("Times New Roman", 10.0, FontStyle.Bold)
        rwCnt += 1

        ' Second pass over the same filtered set, from the first record again, for InvType "D"
        ' deductions.
        DedTotalAmount = 0.0
        TDrAmtTable.ActiveIndex = "DRAMT_DRDATE"
        TDrAmtTable.First()
        While Not TDrAmtTable.EndOfTable
            If GetStrData(TDrAmtTable, "InvType").ToString = "D" Then
                If TDrAmtTable.Get("DrDate").IsNull Then
                    dtlTable.Cells(rwCnt, 0).Text = " "
                Else
                    dtlTable.Cells(rwCnt, 0).Text = Format(TDrAmtTable.Get("DrDate").Value, "MMM dd, yyyy")
                End If
                dtlTable.Cells(rwCnt, 1).Text = GetStrData(TDrAmtTable, "Container").ToString.Trim
                dtlTable.Cells(rwCnt, 3).SpanCols = 3
                dtlTable.Cells(rwCnt, 3).Text = GetStrData(TDrAmtTable, "PickFrom").ToString.Trim

                ' Deduction figures are printed with the parentheses pattern, so a positive
                ' deduction of 25 shows as ($25.00).
                dtlTable.Cells(rwCnt, 6).Text = Format$(GetDoubleData(TDrAmtTable, "Amount"), "($#,###,##0.00)")
                dtlTable.Cells(rwCnt, 7).Text = Format$(GetDoubleData(TDrAmtTable, "AmtPaid"), "($#,###,##0.00)")
                dtlTable.Cells(rwCnt, 8).Text = Format$(GetDoubleData(TDrAmtTable, "OutStand"), "($#,###,##0.00)")
                dtlTable.Rows(rwCnt).Style.Font = New Font("Times New Roman", 9.0, FontStyle.Regular)
                rwCnt += 1

                ' Deduction amounts build their own total, and their paid portions are taken off
                ' TotalPaid rather than added.
                DedTotalAmount += GetDoubleData(TDrAmtTable, "Amount")
                TotalPaid -= GetDoubleData(TDrAmtTable, "AmtPaid")
                TotalPaid = Math.Round(TotalPaid, 2)
                DedTotalAmount = Math.Round(DedTotalAmount, 2)
            End If
            TDrAmtTable.Next()
        End While

        dtlTable.Cells(rwCnt, 0).SpanCols = 6
        dtlTable.Cells(rwCnt, 0).Text = " Deductions Total:"
        dtlTable.Cells(rwCnt, 0).Style.TextAlignHorz = AlignHorzEnum.Far
        dtlTable.Cells(rwCnt, 6).Text = Format$(DedTotalAmount, "($#,###,##0.00)")
        dtlTable.Rows(rwCnt).Style.Font = New Font("Times New Roman", 9.0, FontStyle.Bold)

        rwCnt += 1
        dtlTable.Cells(rwCnt, 0).SpanCols = 9
        dtlTable.Rows(rwCnt).Style.BackColor = Color.FromArgb(225, 225, 225)
        rwCnt += 1
        dtlTable.Cells(rwCnt, 0).SpanCols = 9
        dtlTable.Cells(rwCnt, 0).Text = "OTHER"
        dtlTable.Cells(rwCnt, 0).Style.TextAlignHorz = AlignHorzEnum.Center

        dtlTable.Rows(rwCnt).Style.Font = New Font("Times New Roman", 10.0, FontStyle.Bold)
        rwCnt += 1

        ' Third pass for InvType "O" items, printed like deductions but without parentheses.
        OtherTotalAmount = 0.0
        TDrAmtTable.ActiveIndex = "DRAMT_DRDATE"
        TDrAmtTable.First()
        While Not TDrAmtTable.EndOfTable
            If GetStrData(TDrAmtTable, "InvType").ToString = "O" Then
                If TDrAmtTable.Get("DrDate").IsNull Then
                    dtlTable.Cells(rwCnt, 0).Text = " "
                Else
                    dtlTable.Cells(rwCnt, 0).Text = Format(TDrAmtTable.Get("DrDate").Value, "MMM dd, yyyy")
                End If

                dtlTable.Cells(rwCnt, 1).Text = GetStrData(TDrAmtTable, "Container").ToString.Trim
                dtlTable.Cells(rwCnt, 3).SpanCols = 3
                dtlTable.Cells(rwCnt, 3).Text = GetStrData(TDrAmtTable, "PickFrom").ToString.Trim

                dtlTable.Cells(rwCnt, 6).Text = Format$(GetDoubleData(TDrAmtTable, "Amount"), "$#,###,##0.00")
                dtlTable.Cells(rwCnt, 7).Text = Format$(GetDoubleData(TDrAmtTable, "AmtPaid"), "$#,###,##0.00")
                dtlTable.Cells(rwCnt, 8).Text = Format$(GetDoubleData(TDrAmtTable, "OutStand"), "$#,###,##0.00")
                dtlTable.Rows(rwCnt).Style.Font = New Font("Times New Roman", 9.0, FontStyle.Regular)
                rwCnt += 1

                ' Other amounts build their own total, and their paid portions are added to
                ' TotalPaid.
                OtherTotalAmount += GetDoubleData(TDrAmtTable, "Amount")
                OtherTotalAmount = Math.Round(OtherTotalAmount, 2)
                TotalPaid += GetDoubleData(TDrAmtTable, "AmtPaid")
                TotalPaid = Math.Round(TotalPaid, 2)
            End If
            TDrAmtTable.Next()
        End While

        dtlTable.Cells(rwCnt, 0).SpanCols = 9
        dtlTable.Rows(rwCnt).Style.BackColor = Color.FromArgb(225, 225, 225)
        rwCnt += 1
        dtlTable.Cells(rwCnt, 0).SpanCols = 6
        dtlTable.Cells(rwCnt, 0).Text = "Total Jobs Amount + Other:"
        dtlTable.Cells(rwCnt, 0).Style.TextAlignHorz = AlignHorzEnum.Far
        ' Summary arithmetic, traced: jobs 500 with 200 paid, one other item 50 with 50 paid, and
        ' one deduction 30 with 10 paid. The first line shows 500 + 50 = 550.
        TotalAmount += OtherTotalAmount
        dtlTable.Cells(rwCnt, 6).Text = Format$(TotalAmount, "$#,###,##0.00")
        dtlTable.Rows(rwCnt).Style.Font = New Font("Times New Roman", 10.0, FontStyle.Bold)

        rwCnt += 1
        ' Deductions are taken off before Sub-Total is printed, so with the example figures
        ' Sub-Total shows 550 - 30 = 520.
        TotalAmount -= DedTotalAmount
        dtlTable.Cells(rwCnt, 0).SpanCols = 6
        dtlTable.Cells(rwCnt, 0).Text = "Total Deductions:"
        dtlTable.Cells(rwCnt, 0).Style.TextAlignHorz = AlignHorzEnum.Far
        dtlTable.Cells(rwCnt, 6).Text = Format$(DedTotalAmount, "($#,###,##0.00)")
        dtlTable.Rows(rwCnt).Style.Font = New Font("Times New Roman", 10.0, FontStyle.Bold)

        rwCnt += 1
        dtlTable.Cells(rwCnt, 0).SpanCols = 6
        dtlTable.Cells(rwCnt, 0).Text = "Sub-Total:"
        dtlTable.Cells(rwCnt, 0).Style.TextAlignHorz = AlignHorzEnum.Far
        dtlTable.Cells(rwCnt, 6).Text = Format$(TotalAmount, "$#,###,##0.00")
        dtlTable.Rows(rwCnt).Style.Font = New Font("Times New Roman", 10.0, FontStyle.Bold)

        rwCnt += 1
        dtlTable.Cells(rwCnt, 0).SpanCols = 6
        dtlTable.Cells(rwCnt, 0).Text = "Amount Paid"
        dtlTable.Cells(rwCnt, 0).Style.TextAlignHorz = AlignHorzEnum.Far
        ' TotalPaid at this point is job paid minus deduction paid plus other paid: 200 - 10 + 50
        ' = 240 in the example.
        dtlTable.Cells(rwCnt, 6).Text = Format$(TotalPaid, "($#,###,##0.00)")
        dtlTable.Rows(rwCnt).Style.Font = New Font("Times New Roman", 10.0, FontStyle.Bold)

        rwCnt += 1
        dtlTable.Cells(rwCnt, 0).SpanCols = 6
        dtlTable.Cells(rwCnt, 0).Text = "Balance"
        dtlTable.Cells(rwCnt, 0).Style.TextAlignHorz = AlignHorzEnum.Far
        ' Balance is Sub-Total less Amount Paid, 520 - 240 = 280 in the example. The job-only
        ' TotalBal is not used here.
        TotalAmount -= TotalPaid
        dtlTable.Cells(rwCnt, 6).Text = Format$(TotalAmount, "$#,###,##0.00")
        dtlTable.Rows(rwCnt).Style.Font = New Font("Times New Roman", 10.0, FontStyle.Bold)
        rwCnt += 1

        ' Default font and padding are set on the table's cells; rows given their own Font above
        ' keep that font.
        dtlTable.CellStyle.FontSize = 9.0
        dtlTable.CellStyle.Padding.All = "1mm"

        dtlTable.Style.Borders.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        dtlTable.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        dtlTable.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", Color.Black)
        dtlTable.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", Color.Black)
        ' The finished table is appended to Pdoc.Body, which is why callers clear Pdoc after each
        ' run.
        Pdoc.Body.Children.Add(dtlTable)

        dtlTable = Nothing
        hdrTable = Nothing

        ' The filter stays on through all three passes and is removed only after the last one, so
        ' other code using TDrAmtTable sees it unfiltered again.
        TDrAmtTable.ResetFilter()
        rwCnt = Nothing
        OtherTotalAmount = Nothing
        DedTotalAmount = Nothing
        FromDate = Nothing
        ToDate = Nothing
        Bkg = Nothing
        JobNo = Nothing
        TotalAmount = Nothing
        TotalPaid = Nothing
        PrintStr1 = Nothing
        TotalBal = Nothing
        GC.Collect()
        Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

End Class
'***************************
'End of Form File: PrDrPay.VB
'***************************
