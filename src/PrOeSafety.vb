' Builds a landscape report of other-equipment records whose safety expiry date falls in a date
' range chosen on the form. Load seeds the range, and the Preview and Print buttons check both
' dates and their order. They then lock the controls and call PrintOESafetyList, which fills the
' shared Pdoc document. They generate Pdoc, show it in a PreviewNew window, clear it and unlock
' the controls. PrintOESafetyList reads SysVar.TOtherEqTable under a temporary filter and resets
' the filter when it is done. Pdoc is reused on each run, so the Clear after each build keeps one
' report's tables from piling onto the next.
Imports System.ComponentModel
Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic
Imports System.Data.OleDb
Imports C1.C1Excel
Imports System.Drawing.Printing
Imports C1.C1Preview
Imports C1.Win.C1FlexGrid

Public Class PrOeSafety

    '''' Form: PrOeSafety             Form Date : Oct 23 2011

#Region "Declaration"

#End Region

#Region "Windows Form Designer generated code "

    ''' <summary>
    ''' Pdoc is disposed here, so no further report can be built from this form instance after it
    ''' closes.
    ''' </summary>
    Private Sub PrOeSafety_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) _
                                       Handles Me.FormClosing

        Pdoc.Dispose()
        '''Force garbage collection.
        GC.Collect()
    End Sub

    Private Sub PrOeSafety_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
                                   Handles Me.KeyDown
        ' Marking the key handled and sending Tab makes Enter move focus to the next control
        ' instead of doing its default action.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

#End Region

#Region "Form Load"

    Private Sub PrOeSafety_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                Handles MyBase.Load

        ' '' Set Tooltips
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Other Equipment Safety Expiry List")
        ToolTip.SetToolTip(btnPrint, "Print Other Equipment Safety Expiry List to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Other Equipment Safety Expiry List on Screen")
        ToolTip.SetToolTip(C1DFromDate, "Enter From Other Equipment Safety Expiry Date to Print From")
        ToolTip.SetToolTip(C1DToDate, "Enter To Other Equipment Safety Expiry Date to Print to")

        ' The default range runs from today to 30 days ahead; opened on Mar 1, it covers Mar 1 to
        ' Mar 31.
        C1DFromDate.Value = Now.Date
        C1DToDate.Value = DateAdd(DateInterval.Day, 30, Now.Date)

        '' Set Cursor to Default Mode
        Cursor.Current = Cursors.Default

    End Sub

#End Region

#Region "Buttons"

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' '' Exit Close Form
        Me.Close()
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click

        ' The checks run in order: To date, then From date, then range. Each failure returns
        ' before any control is disabled, so nothing needs re-enabling on that path.
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Other Equipment Safety Expiry Date!", MsgBoxStyle.OkOnly, _
                   "TO Other Equipment Safety Expiry Date Validation")
            Exit Sub
        End If

        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Other Equipment Safety Expiry Date!", MsgBoxStyle.OkOnly, _
                   "From Other Equipment Safety Expiry Date Validation")
            Exit Sub
        End If

        Dim FrDt As Date = CDate(C1DFromDate.Value)
        Dim ToDt As Date = CDate(C1DToDate.Value)

        ' Only the date parts are compared, so equal From and To dates pass and give a one-day
        ' range.
        If FrDt.Date > ToDt.Date Then
            MsgBox("Error in Other Equipment Safety Expiry Date Range!", MsgBoxStyle.OkOnly, _
                   "Other Equipment Safety Expiry Date Range Validation")
            Exit Sub
        End If

        ' Disabling the buttons and date boxes during the build stops a second click from starting
        ' another build into the same Pdoc.
        Cursor.Current = Cursors.WaitCursor
        btnPrint.Enabled = False
        btnPreview.Enabled = False
        btnExit.Enabled = False
        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False

        PrintOESafetyList()

        ' Generate must come after PrintOESafetyList so the rendered pages contain the tables it
        ' just added.
        Pdoc.Generate()
        Dim PrintPreview As New PreviewNew(Pdoc, "Print Other Equipment Safety Expiry List", False)
        PrintPreview.ShowDialog(Me)
        PrintPreview.Dispose()
        ' ShowDialog blocks until the preview closes, so Clear only empties Pdoc once the user is
        ' done with it.
        Pdoc.Clear()
        GC.Collect()

        Cursor.Current = Cursors.Default
        btnPrint.Enabled = True
        btnPreview.Enabled = True
        btnExit.Enabled = True
        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True

        ToDt = Nothing
        FrDt = Nothing
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Other Equipment Safety Expiry Date!", MsgBoxStyle.OkOnly, _
                   "TO Other Equipment Safety Expiry Date Validation")
            Exit Sub
        End If

        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Other Equipment Safety Expiry Date!", MsgBoxStyle.OkOnly, _
                   "From Other Equipment Safety Expiry Date Validation")
            Exit Sub
        End If

        Dim FrDt As Date = CDate(C1DFromDate.Value)
        Dim ToDt As Date = CDate(C1DToDate.Value)

        If FrDt.Date > ToDt.Date Then
            MsgBox("Error in Other Equipment Safety Expiry Date Range!", MsgBoxStyle.OkOnly, _
                   "Other Equipment Safety Expiry Date Range Validation")
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor
        btnPrint.Enabled = False
        btnPreview.Enabled = False
        btnExit.Enabled = False
        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False

        PrintOESafetyList()

        Pdoc.Generate()
        ' Same steps as Preview, except that the third argument is True and the window opens with
        ' Show, which returns without waiting for it to close.
        Dim PrintPreview As New PreviewNew(Pdoc, "Print Other Equipment Safety Expiry List", True)
        PrintPreview.Show(Me)
        PrintPreview.Dispose()
        Pdoc.Clear()
        GC.Collect()
        Me.Focus()

        Cursor.Current = Cursors.Default
        btnPrint.Enabled = True
        btnPreview.Enabled = True
        btnExit.Enabled = True
        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True

        ToDt = Nothing
        FrDt = Nothing
    End Sub

#End Region

#Region "PrintOESafetyList"

    ''' <summary>
    ''' Relies on both date boxes holding values, which the callers check first. It sets a
    ''' three-column page header table on Pdoc and adds one body table. In the body table, RowSel
    ''' tracks the next free row: row 0 holds the headings, matching records start at row 1, and a
    ''' totals row follows the last record.
    ''' </summary>
    Private Sub PrintOESafetyList()

        Dim RowSel As Integer = 0
        Dim TotSafExp As Double = 0
        Cursor.Current = Cursors.WaitCursor

        Dim rTabl1 As New RenderTable(Pdoc)
        Dim rTabl As New RenderTable(Pdoc)

        Pdoc.PageLayout.PageSettings.Landscape = True
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        ' Moves the system-values table to its first record so the Company name read below comes
        ' from that record.
        SysVar.TSysValueTable.First()

        ' A table set as PageHeader is repeated on every page, and the [PageNo] and [PageCount]
        ' tags in its cell are filled in per page when Pdoc is generated.
        Pdoc.PageLayout.PageHeader = rTabl1
        rTabl1.Cols(0).SizingMode = TableSizingModeEnum.Auto
        rTabl1.Cols(1).SizingMode = TableSizingModeEnum.Auto
        rTabl1.Cols(2).SizingMode = TableSizingModeEnum.Auto
        rTabl1.Style.Spacing.Bottom = "2mm"
        rTabl1.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        rTabl1.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        rTabl1.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right

        ' The company name spans all three header columns so it centres across the full width.
        rTabl1.Cells(0, 0).SpanCols = 3
        rTabl1.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        rTabl1.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        rTabl1.Cells(0, 0).Style.FontSize = 12
        rTabl1.Cells(0, 0).Style.FontBold = True
        rTabl1.Cells(0, 0).Style.FontUnderline = True

        rTabl1.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        rTabl1.Cells(1, 0).Style.FontBold = True
        rTabl1.Cells(1, 1).Text = "OTHER EQUIPMENT SAFETY EXPIRY LIST"
        rTabl1.Cells(1, 1).Style.FontBold = True
        rTabl1.Cells(1, 1).Style.FontSize = 10
        rTabl1.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        rTabl1.Cells(1, 2).Style.FontBold = True
        rTabl1.Rows(1).Style.FontSize = 10

        rTabl1.Cells(2, 0).SpanCols = 3
        rTabl1.Cells(2, 0).Text = "From Safety Expiry Date: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & "  To: " _
                & Format(C1DToDate.Value, "MMM dd, yyyy")
        rTabl1.Cells(2, 0).Style.FontBold = True
        rTabl1.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        rTabl1.Rows(2).Style.FontSize = 10

        RowSel = 0

        ' Marking row group (0, 1) as a page header makes the heading row repeat at the top of
        ' each page when the body table breaks across pages.
        rTabl.RowGroups(0, 1).PageHeader = True

        ' The ten widths add up to 10.6 and line up with the ten headings set in row 0.
        rTabl.Cols(0).Width = 1
        rTabl.Cols(1).Width = 1.4
        rTabl.Cols(2).Width = 1.3
        rTabl.Cols(3).Width = 1.5
        rTabl.Cols(4).Width = 1.2
        rTabl.Cols(5).Width = 0.5
        rTabl.Cols(6).Width = 0.9
        rTabl.Cols(7).Width = 0.9
        rTabl.Cols(8).Width = 1
        rTabl.Cols(9).Width = 0.9

        rTabl.Cells(0, 0).Text = "UNIT #"
        rTabl.Cells(0, 1).Text = "MODEL"
        rTabl.Cells(0, 2).Text = "MAKE"
        rTabl.Cells(0, 3).Text = "VIN"
        rTabl.Cells(0, 4).Text = "REGISTRATION #"
        rTabl.Cells(0, 5).Text = "YEAR"
        rTabl.Cells(0, 6).Text = "INS. FROM"
        rTabl.Cells(0, 7).Text = "INS. EXPIRY"
        rTabl.Cells(0, 8).Text = "PLATE #"
        rTabl.Cells(0, 9).Text = "SAFETY EXPIRY"

        rTabl.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        rTabl.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        rTabl.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        rTabl.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)
        RowSel = 1


        '' Setup unit Filter
        Dim FrDt As Date = CDate(C1DFromDate.Value)
        Dim ToDt As Date = CDate(C1DToDate.Value)

        ' Both bounds are inclusive (>= and <=), so a record expiring exactly on the From or To
        ' date is listed.
        Dim Strfilter As String = "(SAFETYTO >= '" & RetDBDateFormat(FrDt.Date) & "' AND SAFETYTO <= '" & _
                RetDBDateFormatTime(ToDt.Date) & "')"

        TotSafExp = 0

        ' The index is set before the filter and First, so matching records are walked in the
        ' order of index OTHEREQ_UNITNO.
        SysVar.TOtherEqTable.ActiveIndex = "OTHEREQ_UNITNO"
        SysVar.TOtherEqTable.SetFilter(Strfilter.ToString, True)
        SysVar.TOtherEqTable.First()

        ' If no record matches, the loop body never runs, and the table holds only the heading row
        ' and a totals row reading 0.
        Do Until SysVar.TOtherEqTable.EndOfTable()

            rTabl.Cells(RowSel, 0).Text = DBFOpen.GetStrData(SysVar.TOtherEqTable, "UniTno").ToString().Trim()
            rTabl.Cells(RowSel, 1).Text = DBFOpen.GetStrData(SysVar.TOtherEqTable, "Model").ToString().Trim()

            rTabl.Cells(RowSel, 2).Text = DBFOpen.GetStrData(SysVar.TOtherEqTable, "Make").ToString().Trim()
            rTabl.Cells(RowSel, 3).Text = DBFOpen.GetStrData(SysVar.TOtherEqTable, "Vin").ToString().Trim()
            rTabl.Cells(RowSel, 4).Text = DBFOpen.GetStrData(SysVar.TOtherEqTable, "RegNo").ToString().Trim()

            rTabl.Cells(RowSel, 5).Text = DBFOpen.GetInt32Data(SysVar.TOtherEqTable, "ModelYear")
            ' Null dates are shown as a single space, so nothing is passed to Format for a missing
            ' value.
            If SysVar.TOtherEqTable.Get("InsFrom").IsNull = True Then
                rTabl.Cells(RowSel, 6).Text = " "
            Else
                rTabl.Cells(RowSel, 6).Text = Format(SysVar.TOtherEqTable.Get("InsFrom").Value, "MMM dd, yyyy")
            End If

            If SysVar.TOtherEqTable.Get("InsTo").IsNull = True Then
                rTabl.Cells(RowSel, 7).Text = " "
            Else
                rTabl.Cells(RowSel, 7).Text = Format(SysVar.TOtherEqTable.Get("InsTo").Value, "MMM dd, yyyy")
            End If

            rTabl.Cells(RowSel, 8).Text = DBFOpen.GetStrData(SysVar.TOtherEqTable, "PlateNo").ToString().Trim()

            If SysVar.TOtherEqTable.Get("SafetyTo").IsNull = True Then
                rTabl.Cells(RowSel, 9).Text = " "
            Else
                rTabl.Cells(RowSel, 9).Text = Format(SysVar.TOtherEqTable.Get("SafetyTo").Value, "MMM dd, yyyy")
            End If

            rTabl.Rows(RowSel).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

            ' Each listed record adds one to the count, so TotSafExp always equals the number of
            ' data rows.
            TotSafExp = TotSafExp + 1
            RowSel = RowSel + 1

            SysVar.TOtherEqTable.Next()
        Loop

        ' At this point RowSel is the record count plus one; with 3 matches, records fill rows 1
        ' to 3 and this totals row is row 4. It spans all ten columns.
        rTabl.Cells(RowSel, 0).SpanCols = 10
        ' The format adds thousands separators and shows 0 rather than blank, so 1234 prints as
        ' 1,234.
        rTabl.Cells(RowSel, 0).Text = "TOTAL OTHER EQUIPMENT SAFETY EXPIRES IN THIS PERIOD:  " & Format(TotSafExp, "###,###,##0")
        rTabl.Rows(RowSel).Style.Font = New Font("Times New Roman", 10, FontStyle.Bold)

        RowSel = RowSel + 1


        ' These cell, border and grid styles apply to every cell of the body table, including the
        ' heading and totals rows.
        rTabl.CellStyle.FontSize = 9
        rTabl.CellStyle.Padding.All = "1mm"
        rTabl.Style.Borders.All = New LineDef("1pt", Color.Black)
        rTabl.Style.GridLines.All = New LineDef("1pt", Color.Black)
        rTabl.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
        rTabl.Style.GridLines.Vert = New LineDef("1pt", Color.Black)

        ' Adding the table to Pdoc.Body is what puts it in the report, and it is this content that
        ' the callers later remove with Pdoc.Clear.
        Pdoc.Body.Children.Add(rTabl)

        ' Setting the locals to Nothing does not remove the tables, because Pdoc still holds them
        ' as page header and body content.
        rTabl = Nothing
        rTabl1 = Nothing
        TotSafExp = Nothing
        RowSel = Nothing
        FrDt = Nothing
        ToDt = Nothing
        Strfilter = Nothing

        ' The filter must be reset after the loop so later users of SysVar.TOtherEqTable see all
        ' its records again rather than only this date range.
        SysVar.TOtherEqTable.ResetFilter()

        '' Force garbage collection.
        GC.Collect()
        Cursor.Current = Cursors.Default


    End Sub

#End Region

End Class
