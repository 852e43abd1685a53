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

        ' Retries with no limit: the loop ends only once both the fill and the grid binding
        ' succeed, so each failure shows a message and runs the query again.
        While fOK = True
            Try

                ' A transaction with no detail rows binds an empty grid, not an error.
                Dim cmd As New VistaDBCommand("SELECT * FROM PayDet Where PAYTRANS = @PAYTRANS", SysVar.TCon)
                cmd.Parameters.AddWithValue("@PAYTRANS", nTransNo)
                Dim dad As New VistaDBDataAdapter()
                dad.SelectCommand = cmd
                Dim ds As New DataSet
                dad.Fill(ds, "PAYDET")

                DbGPayDet.SetDataBinding(ds, "PAYDET", True)
                fOK = False
                dad.Dispose()

            Catch ex As Exception         '----- catch the errors, if any.
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Payable Invoice payment Database Connection - SQL Error")
            End Try                        '----- continue looping until operation completes.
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
