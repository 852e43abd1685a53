' Closes vDb when the exit button is clicked, unless lClosed shows it is already closed, then ends
' the form with an OK result.
Imports C1.C1Report
Imports VistaDB
Imports VistaDB.Diagnostic
Imports VistaDB.DDA
Partial Public Class ReIndex
    Inherits System.Windows.Forms.Form

#Region "Local Variables"

#End Region

#Region "Generic procedures"

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        '  Determine if the database was already closed.
        If Not lClosed Then
            ' The lClosed check keeps vDb from being closed a second time.
            vDb.Close()
        End If

        '  Exit the form.
        Me.DialogResult = DialogResult.OK

    End Sub

#End Region

End Class
