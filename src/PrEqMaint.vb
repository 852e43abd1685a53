' Collects a service-date range plus optional trailer unit, vendor and maintenance type, then
' builds a landscape maintenance list in the shared Pdoc and shows it for preview or printing. The
' lookup dialogs and Validating handlers fill and check the criteria boxes against TTrailerTable
' and TVendorTable, writing a description into the label beside each box. Preview and Print both
' validate the dates, lock the inputs, call PrintTrailerMaintList, generate Pdoc, show PreviewNew,
' then clear Pdoc and unlock. PrintTrailerMaintList filters TEqMaintTable, writes one or two table
' rows per record, keeps five running totals, and removes the filter before returning.
Imports C1.C1Preview
Imports C1.Win.C1Preview
Imports C1.Win.C1FlexGrid
Imports System.IO
Imports System.Drawing
Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System.Drawing.Color

Public Class PrEqMaint

    ''' <summary>
    ''' Opens the trailer lookup seeded with the current text; on OK the box takes whatever iStrData
    ''' holds, and iStrData is first set to a single space so a value left by an earlier lookup is
    ''' not picked up.
    ''' </summary>
    Private Sub LookTrailer()
        iStrData = " "
        Dim ATrailer As New LookTrl(txtTrUnitNo.Text.ToString)
        If ATrailer.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtTrUnitNo.Text = iStrData.ToString
        End If
        ATrailer.Dispose()
    End Sub

    ''' <summary>
    ''' Same pattern as LookTrailer, using the vendor lookup and iStrData to fill txtVendor only
    ''' when the dialog returns OK.
    ''' </summary>
    Private Sub LookVendor()
        iStrData = " "
        Dim AVend As New LookVend(txtVendor.Text.ToString)
        If AVend.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtVendor.Text = iStrData.ToString
        End If
        AVend.Dispose()
    End Sub

    ''' <summary>
    ''' Fills the maintenance-type combo in MTYPE_MAINTTYPE index order; it only appends, so calling
    ''' it more than once would add the types again.
    ''' </summary>
    Private Sub LoadMType()
        ' The first entry is 35 spaces, which trims to an empty string in PrintTrailerMaintList,
        ' so picking it means no maintenance-type condition, that is all types.
        CmbMaintType.Items.Add(Space(35))
        TMTypeTable.ActiveIndex = "MTYPE_MAINTTYPE"       'MaintType
        TMTypeTable.First()

        Do While Not TMTypeTable.EndOfTable
            CmbMaintType.Items.Add(GetStrData(TMTypeTable, "MaintType").ToString)
            TMTypeTable.Next()
        Loop

    End Sub

    Private Sub PrEqMaint_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Pdoc is disposed here, so this form cannot produce a report once closing has run.
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Turns Enter into Tab so Enter moves between fields; a form-level KeyDown only sees keys
    ''' typed into child controls when KeyPreview is on.
    ''' </summary>
    Private Sub PrEqMaint_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub PrEqMaint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ToolTip.SetToolTip(btnExit, "Close and Exit Print Trailer Maintenance List")
        ToolTip.SetToolTip(btnPrint, "Print Trailer Maintenance List to printer")
        ToolTip.SetToolTip(btnPreview, "Preview Trailer Maintenance List on screen")
        ToolTip.SetToolTip(C1DFromDate, "Enter From Trailer Service Date to Print From")
        ToolTip.SetToolTip(C1DToDate, "Enter To Trailer Service Date to Print to")
        ToolTip.SetToolTip(txtVendor, "Enter Vendor Code. Press F5 or Double Click to Browse Vendor Code Table. Leave Blank for ALL.")
        ToolTip.SetToolTip(txtTrUnitNo, "Enter Trailer Unit # to Print Maintenance List for. Leave Blank for All")
        ToolTip.SetToolTip(CmbMaintType, "Select Maintenance Type to Print. Leave Blank for All")

        ' Default range runs from today to 30 days ahead; both values are dates only, with no time
        ' part.
        C1DFromDate.Value = Now.Date()
        C1DToDate.Value = DateAdd(DateInterval.Day, 30, Now().Date())

        txtTrUnitNo.CharacterCasing = CharacterCasing.Upper
        txtVendor.Clear()
        txtVendor.CharacterCasing = CharacterCasing.Upper
        txtTrUnitNo.Clear()

        ' The combo must be filled before the user can pick a type, and it is only filled here.
        LoadMType()

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Dim TDFrom As DateTime
        Dim TDTo As DateTime

        ' The To date is checked before the From date, so when both are empty only the To message
        ' appears.
        If C1DToDate.ValueIsDbNull = True Then

            MsgBox("Error in To Trailer Service Date!", MsgBoxStyle.OkOnly, "TO Trailer Service Date Validation")
            Exit Sub

        ElseIf C1DFromDate.ValueIsDbNull = True Then

            MsgBox("Error in From Trailer Service Date!", MsgBoxStyle.OkOnly, "From Trailer Service Date Validation")
            Exit Sub

        End If

        TDFrom = CDate(C1DFromDate.Value)
        TDTo = CDate(C1DToDate.Value)

        ' Only the date parts are compared, so equal From and To dates pass and report a single
        ' day.
        If TDFrom.Date > TDTo.Date Then

            MsgBox("Error in Trailer Service Date Range!", MsgBoxStyle.OkOnly, "Trailer Service Date Range Validation")
            Exit Sub

        Else

            ' Inputs and buttons are disabled while the report is built so the criteria cannot
            ' change and a second run cannot start mid-way.
            Cursor.Current = Cursors.WaitCursor
            btnPrint.Enabled = False
            btnPreview.Enabled = False
            btnExit.Enabled = False
            C1DFromDate.Enabled = False
            C1DToDate.Enabled = False
            txtTrUnitNo.Enabled = False
            CmbMaintType.Enabled = False
            txtVendor.Enabled = False

            ' Builds the tables into Pdoc, Generate lays them out into pages, and the modal
            ' preview shows the result.
            PrintTrailerMaintList()
            Pdoc.Generate()
            Dim PrevDiag As New PreviewNew(Pdoc, "Print Trailer Maintenance List", False)
            PrevDiag.ShowDialog(Me)
            PrevDiag.Dispose()
            ' PrintTrailerMaintList adds a new table to Pdoc.Body each run, so without this Clear
            ' the next preview would show the old list followed by the new one.
            Pdoc.Clear()
            GC.Collect()

            Cursor.Current = Cursors.Default
            btnPrint.Enabled = True
            btnPreview.Enabled = True
            btnExit.Enabled = True
            C1DFromDate.Enabled = True
            C1DToDate.Enabled = True
            txtTrUnitNo.Enabled = True
            CmbMaintType.Enabled = True
            txtVendor.Enabled = True

            TDTo = Nothing
            TDFrom = Nothing

        End If

    End Sub

    ''' <summary>
    ''' Same validation, locking and build steps as btnPreview_Click; here PreviewNew gets True and
    ''' is shown non-modally with Show rather than ShowDialog.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim TDFrom As DateTime
        Dim TDTo As DateTime

        If C1DToDate.ValueIsDbNull = True Then

            MsgBox("Error in To Trailer Service Date!", MsgBoxStyle.OkOnly, "TO Trailer Service Date Validation")
            Exit Sub

        ElseIf C1DFromDate.ValueIsDbNull = True Then

            MsgBox("Error in From Trailer Service Date!", MsgBoxStyle.OkOnly, "From Trailer Service Date Validation")
            Exit Sub

        End If

        TDFrom = CDate(C1DFromDate.Value)
        TDTo = CDate(C1DToDate.Value)

        If TDFrom.Date > TDTo.Date Then

            MsgBox("Error in Trailer Service Date Range!", MsgBoxStyle.OkOnly, "Trailer Service Date Range Validation")
            Exit Sub

        Else

            Cursor.Current = Cursors.WaitCursor
            btnPrint.Enabled = False
            btnPreview.Enabled = False
            btnExit.Enabled = False
            C1DFromDate.Enabled = False
            C1DToDate.Enabled = False
            txtTrUnitNo.Enabled = False
            txtVendor.Enabled = False
            ' The same set of inputs as in Preview is locked here, only in a different order, and
            ' each is enabled again once the run ends.
            CmbMaintType.Enabled = False

            PrintTrailerMaintList()
            Pdoc.Generate()
            Dim PrevDiag As New PreviewNew(Pdoc, "Print Trailer Maintenance List", True)
            PrevDiag.Show(Me)
            PrevDiag.Dispose()
            Pdoc.Clear()
            GC.Collect()
            Me.Focus()

            Cursor.Current = Cursors.Default
            btnPrint.Enabled = True
            btnPreview.Enabled = True
            btnExit.Enabled = True
            C1DFromDate.Enabled = True
            C1DToDate.Enabled = True
            txtTrUnitNo.Enabled = True
            CmbMaintType.Enabled = True
            txtVendor.Enabled = True

            TDTo = Nothing
            TDFrom = Nothing

        End If
    End Sub

    Private Sub txtTrUnitNo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTrUnitNo.DoubleClick
        LookTrailer()
    End Sub

    Private Sub txtTrUnitNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTrUnitNo.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookTrailer()
        End If
    End Sub

    ''' <summary>
    ''' Checks a typed unit number against TTrailerTable; an empty box passes and means all
    ''' trailers.
    ''' </summary>
    Private Sub txtTrUnitNo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtTrUnitNo.Validating

        Dim StrTr As String = txtTrUnitNo.Text.ToString.ToUpper.Trim

        lblTrUnitNo.ResetText()
        If StrTr.ToString.Length > 0 Then
            ' Shorter codes are widened with FillInSpace to 12 characters, the same width
            ' PrintTrailerMaintList uses when it puts UNITNO in the filter.
            If StrTr.ToString.Length < 12 Then StrTr = FillInSpace(StrTr.ToString, 12)

            If TTrailerTable.Find("UNITNO:" & PrepareStr(StrTr.ToString), "TRAILER_UNITNO", False, False) = True Then
                ' On a match, the label shows model and plate number separated by two spaces.
                lblTrUnitNo.Text = (GetStrData(TTrailerTable, "Model").ToString.Trim & "  " & GetStrData(TTrailerTable, "PlateNo").ToString.Trim)
            Else
                MsgBox("Trailer Unit Number NOT on File.", MsgBoxStyle.Critical, "Trailer (Equipment) Unit Number Validation")
                ' The text is cleared and e.Cancel keeps focus in the box, so the user must enter
                ' a valid unit or leave it blank before moving on.
                txtTrUnitNo.Text = ""
                e.Cancel = True
            End If
        End If

        StrTr = Nothing

    End Sub

    ''' <summary>
    ''' Builds two tables into Pdoc: rt becomes the page header and rt2 holds column headings,
    ''' detail rows and a totals row. Relies on the date pickers holding valid dates, which both
    ''' button handlers check first.
    ''' </summary>
    Private Sub PrintTrailerMaintList()
        Dim i As Integer = 0
        Dim PrCnt As Double

        ' Elements 1 to 5 hold the amount, GST, PST, other-tax and total sums; element 0 is not
        ' used.
        Dim TotalAMount(5) As Double

        Cursor.Current = Cursors.WaitCursor

        Dim rt As New RenderTable(Pdoc)
        Dim rt2 As New RenderTable(Pdoc)

        Dim Indx As Integer = 0
        Indx = 0

        ' Landscape with 0.3 inch margins on every side gives room for the ten columns of rt2.
        Pdoc.PageLayout.PageSettings.Landscape = True
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        ' Moves to the first TSysValueTable row, which supplies the company name for the header.
        TSysValueTable.First()
        Pdoc.PageLayout.PageHeader = rt
        'column spacings
        rt.Cols(0).SizingMode = TableSizingModeEnum.Auto
        rt.Cols(1).SizingMode = TableSizingModeEnum.Auto
        rt.Cols(2).SizingMode = TableSizingModeEnum.Auto

        rt.Style.Spacing.Bottom = "2mm"
        rt.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        rt.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        rt.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right

        ' Header row 0 spans all three columns for the company name; row 1 holds date, title and
        ' page number; row 2 spans three columns for the chosen date range.
        rt.Cells(0, 0).SpanCols = 3
        rt.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        rt.Cells(0, 0).Text = (GetStrData(TSysValueTable, "Company").ToString.Trim)
        rt.Cells(0, 0).Style.FontSize = 12
        rt.Cells(0, 0).Style.FontBold = True
        rt.Cells(0, 0).Style.FontUnderline = True

        rt.Cells(1, 0).Text = "Date: " & Format(Now().Date, "MMM dd, yyyy")
        rt.Cells(1, 0).Style.FontBold = True
        rt.Cells(1, 1).Text = "TRAILER MAINTENANCE LIST"
        rt.Cells(1, 1).Style.FontBold = True
        rt.Cells(1, 1).Style.FontSize = 10
        ' [PageNo] and [PageCount] are tags that C1 fills in for each page when Pdoc is generated.
        rt.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        rt.Cells(1, 2).Style.FontBold = True

        rt.Rows(1).Style.FontSize = 10

        rt.Cells(2, 0).SpanCols = 3
        rt.Cells(2, 0).Text = "From Service Date: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & "  " & "To: " & Format(C1DToDate.Value, "MMM dd, yyyy")
        rt.Cells(2, 0).Style.FontBold = True
        rt.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        rt.Rows(2).Style.FontSize = 10

        Indx = 0

        'Column headings
        rt2.RowGroups(0, 1).PageHeader = True

        rt2.Cols(0).Width = 0.8
        rt2.Cols(1).Width = 1
        rt2.Cols(2).Width = 1.6
        rt2.Cols(3).Width = 1.1
        rt2.Cols(4).Width = 1.6
        rt2.Cols(5).Width = 0.9
        rt2.Cols(6).Width = 0.8
        rt2.Cols(7).Width = 0.8
        rt2.Cols(8).Width = 0.8
        rt2.Cols(9).Width = 1

        rt2.Cols(3).Style.TextAlignHorz = AlignHorzEnum.Right
        rt2.Cols(5).Style.TextAlignHorz = AlignHorzEnum.Right
        rt2.Cols(6).Style.TextAlignHorz = AlignHorzEnum.Right
        rt2.Cols(7).Style.TextAlignHorz = AlignHorzEnum.Right
        rt2.Cols(8).Style.TextAlignHorz = AlignHorzEnum.Right
        rt2.Cols(9).Style.TextAlignHorz = AlignHorzEnum.Right

        rt2.Cells(0, 0).Text = "UNIT #"
        rt2.Cells(0, 1).Text = "SERVICED"
        rt2.Cells(0, 2).Text = "SERVICE TYPE"
        rt2.Cells(0, 3).Text = "MILEAGE"
        rt2.Cells(0, 4).Text = "VENDOR"
        rt2.Cells(0, 5).Text = "AMOUNT"
        ' The tax column headings come from GetTaxText using the To date, so a range crossing a
        ' tax change still shows the names in force on the To date.
        rt2.Cells(0, 6).Text = GetTaxText("GST", CDate(C1DToDate.Text).Date).ToString.Trim
        rt2.Cells(0, 7).Text = GetTaxText("PST", CDate(C1DToDate.Text).Date).ToString.Trim
        rt2.Cells(0, 8).Text = "OTHER TAX"
        rt2.Cells(0, 9).Text = "TOTAL"

        rt2.Rows(0).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 8, FontStyle.Bold)
        rt2.Rows(0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        rt2.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        rt2.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

        'Detail rows, entries
        i = 1

        Dim RStr As String = ""
        Dim ATrUnitNo As String = ""
        Dim AVendor As String = ""
        Dim BString As String = ""

        Dim TDFrom As DateTime
        Dim TDTo As DateTime

        Dim Indx2 As Integer = 0

        Dim MTypeStr As String = ""

        Indx2 = 0
        For Indx2 = 1 To 5
            TotalAMount(Indx2) = 0
        Next Indx2

        'Initialization
        MTypeStr = CmbMaintType.Text.ToString.Trim
        ' Each criterion is widened with FillInSpace to a fixed width (35 for type, 12 for unit,
        ' 20 for vendor) only when non-empty, so a blank criterion stays empty and adds no
        ' condition to the filter.
        If MTypeStr.ToString.Length > 0 Then
            If MTypeStr.ToString.Length < 35 Then MTypeStr = FillInSpace(MTypeStr.ToString, 35)
        End If

        ATrUnitNo = txtTrUnitNo.Text.ToString.Trim
        If ATrUnitNo.ToString.Length > 0 Then
            If ATrUnitNo.ToString.Trim.Length < 12 Then ATrUnitNo = FillInSpace(ATrUnitNo.ToString, 12)
        End If

        AVendor = txtVendor.Text.ToString.Trim
        If AVendor.ToString.Length > 0 Then
            If AVendor.ToString.Length < 20 Then AVendor = FillInSpace(AVendor.ToString, 20)
        End If


        TDFrom = C1DFromDate.Value
        TDTo = C1DToDate.Value

        PrCnt = 0

        TEqMaintTable.ActiveIndex = "EQMAINT_UNITDATE"
        ' The filter always carries the service-date range; each non-empty criterion adds one AND
        ' clause quoted by PrepareStr. With only a unit entered, the result is the date range
        ' followed by AND UNITNO = the padded unit.
        BString = "(SERVICEDATE >= " & "'" & RetDBDateFormat(TDFrom.Date) & "' AND " & "SERVICEDATE <= " & "'" & RetDBDateFormatTime(TDTo.Date) & "')"

        If ATrUnitNo.ToString.Trim.Length > 0 Then
            BString = BString.ToString & " AND " & "UNITNO = " & PrepareStr(ATrUnitNo.ToString)
        End If

        If AVendor.ToString.Trim.Length > 0 Then
            BString = BString.ToString & " AND " & "VENDOR = " & PrepareStr(AVendor.ToString)
        End If

        If MTypeStr.ToString.Trim.Length > 0 Then
            BString = BString.ToString & " AND " & "MAINTTYPE = " & PrepareStr(MTypeStr.ToString)
        End If

        ' The filter and index stay on TEqMaintTable until ResetFilter at the end of this method,
        ' so the loop sees only matching records in EQMAINT_UNITDATE order.
        TEqMaintTable.SetFilter(BString.ToString, True)
        TEqMaintTable.First()

        Do While Not TEqMaintTable.EndOfTable()

            PrCnt = PrCnt + 1


            'Detail Lines
            rt2.Cells(i, 0).Text = (GetStrData(TEqMaintTable, "UnitNo").ToString.Trim)

            ' A record with no service date gets a blank cell rather than a formatted date.
            If TEqMaintTable.Get("ServiceDate").IsNull = True Then
                rt2.Cells(i, 1).Text = " "
            Else
                rt2.Cells(i, 1).Text = Format(TEqMaintTable.Get("ServiceDate").Value, "MMM dd, yyyy")
            End If

            rt2.Cells(i, 2).Text = (GetStrData(TEqMaintTable, "MaintType").ToString.Trim)
            ' Mileage is shown with its unit text from MileKm, for example 125,400 followed by
            ' that unit code.
            rt2.Cells(i, 3).Text = Format(GetDoubleData(TEqMaintTable, "Mileage"), "###,###,##0") & " " & GetStrData(TEqMaintTable, "MileKm").ToString.Trim
            rt2.Cells(i, 4).Text = (GetStrData(TEqMaintTable, "Vendor").ToString.Trim)
            rt2.Cells(i, 5).Text = Format(GetDoubleData(TEqMaintTable, "Amount"), "###,##0.00")
            rt2.Cells(i, 6).Text = Format(GetDoubleData(TEqMaintTable, "Gst"), "##,##0.00")
            rt2.Cells(i, 7).Text = Format(GetDoubleData(TEqMaintTable, "Pst"), "##,##0.00")
            rt2.Cells(i, 8).Text = Format(GetDoubleData(TEqMaintTable, "OtherTax"), "##,##0.00")
            rt2.Cells(i, 9).Text = Format(GetDoubleData(TEqMaintTable, "Total"), "###,##0.00")

            rt2.Rows(i).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 8, FontStyle.Bold)
            i = i + 1

            ' A non-empty description takes an extra row under the record, in the service-type
            ' column. Example: two records, the first with a description, use rows 1, 2 and 3, so
            ' the totals row lands on row 4.
            If (GetStrData(TEqMaintTable, "Descript").ToString.Trim.Length > 0) Then
                rt2.Cells(i, 2).Text = (GetStrData(TEqMaintTable, "Descript").ToString.Trim)
                rt2.Rows(i).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 8, FontStyle.Bold)
                i = i + 1
            End If

            ' Running sums read the same fields as the detail cells, so the totals match the
            ' printed column values.
            TotalAMount(1) = TotalAMount(1) + GetDoubleData(TEqMaintTable, "Amount")
            TotalAMount(2) = TotalAMount(2) + GetDoubleData(TEqMaintTable, "Gst")
            TotalAMount(3) = TotalAMount(3) + GetDoubleData(TEqMaintTable, "Pst")
            TotalAMount(4) = TotalAMount(4) + GetDoubleData(TEqMaintTable, "OtherTax")
            TotalAMount(5) = TotalAMount(5) + GetDoubleData(TEqMaintTable, "Total")

            ' Each sum is rounded to two places after every record, so a running amount of 12.3456
            ' becomes 12.35 before the next record is added.
            Indx2 = 1
            For Indx2 = 1 To 5
                TotalAMount(Indx2) = Math.Round(TotalAMount(Indx2), 2)
            Next Indx2

            TEqMaintTable.Next()

        Loop

        ' After the loop i is the first unused row, so the totals go directly below the last
        ' detail or description row; with no matching records this is row 1 and all totals are
        ' zero.
        rt2.Cells(i, 1).Text = "TOTALS"
        ' PrCnt counts records, not table rows, so description rows do not raise it.
        rt2.Cells(i, 2).Text = "RECORDS PRINTED: " & " " & Format(PrCnt, "###,###,##0")
        rt2.Cells(i, 5).Text = Format(TotalAMount(1), "$##,###,##0.00")
        rt2.Cells(i, 6).Text = Format(TotalAMount(2), "$##,###,##0.00")
        rt2.Cells(i, 7).Text = Format(TotalAMount(3), "$##,###,##0.00")
        rt2.Cells(i, 8).Text = Format(TotalAMount(4), "$##,###,##0.00")
        rt2.Cells(i, 9).Text = Format(TotalAMount(5), "$##,###,##0.00")


        rt2.Rows(i).Style.Font = New System.Drawing.Font("Times New Roman", 8, FontStyle.Bold)

        ' Font size, padding, borders and grid lines are set after all rows exist and apply to the
        ' whole table.
        rt2.CellStyle.FontSize = 8
        rt2.CellStyle.Padding.All = "1mm"

        'borders
        rt2.Style.Borders.All = New LineDef("1pt", Color.Black)

        'gridlines
        rt2.Style.GridLines.All = New LineDef("1pt", Color.Black)

        'horz + vert gridlines

        rt2.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
        rt2.Style.GridLines.Vert = New LineDef("1pt", Color.Black)

        ' Adding rt2 to the body is the step that puts the list in the document; rt is already
        ' attached as the page header.
        Pdoc.Body.Children.Add(rt2)

        rt2 = Nothing
        rt = Nothing


        'Initialization, cleanup
        PrCnt = 0
        i = 0
        TDFrom = Nothing
        TDTo = Nothing
        BString = Nothing
        TotalAMount = Nothing

        TDFrom = Nothing
        TDTo = Nothing

        MTypeStr = Nothing
        ATrUnitNo = Nothing
        AVendor = Nothing
        BString = Nothing

        Indx2 = 0

        ' Removes the filter so later use of TEqMaintTable sees the whole table; this must come
        ' after the loop has read every record.
        TEqMaintTable.ResetFilter()

        GC.Collect()
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub txtVendor_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVendor.DoubleClick
        LookVendor()
    End Sub

    Private Sub txtVendor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVendor.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookVendor()
        End If
    End Sub

    ''' <summary>
    ''' Checks a typed vendor code against TVendorTable after widening it to 20 characters; an empty
    ''' box passes and means all vendors.
    ''' </summary>
    Private Sub txtVendor_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVendor.Validating

        Dim StrV As String = txtVendor.Text.ToString.Trim

        lblVendor.ResetText()
        If StrV.ToString.Length > 0 Then
            If StrV.ToString.Length < 20 Then StrV = FillInSpace(StrV.ToString, 20)

            If TVendorTable.Find("VENDOR:" & PrepareStr(StrV.ToString), "VENDOR_VENDOR", False, False) = False Then
                ' Unlike the trailer check, e.Cancel is not set, so after the message the box is
                ' emptied and focus may move on, which then prints all vendors.
                MsgBox("Vendor Code NOT on file!", MsgBoxStyle.Critical, "Vendor Code Validation")
                txtVendor.Text = ""
            Else
                ' On a match the label shows the vendor name.
                lblVendor.Text = GetStrData(TVendorTable, "Name").ToString.Trim
            End If
        End If

        StrV = Nothing

    End Sub

End Class
