Imports C1.C1Preview

''' <summary>
''' Shows a report document that a report form has built, or prints it at once. With lP False
''' the caller opens it with ShowDialog; with lP True the caller calls Show and then Dispose, and
''' the form prints the document while it loads and closes itself.
''' </summary>
Public Class PreviewNew

#Region " Variable Auto Print Specialist Definitions "
#Region " Control Arrays and Specialist Variables "
#End Region
#Region " Global Variable(s) Dimensions "
    Dim cHeader As String
    Dim lPrint As Boolean
#End Region
#End Region

    ''' <summary>
    ''' cHead must not be Nothing, since ToString is called on it. The document stays the
    ''' caller's: it is shown as built (generated here if it was not) and never cleared here.
    ''' </summary>
    Public Sub New(ByVal oDoc As C1PrintDocument, ByVal cHead As String, ByVal lP As Boolean)
        MyBase.New()
        InitializeComponent()
        Me.C1PInv.PreviewPane.Document = oDoc
        cHeader = cHead.ToString
        lPrint = lP
    End Sub

#Region " Form_ Events Region "
    Private Sub PreviewNew_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' The caller clears and disposes the document after this form, so only the link to it is
        ' dropped here.
        Me.C1PInv.PreviewPane.Document = Nothing
        cHeader = Nothing
        lPrint = False
    End Sub

    Private Sub PreviewNew_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = cHeader.ToString
        If lPrint Then
            ' The form is hidden and pending events run so the window does not show while the
            ' print is started.
            Me.Hide()
            Application.DoEvents()
            Me.C1PInv.ToolBars.File.Print.PerformClick()
            Me.Close()
        End If
    End Sub
#End Region

#Region " Control Event Region "
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Setting DialogResult closes the form when it was opened with ShowDialog.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
#End Region

End Class
