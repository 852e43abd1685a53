' Stand-in for the ComponentOne C1PrintDocument renderer (C1.C1Preview): the plain text grid that
' render objects are laid out on. One character is 1/15 inch wide and one line 1/6 inch high, so
' a position in inches maps to a fixed column and line, and printing in an 8 pt monospace font
' puts every character back where the layout put it.
Imports System.Drawing

Namespace C1.C1Preview

    Friend Module TextMetrics
        Friend Const CharsPerInch As Double = 15
        Friend Const LinesPerInch As Double = 6

        Friend Function Chars(ByVal inches As Double) As Integer
            Return CInt(Math.Floor(inches * CharsPerInch + 0.5))
        End Function

        Friend Function Lines(ByVal inches As Double) As Integer
            Return CInt(Math.Floor(inches * LinesPerInch + 0.5))
        End Function

        ''' <summary>
        ''' Blank lines for a spacing: any spacing above zero takes at least one line.
        ''' </summary>
        Friend Function SpaceLines(ByVal u As Unit) As Integer
            If u.IsAuto Then Return 0
            Return CInt(Math.Ceiling(u.ToInches(0) * LinesPerInch - 0.01))
        End Function

        ''' <summary>
        ''' Splits text at its line breaks and wraps each line to width, at a blank where it can.
        ''' </summary>
        Friend Function Wrap(ByVal text As String, ByVal width As Integer) As List(Of String)
            Dim result As New List(Of String)
            width = Math.Max(1, width)
            For Each para As String In If(text, "").Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Split(CChar(vbLf))
                Dim s As String = para
                Do While s.Length > width
                    Dim cut As Integer = s.LastIndexOf(" "c, width)
                    If cut <= 0 Then cut = width
                    result.Add(s.Substring(0, cut).TrimEnd)
                    s = s.Substring(cut).TrimStart
                Loop
                result.Add(s)
            Next
            Return result
        End Function

        ''' <summary>
        ''' Offset of a text of length len in a box of width, for the alignment.
        ''' </summary>
        Friend Function AlignOffset(ByVal len As Integer, ByVal width As Integer, ByVal align As AlignHorzEnum) As Integer
            Select Case align
                Case AlignHorzEnum.Center : Return Math.Max(0, (width - len) \ 2)
                Case AlignHorzEnum.Right, AlignHorzEnum.Far : Return Math.Max(0, width - len)
            End Select
            Return 0
        End Function
    End Module

    ''' <summary>
    ''' An image placed on the grid, drawn in its box when the page is printed.
    ''' </summary>
    Friend Class ImagePlace
        Friend Image As Image
        Friend Line As Integer
        Friend Col As Integer
        Friend Width As Integer
        Friend Height As Integer
    End Class

    ''' <summary>
    ''' Lines of characters. A laid-out object also says where a page may cut it (Breaks, line
    ''' counts in ascending order) and how many of its first lines repeat on each later page.
    ''' </summary>
    Friend Class TextGrid
        Friend ReadOnly Rows As New List(Of Char())
        Friend ReadOnly Images As New List(Of ImagePlace)
        Friend ReadOnly Breaks As New List(Of Integer)
        Friend HeadLines As Integer

        Friend ReadOnly Property Count As Integer
            Get
                Return Rows.Count
            End Get
        End Property

        Friend Sub EnsureLines(ByVal n As Integer)
            While Rows.Count < n
                Rows.Add(New Char() {})
            End While
        End Sub

        ''' <summary>
        ''' Writes text at (line, col). With onBlank only blank places are written, so a rule
        ''' drawn under text does not wipe it.
        ''' </summary>
        Friend Sub Put(ByVal line As Integer, ByVal col As Integer, ByVal text As String, Optional ByVal onBlank As Boolean = False)
            If line < 0 OrElse text.Length = 0 Then Return
            col = Math.Max(0, col)
            EnsureLines(line + 1)
            Dim r() As Char = Rows(line)
            If r.Length < col + text.Length Then
                Dim n As Integer = r.Length
                ReDim Preserve r(col + text.Length - 1)
                For i As Integer = n To r.Length - 1
                    r(i) = " "c
                Next
                Rows(line) = r
            End If
            For i As Integer = 0 To text.Length - 1
                If Not onBlank OrElse r(col + i) = " "c Then r(col + i) = text(i)
            Next
        End Sub

        ''' <summary>
        ''' Copies lines [fromLine, toLine) of src to (line, col); blanks of src leave what is there.
        ''' </summary>
        Friend Sub Overlay(ByVal src As TextGrid, ByVal line As Integer, ByVal col As Integer, ByVal fromLine As Integer, ByVal toLine As Integer)
            EnsureLines(line + toLine - fromLine)
            For i As Integer = fromLine To toLine - 1
                Dim s() As Char = src.Rows(i)
                For k As Integer = 0 To s.Length - 1
                    If s(k) <> " "c Then Put(line + i - fromLine, col + k, s(k).ToString)
                Next
            Next
            For Each p As ImagePlace In src.Images
                If p.Line >= fromLine AndAlso p.Line < toLine Then
                    Images.Add(New ImagePlace With {.Image = p.Image, .Line = line + p.Line - fromLine, .Col = col + p.Col, .Width = p.Width, .Height = p.Height})
                End If
            Next
        End Sub

        Friend Function LineText(ByVal i As Integer) As String
            Return New String(Rows(i)).TrimEnd
        End Function
    End Class

End Namespace
