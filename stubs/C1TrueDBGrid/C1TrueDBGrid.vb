' Stand-in for ComponentOne C1TrueDBGrid (C1.Win.C1TrueDBGrid): a DataGridView bound with
' SetDataBinding, with only the members and events the program uses.
'
' Layout format (the designer's PropBag string and the files of SaveLayout/LoadLayout):
' plain text, one line per column, in column-number order: line i is column i, the column that
' Item(row, i), grid(row, i), Columns(i) and e.ColIndex refer to.
'
'     DataField|Caption|Width|Flags|Position
'
'   DataField  the DataTable column shown (case does not matter)
'   Caption    the column header; also the column's Name (FetchCellTips e.Column.Name)
'   Width      in pixels; 0 hides the column
'   Flags      optional letters: L = locked (not editable), C = shown as a check box
'   Position   optional place on screen (0 = leftmost); defaults to the line number
'
' Blank lines are ignored. Example:  CUST_CODE|Code|80
' With an empty layout the columns are the DataTable's columns in order, captioned by name.
Imports System.Data
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms

Namespace C1.Win.C1TrueDBGrid

    Public Enum PointAtEnum
        NotInGrid = 0
        AtCaption = 1
        AtSplitHeader = 2
        AtSplitSizeBox = 3
        AtRowSelect = 4
        AtRowSize = 5
        AtColumnHeader = 6
        AtColumnFooter = 7
        AtColumnSize = 8
        AtDataArea = 9
        PointAtDataArea = 9
        AtGroupArea = 10
        AtGroupHeader = 11
    End Enum

    Public Enum MarqueeEnum
        DottedCellBorder = 0
        SolidCellBorder = 1
        HighlightCell = 2
        HighlightRow = 3
        HighlightRowRaiseCell = 4
        NoMarquee = 5
        FloatingEditor = 6
        DottedRowBorder = 7
    End Enum

    Public Enum VisualStyle
        Custom = 0
        System = 1
        Office2007Blue = 2
        Office2007Silver = 3
        Office2007Black = 4
        Office2010Blue = 5
        Office2010Silver = 6
        Office2010Black = 7
    End Enum

    Public Enum CellTipEnum
        NoCellTips = 0
        Anchored = 1
        Floating = 2
    End Enum

    ''' <summary>Cell or page header appearance.</summary>
    Public Class Style
        Public Property Font As Font = Control.DefaultFont
        Public Property ForeColor As Color
        Public Property BackColor As Color
    End Class

    Public Class PreviewInfo
        Public Property Location As Point
        Public Property Size As Size
        Public Property ZoomFactor As Double
    End Class

    ''' <summary>One column of the layout: the data field it shows and the value of its cells.</summary>
    Public Class C1DataColumn
        Friend Grid As C1TrueDBGrid
        Friend Index As Integer
        Friend DataField As String
        Friend Caption As String
        Friend Width As Integer
        Friend Flags As String
        Friend Position As Integer
        ' While BeforeColUpdate runs, Value is the value being typed in (settable by the handler).
        Friend Editing As Boolean
        Friend EditValue As Object

        ''' <summary>The value of this column in the current row.</summary>
        Public Property Value As Object
            Get
                If Editing Then Return EditValue
                Return Grid(Grid.Row, Index)
            End Get
            Set(ByVal v As Object)
                If Editing Then
                    EditValue = v
                Else
                    Grid(Grid.Row, Index) = v
                End If
            End Set
        End Property

        Public Function CellValue(ByVal row As Integer) As Object
            Return Grid(row, Index)
        End Function
    End Class

    Public Class C1DisplayColumn
        Private ReadOnly mCol As C1DataColumn
        Friend Sub New(ByVal col As C1DataColumn)
            mCol = col
        End Sub
        Public ReadOnly Property Name As String
            Get
                Return mCol.Caption
            End Get
        End Property
        Public ReadOnly Property DataColumn As C1DataColumn
            Get
                Return mCol
            End Get
        End Property
    End Class

    Public Class C1DataColumnCollection
        Friend ReadOnly List As New List(Of C1DataColumn)
        Default Public ReadOnly Property Item(ByVal index As Integer) As C1DataColumn
            Get
                Return List(index)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property
    End Class

    Public Class SplitRows
        Private ReadOnly mGrid As C1TrueDBGrid
        Friend Sub New(ByVal grid As C1TrueDBGrid)
            mGrid = grid
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return mGrid.RowCount
            End Get
        End Property
    End Class

    Public Class Split
        Public ReadOnly Rows As SplitRows
        Friend Sub New(ByVal grid As C1TrueDBGrid)
            Rows = New SplitRows(grid)
        End Sub
    End Class

    Public Class SplitCollection
        Private ReadOnly mSplit As Split
        Friend Sub New(ByVal grid As C1TrueDBGrid)
            mSplit = New Split(grid)
        End Sub
        ''' <summary>The grid has one split.</summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As Split
            Get
                Return mSplit
            End Get
        End Property
    End Class

    ''' <summary>Printing of the grid: its rows as text lines, under the page header.</summary>
    Public Class PrintInfo
        Public Enum FillEmptyEnum
            None = 0
            ExtendLastColumn = 1
            SpringAllColumns = 2
        End Enum

        Private ReadOnly mGrid As C1TrueDBGrid
        Private mPage As PageSettings
        Public Property ProgressCaption As String = ""
        Public Property PageHeaderStyle As New Style
        Public Property PageHeader As String = ""
        Public Property PageFooter As String = ""
        Public Property RepeatGridHeader As Boolean
        Public Property RepeatColumnHeaders As Boolean
        Public Property FillAreaWidth As FillEmptyEnum
        Public Property UseGridColors As Boolean

        Friend Sub New(ByVal grid As C1TrueDBGrid)
            mGrid = grid
        End Sub

        ''' <summary>Nothing (an empty designer resource) keeps the default page settings.</summary>
        Public Property PageSettings As PageSettings
            Get
                If mPage Is Nothing Then mPage = New System.Drawing.Printing.PageSettings
                Return mPage
            End Get
            Set(ByVal value As PageSettings)
                If value IsNot Nothing Then mPage = value
            End Set
        End Property

        ''' <summary>
        ''' RepeatGridHeader, RepeatColumnHeaders, FillAreaWidth and UseGridColors are stored but
        ''' never read in this stub, and PageHeaderStyle gives only its font, drawn in black. In the
        ''' footer only \p becomes the page number, so ComponentOne's other codes, such as \P for
        ''' the page count and \t for tab alignment, print literally. In ComponentOne these settings
        ''' do shape the printout.
        ''' </summary>
        Public Sub PrintPreview()
            Dim lines As New List(Of String)
            Dim cols As New List(Of C1DataColumn)
            For Each c As C1DataColumn In mGrid.Columns.List
                If c.Width > 0 Then cols.Add(c)
            Next
            Dim head As New List(Of String)
            For Each c As C1DataColumn In cols
                head.Add(c.Caption)
            Next
            For r As Integer = 0 To mGrid.RowCount - 1
                Dim cells As New List(Of String)
                For Each c As C1DataColumn In cols
                    cells.Add(mGrid.CellText(r, c.Index))
                Next
                lines.Add(String.Join("  ", cells))
            Next
            Dim doc As New PrintDocument
            doc.DefaultPageSettings = PageSettings
            Dim nLine As Integer = 0
            Dim nPage As Integer = 0
            AddHandler doc.BeginPrint, Sub(s, e)
                                           nLine = 0
                                           nPage = 0
                                       End Sub
            AddHandler doc.PrintPage,
                Sub(s As Object, e As PrintPageEventArgs)
                    Dim f As Font = mGrid.Font
                    Dim y As Single = e.MarginBounds.Top
                    Dim h As Single = f.GetHeight(e.Graphics)
                    nPage += 1
                    e.Graphics.DrawString(PageHeader, PageHeaderStyle.Font, Brushes.Black, e.MarginBounds.Left, y)
                    y += PageHeaderStyle.Font.GetHeight(e.Graphics) + h
                    e.Graphics.DrawString(String.Join("  ", head), f, Brushes.Black, e.MarginBounds.Left, y)
                    y += h * 2
                    Do While nLine < lines.Count AndAlso y + h < e.MarginBounds.Bottom - h
                        e.Graphics.DrawString(lines(nLine), f, Brushes.Black, e.MarginBounds.Left, y)
                        y += h
                        nLine += 1
                    Loop
                    e.Graphics.DrawString(PageFooter.Replace("\p", nPage.ToString), f, Brushes.Black, e.MarginBounds.Left, e.MarginBounds.Bottom - h)
                    e.HasMorePages = nLine < lines.Count
                End Sub
            ' PreviewInfo's Location, Size and ZoomFactor are not applied, so the dialog opens at
            ' its default place, size and zoom, unlike ComponentOne, where they set the preview
            ' window.
            Using dlg As New PrintPreviewDialog
                dlg.Text = ProgressCaption
                dlg.Document = doc
                dlg.ShowDialog()
            End Using
            doc.Dispose()
        End Sub
    End Class

    Public Class BeforeColUpdateEventArgs
        Inherits EventArgs
        Public ReadOnly ColIndex As Integer
        Public ReadOnly OldValue As Object
        Public ReadOnly Column As C1DisplayColumn
        Public Cancel As Boolean
        Friend Sub New(ByVal col As C1DataColumn, ByVal old As Object)
            ColIndex = col.Index
            OldValue = old
            Column = New C1DisplayColumn(col)
        End Sub
    End Class

    Public Class ColMoveEventArgs
        Inherits EventArgs
    End Class

    Public Class ColResizeEventArgs
        Inherits EventArgs
    End Class

    Public Class ErrorEventArgs
        Inherits EventArgs
        Public ReadOnly Exception As Exception
        Public Handled As Boolean
        Friend Sub New(ByVal ex As Exception)
            Exception = ex
        End Sub
    End Class

    Public Class FetchCellStyleEventArgs
        Inherits EventArgs
        Public ReadOnly Col As Integer
        Public ReadOnly Row As Integer
        Public ReadOnly CellStyle As Style
        Friend Sub New(ByVal c As Integer, ByVal r As Integer, ByVal s As Style)
            Col = c
            Row = r
            CellStyle = s
        End Sub
    End Class

    Public Class FetchCellTipsEventArgs
        Inherits EventArgs
        Public ReadOnly ColIndex As Integer
        Public ReadOnly Row As Integer
        Public ReadOnly Column As C1DisplayColumn
        Public CellTip As String = ""
        Friend Sub New(ByVal col As C1DataColumn, ByVal r As Integer)
            ColIndex = col.Index
            Row = r
            Column = New C1DisplayColumn(col)
        End Sub
    End Class

    ''' <summary>Filter: Condition is the filter expression; AfterSort: "FIELD ASC" or "FIELD DESC".</summary>
    Public Class FilterEventArgs
        Inherits EventArgs
        Public ReadOnly Condition As String
        Friend Sub New(ByVal cond As String)
            Condition = cond
        End Sub
    End Class

    Public Class FormatTextEventArgs
        Inherits EventArgs
        Public ReadOnly ColIndex As Integer
        Public ReadOnly Row As Integer
        Public Value As String
        Friend Sub New(ByVal c As Integer, ByVal r As Integer, ByVal v As String)
            ColIndex = c
            Row = r
            Value = v
        End Sub
    End Class

    Public Class RowColChangeEventArgs
        Inherits EventArgs
        Public ReadOnly LastRow As Integer
        Public ReadOnly LastCol As Integer
        Friend Sub New(ByVal r As Integer, ByVal c As Integer)
            LastRow = r
            LastCol = c
        End Sub
    End Class

    Public Class C1TrueDBGrid
        Inherits DataGridView

        Public Event BeforeColUpdate As EventHandler(Of BeforeColUpdateEventArgs)
        Public Event ColMove As EventHandler(Of ColMoveEventArgs)
        Public Event ColResize As EventHandler(Of ColResizeEventArgs)
        Public Event [Error] As EventHandler(Of ErrorEventArgs)
        Public Event FetchCellStyle As EventHandler(Of FetchCellStyleEventArgs)
        Public Event FetchCellTips As EventHandler(Of FetchCellTipsEventArgs)
        Public Event Filter As EventHandler(Of FilterEventArgs)
        Public Event AfterFilter As EventHandler(Of FilterEventArgs)
        Public Event AfterSort As EventHandler(Of FilterEventArgs)
        Public Event FormatText As EventHandler(Of FormatTextEventArgs)
        Public Event RowColChange As EventHandler(Of RowColChangeEventArgs)

        Private ReadOnly mCols As New C1DataColumnCollection
        Private mPropBag As String = ""
        Private mLayout As String = ""
        Private mView As DataView
        Private mBuilding As Boolean
        Private mRow As Integer
        Private mLastRow As Integer = -1
        Private mLastCol As Integer = -1
        Private mFilterBar As Boolean
        Private ReadOnly mFilters As New List(Of TextBox)
        Private mAllowUpdate As Boolean = True
        Private mMarquee As MarqueeEnum = MarqueeEnum.DottedCellBorder
        Private mEdited As C1DataColumn
        Private mEditRow As Integer
        Private mEditValue As Object

        Public ReadOnly Property Splits As SplitCollection
        Public ReadOnly Property PrintInfo As PrintInfo
        Public ReadOnly Property PreviewInfo As New PreviewInfo
        Public ReadOnly Property Images As New List(Of Image)
        ''' <summary>
        ''' Caption, CaptionHeight, VisualStyle, GroupByCaption, AllowUpdateOnBlur and the three
        ''' cell-tip settings are only stored in this stub. No caption bar, group area or theme is
        ''' drawn, whereas ComponentOne shows a caption bar when Caption is set.
        ''' </summary>
        Public Property Caption As String = ""
        Public Property CaptionHeight As Integer
        Public Property VisualStyle As VisualStyle
        Public Property CellTips As CellTipEnum
        Public Property CellTipsDelay As Integer
        Public Property CellTipsWidth As Integer
        Public Property GroupByCaption As String = ""
        Public Property AllowUpdateOnBlur As Boolean = True

        Public Sub New()
            Splits = New SplitCollection(Me)
            PrintInfo = New PrintInfo(Me)
            AutoGenerateColumns = False
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            AllowUserToOrderColumns = True
        End Sub

        Public Property AllowColMove As Boolean
            Get
                Return AllowUserToOrderColumns
            End Get
            Set(ByVal value As Boolean)
                AllowUserToOrderColumns = value
            End Set
        End Property

        Public Property AllowUpdate As Boolean
            Get
                Return mAllowUpdate
            End Get
            Set(ByVal value As Boolean)
                mAllowUpdate = value
                [ReadOnly] = Not value
            End Set
        End Property

        ''' <summary>
        ''' Only HighlightRow changes what the user sees, by switching to full-row selection. Every
        ''' other value, NoMarquee included, leaves the ordinary cell selection, while in
        ''' ComponentOne NoMarquee shows no current-cell marker at all.
        ''' </summary>
        Public Property MarqueeStyle As MarqueeEnum
            Get
                Return mMarquee
            End Get
            Set(ByVal value As MarqueeEnum)
                mMarquee = value
                If value = MarqueeEnum.HighlightRow Then
                    SelectionMode = DataGridViewSelectionMode.FullRowSelect
                Else
                    SelectionMode = DataGridViewSelectionMode.CellSelect
                End If
            End Set
        End Property

        Public Property RowHeight As Integer
            Get
                Return RowTemplate.Height
            End Get
            Set(ByVal value As Integer)
                RowTemplate.Height = value
            End Set
        End Property

        ''' <summary>
        ''' Mapped onto GridColor, which colours the vertical cell lines as well as the lines
        ''' between rows, whereas ComponentOne's RowSubDividerColor affects only the row dividers.
        ''' </summary>
        Public Property RowSubDividerColor As Color
            Get
                Return GridColor
            End Get
            Set(ByVal value As Color)
                GridColor = value
            End Set
        End Property

        ''' <summary>The designer's layout, in the format described at the top of this file.</summary>
        Public Property PropBag As String
            Get
                Return mPropBag
            End Get
            Set(ByVal value As String)
                mPropBag = If(value, "")
                SetLayout(mPropBag)
            End Set
        End Property

        Public Shadows ReadOnly Property Columns As C1DataColumnCollection
            Get
                Return mCols
            End Get
        End Property

        ''' <summary>
        ''' holdFields is ignored in this stub. Columns that already exist are kept whatever its
        ''' value, and columns are built only when the grid has none. In ComponentOne, holdFields
        ''' False makes the grid rebuild its columns from the new data member.
        ''' </summary>
        Public Sub SetDataBinding(ByVal dataSource As DataSet, ByVal dataMember As String, ByVal holdFields As Boolean)
            mBuilding = True
            mView = New DataView(dataSource.Tables(dataMember))
            mRow = 0
            MyBase.DataSource = mView
            If MyBase.Columns.Count = 0 Then BuildColumns()
            mBuilding = False
            ApplyFilter(False)
            mLastRow = Row
        End Sub

        Public Sub SaveLayout(ByVal file As String)
            Dim sb As New System.Text.StringBuilder
            For Each c As C1DataColumn In mCols.List
                Dim gc As DataGridViewColumn = MyBase.Columns(c.Index)
                sb.AppendLine(c.DataField & "|" & gc.HeaderText & "|" & If(gc.Visible, gc.Width, 0) & "|" & c.Flags & "|" & gc.DisplayIndex)
            Next
            IO.File.WriteAllText(file, sb.ToString)
        End Sub

        Public Sub LoadLayout(ByVal file As String)
            SetLayout(IO.File.ReadAllText(file))
        End Sub

        Private Sub SetLayout(ByVal text As String)
            mLayout = text
            If mView IsNot Nothing Then
                mBuilding = True
                BuildColumns()
                mBuilding = False
            End If
        End Sub

        ''' <summary>Makes the grid's columns from the layout, or from the DataTable when there is none.</summary>
        Private Sub BuildColumns()
            ClearFilters()
            MyBase.Columns.Clear()
            mCols.List.Clear()
            For Each line As String In mLayout.Split(New Char() {ChrW(13), ChrW(10)}, StringSplitOptions.RemoveEmptyEntries)
                Dim p() As String = line.Split("|"c)
                If p(0).Trim.Length = 0 Then Continue For
                Dim c As New C1DataColumn With {.Grid = Me, .Index = mCols.Count, .DataField = p(0).Trim, .Caption = p(0).Trim, .Width = 100, .Flags = "", .Position = mCols.Count}
                If p.Length > 1 Then c.Caption = p(1)
                If p.Length > 2 AndAlso p(2).Trim.Length > 0 Then c.Width = CInt(p(2))
                If p.Length > 3 Then c.Flags = p(3).Trim.ToUpper
                If p.Length > 4 AndAlso p(4).Trim.Length > 0 Then c.Position = CInt(p(4))
                mCols.List.Add(c)
            Next
            If mCols.Count = 0 Then
                For Each dc As DataColumn In mView.Table.Columns
                    mCols.List.Add(New C1DataColumn With {.Grid = Me, .Index = mCols.Count, .DataField = dc.ColumnName, .Caption = dc.ColumnName, .Width = 100, .Flags = "", .Position = mCols.Count})
                Next
            End If
            For Each c As C1DataColumn In mCols.List
                Dim gc As DataGridViewColumn
                If c.Flags.Contains("C") Then
                    gc = New DataGridViewCheckBoxColumn
                Else
                    gc = New DataGridViewTextBoxColumn
                End If
                gc.DataPropertyName = c.DataField
                gc.HeaderText = c.Caption
                gc.Name = c.Caption
                gc.Visible = c.Width > 0
                If c.Width > 0 Then gc.Width = c.Width
                gc.ReadOnly = c.Flags.Contains("L")
                MyBase.Columns.Add(gc)
            Next
            For Each c As C1DataColumn In mCols.List
                If c.Position >= 0 AndAlso c.Position < mCols.Count Then MyBase.Columns(c.Index).DisplayIndex = c.Position
            Next
            MakeFilters()
        End Sub

        ''' <summary>The value in column col (layout order) of row (the row's place in the grid).</summary>
        Public Shadows Default Property Item(ByVal row As Integer, ByVal col As Integer) As Object
            Get
                Return mView(row).Row(mCols(col).DataField)
            End Get
            Set(ByVal value As Object)
                mView(row).Row(mCols(col).DataField) = value
            End Set
        End Property

        ''' <summary>The current row, -1 when the grid has none.</summary>
        Public Property Row As Integer
            Get
                If RowCount = 0 Then Return -1
                If CurrentCell IsNot Nothing Then Return CurrentCell.RowIndex
                Return Math.Min(mRow, RowCount - 1)
            End Get
            Set(ByVal value As Integer)
                mRow = value
                If value >= 0 AndAlso value < RowCount Then
                    Dim gc As DataGridViewColumn = Nothing
                    For Each c As DataGridViewColumn In MyBase.Columns
                        If c.Visible AndAlso (gc Is Nothing OrElse c.DisplayIndex < gc.DisplayIndex) Then gc = c
                    Next
                    If gc IsNot Nothing Then CurrentCell = MyBase.Rows(value).Cells(gc.Index)
                End If
            End Set
        End Property

        Public ReadOnly Property Bookmark As Integer
            Get
                Return Row
            End Get
        End Property

        ''' <summary>Ends an edit in progress and writes the grid's values to its DataTable.</summary>
        Public Shadows Sub Update()
            EndEdit()
            If mView IsNot Nothing Then
                For Each rv As DataRowView In mView
                    rv.EndEdit()
                Next
            End If
            Invalidate()
        End Sub

        ''' <summary>
        ''' Only AtDataArea, AtColumnHeader, AtRowSelect and NotInGrid come back in this stub, so a
        ''' point on the caption, a column footer or a column's sizing edge is reported as a header
        ''' or as NotInGrid. ComponentOne reports those places with their own values, such as
        ''' AtCaption or AtColumnSize.
        ''' </summary>
        Public Function PointAt(ByVal x As Integer, ByVal y As Integer) As PointAtEnum
            Select Case HitTest(x, y).Type
                Case DataGridViewHitTestType.Cell
                    Return PointAtEnum.AtDataArea
                Case DataGridViewHitTestType.ColumnHeader
                    Return PointAtEnum.AtColumnHeader
                Case DataGridViewHitTestType.RowHeader, DataGridViewHitTestType.TopLeftHeader
                    Return PointAtEnum.AtRowSelect
                Case Else
                    Return PointAtEnum.NotInGrid
            End Select
        End Function

        ''' <summary>Rows with a selected cell, in grid order.</summary>
        Public Shadows ReadOnly Property SelectedRows As List(Of Integer)
            Get
                ' Any selected cell puts its row in the list, so a selection spanning several
                ' cells yields every row it touches. In ComponentOne, SelectedRows holds only rows
                ' selected as whole rows through the record selectors.
                Dim l As New List(Of Integer)
                For Each c As DataGridViewCell In SelectedCells
                    If Not l.Contains(c.RowIndex) Then l.Add(c.RowIndex)
                Next
                l.Sort()
                Return l
            End Get
        End Property

        ''' <summary>Columns with a selected cell.</summary>
        Public ReadOnly Property SelectedCols As List(Of Integer)
            Get
                Dim l As New List(Of Integer)
                For Each c As DataGridViewCell In SelectedCells
                    If Not l.Contains(c.ColumnIndex) Then l.Add(c.ColumnIndex)
                Next
                Return l
            End Get
        End Property

        ''' <summary>FilterBar: a text box under each column header; a row shows when each of its
        ''' cells starts with the text typed above it.</summary>
        Public Property FilterBar As Boolean
            Get
                Return mFilterBar
            End Get
            Set(ByVal value As Boolean)
                mFilterBar = value
                MakeFilters()
            End Set
        End Property

        Private Sub ClearFilters()
            For Each t As TextBox In mFilters
                Controls.Remove(t)
                t.Dispose()
            Next
            mFilters.Clear()
        End Sub

        Private Sub MakeFilters()
            ClearFilters()
            If Not mFilterBar Then Return
            Dim h As Integer = Font.Height + 8
            ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            ColumnHeadersHeight = h * 2
            For Each gc As DataGridViewColumn In MyBase.Columns
                Dim t As New TextBox With {.Tag = gc, .BorderStyle = BorderStyle.FixedSingle, .AutoSize = False}
                AddHandler t.TextChanged, Sub(s, e) ApplyFilter(True)
                Controls.Add(t)
                mFilters.Add(t)
            Next
            PlaceFilters()
        End Sub

        Private Sub PlaceFilters()
            For Each t As TextBox In mFilters
                Dim gc As DataGridViewColumn = CType(t.Tag, DataGridViewColumn)
                If gc.DataGridView IsNot Me Then Continue For
                Dim r As Rectangle = GetCellDisplayRectangle(gc.Index, -1, False)
                t.Visible = gc.Visible AndAlso r.Width > 0
                t.SetBounds(r.X, r.Y + r.Height \ 2, r.Width, r.Height - r.Height \ 2)
            Next
        End Sub

        Private Sub ApplyFilter(ByVal lRaise As Boolean)
            If mView Is Nothing OrElse mFilters.Count = 0 Then Return
            Dim cond As New List(Of String)
            For Each t As TextBox In mFilters
                If t.Text.Trim.Length > 0 Then
                    Dim v As New System.Text.StringBuilder
                    For Each ch As Char In t.Text.Trim
                        If "[]*%".IndexOf(ch) >= 0 Then
                            v.Append("[" & ch & "]")
                        ElseIf ch = "'"c Then
                            v.Append("''")
                        Else
                            v.Append(ch)
                        End If
                    Next
                    cond.Add("Convert([" & CType(t.Tag, DataGridViewColumn).DataPropertyName & "], 'System.String') LIKE '" & v.ToString & "*'")
                End If
            Next
            Dim cCond As String = String.Join(" AND ", cond)
            If lRaise Then RaiseEvent Filter(Me, New FilterEventArgs(cCond))
            mView.RowFilter = cCond
            If lRaise Then RaiseEvent AfterFilter(Me, New FilterEventArgs(cCond))
        End Sub

        ''' <summary>The text a cell shows (also used for printing).</summary>
        Friend Function CellText(ByVal row As Integer, ByVal col As Integer) As String
            Dim v As Object = Me(row, col)
            Dim s As String
            If v Is Nothing OrElse IsDBNull(v) Then
                s = ""
            ElseIf TypeOf v Is Date Then
                Dim d As Date = CDate(v)
                s = If(d.TimeOfDay = TimeSpan.Zero, d.ToShortDateString, d.ToString)
            Else
                s = v.ToString
            End If
            Dim e As New FormatTextEventArgs(col, row, s)
            ' Raised for every cell's text, on screen and in PrintPreview; on screen, check-box
            ' columns skip it. ComponentOne raises FormatText only for columns whose NumberFormat
            ' is set to the FormatText event.
            RaiseEvent FormatText(Me, e)
            Return e.Value
        End Function

        Protected Overrides Sub OnCellFormatting(ByVal e As DataGridViewCellFormattingEventArgs)
            MyBase.OnCellFormatting(e)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse mView Is Nothing OrElse e.RowIndex >= mView.Count Then Return
            Dim st As New Style With {.Font = e.CellStyle.Font, .ForeColor = e.CellStyle.ForeColor, .BackColor = e.CellStyle.BackColor}
            ' Raised for every data cell on each formatting pass, whereas ComponentOne raises
            ' FetchCellStyle only for columns whose FetchStyle is turned on. Only the ForeColor
            ' and BackColor the handler leaves are copied back, so a Font it assigns has no effect
            ' here.
            RaiseEvent FetchCellStyle(Me, New FetchCellStyleEventArgs(e.ColumnIndex, e.RowIndex, st))
            e.CellStyle.ForeColor = st.ForeColor
            e.CellStyle.BackColor = st.BackColor
            If TypeOf MyBase.Columns(e.ColumnIndex) Is DataGridViewCheckBoxColumn Then Return
            e.Value = CellText(e.RowIndex, e.ColumnIndex)
            e.FormattingApplied = True
        End Sub

        ''' <summary>A typed value: BeforeColUpdate may cancel it (the old value stays) or replace
        ''' it; OnCellEndEdit then puts that value in the row.</summary>
        Protected Overrides Sub OnCellValidating(ByVal e As DataGridViewCellValidatingEventArgs)
            MyBase.OnCellValidating(e)
            If e.Cancel OrElse mView Is Nothing OrElse Not IsCurrentCellInEditMode Then Return
            Dim col As C1DataColumn = mCols(e.ColumnIndex)
            Dim old As Object = Me(e.RowIndex, e.ColumnIndex)
            Dim v As Object = e.FormattedValue
            Dim t As Type = mView.Table.Columns(col.DataField).DataType
            Try
                If TypeOf v Is String AndAlso CStr(v).Trim.Length = 0 AndAlso t IsNot GetType(String) Then
                    v = DBNull.Value
                ElseIf v IsNot Nothing Then
                    v = Convert.ChangeType(If(TypeOf v Is String, CStr(v).Trim, v), t, Globalization.CultureInfo.CurrentCulture)
                End If
            Catch ex As Exception
                Return ' the grid's own parsing fails too and reports it through Error
            End Try
            If Object.Equals(v, old) Then Return
            Dim a As New BeforeColUpdateEventArgs(col, old)
            col.EditValue = v
            col.Editing = True
            Try
                RaiseEvent BeforeColUpdate(Me, a)
            Finally
                col.Editing = False
            End Try
            mEdited = col
            mEditRow = e.RowIndex
            mEditValue = If(a.Cancel, old, col.EditValue)
        End Sub

        ''' <summary>After the grid stores the typed text, the value BeforeColUpdate left replaces it.</summary>
        Protected Overrides Sub OnCellEndEdit(ByVal e As DataGridViewCellEventArgs)
            MyBase.OnCellEndEdit(e)
            If mEdited Is Nothing Then Return
            Dim col As C1DataColumn = mEdited
            mEdited = Nothing
            Me(mEditRow, col.Index) = mEditValue
        End Sub

        Protected Overrides Sub OnDataError(ByVal displayErrorDialogIfNoHandler As Boolean, ByVal e As DataGridViewDataErrorEventArgs)
            Dim a As New ErrorEventArgs(e.Exception)
            RaiseEvent [Error](Me, a)
            If a.Handled Then
                e.ThrowException = False
                e.Cancel = False
                CancelEdit()
            Else
                MyBase.OnDataError(displayErrorDialogIfNoHandler, e)
            End If
        End Sub

        ''' <summary>
        ''' Raised for every data cell whatever CellTips is set to, including NoCellTips;
        ''' ComponentOne raises FetchCellTips only when CellTips is Anchored or Floating.
        ''' </summary>
        Protected Overrides Sub OnCellToolTipTextNeeded(ByVal e As DataGridViewCellToolTipTextNeededEventArgs)
            MyBase.OnCellToolTipTextNeeded(e)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse mView Is Nothing Then Return
            Dim a As New FetchCellTipsEventArgs(mCols(e.ColumnIndex), e.RowIndex)
            RaiseEvent FetchCellTips(Me, a)
            If a.CellTip.Length > 0 Then e.ToolTipText = a.CellTip
        End Sub

        Protected Overrides Sub OnCurrentCellChanged(ByVal e As EventArgs)
            MyBase.OnCurrentCellChanged(e)
            If mBuilding OrElse CurrentCell Is Nothing Then Return
            Dim a As New RowColChangeEventArgs(mLastRow, mLastCol)
            mLastRow = CurrentCell.RowIndex
            mLastCol = CurrentCell.ColumnIndex
            RaiseEvent RowColChange(Me, a)
        End Sub

        Protected Overrides Sub OnSorted(ByVal e As EventArgs)
            MyBase.OnSorted(e)
            If SortedColumn Is Nothing Then Return
            RaiseEvent AfterSort(Me, New FilterEventArgs(SortedColumn.DataPropertyName & If(SortOrder = SortOrder.Descending, " DESC", " ASC")))
        End Sub

        Protected Overrides Sub OnColumnDisplayIndexChanged(ByVal e As DataGridViewColumnEventArgs)
            MyBase.OnColumnDisplayIndexChanged(e)
            PlaceFilters()
            ' ColMove, and ColResize below, are raised in this stub only after the change has
            ' happened, and they carry no Cancel or position. This happens for programmatic
            ' changes too, as long as columns are not being rebuilt. In ComponentOne, ColMove
            ' comes before the move and a handler can cancel it.
            If Not mBuilding Then RaiseEvent ColMove(Me, New ColMoveEventArgs)
        End Sub

        Protected Overrides Sub OnColumnWidthChanged(ByVal e As DataGridViewColumnEventArgs)
            MyBase.OnColumnWidthChanged(e)
            PlaceFilters()
            If Not mBuilding Then RaiseEvent ColResize(Me, New ColResizeEventArgs)
        End Sub

        Protected Overrides Sub OnScroll(ByVal e As ScrollEventArgs)
            MyBase.OnScroll(e)
            PlaceFilters()
        End Sub

        ''' <summary>A key that a KeyDown handler marked handled (Enter selects) does not move the grid.</summary>
        Protected Overrides Function ProcessDataGridViewKey(ByVal e As KeyEventArgs) As Boolean
            If e.Handled Then Return True
            Return MyBase.ProcessDataGridViewKey(e)
        End Function

        ''' <summary>With the filter bar, a header's caption goes in its upper half.</summary>
        Protected Overrides Sub OnCellPainting(ByVal e As DataGridViewCellPaintingEventArgs)
            MyBase.OnCellPainting(e)
            If Not mFilterBar OrElse e.RowIndex <> -1 OrElse e.ColumnIndex < 0 OrElse e.Handled Then Return
            e.PaintBackground(e.CellBounds, False)
            Dim r As New Rectangle(e.CellBounds.X + 2, e.CellBounds.Y, e.CellBounds.Width - 4, e.CellBounds.Height \ 2)
            TextRenderer.DrawText(e.Graphics, MyBase.Columns(e.ColumnIndex).HeaderText, e.CellStyle.Font, r, e.CellStyle.ForeColor,
                                  TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
            e.Handled = True
        End Sub

        Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)
            MyBase.OnSizeChanged(e)
            PlaceFilters()
        End Sub

        Protected Overrides Sub OnDataBindingComplete(ByVal e As DataGridViewBindingCompleteEventArgs)
            MyBase.OnDataBindingComplete(e)
            PlaceFilters()
        End Sub
    End Class

End Namespace
