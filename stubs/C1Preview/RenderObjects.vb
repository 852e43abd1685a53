' Stand-in for ComponentOne C1PrintDocument render objects (C1.C1Preview): RenderTable with its
' cells, rows, columns, spans and row groups, RenderImage, RenderParagraph and the RenderArea of the
' document body. Each keeps what the code puts in and lays itself out as lines of text.
Imports System.Drawing

Namespace C1.C1Preview

    Public MustInherit Class RenderObject
        Private uWidth As Unit
        Private lWidthSet As Boolean

        Public ReadOnly Property Style As New Style
        ''' <summary>
        ''' In this stub only RenderImage reads Height, while tables and paragraphs are as tall as
        ''' their text lines. In C1PrintDocument a set Height fixes the object's height.
        ''' </summary>
        Public Property Height As Unit
        Public Property BreakBefore As BreakEnum
        Public Property PageNumberingChange As PageNumberingChange

        Public Property Width As Unit
            Get
                Return uWidth
            End Get
            Set(ByVal value As Unit)
                uWidth = value
                lWidthSet = True
            End Set
        End Property

        Friend ReadOnly Property WidthSet As Boolean
            Get
                Return lWidthSet
            End Get
        End Property

        ''' <summary>
        ''' Lays the object out in nAvail characters; tags fills in [PageNo]/[PageCount].
        ''' </summary>
        Friend MustOverride Function Layout(ByVal nAvail As Integer, ByVal tags As Func(Of String, String)) As TextGrid

        ''' <summary>
        ''' Adds the style's blank lines above and below a laid-out grid.
        ''' </summary>
        Friend Function WithSpacing(ByVal g As TextGrid) As TextGrid
            Dim nTop As Integer = SpaceLines(Style.Spacing.Top)
            Dim nBottom As Integer = SpaceLines(Style.Spacing.Bottom)
            If nTop = 0 AndAlso nBottom = 0 Then Return g
            Dim r As New TextGrid
            r.EnsureLines(nTop)
            r.Overlay(g, nTop, 0, 0, g.Count)
            r.EnsureLines(nTop + g.Count + nBottom)
            For Each b As Integer In g.Breaks
                r.Breaks.Add(nTop + b)
            Next
            r.Breaks(r.Breaks.Count - 1) = r.Count
            If g.HeadLines > 0 Then r.HeadLines = nTop + g.HeadLines
            Return r
        End Function
    End Class

    Public Class RenderObjectCollection
        Private ReadOnly lst As New List(Of RenderObject)
        Friend Changed As Action

        Public Sub Add(ByVal obj As RenderObject)
            lst.Add(obj)
            If Changed IsNot Nothing Then Changed()
        End Sub

        Friend ReadOnly Property Items As List(Of RenderObject)
            Get
                Return lst
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The document body: its children one below the other.
    ''' </summary>
    Public Class RenderArea
        Inherits RenderObject

        Public ReadOnly Property Children As New RenderObjectCollection

        Friend Overrides Function Layout(ByVal nAvail As Integer, ByVal tags As Func(Of String, String)) As TextGrid
            Dim g As New TextGrid
            For Each o As RenderObject In Children.Items
                Dim c As TextGrid = o.Layout(nAvail, tags)
                g.Overlay(c, g.Count, 0, 0, c.Count)
            Next
            g.Breaks.Add(g.Count)
            Return g
        End Function
    End Class

    Public Class RenderImage
        Inherits RenderObject

        Public Property Image As Image

        Public Sub New()
        End Sub

        Public Sub New(ByVal img As Image)
            Image = img
        End Sub

        ''' <summary>
        ''' An "[IMAGE]" box as high as Height (one line when unset); without a Width it keeps the
        ''' picture's proportions.
        ''' </summary>
        Friend Overrides Function Layout(ByVal nAvail As Integer, ByVal tags As Func(Of String, String)) As TextGrid
            Dim g As New TextGrid
            Dim h As Integer = If(Height.IsAuto, 1, Math.Max(1, Lines(Height.ToInches(0))))
            Dim w As Integer = nAvail
            If Not Width.IsAuto Then
                w = Chars(Width.ToInches(nAvail / CharsPerInch))
            ElseIf Not Height.IsAuto AndAlso Image IsNot Nothing AndAlso Image.Height > 0 Then
                w = Chars(Height.ToInches(0) * Image.Width / Image.Height)
            End If
            w = Math.Max(1, Math.Min(w, nAvail))
            Dim cText As String = "[IMAGE]"
            g.Put(0, 0, cText.Substring(0, Math.Min(cText.Length, w)))
            g.EnsureLines(h)
            If Image IsNot Nothing Then g.Images.Add(New ImagePlace With {.Image = Image, .Width = w, .Height = h})
            g.Breaks.Add(h)
            Return WithSpacing(g)
        End Function
    End Class

    Public Class ParagraphContent
        Friend ReadOnly Text As New System.Text.StringBuilder

        Public Sub AddText(ByVal s As String)
            Text.Append(s)
        End Sub

        ''' <summary>
        ''' The style argument is dropped here, so the text joins the paragraph unstyled. In
        ''' C1PrintDocument the added run takes that style.
        ''' </summary>
        Public Sub AddText(ByVal s As String, ByVal st As Style)
            Text.Append(s)
        End Sub
    End Class

    Public Class RenderParagraph
        Inherits RenderObject

        Public ReadOnly Property Content As New ParagraphContent

        Public Sub New(ByVal doc As C1PrintDocument)
        End Sub

        Friend Overrides Function Layout(ByVal nAvail As Integer, ByVal tags As Func(Of String, String)) As TextGrid
            Dim g As New TextGrid
            For Each s As String In Wrap(tags(Content.Text.ToString), nAvail)
                g.Put(g.Count, 0, s)
                g.EnsureLines(g.Count + 1)
            Next
            g.Rows.RemoveAt(g.Count - 1)
            g.Breaks.Add(g.Count)
            Return WithSpacing(g)
        End Function
    End Class

    Public Class TableCell
        Public Property Text As String = ""
        Public Property SpanCols As Integer = 1
        Public Property SpanRows As Integer = 1
        Public Property RenderObject As RenderObject
        Public ReadOnly Property Style As New Style
        Public ReadOnly Property CellStyle As New Style
    End Class

    Public Class TableRow
        Public ReadOnly Property Style As New Style
        Public ReadOnly Property CellStyle As New Style
    End Class

    Public Class TableCol
        Private uWidth As Unit

        ''' <summary>
        ''' This is never read by this stub's layout, which sizes a column only by whether its Width
        ''' is Auto. In C1PrintDocument the sizing mode governs how the column is sized.
        ''' </summary>
        Public Property SizingMode As TableSizingModeEnum
        Public ReadOnly Property Style As New Style
        Public ReadOnly Property CellStyle As New Style

        Public Property Width As Unit
            Get
                Return uWidth
            End Get
            Set(ByVal value As Unit)
                uWidth = value
            End Set
        End Property

        ''' <summary>
        ''' Same as Width (the code gives "50%").
        ''' </summary>
        Public Property Size As Unit
            Get
                Return uWidth
            End Get
            Set(ByVal value As Unit)
                uWidth = value
            End Set
        End Property
    End Class

    Public Class TableVectorGroup
        Friend ReadOnly Start As Integer
        Friend ReadOnly Count As Integer
        Public Property PageHeader As Boolean
        Public Property Header As TableHeaderEnum

        Friend Sub New(ByVal nStart As Integer, ByVal nCount As Integer)
            Start = nStart
            Count = nCount
        End Sub
    End Class

    Public Class TableCellCollection
        Friend ReadOnly Items As New Dictionary(Of Point, TableCell)

        Default Public ReadOnly Property Item(ByVal row As Integer, ByVal col As Integer) As TableCell
            Get
                Dim k As New Point(col, row)
                If Not Items.ContainsKey(k) Then Items(k) = New TableCell
                Return Items(k)
            End Get
        End Property
    End Class

    Public Class TableRowCollection
        Friend ReadOnly Items As New Dictionary(Of Integer, TableRow)

        Default Public ReadOnly Property Item(ByVal row As Integer) As TableRow
            Get
                If Not Items.ContainsKey(row) Then Items(row) = New TableRow
                Return Items(row)
            End Get
        End Property
    End Class

    Public Class TableColCollection
        Friend ReadOnly Items As New Dictionary(Of Integer, TableCol)

        Default Public ReadOnly Property Item(ByVal col As Integer) As TableCol
            Get
                If Not Items.ContainsKey(col) Then Items(col) = New TableCol
                Return Items(col)
            End Get
        End Property
    End Class

    Public Class TableVectorGroupCollection
        Friend ReadOnly Items As New List(Of TableVectorGroup)

        Default Public ReadOnly Property Item(ByVal start As Integer, ByVal count As Integer) As TableVectorGroup
            Get
                Dim g As TableVectorGroup = Items.Find(Function(x) x.Start = start AndAlso x.Count = count)
                If g Is Nothing Then
                    g = New TableVectorGroup(start, count)
                    Items.Add(g)
                End If
                Return g
            End Get
        End Property
    End Class

    Public Class RenderTable
        Inherits RenderObject

        Public ReadOnly Property Cells As New TableCellCollection
        Public ReadOnly Property Rows As New TableRowCollection
        Public ReadOnly Property Cols As New TableColCollection
        Public ReadOnly Property RowGroups As New TableVectorGroupCollection
        ''' <summary>
        ''' This stub's layout never reads this property, or the CellStyle of rows, columns and
        ''' cells. In C1PrintDocument these styles apply to the table's cells.
        ''' </summary>
        Public ReadOnly Property CellStyle As New Style
        ''' <summary>
        ''' This is never read here: column widths come only from the column Widths, the table's
        ''' Width and the text lengths. In C1PrintDocument this mode governs how the columns are
        ''' sized.
        ''' </summary>
        Public Property ColumnSizingMode As TableSizingModeEnum

        Public Sub New(ByVal doc As C1PrintDocument)
        End Sub

        ''' <summary>
        ''' Columns with a Width take it; the others share what is left, by the length of their
        ''' text, and also the rest of the width unless the table's Width is Auto. Each column
        ''' starts with a separator character ("|" with grid lines or a border); text wraps in its
        ''' cell. Rows stay whole across pages, and the rows of a page-header group repeat on
        ''' each page.
        ''' </summary>
        Friend Overrides Function Layout(ByVal nAvail As Integer, ByVal tags As Func(Of String, String)) As TextGrid
            Dim g As New TextGrid
            Dim nRows As Integer = 0, nCols As Integer = 0
            For Each k As Point In Cells.Items.Keys
                nRows = Math.Max(nRows, k.Y + Math.Max(1, Cells.Items(k).SpanRows))
                nCols = Math.Max(nCols, k.X + Math.Max(1, Cells.Items(k).SpanCols))
            Next
            For Each r As Integer In Rows.Items.Keys
                nRows = Math.Max(nRows, r + 1)
            Next
            For Each c As Integer In Cols.Items.Keys
                nCols = Math.Max(nCols, c + 1)
            Next
            If nRows = 0 OrElse nCols = 0 Then
                g.Breaks.Add(0)
                Return WithSpacing(g)
            End If

            Dim lVert As Boolean = Style.GridLines.Vert IsNot Nothing
            Dim lHorz As Boolean = Style.GridLines.Horz IsNot Nothing
            Dim nRight As Integer = If(Style.Borders.Right IsNot Nothing, 1, 0)
            If WidthSet AndAlso Not Width.IsAuto Then nAvail = Chars(Width.ToInches(nAvail / CharsPerInch))

            ' Which cell covers each place (spans), and the text lines of each cell.
            Dim owner(nRows - 1, nCols - 1) As TableCell
            Dim ownerAt(nRows - 1, nCols - 1) As Point
            For r As Integer = 0 To nRows - 1
                For c As Integer = 0 To nCols - 1
                    Dim k As New Point(c, r)
                    If owner(r, c) Is Nothing AndAlso Cells.Items.ContainsKey(k) Then
                        Dim cell As TableCell = Cells.Items(k)
                        For rr As Integer = r To Math.Min(nRows, r + Math.Max(1, cell.SpanRows)) - 1
                            For cc As Integer = c To Math.Min(nCols, c + Math.Max(1, cell.SpanCols)) - 1
                                If owner(rr, cc) Is Nothing Then
                                    owner(rr, cc) = cell
                                    ownerAt(rr, cc) = k
                                End If
                            Next
                        Next
                    End If
                Next
            Next

            ' Column widths.
            Dim w(nCols - 1) As Integer
            Dim nat(nCols - 1) As Integer
            Dim autos As New List(Of Integer)
            Dim nFixed As Integer = nRight
            For c As Integer = 0 To nCols - 1
                If Cols.Items.ContainsKey(c) AndAlso Not Cols.Items(c).Width.IsAuto Then
                    w(c) = Math.Max(2, Chars(Cols.Items(c).Width.ToInches(nAvail / CharsPerInch)))
                    nFixed += w(c)
                Else
                    autos.Add(c)
                    nat(c) = 2
                End If
            Next
            For Each kv As KeyValuePair(Of Point, TableCell) In Cells.Items
                If kv.Value.SpanCols <= 1 AndAlso kv.Value.RenderObject Is Nothing AndAlso ownerAt(kv.Key.Y, kv.Key.X) = kv.Key Then
                    For Each s As String In Wrap(tags(kv.Value.Text), Integer.MaxValue - 1)
                        nat(kv.Key.X) = Math.Max(nat(kv.Key.X), s.Length + 2)
                    Next
                End If
            Next
            If autos.Count > 0 Then
                Dim nRest As Integer = Math.Max(2 * autos.Count, nAvail - nFixed)
                Dim nNat As Integer = 0
                For Each c As Integer In autos
                    nNat += nat(c)
                Next
                For Each c As Integer In autos
                    If nNat > nRest Then
                        w(c) = Math.Max(2, nat(c) * nRest \ nNat)
                    Else
                        w(c) = nat(c)
                    End If
                Next
                If nNat < nRest AndAlso Not (WidthSet AndAlso Width.IsAuto) Then
                    For i As Integer = 0 To autos.Count - 1
                        w(autos(i)) += (nRest - nNat) \ autos.Count + If(i < (nRest - nNat) Mod autos.Count, 1, 0)
                    Next
                End If
            End If
            Dim x(nCols) As Integer
            For c As Integer = 0 To nCols - 1
                x(c + 1) = x(c) + w(c)
            Next

            ' Content of each cell that owns its place.
            Dim content(nRows - 1, nCols - 1) As TextGrid
            For r As Integer = 0 To nRows - 1
                For c As Integer = 0 To nCols - 1
                    If owner(r, c) IsNot Nothing AndAlso ownerAt(r, c) = New Point(c, r) Then
                        Dim cell As TableCell = owner(r, c)
                        Dim cw As Integer = Math.Max(1, x(Math.Min(nCols, c + Math.Max(1, cell.SpanCols))) - x(c) - 1)
                        If cell.RenderObject IsNot Nothing Then
                            content(r, c) = cell.RenderObject.Layout(cw, tags)
                        Else
                            Dim t As New TextGrid
                            Dim lines As List(Of String) = Wrap(tags(cell.Text), cw)
                            Dim align As AlignHorzEnum = AlignHorz(cell, r, c)
                            For i As Integer = 0 To lines.Count - 1
                                t.EnsureLines(i + 1)
                                t.Put(i, AlignOffset(lines(i).Length, cw, align), lines(i))
                            Next
                            content(r, c) = t
                        End If
                    End If
                Next
            Next

            ' Row heights: a cell spanning rows adds what it lacks to its last row.
            Dim h(nRows - 1) As Integer
            For r As Integer = 0 To nRows - 1
                h(r) = 1
                For c As Integer = 0 To nCols - 1
                    If content(r, c) IsNot Nothing AndAlso owner(r, c).SpanRows <= 1 Then h(r) = Math.Max(h(r), content(r, c).Count)
                Next
            Next
            For r As Integer = 0 To nRows - 1
                For c As Integer = 0 To nCols - 1
                    If content(r, c) IsNot Nothing AndAlso owner(r, c).SpanRows > 1 Then
                        Dim nLast As Integer = Math.Min(nRows, r + owner(r, c).SpanRows) - 1
                        Dim nHave As Integer = 0
                        For rr As Integer = r To nLast
                            nHave += h(rr)
                        Next
                        If content(r, c).Count > nHave Then h(nLast) += content(r, c).Count - nHave
                    End If
                Next
            Next

            ' Rows of the page-header group, from row 0.
            Dim nHeadRows As Integer = 0
            For Each grp As TableVectorGroup In RowGroups.Items
                If grp.Start = 0 AndAlso (grp.PageHeader OrElse grp.Header = TableHeaderEnum.Page) Then nHeadRows = Math.Max(nHeadRows, Math.Min(nRows, grp.Count))
            Next

            Dim nWidth As Integer = x(nCols) + nRight
            Dim cRule As New String("-"c, nWidth)
            Dim y(nRows) As Integer
            Dim nLine As Integer = 0
            If Style.Borders.Top IsNot Nothing Then
                g.Put(0, 0, cRule)
                nLine = 1
            End If
            For r As Integer = 0 To nRows - 1
                y(r) = nLine
                nLine += h(r)
                If r = nHeadRows - 1 AndAlso lHorz Then
                    g.Put(nLine, 0, cRule)
                    nLine += 1
                End If
            Next
            y(nRows) = nLine
            g.EnsureLines(nLine)
            If nHeadRows > 0 Then g.HeadLines = y(nHeadRows)

            ' Separators, then the cells.
            For r As Integer = 0 To nRows - 1
                For c As Integer = 0 To nCols - 1
                    Dim lCovered As Boolean = c > 0 AndAlso owner(r, c) IsNot Nothing AndAlso owner(r, c) Is owner(r, c - 1)
                    Dim lBar As Boolean = If(c = 0, Style.Borders.Left IsNot Nothing, lVert)
                    If lBar AndAlso Not lCovered Then
                        For i As Integer = y(r) To y(r) + h(r) - 1
                            g.Put(i, x(c), "|")
                        Next
                    End If
                Next
                If nRight > 0 Then
                    For i As Integer = y(r) To y(r) + h(r) - 1
                        g.Put(i, x(nCols), "|")
                    Next
                End If
            Next
            For r As Integer = 0 To nRows - 1
                For c As Integer = 0 To nCols - 1
                    If content(r, c) IsNot Nothing Then
                        Dim t As TextGrid = content(r, c)
                        Dim nLast As Integer = Math.Min(nRows, r + Math.Max(1, owner(r, c).SpanRows)) - 1
                        Dim nRoom As Integer = y(nLast) + h(nLast) - y(r)
                        Dim nTop As Integer = y(r)
                        Select Case AlignVert(owner(r, c), r)
                            Case AlignVertEnum.Center : nTop += Math.Max(0, (nRoom - t.Count) \ 2)
                            Case AlignVertEnum.Bottom : nTop += Math.Max(0, nRoom - t.Count)
                        End Select
                        g.Overlay(t, nTop, x(c) + 1, 0, t.Count)
                    End If
                Next
            Next
            If Style.Borders.Bottom IsNot Nothing Then g.Put(g.Count, 0, cRule)

            ' A page may cut the table after any row that no cell spans past.
            For r As Integer = 0 To nRows - 1
                Dim lSpanned As Boolean = False
                For c As Integer = 0 To nCols - 1
                    If r + 1 < nRows AndAlso owner(r, c) IsNot Nothing AndAlso owner(r, c) Is owner(r + 1, c) Then lSpanned = True
                Next
                If (Not lSpanned AndAlso r >= nHeadRows) OrElse r = nRows - 1 Then g.Breaks.Add(If(r = nRows - 1, g.Count, y(r + 1)))
            Next
            Return WithSpacing(g)
        End Function

        Private Function AlignHorz(ByVal cell As TableCell, ByVal r As Integer, ByVal c As Integer) As AlignHorzEnum
            If cell.Style.AlignHorzSet.HasValue Then Return cell.Style.TextAlignHorz
            If Rows.Items.ContainsKey(r) AndAlso Rows.Items(r).Style.AlignHorzSet.HasValue Then Return Rows.Items(r).Style.TextAlignHorz
            If Cols.Items.ContainsKey(c) AndAlso Cols.Items(c).Style.AlignHorzSet.HasValue Then Return Cols.Items(c).Style.TextAlignHorz
            Return Style.TextAlignHorz
        End Function

        Private Function AlignVert(ByVal cell As TableCell, ByVal r As Integer) As AlignVertEnum
            If cell.Style.AlignVertSet.HasValue Then Return cell.Style.TextAlignVert
            If Rows.Items.ContainsKey(r) AndAlso Rows.Items(r).Style.AlignVertSet.HasValue Then Return Rows.Items(r).Style.TextAlignVert
            Return Style.TextAlignVert
        End Function
    End Class

End Namespace
