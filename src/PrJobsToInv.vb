' Builds and shows a list of open jobs waiting to be invoiced, for one customer or for all
' customers, using a C1 preview document held in the form field Pdoc. The customer box can be
' filled by hand or from a lookup dialog opened by double-click or F5, and a typed code is checked
' against the customer table when the box loses focus. Preview and Print both call PrintReport to
' fill Pdoc, then Generate it, pass it to a PreviewNew window, and Clear it so the next run starts
' from an empty document. The job table's filter is set while rows are read and reset at the end.
Imports C1.C1Report
Imports C1.Win.C1List
Imports C1.Win.C1FlexGrid
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic

Public Class PrJobsToInv

    '===================================================================
    Private Sub LookCustomer()
        'Customer lookup
        '-----------------------
        SysVar.iStrData = " "
        Dim frmLookCust As New LookCust(txtCust_Code.Text.ToString)
        If frmLookCust.ShowDialog() = DialogResult.OK Then
            txtCust_Code.Text = SysVar.iStrData.ToString
        End If
        frmLookCust.Dispose()
    End Sub
    ''' <summary>
    ''' Pdoc belongs to the form and is disposed only here, so each report run must clear it rather
    ''' than replace it.
    ''' </summary>
    Private Sub PrJobsToInv_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Pdoc.Dispose()
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Enter is marked handled and turned into a Tab keystroke, so it moves focus to the next
    ''' control instead of reaching the focused one.
    ''' </summary>
    Private Sub PrJobsToInv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        'To use ENTER like a TAB
        '-----------------------
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Upper casing on the box makes typed codes match the upper-case form used in validation.
    ''' </summary>
    Private Sub PrJobsToInv_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Jobs to Invoice List")
        ToolTip.SetToolTip(btnPrint, "Print Print Jobs to Invoice List to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Print Jobs to Invoice List on Screen")
        txtCust_Code.Clear()
        txtCust_Code.CharacterCasing = CharacterCasing.Upper
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Every input and button is disabled while the report is built and shown, so a second click
    ''' cannot start another run on the same shared Pdoc. They are enabled again only after the
    ''' modal preview closes.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Cursor.Current = Cursors.WaitCursor
        btnPrint.Enabled = False
        btnPreview.Enabled = False
        btnExit.Enabled = False
        txtCust_Code.Enabled = False

        Call PrintReport()
        Pdoc.Generate()
        Dim frmViewer As New PreviewNew(Pdoc, "Print Jobs to Invoice List", False)
        frmViewer.ShowDialog(Me)
        frmViewer.Dispose()
        ' Clearing after the viewer closes leaves Pdoc empty, so the next PrintReport call does
        ' not add its table after the last run's content.
        Pdoc.Clear()
        GC.Collect()
        Cursor.Current = Cursors.Default
        btnPrint.Enabled = True
        btnPreview.Enabled = True
        btnExit.Enabled = True
        txtCust_Code.Enabled = True
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Cursor.Current = Cursors.WaitCursor
        btnPrint.Enabled = False
        btnPreview.Enabled = False
        btnExit.Enabled = False
        txtCust_Code.Enabled = False

        Call PrintReport()
        Pdoc.Generate()
        ' The True argument is the only difference from the preview path, apart from the window
        ' being shown non-modally.
        Dim frmViewer As New PreviewNew(Pdoc, "Print Jobs to Invoice List", True)
        frmViewer.Show(Me)
        frmViewer.Dispose()
        Pdoc.Clear()
        GC.Collect()
        Me.Focus()
        Cursor.Current = Cursors.Default
        btnPrint.Enabled = True
        btnPreview.Enabled = True
        btnExit.Enabled = True
        txtCust_Code.Enabled = True
    End Sub
    Private Sub txtCust_Code_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCust_Code.DoubleClick
        Call LookCustomer()
    End Sub
    Private Sub txtCust_Code_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCust_Code.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            Call LookCustomer()
        End If
    End Sub

    ''' <summary>
    ''' An empty box is accepted as it is, which makes PrintReport list every customer. A non-empty
    ''' code shorter than 20 characters is passed through FillInSpace with 20 before the indexed
    ''' Find. If no match is found, the box is cleared and e.Cancel keeps focus there.
    ''' </summary>
    Private Sub txtCust_Code_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCust_Code.Validating
        Dim strCustCode As String = txtCust_Code.Text.ToString.ToUpper.Trim
        lblCustName.ResetText()
        If strCustCode.ToString.Length > 0 Then
            If strCustCode.ToString.Length < 20 Then
                strCustCode = SysFunc.FillInSpace(strCustCode.ToString, 20)
            End If
            If SysVar.TCustomerTable.Find("CUST_CODE:" & SysFunc.PrepareStr(strCustCode.ToString), "CUSTOMER_CUSTCODE", False, False) = True Then
                lblCustName.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim()
            Else
                MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                txtCust_Code.Clear()
                e.Cancel = True
            End If
        End If
        strCustCode = Nothing
    End Sub
    ''' <summary>
    ''' Fills Pdoc with a page header and one table of open jobs. The table rows are grouped by
    ''' customer, and each group ends with a grey separator row. The caller must call Pdoc.Generate
    ''' afterward.
    ''' </summary>
    Private Sub PrintReport()
        'Print Jobs to Invoice Listing
        '---------------------------------
        Dim IntRowCount As Integer = 0
        ' The code is trimmed and padded the same way as in validation, so the filter compares
        ' against the same form of the code that Find accepted.
        Dim strCustCode As String = txtCust_Code.Text.ToString.Trim
        If strCustCode.ToString.Length > 0 Then
            If strCustCode.ToString.Length < 20 Then
                strCustCode = SysFunc.FillInSpace(strCustCode.ToString, 20)
            End If
        End If

        Cursor.Current = Cursors.WaitCursor
        Dim strPreviousCustCode As String
        'C1Document initialization
        '==========================
        Dim RSHeader As New C1.C1Preview.RenderTable(Pdoc)

        'Define my Recordset table
        '------------------------------------------------------
        Dim rst1 As New C1.C1Preview.RenderTable(Pdoc)

        'Define my table's characteristics
        '----------------------------------------
        '1. stretch out to the margins
        '----------------------------
        IntRowCount = 0
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        'Fill in System Values
        '---------------------
        SysVar.TSysValueTable.First()

        '1. stretch out to the margins
        '----------------------------
        Pdoc.PageLayout.PageHeader = RSHeader
        RSHeader.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.Stretch
        RSHeader.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.Stretch
        RSHeader.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Stretch
        '2. spacing above & below of cells
        '--------------------------------
        RSHeader.Style.Spacing.Bottom = "2mm"
        '3. text alignment to columns (col. alignment)
        '---------------------------------------------
        RSHeader.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Near
        RSHeader.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        RSHeader.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Far

        '4. Add values for my Report Header
        '==================================
        RSHeader.Cells(0, 0).SpanCols = 3
        RSHeader.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        RSHeader.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        RSHeader.Cells(0, 0).Style.FontSize = 12
        RSHeader.Cells(0, 0).Style.FontBold = True
        RSHeader.Cells(0, 0).Style.FontUnderline = True


        RSHeader.Cells(1, 0).Text = "Date: " & Format(VB.DateAndTime.Now.Date(), "MMM dd, yyyy")
        RSHeader.Cells(1, 0).Style.FontBold = True
        RSHeader.Cells(1, 1).Text = "JOBS TO INVOICE LIST"
        RSHeader.Cells(1, 1).Style.FontBold = True
        RSHeader.Cells(1, 1).Style.FontSize = 10

        ' [PageNo] and [PageCount] are tags the C1 preview replaces when Pdoc is generated, which
        ' makes every page show its own number.
        RSHeader.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        RSHeader.Cells(1, 2).Style.FontBold = True

        RSHeader.Rows(1).Style.FontSize = 10
        '========================
        '-End of table Definition
        'Define my Recordset Table
        '==========================
        IntRowCount = 0
        ' Marks row 0 as a repeating header, so the column titles are printed again at the top of
        ' each page the table runs onto.
        rst1.RowGroups(0, 1).PageHeader = True
        '1. Size and Widths of COLUMNS
        '---------------------------------------------
        rst1.Cols(0).Width = 2.8
        rst1.Cols(1).Width = 0.9
        rst1.Cols(2).Width = 1.4
        rst1.Cols(3).Width = 1.3
        rst1.Cols(4).Width = 0.8
        rst1.Cols(5).Width = 0.7

        ' Headers
        rst1.Cells(0, 0).Text = "CUSTOMER"
        rst1.Cells(0, 1).Text = "PICK-UP DATE"
        rst1.Cells(0, 2).Text = "CONTAINER"
        rst1.Cells(0, 3).Text = "BOOKING"
        rst1.Cells(0, 4).Text = "JOB #"
        rst1.Cells(0, 5).Text = "HOURLY"
        rst1.Rows(0).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        rst1.Rows(0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        rst1.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        rst1.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)
        ' The detail rows start at 1 because row 0 holds the column titles.
        IntRowCount = 1
        '================================================================================
        Dim strFilter As String = ""
        SysVar.TJobNoTable.ActiveIndex = "JOBNO_CUSTID"
        ' The status filter always applies. A customer condition is put in front with AND only
        ' when a code was entered.
        strFilter = "JOBSTATUS = 'OPEN    '"
        If strCustCode.ToString.Trim.Length > 0 Then
            strFilter = "CUST_CODE = " & SysFunc.PrepareStr(strCustCode.ToString) & " AND " & strFilter.ToString
        End If
        SysVar.TJobNoTable.SetFilter(strFilter.ToString, True)
        SysVar.TJobNoTable.First()
        ' The outer loop notes the current customer code. The inner loop takes rows while that
        ' code repeats, so a group covers only consecutive rows in the JOBNO_CUSTID index order.
        ' For example, jobs for A, A, B fill rows 1–2 for A, row 3 as A's separator, row 4 for B
        ' and row 5 as B's separator.
        Do While Not SysVar.TJobNoTable.EndOfTable
            strPreviousCustCode = DBFOpen.GetStrData(SysVar.TJobNoTable, "Cust_Code").ToString
            ' EndOfTable is checked before each inner pass. Because VB And does not short-circuit,
            ' the field is read even when the table has ended.
            Do While Not SysVar.TJobNoTable.EndOfTable And DBFOpen.GetStrData(SysVar.TJobNoTable, "Cust_Code").ToString = strPreviousCustCode.ToString
                ' The customer name is written on every job row, not just once per group.
                rst1.Cells(IntRowCount, 0).Text = SysFunc.GetCustomerName(DBFOpen.GetStrData(SysVar.TJobNoTable, "Cust_Code")).ToString.Trim
                ' A null pick-up date prints as a blank cell rather than a formatted date.
                If SysVar.TJobNoTable.Get("PickUpDate").IsNull = True Then
                    rst1.Cells(IntRowCount, 1).Text = " "
                Else
                    rst1.Cells(IntRowCount, 1).Text = Format(SysVar.TJobNoTable.Get("PickUpDate").Value, "MMM dd, yyyy")
                End If
                rst1.Cells(IntRowCount, 2).Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "Container").ToString.Trim
                rst1.Cells(IntRowCount, 3).Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "Booking").ToString.Trim
                rst1.Cells(IntRowCount, 4).Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "JobNo").ToString.Trim
                rst1.Cells(IntRowCount, 5).Text = CStr(IIf(DBFOpen.GetBooleanData(SysVar.TJobNoTable, "Hourly") = True, "YES", "NO"))
                rst1.Rows(IntRowCount).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
                IntRowCount = IntRowCount + 1
                ' A job with a second container gets an extra row holding only that container in
                ' column 2. This row also advances IntRowCount, so the next job starts below it.
                If DBFOpen.GetStrData(SysVar.TJobNoTable, "Container2").ToString.Trim.Length > 0 Then
                    rst1.Cells(IntRowCount, 2).Text = DBFOpen.GetStrData(SysVar.TJobNoTable, "Container2").ToString.Trim
                    rst1.Rows(IntRowCount).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
                    IntRowCount = IntRowCount + 1
                End If
                SysVar.TJobNoTable.Next()
            Loop
            ' The separator row spans all six columns and has no text, so it shows as a single
            ' grey bar between customer groups.
            rst1.Cells(IntRowCount, 0).SpanCols = 6
            rst1.Rows(IntRowCount).Style.BackColor = Color.FromArgb(225, 225, 225)
            IntRowCount = IntRowCount + 1
        Loop

        'detail section Border, Grid, Text justification and filling broken  lines
        '=======================
        'Setting Value for detail section Column and row
        '-------------------------------------------------
        rst1.CellStyle.FontSize = 9
        ' These cell and grid styles are set after the rows are filled. They still apply to the
        ' whole table because they are set on the table itself.
        rst1.CellStyle.Padding.All = "1mm"
        rst1.Style.Borders.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        rst1.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        rst1.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", Color.Black)
        rst1.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", Color.Black)
        '
        Pdoc.Body.Children.Add(rst1)
        ' Dispose Memory
        '================
        rst1 = Nothing
        RSHeader = Nothing
        '
        SysVar.TJobNoTable.ResetFilter()
        strFilter = Nothing
        IntRowCount = 0
        strCustCode = Nothing
        strPreviousCustCode = Nothing
        '=====================================================
        Cursor.Current = Cursors.Default
    End Sub
    '===================================================================
End Class
