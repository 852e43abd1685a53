Imports C1.C1Preview
''' <summary>
''' Prints an address on a #10 envelope: the company as return address at the top left and the
''' addressee in the middle. cWhich names where the address comes from ("CUSTOMER").
''' </summary>
Public Class Envelope
    Private cCode As String
    Private nId As Long
    Private cWhich As String
    Private cLines As String

    ''' <summary>
    ''' Runs InitializeComponent, so the designer's controls exist before the three-argument
    ''' constructor stores its values.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Three-argument constructor. It chains to the parameterless one first, so the controls exist
    ''' before the fields are set.
    ''' </summary>
    Public Sub New(ByVal cC As String, ByVal nI As Long, ByVal cW As String)
        Me.New()
        cCode = cC.ToString
        nId = nI
        ' cWhich is trimmed and uppercased here, so Load's comparison with "CUSTOMER" also matches
        ' " customer".
        cWhich = cW.ToString.Trim.ToUpper
    End Sub

    ''' <summary>
    ''' Pdoc is disposed only here, when the form closes; the preview and print buttons only Clear
    ''' it, so it can be rebuilt on each click.
    ''' </summary>
    Private Sub Envelope_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Enter is turned into Tab, so it moves to the next control instead of pressing a button.
    ''' </summary>
    Private Sub Envelope_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Only the CUSTOMER source fills lblName and cLines. Any other cWhich, or a customer code not
    ''' on file, leaves the name blank and cLines empty, so the envelope then carries only the
    ''' return address.
    ''' </summary>
    Private Sub Envelope_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cCust As String
        Dim cCTPST As String
        ToolTip.SetToolTip(btnPreview, "Preview Envelope on Screen")
        ToolTip.SetToolTip(btnPrint, "Print Envelope to Printer")
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Envelope")
        lblName.ResetText()
        cLines = ""
        If cWhich = "CUSTOMER" Then
            cCust = cCode.ToString.Trim.ToUpper
            ' Codes shorter than 20 characters go through FillInSpace to 20 before the key search,
            ' as every key search in these screens does.
            If cCust.ToString.Length < 20 Then cCust = FillInSpace(cCust.ToString, 20)
            If TCustomerTable.Find("CUST_CODE:" + PrepareStr(cCust.ToString), "CUSTOMER_CUSTCODE", False, False) Then
                lblName.Text = GetStrData(TCustomerTable, "Company").ToString.Trim
                ' An ATTN line is added only when a contact is on file, and it always comes first,
                ' above the street lines.
                If GetStrData(TCustomerTable, "Contact").ToString.Trim.Length > 0 Then
                    cLines = "ATTN: " & GetStrData(TCustomerTable, "Contact").ToString.Trim & vbCrLf
                End If
                cLines = cLines & GetStrData(TCustomerTable, "Addr1").ToString.Trim & vbCrLf
                If GetStrData(TCustomerTable, "Addr2").ToString.Trim.Length > 0 Then
                    cLines = cLines & GetStrData(TCustomerTable, "Addr2").ToString.Trim & vbCrLf
                End If
                cCTPST = CityProv(GetStrData(TCustomerTable, "City").ToString.Trim, GetStrData(TCustomerTable, "Province").ToString.Trim, GetStrData(TCustomerTable, "PostalCode").ToString.Trim)
                ' A CityProv result of one character or less is left out, rather than only an
                ' empty one.
                If cCTPST.ToString.Trim.Length > 1 Then cLines = cLines & cCTPST.ToString.Trim & vbCrLf
                If GetStrData(TCustomerTable, "Country").ToString.Trim.Length > 0 Then
                    ' The country is the last line and gets no trailing vbCrLf, so the printed
                    ' block ends without a blank line.
                    cLines = cLines & GetStrData(TCustomerTable, "Country").ToString.Trim
                End If
            End If
        End If
        ' The label shows exactly the cLines text that PrintEnvelope later prints under the name.
        lblAddress.Text = cLines.ToString
        cCust = Nothing
        cCTPST = Nothing
    End Sub

    ''' <summary>
    ''' Builds Pdoc from scratch on each call: page setup, the return address from the first
    ''' system-values row, then the addressee from lblName and cLines as Load left them.
    ''' </summary>
    Private Sub PrintEnvelope()
        Dim cReturn As String
        Dim cCTPST As String
        ' A #10 envelope fed landscape; texts are placed directly, in inches.
        Pdoc.AllowNonReflowableDocs = True
        Pdoc.PageLayout.PageSettings.Landscape = True
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"
        ' The company's own address is read from the first row of the system values table.
        TSysValueTable.First()
        cReturn = GetStrData(TSysValueTable, "Company").ToString.Trim & vbCrLf & GetStrData(TSysValueTable, "Addr1").ToString.Trim
        If GetStrData(TSysValueTable, "Addr2").ToString.Trim.Length > 0 Then
            cReturn = cReturn & vbCrLf & GetStrData(TSysValueTable, "Addr2").ToString.Trim
        End If
        cCTPST = CityProv(GetStrData(TSysValueTable, "City").ToString.Trim, GetStrData(TSysValueTable, "Province").ToString.Trim, GetStrData(TSysValueTable, "PostalCode").ToString.Trim)
        ' The same one-character rule as in Load drops an empty city/province/postal line.
        If cCTPST.ToString.Trim.Length > 1 Then cReturn = cReturn & vbCrLf & cCTPST.ToString.Trim
        Pdoc.StartDoc()
        Pdoc.Style.Font = New Font("TIMES NEW ROMAN", 10, FontStyle.Regular)
        Pdoc.Style.TextAlignHorz = AlignHorzEnum.Left
        Pdoc.RenderDirectText(0.2, 0.2, cReturn.ToString, 3.5, 1.0, Pdoc.Style)
        Pdoc.Style.Font = New Font("TIMES NEW ROMAN", 12, FontStyle.Bold)
        ' The addressee block is the name label on the first line with cLines below it, set larger
        ' and bold than the 10-point return address.
        Pdoc.RenderDirectText(4.0, 2.2, lblName.Text.ToString & vbCrLf & cLines.ToString, 4.5, 1.5, Pdoc.Style)
        Pdoc.EndDoc()
        cReturn = Nothing
        cCTPST = Nothing
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        ' All three buttons are off while the document is built and previewed, so another click
        ' cannot start a second build; Pdoc.Clear empties the document for the next one.
        Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnPrint.Enabled = False
        btnExit.Enabled = False
        PrintEnvelope()
        Dim PreviewDlg As New PreviewNew(Pdoc, "Print Envelope", False)
        PreviewDlg.ShowDialog(Me)
        PreviewDlg.Dispose()
        Pdoc.Clear()
        GC.Collect()
        btnPreview.Enabled = True
        btnPrint.Enabled = True
        btnExit.Enabled = True
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnPrint.Enabled = False
        btnExit.Enabled = False
        PrintEnvelope()
        Dim PrintDlg As New PreviewNew(Pdoc, "Print Envelope", True)
        PrintDlg.Show(Me)
        PrintDlg.Dispose()
        Pdoc.Clear()
        GC.Collect()
        Me.Focus()
        btnPreview.Enabled = True
        btnPrint.Enabled = True
        btnExit.Enabled = True
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
