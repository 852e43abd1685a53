''' <summary>
''' Builds and previews a printable list of every record in the trailer table. On load the form
''' shows a status window and fills the form's Pdoc with a page header and one table row per
''' trailer. It then generates the document and shows it modally in PreviewNew. When the preview
''' returns, the form clears Pdoc and closes itself, and the closing handler disposes Pdoc. Pdoc
''' must be filled and generated before it is passed to the preview.
''' </summary>
Public Class PrEQSumm

    Private Sub PrEQSumm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Load has already cleared Pdoc by the time this runs, because Load calls Me.Close itself
        ' once the preview returns.
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    Private Sub PrEQSumm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim BS As New frmStatus
        ' The status window stays up while the report is built and generated, and is disposed
        ' before the preview opens.
        BS.Show("Creating Trailer Summary List. Please Wait...")
        PrintTrailerSummList()
        Pdoc.Generate()
        BS.Dispose()
        Dim frmprev As New PreviewNew(Pdoc, "Print Trailer Summary List", False)
        frmprev.ShowDialog(Me)
        frmprev.Dispose()
        Pdoc.Clear()
        GC.Collect()
        Me.Close()
    End Sub

    Private Sub PrintTrailerSummList()
        Dim J As Integer = 0
        Dim K As Double = 0
        ' RT becomes the header repeated on every page, while TBL holds the body rows.
        Dim RT As New C1.C1Preview.RenderTable(Pdoc)
        Dim TBL As New C1.C1Preview.RenderTable(Pdoc)

        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        ' The system-value table is positioned on its first record so the Company field below is
        ' read from it.
        SysVar.TSysValueTable.First()

        Pdoc.PageLayout.PageHeader = RT

        RT.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.Star
        RT.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.Star
        RT.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Star

        RT.Style.Spacing.Bottom = "2mm"

        RT.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Near
        RT.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        RT.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Far

        ' Row 0 spans all three star-sized columns, which centres the company name across the page
        ' width. Row 1 puts the date, title and page number left, centre and right by the column
        ' alignments.
        RT.Cells(0, 0).SpanCols = 3
        RT.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        RT.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim

        RT.Cells(0, 0).Style.FontSize = 12
        RT.Cells(0, 0).Style.FontBold = True
        RT.Cells(0, 0).Style.FontUnderline = True

        RT.Cells(1, 0).Text = "Report Date: " & Format(Now.Date, "MMM dd, yyyy")
        RT.Cells(1, 0).Style.FontBold = True

        RT.Cells(1, 1).Text = "TRAILER SUMMARY LIST"
        RT.Cells(1, 1).Style.FontBold = True
        RT.Cells(1, 1).Style.FontSize = 12

        ' [PageNo] and [PageCount] are tags that the preview engine fills in when pages are
        ' rendered.
        RT.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        RT.Cells(1, 2).Style.FontBold = True
        RT.Rows(1).Style.FontSize = 12

        J = 0

        '//TBL Header
        TBL.RowGroups(0, 1).PageHeader = True
        ' Row 0 is the header row, flagged above to repeat at the top of each page the table
        ' breaks onto.
        TBL.Cols(0).Width = 0.9
        TBL.Cols(1).Width = 1.6
        TBL.Cols(2).Width = 0.9
        TBL.Cols(3).Width = 1.1
        TBL.Cols(4).Width = 1.2
        TBL.Cols(5).Width = 0.5
        TBL.Cols(6).Width = 0.9
        TBL.Cols(7).Width = 1

        TBL.Cells(0, 0).Text = "UNIT #"
        TBL.Cells(0, 1).Text = "VIN"
        TBL.Cells(0, 2).Text = "PLATE #"
        TBL.Cells(0, 3).Text = "REG. #"
        TBL.Cells(0, 4).Text = "MAKE"
        TBL.Cells(0, 5).Text = "YEAR"
        TBL.Cells(0, 6).Text = "SAFETY EXP"
        TBL.Cells(0, 7).Text = "DECAL #"

        TBL.Rows(0).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 10, FontStyle.Bold)
        TBL.Rows(0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        TBL.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        TBL.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

        ' J is always the next free table row, and detail starts at 1 because row 0 is the header.
        J = 1 '//Increment for Detail Rows

        K = 0 '//For Counter of Total Trailers Printed

        '//TBL DETAIL
        SysVar.TTrailerTable.ActiveIndex = "TRAILER_UNITNO"
        ' With TRAILER_UNITNO active, the records come out in that index's order.
        SysVar.TTrailerTable.First()

        ' On an empty table no detail rows are added and K stays 0. The total still prints "0"
        ' because the "0" in "###,###,##0" forces one digit.
        Do While SysVar.TTrailerTable.EndOfTable = False

            '//Increment COunter
            K = K + 1

            TBL.Cells(J, 0).Text = DBFOpen.GetStrData(SysVar.TTrailerTable, "UnitNo").ToString.Trim
            TBL.Cells(J, 1).Text = DBFOpen.GetStrData(SysVar.TTrailerTable, "Vin").ToString.Trim
            TBL.Cells(J, 2).Text = DBFOpen.GetStrData(SysVar.TTrailerTable, "PlateNo").ToString.Trim

            TBL.Cells(J, 3).Text = DBFOpen.GetStrData(SysVar.TTrailerTable, "RegNo").ToString.Trim
            TBL.Cells(J, 4).Text = DBFOpen.GetStrData(SysVar.TTrailerTable, "Make").ToString.Trim
            ' A ModelYear of 0 formats as an empty string under "####".
            TBL.Cells(J, 5).Text = Format(DBFOpen.GetInt32Data(SysVar.TTrailerTable, "ModelYear"), "####")

            ' A null SafetyTo gets a blank space, since a null value cannot be date-formatted.
            If SysVar.TTrailerTable.Get("SafetyTo").IsNull Then
                TBL.Cells(J, 6).Text = " "
            Else
                TBL.Cells(J, 6).Text = Format(SysVar.TTrailerTable.Get("SafetyTo").Value, "MMM dd, yyyy")
            End If

            TBL.Cells(J, 7).Text = DBFOpen.GetStrData(SysVar.TTrailerTable, "Decal").ToString.Trim

            TBL.Rows(J).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

            J = J + 1
            SysVar.TTrailerTable.Next()

        Loop

        ' After the loop J points at an unused row, which is spanned over all 8 columns to act as
        ' a blank separator. For example, 3 trailers fill rows 1–3, row 4 is blank, and the total
        ' goes in row 5.
        TBL.Cells(J, 0).SpanCols = 8
        J = J + 1
        TBL.Cells(J, 0).SpanCols = 8
        TBL.Cells(J, 0).Text = "TOTAL TRAILERS PRINTED:  " & Format(K, "###,###,##0")
        TBL.Rows(J).Style.Font = New System.Drawing.Font("Times New Roman", 10, FontStyle.Bold)

        J = J + 1

        TBL.CellStyle.FontSize = 9
        TBL.CellStyle.Padding.All = "1mm"
        TBL.Style.Borders.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        TBL.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        TBL.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", Color.Black)
        TBL.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", Color.Black)

        ' The table joins the body only now that it is complete, and Pdoc.Generate in Load lays it
        ' out.
        Pdoc.Body.Children.Add(TBL)

        TBL = Nothing
        RT = Nothing
        J = 0
        K = 0

        GC.Collect()

        Cursor.Current = Cursors.Default

    End Sub


End Class
