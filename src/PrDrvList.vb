' Builds a driver roster report into the form's shared Pdoc document and shows it through
' PreviewNew, either for on-screen preview or for printing. Both buttons follow the same sequence:
' lock the controls, fill Pdoc with PrintDrivers, hand Pdoc to PreviewNew, then clear Pdoc and
' unlock the controls. Pdoc is reused across clicks, so each run clears it afterwards and the form
' disposes it on closing. The ChkActive state is read during PrintDrivers and decides both the
' report title and which drivers are listed.
Imports C1.C1Preview

Public Class PrDrvList

    Private Sub PrDrvList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Turns Enter into Tab, so pressing Enter moves focus to the next control instead of being
    ''' handled as Enter.
    ''' </summary>
    Private Sub PrDrvList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub PrDrvList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ToolTip.SetToolTip(btnExit, "Close and Exit Print Driver List")
        ToolTip.SetToolTip(btnPrint, "Print Driver List to printer")
        ToolTip.SetToolTip(btnPreview, "Preview Driver List on screen")
        ToolTip.SetToolTip(ChkActive, "Check for Active drivers only. Remove check for all.")

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        ' Every control is disabled while the report is built, so a second click or a change to
        ' ChkActive cannot start another run on the same Pdoc halfway through.
        Cursor.Current = Cursors.WaitCursor
        btnPrint.Enabled = False
        btnPreview.Enabled = False
        btnExit.Enabled = False
        ChkActive.Enabled = False

        PrintDrivers()
        ' Pdoc is generated here before the modal preview opens, so its pages already exist when
        ' the dialog shows them.
        Pdoc.Generate()


        Dim ppvDialog As PreviewNew

        ' The third argument to PreviewNew is False here and True in btnPrint_Click; that flag is
        ' the only difference between the two ways the dialog is opened.
        ppvDialog = New PreviewNew(Pdoc, "Print Driver List", False)
        ppvDialog.ShowDialog(Me)
        ppvDialog.Dispose()

        ' Clearing Pdoc drops this run's header and table, so the next click starts from an empty
        ' document.
        Pdoc.Clear()
        GC.Collect()

        Cursor.Current = Cursors.Default

        btnPrint.Enabled = True
        btnPreview.Enabled = True
        btnExit.Enabled = True
        ChkActive.Enabled = True

    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Cursor.Current = Cursors.WaitCursor
        btnPrint.Enabled = False
        btnPreview.Enabled = False
        btnExit.Enabled = False
        ChkActive.Enabled = False

        PrintDrivers()

        Dim ppvDialog As PreviewNew

        ppvDialog = New PreviewNew(Pdoc, "Print Driver List", True)
        ppvDialog.Show(Me)
        ppvDialog.Dispose()

        Pdoc.Clear()
        GC.Collect()
        Me.Focus()
        Cursor.Current = Cursors.Default

        btnPrint.Enabled = True
        btnPreview.Enabled = True
        btnExit.Enabled = True
        ChkActive.Enabled = True

    End Sub
    ''' <summary>
    ''' Builds two C1 render tables: r1 becomes the page header on every page, and r2 is the body
    ''' table listing the drivers. Each included driver takes two rows of r2, and a total row
    ''' follows the last one.
    ''' </summary>
    Private Sub PrintDrivers()

        Dim i As Int32 = 0
        Dim xcnt As Double = 0
        Dim lflag As Boolean = False

        Dim tfont As New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)

        Cursor.Current = Cursors.WaitCursor

        Dim r1 As RenderTable
        Dim r2 As RenderTable
        r1 = New RenderTable(Pdoc)
        r2 = New RenderTable(Pdoc)

        i = 0

        Pdoc.PageLayout.PageSettings.Landscape = True
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        ' Moves to the first system-values record, which is the one the Company name is read from
        ' below.
        SysVar.TSysValueTable.First()

        ' setup report header
        Pdoc.PageLayout.PageHeader = r1
        ' Star sizing divides the page width evenly among the three header columns.
        r1.Cols(0).SizingMode = TableSizingModeEnum.Star
        r1.Cols(1).SizingMode = TableSizingModeEnum.Star
        r1.Cols(2).SizingMode = TableSizingModeEnum.Star
        r1.Style.Spacing.Bottom = "2mm"
        r1.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        r1.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        r1.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right

        ' The company name spans all three columns so it can be centred across the full page
        ' width.
        r1.Cells(0, 0).SpanCols = 3                      ' company name centred
        r1.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        r1.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim()
        r1.Cells(0, 0).Style.FontSize = 12
        r1.Cells(0, 0).Style.FontBold = True
        r1.Cells(0, 0).Style.FontUnderline = True

        r1.Cells(1, 0).Text = "Date: " + Format(Now.Date, "MMM dd, yyyy")
        r1.Cells(1, 0).Style.FontBold = True

        If ChkActive.Checked Then
            r1.Cells(1, 1).Text = "DRIVER LIST (ACTIVE)"
        Else
            r1.Cells(1, 1).Text = "DRIVER LIST (ALL)"
        End If
        r1.Cells(1, 1).Style.FontBold = True
        r1.Cells(1, 1).Style.FontSize = 10

        ' The C1 preview engine replaces the [PageNo] and [PageCount] tags with the real numbers
        ' when the pages are generated.
        r1.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        r1.Cells(1, 2).Style.FontBold = True
        r1.Rows(1).Style.FontSize = 10

        ' end of report header

        i = 0
        ' Marks row 0 as a repeating header, so the column captions appear again at the top of
        ' every page.
        r2.RowGroups(0, 1).PageHeader = True
        r2.Cols(0).Width = 2.3
        r2.Cols(1).Width = 2.1
        r2.Cols(2).Width = 1.2
        r2.Cols(3).Width = 1.0
        r2.Cols(4).Width = 1.0
        r2.Cols(5).Width = 1.2
        r2.Cols(6).Width = 0.9
        r2.Cols(7).Width = 0.9

        r2.Cells(0, 0).Text = "DRIVER NAME /ID"
        r2.Cells(0, 1).Text = "ADDRESS"
        r2.Cells(0, 2).Text = "CITY"
        r2.Cells(0, 3).Text = "PHONE/CELL"
        r2.Cells(0, 4).Text = "D/L #/ Expiry Date"
        r2.Cells(0, 5).Text = "WCB #"
        r2.Cells(0, 6).Text = "PUB. ABS"
        r2.Cells(0, 7).Text = "NAT. ABS / TDG. ABS"

        r2.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 10, FontStyle.Bold)
        r2.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        r2.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        r2.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

        ' Data starts at row 1 because row 0 holds the captions; xcnt counts drivers, not rows.
        i = 1
        xcnt = 0
        ' Selecting this index makes the loop go through the drivers in the order that index
        ' defines.
        SysVar.TDriverTable.ActiveIndex = "DRIVER_LASTFIRST"
        SysVar.TDriverTable.First()

        While Not SysVar.TDriverTable.EndOfTable

            lflag = True
            ' When ChkActive is checked, drivers whose InActive flag is true are skipped; when it
            ' is unchecked, every record is listed.
            If ChkActive.Checked Then
                If DBFOpen.GetBooleanData(SysVar.TDriverTable, "InActive") Then lflag = False
            End If

            If lflag Then
                xcnt += 1

                r2.Cells(i, 0).Text = DBFOpen.GetStrData(SysVar.TDriverTable, "LastName").ToString.Trim + ", " + DBFOpen.GetStrData(SysVar.TDriverTable, "FirstName").ToString.Trim
                r2.Cells(i, 1).Text = DBFOpen.GetStrData(SysVar.TDriverTable, "Addr1").ToString.Trim
                r2.Cells(i, 2).Text = DBFOpen.GetStrData(SysVar.TDriverTable, "City").ToString.Trim
                r2.Cells(i, 3).Text = ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TDriverTable, "Phone").ToString)
                r2.Cells(i, 4).Text = DBFOpen.GetStrData(SysVar.TDriverTable, "DlNum").ToString.Trim
                r2.Cells(i, 5).Text = DBFOpen.GetStrData(SysVar.TDriverTable, "WcbNum").ToString.Trim

                ' Null numeric fields are shown as a single space rather than being passed to
                ' CStr.
                If SysVar.TDriverTable.Get("PubAbs").IsNull Then
                    r2.Cells(i, 6).Text = " "
                Else
                    r2.Cells(i, 6).Text = CStr(SysVar.TDriverTable.Get("PubAbs").Value)
                End If
                If SysVar.TDriverTable.Get("NatAbs").IsNull Then
                    r2.Cells(i, 7).Text = " "
                Else
                    r2.Cells(i, 7).Text = CStr(SysVar.TDriverTable.Get("NatAbs").Value)
                End If

                r2.Rows(i).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

                ' The second row of a driver holds ID, Addr2, postal code and province, cell
                ' number, licence expiry and province, and TDGAbs. Columns 5 and 6 stay empty in
                ' this row.
                i += 1

                r2.Cells(i, 0).Text = DBFOpen.GetStrData(SysVar.TDriverTable, "ID").ToString.Trim
                r2.Cells(i, 1).Text = DBFOpen.GetStrData(SysVar.TDriverTable, "Addr2").ToString.Trim
                r2.Cells(i, 2).Text = DBFOpen.GetStrData(SysVar.TDriverTable, "PostalCode").ToString.Trim + "  " + DBFOpen.GetStrData(SysVar.TDriverTable, "Province").ToString.Trim
                r2.Cells(i, 3).Text = ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TDriverTable, "CellNum").ToString)
                ' With no expiry date on file, only DLProv is shown in this cell.
                If SysVar.TDriverTable.Get("DLExpiry").IsNull Then
                    r2.Cells(i, 4).Text = DBFOpen.GetStrData(SysVar.TDriverTable, "DLProv").ToString
                Else
                    r2.Cells(i, 4).Text = SysVar.TDriverTable.Get("DLExpiry").Value & "  " & DBFOpen.GetStrData(SysVar.TDriverTable, "DLProv").ToString
                End If

                If SysVar.TDriverTable.Get("TDGAbs").IsNull Then
                    r2.Cells(i, 7).Text = " "
                Else
                    r2.Cells(i, 7).Text = CStr(SysVar.TDriverTable.Get("TDGAbs").Value)
                End If

                r2.Rows(i).Style.Font = tfont

                ' Each driver advances i by two, so after three included drivers i is 7.
                i += 1            'increment line 
            End If
            SysVar.TDriverTable.Next()
        End While
        ' The row at i is left empty as a blank spacer spanning all eight columns, and the total
        ' goes on the row after it. With three drivers, row 7 is blank and row 8 is the total row.
        r2.Cells(i, 0).SpanCols = 8
        i += 1                  ' add a blank line
        r2.Cells(i, 0).SpanCols = 8
        ' The format adds thousands separators and keeps at least one digit, so 1234 shows as
        ' "1,234" and 0 shows as "0".
        r2.Cells(i, 0).Text = "TOTAL DRIVERS:  " + Format(xcnt, "###,###,##0")
        r2.Rows(i).Style.Font = New Font("Times New Roman", 10, FontStyle.Bold)
        i += 1
        ' These table-wide styles are set after the rows are filled; any font already set on a row
        ' (bold 10 for captions, bold 9 or tfont for data rows) overrides this default size of 9.
        r2.CellStyle.FontSize = 9
        r2.CellStyle.Padding.All = "1mm"
        r2.Style.Borders.All = New LineDef("1pt", Color.Black)
        r2.Style.GridLines.All = New LineDef("1pt", Color.Black)
        r2.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
        r2.Style.GridLines.Vert = New LineDef("1pt", Color.Black)

        ' Only r2 goes into the body; r1 is already attached as the page header.
        Pdoc.Body.Children.Add(r2)
        r2 = Nothing
        r1 = Nothing

        i = 0
        xcnt = 0
        lflag = False
        tfont = Nothing
        Cursor.Current = Cursors.Default

    End Sub

End Class
