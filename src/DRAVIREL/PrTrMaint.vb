' Builds a landscape truck maintenance listing as a C1 print document. The listing is filtered by
' service date range and, optionally, by unit, vendor and maintenance type. Preview and Print
' share one path: check the dates, lock the inputs, call PrintTrMaintList to fill the shared Pdoc,
' generate it, hand it to a PreviewNew window, then clear Pdoc and unlock. The maintenance table
' lives in SysVar, so its filter is set only while the report is built and is removed at the end.
' The unit and vendor boxes open lookups on F5 or double-click and check typed codes against the
' truck and vendor tables when focus leaves.
Imports AR
Namespace Global.DRAVIREL
Public Class PrTrMaint

    '*************************************************************************
    '*   Z-Management Control Routines
    Private Sub LookTruck()

        '*** Initialize ***
        SysVar.iStrData = " "
        ' The lookup dialog passes its choice back through the shared SysVar.iStrData, which is
        ' set to a single space first. The text box is overwritten only when the dialog returns
        ' OK, so cancelling keeps whatever was typed. The current text is handed to the dialog as
        ' its starting value.
        Dim TLookup As New LookTruck(txtUnitNo.Text.ToString)
        If TLookup.ShowDialog() = DialogResult.OK Then
            txtUnitNo.Text = SysVar.iStrData.ToString
        End If
        TLookup.Dispose()

    End Sub

    Private Sub LookVendor()

        '*** Initialize ***
        SysVar.iStrData = " "
        ' Same pattern as LookTruck, using the vendor lookup dialog and the vendor text box.
        Dim TLookup As New LookVend(txtVendor.Text.ToString)
        If TLookup.ShowDialog() = DialogResult.OK Then
            txtVendor.Text = SysVar.iStrData.ToString
        End If
        TLookup.Dispose()

    End Sub

    ''' <summary>
    ''' Runs once at load. The first entry is 35 spaces, which trims to empty and so means all types
    ''' in the report filter. The MaintType of every record in the type table follows, in the
    ''' table's current order. Items are appended without clearing, so a second call would list
    ''' every type twice.
    ''' </summary>
    Private Sub LoadMType()

        '***  INITIALIZE ***
        CmbMaintType.Items.Add(Space(35))

        '*** Start Reading Maintenance Type File ***
        SysVar.TMTypeTable.First()
        ' An empty type table leaves only the blank entry in the combo.
        Do Until SysVar.TMTypeTable.EndOfTable
            '*** Loading codes and name in combo box ***
            CmbMaintType.Items.Add(DBFOpen.GetStrData(SysVar.TMTypeTable, "MaintType").ToString)
            '*** Next record ***
            SysVar.TMTypeTable.Next()
        Loop

    End Sub


    Private Sub PrTrMaint_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Pdoc is the document both buttons render into; it is released here when the form closes.
        Pdoc.Dispose()
        GC.Collect()

    End Sub


    Private Sub PrTrMaint_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Turns Enter into Tab so the user can step through the inputs. Marking the key handled
        ' stops the focused control from also acting on Enter.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If

    End Sub

    Private Sub PrTrMaint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '*** Assign tooltips to command buttons ***
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Truck Maintenance List")
        ToolTip.SetToolTip(btnPrint, "Print Truck Maintenance List to printer")
        ToolTip.SetToolTip(btnPreview, "Preview Truck Maintenance List on Screen")
        ToolTip.SetToolTip(C1DFromDate, "Enter From Truck Service Date to Print From")
        ToolTip.SetToolTip(C1DToDate, "Enter To Truck Service Date to Print to")
        ToolTip.SetToolTip(txtVendor, "Enter Vendor Code. Press F5 or Double Click to Browse Vendor Code Table. Leave Blank for ALL.")
        ToolTip.SetToolTip(txtUnitNo, "Enter Unit # to Print Maintenance List for. Leave Blank for All")
        ToolTip.SetToolTip(CmbMaintType, "Select Maintenance Type to Print. Leave Blank for All")

        '*** Load ***
        C1DFromDate.Value = Now().Date
        ' The default range runs from today to 30 days ahead, both as dates without a time part.
        C1DToDate.Value = DateAdd(DateInterval.Day, 30, Now().Date)

        '*** Assign Toggle to Upper Case
        txtUnitNo.CharacterCasing = CharacterCasing.Upper
        ' Both code boxes start empty, which means no unit or vendor filter. CharacterCasing makes
        ' anything typed into them upper case.
        txtVendor.Clear()
        txtVendor.CharacterCasing = CharacterCasing.Upper
        txtUnitNo.Clear()

        '*** Load Maintenace Combobox ***
        Call LoadMType()

        '*** Reset ***
        Cursor.Current = Cursors.Default

    End Sub


    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Closing raises FormClosing, which disposes Pdoc.
        Me.Close()

    End Sub


    ''' <summary>
    ''' Runs the same checks and report build as Print, then shows the result modally.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click

        '*** BEGIN VALIDATION ***************************************************
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Truck Service Date!", MsgBoxStyle.OkOnly, "TO Truck Service Date Validation")
            Exit Sub
        End If

        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Truck Service Date!", MsgBoxStyle.OkOnly, "From Truck Service Date Validation")
            Exit Sub
        End If

        Dim FDate As Date, TDate As Date

        ' Only the date parts are compared. A From date equal to the To date passes and gives a
        ' one-day report; a From date one day after the To date is rejected.
        FDate = CDate(C1DFromDate.Value)
        TDate = CDate(C1DToDate.Value)
        If FDate.Date > TDate.Date Then
            MsgBox("Error in Truck Service Date Range!", MsgBoxStyle.OkOnly, "Truck Service Date Range Validation")
            Exit Sub
        End If


        '*** Set Wait Cursor
        Cursor.Current = Cursors.WaitCursor

        '*** Disable Buttons
        btnPrint.Enabled = False
        ' Every input is locked while the report is built, so the values PrintTrMaintList reads
        ' cannot change partway through. They are unlocked again once the preview window is
        ' closed.
        btnPreview.Enabled = False
        btnExit.Enabled = False
        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False
        txtUnitNo.Enabled = False
        CmbMaintType.Enabled = False
        txtVendor.Enabled = False

        ' Fills Pdoc's page header and body from the current inputs. Generate must follow so the
        ' document is laid out before it is shown.
        Call PrintTrMaintList()

        Pdoc.Generate()
        ' The third argument is False here and True in btnPrint_Click. ShowDialog blocks, so the
        ' clear and unlock below run only after the user closes the window.
        Dim TPrint As New PreviewNew(Pdoc, "Print Truck Maintenance List", False)
        TPrint.ShowDialog(Me)
        TPrint.Dispose()
        ' Clearing afterwards means the next run starts from an empty document instead of adding a
        ' second table to the body.
        Pdoc.Clear()
        GC.Collect()

        '*** Set Regular Cursor
        Cursor.Current = Cursors.Default

        '*** Enable Buttons 
        btnPrint.Enabled = True
        btnPreview.Enabled = True
        btnExit.Enabled = True
        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True
        txtUnitNo.Enabled = True
        CmbMaintType.Enabled = True
        txtVendor.Enabled = True

        '*** CLEANUP ***
        TDate = Nothing
        FDate = Nothing


    End Sub


    ''' <summary>
    ''' Uses the same validation and report build as btnPreview_Click. The PreviewNew window is
    ''' created with True and opened with Show instead of ShowDialog, and focus is then returned to
    ''' this form.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        '*** BEGIN VALIDATION ***************************************************
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Truck Service Date!", MsgBoxStyle.OkOnly, "TO Truck Service Date Validation")
            Exit Sub
        End If

        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Truck Service Date!", MsgBoxStyle.OkOnly, "From Truck Service Date Validation")
            Exit Sub
        End If

        Dim FDate As Date, TDate As Date

        FDate = CDate(C1DFromDate.Value)
        TDate = CDate(C1DToDate.Value)
        If FDate.Date > TDate.Date Then
            MsgBox("Error in Truck Service Date Range!", MsgBoxStyle.OkOnly, "Truck Service Date Range Validation")
            Exit Sub
        End If

        '*** Set Wait Cursor
        Cursor.Current = Cursors.WaitCursor

        '*** Disable Buttons
        btnPrint.Enabled = False
        btnPreview.Enabled = False
        btnExit.Enabled = False
        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False
        txtUnitNo.Enabled = False
        CmbMaintType.Enabled = False
        txtVendor.Enabled = False

        Call PrintTrMaintList()

        Pdoc.Generate()
        Dim TPrint As New PreviewNew(Pdoc, "Print Truck Maintenance List", True)
        TPrint.Show(Me)
        TPrint.Dispose()
        Pdoc.Clear()
        GC.Collect()
        Me.Focus()

        '*** Set Regular Cursor
        Cursor.Current = Cursors.Default

        '*** Enable Buttons 
        btnPrint.Enabled = True
        btnPreview.Enabled = True
        btnExit.Enabled = True
        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True
        txtUnitNo.Enabled = True
        CmbMaintType.Enabled = True
        txtVendor.Enabled = True

        '*** CLEANUP ***
        TDate = Nothing
        FDate = Nothing


    End Sub


    '********************************************************************************
    '*  SUB: PrintTrMaintList                                                       *
    '*  PURPOSE: Prints Truck Maintenance File                                      *
    '********************************************************************************
    Private Sub PrintTrMaintList()

        '*** DECLARE LOCALS ********************************************************************************************
        Dim lblCnt As Integer = 0, CntRec As Double, TTotals(5) As Double, SaveStr1 As String, SaveStr2 As String
        ' Builds two render tables. rpt is the page header: company, date, title, page numbers and
        ' date range. rpt2 is the body grid, with one row per maintenance record, an optional
        ' description row under it, and a final totals row. Records are read from the shared
        ' maintenance table under a filter built from the form's inputs, and the filter is removed
        ' at the end.
        Dim SaveStr3 As String, SaveStr4 As String, CntRow As Integer
        Dim TheFrom As DateTime, TheTo As DateTime, sCmd As String

        '*** BEGIN ****************************************************************************************************

        '*** Set Wait Cursor
        Cursor.Current = Cursors.WaitCursor

        '*** Set Report And Render Table Object
        Dim rpt As New C1.C1Preview.RenderTable(Pdoc)
        ' rpt is assigned to PageHeader, so it repeats on every page; rpt2 is added to the body
        ' only after it is filled.
        Dim rpt2 As New C1.C1Preview.RenderTable(Pdoc)

        '*** Set Page Layout
        Pdoc.PageLayout.PageSettings.Landscape = True     '*** Change orientation (true=landscape, false=portait)
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"

        Pdoc.Style.FontName = "Times New Roman"


        '*** Sys Value ***
        SysVar.TSysValueTable.First()

        '*** BUILD PAGE HEADER ****************************************************************************************
        '*** Company name ***
        Pdoc.PageLayout.PageHeader = rpt

        '*** Format columns ***
        rpt.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        rpt.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        rpt.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        rpt.Style.Spacing.Bottom = "2mm"
        rpt.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        rpt.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        rpt.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right

        '*** Printing Company name on pdf report
        rpt.Cells(0, 0).SpanCols = 3
        rpt.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        ' The company name comes from the current record of the system value table, which was
        ' moved to its first record just above.
        rpt.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        rpt.Cells(0, 0).Style.FontSize = 12
        rpt.Cells(0, 0).Style.FontBold = True
        rpt.Cells(0, 0).Style.FontUnderline = True

        '*** Format Cells ***
        rpt.Cells(1, 0).Text = "Date: " & Format(Now().Date, "MMM dd, yyyy")
        rpt.Cells(1, 0).Style.FontBold = True

        rpt.Cells(1, 1).Text = "TRUCK MAINTENANCE LIST"
        rpt.Cells(1, 1).Style.FontBold = True
        rpt.Cells(1, 1).Style.FontSize = 10

        ' [PageNo] and [PageCount] are C1 tags that are filled in for each page when the document
        ' is generated.
        rpt.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        rpt.Cells(1, 2).Style.FontBold = True

        rpt.Rows(1).Style.FontSize = 10


        '*** Truck Service Date Range
        rpt.Cells(2, 0).SpanCols = 3
        ' The range printed here is read from the same two date controls that feed the filter
        ' below.
        rpt.Cells(2, 0).Text = "From Service Date: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & "  To: " & Format(C1DToDate.Value, "MMM dd, yyyy")
        rpt.Cells(2, 0).Style.FontBold = True
        rpt.Cells(2, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        rpt.Rows(2).Style.FontSize = 10

        '*** SET COUNTERS to ZERO ****
        lblCnt = 0
        '*** Set Detail Table ***
        rpt2.RowGroups(0, 1).PageHeader = True

        '*** Format Columns ***
        rpt2.Cols(0).Width = 0.8       '*** UNIT#
        ' Row 0 was marked as a page header group, so the column titles repeat at the top of every
        ' page. The ten column widths add up to 10.4 in the document's default unit.
        rpt2.Cols(1).Width = 1.0       '*** SERVICED
        rpt2.Cols(2).Width = 1.6       '*** SERVICE TYPE
        rpt2.Cols(3).Width = 1.1       '*** MILEAGE
        rpt2.Cols(4).Width = 1.6       '*** VENDOR
        rpt2.Cols(5).Width = 0.9        '*** AMOUNT
        rpt2.Cols(6).Width = 0.8        '*** GST
        rpt2.Cols(7).Width = 0.8        '*** PST
        rpt2.Cols(8).Width = 0.8      '*** Other  Tax
        rpt2.Cols(9).Width = 1.0       '*** TOTAL
        ' The numeric columns (mileage, amount, the three taxes and total) are right-aligned so
        ' the figures line up.
        rpt2.Cols(3).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        rpt2.Cols(5).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        rpt2.Cols(6).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        rpt2.Cols(7).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        rpt2.Cols(8).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        rpt2.Cols(9).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right

        '*** Format Column Header ***
        rpt2.Cells(0, 0).Text = "UNIT #"
        rpt2.Cells(0, 1).Text = "SERVICED"
        rpt2.Cells(0, 2).Text = "SERVICE TYPE"
        rpt2.Cells(0, 3).Text = "MILEAGE"
        rpt2.Cells(0, 4).Text = "VENDOR"
        rpt2.Cells(0, 5).Text = "AMOUNT"
        ' The two tax headings are not fixed text; they are whatever GetTaxText returns for the To
        ' date of the range.
        rpt2.Cells(0, 6).Text = SysFunc.GetTaxText("GST", CDate(C1DToDate.Text).Date).ToString.Trim
        rpt2.Cells(0, 7).Text = SysFunc.GetTaxText("PST", CDate(C1DToDate.Text).Date).ToString.Trim
        rpt2.Cells(0, 8).Text = "OTHER TAX"
        rpt2.Cells(0, 9).Text = "TOTAL"

        rpt2.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 8, FontStyle.Bold)
        rpt2.Rows(0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        rpt2.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        ' These styles apply to the header row only: bold 8pt, centred and shaded grey.
        rpt2.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

        '*** Back To Normal ***
        CntRow = 1

        '*** Declare Dates ***
        Dim SDate As DateTime, EDate As DateTime
        '*** Declare Strings ***
        Dim TStr1 As String = "", TStr2 As String = "", TStr3 As String = "", TStr4 As String = ""
        ' CntRow is the next free row in rpt2. Row 0 holds the titles, so data starts at row 1.
        Dim CntT As Integer = 0

        '*** INITIALIZE ***
        For CntT = 1 To 5
            ' TTotals is declared 0 to 5, but only 1 to 5 are used: amount, GST, PST, other tax
            ' and total.
            TTotals(CntT) = 0
        Next

        '*** SET VARIABLES ***
        '*** Build String 1 ***
        TStr1 = CmbMaintType.Text.ToString.Trim
        '** Add Space ***
        If TStr1.ToString.Length > 0 AndAlso TStr1.ToString.Length < 35 Then
            ' A non-empty type is passed through FillInSpace with width 35 before it goes into the
            ' filter. The blank combo entry trims to empty, so it skips both the padding and the
            ' type condition.
            TStr1 = SysFunc.FillInSpace(TStr1.ToString, 35)
        End If

        '*** String 2 ***
        TStr2 = txtUnitNo.Text.ToString.Trim
        '** Add Space ***
        If TStr2.ToString.Trim.Length > 0 AndAlso TStr2.ToString.Trim.Length < 12 Then
            ' A non-empty unit shorter than 12 characters goes through FillInSpace with width 12,
            ' the same width txtUnitNo_Validating uses before its truck lookup. A unit of 12 or
            ' more characters is used as typed.
            TStr2 = SysFunc.FillInSpace(TStr2.ToString, 12)
        End If

        '*** String 3 ***
        TStr3 = txtVendor.Text.ToString.Trim
        '** Add Space ***
        If TStr3.ToString.Trim.Length > 0 AndAlso TStr3.ToString.Length < 20 Then
            ' Vendor is handled the same way with width 20, matching txtVendor_Validating.
            TStr3 = SysFunc.FillInSpace(TStr3.ToString, 20)
        End If

        '*** SET DATES ***
        SDate = CDate(C1DFromDate.Value)
        ' The start goes through RetDBDateFormat and the end through RetDBDateFormatTime, each
        ' using the date part only. Both ends of the range are included by the >= and <=
        ' comparisons.
        EDate = CDate(C1DToDate.Value)

        '*** Set counter ***
        CntRec = 0

        '*** Reset SORT ***
        SysVar.TTrMaintTable.ActiveIndex = "TRMAINT_UNITMAINT"

        '*** Set Filter ***
        sCmd = "(SERVICEDATE >= '" & SysFunc.RetDBDateFormat(SDate.Date) & "' AND " & _
               "SERVICEDATE <= '" & SysFunc.RetDBDateFormatTime(EDate.Date) & "')"

        '*** ADD UNIT #
        If TStr2.ToString.Trim.Length > 0 Then
            ' Each condition is joined with AND onto the date clause, so every filled-in box
            ' narrows the result. For example, a unit and a vendor give "(date clause) AND UNITNO
            ' = ... AND VENDOR = ...". Each value goes through PrepareStr before it is appended.
            sCmd = sCmd.ToString & " AND UNITNO = " & SysFunc.PrepareStr(TStr2.ToString)
        End If

        '*** ADD VENDOR ***
        If TStr3.ToString.Trim.Length > 0 Then
            sCmd = sCmd.ToString & " AND VENDOR = " & SysFunc.PrepareStr(TStr3.ToString)
        End If

        '*** ADD MAINTENANCE TYPE ***
        If TStr1.ToString.Trim.Length > 0 Then
            sCmd = sCmd.ToString & " AND MAINTTYPE = " & SysFunc.PrepareStr(TStr1.ToString)
        End If

        '*** Set Filter ***
        SysVar.TTrMaintTable.SetFilter(sCmd.ToString, True)

        ' SetFilter restricts the shared table, and the ActiveIndex set before it decides the
        ' order in which rows are read.
        SysVar.TTrMaintTable.First()
        Do Until SysVar.TTrMaintTable.EndOfTable

            '*** Increment counter ***
            CntRec = CntRec + 1

            '*** Set Report ***
            '*** UNIT #    
            rpt2.Cells(CntRow, 0).Text = DBFOpen.GetStrData(SysVar.TTrMaintTable, "UnitNo").ToString.Trim
            ' A record with no service date prints a blank cell instead of a formatted date.
            If SysVar.TTrMaintTable.Get("ServiceDate").IsNull Then
                '*** Serviced Date    
                rpt2.Cells(CntRow, 1).Text = " "
            Else
                rpt2.Cells(CntRow, 1).Text = Format(SysVar.TTrMaintTable.Get("ServiceDate").Value, "MMM dd, yyyy")
            End If
            '*** Maintenance Type    
            rpt2.Cells(CntRow, 2).Text = DBFOpen.GetStrData(SysVar.TTrMaintTable, "MaintType").ToString.Trim
            '*** Mileage  
            rpt2.Cells(CntRow, 3).Text = Format(DBFOpen.GetDoubleData(SysVar.TTrMaintTable, "Mileage"), "###,###,##0") & " " _
                           & DBFOpen.GetStrData(SysVar.TTrMaintTable, "MileKm").ToString.Trim
            '*** Vendor  
            rpt2.Cells(CntRow, 4).Text = DBFOpen.GetStrData(SysVar.TTrMaintTable, "Vendor").ToString.Trim
            '*** Amount    
            rpt2.Cells(CntRow, 5).Text = Format(DBFOpen.GetDoubleData(SysVar.TTrMaintTable, "Amount"), "###,##0.00")
            '*** GST 
            rpt2.Cells(CntRow, 6).Text = Format(DBFOpen.GetDoubleData(SysVar.TTrMaintTable, "Gst"), "##,##0.00")
            '*** PST 
            rpt2.Cells(CntRow, 7).Text = Format(DBFOpen.GetDoubleData(SysVar.TTrMaintTable, "Pst"), "##,##0.00")
            '*** Other 
            rpt2.Cells(CntRow, 8).Text = Format(DBFOpen.GetDoubleData(SysVar.TTrMaintTable, "OtherTax"), "##,##0.00")
            '*** Total  
            rpt2.Cells(CntRow, 9).Text = Format(DBFOpen.GetDoubleData(SysVar.TTrMaintTable, "Total"), "###,##0.00")
            ' Money cells use masks such as ###,##0.00, so 1234.5 prints as 1,234.50, and a
            ' mileage of 0 prints as 0. Each record row is set in bold 8pt.
            rpt2.Rows(CntRow).Style.Font = New Font("TIMES NEW ROMAN", 8, FontStyle.Bold)

            ' A record takes one row. A non-blank description adds a second row that starts at
            ' column 2 and spans 8 columns, covering SERVICE TYPE through TOTAL. Example: if two
            ' records match and only the first has a description, they fill rows 1, 2 and 3, and
            ' the totals land on row 4.
            CntRow = CntRow + 1
            '*** Description ***
            If DBFOpen.GetStrData(SysVar.TTrMaintTable, "Descript").ToString.Trim.Length > 0 Then
                rpt2.Cells(CntRow, 2).SpanCols = 8
                rpt2.Cells(CntRow, 2).Text = DBFOpen.GetStrData(SysVar.TTrMaintTable, "Descript").ToString.Trim
                rpt2.Rows(CntRow).Style.Font = New Font("TIMES NEW ROMAN", 8, FontStyle.Bold)
                CntRow = CntRow + 1
            End If

            '*** Keep Totals
            TTotals(1) = TTotals(1) + DBFOpen.GetDoubleData(SysVar.TTrMaintTable, "Amount")
            TTotals(2) = TTotals(2) + DBFOpen.GetDoubleData(SysVar.TTrMaintTable, "Gst")
            TTotals(3) = TTotals(3) + DBFOpen.GetDoubleData(SysVar.TTrMaintTable, "Pst")
            TTotals(4) = TTotals(4) + DBFOpen.GetDoubleData(SysVar.TTrMaintTable, "OtherTax")
            TTotals(5) = TTotals(5) + DBFOpen.GetDoubleData(SysVar.TTrMaintTable, "Total")
            '*** clean up total to round off ***
            For lblCnt = 1 To 5
                ' The sums are rounded to two decimals after every record, so floating-point drift
                ' does not build up. For example, 0.10 plus 0.20 is kept as 0.3 rather than
                ' 0.30000000000000004.
                TTotals(lblCnt) = Math.Round(TTotals(lblCnt), 2)
            Next

            '*** Next Record ***
            SysVar.TTrMaintTable.Next()

        Loop

        '*** Print Totals ***
        rpt2.Cells(CntRow, 1).Text = "TOTALS"
        '*** Record Count    
        rpt2.Cells(CntRow, 2).Text = "RECORDS PRINTED:  " & Format(CntRec, "###,###,##0")
        '*** Amount    
        rpt2.Cells(CntRow, 5).Text = Format(TTotals(1), "$##,###,##0.00")
        '*** GST  
        rpt2.Cells(CntRow, 6).Text = Format(TTotals(2), "$##,###,##0.00")
        '*** PST  
        rpt2.Cells(CntRow, 7).Text = Format(TTotals(3), "$##,###,##0.00")
        '*** Other Tax 
        rpt2.Cells(CntRow, 8).Text = Format(TTotals(4), "$##,###,##0.00")
        '*** Total  
        rpt2.Cells(CntRow, 9).Text = Format(TTotals(5), "$##,###,##0.00")
        ' The totals row is the row CntRow points to after the loop. With no matching records it
        ' is row 1 and shows a count of 0 and $0.00 in every sum.
        rpt2.Rows(CntRow).Style.Font = New Font("TIMES NEW ROMAN", 8, FontStyle.Bold)
        '*** Set font size and crmargins ***
        rpt2.CellStyle.FontSize = 8
        ' Padding, borders and grid lines are applied after the rows are filled and cover the
        ' whole grid, including the header and totals rows.
        rpt2.CellStyle.Padding.All = "1mm"
        rpt2.Style.Borders.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        rpt2.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        rpt2.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", Color.Black)
        rpt2.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", Color.Black)

        ' The grid becomes part of the document only here; the caller's Generate then lays it out.
        Pdoc.Body.Children.Add(rpt2)
        rpt2 = Nothing
        rpt = Nothing

        '*** RESET Variables ***
        CntRec = 0
        CntRow = 0
        SDate = Nothing
        EDate = Nothing
        sCmd = Nothing

        TTotals = Nothing
        TheFrom = Nothing
        TheTo = Nothing
        SaveStr1 = Nothing
        SaveStr2 = Nothing
        SaveStr3 = Nothing
        SaveStr4 = Nothing
        ' The maintenance table's filter is removed next, so other code reading the shared SysVar
        ' table sees all its records again.
        lblCnt = 0

        '*** reset filter ***
        SysVar.TTrMaintTable.ResetFilter()
        '*** Clean up ***
        GC.Collect()
        '*** Reset Mouse Cursor
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub txtUnitNo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUnitNo.DoubleClick
        ' Double-click and F5 both open the truck lookup.
        Call LookTruck()

    End Sub

    Private Sub txtUnitNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUnitNo.KeyDown
        ' F5 is marked handled so the text box itself does not also act on the key.
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            Call LookTruck()
        End If

    End Sub

    ''' <summary>
    ''' Runs when focus leaves the unit box. An empty box passes and means all units.
    ''' </summary>
    Private Sub txtUnitNo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtUnitNo.Validating

        Dim TStr As String = ""

        '*** Set variables ***
        TStr = txtUnitNo.Text.ToString.ToUpper.Trim

        '*** Initialize ***
        lblUnitNo.ResetText()

        '*** Validation ***
        If TStr.ToString.Length > 0 Then

            '*** Add Spaces ***
            If TStr.ToString.Length < 12 Then
                ' Upper-casing and padding to 12 put the typed code in the same form the report
                ' filter uses before the TRUCK_UNITNO index search.
                TStr = SysFunc.FillInSpace(TStr.ToString, 12)
            End If

            '*** Check Truck File ***
            If SysVar.TTruckTable.Find("UNITNO:" & SysFunc.PrepareStr(TStr.ToString), "TRUCK_UNITNO", False, False) Then
                ' On a match, the label shows the truck's model and plate number as confirmation.
                lblUnitNo.Text = DBFOpen.GetStrData(SysVar.TTruckTable, "Model").ToString.Trim & "  " & DBFOpen.GetStrData(SysVar.TTruckTable, "PlateNo").ToString.Trim
            Else
                MsgBox("Truck Unit Number NOT on File.", MsgBoxStyle.Critical, "Truck Unit Number Validation")
                txtUnitNo.Clear()
                ' Cancel keeps focus in the box. Because the box was just cleared, leaving it
                ' again while it is empty passes, which drops the unit filter.
                e.Cancel = True
            End If
        End If

        '*** Cleanup ***
        TStr = Nothing

    End Sub

    Private Sub txtVendor_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVendor.DoubleClick
        Call LookVendor()

    End Sub

    Private Sub txtVendor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVendor.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            Call LookVendor()
        End If

    End Sub

    ''' <summary>
    ''' Checks the vendor code against the vendor table with width 20; there is no ToUpper here,
    ''' since the box's CharacterCasing already makes typed text upper case.
    ''' </summary>
    Private Sub txtVendor_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVendor.Validating

        '*** Declare Local ***
        Dim TStr As String = ""

        '*** Set variables ***
        TStr = txtVendor.Text.ToString.Trim

        '*** Initialize ***
        lblVendor.ResetText()

        '*** Validation ***
        If TStr.ToString.Length > 0 Then

            '*** Add Spaces ***
            If TStr.ToString.Length < 20 Then
                TStr = SysFunc.FillInSpace(TStr.ToString, 20)
            End If
            '*** Check Vendor Code *******************************************************************************************
            If SysVar.TVendorTable.Find("VENDOR:" & SysFunc.PrepareStr(TStr.ToString), "VENDOR_VENDOR", False, False) Then
                lblVendor.Text = DBFOpen.GetStrData(SysVar.TVendorTable, "Name").ToString.Trim
            Else
                '*** End of validation ***
                MsgBox("Vendor Code NOT on file!", MsgBoxStyle.Critical, "Vendor Code Validation")
                ' When the code is not found, the box is emptied but e.Cancel is not set, so focus
                ' can move on and the report then runs without a vendor condition.
                txtVendor.Text = "" '*** NULL ***
            End If
        End If

        '*** Cleanup ***
        TStr = Nothing

    End Sub

End Class
End Namespace
