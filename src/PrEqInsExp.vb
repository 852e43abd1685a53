' A Windows form that lets the user pick a range of trailer insurance expiry dates, then previews
' or prints a landscape report of the matching trailer records, built in the C1 preview document
' Pdoc. Both button handlers check the two date pickers and lock the controls. They call
' PrintTrExpList to fill Pdoc with a page header and a data table, generate the document, hand it
' to PreviewNew, then clear Pdoc and unlock the controls. PrintTrExpList reads the shared SysVar
' tables, filters the trailer table on INSTO and removes that filter when done. Pdoc is reused
' across runs, cleared after each one and disposed only when the form closes.
#Region " Imports  "
Imports System.Drawing.Printing
Imports C1.C1Preview
#End Region

Public Class PrEqInsExp
    Inherits System.Windows.Forms.Form

#Region " Form Constructor "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Each preview or print run only clears Pdoc, so the form's close is where the report document
    ''' is finally disposed; GC.Collect then forces a collection.
    ''' </summary>
    Private Sub PrEqInsExp_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        '----
        Pdoc.Dispose()
        '----
        GC.Collect()
        '----

    End Sub

    ''' <summary>
    ''' Turns Enter into Tab so the user can step between fields with Enter; setting Handled keeps
    ''' the focused control from also acting on the Enter key.
    ''' </summary>
    Private Sub PrEqInsExp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        '----
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
        '----
    End Sub

    Private Sub PrEqInsExp_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        '----
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Trailer Insurance Expiry List")
        ToolTip.SetToolTip(btnPrint, "Print Trailer Insurance Expiry to printer")
        ToolTip.SetToolTip(btnPreview, "Preview Trailer Insurance Expiry on screen")
        ToolTip.SetToolTip(C1DFromDate, "Enter From Trailer Insurance Expiry Date to Print From")
        ToolTip.SetToolTip(C1DToDate, "Enter To Trailer Insurance Expiry Date to Print to")
        '----
        C1DFromDate.Value = Now.Date
        ' The default range runs from today through 30 days ahead, which is 31 calendar days,
        ' because the filter in PrintTrExpList includes both ends.
        C1DToDate.Value = DateAdd(DateInterval.Day, 30, Now.Date)
        '----
        Windows.Forms.Cursor.Current = Cursors.Default
        '----
    End Sub

#End Region

#Region " Form Controls Events "

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        '----
        Close()
        '----
    End Sub

    ''' <summary>
    ''' Preview run: check the dates, lock the controls, build and generate the report, show it
    ''' modally, then clear the document and unlock.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        '----
        Dim DtFromDate, DtToDate As Date
        '----
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Trailer Insurance Expiry Date!", MsgBoxStyle.OkOnly, "TO Trailer Insurance Expiry Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Trailer Insurance Expiry Date!", MsgBoxStyle.OkOnly, "From Trailer Insurance Expiry Date Validation")
            Exit Sub
        End If
        '-----
        DtFromDate = C1DFromDate.Value
        DtToDate = C1DToDate.Value
        ' Only the date parts are compared, so equal From and To dates pass and give a one-day
        ' range.
        If DtFromDate.Date > DtToDate.Date Then
            MsgBox("Error in Trailer Insurance Expiry Date Range!", MsgBoxStyle.OkOnly, "Trailer Insurance Expiry Date Range Validation")
            Exit Sub
        End If
        '-----
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        '----
        btnPrint.Enabled = False
        btnPreview.Enabled = False
        btnExit.Enabled = False
        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False
        '----
        Call PrintTrExpList()
        '----
        Pdoc.Generate()
        '----
        Dim frm As PreviewNew = New PreviewNew(Pdoc, "Print Trailer Insurance Expiry List", False)
        '----
        frm.ShowDialog(Me)
        ' ShowDialog blocks until the preview closes, so Dispose and Clear run only after the user
        ' is done with it; clearing lets the next run start from an empty body instead of adding a
        ' second table.
        frm.Dispose()
        Pdoc.Clear()
        GC.Collect()
        '----
        Windows.Forms.Cursor.Current = Cursors.Default
        '----
        btnPrint.Enabled = True
        btnPreview.Enabled = True
        btnExit.Enabled = True
        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True
        '----
        DtToDate = Nothing : DtFromDate = Nothing
        '----
    End Sub

    ''' <summary>
    ''' Print run: the same checks, locking and report building as preview, but PreviewNew gets True
    ''' as its third argument and is opened with Show instead of ShowDialog.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        '----
        Dim DtFromDate, DtToDate As Date
        '----
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Trailer Insurance Expiry Date!", MsgBoxStyle.OkOnly, "TO Trailer Insurance Expiry Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Trailer Insurance Expiry Date!", MsgBoxStyle.OkOnly, "From Trailer Insurance Expiry Date Validation")
            Exit Sub
        End If
        '-----
        DtFromDate = C1DFromDate.Value
        DtToDate = C1DToDate.Value
        If DtFromDate.Date > DtToDate.Date Then
            MsgBox("Error in Trailer Insurance Expiry Date Range!", MsgBoxStyle.OkOnly, "Trailer Insurance Expiry Date Range Validation")
            Exit Sub
        End If
        '-----
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        '----
        btnPrint.Enabled = False
        btnPreview.Enabled = False
        btnExit.Enabled = False
        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False
        '----
        Call PrintTrExpList()
        '----
        Pdoc.Generate()
        '----
        Dim frm As PreviewNew = New PreviewNew(Pdoc, "Print Trailer Insurance Expiry List", True)
        ' Show returns at once, so the preview form is disposed and Pdoc cleared within this same
        ' click.
        frm.Show(Me)
        frm.Dispose()
        Pdoc.Clear()
        GC.Collect()
        '----
        Me.Focus()
        Windows.Forms.Cursor.Current = Cursors.Default
        '----
        btnPrint.Enabled = True
        btnPreview.Enabled = True
        btnExit.Enabled = True
        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True
        '----
        DtToDate = Nothing : DtFromDate = Nothing
        '----
    End Sub

#End Region

#Region " Print Trailer Insurance Expiry List Methods "

    ''' <summary>
    ''' Builds the report into Pdoc: Rtable is a three-column page header and Rtable1 a ten-column
    ''' body table. RecCnt is the next free row of Rtable1 and RecNum counts the trailer records
    ''' written.
    ''' </summary>
    Private Sub PrintTrExpList()
        '----
        Dim RecCnt As Integer = 0, RecNum As Double = 0
        '----
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' In VB each variable in a Dim list with As New gets its own instance, so Rtable and
        ' Rtable1 are two separate tables on the same document.
        Dim Rtable, Rtable1 As New RenderTable(Pdoc)
        '-- init rendering object.
        RecCnt = 0
        Pdoc.PageLayout.PageSettings.Landscape = True
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        '-- Set the default font.
        Pdoc.Style.FontName = "Times New Roman"
        '-- Company.
        SysVar.TSysValueTable.First()
        ' The header table is assigned before its rows are filled; since it is the same object,
        ' everything added below still shows on each page.
        Pdoc.PageLayout.PageHeader = Rtable
        '--- Document Header Settings.
        Rtable.Cols(0).SizingMode = TableSizingModeEnum.Auto
        Rtable.Cols(1).SizingMode = TableSizingModeEnum.Auto
        Rtable.Cols(2).SizingMode = TableSizingModeEnum.Auto
        '--- Add a bit of extra space at the bottom of the header.
        Rtable.Style.Spacing.Bottom = "2mm"
        Rtable.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        Rtable.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        Rtable.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
        '---
        Rtable.Cells(0, 0).SpanCols = 3
        Rtable.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        Rtable.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        Rtable.Cells(0, 0).Style.FontSize = 12
        Rtable.Cells(0, 0).Style.FontBold = True
        Rtable.Cells(0, 0).Style.FontUnderline = True
        Rtable.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        Rtable.Cells(1, 0).Style.FontBold = True
        Rtable.Cells(1, 1).Text = "TRAILER INSURANCE EXPIRY LIST"
        Rtable.Cells(1, 1).Style.FontBold = True
        Rtable.Cells(1, 1).Style.FontSize = 10
        ' [PageNo] and [PageCount] are C1 text tags filled in per page when the document is
        ' generated.
        Rtable.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        Rtable.Cells(1, 2).Style.FontBold = True
        Rtable.Rows(1).Style.FontSize = 10
        '---
        Rtable.Cells(2, 0).SpanCols = 3
        Rtable.Cells(2, 0).Text = "From Insurance Expiry Date: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & "  To: " & Format(C1DToDate.Value, "MMM dd, yyyy")
        Rtable.Cells(2, 0).Style.FontBold = True
        Rtable.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        Rtable.Rows(2).Style.FontSize = 10
        '----
        RecCnt = 0
        ' Marks body row 0 as a header row group, so the column titles repeat at the top of each
        ' page the table runs onto.
        Rtable1.RowGroups(0, 1).PageHeader = True
        '----- columns width.
        Rtable1.Cols(0).Width = 1.0
        Rtable1.Cols(1).Width = 1.4
        Rtable1.Cols(2).Width = 1.3
        Rtable1.Cols(3).Width = 1.5
        Rtable1.Cols(4).Width = 1.2
        Rtable1.Cols(5).Width = 0.5
        Rtable1.Cols(6).Width = 0.9
        Rtable1.Cols(7).Width = 0.9
        Rtable1.Cols(8).Width = 1.0
        Rtable1.Cols(9).Width = 0.9
        '--- Rendering Table Headers.
        Rtable1.Cells(0, 0).Text = "UNIT #"
        Rtable1.Cells(0, 1).Text = "MODEL"
        Rtable1.Cells(0, 2).Text = "MAKE"
        Rtable1.Cells(0, 3).Text = "VIN"
        Rtable1.Cells(0, 4).Text = "REGISTRATION #"
        Rtable1.Cells(0, 5).Text = "YEAR"
        Rtable1.Cells(0, 6).Text = "INS. FROM"
        Rtable1.Cells(0, 7).Text = "INS. EXPIRY"
        Rtable1.Cells(0, 8).Text = "PLATE #"
        Rtable1.Cells(0, 9).Text = "SAFETY EXPIRY"
        Rtable1.Rows(0).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        Rtable1.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        Rtable1.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        Rtable1.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)
        ' Data rows start at 1 because row 0 holds the column titles.
        RecCnt = 1
        '----
        Dim DtFromDate, DtToDate As Date
        DtFromDate = C1DFromDate.Value
        DtToDate = C1DToDate.Value
        '----
        Dim strFilter As String
        ' The filter keeps trailers whose INSTO lies between the two dates with both ends
        ' included; the dates are quoted as strings inside the expression.
        strFilter = "(INSTO >= '" & RetDBDateFormat(DtFromDate.Date) & "'" & " AND INSTO <= '" & RetDBDateFormatTime(DtToDate.Date) & "'" & ")"
        '----
        RecNum = 0
        ' The index is set before filtering so records are read in TRAILER_UNITNO index order.
        SysVar.TTrailerTable.ActiveIndex = "TRAILER_UNITNO"
        SysVar.TTrailerTable.SetFilter(strFilter.ToString, True)
        SysVar.TTrailerTable.First()
        ' Each filtered record fills one row, and RecCnt stays one ahead of RecNum; for example,
        ' three matching trailers fill rows 1 to 3 and leave RecCnt at 4.
        Do While Not SysVar.TTrailerTable.EndOfTable
            RecNum = RecNum + 1
            '--- Rendering Table Rows Data.
            Rtable1.Cells(RecCnt, 0).Text = DBFOpen.GetStrData(SysVar.TTrailerTable, "UniTno").ToString.Trim
            Rtable1.Cells(RecCnt, 1).Text = DBFOpen.GetStrData(SysVar.TTrailerTable, "Model").ToString.Trim
            Rtable1.Cells(RecCnt, 2).Text = DBFOpen.GetStrData(SysVar.TTrailerTable, "Make").ToString.Trim
            Rtable1.Cells(RecCnt, 3).Text = DBFOpen.GetStrData(SysVar.TTrailerTable, "Vin").ToString.Trim
            Rtable1.Cells(RecCnt, 4).Text = DBFOpen.GetStrData(SysVar.TTrailerTable, "RegNo").ToString.Trim
            Rtable1.Cells(RecCnt, 5).Text = DBFOpen.GetInt32Data(SysVar.TTrailerTable, "ModelYear")
            ' Empty date fields print as a single space instead of passing a null value to Format.
            If SysVar.TTrailerTable.Get("InsFrom").IsNull Then
                Rtable1.Cells(RecCnt, 6).Text = " "
            Else
                Rtable1.Cells(RecCnt, 6).Text = Format(SysVar.TTrailerTable.Get("InsFrom").Value, "MMM dd, yyyy")
            End If
            If SysVar.TTrailerTable.Get("InsTo").IsNull Then
                Rtable1.Cells(RecCnt, 7).Text = " "
            Else
                Rtable1.Cells(RecCnt, 7).Text = Format(SysVar.TTrailerTable.Get("InsTo").Value, "MMM dd, yyyy")
            End If
            Rtable1.Cells(RecCnt, 8).Text = DBFOpen.GetStrData(SysVar.TTrailerTable, "PlateNo").ToString.Trim
            If SysVar.TTrailerTable.Get("SafetyTo").IsNull Then
                Rtable1.Cells(RecCnt, 9).Text = " "
            Else
                Rtable1.Cells(RecCnt, 9).Text = Format(SysVar.TTrailerTable.Get("SafetyTo").Value, "MMM dd, yyyy")
            End If
            Rtable1.Rows(RecCnt).Style.Font = New System.Drawing.Font("Times New Roman", 9, FontStyle.Bold)
            '----
            RecCnt = RecCnt + 1
            SysVar.TTrailerTable.Next()
        Loop
        ' The row after the last record becomes an empty full-width spacer row, and the total goes
        ' in the row after it; with three trailers the spacer is row 4 and the total row 5, and
        ' with none they are rows 1 and 2, showing 0.
        Rtable1.Cells(RecCnt, 0).SpanCols = 10
        RecCnt = RecCnt + 1
        Rtable1.Cells(RecCnt, 0).SpanCols = 10
        ' The pattern groups thousands, so 1234 records show as 1,234.
        Rtable1.Cells(RecCnt, 0).Text = "TOTAL TRAILERS INSURANCE EXPIRES IN THIS PERIOD:  " & Format(RecNum, "###,###,##0")
        Rtable1.Rows(RecCnt).Style.Font = New System.Drawing.Font("Times New Roman", 10, FontStyle.Bold)
        '----
        RecCnt = RecCnt + 1
        '---- Display Records.
        Rtable1.CellStyle.FontSize = 9
        Rtable1.CellStyle.Padding.All = "1mm"
        Rtable1.Style.Borders.All = New LineDef("1pt", Color.Black)
        Rtable1.Style.GridLines.All = New LineDef("1pt", Color.Black)
        Rtable1.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
        Rtable1.Style.GridLines.Vert = New LineDef("1pt", Color.Black)
        ' Adding the table to the body is what puts it into the document; the caller then runs
        ' Generate.
        Pdoc.Body.Children.Add(Rtable1)
        Rtable1 = Nothing
        Rtable = Nothing
        RecNum = 0 : RecCnt = 0
        DtFromDate = Nothing : DtToDate = Nothing : strFilter = Nothing
        ' Removes the expiry filter so later readers of the shared trailer table see all records
        ' again.
        SysVar.TTrailerTable.ResetFilter()
        GC.Collect()
        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

#End Region

End Class
