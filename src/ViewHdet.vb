Imports VistaDB.Provider

''' <summary>
''' The hourly pay detail (HDET lines) of one hourly-paid job. A line is edited through EditHDet
''' and its hourly pay header through EditHHead; mode "VIEW" opens both read-only.
''' </summary>
Public Class ViewHdet
    ''' <summary>
    ''' Job number the grid is filtered on; Load pads it to the 10-character key width before it is
    ''' matched against JOBNO.
    ''' </summary>
    Private cJobNo As String
    ''' <summary>
    ''' Held trimmed and upper-cased, so "view" and " VIEW " both count as view mode; any other
    ''' value allows editing when write access is granted.
    ''' </summary>
    Private cMode As String
    ''' <summary>
    ''' Set by a mouse-up over the data area and cleared after each double-click, so only a
    ''' double-click on a data row opens a line.
    ''' </summary>
    Private lDClick As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' cJob and cM must not be Nothing, because calling ToString on Nothing throws.
    ''' </summary>
    Friend Sub New(ByVal cJob As String, ByVal cM As String)
        Me.New()
        cJobNo = cJob.ToString
        cMode = cM.ToString.Trim.ToUpper
    End Sub

    Private Sub OpenHDet()
        Dim Restart As Boolean = True
        Dim TDs As DataSet
        ' HDETID and HOURLYID come first because the edit buttons read columns 0 and 1.
        Dim cQuery As String = "SELECT HDETID, HOURLYID, DRDATE, PICKFROM, PICKCITY, DROPAT, DROPCITY, BOOKING, CONTAINER, CONTAINER2 " & _
                               "FROM HDET WHERE JOBNO = @JOBNO ORDER BY DRDATE, HDETID"
        ' The query is retried after each error message until the fill succeeds or the user
        ' chooses Cancel. After a Cancel the grid keeps whatever binding it had.
        While Restart
            Try
                Dim TDataAdapter As New VistaDBDataAdapter
                TDataAdapter.SelectCommand = New VistaDBCommand(cQuery, SysVar.TCon)
                TDataAdapter.SelectCommand.Parameters.AddWithValue("@JOBNO", cJobNo.ToString)
                TDs = New DataSet
                TDataAdapter.Fill(TDs, "HDET")
                DbGHDet.SetDataBinding(TDs, "HDET", True)
                Restart = False
                TDataAdapter.Dispose()
            Catch ex As Exception
                If MsgBox(ex.Message, MsgBoxStyle.RetryCancel Or MsgBoxStyle.Critical, "Hourly Pay Detail Database Connection - SQL Error") = MsgBoxResult.Cancel Then Restart = False
            End Try
        End While
        cQuery = Nothing
    End Sub

    Private Sub ViewHdet_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        DbGHDet.Dispose()
        cJobNo = Nothing
        cMode = Nothing
        GC.Collect()
    End Sub

    Private Sub ViewHdet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ToolTip.SetToolTip(DbGHDet, "Hourly Pay Detail of the Job")
        ToolTip.SetToolTip(btnEditDet, "Edit the Highlighted Detail line")
        ToolTip.SetToolTip(btnEditHead, "Edit the Hourly Pay record of the Highlighted line")
        ToolTip.SetToolTip(btnExit, "Close and Exit Hourly Pay Detail Screen")

        ' The parameterless constructor leaves both fields Nothing, so this form then opens a
        ' blank job in view mode.
        If cJobNo Is Nothing Then cJobNo = ""
        If cMode Is Nothing Then cMode = "VIEW"
        cJobNo = cJobNo.ToString.Trim
        ' For example, "J12" is padded to 10 characters for the query, while the label shows the
        ' trimmed "J12".
        If cJobNo.ToString.Length < 10 Then
            cJobNo = SysFunc.FillInSpace(cJobNo.ToString, 10)
        End If
        lblJobNo.Text = "Job #: " & cJobNo.ToString.Trim
        ' View mode only relabels the buttons. They stay enabled and open the line and header
        ' read-only.
        If cMode.ToString = "VIEW" Then
            btnEditDet.Text = "View &Detail"
            btnEditHead.Text = "View &Hourly Pay"
        End If
        lDClick = False
        OpenHDet()
        DbGHDet.FilterBar = True
    End Sub

    Private Sub btnEditDet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEditDet.Click
        Dim nId As Long
        If DbGHDet.Bookmark >= 0 Then
            ' Editing needs write access on the jobs screens; without it the line is only viewed.
            Dim cM As String = "VIEW"
            If cMode.ToString <> "VIEW" AndAlso SysFunc.ScrAccess(8, "W") Then cM = "EDIT"
            ' Val turns a blank or non-numeric id cell into 0.
            nId = CLng(Val(DbGHDet(DbGHDet.Bookmark, 0)))
            Dim Frm As New EditHDet(nId, cM)
            ' The grid is reloaded only when the detail form returns OK.
            If Frm.ShowDialog(Me) = DialogResult.OK Then
                OpenHDet()
            End If
            Frm.Dispose()
        End If
    End Sub

    Private Sub btnEditHead_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEditHead.Click
        Dim cHid As String
        If DbGHDet.Bookmark >= 0 Then
            Dim cM As String = "VIEW"
            If cMode.ToString <> "VIEW" AndAlso SysFunc.ScrAccess(8, "W") Then cM = "EDIT"
            cHid = DbGHDet(DbGHDet.Bookmark, 1).ToString
            Dim Frm As New EditHHead(cHid.ToString, cM)
            ' The header form's result is ignored, and the grid is not reloaded afterwards.
            Frm.ShowDialog(Me)
            Frm.Dispose()
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Exit always returns OK to the caller, whether or not anything was edited.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub DbGHDet_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGHDet.DoubleClick
        If lDClick Then
            btnEditDet_Click(sender, e)
        End If
        lDClick = False
    End Sub

    Private Sub DbGHDet_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbGHDet.MouseUp
        ' Clicks on headers, the filter bar or empty space clear the flag, so a double-click there
        ' does not open an edit.
        If DbGHDet.PointAt(e.X, e.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea Then
            lDClick = True
        Else
            lDClick = False
        End If
    End Sub

End Class
