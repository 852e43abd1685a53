' Lets the user pick a folder and name for a new .VDB5 data file, creates it by copying
' NEWSET.VDB5 from the application's startup folder, and records the choice in two settings files.
' On load, GetDataPath reads any saved folder, and cSysPath is set, which btnSave_Click later uses
' to locate Path.Txt and DataFile.TXT. The name is checked for duplicates when the name box is
' validated and again at save. lOkay carries a successful check from validation into
' btnSave_Click. DialogResult becomes OK only after the copy and both writes finish; Exit sets No.
Imports System.IO

Public Class NewSet
    ''' <summary>
    ''' cSysPath is the user data path plus a trailing backslash, set on load. cDataPath is the
    ''' folder from GetDataPath, or "C:" when that is blank.
    ''' </summary>
    Private cDataPath, cSysPath As String
    Private cVdbFile As String

    ''' <summary>
    ''' Set True only by a passing CheckVdbName or name validation. Each CheckVdbName call resets it
    ''' to False first.
    ''' </summary>
    Private lOkay As Boolean

    ''' <summary>
    ''' Starts from cPath &amp; "\Data" and replaces it with the folder read from the Path.Txt file,
    ''' if one is found. Values are read in pairs (folder, file name) until end of file, so the last
    ''' pair wins and cVdbFile keeps the last name. A trailing backslash is dropped, e.g.
    ''' "D:\Repair\" becomes "D:\Repair".
    ''' </summary>
    Private Function GetDataPath(ByVal cPath As String) As String
        Dim cFilePath, cTmpPath As String
        cTmpPath = ""
        cFilePath = cTmpPath.ToString

        cVdbFile = " "

        cTmpPath = cPath.ToString.Trim & "\Data"

        Try
            If File.Exists(cPath & "Path.Txt") = True Then
                ' File number 1 is also used by btnSave_Click, so it must be closed here before
                ' any save can reopen it.
                FileOpen(1, cPath & "Path.Txt", OpenMode.Input)
                Do Until EOF(1)
                    Input(1, cTmpPath)
                    Input(1, cVdbFile)
                Loop
                FileClose(1)
                cTmpPath = cTmpPath.ToString.Trim
            End If
            'Trailing Slash removed from the Path as it is always included.
            If cTmpPath.ToString.EndsWith("\") Then
                cTmpPath = Mid(cTmpPath.ToString(), 1, cTmpPath.ToString.Length - 1)
            End If

            'Test for existance: {Added V1.0.0.8 18.02.2013}
            If System.IO.Directory.Exists(cTmpPath.ToString) Then
                txtPath.Text = cTmpPath.ToString
            End If
        Catch ex As Exception
            ' After the message the function still returns whatever cTmpPath held when the error
            ' occurred.
            MsgBox("Cannot Find System Data File Path:" & ex.ToString, MsgBoxStyle.Critical, "Set Data File Path")
        End Try

        cFilePath = cTmpPath.ToString
        Return cFilePath
    End Function

    Private Sub NewSet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim cPath As String = SysFunc.ReturnUserDataPath.ToString
        Dim TmpPath As String = ""


        'Set Tooptips
        ToolTip.SetToolTip(btnBrowse, "Search and browse for the Folder where data files will be stored")
        ToolTip.SetToolTip(btnSave, "Save the Data File Path Selected")
        ToolTip.SetToolTip(btnExit, "Exit Data File Selection without saving")

        ToolTip.SetToolTip(txtPath, "Enter Path - Drive and Folder where the Data file is to be stored. e.g C:\Repair")
        ToolTip.SetToolTip(txtFileName, "Enter Data File Name. e.g Invoice")

        'Show Default Data File Locations to the User
        cPath = cPath.ToString.Trim
        ' cSysPath always ends in a backslash, so the settings files can be appended directly,
        ' e.g. "...\Path.Txt".
        cSysPath = cPath.ToString & "\"
        TmpPath = Me.GetDataPath(cPath.ToString)
        ' A blank folder result falls back to the root of drive C.
        If TmpPath.ToString.Trim.Length = 0 Then
            cDataPath = "C:"
        Else
            cDataPath = TmpPath.ToString
        End If

        ' This overwrites any folder GetDataPath put in txtPath, so the box always opens at "C:"
        ' with the name "Invoice".
        txtPath.Text = "C:"
        txtFileName.Text = "Invoice"
        lOkay = False

    End Sub

    Private Sub ShowFolders()
        'Set Root Folder to Environment.SpecialFolder.My computer
        Try
            With Me.FDialog
                ' Reset clears any earlier selection and description before the dialog is set up
                ' again.
                .Reset()
                .RootFolder = Environment.SpecialFolder.MyComputer
                .ShowNewFolderButton = True
                .Description = "Select Folder where New Data Files are to be created"
                ' Only OK copies the selection into txtPath; Cancel leaves the box as it was.
                If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    txtPath.Text = .SelectedPath.ToString.Trim
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text)
        End Try
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Closes the form without creating a file or writing settings.
        Me.DialogResult = Windows.Forms.DialogResult.No
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Call ShowFolders()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        'Try to create New Files Here
        Dim cFile, cPath As String
        Dim cTmpFile, cTmpPath As String
        Dim lResult As Boolean


        ' Skips the duplicate check when name validation already passed it.
        If Not lOkay Then
            lResult = CheckVdbName()
        Else
            lResult = True
        End If


        If lResult = False Then
            MsgBox("Cannot Save Data File Name and / or Folder Name.  Error in Selection or entry of either name!", MsgBoxStyle.Critical, "Folder and File Name Validation")
            Exit Sub
        End If

        cTmpPath = txtPath.Text.ToString.Trim
        cTmpFile = txtFileName.Text.ToString.Trim & ".VDB5"


        'Test for existance: {Added V1.0.0.8 18.02.2013}
        cFile = cTmpFile.ToString.Trim
        ' Normalises cTmpPath to end in a backslash, so cTmpPath & cFile in the copy gives the
        ' same path tested below. For example, "D:\Repair" and "Invoice" give
        ' "D:\Repair\Invoice.VDB5".
        If cTmpPath.ToString.EndsWith("\") = False Then
            cTmpFile = cTmpPath.ToString & "\" & cTmpFile.ToString.Trim
            cTmpPath = cTmpPath.ToString & "\"
        Else
            cTmpFile = cTmpPath.ToString & cTmpFile.ToString.Trim
            cTmpPath = cTmpPath.ToString
        End If

        ' Checked again here because a file with this name may have appeared since validation, and
        ' validation may have been skipped through lOkay.
        If File.Exists(cTmpFile.ToString()) = False Then
            'Create Vdb File as copy of NewSet VDB5
            Try
                ' On failure nothing is recorded and the form stays open.
                Call File.Copy(Application.StartupPath + "\NEWSET.VDB5", cTmpPath.ToString & cFile.ToString)
            Catch ex As Exception
                MsgBox("Cannot Create Data File:" & ex.Message, MsgBoxStyle.Critical, "Set System Data File Path")
                Exit Sub
            End Try

            'Append Data File Name and Data File Path to System Variables
            SysVar.iDataFilePath = cTmpPath.ToString
            SysVar.iDataFileName = cFile.ToString.Trim

            'Record in System Files - OLd System
            FileOpen(1, cSysPath & "Path.Txt", OpenMode.Output)
            'Write to Files
            Write(1, cTmpPath.ToString)
            Write(1, SysVar.iDataFileName.ToString)
            FileClose(1)

            'Record in System Files - NEW System
            'Write Selected Data File Location and Data File Name to "DataFile.txt" Initialization File
            FileOpen(1, cSysPath & "DataFile.TXT", OpenMode.Output)
            'Write to Files
            Write(1, cTmpPath.ToString)
            Write(1, SysVar.iDataFileName.ToString)
            FileClose(1)

            ' Setting OK closes a modal form and tells the caller that SysVar now holds the new
            ' location.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            MsgBox("Cannot Create Duplicate Data Files!", MsgBoxStyle.Critical, "Set System Data File Path")
            Exit Sub
        End If

        cTmpFile = ""
        cFile = ""
        cPath = ""
        cTmpPath = ""
    End Sub

    ''' <summary>
    ''' Drops one trailing backslash, then offers to create a missing folder. Answering No leaves
    ''' the text as typed and does not cancel the focus change.
    ''' </summary>
    Private Sub txtPath_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPath.Validating
        Dim cFile As String
        cFile = txtPath.Text.ToString.Trim
        If cFile.ToString.Length > 0 Then
            If cFile.ToString.EndsWith("\") Then
                cFile = Mid(cFile.ToString(), 1, cFile.ToString.Length - 1)
            End If
            Try
                'Test for existance: {Added V1.0.0.8 18.02.2013}
                If System.IO.Directory.Exists(cFile.ToString) Then
                    txtPath.Text = cFile.ToString.Trim
                Else
                    If MsgBox("Folder Does not Exit. Create New Folder?", MsgBoxStyle.YesNo, "Create New Folder") = MsgBoxResult.Yes Then
                        System.IO.Directory.CreateDirectory(cFile.ToString)
                        txtPath.Text = cFile.ToString
                    End If
                End If
            Catch ex As Exception
                MsgBox("The process failed: {0}.  " & ex.ToString, MsgBoxStyle.Critical, Title:="Create New Folder")
            End Try
        End If
        cFile = ""
    End Sub

    ''' <summary>
    ''' On failure the name is cleared and focus is kept in the box. An empty name or folder box
    ''' also fails, without a message, because CheckVdbName returns False for blanks.
    ''' </summary>
    Private Sub txtFileName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtFileName.Validating
        'Check for Existence of Data File Name
        Dim lResult As Boolean
        lResult = CheckVdbName()
        If lResult = False Then
            txtFileName.Text = ""
            e.Cancel = True
        Else
            lOkay = True
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when both boxes are non-empty and no file with that name and the .VDB5
    ''' extension exists in the folder. A duplicate shows a message and clears the name box.
    ''' </summary>
    Private Function CheckVdbName() As Boolean
        Dim cFile As String
        Dim cTmpPath As String
        Dim lDone As Boolean

        lOkay = False
        lDone = False

        cFile = txtFileName.Text.ToString.Trim
        cTmpPath = txtPath.Text.ToString.Trim
        If cFile.ToString.Trim.Length > 0 And cTmpPath.ToString.Trim.Length > 0 Then
            cTmpPath = txtPath.Text.ToString.Trim
            If cTmpPath.ToString.EndsWith("\") = False Then
                cFile = cTmpPath.ToString & "\" & cFile.ToString.Trim & ".VDB5"
            Else
                cFile = cTmpPath.ToString & cFile.ToString.Trim & ".VDB5"
            End If

            If File.Exists(cFile.ToString.Trim) = True Then
                MsgBox("Data File Name Already Exists!  Please Select other Name", MsgBoxStyle.Critical, "Data Files Name Validation")
                txtFileName.Text = ""
            Else
                lOkay = True
                lDone = True
            End If
        End If

        cFile = ""
        cTmpPath = ""
        Return lDone
    End Function

End Class
