''' <summary>
''' About box. Every text comes from the assembly attributes through the AssemblyInfo class.
''' </summary>
Public Class frmAbout

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim aInfo As New AssemblyInfo
        Try
            Me.Text = "About " & aInfo.Title.ToString
            lblTitle.Text = aInfo.Title.ToString
            lblVersion.Text = "Version " & aInfo.Version.ToString
            lblCopyright.Text = aInfo.Copyright.ToString
            lblCompany.Text = aInfo.Company.ToString
            txtDescription.Text = aInfo.Description.ToString
        Catch ex As Exception
            ' An attribute missing from the assembly leaves its label with the designer text.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "About")
        End Try
        aInfo = Nothing
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
