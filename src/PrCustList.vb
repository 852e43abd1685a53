' Builds a landscape customer list report and shows it in a preview dialog. On load, the form
' shows a status message, fills the print document from the customer table, and generates it. It
' then opens the preview modally and closes itself once the preview is dismissed. The print
' document is cleared after previewing and disposed when the form closes, so the document is used
' for a single run of the form.
Imports C1.C1Preview

Public Class PrCustList

    ''' <summary>
    ''' Runs after Load has already called Close, so the document was built, previewed and cleared
    ''' before it is disposed here.
    ''' </summary>
    Private Sub PrCustList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' All the work happens in Load. ShowDialog blocks until the user closes the preview, so the
    ''' Clear and Close calls only run after the report has been seen.
    ''' </summary>
    Private Sub PrCustList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Mess As New frmStatus
        Mess.Show("Creating Customer List. Please Wait...")
        Cursor.Current = Cursors.WaitCursor
        PrintCustList()
        ' Generate must follow PrintCustList, because the preview needs the page layout already
        ' computed from the added tables.
        Pdoc.Generate()
        Cursor.Current = Cursors.Default
        Mess.Dispose()

        Dim Pp As New PreviewNew(Pdoc, "Print Customer List", False)
        Pp.ShowDialog(Me)

        Pp.Dispose()
        Pdoc.Clear()
        GC.Collect()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each customer takes two table rows: a bold row with code, company, first address line, city
    ''' and phone, then a regular row with contact, second address line, postal code and province,
    ''' and fax. Row 0 holds the column titles.
    ''' </summary>
    Private Sub PrintCustList()
        Dim TotalCount As Integer
        Dim TotalCust As Double = 0
        Dim render As New RenderTable(Pdoc)
        Dim ListTable As New RenderTable(Pdoc)

        'Set Page Property
        Pdoc.PageLayout.PageSettings.Landscape = True
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        ' Moves to the first system record so that the Company read below comes from that record.
        SysVar.TSysValueTable.First()
        'Header
        Pdoc.PageLayout.PageHeader = render
        render.Cols(0).SizingMode = TableSizingModeEnum.Auto
        render.Cols(1).SizingMode = TableSizingModeEnum.Auto
        render.Cols(2).SizingMode = TableSizingModeEnum.Auto
        render.Style.Spacing.Bottom = "2mm"
        render.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        render.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        render.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
        render.Cells(0, 0).SpanCols = 3
        render.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        render.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        render.Cells(0, 0).Style.FontSize = 12
        render.Cells(0, 0).Style.FontBold = True
        render.Cells(0, 0).Style.FontUnderline = True
        render.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        render.Cells(1, 0).Style.FontBold = True
        render.Cells(1, 1).Text = "CUSTOMER LIST"
        render.Cells(1, 1).Style.FontBold = True
        render.Cells(1, 1).Style.FontSize = 12
        ' The bracketed tags are filled in by the preview library with the current page number and
        ' the total page count.
        render.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        render.Cells(1, 2).Style.FontBold = True
        render.Rows(1).Style.FontSize = 12

        ' Marks row 0 as a table header so the column titles repeat at the top of each page the
        ' list spans.
        ListTable.RowGroups(0, 1).PageHeader = True
        ListTable.Cols(0).Width = 1.5
        ListTable.Cols(1).Width = 3.3
        ListTable.Cols(2).Width = 2.8
        ListTable.Cols(3).Width = 1.8
        ListTable.Cols(4).Width = 1.1


        ListTable.Cells(0, 0).Text = "CUSTOMER CODE"
        ListTable.Cells(0, 1).Text = "NAME / CONTACT"
        ListTable.Cells(0, 2).Text = "ADDRESS"
        ListTable.Cells(0, 3).Text = "CITY"
        ListTable.Cells(0, 4).Text = "PHONE/FAX"
        ListTable.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 10, FontStyle.Bold)
        ListTable.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        ListTable.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        ListTable.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)
        TotalCust = 0
        ' Starts at 1 because row 0 holds the column titles.
        TotalCount = 1
        ' Records are read in the order of this index, so the list is sorted by customer code.
        SysVar.TCustomerTable.ActiveIndex = "CUSTOMER_CUSTCODE"
        SysVar.TCustomerTable.First()

        While Not SysVar.TCustomerTable.EndOfTable
            TotalCust += 1

            ListTable.Cells(TotalCount, 0).Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Cust_Code").ToString.Trim
            ListTable.Cells(TotalCount, 1).Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
            ListTable.Cells(TotalCount, 2).Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Addr1").ToString.Trim
            ListTable.Cells(TotalCount, 3).Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "City").ToString.Trim
            ListTable.Cells(TotalCount, 4).Text = ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TCustomerTable, "Phone").ToString)
            ListTable.Rows(TotalCount).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

            TotalCount += 1
            ListTable.Cells(TotalCount, 1).Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Contact").ToString.Trim
            ListTable.Cells(TotalCount, 2).Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Addr2").ToString.Trim
            ListTable.Cells(TotalCount, 3).Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "PostalCode").ToString.Trim & "  " & DBFOpen.GetStrData(SysVar.TCustomerTable, "Province").ToString.Trim
            ListTable.Cells(TotalCount, 4).Text = ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TCustomerTable, "Fax").ToString)
            ListTable.Rows(TotalCount).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
            TotalCount += 1
            SysVar.TCustomerTable.Next()
        End While
        ' After N customers, TotalCount is 2N+1. That row is left blank and spans all five
        ' columns, and the total goes on row 2N+2. For example, 3 customers fill rows 1–6, leave
        ' row 7 blank and put the total on row 8. With an empty table, row 1 is blank and row 2
        ' reads "TOTAL CUSTOMERS:  0".
        ListTable.Cells(TotalCount, 0).SpanCols = 5
        TotalCount += 1
        ListTable.Cells(TotalCount, 0).SpanCols = 5
        ' The format adds thousands separators and always prints at least one digit, so 1234
        ' prints as "1,234" and 0 prints as "0".
        ListTable.Cells(TotalCount, 0).Text = "TOTAL CUSTOMERS:  " & Format(TotalCust, "###,###,##0")
        ListTable.Rows(TotalCount).Style.Font = New Font("Times New Roman", 9, FontStyle.Bold)

        ListTable.CellStyle.FontSize = 9
        ListTable.CellStyle.Padding.All = "1mm"

        ListTable.Style.Borders.All = New LineDef("1pt", Color.Black)
        ListTable.Style.GridLines.All = New LineDef("1pt", Color.Black)
        ListTable.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
        ListTable.Style.GridLines.Vert = New LineDef("1pt", Color.Black)

        ' The table is printed only once it is added to the document body, after all its rows and
        ' styles are set.
        Pdoc.Body.Children.Add(ListTable)

        ListTable = Nothing
        render = Nothing
        TotalCount = Nothing
        TotalCust = Nothing
    End Sub

End Class
