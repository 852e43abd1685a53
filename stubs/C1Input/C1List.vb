' Stand-in for ComponentOne C1Combo (namespace C1.Win.C1List): a drop-down list of rows filled with
' AddItem("col0;col1"), shown in columns; Text is the picked row's column 0. PropBag (the designer's
' saved layout) is accepted and ignored: the columns come from AddItemTitles.
Imports System.ComponentModel

Namespace C1.Win.C1List

    Public Enum ComboStyleEnum
        DropdownList = 2
    End Enum

    Public Enum DataModeEnum
        AddItem = 1
    End Enum

    Public Enum LineStyleEnum
        None = 0
    End Enum

    Public Class RowDivider
        ''' <summary>
        ''' Only stored; rows are drawn without dividers whatever the style.
        ''' </summary>
        Public Property Style As LineStyleEnum
    End Class

    Public Class C1Combo
        Inherits ComboBox
        Implements ISupportInitialize

        ''' <summary>One row: ToString is column 0, so Text, FindString and FindStringExact work on
        ''' column 0.</summary>
        Private Class ComboRow
            Public Cols() As String
            Public Overrides Function ToString() As String
                Return Cols(0)
            End Function
        End Class

        Private mTitles() As String = {}
        Private ReadOnly mImages As New List(Of Image)
        Private ReadOnly mRowDivider As New RowDivider
        Private mComboStyle As ComboStyleEnum

        Public Sub New()
            DrawMode = DrawMode.OwnerDrawFixed
            DropDownStyle = ComboBoxStyle.DropDownList
        End Sub

        ''' <summary>
        ''' These are only stored and change nothing in this stub, whereas C1Combo uses them for its
        ''' caption, text casing, match-entry timing and colors.
        ''' </summary>
        Public Property AddItemSeparator As Char = ";"c
        Public Property Caption As String
        Public Property CharacterCasing As CharacterCasing
        Public Property DataMode As DataModeEnum
        Public Property DeadAreaBackColor As Color
        Public Property MatchEntryTimeout As Long
        Public Property PropBag As String
        Public Property RowSubDividerColor As Color

        Public Property ComboStyle As ComboStyleEnum
            Get
                Return mComboStyle
            End Get
            Set(ByVal value As ComboStyleEnum)
                mComboStyle = value
                If value = ComboStyleEnum.DropdownList Then DropDownStyle = ComboBoxStyle.DropDownList Else DropDownStyle = ComboBoxStyle.DropDown
            End Set
        End Property

        Public Property EditorBackColor As Color
            Get
                Return BackColor
            End Get
            Set(ByVal value As Color)
                BackColor = value
            End Set
        End Property

        Public Property EditorFont As Font
            Get
                Return Font
            End Get
            Set(ByVal value As Font)
                Font = value
            End Set
        End Property

        Public Property EditorForeColor As Color
            Get
                Return ForeColor
            End Get
            Set(ByVal value As Color)
                ForeColor = value
            End Set
        End Property

        Public Property MouseCursor As Cursor
            Get
                Return Cursor
            End Get
            Set(ByVal value As Cursor)
                Cursor = value
            End Set
        End Property

        Public ReadOnly Property Images As List(Of Image)
            Get
                Return mImages
            End Get
        End Property

        Public ReadOnly Property RowDivider As RowDivider
            Get
                Return mRowDivider
            End Get
        End Property

        ''' <summary>The column captions, "a;b".</summary>
        Public Sub AddItemTitles(ByVal titles As String)
            ' The titles are kept in mTitles but no header row is drawn, while C1Combo shows them
            ' as column headers.
            mTitles = titles.Split(AddItemSeparator)
        End Sub

        ''' <summary>Adds a row given as its columns joined by AddItemSeparator.</summary>
        Public Sub AddItem(ByVal row As String)
            Items.Add(New ComboRow With {.Cols = row.Split(AddItemSeparator)})
        End Sub

        ''' <summary>Draws each row's columns side by side.</summary>
        Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index >= 0 Then
                Dim oRow As ComboRow = CType(Items(e.Index), ComboRow)
                Dim nLeft As Integer = e.Bounds.Left + 2
                Dim nWidth As Integer = e.Bounds.Width \ Math.Max(1, oRow.Cols.Length)
                For Each cCol As String In oRow.Cols
                    TextRenderer.DrawText(e.Graphics, cCol.Trim, e.Font, New Rectangle(nLeft, e.Bounds.Top, nWidth - 4, e.Bounds.Height), e.ForeColor, TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
                    nLeft += nWidth
                Next
            End If
            e.DrawFocusRectangle()
            MyBase.OnDrawItem(e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

    End Class

End Namespace
