''' <summary>
''' A form for listing trucks whose safety expiry date falls in a date range the user picks. Both
''' button handlers check the two dates, lock the controls and call PrintTrSafetyList to fill the
''' shared Pdoc document. They then generate Pdoc, pass it to a PreviewNew dialog and clear it for
''' the next run. Preview passes False as the dialog's third argument and shows it modally. Print
''' passes True and shows it modelessly. PrintTrSafetyList filters TTruckTable to the range and
''' removes the filter again before it returns, and closing the form disposes Pdoc.
''' </summary>
Public Class PrTrSafety
    Inherits System.Windows.Forms.Form

    Private Sub PrTrSafety_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Pdoc is shared by both button handlers for the form's whole life, so it is released only
        ' here when the form closes.
        Pdoc.Dispose()
        'Clean up (probably unnecessary)
        GC.Collect()
    End Sub
    Private Sub PrTrSafety_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter is swallowed and replayed as a Tab keystroke, so pressing Enter in a date box
        ' moves focus to the next control.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub
    Private Sub PrTrSafety_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Set up the ToolTip text for the Object.
        ToolTip.SetToolTip(Me.btnExit, "Close and Exit Print Truck Safety Expiry List")
        ToolTip.SetToolTip(Me.btnPrint, "Print Truck Safety Expiry list to Printer")
        ToolTip.SetToolTip(Me.btnPreview, "Preview Truck Safety Expiry list on screen")
        ToolTip.SetToolTip(Me.C1DFromDate, "Enter From Truck Safety Expiry Date to Print From")
        ToolTip.SetToolTip(Me.C1DToDate, "Enter To Truck Safety Expiry Date to Print to")
        ' The default range runs from today to 30 days later, so day 0 through day 30 inclusive is
        ' filled in when the form opens.
        C1DFromDate.Value = Now.Date
        C1DToDate.Value = DateAdd(DateInterval.Day, 30, Now.Date)
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    Private Sub btnPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Dim FromDate As DateTime
        Dim ToDate As DateTime
        ' The To date is checked before the From date, so if both are empty only the To message
        ' appears.
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Truck Safety Expiry Date!", MsgBoxStyle.OkOnly, "TO Truck Safety Expiry Date Validation")
            Return
        End If
        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Truck Safety Expiry Date!", MsgBoxStyle.OkOnly, "From Truck Safety Expiry Date Validation")
            Return
        End If
        FromDate = CDate(C1DFromDate.Value)
        ToDate = CDate(C1DToDate.Value)
        ' Only the date parts are compared, so equal From and To dates are accepted and give a
        ' one-day range.
        If FromDate.Date > ToDate.Date Then
            MsgBox("Error in Truck Safety Expiry Date Range!", MsgBoxStyle.OkOnly, "Truck Safety Expiry Date Range Validation")
            ToDate = Nothing
            FromDate = Nothing
            Exit Sub
        End If
        ' The buttons and date boxes stay disabled while Pdoc is built and shown, so neither
        ' handler can start a second build into the same document.
        Cursor.Current = Cursors.WaitCursor
        btnPrint.Enabled = False
        btnPreview.Enabled = False
        btnExit.Enabled = False
        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False
        ' The order matters: the list is built into Pdoc, then Generate lays out the pages, then
        ' the dialog shows them, and Clear empties Pdoc so the next run starts fresh.
        Call PrintTrSafetyList()
        Pdoc.Generate()
        Dim PreviewNew_dialog As PreviewNew = New PreviewNew(Pdoc, "Print Truck Safety Expiry List", False)
        ' ShowDialog blocks until the preview is closed, so Dispose and Pdoc.Clear run only after
        ' the user is done with it.
        PreviewNew_dialog.ShowDialog(Me)
        PreviewNew_dialog.Dispose()
        Pdoc.Clear()
        'Clean up (probably unnecessary)
        GC.Collect()
        Cursor.Current = Cursors.Default
        btnPrint.Enabled = True
        btnPreview.Enabled = True
        btnExit.Enabled = True
        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True
        ToDate = Nothing
        FromDate = Nothing
    End Sub
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim FromDate As DateTime
        Dim ToDate As DateTime
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Truck Safety Expiry Date!", MsgBoxStyle.OkOnly, "TO Truck Safety Expiry Date Validation")
            Return
        End If
        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Truck Safety Expiry Date!", MsgBoxStyle.OkOnly, "From Truck Safety Expiry Date Validation")
            Return
        End If
        FromDate = CDate(C1DFromDate.Value)
        ToDate = CDate(C1DToDate.Value)
        If FromDate.Date > ToDate.Date Then
            MsgBox("Error in Truck Safety Expiry Date Range!", MsgBoxStyle.OkOnly, "Truck Safety Expiry Date Range Validation")
            ToDate = Nothing
            FromDate = Nothing
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        btnPrint.Enabled = False
        btnPreview.Enabled = False
        btnExit.Enabled = False
        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False
        Call PrintTrSafetyList()
        Pdoc.Generate()
        Dim PreviewNew_dialog As PreviewNew = New PreviewNew(Pdoc, "Print Truck Safety Expiry List", True)
        ' Show returns without waiting for the dialog to close, so the Dispose, Clear and
        ' re-enable steps below run straight after it appears.
        PreviewNew_dialog.Show(Me)
        PreviewNew_dialog.Dispose()
        Pdoc.Clear()
        'Clean up (probably unnecessary)
        GC.Collect()
        Me.Focus()
        Cursor.Current = Cursors.Default
        btnPrint.Enabled = True
        btnPreview.Enabled = True
        btnExit.Enabled = True
        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True
        ToDate = Nothing
        FromDate = Nothing
    End Sub
    ''' <summary>
    ''' Builds the whole report into Pdoc: a page header table and a body table of matching trucks
    ''' with a total row. It reads the date boxes with CDate, so callers must have checked them for
    ''' null and order first.
    ''' </summary>
    Private Sub PrintTrSafetyList()
        Dim RowNbr As Integer = 0
        Dim DCount As Double = 0.0
        Cursor.Current = Cursors.WaitCursor
        Dim tt As New C1.C1Preview.RenderTable(Pdoc)
        Dim tTable1 As New C1.C1Preview.RenderTable(Pdoc)
        ' Landscape with 0.3 inch margins on every side; the ten body column widths set below add
        ' up to 10.6.
        Pdoc.PageLayout.PageSettings.Landscape = True
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"
        ' Moves TSysValueTable to its first record, which is where the Company value for the
        ' header is read from.
        TSysValueTable.First()
        ' The header table tt is repeated on every page. Row 0 holds the company name across all
        ' three columns, row 1 the print date, title and page count, and row 2 the chosen range.
        Pdoc.PageLayout.PageHeader = tt
        tt.Cols(0).SizingMode = CType(2, C1.C1Preview.TableSizingModeEnum)
        tt.Cols(1).SizingMode = CType(2, C1.C1Preview.TableSizingModeEnum)
        tt.Cols(2).SizingMode = CType(2, C1.C1Preview.TableSizingModeEnum)
        tt.Style.Spacing.Bottom = "2mm"
        tt.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        tt.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        tt.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        tt.Cells(0, 0).SpanCols = 3 'merge the first three cells
        tt.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        tt.Cells(0, 0).Text = GetStrData(TSysValueTable, "Company").ToString.Trim
        tt.Cells(0, 0).Style.FontSize = 12
        tt.Cells(0, 0).Style.FontBold = True
        tt.Cells(0, 0).Style.FontUnderline = True
        '
        tt.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        tt.Cells(1, 0).Style.FontBold = True
        '
        tt.Cells(1, 1).Text = "TRUCK SAFETY EXPIRY LIST"
        tt.Cells(1, 1).Style.FontBold = True
        tt.Cells(1, 1).Style.FontSize = 10
        '
        tt.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        tt.Cells(1, 2).Style.FontBold = True
        tt.Rows(1).Style.FontSize = 10
        '
        tt.Cells(2, 0).SpanCols = 3 'merge the first three cells
        tt.Cells(2, 0).Text = "From Safety Expiry Date: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & "  To: " & Format(C1DToDate.Value, "MMM dd, yyyy")
        tt.Cells(2, 0).Style.FontBold = True
        tt.Cells(2, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        tt.Rows(2).Style.FontSize = 10

        'Now the Layout table
        RowNbr = 0
        ' Marks row 0 of the body table as a header row, so the column titles repeat when the
        ' table breaks across pages.
        tTable1.RowGroups(0, 1).PageHeader = True
        tTable1.Cols(0).Width = 1.0
        tTable1.Cols(1).Width = 1.4
        tTable1.Cols(2).Width = 1.3
        tTable1.Cols(3).Width = 1.5
        tTable1.Cols(4).Width = 1.2
        tTable1.Cols(5).Width = 0.5
        tTable1.Cols(6).Width = 0.9
        tTable1.Cols(7).Width = 0.9
        tTable1.Cols(8).Width = 1.0
        tTable1.Cols(9).Width = 0.9
        tTable1.Cells(RowNbr, 0).Text = "UNIT #"
        tTable1.Cells(RowNbr, 1).Text = "MAKE"
        tTable1.Cells(RowNbr, 2).Text = "MODEL"
        tTable1.Cells(RowNbr, 3).Text = "VIN"
        tTable1.Cells(RowNbr, 4).Text = "REGISTRATION #"
        tTable1.Cells(RowNbr, 5).Text = "YEAR"
        tTable1.Cells(RowNbr, 6).Text = "INS. FROM"
        tTable1.Cells(RowNbr, 7).Text = "INS. EXPIRY"
        tTable1.Cells(RowNbr, 8).Text = "PLATE #"
        tTable1.Cells(RowNbr, 9).Text = "SAFETY EXPIRY"
        tTable1.Rows(RowNbr).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        tTable1.Rows(RowNbr).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        tTable1.Rows(RowNbr).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        tTable1.Rows(RowNbr).Style.BackColor = Drawing.Color.FromArgb(225, 225, 225)
        RowNbr = 1
        Dim FromDate As DateTime = CDate(C1DFromDate.Value)
        Dim ToDate As DateTime = CDate(C1DToDate.Value)
        ' Both bounds use inclusive comparisons, so a truck whose SAFETYTO equals the From date is
        ' listed. The lower bound uses RetDBDateFormat and the upper bound uses
        ' RetDBDateFormatTime.
        Dim WhereDate As String = "(SAFETYTO >= '" & RetDBDateFormat(FromDate.Date) & "' AND SAFETYTO <= '" & RetDBDateFormatTime(ToDate.Date) & "')"
        DCount = 0.0
        ' The TRUCK_UNITNO index is selected before the filter is applied and before moving to the
        ' first record.
        TTruckTable.ActiveIndex = "TRUCK_UNITNO"
        TTruckTable.SetFilter(WhereDate.ToString, True)
        '
        TTruckTable.First()
        'Loop through the entire table
        While Not TTruckTable.EndOfTable
            ' Data rows start at 1 because row 0 holds the column titles, and each filtered record
            ' adds one row and one to DCount.
            tTable1.Cells(RowNbr, 0).Text = GetStrData(TTruckTable, "UniTno").ToString.Trim
            tTable1.Cells(RowNbr, 1).Text = GetStrData(TTruckTable, "Make").ToString.Trim
            tTable1.Cells(RowNbr, 2).Text = GetStrData(TTruckTable, "Model").ToString.Trim
            tTable1.Cells(RowNbr, 3).Text = GetStrData(TTruckTable, "Vin").ToString.Trim
            tTable1.Cells(RowNbr, 4).Text = GetStrData(TTruckTable, "RegNo").ToString.Trim
            tTable1.Cells(RowNbr, 5).Text = CStr(GetInt32Data(TTruckTable, "ModelYear"))
            ' Empty date fields print a single space instead of a formatted date.
            If TTruckTable.Get("InsFrom").IsNull Then
                tTable1.Cells(RowNbr, 6).Text = " "
            Else
                tTable1.Cells(RowNbr, 6).Text = Format(TTruckTable.Get("InsFrom").Value, "MMM dd, yyyy")
            End If
            If TTruckTable.Get("InsTo").IsNull Then
                tTable1.Cells(RowNbr, 7).Text = " "
            Else
                tTable1.Cells(RowNbr, 7).Text = Format(TTruckTable.Get("InsTo").Value, "MMM dd, yyyy")
            End If
            tTable1.Cells(RowNbr, 8).Text = GetStrData(TTruckTable, "PlateNo").ToString.Trim
            If TTruckTable.Get("SafetyTo").IsNull Then
                tTable1.Cells(RowNbr, 9).Text = " "
            Else
                tTable1.Cells(RowNbr, 9).Text = Format(TTruckTable.Get("SafetyTo").Value, "MMM dd, yyyy")
            End If
            tTable1.Rows(RowNbr).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
            DCount += 1
            RowNbr += 1
            TTruckTable.Next()
        End While
        ' After the loop RowNbr points one past the last truck row, so the total goes on a new row
        ' spanning all ten columns. With no matches it lands on row 1 and shows 0. The format
        ' turns 1234 into "1,234".
        tTable1.Cells(RowNbr, 0).SpanCols = 10
        tTable1.Cells(RowNbr, 0).Text = "TOTAL TRUCKS SAFETY EXPIRES IN THIS PERIOD:  " & Format(DCount, "###,###,##0")
        tTable1.Rows(RowNbr).Style.Font = New Font("TIMES NEW ROMAN", 10, FontStyle.Bold)
        'Now format the Layout table
        tTable1.CellStyle.FontSize = 9
        tTable1.CellStyle.Padding.All = "1mm"
        tTable1.Style.Borders.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        tTable1.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        tTable1.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", Color.Black)
        tTable1.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", Color.Black)
        Pdoc.Body.Children.Add(tTable1)
        tTable1 = Nothing
        tt = Nothing
        DCount = 0.0
        RowNbr = 0
        FromDate = Nothing
        ToDate = Nothing
        WhereDate = Nothing
        ' The date filter is removed only after the loop has read every row, so later use of
        ' TTruckTable sees the full table again.
        TTruckTable.ResetFilter()
        GC.Collect()
        ' The cursor is left as WaitCursor here, and each button handler sets it back to Default
        ' after the dialog step.
        Cursor.Current = Cursors.WaitCursor
    End Sub
End Class
