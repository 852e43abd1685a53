''' <summary>
''' Shows a captured bitmap in a form and renders it onto a landscape C1 page, either for viewing or
''' for direct printing. The constructor stores the bitmap, the caption and the print flag, and Load
''' applies them: the caption becomes the title, the bitmap goes into PBox, and PrintScreen draws
''' PBox.Image into Pdoc. With the print flag set, the form hides, clicks the preview toolbar's
''' Print button and closes. Closing clears and disposes Pdoc.
''' </summary>
Public Class PrScreen

#Region " Variable Auto Print Specialist Definitions "
#Region " Control Arrays and Specialist Variables "
#End Region
#Region " Global Variable(s) Dimensions "
    Dim cHeader As String
    Dim gForm As System.Drawing.Bitmap
    Dim lPrint As Boolean
#End Region
#End Region

    Public Sub New(ByVal gScr As System.Drawing.Bitmap, ByVal cHead As String, ByVal lP As Boolean)
        MyBase.New()
        InitializeComponent()
        gForm = gScr
        cHeader = cHead.ToString
        lPrint = lP
    End Sub

#Region " Form_ Events Region "
    Private Sub PrScreen_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Pdoc.Clear()
        Pdoc.Dispose()
        Pdoc = Nothing
        gForm = Nothing
        cHeader = Nothing
        lPrint = False
    End Sub
    Private Sub PrScreen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = cHeader.ToString
        Me.PBox.Image = gForm
        ' The form is hidden and pending messages are processed before printing starts.
        ' PrintScreen has to run before the Print click so that there is a page to print.
        If lPrint Then
            Me.Hide()
            Application.DoEvents()
            PrintScreen()
            Me.C1PInv.ToolBars.File.Print.PerformClick()
            Me.Close()
        Else
            PrintScreen()
        End If
    End Sub
#End Region

#Region " Control Event Region "
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Setting DialogResult closes the form when it is shown with ShowDialog.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
#End Region

#Region " User Defined Function(s) "
    Private Sub PrintScreen()
        ' The document is built in direct-render mode between StartDoc and EndDoc, which gives a
        ' document that cannot be reflowed, so this flag is set first.
        Pdoc.AllowNonReflowableDocs = True
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.Landscape = True
        Pdoc.StartDoc()
        ' The image is drawn at 0.3 by 0.3, stretched to 9 by 7.8 whatever the bitmap's own aspect
        ' ratio is.
        Pdoc.RenderDirectImage(0.3, 0.3, Me.PBox.Image, 9, 7.8, Pdoc.Style)
        Pdoc.EndDoc()
    End Sub
#End Region

End Class
