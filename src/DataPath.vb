Imports System.IO

''' <summary>
''' "Open an Existing Company Data File": the user picks a data file that already exists. On OK
''' SysVar.iDataFilePath (ending with the separator) and iDataFileName point at it and the path
''' files in the user data folder record it, as NewSet does for a new file.
''' </summary>
Public Class DataPath

    Private Sub DataPath_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub DataPath_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ToolTip.SetToolTip(btnBrowse, "Search and browse for the Company Data File")
        ToolTip.SetToolTip(btnSave, "Open the Data File Selected")
        ToolTip.SetToolTip(btnExit, "Exit Data File Selection without changing")
        ToolTip.SetToolTip(txtFile, "Enter Drive, Folder and Name of the Data File. e.g C:\Repair\Invoice.VDB5")

        ' The current data file is shown first, so OK without a change keeps it.
        If SysVar.iDataFilePath.ToString.Trim.Length > 0 Then
            txtFile.Text = SysVar.iDataFilePath.ToString.Trim & SysVar.iDataFileName.ToString.Trim
        Else
            txtFile.Text = ""
        End If
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Try
            With Me.FDialog
                .Reset()
                .Title = "Select Company Data File"
                .Filter = "Company Data Files (*.VDB5;*.VDB4)|*.VDB5;*.VDB4|All Files (*.*)|*.*"
                .CheckFileExists = True
                If txtFile.Text.ToString.Trim.Length > 0 Then
                    .InitialDirectory = Path.GetDirectoryName(txtFile.Text.ToString.Trim)
                End If
                If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    txtFile.Text = .FileName.ToString.Trim
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text)
        End Try
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim cTmpFile, cTmpPath, cFile As String
        Dim cSysPath As String = SysFunc.ReturnUserDataPath.ToString.Trim

        cTmpFile = txtFile.Text.ToString.Trim
        If cTmpFile.ToString.Length = 0 OrElse File.Exists(cTmpFile.ToString) = False Then
            MsgBox("Data File does not exist! Please select an existing Company Data File.", MsgBoxStyle.Critical, "Open Existing Data File")
            Exit Sub
        End If

        ' The folder keeps its trailing separator, as every reader joins folder and name directly.
        cTmpPath = Path.GetDirectoryName(cTmpFile.ToString)
        If cTmpPath.ToString.EndsWith("\") = False And cTmpPath.ToString.EndsWith(Path.DirectorySeparatorChar) = False Then
            cTmpPath = cTmpPath.ToString & Path.DirectorySeparatorChar
        End If
        cFile = Path.GetFileName(cTmpFile.ToString)

        SysVar.iDataFilePath = cTmpPath.ToString
        SysVar.iDataFileName = cFile.ToString.Trim

        Try
            'Record in System Files - Old System (read back by FrmMain at start)
            FileOpen(1, cSysPath & "Path.Txt", OpenMode.Output)
            Write(1, SysVar.iDataFilePath.ToString)
            Write(1, SysVar.iDataFileName.ToString)
            FileClose(1)

            'Record in System Files - NEW System
            FileOpen(1, cSysPath & "DataFile.TXT", OpenMode.Output)
            Write(1, SysVar.iDataFilePath.ToString)
            Write(1, SysVar.iDataFileName.ToString)
            FileClose(1)
        Catch ex As Exception
            FileClose(1)
            MsgBox("Cannot record the Data File Path: " & ex.Message, MsgBoxStyle.Critical, "Open Existing Data File")
        End Try

        cTmpFile = Nothing
        cTmpPath = Nothing
        cFile = Nothing
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

End Class
