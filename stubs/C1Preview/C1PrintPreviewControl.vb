' Stand-in for ComponentOne C1PrintPreviewControl (C1.Win.C1Preview): a tool bar with a Print
' button over a read-only text view of the document's pages. Print asks for a printer with the
' Windows Forms PrintDialog and prints through System.Drawing.Printing. The outline, text search
' and thumbnail panes exist as controls for the designer code but are not shown.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports C1.C1Preview

Namespace C1.Win.C1Preview

    Public Enum ZoomModeEnum
        PageWidth = 1
    End Enum

    Public Class C1PreviewPane
        Inherits TextBox
        Implements ISupportInitialize

        Private oDoc As C1PrintDocument

        Public Property IntegrateExternalTools As Boolean
        ''' <summary>
        ''' This value is kept but never read in this stub, so the text view never zooms. In C1 the
        ''' pane sets its zoom from this mode.
        ''' </summary>
        Public Property ZoomMode As ZoomModeEnum

        Public Sub New()
            Multiline = True
            [ReadOnly] = True
            WordWrap = False
            ScrollBars = ScrollBars.Both
            BackColor = Color.White
            Font = New Font(FontFamily.GenericMonospace, 9)
        End Sub

        ''' <summary>
        ''' The document shown; it is generated here if it has no pages yet.
        ''' </summary>
        Public Property Document As C1PrintDocument
            Get
                Return oDoc
            End Get
            Set(ByVal value As C1PrintDocument)
                If oDoc IsNot Nothing Then RemoveHandler oDoc.PagesChanged, AddressOf Doc_PagesChanged
                oDoc = value
                If oDoc IsNot Nothing Then AddHandler oDoc.PagesChanged, AddressOf Doc_PagesChanged
                ShowPages(True)
            End Set
        End Property

        Private Sub Doc_PagesChanged(ByVal sender As Object, ByVal e As EventArgs)
            ShowPages(False)
        End Sub

        Private Sub ShowPages(ByVal lGenerate As Boolean)
            If oDoc Is Nothing Then
                Text = ""
            Else
                Text = String.Join(New String("="c, 60) & vbCrLf, oDoc.PageTexts(lGenerate))
            End If
            [Select](0, 0)
        End Sub

        ''' <summary>
        ''' Entering the view leaves the caret at the start rather than selecting all the pages.
        ''' </summary>
        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            MyBase.OnGotFocus(e)
            [Select](0, 0)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso oDoc IsNot Nothing Then RemoveHandler oDoc.PagesChanged, AddressOf Doc_PagesChanged
            oDoc = Nothing
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class C1PreviewThumbnailView
        Inherits Control

        Public Property UseImageAsThumbnail As Boolean
    End Class

    Public Class FileToolBar
        Public ReadOnly Property Print As New ToolStripButton("Print")
    End Class

    Public Class PreviewToolBars
        Public ReadOnly Property File As New FileToolBar
    End Class

    Public Class C1PrintPreviewControl
        Inherits UserControl
        Implements ISupportInitialize

        Private ReadOnly oStrip As New ToolStrip

        Public ReadOnly Property PreviewPane As New C1PreviewPane
        Public ReadOnly Property PreviewOutlineView As New Control
        Public ReadOnly Property PreviewTextSearchPanel As New Control
        Public ReadOnly Property PreviewThumbnailView As New C1PreviewThumbnailView
        Public ReadOnly Property ToolBars As New PreviewToolBars

        Public Sub New()
            PreviewPane.Dock = DockStyle.Fill
            oStrip.Dock = DockStyle.Top
            oStrip.Items.Add(ToolBars.File.Print)
            Controls.Add(PreviewPane)
            Controls.Add(oStrip)
            AddHandler ToolBars.File.Print.Click, AddressOf Print_Click
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Private Sub Print_Click(ByVal sender As Object, ByVal e As EventArgs)
            If PreviewPane.Document Is Nothing Then Return
            Using pd As System.Drawing.Printing.PrintDocument = PreviewPane.Document.MakePrintDocument(), dlg As New PrintDialog
                dlg.Document = pd
                dlg.UseEXDialog = True
                If dlg.ShowDialog = DialogResult.OK Then
                    Try
                        pd.Print()
                    Catch ex As System.Drawing.Printing.InvalidPrinterException
                        MessageBox.Show(ex.Message, "Print")
                    End Try
                End If
            End Using
        End Sub
    End Class

End Namespace
