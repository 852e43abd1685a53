Imports C1.C1Preview
''' <summary>
''' Prints the company letterhead: the logo and the company block of SYSVALUE, as PrJob's page
''' header shows them.
''' </summary>
Public Class PrLetterH

    ''' <summary>
    ''' Pdoc is disposed as the form closes, so it is only built into while the form is open.
    ''' </summary>
    Private Sub PrLetterH_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Enter is turned into a Tab keystroke, moving focus to the next control.
    ''' </summary>
    Private Sub PrLetterH_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Loads the logo into PBox once per form load, so each later MakeHeader call can place it in
    ''' the header.
    ''' </summary>
    Private Sub PrLetterH_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnPreview, "Preview Letterhead on Screen")
        ToolTip.SetToolTip(btnPrint, "Print Letterhead to Printer")
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Letterhead")
        Dim cDataPath As String = ReturnUserDataPath().ToString()
        ' The logo has to reach PBox.Image before MakeHeader builds the header image from it.
        LoadSysLogoFile()
        ' The path is joined without a separator, so the data path must end with one; a missing
        ' file leaves PBox.Image as it was.
        If IO.File.Exists(cDataPath.ToString + "Logo.Bmp") Then
            Dim FhLogo As New IO.FileStream(cDataPath.ToString + "Logo.Bmp", IO.FileMode.Open, IO.FileAccess.Read)
            ' The image is copied into a new Bitmap because an image made by FromStream needs its
            ' stream, and that stream is closed right after.
            Using imgLogo As Image = Image.FromStream(FhLogo)
                PBox.Image = New Bitmap(imgLogo)
            End Using
            FhLogo.Close()
            FhLogo = Nothing
        End If
        cDataPath = Nothing
    End Sub

    ''' <summary>
    ''' Builds the letterhead as the page header. The logo sits on the left across both rows when
    ''' present, the company name appears in large red underlined type on the right, and below it
    ''' come the address, phone and e-mail/web lines in small italics.
    ''' </summary>
    Private Sub MakeHeader()
        Dim cAddress, cCTPST, cPhone, cInet As String
        Pdoc.AllowNonReflowableDocs = True
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        TSysValueTable.First()
        Dim rt As RenderTable = New RenderTable(Pdoc)
        Pdoc.PageLayout.PageHeader = rt
        rt.Style.Borders.Bottom = LineDef.Default
        rt.Style.Spacing.Bottom = ".5mm"
        rt.Cols(0).SizingMode = TableSizingModeEnum.Auto
        rt.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        ' The two rows form a page header group, so they repeat on each printed page.
        rt.RowGroups(0, 2).Header = TableHeaderEnum.Page
        If PBox.Image IsNot Nothing Then
            Dim ri As New RenderImage(PBox.Image)
            ri.Height = "2.25cm"
            rt.Cells(0, 0).RenderObject = ri
            rt.Cells(0, 0).SpanRows = 2
        End If
        rt.Cells(0, 1).Text = GetStrData(TSysValueTable, "Company").ToString.Trim
        rt.Cells(0, 1).Style.TextColor = Color.Red
        rt.Cells(0, 1).Style.FontSize = 18
        rt.Cells(0, 1).Style.FontUnderline = True
        cAddress = GetStrData(TSysValueTable, "Addr1").ToString.Trim
        If GetStrData(TSysValueTable, "Addr2").ToString.Trim.Length > 0 Then
            cAddress = cAddress.ToString() + "   " + GetStrData(TSysValueTable, "Addr2").ToString.Trim
        End If
        cCTPST = CityProv(GetStrData(TSysValueTable, "City").ToString.Trim, GetStrData(TSysValueTable, "Province").ToString.Trim, GetStrData(TSysValueTable, "PostalCode").ToString.Trim)
        ' City, province and postal code are combined by CityProv, and the result is appended only
        ' when it is not blank.
        If cCTPST.ToString.Trim.Length > 0 Then cAddress = cAddress.ToString.Trim + "   " + cCTPST.ToString.Trim
        cPhone = "Telephone " + ReturnPhoneFormat(GetStrData(TSysValueTable, "Phone").ToString)
        If GetStrData(TSysValueTable, "Fax").ToString.Trim.Length > 0 Then
            cPhone = cPhone.ToString() + "   FAX  " + ReturnPhoneFormat(GetStrData(TSysValueTable, "Fax").ToString)
        End If
        ' Trimming removes the joining spaces when either EMail or WebSite is empty.
        cInet = (GetStrData(TSysValueTable, "EMail").ToString.Trim + "  " + GetStrData(TSysValueTable, "WebSite").ToString.Trim).Trim
        rt.Cells(1, 1).Style.FontSize = 8
        rt.Cells(1, 1).Style.FontItalic = True
        rt.Cells(1, 1).Text = cAddress.ToString + vbCrLf + cPhone.ToString + vbCrLf + cInet.ToString
        rt = Nothing
    End Sub

    ''' <summary>
    ''' The printed page holds only the header, since nothing is added to the body; Clear afterwards
    ''' lets the next run start empty.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnPrint.Enabled = False
        btnExit.Enabled = False
        MakeHeader()
        Pdoc.Generate()
        Dim cPreviewer As New PreviewNew(Pdoc, "Print Letterhead", False)
        cPreviewer.ShowDialog(Me)
        cPreviewer.Dispose()
        Pdoc.Clear()
        GC.Collect()
        btnPreview.Enabled = True
        btnPrint.Enabled = True
        btnExit.Enabled = True
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnPrint.Enabled = False
        btnExit.Enabled = False
        MakeHeader()
        Pdoc.Generate()
        ' Print uses the same viewer with True as the third argument, shows it modelessly, and
        ' then returns focus to this form.
        Dim cPrinter As New PreviewNew(Pdoc, "Print Letterhead", True)
        cPrinter.Show(Me)
        cPrinter.Dispose()
        Pdoc.Clear()
        GC.Collect()
        Me.Focus()
        btnPreview.Enabled = True
        btnPrint.Enabled = True
        btnExit.Enabled = True
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
