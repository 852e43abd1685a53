' Builds a one-page job sheet for one job record and shows it in a modal preview, then closes the
' form. The Friend constructor stores the job number, and the Load handler does the rest. It loads
' the logo into PBox, pads the job number, and calls PrintJobs. PrintJobs calls MakeHeader before
' StartDoc, so the page header table is in the layout before body content is drawn at fixed
' coordinates. TJobNoTable, TSysValueTable and TCustomerTable are shared cursors, and each method
' runs its own Find on the job record rather than trusting the current position. Pdoc is disposed
' on closing, so it must not be used once the form has closed.
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Color
Imports System.Drawing.Printing
Imports C1.C1Preview
Public Class PrJob

    ''' <summary>
    ''' Key of the job to print. Load pads it to width 10, and every later Find builds its "JOBNO:"
    ''' key from that padded value.
    ''' </summary>
    Private cJobNo As String

    ''' <summary>
    ''' Flag passed in by the constructor and reset to False when the form closes.
    ''' </summary>
    Private lPrint As Boolean

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Chains to Me.New first so the designer-created Pdoc and PBox exist before Load runs. A
    ''' Nothing cJob raises an exception at the ToString call.
    ''' </summary>
    Friend Sub New(ByVal cJob As String, ByVal lPr As Boolean)
        Me.New()

        ' Add any initialization after the InitializeComponent() call.
        cJobNo = cJob.ToString()
        lPrint = lPr

    End Sub

    ''' <summary>
    ''' Runs when Load calls Me.Close after the preview dialog returns. Disposing Pdoc here means
    ''' the document lives only as long as this form.
    ''' </summary>
    Private Sub PrJob_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        cJobNo = Nothing
        lPrint = False
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Does all the work of the form in one pass. It shows the status form, loads the logo, builds
    ''' the document, shows the preview and then closes the form, so the form itself is never seen
    ''' empty.
    ''' </summary>
    Private Sub PrJob_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim frmStatusBar As New frmStatus()
        'display message
        frmStatusBar.Show("Creating Job Print. Please Wait...")

        Cursor.Current = Cursors.WaitCursor
        Cursor.Current = Cursors.WaitCursor
        ' The logo path is built by plain concatenation with "Logo.Bmp", so the returned data path
        ' must already end with a directory separator.
        Dim cDataPath As String = ReturnUserDataPath().ToString()
        TSysValueTable.First()
        LoadSysLogoFile()
        ' The logo is read straight after LoadSysLogoFile with FileMode.Open, which throws if no
        ' Logo.Bmp exists at that path.
        Dim FhLogo As New IO.FileStream(cDataPath.ToString + "Logo.Bmp", IO.FileMode.Open, IO.FileAccess.Read)
        ' The image is copied into a new Bitmap so PBox keeps a picture that doesn't depend on the
        ' stream. GDI+ images created from a stream need that stream open, and it is closed two
        ' lines later.
        Using imgLogo As Image = Image.FromStream(FhLogo)
            PBox.Image = New Bitmap(imgLogo)
        End Using
        FhLogo.Close()
        FhLogo = Nothing
        cDataPath = Nothing
        ' FillFieldSpace pads the key to 10 characters before the first lookup, so the padded form
        ' is what every later Find and the printed job number use.
        cJobNo = SysFunc.FillFieldSpace(cJobNo.ToString, 10)
        TJobNoTable.Find("JOBNO:" + PrepareStr(cJobNo.ToString), "JOBNO_JOBNO", False, False)
        PrintJobs()
        ' Return to default cursor
        Cursor.Current = Cursors.Default
        'close status bar
        frmStatusBar.Dispose()
        ' The preview is modal, so Me.Close only runs after the user closes it. That close fires
        ' FormClosing, which disposes Pdoc.
        Dim cPreviewer As New PreviewNew(Pdoc, "Print Job", False)
        cPreviewer.ShowDialog(Me)
        cPreviewer.Dispose()
        Me.Close()

    End Sub

    ''' <summary>
    ''' Draws the job body with absolute RenderDirectText and RenderDirectLine calls. Labels go
    ''' right-aligned in a box at x 0.2, width 1.4. Values go left-aligned from x 1.75, with an
    ''' underline from 1.75 to 7.39 at y + 0.25. nFirstLine moves 0.3 per row. For example, Load
    ''' Type sits at 2.6 with its line at 2.85, and Pickup From starts at 2.9.
    ''' </summary>
    Private Sub PrintJobs()
        Dim db As Font
        Dim dbb As Font
        Dim nFirstLine As Double
        ' Use C1PrintDocument with no other controls
        Cursor.Current = Cursors.WaitCursor
        ' The RenderDirect calls below place content at fixed positions, which this setting allows
        ' on the document.
        Pdoc.AllowNonReflowableDocs = True
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        'make header
        MakeHeader()
        ' Begin document
        Pdoc.StartDoc()
        ' Re-positions the job cursor, because MakeHeader ran its own Finds and the GetStrData and
        ' Get calls below read whichever record is current.
        TJobNoTable.Find("JOBNO:" + PrepareStr(cJobNo.ToString), "JOBNO_JOBNO", False, False)
        TSysValueTable.First()
        db = New Font("TIMES NEW ROMAN", 12, FontStyle.Regular)
        dbb = New Font("TIMES NEW ROMAN", 12, FontStyle.Bold)
        ' The body starts at 2.6 so the first row falls below the header table.
        nFirstLine = 2.6
        ' LOADTYPE
        TSysValueTable.First()
        ' Pdoc.Style carries over from call to call, so each row sets font and alignment again.
        ' Labels use the regular font and values the bold one.
        Pdoc.Style.Font = db
        Pdoc.Style.TextAlignHorz = AlignHorzEnum.Right
        Pdoc.RenderDirectText(0.2, nFirstLine, "Load Type: ", 1.4, 0.2, Pdoc.Style)
        Pdoc.Style.Font = dbb
        Pdoc.Style.TextAlignHorz = AlignHorzEnum.Left
        Pdoc.RenderDirectText(1.75, nFirstLine, GetStrData(TJobNoTable, "PickLoad").ToString.Trim, 6.0, 0.2, Pdoc.Style)
        Pdoc.RenderDirectLine(1.75, nFirstLine + 0.25, 7.39, nFirstLine + 0.25)
        ' PICKUP FROM
        nFirstLine += 0.3
        Pdoc.Style.Font = db
        Pdoc.Style.TextAlignHorz = AlignHorzEnum.Right
        Pdoc.RenderDirectText(0.2, nFirstLine, "Pickup From: ", 1.4, 0.2, Pdoc.Style)
        Pdoc.Style.Font = dbb
        Pdoc.Style.TextAlignHorz = AlignHorzEnum.Left
        Pdoc.RenderDirectText(1.75, nFirstLine, GetStrData(TJobNoTable, "PickFrom").ToString.Trim, 6.7, 0.2, Pdoc.Style)
        ' An optional address line advances nFirstLine only when it is printed, so empty parts
        ' take no vertical space.
        If GetStrData(TJobNoTable, "PickAddr").ToString.Trim.Length > 0 Then
            ' ADDR1
            nFirstLine += 0.3
            Pdoc.Style.Font = dbb
            Pdoc.Style.TextAlignHorz = AlignHorzEnum.Left
            Pdoc.RenderDirectText(1.75, nFirstLine, GetStrData(TJobNoTable, "PickAddr").ToString.Trim, 6.7, 0.2, Pdoc.Style)
        End If
        ' ADDR2
        Dim [cSTR] As String = GetStrData(TJobNoTable, "PickCity").ToString.Trim
        If [cSTR].ToString.Trim.Length > 0 Then
            [cSTR] = [cSTR].ToString() + ",  " + GetStrData(TJobNoTable, "PickProv").ToString.Trim
        Else
            [cSTR] = GetStrData(TJobNoTable, "PickProv").ToString.Trim
        End If
        If [cSTR].ToString.Trim.Length > 0 Then
            [cSTR] = [cSTR].ToString() + ",  " + GetStrData(TJobNoTable, "PickPostal").ToString.Trim
        Else
            [cSTR] = GetStrData(TJobNoTable, "PickPostal").ToString.Trim
        End If
        If [cSTR].ToString.Trim.Length > 0 Then
            nFirstLine += 0.3
            Pdoc.Style.Font = dbb
            Pdoc.Style.TextAlignHorz = AlignHorzEnum.Left
            Pdoc.RenderDirectText(1.75, nFirstLine, [cSTR].ToString.Trim, 6.7, 0.2, Pdoc.Style)
        End If
        ' One underline is drawn under whichever line was printed last for the pickup party, not
        ' under each address line.
        Pdoc.RenderDirectLine(1.75, nFirstLine + 0.25, 7.39, nFirstLine + 0.25)
        ' PICKUP DATE
        nFirstLine += 0.3
        Pdoc.Style.Font = db
        Pdoc.Style.TextAlignHorz = AlignHorzEnum.Right
        Pdoc.RenderDirectText(0.2, nFirstLine, "Pickup Date: ", 1.4, 0.2, Pdoc.Style)
        Pdoc.Style.Font = dbb
        Pdoc.Style.TextAlignHorz = AlignHorzEnum.Left
        ' A null pickup date prints blank spaces, so the row keeps its label and underline for
        ' hand entry.
        If TJobNoTable.Get("PickupDate").IsNull Then
            Pdoc.RenderDirectText(1.75, nFirstLine, "  ", 0.2, 0.2, Pdoc.Style)
        Else
            Pdoc.RenderDirectText(1.75, nFirstLine, Format(TJobNoTable.Get("PickupDate").Value, "MMMM dd, yyyy"), 3.47, 0.2, Pdoc.Style)
        End If
        Pdoc.RenderDirectLine(1.75, nFirstLine + 0.25, 7.39, nFirstLine + 0.25)


        ' DELIVER TO
        nFirstLine += 0.3
        Pdoc.Style.Font = db
        Pdoc.Style.TextAlignHorz = AlignHorzEnum.Right
        Pdoc.RenderDirectText(0.2, nFirstLine, "Deliver To: ", 1.4, 0.2, Pdoc.Style)
        Pdoc.Style.Font = dbb
        Pdoc.Style.TextAlignHorz = AlignHorzEnum.Left
        ' The Deliver To block repeats the pickup layout with the Drop fields, including the same
        ' address assembly and skipped empty lines.
        Pdoc.RenderDirectText(1.75, nFirstLine, GetStrData(TJobNoTable, "DropName").ToString.Trim, 6.7, 0.2, Pdoc.Style)
        If GetStrData(TJobNoTable, "DropAddr").ToString.Trim.Length > 0 Then
            ' ADDR1
            nFirstLine += 0.3
            Pdoc.Style.Font = dbb
            Pdoc.Style.TextAlignHorz = AlignHorzEnum.Left
            Pdoc.RenderDirectText(1.75, nFirstLine, GetStrData(TJobNoTable, "DropAddr").ToString.Trim, 6.7, 0.2, Pdoc.Style)
        End If
        ' ADDR2
        [cSTR] = GetStrData(TJobNoTable, "DropCity").ToString.Trim
        If [cSTR].ToString.Trim.Length > 0 Then
            [cSTR] = [cSTR].ToString() + ",  " + GetStrData(TJobNoTable, "DropProv").ToString.Trim
        Else
            [cSTR] = GetStrData(TJobNoTable, "DropProv").ToString.Trim
        End If
        If [cSTR].ToString.Trim.Length > 0 Then
            [cSTR] = [cSTR].ToString() + ",  " + GetStrData(TJobNoTable, "DropPostal").ToString.Trim
        Else
            [cSTR] = GetStrData(TJobNoTable, "DropPostal").ToString.Trim
        End If
        If [cSTR].ToString.Trim.Length > 0 Then
            nFirstLine += 0.3
            Pdoc.Style.Font = dbb
            Pdoc.Style.TextAlignHorz = AlignHorzEnum.Left
            Pdoc.RenderDirectText(1.75, nFirstLine, [cSTR].ToString.Trim, 6.7, 0.2, Pdoc.Style)
        End If
        Pdoc.RenderDirectLine(1.75, nFirstLine + 0.25, 7.39, nFirstLine + 0.25)
        nFirstLine += 0.3
        Pdoc.Style.Font = db
        Pdoc.Style.TextAlignHorz = AlignHorzEnum.Right
        Pdoc.RenderDirectText(0.2, nFirstLine, "Load Type: ", 1.4, 0.2, Pdoc.Style)
        Pdoc.Style.Font = dbb
        Pdoc.Style.TextAlignHorz = AlignHorzEnum.Left
        Pdoc.RenderDirectText(1.75, nFirstLine, GetStrData(TJobNoTable, "DropLoad").ToString.Trim, 6.0, 0.2, Pdoc.Style)
        Pdoc.RenderDirectLine(1.75, nFirstLine + 0.25, 7.39, nFirstLine + 0.25)
        ' RETURN TO DOCK
        nFirstLine += 0.3
        Pdoc.Style.Font = db
        Pdoc.Style.TextAlignHorz = AlignHorzEnum.Right
        Pdoc.RenderDirectText(0.2, nFirstLine, "Return to Dock: ", 1.4, 0.2, Pdoc.Style)
        Pdoc.Style.Font = dbb
        Pdoc.Style.TextAlignHorz = AlignHorzEnum.Left
        ' The dock code is printed followed by the name returned by GetTerminalName for that same
        ' code.
        Pdoc.RenderDirectText(1.75, nFirstLine, GetStrData(TJobNoTable, "ReturnDock").ToString.Trim + "   " + GetTerminalName(GetStrData(TJobNoTable, "ReturnDock").ToString).ToString.Trim, 6.0, 0.2, Pdoc.Style)
        Pdoc.RenderDirectLine(1.75, nFirstLine + 0.25, 7.39, nFirstLine + 0.25)
        '' RETURN DATE
        nFirstLine += 0.3
        Pdoc.Style.Font = db
        Pdoc.Style.TextAlignHorz = AlignHorzEnum.Right
        Pdoc.RenderDirectText(0.2, nFirstLine, "Return (Drop) Date: ", 1.39, 0.2, Pdoc.Style)
        Pdoc.Style.Font = dbb
        Pdoc.Style.TextAlignHorz = AlignHorzEnum.Left
        ' As with the pickup date, a null drop date leaves the field blank but still draws the
        ' line.
        If TJobNoTable.Get("DropDate").IsNull Then
            Pdoc.RenderDirectText(1.75, nFirstLine, "  ", 7.39, 0.2, Pdoc.Style)
        Else
            Pdoc.RenderDirectText(1.75, nFirstLine, Format(TJobNoTable.Get("DropDate").Value, "MMMM dd, yyyy"), 7.39, 0.2, Pdoc.Style)
        End If
        Pdoc.RenderDirectLine(1.75, nFirstLine + 0.25, 7.39, nFirstLine + 0.25)

        'container size
        nFirstLine += 0.3
        Pdoc.Style.Font = db
        Pdoc.Style.TextAlignHorz = AlignHorzEnum.Right
        Pdoc.RenderDirectText(0.2, nFirstLine, "Container Size: ", 1.4, 0.2, Pdoc.Style)
        Pdoc.Style.Font = dbb
        Pdoc.Style.TextAlignHorz = AlignHorzEnum.Left
        Pdoc.RenderDirectText(1.75, nFirstLine, GetStrData(TJobNoTable, "CanSize").ToString.Trim, 7.39, 0.2, Pdoc.Style)
        Pdoc.RenderDirectLine(1.75, nFirstLine + 0.25, 7.39, nFirstLine + 0.25)

        'Chassis Type
        nFirstLine += 0.3
        Pdoc.Style.Font = db
        Pdoc.Style.TextAlignHorz = AlignHorzEnum.Right
        Pdoc.RenderDirectText(0.2, nFirstLine, "Chassis Type: ", 1.4, 0.2, Pdoc.Style)
        Pdoc.Style.Font = dbb
        Pdoc.Style.TextAlignHorz = AlignHorzEnum.Left
        Pdoc.RenderDirectText(1.75, nFirstLine, GetStrData(TJobNoTable, "TrType").ToString.Trim, 7.39, 0.2, Pdoc.Style)
        Pdoc.RenderDirectLine(1.75, nFirstLine + 0.25, 7.39, nFirstLine + 0.25)

        'steamship
        nFirstLine += 0.3
        Pdoc.Style.Font = db
        Pdoc.Style.TextAlignHorz = AlignHorzEnum.Right
        Pdoc.RenderDirectText(0.2, nFirstLine, "Steamship Line: ", 1.4, 0.2, Pdoc.Style)
        Pdoc.Style.Font = dbb
        Pdoc.Style.TextAlignHorz = AlignHorzEnum.Left
        Pdoc.RenderDirectText(1.75, nFirstLine, GetStrData(TJobNoTable, "SteamShip").ToString.Trim, 7.39, 0.2, Pdoc.Style)
        Pdoc.RenderDirectLine(1.75, nFirstLine + 0.25, 7.39, nFirstLine + 0.25)

        ' BOOKING/REALSE
        nFirstLine += 0.3
        Pdoc.Style.Font = db
        Pdoc.Style.TextAlignHorz = AlignHorzEnum.Right
        Pdoc.RenderDirectText(0.2, nFirstLine, "Booking/Release #: ", 1.32, 0.2, Pdoc.Style)
        Pdoc.Style.Font = dbb
        Pdoc.Style.TextAlignHorz = AlignHorzEnum.Left
        Pdoc.RenderDirectText(1.75, nFirstLine, GetStrData(TJobNoTable, "Booking").ToString.Trim, 7.39, 0.2, Pdoc.Style)
        Pdoc.RenderDirectLine(1.75, nFirstLine + 0.25, 7.39, nFirstLine + 0.25)

        ' REFERENCE #
        nFirstLine += 0.3
        Pdoc.Style.Font = db
        Pdoc.Style.TextAlignHorz = AlignHorzEnum.Right
        Pdoc.RenderDirectText(0.2, nFirstLine, "Reference #: ", 1.4, 0.2, Pdoc.Style)
        Pdoc.Style.Font = dbb
        Pdoc.Style.TextAlignHorz = AlignHorzEnum.Left
        Pdoc.RenderDirectText(1.75, nFirstLine, GetStrData(TJobNoTable, "ReferenceNum").ToString.Trim, 6.7, 0.2, Pdoc.Style)
        Pdoc.RenderDirectLine(1.75, nFirstLine + 0.25, 7.39, nFirstLine + 0.25)

        ' Container No1
        nFirstLine += 0.3
        Pdoc.Style.Font = db
        Pdoc.Style.TextAlignHorz = AlignHorzEnum.Right
        Pdoc.RenderDirectText(0.2, nFirstLine, "Container 1 #: ", 1.4, 0.2, Pdoc.Style)
        Pdoc.Style.Font = dbb
        Pdoc.Style.TextAlignHorz = AlignHorzEnum.Left
        Pdoc.RenderDirectText(1.75, nFirstLine, GetStrData(TJobNoTable, "Container").ToString.Trim, 6.7, 0.2, Pdoc.Style)
        Pdoc.RenderDirectLine(1.75, nFirstLine + 0.25, 7.39, nFirstLine + 0.25)

        ' Container No2
        nFirstLine += 0.3
        ' nFirstLine already advanced for this row. If Container2 is empty, nothing is drawn and
        ' the Driver 1 row takes its place. For example, with Container 1 at y, Driver 1 lands at
        ' y + 0.3 without a second container and at y + 0.6 with one.
        If GetStrData(TJobNoTable, "Container2").ToString.Trim.Length > 0 Then
            Pdoc.Style.Font = db
            Pdoc.Style.TextAlignHorz = AlignHorzEnum.Right
            Pdoc.RenderDirectText(0.2, nFirstLine, "Container 2 #: ", 1.4, 0.2, Pdoc.Style)
            Pdoc.Style.Font = dbb
            Pdoc.Style.TextAlignHorz = AlignHorzEnum.Left
            Pdoc.RenderDirectText(1.75, nFirstLine, GetStrData(TJobNoTable, "Container2").ToString.Trim, 6.7, 0.2, Pdoc.Style)
            Pdoc.RenderDirectLine(1.75, nFirstLine + 0.25, 7.39, nFirstLine + 0.25)
            nFirstLine += 0.3
        End If

        'empty spcase for truck line  x5
        Pdoc.Style.Font = db
        Pdoc.Style.TextAlignHorz = AlignHorzEnum.Right
        Pdoc.RenderDirectText(0.2, nFirstLine, "Unit # / Driver 1: ", 1.4, 0.2, Pdoc.Style)
        Pdoc.Style.Font = dbb
        Pdoc.Style.TextAlignHorz = AlignHorzEnum.Left
        Pdoc.RenderDirectLine(1.75, nFirstLine + 0.25, 7.39, nFirstLine + 0.25)

        nFirstLine += 0.3
        Pdoc.Style.Font = db
        Pdoc.Style.TextAlignHorz = AlignHorzEnum.Right
        Pdoc.RenderDirectText(0.2, nFirstLine, "Unit # / Driver 2: ", 1.4, 0.2, Pdoc.Style)
        Pdoc.Style.Font = dbb
        Pdoc.Style.TextAlignHorz = AlignHorzEnum.Left
        Pdoc.RenderDirectLine(1.75, nFirstLine + 0.25, 7.39, nFirstLine + 0.25)

        nFirstLine += 0.3
        Pdoc.Style.Font = db
        Pdoc.Style.TextAlignHorz = AlignHorzEnum.Right
        Pdoc.RenderDirectText(0.2, nFirstLine, "Unit # / Driver 3: ", 1.4, 0.2, Pdoc.Style)
        Pdoc.Style.Font = dbb
        Pdoc.Style.TextAlignHorz = AlignHorzEnum.Left
        Pdoc.RenderDirectLine(1.75, nFirstLine + 0.25, 7.39, nFirstLine + 0.25)

        nFirstLine += 0.3
        Pdoc.Style.Font = db
        Pdoc.Style.TextAlignHorz = AlignHorzEnum.Right
        Pdoc.RenderDirectText(0.2, nFirstLine, "Unit # / Driver 4: ", 1.4, 0.2, Pdoc.Style)
        Pdoc.Style.Font = dbb
        Pdoc.Style.TextAlignHorz = AlignHorzEnum.Left
        Pdoc.RenderDirectLine(1.75, nFirstLine + 0.25, 7.39, nFirstLine + 0.25)

        'chassis or trailer
        nFirstLine += 0.3
        Pdoc.Style.Font = db
        Pdoc.Style.TextAlignHorz = AlignHorzEnum.Right
        Pdoc.RenderDirectText(0.2, nFirstLine, "Chassis (Trailer): ", 1.4, 0.2, Pdoc.Style)
        Pdoc.Style.Font = dbb
        Pdoc.Style.TextAlignHorz = AlignHorzEnum.Left
        Pdoc.RenderDirectLine(1.75, nFirstLine + 0.25, 7.39, nFirstLine + 0.25)

        'comments
        nFirstLine += 0.3
        Pdoc.Style.Font = db
        Pdoc.Style.TextAlignHorz = AlignHorzEnum.Right
        Pdoc.RenderDirectText(0.2, nFirstLine, "Comments: ", 1.4, 0.2, Pdoc.Style)
        Pdoc.Style.Font = dbb
        Pdoc.Style.TextAlignHorz = AlignHorzEnum.Left
        ' The comments box is 0.35 high instead of 0.2, so its underline is drawn at + 0.35.
        Pdoc.RenderDirectText(1.75, nFirstLine, GetStrData(TJobNoTable, "Comments").ToString.Trim, 6.7, 0.35, Pdoc.Style)
        Pdoc.RenderDirectLine(1.75, nFirstLine + 0.35, 7.39, nFirstLine + 0.35)

        ' End the document
        Pdoc.EndDoc()
        Cursor.Current = Cursors.Default
        db = Nothing
        dbb = Nothing
        nFirstLine = Nothing
        [cSTR] = Nothing
    End Sub
    ''' <summary>
    ''' Builds the page header as a RenderTable with four columns. Column 0 holds the logo, column 1
    ''' the centred company block, and columns 2 and 3 are bold with right-aligned text. Below that
    ''' are a full-width job-number row, a spacer, and a customer block that appears only when both
    ''' the job and its customer are found.
    ''' </summary>
    Private Sub MakeHeader()
        Dim cComp As String = ""
        Dim cCity As String
        Dim i As Integer = 0
        ' This first lookup fills cComp, but the customer block recomputes it from its own Find
        ' further down.
        If TJobNoTable.Find("JOBNO:" + SysFunc.PrepareStr(cJobNo.ToString), "JOBNO_JOBNO", False, False) = True Then
            cComp = GetStrData(TJobNoTable, "Cust_Code").ToString
        End If
        ' Setting the table as PageHeader makes it repeat on every page of Pdoc.
        Dim rt As RenderTable = New RenderTable(Pdoc)
        Pdoc.PageLayout.PageHeader = rt
        rt.Style.Borders.Bottom = LineDef.Default
        rt.Style.Spacing.Bottom = ".5mm"
        rt.Cols(0).SizingMode = TableSizingModeEnum.Auto
        rt.Cols(2).SizingMode = TableSizingModeEnum.Auto
        rt.Cols(3).SizingMode = TableSizingModeEnum.Auto
        rt.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        rt.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
        rt.Style.MeasureTrailingSpaces = True
        Dim ri As New RenderImage(PBox.Image)
        ri.Height = "2.5cm"
        ' Rows 0 and 1 are marked as a page-level table header.
        rt.RowGroups(0, 2).Header = TableHeaderEnum.Page
        '1 row LOGO
        rt.Cells(0, 0).RenderObject = ri
        ' The logo cell spans rows 0 to 2 in column 0, beside the company name and the address
        ' block.
        rt.Cells(0, 0).SpanRows = 3
        rt.Cells(0, 1).Text = GetStrData(TSysValueTable, "Company").ToString.Trim
        rt.Cells(0, 1).Style.TextColor = Color.Red
        rt.Cells(0, 1).Style.FontSize = 18
        rt.Cells(0, 1).Style.FontUnderline = True
        rt.Cells(0, 1).Style.TextAlignHorz = AlignHorzEnum.Center
        Dim cPhone As String = ""
        Dim cAddress As String = ""
        Dim cCTPST As String = ""
        Dim cInet As String = ""
        ' The company address joins Addr1, an optional Addr2 and the CityProv result with three
        ' spaces, skipping parts that are empty.
        cAddress = GetStrData(TSysValueTable, "Addr1").ToString.Trim
        If GetStrData(TSysValueTable, "Addr2").ToString.Trim.Length > 0 Then
            cAddress = cAddress.ToString() + "   " + GetStrData(TSysValueTable, "Addr2").ToString.Trim
        End If
        cCTPST = CityProv(GetStrData(TSysValueTable, "City").ToString.Trim, GetStrData(TSysValueTable, "Province").ToString.Trim, GetStrData(TSysValueTable, "PostalCode").ToString.Trim)
        If cCTPST.ToString.Trim.Length > 0 Then
            cAddress = cAddress.ToString.Trim + "   " + cCTPST.ToString.Trim
        End If
        ' The "Telephone " prefix is always added, even when Phone is empty. FAX is appended only
        ' when a fax number exists.
        cPhone = "Telephone " + ReturnPhoneFormat(GetStrData(TSysValueTable, "Phone").ToString)
        If GetStrData(TSysValueTable, "Fax").ToString.Trim.Length > 0 Then
            cPhone = cPhone.ToString() + "   FAX  " + ReturnPhoneFormat(GetStrData(TSysValueTable, "Fax").ToString)
        End If
        If GetStrData(TSysValueTable, "EMail").ToString.Trim.Length > 0 Then
            cInet = GetStrData(TSysValueTable, "EMail").ToString.Trim
        End If
        If GetStrData(TSysValueTable, "WebSite").ToString.Trim.Length > 0 Then
            cInet = cInet.ToString() + "  " + GetStrData(TSysValueTable, "WebSite").ToString.Trim
        End If
        ' Trimming removes the leading separator left when EMail is empty but WebSite is not.
        cInet = cInet.ToString.Trim
        rt.Cells(1, 1).Style.FontSize = 8
        ' The address, phone and internet lines are stacked in one cell with vbCrLf, and the cell
        ' spans rows 1 to 4.
        rt.Cells(1, 1).Text = cAddress.ToString + vbCrLf + cPhone.ToString + vbCrLf + cInet.ToString
        rt.Cells(1, 1).SpanRows = 4
        rt.Cells(1, 1).Style.TextAlignHorz = AlignHorzEnum.Center
        rt.Cells(1, 1).Style.FontItalic = True

        rt.Cols(2).Style.FontBold = True
        rt.Cols(3).Style.FontBold = True
        ' Rows 2 to 4 of column 3 each get a single space as text.
        rt.Cells(2, 3).Text = " "
        'AsOfDate
        rt.Cells(3, 3).Style.FontSize = 10
        rt.Cells(3, 3).Style.TextAlignHorz = AlignHorzEnum.Right
        rt.Cells(3, 3).Text = " "
        ' User
        rt.Cells(4, 3).Text = " "
        'job no
        rt.Cells(5, 0).SpanCols = 3
        rt.Cells(5, 0).Style.TextColor = Color.Red
        rt.Cells(5, 0).Style.FontSize = 18
        rt.Cells(5, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        If TJobNoTable.Find("JOBNO:" + PrepareStr(cJobNo.ToString), "JOBNO_JOBNO", False, False) Then
            ' If the job is found, the line shows the trimmed job number and Container 1, plus
            ' Container 2 when present. IIf evaluates both branches, but both only read strings.
            ' For example, job "J1" with container "ABCU1" and no second container gives "Job
            ' Number: J1   ABCU1 ".
            rt.Cells(5, 0).Text = "Job Number: " + cJobNo.ToString.Trim + "   " + GetStrData(TJobNoTable, "Container").ToString.Trim & IIf(GetStrData(TJobNoTable, "Container2").ToString.Trim.Length > 0, "       " + GetStrData(TJobNoTable, "Container2").ToString.Trim, " ")
        Else
            rt.Cells(5, 0).Text = "Job Number: " + cJobNo.ToString.Trim
        End If
        rt.Rows(5).Style.FontBold = True
        'empty
        rt.Cells(6, 0).SpanCols = 3
        rt.Cells(6, 0).Style.TextColor = Color.Black
        rt.Cells(6, 0).Style.FontSize = 8
        rt.Cells(6, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        rt.Cells(6, 0).Text = " "
        'Cust
        If TJobNoTable.Find("JOBNO:" + PrepareStr(cJobNo.ToString), "JOBNO_JOBNO", False, False) = True Then
            cComp = GetStrData(TJobNoTable, "Cust_Code").ToString
            If TCustomerTable.Find("CUST_CODE:" + PrepareStr(cComp.ToString), "CUSTOMER_CUSTCODE", False, False) = True Then
                rt.Cells(7, 0).SpanCols = 2
                rt.Cells(7, 0).Style.TextAlignHorz = AlignHorzEnum.Left
                rt.Cells(7, 0).Text = GetStrData(TCustomerTable, "Company").ToString.Trim
                'AsOfDate
                rt.Cells(7, 3).Style.TextAlignHorz = AlignHorzEnum.Right
                ' The DATE shown is today's date when the header is built, not a date from the job
                ' record.
                rt.Cells(7, 3).Text = "DATE: " + Format(Now.Date, "MMM dd, yyyy")
                rt.Rows(7).Style.TextColor = Color.Black
                rt.Rows(7).Style.FontSize = 10
                rt.Rows(7).Style.FontBold = True
                'cust addr
                rt.Cells(8, 0).SpanCols = 2
                rt.Cells(8, 0).Style.TextAlignHorz = AlignHorzEnum.Left
                rt.Cells(8, 0).Text = GetStrData(TCustomerTable, "Addr1").ToString.Trim
                rt.Rows(8).Style.TextColor = Color.Black
                rt.Rows(8).Style.FontSize = 10
                rt.Rows(8).Style.FontBold = True
                ' i tracks the next free row. With Addr2 present it is used at 9, the city line
                ' goes to 10 and the country to 11. Without Addr2, the city goes to 9 and the
                ' country to 10.
                i = 9
                If GetStrData(TCustomerTable, "Addr2").ToString.Trim.Length > 0 Then
                    rt.Cells(i, 0).SpanCols = 2
                    rt.Cells(i, 0).Style.TextAlignHorz = AlignHorzEnum.Left
                    rt.Cells(i, 0).Text = GetStrData(TCustomerTable, "Addr2").ToString.Trim
                    rt.Rows(i).Style.TextColor = Color.Black
                    rt.Rows(i).Style.FontSize = 10
                    rt.Rows(i).Style.FontBold = True
                    i += 1
                End If
                cCity = CityProv(GetStrData(TCustomerTable, "City").ToString, GetStrData(TCustomerTable, "Province").ToString, GetStrData(TCustomerTable, "PostalCode").ToString)
                rt.Cells(i, 0).SpanCols = 2
                rt.Cells(i, 0).Style.TextAlignHorz = AlignHorzEnum.Left
                rt.Cells(i, 0).Text = cCity.ToString.Trim
                rt.Rows(i).Style.TextColor = Color.Black
                rt.Rows(i).Style.FontSize = 10
                rt.Rows(i).Style.FontBold = True
                i += 1
                cCity = GetStrData(TCustomerTable, "Country").ToString.Trim
                If cCity.ToString.Length > 0 Then
                    ' The country line is added only when the country is non-empty and not
                    ' "CANADA". The match ignores case because both sides are upper-cased.
                    If cCity.ToString.ToUpper <> "CANADA" Then
                        rt.Cells(i, 0).SpanCols = 2
                        rt.Cells(i, 0).Style.TextAlignHorz = AlignHorzEnum.Left
                        rt.Cells(i, 0).Text = cCity.ToString.Trim
                        rt.Rows(i).Style.TextColor = Color.Black
                        rt.Rows(i).Style.FontSize = 10
                        rt.Rows(i).Style.FontBold = True
                    End If
                End If
            End If 'cust
        End If ' Job made so comp is filled
        rt = Nothing
        ri = Nothing
        cPhone = Nothing
        cAddress = Nothing
        cCTPST = Nothing
        i = Nothing
        cInet = Nothing
        cCity = Nothing
        cComp = Nothing

    End Sub

End Class
