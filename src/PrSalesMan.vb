' Builds a printable salesman list and shows it in a preview window. On load, the form shows a
' status window while PrintSalesManList fills Pdoc. It then generates the document, opens
' PreviewNew modally and closes itself once the preview is dismissed. PrintSalesManList sets the
' margins and a repeating page header holding the company name, date and page count. It then adds
' a five-column table with two rows per salesman, read from the shared salesman table in index
' order, followed by a total row. Closing the form disposes Pdoc.
Imports C1.C1Preview

Public Class PrSalesMan

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
    End Sub

#Region " Variable Auto Print Specialist Definitions "
#Region " Control Arrays and Specialist Variables "
#End Region
#End Region

#Region " Form_ Events Region "
    ''' <summary>
    ''' Pdoc was built and previewed during Load, so by now nothing else uses it; the forced
    ''' collection then reclaims the released render objects at once.
    ''' </summary>
    Private Sub PrSalesMan_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Pdoc.Dispose()
        GC.Collect()
    End Sub
    ''' <summary>
    ''' The order matters: PrintSalesManList must run before Generate so the preview gets laid-out
    ''' pages, and Close runs only after ShowDialog returns, so this form lives just as long as the
    ''' preview.
    ''' </summary>
    Private Sub PrSalesMan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim fstat As New frmStatus
        fstat.Show("Creating Salesman List. Please Wait...")
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        PrintSalesManList()
        Me.Pdoc.Generate()
        System.Windows.Forms.Cursor.Current = Cursors.Default
        fstat.Dispose()
        Dim FVI As New PreviewNew(Me.Pdoc, "Print Salesman List", False)
        FVI.ShowDialog(Me)
        FVI.Dispose()
        Me.Close()
    End Sub
#End Region

#Region "User Defined Functions "
    Private Sub PrintSalesManList()
        Dim I As Integer = 0
        Dim nCount As Double = 0
        Dim Tab1 As C1.C1Preview.RenderTable
        Dim tabList As C1.C1Preview.RenderTable
        Tab1 = New C1.C1Preview.RenderTable(Pdoc)
        tabList = New C1.C1Preview.RenderTable(Pdoc)
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"
        ' The system table is moved to its first record so that the Company value read for the
        ' header comes from that record.
        SysVar.TSysValueTable.First()
        ' As the page header, Tab1 is repeated on every page, and the [PageNo] and [PageCount]
        ' tags in its row 1 are filled in when the document is generated.
        Pdoc.PageLayout.PageHeader = Tab1
        Tab1.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        Tab1.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        Tab1.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        Tab1.Style.Spacing.Bottom = "2mm"
        Tab1.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        Tab1.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        Tab1.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
        ' Row 0 spans all three header columns so that the company name is centred across the full
        ' width, above the left, centre and right cells of row 1.
        Tab1.Cells(0, 0).SpanCols = 3
        Tab1.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        Tab1.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        Tab1.Cells(0, 0).Style.FontSize = 12
        Tab1.Cells(0, 0).Style.FontBold = True
        Tab1.Cells(0, 0).Style.FontUnderline = True
        Tab1.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        Tab1.Cells(1, 0).Style.FontBold = True
        Tab1.Cells(1, 1).Text = "SALESMAN LIST"
        Tab1.Cells(1, 1).Style.FontBold = True
        Tab1.Cells(1, 1).Style.FontSize = 10
        Tab1.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        Tab1.Cells(1, 2).Style.FontBold = True
        Tab1.Rows(1).Style.FontSize = 10
        I = 0
        ' Row 0 of the list is marked as a table header, so the column titles repeat at the top of
        ' each page the table runs onto.
        tabList.RowGroups(0, 1).PageHeader = True
        ' The five widths add up to 10.5 document units.
        tabList.Cols(0).Width = 1.5
        tabList.Cols(1).Width = 3.3
        tabList.Cols(2).Width = 2.8
        tabList.Cols(3).Width = 1.8
        tabList.Cols(4).Width = 1.1
        tabList.Cells(0, 0).Text = "SALESMAN CODE"
        tabList.Cells(0, 1).Text = "NAME"
        tabList.Cells(0, 2).Text = "ADDRESS"
        tabList.Cells(0, 3).Text = "CITY"
        tabList.Cells(0, 4).Text = "PHONE/CELL"
        tabList.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 10, FontStyle.Bold)
        tabList.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        tabList.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        tabList.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)
        I = 1
        nCount = 0
        ' Setting the index before First makes the loop visit salesmen in SALESMAN_SALESID order,
        ' starting from the beginning of the table.
        SysVar.TSalesManTable.ActiveIndex = "SALESMAN_SALESID"
        SysVar.TSalesManTable.First()
        Do While Not SysVar.TSalesManTable.EndOfTable = True
            nCount = nCount + 1
            tabList.Cells(I, 0).Text = DBFOpen.GetStrData(SysVar.TSalesManTable, "SALESID").ToString.Trim
            tabList.Cells(I, 1).Text = DBFOpen.GetStrData(SysVar.TSalesManTable, "LastName").ToString.Trim & ", " & DBFOpen.GetStrData(SysVar.TSalesManTable, "FirstName").ToString.Trim
            tabList.Cells(I, 2).Text = DBFOpen.GetStrData(SysVar.TSalesManTable, "Addr1").ToString.Trim
            tabList.Cells(I, 3).Text = DBFOpen.GetStrData(SysVar.TSalesManTable, "City").ToString.Trim
            tabList.Cells(I, 4).Text = SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TSalesManTable, "Phone"))
            tabList.Rows(I).Style.Font = New Font("TIMES NEW ROMAN", 10, FontStyle.Bold)
            I = I + 1
            tabList.Cells(I, 2).Text = DBFOpen.GetStrData(SysVar.TSalesManTable, "Addr2").ToString.Trim
            tabList.Cells(I, 3).Text = DBFOpen.GetStrData(SysVar.TSalesManTable, "PostalCode").ToString.Trim & "  " & DBFOpen.GetStrData(SysVar.TSalesManTable, "Province").ToString.Trim
            tabList.Cells(I, 4).Text = SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TSalesManTable, "CellNum"))
            tabList.Rows(I).Style.Font = New Font("TIMES NEW ROMAN", 10, FontStyle.Regular)
            I = I + 1
            ' Moving to the next record must stay the last step of the loop, or EndOfTable never
            ' turns true.
            SysVar.TSalesManTable.Next()
        Loop
        tabList.Cells(I, 1).Text = "TOTAL SALESPEOPLE:  " & Format(nCount, "###,###,##0")
        tabList.Rows(I).Style.Font = New Font("TIMES NEW ROMAN", 10, FontStyle.Bold)
        I = I + 1
        ' These styles are applied once, after all rows exist, and give every cell 1 mm padding
        ' and 1 pt black borders and grid lines.
        tabList.CellStyle.FontSize = 10
        tabList.CellStyle.Padding.All = "1mm"
        tabList.Style.Borders.All = New LineDef("1pt", Color.Black)
        tabList.Style.GridLines.All = New LineDef("1pt", Color.Black)
        tabList.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
        tabList.Style.GridLines.Vert = New LineDef("1pt", Color.Black)
        ' The list table is the body's only child; the header table reaches the page through
        ' PageLayout instead.
        Pdoc.Body.Children.Add(tabList)
        ' Clearing the locals does not remove the tables, because Pdoc still holds references to
        ' them.
        tabList = Nothing
        Tab1 = Nothing
        I = 0
        nCount = 0
    End Sub
#End Region

End Class
