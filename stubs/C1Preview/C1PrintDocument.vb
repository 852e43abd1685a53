' Stand-in for ComponentOne C1PrintDocument (C1.C1Preview). It keeps what the code puts in (body
' tables, page header and footer, direct texts, lines, tables and images) and on Generate or EndDoc
' lays it out as plain text pages (TextGrid: 15 characters an inch, 6 lines an inch, inside the
' margins), with [PageNo] and [PageCount] filled in. Export writes that text to a file; the preview
' control shows it and prints it through System.Drawing.Printing.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Printing

Namespace C1.C1Preview

    Public Class DocumentInfo
        Public Property Creator As String
        Public Property Author As String
        Public Property Company As String
        Public Property Subject As String
        Public Property Title As String
    End Class

    Public Class C1PageSettings
        Public Property Landscape As Boolean
        Public Property LeftMargin As Unit = "1in"
        Public Property TopMargin As Unit = "1in"
        Public Property RightMargin As Unit = "1in"
        Public Property BottomMargin As Unit = "1in"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' The designer's form; only landscape and the margins are kept (the paper is Letter).
        ''' </summary>
        Public Sub New(ByVal color As Boolean, ByVal paperKind As PaperKind, ByVal landscape As Boolean, ByVal leftMargin As Unit, ByVal topMargin As Unit, ByVal rightMargin As Unit, ByVal bottomMargin As Unit, ByVal paperSource As PaperSourceKind, ByVal paperSourceRawKind As Integer, ByVal printerName As String, ByVal resolution As PrinterResolutionKind, ByVal resolutionX As Integer, ByVal resolutionY As Integer)
            Me.Landscape = landscape
            Me.LeftMargin = leftMargin
            Me.TopMargin = topMargin
            Me.RightMargin = rightMargin
            Me.BottomMargin = bottomMargin
        End Sub
    End Class

    Public Class PageLayout
        Public Property PageSettings As New C1PageSettings
        Public Property PageHeader As RenderObject
        Public Property PageFooter As RenderObject
    End Class

    Public Class PageLayouts
        Private ReadOnly oDefault As PageLayout

        Friend Sub New(ByVal layout As PageLayout)
            oDefault = layout
        End Sub

        Public ReadOnly Property [Default] As PageLayout
            Get
                Return oDefault
            End Get
        End Property
    End Class

    ''' <summary>
    ''' One laid-out page: its grid of lines, the header and footer in force when it began, where
    ''' its body runs, and its numbering.
    ''' </summary>
    Friend Class TextPage
        Friend ReadOnly Grid As New TextGrid
        Friend Header As RenderObject
        Friend Footer As RenderObject
        Friend BodyTop As Integer
        Friend BodyBottom As Integer
        Friend Numbering As PageNumberingChange
        Friend PageNo As Integer
        Friend PageCount As Integer
    End Class

    Public Class C1PrintDocument
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly oLayout As New PageLayout
        Private lstPages As List(Of TextPage)
        Private nCursor As Integer
        Private lDirect As Boolean

        Public ReadOnly Property DocumentInfo As New DocumentInfo
        Public ReadOnly Property Style As New Style
        Public ReadOnly Property Body As New RenderArea
        Public Property AllowNonReflowableDocs As Boolean
        Public Property TagsInputDialogClass As Type

        ''' <summary>
        ''' Raised when the pages are made again or cleared, for the preview pane.
        ''' </summary>
        Friend Event PagesChanged As EventHandler

        Public Sub New()
            Body.Children.Changed = Sub() If Not lDirect Then lstPages = Nothing
        End Sub

        Public ReadOnly Property PageLayout As PageLayout
            Get
                Return oLayout
            End Get
        End Property

        Public ReadOnly Property PageLayouts As PageLayouts
            Get
                Return New PageLayouts(oLayout)
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

#Region " Page size "
        Private ReadOnly Property PageWidthInches As Double
            Get
                With oLayout.PageSettings
                    Return If(.Landscape, 11.0, 8.5) - .LeftMargin.ToInches(0) - .RightMargin.ToInches(0)
                End With
            End Get
        End Property

        Private ReadOnly Property PageHeightInches As Double
            Get
                With oLayout.PageSettings
                    Return If(.Landscape, 8.5, 11.0) - .TopMargin.ToInches(0) - .BottomMargin.ToInches(0)
                End With
            End Get
        End Property

        Friend ReadOnly Property PageChars As Integer
            Get
                Return Math.Max(10, CInt(Math.Floor(PageWidthInches * CharsPerInch)))
            End Get
        End Property

        Friend ReadOnly Property PageLines As Integer
            Get
                Return Math.Max(5, CInt(Math.Floor(PageHeightInches * LinesPerInch)))
            End Get
        End Property
#End Region

#Region " Reflowable document "
        ''' <summary>
        ''' Lays the body out on pages. A document made between StartDoc and EndDoc keeps its pages.
        ''' </summary>
        Public Sub Generate()
            If Not lDirect Then
                lstPages = New List(Of TextPage)
                NewPage()
                For Each o As RenderObject In Body.Children.Items
                    Flow(o)
                Next
            End If
            If lstPages Is Nothing Then lstPages = New List(Of TextPage)
            If lstPages.Count = 0 Then NewPage()
            Finish()
        End Sub

        ''' <summary>
        ''' Empties the body and the pages; page settings, header and footer stay.
        ''' </summary>
        Public Sub Clear()
            Body.Children.Items.Clear()
            lstPages = Nothing
            lDirect = False
            RaiseEvent PagesChanged(Me, EventArgs.Empty)
        End Sub
#End Region

#Region " Direct (non-reflowable) document "
        Public Sub StartDoc()
            lDirect = True
            lstPages = New List(Of TextPage)
            NewPage()
        End Sub

        Public Sub EndDoc()
            Finish()
        End Sub

        Public Sub RenderBlock(ByVal obj As RenderObject)
            If lstPages Is Nothing Then StartDoc()
            Flow(obj)
        End Sub

        ''' <summary>
        ''' Text in a box at (x, y) inches from the top left inside the margins, aligned as style says.
        ''' </summary>
        Public Sub RenderDirectText(ByVal x As Unit, ByVal y As Unit, ByVal text As String, ByVal width As Unit, ByVal height As Unit, ByVal style As Style)
            Dim nCol As Integer = Chars(x.ToInches(PageWidthInches))
            Dim nLine As Integer = Lines(y.ToInches(PageHeightInches))
            Dim nWidth As Integer = Math.Max(1, Chars(width.ToInches(PageWidthInches)))
            ' A box one line high keeps its text on that line, running past the box if longer.
            Dim parts As List(Of String) = Wrap(text, If(Lines(height.ToInches(PageHeightInches)) > 1, nWidth, Integer.MaxValue - 1))
            For i As Integer = 0 To parts.Count - 1
                CurrentPage.Grid.Put(nLine + i, nCol + AlignOffset(parts(i).Length, nWidth, style.TextAlignHorz), parts(i))
            Next
        End Sub

        Public Sub RenderDirect(ByVal x As Unit, ByVal y As Unit, ByVal obj As RenderObject)
            Dim nCol As Integer = Chars(x.ToInches(PageWidthInches))
            Dim g As TextGrid = obj.Layout(Math.Max(1, PageChars - nCol), AddressOf NoTags)
            CurrentPage.Grid.Overlay(g, Lines(y.ToInches(PageHeightInches)), nCol, 0, g.Count)
        End Sub

        ''' <summary>
        ''' A horizontal line is drawn with "_", a vertical one with "|", only where nothing is written.
        ''' </summary>
        Public Sub RenderDirectLine(ByVal x1 As Unit, ByVal y1 As Unit, ByVal x2 As Unit, ByVal y2 As Unit)
            Dim c1 As Integer = Chars(x1.ToInches(PageWidthInches)), c2 As Integer = Chars(x2.ToInches(PageWidthInches))
            Dim l1 As Integer = Lines(y1.ToInches(PageHeightInches)), l2 As Integer = Lines(y2.ToInches(PageHeightInches))
            If l1 = l2 Then
                CurrentPage.Grid.Put(l1, Math.Min(c1, c2), New String("_"c, Math.Abs(c2 - c1)), True)
            Else
                For i As Integer = Math.Min(l1, l2) To Math.Max(l1, l2)
                    CurrentPage.Grid.Put(i, c1, "|", True)
                Next
            End If
        End Sub

        Public Sub RenderDirectImage(ByVal x As Unit, ByVal y As Unit, ByVal image As Image, ByVal width As Unit, ByVal height As Unit, ByVal style As Style)
            Dim p As New ImagePlace With {.Image = image, .Col = Chars(x.ToInches(PageWidthInches)), .Line = Lines(y.ToInches(PageHeightInches)), .Width = Chars(width.ToInches(PageWidthInches)), .Height = Lines(height.ToInches(PageHeightInches))}
            CurrentPage.Grid.Put(p.Line, p.Col, "[IMAGE]")
            CurrentPage.Grid.Images.Add(p)
        End Sub
#End Region

#Region " Layout "
        Private ReadOnly Property CurrentPage As TextPage
            Get
                If lstPages Is Nothing Then StartDoc()
                Return lstPages(lstPages.Count - 1)
            End Get
        End Property

        Private Shared Function NoTags(ByVal s As String) As String
            Return s
        End Function

        Private Function HeightOf(ByVal obj As RenderObject) As Integer
            If obj Is Nothing Then Return 0
            Return obj.Layout(PageChars, AddressOf NoTags).Count
        End Function

        ''' <summary>
        ''' Begins a page with the header and footer in force now.
        ''' </summary>
        Private Sub NewPage()
            Dim p As New TextPage With {.Header = oLayout.PageHeader, .Footer = oLayout.PageFooter}
            p.BodyTop = Math.Min(HeightOf(p.Header), PageLines - 1)
            p.BodyBottom = Math.Max(p.BodyTop + 1, PageLines - HeightOf(p.Footer))
            lstPages.Add(p)
            nCursor = p.BodyTop
        End Sub

        ''' <summary>
        ''' Places an object below what is on the page, going on to new pages where it can be cut
        ''' (between table rows); its heading lines repeat at the top of each later page.
        ''' </summary>
        Private Sub Flow(ByVal obj As RenderObject)
            If obj.BreakBefore = BreakEnum.Page AndAlso nCursor > CurrentPage.BodyTop Then NewPage()
            Dim g As TextGrid = obj.Layout(PageChars, AddressOf NoTags)
            Dim nPos As Integer = 0
            Dim lFresh As Boolean = nCursor = CurrentPage.BodyTop
            If obj.PageNumberingChange IsNot Nothing AndAlso g.Count = 0 Then CurrentPage.Numbering = obj.PageNumberingChange
            While nPos < g.Count
                Dim nRoom As Integer = CurrentPage.BodyBottom - nCursor
                Dim nEnd As Integer = -1
                For Each b As Integer In g.Breaks
                    If b > nPos AndAlso b - nPos <= nRoom Then nEnd = b
                Next
                If nEnd < 0 Then
                    If Not lFresh Then
                        NewPage()
                        If nPos > 0 AndAlso g.HeadLines > 0 AndAlso nPos >= g.HeadLines Then
                            CurrentPage.Grid.Overlay(g, nCursor, 0, 0, g.HeadLines)
                            nCursor += g.HeadLines
                        End If
                        lFresh = True
                        Continue While
                    End If
                    nEnd = Math.Min(g.Count, nPos + Math.Max(1, nRoom))
                End If
                If nPos = 0 AndAlso obj.PageNumberingChange IsNot Nothing Then CurrentPage.Numbering = obj.PageNumberingChange
                CurrentPage.Grid.Overlay(g, nCursor, 0, nPos, nEnd)
                nCursor += nEnd - nPos
                nPos = nEnd
                lFresh = False
            End While
        End Sub

        ''' <summary>
        ''' Numbers the pages (a numbering change begins a new run, whose page count it gets) and
        ''' writes each page's header and footer with [PageNo] and [PageCount] filled in.
        ''' </summary>
        Private Sub Finish()
            Dim nNo As Integer = 0
            Dim nStart As Integer = 0
            For i As Integer = 0 To lstPages.Count - 1
                Dim p As TextPage = lstPages(i)
                If p.Numbering IsNot Nothing AndAlso i > 0 Then
                    For k As Integer = nStart To i - 1
                        lstPages(k).PageCount = nNo
                    Next
                    nStart = i
                End If
                nNo = If(p.Numbering IsNot Nothing, p.Numbering.Value, nNo + 1)
                p.PageNo = nNo
            Next
            For k As Integer = nStart To lstPages.Count - 1
                lstPages(k).PageCount = nNo
            Next
            For Each p As TextPage In lstPages
                Dim tags As Func(Of String, String) = Function(s) If(s, "").Replace("[PageNo]", CStr(p.PageNo)).Replace("[PageCount]", CStr(p.PageCount))
                If p.Header IsNot Nothing Then
                    Dim g As TextGrid = p.Header.Layout(PageChars, tags)
                    p.Grid.Overlay(g, 0, 0, 0, g.Count)
                End If
                If p.Footer IsNot Nothing Then
                    Dim g As TextGrid = p.Footer.Layout(PageChars, tags)
                    p.Grid.Overlay(g, p.BodyBottom, 0, 0, g.Count)
                End If
                p.Grid.EnsureLines(PageLines)
            Next
            RaiseEvent PagesChanged(Me, EventArgs.Empty)
        End Sub

        ''' <summary>
        ''' The text of each page (the body's own tags filled in too); generates the document first
        ''' if it has no pages.
        ''' </summary>
        Friend Function PageTexts(ByVal lGenerate As Boolean) As List(Of String)
            Dim result As New List(Of String)
            If lstPages Is Nothing AndAlso lGenerate Then Generate()
            If lstPages Is Nothing Then Return result
            For Each p As TextPage In lstPages
                Dim sb As New System.Text.StringBuilder
                For i As Integer = 0 To p.Grid.Count - 1
                    sb.Append(p.Grid.LineText(i)).Append(vbCrLf)
                Next
                result.Add(sb.ToString.Replace("[PageNo]", CStr(p.PageNo)).Replace("[PageCount]", CStr(p.PageCount)))
            Next
            Return result
        End Function
#End Region

#Region " Output "
        ''' <summary>
        ''' Writes the pages as plain text, pages parted by a form feed (whatever the file's extension).
        ''' </summary>
        Public Sub Export(ByVal fileName As String, ByVal showProgress As Boolean)
            System.IO.File.WriteAllText(fileName, String.Join(vbFormFeed, PageTexts(True)))
        End Sub

        ''' <summary>
        ''' A PrintDocument that prints the pages in a monospace font, one grid character per
        ''' 1/15 inch (smaller when a page has longer lines), with the images in their boxes.
        ''' </summary>
        Friend Function MakePrintDocument() As PrintDocument
            Dim texts As List(Of String) = PageTexts(True)
            Dim pd As New PrintDocument
            Dim nPage As Integer = 0
            Dim ps As C1PageSettings = oLayout.PageSettings
            pd.DocumentName = If(DocumentInfo.Title, "Document")
            pd.DefaultPageSettings.Landscape = ps.Landscape
            AddHandler pd.BeginPrint, Sub() nPage = 0
            AddHandler pd.PrintPage,
                Sub(sender As Object, e As PrintPageEventArgs)
                    Dim p As TextPage = lstPages(nPage)
                    Dim x0 As Single = CSng(ps.LeftMargin.ToInches(0) - e.PageSettings.HardMarginX / 100)
                    Dim y0 As Single = CSng(ps.TopMargin.ToInches(0) - e.PageSettings.HardMarginY / 100)
                    Dim lines() As String = texts(nPage).Split(New String() {vbCrLf}, StringSplitOptions.None)
                    Dim nLong As Integer = PageChars
                    For Each s As String In lines
                        nLong = Math.Max(nLong, s.Length)
                    Next
                    ' Positions are worked out in inches and drawn in points.
                    e.Graphics.PageUnit = GraphicsUnit.Point
                    Using f As New Font(FontFamily.GenericMonospace, CSng(120 / CharsPerInch * PageChars / nLong), GraphicsUnit.Point)
                        For i As Integer = 0 To lines.Length - 1
                            e.Graphics.DrawString(lines(i), f, Brushes.Black, 72 * x0, CSng(72 * (y0 + i / LinesPerInch)), StringFormat.GenericTypographic)
                        Next
                    End Using
                    For Each img As ImagePlace In p.Grid.Images
                        e.Graphics.DrawImage(img.Image, CSng(72 * (x0 + img.Col / CharsPerInch)), CSng(72 * (y0 + img.Line / LinesPerInch)), CSng(72 * img.Width / CharsPerInch), CSng(72 * img.Height / LinesPerInch))
                    Next
                    nPage += 1
                    e.HasMorePages = nPage < lstPages.Count
                End Sub
            Return pd
        End Function
#End Region

    End Class

End Namespace
