' Builds a landscape list of trucks whose insurance expiry (INSTO) falls within a user-chosen date
' range, then shows it on screen or sends it to print. Both buttons check the dates and lock the
' form. They then call PrintTrExpList to fill the shared print document Pdoc, generate it, hand it
' to a PreviewNew window, clear Pdoc and unlock the form. PrintTrExpList reads the shared SysVar
' truck table through a temporary filter and removes that filter before it returns. Pdoc lives as
' long as the form and is disposed when the form closes.
Imports C1
Imports C1.Win.C1FlexGrid
Imports C1.C1Report
Imports C1.Win.C1Input
Imports C1.Win.C1Sizer

Public Class PrTrInsExp

    ''' <summary>
    ''' Pdoc is reused by every preview and print, so it is disposed only here, once the form is
    ''' going away.
    ''' </summary>
    Private Sub PrTrInsExp_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Pdoc.Dispose()
        GC.Collect()

    End Sub

    ''' <summary>
    ''' Enter is swallowed and replayed as Tab, so pressing Enter in a date box moves focus to the
    ''' next control instead of triggering a button.
    ''' </summary>
    Private Sub PrTrInsExp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If

    End Sub

    Private Sub PrTrInsExp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ToolTip.SetToolTip(btnExit, "Close and Exit Print Truck Insurance Expiry List")
        ToolTip.SetToolTip(btnPrint, "Print Truck Insurance Expiry list to printer")
        ToolTip.SetToolTip(btnPreview, "Preview Truck Insurance Expiry list on screen")
        ToolTip.SetToolTip(C1DFromDate, "Enter From Truck Insurance Expiry Date to Print From")
        ToolTip.SetToolTip(C1DToDate, "Enter To Truck Insurance Expiry Date to Print to")

        ' The default range runs from today to 30 days ahead. With no edits, the list covers
        ' insurance that expires within the next month.
        C1DFromDate.Value = Now.Date()
        C1DToDate.Value = DateAdd(DateInterval.Day, 30, Now.Date)

        Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Validates the range, then builds, generates and shows the report in a modal window. The form
    ''' stays locked until that window closes.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Dim IPFTD As New DateTime
        Dim IPTTD As New DateTime
        Dim PopMsg As PreviewNew

        ' The two null checks come before the DateTime assignments below, because a null control
        ' value cannot be converted to a DateTime.
        If (C1DToDate.ValueIsDbNull = True) Then
            MsgBox("Error in To Truck Insurance Expiry Date!", MsgBoxStyle.OkOnly, "TO Truck Insurance Expiry Date Validation")
            Exit Sub
        End If

        If (C1DFromDate.ValueIsDbNull = True) Then
            MsgBox("Error in From Truck Insurance Expiry Date!", MsgBoxStyle.OkOnly, "From Truck Insurance Expiry Date Validation")
            Exit Sub
        End If


        IPFTD = C1DFromDate.Value
        IPTTD = C1DToDate.Value

        ' Only the date parts are compared, so a from-date later in the day than the to-date still
        ' passes when both fall on the same day.
        If (DateTime.Compare(IPFTD.Date, IPTTD.Date) > 0) Then
            MsgBox("Error in Truck Insurance Expiry Date Range!", MsgBoxStyle.OkOnly, "Truck Insurance Expiry Date Range Validation")
            IPTTD = Nothing
            IPFTD = Nothing
            Exit Sub
        Else
            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            ' All inputs and buttons are disabled while the document is built and shown, so a
            ' second click cannot start another build on the same Pdoc.
            btnPrint.Enabled = False
            btnPreview.Enabled = False
            btnExit.Enabled = False

            C1DFromDate.Enabled = False
            C1DToDate.Enabled = False

            ' The order matters. PrintTrExpList fills Pdoc's header and body, and Generate then
            ' lays out those contents into pages before the preview window receives Pdoc.
            Call PrintTrExpList()

            Pdoc.Generate()

            PopMsg = New PreviewNew(Pdoc, "Print Truck Insurance Expiry List", False)

            PopMsg.ShowDialog(Me)
            PopMsg.Dispose()
            ' PrintTrExpList adds a new table to Pdoc.Body on every call, so Pdoc is cleared
            ' afterwards. Without this, the next preview would repeat the earlier tables.
            Pdoc.Clear()
            GC.Collect()

            Cursor.Current = System.Windows.Forms.Cursors.Default

            btnPrint.Enabled = True
            btnPreview.Enabled = True
            btnExit.Enabled = True

            C1DFromDate.Enabled = True
            C1DToDate.Enabled = True

            IPTTD = Nothing
            IPFTD = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Same checks and build sequence as btnPreview_Click, but the window gets True as its third
    ''' argument and is opened with Show, not ShowDialog.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim IPFTD As New DateTime
        Dim IPTTD As New DateTime
        Dim PopMsg As PreviewNew

        If (C1DToDate.ValueIsDbNull = True) Then
            MsgBox("Error in To Truck Insurance Expiry Date!", MsgBoxStyle.OkOnly, "TO Truck Insurance Expiry Date Validation")
            Exit Sub
        End If

        If (C1DFromDate.ValueIsDbNull = True) Then
            MsgBox("Error in From Truck Insurance Expiry Date!", MsgBoxStyle.OkOnly, "From Truck Insurance Expiry Date Validation")
            Exit Sub
        End If


        IPFTD = C1DFromDate.Value
        IPTTD = C1DToDate.Value

        If (DateTime.Compare(IPFTD.Date, IPTTD.Date) > 0) Then
            MsgBox("Error in Truck Insurance Expiry Date Range!", MsgBoxStyle.OkOnly, "Truck Insurance Expiry Date Range Validation")
            IPTTD = Nothing
            IPFTD = Nothing
            Exit Sub
        Else
            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            btnPrint.Enabled = False
            btnPreview.Enabled = False
            btnExit.Enabled = False

            C1DFromDate.Enabled = False
            C1DToDate.Enabled = False

            Call PrintTrExpList()

            Pdoc.Generate()

            PopMsg = New PreviewNew(Pdoc, "Print Truck Insurance Expiry List", True)

            PopMsg.Show(Me)
            PopMsg.Dispose()
            Pdoc.Clear()
            GC.Collect()
            ' Focus is returned to this form after the print window is handled, before the
            ' controls are re-enabled.
            Me.Focus()

            Cursor.Current = System.Windows.Forms.Cursors.Default

            btnPrint.Enabled = True
            btnPreview.Enabled = True
            btnExit.Enabled = True

            C1DFromDate.Enabled = True
            C1DToDate.Enabled = True

            IPTTD = Nothing
            IPFTD = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Fills Pdoc with a three-row page header and a ten-column truck table, with one data row per
    ''' truck in the range and a closing total row.
    ''' </summary>
    Private Sub PrintTrExpList()
        Dim IPIntNo As Integer = 0
        Dim IPCntRec As Double = 0

        Cursor.Current = Cursors.WaitCursor

        Dim rr As New C1.C1Preview.RenderTable(Pdoc)
        Dim rtObj As New C1.C1Preview.RenderTable(Pdoc)

        Pdoc.PageLayout.PageSettings.Landscape = True
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        ' The company name below is read from the current record, so the system table is
        ' positioned on its first record first.
        SysVar.TSysValueTable.First()

        ' This table becomes the page header, so its three rows repeat on every page.
        Pdoc.PageLayout.PageHeader = rr

        rr.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        rr.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        rr.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        rr.Style.Spacing.Bottom = "2mm"
        rr.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        rr.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        rr.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right

        ' Row 0 spans all three header columns so that the company name centres across the full
        ' page width.
        rr.Cells(0, 0).SpanCols = 3
        rr.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        rr.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        rr.Cells(0, 0).Style.FontSize = 12
        rr.Cells(0, 0).Style.FontBold = True
        rr.Cells(0, 0).Style.FontUnderline = True
        rr.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        rr.Cells(1, 0).Style.FontBold = True
        rr.Cells(1, 1).Text = "TRUCK INSURANCE EXPIRY LIST"
        rr.Cells(1, 1).Style.FontBold = True
        rr.Cells(1, 1).Style.FontSize = 10
        ' [PageNo] and [PageCount] are left as tags for the preview library to fill in per page
        ' when the document is laid out.
        rr.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        rr.Cells(1, 2).Style.FontBold = True
        rr.Rows(1).Style.FontSize = 10

        rr.Cells(2, 0).SpanCols = 3
        rr.Cells(2, 0).Text = "From Insurance Expiry Date: " + Format(C1DFromDate.Value, "MMM dd, yyyy") + "  To: " + Format(C1DToDate.Value, "MMM dd, yyyy")
        rr.Cells(2, 0).Style.FontBold = True
        rr.Cells(2, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center

        rr.Rows(2).Style.FontSize = 10

        IPIntNo = 0

        ' Marks table row 0 as a header, so the column titles repeat at the top of each page the
        ' table runs onto.
        rtObj.RowGroups(0, 1).PageHeader = True

        rtObj.Cols(0).Width = 1
        rtObj.Cols(1).Width = 1.4
        rtObj.Cols(2).Width = 1.3
        rtObj.Cols(3).Width = 1.5
        rtObj.Cols(4).Width = 1.2
        rtObj.Cols(5).Width = 0.5
        rtObj.Cols(6).Width = 0.9
        rtObj.Cols(7).Width = 0.9
        rtObj.Cols(8).Width = 1
        rtObj.Cols(9).Width = 0.9


        rtObj.Cells(0, 0).Text = "UNIT #"
        rtObj.Cells(0, 1).Text = "MODEL"
        rtObj.Cells(0, 2).Text = "MAKE"
        rtObj.Cells(0, 3).Text = "VIN"
        rtObj.Cells(0, 4).Text = "REGISTRATION #"
        rtObj.Cells(0, 5).Text = "YEAR"
        rtObj.Cells(0, 6).Text = "INS. FROM"
        rtObj.Cells(0, 7).Text = "INS. EXPIRY"
        rtObj.Cells(0, 8).Text = "PLATE #"
        rtObj.Cells(0, 9).Text = "SAFETY EXPIRY"

        rtObj.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        rtObj.Rows(0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        rtObj.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        rtObj.Rows(0).Style.BackColor = System.Drawing.Color.FromArgb(225, 225, 225)

        ' Row 0 holds the titles, so data rows start at index 1. After the loop, IPIntNo points at
        ' the first unused row.
        IPIntNo = 1

        Dim TBFD As New DateTime
        Dim TBTD As New DateTime

        Dim strFilter As String

        TBFD = C1DFromDate.Value
        TBTD = C1DToDate.Value

        ' This is an inclusive range on INSTO. The lower bound uses SysFunc.RetDBDateFormat and
        ' the upper bound uses SysFunc.RetDBDateFormatTime, each applied to the chosen date with
        ' its time removed.
        strFilter = "(INSTO >= '" + SysFunc.RetDBDateFormat(TBFD.Date) + "' AND INSTO <= '" + SysFunc.RetDBDateFormatTime(TBTD.Date) + "')"

        IPCntRec = 0

        ' The active index is set before the filter and before First, so the loop walks the
        ' filtered trucks in TRUCK_UNITNO index order.
        SysVar.TTruckTable.ActiveIndex = "TRUCK_UNITNO"
        SysVar.TTruckTable.SetFilter(strFilter.ToString, True)
        SysVar.TTruckTable.First()

        Do While Not SysVar.TTruckTable.EndOfTable

            IPCntRec = IPCntRec + 1

            rtObj.Cells(IPIntNo, 0).Text() = DBFOpen.GetStrData(SysVar.TTruckTable, "UniTno").ToString.Trim
            rtObj.Cells(IPIntNo, 1).Text() = DBFOpen.GetStrData(SysVar.TTruckTable, "Model").ToString.Trim
            rtObj.Cells(IPIntNo, 2).Text() = DBFOpen.GetStrData(SysVar.TTruckTable, "Make").ToString.Trim
            rtObj.Cells(IPIntNo, 3).Text() = DBFOpen.GetStrData(SysVar.TTruckTable, "Vin").ToString.Trim
            rtObj.Cells(IPIntNo, 4).Text() = DBFOpen.GetStrData(SysVar.TTruckTable, "RegNo").ToString.Trim
            ' ModelYear is read as a number and turned into text, unlike the trimmed string fields
            ' around it.
            rtObj.Cells(IPIntNo, 5).Text() = CStr(DBFOpen.GetInt32Data(SysVar.TTruckTable, "ModelYear"))
            ' Empty date fields are written as a single space rather than formatted. Each of the
            ' three date columns uses the same null check.
            If (SysVar.TTruckTable.Get("InsFrom").IsNull) Then
                rtObj.Cells(IPIntNo, 6).Text() = " "
            Else
                rtObj.Cells(IPIntNo, 6).Text() = Format(SysVar.TTruckTable.Get("InsFrom").Value, "MMM dd, yyyy")
            End If
            If (SysVar.TTruckTable.Get("InsTo").IsNull) Then
                rtObj.Cells(IPIntNo, 7).Text() = " "
            Else
                rtObj.Cells(IPIntNo, 7).Text() = Format(SysVar.TTruckTable.Get("InsTo").Value, "MMM dd, yyyy")
            End If
            rtObj.Cells(IPIntNo, 8).Text() = DBFOpen.GetStrData(SysVar.TTruckTable, "PlateNo").ToString.Trim
            If (SysVar.TTruckTable.Get("SafetyTo").IsNull) Then
                rtObj.Cells(IPIntNo, 9).Text() = " "
            Else
                rtObj.Cells(IPIntNo, 9).Text() = Format(SysVar.TTruckTable.Get("SafetyTo").Value, "MMM dd, yyyy")
            End If

            rtObj.Rows(IPIntNo).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

            IPIntNo = IPIntNo + 1

            SysVar.TTruckTable.Next()
        Loop


        ' The total row sits just after the last data row. For example, with 3 trucks the data
        ' fills rows 1–3 and the total goes in row 4, showing "3". A count of 1234 would show as
        ' "1,234".
        rtObj.Cells(IPIntNo, 0).SpanCols = 10
        rtObj.Cells(IPIntNo, 0).Text = "TOTAL TRUCKS INSURANCE EXPIRES IN THIS PERIOD:  " & Format(IPCntRec, "###,###,##0")
        rtObj.Rows(IPIntNo).Style.Font = New Font("TIMES NEW ROMAN", 10, FontStyle.Bold)

        ' Cell style, borders and grid lines are set after all rows exist and apply to the whole
        ' table. The explicit row fonts set in the loop still take the place of the size 9 here.
        rtObj.CellStyle.FontSize = 9
        rtObj.CellStyle.Padding.All = "1mm"

        rtObj.Style.Borders.All = New C1.C1Preview.LineDef(CType("1pt", C1.C1Preview.Unit), System.Drawing.Color.Black)
        rtObj.Style.GridLines.All = New C1.C1Preview.LineDef(CType("1pt", C1.C1Preview.Unit), System.Drawing.Color.Black)
        rtObj.Style.GridLines.Horz = New C1.C1Preview.LineDef(CType("1pt", C1.C1Preview.Unit), System.Drawing.Color.Black)
        rtObj.Style.GridLines.Vert = New C1.C1Preview.LineDef(CType("1pt", C1.C1Preview.Unit), System.Drawing.Color.Black)

        ' Adding the table to Pdoc.Body is what puts it in the document. The local references
        ' below are dropped only after that.
        Pdoc.Body.Children.Add(rtObj)

        rtObj = Nothing
        rr = Nothing

        ' The filter on the shared truck table is removed here, so later users of
        ' SysVar.TTruckTable see every record again.
        SysVar.TTruckTable.ResetFilter()

        IPIntNo = 0
        IPCntRec = 0

        TBFD = Nothing
        TBTD = Nothing
        strFilter = Nothing
        GC.Collect()
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
End Class
