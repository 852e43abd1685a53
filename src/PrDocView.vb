' Shows one stored document image in a print preview. On load, the form looks up the document
' record by the id given to the constructor and writes its image field to a bitmap file in the
' user data folder. It then builds a preview document whose page header holds the document's
' description and that image, shows it modally, and clears it. The bitmap file is the only
' hand-off between the load step and the header builder.
Imports C1.C1Preview


Public Class PrDocView

    Dim nDocId As Int64
    Dim cWhich As String

    Private Sub PrDocView_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' If no record matches, no preview is shown, but the form still reports OK.
        If TCInvDocTable.Find("DOCID:" & nDocId, "CINVDOC_DOCID", False, False) Then

            ' Removing any earlier copy first ensures the image written next belongs to this
            ' record and not to a previous view.
            If IO.File.Exists(ReturnUserDataPath.ToString & "DOC2.Bmp") Then
                IO.File.Delete(ReturnUserDataPath.ToString & "DOC2.Bmp")
            End If
            TCInvDocTable.GetToFile("DocImage", ReturnUserDataPath.ToString & "DOC2.Bmp")
            ViewRepDoc()
        End If
        DialogResult = DialogResult.OK

    End Sub

    ''' <summary>
    ''' The header must be built before Generate lays out pages. The document is cleared after the
    ''' dialog closes so the next view starts from an empty layout.
    ''' </summary>
    Private Sub ViewRepDoc()

        Dim oPreviewDialogN As PreviewNew

        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        MakeHeader()
        Pdoc.Generate()
        oPreviewDialogN = New PreviewNew(Pdoc, "Print Document", False)
        oPreviewDialogN.ShowDialog(Me)
        oPreviewDialogN.Dispose()
        Pdoc.Clear()
        GC.Collect()
        Windows.Forms.Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' The whole layout lives in the page header table, and the body stays empty. Rows 0 and 1 form
    ''' the header group repeated on each page, and the image sits further down, at row 4.
    ''' </summary>
    Private Sub MakeHeader()

        Dim c1rt As RenderTable
        Pdoc.Clear()
        Pdoc.AllowNonReflowableDocs = True

        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.BottomMargin = ".35in"
        c1rt = New RenderTable(Pdoc)
        Pdoc.PageLayout.PageHeader = c1rt

        c1rt.Style.Borders.Bottom = LineDef.Default
        c1rt.Style.Spacing.Bottom = ".5mm"
        c1rt.Cols(0).SizingMode = TableSizingModeEnum.Stretch
        c1rt.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Center

        c1rt.Style.MeasureTrailingSpaces = True

        c1rt.RowGroups(0, 1).Header = TableHeaderEnum.Page
        c1rt.Cells(0, 0).Text = GetStrData(TCInvDocTable, "DocDesc").ToString.Trim
        c1rt.Cells(0, 0).Style.FontSize = 12.0
        c1rt.Cells(0, 0).Style.FontBold = True
        c1rt.Cells(0, 0).SpanRows = 2
        c1rt.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Left

        Dim cL As String = ReturnUserDataPath.ToString
        Dim DPic As RenderImage = New RenderImage()
        ' Copying into a new Bitmap lets the loaded image be disposed here, which releases the
        ' file so a later view can delete and rewrite it.
        Using oFileImg As Image = Image.FromFile(cL.ToString & "DOC2.Bmp")
            DPic.Image = New Bitmap(oFileImg)
        End Using
        DPic.Height = ("25cm")
        DPic.Width = ("19cm")
        c1rt.Cells(4, 0).RenderObject = DPic
        c1rt.Cells(4, 0).SpanRows = 15

        c1rt = Nothing
        DPic = Nothing
    End Sub


    ''' <summary>
    ''' nDocId must be set here, before the form is shown, because Load reads it.
    ''' </summary>
    Public Sub New(ByVal nD As Int64)

        Me.InitializeComponent()
        Me.nDocId = nD

    End Sub
End Class
