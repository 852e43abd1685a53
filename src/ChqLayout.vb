Imports C1.C1Report

''' <summary>
''' Shows the cheque layout the cheque forms print by (CHEQ_JALDANIX.XML in the data folder):
''' its report and the position of each field the cheques place text at.
''' </summary>
Public Class ChqLayout

    ' The fields APPay, DrDed, DrPayHead and PayOnePay read from report CHEQUE_DATE.
    Private ReadOnly aFields() As String = {"CHEQUEDATE", "WRITE_DOLL", "AMOUNT_NUM", "PAYEE", "ADDRESS1", "ADDRESS2", "CITYPROV"}

    Private Sub ChqLayout_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub ChqLayout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cFile As String = SysVar.iDataFilePath & "CHEQ_JALDANIX.XML"
        Dim cheqRep As New C1Report

        ToolTip.SetToolTip(lstReports, "Cheque Layout Reports")
        ToolTip.SetToolTip(lvFields, "Fields of the Selected Report and their Position from the Top Left of the Cheque")
        ToolTip.SetToolTip(btnExit, "Close and Exit Cheque Layout Screen")

        ' The data folder gets its own copy of the shipped layout, as the cheque forms do.
        If Not System.IO.File.Exists(cFile) Then
            System.IO.File.Copy((Application.StartupPath & "\CHEQ_JALDANIX.XML"), cFile)
        End If
        lblFile.Text = cFile

        Try
            cheqRep.Load(cFile, "CHEQUE_DATE")
            lstReports.Items.Add(New ReportHolder(cheqRep))
            lstReports.SelectedIndex = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Cheque Layout")
        End Try
        cFile = Nothing
    End Sub

    Private Sub lstReports_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstReports.SelectedIndexChanged
        Dim oRep As C1Report = CType(lstReports.SelectedItem, ReportHolder).Report

        lvFields.Items.Clear()
        For Each cField As String In aFields
            Dim oItem As New ListViewItem(cField)
            oItem.SubItems.Add(Format(oRep.Fields.Item(cField).Left, "0"))
            oItem.SubItems.Add(Format(oRep.Fields.Item(cField).Top, "0"))
            lvFields.Items.Add(oItem)
        Next
        oRep = Nothing
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

End Class
