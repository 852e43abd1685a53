' Stand-in for ComponentOne C1FlexGrid (namespace C1.Win.C1FlexGrid), as ImpCust uses it: a read-only
' grid (a DataGridView inside) that loads the first sheet of an Excel file (.xls or .xlsx) through
' ExcelDataReader. Row 0 and column 0 are the fixed header row and column, so sheet row r, column c
' is grid row r, column c (column 1 is the sheet's column A).
Imports System.ComponentModel
Imports System.Globalization
Imports System.IO
Imports ExcelDataReader

Namespace C1.Win.C1FlexGrid

    Public Enum AllowDraggingEnum
        None = 0
    End Enum

    Public Enum AllowResizingEnum
        Both = 3
    End Enum

    Public Enum AllowSortingEnum
        None = 0
    End Enum

    <Flags()>
    Public Enum ScrollFlags
        AlwaysVisible = 1
    End Enum

    Public Enum SelectionModeEnum
        Row = 3
    End Enum

    Public Enum ShowButtonsEnum
        WhenEditing = 0
    End Enum

    Public Enum VisualStyle
        Office2010Blue = 5
        Office2010Silver = 6
    End Enum

    Public Enum FileFormatEnum
        Excel = 4
    End Enum

    <Flags()>
    Public Enum FileFlags
        VisibleOnly = 8
    End Enum

    Public Class RowCollection
        ''' <summary>
        ''' Only stored; rows keep the DataGridView's own height, whereas C1FlexGrid uses
        ''' DefaultSize as the default row height.
        ''' </summary>
        Public Property DefaultSize As Integer
    End Class

    Public Class GridTree
        ''' <summary>
        ''' Only stored; this stub draws no outline tree, unlike C1FlexGrid.
        ''' </summary>
        Public Property LineColor As Color
        Public Property LineStyle As Drawing2D.DashStyle
    End Class

    ''' <summary>Column i of the grid (0 is the fixed header column).</summary>
    Public Class Column
        Private ReadOnly mGrid As DataGridView
        Private ReadOnly mIndex As Integer

        Friend Sub New(ByVal grid As DataGridView, ByVal index As Integer)
            mGrid = grid
            mIndex = index
        End Sub

        Public Property Caption As String
            Get
                If mIndex = 0 Then Return CStr(mGrid.TopLeftHeaderCell.Value)
                Return mGrid.Columns(mIndex - 1).HeaderText
            End Get
            Set(ByVal value As String)
                If mIndex = 0 Then mGrid.TopLeftHeaderCell.Value = value Else mGrid.Columns(mIndex - 1).HeaderText = value
            End Set
        End Property
    End Class

    Public Class ColumnCollection
        Private ReadOnly mGrid As DataGridView

        Friend Sub New(ByVal grid As DataGridView)
            mGrid = grid
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return mGrid.Columns.Count + 1
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As Column
            Get
                If index < 0 OrElse index >= Count Then Throw New IndexOutOfRangeException("Column " & index)
                Return New Column(mGrid, index)
            End Get
        End Property
    End Class

    Public Class C1FlexGrid
        Inherits UserControl
        Implements ISupportInitialize

        Private WithEvents mGrid As New DataGridView
        Private ReadOnly mCols As ColumnCollection
        Private ReadOnly mRows As New RowCollection
        Private ReadOnly mTree As New GridTree

        Public Sub New()
            mGrid.Dock = DockStyle.Fill
            ' Because the grid starts read-only, AllowEditing reads False until it is set, while
            ' C1FlexGrid allows editing by default.
            mGrid.ReadOnly = True
            mGrid.AllowUserToAddRows = False
            mGrid.AllowUserToDeleteRows = False
            mGrid.MultiSelect = False
            mGrid.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            mGrid.RowHeadersWidth = 60
            Controls.Add(mGrid)
            mCols = New ColumnCollection(mGrid)
        End Sub

        ''' <summary>
        ''' These properties, ColumnInfo included, are only stored and never applied to the inner
        ''' grid, whereas C1FlexGrid uses them to set dragging, resizing, sorting, column layout,
        ''' scroll bars, selection, buttons, cell labels and visual style.
        ''' </summary>
        Public Property AllowDragging As AllowDraggingEnum
        Public Property AllowResizing As AllowResizingEnum
        Public Property AllowSorting As AllowSortingEnum
        Public Property ColumnInfo As String
        Public Property ScrollOptions As ScrollFlags
        Public Property SelectionMode As SelectionModeEnum
        Public Property ShowButtons As ShowButtonsEnum
        Public Property ShowCellLabels As Boolean
        Public Property VisualStyle As VisualStyle

        Public ReadOnly Property Rows As RowCollection
            Get
                Return mRows
            End Get
        End Property

        Public ReadOnly Property Tree As GridTree
            Get
                Return mTree
            End Get
        End Property

        Public ReadOnly Property Cols As ColumnCollection
            Get
                Return mCols
            End Get
        End Property

        Public Property AllowEditing As Boolean
            Get
                Return Not mGrid.ReadOnly
            End Get
            Set(ByVal value As Boolean)
                mGrid.ReadOnly = Not value
            End Set
        End Property

        Public Property AllowAddNew As Boolean
            Get
                Return mGrid.AllowUserToAddRows
            End Get
            Set(ByVal value As Boolean)
                mGrid.AllowUserToAddRows = value
            End Set
        End Property

        ''' <summary>An empty string (or Nothing) empties the grid.</summary>
        Public Property DataSource As Object
            Get
                Return mGrid.DataSource
            End Get
            Set(ByVal value As Object)
                If value Is Nothing OrElse TypeOf value Is String Then
                    mGrid.DataSource = Nothing
                    mGrid.Rows.Clear()
                    mGrid.Columns.Clear()
                Else
                    mGrid.DataSource = value
                End If
            End Set
        End Property

        ''' <summary>The current row, or -1 when there is none.</summary>
        Public ReadOnly Property Row As Integer
            Get
                If mGrid.CurrentCell Is Nothing Then Return -1
                Return mGrid.CurrentCell.RowIndex + 1
            End Get
        End Property

        ''' <summary>The text shown in a cell (row 0: the column caption; column 0: the row
        ''' number).</summary>
        Public Function GetDataDisplay(ByVal row As Integer, ByVal col As Integer) As String
            If row = 0 Then Return If(mCols(col).Caption, "")
            If col = 0 Then Return CStr(mGrid.Rows(row - 1).HeaderCell.Value)
            Return If(CStr(mGrid.Rows(row - 1).Cells(col - 1).Value), "")
        End Function

        Public Function LoadExcelSheetNames(ByVal fileName As String) As String()
            Dim aNames As New List(Of String)
            Using oStream As FileStream = File.Open(fileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite),
                  oReader As IExcelDataReader = ExcelReaderFactory.CreateReader(oStream)
                Do
                    aNames.Add(oReader.Name)
                Loop While oReader.NextResult()
            End Using
            Return aNames.ToArray
        End Function

        ''' <summary>Loads the first sheet (with VisibleOnly, the first visible one) into the
        ''' grid, one grid row per sheet row.</summary>
        Public Sub LoadGrid(ByVal fileName As String, ByVal format As FileFormatEnum, ByVal flags As FileFlags)
            Dim aRows As New List(Of String())
            Dim nCols As Integer = 0
            Using oStream As FileStream = File.Open(fileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite),
                  oReader As IExcelDataReader = ExcelReaderFactory.CreateReader(oStream)
                If (flags And FileFlags.VisibleOnly) <> 0 Then
                    Do While oReader.VisibleState <> "visible"
                        If Not oReader.NextResult() Then
                            oReader.Reset()
                            Exit Do
                        End If
                    Loop
                End If
                Do While oReader.Read()
                    Dim aCells(oReader.FieldCount - 1) As String
                    For i As Integer = 0 To oReader.FieldCount - 1
                        aCells(i) = CellText(oReader.GetValue(i))
                    Next
                    nCols = Math.Max(nCols, aCells.Length)
                    aRows.Add(aCells)
                Loop
            End Using
            DataSource = Nothing
            For i As Integer = 1 To nCols
                mGrid.Columns.Add("C" & i, "")
            Next
            For Each aCells As String() In aRows
                Dim n As Integer = mGrid.Rows.Add(aCells)
                mGrid.Rows(n).HeaderCell.Value = (n + 1).ToString
            Next
        End Sub

        Private Shared Function CellText(ByVal value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            If TypeOf value Is Date Then
                Dim d As Date = CDate(value)
                If d.TimeOfDay = TimeSpan.Zero Then Return d.ToShortDateString
                Return d.ToString
            End If
            Return Convert.ToString(value, CultureInfo.CurrentCulture)
        End Function

        ''' <summary>Keys pressed in the grid reach the form's KeyDown handler.</summary>
        Private Sub mGrid_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles mGrid.KeyDown
            OnKeyDown(e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

    End Class

End Namespace
