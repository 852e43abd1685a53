Imports VistaDB
Imports VistaDB.Provider
''' <summary>
''' Search an invoice by its detail lines (job, BOL, container, booking). The invoice picked is
''' handed back through SysVar.iInvoiceNum.
''' </summary>
Public Class SchDetail
    ''' <summary>
    ''' The caller's invoice number. Load copies it to SysVar.iInvoiceNum, so the caller gets it
    ''' back unchanged when no line is selected.
    ''' </summary>
    Private nInvNum As Long
    ''' <summary>
    ''' MouseUp sets this only when the button is released over the data area. DoubleClick selects
    ''' only while it is set, so double clicks on headers or the filter bar do not pick a line.
    ''' </summary>
    Private lDClick As Boolean
    ''' <summary>
    ''' One DataSet serves the form's whole life; OpenDatabases empties and refills it on each
    ''' search.
    ''' </summary>
    Dim dsDet As DataSet = New DataSet

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Public Sub New(ByVal nInv As Long)
        Me.New()
        nInvNum = nInv
    End Sub

    Private Sub OpenDatabases()
        Dim cWhere As String = ""
        Dim da As New VistaDBDataAdapter
        Cursor.Current = Cursors.WaitCursor
        Try
            ' Every field filled in narrows the search; each one is a prefix match.
            If txtJobNo.Text.ToString.Trim.Length > 0 Then cWhere = cWhere & " AND JOBNO LIKE @JobNo"
            If txtBol.Text.ToString.Trim.Length > 0 Then cWhere = cWhere & " AND BOLNUMBER LIKE @Bol"
            ' The container text is matched against BOLNUMBER as well as CONTAINER2.
            If txtContainer.Text.ToString.Trim.Length > 0 Then cWhere = cWhere & " AND (CONTAINER2 LIKE @Cont OR BOLNUMBER LIKE @Cont)"
            If txtBooking.Text.ToString.Trim.Length > 0 Then cWhere = cWhere & " AND BOOKING LIKE @Booking"
            ' Column 0 is INVOICE, the value handed back.
            da.SelectCommand = New VistaDBCommand("SELECT INVOICE, JOBNO, BOLNUMBER, CONTAINER2, BOOKING, DESCRIPTION, TOTAL FROM INVDET WHERE INVOICE > 0" & cWhere & " ORDER BY INVOICE", SysVar.TCon)
            ' All four parameters are added on every search, including those the WHERE does not
            ' use.
            da.SelectCommand.Parameters.AddWithValue("@JobNo", txtJobNo.Text.ToString.Trim.ToUpper & "%")
            da.SelectCommand.Parameters.AddWithValue("@Bol", txtBol.Text.ToString.Trim.ToUpper & "%")
            da.SelectCommand.Parameters.AddWithValue("@Cont", txtContainer.Text.ToString.Trim.ToUpper & "%")
            da.SelectCommand.Parameters.AddWithValue("@Booking", txtBooking.Text.ToString.Trim.ToUpper & "%")
            dsDet.Clear()
            da.Fill(dsDet, "INVDET")
            DbGDet.SetDataBinding(dsDet, "INVDET", True)
            da.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Invoice Detail Database Connection - SQL Error")
        End Try
        Cursor.Current = Cursors.Default
        cWhere = Nothing
    End Sub

    Private Sub SchDetail_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not dsDet Is Nothing Then dsDet.Dispose()
        ' The invoice number is reset, but SysVar.iInvoiceNum keeps whatever was last handed back.
        nInvNum = 0
        GC.Collect()
    End Sub

    Private Sub SchDetail_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter moves between the boxes. The search itself runs only from btnSearch.
        If e.KeyChar = Chr(13) Then                         'Test for <ENTER> Key
            e.Handled = True
            SendKeys.Send("{Tab}")                          'Set <ENTER> = <TAB>
        End If
    End Sub

    Private Sub SchDetail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ToolTip.SetToolTip(txtJobNo, "Enter Job Number you are looking for")
        ToolTip.SetToolTip(txtBol, "Enter BOL (Container 1) Number you are looking for")
        ToolTip.SetToolTip(txtContainer, "Enter Container Number you are looking for")
        ToolTip.SetToolTip(txtBooking, "Enter Booking Number you are looking for")
        ToolTip.SetToolTip(btnSearch, "Search Invoice Detail Lines")
        ToolTip.SetToolTip(btnSelect, "Return the Invoice of the Line Highlighted to the Invoice Screen")
        ToolTip.SetToolTip(btnExit, "Close and Exit Invoice Detail Search")
        txtJobNo.CharacterCasing = CharacterCasing.Upper
        txtBol.CharacterCasing = CharacterCasing.Upper
        txtContainer.CharacterCasing = CharacterCasing.Upper
        txtBooking.CharacterCasing = CharacterCasing.Upper
        SysVar.iInvoiceNum = nInvNum
        lDClick = False
        DbGDet.FilterBar = True
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' The boxes are joined and then trimmed, so boxes holding only spaces count as empty.
        If (txtJobNo.Text & txtBol.Text & txtContainer.Text & txtBooking.Text).ToString.Trim.Length = 0 Then
            MsgBox("Please Enter Job, BOL, Container or Booking Number to search Invoice by.", MsgBoxStyle.Critical, "Search Invoice by Detail")
            Exit Sub
        End If
        OpenDatabases()
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        If DbGDet.Bookmark >= 0 Then
            SysVar.iInvoiceNum = CLng(DbGDet(DbGDet.Bookmark, 0))
            ' Setting DialogResult closes the modal form. With no highlighted line the form stays
            ' open and SysVar.iInvoiceNum is left as Load set it.
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Closing with No leaves SysVar.iInvoiceNum holding the number Load copied from the
        ' caller.
        Me.DialogResult = DialogResult.No
    End Sub

    Private Sub DbGDet_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles DbGDet.DoubleClick
        If lDClick Then btnSelect_Click(sender, e)
        lDClick = False
    End Sub

    Private Sub DbGDet_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DbGDet.KeyDown
        ' Enter in the grid selects the highlighted line instead of moving focus on.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            btnSelect_Click(sender, e)
        End If
    End Sub

    Private Sub DbGDet_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles DbGDet.MouseUp
        lDClick = (DbGDet.PointAt(e.X, e.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea)
    End Sub
End Class
