Option Strict Off
Option Explicit On

Imports C1.C1Preview
Imports C1.Win.C1Input


Public Class PrEqSafety

    ''' <summary>
    ''' Pdoc is disposed here, so it cannot be used once the form starts closing.
    ''' </summary>
    Private Sub PrEqSafety_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Dispose Print Document resources
        Pdoc.Dispose()
        GC.Collect()

    End Sub

    Private Sub PrEqSafety_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown


        'Use Enter key as Tab
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            ' KeyPreview is True, so the form sees Enter before the focused control. Marking it
            ' handled keeps the control from also acting on it.
            e.Handled = True
            System.Windows.Forms.SendKeys.Send("{Tab}")

        End If

    End Sub

    Private Sub PrEqSafety_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load


        'Initialize forms Tooltips
        ToolTip.SetToolTip(Me.btnExit, "Close and Exit Print Trailer Safety Expiry List")
        ToolTip.SetToolTip(Me.btnPrint, "Print Trailer Safety Expiry List to printer")
        ToolTip.SetToolTip(Me.btnPreview, "Preview Trailer Safety Expiry List on screen")
        ToolTip.SetToolTip(Me.C1DFromDate, "Enter From Trailer Safety Expiry Date to Print From")
        ToolTip.SetToolTip(Me.C1DToDate, "Enter To Trailer Safety Expiry Date to Print to")

        '   Initialize Controls
        C1DFromDate.Value = Now.Date
        ' The default range runs from today to 30 days ahead, e.g. Jan 1 to Jan 31.
        C1DToDate.Value = DateAdd(DateInterval.Day, 30, Now.Date)

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        'Close Form
        Me.Close()

    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click

        'Validate and print Trailer Safety Expiry list
        'validate TO Date
        If C1DToDate.ValueIsDbNull = True Then
            MsgBox("Error in To Trailer Safety Expiry Date!", , "TO Trailer Safety Expiry Date Validation")
            Exit Sub
        End If

        'validate FROM Date
        If C1DFromDate.ValueIsDbNull = True Then
            MsgBox("Error in From Trailer Safety Expiry Date!", , "From Trailer Safety Expiry Date Validation")
            Exit Sub
        End If

        ' CDate is reached only after both null checks above, so neither value is DBNull here.
        Dim DtFrom As Date = CDate(C1DFromDate.Value)
        Dim DtTo As Date = CDate(C1DToDate.Value)

        ' Only the date parts are compared. A From and To on the same day always pass, whatever
        ' times the controls hold.
        If DtFrom.Date > DtTo.Date Then
            MsgBox("Error in Trailer Safety Expiry Date Range!", , "Trailer Safety Expiry Date Range Validation")
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor

        ' Buttons and dates stay disabled while the document is built and shown, so no second run
        ' can start. They are re-enabled below.
        btnPrint.Enabled = False
        btnPreview.Enabled = False
        btnExit.Enabled = False
        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False

        'print Trailer Safety Expiry llist 
        PrintTrSafetyList()

        ' Generate must run after PrintTrSafetyList has added its tables to Pdoc.Body.
        Pdoc.Generate()
        Dim prv As New PreviewNew(Pdoc, "Print Trailer Safety Expiry List", False)
        prv.ShowDialog(Me)
        prv.Dispose()

        ' PrintTrSafetyList appends a new table to Body on every run. Without this Clear, the next
        ' preview would also contain the tables from earlier runs.
        Pdoc.Clear()
        GC.Collect()

        Cursor.Current = Cursors.Default

        btnPrint.Enabled = True
        btnPreview.Enabled = True
        btnExit.Enabled = True

        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True

        DtTo = Nothing
        DtFrom = Nothing

    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        'Validate and print Trailer Safety Expiry list

        'validate TO Date
        If C1DToDate.ValueIsDbNull = True Then
            MsgBox("Error in To Trailer Safety Expiry Date!", , "TO Trailer Safety Expiry Date Validation")
            Exit Sub
        End If

        'validate FROM Date
        If C1DFromDate.ValueIsDbNull = True Then
            MsgBox("Error in From Trailer Safety Expiry Date!", , "From Trailer Safety Expiry Date Validation")
            Exit Sub
        End If

        Dim DtFrom As Date = CDate(C1DFromDate.Value)
        Dim DtTo As Date = CDate(C1DToDate.Value)

        If DtFrom.Date > DtTo.Date Then
            MsgBox("Error in Trailer Safety Expiry Date Range!", , "Trailer Safety Expiry Date Range Validation")
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor

        btnPrint.Enabled = False
        btnPreview.Enabled = False
        btnExit.Enabled = False
        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False

        'print Trailer Safety Expiry lists 
        PrintTrSafetyList()

        Pdoc.Generate()

        ' The steps match btnPreview_Click, except that the third PreviewNew argument is True and
        ' the form is opened with Show instead of ShowDialog.
        Dim prv As New PreviewNew(Pdoc, "Print Trailer Safety Expiry List", True)

        prv.Show(Me)


        prv.Dispose()


        Pdoc.Clear()
        GC.Collect()

        ' Show does not block, so focus is brought back to this form right after the preview form
        ' opens.
        Me.Focus()

        Cursor.Current = Cursors.Default

        btnPrint.Enabled = True
        btnPreview.Enabled = True
        btnExit.Enabled = True
        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True

        DtTo = Nothing
        DtFrom = Nothing

    End Sub

    Private Sub PrintTrSafetyList()
        '*****************************************************************
        'Tables:    SysValue.Dbf, Trailer.Dbf
        '
        'Function:  Creates C1 Report for Print Trailer Safety Expiry List
        '
        'Inputs:    C1DFromDate From Trailer Safety Expiry Date
        '           C1DToDate To Tailer Safety Expiry Date
        '
        'Calls:     PreviewNew Form, Print Preview Report
        '
        'Created:   Dec 06, 2005     Change: IV-12
        'Modified:  June 16, 2006    Change: DC-07
        'Modified:  AUG 13, 2007     Change: MD-09
        '*****************************************************************

        ' DECLARE LOCAL VARIABLE:

        Dim nRows As Integer = 0

        Dim dblTotalTrailers As Double = 0

        Dim prnHead As RenderTable
        Dim prn As RenderTable

        Cursor.Current = Cursors.WaitCursor

        '   Create new instance of RenderTable
        '   This will be used for the Page Header for the report
        prnHead = New RenderTable(Me.Pdoc)

        '   Create new instance of RenderTable
        '   This will be used for the Body Text for the report
        prn = New RenderTable(Me.Pdoc)

        '   Initialize Row Counter
        nRows = 0

        '   Set Landscape and Margins
        Pdoc.PageLayout.PageSettings.Landscape = True

        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"

        'Set Page Font Style
        Pdoc.Style.FontName = "Times New Roman"

        ' ******************************
        ' BUILD HEADER for Page Header 
        ' ******************************

        ' Go to first record in System Table
        SysVar.TSysValueTable.First()

        '   Now set the table as the PageHeader in the Report
        Pdoc.PageLayout.PageHeader = prnHead

        '   set column SizingMode to non-relative
        prnHead.Cols(0).SizingMode = TableSizingModeEnum.Custom
        prnHead.Cols(1).SizingMode = TableSizingModeEnum.Custom
        prnHead.Cols(2).SizingMode = TableSizingModeEnum.Custom

        '   Set a margin under the header
        prnHead.Style.Spacing.Bottom = "2mm"

        '   Header text, alignment, and type
        prnHead.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        prnHead.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        prnHead.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right

        ' Company Name - initialize
        prnHead.Cells(0, 0).SpanCols = 3
        prnHead.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        ' This reads the current SysValue record, which is the first one because of First() above.
        prnHead.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        prnHead.Cells(0, 0).Style.FontSize = 12
        prnHead.Cells(0, 0).Style.FontBold = True
        prnHead.Cells(0, 0).Style.FontUnderline = True

        ' Date ran and Page Count  - initialize
        prnHead.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        prnHead.Cells(1, 0).Style.FontBold = True

        prnHead.Cells(1, 1).Text = "TRAILER SAFETY EXPIRY LIST"
        prnHead.Cells(1, 1).Style.FontBold = True
        prnHead.Cells(1, 1).Style.FontSize = 10

        ' [PageNo] and [PageCount] are C1PrintDocument tags, filled in for each page when the
        ' document is rendered.
        prnHead.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        prnHead.Cells(1, 2).Style.FontBold = True

        'TT-PL-16 change 10
        prnHead.Rows(1).Style.FontSize = 10

        'show From Trailer Safety Expiry Date billed To Trailer Safety Expiry Date
        prnHead.Cells(2, 0).SpanCols = 3
        prnHead.Cells(2, 0).Text = "From Safety Expiry Date: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & "  To: " & Format(C1DToDate.Value, "MMM dd, yyyy")
        prnHead.Cells(2, 0).Style.FontBold = True
        prnHead.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center

        'TT-PL-16 change 10
        prnHead.Rows(2).Style.FontSize = 10


        ' Initialize Row Count
        nRows = 0

        'BUILD COLUMN HEADERS
        'Group Column Headers on Page Header
        prn.RowGroups(0, 1).PageHeader = True

        '   Set Column Widths
        prn.Cols(0).Width = 1.0 'Unit no.
        prn.Cols(1).Width = 1.4 'Model
        prn.Cols(2).Width = 1.3 'Make
        prn.Cols(3).Width = 1.5 'Vin
        'TT-PL-16 change 10
        prn.Cols(4).Width = 1.2 'Reg#
        prn.Cols(5).Width = 0.5 'Year

        prn.Cols(6).Width = 0.9 'Insurance From	
        prn.Cols(7).Width = 0.9 'Insurance Expiry	
        prn.Cols(8).Width = 1.0 'Plate#	
        prn.Cols(9).Width = 0.9 'Safety Expiry	'

        'MD-09  Changed column text
        prn.Cells(0, 0).Text = "UNIT #"
        prn.Cells(0, 1).Text = "MODEL"
        prn.Cells(0, 2).Text = "MAKE"
        prn.Cells(0, 3).Text = "VIN"
        prn.Cells(0, 4).Text = "REGISTRATION #"
        prn.Cells(0, 5).Text = "YEAR"
        prn.Cells(0, 6).Text = "INS. FROM"
        prn.Cells(0, 7).Text = "INS. EXPIRY"
        prn.Cells(0, 8).Text = "PLATE #"
        prn.Cells(0, 9).Text = "SAFETY EXPIRY"

        prn.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        prn.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        prn.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        prn.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

        ' INCREMENT ROW COUNT
        nRows = 1

        'show From Safety Expiry Date billed To Safety Expiry Date
        Dim DtFrom As Date
        Dim DtTo As Date
        DtFrom = CDate(C1DFromDate.Value)
        DtTo = CDate(C1DToDate.Value)

        ' Both bounds are inclusive and use only the date part of each control. The lower bound
        ' uses RetDBDateFormat and the upper uses RetDBDateFormatTime, so the two literals may be
        ' written differently. Keep that pairing when editing.
        Dim filterStr As String = "(SAFETYTO >= '" & SysFunc.RetDBDateFormat(DtFrom.Date) & "' AND " & _
                                        "SAFETYTO <= '" & SysFunc.RetDBDateFormatTime(DtTo.Date) & "')"

        'Initialize Total Trailers
        dblTotalTrailers = 0

        '   Create order by and filter
        SysVar.TTrailerTable.ActiveIndex = "TRAILER_UNITNO"

        ' Rows come back in TRAILER_UNITNO order because that index is made active before the
        ' filter is set and before First() is called.
        SysVar.TTrailerTable.SetFilter(filterStr.ToString, True)

        ' ******************************
        ' BUILD DETAIL FOR trailer 
        ' ******************************

        ' Loop Through Trailer Table
        SysVar.TTrailerTable.First()

        ' When no trailer falls in the range, the loop never runs. The table then holds only the
        ' header row, a blank row and a total of 0.
        Do While Not SysVar.TTrailerTable.EndOfTable

            ' Increment Total Trailers
            dblTotalTrailers = dblTotalTrailers + 1

            prn.Cells(nRows, 0).Text = DBFOpen.GetStrData(SysVar.TTrailerTable, "UniTno").ToString.Trim
            prn.Cells(nRows, 1).Text = DBFOpen.GetStrData(SysVar.TTrailerTable, "Model").ToString.Trim
            prn.Cells(nRows, 2).Text = DBFOpen.GetStrData(SysVar.TTrailerTable, "Make").ToString.Trim
            prn.Cells(nRows, 3).Text = DBFOpen.GetStrData(SysVar.TTrailerTable, "Vin").ToString.Trim
            prn.Cells(nRows, 4).Text = DBFOpen.GetStrData(SysVar.TTrailerTable, "RegNo").ToString.Trim
            ' This Integer becomes the cell text through implicit conversion, which Option Strict
            ' Off allows.
            prn.Cells(nRows, 5).Text = DBFOpen.GetInt32Data(SysVar.TTrailerTable, "ModelYear")

            ' Null dates print a single space instead of a formatted date.
            If SysVar.TTrailerTable.Get("InsFrom").IsNull Then
                prn.Cells(nRows, 6).Text = " "
            Else
                prn.Cells(nRows, 6).Text = Format(SysVar.TTrailerTable.Get("InsFrom").Value, "MMM dd, yyyy")
            End If

            If SysVar.TTrailerTable.Get("InsTo").IsNull Then
                prn.Cells(nRows, 7).Text = " "
            Else
                prn.Cells(nRows, 7).Text = Format(SysVar.TTrailerTable.Get("InsTo").Value, "MMM dd, yyyy")
            End If

            prn.Cells(nRows, 8).Text = DBFOpen.GetStrData(SysVar.TTrailerTable, "PlateNo").ToString.Trim

            If SysVar.TTrailerTable.Get("SafetyTo").IsNull Then
                prn.Cells(nRows, 9).Text = " "
            Else
                prn.Cells(nRows, 9).Text = Format(SysVar.TTrailerTable.Get("SafetyTo").Value, "MMM dd, yyyy")
            End If

            prn.Rows(nRows).Style.Font = New Font("Times New Roman", 9, FontStyle.Bold)

            nRows = nRows + 1

            SysVar.TTrailerTable.Next()
        Loop

        '   Add record count to Report
        prn.Cells(nRows, 0).SpanCols = 10
        nRows = nRows + 1
        prn.Cells(nRows, 0).SpanCols = 10
        ' The format adds group separators, e.g. 1234 prints as "1,234" and 0 prints as "0".
        prn.Cells(nRows, 0).Text = "TOTAL TRAILERS SAFETY EXPIRES IN THIS PERIOD:  " & Format(dblTotalTrailers, "###,###,##0")
        prn.Rows(nRows).Style.Font = New Font("Times New Roman", 10, FontStyle.Bold)
        nRows = nRows + 1

        ' This is set after all cells are filled and applies to every cell. The fonts set directly
        ' on the header, detail and total rows above are in addition to it.
        prn.CellStyle.FontSize = 9

        prn.CellStyle.Padding.All = "1mm"

        ' box borders
        prn.Style.Borders.All = New LineDef("1pt", Color.Black)

        ' draw grid as well
        prn.Style.GridLines.All = New LineDef("1pt", Color.Black)
        prn.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
        prn.Style.GridLines.Vert = New LineDef("1pt", Color.Black)

        ' put the RenderTable object in the body of the document
        Me.Pdoc.Body.Children.Add(prn)

        ' This drops only the local references. Both tables stay reachable through Pdoc.Body and
        ' Pdoc.PageLayout.PageHeader.
        prn = Nothing
        prnHead = Nothing

        ' RELEASE MEMORY:
        dblTotalTrailers = Nothing
        nRows = Nothing
        DtFrom = Nothing
        DtTo = Nothing
        filterStr = Nothing

        ' The filter is removed after reading, but TRAILER_UNITNO stays the active index of the
        ' shared trailer table.
        SysVar.TTrailerTable.ResetFilter()

        GC.Collect()

        Cursor.Current = Cursors.Default

    End Sub

End Class
