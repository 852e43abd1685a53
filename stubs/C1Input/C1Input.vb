' Stand-in for ComponentOne C1Input (namespace C1.Win.C1Input): C1TextBox, C1DropDownControl,
' C1DateEdit and C1NumericEdit, built on the Windows Forms MaskedTextBox, with only the members
' and enum values the program uses.
'  - C1TextBox.Value is the text; with an EditMask and MaskInfo.SaveLiterals = False it is the typed
'    characters without the mask's literals ("(604) 555-1234" gives "6045551234").
'  - C1DateEdit.Value is a Date, or DBNull when the box is empty; its Text is the date as shown,
'    in a pattern that CDate reads back. A button opens a month calendar.
'  - C1NumericEdit.Value is a number of DataType (Double unless set); an empty box gives 0. A Percent
'    box shows the Value x 100 ("5.00 %" for 0.05) and reads typed text / 100 ("5 %" gives 0.05).
'  - Typed text becomes the Value when the box is validated or the Value is read; text that does not
'    parse leaves the last Value, which is shown again.
Imports System.ComponentModel
Imports System.Globalization

Namespace C1.Win.C1Input

    ''' <summary>How a value is shown. Values 3, 4, 18 and 24 are the ones the designers cast from
    ''' numbers (general number, currency, a medium date, a short date with short time).</summary>
    Public Enum FormatTypeEnum
        CustomFormat = 2
        GeneralNumber = 3
        Currency = 4
        FixedPoint = 5
        StandardNumber = 6
        Percent = 7
        FloatingPoint = 8
        NumericEdit = 9
        [Integer] = 12
        LongDate = 15
        ShortDate = 16
        MediumDate = 18
        LongTime = 19
        MediumTime = 20
        LongDateShortTime = 22
        ShortDateShortTime = 24
        ShortDateLongTime = 25
        LongDateToday = 26
        DateDayPlusMonth = 27
        ExtendedDateTime = 28
    End Enum

    <Flags()>
    Public Enum FormatInfoInheritFlags
        None = 0
        CustomFormat = 1
        NullText = 2
        EmptyAsNull = 4
        TrimStart = 8
        TrimEnd = 16
    End Enum

    ''' <summary>DisplayFormat: set by the designers, kept only.</summary>
    Public Class FormatInfo
        Public Property CustomFormat As String = ""
        Public Property FormatType As FormatTypeEnum
        Public Property Inherit As FormatInfoInheritFlags
    End Class

    Public Class MaskInfo
        Public Property SaveLiterals As Boolean = True
    End Class

    ''' <summary>The drop-down calendar's settings.</summary>
    Public Class DateEditCalendar
        Public Property CurrentCulture As CultureInfo = CultureInfo.CurrentCulture
        Public Property DayNameLength As Integer
        Public Property Font As Font
        Public Property MinDate As Date = New Date(1753, 1, 1)
    End Class

    Public Class C1TextBox
        Inherits MaskedTextBox
        Implements ISupportInitialize

        Private ReadOnly mDisplayFormat As New FormatInfo
        Private ReadOnly mMaskInfo As New MaskInfo

        Public ReadOnly Property DisplayFormat As FormatInfo
            Get
                Return mDisplayFormat
            End Get
        End Property

        Public ReadOnly Property MaskInfo As MaskInfo
            Get
                Return mMaskInfo
            End Get
        End Property

        ''' <summary>The label beside the box (designer only).</summary>
        Public Property Label As Control

        Public Property EmptyAsNull As Boolean

        ''' <summary>The input mask: 9 a digit, other characters literals (as MaskedTextBox).</summary>
        Public Property EditMask As String
            Get
                Return Mask
            End Get
            Set(ByVal value As String)
                Mask = value
            End Set
        End Property

        Public Overridable Property Value As Object
            Get
                If Mask.Length > 0 AndAlso Not mMaskInfo.SaveLiterals Then
                    TextMaskFormat = MaskFormat.ExcludePromptAndLiterals
                    Dim cValue As String = Text
                    TextMaskFormat = MaskFormat.IncludeLiterals
                    Return cValue
                End If
                Return Text
            End Get
            Set(ByVal value As Object)
                If value Is Nothing OrElse IsDBNull(value) Then Text = "" Else Text = value.ToString
            End Set
        End Property

        Public Overridable ReadOnly Property ValueIsDbNull As Boolean
            Get
                Return IsDBNull(Value)
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A box holding a typed Value shown through a format; the base of the date and
    ''' number boxes.</summary>
    Public Class C1DropDownControl
        Inherits C1TextBox

        Protected mValue As Object = DBNull.Value
        Private mEdited As Boolean
        Private mShowing As Boolean

        Public Property ImagePadding As Padding
        Public Property AutoOpen As Boolean

        Public Overrides Property Value As Object
            Get
                If mEdited Then Commit()
                Return mValue
            End Get
            Set(ByVal value As Object)
                If value Is Nothing OrElse IsDBNull(value) Then mValue = DBNull.Value Else mValue = ToValue(value)
                ShowValue()
            End Set
        End Property

        ''' <summary>Converts a value given in code to the box's type.</summary>
        Protected Overridable Function ToValue(ByVal value As Object) As Object
            Return value
        End Function

        ''' <summary>The value as shown.</summary>
        Protected Overridable Function FormatValue(ByVal value As Object) As String
            Return value.ToString
        End Function

        ''' <summary>The typed text as a value; False when it does not parse.</summary>
        Protected Overridable Function ParseText(ByVal text As String, ByRef value As Object) As Boolean
            value = text
            Return True
        End Function

        ''' <summary>The value of an empty box.</summary>
        Protected Overridable Function EmptyValue() As Object
            Return DBNull.Value
        End Function

        Protected Sub ShowValue()
            mShowing = True
            If IsDBNull(mValue) Then Text = "" Else Text = FormatValue(mValue)
            mShowing = False
            mEdited = False
        End Sub

        Private Sub Commit()
            Dim vNew As Object = Nothing
            If Text.Trim.Length = 0 Then
                mValue = EmptyValue()
            ElseIf ParseText(Text.Trim, vNew) Then
                mValue = vNew
            End If
            mEdited = False
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            If Not mShowing Then mEdited = True
            MyBase.OnTextChanged(e)
        End Sub

        Protected Overrides Sub OnValidating(ByVal e As CancelEventArgs)
            If mEdited Then
                Commit()
                ShowValue()
            End If
            MyBase.OnValidating(e)
        End Sub
    End Class

    Public Class C1DateEdit
        Inherits C1DropDownControl

        Private ReadOnly mCalendar As New DateEditCalendar
        Private mFormatType As FormatTypeEnum = FormatTypeEnum.ShortDate
        Private WithEvents mButton As New Button

        Public Sub New()
            mButton.Dock = DockStyle.Right
            mButton.Width = 17
            mButton.Text = "▾"
            mButton.TabStop = False
            mButton.Cursor = Cursors.Default
            Controls.Add(mButton)
        End Sub

        Public ReadOnly Property Calendar As DateEditCalendar
            Get
                Return mCalendar
            End Get
        End Property

        Public Property AllowSpinLoop As Boolean

        Public Property FormatType As FormatTypeEnum
            Get
                Return mFormatType
            End Get
            Set(ByVal value As FormatTypeEnum)
                mFormatType = value
                ShowValue()
            End Set
        End Property

        ''' <summary>The pattern for a format type; every one reads back with CDate. The time
        ''' formats show the date as well, so the date can still be seen and typed.</summary>
        Private Function Pattern() As String
            Select Case mFormatType
                Case FormatTypeEnum.LongDate, FormatTypeEnum.DateDayPlusMonth
                    Return "MMMM d, yyyy"
                Case FormatTypeEnum.LongDateToday
                    Return "dddd, MMMM d, yyyy"
                Case FormatTypeEnum.MediumDate
                    Return "dd-MMM-yyyy"
                Case FormatTypeEnum.LongDateShortTime
                    Return "MMMM d, yyyy h:mm tt"
                Case FormatTypeEnum.MediumTime, FormatTypeEnum.ShortDateShortTime
                    Return "yyyy-MM-dd h:mm tt"
                Case FormatTypeEnum.LongTime, FormatTypeEnum.ShortDateLongTime, FormatTypeEnum.ExtendedDateTime
                    Return "yyyy-MM-dd h:mm:ss tt"
                Case Else
                    Return "yyyy-MM-dd"
            End Select
        End Function

        Private Function DateCulture() As CultureInfo
            If mCalendar.CurrentCulture Is Nothing Then Return CultureInfo.CurrentCulture
            Return mCalendar.CurrentCulture
        End Function

        Protected Overrides Function ToValue(ByVal value As Object) As Object
            Return CDate(value)
        End Function

        Protected Overrides Function FormatValue(ByVal value As Object) As String
            Return CDate(value).ToString(Pattern, DateCulture)
        End Function

        Protected Overrides Function ParseText(ByVal text As String, ByRef value As Object) As Boolean
            Dim dDate As Date
            If Date.TryParseExact(text, Pattern, DateCulture, DateTimeStyles.AllowWhiteSpaces, dDate) _
               OrElse Date.TryParse(text, DateCulture, DateTimeStyles.AllowWhiteSpaces, dDate) _
               OrElse Date.TryParse(text, CultureInfo.CurrentCulture, DateTimeStyles.AllowWhiteSpaces, dDate) Then
                value = dDate
                Return True
            End If
            Return False
        End Function

        Private Sub mButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mButton.Click
            OpenCalendar()
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            If e.KeyCode = Keys.F4 OrElse (e.Alt AndAlso e.KeyCode = Keys.Down) Then
                e.Handled = True
                OpenCalendar()
            End If
            MyBase.OnKeyDown(e)
        End Sub

        ''' <summary>Shows a month calendar under the box; the picked day becomes the Value.</summary>
        Private Sub OpenCalendar()
            If Not Enabled OrElse [ReadOnly] Then Exit Sub
            Dim oCal As New MonthCalendar With {.MaxSelectionCount = 1}
            oCal.MinDate = mCalendar.MinDate
            If Not IsDBNull(Value) AndAlso CDate(Value) >= oCal.MinDate Then oCal.SetDate(CDate(Value))
            Dim oDrop As New ToolStripDropDown With {.Padding = Padding.Empty}
            oDrop.Items.Add(New ToolStripControlHost(oCal) With {.Margin = Padding.Empty, .Padding = Padding.Empty})
            AddHandler oCal.DateSelected,
                Sub(s As Object, a As DateRangeEventArgs)
                    Value = a.Start.Date
                    oDrop.Close()
                    Focus()
                End Sub
            AddHandler oDrop.Closed, Sub(s As Object, a As ToolStripDropDownClosedEventArgs) oDrop.Dispose()
            oDrop.Show(Me, New Point(0, Height))
        End Sub
    End Class

    Public Class C1NumericEdit
        Inherits C1DropDownControl

        Private Shared ReadOnly mCulture As CultureInfo = CultureInfo.GetCultureInfo("en-CA")
        Private mFormatType As FormatTypeEnum = FormatTypeEnum.GeneralNumber
        Private mDataType As Type = GetType(Double)

        Public Sub New()
            mValue = 0.0
            ShowValue()
        End Sub

        Public Property DisabledForeColor As Color

        Public Property DataType As Type
            Get
                Return mDataType
            End Get
            Set(ByVal value As Type)
                mDataType = value
                If Not IsDBNull(mValue) Then Me.Value = mValue
            End Set
        End Property

        Public Property FormatType As FormatTypeEnum
            Get
                Return mFormatType
            End Get
            Set(ByVal value As FormatTypeEnum)
                mFormatType = value
                ShowValue()
            End Set
        End Property

        Protected Overrides Function ToValue(ByVal value As Object) As Object
            Return Convert.ChangeType(value, mDataType, mCulture)
        End Function

        Protected Overrides Function FormatValue(ByVal value As Object) As String
            Dim nValue As Double = CDbl(value)
            Select Case mFormatType
                Case FormatTypeEnum.Currency
                    Return nValue.ToString("C2", mCulture)
                Case FormatTypeEnum.FixedPoint, FormatTypeEnum.FloatingPoint
                    Return nValue.ToString("0.00##########", mCulture)
                Case FormatTypeEnum.StandardNumber
                    Return nValue.ToString("N2", mCulture)
                Case FormatTypeEnum.Integer
                    Return nValue.ToString("0", mCulture)
                Case FormatTypeEnum.Percent
                    Return (nValue * 100).ToString("0.00##########", mCulture) & " %"
                Case Else
                    Return nValue.ToString(mCulture)
            End Select
        End Function

        Protected Overrides Function ParseText(ByVal text As String, ByRef value As Object) As Boolean
            Dim nValue As Double
            If Double.TryParse(text.Replace("%", ""), NumberStyles.Any, mCulture, nValue) Then
                If mFormatType = FormatTypeEnum.Percent Then nValue /= 100
                value = ToValue(nValue)
                Return True
            End If
            Return False
        End Function

        Protected Overrides Function EmptyValue() As Object
            Return ToValue(0)
        End Function
    End Class

End Namespace
