' Lets the user pick a licence expiry date range and an active-only option, then builds a
' landscape list of drivers whose licence expires in that range, ending with a count. The Preview
' and Print handlers both validate the dates and lock the inputs. They then call PrintDrvLicExp to
' fill the form's Pdoc document from the filtered driver table, generate it and hand it to
' PreviewNew, then clear it and unlock the inputs. Pdoc is the state shared between runs: each run
' adds one body table, and the Clear after display makes the next run start empty. Closing the
' form disposes Pdoc.
Option Strict Off
Option Explicit On

#Region "Imports"
Imports System
Imports VB = Microsoft.VisualBasic
Imports C1.C1Preview
Imports C1.C1Report
Imports System.ComponentModel.Design
#End Region

Public Class PrDrvLicExp
    'PrDrvLicExp : Print Driver Licence Expiry

    Private Sub PrDrvLicExp_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Pdoc is reused by every Preview and Print run, so it is released only here when the form
        ' goes away.
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    Private Sub PrDrvLicExp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter acts like Tab, moving focus to the next control; marking the key handled stops the
        ' focused control from also processing Enter.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub PrDrvLicExp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'PrDrvLicExp_Load : Form Load

        ToolTip.SetToolTip(btnExit, "Close and Exit Print Driver Licence Expiry List")
        ToolTip.SetToolTip(btnPrint, "Print Driver Licence Expiry List to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Driver Licence Expiry List on screen")
        ToolTip.SetToolTip(ChkActive, "Check for Active drivers only. Remove check for all.")
        ToolTip.SetToolTip(C1DFromDate, "Enter From Licence Expiry Date to Print From")
        ToolTip.SetToolTip(C1DToDate, "Enter To Licence Expiry Date to Print to")

        ' Default range starts today and runs 30 days ahead, so the first preview shows licences
        ' expiring within the next month.
        C1DFromDate.Value = VB.Now().Date
        C1DToDate.Value = DateAdd(DateInterval.Day, 30, VB.Now().Date)

        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Fills Pdoc with a page header table (rh) and a body table (rt) listing the matching drivers.
    ''' It does not generate or show the document; the caller must call Pdoc.Generate afterwards and
    ''' Pdoc.Clear when done. Assumes both date pickers hold values, which the button handlers check
    ''' first.
    ''' </summary>
    Private Sub PrintDrvLicExp()
        'PrintDrvLicExp : Print Driver Licence Expiry List
        Dim iRowCnt As Integer = 0
        Dim sAddr As String = ""
        Dim dNumOfDrivers As Double = 0
        Dim bGetRec As Boolean = False
        Dim sSqlString As String
        Dim dFromDate As DateTime
        Dim dToDate As DateTime

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim rh As New RenderTable(Pdoc)
        Dim rt As New RenderTable(Pdoc)

        iRowCnt = 0

        'setup page layout and margins
        Pdoc.PageLayout.PageSettings.Landscape = True
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        ' Positions the system values table on its first record so the Company field read for the
        ' header comes from that record.
        SysVar.TSysValueTable.First()

        ' Assigning rh as the page header repeats these three rows (company, date/title/page, date
        ' range) at the top of every page.
        Pdoc.PageLayout.PageHeader = rh
        rh.Cols(0).SizingMode = CType(2, TableSizingModeEnum)
        rh.Cols(1).SizingMode = CType(2, TableSizingModeEnum)
        rh.Cols(2).SizingMode = CType(2, TableSizingModeEnum)
        rh.Style.Spacing.Bottom = "2mm"

        rh.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        rh.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        rh.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right

        rh.Cells(0, 0).SpanCols = 3
        rh.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        rh.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString().Trim()
        rh.Cells(0, 0).Style.FontSize = 12
        rh.Cells(0, 0).Style.FontBold = True
        rh.Cells(0, 0).Style.FontUnderline = True

        rh.Cells(1, 0).Text = "Date: " & Format(VB.Now().Date, "MMM dd, yyyy")
        rh.Cells(1, 0).Style.FontBold = True
        rh.Cells(1, 1).Text = "Driver Licence Expiry List"
        rh.Cells(1, 1).Style.FontBold = True
        rh.Cells(1, 1).Style.FontSize = 12
        ' [PageNo] and [PageCount] are tags that the preview library replaces with the page number
        ' and total when the document is generated.
        rh.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        rh.Cells(1, 2).Style.FontBold = True
        rh.Rows(1).Style.FontSize = 10

        rh.Cells(2, 0).SpanCols = 3
        rh.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        rh.Cells(2, 0).Text = "From D/L Expiry Date: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & "  To: " & Format(C1DToDate.Value, "MMM dd, yyyy")

        rh.Cells(2, 0).Style.FontBold = True
        rh.Rows(2).Style.FontSize = 10

        iRowCnt = 0
        ' Marks row 0 of the body table as a header group so the column titles repeat on each page
        ' the table spans.
        rt.RowGroups(0, 1).PageHeader = True
        rt.Cols(0).Width = 1.5
        rt.Cols(1).Width = 2.7
        rt.Cols(2).Width = 1.0
        rt.Cols(3).Width = 1.0
        rt.Cols(4).Width = 0.5
        rt.Cols(5).Width = 0.9
        rt.Cols(6).Width = 0.9
        rt.Cols(7).Width = 2.0

        rt.Cells(0, 0).Text = "ID"
        rt.Cells(0, 1).Text = "DRIVER NAME / ADDRESS"
        rt.Cells(0, 2).Text = "TELEPHONE"
        rt.Cells(0, 3).Text = "CELLULAR"
        rt.Cells(0, 4).Text = "D/L"
        rt.Cells(0, 5).Text = "D/L #"
        rt.Cells(0, 6).Text = "D/L EXPIRY"
        rt.Cells(0, 7).Text = "EMPLOYER / WCB #"

        rt.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        rt.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        rt.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        rt.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

        ' Row 0 holds the column titles, so driver rows start at row 1.
        iRowCnt = 1

        'Valid From Date
        dFromDate = C1DFromDate.Value

        'Valid To Date
        dToDate = C1DToDate.Value

        ' Filter compares only the date part of each picker, so the range includes both end dates;
        ' the To date goes through a different formatting helper than the From date.
        sSqlString = "(DLEXPIRY >= '" & SysFunc.RetDBDateFormat(dFromDate.Date) & "' AND DLEXPIRY <= '" & SysFunc.RetDBDateFormatTime(dToDate.Date) & "')"
        dNumOfDrivers = 0

        ' The DRIVER_LASTFIRST index sets the order in which the loop visits drivers, and so the
        ' order of the printed list.
        SysVar.TDriverTable.ActiveIndex = "DRIVER_LASTFIRST"
        SysVar.TDriverTable.SetFilter(sSqlString.ToString, True)
        SysVar.TDriverTable.First()
        Do While SysVar.TDriverTable.EndOfTable = False
            bGetRec = True
            ' With the box checked, drivers flagged InActive are skipped and left out of the
            ' count; unchecked, every driver in the date range is listed.
            If ChkActive.Checked Then
                If DBFOpen.GetBooleanData(SysVar.TDriverTable, "InActive") Then
                    bGetRec = False
                End If
            End If
            ' Each driver takes one bold main row plus up to three regular rows. iRowCnt always
            ' points to the next free row, so a driver with Addr1 and a city but no Addr2 uses
            ' rows n, n+1 and n+2 and the next driver starts at n+3.
            If bGetRec Then
                dNumOfDrivers = dNumOfDrivers + 1
                rt.Cells(iRowCnt, 0).Text = DBFOpen.GetStrData(SysVar.TDriverTable, "ID").ToString().Trim()
                rt.Cells(iRowCnt, 1).Text = DBFOpen.GetStrData(SysVar.TDriverTable, "LastName").ToString().Trim() & ", " & DBFOpen.GetStrData(SysVar.TDriverTable, "FirstName").ToString().Trim()
                rt.Cells(iRowCnt, 2).Text = SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TDriverTable, "Phone").ToString())
                rt.Cells(iRowCnt, 3).Text = SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TDriverTable, "CellNum").ToString())
                rt.Cells(iRowCnt, 4).Text = DBFOpen.GetStrData(SysVar.TDriverTable, "DLProv").ToString().Trim()
                rt.Cells(iRowCnt, 5).Text = DBFOpen.GetStrData(SysVar.TDriverTable, "DlNum").ToString().Trim()
                ' A null expiry prints as a single space instead of being passed to Format.
                If SysVar.TDriverTable.Get("DLExpiry").IsNull Then
                    rt.Cells(iRowCnt, 6).Text = " "
                Else
                    rt.Cells(iRowCnt, 6).Text = Format(SysVar.TDriverTable.Get("DlExpiry").Value, "MMM dd, yyyy")
                End If
                rt.Cells(iRowCnt, 7).Text = DBFOpen.GetStrData(SysVar.TDriverTable, "Company").ToString().Trim()
                rt.Rows(iRowCnt).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

                ' The second row is added if either Addr1 or WcbNum has text, so a WCB number can
                ' appear under the employer even with no street address.
                If DBFOpen.GetStrData(SysVar.TDriverTable, "Addr1").ToString().Trim().Length > 0 Or DBFOpen.GetStrData(SysVar.TDriverTable, "WcbNum").ToString().Trim().Length > 0 Then
                    iRowCnt = iRowCnt + 1
                    rt.Cells(iRowCnt, 1).Text = DBFOpen.GetStrData(SysVar.TDriverTable, "Addr1").ToString().Trim()
                    rt.Cells(iRowCnt, 7).Text = DBFOpen.GetStrData(SysVar.TDriverTable, "WcbNum").ToString().Trim()
                    rt.Rows(iRowCnt).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
                End If

                If DBFOpen.GetStrData(SysVar.TDriverTable, "Addr2").ToString.Trim().Length > 0 Then
                    iRowCnt = iRowCnt + 1
                    rt.Cells(iRowCnt, 1).Text = DBFOpen.GetStrData(SysVar.TDriverTable, "Addr2").ToString().Trim()
                    rt.Rows(iRowCnt).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
                End If

                'City, Province and Postal Code line
                sAddr = DBFOpen.GetStrData(SysVar.TDriverTable, "City").ToString().Trim() & "  " & DBFOpen.GetStrData(SysVar.TDriverTable, "Province").ToString().Trim() & "   " & DBFOpen.GetStrData(SysVar.TDriverTable, "PostalCode").ToString().Trim()
                ' Trimming after joining removes the spacer blanks, so when City, Province and
                ' PostalCode are all empty the result is empty and no row is added; with only a
                ' postal code, the leading spaces are dropped.
                sAddr = sAddr.ToString.Trim()
                If sAddr.ToString.Length > 0 Then
                    iRowCnt = iRowCnt + 1
                    rt.Cells(iRowCnt, 1).Text = sAddr.ToString.Trim()
                    rt.Rows(iRowCnt).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
                End If
                ' Moves past the driver's last used row so the next driver, or the totals, start
                ' on a fresh row.
                iRowCnt = iRowCnt + 1
            End If
            SysVar.TDriverTable.Next()
        Loop
        ' iRowCnt now points to an unused row; its first cell spans seven of the eight columns,
        ' leaving an empty separator row above the total.
        rt.Cells(iRowCnt, 0).SpanCols = 7

        iRowCnt = iRowCnt + 1
        rt.Cells(iRowCnt, 0).SpanCols = 7
        ' The pattern prints 0 as "0" and 1234 as "1,234".
        rt.Cells(iRowCnt, 0).Text = "TOTAL DRIVERS LICENCE EXPIRING IN THIS PERIOD:  " & Format(dNumOfDrivers, "###,###,##0")

        rt.Rows(iRowCnt).Style.Font = New Font("Times New Roman", 10, FontStyle.Bold)

        iRowCnt = iRowCnt + 1

        rt.CellStyle.FontSize = 9
        rt.CellStyle.Padding.All = "1mm"
        rt.Style.Borders.All = New LineDef(("1pt"), System.Drawing.Color.Black)
        rt.Style.GridLines.All = New LineDef(("1pt"), System.Drawing.Color.Black)
        rt.Style.GridLines.Horz = New LineDef(("1pt"), System.Drawing.Color.Black)
        rt.Style.GridLines.Vert = New LineDef(("1pt"), System.Drawing.Color.Black)

        ' The table becomes part of the document body here; every run adds a new table, which is
        ' why callers clear Pdoc after showing it.
        Pdoc.Body.Children.Add(rt)
        rt = Nothing
        rh = Nothing

        ' Removes the expiry-date filter so other code using the shared driver table again sees
        ' all records.
        SysVar.TDriverTable.ResetFilter()
        GC.Collect()
        iRowCnt = 0
        sAddr = vbNullString
        dNumOfDrivers = 0
        bGetRec = False
        dFromDate = Nothing
        dToDate = Nothing
        sSqlString = Nothing
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        ' Both dates must be present before any DateTime conversion; a missing To date is reported
        ' ahead of a missing From date.
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Driver Licence Expiry Date!", MsgBoxStyle.OkOnly, "TO Driver Licence Expiry Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Driver Licence Expiry Date!", MsgBoxStyle.OkOnly, "From Driver Licence Expiry Date Validation")
            Exit Sub
        End If
        Dim dFromDate As DateTime = C1DFromDate.Value
        Dim dToDate As DateTime = C1DToDate.Value

        ' Only the date parts are compared, so equal From and To dates pass and list a single day.
        If dFromDate.Date > dToDate.Date Then
            MsgBox("Error in Driver Licence Expiry Date Range!", MsgBoxStyle.OkOnly, "Driver Licence Expiry Date Range Validation")
            Exit Sub
        End If

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' All inputs are disabled while the report is built and shown, so the dates and the active
        ' flag can't change during a run.
        btnPrint.Enabled = False
        btnPreview.Enabled = False
        btnExit.Enabled = False
        ChkActive.Enabled = False
        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False

        PrintDrvLicExp()

        ' Generate lays out the content that PrintDrvLicExp added; ShowDialog blocks until the
        ' preview closes, so Clear only runs after the user is done with the document.
        Pdoc.Generate()
        Dim r As New PreviewNew(Pdoc, "Print Driver Licence Expiry List", False)
        r.ShowDialog(Me)
        r.Dispose()
        ' Clearing empties Pdoc so the next Preview or Print starts without this run's table.
        Pdoc.Clear()
        GC.Collect()

        System.Windows.Forms.Cursor.Current = Cursors.Default
        btnPrint.Enabled = True
        btnPreview.Enabled = True
        btnExit.Enabled = True
        ChkActive.Enabled = True
        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True


        dToDate = Nothing
        dFromDate = Nothing

    End Sub
    ''' <summary>
    ''' Same validation, locking and document steps as Preview, but PreviewNew receives True instead
    ''' of False and is opened with Show rather than ShowDialog.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Driver Licence Expiry Date!", MsgBoxStyle.OkOnly, "TO Driver Licence Expiry Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Driver Licence Expiry Date!", MsgBoxStyle.OkOnly, "From Driver Licence Expiry Date Validation")
            Exit Sub
        End If
        Dim dFromDate As DateTime = C1DFromDate.Value
        Dim dToDate As DateTime = C1DToDate.Value

        If dFromDate.Date > dToDate.Date Then
            MsgBox("Error in Driver Licence Expiry Date Range!", MsgBoxStyle.OkOnly, "Driver Licence Expiry Date Range Validation")
            Exit Sub
        End If

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        btnPrint.Enabled = False
        btnPreview.Enabled = False
        btnExit.Enabled = False
        ChkActive.Enabled = False
        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False

        PrintDrvLicExp()

        Pdoc.Generate()
        Dim r As New PreviewNew(Pdoc, "Print Driver Licence Expiry List", True)
        r.Show(Me)
        r.Dispose()
        Pdoc.Clear()
        GC.Collect()
        ' Returns focus to this form once the document has been handed to PreviewNew and cleared.
        Focus()

        System.Windows.Forms.Cursor.Current = Cursors.Default
        btnPrint.Enabled = True
        btnPrint.Enabled = True
        btnPreview.Enabled = True
        btnExit.Enabled = True
        ChkActive.Enabled = True
        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True


        dToDate = Nothing
        dFromDate = Nothing

    End Sub

    ''' <summary>
    ''' Closing raises FormClosing, which disposes Pdoc.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

End Class
