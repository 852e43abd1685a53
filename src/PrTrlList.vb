''' <summary>
''' Builds and previews a trailer list report. On load the form shows a status window and fills the
''' print document Pdoc with two tables: a header repeated on every page, and a detail table with
''' one row per trailer plus a count row. It then generates the pages and shows them in a modal
''' preview. When the preview is dismissed, Load closes the form, and FormClosing releases the
''' document. The column layout matches the truck list, but data rows use a smaller font here, and
''' the wait cursor is reset after building.
''' </summary>
Public Class PrTrlList

    ''' <summary>
    ''' This is reached through Me.Close at the end of Load, so Pdoc stays usable for the whole time
    ''' the preview is open.
    ''' </summary>
    Private Sub PrTrlList_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Dispose PrintDocument and its RenderDocument.
        Pdoc.Dispose()
        ' Free memory.
        GC.Collect()
    End Sub

    Private Sub PrTrlList_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim frmStat As New frmStatus
        frmStat.Show("Creating Trailer List. Please Wait...")

        PrintTrailList()

        ' Pages can only be laid out once PrintTrailList has attached the header and body tables.
        Pdoc.Generate()

        frmStat.Dispose()

        ' Display document in preview dialog.
        Dim frmPreview As New AR.PreviewNew(Me.Pdoc, "Print Trailer List", False)
        ' The call is modal, so the form closes only after the user leaves the preview.
        frmPreview.ShowDialog(Me)
        frmPreview.Dispose()


        Me.Close()
    End Sub
    Private Sub PrintTrailList()
        Dim intC As Integer
        Dim decTrailerCnt As Double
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

        ' As the page header, this table is drawn at the top of every generated page rather than
        ' once in the body.
        Pdoc.PageLayout.PageHeader = objHead
        ' Three star-sized columns share the page width equally, giving left, centred and
        ' right-aligned header text.
        objHead.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.Star
        objHead.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.Star
        objHead.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Star
        objHead.Style.Spacing.Bottom = "2mm"
        objHead.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Near
        objHead.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        objHead.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Far

        objHead.Cells(0, 0).SpanCols = 3
        objHead.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        ' The company name comes from the first system values record, selected by First above.
        objHead.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        objHead.Cells(0, 0).Style.FontSize = 12
        objHead.Cells(0, 0).Style.FontBold = True
        objHead.Cells(0, 0).Style.FontUnderline = True

        objHead.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        objHead.Cells(1, 0).Style.FontBold = True

        objHead.Cells(1, 1).Text = "TRAILER (EQUIPMENT) LIST"
        objHead.Cells(1, 1).Style.FontBold = True
        objHead.Cells(1, 1).Style.FontSize = 10

        ' The library substitutes the current page and the total page count for these tags when it
        ' generates the pages.
        objHead.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        objHead.Cells(1, 2).Style.FontBold = True

        objHead.Rows(1).Style.FontSize = 10

        'Create Detail Table
        intC = 0

        ' The first row of the detail table repeats at the top of each page, so long lists keep
        ' their column titles.
        objDetail.RowGroups(0, 1).PageHeader = True

        objDetail.Cols(0).Width = 0.9
        objDetail.Cols(1).Width = 1.6
        objDetail.Cols(2).Width = 0.9
        objDetail.Cols(3).Width = 1.1
        objDetail.Cols(4).Width = 1.2
        objDetail.Cols(5).Width = 0.5
        objDetail.Cols(6).Width = 0.9
        objDetail.Cols(7).Width = 1.0

        'titles Header 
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

        
        decTrailerCnt = 0

        intC = 1
        ' Selecting this index before First sets the order in which the loop walks the trailers.
        SysVar.TTrailerTable.ActiveIndex = "TRAILER_UNITNO"
        SysVar.TTrailerTable.First()

        While Not SysVar.TTrailerTable.EndOfTable

            decTrailerCnt += 1
            ' Data starts at row 1, below the titles, and each record advances intC by one.
            objDetail.Cells(intC, 0).Text = DBFOpen.GetStrData(SysVar.TTrailerTable, "UnitNo").ToString.Trim
            objDetail.Cells(intC, 1).Text = DBFOpen.GetStrData(SysVar.TTrailerTable, "Vin").ToString.Trim
            objDetail.Cells(intC, 2).Text = DBFOpen.GetStrData(SysVar.TTrailerTable, "PlateNo").ToString.Trim
            objDetail.Cells(intC, 3).Text = DBFOpen.GetStrData(SysVar.TTrailerTable, "RegNo").ToString.Trim
            objDetail.Cells(intC, 4).Text = DBFOpen.GetStrData(SysVar.TTrailerTable, "Make").ToString.Trim
            ' With the #### pattern, a model year of 2018 shows as "2018", while zero shows as
            ' nothing.
            objDetail.Cells(intC, 5).Text = Format(DBFOpen.GetInt32Data(SysVar.TTrailerTable, "ModelYear"), "####")
            ' A null safety date is tested first, so Format is applied only to a real value;
            ' otherwise the cell gets a single space.
            If SysVar.TTrailerTable.Get("SafetyTo").IsNull Then
                objDetail.Cells(intC, 6).Text = " "
            Else
                objDetail.Cells(intC, 6).Text = Format(SysVar.TTrailerTable.Get("SafetyTo").Value, "MMM dd, yyyy")
            End If
            objDetail.Cells(intC, 7).Text = DBFOpen.GetStrData(SysVar.TTrailerTable, "Decal").ToString.Trim
            ' Trailer rows use a 9-point font, while the titles and the total row use 10-point.
            objDetail.Rows.Item(intC).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

            intC = intC + 1
            SysVar.TTrailerTable.Next()
        End While

        ' After the loop, intC is the row just past the data; with five trailers the total spans
        ' all eight columns of row 6.
        objDetail.Cells(intC, 0).SpanCols = 8
        ' For example, 1500 trailers print as "1,500", and an empty table prints "0".
        objDetail.Cells(intC, 0).Text = "TOTAL TRAILERS ON THIS LIST:  " & Format(decTrailerCnt, "###,###,##0")
        objDetail.Rows.Item(intC).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 10, FontStyle.Bold)

        objDetail.CellStyle.FontSize = 9
        objDetail.CellStyle.Padding.All = "1mm"
        ' This is the outer frame; the GridLines settings below draw the lines between the cells.
        objDetail.Style.Borders.All = New C1.C1Preview.LineDef("1pt", Color.Black)


        objDetail.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        objDetail.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", Color.Black)
        objDetail.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", Color.Black)

        Pdoc.Body.Children.Add(objDetail)

        ' The document keeps its own references to these tables, so the report is unaffected.
        objDetail = Nothing
        objHead = Nothing

        intC = 0
        decTrailerCnt = 0

        GC.Collect()
        ' The wait cursor set at the start is restored here, before the preview is shown.
        Cursor.Current = Cursors.Default

    End Sub

End Class
