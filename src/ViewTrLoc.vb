' Lists every trailer row, ordered by UNITNO, in the DbGTrailer grid when the form loads. The load
' retries after each error until the table binds or the user cancels. The exit button returns OK
' as the dialog result.
Imports VistaDB
Imports VistaDB.Provider

Public Class ViewTrLoc

    ''' <summary>
    ''' Tries again after each error message until the trailer table loads or the user cancels, so
    ''' Load does not return before the grid is bound unless the user cancels.
    ''' </summary>
    Private Sub OpenDatabases()
        Dim lServed As Boolean = True
        While lServed = True
            Try
                Dim DbCMD As New VistaDBDataAdapter

                DbCMD.SelectCommand = New VistaDBCommand("SELECT * FROM Trailer ORDER BY UNITNO" _
                                                         , SysVar.TCon)
                Dim data As New DataSet
                ' The table is named TRAILER so that SetDataBinding can find it by that name.
                DbCMD.Fill(data, "TRAILER")

                DbGTrailer.SetDataBinding(data, "TRAILER", True)

                lServed = False
                DbCMD.Dispose()
            Catch ex As Exception
                If MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel, _
                          "Trailer Database Connection - SQL Error") = MsgBoxResult.Cancel Then
                    ' Cancel leaves the loop at once, skipping the rest of the method, and leaves
                    ' the grid unbound; Retry runs the whole query again.
                    Exit While
                End If
            End Try
        End While
        lServed = 0
    End Sub

    Private Sub ViewTrLoc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

    End Sub

    Private Sub ViewTrLoc_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ToolTip.SetToolTip(Me.BtnExit, "Close and Exit View Trailer Location screen")

        OpenDatabases()

    End Sub

    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        ' When the form was opened with ShowDialog, setting DialogResult closes it and returns OK
        ' to the caller.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
End Class
