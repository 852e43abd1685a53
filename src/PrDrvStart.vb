' Prints or previews a landscape report of drivers whose job start date falls in a range the user
' picks, optionally leaving out drivers flagged inactive. The preview and print handlers both
' check the two date boxes and lock the form's controls. They then call PrintDrvTDGExp to fill the
' shared Pdoc document, generate it and hand it to PreviewNew, and afterwards clear the document
' and unlock the controls. PrintDrvTDGExp builds a page-header table and a body table by filtering
' the shared SysVar.TDriverTable on STARTDATE and walking its records. Pdoc has to be cleared
' after each run, because PrintDrvTDGExp appends to its body without emptying it first.
Imports VB = Microsoft.VisualBasic
Imports System
Imports VistaDB
Imports VistaDB.Provider
Imports VistaDB.DDA
Imports System.Collections.Generic

Public Class PrDrvStart

    ''' <summary>
    ''' Runs on every way the form closes, including btnExit, so the report document is released
    ''' only when the form goes away and not between runs.
    ''' </summary>
    Private Sub PrDrvStart_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        'THIS IS USED TO CLOSE THE RESPECTIVE REPORT OBJECTS.
        Me.Pdoc.Dispose()

        'Let NET Garbage collector reclaim memory
        GC.Collect()

    End Sub

    ''' <summary>
    ''' Turns Enter into Tab so the user can step from one date box to the next; setting Handled
    ''' keeps the Enter key from also reaching the focused control.
    ''' </summary>
    Private Sub PrDrvStart_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If

    End Sub

    ''' <summary>
    ''' Tooltips are set first, then the date range gets its default value.
    ''' </summary>
    Private Sub PrDrvStart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.ToolTip.SetToolTip(Me.btnExit, "Close and Exit Print Driver List by Job Start Date")
        Me.ToolTip.SetToolTip(Me.btnPrint, "Print Driver List by Job Start Date to printer")
        Me.ToolTip.SetToolTip(Me.btnPreview, "Preview Driver List by Job Start Date on screen")
        Me.ToolTip.SetToolTip(Me.ChkActive, "Check for Active drivers only. Remove check for all.")
        Me.ToolTip.SetToolTip(Me.C1DFromDate, "Enter From Job Start Date to Print From")
        Me.ToolTip.SetToolTip(Me.C1DToDate, "Enter To Job Start Date to Print to")

        ' The default range runs from today to 30 days ahead, so with no edits the report covers
        ' 31 calendar days of start dates.
        Me.C1DFromDate.Value = VB.Now.Date
        Me.C1DToDate.Value = DateAdd(DateInterval.Day, 30, VB.Now.Date)

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        ' Unload the form. 
        Me.Close()

    End Sub

    ''' <summary>
    ''' Builds the report and shows it modally; controls stay locked until the preview window is
    ''' closed.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreview.Click

        Dim SearchDateFrom As Date
        Dim SearchDateTo As Date

        'TEST VALIDITY OF DATES

        'First Test Dates to see if they are valid dates...
        If Me.C1DToDate.ValueIsDbNull Then
            ' Validation stops at the first failure, so an empty To date is reported even when
            ' From is empty too.
            MsgBox("Error in To Driver Job Start Date!", MsgBoxStyle.OkOnly, "TO Driver Job Start Date Validation")
            Exit Sub
        End If

        If Me.C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Driver Job Start Date!", MsgBoxStyle.OkOnly, "From Driver Job Start Date Validation")
            Exit Sub
        End If

        SearchDateFrom = CDate(Me.C1DFromDate.Value)
        SearchDateTo = CDate(Me.C1DToDate.Value)

        ' Only the date parts are compared, so equal From and To dates pass and give a one-day
        ' report.
        If SearchDateFrom.Date > SearchDateTo.Date Then
            MsgBox("Error in Driver Job Start Date Range!", MsgBoxStyle.OkOnly, "Driver Job Start Date Date Range Validation")
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor

        'Disable buttons and date selection boxes..
        Me.btnPrint.Enabled = False
        ' Locking every input while the document is built keeps the dates and the active-only
        ' choice fixed, and keeps a second click from starting another build into the same Pdoc.
        Me.btnPreview.Enabled = False
        Me.btnExit.Enabled = False
        Me.ChkActive.Enabled = False

        Me.C1DFromDate.Enabled = False
        Me.C1DToDate.Enabled = False

        ' PrintDrvTDGExp only adds content to Pdoc; Generate then lays it out into pages before
        ' the preview receives it.
        PrintDrvTDGExp()

        Me.Pdoc.Generate()

        ' create a preview form with preview pane 
        Dim Preview As New PreviewNew(Pdoc, "Print Driver Job Start Date List", False)

        'Open the Report in a Report Viewer.
        Preview.ShowDialog(Me)

        'Dispose Report and clear the document to prevent memory leak.
        Preview.Dispose()
        ' Clearing removes this run's tables, so the next preview or print starts from an empty
        ' body instead of repeating the earlier report.
        Me.Pdoc.Clear()

        'Let NET Garbage collector reclaim memory
        GC.Collect()

        Cursor.Current = Cursors.Default

        Me.btnPrint.Enabled = True
        Me.btnPreview.Enabled = True
        Me.btnExit.Enabled = True
        Me.ChkActive.Enabled = True

        Me.C1DFromDate.Enabled = True
        Me.C1DToDate.Enabled = True

        SearchDateTo = CDate(Nothing)
        SearchDateFrom = CDate(Nothing)

    End Sub

    ''' <summary>
    ''' Same validation and build steps as the preview handler; it differs only in the True flag
    ''' passed to PreviewNew and in opening that window with Show instead of ShowDialog.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        Dim SearchDateFrom As Date
        Dim SearchDateTo As Date

        'TEST VALIDITY OF DATES

        'First Test Dates to see if they are valid dates...
        If Me.C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Driver Job Start Date!", MsgBoxStyle.OkOnly, "TO Driver Job Start Date Validation")
            Exit Sub
        End If

        If Me.C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Driver Job Start Date!", MsgBoxStyle.OkOnly, "From Driver Job Start Date Validation")
            Exit Sub
        End If

        SearchDateFrom = CDate(Me.C1DFromDate.Value)
        SearchDateTo = CDate(Me.C1DToDate.Value)

        If SearchDateFrom.Date > SearchDateTo.Date Then
            MsgBox("Error in Driver Job Start Date Range!", MsgBoxStyle.OkOnly, "Driver Job Start Date Date Range Validation")
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor

        'Disable buttons and date selection boxes..
        Me.btnPrint.Enabled = False
        Me.btnPreview.Enabled = False
        Me.btnExit.Enabled = False
        Me.ChkActive.Enabled = False

        Me.C1DFromDate.Enabled = False
        Me.C1DToDate.Enabled = False

        PrintDrvTDGExp()
        Me.Pdoc.Generate()

        Dim Preview As New PreviewNew(Pdoc, "Print Driver Job Start Date List", True)

        ' Show is non-modal, so the lines after it run straight away rather than waiting for the
        ' window to close.
        Preview.Show(Me)

        'Dispose Report and clear the document to prevent memory leak.
        Preview.Dispose()
        Me.Pdoc.Clear()

        'Let NET Garbage collector reclaim memory
        GC.Collect()

        ' Focus is pulled back to this form after the other window has been opened.
        Me.Focus()

        Cursor.Current = Cursors.Default

        Me.btnPrint.Enabled = True
        Me.btnPreview.Enabled = True
        Me.btnExit.Enabled = True
        Me.ChkActive.Enabled = True

        Me.C1DFromDate.Enabled = True
        Me.C1DToDate.Enabled = True

        SearchDateTo = CDate(Nothing)
        SearchDateFrom = CDate(Nothing)

    End Sub

    ''' <summary>
    ''' Fills Pdoc with a repeating page header (company, date, report name, page count, chosen
    ''' range) and one body table of matching drivers, each taking one to four rows, followed by a
    ''' total line.
    ''' </summary>
    Private Sub PrintDrvTDGExp()
        '---------------------------------------------------------------------
        '------------Add/Print Table objects and parameters-------------------
        '---------------------------------------------------------------------

        Dim ValuesRow As Integer = 0
        ' Holds the combined city, province and postal line for the driver being printed.
        Dim x As String = ""

        ' Counts the drivers that are printed, not the table rows, since one driver can take
        ' several rows.
        Dim DrvID As Double = 0
        Dim IsActive As Boolean = False

        'SET THE HOURLY CURSOR
        Cursor.Current = Cursors.WaitCursor

        'DEFINE C1R20 RENDER TABLES
        Dim RenderTable As C1.C1Preview.RenderTable = New C1.C1Preview.RenderTable(Pdoc)
        ' RenderTable becomes the page header; TableMain holds the driver rows and is added to the
        ' body.
        Dim TableMain As C1.C1Preview.RenderTable = New C1.C1Preview.RenderTable(Pdoc)

        ValuesRow = 0

        ' Landscape with 0.3 inch margins leaves room for the nine body columns.
        Pdoc.PageLayout.PageSettings.Landscape = True

        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"

        'SET FONT TO THIS 
        Pdoc.Style.FontName = "Times New Roman"

        ' Moves the system table to its first record so the Company value below is read from that
        ' record.
        SysVar.TSysValueTable.First()

        '------------------------------------
        '-----Company Names Defined----------
        '------------------------------------
        ' Display text in the page header.
        Pdoc.PageLayout.PageHeader = RenderTable
        ' The same sizing mode is set on each of the three header columns.
        RenderTable.Cols(0).SizingMode = CType(2, C1.C1Preview.TableSizingModeEnum)
        RenderTable.Cols(1).SizingMode = CType(2, C1.C1Preview.TableSizingModeEnum)
        RenderTable.Cols(2).SizingMode = CType(2, C1.C1Preview.TableSizingModeEnum)
        RenderTable.Style.Spacing.Bottom = ("2mm")
        ' The left, center and right alignment places the date, report name and page count across
        ' the second header row.
        RenderTable.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        RenderTable.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        RenderTable.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right

        'Add Date/time stamped in upper right hand corner and Company name in center over the page
        RenderTable.Cells(0, 0).SpanCols = 3
        'Header
        RenderTable.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        ' Cell (0,0) spans all three columns, so the company name is centered over the full page
        ' width.
        RenderTable.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        RenderTable.Cells(0, 0).Style.FontSize = 12
        RenderTable.Cells(0, 0).Style.FontBold = True
        RenderTable.Cells(0, 0).Style.FontUnderline = True

        'Date
        RenderTable.Cells(1, 0).Text = "Date: " + Format(Now.Date, "MMM dd, yyyy")
        RenderTable.Cells(1, 0).Style.FontBold = True

        'Report Name
        RenderTable.Cells(1, 1).Text = "Driver List by Job Start Date"
        RenderTable.Cells(1, 1).Style.FontBold = True
        RenderTable.Cells(1, 1).Style.FontSize = 10

        'Page #
        RenderTable.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        RenderTable.Cells(1, 2).Style.FontBold = True
        ' The [PageNo] and [PageCount] placeholders in the cell above are filled in by the
        ' document when it is generated.
        RenderTable.Rows(1).Style.FontSize = 10

        'Report date range selected by the user
        RenderTable.Cells(2, 0).SpanCols = 3
        ' The caller has already checked these dates, so both are present here and From is not
        ' later than To.
        RenderTable.Cells(2, 0).Text = "From Job Start Date: " + Format(Me.C1DFromDate.Value, "MMM dd, yyyy") + "  To: " + Format(Me.C1DToDate.Value, "MMM dd, yyyy")
        RenderTable.Cells(2, 0).Style.FontBold = True
        RenderTable.Cells(2, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        RenderTable.Rows(2).Style.FontSize = 10

        '------------------------------------
        'DISPLAY TABLE
        '------------------------------------

        '------------------------------------
        'DEFINE TABLE COLUMN
        '------------------------------------
        'INITIALIZE ROW COUNT
        ValuesRow = 0

        'REPEAT HEADER ROW ON EACH PAGE
        TableMain.RowGroups(0, 1).PageHeader = True
        ' Row 0 is marked as a page header so the column titles repeat on every page; the nine
        ' widths sum to 10.5 in the document's default unit.
        TableMain.Cols(0).Width = 1.1
        TableMain.Cols(1).Width = 2.5
        TableMain.Cols(2).Width = 1.0
        TableMain.Cols(3).Width = 1.0
        TableMain.Cols(4).Width = 0.5
        TableMain.Cols(5).Width = 0.8
        TableMain.Cols(6).Width = 0.9
        TableMain.Cols(7).Width = 1.8
        TableMain.Cols(8).Width = 0.9

        '   #
        TableMain.Cells(0, 0).Text = "ID"
        'DRIVER
        TableMain.Cells(0, 1).Text = "DRIVER NAME / ADDRESS"
        'PHONE
        TableMain.Cells(0, 2).Text = "TELEPHONE"
        'CELLULAR
        TableMain.Cells(0, 3).Text = "CELLULAR"
        'DL PROV
        TableMain.Cells(0, 4).Text = "D/L"
        'DL #
        TableMain.Cells(0, 5).Text = "D/L #"
        'DL EXPIRY
        TableMain.Cells(0, 6).Text = "D/L EXPIRY"
        'WCB #
        TableMain.Cells(0, 7).Text = "EMPLOYER / WCB #"
        'JOB START DATE
        TableMain.Cells(0, 8).Text = "JOB START DATE"

        ' These styles apply to the title row only; driver rows get their own font further down.
        TableMain.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        TableMain.Rows(0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        TableMain.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        TableMain.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

        '******************************************************
        'START DATE FILTER ON ALL RECORDS AND PRINT
        '******************************************************

        ValuesRow = 1
        Dim SearchDateFrom As Date
        Dim SearchDateTo As Date

        ' The dates are read again from the controls instead of being passed in, so the body
        ' filter matches the range shown in the header.
        SearchDateFrom = CDate(Me.C1DFromDate.Value)
        SearchDateTo = CDate(Me.C1DToDate.Value)

        Dim sFilter As String
        ' STARTDATE is compared against text made by two SysFunc helpers; the upper bound uses the
        ' time-bearing variant, so the To day is compared with whatever time that helper adds.
        sFilter = "(STARTDATE >= '" + SysFunc.RetDBDateFormat(SearchDateFrom.Date) + "' AND STARTDATE <= '" + SysFunc.RetDBDateFormatTime(SearchDateTo.Date) + "')"

        DrvID = 0.0

        'Set Driver table index
        SysVar.TDriverTable.ActiveIndex = "DRIVER_LASTFIRST"
        ' The index is set before the filter, so the filtered records come out in the order of the
        ' DRIVER_LASTFIRST index.
        SysVar.TDriverTable.SetFilter(sFilter.ToString, True)
        SysVar.TDriverTable.First()

        While (Not SysVar.TDriverTable.EndOfTable)

            ' A driver counts as printable unless the checkbox is ticked and its InActive field is
            ' true; with the box unticked, every record in the date range is printed.
            IsActive = True

            If Me.ChkActive.Checked = True Then
                If DBFOpen.GetBooleanData(SysVar.TDriverTable, "InActive") Then
                    IsActive = False
                End If
            End If

            ' Drivers that are skipped leave no row and are not counted in the total.
            If IsActive Then

                'Count the driver.
                DrvID = DrvID + 1.0

                'ID
                TableMain.Cells(ValuesRow, 0).Text = DBFOpen.GetStrData(SysVar.TDriverTable, "ID").ToString.Trim

                'DRIVER NAME
                TableMain.Cells(ValuesRow, 1).Text = DBFOpen.GetStrData(SysVar.TDriverTable, "LastName").ToString.Trim + ", " + DBFOpen.GetStrData(SysVar.TDriverTable, "FirstName").ToString.Trim

                ''PHONE
                TableMain.Cells(ValuesRow, 2).Text = ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TDriverTable, "Phone").ToString)

                ''CELLULAR
                TableMain.Cells(ValuesRow, 3).Text = ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TDriverTable, "CellNum").ToString)

                ''DL PROV
                TableMain.Cells(ValuesRow, 4).Text = DBFOpen.GetStrData(SysVar.TDriverTable, "DLProv").ToString.Trim

                ''DL #
                TableMain.Cells(ValuesRow, 5).Text = DBFOpen.GetStrData(SysVar.TDriverTable, "DlNum").ToString.Trim

                'DL EXPIRY DATE
                If SysVar.TDriverTable.Get("DLExpiry").IsNull Then
                    ' A null expiry date prints as a single space rather than a formatted date.
                    TableMain.Cells(ValuesRow, 6).Text = " "
                Else
                    TableMain.Cells(ValuesRow, 6).Text = Format(SysVar.TDriverTable.Get("DlExpiry").Value, "MMM dd, yyyy")
                End If

                'EMPLOYER / #WCB
                TableMain.Cells(ValuesRow, 7).Text = DBFOpen.GetStrData(SysVar.TDriverTable, "Company").ToString.Trim

                'JOB START DATE
                If SysVar.TDriverTable.Get("StartDate").IsNull Then
                    TableMain.Cells(ValuesRow, 8).Text = " "
                Else
                    TableMain.Cells(ValuesRow, 8).Text = Format(SysVar.TDriverTable.Get("StartDate").Value, "MMM dd, yyyy")
                End If

                ' The driver's main row is bold; any detail rows below it are regular weight.
                TableMain.Rows(ValuesRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

                ' One shared detail row carries Addr1 under the name column and the WCB number
                ' under the employer column, and is added if either one is non-blank.
                If (DBFOpen.GetStrData(SysVar.TDriverTable, "Addr1").ToString.Trim.Length > 0) Or (DBFOpen.GetStrData(SysVar.TDriverTable, "WcbNum").ToString.Trim.Length > 0) Then

                    ' Each detail row first moves ValuesRow down, so a driver with Addr1 and a
                    ' city but no Addr2 or WCB number takes three rows.
                    ValuesRow = ValuesRow + 1

                    ' ADDRESS
                    TableMain.Cells(ValuesRow, 1).Text = DBFOpen.GetStrData(SysVar.TDriverTable, "Addr1").ToString.Trim

                    'WCB
                    TableMain.Cells(ValuesRow, 7).Text = DBFOpen.GetStrData(SysVar.TDriverTable, "WcbNum").ToString.Trim

                    TableMain.Rows(ValuesRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)

                End If

                'IF ADDRESS 2 EXISTS INSERT INTO SECOND ROW
                If (DBFOpen.GetStrData(SysVar.TDriverTable, "Addr2").ToString.Trim.Length > 0) Then

                    ' Addr2 gets its own row only when it has text, so blank second lines leave no
                    ' gap.
                    ValuesRow = ValuesRow + 1

                    ' ADDRESS
                    TableMain.Cells(ValuesRow, 1).Text = DBFOpen.GetStrData(SysVar.TDriverTable, "Addr2").ToString.Trim

                    TableMain.Rows(ValuesRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)

                End If


                'UPDATE CITY PROVINCE POSTAL ON NEXT LINE
                x = DBFOpen.GetStrData(SysVar.TDriverTable, "City").ToString.Trim + "  " + DBFOpen.GetStrData(SysVar.TDriverTable, "Province").ToString.Trim + "   " + DBFOpen.GetStrData(SysVar.TDriverTable, "PostalCode").ToString.Trim

                ' Trimming matters: with city, province and postal code all blank, x is five
                ' spaces from the joiners, and trimming brings it to length 0 so no empty row is
                ' added.
                x = x.ToString.Trim

                If x.ToString.Length > 0 Then
                    ' The city line always goes under the name column, after whichever address
                    ' rows were written.
                    ValuesRow = ValuesRow + 1

                    TableMain.Cells(ValuesRow, 1).Text = x.ToString.Trim

                    TableMain.Rows(ValuesRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)

                End If

                ' Moves past the driver's last row so the next driver starts on a new row.
                ValuesRow = ValuesRow + 1

            End If

            ' Next runs for skipped drivers as well, which keeps the loop moving toward
            ' EndOfTable.
            SysVar.TDriverTable.Next()

        End While

        'span end of page to put blank space
        TableMain.Cells(ValuesRow, 0).SpanCols = 9

        'goto next line
        ValuesRow = ValuesRow + 1

        'span end of page to put the total cell on next row
        TableMain.Cells(ValuesRow, 0).SpanCols = 9
        ' The blank full-width row above sets the total apart; the format adds thousands
        ' separators, so 1234 shows as 1,234 and no matches show as 0.
        TableMain.Cells(ValuesRow, 0).Text = "TOTAL DRIVERS STARTING IN THIS PERIOD:  " + Format(DrvID, "###,###,##0")

        ' The total is one point larger than the 9-point driver rows.
        TableMain.Rows(ValuesRow).Style.Font = New Font("Times New Roman", 10, FontStyle.Bold)

        ' ValuesRow now points one row past the total.
        ValuesRow = ValuesRow + 1

        '------------------------------------
        'SET THE TABLE STYLE TO MAKE LOOK NICER
        '------------------------------------
        TableMain.CellStyle.FontSize = 9

        ' Padding and font size apply to every cell; fonts set on individual rows above still set
        ' their weight.
        TableMain.CellStyle.Padding.All = ("1mm")

        '********************************************************************************************************************
        'SET BORDERS AND GRID LINES FOR THE WHOLE TABLE
        '********************************************************************************************************************
        TableMain.Style.Borders.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        ' Borders and every grid line are set to 1pt black, so each cell of the driver and detail
        ' rows is boxed.
        TableMain.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        TableMain.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", Color.Black)
        TableMain.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", Color.Black)
        ' The table only joins the body here, after all rows and styles are set; the driver-table
        ' filter is then reset so other users of the shared table see every record.
        Pdoc.Body.Children.Add(TableMain)

        'Release memory objects
        TableMain = Nothing

        'Release memory objects
        RenderTable = Nothing

        'Reset any filters for this Driver Table.
        SysVar.TDriverTable.ResetFilter()

        'Let NET Garbage collector reclaim memory
        GC.Collect()

        ValuesRow = Nothing
        x = Nothing
        DrvID = Nothing
        IsActive = Nothing
        SearchDateFrom = CDate(Nothing)
        SearchDateTo = CDate(Nothing)
        sFilter = Nothing

        '******************************************************************************
        'RESET THE CURSOR TO DEFAULT OTHERWISE CONTINUES TO CURSOR AT EVERY ITERATION
        '******************************************************************************
        Cursor.Current = Cursors.Default

    End Sub
End Class
