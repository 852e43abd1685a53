''' <summary>
''' Lists the current user's text messages for one chosen day in the DBGComm grid and shows the
''' selected message's text in txtMessage. OpenMsgTable queries TXTMSG and binds the result to the
''' grid. The load, row-change, sort and filter paths copy column 3 of the current row into nMsgId
''' and call DispMessageText, which looks that id up in SysVar.TTxtMsgTable. The new and reply
''' buttons open FrmText and requery when it returns OK. Moving or resizing a column sets a flag, so
''' closing offers to save the grid layout, and loading restores it.
''' </summary>
Public Class MsgScr
    ''' <summary>
    ''' Set by MouseUp when the pointer was over grid point type 9 and read by DoubleClick, so a
    ''' double-click replies only after a qualifying MouseUp.
    ''' </summary>
    Dim lDClick2 As Boolean
    ''' <summary>
    ''' Set by column move or resize and checked on closing to decide whether to offer saving the
    ''' layout.
    ''' </summary>
    Dim lColChg2 As Boolean
    ''' <summary>
    ''' Id that DispMessageText looks up; 0 means no message, which leaves the text box empty.
    ''' </summary>
    Dim nMsgId As Long

    Private Sub OpenMsgTable()

        ' Stops before building SQL when no date is entered, because the date bounds below need a
        ' value.
        If C1DFromDate.ValueIsDbNull = True Then
            MsgBox("Please enter valid date to retrieve messages from!", 16, "Message Date Validation")
            Return
        End If
        Dim xBodFromDate As DateTime
        xBodFromDate = C1DFromDate.Value
        Dim SQLstring As String
        SQLstring = ""
        Dim lWorking As Boolean
        lWorking = True

        Dim TmpDs As DataSet

        Dim DtFormat1 As String = SysFunc.RetDBDateFormat(xBodFromDate.Date)
        Dim xFields As String = "USERID, DRIVERID, MSGDATE, INOUT, MSGID"

        ' Both bounds come from the same From date through two SysFunc formatters. The user id
        ' passes through SysFunc.PrepareStr before it is concatenated into the SQL text.
        SQLstring = "SELECT " + xFields.ToString + _
                    " FROM TXTMSG WHERE (MSGDATE >= '" + DtFormat1.ToString + "' AND MSGDATE <= '" + _
                    SysFunc.RetDBDateFormatTime(xBodFromDate.Date) + "') AND USERID = " + _
                    SysFunc.PrepareStr(SysVar.iUserId.ToString())


        SQLstring = SQLstring.ToString + _
                    " ORDER BY MSGDATE"
        ' Repeats the whole query with a fresh adapter and command until it succeeds or the user
        ' picks Cancel in the error box.
        Do While lWorking = True
            Try
                Using DtsAdap As New VistaDB.Provider.VistaDBDataAdapter(), _
                      DtsCmd As New VistaDB.Provider.VistaDBCommand(SQLstring.ToString, SysVar.TCon)

                DtsAdap.SelectCommand = DtsCmd
                'Creates the dataset
                TmpDs = New DataSet()
                DtsAdap.Fill(TmpDs, "TXTMSG")
                'Bind the data to the TrueDBGrid
                DBGComm.SetDataBinding(TmpDs, "TXTMSG", True)

                ' A negative Bookmark means no rows. In that case nMsgId and the shown text keep
                ' their previous values.
                If DBGComm.Bookmark >= 0 Then
                    ' Val turns the cell into a number; a non-numeric cell gives 0, which
                    ' DispMessageText treats as no message.
                    nMsgId = Val(DBGComm(DBGComm.Bookmark, 3))
                    Call DispMessageText()
                End If

                lWorking = False
                'Dispose of the data adapter.
                DtsAdap.Dispose()
                End Using
            Catch ex As Exception
                If MsgBox(ex.Message + " " + ex.StackTrace, MsgBoxStyle.RetryCancel Or MsgBoxStyle.Critical, "Text Messaging Database Connection - SQL Error") = MsgBoxResult.Cancel Then lWorking = False
            End Try
        Loop
        lWorking = False
        SQLstring = Nothing
        xBodFromDate = Nothing
        DtFormat1 = Nothing
        xFields = Nothing
    End Sub
    Private Sub DispMessageText()
        ' Clears first, so a zero id or a failed Find leaves the box blank instead of showing the
        ' previous message.
        txtMessage.Clear()
        If nMsgId > 0 Then
            If SysVar.TTxtMsgTable.Find("MSGID:" & CStr(nMsgId), "TXTMSG_MSGID", False, False) Then

                txtMessage.Text = DBFOpen.GetStrData(SysVar.TTxtMsgTable, "MessageText").ToString.Trim

            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves to MSGTXT.txt in the user data path only when a column changed and the user answers
    ''' Yes, then resets the form state.
    ''' </summary>
    Private Sub MsgScr_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If lColChg2 = True Then
            If MsgBox("Message Grid Layout changed. Save Changes?", MsgBoxStyle.YesNo, "Save Changes To Grid Layout") = MsgBoxResult.Yes Then
                DBGComm.SaveLayout(SysFunc.ReturnUserDataPath.ToString + "MSGTXT.txt")
                SysFunc.SaveGridLayOut("MSGTXT")
            End If
        End If
        lDClick2 = False
        lColChg2 = False
        nMsgId = 0
        GC.Collect()
    End Sub


    Private Sub MsgScr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Inside the grid, Enter is left to DBGComm_KeyDown, which replies; elsewhere it moves
        ' focus like Tab.
        If e.KeyCode = Keys.Enter AndAlso Not DBGComm.ContainsFocus Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub MsgScr_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load


        ToolTip.SetToolTip(BtnSearch, "Search / Retrieve messages between From and To dates.")
        ToolTip.SetToolTip(C1DFromDate, "Enter Date to retrieve messages from")
        ToolTip.SetToolTip(btnReply, "Reply to highlighted Text message")
        ToolTip.SetToolTip(btnNewMsg, "Create a New Message")
        ToolTip.SetToolTip(DBGComm, "Messages from you to Drivers today")
        ToolTip.SetToolTip(btnExit, "Close and Exit Message Screen")

        lDClick2 = False

        nMsgId = 0

        ' Today's date is set before the first query so OpenMsgTable passes its date check.
        C1DFromDate.Value = Now.Date

        Call OpenMsgTable()

        ' Cleared after the initial query and before any saved layout is applied.
        lColChg2 = False

        If SysFunc.ExistGridLayout("MSGTXT") = True Then
            Me.DBGComm.LoadLayout(SysFunc.ReturnUserDataPath.ToString + "MSGTXT.txt")
        End If

        DBGComm.FilterBar = True

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnNewMsg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewMsg.Click
        ' Both message buttons are gated by the same ScrAccess check, so without write access they
        ' do nothing.
        If SysFunc.ScrAccess(8, "W") = True Then
            Dim SendMessage As FrmText
            SendMessage = New FrmText(" ", " ")
            If SendMessage.ShowDialog() = DialogResult.OK Then
                OpenMsgTable()
            End If
        End If
    End Sub

    Private Sub btnReply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReply.Click
        If SysFunc.ScrAccess(8, "W") = True Then
            Dim SendMessage As FrmText
            Dim xDriverId As String
            xDriverId = ""
            ' A reply needs a current row; column 1, DRIVERID in the query's field order, goes to
            ' FrmText as its first argument.
            If DBGComm.Bookmark >= 0 Then
                xDriverId = DBGComm(DBGComm.Bookmark, 1).ToString
                SendMessage = New FrmText(xDriverId.ToString, " ")
                If SendMessage.ShowDialog() = DialogResult.OK Then
                    OpenMsgTable()
                End If
            End If
            xDriverId = Nothing
        End If
    End Sub

    Private Sub BtnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSearch.Click
        Call OpenMsgTable()
    End Sub

    Private Sub DBGComm_AfterFilter(ByVal sender As Object, _
                                    ByVal e As C1.Win.C1TrueDBGrid.FilterEventArgs) Handles DBGComm.AfterFilter
        ' Sorting or filtering can move or remove the current row; with no row, nMsgId resets to 0
        ' so the text clears.
        If DBGComm.Bookmark < 0 Then
            nMsgId = 0
            Call DispMessageText()
            Exit Sub
        End If

        nMsgId = Val(DBGComm(DBGComm.Bookmark, 3))

        Call DispMessageText()
    End Sub
    Private Sub DBGComm_AfterSort(ByVal sender As Object, _
                                  ByVal e As C1.Win.C1TrueDBGrid.FilterEventArgs) Handles DBGComm.AfterSort
        If DBGComm.Bookmark < 0 Then
            nMsgId = 0
            Call DispMessageText()
            Exit Sub
        End If

        nMsgId = Val(DBGComm(DBGComm.Bookmark, 3))

        Call DispMessageText()
    End Sub

    Private Sub DBGComm_ColMove(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColMoveEventArgs) Handles DBGComm.ColMove
        lColChg2 = True
    End Sub

    Private Sub DBGComm_ColResize(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColResizeEventArgs) Handles DBGComm.ColResize
        lColChg2 = True
    End Sub

    Private Sub DBGComm_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DBGComm.DoubleClick
        If lDClick2 = True Then
            Call btnReply_Click(sender, e)
        End If
        ' Cleared whether or not a reply ran, so the next double-click needs a new qualifying
        ' MouseUp.
        lDClick2 = False
    End Sub
    Private Sub DBGComm_FetchCellTips(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FetchCellTipsEventArgs) Handles DBGComm.FetchCellTips
        If e.ColIndex = 3 Then
            ' The tip for column 3 shows that cell's trimmed text.
            e.CellTip = DBGComm(e.Row, 3).ToString.Trim
        End If
    End Sub

    Private Sub DBGComm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DBGComm.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Call btnReply_Click(sender, e)
        End If
    End Sub
    Private Sub DBGComm_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DBGComm.MouseUp
        If DBGComm.PointAt(e.X, e.Y) = CType(9, C1.Win.C1TrueDBGrid.PointAtEnum) Then
            lDClick2 = True
        Else
            lDClick2 = False
        End If
    End Sub
    Private Sub DBGComm_RowColChange(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.RowColChangeEventArgs) Handles DBGComm.RowColChange
        Dim xLRow As Integer
        xLRow = e.LastRow
        Dim nRow As Integer
        nRow = DBGComm.Row
        If DBGComm.Bookmark < 0 Then
            nMsgId = 0
            Call DispMessageText()
        Else
            ' Refreshes only when the row itself changed, so moving between columns of one row
            ' does not repeat the lookup.
            If nRow <> xLRow Then
                nMsgId = Val(DBGComm(DBGComm.Bookmark, 3))
                Call DispMessageText()
            End If
        End If

        xLRow = Nothing
        nRow = Nothing
    End Sub

End Class
