' Builds a driver list filtered by national abstract expiry date, optionally limited to active
' drivers, and shows it through a C1 preview document. On load the range defaults to today through
' 30 days ahead. Preview and Print both check the two dates and lock the controls. They then call
' PrintDrvLicExp to fill the shared Pdoc, generate it, hand it to PreviewNew, clear Pdoc and
' unlock the controls. PrintDrvLicExp reads the company name from TSysValueTable and walks a
' date-filtered TDriverTable, adding one table to Pdoc's body on each run.
Imports C1.C1Preview
Imports C1.Win.C1Sizer

Public Class PrDrNat

#Region "Form Event Handling Routines"
    ''' <summary>
    ''' Pdoc is disposed here, so the document cannot be reused once the form has closed.
    ''' </summary>
    Private Sub PrDrNat_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Pdoc.Dispose()
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Turns Enter into Tab so that pressing Enter moves focus to the next control instead of
    ''' acting on it.
    ''' </summary>
    Private Sub PrDrNat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub PrDrNat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Driver National Abstract Expiry List")
        ToolTip.SetToolTip(btnPrint, "Print Driver National Abstract Expiry List to printer")
        ToolTip.SetToolTip(btnPreview, "Preview Driver National Abstract Expiry List on screen")
        ToolTip.SetToolTip(ChkActive, "Check for Active drivers only. Remove check for all.")
        ToolTip.SetToolTip(C1DFromDate, "Enter From National Abstract Expiry Date to Print From")
        ToolTip.SetToolTip(C1DToDate, "Enter To National Abstract Expiry Date to Print to")
        ' Default range runs from today to 30 days later. For example, opening the form on day 1
        ' of a 31-day month gives day 1 to day 31.
        C1DFromDate.Value = Now.Date()
        C1DToDate.Value = DateAdd(DateInterval.Day, 30, Now.Date())
        Cursor.Current = Cursors.Default
    End Sub
#End Region

#Region "Form Button Subroutines"
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close() 'unload the form and release the memory
    End Sub

    ''' <summary>
    ''' Runs the same steps as btnPrint_Click, except that it passes False to PreviewNew and shows
    ''' it with ShowDialog, which blocks until the preview window closes.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Dim FromDate As Date
        Dim ToDate As Date

        ' The To date is checked before the From date, so when both are empty only the To message
        ' appears.
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Driver National Abstract Expiry Date!", MsgBoxStyle.OkOnly, "TO Driver National Abstract Expiry Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Driver National Abstract Expiry Date!", MsgBoxStyle.OkOnly, "From Driver National Abstract Expiry Date Validation")
            Exit Sub
        End If

        FromDate = C1DFromDate.Value
        ToDate = C1DToDate.Value

        ' Only the date parts are compared, so equal From and To dates pass and list a single day.
        If FromDate.Date() > ToDate.Date() Then
            MsgBox("Error in Driver National Abstract Expiry Date Range!", MsgBoxStyle.OkOnly, "Driver National Abstract Expiry Date Range Validation")
            Exit Sub
        End If

        ' Controls stay disabled while Pdoc is being built so that no second run can start on the
        ' same document.
        Cursor.Current = Cursors.WaitCursor
        btnPrint.Enabled = False
        btnPreview.Enabled = False
        btnExit.Enabled = False
        ChkActive.Enabled = False
        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False

        PrintDrvLicExp()
        ' Generate is called before the preview is constructed, so the pages and the page count
        ' already exist when it opens.
        Pdoc.Generate() 'generate the report first in background
        Dim PV As New PreviewNew(Pdoc, "Print Driver National Abstract Expiry List", False)

        PV.ShowDialog(Me)
        PV.Dispose()
        ' PrintDrvLicExp adds a new table to Pdoc's body on every run, so clearing here keeps the
        ' next run from appending to this one.
        Pdoc.Clear()
        GC.Collect()

        Cursor.Current = Cursors.Default
        btnPrint.Enabled = True
        btnPreview.Enabled = True
        btnExit.Enabled = True
        ChkActive.Enabled = True
        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True
        ToDate = Nothing
        FromDate = Nothing
    End Sub

    ''' <summary>
    ''' Mirrors btnPreview_Click, but passes True to PreviewNew and uses Show(Me), which returns
    ''' without waiting for the window to close.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim FromDate As Date
        Dim ToDate As Date

        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Driver National Abstract Expiry Date!", MsgBoxStyle.OkOnly, "TO Driver National Abstract Expiry Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Driver National Abstract Expiry Date!", MsgBoxStyle.OkOnly, "From Driver National Abstract Expiry Date Validation")
            Exit Sub
        End If

        FromDate = C1DFromDate.Value
        ToDate = C1DToDate.Value

        If FromDate.Date() > ToDate.Date() Then
            MsgBox("Error in Driver National Abstract Expiry Date Range!", MsgBoxStyle.OkOnly, "Driver National Abstract Expiry Date Range Validation")
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor
        btnPrint.Enabled = False
        btnPreview.Enabled = False
        btnExit.Enabled = False
        ChkActive.Enabled = False
        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False

        PrintDrvLicExp()
        Pdoc.Generate() 'generate the report first in background
        Dim PV As New PreviewNew(Pdoc, "Print Driver National Abstract Expiry List", True)

        PV.Show(Me)
        PV.Dispose()
        Pdoc.Clear()
        GC.Collect()
        Me.Focus()

        Cursor.Current = Cursors.Default
        btnPrint.Enabled = True
        btnPreview.Enabled = True
        btnExit.Enabled = True
        ChkActive.Enabled = True
        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True
        ToDate = Nothing
        FromDate = Nothing
    End Sub
#End Region

#Region "Print Drivers Licence Expiry List"
    ''' <summary>
    ''' Fills Pdoc with a page header table and a body table of drivers. It needs TSysValueTable and
    ''' TDriverTable to be open, and it leaves TDriverTable with its filter reset.
    ''' </summary>
    Private Sub PrintDrvLicExp()
        Dim RowNum As Integer = 0
        Dim CityLine As String = ""
        Dim DrvCount As Double = 0
        Dim ValidDriver As Boolean
        Cursor.Current = Cursors.WaitCursor

        Dim TitleTable As New RenderTable(Pdoc)
        Dim DataTable As New RenderTable(Pdoc)
        RowNum = 0
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"
        ' Moves to the first system value record, which supplies the company name for the header.
        TSysValueTable.First()

        'start header section
        Pdoc.PageLayout.PageHeader = TitleTable
        TitleTable.Cols(0).SizingMode = TableSizingModeEnum.Auto
        TitleTable.Cols(1).SizingMode = TableSizingModeEnum.Auto
        TitleTable.Cols(2).SizingMode = TableSizingModeEnum.Auto
        TitleTable.Style.Spacing.Bottom = "2mm"
        TitleTable.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        TitleTable.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        TitleTable.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
        ' Header row 0 spans all three columns for the company name. Row 1 holds the date on the
        ' left, the title in the centre and the page number on the right.
        TitleTable.Cells(0, 0).SpanCols = 3
        TitleTable.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        TitleTable.Cells(0, 0).Text = GetStrData(TSysValueTable, "Company").ToString.Trim
        TitleTable.Cells(0, 0).Style.FontSize = 12
        TitleTable.Cells(0, 0).Style.FontBold = True
        TitleTable.Cells(0, 0).Style.FontUnderline = True
        TitleTable.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        TitleTable.Cells(1, 0).Style.FontBold = True
        TitleTable.Cells(1, 1).Text = "Driver National Abstract Expiry List"
        TitleTable.Cells(1, 1).Style.FontBold = True
        TitleTable.Cells(1, 1).Style.FontSize = 12
        ' [PageNo] and [PageCount] are C1 tags that are filled in when the document is generated.
        TitleTable.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        TitleTable.Cells(1, 2).Style.FontBold = True
        TitleTable.Rows(1).Style.FontSize = 10I
        TitleTable.Cells(2, 0).SpanCols = 3
        TitleTable.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        ' The header shows the range as it is in the controls at build time, which matches the
        ' filter built below.
        TitleTable.Cells(2, 0).Text = "From Expiry Date: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & "  " & "To: " & Format(C1DToDate.Value, "MMM dd, yyyy")
        TitleTable.Cells(2, 0).Style.FontBold = True
        TitleTable.Rows(2).Style.FontSize = 10I

        RowNum = 0
        'create the table
        DataTable.RowGroups(0, 1).PageHeader = True
        'start the column headings pagerow
        DataTable.Cols(0).Width = 1.1  'ID
        DataTable.Cols(1).Width = 2.5  'Driver Name
        DataTable.Cols(2).Width = 1.0  'Home Phone
        DataTable.Cols(3).Width = 1.0  'Cell Phone
        DataTable.Cols(4).Width = 0.5  'Drv Lic Prov
        DataTable.Cols(5).Width = 0.8  'Driver Lic 
        DataTable.Cols(6).Width = 0.9  'Lic Expiry Date
        DataTable.Cols(7).Width = 1.8  'Company
        DataTable.Cols(8).Width = 0.9  'Nat Abst Date
        ' Row 0 holds the column headings. The row group set above marks it as a page header, so
        ' the headings repeat on each page.
        DataTable.Cells(0, 0).Text = "ID"
        DataTable.Cells(0, 1).Text = "DRIVER NAME / ADDRESS"
        DataTable.Cells(0, 2).Text = "TELEPHONE"
        DataTable.Cells(0, 3).Text = "CELLULAR"
        DataTable.Cells(0, 4).Text = "D/L"
        DataTable.Cells(0, 5).Text = "D/L #"
        DataTable.Cells(0, 6).Text = "D/L EXPIRY"
        DataTable.Cells(0, 7).Text = "EMPLOYER / WCB #"
        DataTable.Cells(0, 8).Text = "NATIONAL ABSTRACT EXPIRY"
        DataTable.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        DataTable.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        DataTable.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        DataTable.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)
        'end the column headings

        RowNum = 1
        ' Both bounds appear in the filter string with >= and <=, so drivers whose NATABS falls on
        ' either end date are included.
        Dim LastNatAbs As Date = C1DFromDate.Value
        Dim TopNatAbs As Date = C1DToDate.Value
        Dim NatAbsCmp As String = "(NATABS >= '" + SysFunc.RetDBDateFormat(LastNatAbs.Date) + "' AND NATABS <= '" + SysFunc.RetDBDateFormatTime(TopNatAbs.Date) + "')"
        DrvCount = 0
        ' Drivers are read in the order of the DRIVER_LASTFIRST index while the expiry filter is
        ' applied.
        TDriverTable.ActiveIndex = "DRIVER_LASTFIRST"
        TDriverTable.SetFilter(NatAbsCmp.ToString, True)
        TDriverTable.First()
        While Not TDriverTable.EndOfTable
            ValidDriver = True
            ' The active-only rule is checked in code, not in the filter. With the box unchecked,
            ' every filtered record is listed.
            If ChkActive.Checked Then
                If GetBooleanData(TDriverTable, "InActive") Then
                    ValidDriver = False
                End If
            End If
            If ValidDriver = True Then
                ' DrvCount counts listed drivers, not table rows, because one driver can take up
                ' to four rows.
                DrvCount = DrvCount + 1
                DataTable.Cells(RowNum, 0).Text = GetStrData(TDriverTable, "ID").ToString.Trim
                DataTable.Cells(RowNum, 1).Text = GetStrData(TDriverTable, "LastName").ToString.Trim + ", " + GetStrData(TDriverTable, "FirstName").ToString.Trim
                DataTable.Cells(RowNum, 2).Text = SysFunc.ReturnPhoneFormat(GetStrData(TDriverTable, "Phone").ToString)
                DataTable.Cells(RowNum, 3).Text = SysFunc.ReturnPhoneFormat(GetStrData(TDriverTable, "CellNum").ToString)
                DataTable.Cells(RowNum, 4).Text = GetStrData(TDriverTable, "DLProv").ToString.Trim
                DataTable.Cells(RowNum, 5).Text = GetStrData(TDriverTable, "DlNum").ToString.Trim
                ' A null expiry date prints as a single space so the cell stays blank.
                If TDriverTable.Get("DLExpiry").IsNull Then
                    DataTable.Cells(RowNum, 6).Text = " "
                Else
                    DataTable.Cells(RowNum, 6).Text = Format(TDriverTable.Get("DlExpiry").Value, "MMM dd, yyyy")
                End If
                DataTable.Cells(RowNum, 7).Text = GetStrData(TDriverTable, "Company").ToString.Trim
                If TDriverTable.Get("NatAbs").IsNull Then
                    DataTable.Cells(RowNum, 8).Text = " "
                Else
                    DataTable.Cells(RowNum, 8).Text = Format(TDriverTable.Get("NatAbs").Value, "MMM dd, yyyy")
                End If
                ' The driver's first row is bold. Any address rows that follow use the regular
                ' font.
                DataTable.Rows(RowNum).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

                ' An extra row is added when either Addr1 or WcbNum is present. It puts the
                ' address under the name and the WCB number under the employer.
                If GetStrData(TDriverTable, "Addr1").ToString.Trim.Length > 0 Or GetStrData(TDriverTable, "WcbNum").ToString.Trim.Length > 0 Then
                    RowNum = RowNum + 1
                    DataTable.Cells(RowNum, 1).Text = GetStrData(TDriverTable, "Addr1").ToString.Trim
                    DataTable.Cells(RowNum, 7).Text = GetStrData(TDriverTable, "WcbNum").ToString.Trim
                    DataTable.Rows(RowNum).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
                End If

                ' Each driver takes one to four rows. For example, a driver with Addr1 and a city
                ' but no Addr2 fills rows n, n+1 and n+2, and RowNum ends at n+3.
                If GetStrData(TDriverTable, "Addr2").ToString.Trim.Length > 0 Then
                    RowNum = RowNum + 1
                    DataTable.Cells(RowNum, 1).Text = GetStrData(TDriverTable, "Addr2").ToString.Trim
                    DataTable.Rows(RowNum).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
                End If

                ' The parts are joined with spaces and then trimmed. If all three are empty the
                ' result is empty and the city row is skipped; if only one part is present it
                ' stands alone.
                CityLine = GetStrData(TDriverTable, "City").ToString.Trim + "  " + GetStrData(TDriverTable, "Province").ToString.Trim + "   " + GetStrData(TDriverTable, "PostalCode").ToString.Trim
                CityLine = CityLine.ToString.Trim
                If CityLine.ToString.Length > 0 Then
                    RowNum = RowNum + 1
                    DataTable.Cells(RowNum, 1).Text = CityLine.ToString.Trim
                    DataTable.Rows(RowNum).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
                End If

                ' Moves RowNum to the next free row, which becomes the first row of the next
                ' driver.
                RowNum = RowNum + 1

            End If
            TDriverTable.Next()
        End While

        ' After the loop RowNum points to the first unused row, which becomes a grey spacer across
        ' all nine columns. With no drivers listed, the spacer is row 1 and the total is row 2.
        DataTable.Cells(RowNum, 0).SpanCols = 9
        DataTable.Rows(RowNum).Style.BackColor = Color.FromArgb(225, 225, 225)
        RowNum = RowNum + 1
        DataTable.Cells(RowNum, 0).SpanCols = 9
        ' The format prints 0 as "0" and 1234 as "1,234".
        DataTable.Cells(RowNum, 0).Text = "TOTAL DRIVERS NATIONAL ABSTRACT EXPIRING IN THIS PERIOD:  " + Format(DrvCount, "###,###,##0")
        DataTable.Cells(RowNum, 0).Style.Font = New Font("TIMES NEW ROMAN", 10, FontStyle.Bold)
        ' These table-wide styles are set after the rows are filled, and they apply to every cell,
        ' including the heading and total rows.
        DataTable.CellStyle.FontSize = 9
        DataTable.CellStyle.Padding.All = "1mm"
        DataTable.Style.Borders.All = New LineDef("1pt", Color.Black)
        DataTable.Style.GridLines.All = New LineDef("1pt", Color.Black)
        DataTable.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
        DataTable.Style.GridLines.Vert = New LineDef("1pt", Color.Black)
        ' The table is appended to the body, so callers must clear Pdoc before the next run.
        Pdoc.Body.Children.Add(DataTable)

        'release the rendertable
        DataTable = Nothing
        TitleTable = Nothing
        ' Removes the expiry filter set above from TDriverTable.
        TDriverTable.ResetFilter()
        GC.Collect() 'force garbage collection
        RowNum = Nothing
        CityLine = Nothing
        DrvCount = Nothing
        ValidDriver = Nothing
        LastNatAbs = Nothing
        TopNatAbs = Nothing
        NatAbsCmp = Nothing
        Cursor.Current = Cursors.Default

    End Sub
#End Region

End Class
