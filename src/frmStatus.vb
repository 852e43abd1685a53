''' <summary>
''' Small modeless "please wait" window. The caller creates it, shows it with the message, does
''' its work on the same thread and then disposes it.
''' </summary>
Public Class frmStatus

    ''' <summary>
    ''' Shows the window with cMsg. The work that follows runs on the UI thread, so the window is
    ''' painted here before control returns to the caller.
    ''' </summary>
    Public Overloads Sub Show(ByVal cMsg As String)
        lblMsg.Text = cMsg.ToString
        MyBase.Show()
        ' The window is mapped and painted by pending messages, which run here once.
        Application.DoEvents()
        Me.Refresh()
    End Sub

End Class
