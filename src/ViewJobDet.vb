' Shows the job rows linked to one invoice detail id, which the constructor stores for later use.
' On load the form looks that id up in a shared invoice detail table to label the invoice number.
' It then fills a dataset from JOBDET, ordered by job number, and binds it to the grid with a
' filter bar. Closing the form disposes the grid and clears the id.
Imports VistaDB
Imports VistaDB.Engine
Imports VistaDB.DDA
Imports VistaDB.Provider
Public Class ViewJobDet

    Private nInvDetId As Long

#Region "Constructor Assignments"

    Public Sub New(ByVal nId As Long)
        InitializeComponent()
        nInvDetId = nId
    End Sub

#End Region

    Private Sub OpenJobDet()

        Dim Restart As Boolean = True
        Dim TDs As New DataSet
        ' A failed query shows its message and runs again unless the user cancels, so the loop ends
        ' after a fill and bind succeed or on cancel.
        While Restart
            Try
                Using TCmd As New VistaDBCommand("SELECT * FROM JOBDET WHERE INVDETID = " & nInvDetId & " ORDER BY JOBNO", SysVar.TCon)
                Using TDataAdapter As New VistaDBDataAdapter With {.SelectCommand = TCmd}
                ' Each attempt starts with a new dataset, so a retry never binds rows left over
                ' from a failed fill.
                TDs = New DataSet
                TDataAdapter.Fill(TDs, "JOBDET")
                DbGJobDet.SetDataBinding(TDs, "JOBDET", True)
                Restart = False
                End Using
                End Using
            Catch ex As Exception
                If MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel, "Jobs Hourly Invoicing Detail Database Connection - SQL Error") = MsgBoxResult.Cancel Then Restart = False
            End Try
        End While
        Restart = False
    End Sub

    Private Sub ViewJobDet_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        DbGJobDet.Dispose()
        nInvDetId = 0
        GC.Collect()
    End Sub

    Private Sub ViewJobDet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Marking the key handled stops the default Enter action, and the sent Tab moves focus
            ' on instead.
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub ViewJobDet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ToolTip.SetToolTip(DbGJobDet, "Jobs in Invoice detail List")
        ToolTip.SetToolTip(btnExit, "Close and Exit Hourly Invoice Detail Screen")

        ' The label is cleared first, so it stays empty when no invoice detail row matches the id.
        lblMsg.ResetText()

        If SysVar.TInvDetTable.Find("INVDETID:" & nInvDetId, "INVDET_INVDETID", False, False) Then
            lblMsg.Text = "Invoice #: " & DBFOpen.GetInt64Data(SysVar.TInvDetTable, "Invoice")
        End If

        OpenJobDet()
        DbGJobDet.FilterBar = True

    End Sub


    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
End Class
