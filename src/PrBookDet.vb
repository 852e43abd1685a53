' Builds and shows a landscape booking detail report for jobs whose pick-up date falls in a chosen
' range, optionally narrowed to one booking and one unit. The Preview and Print handlers check the
' dates, lock the inputs, have PrBookingList fill the shared Pdoc document, generate it, pass it
' to PreviewNew, then clear Pdoc and unlock the inputs. PrBookingList queries JOBNO rows for the
' range and booking, then looks up each job and its driver amount records in SysVar tables to
' write grouped rows. The booking and unit boxes are checked on Validating and can be filled from
' lookup dialogs that return their choice through SysVar.iStrData.
Imports C1.C1Preview
Imports C1.Win.C1FlexGrid
Imports VB = Microsoft.VisualBasic

Public Class PrBookDet

    ''' <summary>
    ''' Opens the LookTruck dialog seeded with the current unit text; the dialog hands its choice
    ''' back through the shared SysVar.iStrData, which is reset first so a stale value from an
    ''' earlier lookup is never read. On any result other than OK the text box keeps its value.
    ''' </summary>
    Private Sub LookTruck()
        SysVar.iStrData = " "                                   'initialize Data
        Dim frmLookUp As New LookTruck(txtSchId.Text.ToString)  'open form
        If frmLookUp.ShowDialog = DialogResult.OK Then          'find Data
            txtSchId.Text = SysVar.iStrData.ToString
        End If
        frmLookUp.Dispose()
    End Sub

    ''' <summary>
    ''' Same pattern as LookTruck, for booking numbers: SysVar.iStrData is reset, LookBook is shown
    ''' modally, and its value is copied only when the dialog returns OK.
    ''' </summary>
    Private Sub LookBooking()
        SysVar.iStrData = " "                                       'initialize Data
        Dim frmLookUp As New LookBook(txtBooking.Text.ToString)     'open form
        If frmLookUp.ShowDialog = DialogResult.OK Then              'find Data
            txtBooking.Text = SysVar.iStrData.ToString
        End If
        frmLookUp.Dispose()
    End Sub

    Private Sub PrBookDet_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Pdoc is shared by both report handlers and lives for the whole form, so it is released
        ' only here.
        Pdoc.Dispose()
        GC.Collect()
    End Sub


    Private Sub PrBookDet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Turns Enter into Tab so Enter moves focus to the next field; Handled stops the Enter key
        ' from being processed further.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub PrBookDet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Booking Detail List")
        ToolTip.SetToolTip(btnPrint, "Print Print Booking Detail List to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Print Booking Detail List on screen")

        ToolTip.SetToolTip(C1DFromDate, "Enter From Pick-Up Date to print From")
        ToolTip.SetToolTip(C1DToDate, "Enter To Pick-Up Date to print TO")

        ToolTip.SetToolTip(txtSchId, "Enter Unit # to Print for. Press F5 or Double Click to Browse")
        ToolTip.SetToolTip(txtBooking, "Enter a Booking Number or leave blank for all. Press F5 To Select from Booking List.")

        ' The default range ends today and starts 30 days earlier, so it covers 31 calendar days
        ' counting both ends.
        C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)                       'From Pick-Up Date
        C1DToDate.Value = Now.Date                                                          'TO Pick-Up Date

        lblMsg.Visible = False

        ' Entries are upper-cased as typed; the Validating handlers also upper-case before lookup,
        ' so pasted text ends up in the same form.
        txtBooking.CharacterCasing = CharacterCasing.Upper
        txtSchId.CharacterCasing = CharacterCasing.Upper

        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        ' The To date is checked before the From date, so when both are empty only the To message
        ' shows. Each failed check exits before any input is locked.
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Pick-Up Date!", MsgBoxStyle.OkOnly, "TO Pick-Up Date Validation")
            Exit Sub
        End If

        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Pick-Up Date!", MsgBoxStyle.OkOnly, "From Pick-Up Date Validation")
            Exit Sub
        End If

        ' CDate is safe here because both values were just checked not to be DBNull.
        Dim sDate1 As Date = CDate(C1DFromDate.Value)
        Dim sDate2 As Date = CDate(C1DToDate.Value)

        ' Only the date parts are compared and only a strictly later From date is rejected, so a
        ' one-day range is allowed.
        If sDate1.Date > sDate2.Date Then
            MsgBox("Error in Pick-Up Date Range!", MsgBoxStyle.OkOnly, "Pick-Up Date Range Validation")
            Exit Sub
        End If

        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor        'Set Cursor to Waiting

        ' Buttons and inputs stay disabled until the document has been built, shown and cleared,
        ' so PrBookingList reads unchanged inputs and no second run starts on top of it.
        btnPrint.Enabled = False            'Disable Print
        btnPreview.Enabled = False          'Disable Preview
        btnExit.Enabled = False             'Disable Exit

        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False

        txtBooking.Enabled = False
        txtSchId.Enabled = False

        ' PrBookingList adds the page header and body table to Pdoc; Generate must run after it so
        ' the preview lays out the finished content.
        PrBookingList()                                     'Print Booking List
        Pdoc.Generate()                                     'Generate Report on document

        ' ShowDialog blocks until the preview window closes, so Pdoc is cleared only after the
        ' user has finished viewing.
        Dim Preview As New PreviewNew(Pdoc, "Print Booking Detail List", False)
        Preview.ShowDialog(Me)
        Preview.Dispose()

        ' Clearing Pdoc removes this run's content, so the next Preview or Print builds onto an
        ' empty document instead of adding a second table.
        Pdoc.Clear()                                        'Clear Generate Report on document
        GC.Collect()

        Cursor.Current = System.Windows.Forms.Cursors.Default

        btnPrint.Enabled = True             'Enable Print
        btnPreview.Enabled = True           'Enable Preview
        btnExit.Enabled = True              'Enable Exit

        C1DFromDate.Enabled = True          'From Pick-Up Date
        C1DToDate.Enabled = True            'TO Pick-Up Date

        txtBooking.Enabled = True
        txtSchId.Enabled = True

        sDate1 = Nothing
        sDate2 = Nothing
    End Sub

    ''' <summary>
    ''' Performs the same checks, locking and build as btnPreview_Click. The only differences are
    ''' True as the third PreviewNew argument, a modeless Show, and returning focus to this form
    ''' afterward.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Pick-Up Date!", MsgBoxStyle.OkOnly, "TO Pick-Up Date Validation")
            Exit Sub
        End If

        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Pick-Up Date!", MsgBoxStyle.OkOnly, "From Pick-Up Date Validation")
            Exit Sub
        End If

        Dim sDate1 As Date = CDate(C1DFromDate.Value)
        Dim sDate2 As Date = CDate(C1DToDate.Value)

        If sDate1.Date > sDate2.Date Then
            MsgBox("Error in Pick-Up Date Range!", MsgBoxStyle.OkOnly, "Pick-Up Date Range Validation")
            Exit Sub
        End If

        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor        'Set Cursor to Waiting

        btnPrint.Enabled = False            'Disable Print
        btnPreview.Enabled = False          'Disable Preview
        btnExit.Enabled = False             'Disable Exit

        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False

        txtBooking.Enabled = False
        txtSchId.Enabled = False

        PrBookingList()                                         'Print Booking List
        Pdoc.Generate()                                         'Generate Report on document

        Dim Preview As New PreviewNew(Pdoc, "Print Booking Detail List", True)
        Preview.Show(Me)
        Preview.Dispose()

        Pdoc.Clear()                                            'Clear Generate Report on document
        GC.Collect()
        Me.Focus()

        Cursor.Current = System.Windows.Forms.Cursors.Default

        btnPrint.Enabled = True             'Enable Print
        btnPreview.Enabled = True           'Enable Preview
        btnExit.Enabled = True              'Enable Exit

        C1DFromDate.Enabled = True            'From Pick-Up Date
        C1DToDate.Enabled = True              'TO Pick-Up Date

        txtBooking.Enabled = True
        txtSchId.Enabled = True


        sDate1 = Nothing
        sDate2 = Nothing
    End Sub

    '********************************************************************************
    ' GLOBAL BOOKING NUMBER SELECTION ROUTINE
    '********************************************************************************

    Private Sub txtBooking_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBooking.DoubleClick
        ' Double-click and F5 both open the booking lookup.
        LookBooking()
    End Sub

    Private Sub txtBooking_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBooking.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookBooking()
        End If
    End Sub

    Private Sub txtBooking_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBooking.Validating
        ' Validating never sets e.Cancel, so focus always moves on; a booking that is not found is
        ' cleared rather than kept.
        Dim sBook As String = txtBooking.Text.ToString.Trim.ToUpper

        If sBook.ToString.Trim.Length > 0 Then
            ' The entry goes through FillInSpace with length 20, the same call PrBookingList uses
            ' before binding @BOOKING, so validation and the report use the same form of the
            ' number.
            If sBook.ToString.Trim.Length < 20 Then              'Fill Number in blank spaces if less than length
                sBook = FillInSpace(sBook.ToString, 20)
            End If

            ' Find looks the key up through the BOOKING_BOOKING index of SysVar.TBookingTable and
            ' only reports whether a match exists. No booking data is read here.
            If SysVar.TBookingTable.Find("BOOKING:" & PrepareStr(sBook.ToString), "BOOKING_BOOKING", False, False) = False Then
                MsgBox("Booking Number not on File.", MsgBoxStyle.Critical, "Booking Number Validation")
                txtBooking.Clear()
            End If
        End If
        sBook = Nothing
    End Sub

    '********************************************************************************
    ' GLOBAL UNIT NUMBER SELECTION ROUTINE
    '********************************************************************************
    Private Sub txtSchId_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSchId.DoubleClick
        LookTruck()
    End Sub

    Private Sub txtSchId_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSchId.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookTruck()
        End If
    End Sub

    Private Sub txtSchId_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchId.Validating
        ' The unit text is trimmed and upper-cased. The description label is cleared before the
        ' check, so it never shows a description left over from an earlier unit.
        Dim sCate As String = txtSchId.Text.ToString.Trim.ToUpper           'Get Unit Number

        lblSchName.ResetText()                                              'Clear Unit description label

        If sCate.ToString.Length > 0 Then                                   'If Unit Number is greater than blank
            ' Units are normalized with FillFieldSpace and width 12 before the TRUCK_UNITNO
            ' lookup. The report filter instead compares trimmed text, so this padded form is used
            ' only for validation.
            sCate = FillFieldSpace(sCate.ToString, 12)
            If SysVar.TTruckTable.Find("UNITNO:" & PrepareStr(sCate.ToString), "TRUCK_UNITNO", False, False) = False Then
                MsgBox("Truck - Unit Number Not on File!", MsgBoxStyle.Critical, "Truck - Unit Number Validation")
                txtSchId.Text = ""
            Else                                                            'Find Truck on file

                ' Find leaves the truck record current, so GetStrData reads Model and PlateNo from
                ' the unit just found, joined by two spaces.
                lblSchName.Text = GetStrData(SysVar.TTruckTable, "Model").ToString.Trim & "  " & GetStrData(SysVar.TTruckTable, "PlateNo").ToString.Trim

            End If
        End If

        sCate = Nothing
    End Sub

    '********************************************************************************
    ' CREATE BOOKING DETAIL LIST REPORT
    '********************************************************************************
    Private Sub PrBookingList()
        ' Fills the shared Pdoc with a page header and one table. The SQL query only selects and
        ' orders the job numbers; every printed value is read from SysVar.TJobNoTable and
        ' SysVar.TDrAmtTable, found by job number.
        Dim sQuery As String = ""
        Dim sBook As String = txtBooking.Text.ToString.Trim     'Booking Number
        Dim sPrintFor As String = ""                            'Report Headers

        lblMsg.Visible = True
        lblMsg.Text = "Processing Booking List... Please Wait...."
        lblMsg.Refresh()

        Dim dFromDate As Date = CDate(C1DFromDate.Value)   'Pick-Up From Date
        Dim dToDate As Date = CDate(C1DToDate.Value)        'Pick-Up To Date

        ' The JOBNO_BOOKING index set here is replaced by JOBNO_JOBNO for each job inside the row
        ' loop below.
        SysVar.TJobNoTable.ActiveIndex = "JOBNO_BOOKING"

        sQuery = "SELECT BOOKING, JOBNO, CONTAINER, PICKUPDATE FROM JOBNO WHERE"
        ' The two dates are written into the SQL text through different helpers, RetDBDateFormat
        ' for From and RetDBDateFormatTime for To. The booking is bound as a parameter instead.
        sQuery = sQuery.ToString & " (PICKUPDATE >= '" & RetDBDateFormat(dFromDate.Date) & "' AND PICKUPDATE <= '" & RetDBDateFormatTime(dToDate.Date) & "')"
        ' A blank booking adds no condition, so every booking in the date range is listed.
        If sBook.ToString.Length > 0 Then   'If Booking is Empty than print all Bookings
            sBook = FillInSpace(sBook.ToString, 20)
            sQuery = sQuery.ToString & " AND BOOKING = @BOOKING"
        End If
        ' Ordering by booking and then container puts each booking's jobs next to each other,
        ' which the customer heading logic below relies on.
        sQuery = sQuery.ToString & " ORDER BY BOOKING, CONTAINER"

        Dim iRetry As Boolean = True
        Dim BookDS As New DataSet           'DataSet for SQL Queries

        ' This repeats until Fill returns. Each failure shows the error and tries again with the
        ' same query, unless the user chooses Cancel.
        Do While iRetry                     'Loop Until Database is accessed
            Try
                Dim sAdapt As New VistaDB.Provider.VistaDBDataAdapter
                sAdapt.SelectCommand = New VistaDB.Provider.VistaDBCommand(sQuery.ToString, SysVar.TCon)
                If sBook.ToString.Length > 0 Then
                    ' The parameter is added only when the WHERE clause was given @BOOKING, so the
                    ' query text and the parameter list always match.
                    sAdapt.SelectCommand.Parameters.AddWithValue("@BOOKING", sBook.ToString)
                End If
                sAdapt.Fill(BookDS, "JOBNO")

                iRetry = False
                sAdapt.Dispose()
            Catch ex As Exception
                ' On Cancel the method returns before any page settings, header or table are put
                ' on Pdoc, and the message label is hidden. The caller still goes on to Generate
                ' and show the document.
                If MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.RetryCancel, "Booking Jobs Database Connection - SQL Error") = MsgBoxResult.Cancel Then
                    BookDS.Dispose()
                    lblMsg.Visible = False
                    Exit Sub
                End If
            End Try
        Loop

        Dim iRow As Integer = 0                                 'Counter for File Rows
        ' rtcon1 becomes the page header repeated on every page, and rt1 becomes the body table
        ' that holds the header row and all detail rows.
        Dim rtcon1 As New RenderTable(Pdoc)
        Dim rt1 As New RenderTable(Pdoc)

        Pdoc.PageLayout.PageSettings.Landscape = True                'Set Portrait/Landscape

        '**********************************************************
        'Set Margins for document
        '**********************************************************
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"

        '**********************************************************
        'Set Font for ALL Text
        '**********************************************************
        Pdoc.Style.FontName = "Times New Roman"
        ' Moves to the first SysVar.TSysValueTable record so the Company name read for the header
        ' comes from that record.
        SysVar.TSysValueTable.First()


        '*********************************************************
        'Holds all information in the page header
        '*********************************************************
        Pdoc.PageLayout.PageHeader = rtcon1

        '**********************************************************
        'Set Column 0 to Left, 1 to Center, 2 to Right
        '**********************************************************
        rtcon1.Cols(0).SizingMode = TableSizingModeEnum.Star
        rtcon1.Cols(1).SizingMode = TableSizingModeEnum.Star
        rtcon1.Cols(2).SizingMode = TableSizingModeEnum.Star

        rtcon1.Style.Spacing.Bottom = "2mm"

        rtcon1.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left            'left aligned
        rtcon1.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center        'center aligned
        rtcon1.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right            'right aligned

        '*********************************************************
        'Holds information for page headers
        '*********************************************************
        rtcon1.Cells(0, 0).SpanCols = 3                                    'spans three columns
        rtcon1.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center        'center aligned
        ' Row 0 spans all three star-sized columns and carries the company name. Row 1 has the
        ' date, the title and the page count, and row 2 has the date range.
        rtcon1.Cells(0, 0).Text = GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        rtcon1.Cells(0, 0).Style.FontSize = 12
        rtcon1.Cells(0, 0).Style.FontBold = True
        rtcon1.Cells(0, 0).Style.FontUnderline = True

        rtcon1.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        rtcon1.Cells(1, 0).Style.FontBold = True
        rtcon1.Cells(1, 1).Text = "BOOKING DETAIL LIST"
        rtcon1.Cells(1, 1).Style.FontBold = True
        rtcon1.Cells(1, 1).Style.FontSize = 12
        ' [PageNo] and [PageCount] are tags that the preview library replaces with page numbers
        ' when the document is generated.
        rtcon1.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        rtcon1.Cells(1, 2).Style.FontBold = True
        rtcon1.Rows(1).Style.FontSize = 10

        ' The range is formatted from the date controls themselves, not the trimmed dFromDate and
        ' dToDate values used in the query.
        sPrintFor = "From Pickup Date: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & "   TO: " & Format(C1DToDate.Value, "MMM dd, yyyy")
        rtcon1.Cells(2, 0).SpanCols = 3                                    'spans three columns
        rtcon1.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center        'center aligned
        rtcon1.Cells(2, 0).Text = sPrintFor.ToString.Trim
        rtcon1.Cells(2, 0).Style.FontBold = True
        rtcon1.Rows(2).Style.FontSize = 10

        iRow = 0                                                            'Set Row #
        '************************************************************************************
        'Create Report BODY
        '************************************************************************************
        rt1.RowGroups(0, 1).PageHeader = True                               'Places Row Headers at every page break

        '**********************************************************
        'Set Column Widths
        '**********************************************************
        rt1.Cols(0).Width = 1.3
        rt1.Cols(1).Width = 1.3
        rt1.Cols(2).Width = 1.1
        rt1.Cols(3).Width = 2.7
        rt1.Cols(4).Width = 2.7
        rt1.Cols(5).Width = 1.5

        ' Row 0 holds the column titles; the RowGroups setting above repeats it at the top of each
        ' page.
        rt1.Cells(0, 0).Text = "BOOKING"
        rt1.Cells(0, 1).Text = "P/U DATE"
        rt1.Cells(0, 2).Text = "UNIT #"
        rt1.Cells(0, 3).Text = "Moved FROM"
        rt1.Cells(0, 4).Text = "Moved TO"
        rt1.Cells(0, 5).Text = "CONTAINER #"

        rt1.Rows(0).Style.Font = New Font("Times New Roman", 9, FontStyle.Bold)
        rt1.Rows(0).Style.TextAlignVert = AlignVertEnum.Center          'center aligned
        rt1.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center          'center aligned
        rt1.Rows(0).Style.BackColor = System.Drawing.Color.FromArgb(225, 225, 225)

        ' Data rows start at 1. iRow only moves forward as rows are written, so each heading or
        ' detail line takes the next free table row.
        iRow = 1

        ' sBookNo holds the unit number from txtSchId, not a booking; an empty value turns off
        ' unit filtering.
        Dim sBookNo As String = txtSchId.Text.ToString.Trim     'Unit # for selection
        Dim sHold As String = ""                                'Holds Booking Number
        Dim sJob As String = ""                                 'Job Number
        Dim bPrint As Boolean = False                           'Print selection for Unit #
        Dim lRow As Long = 0                                    'Row Counter

        ' lRow only indexes the SQL rows. Each job number is padded to 10 by FillInSpace and used
        ' as the key for the SysVar table lookups.
        For lRow = 0 To BookDS.Tables("JOBNO").Rows.Count - 1
            bPrint = False                       'Set default to false until proven true
            SysVar.TJobNoTable.ActiveIndex = "JOBNO_JOBNO"              'Set Job # on file to active index for search
            sJob = BookDS.Tables("JOBNO").Rows(lRow).Item("JOBNO").ToString.Trim
            sJob = FillInSpace(sJob.ToString, 10)

            ' With a unit given, a job is kept only if one of its driver amount records has that
            ' unit. The first match stops the scan, so a job with no such record is skipped
            ' entirely.
            If sBookNo.ToString.Length > 0 Then                         'If Unit # length is greater than 0 then filter
                SysVar.TDrAmtTable.ActiveIndex = "DRAMT_JOBNO"              'Set driver amount to active index for search
                If SysVar.TDrAmtTable.Find("JOBNO:" & PrepareStr(sJob.ToString), "DRAMT_JOBNO", False, False) = True Then
                    ' Find places the cursor on the first record for the job, and the loop walks
                    ' forward while JobNo still matches; EndOfTable ends it at the last record.
                    Do While GetStrData(SysVar.TDrAmtTable, "JobNo").ToString.Trim = sJob.ToString.Trim And SysVar.TDrAmtTable.EndOfTable = False
                        If GetStrData(SysVar.TDrAmtTable, "UnitNo").ToString.Trim = sBookNo.ToString.Trim Then          'Check Unit#
                            bPrint = True
                            Exit Do
                        End If
                        SysVar.TDrAmtTable.Next()
                    Loop
                End If
            Else
                bPrint = True
            End If

            ' A job that passed the filter still prints nothing if it is missing from
            ' SysVar.TJobNoTable or has a blank Booking.
            If bPrint = True Then
                If SysVar.TJobNoTable.Find("JOBNO:" & PrepareStr(sJob.ToString), "JOBNO_JOBNO", False, False) = True Then
                    If GetStrData(SysVar.TJobNoTable, "Booking").ToString.Trim.Length > 0 Then

                        ' sHold holds the last booking printed. A bold customer line spanning all
                        ' six columns is written whenever the booking changes, e.g. jobs in
                        ' bookings A, A, B give a heading before the first A and another before B.
                        If sHold.ToString.Trim <> GetStrData(SysVar.TJobNoTable, "Booking").ToString.Trim Then
                            rt1.Cells(iRow, 0).SpanCols = 6
                            rt1.Cells(iRow, 0).Text = GetStrData(SysVar.TJobNoTable, "Cust_Code").ToString.Trim & "   " & GetCustomerName(GetStrData(SysVar.TJobNoTable, "Cust_Code").ToString).ToString.Trim
                            rt1.Rows(iRow).Style.Font = New Font("Times New Roman", 9, FontStyle.Bold)
                            iRow += 1                                   'Increment row # to next line
                            sHold = GetStrData(SysVar.TJobNoTable, "Booking").ToString.Trim
                        End If

                        ' Booking, pick-up date and container go only on the job's first detail
                        ' row; further driver amount rows for the same job fill just the unit,
                        ' from and to columns.
                        rt1.Cells(iRow, 0).Text = GetStrData(SysVar.TJobNoTable, "Booking").ToString.Trim    'Booking
                        If SysVar.TJobNoTable.Get("PickUpDate").IsNull = False Then
                            rt1.Cells(iRow, 1).Text = Format(SysVar.TJobNoTable.Get("PickUpDate").Value, "MMM dd, yyyy")        'PickUp Date
                        End If
                        ' A second container is appended after a slash, e.g. Container ABC and
                        ' Container2 XYZ give "ABC  / XYZ"; without Container2 a single space is
                        ' appended.
                        rt1.Cells(iRow, 5).Text = GetStrData(SysVar.TJobNoTable, "Container").ToString.Trim & "  " & IIf(GetStrData(SysVar.TJobNoTable, "Container2").ToString.Trim.Length > 0, "/ " & GetStrData(SysVar.TJobNoTable, "Container2").ToString.Trim, " ")

                        '******************************************************************
                        'get Driver Unit Number, Pick From, MovedTo for display
                        '******************************************************************
                        SysVar.TDrAmtTable.ActiveIndex = "DRAMT_JOBNO"              'Set driver amount to active index for search
                        ' Writes one row per driver amount record of the job; with a unit filter,
                        ' only records for that unit add rows.
                        If SysVar.TDrAmtTable.Find("JOBNO:" & PrepareStr(sJob.ToString), "DRAMT_JOBNO", False, False) = True Then
                            Do While GetStrData(SysVar.TDrAmtTable, "JobNo").ToString.Trim = sJob.ToString.Trim And SysVar.TDrAmtTable.EndOfTable = False

                                If sBookNo.ToString.Length > 0 Then
                                    If GetStrData(SysVar.TDrAmtTable, "UnitNo").ToString.Trim = sBookNo.ToString.Trim Then          'Check Unit#
                                        rt1.Cells(iRow, 2).Text = GetStrData(SysVar.TDrAmtTable, "UnitNo").ToString.Trim        'Unit Number
                                        rt1.Cells(iRow, 3).Text = GetStrData(SysVar.TDrAmtTable, "PickFrom").ToString.Trim      'Pick From
                                        rt1.Cells(iRow, 4).Text = GetStrData(SysVar.TDrAmtTable, "DropAt").ToString.Trim        'Moved To

                                        rt1.Rows(iRow).Style.Font = New Font("Times New Roman", 9, FontStyle.Regular)

                                        iRow = iRow + 1                 'Increment row # to next line
                                    End If
                                Else
                                    rt1.Cells(iRow, 2).Text = GetStrData(SysVar.TDrAmtTable, "UnitNo").ToString.Trim        'Unit Number
                                    rt1.Cells(iRow, 3).Text = GetStrData(SysVar.TDrAmtTable, "PickFrom").ToString.Trim      'Pick From
                                    rt1.Cells(iRow, 4).Text = GetStrData(SysVar.TDrAmtTable, "DropAt").ToString.Trim        'Moved To

                                    rt1.Rows(iRow).Style.Font = New Font("Times New Roman", 9, FontStyle.Regular)

                                    iRow = iRow + 1                 'Increment row # to next line
                                End If

                                ' Next runs after every record, matching or not, so the scan
                                ' always reaches the end of this job's records.
                                SysVar.TDrAmtTable.Next()
                            Loop
                        Else
                            ' With no driver amount record the job still gets its one row with
                            ' booking, date and container, and iRow moves past it.
                            iRow = iRow + 1                 'Increment row # to next line
                        End If

                    End If

                End If
            End If

        Next

        ' These cell and border styles are set after all rows exist and apply to the whole table.
        rt1.CellStyle.FontSize = 9
        rt1.CellStyle.Padding.All = "1mm"

        rt1.Style.Borders.All = New LineDef("1pt", Color.Black)

        rt1.Style.GridLines.All = New LineDef("1pt", Color.Black)
        rt1.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
        rt1.Style.GridLines.Vert = New LineDef("1pt", Color.Black)

        ' The table becomes the report body only here; if the retry loop was cancelled, this line
        ' is never reached.
        Pdoc.Body.Children.Add(rt1)

        '*********************************************************
        'Clean up memory
        '*********************************************************
        rt1 = Nothing
        ' Clearing these locals does not free the tables, since Pdoc still holds rt1 in its body
        ' and rtcon1 as its page header until Pdoc.Clear.
        rtcon1 = Nothing
        sPrintFor = Nothing
        sQuery = Nothing
        sBook = Nothing
        dFromDate = Nothing
        dToDate = Nothing
        iRow = Nothing
        BookDS.Dispose()
        sBookNo = Nothing
        sHold = Nothing
        sJob = Nothing
        bPrint = Nothing
        lRow = Nothing

        ' The processing message is hidden only after the table has been added to Pdoc.
        lblMsg.Visible = False

    End Sub

End Class
