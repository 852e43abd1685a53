' Lets the user find invoices by customer-code prefix or by a block of invoice numbers, lists them
' in a grid, and opens a debit-note, credit-note or transaction-view dialog for the highlighted
' row. Both search boxes lead into OpenDatabases, which empties the shared dsInv dataset, refills
' it and rebinds it to the grid on each search. The action buttons read the invoice number from
' grid column 1 of the current row and check access through SysFunc. They also disable themselves
' while the modal dialog is open. The lDClick flag, set on mouse-up, decides whether a
' double-click moves focus to the debit button.
Option Explicit On

Imports VistaDB
Imports VistaDB.Provider


Public Class DbCrInv
    ''' <summary>
    ''' Lives as long as the form: it is emptied and refilled on every search and disposed when the
    ''' form closes.
    ''' </summary>
    Dim dsInv As DataSet = New DataSet     'Create Memory Invioc Data
    ''' <summary>
    ''' True only while the last mouse-up on the grid landed in its data area.
    ''' </summary>
    Dim lDClick As Boolean

    ''' <summary>
    ''' When cWhich is "CODE", cSearch is used as a customer-code prefix. Any other value takes the
    ''' starting invoice number from C1NSchInv, so cSearch then only needs to be non-empty.
    ''' </summary>
    Private Sub OpenDatabases(ByVal cSearch As String, ByVal cWhich As String)
        Dim llSearch As Long
        Dim llInv As Long
        Dim cSchStr As String = ""
        Dim cFldStr As String = ""
        Dim cSrcStr As String = ""

        'Open Customer Database
        Cursor.Current = Cursors.WaitCursor
        ' The column order matters elsewhere: grid column 1 (INVOICE) is read by the action
        ' buttons, and column 5 (POSTED) is reformatted in FormatText.
        cFldStr = "CUST_CODE, INVOICE, INVDATE, TOTAL, SALESID, POSTED, CURRENCY"
        cSchStr = cSearch.ToString.Trim.ToUpper
        Try
            If cSchStr.ToString.Trim.Length > 0 Then
                If cWhich = "CODE" Then                                     'Search on Customer Code
                    ' For example, "AB" becomes "AB%", which matches every customer code that
                    ' starts with AB.
                    cSchStr = cSchStr.ToString.Trim & "%"                     'Added "%" as Wildcart for Like SQL Search
                    cSrcStr = "SELECT " & cFldStr & " FROM INVOICE Where (CUST_CODE Like " & SysFunc.PrepareStr(cSchStr.ToString) & ") ORDER BY CUST_CODE"
                Else                                                        'Search on Invoice Number
                    llSearch = CLng(C1NSchInv.Value)
                    llInv = 20
                    ' For example, a start of 1000 gives the range 1000 to 1020 inclusive, which
                    ' covers 21 invoice numbers.
                    llInv = llSearch + llInv
                    cSrcStr = "SELECT " & cFldStr & " FROM INVOICE Where (INVOICE.INVOICE >= " & llSearch & " AND INVOICE.INVOICE <= " & llInv & ") " & "ORDER BY INVOICE.INVOICE"
                End If
            End If
            Dim da As New VistaDBDataAdapter(cSrcStr.ToString, SysVar.TCon)       'data for Invoice file only
            ' Fill adds rows to the table, so clearing first stops rows from the previous search
            ' from mixing into the new result.
            dsInv.Clear()
            da.Fill(dsInv, "INVOICE")
            DbGInv.SetDataBinding(dsInv, "INVOICE", True)
            da.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Invoice Database Connection - SQL Error")
        End Try
        Cursor.Current = Cursors.Default

        llSearch = Nothing
        llInv = Nothing
        cSchStr = Nothing
        cFldStr = Nothing
        cSrcStr = Nothing
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Turns all four action buttons on or off together, so no second dialog can be started while
    ''' one is open.
    ''' </summary>
    Private Sub BtnSet(ByVal lSet As Boolean)
        btnDebit.Enabled = lSet
        btnCredit.Enabled = lSet
        btnView.Enabled = lSet
        BtnExit.Enabled = lSet
    End Sub

    Private Sub DbCrInv_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Releases the in-memory invoice data and clears the double-click flag before the form
        ' goes away.
        If Not dsInv Is Nothing Then dsInv.Dispose()
        lDClick = False
        GC.Collect()
    End Sub

    Private Sub DbCrInv_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ToolTip.SetToolTip(Me.txtSchId, "Enter Customer Code you are looking for")
        ToolTip.SetToolTip(Me.C1NSchInv, "Enter Invoice Number you are looking for")
        ToolTip.SetToolTip(Me.btnDebit, "Add New Debit Note to Invoice Detail Record Highlighted (ADD To Invoice Total)")
        ToolTip.SetToolTip(Me.btnCredit, "Add New Credit note to Invoice Detail Record Highlighted (Subtract from Invoice Total)")
        ToolTip.SetToolTip(Me.btnView, "View All Transactions on Invoice Selected")
        ToolTip.SetToolTip(Me.BtnExit, "Close and Exit Debit/Credit Note Screen")
        txtSchId.CharacterCasing = CharacterCasing.Upper
        lDClick = False
        DbGInv.FilterBar = True
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub DbCrInv_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Turns Enter into Tab so the user can move from field to field with Enter.
        If e.KeyChar = Chr(13) Then                         'Test for <ENTER> Key
            e.Handled = True
            SendKeys.Send("{Tab}")                          'Set <ENTER> = <TAB>
        End If
    End Sub

    Private Sub btnCredit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCredit.Click
        Dim n As DCInvDet
        Dim llInv As Long

        ' A credit note opens only if access is granted, a grid row is current (Bookmark >= 0) and
        ' SysFunc reports the invoice as posted. Otherwise an open invoice gets a warning.
        If SysFunc.ScrAccess(6, "W") = True Then
            llInv = 0
            If DbGInv.Bookmark >= 0 Then
                llInv = CLng(DbGInv.Item(DbGInv.Bookmark, 1))
                If SysFunc.IsInvoicePosted(llInv) = True Then
                    BtnSet(False)
                    ' The dialog receives the invoice number together with the "CREDIT" mode.
                    n = New DCInvDet(llInv, "CREDIT")
                    n.ShowDialog(Me)        'Calling Debit Credit Note Screen
                    n.Dispose()
                    BtnSet(True)
                Else
                    MsgBox("You can Apply Adjustment to closed invoice only.  Invoice Still OPEN!", vbCritical, "OPEN Invoice")
                End If
            End If
            llInv = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Follows the same checks as the credit handler but opens DCInvDet in "DEBIT" mode.
    ''' </summary>
    Private Sub btnDebit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDebit.Click
        Dim n As DCInvDet
        Dim llInv As Long

        If SysFunc.ScrAccess(6, "W") = True Then
            llInv = 0
            If DbGInv.Bookmark >= 0 Then
                llInv = CLng(DbGInv.Item(DbGInv.Bookmark, 1))
                If SysFunc.IsInvoicePosted(llInv) = True Then
                    BtnSet(False)
                    n = New DCInvDet(llInv, "DEBIT")
                    n.ShowDialog(Me)       'Calling Debit Credit Note Screen
                    n.Dispose()
                    BtnSet(True)
                Else
                    MsgBox("You can Apply Adjustment to closed invoice only.  Invoice Still OPEN!", vbCritical, "OPEN Invoice")
                End If
            End If
            llInv = Nothing
        End If
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub btnView_Click(sender As Object, e As EventArgs) Handles btnView.Click
        Dim llInv As Long
        Dim n As ViewReceipt

        llInv = 0
        ' Unlike debit and credit, viewing needs no posted check, so any listed invoice can be
        ' opened.
        If SysFunc.ScrAccess(6, "W") = True Then        'OK to Use File
            If DbGInv.Bookmark >= 0 Then
                BtnSet(False)
                llInv = CLng(DbGInv.Item(DbGInv.Bookmark, 1))
                n = New ViewReceipt(llInv)
                n.ShowDialog(Me)
                n.Dispose()
                BtnSet(True)
            End If
        End If
        llInv = Nothing
    End Sub

    ''' <summary>
    ''' Runs when focus leaves the customer box, and only starts a search if the trimmed text is not
    ''' blank.
    ''' </summary>
    Private Sub txtSchId_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchId.Validating
        Dim cSearch As String = ""

        cSearch = txtSchId.Text.ToString.Trim                                       'Get User Customer Code Search Key
        If cSearch.ToString.Length > 0 Then
            ' Setting the value to zero means C1NSchInv_Validating, which only acts on values
            ' above 0, will not run a number search on top of this code search.
            C1NSchInv.Value = 0                                                     'Reset Data Value
            C1NSchInv.Clear()                                                    'Reset DataText which will not clear Value
            OpenDatabases(cSearch.ToString, "CODE")
        End If
        cSearch = Nothing
    End Sub

    Private Sub C1NSchInv_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1NSchInv.Validating
        ' Only a positive invoice number starts a search; zero leaves the grid as it is.
        If CLng(C1NSchInv.Value) > 0 Then
            txtSchId.Text = ""                                                      'Reset String Search Text
            ' The "INVOICE" argument only has to be non-blank to get past the length check in
            ' OpenDatabases; the actual number is read from C1NSchInv there.
            OpenDatabases("INVOICE", "INVOICE")
        End If
    End Sub

    Private Sub DbGInv_FormatText(sender As Object, e As C1.Win.C1TrueDBGrid.FormatTextEventArgs) Handles DbGInv.FormatText
        ' Column 5 holds the POSTED flag, which is shown as text. "OPEN  " is padded to six
        ' characters to match the width of "POSTED".
        If e.ColIndex = 5 Then
            If CBool(e.Value) Then
                e.Value = "POSTED"
            Else
                e.Value = "OPEN  "
            End If
        End If
    End Sub

    Private Sub DbGInv_DoubleClick(sender As Object, e As EventArgs) Handles DbGInv.DoubleClick
        ' Only a double-click whose mouse-up landed on a data row jumps to the debit button. The
        ' flag is then reset so the next double-click needs a new mouse-up.
        If lDClick Then
            btnDebit.Focus()
        End If
        lDClick = False
    End Sub

    Private Sub DbGInv_KeyDown(sender As Object, e As KeyEventArgs) Handles DbGInv.KeyDown
        ' Marking Enter as handled stops the grid from acting on the key and sends focus to the
        ' debit button instead.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            btnDebit.Focus()
        End If
    End Sub

    Private Sub DbGInv_MouseUp(sender As Object, e As MouseEventArgs) Handles DbGInv.MouseUp
        ' Records whether the click landed on data rows rather than on headers, the filter bar or
        ' empty space.
        Select Case DbGInv.PointAt(e.X, e.Y)
            Case C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea
                lDClick = True
            Case Else
                lDClick = False
        End Select
    End Sub
End Class
