' Builds and shows a landscape report of drivers whose public abstract expiry date falls in a
' user-chosen range, optionally leaving out inactive drivers. The Preview and Print buttons share
' one path: they check the two dates, lock the inputs, call PrintDrvPubExp to fill the shared
' print document Pdoc, generate it, hand it to a PreviewNew window, then clear Pdoc and unlock the
' inputs. PrintDrvPubExp reads company data and the filtered driver table through SysVar and
' DBFOpen. It lays out a page header table and a data table whose first row repeats on each page.
' Pdoc lives for the whole form and is disposed only when the form closes.
Imports C1.C1Preview
Imports C1.Win.C1Input.Design
Imports C1.Win.C1Input
Imports VB = Microsoft.VisualBasic

Public Class PrDrvPub
    ''' <summary>
    ''' Pdoc is reused across every Preview and Print run, so it is released once here rather than
    ''' after each report.
    ''' </summary>
    Private Sub PrDrvPub_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Pdoc.Dispose() 'CALL DISPOSE FUNCTION TO SCRAP FINAL REPORT POINTER
        GC.Collect()
    End Sub
    Private Sub PrDrvPub_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Turns Enter into Tab so the user can step through the date fields and checkbox with the
        ' Enter key.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True ' So we won't get the beep from base
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub PrDrvPub_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'INITIALIZE TOOLTIP VALUES
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Driver Public Abstract Expiry List")
        ToolTip.SetToolTip(btnPrint, "Print Driver Public Abstract Expiry List to printer")
        ToolTip.SetToolTip(btnPreview, "Preview Driver Public Abstract Expiry List on screen")

        ToolTip.SetToolTip(ChkActive, "Check for Active drivers only. Remove check for all.")

        ToolTip.SetToolTip(C1DFromDate, "Enter From Public Abstract Expiry Date to Print From")
        ToolTip.SetToolTip(C1DToDate, "Enter To Public Abstract Expiry Date to Print to")

        ' Defaults the range to today through 30 days ahead, for example a run on the 1st covers
        ' the 1st to the 31st of a 31-day month.
        C1DFromDate.Value = Now.Date
        C1DToDate.Value = DateAdd(DateInterval.Day, 30, Now.Date)

        ' Resets the cursor in case a wait cursor was left showing while the form opened.
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Shows the report in a modal preview; the checks and layout steps are the same as in
    ''' btnPrint_Click, so a change to one usually belongs in both.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        ' The two date controls can be empty, so each is checked before CDate, which would fail on
        ' a null value.
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Driver Public Abstract Expiry Date!", MsgBoxStyle.OkOnly, "TO Driver Public Abstract Expiry Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Driver Public Abstract Expiry Date!", MsgBoxStyle.OkOnly, "From Driver Public Abstract Expiry Date Validation")
            Exit Sub
        End If
        Dim mFDate As Date = CDate(C1DFromDate.Value)
        Dim mTDate As Date = CDate(C1DToDate.Value)
        ' Only the date parts are compared, so From and To may be the same day.
        If mFDate.Date > mTDate.Date Then
            MsgBox("Error in Driver Public Abstract Expiry Date Range!", MsgBoxStyle.OkOnly, "Driver Public Abstract Expiry Date Range Validation")
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        ' The controls stay disabled while the report is built so the dates and the checkbox
        ' cannot change between the checks and their use in PrintDrvPubExp.
        btnPrint.Enabled = False
        btnPreview.Enabled = False
        btnExit.Enabled = False
        ChkActive.Enabled = False
        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False
        PrintDrvPubExp()
        ' Generate must follow the build and come before the preview window receives Pdoc.
        Pdoc.Generate()
        Dim pre As New PreviewNew(Pdoc, "Print Driver Public Abstract Expiry List", False)
        pre.ShowDialog(Me)
        pre.Dispose()
        ' Clearing Pdoc after the preview is closed empties it, so the next run starts without
        ' this run's tables.
        Pdoc.Clear()
        GC.Collect()
        Cursor.Current = Cursors.Default
        btnPrint.Enabled = True
        btnPreview.Enabled = True
        btnExit.Enabled = True
        ChkActive.Enabled = True
        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True
        mTDate = Nothing
        mFDate = Nothing
    End Sub

    ''' <summary>
    ''' Same flow as btnPreview_Click, except PreviewNew gets True as its third argument and is
    ''' opened with Show rather than ShowDialog.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Driver Public Abstract Expiry Date!", MsgBoxStyle.OkOnly, "TO Driver Public Abstract Expiry Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Driver Public Abstract Expiry Date!", MsgBoxStyle.OkOnly, "From Driver Public Abstract Expiry Date Validation")
            Exit Sub
        End If
        Dim mFDate As Date = CDate(C1DFromDate.Value)
        Dim mTDate As Date = CDate(C1DToDate.Value)
        If mFDate.Date > mTDate.Date Then
            MsgBox("Error in Driver Public Abstract Expiry Date Range!", MsgBoxStyle.OkOnly, "Driver Public Abstract Expiry Date Range Validation")
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        btnPrint.Enabled = False
        btnPreview.Enabled = False
        btnExit.Enabled = False
        ChkActive.Enabled = False
        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False
        PrintDrvPubExp()
        Pdoc.Generate()
        Dim pre As New PreviewNew(Pdoc, "Print Driver Public Abstract Expiry List", True)
        pre.Show(Me)
        pre.Dispose()
        Pdoc.Clear()
        GC.Collect()
        ' Returns focus to this form after the preview window has been shown.
        Me.Focus()
        Cursor.Current = Cursors.Default
        btnPrint.Enabled = True
        btnPreview.Enabled = True
        btnExit.Enabled = True
        ChkActive.Enabled = True
        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True
        mTDate = Nothing
        mFDate = Nothing

    End Sub
    ''' <summary>
    ''' Fills Pdoc with a three-row page header and one data table. The data table has a heading
    ''' row, up to four rows per driver and a closing total line. It expects valid From and To
    ''' values in the date controls, which both button handlers check first.
    ''' </summary>
    Private Sub PrintDrvPubExp()
        Dim mRow As Integer = 0
        Dim mAddress As String = ""
        Dim mTotal As Double = 0
        Dim mInclude As Boolean = False

        Cursor.Current = Cursors.WaitCursor

        ' tbl is the page header and tblData holds the body; both are created against Pdoc.
        Dim tbl As C1.C1Preview.RenderTable = New C1.C1Preview.RenderTable(Pdoc)
        Dim tblData As C1.C1Preview.RenderTable = New C1.C1Preview.RenderTable(Pdoc)

        mRow = 0

        Pdoc.PageLayout.PageSettings.Landscape = True

        'SET DEFAULT MARGINS
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"

        'SET PRINT DOCUMENT DEFAULT FONT FOR ALL CELLS 
        Pdoc.Style.FontName = "Times New Roman"

        'GET COMPANY INFO
        SysVar.TSysValueTable.First()

        ' As the page header, tbl is repeated at the top of each page.
        Pdoc.PageLayout.PageHeader = tbl

        tbl.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        tbl.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        tbl.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto

        'ADD SPACE TO HEADER 
        tbl.Style.Spacing.Bottom = "2mm"

        tbl.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        tbl.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        tbl.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right

        ' Row 0 spans all three header columns, so the company name is centred across the page.
        tbl.Cells(0, 0).SpanCols = 3
        tbl.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        tbl.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        tbl.Cells(0, 0).Style.FontSize = 12
        tbl.Cells(0, 0).Style.FontBold = True
        tbl.Cells(0, 0).Style.FontUnderline = True

        tbl.Cells(1, 0).Text = "Date: " + Format(Now.Date, "MMM dd, yyyy")
        tbl.Cells(1, 0).Style.FontBold = True

        tbl.Cells(1, 1).Text = "Driver Public Abstract Expiry List"
        tbl.Cells(1, 1).Style.FontBold = True
        tbl.Cells(1, 1).Style.FontSize = 10

        ' [PageNo] and [PageCount] are page tags that the preview library replaces with page
        ' numbers when the document is generated.
        tbl.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        tbl.Cells(1, 2).Style.FontBold = True
        tbl.Rows(1).Style.FontSize = 10

        tbl.Cells(2, 0).SpanCols = 3
        tbl.Cells(2, 0).Text = "From Expiry Date: " + Format(C1DFromDate.Value, "MMM dd, yyyy") + "  To: " + Format(C1DToDate.Value, "MMM dd, yyyy")
        tbl.Cells(2, 0).Style.FontBold = True
        tbl.Cells(2, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        tbl.Rows(2).Style.FontSize = 10

        mRow = 0

        ' Marks row 0 of the data table as a header, so the column headings repeat at the top of
        ' each page.
        tblData.RowGroups(0, 1).PageHeader = True

        ' The nine column widths add up to 10.5 units, and the layout is spread across the
        ' landscape page.
        tblData.Cols(0).Width = 1.1
        tblData.Cols(1).Width = 2.5
        tblData.Cols(2).Width = 1
        tblData.Cols(3).Width = 1
        tblData.Cols(4).Width = 0.5
        tblData.Cols(5).Width = 0.8
        tblData.Cols(6).Width = 0.9
        tblData.Cols(7).Width = 1.8
        tblData.Cols(8).Width = 0.9

        'SET HEADINGS
        tblData.Cells(0, 0).Text = "ID"
        tblData.Cells(0, 1).Text = "DRIVER NAME / ADDRESS"
        tblData.Cells(0, 2).Text = "TELEPHONE"
        tblData.Cells(0, 3).Text = "CELLULAR"
        tblData.Cells(0, 4).Text = "D/L"
        tblData.Cells(0, 5).Text = "D/L #"
        tblData.Cells(0, 6).Text = "D/L EXPIRY"
        tblData.Cells(0, 7).Text = "EMPLOYER / WCB #"
        tblData.Cells(0, 8).Text = "PUBLIC ABSTRACT EXPIRY"

        tblData.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        tblData.Rows(0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        tblData.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        tblData.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

        mRow = 1

        ' Read again here, since this method takes nothing from the button handlers.
        Dim mFromDate As Date = CDate(C1DFromDate.Value)
        Dim mToDate As Date = CDate(C1DToDate.Value)

        ' Inclusive range on PUBABS. The lower bound is formatted by RetDBDateFormat and the upper
        ' bound by RetDBDateFormatTime.
        Dim mFilter As String = "(PUBABS >= '" + SysFunc.RetDBDateFormat(mFromDate.Date) + "' AND " +
                                "PUBABS <= '" + SysFunc.RetDBDateFormatTime(mToDate.Date) + "')"

        mTotal = 0

        'DRIVER TABLE
        SysVar.TDriverTable.ActiveIndex = "DRIVER_LASTFIRST"
        SysVar.TDriverTable.SetFilter(mFilter.ToString, True)
        SysVar.TDriverTable.First()

        Do While Not SysVar.TDriverTable.EndOfTable

            mInclude = True
            ' With the box checked, drivers flagged InActive are skipped; with it cleared, every
            ' filtered driver is listed.
            If ChkActive.Checked Then
                If DBFOpen.GetBooleanData(SysVar.TDriverTable, "InActive") Then mInclude = False
            End If
            If mInclude Then
                ' Counts drivers actually printed, not records read, so skipped inactive drivers
                ' do not raise the total.
                mTotal = mTotal + 1

                'PRINT FIRST LINE
                tblData.Cells(mRow, 0).Text = DBFOpen.GetStrData(SysVar.TDriverTable, "ID").ToString.Trim
                tblData.Cells(mRow, 1).Text = DBFOpen.GetStrData(SysVar.TDriverTable, "LastName").ToString.Trim + ", " + DBFOpen.GetStrData(SysVar.TDriverTable, "FirstName").ToString.Trim
                tblData.Cells(mRow, 2).Text = SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TDriverTable, "Phone").ToString)
                tblData.Cells(mRow, 3).Text = SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TDriverTable, "CellNum").ToString)
                tblData.Cells(mRow, 4).Text = DBFOpen.GetStrData(SysVar.TDriverTable, "DLProv").ToString.Trim
                tblData.Cells(mRow, 5).Text = DBFOpen.GetStrData(SysVar.TDriverTable, "DlNum").ToString.Trim

                ' A null expiry date prints as a blank cell instead of going to Format.
                If SysVar.TDriverTable.Get("DLExpiry").IsNull Then
                    tblData.Cells(mRow, 6).Text = " "
                Else
                    tblData.Cells(mRow, 6).Text = Format(SysVar.TDriverTable.Get("DlExpiry").Value, "MMM dd, yyyy")
                End If
                tblData.Cells(mRow, 7).Text = DBFOpen.GetStrData(SysVar.TDriverTable, "Company").ToString.Trim
                If SysVar.TDriverTable.Get("PubAbs").IsNull Then
                    tblData.Cells(mRow, 8).Text = " "
                Else
                    tblData.Cells(mRow, 8).Text = Format(SysVar.TDriverTable.Get("PubAbs").Value, "MMM dd, yyyy")
                End If
                tblData.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)


                ' The second row holds Addr1 under the name and WcbNum under the employer, and is
                ' added when either one has text.
                If DBFOpen.GetStrData(SysVar.TDriverTable, "Addr1").ToString.Trim.Length > 0 Or DBFOpen.GetStrData(SysVar.TDriverTable, "WcbNum").ToString.Trim.Length > 0 Then
                    mRow = mRow + 1
                    tblData.Cells(mRow, 1).Text = DBFOpen.GetStrData(SysVar.TDriverTable, "Addr1").ToString.Trim
                    tblData.Cells(mRow, 7).Text = DBFOpen.GetStrData(SysVar.TDriverTable, "WcbNum").ToString.Trim
                    tblData.Rows(mRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
                End If

                If DBFOpen.GetStrData(SysVar.TDriverTable, "Addr2").ToString.Trim.Length > 0 Then
                    mRow = mRow + 1
                    tblData.Cells(mRow, 1).Text = DBFOpen.GetStrData(SysVar.TDriverTable, "Addr2").ToString.Trim
                    tblData.Rows(mRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
                End If

                ' City, province and postal code are joined with spaces and then trimmed. If all
                ' three are empty the result is empty and no row is added; if only the province is
                ' set, the padding around it is removed.
                mAddress = DBFOpen.GetStrData(SysVar.TDriverTable, "City").ToString.Trim + "  " + DBFOpen.GetStrData(SysVar.TDriverTable, "Province").ToString.Trim + "   " + DBFOpen.GetStrData(SysVar.TDriverTable, "PostalCode").ToString.Trim
                mAddress = mAddress.ToString.Trim
                If mAddress.ToString.Length > 0 Then
                    mRow = mRow + 1
                    tblData.Cells(mRow, 1).Text = mAddress.ToString.Trim
                    tblData.Rows(mRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
                End If
                ' Moves past the last row used by this driver. A driver with Addr1 and a city but
                ' no Addr2 uses rows r, r+1 and r+2, and the next driver starts at r+3.
                mRow = mRow + 1
            End If
            SysVar.TDriverTable.Next()
        Loop

        'TOTAL AT BOTTOM 
        tblData.Cells(mRow, 0).SpanCols = 8
        mRow = mRow + 1
        tblData.Cells(mRow, 0).SpanCols = 8
        ' The format adds thousands separators, so 1234 prints as 1,234 and zero prints as 0.
        tblData.Cells(mRow, 0).Text = "TOTAL DRIVERS PUBLIC ABSTRACT EXPIRING IN THIS PERIOD:  " + Format(mTotal, "###,###,##0")
        tblData.Rows(mRow).Style.Font = New Font("Times New Roman", 10, FontStyle.Bold)
        mRow = mRow + 1

        ' These table-wide cell settings apply to cells without their own font; rows given a Font
        ' above keep it.
        tblData.CellStyle.FontSize = 9
        tblData.CellStyle.Padding.All = "1mm"

        tblData.Style.Borders.All = New LineDef("1pt", Color.Black)
        tblData.Style.GridLines.All = New LineDef("1pt", Color.Black)
        tblData.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
        tblData.Style.GridLines.Vert = New LineDef("1pt", Color.Black)

        ' Adding the table to the body is what puts the data in the generated document; tbl is
        ' already linked to Pdoc as the page header.
        Pdoc.Body.Children.Add(tblData)

        'RESET OBJECTS
        tblData = Nothing
        tbl = Nothing

        ' Removes the expiry filter from the shared driver table once the report has been built,
        ' so later uses of the table are not limited to this range.
        SysVar.TDriverTable.ResetFilter()

        GC.Collect()

        mRow = Nothing
        mAddress = Nothing
        mTotal = Nothing
        mInclude = Nothing
        mFromDate = Nothing
        mToDate = Nothing
        mFilter = Nothing

        Cursor.Current = Cursors.Default
    End Sub
End Class
