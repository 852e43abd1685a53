''' <summary>
''' Lets the user pick a bitmap logo, preview it and store it in the "Logo" field of the system
''' values table for printing invoices. On load, the stored logo is written to Logo.Bmp in the user
''' data path and shown. Browse replaces the preview and the file name with a chosen file. Save
''' copies the file named in the text box into the table under a record lock, then rewrites Logo.Bmp
''' from the table. Save reads the path from the text box, not the image in the picture box.
''' </summary>
Public Class Logo

    Private Sub Logo_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim lPath As String = SysFunc.ReturnUserDataPath.ToString

        ToolTip.SetToolTip(btnBrowse, "Search and browse for the Folder where logo files are stored")
        ToolTip.SetToolTip(btnSave, "Save the Logo Selected")
        ToolTip.SetToolTip(btnExit, "Exit Logo File Selection without saving")
        ' Moves to the first row, which holds the logo field read below.
        SysVar.TSysValueTable.First()

        ' The old copy is deleted first so that GetToFile writes a fresh extraction.
        If System.IO.File.Exists(SysFunc.ReturnUserDataPath.ToString() + "Logo.Bmp") Then
            System.IO.File.Delete(SysFunc.ReturnUserDataPath.ToString() + "Logo.Bmp")
        End If
        SysVar.TSysValueTable.GetToFile("Logo", SysFunc.ReturnUserDataPath.ToString + "Logo.Bmp")
        Dim file As New System.IO.FileStream(lPath.ToString + "Logo.Bmp", IO.FileMode.Open, System.IO.FileAccess.Read)

        Using lImg As System.Drawing.Image = System.Drawing.Image.FromStream(file)
            ' The image is copied into a new Bitmap so the preview does not depend on the stream,
            ' which is closed right after.
            PBLogo.Image = New System.Drawing.Bitmap(lImg)
        End Using
        file.Close()
        file = Nothing

        ' Holds the extracted path, so saving without browsing writes the current logo back to the
        ' table.
        txtFileName.Text = lPath + "Logo.Bmp"


        lPath = Nothing
    End Sub

    Private Sub ShowFiles()
        ' Displays an OpenFileDialog so the user can navigate to 
        ' a file and open it.
        Try
            With OfDialog
                .Reset()
                .InitialDirectory = "C:\"
                ' This replaces the value set on the line above, so the dialog opens in the user
                ' data path.
                .InitialDirectory = SysFunc.ReturnUserDataPath.ToString
                .AddExtension = True
                .CheckFileExists = True
                .CheckPathExists = True
                .DefaultExt = "bmp"
                .DereferenceLinks = True
                .Filter = "Data files (*.bmp)|*.bmp|All files|*.*"
                .Multiselect = False
                .RestoreDirectory = True
                .ShowHelp = True
                .ShowReadOnly = False
                .Title = "Select System Logo File"
                .ValidateNames = True


                ' Displays the Open File dialog
                If (.ShowDialog() = DialogResult.OK) Then
                    ' Stores the filename in a variable
                    Dim fName As String = .FileName

                    ' Loads the picture box
                    Dim file As New System.IO.FileStream(fName.ToString, IO.FileMode.Open, System.IO.FileAccess.Read)
                    Try
                        ' Copying into a new Bitmap lets the Finally block close the file stream
                        ' without blanking the preview.
                        Using lImg As System.Drawing.Image = System.Drawing.Image.FromStream(file)
                            PBLogo.Image = New System.Drawing.Bitmap(lImg)
                        End Using
                    Finally
                        file.Close()
                    End Try
                    ' This is set only after the image loads, so a failed load leaves the previous
                    ' name for Save to use.
                    txtFileName.Text = fName.ToString

                    PBLogo.Show()
                End If

            End With
        Catch ex As Exception
            ' An unreadable image is reported here; the preview keeps its previous picture, and
            ' the file name box keeps its previous name.
            MessageBox.Show(ex.Message, Me.Text)
        End Try

    End Sub

    Private Sub btnBrowse_Click(sender As System.Object, e As System.EventArgs) Handles btnBrowse.Click
        ShowFiles()
    End Sub

    Private Sub btnExit_Click(sender As System.Object, e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        Dim lBitmapFile As String = ""
        lBitmapFile = txtFileName.Text.ToString.Trim


        If MsgBox("Save Logo File for Use in printing Invoices?", MsgBoxStyle.YesNo, "Logo") = MsgBoxResult.Yes Then
            SysVar.TSysValueTable.First()
            ' If the lock is refused, nothing is written, but the steps below still re-extract
            ' Logo.Bmp and close the form.
            If DBFOpen.LockRecord(SysVar.TSysValueTable, "Logo Record") = True Then

                ' save the bitmap file to sysvaltable
                Try
                    SysVar.TSysValueTable.PutFromFile("Logo", lBitmapFile.ToString)
                    SysVar.TSysValueTable.Post()
                Finally
                    ' Unlocks by the current row's id even when PutFromFile or Post throws.
                    SysVar.TSysValueTable.Unlock(SysVar.TSysValueTable.CurrentRow.RowId)
                End Try

            End If

            If System.IO.File.Exists(SysFunc.ReturnUserDataPath.ToString() + "Logo.Bmp") Then
                System.IO.File.Delete(SysFunc.ReturnUserDataPath.ToString() + "Logo.Bmp")
            End If
            ' Rewrites Logo.Bmp from the table so the local copy matches what was just saved.
            SysVar.TSysValueTable.GetToFile("Logo", SysFunc.ReturnUserDataPath.ToString + "Logo.Bmp") ' get Bitmap file to the user data path


            Me.Close()
        End If
        lBitmapFile = Nothing
    End Sub


End Class
