' Builds and previews a landscape report that lists every record of the other-equipment table,
' then closes itself. On load, PrintOESummList fills Pdoc with two tables: a page-header table
' (company name, date, title and page counter) and a bordered detail table with one row per
' equipment record plus a total row. Pdoc.Generate then lays out the pages. A status form is shown
' while this runs, and the modal preview receives the generated document. Closing the form
' disposes Pdoc, so the preview must be finished before Me.Close runs, which the modal ShowDialog
' ensures.
Option Strict Off
Option Explicit On
#Region "USED NAMESPACES"
Imports C1.C1Preview
#End Region
Public Class PrOESumm

    ''' <summary>
    ''' This runs only after the preview dialog has returned, because Load calls Me.Close after
    ''' ShowDialog, so Pdoc is no longer being shown when it is disposed.
    ''' </summary>
    Private Sub PrOESumm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'DISPOSE C1PRINTDOCUMENT!!!
        Pdoc.Dispose()
        System.GC.Collect()  'FORCE GARBAGE COLLECTION!!!
    End Sub

    Private Sub PrOESumm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim pfrm As New frmStatus() : pfrm.Show("Creating Other Equipment Summary List. Please Wait...")
        Cursor.Current = Cursors.WaitCursor 'SHOW HOURGLASS MOUSE CURSOR!
        'DO THE PRINTING HERE
        PrintOESummList() : Pdoc.Generate() 'GENERATE CONTENTS
        Cursor.Current = Cursors.Default 'RESTORE MOUSE CURSOR...
        pfrm.Dispose()
        ' ShowDialog blocks until the user closes the preview, and only then is this form closed,
        ' which leads to Pdoc being disposed in FormClosing.
        Dim pfrmPreview As New PreviewNew(Pdoc, "Print Other Equipment Summary List", False) : pfrmPreview.ShowDialog(Me) : pfrmPreview.Dispose() : Me.Close()
    End Sub
    Private Sub PrintOESummList()
        Dim lngRow As Integer = 0, dblTotOE As Double = 0.0R
        Dim rndMain As New C1.C1Preview.RenderTable(Pdoc), rndDetail As New C1.C1Preview.RenderTable(Pdoc)
        Pdoc.PageLayout.PageSettings.Landscape = True
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"
        ' Moves to the first system record so the company name in the header is read from that
        ' record.
        SysVar.TSysValueTable.First()
        '=============================================================================================
        'PAGE HEADER
        '=============================================================================================
        Pdoc.PageLayout.PageHeader = rndMain
        ' rndMain is already assigned as the page header, so its rows repeat on every page, and
        ' proportional sizing shares the header width among the three columns.
        rndMain.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.Proportional
        rndMain.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.Proportional
        rndMain.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Proportional
        rndMain.Style.Spacing.Bottom = "2mm"
        rndMain.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        rndMain.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        rndMain.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        '-----------------
        'row 0
        '-----------------
        rndMain.Cells(0, 0).SpanCols = 3
        rndMain.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        ' This cell spans all three header columns, so the company name is centered across the
        ' full page width.
        rndMain.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        rndMain.Cells(0, 0).Style.FontSize = 12
        rndMain.Cells(0, 0).Style.FontBold = True
        rndMain.Cells(0, 0).Style.FontUnderline = True
        '-----------------
        'row 1
        '-----------------
        rndMain.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        rndMain.Cells(1, 0).Style.FontBold = True
        rndMain.Cells(1, 1).Text = "OTHER EQUIPMENT SUMMARY LIST"
        rndMain.Cells(1, 1).Style.FontBold = True
        rndMain.Cells(1, 1).Style.FontSize = 10
        ' The preview library fills in [PageNo] and [PageCount] for each page during generation,
        ' giving text such as "Page: 2 of  5".
        rndMain.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        rndMain.Cells(1, 2).Style.FontBold = True
        rndMain.Rows(1).Style.FontSize = 10
        '=============================================================================================
        'PAGE DETAIL
        '=============================================================================================
        '------------------------
        'ASSIGN ROW COUNTER HERE
        '------------------------
        lngRow = 0
        '================
        'DEFINE COLUMNS
        '================
        rndDetail.RowGroups(0, 1).PageHeader = True 'REPEAT THE COLUMN HEADERS
        ' There are eight columns whose widths add up to 8.1 document units. The repeating header
        ' set through RowGroups(0, 1) covers only row 0, which appears at the top of each page the
        ' table spans.
        rndDetail.Cols(0).Width = 0.9   'UNIT #
        rndDetail.Cols(1).Width = 1.6   'VIN #
        rndDetail.Cols(2).Width = 0.9   'PLATE #
        rndDetail.Cols(3).Width = 1.1   'REG. #
        rndDetail.Cols(4).Width = 1.2   'MAKE
        rndDetail.Cols(5).Width = 0.5   'YEAR
        rndDetail.Cols(6).Width = 0.9   'SAFETY EXPIRATION
        rndDetail.Cols(7).Width = 1.0R   'DECAL #
        '============================
        'DEFINE DETAIL COLUMN HEADER
        '============================
        rndDetail.Cells(lngRow, 0).Text = "UNIT #"
        rndDetail.Cells(lngRow, 1).Text = "VIN"
        rndDetail.Cells(lngRow, 2).Text = "PLATE #"
        rndDetail.Cells(lngRow, 3).Text = "REG. #"
        rndDetail.Cells(lngRow, 4).Text = "MAKE"
        rndDetail.Cells(lngRow, 5).Text = "YEAR"
        rndDetail.Cells(lngRow, 6).Text = "SAFETY EXP"
        rndDetail.Cells(lngRow, 7).Text = "DECAL #"
        rndDetail.Rows(lngRow).Style.Font = New Font("TIMES NEW ROMAN", 10, FontStyle.Bold)
        rndDetail.Rows(lngRow).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        rndDetail.Rows(lngRow).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        rndDetail.Rows(lngRow).Style.BackColor = Color.FromArgb(225, 225, 225)
        ' Data rows start at 1 because row 0 holds the headings. With 3 equipment records they
        ' fill rows 1 to 3, and the total lands in row 4.
        lngRow = 1  'SKIP TO ROW 1.
        dblTotOE = 0.0R
        '================
        'PRINT THE FIELDS
        '================
        SysVar.TOtherEqTable.ActiveIndex = "OTHEREQ_UNITNO"
        SysVar.TOtherEqTable.First()
        While Not SysVar.TOtherEqTable.EndOfTable
            ' Counts each record read, and the count is printed in the total row.
            dblTotOE += 1
            rndDetail.Cells(lngRow, 0).Text = DBFOpen.GetStrData(SysVar.TOtherEqTable, "UnitNo").ToString.Trim
            rndDetail.Cells(lngRow, 1).Text = DBFOpen.GetStrData(SysVar.TOtherEqTable, "Vin").ToString.Trim
            rndDetail.Cells(lngRow, 2).Text = DBFOpen.GetStrData(SysVar.TOtherEqTable, "PlateNo").ToString.Trim
            rndDetail.Cells(lngRow, 3).Text = DBFOpen.GetStrData(SysVar.TOtherEqTable, "RegNo").ToString.Trim
            rndDetail.Cells(lngRow, 4).Text = DBFOpen.GetStrData(SysVar.TOtherEqTable, "Make").ToString.Trim
            ' The "####" format prints a year like 2015 as "2015", while a zero year prints as an
            ' empty cell because # digits drop zeros.
            rndDetail.Cells(lngRow, 5).Text = Format(DBFOpen.GetInt32Data(SysVar.TOtherEqTable, "ModelYear"), "####")
            ' A null safety date gives a single space instead of a formatted date.
            If SysVar.TOtherEqTable.Get("SafetyTo").IsNull Then
                rndDetail.Cells(lngRow, 6).Text = " "
            Else
                rndDetail.Cells(lngRow, 6).Text = Format(SysVar.TOtherEqTable.Get("SafetyTo").Value, "MMM dd, yyyy")
            End If
            rndDetail.Cells(lngRow, 7).Text = DBFOpen.GetStrData(SysVar.TOtherEqTable, "Decal").ToString.Trim
            rndDetail.Rows(lngRow).Style.Font = New Font("Times New Roman", 9.0, FontStyle.Bold)
            lngRow += 1
            SysVar.TOtherEqTable.Next()
        End While
        ' After the loop, lngRow points to the first unused row, so the total spans all eight
        ' columns there. With no records it becomes row 1, directly under the headings.
        rndDetail.Cells(lngRow, 0).SpanCols = 8
        ' The "###,###,##0" format groups thousands and always shows at least one digit, so 1234
        ' prints as "1,234" and 0 as "0".
        rndDetail.Cells(lngRow, 0).Text = "TOTAL OTHER EQUIPMENT:  " & Format(dblTotOE, "###,###,##0")
        rndDetail.Rows(lngRow).Style.Font = New Font("Times New Roman", 10, FontStyle.Bold)
        lngRow += 1
        '=============================================================================================
        'SET CELL FORMAT
        '=============================================================================================
        rndDetail.CellStyle.FontSize = 9
        rndDetail.CellStyle.Padding.All = "1mm"
        'SET BORDER
        rndDetail.Style.Borders.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        rndDetail.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        rndDetail.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", Color.Black)
        rndDetail.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", Color.Black)

        ' Only the detail table goes into the body, because the header table reaches each page
        ' through PageLayout.PageHeader.
        Pdoc.Body.Children.Add(rndDetail)
        'DISPOSE OF OBJECTS TO BE SAFE
        rndDetail = Nothing : rndMain = Nothing
        'RELEASE UNMANAGED RESOURCES WHEN IT'S FINISHED!
        lngRow = 0 : dblTotOE = 0.0R : System.GC.Collect()
    End Sub

End Class
