Imports VistaDB
Imports VistaDB.Provider
''' <summary>
''' Search an invoice by customer code or invoice number. The pick is handed back through
''' SysVar.iInvoiceNum, with the INVOICE index to move on by in SysVar.iRetData.
''' </summary>
Public Class SchInv
    ''' <summary>
    ''' The caller's invoice number, handed back as is when nothing is picked.
    ''' </summary>
    Private nInvNum As Long
    ''' <summary>
    ''' The index name handed back with the pick. The constructor sets it, and each search replaces
    ''' it with the index matching its sort order: INVOICE_CUSTINV for code searches,
    ''' INVOICE_INVOICE for number searches.
    ''' </summary>
    Private cIndex As String
    ''' <summary>
    ''' Set on MouseUp over the data area only, so a double click selects only when it lands on a
    ''' row.
    ''' </summary>
    Private lDClick As Boolean
    Dim dsInv As DataSet = New DataSet

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Public Sub New(ByVal nInv As Long, ByVal cInd As String)
        Me.New()
        nInvNum = nInv
        cIndex = cInd.ToString
    End Sub

    ''' <summary>
    ''' A cWhich of "CODE" searches by customer code prefix; any other value lists a range of
    ''' invoice numbers.
    ''' </summary>
    Private Sub OpenDatabases(ByVal cWhich As String)
        Dim cFldStr As String = "INVOICE, CUST_CODE, INVDATE, TOTAL, OUTSTAND, POSTED, CURRENCY"
        Cursor.Current = Cursors.WaitCursor
        Try
            Dim da As New VistaDBDataAdapter
            If cWhich = "CODE" Then
                ' Prefix match on the customer code; the list then moves on by customer.
                da.SelectCommand = New VistaDBCommand("SELECT " & cFldStr & " FROM INVOICE WHERE CUST_CODE LIKE @Search ORDER BY CUST_CODE, INVOICE", SysVar.TCon)
                da.SelectCommand.Parameters.AddWithValue("@Search", txtSchId.Text.ToString.Trim.ToUpper & "%")
                cIndex = "INVOICE_CUSTINV"
            Else
                ' The invoice entered and the 20 after it, as DbCrInv lists them.
                da.SelectCommand = New VistaDBCommand("SELECT " & cFldStr & " FROM INVOICE WHERE INVOICE >= @From AND INVOICE <= @To ORDER BY INVOICE", SysVar.TCon)
                ' With 1200 in the box, invoices 1200 to 1220 are listed. Numbers missing from
                ' that range simply give fewer rows.
                da.SelectCommand.Parameters.AddWithValue("@From", CLng(C1NSchInv.Value))
                da.SelectCommand.Parameters.AddWithValue("@To", CLng(C1NSchInv.Value) + 20)
                cIndex = "INVOICE_INVOICE"
            End If
            ' The shared DataSet is emptied before each fill, so rows from the other kind of
            ' search do not remain.
            dsInv.Clear()
            da.Fill(dsInv, "INVOICE")
            DbGInv.SetDataBinding(dsInv, "INVOICE", True)
            da.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Invoice Database Connection - SQL Error")
        End Try
        Cursor.Current = Cursors.Default
        cFldStr = Nothing
    End Sub

    Private Sub SchInv_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not dsInv Is Nothing Then dsInv.Dispose()
        GC.Collect()
    End Sub

    Private Sub SchInv_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then                         'Test for <ENTER> Key
            e.Handled = True
            SendKeys.Send("{Tab}")                          'Set <ENTER> = <TAB>
        End If
    End Sub

    Private Sub SchInv_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ToolTip.SetToolTip(txtSchId, "Enter Customer Code you are looking for")
        ToolTip.SetToolTip(C1NSchInv, "Enter Invoice Number you are looking for")
        ToolTip.SetToolTip(btnSelect, "Return the Invoice Highlighted to the Invoice Screen")
        ToolTip.SetToolTip(btnExit, "Close and Exit Invoice Search")
        txtSchId.CharacterCasing = CharacterCasing.Upper
        ' The current invoice and index go back unchanged if nothing is picked.
        SysVar.iInvoiceNum = nInvNum
        ' Both values are written at load, so closing with No still returns the caller's own
        ' invoice and index.
        SysVar.iRetData = cIndex
        lDClick = False
        DbGInv.FilterBar = True
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        If DbGInv.Bookmark >= 0 Then
            ' Column 0 is INVOICE.
            SysVar.iInvoiceNum = CLng(DbGInv(DbGInv.Bookmark, 0))
            ' cIndex is whatever the last search set, so the caller moves on through invoices in
            ' that search's order.
            SysVar.iRetData = cIndex.ToString
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.DialogResult = DialogResult.No
    End Sub

    Private Sub txtSchId_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchId.Validating
        If txtSchId.Text.ToString.Trim.Length > 0 Then
            ' Setting the number box to 0 keeps only one search standing. The number box's
            ' Validating searches only above 0, so that 0 runs no second query.
            C1NSchInv.Value = 0
            OpenDatabases("CODE")
        End If
    End Sub

    Private Sub C1NSchInv_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1NSchInv.Validating
        If CLng(C1NSchInv.Value) > 0 Then
            ' Clearing the code box likewise stops it from searching again, since its Validating
            ' skips empty text.
            txtSchId.Text = ""
            OpenDatabases("INVOICE")
        End If
    End Sub

    Private Sub DbGInv_FormatText(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FormatTextEventArgs) Handles DbGInv.FormatText
        ' Column 5 is POSTED.
        If e.ColIndex = 5 Then
            If CBool(e.Value) Then
                e.Value = "POSTED"
            Else
                ' "OPEN" is padded to six characters, the length of "POSTED".
                e.Value = "OPEN  "
            End If
        End If
    End Sub

    Private Sub DbGInv_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles DbGInv.DoubleClick
        ' lDClick is cleared after each double click, so a later double click must follow a fresh
        ' release over the data area.
        If lDClick Then btnSelect_Click(sender, e)
        lDClick = False
    End Sub

    Private Sub DbGInv_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DbGInv.KeyDown
        ' Enter in the grid selects the highlighted invoice rather than acting as Tab.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            btnSelect_Click(sender, e)
        End If
    End Sub

    Private Sub DbGInv_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles DbGInv.MouseUp
        lDClick = (DbGInv.PointAt(e.X, e.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea)
    End Sub
End Class
