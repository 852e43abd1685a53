''' <summary>
''' Builds and previews a truck list report. On load the form shows a status window and fills the
''' print document Pdoc with two tables: a page header, and a detail table read from the truck
''' table. It then generates the pages, shows them in a modal preview and closes itself. The
''' document must be fully built before Generate runs. It stays alive until FormClosing disposes it
''' after the preview has been dismissed.
''' </summary>
Public Class PrTrkList
    Private Sub PrTrkList_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' This runs after Load calls Me.Close, once the preview is gone, so the document is no
        ' longer on screen when it is released.
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    Private Sub PrTrkList_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim frmStat As New frmStatus
        frmStat.Show("Creating Truck List. Please Wait...")

        ' Both tables must be attached to Pdoc before Generate, which lays out the pages and fills
        ' in the page number tags in the header.
        PrintTruckList()
        Pdoc.Generate()

        frmStat.Dispose()

        Dim frmPreview As New AR.PreviewNew(Me.Pdoc, "Print Truck List", False)
        ' ShowDialog blocks until the user closes the preview, so Close below runs only after
        ' that.
        frmPreview.ShowDialog(Me)
        frmPreview.Dispose()


        Me.Close()
        
    End Sub
    Private Sub PrintTruckList()
        Dim intC As Integer
        Dim decTruckCnt As Double = 0

        Cursor.Current = Cursors.WaitCursor

        Dim objHead As New C1.C1Preview.RenderTable(Pdoc)
        Dim objDetail As New C1.C1Preview.RenderTable(Pdoc)
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        'Create Header Table
        SysVar.TSysValueTable.First()

        ' Making the table the page header repeats it on every page instead of placing it once in
        ' the body.
        Pdoc.PageLayout.PageHeader = objHead
        ' Star sizing splits the width equally among the three columns, so the left, centre and
        ' right texts sit against the margins and the middle.
        objHead.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.Star
        objHead.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.Star
        objHead.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Star
        objHead.Style.Spacing.Bottom = "2mm"
        objHead.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Near
        objHead.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        objHead.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Far

        objHead.Cells(0, 0).SpanCols = 3
        objHead.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        ' This reads the company from the record that First positioned on above.
        objHead.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        objHead.Cells(0, 0).Style.FontSize = 12
        objHead.Cells(0, 0).Style.FontBold = True
        objHead.Cells(0, 0).Style.FontUnderline = True

        objHead.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        objHead.Cells(1, 0).Style.FontBold = True

        objHead.Cells(1, 1).Text = "TRUCK LIST"
        objHead.Cells(1, 1).Style.FontBold = True
        objHead.Cells(1, 1).Style.FontSize = 10

        ' [PageNo] and [PageCount] are tags the library replaces for each page during generation,
        ' giving for example "Page: 2 of  5".
        objHead.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        objHead.Cells(1, 2).Style.FontBold = True

        objHead.Rows(1).Style.FontSize = 10

        'Create Detail Table
        intC = 0

        ' Row 0 is marked as a repeating header, so the column titles appear again at the top of
        ' every page the table runs onto.
        objDetail.RowGroups(0, 1).PageHeader = True

        objDetail.Cols(0).Width = 0.9
        objDetail.Cols(1).Width = 1.6
        objDetail.Cols(2).Width = 0.9
        objDetail.Cols(3).Width = 1.1
        objDetail.Cols(4).Width = 1.2
        objDetail.Cols(5).Width = 0.5
        objDetail.Cols(6).Width = 0.9
        objDetail.Cols(7).Width = 1.0

        'titles 
        objDetail.Cells(0, 0).Text = "UNIT #"
        objDetail.Cells(0, 1).Text = "VIN"
        objDetail.Cells(0, 2).Text = "PLATE #"
        objDetail.Cells(0, 3).Text = "REG. #"
        objDetail.Cells(0, 4).Text = "MAKE"
        objDetail.Cells(0, 5).Text = "YEAR"
        objDetail.Cells(0, 6).Text = "SAFETY EXP"
        objDetail.Cells(0, 7).Text = "DECAL #"
        objDetail.Rows.Item(0).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 10, FontStyle.Bold)
        objDetail.Rows.Item(0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        objDetail.Rows.Item(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        objDetail.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

        decTruckCnt = 0

        intC = 1
        ' Setting the index before First makes the loop visit trucks in TRUCK_UNITNO order.
        SysVar.TTruckTable.ActiveIndex = "TRUCK_UNITNO"
        SysVar.TTruckTable.First()
        'data
        While Not SysVar.TTruckTable.EndOfTable

            decTruckCnt += 1
            ' Record n goes into row n because intC starts at 1 after the title row; with three
            ' trucks, rows 1 to 3 hold data.
            objDetail.Cells(intC, 0).Text = DBFOpen.GetStrData(SysVar.TTruckTable, "UnitNo").ToString.Trim
            objDetail.Cells(intC, 1).Text = DBFOpen.GetStrData(SysVar.TTruckTable, "Vin").ToString.Trim
            objDetail.Cells(intC, 2).Text = DBFOpen.GetStrData(SysVar.TTruckTable, "PlateNo").ToString.Trim
            objDetail.Cells(intC, 3).Text = DBFOpen.GetStrData(SysVar.TTruckTable, "RegNo").ToString.Trim
            objDetail.Cells(intC, 4).Text = DBFOpen.GetStrData(SysVar.TTruckTable, "Make").ToString.Trim
            ' The #### pattern prints 2015 as "2015", but a year of zero as an empty cell, since #
            ' shows no digit for zero.
            objDetail.Cells(intC, 5).Text = Format(DBFOpen.GetInt32Data(SysVar.TTruckTable, "ModelYear"), "####")
            ' SafetyTo must be checked for null before its Value is formatted; a null date leaves
            ' a single space in the cell.
            If SysVar.TTruckTable.Get("SafetyTo").IsNull Then
                objDetail.Cells(intC, 6).Text = " "
            Else
                objDetail.Cells(intC, 6).Text = Format(SysVar.TTruckTable.Get("SafetyTo").Value, "MMM dd, yyyy")
            End If
            objDetail.Cells(intC, 7).Text = DBFOpen.GetStrData(SysVar.TTruckTable, "Decal").ToString.Trim
            objDetail.Rows.Item(intC).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 10, FontStyle.Bold)
            intC = intC + 1
            SysVar.TTruckTable.Next()
        End While

        ' intC now points one past the last data row, so the total goes in row n+1, or straight
        ' under the titles in row 1 when there are no trucks.
        objDetail.Cells(intC, 0).SpanCols = 8
        ' The ##0 ending prints a count of zero as "0", and 1234 prints as "1,234".
        objDetail.Cells(intC, 0).Text = "TOTAL TRUCKS:  " & Format(decTruckCnt, "###,###,##0")
        objDetail.Rows.Item(intC).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 10, FontStyle.Bold)

        objDetail.CellStyle.FontSize = 9
        objDetail.CellStyle.Padding.All = "1mm"
        ' Borders draws the outer frame, and the grid lines below draw the lines between cells.
        objDetail.Style.Borders.All = New C1.C1Preview.LineDef("1pt", Color.Black)

        objDetail.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        objDetail.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", Color.Black)
        objDetail.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", Color.Black)

        Pdoc.Body.Children.Add(objDetail)

        ' Pdoc still refers to both tables, so clearing these locals does not release them before
        ' preview.
        objDetail = Nothing
        objHead = Nothing

        intC = 0
        decTruckCnt = 0

        GC.Collect()

    End Sub
End Class
