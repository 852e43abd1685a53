Option Explicit On

Imports VistaDB
Imports VistaDB.Provider


''' <summary>
''' Two grids are linked here: a search fills the invoice grid, Enter or a data-area double-click
''' loads that invoice's lines into the detail grid, and the Debit, Credit and View buttons then act
''' on the invoice in nInvNum and the detail row highlighted.
''' </summary>
Public Class DbCrHead
    ''' <summary>
    ''' One dataset per grid is reused for every search and disposed when the form closes.
    ''' </summary>
    Dim dsInv As DataSet = New DataSet     'Create Memory Invoice Data
    Dim dsDet As DataSet = New DataSet     'Create Memory Invoice Detail Data
    ''' <summary>
    ''' Invoice whose lines are loaded in DbGDet. 0 means none are loaded, and AddNote and
    ''' btnView_Click do nothing useful until LoadDetail sets it.
    ''' </summary>
    Dim nInvNum As Long
    ''' <summary>
    ''' Set by DbGInv_MouseUp only when the button is released over the data area, so a double-click
    ''' on a heading, the filter bar or a scroll bar does not load detail lines.
    ''' </summary>
    Dim lDClick As Boolean

    ''' <summary>
    ''' cWhich "CODE" searches by customer code prefix. Any other value searches by invoice number
    ''' range.
    ''' </summary>
    Private Sub OpenDatabases(ByVal cWhich As String)
        Dim cFldStr As String = "CUST_CODE, INVOICE, INVDATE, TOTAL, SALESID, POSTED, CURRENCY"

        Cursor.Current = Cursors.WaitCursor
        Try
            Dim da As New VistaDBDataAdapter
            If cWhich = "CODE" Then                                         'Search on Customer Code
                da.SelectCommand = New VistaDBCommand("SELECT " & cFldStr & " FROM INVOICE WHERE CUST_CODE LIKE @Search ORDER BY CUST_CODE", SysVar.TCon)
                ' Upper-casing plus "%" makes a prefix match, e.g. "AB" finds "AB01" and "ABX".
                ' The text is already upper-cased by CharacterCasing in DbCrHead_Load.
                da.SelectCommand.Parameters.AddWithValue("@Search", txtSchId.Text.ToString.Trim.ToUpper & "%")
            Else                                                            'Search on Invoice Number
                ' The invoice entered and the 20 after it, as DbCrInv lists them.
                da.SelectCommand = New VistaDBCommand("SELECT " & cFldStr & " FROM INVOICE WHERE INVOICE >= @From AND INVOICE <= @To ORDER BY INVOICE", SysVar.TCon)
                ' Both bounds are inclusive, so 1500 gives 1500 to 1520.
                da.SelectCommand.Parameters.AddWithValue("@From", CLng(C1NSchInv.Value))
                da.SelectCommand.Parameters.AddWithValue("@To", CLng(C1NSchInv.Value) + 20)
            End If
            ' Clearing before Fill stops rows of the previous search from piling up in the same
            ' reused dataset.
            dsInv.Clear()
            da.Fill(dsInv, "INVOICE")
            DbGInv.SetDataBinding(dsInv, "INVOICE", True)
            da.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Invoice Database Connection - SQL Error")
        End Try
        ' The lines of an earlier invoice are not kept once the list changes.
        nInvNum = 0
        ' Clearing the dataset bound to DbGDet empties that grid in place. Its caption still names
        ' the last invoice until LoadDetail runs again.
        dsDet.Clear()
        Cursor.Current = Cursors.Default
        cFldStr = Nothing
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Lists the detail lines of the invoice highlighted; column 0 is INVDETID.
    ''' </summary>
    Private Sub LoadDetail()
        ' A negative Bookmark means the invoice grid has no current row, e.g. after a search that
        ' found nothing.
        If DbGInv.Bookmark < 0 Then Exit Sub
        ' Column 1 is INVOICE, following the field order in OpenDatabases.
        nInvNum = CLng(DbGInv.Item(DbGInv.Bookmark, 1))
        ' nInvNum is already set before this query, so if the query fails the buttons still act on
        ' that invoice.
        Try
            Dim da As New VistaDBDataAdapter
            da.SelectCommand = New VistaDBCommand("SELECT INVDETID, JOBNO, INVTYPE, DESCRIPTION, AMOUNT, GST, TOTAL FROM INVDET WHERE INVOICE = @Invoice ORDER BY INVDETID", SysVar.TCon)
            da.SelectCommand.Parameters.AddWithValue("@Invoice", nInvNum)
            dsDet.Clear()
            da.Fill(dsDet, "INVDET")
            DbGDet.SetDataBinding(dsDet, "INVDET", True)
            da.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Invoice Detail Database Connection - SQL Error")
        End Try
        ' The caption is set even when the query failed, showing the invoice taken from the grid.
        DbGDet.Caption = "Invoice Detail Lines - Invoice #: " & nInvNum
    End Sub

    ''' <summary>
    ''' Turns all four buttons off while a child dialog is open and back on after it closes, so the
    ''' form cannot start a second action on the same line.
    ''' </summary>
    Private Sub BtnSet(ByVal lSet As Boolean)
        btnDebit.Enabled = lSet
        btnCredit.Enabled = lSet
        btnView.Enabled = lSet
        BtnExit.Enabled = lSet
    End Sub

    ''' <summary>
    ''' Opens the note editor on the line highlighted; notes go on posted invoices only.
    ''' </summary>
    Private Sub AddNote(ByVal cWhich As String)
        Dim n As DbCrDet
        Dim nInvDetId As Long

        ' Without write access to screen 6, nothing happens and no message is shown.
        If SysFunc.ScrAccess(6, "W") = True Then
            ' Both an invoice with loaded lines and a highlighted detail row are needed.
            If nInvNum > 0 And DbGDet.Bookmark >= 0 Then
                nInvDetId = CLng(DbGDet.Item(DbGDet.Bookmark, 0))
                ' Posting is checked through SysFunc on each click, not read from the POSTED
                ' column shown in the grid.
                If SysFunc.IsInvoicePosted(nInvNum) = True Then
                    BtnSet(False)
                    ' cWhich is passed through unchanged as "DEBIT" or "CREDIT" from the button
                    ' handlers.
                    n = New DbCrDet(nInvNum, nInvDetId, cWhich)
                    n.ShowDialog(Me)        'Calling Debit Credit Note Screen
                    n.Dispose()
                    BtnSet(True)
                Else
                    MsgBox("You can Apply Adjustment to closed invoice only.  Invoice Still OPEN!", vbCritical, "OPEN Invoice")
                End If
            Else
                MsgBox("Please select the Invoice and the Detail Line to Adjust", vbInformation, "Debit / Credit Note by Line Item")
            End If
            nInvDetId = Nothing
        End If
    End Sub

    Private Sub DbCrHead_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Releases the two datasets created with the form.
        If Not dsInv Is Nothing Then dsInv.Dispose()
        If Not dsDet Is Nothing Then dsDet.Dispose()
        lDClick = False
        GC.Collect()
    End Sub

    Private Sub DbCrHead_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ToolTip.SetToolTip(Me.txtSchId, "Enter Customer Code you are looking for")
        ToolTip.SetToolTip(Me.C1NSchInv, "Enter Invoice Number you are looking for")
        ToolTip.SetToolTip(Me.DbGInv, "Double Click or Press Enter on an Invoice to list its Detail Lines")
        ToolTip.SetToolTip(Me.btnDebit, "Add New Debit Note to Invoice Detail Line Highlighted (ADD To Invoice Total)")
        ToolTip.SetToolTip(Me.btnCredit, "Add New Credit note to Invoice Detail Line Highlighted (Subtract from Invoice Total)")
        ToolTip.SetToolTip(Me.btnView, "View All Transactions on Invoice Selected")
        ToolTip.SetToolTip(Me.BtnExit, "Close and Exit Debit/Credit Note Screen")
        ' Matches the upper-cased search parameter built in OpenDatabases.
        txtSchId.CharacterCasing = CharacterCasing.Upper
        lDClick = False
        nInvNum = 0
        DbGInv.FilterBar = True
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub DbCrHead_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter is left alone while the invoice grid has focus, so DbGInv_KeyDown can use it to
        ' load detail lines.
        If e.KeyChar = Chr(13) And Not DbGInv.Focused Then   'Test for <ENTER> Key
            e.Handled = True
            SendKeys.Send("{Tab}")                          'Set <ENTER> = <TAB>
        End If
    End Sub

    Private Sub btnCredit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCredit.Click
        AddNote("CREDIT")
    End Sub

    Private Sub btnDebit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDebit.Click
        AddNote("DEBIT")
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub btnView_Click(sender As Object, e As EventArgs) Handles btnView.Click
        Dim n As ViewReceipt

        If SysFunc.ScrAccess(6, "W") = True Then        'OK to Use File
            ' With no invoice's lines loaded, the click does nothing.
            If nInvNum > 0 Then
                BtnSet(False)
                n = New ViewReceipt(nInvNum)
                n.ShowDialog(Me)
                n.Dispose()
                BtnSet(True)
            End If
        End If
    End Sub

    Private Sub txtSchId_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchId.Validating
        If txtSchId.Text.ToString.Trim.Length > 0 Then
            ' Zeroing the number keeps C1NSchInv_Validating from running its own search when that
            ' field later loses focus, so only the code search applies.
            C1NSchInv.Value = 0                                                     'Reset Data Value
            C1NSchInv.Clear()
            OpenDatabases("CODE")
        End If
    End Sub

    Private Sub C1NSchInv_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1NSchInv.Validating
        ' Only a positive number starts a search. Zero, left by txtSchId_Validating, does not.
        If CLng(C1NSchInv.Value) > 0 Then
            ' An empty code makes txtSchId_Validating skip its search, so only the number search
            ' applies.
            txtSchId.Text = ""                                                      'Reset String Search Text
            OpenDatabases("INVOICE")
        End If
    End Sub

    Private Sub DbGInv_FormatText(sender As Object, e As C1.Win.C1TrueDBGrid.FormatTextEventArgs) Handles DbGInv.FormatText
        ' Column 5 is POSTED.
        If e.ColIndex = 5 Then
            ' The POSTED field is converted with CBool, so any non-zero value shows as POSTED.
            If CBool(e.Value) Then
                e.Value = "POSTED"
            Else
                ' Two trailing spaces make the text six characters, the same length as "POSTED".
                e.Value = "OPEN  "
            End If
        End If
    End Sub

    Private Sub DbGInv_DoubleClick(sender As Object, e As EventArgs) Handles DbGInv.DoubleClick
        ' lDClick is cleared after every double-click, so the next double-click needs a fresh
        ' mouse-up over the data area.
        If lDClick Then LoadDetail()
        lDClick = False
    End Sub

    Private Sub DbGInv_KeyDown(sender As Object, e As KeyEventArgs) Handles DbGInv.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter loads detail lines for the current row without the data-area check a
            ' double-click needs.
            LoadDetail()
        End If
    End Sub

    Private Sub DbGInv_MouseUp(sender As Object, e As MouseEventArgs) Handles DbGInv.MouseUp
        ' PointAt reports which part of the grid lies under the mouse-up position.
        Select Case DbGInv.PointAt(e.X, e.Y)
            Case C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea
                lDClick = True
            Case Else
                lDClick = False
        End Select
    End Sub
End Class
