' Stand-in for ComponentOne C1PrintDocument styles and units (C1.C1Preview): Style, Unit, LineDef,
' the alignment/sizing/header/break/numbering enums, as the report forms use them. Styles keep
' what the code sets; the text layout reads only alignment, spacing, borders and grid lines.
Imports System.Drawing
Imports System.Globalization

Namespace C1.C1Preview

    Public Enum AlignHorzEnum
        Left = 1
        Center = 2
        Right = 3
        Near = 4
        Far = 5
    End Enum

    Public Enum AlignVertEnum
        Center = 1
        Bottom = 2
    End Enum

    ' Value 2 is left unnamed: the code also writes CType(2, TableSizingModeEnum). The text layout
    ' sizes every column without a width the same way, whatever its mode.
    Public Enum TableSizingModeEnum
        Auto = 0
        Automatic = 1
        Custom = 3
        Fill = 4
        Proportional = 5
        Star = 6
        Stretch = 7
        UseContentWidth = 8
    End Enum

    Public Enum TableHeaderEnum
        Top = 1
        Page = 2
    End Enum

    Public Enum BreakEnum
        Page = 1
    End Enum

    Public Enum PageNumberingChangeModeEnum
        Start = 1
        [Set] = 2
    End Enum

    Public Enum UnitTypeEnum
        Auto = 0
        Inch = 1
        Cm = 2
        Mm = 3
        Point = 4
        Percent = 5
    End Enum

    ''' <summary>
    ''' A length: a Double means inches, a String is a number with in, cm, mm, pt or %.
    ''' </summary>
    Public Structure Unit
        Private ReadOnly nValue As Double
        Private ReadOnly eType As UnitTypeEnum

        Public Shared ReadOnly Auto As New Unit(0, UnitTypeEnum.Auto)

        Private Sub New(ByVal value As Double, ByVal type As UnitTypeEnum)
            nValue = value
            eType = type
        End Sub

        Public Sub New(ByVal s As String)
            Dim u As Unit = Parse(s)
            nValue = u.nValue
            eType = u.eType
        End Sub

        ''' <summary>
        ''' Text that is not a length (such as "2rt.Cells5cm") gives Auto, as if the size were unset.
        ''' </summary>
        Public Shared Function Parse(ByVal s As String) As Unit
            Dim t As String = If(s, "").Trim.ToLowerInvariant
            Dim kinds() As String = {"in", "cm", "mm", "pt", "%"}
            Dim types() As UnitTypeEnum = {UnitTypeEnum.Inch, UnitTypeEnum.Cm, UnitTypeEnum.Mm, UnitTypeEnum.Point, UnitTypeEnum.Percent}
            Dim k As Integer = Array.FindIndex(kinds, Function(x) t.EndsWith(x))
            Dim n As Double
            Dim num As String = If(k >= 0, t.Substring(0, t.Length - kinds(k).Length), t)
            If Not Double.TryParse(num, NumberStyles.Float, CultureInfo.InvariantCulture, n) Then Return Auto
            Return New Unit(n, If(k >= 0, types(k), UnitTypeEnum.Inch))
        End Function

        Public Shared Widening Operator CType(ByVal s As String) As Unit
            Return Parse(s)
        End Operator

        Public Shared Widening Operator CType(ByVal inches As Double) As Unit
            Return New Unit(inches, UnitTypeEnum.Inch)
        End Operator

        Friend ReadOnly Property IsAuto As Boolean
            Get
                Return eType = UnitTypeEnum.Auto
            End Get
        End Property

        ''' <summary>
        ''' The length in inches; a percentage is taken of whole (inches).
        ''' </summary>
        Friend Function ToInches(ByVal whole As Double) As Double
            Select Case eType
                Case UnitTypeEnum.Inch : Return nValue
                Case UnitTypeEnum.Cm : Return nValue / 2.54
                Case UnitTypeEnum.Mm : Return nValue / 25.4
                Case UnitTypeEnum.Point : Return nValue / 72
                Case UnitTypeEnum.Percent : Return whole * nValue / 100
            End Select
            Return 0
        End Function
    End Structure

    Public Class LineDef
        Public Shared ReadOnly [Default] As New LineDef("1pt", Color.Black)
        Friend ReadOnly Width As Unit
        Friend ReadOnly Color As Color

        Public Sub New(ByVal width As Unit, ByVal color As Color)
            Me.Width = width
            Me.Color = color
        End Sub
    End Class

    Public Class Borders
        Public Property Left As LineDef
        Public Property Top As LineDef
        Public Property Right As LineDef
        Public Property Bottom As LineDef

        Public Property All As LineDef
            Get
                Return Left
            End Get
            Set(ByVal value As LineDef)
                Left = value : Top = value : Right = value : Bottom = value
            End Set
        End Property
    End Class

    Public Class GridLines
        Public Property Horz As LineDef
        Public Property Vert As LineDef

        Public Property All As LineDef
            Get
                Return Horz
            End Get
            Set(ByVal value As LineDef)
                Horz = value : Vert = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Spacing and padding: four lengths.
    ''' </summary>
    Public Class Offsets
        Public Property Left As Unit
        Public Property Top As Unit
        Public Property Right As Unit
        Public Property Bottom As Unit

        Public Property All As Unit
            Get
                Return Left
            End Get
            Set(ByVal value As Unit)
                Left = value : Top = value : Right = value : Bottom = value
            End Set
        End Property
    End Class

    Public Class StyleCollection
        ''' <summary>
        ''' The style returned here is neither kept in Children nor linked to this style, so it
        ''' starts from plain defaults; in ComponentOne a child style added this way takes every
        ''' property it leaves unset from its parent style.
        ''' </summary>
        Public Function Add() As Style
            Return New Style
        End Function
    End Class

    Public Class Style
        Private eAlignHorz As AlignHorzEnum?
        Private eAlignVert As AlignVertEnum?

        Public Property FontName As String
        Public Property Font As Font
        Public Property FontBold As Boolean
        Public Property FontItalic As Boolean
        Public Property FontUnderline As Boolean
        Public Property FontSize As Single
        Public Property TextColor As Color
        Public Property BackColor As Color
        Public Property LineSpacing As Double
        Public Property WordWrap As Boolean
        Public Property MeasureTrailingSpaces As Boolean
        Public ReadOnly Property Borders As New Borders
        Public ReadOnly Property GridLines As New GridLines
        Public ReadOnly Property Spacing As New Offsets
        Public ReadOnly Property Padding As New Offsets
        Public ReadOnly Property Children As New StyleCollection

        Public Property TextAlignHorz As AlignHorzEnum
            Get
                Return eAlignHorz.GetValueOrDefault(AlignHorzEnum.Left)
            End Get
            Set(ByVal value As AlignHorzEnum)
                eAlignHorz = value
            End Set
        End Property

        Public Property TextAlignVert As AlignVertEnum
            Get
                Return eAlignVert.GetValueOrDefault
            End Get
            Set(ByVal value As AlignVertEnum)
                eAlignVert = value
            End Set
        End Property

        Friend ReadOnly Property AlignHorzSet As AlignHorzEnum?
            Get
                Return eAlignHorz
            End Get
        End Property

        Friend ReadOnly Property AlignVertSet As AlignVertEnum?
            Get
                Return eAlignVert
            End Get
        End Property
    End Class

    Public Class PageNumberingChange
        Friend ReadOnly Mode As PageNumberingChangeModeEnum
        Friend ReadOnly Value As Integer

        Public Sub New(ByVal mode As PageNumberingChangeModeEnum, ByVal value As Integer)
            Me.Mode = mode
            Me.Value = value
        End Sub
    End Class

End Namespace
