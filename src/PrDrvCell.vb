' Builds a printable list of drivers with their cellular and telephone numbers, then either
' previews it on screen or passes it to the same preview class for printing. Both button handlers
' disable the form's controls, call PrintDrivers to fill the shared Pdoc, generate it, hand it to
' PreviewNew, then clear Pdoc and re-enable the controls. PrintDrivers reads the company name from
' the system value table and walks the driver table, skipping inactive drivers when ChkActive is
' checked. Pdoc lasts as long as the form and is disposed when the form closes.
Imports C1.C1Preview
Imports C1.Win.C1Sizer
Imports C1.Win.C1FlexGrid


Public Class PrDrvCell
    '++
    '++
    '++  Report Name:   PrDrvCell.vb
    '++       System:   Rental Management System
    '++   Description:  Print Driver Cellular List
    '++      Created:   09/28/2005
    '++

    Private Sub PrDrvCell_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Pdoc is reused by every preview and print run, so it is released only here, when the
        ' form goes away.
        Pdoc.Dispose()
        System.GC.Collect()
    End Sub


    Private Sub PrDrvCell_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' Enter is swallowed and replaced by a Tab keystroke, so pressing Enter moves focus to the
        ' next control.
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            e.Handled = True
            System.Windows.Forms.SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub PrDrvCell_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ToolTip.SetToolTip(btnExit, "Close and Exit Print Driver Cellular Number List")
        ToolTip.SetToolTip(btnPrint, "Print Driver Cellular Number List to printer")
        ToolTip.SetToolTip(btnPreview, "Preview Driver Cellular Number List on screen")
        ToolTip.SetToolTip(ChkActive, "Check for Active drivers only. Remove check for all.")
        Cursor.Current = Cursors.Default
     End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Dim Preview As PreviewNew
        ' The controls stay disabled while the report is built and viewed, so a second click
        ' cannot start another build into the same Pdoc.
        Cursor.Current = Cursors.WaitCursor
        btnPrint.Enabled = False
        btnPreview.Enabled = False
        btnExit.Enabled = False
        ChkActive.Enabled = False
        PrintDrivers()
        ' Generate lays out what PrintDrivers added, so it must run after PrintDrivers and before
        ' PreviewNew reads Pdoc.
        Pdoc.Generate()
        Preview = New PreviewNew(Pdoc, "Print Driver Cellular Number List", False)
        Preview.ShowDialog(Me)
        Preview.Dispose()
        ' Each PrintDrivers run appends a new table to Pdoc's body, so clearing here keeps the
        ' next run from showing the list twice.
        Pdoc.Clear()
        System.GC.Collect()
        Cursor.Current = Cursors.Default
        btnPrint.Enabled = True
        btnPreview.Enabled = True
        btnExit.Enabled = True
        ChkActive.Enabled = True
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim Preview As PreviewNew
        Cursor.Current = Cursors.WaitCursor
        btnPrint.Enabled = False
        btnPreview.Enabled = False
        btnExit.Enabled = False
        ChkActive.Enabled = False
        PrintDrivers()
        Pdoc.Generate()
        ' Same steps as the preview button, except that True is passed to PreviewNew and the
        ' window is shown with Show rather than ShowDialog.
        Preview = New PreviewNew(Pdoc, "Print Driver Cellular Number List", True)
        Preview.Show(Me)
        Preview.Dispose()
        Pdoc.Clear()
        System.GC.Collect()
        Me.Focus()
        Cursor.Current = Cursors.Default
        btnPrint.Enabled = True
        btnPreview.Enabled = True
        btnExit.Enabled = True
        ChkActive.Enabled = True
    End Sub

    Private Sub PrintDrivers()
        Dim LoopCounter As Integer
        Dim DispAmt As Double
        Dim PrintIt As Boolean
        Dim table As RenderTable
        Dim table1 As RenderTable
        LoopCounter = 0

        ' table becomes the page header repeated on every page, and table1 holds the driver rows
        ' in the body.
        table = New RenderTable(Pdoc)
        table1 = New RenderTable(Pdoc)
        LoopCounter = 0

        '--Set Margins
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"

        '-- set up font
        Pdoc.Style.FontName = "Times New Roman"
        ' Moves the system value table to its first record, so the Company field read below comes
        ' from that record.
        SysVar.TSysValueTable.First()

        '--Title
        Pdoc.PageLayout.PageHeader = table

        table.Cols(0).SizingMode = TableSizingModeEnum.Automatic
        table.Cols(1).SizingMode = TableSizingModeEnum.Automatic
        table.Cols(2).SizingMode = TableSizingModeEnum.Automatic
        table.Style.Spacing.Bottom = "2mm"

        table.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Near
        table.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        table.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Far

        'first row
        table.Cells(0, 0).SpanCols = 3
        table.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        table.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        table.Cells(0, 0).Style.FontSize = 12
        table.Cells(0, 0).Style.FontBold = True
        table.Cells(0, 0).Style.FontUnderline = True

        '--second row
        table.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        table.Cells(1, 0).Style.FontBold = True
        If ChkActive.Checked Then
            table.Cells(1, 1).Text = "DRIVER CELLULAR # LIST (ACTIVE)"
        Else
            table.Cells(1, 1).Text = "DRIVER CELLULAR # LIST (ALL)"
        End If
        table.Cells(1, 1).Style.FontBold = True
        table.Cells(1, 1).Style.FontSize = 10
        ' The bracketed tags stay as text, and Pdoc fills in the page numbers when it generates.
        table.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        table.Cells(1, 2).Style.FontBold = True
        table.Rows(1).Style.FontSize = 10

        '--title
        LoopCounter = 0
        ' Marks row 0 as a header group, so the column titles repeat at the top of every page the
        ' table spills onto.
        table1.RowGroups(0, 1).PageHeader = True
        table1.Cols(0).Width = 0.8
        table1.Cols(1).Width = 2.6
        table1.Cols(2).Width = 1.2
        table1.Cols(3).Width = 1.2

        table1.Cells(0, 0).Text = "ID"
        table1.Cells(0, 1).Text = "DRIVER NAME"
        table1.Cells(0, 2).Text = "CELLULAR #"
        table1.Cells(0, 3).Text = "TELEPHONE #"

        table1.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 10, FontStyle.Bold)
        table1.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        table1.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        table1.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

        ' Data starts at row 1 because row 0 holds the titles. LoopCounter is the next free row
        ' and DispAmt counts printed drivers, so after the loop DispAmt equals LoopCounter minus
        ' 1.
        LoopCounter = 1
        DispAmt = 0.0
        ' Rows print in the order of the DRIVER_LASTFIRST index, from the first record to the end
        ' of the table.
        SysVar.TDriverTable.ActiveIndex = "DRIVER_LASTFIRST"
        SysVar.TDriverTable.First()
        Do Until SysVar.TDriverTable.EndOfTable
            PrintIt = True
            ' Inactive drivers are dropped only when ChkActive is checked; when it is unchecked,
            ' every record prints.
            If ChkActive.Checked = True Then
                If DBFOpen.GetBooleanData(SysVar.TDriverTable, "InActive") = True Then
                    PrintIt = False
                End If
            End If
            If PrintIt = True Then
                DispAmt = DispAmt + 1
                table1.Cells(LoopCounter, 0).Text = DBFOpen.GetStrData(SysVar.TDriverTable, "ID").ToString.Trim
                table1.Cells(LoopCounter, 1).Text = DBFOpen.GetStrData(SysVar.TDriverTable, "LastName").ToString.Trim & ", " & _
                DBFOpen.GetStrData(SysVar.TDriverTable, "FirstName").ToString.Trim
                table1.Cells(LoopCounter, 2).Text = SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TDriverTable, "CellNum").ToString)
                table1.Cells(LoopCounter, 3).Text = SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TDriverTable, "Phone").ToString)
                LoopCounter += 1
            End If
            SysVar.TDriverTable.Next()
        Loop
        ' An empty spanned row separates the list from the total. For example, with two drivers
        ' printed, they fill rows 1 and 2, row 3 stays blank and the total goes in row 4, column
        ' 1.
        table1.Cells(LoopCounter, 0).SpanCols = 3
        LoopCounter += 1
        ' The format adds thousands separators and shows 0 when no driver qualifies, so 1234
        ' prints as 1,234.
        table1.Cells(LoopCounter, 1).Text = "TOTAL DRIVERS:  " & Format(DispAmt, "###,###,##0")
        table1.Rows(LoopCounter).Style.Font = New Font("Times New Roman", 10, FontStyle.Bold)
        LoopCounter += 1
        table1.CellStyle.FontSize = 9
        table1.CellStyle.Padding.All = "1mm"

        table1.Style.Borders.All = New LineDef("1pt", Color.Black)
        table1.Style.GridLines.All = New LineDef("1pt", Color.Black)
        table1.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
        table1.Style.GridLines.Vert = New LineDef("1pt", Color.Black)
        ' Only table1 is added to the body, because table reaches the page through the PageHeader
        ' set earlier.
        Pdoc.Body.Children.Add(table1)
        table1 = Nothing
        table = Nothing

        LoopCounter = 0
        DispAmt = 0.0
        PrintIt = False
        Cursor.Current = Cursors.Default
    End Sub
End Class
