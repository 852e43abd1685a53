Imports VistaDB
Imports VistaDB.Provider
''' <summary>
''' Documents (CINVDOC) attached to one invoice: list them, add an image file, view or print one
''' through PrDocView, delete one.
''' </summary>
Public Class FrmInvDoc
    Private nInvNum As Long
    Private lDClick As Boolean
    ''' <summary>
    ''' One DataSet is reused for every reload and is disposed when the form closes.
    ''' </summary>
    Dim dsDoc As DataSet = New DataSet

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Public Sub New(ByVal nInv As Long)
        Me.New()
        nInvNum = nInv
    End Sub

    ''' <summary>
    ''' Reloads the grid with this invoice's documents. It runs on load and again after each add and
    ''' delete. Any exception is shown in a message box and is not rethrown.
    ''' </summary>
    Private Sub OpenDatabases()
        Try
            ' Column 0 is DOCID, the key the buttons act on.
            Dim da As New VistaDBDataAdapter
            da.SelectCommand = New VistaDBCommand("SELECT DOCID, DOCDESC, DOCDATE FROM CINVDOC WHERE INVOICE = @Invoice ORDER BY DOCID", SysVar.TCon)
            da.SelectCommand.Parameters.AddWithValue("@Invoice", nInvNum)
            ' Clearing first means a reload replaces the rows; without it, each Fill would add the
            ' same documents to the table again.
            dsDoc.Clear()
            da.Fill(dsDoc, "CINVDOC")
            DbGDoc.SetDataBinding(dsDoc, "CINVDOC", True)
            da.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Invoice Documents Database Connection - SQL Error")
        End Try
    End Sub

    ''' <summary>
    ''' Add, View and Delete turn every button off and then back on, so a second action cannot start
    ''' while one is in progress.
    ''' </summary>
    Private Sub BtnSet(ByVal lSet As Boolean)
        btnAdd.Enabled = lSet
        btnView.Enabled = lSet
        btnDelete.Enabled = lSet
        btnExit.Enabled = lSet
    End Sub

    Private Sub FrmInvDoc_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not dsDoc Is Nothing Then dsDoc.Dispose()
        GC.Collect()
    End Sub

    Private Sub FrmInvDoc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter works like Tab in the form's other controls, but not in the grid.
        If e.KeyCode = Keys.Enter And Not DbGDoc.Focused Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub FrmInvDoc_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ToolTip.SetToolTip(txtDocDesc, "Enter Description of the Document to Add")
        ToolTip.SetToolTip(btnAdd, "Select an Image File and Add it as a Document to the Invoice")
        ToolTip.SetToolTip(btnView, "View / Print the Document Highlighted")
        ToolTip.SetToolTip(btnDelete, "Delete the Document Highlighted")
        ToolTip.SetToolTip(btnExit, "Close and Exit Invoice Documents")
        lblInvoice.Text = "Invoice #: " & nInvNum
        lDClick = False
        OpenDatabases()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim nDocId As Long = 0
        ' A description is required before the file dialog opens. If the dialog is cancelled,
        ' nothing is written and the buttons stay enabled.
        If txtDocDesc.Text.ToString.Trim.Length = 0 Then
            MsgBox("Please Enter Document Description", MsgBoxStyle.Critical, "Add Invoice Document")
            txtDocDesc.Focus()
            Exit Sub
        End If
        If OpenFileDlg.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        BtnSet(False)
        Cursor.Current = Cursors.WaitCursor
        ' The next document id follows the highest one on file.
        SysVar.TCInvDocTable.ActiveIndex = "CINVDOC_DOCID"
        SysVar.TCInvDocTable.Last()
        ' On an empty table EndOfTable is true, so nDocId stays 0 and the first document gets id
        ' 1. If the highest DocId is 41, the new one is 42.
        If Not SysVar.TCInvDocTable.EndOfTable Then nDocId = DBFOpen.GetInt64Data(SysVar.TCInvDocTable, "DocId")
        nDocId = nDocId + 1
        SysVar.TCInvDocTable.Insert()
        SysVar.TCInvDocTable.PutInt64("DocId", nDocId)
        SysVar.TCInvDocTable.PutInt64("Invoice", nInvNum)
        SysVar.TCInvDocTable.PutString("DocDesc", txtDocDesc.Text.ToString.Trim)
        ' Only the date is stored, not the time of day. PutFromFile then loads the chosen file's
        ' contents into DocImage.
        SysVar.TCInvDocTable.PutDateTime("DocDate", Now.Date)
        SysVar.TCInvDocTable.PutFromFile("DocImage", OpenFileDlg.FileName.ToString)
        SysVar.TCInvDocTable.Post()
        txtDocDesc.Text = ""
        Cursor.Current = Cursors.Default
        ' The grid is reloaded from the database so the new row appears in DOCID order.
        OpenDatabases()
        BtnSet(True)
        nDocId = 0
    End Sub

    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
        If DbGDoc.Bookmark >= 0 Then
            BtnSet(False)
            ' Column 0 of the highlighted row holds the DOCID that PrDocView is given. Because
            ' ShowDialog is modal, the buttons are re-enabled only after the viewer closes.
            Dim n As New PrDocView(CLng(DbGDoc(DbGDoc.Bookmark, 0)))
            n.ShowDialog(Me)
            n.Dispose()
            BtnSet(True)
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If DbGDoc.Bookmark < 0 Then Exit Sub
        If MsgBox("Delete Document Highlighted?", MsgBoxStyle.YesNo, "Delete Invoice Document") = MsgBoxResult.No Then Exit Sub
        ' If the DOCID is not found, nothing is deleted, but the grid is still reloaded below.
        If SysVar.TCInvDocTable.Find("DOCID:" & CLng(DbGDoc(DbGDoc.Bookmark, 0)), "CINVDOC_DOCID", False, False) Then
            If DBFOpen.LockRecord(SysVar.TCInvDocTable, "Invoice Document Record") Then
                ' The RowId is saved before Delete so that Unlock is given the id of the deleted
                ' row.
                Dim nRowId As Long = SysVar.TCInvDocTable.CurrentRow.RowId
                SysVar.TCInvDocTable.Delete()
                SysVar.TCInvDocTable.Post()
                SysVar.TCInvDocTable.Unlock(nRowId)
            Else
                MsgBox("Invoice Document Record Locked by Another User. Cannot Delete!", MsgBoxStyle.Critical, "Delete Invoice Document")
            End If
        End If
        OpenDatabases()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' On a form shown with ShowDialog, this closes the form and returns OK to the caller.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub DbGDoc_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles DbGDoc.DoubleClick
        If lDClick Then btnView_Click(sender, e)
        ' The flag is cleared after every double click, so a value left from an earlier click
        ' cannot open the viewer.
        lDClick = False
    End Sub

    Private Sub DbGDoc_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles DbGDoc.MouseUp
        ' The flag is true only when the mouse is released over data cells. A double click on a
        ' header or scrollbar therefore does not open a document.
        lDClick = (DbGDoc.PointAt(e.X, e.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea)
    End Sub
End Class
