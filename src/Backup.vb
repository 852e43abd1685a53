' Copies the system data file into a folder the user picks, after first checking that the database
' can be opened for exclusive use. Loading the form closes open files and tries an exclusive open;
' if that fails, DialogResult is set to OK, which ends the dialog when it is shown modally. The
' Browse button and txtPath validation fill in the target folder, creating it if the user agrees.
' The Backup button rejects the data folder as a target, copies the file over any earlier copy and
' then closes the form.
Imports System
Imports System.IO
Imports System.ComponentModel
Imports System.Windows.Forms
Imports VistaDB
Imports VistaDB.DDA
Imports VistaDB.Diagnostic
Public Class Backup
    Dim cDataPath As String
    Dim cSysPath As String
    Dim cVdbFile As String
    Private lOkay As Boolean

    Dim cPath As String = SysFunc.ReturnUserDataPath.ToString
    Dim cData As String = ""

    Private Sub Backup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(Me.btnBrowse, "Search and browse for the Folder where data files will be backed up")
        ToolTip.SetToolTip(Me.btnBackup, "Backup data Save to File Path Selected")
        ToolTip.SetToolTip(Me.btnExit, "Exit Data Backup screen")
        ToolTip.SetToolTip(Me.txtPath, "Enter Path - Drive and Folder where the Data file is to be backed up. e.g C:\Backup")
        ' The default target is a Backup subfolder under the data folder, and the user can change
        ' it.
        txtPath.Text = SysVar.iDataFilePath.ToString.Trim + "\Backup"
        Cursor.Current = Cursors.WaitCursor
        ' The form is shown before the slow access check so that it paints while the wait cursor
        ' is up.
        Show()
        ' Open files are closed first, because the exclusive open that follows needs sole access
        ' to the database.
        DBFOpen.CloseAllFiles()
        Dim lFoundFilee As Boolean = False
        'Check for System Master file First
        Try
            ' Only an exclusive open proves that no other user holds the database. ErrorId 117 is
            ' the one case treated as the file being in use; any other VistaDB error is reported
            ' and also closes the screen.
            SysVar.VDatabase = VistaDBEngine.Connections.OpenDDA.OpenDatabase(SysVar.iDataFilePath.ToString + SysVar.iDataFileName.ToString, VistaDBDatabaseOpenMode.ExclusiveReadWrite, Nothing)
        Catch Vexception As VistaDBException
            If Vexception.ErrorId = 117 Then
                MsgBox("CANNOT Open Database in exclusive Mode. Log all the users out of the system before proceeding.", MsgBoxStyle.Critical, "System Data File Access")
                lFoundFilee = True
            Else
                MsgBox("CANNOT Open Database. " + Vexception.Message, MsgBoxStyle.Critical, "System Data File Access")
                lFoundFilee = True
            End If
        End Try
        ' The database is closed whether or not the open succeeded, since the open only tests
        ' access and the backup itself is a plain file copy.
        If Not SysVar.VDatabase Is Nothing Then SysVar.VDatabase.Close()
        ' A set flag means the exclusive open failed, so the screen closes without allowing a
        ' backup.
        If lFoundFilee = True Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub Backup_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
    End Sub
    Private Sub btnBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackup.Click
        Cursor.Current = Cursors.WaitCursor
        ' This catches the data folder itself or the full data file path, case ignored; txtPath
        ' already forces upper case.
        If SysVar.iDataFilePath.ToString.Trim.TrimEnd("\"c).ToUpper = txtPath.Text.ToString.Trim.TrimEnd("\"c).ToUpper Or (SysVar.iDataFilePath.ToString.Trim + SysVar.iDataFileName.ToString.Trim).ToUpper = txtPath.Text.ToString.Trim.ToUpper Then
            MsgBox("Cannot backup Data File Name to drive / Folder Name.  Error in Selection or entry of either name!", MsgBoxStyle.Critical, "Folder and File Name Validation")
            Exit Sub
        End If
        ' Any answer other than No goes ahead with the backup.
        If MsgBox("Backup Data File?", MsgBoxStyle.YesNo, "Backup System Data File") <> MsgBoxResult.No Then
            ' The buttons stay disabled during the copy so the user cannot start it twice or exit
            ' halfway through.
            btnBackup.Enabled = False
            btnBrowse.Enabled = False
            btnExit.Enabled = False
            lblMsg.Visible = True
            lblMsg.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Dim cPathBack As String = txtPath.Text.ToString.Trim
            Dim cDataDir As String = cData.ToString.Trim
            Dim cFile As String
            ' A separator is added only when one is missing, so "D:\BK" and "D:\BK\" both give
            ' "D:\BK\" followed by the data file name.
            If cPathBack.ToString.EndsWith("\") = False Then
                cFile = cPathBack.ToString & "\" & SysVar.iDataFileName.ToString.Trim
            Else
                cFile = cPathBack.ToString & SysVar.iDataFileName.ToString.Trim
            End If
            Refresh()
            Try
                ' Passing True overwrites a backup of the same name that is already in the target
                ' folder.
                File.Copy(SysVar.iDataFilePath.ToString.Trim + SysVar.iDataFileName.ToString.Trim, cFile.ToString, True)
            Catch excpt As Exception
                ' On failure the controls are restored so the user can choose another folder and
                ' try again.
                Cursor.Current = Cursors.Default
                lblMsg.Visible = False
                btnBackup.Enabled = True
                btnBrowse.Enabled = True
                btnExit.Enabled = True
                MsgBox("Backup Failed: " + excpt.Message, MsgBoxStyle.Critical, "Backup System Data File")
                Exit Sub
            End Try
            Cursor.Current = Cursors.Default
            MsgBox("Backup Complete", MsgBoxStyle.Information, "Backup System Data File")
            ' Setting DialogResult after a successful copy closes the dialog.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            cFile = Nothing
            cPathBack = Nothing
            GC.Collect()
        End If

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    ''' <summary>
    ''' Reset clears the previous selection each time, and txtPath changes only when the user
    ''' confirms with OK, so Cancel keeps the current path.
    ''' </summary>
    Private Sub ShowFolders()
        Try
            With FDialog
                .Reset()
                .RootFolder = Environment.SpecialFolder.MyComputer
                .ShowNewFolderButton = True
                .Description = "Select Folder where New Data Files are to be created"
                If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    Me.txtPath.Text = .SelectedPath.ToString.Trim
                End If

            End With

        Catch excpt As Exception
            MessageBox.Show(excpt.Message, Me.Text)
        End Try

    End Sub
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        ShowFolders()
    End Sub
    ''' <summary>
    ''' One trailing backslash is removed, so "E:\SAVE\" becomes "E:\SAVE". A missing folder is
    ''' created only if the user answers Yes; otherwise the text stays as typed, and focus is not
    ''' held because e.Cancel is never set.
    ''' </summary>
    Private Sub txtPath_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPath.Validating
        Dim cPath As String = txtPath.Text.ToString.Trim
        If cPath.ToString.Length > 0 Then
            If cPath.ToString.EndsWith("\") = True Then
                cPath = Mid(cPath.ToString, 1, cPath.ToString.Length - 1)
            End If
            Try
                If Directory.Exists(cPath.ToString) Then
                    txtPath.Text = cPath.ToString.Trim
                Else
                    If MsgBox("Folder Does not Exit. Create New Folder?", MsgBoxStyle.YesNo, "Create New Folder") = MsgBoxResult.Yes Then
                        Directory.CreateDirectory(cPath.ToString)
                        txtPath.Text = cPath.ToString
                    End If
                End If
            Catch excpt As Exception
                MsgBox("The process failed: {0}.  " + excpt.ToString, MsgBoxStyle.Critical, "Create New Folder")
            End Try
        End If
        cPath = Nothing
    End Sub
    ''' <summary>
    ''' A garbage collection is forced as the form closes.
    ''' </summary>
    Private Sub Backup_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        GC.Collect()
    End Sub
End Class
