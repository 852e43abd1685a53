''' <summary>
''' Builds a truck summary report and shows it in a modal preview as soon as the form loads.
''' PrintTruckList fills Pdoc with a page header and one table row per truck record, and Load then
''' generates the document and hands it to PreviewNew. When the preview returns, the form closes
''' itself, and FormClosing disposes Pdoc. The report reads the Company value from the system value
''' table and walks the truck table in unit number order.
''' </summary>
Public Class PrTrSumm

    Private Sub PrTrSumm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Load always closes the form after the preview returns, so Pdoc is disposed only once the
        ' preview is finished with it.
        Pdoc.Dispose() : GC.Collect()
    End Sub

    ''' <summary>
    ''' The order matters here: the document must be filled and generated before PreviewNew receives
    ''' it. The status window stays up only during that work.
    ''' </summary>
    Private Sub PrTrSumm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim PrintMsg As New frmStatus
        PrintMsg.Show("Creating Truck Summary List. Please Wait...")
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Call PrintTruckList()
        Pdoc.Generate()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        PrintMsg.Dispose()

        Dim pvwNew As New PreviewNew(Pdoc, "Print Truck Summary List", False)
        ' Close runs after the modal preview returns, so the form never stays open on its own.
        pvwNew.ShowDialog(Me) : pvwNew.Dispose() : Me.Close()
    End Sub

    Private Sub PrintTruckList()
        Dim I As Integer = 0
        Dim RowTruck As Integer = 0

        Dim rthdr As New C1.C1Preview.RenderTable(Pdoc)
        Dim RContract As New C1.C1Preview.RenderTable(Pdoc)

        'Page Margin Settings
        Pdoc.PageLayout.PageSettings.BottomMargin = C1.C1Preview.Unit.Parse(".3in")
        Pdoc.PageLayout.PageSettings.TopMargin = C1.C1Preview.Unit.Parse(".3in")
        Pdoc.PageLayout.PageSettings.RightMargin = C1.C1Preview.Unit.Parse(".3in")
        Pdoc.PageLayout.PageSettings.LeftMargin = C1.C1Preview.Unit.Parse(".3in")

        Pdoc.Style.FontName = "Times New Roman"

        ' Positions the system value table on its first record, which is where the Company name is
        ' read from.
        SysVar.TSysValueTable.First()

        ' The header table is attached before it is filled, and later edits to it still appear on
        ' every page.
        Pdoc.PageLayout.PageHeader = rthdr

        rthdr.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.UseContentWidth
        rthdr.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.UseContentWidth
        rthdr.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.UseContentWidth

        rthdr.Style.Spacing.Bottom = "2mm"
        rthdr.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Near
        rthdr.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        rthdr.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Far

        rthdr.Cells(0, 0).SpanCols = 3
        rthdr.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        rthdr.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        rthdr.Cells(0, 0).Style.FontSize = 12
        rthdr.Cells(0, 0).Style.FontBold = True
        rthdr.Cells(0, 0).Style.FontUnderline = True

        rthdr.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        rthdr.Cells(1, 0).Style.FontBold = True
        rthdr.Cells(1, 1).Text = "TRUCK SUMMARY LIST"
        rthdr.Cells(1, 1).Style.FontBold = True
        rthdr.Cells(1, 1).Style.FontSize = 10
        ' The bracketed page tags are kept as literal text and are resolved when the document is
        ' generated.
        rthdr.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        rthdr.Cells(1, 2).Style.FontBold = True
        rthdr.Rows(1).Style.FontSize = 10


        RowTruck = 0
        ' Marks row 0, the column headings, as a page header so the headings repeat on every page
        ' the table spans.
        RContract.RowGroups(0, 1).PageHeader = True

        ' The six widths add up to 8.0 units.
        RContract.Cols(0).Width = 1.1
        RContract.Cols(1).Width = 1.9
        RContract.Cols(2).Width = 1.1
        RContract.Cols(3).Width = 1.9
        RContract.Cols(4).Width = 1.2
        RContract.Cols(5).Width = 0.8

        RContract.Cells(0, 0).Text = "UNIT #"
        RContract.Cells(0, 1).Text = "VIN"
        RContract.Cells(0, 2).Text = "PLATE #"
        RContract.Cells(0, 3).Text = "REG. NUMBER"
        RContract.Cells(0, 4).Text = "DECAL #"
        RContract.Cells(0, 5).Text = "YEAR"

        RContract.Rows(0).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, System.Drawing.FontStyle.Bold)
        RContract.Rows(0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        RContract.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        RContract.Rows(0).Style.BackColor = Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer))

        RowTruck = 1 : I = 0
        ' The active index sets the record order, so rows come out sorted by unit number.
        SysVar.TTruckTable.ActiveIndex = "TRUCK_UNITNO"
        SysVar.TTruckTable.First()
        Do Until SysVar.TTruckTable.EndOfTable
            I = I + 1
            RContract.Cells(RowTruck, 0).Text = DBFOpen.GetStrData(SysVar.TTruckTable, "UnitNo").ToString.Trim
            RContract.Cells(RowTruck, 1).Text = DBFOpen.GetStrData(SysVar.TTruckTable, "Vin").ToString.Trim
            RContract.Cells(RowTruck, 2).Text = DBFOpen.GetStrData(SysVar.TTruckTable, "PlateNo").ToString.Trim
            RContract.Cells(RowTruck, 3).Text = DBFOpen.GetStrData(SysVar.TTruckTable, "RegNo").ToString.Trim
            RContract.Cells(RowTruck, 4).Text = DBFOpen.GetStrData(SysVar.TTruckTable, "Decal").ToString.Trim
            ' The "####" format shows a year such as 2015 as "2015", but a zero year prints as an
            ' empty cell.
            RContract.Cells(RowTruck, 5).Text = Format(DBFOpen.GetInt32Data(SysVar.TTruckTable, "ModelYear"), "####")
            RContract.Rows(RowTruck).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, System.Drawing.FontStyle.Bold)
            RowTruck = RowTruck + 1
            SysVar.TTruckTable.Next()
        Loop

        ' The total goes on the row after the last truck. With an empty table it lands on row 1
        ' and reads "TOTAL TRUCKS:  0", because the final 0 in the format always prints a digit;
        ' for example, 1234 trucks shows as "1,234".
        RContract.Cells(RowTruck, 0).SpanCols = 10
        RContract.Cells(RowTruck, 0).Text = "TOTAL TRUCKS:  " & Format(I, "###,###,##0")
        RContract.Rows(RowTruck).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 10, System.Drawing.FontStyle.Bold)

        RContract.CellStyle.FontSize = 9
        RContract.CellStyle.Padding.All = "1mm"

        ' Outer borders and inner grid lines all use the same 1pt black line, so every cell is
        ' boxed.
        RContract.Style.Borders.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        RContract.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        RContract.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", Color.Black)
        RContract.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", Color.Black)

        ' The table is added to the body only once it is complete. Layout then happens when Load
        ' calls Generate.
        Pdoc.Body.Children.Add(RContract)

        RContract = Nothing : rthdr = Nothing : I = 0 : RowTruck = 0 : GC.Collect()
    End Sub

End Class
