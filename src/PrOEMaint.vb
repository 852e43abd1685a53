#Region "Options and Imports"

' PrOEMaint.vb

Option Explicit On
Option Strict On

Imports C1.C1Report
Imports C1.Win.C1TrueDBGrid
Imports C1.Win.C1FlexGrid

#End Region

''' <summary>
''' Collects report criteria (a service date range and an optional unit number, vendor and
''' maintenance type) and builds a landscape report of other-equipment maintenance records into the
''' print document Pdoc. The unit and vendor boxes are checked against their tables when focus
''' leaves them, and F5 or a double click opens a lookup dialog that returns its choice through the
''' shared SysVar.iStrData. Preview and Print both validate the dates and lock the inputs. They then
''' call PrintOEMaintList, Generate the document, show PreviewNew, and Clear the document
''' afterwards. PrintOEMaintList filters the shared TOtherMaintTable, writes one row per record with
''' spacer rows between units, and resets the filter when done.
''' </summary>
Public Class PrOEMaint

  ''' <summary>
  ''' Sets the shared SysVar.iStrData to a single space before opening the lookup, so an earlier
  ''' selection cannot leak back. The dialog is seeded with the current unit text, and the shared
  ''' string is copied into the box only when the dialog returns OK.
  ''' </summary>
  Private Sub LookOe()
    SysVar.iStrData = " "
    Dim iLook As New LookOe(Me.txtUnitNo.Text.ToString)
    If iLook.ShowDialog = Windows.Forms.DialogResult.OK Then
      Me.txtUnitNo.Text = SysVar.iStrData.ToString
    End If
    iLook.Dispose()
  End Sub

  ''' <summary>
  ''' Works the same way as LookOe but uses the vendor lookup dialog: it seeds the dialog with the
  ''' vendor text and copies SysVar.iStrData back only on OK.
  ''' </summary>
  Private Sub LookVendor()
    SysVar.iStrData = " "
    Dim iLook As New LookVend(Me.txtVendor.Text.ToString)
    If iLook.ShowDialog() = Windows.Forms.DialogResult.OK Then
      Me.txtVendor.Text = SysVar.iStrData.ToString
    End If
    iLook.Dispose()
  End Sub

  Private Sub LoadMType()
    ' The 35-space first item is the blank "all types" choice; PrintOEMaintList trims it to empty
    ' and adds no maintenance-type clause.
    Me.CmbMaintType.Items.Add(Space(35))
    ' Items are added in the order of the MTYPE_MAINTTYPE index, walking from First until
    ' EndOfTable.
    SysVar.TMTypeTable.ActiveIndex = "MTYPE_MAINTTYPE"
    SysVar.TMTypeTable.First()
    Do While (Not SysVar.TMTypeTable.EndOfTable)
      Me.CmbMaintType.Items.Add(DBFOpen.GetStrData(SysVar.TMTypeTable, "MaintType").ToString)
      SysVar.TMTypeTable.Next()
    Loop

  End Sub

  Private Sub PrOEMaint_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    ' Disposes the print document together with the form, because both button handlers only Clear
    ' it between runs.
    Me.Pdoc.Dispose()
    GC.Collect()
  End Sub

  Private Sub PrOEMaint_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
    ' Turns Enter into Tab at form level so Enter moves to the next field; marking the key handled
    ' stops it from acting further.
    If e.KeyCode = Keys.Enter Then
      e.Handled = True
      SendKeys.Send("{Tab}")
    End If
  End Sub

  Private Sub PrOEMaint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    Me.ToolTip.SetToolTip(btnExit, "Close and Exit Print Other Equipment Maintenance List")
    Me.ToolTip.SetToolTip(btnPrint, "Print Other Equipment Maintenance List to printer")
    Me.ToolTip.SetToolTip(btnPreview, "Preview Other Equipment Maintenance List on Screen")
    Me.ToolTip.SetToolTip(C1DFromDate, "Enter From Other Equipment Service Date to Print From")
    Me.ToolTip.SetToolTip(C1DToDate, "Enter To Other Equipment Service Date to Print to")
    Me.ToolTip.SetToolTip(txtVendor, "Enter Vendor Code. Press F5 or Double Click to Browse Vendor Code Table. Leave Blank for ALL.")
    Me.ToolTip.SetToolTip(txtUnitNo, "Enter Other Equipment Unit # to Print Maintenance List for. Leave Blank for All")
    Me.ToolTip.SetToolTip(Me.CmbMaintType, "Select Maintenance Type to Print. Leave Blank for All")

    ' Default range runs from today to 30 days ahead, so the first run lists upcoming service
    ' without any typing.
    Me.C1DFromDate.Value = Now.Date
    Me.C1DToDate.Value = DateAdd(DateInterval.Day, 30, Now.Date)
    Me.txtUnitNo.Clear()
    ' The boxes are set to upper case here, so the vendor check, which does not call ToUpper
    ' itself, still sees upper-case codes.
    Me.txtUnitNo.CharacterCasing = CharacterCasing.Upper
    Me.txtVendor.CharacterCasing = CharacterCasing.Upper
    Me.txtVendor.Clear()
    Me.LoadMType()
    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

  End Sub

  Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click

    ' Both date pickers must hold values before CDate can convert them; each empty picker gets its
    ' own message.
    If C1DToDate.ValueIsDbNull Then
      MsgBox("Error in To Other Equipment Service Date!", MsgBoxStyle.OkOnly, "TO Other Equipment Service Date Validation")
      Exit Sub
    End If
    If C1DFromDate.ValueIsDbNull Then
      MsgBox("Error in From Other Equipment Service Date!", MsgBoxStyle.OkOnly, "From Other Equipment Service Date Validation")
      Exit Sub
    End If
    Dim iDate1, iDate2 As Date
    iDate1 = CDate(C1DFromDate.Value)
    iDate2 = CDate(C1DToDate.Value)
    ' Only the date parts are compared, so a one-day range with equal From and To dates is
    ' accepted.
    If iDate1.Date > iDate2.Date Then
      MsgBox("Error in Other Equipment Service Date Range!", MsgBoxStyle.OkOnly, "Other Equipment Service Date Range Validation")
      Exit Sub
    End If

    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

    ' Inputs stay disabled while the report builds and the modal preview is open, so a second
    ' click cannot start a second run on the same document.
    btnPrint.Enabled = False
    btnPreview.Enabled = False
    btnExit.Enabled = False

    C1DFromDate.Enabled = False
    C1DToDate.Enabled = False
    txtUnitNo.Enabled = False
    CmbMaintType.Enabled = False

    ' Order matters here: PrintOEMaintList fills Pdoc.Body, Generate lays it out into pages, and
    ' only then can the preview show it.
    Call PrintOEMaintList()
    Pdoc.Generate()

    Dim iRe As New PreviewNew(Me.Pdoc, "Print Other Equipment Maintenance List", False)
    iRe.ShowDialog(Me)
    iRe.Dispose()
    ' Clears the document after the preview closes so the next run starts from an empty body
    ' instead of adding a second table.
    Pdoc.Clear()
    GC.Collect()

    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    btnPrint.Enabled = True
    btnPreview.Enabled = True
    btnExit.Enabled = True
    C1DFromDate.Enabled = True
    C1DToDate.Enabled = True
    txtUnitNo.Enabled = True
    CmbMaintType.Enabled = True

    iDate2 = Nothing
    iDate1 = Nothing

  End Sub

  ''' <summary>
  ''' Runs the same checks and the same build sequence as Preview. It differs only in passing True
  ''' to PreviewNew, showing the dialog modelessly, and refocusing the form.
  ''' </summary>
  Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

    If C1DToDate.ValueIsDbNull Then
      MsgBox("Error in To Other Equipment Service Date!", MsgBoxStyle.OkOnly, "TO Other Equipment Service Date Validation")
      Exit Sub
    End If
    If C1DFromDate.ValueIsDbNull Then
      MsgBox("Error in From Other Equipment Service Date!", MsgBoxStyle.OkOnly, "From Other Equipment Service Date Validation")
      Exit Sub
    End If
    Dim iDate1, iDate2 As Date
    iDate1 = CDate(C1DFromDate.Value)
    iDate2 = CDate(C1DToDate.Value)
    If iDate1.Date > iDate2.Date Then
      MsgBox("Error in Other Equipment Service Date Range!", MsgBoxStyle.OkOnly, "Other Equipment Service Date Range Validation")
      Exit Sub
    End If

    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

    btnPrint.Enabled = False
    btnPreview.Enabled = False
    btnExit.Enabled = False

    C1DFromDate.Enabled = False
    C1DToDate.Enabled = False
    txtUnitNo.Enabled = False
    CmbMaintType.Enabled = False

    Call PrintOEMaintList()
    Pdoc.Generate()

    Dim iRe As New PreviewNew(Me.Pdoc, "Print Other Equipment Maintenance List", True)
    iRe.Show(Me)
    iRe.Dispose()
    Pdoc.Clear()
    GC.Collect()
    Me.Focus()

    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    btnPrint.Enabled = True
    btnPreview.Enabled = True
    btnExit.Enabled = True
    C1DFromDate.Enabled = True
    C1DToDate.Enabled = True
    txtUnitNo.Enabled = True
    CmbMaintType.Enabled = True

    iDate2 = Nothing
    iDate1 = Nothing

  End Sub

  Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
    Me.Close()
  End Sub

  Private Sub txtUnitNo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUnitNo.DoubleClick
    Me.LookOe()
  End Sub

  Private Sub txtUnitNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUnitNo.KeyDown
    If e.KeyCode = Keys.F5 Then
      e.Handled = True
      Me.LookOe()
    End If
  End Sub

  Private Sub txtUnitNo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtUnitNo.Validating
    ' A blank unit is accepted and means all units; only a non-blank value is looked up.
    Dim iUnitNo As String = Me.txtUnitNo.Text.ToString.ToUpper.Trim
    Me.lblUnitNo.ResetText()
    If iUnitNo.ToString.Length > 0 Then
      ' Values shorter than 12 characters are passed through FillInSpace with width 12, the same
      ' treatment PrintOEMaintList gives the unit in its filter, so the key used here matches the
      ' one used there.
      If iUnitNo.ToString.Length < 12 Then
        iUnitNo = SysFunc.FillInSpace(iUnitNo.ToString, 12)
      End If
      If SysVar.TOtherEqTable.Find("UNITNO:" & SysFunc.PrepareStr(iUnitNo.ToString), "OTHEREQ_UNITNO", CBool(False), CBool(False)) Then
        ' On a match, the label shows the unit's Model and PlateNo, trimmed and separated by two
        ' spaces.
        Me.lblUnitNo.Text = DBFOpen.GetStrData(SysVar.TOtherEqTable, "Model").ToString.Trim & "  " & DBFOpen.GetStrData(SysVar.TOtherEqTable, "PlateNo").ToString.Trim
      Else
        MsgBox("Other Equipment Unit Number NOT on File.", MsgBoxStyle.Critical, "Other Equipment Unit Number Validation")
        ' The text is cleared and the event is cancelled, so focus stays in the box; leaving again
        ' with it empty then passes the check.
        txtUnitNo.Text = ""
        e.Cancel = True
      End If
    End If
    iUnitNo = Nothing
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

  Private Sub txtVendor_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVendor.Validating
    Dim iVendor As String = Me.txtVendor.Text.ToString.Trim
    Me.lblVendor.ResetText()

    If iVendor.ToString.Length > 0 Then
      ' The vendor is passed to FillInSpace with width 20, matching the treatment in the report
      ' filter.
      If iVendor.ToString.Length < 20 Then
        iVendor = SysFunc.FillInSpace(iVendor.ToString, 20)
      End If
      If Not SysVar.TVendorTable.Find("VENDOR:" & SysFunc.PrepareStr(iVendor.ToString), "VENDOR_VENDOR", False, False) Then
        ' Unlike the unit check, an unknown vendor is cleared without cancelling, so focus moves
        ' on and the report runs for all vendors.
        MsgBox("Vendor Code NOT on file!", MsgBoxStyle.Critical, "Vendor Code Validation")
        Me.txtVendor.Text = ""
      Else
        Me.lblVendor.Text = DBFOpen.GetStrData(SysVar.TVendorTable, "Name").ToString.Trim
      End If
    End If
    iVendor = Nothing
  End Sub

  ''' <summary>
  ''' Builds the page header table and the detail table, selects records through a filter on
  ''' TOtherMaintTable, and appends the detail table to Pdoc.Body. Callers must Generate the
  ''' document afterwards and Clear it when done.
  ''' </summary>
  Private Sub PrintOEMaintList()

    Dim iC As Integer = 0
    Dim iTotal As Double
    Dim iSubTotal(5) As Double
    Dim iDate1 As Date
    Dim iDate2 As Date
    Dim iMTypeStr As String = ""
    Dim iCTypeStr As String = ""
    Dim iMatchStr As String = ""
    Dim iFilter As String = ""
    Dim iVendor As String = ""
    Dim r As Integer = 0

    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

    Dim iRr2 As C1.C1Preview.RenderTable = New C1.C1Preview.RenderTable(Pdoc)
    Dim iRt2 As C1.C1Preview.RenderTable = New C1.C1Preview.RenderTable(Pdoc)

    Pdoc.PageLayout.PageSettings.Landscape = True
    Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
    Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
    Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
    Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
    Pdoc.Style.FontName = "Times New Roman"

    ' Moves to the first system-value record, whose Company field becomes the centred header
    ' title.
    SysVar.TSysValueTable.First()

    ' Create report header
    Pdoc.PageLayout.PageHeader = iRr2
    iRr2.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
    iRr2.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
    iRr2.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
    iRr2.Style.Spacing.Bottom = "2mm"

    ' formatting
    iRr2.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
    iRr2.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
    iRr2.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right

    ' first row - company name
    iRr2.Cells(0, 0).SpanCols = 3
    iRr2.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
    iRr2.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
    iRr2.Cells(0, 0).Style.FontSize = 12
    iRr2.Cells(0, 0).Style.FontBold = True
    iRr2.Cells(0, 0).Style.FontUnderline = True

    ' Page No and date
    iRr2.Cells(1, 0).Text = "Date: " + Format(Now.Date, "MMM dd, yyyy")
    iRr2.Cells(1, 0).Style.FontBold = True

    ' title
    iRr2.Cells(1, 1).Text = "OTHER EQUIPMENT MAINTENANCE LIST"
    iRr2.Cells(1, 1).Style.FontBold = True
    iRr2.Cells(1, 1).Style.FontSize = 10

    ' [PageNo] and [PageCount] are tags the preview engine replaces when the document is
    ' generated.
    iRr2.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
    iRr2.Cells(1, 2).Style.FontBold = True
    iRr2.Rows(1).Style.FontSize = 10

    ' service date range
    iRr2.Cells(2, 0).SpanCols = 3
    iRr2.Cells(2, 0).Text = "From Service Date: " + Format(C1DFromDate.Value, "MMM dd, yyyy") _
     + "  To: " + Format(C1DToDate.Value, "MMM dd, yyyy")
    iRr2.Cells(2, 0).Style.FontBold = True
    iRr2.Cells(2, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
    iRr2.Rows(2).Style.FontSize = 10

    ' detail
    iC = 0

    ' group header on each page
    iRt2.RowGroups(0, 1).PageHeader = True

    ' column widths
    iRt2.Cols(0).Width = 0.8
    iRt2.Cols(1).Width = 1.0
    iRt2.Cols(2).Width = 1.6
    iRt2.Cols(3).Width = 1.1
    iRt2.Cols(4).Width = 1.6
    iRt2.Cols(5).Width = 0.9
    iRt2.Cols(6).Width = 0.8
    iRt2.Cols(7).Width = 0.8
    iRt2.Cols(8).Width = 0.8
    iRt2.Cols(9).Width = 1.0

    iRt2.Cols(3).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
    iRt2.Cols(5).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
    iRt2.Cols(6).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
    iRt2.Cols(7).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
    iRt2.Cols(8).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
    iRt2.Cols(9).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right

    ' headers
    iRt2.Cells(0, 0).Text = "UNIT #"
    iRt2.Cells(0, 1).Text = "SERVICED"
    iRt2.Cells(0, 2).Text = "SERVICE TYPE"
    iRt2.Cells(0, 3).Text = "MILEAGE"
    iRt2.Cells(0, 4).Text = "VENDOR"
    iRt2.Cells(0, 5).Text = "AMOUNT"
    ' The GST and PST heading texts come from GetTaxText, keyed to the To date read from the
    ' picker's Text.
    iRt2.Cells(0, 6).Text = SysFunc.GetTaxText("GST", CDate(C1DToDate.Text).Date).ToString.Trim
    iRt2.Cells(0, 7).Text = SysFunc.GetTaxText("PST", CDate(C1DToDate.Text).Date).ToString.Trim
    iRt2.Cells(0, 8).Text = "OTHER TAX"
    iRt2.Cells(0, 9).Text = "TOTAL"

    iRt2.Rows(0).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 8, System.Drawing.FontStyle.Bold)
    iRt2.Rows(0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
    iRt2.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
    iRt2.Rows(0).Style.BackColor = Color.FromArgb((CInt(225)), (CInt(225)), (CInt(225)))

    iC = 1

    ' construct filter
    iMTypeStr = ""
    iCTypeStr = ""
    iMatchStr = ""
    iFilter = ""
    iVendor = ""

    ' initialize them to zero
    For i = 1 To 5
      iSubTotal(i) = 0
    Next

    iMTypeStr = CmbMaintType.Text.ToString.Trim()
    If iMTypeStr.ToString.Length > 0 Then
      ' The type is passed to FillInSpace with width 35, the same width as the combo's blank item.
      If iMTypeStr.ToString.Length < 35 Then
        iMTypeStr = SysFunc.FillInSpace(iMTypeStr.ToString, 35)
      End If
    End If

    iCTypeStr = txtUnitNo.Text.ToString.Trim
    If iCTypeStr.ToString.Length > 0 Then
      If iCTypeStr.ToString.Trim.Length < 12 Then
        iCTypeStr = SysFunc.FillInSpace(iCTypeStr.ToString, 12)
      End If
    End If
    iVendor = txtVendor.Text.ToString.Trim
    If iVendor.ToString.Length > 0 Then
      If iVendor.ToString.Length < 20 Then
        iVendor = SysFunc.FillInSpace(iVendor.ToString, 20)
      End If
    End If

    iDate1 = CDate(C1DFromDate.Value)
    iDate2 = CDate(C1DToDate.Value)

    iTotal = 0
    ' The unit grouping below assumes the active index keeps each unit's records next to each
    ' other; the index chosen for that is OTHERMAINT_UNITDATE.
    SysVar.TOtherMaintTable.ActiveIndex = "OTHERMAINT_UNITDATE"
    ' The date clause is always present, and each optional clause is appended only when its
    ' trimmed input is non-empty. For example, unit A1 with a blank vendor and type gives the date
    ' clause followed by AND UNITNO = PrepareStr of the 12-wide A1.
    iFilter = "(SERVICEDATE >= '" & SysFunc.RetDBDateFormat(iDate1.Date) _
     & "' AND SERVICEDATE <= '" & SysFunc.RetDBDateFormatTime(iDate2.Date) & "')"
    If iCTypeStr.ToString.Trim.Length > 0 Then
      iFilter = iFilter.ToString & " AND UNITNO = " + SysFunc.PrepareStr(iCTypeStr.ToString)
    End If
    If iVendor.ToString.Trim.Length > 0 Then
      iFilter = iFilter.ToString & " AND VENDOR = " + SysFunc.PrepareStr(iVendor.ToString)
    End If
    If iMTypeStr.ToString.Trim.Length > 0 Then
      iFilter = iFilter.ToString & " AND MAINTTYPE = " + SysFunc.PrepareStr(iMTypeStr.ToString)
    End If

    ' All reads below see only the rows that pass this filter until ResetFilter runs at the end.
    SysVar.TOtherMaintTable.SetFilter(iFilter.ToString, True)
    SysVar.TOtherMaintTable.First()
    ' The outer loop starts a group at the current unit, and the inner loop writes records until
    ' the unit changes. Records for units A, A, B give the rows A, A, spacer, B, spacer, then the
    ' total row.
    Do While (Not SysVar.TOtherMaintTable.EndOfTable)
      iMatchStr = DBFOpen.GetStrData(SysVar.TOtherMaintTable, "UnitNo").ToString

      Do While Not SysVar.TOtherMaintTable.EndOfTable And DBFOpen.GetStrData(SysVar.TOtherMaintTable, "UnitNo").ToString = iMatchStr.ToString

        iRt2.Cells(iC, 0).Text = DBFOpen.GetStrData(SysVar.TOtherMaintTable, "UnitNo").ToString.Trim

        ' A null service date prints as a single space instead of going through Format.
        If SysVar.TOtherMaintTable.Get("ServiceDate").IsNull Then
          iRt2.Cells(iC, 1).Text = " "
        Else
          iRt2.Cells(iC, 1).Text = Format(SysVar.TOtherMaintTable.Get("ServiceDate").Value, "MMM dd, yyyy")
        End If

        iRt2.Cells(iC, 2).Text = DBFOpen.GetStrData(SysVar.TOtherMaintTable, "MaintType").ToString.Trim
        ' Mileage is formatted as a whole number with grouping, so 12345.6 prints as 12,346,
        ' followed by the record's MileKm text.
        iRt2.Cells(iC, 3).Text = Format(DBFOpen.GetDoubleData(SysVar.TOtherMaintTable, "Mileage"), ("###,###,##0")) & " " & DBFOpen.GetStrData(SysVar.TOtherMaintTable, "MileKm").ToString.Trim
        iRt2.Cells(iC, 4).Text = DBFOpen.GetStrData(SysVar.TOtherMaintTable, "Vendor").ToString.Trim
        iRt2.Cells(iC, 5).Text = Format(DBFOpen.GetDoubleData(SysVar.TOtherMaintTable, "Amount"), "###,##0.00")
        iRt2.Cells(iC, 6).Text = Format(DBFOpen.GetDoubleData(SysVar.TOtherMaintTable, "Gst"), "##,##0.00")
        iRt2.Cells(iC, 7).Text = Format(DBFOpen.GetDoubleData(SysVar.TOtherMaintTable, "Pst"), "##,##0.00")
        iRt2.Cells(iC, 8).Text = Format(DBFOpen.GetDoubleData(SysVar.TOtherMaintTable, "OtherTax"), "##,##0.00")
        iRt2.Cells(iC, 9).Text = Format(DBFOpen.GetDoubleData(SysVar.TOtherMaintTable, "Total"), "###,##0.00")

        iRt2.Rows(iC).Style.Font = New System.Drawing.Font("Times New Roman", 9, System.Drawing.FontStyle.Bold)
        iC = iC + 1

        ' A non-empty description gets its own row, so each record takes either one or two table
        ' rows.
        If DBFOpen.GetStrData(SysVar.TOtherMaintTable, "Descript").ToString.Trim.Length > 0 Then
          ' The description starts under SERVICE TYPE and spans the 8 columns from there through
          ' TOTAL.
          iRt2.Cells(iC, 2).SpanCols = 8
          iRt2.Cells(iC, 2).Text = DBFOpen.GetStrData(SysVar.TOtherMaintTable, "Descript").ToString.Trim
          iRt2.Rows(iC).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, System.Drawing.FontStyle.Regular)
          iC = iC + 1
        End If

        iSubTotal(1) = iSubTotal(1) + DBFOpen.GetDoubleData(SysVar.TOtherMaintTable, "Amount")
        iSubTotal(2) = iSubTotal(2) + DBFOpen.GetDoubleData(SysVar.TOtherMaintTable, "Gst")
        iSubTotal(3) = iSubTotal(3) + DBFOpen.GetDoubleData(SysVar.TOtherMaintTable, "Pst")
        iSubTotal(4) = iSubTotal(4) + DBFOpen.GetDoubleData(SysVar.TOtherMaintTable, "OtherTax")
        iSubTotal(5) = iSubTotal(5) + DBFOpen.GetDoubleData(SysVar.TOtherMaintTable, "Total")

        For r = 1 To 5
          iSubTotal(r) = Math.Round(iSubTotal(r), 2)
        Next

        ' Counts records, not money; this count is the figure shown in the final summary row.
        iTotal = iTotal + 1

        ' Advancing here is what lets both loop conditions change; without it the inner loop never
        ' ends.
        SysVar.TOtherMaintTable.Next()
      Loop
      iRt2.Cells(iC, 0).Text = " "
      iC = iC + 1
    Loop
    ' The summary spans all ten columns; when no record matches, the table holds just the headings
    ' and this row showing 0.
    iRt2.Cells(iC, 0).SpanCols = 10
    iRt2.Cells(iC, 0).Text = "TOTAL MAINTENANCE RECORDS PRINTED:  " + Format(iTotal, "###,###,##0")
    iRt2.Rows(iC).Style.Font = New System.Drawing.Font("Times New Roman", 10, System.Drawing.FontStyle.Bold)
    iC = iC + 1

    ' Styles apply to the whole table, so they can be set after the rows are filled.
    iRt2.CellStyle.FontSize = 9
    iRt2.CellStyle.Padding.All = "1mm"
    iRt2.Style.Borders.All = New C1.C1Preview.LineDef("1pt", System.Drawing.Color.Black)
    iRt2.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", System.Drawing.Color.Black)
    iRt2.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", System.Drawing.Color.Black)
    iRt2.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", System.Drawing.Color.Black)
    ' Appends the table to the document body; Generate in the caller turns it into pages.
    Pdoc.Body.Children.Add(iRt2)
    iRt2 = Nothing

    iRr2 = Nothing

    iTotal = 0
    iC = 0

    iDate1 = Nothing
    iDate2 = Nothing
    iFilter = Nothing
    iSubTotal = Nothing
    iDate1 = Nothing
    iDate2 = Nothing
    iMTypeStr = Nothing
    iCTypeStr = Nothing
    iVendor = Nothing
    iFilter = Nothing
    r = Nothing

    ' Removes the filter from the shared table so other users of TOtherMaintTable see every record
    ' again; the active index stays OTHERMAINT_UNITDATE.
    SysVar.TOtherMaintTable.ResetFilter()

    GC.Collect()

    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

  End Sub

End Class
