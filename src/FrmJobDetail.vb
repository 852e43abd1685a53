Imports C1.Win.C1TrueDBGrid
Imports VistaDB.Provider

''' <summary>
''' The moves (DRAMT pay lines) of one job. Moves are added and edited through DrPay and viewed
''' through ViewDetail; a move already paid opens in view mode, as on the Dispatch screen.
''' </summary>
Public Class FrmJobDetail
    ''' <summary>
    ''' Set by MouseUp when the release point is in the grid's data area, and cleared by DoubleClick
    ''' after use.
    ''' </summary>
    Dim lDClick As Boolean
    ''' <summary>
    ''' Padded to 10 characters in Load, so the jobs lookup and the DrPay calls use the padded form.
    ''' </summary>
    Private cJobNo As String
    ''' <summary>
    ''' When no mode is passed, Load sets it to VIEW.
    ''' </summary>
    Private cMode As String

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' cJob is the job number (padded to 10 by the callers); cM is the mode, where "VIEW" leaves
    ''' only View and Exit.
    ''' </summary>
    Friend Sub New(ByVal cJob As String, ByVal cM As String)
        Me.New()
        cJobNo = cJob.ToString
        cMode = cM.ToString.Trim.ToUpper
    End Sub

    ''' <summary>
    ''' A new DataSet is built and bound on every call. On an error, Retry runs the query again;
    ''' Cancel ends the loop and leaves the grid bound to whatever it had before.
    ''' </summary>
    Private Sub OpenMoveTable()
        Dim lError As Boolean = True
        Dim dsMove As DataSet
        ' DRAMTNUM comes first because Edit and View read column 0.
        Dim cQuery As String = "SELECT DRAMTNUM, DRDATE, DRIVERID, UNITNO, TRUNITNO, INVTYPE, PICKFROM, DROPAT, CONTAINER, AMOUNT, OUTSTAND, DRSTATUS " & _
                               "FROM DRAMT WHERE JOBNO = @JOBNO ORDER BY DRDATE, DRAMTNUM"
        While lError
            Try
                Dim sCmd As New VistaDBDataAdapter
                sCmd.SelectCommand = New VistaDBCommand(cQuery.ToString, SysVar.TCon)
                sCmd.SelectCommand.Parameters.AddWithValue("@JOBNO", cJobNo.ToString)
                dsMove = New DataSet
                sCmd.Fill(dsMove, "DRAMT")
                DbGDrAmt.SetDataBinding(dsMove, "DRAMT", True)
                ' lError is cleared only after binding succeeds, so an exception on any earlier
                ' step leads to the Retry/Cancel prompt.
                lError = False
                sCmd.Dispose()
            Catch myerror As System.Exception
                If MsgBox(myerror.Message, MsgBoxStyle.RetryCancel Or MsgBoxStyle.Critical, "Job Moves Database Connection - SQL Error") = MsgBoxResult.Cancel Then lError = False
            End Try
        End While
        cQuery = Nothing
    End Sub

    ''' <summary>
    ''' Scans row indexes 0 to Splits(0).Rows.Count - 1 and compares column 0 as a number. The first
    ''' match becomes the current row. For example, a search for 1053 that matches at index 7 sets
    ''' Row to 7. If nothing matches, the current row is unchanged.
    ''' </summary>
    Private Sub HighlightRec(ByVal nDrAmtNum As Long)
        Dim nC As Integer
        For nC = 0 To DbGDrAmt.Splits(0).Rows.Count - 1
            If Val(DbGDrAmt(nC, 0)) = nDrAmtNum Then
                DbGDrAmt.Row = nC
                Exit For
            End If
        Next
    End Sub

    Private Sub FrmJobDetail_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        cJobNo = Nothing
        cMode = Nothing
        ' The grid is disposed here, as the form closes.
        DbGDrAmt.Dispose()
        GC.Collect()
    End Sub

    Private Sub FrmJobDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ToolTip.SetToolTip(btnAdd, "Add a Move (Dispatch) to this Job")
        ToolTip.SetToolTip(btnEdit, "Edit the Highlighted Move")
        ToolTip.SetToolTip(btnView, "View the Highlighted Move")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Job Detail Screen")

        ' These defaults apply when the parameterless constructor was used: a blank job number,
        ' and view mode.
        If cJobNo Is Nothing Then cJobNo = ""
        If cMode Is Nothing Then cMode = "VIEW"
        cJobNo = cJobNo.ToString.Trim
        ' The job number is brought to width 10 before the JOBNO_JOBNO search, so the key is built
        ' the same way as in other job lookups.
        If cJobNo.ToString.Length < 10 Then
            cJobNo = SysFunc.FillInSpace(cJobNo.ToString, 10)
        End If
        lblJobNo.Text = "Job #: " & cJobNo.ToString.Trim
        ' If the job is found, its customer code and container are added to the label. If it is
        ' not found, the label shows only the job number.
        If SysVar.TJobNoTable.Find("JOBNO:" & SysFunc.PrepareStr(cJobNo.ToString), "JOBNO_JOBNO", False, False) Then
            lblJobNo.Text = lblJobNo.Text & "    " & DBFOpen.GetStrData(SysVar.TJobNoTable, "Cust_Code").ToString.Trim & _
                            "    " & DBFOpen.GetStrData(SysVar.TJobNoTable, "Container").ToString.Trim
        End If
        ' Any mode other than VIEW leaves Add and Edit visible.
        If cMode.ToString = "VIEW" Then
            btnAdd.Visible = False
            btnEdit.Visible = False
        End If
        lDClick = False
        OpenMoveTable()
        DbGDrAmt.FilterBar = True
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Adding needs write access to screen 8. Without it, the click does nothing and no message
        ' is shown.
        If SysFunc.ScrAccess(8, "W") = True Then
            ' 0 stands for a new move in ADD mode, as on the Dispatch screen.
            Dim TFrm As New DrPay(0, cJobNo.ToString, "ADD")
            If TFrm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                OpenMoveTable()
                ' After the reload, the row whose number equals SysVar.iDrAmtNum is highlighted.
                HighlightRec(SysVar.iDrAmtNum)
            End If
            TFrm.Dispose()
        End If
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' The mode starts as EDIT and is lowered to VIEW when a payment references the move. The
        ' form still opens in that case, read-only.
        Dim cEditMode As String = "EDIT"
        Dim lDrAmtNum As Long = 0
        If DbGDrAmt.Bookmark >= 0 Then
            If SysFunc.ScrAccess(8, "W") = True Then
                lDrAmtNum = Val(DbGDrAmt(DbGDrAmt.Bookmark, 0))
                ' A move linked to a driver / owner payment is only viewed.
                If SysVar.TDrPayTable.Find("DRAMTNUM:" & lDrAmtNum, "DRPAY_DRAMTNUM", False, False) Then
                    MsgBox("Cannot Modify Job Detail Record.  Driver/Owner Payment linked to this detail record", MsgBoxStyle.Critical, "Edit Job Detail Record")
                    cEditMode = "VIEW"
                End If
                Dim TFrm As New DrPay(lDrAmtNum, cJobNo.ToString, cEditMode.ToString)
                ' The grid is reloaded and the same move re-highlighted only when DrPay returns
                ' OK.
                If TFrm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    OpenMoveTable()
                    HighlightRec(lDrAmtNum)
                End If
                TFrm.Dispose()
            End If
        End If
        cEditMode = Nothing
    End Sub

    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
        If DbGDrAmt.Bookmark >= 0 Then
            ' Viewing checks no screen access rights and is available in every mode.
            Dim VFrm As New ViewDetail(CLng(Val(DbGDrAmt(DbGDrAmt.Bookmark, 0))))
            VFrm.ShowDialog(Me)
            VFrm.Dispose()
        End If
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub DbGDrAmt_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DbGDrAmt.DoubleClick
        ' A double click views the move; in view mode it is the only action.
        If lDClick = True Then
            btnView_Click(sender, e)
        End If
        lDClick = False
    End Sub

    Private Sub DbGDrAmt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbGDrAmt.KeyDown
        ' Enter on the grid opens the highlighted move in ViewDetail, the keyboard counterpart of
        ' a double click.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            btnView_Click(sender, e)
        End If
    End Sub

    Private Sub DbGDrAmt_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbGDrAmt.MouseUp
        ' As in the document form, only a release over data cells arms the next double click.
        If DbGDrAmt.PointAt(e.X, e.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea Then
            lDClick = True
        Else : lDClick = False
        End If
    End Sub

End Class
