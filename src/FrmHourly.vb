Imports C1.Win.C1TrueDBGrid
Imports VistaDB.Provider

''' <summary>
''' Hourly pay list (HOURLY), open or closed by STATUS, with the detail lines (HDET) of the
''' highlighted record below. Records are added and edited through EditHHead, lines through
''' EditHDet.
''' </summary>
Public Class FrmHourly
    ''' <summary>
    ''' MouseUp sets this when the pointer is over data cells. DoubleClick acts on it and then
    ''' clears it, so double-clicking a header or the filter bar opens nothing.
    ''' </summary>
    Private lDClick As Boolean
    ''' <summary>
    ''' This holds "OPEN" or "CLOSED". OpenHourly reads it to build the WHERE clause, and the radio
    ''' buttons keep it in line with what is shown.
    ''' </summary>
    Private cStatus As String

    ''' <summary>
    ''' Opens on the open hourly pay records.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        cStatus = "OPEN"
    End Sub

    ''' <summary>
    ''' lClosed = True lists every record no longer open (menu "Closed Hourly Pay").
    ''' </summary>
    Friend Sub New(ByVal lClosed As Boolean)
        ' Chaining to the default constructor runs InitializeComponent and sets "OPEN" before the
        ' flag can switch the status.
        Me.New()
        If lClosed Then cStatus = "CLOSED"
    End Sub

    ''' <summary>
    ''' OpenHourly rebuilds the header list from the database and binds it to the grid. It then
    ''' reloads the detail lines for whichever row the grid now has current.
    ''' </summary>
    Private Sub OpenHourly()
        Dim bLoop As Boolean = True
        Dim dsHour As DataSet
        ' HOURLYID comes first because Edit and the detail list read column 0.
        Dim cQuery As String = "SELECT HOURLYID, DRDATE, DRIVERID, UNITNO, TRUNITNO, OWNID, HOURS, HOURLYRATE, AMOUNT, REFERENCE, BOOKING, STATUS FROM HOURLY"
        ' Both branches bind @STATUS to "OPEN". The open list matches it exactly, while the closed
        ' list takes every other value plus NULL, so a record with no status appears under Closed.
        If cStatus.ToString = "OPEN" Then
            cQuery = cQuery & " WHERE STATUS = @STATUS"
        Else
            cQuery = cQuery & " WHERE (STATUS <> @STATUS OR STATUS IS NULL)"
        End If
        cQuery = cQuery & " ORDER BY DRDATE DESC, HOURLYID"
        ' On an SQL error the user can Retry, which runs the same query again, or Cancel. After
        ' Cancel the grid keeps its previous binding and the detail list is still reloaded.
        While bLoop
            Try
                Dim oAdapt As New VistaDBDataAdapter
                oAdapt.SelectCommand = New VistaDBCommand(cQuery, SysVar.TCon)
                oAdapt.SelectCommand.Parameters.AddWithValue("@STATUS", "OPEN")
                dsHour = New DataSet
                oAdapt.Fill(dsHour, "HOURLY")
                DbGHourly.SetDataBinding(dsHour, "HOURLY", True)
                bLoop = False
                oAdapt.Dispose()
            Catch ex As Exception
                If MsgBox(ex.Message, MsgBoxStyle.RetryCancel Or MsgBoxStyle.Critical, "Hourly Pay Database Connection - SQL Error") = MsgBoxResult.Cancel Then bLoop = False
            End Try
        End While
        cQuery = Nothing
        OpenHDet()
    End Sub

    ''' <summary>
    ''' Lists the detail lines of the highlighted hourly pay record (none when nothing is
    ''' highlighted).
    ''' </summary>
    Private Sub OpenHDet()
        Dim bLoop As Boolean = True
        Dim dsDet As DataSet
        Dim cHid As String = ""
        ' A negative Bookmark means no row is current. cHid then stays empty and goes through the
        ' same FillInSpace width-10 step as a short id.
        If DbGHourly.Bookmark >= 0 Then
            cHid = DbGHourly(DbGHourly.Bookmark, 0).ToString.Trim
        End If
        If cHid.ToString.Length < 10 Then
            cHid = SysFunc.FillInSpace(cHid.ToString, 10)
        End If
        ' HDETID comes first because Edit Detail reads column 0.
        Dim cQuery As String = "SELECT HDETID, JOBNO, DRDATE, PICKFROM, PICKCITY, DROPAT, DROPCITY, BOOKING, CONTAINER, CONTAINER2 " & _
                               "FROM HDET WHERE HOURLYID = @HOURLYID ORDER BY DRDATE, HDETID"
        ' This uses the same Retry/Cancel pattern as OpenHourly. After Cancel the detail grid
        ' keeps its previous lines.
        While bLoop
            Try
                Dim oAdapt As New VistaDBDataAdapter
                oAdapt.SelectCommand = New VistaDBCommand(cQuery, SysVar.TCon)
                oAdapt.SelectCommand.Parameters.AddWithValue("@HOURLYID", cHid.ToString)
                dsDet = New DataSet
                oAdapt.Fill(dsDet, "HDET")
                DbGHDet.SetDataBinding(dsDet, "HDET", True)
                bLoop = False
                oAdapt.Dispose()
            Catch ex As Exception
                If MsgBox(ex.Message, MsgBoxStyle.RetryCancel Or MsgBoxStyle.Critical, "Hourly Pay Detail Database Connection - SQL Error") = MsgBoxResult.Cancel Then bLoop = False
            End Try
        End While
        cQuery = Nothing
        cHid = Nothing
    End Sub

    ''' <summary>
    ''' HighlightRec scans the grid rows in order, comparing the trimmed column 0 text with the
    ''' trimmed code, and makes the first match current. If nothing matches, the current row is left
    ''' as it was, but the detail lines are still reloaded.
    ''' </summary>
    Private Sub HighlightRec(ByVal cCode As String)
        Dim nC As Integer
        For nC = 0 To DbGHourly.Splits(0).Rows.Count - 1
            If DbGHourly(nC, 0).ToString.Trim = cCode.ToString.Trim Then
                DbGHourly.Row = nC
                Exit For
            End If
        Next
        OpenHDet()
    End Sub

    Private Sub FrmHourly_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        DbGHourly.Dispose()
        DbGHDet.Dispose()
        cStatus = Nothing
        GC.Collect()
    End Sub

    Private Sub FrmHourly_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(DbGHourly, "Hourly Pay records")
        ToolTip.SetToolTip(DbGHDet, "Detail lines of the Highlighted Hourly Pay record")
        ToolTip.SetToolTip(btnAdd, "Add Hourly Pay record")
        ToolTip.SetToolTip(btnEdit, "Edit Highlighted Hourly Pay record")
        ToolTip.SetToolTip(btnEditDet, "Edit Highlighted Detail line")
        ToolTip.SetToolTip(btnRefresh, "Reload the Hourly Pay list")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Hourly Pay Screen")

        ' Setting the button raises CheckedChanged, which fills the grids.
        If cStatus.ToString = "OPEN" Then
            RbOpen.Checked = True
        Else
            RbClosed.Checked = True
        End If
        ' The filter bar is switched on only after the first load has been started by the radio
        ' button.
        DbGHourly.FilterBar = True
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' RbOpen and RbClosed share this handler. cStatus is set from the button state and is then
    ''' used for the title and the query.
    ''' </summary>
    Private Sub RbOpen_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RbOpen.CheckedChanged, RbClosed.CheckedChanged
        ' Both buttons raise the event on a switch; only the one being checked reloads.
        If Not CType(sender, RadioButton).Checked Then Exit Sub
        If RbOpen.Checked Then
            cStatus = "OPEN"
        Else
            cStatus = "CLOSED"
        End If
        Me.Text = IIf(RbOpen.Checked, "Open Hourly Pay", "Closed Hourly Pay").ToString
        OpenHourly()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' ScrAccess(8, "W") guards adding. Without it nothing happens and no message is shown.
        If SysFunc.ScrAccess(8, "W") Then
            Dim Frm As New EditHHead(" ", "ADD")
            If Frm.ShowDialog(Me) = DialogResult.OK Then
                ' The list is switched to open records. If RbClosed was checked, setting RbOpen
                ' raises CheckedChanged, which already reloads, and OpenHourly then queries again.
                ' The new row is found by comparing column 0 with SysVar.iRetVal.
                RbOpen.Checked = True
                OpenHourly()
                HighlightRec(SysVar.iRetVal.ToString)
            End If
            Frm.Dispose()
        End If
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim cHid As String
        If DbGHourly.Bookmark >= 0 Then
            ' Without write access the record is only viewed.
            Dim cM As String = "VIEW"
            If SysFunc.ScrAccess(8, "W") Then cM = "EDIT"
            ' The id is passed untrimmed. HighlightRec trims both sides before comparing, so
            ' padding does not matter.
            cHid = DbGHourly(DbGHourly.Bookmark, 0).ToString
            Dim Frm As New EditHHead(cHid.ToString, cM)
            If Frm.ShowDialog(Me) = DialogResult.OK Then
                OpenHourly()
                HighlightRec(cHid.ToString)
            End If
            Frm.Dispose()
        End If
    End Sub

    Private Sub btnEditDet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditDet.Click
        If DbGHDet.Bookmark >= 0 Then
            Dim cM As String = "VIEW"
            If SysFunc.ScrAccess(8, "W") Then cM = "EDIT"
            ' The detail id is read from column 0 through Val, so text that is not numeric becomes
            ' 0.
            Dim Frm As New EditHDet(CLng(Val(DbGHDet(DbGHDet.Bookmark, 0))), cM)
            If Frm.ShowDialog(Me) = DialogResult.OK Then
                ' Only the detail grid is reloaded. The header list and its highlighted row are
                ' not changed.
                OpenHDet()
            End If
            Frm.Dispose()
        End If
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        OpenHourly()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub DbGHourly_RowColChange(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.RowColChangeEventArgs) Handles DbGHourly.RowColChange
        ' Only a change of row reloads the detail lines.
        If e.LastRow <> DbGHourly.Row Then
            OpenHDet()
        End If
    End Sub

    Private Sub DbGHourly_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGHourly.DoubleClick
        If lDClick Then
            btnEdit_Click(sender, e)
        End If
        lDClick = False
    End Sub

    Private Sub DbGHourly_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbGHourly.MouseUp
        If DbGHourly.PointAt(e.X, e.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea Then
            lDClick = True
        Else
            lDClick = False
        End If
    End Sub

End Class
