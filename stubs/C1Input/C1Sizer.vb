' Stand-in for ComponentOne C1SizerLight (namespace C1.Win.C1Sizer): SetAutoResize(form, True)
' scales the form's controls (bounds and font) with the form when the form is resized after it is
' shown, from the layout it is shown with (its font autoscaling done).
Imports System.ComponentModel

Namespace C1.Win.C1Sizer

    Public Class C1SizerLight
        Inherits Component
        Implements ISupportInitialize

        Private mForm As Form
        Private mBaseSize As Size
        Private ReadOnly mBounds As New Dictionary(Of Control, Rectangle)
        Private ReadOnly mFontSizes As New Dictionary(Of Control, Single)

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        ''' <summary>Turns scaling on or off for the form. The designer calls it before it adds the
        ''' controls and before the form autoscales, so the layout is taken when the form is shown.</summary>
        Public Sub SetAutoResize(ByVal form As Form, ByVal value As Boolean)
            If mForm IsNot Nothing Then RemoveHandler mForm.Resize, AddressOf FormResize
            If mForm IsNot Nothing Then RemoveHandler mForm.Shown, AddressOf FormShown
            mForm = Nothing
            If value Then
                mForm = form
                AddHandler mForm.Resize, AddressOf FormResize
                AddHandler mForm.Shown, AddressOf FormShown
            End If
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Private Sub FormShown(ByVal sender As Object, ByVal e As EventArgs)
            mBaseSize = mForm.ClientSize
            mBounds.Clear()
            mFontSizes.Clear()
            TakeLayout(mForm)
        End Sub

        ''' <summary>Remembers the shown bounds and font size of each placed control, inside
        ''' group boxes, panels and tab pages too.</summary>
        Private Sub TakeLayout(ByVal parent As Control)
            For Each c As Control In parent.Controls
                If c.Dock = DockStyle.None AndAlso Not TypeOf c Is ToolStrip AndAlso Not TypeOf parent Is TabControl Then
                    mBounds(c) = c.Bounds
                    mFontSizes(c) = c.Font.Size
                End If
                If TypeOf c Is GroupBox OrElse TypeOf c Is Panel OrElse TypeOf c Is TabControl Then TakeLayout(c)
            Next
        End Sub

        Private Sub FormResize(ByVal sender As Object, ByVal e As EventArgs)
            If mBaseSize.Width = 0 OrElse mBaseSize.Height = 0 Then Exit Sub
            If mForm.WindowState = FormWindowState.Minimized OrElse mForm.ClientSize.Width = 0 Then Exit Sub
            Dim sx As Double = mForm.ClientSize.Width / mBaseSize.Width
            Dim sy As Double = mForm.ClientSize.Height / mBaseSize.Height
            Dim sf As Double = Math.Min(sx, sy)
            mForm.SuspendLayout()
            For Each kv As KeyValuePair(Of Control, Rectangle) In mBounds
                Dim r As Rectangle = kv.Value
                kv.Key.Bounds = New Rectangle(CInt(r.X * sx), CInt(r.Y * sy), CInt(r.Width * sx), CInt(r.Height * sy))
                Dim nSize As Single = CSng(Math.Max(1, mFontSizes(kv.Key) * sf))
                If Math.Abs(kv.Key.Font.Size - nSize) > 0.1 Then kv.Key.Font = New Font(kv.Key.Font.FontFamily, nSize, kv.Key.Font.Style, kv.Key.Font.Unit)
            Next
            mForm.ResumeLayout()
        End Sub

    End Class

End Namespace
