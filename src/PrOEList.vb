' Builds an "Other Equipment" report from the equipment table and shows it in a print preview. The
' form does its whole job on load. It shows a status window, then calls PrintOEList to fill Pdoc
' with a repeating page header and a detail table. It then generates the document, opens the modal
' preview and closes itself. Pdoc is shared by all three methods, so PrintOEList must run before
' Generate, and Generate before the preview. Closing the form disposes Pdoc.
#Region "Imports"
Imports C1.C1Preview.Util
Imports C1.C1Preview.Export
Imports C1.C1Preview
Imports C1.C1Report
#End Region

Public Class PrOEList

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Form Closing Events"

    ''' <summary>
    ''' Load ends with Me.Close, so this runs as soon as the preview dialog returns, and it releases
    ''' the document built for that preview.
    ''' </summary>
    Private Sub PrOEList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Pdoc.Dispose()
        GC.Collect()
    End Sub

#End Region

#Region "Form Load"

    ''' <summary>
    ''' Building the report, generating it and previewing it all happen here, so the form never
    ''' stays open on its own.
    ''' </summary>
    Private Sub PrOEList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Sct As New frmStatus
        Sct.Show("Creating Other Equipment List. Please Wait...")
        Cursor.Current = Cursors.WaitCursor
        PrintOEList()
        ' Generate must follow PrintOEList, so that the tables already added to Pdoc are laid out
        ' into pages before the preview receives the document.
        Pdoc.Generate()
        Cursor.Current = Cursors.Default
        Sct.Dispose()

        Dim PrevDia As New PreviewNew(Pdoc, "Print Other Equipment List", False)
        PrevDia.ShowDialog(Me)
        PrevDia.Dispose()

        ' Closing from Load fires FormClosing, which disposes Pdoc only after the preview has been
        ' disposed.
        Me.Close()

    End Sub

#End Region

#Region "Print Other Equipment List"

    ''' <summary>
    ''' Sets the margins and font on Pdoc, builds the header table, fills one detail table from the
    ''' equipment records and then adds the table to the document body.
    ''' </summary>
    Private Sub PrintOEList()
        'Declare Objects
        Dim intRows As Integer = 0
        ' Counts records, not table rows, because each record can take one or two rows.
        Dim dblCount As Double = 0

        Dim HdrTable As New RenderTable(Pdoc)
        Dim oTable As New RenderTable(Pdoc)

        intRows = 0
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        '********************************************
        'Create the Header Table.
        '**********************************************
        '
        SysVar.TSysValueTable.First()

        'Set up Page Header Table
        Pdoc.PageLayout.PageHeader = HdrTable
        HdrTable.Cols(0).SizingMode = TableSizingModeEnum.Auto
        HdrTable.Cols(1).SizingMode = TableSizingModeEnum.Auto
        HdrTable.Cols(2).SizingMode = TableSizingModeEnum.Auto
        HdrTable.Style.Spacing.Bottom = "2mm"

        'Left Justify Column 0 of HdrTable.
        HdrTable.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        'Center Justify Column 1 of HdrTable.
        HdrTable.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        'Right Justify Column 2 of HdrTable.
        HdrTable.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right

        'Company Name - Span 3 Columns and Center it.
        HdrTable.Cells(0, 0).SpanCols = 3
        HdrTable.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        ' The First call above puts TSysValueTable on its first record, so the company name is
        ' read from that record.
        HdrTable.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        HdrTable.Cells(0, 0).Style.FontSize = 12
        HdrTable.Cells(0, 0).Style.FontBold = True
        HdrTable.Cells(0, 0).Style.FontUnderline = True
        'Print Date - Column 0.
        HdrTable.Cells(1, 0).Text = "Date: " & Format(Now.Date(), "MMM dd, yyyy")
        HdrTable.Cells(1, 0).Style.FontBold = True
        'Report Title - Column 1.
        HdrTable.Cells(1, 1).Text = "OTHER EQUIPMENT LIST"
        HdrTable.Cells(1, 1).Style.FontBold = True
        HdrTable.Cells(1, 1).Style.FontSize = 10
        'Page No - Column 2.
        HdrTable.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        HdrTable.Cells(1, 2).Style.FontBold = True
        HdrTable.Rows(1).Style.FontSize = 10

        '*************************************************************************
        'Create the Detail Table Layout To Match The Design Layout And Page Size.
        '*************************************************************************
        intRows = 0

        ' Marks row 0 as a header row group, so the column titles repeat at the top of every page
        ' the table spans.
        oTable.RowGroups(0, 1).PageHeader = True
        oTable.Cols(0).Width = 0.9
        oTable.Cols(1).Width = 1.6
        oTable.Cols(2).Width = 0.9
        oTable.Cols(3).Width = 1.1
        oTable.Cols(4).Width = 1.2
        oTable.Cols(5).Width = 0.5
        oTable.Cols(6).Width = 0.9
        oTable.Cols(7).Width = 1.0

        oTable.Cells(0, 0).Text = "UNIT #"
        oTable.Cells(0, 1).Text = "VIN"
        oTable.Cells(0, 2).Text = "PLATE #"
        oTable.Cells(0, 3).Text = "REG. #"
        oTable.Cells(0, 4).Text = "MAKE"
        oTable.Cells(0, 5).Text = "YEAR"
        oTable.Cells(0, 6).Text = "SAFETY EXP"
        oTable.Cells(0, 7).Text = "DECAL #"
        oTable.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 10, FontStyle.Bold)
        oTable.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        oTable.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        oTable.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

        ' Data starts at row 1 because row 0 holds the column titles.
        intRows = 1
        dblCount = 0
        ' The index is set before First, so records are read in unit-number order.
        SysVar.TOtherEqTable.ActiveIndex = "OTHEREQ_UNITNO"
        SysVar.TOtherEqTable.First()
        Do While Not SysVar.TOtherEqTable.EndOfTable
            dblCount += 1
            oTable.Cells(intRows, 0).Text = DBFOpen.GetStrData(SysVar.TOtherEqTable, "UnitNo").ToString.Trim
            oTable.Cells(intRows, 1).Text = DBFOpen.GetStrData(SysVar.TOtherEqTable, "Vin").ToString.Trim
            oTable.Cells(intRows, 2).Text = DBFOpen.GetStrData(SysVar.TOtherEqTable, "PlateNo").ToString.Trim
            oTable.Cells(intRows, 3).Text = DBFOpen.GetStrData(SysVar.TOtherEqTable, "RegNo").ToString.Trim
            oTable.Cells(intRows, 4).Text = DBFOpen.GetStrData(SysVar.TOtherEqTable, "Make").ToString.Trim
            ' The "#" placeholders drop leading zeros, so a model year of 0 prints as an empty
            ' cell.
            oTable.Cells(intRows, 5).Text = Format(DBFOpen.GetInt32Data(SysVar.TOtherEqTable, "ModelYear"), "####")
            ' A null safety date prints as a single space instead of going to Format.
            If SysVar.TOtherEqTable.Get("SafetyTo").IsNull Then
                oTable.Cells(intRows, 6).Text = " "
            Else
                oTable.Cells(intRows, 6).Text = Format(SysVar.TOtherEqTable.Get("SafetyTo").Value, "MMM dd, yyyy")
            End If
            oTable.Cells(intRows, 7).Text = DBFOpen.GetStrData(SysVar.TOtherEqTable, "Decal").ToString.Trim
            oTable.Rows(intRows).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
            ' Each record takes one row, or two when it has a description. For example, three
            ' records with two descriptions fill rows 1 to 5, and the total goes in row 6.
            intRows += 1
            ' The description row spans all eight columns and is added only when the trimmed text
            ' is not empty.
            If DBFOpen.GetStrData(SysVar.TOtherEqTable, "Description").ToString.Trim.Length > 0 Then
                oTable.Cells(intRows, 0).SpanCols = 8
                oTable.Cells(intRows, 0).Text = DBFOpen.GetStrData(SysVar.TOtherEqTable, "Description").ToString.Trim
                oTable.Rows(intRows).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
                intRows += 1
            End If

            ' Moving to the next record is what lets EndOfTable end the loop.
            SysVar.TOtherEqTable.Next()
        Loop

        ' The total goes on the first unused row. With no records that is row 1, and it shows 0
        ' because the last format digit is "0".
        oTable.Cells(intRows, 0).SpanCols = 8
        oTable.Cells(intRows, 0).Text = "TOTAL OTHER EQUIPMENT LISTED:  " & Format(dblCount, "###,###,##0")
        oTable.Rows(intRows).Style.Font = New Font("Times New Roman", 10, FontStyle.Bold)
        intRows += 1

        ' The cell font size, padding, borders and grid lines are set after all rows are filled
        ' and apply to the whole table.
        oTable.CellStyle.FontSize = 9
        oTable.CellStyle.Padding.All = "1mm"
        oTable.Style.Borders.All = New LineDef("1pt", Color.Black)
        oTable.Style.GridLines.All = New LineDef("1pt", Color.Black)
        oTable.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
        oTable.Style.GridLines.Vert = New LineDef("1pt", Color.Black)

        'Put the table on the report.
        Pdoc.Body.Children.Add(oTable)

        'Clean Up Objects
        oTable = Nothing
        HdrTable = Nothing
        intRows = 0
        dblCount = 0

    End Sub

#End Region

End Class
