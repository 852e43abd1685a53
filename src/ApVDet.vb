Imports VistaDB.DDA
Imports System.Data
Imports System.Data.Sql
Imports VistaDB.Provider
Imports C1.Win.C1TrueDBGrid

Partial Public Class ApVDet
    Private nTransNo As Long

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The parameterless constructor leaves nTransNo at 0, so only rows with PAYTRANS 0 load.
    ''' </summary>
    Friend Sub New(ByVal nTrans As Long)
        Me.New()
        nTransNo = nTrans
    End Sub

    Private Sub OpenDatabases()
        Dim fOK As Boolean = True

        ' The loop ends once both the fill and the grid binding succeed, or the user cancels;
        ' each failure shows a message and, on Retry, runs the query again.
        While fOK = True
            Try

                ' A transaction with no detail rows binds an empty grid, not an error.
                Using cmd As New VistaDBCommand("SELECT * FROM PayDet Where PAYTRANS = @PAYTRANS", SysVar.TCon)
                    cmd.Parameters.AddWithValue("@PAYTRANS", nTransNo)
                    Using dad As New VistaDBDataAdapter()
                        dad.SelectCommand = cmd
                        Dim ds As New DataSet
                        dad.Fill(ds, "PAYDET")

                        DbGPayDet.SetDataBinding(ds, "PAYDET", True)
                        fOK = False
                    End Using
                End Using

            Catch ex As Exception         '----- catch the errors, if any.
                If MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel, "Payable Invoice payment Database Connection - SQL Error") = MsgBoxResult.Cancel Then fOK = False
            End Try                        '----- continue looping until operation completes or is cancelled.
        End While

        fOK = False
        GC.Collect()
    End Sub

    Private Sub ApVDet_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        nTransNo = Nothing
        GC.Collect()
    End Sub
    Private Sub ApVDet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ToolTip.SetToolTip(BtnExit, "Close and Exit View Payable Payments Detail screen")
        Call OpenDatabases()                              '-- open or create databases
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

End Class
