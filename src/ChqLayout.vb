Imports C1.C1Report

''' <summary>
''' Shows the cheque layout the cheque forms print by (CHEQ_JALDANIX.XML in the data folder):
''' its report and the position of each field the cheques place text at. A field's position is
''' changed in the two boxes below the list and written back to the file by Save.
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
        ToolTip.SetToolTip(NudLeft, "Position of the Selected Field from the Left of the Cheque, in twips (1440 to the inch)")
        ToolTip.SetToolTip(NudTop, "Position of the Selected Field from the Top of the Cheque, in twips (1440 to the inch)")
        ToolTip.SetToolTip(btnSave, "Save the Field Positions to the Layout File")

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

    Private Sub lvFields_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvFields.SelectedIndexChanged
        If lvFields.SelectedItems.Count = 0 Then Exit Sub
        NudLeft.Value = CDec(lvFields.SelectedItems(0).SubItems(1).Text)
        NudTop.Value = CDec(lvFields.SelectedItems(0).SubItems(2).Text)
    End Sub

    Private Sub NudPosition_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NudLeft.ValueChanged, NudTop.ValueChanged
        If lvFields.SelectedItems.Count = 0 Then Exit Sub
        lvFields.SelectedItems(0).SubItems(1).Text = Format(NudLeft.Value, "0")
        lvFields.SelectedItems(0).SubItems(2).Text = Format(NudTop.Value, "0")
    End Sub

    ''' <summary>
    ''' Writes each listed field's Left and Top into the selected report of the layout file.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim xDoc As New System.Xml.XmlDocument
        Dim cReport As String = CType(lstReports.SelectedItem, ReportHolder).Report.ReportName

        xDoc.Load(lblFile.Text)
        For Each oItem As ListViewItem In lvFields.Items
            Dim xField As System.Xml.XmlElement = CType(xDoc.SelectSingleNode("/Reports/Report[@Name='" & cReport & "']/Field[@Name='" & oItem.Text & "']"), System.Xml.XmlElement)
            xField.SetAttribute("Left", oItem.SubItems(1).Text)
            xField.SetAttribute("Top", oItem.SubItems(2).Text)
        Next
        xDoc.Save(lblFile.Text)
        MsgBox("Cheque Layout Saved", MsgBoxStyle.Information, "Cheque Layout")
        xDoc = Nothing
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

End Class
