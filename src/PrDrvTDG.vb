' Builds a landscape list of drivers whose TDG abstract expiry date falls within a chosen range,
' optionally leaving out inactive drivers, and passes it to PreviewNew. The Preview and Print
' handlers both check the two date pickers, disable the controls, call PrintDrvTDGExp to fill the
' form-level Pdoc, generate it and hand it to PreviewNew, then clear Pdoc and re-enable the
' controls. The two handlers differ only in the last PreviewNew argument (False for Preview, True
' for Print) and in whether the form is shown modally. PrintDrvTDGExp filters the shared
' SysVar.TDriverTable by date, walks it record by record, and writes a page header plus a body
' table into Pdoc. Pdoc is reused across runs and disposed when the form closes.
Imports C1.C1Preview
Imports C1.Win.C1Input

Public Class PrDrvTDG

    ''' <summary>
    ''' Pdoc is disposed here, so no report can be built on this form after closing begins.
    ''' </summary>
    Private Sub PrDrvTDG_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Turns Enter into Tab so focus moves to the next control. Marking the key handled stops the
    ''' default Enter behaviour. The form only sees keys typed in child controls when KeyPreview is
    ''' on.
    ''' </summary>
    Private Sub PrDrvTDG_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub PrDrvTDG_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Driver TDG Abstract Expiry List")
        ToolTip.SetToolTip(btnPrint, "Print Driver TDG Abstract Expiry List to print")
        ToolTip.SetToolTip(btnPreview, "Preview Driver TDG Abstract Expiry List on screen")
        ToolTip.SetToolTip(ChkActive, "Check for Active drivers only. Remove check for all.")
        ToolTip.SetToolTip(C1DFromDate, "Enter From TDG Abstract Expiry Date to Print From")
        ToolTip.SetToolTip(C1DToDate, "Enter To TDG Abstract Expiry Date to Print to")
        ' The default range is a 30-day window that starts today.
        C1DFromDate.Value = Now.Date
        C1DToDate.Value = DateAdd(DateInterval.Day, 30, Now.Date)
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Close()
    End Sub

    ''' <summary>
    ''' Preview path. ShowDialog blocks, so Dispose, Clear and re-enabling run only after the user
    ''' closes the preview.
    ''' </summary>
    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        Dim A1Fdate As Date
        Dim A1Tdate As Date
        ' To is checked before From, so when both are empty only the To error is shown.
        If C1DToDate.ValueIsDbNull = True Then
            MsgBox("Error in To Driver Abstract Expiry Date!", vbOKOnly, "TO Driver Abstract Expiry Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull = True Then
            MsgBox("Error in From Driver Abstract Expiry Date!", vbOKOnly, "From Driver Abstract Expiry Date Validation")
            Exit Sub
        End If
        A1Fdate = C1DFromDate.Value
        A1Tdate = C1DToDate.Value
        ' Only the date parts are compared, so any time of day is ignored, and equal dates give a
        ' valid single-day range.
        If A1Fdate.Date > A1Tdate.Date Then
            MsgBox("Error in Driver TDG Abstract Expiry Date Range!", vbOKOnly, "Driver TDG Abstract Expiry Date Range Validation")
            Exit Sub
        End If
        ' Controls are disabled while the report is built so the dates and checkbox cannot change,
        ' and neither button can start a second run.
        Cursor.Current = Cursors.WaitCursor
        btnPrint.Enabled = False
        btnPreview.Enabled = False
        btnExit.Enabled = False
        ChkActive.Enabled = False
        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False
        Call PrintDrvTDGExp()
        ' Generate must follow PrintDrvTDGExp, because that method is what adds the header and
        ' body to Pdoc.
        Pdoc.Generate()
        Dim PrintPreview As PreviewNew = New PreviewNew(Pdoc, "Print Driver Abstract Expiry Date List", False)
        PrintPreview.ShowDialog(Me)
        PrintPreview.Dispose()
        ' Clearing Pdoc empties it so the next run does not add a second table after the old one.
        Pdoc.Clear()
        GC.Collect()
        Cursor.Current = Cursors.Default
        btnPrint.Enabled = True
        btnPreview.Enabled = True
        btnExit.Enabled = True
        ChkActive.Enabled = True
        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True
        A1Tdate = System.DateTime.MinValue
        A1Fdate = System.DateTime.MinValue
    End Sub

    ''' <summary>
    ''' Print path. It uses the same validation and locking as Preview but passes True to
    ''' PreviewNew.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Dim A1Fdate As Date
        Dim A1Tdate As Date
        If C1DToDate.ValueIsDbNull = True Then
            MsgBox("Error in To Driver Abstract Expiry Date!", vbOKOnly, "TO Driver Abstract Expiry Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull = True Then
            MsgBox("Error in From Driver Abstract Expiry Date!", vbOKOnly, "From Driver Abstract Expiry Date Validation")
            Exit Sub
        End If
        A1Fdate = CDate(C1DFromDate.Value)
        A1Tdate = CDate(C1DToDate.Value)
        If A1Fdate.Date > A1Tdate.Date Then
            MsgBox("Error in Driver TDG Abstract Expiry Date Range!", vbOKOnly, "Driver TDG Abstract Expiry Date Range Validation")
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        btnPrint.Enabled = False
        btnPreview.Enabled = False
        btnExit.Enabled = False
        ChkActive.Enabled = False
        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False
        Call PrintDrvTDGExp()
        Pdoc.Generate()
        Dim PrintPreview As PreviewNew = New PreviewNew(Pdoc, "Print Driver Abstract Expiry Date List", True)
        ' Show is modeless and returns at once, so Dispose, Clear and re-enabling follow straight
        ' away without waiting for the form.
        PrintPreview.Show(Me)
        PrintPreview.Dispose()
        Pdoc.Clear()
        GC.Collect()
        ' Focus goes back to this form after the modeless form is opened.
        Me.Focus()
        Cursor.Current = Cursors.Default
        btnPrint.Enabled = True
        btnPreview.Enabled = True
        btnExit.Enabled = True
        ChkActive.Enabled = True
        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True
        A1Tdate = System.DateTime.MinValue
        A1Fdate = System.DateTime.MinValue
    End Sub
    ''' <summary>
    ''' Reads the date pickers and ChkActive directly, so callers must have validated the dates
    ''' first. Leaves Pdoc ready for Generate and removes the filter from the driver table when
    ''' done.
    ''' </summary>
    Private Sub PrintDrvTDGExp()
        Dim A1Fdate As Date
        Dim A1Tdate As Date
        Dim A1C As Integer = 0
        Dim A1ST As String = ""
        Dim A1Count As Double = 0
        Dim A1DoIt As Boolean = False
        Cursor.Current = Cursors.WaitCursor
        Dim Rt As RenderTable = New RenderTable(Pdoc)
        Dim RtAR As RenderTable = New RenderTable(Pdoc)
        A1C = 0
        Pdoc.PageLayout.PageSettings.Landscape = True
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"
        ' Moves to the first system record so that the Company name in the header comes from that
        ' record.
        SysVar.TSysValueTable.First()
        ' Used as the page header, this three-column table repeats on every page.
        Pdoc.PageLayout.PageHeader = Rt
        '  RT Size
        Rt.Cols(0).SizingMode = CType(2, TableSizingModeEnum)
        Rt.Cols(1).SizingMode = CType(2, TableSizingModeEnum)
        Rt.Cols(2).SizingMode = CType(2, TableSizingModeEnum)
        ' RT Style
        Rt.Style.Spacing.Bottom = ("2mm")
        Rt.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        Rt.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        Rt.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
        ' RT Data
        Rt.Cells(0, 0).SpanCols = 3
        Rt.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        Rt.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString().Trim()
        Rt.Cells(0, 0).Style.FontSize = 12.0!
        Rt.Cells(0, 0).Style.FontBold = True
        Rt.Cells(0, 0).Style.FontUnderline = True
        Rt.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        Rt.Cells(1, 0).Style.FontBold = True
        Rt.Cells(1, 1).Text = "Driver TDG Abstract Expiry List"
        Rt.Cells(1, 1).Style.FontBold = True
        Rt.Cells(1, 1).Style.FontSize = 10.0!
        ' [PageNo] and [PageCount] are C1 preview tags that are replaced with real numbers when
        ' the document renders.
        Rt.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        Rt.Cells(1, 2).Style.FontBold = True
        Rt.Rows(1).Style.FontSize = 10.0!
        ' Line 3
        Rt.Cells(2, 0).SpanCols = 3
        ' The range line repeats the picker values, formatted the same way as the data dates, for
        ' example "Jan 05, 2024".
        Rt.Cells(2, 0).Text = "From Expiry Date: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & "  To: " & Format(C1DToDate.Value, "MMM dd, yyyy")
        Rt.Cells(2, 0).Style.FontBold = True
        Rt.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        Rt.Rows(2).Style.FontSize = 10.0!
        'END RT TABLE
        'body report
        ' COLUMN SIZE
        A1C = 0
        ' Row 0 of the body table is marked as a header row, so the column headings repeat on each
        ' page.
        RtAR.RowGroups(0, 1).PageHeader = True
        ' The nine column widths add up to 10.5.
        RtAR.Cols(0).Width = 1.1
        RtAR.Cols(1).Width = 2.5
        RtAR.Cols(2).Width = 1.0
        RtAR.Cols(3).Width = 1.0
        RtAR.Cols(4).Width = 0.5
        RtAR.Cols(5).Width = 0.8
        RtAR.Cols(6).Width = 0.9
        RtAR.Cols(7).Width = 1.8
        RtAR.Cols(8).Width = 0.9
        ' COLUMN HEADINGS AND SUB HEADINGS AND STYLE

        RtAR.Cells(0, 0).Text = "ID"
        RtAR.Cells(0, 1).Text = "DRIVER NAME / ADDRESS"
        RtAR.Cells(0, 2).Text = "TELEPHONE"
        RtAR.Cells(0, 3).Text = "CELLULAR"
        RtAR.Cells(0, 4).Text = "D/L"
        RtAR.Cells(0, 5).Text = "D/L #"
        RtAR.Cells(0, 6).Text = "D/L EXPIRY"
        RtAR.Cells(0, 7).Text = "EMPLOYER / WCB #"
        RtAR.Cells(0, 8).Text = "TDG EXPIRY"
        RtAR.Rows(0).Style.Font = New Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        RtAR.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        RtAR.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        RtAR.Rows(0).Style.BackColor = Drawing.Color.FromArgb(225, 225, 225)
        ' A1C is always the next free row index; row 0 holds the headings.
        A1C = 1 'START ROW ONE
        A1Fdate = CDate(C1DFromDate.Value)
        A1Tdate = CDate(C1DToDate.Value)
        ' The filter is inclusive at both ends. The upper bound goes through a different
        ' formatting helper than the lower bound.
        Dim A1Filter As String = "(TDGABS >= '" & SysFunc.RetDBDateFormat(A1Fdate.Date) & "' AND " & "TDGABS <= '" & SysFunc.RetDBDateFormatTime(A1Tdate.Date) & "')"
        A1Count = 0
        ' The index is set before filtering, so records come out in DRIVER_LASTFIRST order.
        SysVar.TDriverTable.ActiveIndex = "DRIVER_LASTFIRST"
        SysVar.TDriverTable.SetFilter(A1Filter.ToString, True)
        SysVar.TDriverTable.First()
        ' Next is outside the A1DoIt test, so skipped inactive drivers still move the cursor and
        ' the loop ends.
        Do While SysVar.TDriverTable.EndOfTable = False
            A1DoIt = True
            ' When ChkActive is unchecked, every driver that passes the filter is listed.
            If ChkActive.Checked = True Then
                If DBFOpen.GetBooleanData(SysVar.TDriverTable, "InActive") = True Then
                    A1DoIt = False
                End If
            End If
            If A1DoIt = True Then
                ' A1Count counts drivers, not table rows, because one driver can take up to four
                ' rows.
                A1Count += 1
                RtAR.Cells(A1C, 0).Text = DBFOpen.GetStrData(SysVar.TDriverTable, "ID").ToString().Trim()
                RtAR.Cells(A1C, 1).Text = DBFOpen.GetStrData(SysVar.TDriverTable, "LastName").ToString().Trim() & ", " & DBFOpen.GetStrData(SysVar.TDriverTable, "FirstName").ToString().Trim()
                RtAR.Cells(A1C, 2).Text = SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TDriverTable, "Phone").ToString)
                RtAR.Cells(A1C, 3).Text = SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TDriverTable, "CellNum").ToString)
                RtAR.Cells(A1C, 4).Text = DBFOpen.GetStrData(SysVar.TDriverTable, "DLProv").ToString().Trim()
                RtAR.Cells(A1C, 5).Text = DBFOpen.GetStrData(SysVar.TDriverTable, "DlNum").ToString().Trim()
                ' A null date prints as a single space so the cell is still blank but present.
                If SysVar.TDriverTable.Get("DLExpiry").IsNull = True Then
                    RtAR.Cells(A1C, 6).Text = " "
                Else
                    RtAR.Cells(A1C, 6).Text = Format(SysVar.TDriverTable.Get("DlExpiry").Value, "MMM dd, yyyy")
                End If
                RtAR.Cells(A1C, 7).Text = DBFOpen.GetStrData(SysVar.TDriverTable, "Company").ToString().Trim()
                If SysVar.TDriverTable.Get("TDGAbs").IsNull = True Then
                    RtAR.Cells(A1C, 8).Text = " "
                Else
                    RtAR.Cells(A1C, 8).Text = Format(SysVar.TDriverTable.Get("TDGAbs").Value, "MMM dd, yyyy")
                End If
                RtAR.Rows(A1C).Style.Font = New Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
                ' The Addr1/WCB row is added only when Addr1 or WcbNum is non-blank.
                If DBFOpen.GetStrData(SysVar.TDriverTable, "Addr1").ToString().Trim().Length > 0 Or DBFOpen.GetStrData(SysVar.TDriverTable, "WcbNum").ToString().Trim.Length > 0 Then
                    A1C += 1
                    RtAR.Cells(A1C, 1).Text = DBFOpen.GetStrData(SysVar.TDriverTable, "Addr1").ToString().Trim()
                    RtAR.Cells(A1C, 7).Text = DBFOpen.GetStrData(SysVar.TDriverTable, "WcbNum").ToString().Trim
                    RtAR.Rows(A1C).Style.Font = New Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
                End If
                If DBFOpen.GetStrData(SysVar.TDriverTable, "Addr2").ToString().Trim().Length > 0 Then
                    A1C += 1
                    RtAR.Cells(A1C, 1).Text = DBFOpen.GetStrData(SysVar.TDriverTable, "Addr2").ToString().Trim()
                    RtAR.Rows(A1C).Style.Font = New Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
                End If
                ' City, province and postal code are joined with two and three spaces and then
                ' trimmed, so when all three are blank no row is added. When only the middle part
                ' is blank, the inner gap stays: "C" and "Z" give "C     Z".
                A1ST = DBFOpen.GetStrData(SysVar.TDriverTable, "City").ToString().Trim() & "  " & DBFOpen.GetStrData(SysVar.TDriverTable, "Province").ToString().Trim() & "   " & DBFOpen.GetStrData(SysVar.TDriverTable, "PostalCode").ToString().Trim()
                A1ST = A1ST.ToString.Trim
                If A1ST.ToString.Length > 0 Then
                    A1C += 1
                    RtAR.Cells(A1C, 1).Text = A1ST.ToString.Trim
                    RtAR.Rows(A1C).Style.Font = New Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
                End If
                ' A1C moves past the driver's last row. After the loop it therefore points at an
                ' unused row.
                A1C += 1
            End If
            SysVar.TDriverTable.Next()
        Loop
        ' That unused row spans all nine columns as a blank separator. For example, two one-row
        ' drivers fill rows 1 and 2, row 3 is the separator and the total goes on row 4. With no
        ' drivers, the separator is row 1.
        RtAR.Cells(A1C, 0).SpanCols = 9
        A1C += 1
        RtAR.Cells(A1C, 0).SpanCols = 9
        ' The format groups thousands, so 1234 shows as "1,234", and a zero count still prints
        ' "0".
        RtAR.Cells(A1C, 0).Text = "TOTAL DRIVERS TDG ABSTRACT EXPIRING IN THIS PERIOD:  " & Format(A1Count, "###,###,##0")
        RtAR.Rows(A1C).Style.Font = New Drawing.Font("Times New Roman", 10, FontStyle.Bold)
        A1C += 1
        ' These table-wide styles and grid lines are set after the rows are filled and apply to
        ' every cell.
        RtAR.CellStyle.FontSize = 9.0!
        RtAR.CellStyle.Padding.All = "1mm"
        RtAR.Style.Borders.All = New LineDef("1pt", Drawing.Color.Black)
        RtAR.Style.GridLines.All = New LineDef("1pt", Drawing.Color.Black)
        RtAR.Style.GridLines.Horz = New LineDef("1pt", Drawing.Color.Black)
        RtAR.Style.GridLines.Vert = New LineDef("1pt", Drawing.Color.Black)
        ' The body table is added to Pdoc's body. The caller then runs Generate to lay it out.
        Pdoc.Body.Children.Add(RtAR)
        RtAR = Nothing
        Rt = Nothing
        ' The filter is removed so other users of the shared driver table see all records again.
        ' The active index remains DRIVER_LASTFIRST.
        SysVar.TDriverTable.ResetFilter()
        GC.Collect()
        A1C = 0
        A1ST = Nothing
        A1Count = 0
        A1DoIt = False
        A1Fdate = System.DateTime.MinValue
        A1Tdate = System.DateTime.MinValue
        A1Filter = Nothing
        Cursor.Current = Cursors.Default
    End Sub
End Class
