' Lets the user pick a company data file by browsing for an existing one, creating a new one or
' reusing the current path, then upgrades that file to the newest layout before closing with OK or
' No. An upgrade runs through btnNext_Click in this order. A file name ending in 4 is first copied
' to a 5-named file. CreateTransferXML then reads the stored step number into nUpdate and exports
' the 41 tables named in aFile to XML, and ImportToNewStruXML loads that XML into a blank template
' that replaces the data file. Last, UpdateOptions runs the data fixes from step nUpdate onward
' and reindexes. Each fix writes its new step number to SYSVALUE.SysUpdate, so a later run starts
' from the last step recorded. The Load handler must fill aFile before any transfer, and the file
' location is kept in the shared SysVar path and name.
Imports VistaDB.Provider

Public Class SelVdb

    ''' <summary>
    ''' Table names for the XML transfer, held in slots 1 to 41. Slot 0 is never filled and both
    ''' transfer loops run from 1 to 41, so the array bound and those loop limits must change
    ''' together.
    ''' </summary>
    Private aFile(41) As String

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Chains to the parameterless constructor so the designer controls exist first, then keeps the
    ''' given path in cDataPath.
    ''' </summary>
    Friend Sub New(ByVal cPath As String)
        Me.New()
        cDataPath = cPath.ToString
    End Sub

    ''' <summary>
    ''' CreateTransferXML and ImportToNewStruXML both walk aFile(1) to aFile(41), so this one list
    ''' drives both the export from the old file and the import into the template.
    ''' </summary>
    Private Sub LoadDBFileList()
        aFile(1) = "ADDR"
        aFile(2) = "APTYPE"
        aFile(3) = "BOOKING"
        aFile(4) = "CASH"
        aFile(5) = "CUSTOMER"
        aFile(6) = "DRAMT"
        aFile(7) = "DRIVER"
        aFile(8) = "DRPAY"
        aFile(9) = "DRPAYHEAD"
        aFile(10) = "EQMAINT"
        aFile(11) = "GRLAYOUT"
        aFile(12) = "HDET"
        aFile(13) = "HOURLY"
        aFile(14) = "INDDATE"
        aFile(15) = "INVDET"
        aFile(16) = "INVOICE"
        aFile(17) = "INVTYPE"
        aFile(18) = "JOBDET"
        aFile(19) = "JOBNO"
        aFile(20) = "MTYPE"
        aFile(21) = "OFFSET"
        aFile(22) = "OTHEREQ"
        aFile(23) = "OTHERMAINT"
        aFile(24) = "OWNER"
        aFile(25) = "PASSWD"
        aFile(26) = "PAYABLE"
        aFile(27) = "PAYCASH"
        aFile(28) = "PAYDET"
        aFile(29) = "PAYTYPE"
        aFile(30) = "SALESMAN"
        aFile(31) = "SYSVALUE"
        aFile(32) = "TERMINAL"
        aFile(33) = "TRAILER"
        aFile(34) = "TRANS"
        aFile(35) = "TRMAINT"
        aFile(36) = "TRUCK"
        aFile(37) = "VENDOR"
        aFile(38) = "CITY"
        aFile(39) = "CELLPROV"
        aFile(40) = "TXTMSG"
        aFile(41) = "CINVDOC"

    End Sub

    ''' <summary>
    ''' Path handed in through the second constructor; the form clears it again on closing.
    ''' </summary>
    Private cDataPath As String

    ''' <summary>
    ''' Drops the table list and the path, then forces a collection when the form closes.
    ''' </summary>
    Private Sub SelVdb_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        aFile = Nothing
        cDataPath = Nothing
        GC.Collect()
    End Sub

    Private Sub SelVdb_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Must run before btnNext_Click can reach CreateTransferXML, which reads aFile.
        LoadDBFileList()
        ToolTip.SetToolTip(btnNext, "Check your Selection and proceed to open or create company data file")
        ToolTip.SetToolTip(btnExit, "Close and Exit LIMS Invoicing System")
        lblPath.Text = ""
        ' lblPath.Text is more than a label: the current-file branch of btnNext_Click reads it
        ' back as the full path of the file to open. Path and name are joined with no separator
        ' added, the same way the conversion routines build file paths.
        If SysVar.iDataFilePath.ToString.Trim.Length > 0 Then
            lblPath.Text = SysVar.iDataFilePath.ToString.Trim & SysVar.iDataFileName.ToString.Trim
        End If

        ' Only a real path enables the current-file option. With no data file the label gets a
        ' prompt text instead, and that text is not a file the current-file branch could open.
        If lblPath.Text.ToString.Trim.ToString.Length > 0 Then
            ChkCurr.Enabled = True
        Else
            ChkCurr.Enabled = False
            lblPath.Text = "No data files. Please create new company file"
        End If
        ' Starting step until CreateTransferXML reads the real SysUpdate value from the chosen
        ' file; UpdateOptions uses it to pick where to begin.
        nUpdate = 1
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Setting DialogResult closes the modally shown form and reports No to the caller.
    ''' btnNext_Click also calls this to abandon the current-file branch.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.DialogResult = Windows.Forms.DialogResult.No
    End Sub

    ''' <summary>
    ''' Runs whichever of the three branches matches the checked option, then ends the dialog with
    ''' OK when bReIndex is still True and with No otherwise.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        Dim bReIndex As Boolean = False

        If Me.ChkExisting.Checked Then
            Dim myPath As New DataPath
            If myPath.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                ' bReIndex starts True for a chosen file. It is cleared when a 4-named file is
                ' converted, or when UpdateOptions reports that a step ran. So a file whose
                ' SysUpdate is already above 9 ends with OK, while a converted or upgraded one
                ' ends with No.
                bReIndex = True
                ' A name ending in 4 marks the older format. ChangePathFile switches to an
                ' existing 5-named copy when there is one; otherwise ChangeDBFNAme creates that
                ' copy and upgrades it.
                If SysVar.iDataFileName.ToString.Trim.EndsWith("4") = True Then
                    If Not ChangePathFile() Then
                        ChangeDBFNAme()
                    End If
                    bReIndex = False
                End If
                ' Export and then import move the rows into the template structure.
                ' CreateTransferXML returns False when SysUpdate is above 9 or the file cannot be
                ' opened, so then no import runs and the file stays as it was.
                If CreateTransferXML() Then
                    ImportToNewStruXML()
                End If
                If bReIndex Then
                    If UpdateOptions() Then
                        bReIndex = False
                    End If
                End If

            End If
        End If

        If Me.ChkNew.Checked Then
            Dim myNewSet As New NewSet
            ' An OK from NewSet is enough for this dialog to return OK; no transfer or upgrade
            ' runs on this branch.
            If myNewSet.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                bReIndex = True
            End If
        End If

        If Me.ChkCurr.Checked Then
            ' The label text set by Load or by the conversion routines is the file this branch
            ' opens.
            Dim cDBFPathFile As String = lblPath.Text.ToString.Trim
            ' A missing file leaves bReIndex False, and the dialog closes with No. An exception on
            ' this path is shown and also closes the dialog with No.
            Try
                If IO.File.Exists(cDBFPathFile.ToString) Then
                    bReIndex = True
                    ' Same conversion, transfer and upgrade sequence as the existing-file branch,
                    ' applied to the file named in the label.
                    If SysVar.iDataFileName.ToString.Trim.EndsWith("4") = True Then
                        If Not ChangePathFile() Then
                            ChangeDBFNAme()
                        End If
                        bReIndex = False
                    End If
                    If CreateTransferXML() Then
                        ImportToNewStruXML()
                    End If
                    If bReIndex Then
                        If UpdateOptions() Then
                            bReIndex = False
                        End If
                    End If
                End If
            Catch ex As Exception
                bReIndex = False
                MsgBox(ex.Message, MsgBoxStyle.Critical, "System Data File Access")
            End Try
            cDBFPathFile = Nothing
            If Not bReIndex Then
                btnExit_Click(sender, e)
                Exit Sub
            End If
        End If

        If bReIndex Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            Me.DialogResult = Windows.Forms.DialogResult.No
        End If
    End Sub
    ''' <summary>
    ''' These three handlers keep at most one option checked. Unchecking one leaves none checked,
    ''' and btnNext_Click then skips all branches and returns No.
    ''' </summary>
    Private Sub ChkExisting_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkExisting.CheckedChanged
        If ChkExisting.Checked Then
            ChkNew.Checked = False
            ChkCurr.Checked = False
        End If
    End Sub
    Private Sub ChkNew_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkNew.CheckedChanged
        If ChkNew.Checked Then
            ChkExisting.Checked = False
            ChkCurr.Checked = False
        End If
    End Sub

    Private Sub ChkCurr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkCurr.CheckedChanged
        If ChkCurr.Checked Then
            ChkExisting.Checked = False
            ChkNew.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Upgrade step read from SYSVALUE.SysUpdate. Values 0 to 9 select work in UpdateOptions, and
    ''' above 9 means nothing is left to do. Several Update routines also set it, so that later
    ''' blocks of UpdateOptions see the new step.
    ''' </summary>
    Private nUpdate As Integer
    ''' <summary>
    ''' Returns True when some step ran. The blocks test nUpdate one after another, and the routines
    ''' change it, so one call can chain several steps. From 0, UpdateSectTwo leaves 3,
    ''' UpdateSectThree then leaves 4, UpdateSectFour leaves 6, and block 6 writes 7. From 8,
    ''' UpdatePostDateField leaves 9, so block 9 also runs.
    ''' </summary>
    Private Function UpdateOptions() As Boolean
        Dim bReturn As Boolean = False
        Dim frmMyStatus As frmStatus
        Dim myReIndex As ReIndex

        ' Values of 10 and over skip every step, including the reindex, and return False.
        If nUpdate < 10 Then

            If nUpdate = 0 Then
                UpdateNewFieldsData()
                UpdateInvoiceFields()
                UpdateSectTwo()
                bReturn = True
            End If
            If nUpdate = 1 Then
                UpdateInvoiceFields()
                UpdateSectTwo()
                bReturn = True
            End If
            If nUpdate = 2 Then
                UpdateSectTwo()
                bReturn = True
            End If
            If nUpdate = 3 Then
                UpdateSectThree()
                bReturn = True
            End If
            ' Steps 4 and 5 share one routine, which moves SysUpdate straight to 6.
            If nUpdate = 4 Or nUpdate = 5 Then
                UpdateSectFour()
                bReturn = True
            End If
            ' Blocks 6 to 9 open the shared tables themselves, because the routines they call use
            ' the SysVar tables without opening them. Blocks 6, 7 and 9 write the next number to
            ' the file but leave nUpdate as it is, so no later block runs in the same call.
            If nUpdate = 6 Then
                DBFOpen.OpenAllDbf()
                UpdateSysValUpdateNum(7)
                DBFOpen.CloseAllFiles()
                bReturn = True
            End If
            If nUpdate = 7 Then
                DBFOpen.OpenAllDbf()
                UpdateSysValUpdateAppt()
                DBFOpen.CloseAllFiles()
                bReturn = True
            End If
            If nUpdate = 8 Then
                DBFOpen.OpenAllDbf()
                UpdatePostDateField()
                DBFOpen.CloseAllFiles()
                bReturn = True
            End If
            If nUpdate = 9 Then
                DBFOpen.OpenAllDbf()
                UpdateSysValUpdateNum(10)
                DBFOpen.CloseAllFiles()
                bReturn = True
            End If
            ' Whichever step ran, the reindex dialog follows under a status window, and both are
            ' disposed afterwards.
            frmMyStatus = New frmStatus
            frmMyStatus.Show("Upgrading Data File.... Please wait.....")
            myReIndex = New ReIndex(True)
            If myReIndex.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                Cursor.Current = Cursors.Default
            End If

            myReIndex.Dispose()

            frmMyStatus.Dispose()

        End If
        Return bReturn
    End Function

    ''' <summary>
    ''' Returns True when a 5-named copy of the current 4-named file already exists. In that case it
    ''' points SysVar at the copy, rewrites the two path files in the user data folder and refreshes
    ''' the label. Otherwise it changes nothing. Callers only use it when the name ends in 4, so the
    ''' name is never empty here.
    ''' </summary>
    Private Function ChangePathFile() As Boolean
        Dim cFilePath As String = ""
        Dim cFileName As String = ""
        Dim bFileExists As Boolean = False
        Dim cPath As String = SysFunc.ReturnUserDataPath().ToString.Trim

        cFilePath = SysVar.iDataFilePath.ToString.Trim
        cFileName = SysVar.iDataFileName.ToString.Trim
        ' Drops the last character and appends 5, so DATA.VDB4 becomes DATA.VDB5.
        cFileName = Mid(cFileName.ToString, 1, cFileName.ToString.Length - 1)
        cFileName = cFileName.ToString & "5"

        If IO.File.Exists((cFilePath.ToString.Trim() & cFileName.ToString.Trim).ToString.Trim) Then
            SysVar.iDataFilePath = cFilePath.ToString.Trim
            SysVar.iDataFileName = cFileName.ToString.Trim
            ' File number 1 must be closed before it is opened again for the second file. Write
            ' stores each value as a quoted, comma-separated field.
            FileOpen(1, cPath.ToString & "Path.Txt", OpenMode.Output)
            Write(1, SysVar.iDataFilePath.ToString)
            Write(1, SysVar.iDataFileName.ToString)

            FileClose(1)
            FileOpen(1, cPath.ToString & "DataFile.TXT", OpenMode.Output)
            Write(1, SysVar.iDataFileName.ToString)
            Write(1, SysVar.iDataFileName.ToString)

            FileClose(1)
            ' Keeps the label in step with SysVar, because the current-file branch reads the label
            ' as the file path.
            If SysVar.iDataFilePath.ToString.Trim.Length > 0 Then
                lblPath.Text = SysVar.iDataFilePath.ToString.Trim & SysVar.iDataFileName.ToString.Trim
            End If
            bFileExists = True
        End If
        cFilePath = Nothing
        cFileName = Nothing
        cPath = Nothing
        GC.Collect()
        Return bFileExists

    End Function

    ''' <summary>
    ''' Converts a 4-named file in place. It backs the file up, copies it to the 5-named file and
    ''' switches SysVar and both path files to that copy. It then packs the copy, runs the XML
    ''' transfer and a reindex, and finally resets the currency fields.
    ''' </summary>
    Private Sub ChangeDBFNAme()
        MsgBox("Please Log all users out of LIMS System", MsgBoxStyle.Information, "System Data File Upgrade")
        Cursor.Current = Cursors.WaitCursor
        Dim cFilePath As String = ""
        Dim cFileName As String = ""
        Dim cPathFile As String = ""
        Dim cNewPathFile As String = ""
        Dim cPath As String = SysFunc.ReturnUserDataPath().ToString.Trim

        Dim frmMyStatus As New frmStatus
        frmMyStatus.Show("Upgrading Data File.... Please wait.....")

        cFilePath = SysVar.iDataFilePath.ToString.Trim
        cFileName = SysVar.iDataFileName.ToString.Trim
        cPathFile = cFilePath.ToString.Trim() & cFileName.ToString.Trim
        ' The current file is kept as BACKINV.VDB4 in the data folder before anything else
        ' changes.
        If IO.File.Exists(cFilePath.ToString.Trim & "\BACKINV.VDB4") Then
            IO.File.Delete(cFilePath.ToString.Trim & "\BACKINV.VDB4")
        End If
        IO.File.Copy(cPathFile.ToString.Trim(), cFilePath.ToString & "BACKINV.VDB4")
        ' Same rename rule as ChangePathFile: DATA.VDB4 gives DATA.VDB5 beside the original.
        cFileName = Mid(cFileName.ToString, 1, cFileName.ToString.Length - 1)
        cFileName = cFileName.ToString & "5"
        cNewPathFile = cFilePath.ToString.Trim() & cFileName.ToString.Trim
        IO.File.Copy(cPathFile.ToString.Trim(), cNewPathFile.ToString.Trim())
        SysVar.iDataFilePath = cFilePath.ToString.Trim
        SysVar.iDataFileName = cFileName.ToString.Trim
        ' From here on SysVar and the saved path files name the new copy, so every later open
        ' works on it and not on the original.
        FileOpen(1, cPath.ToString & "Path.Txt", OpenMode.Output)
        Write(1, SysVar.iDataFilePath.ToString)
        Write(1, SysVar.iDataFileName.ToString)

        FileClose(1)
        FileOpen(1, cPath.ToString & "DataFile.TXT", OpenMode.Output)
        Write(1, SysVar.iDataFilePath.ToString)
        Write(1, SysVar.iDataFileName.ToString)

        FileClose(1)
        ' Packs the new copy through the DDA engine. It then clears the engine's connection list
        ' and forces a full collection that waits for finalizers, before the file is opened again
        ' for export.
        VistaDB.DDA.VistaDBEngine.Connections.OpenDDA().PackDatabase(SysVar.iDataFilePath.ToString() + SysVar.iDataFileName.ToString(), Nothing, False, Nothing)

        VistaDB.DDA.VistaDBEngine.Connections.Clear()

        GC.Collect(2, GCCollectionMode.Forced)
        GC.WaitForPendingFinalizers()
        ' The transfer here runs on the new copy. After this method returns, btnNext_Click calls
        ' CreateTransferXML again, and the SYSUPDATE value of 1 written below means that second
        ' call transfers once more.
        If CreateTransferXML() Then
            ImportToNewStruXML()
        End If
        Dim myReIndex As New ReIndex(True)
        If myReIndex.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Cursor.Current = Cursors.Default
        End If
        myReIndex.Dispose()
        Application.DoEvents()
        If SysVar.iDataFilePath.ToString.Trim.Length > 0 Then
            lblPath.Text = SysVar.iDataFilePath.ToString.Trim & SysVar.iDataFileName.ToString.Trim
        End If
        ' Runs after the reindex. It sets CURRENCY on every row of twelve tables and sets
        ' SYSUPDATE to 1.
        UpdateNewFieldsData()
        frmMyStatus.Dispose()
        frmMyStatus = Nothing
        cNewPathFile = Nothing
        cFilePath = Nothing
        cFileName = Nothing
        cPath = Nothing
        GC.Collect()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Returns True after exporting the 41 listed tables from the data file to XML and placing a
    ''' blank template, BLANK.VDB5, in the data folder for ImportToNewStruXML. On the way it stores
    ''' the file's SysUpdate value in nUpdate, which UpdateOptions later reads. It returns False
    ''' with no export when that value is above 9, and also when VistaDB reports an error.
    ''' </summary>
    Private Function CreateTransferXML() As Boolean
        Dim bOK As Boolean = True
        Dim cXMLFile As String = SysVar.iDataFileName.ToString
        Dim db1 As VistaDB.DDA.IVistaDBDatabase
        Dim tbl1 As VistaDB.DDA.IVistaDBTable
        Dim nFile As Integer = 0
        ' InStr is 1-based, so DATA.VDB5 gives a dot at 5 and the XML name DATA.XML; a name with
        ' no dot gets .XML appended.
        nFile = InStr(cXMLFile.ToString, ".", CompareMethod.Binary)
        If nFile > 0 Then
            cXMLFile = Mid(cXMLFile.ToString, 1, nFile - 1) & ".XML"
        Else
            cXMLFile = cXMLFile.ToString & ".XML"
        End If
        Try
            db1 = VistaDB.DDA.VistaDBEngine.Connections.OpenDDA().OpenDatabase(SysVar.iDataFilePath.ToString() & SysVar.iDataFileName.ToString(), VistaDB.VistaDBDatabaseOpenMode.NonexclusiveReadWrite, Nothing)
            tbl1 = db1.OpenTable("SYSVALUE", False, False)
            ' An empty SYSVALUE gets one blank row, so First and the SysUpdate read always have a
            ' row to work on.
            If tbl1.RowCount = 0 Then tbl1.Insert() : tbl1.Post()
            tbl1.First()
            nUpdate = DBFOpen.GetInt64Data(tbl1, "SYSUpdate")
            ' Above 9, a leftover template is removed and the handles are closed. Exit Try then
            ' continues after End Try with bOK False, so no template is copied.
            If nUpdate > 9 Then 'Not upgrade
                If IO.File.Exists(SysVar.iDataFilePath.ToString() & "BLANK.VDB5") Then
                    IO.File.Delete(SysVar.iDataFilePath.ToString() & "BLANK.VDB5")
                End If
                tbl1.Close()
                tbl1.Dispose()
                db1.Close()
                db1.Dispose()
                bOK = False
                Exit Try
            End If ' not update
            ' Any older BLANK.VDB5 is deleted because the File.Copy after the Try does not
            ' overwrite an existing file.
            If IO.File.Exists(SysVar.iDataFilePath.ToString() & "BLANK.VDB5") Then
                IO.File.Delete(SysVar.iDataFilePath.ToString() & "BLANK.VDB5")
            End If
            tbl1.Close()
            tbl1.Dispose()

            Cursor.Current = Cursors.WaitCursor
            Dim frmMyStatus As New frmStatus
            frmMyStatus.Show("Upgrading Data File.... Please wait.....")

            ' The transfer list is cleared first so that only these 41 tables are exported; nFile
            ' is reused here as the loop index.
            db1.ClearXmlTransferList()
            For nFile = 1 To 41
                db1.AddToXmlTransferList(aFile(nFile).ToString)
            Next
            db1.ExportXml(SysVar.iDataFilePath & cXMLFile.ToString, VistaDB.DDA.VistaDBXmlWriteMode.All)
            db1.Close()

            bOK = True
            frmMyStatus.Dispose()
            frmMyStatus = Nothing
            Cursor.Current = Cursors.Default
        Catch exp_ As VistaDB.Diagnostic.VistaDBException
            bOK = False
            MsgBox("CANNOT Open Database. Database locked by Another User. " & exp_.Message, MsgBoxStyle.Critical, "System Data File Access")
        End Try
        db1 = Nothing
        ' The empty template from the program folder is copied into the data folder only after a
        ' successful export, where ImportToNewStruXML opens it.
        If bOK Then
            IO.File.Copy(Application.StartupPath + "\" + "BLANK.VDB5", SysVar.iDataFilePath.ToString() & "BLANK.VDB5")
        End If
        cXMLFile = Nothing
        Return bOK
    End Function

    ''' <summary>
    ''' Loads the exported XML rows into BLANK.VDB5, which holds the new structure, then replaces
    ''' the data file with it and removes BLANK.VDB5. If the open or import fails, the message is
    ''' shown and the data file is left as it was.
    ''' </summary>
    Private Sub ImportToNewStruXML()
        Dim frmMyStatus As New frmStatus
        frmMyStatus.Show("Upgrading Data File.... Please wait.....")
        ' The XML name is derived the same way as in CreateTransferXML, so the import reads the
        ' file that the export wrote.
        Dim cXMLFile As String = SysVar.iDataFileName.ToString
        Dim db1 As VistaDB.DDA.IVistaDBDatabase
        Dim nFile As Integer = 0
        nFile = InStr(cXMLFile.ToString, ".", CompareMethod.Binary)
        If nFile > 0 Then
            cXMLFile = Mid(cXMLFile.ToString, 1, nFile - 1) & ".XML"
        Else
            cXMLFile = cXMLFile.ToString & ".XML"
        End If
        Try
            db1 = VistaDB.DDA.VistaDBEngine.Connections.OpenDDA().OpenDatabase(SysVar.iDataFilePath.ToString() & "BLANK.VDB5", VistaDB.VistaDBDatabaseOpenMode.NonexclusiveReadWrite, Nothing)

            db1.ClearXmlTransferList()
            For nFile = 1 To 41
                db1.AddToXmlTransferList(aFile(nFile).ToString)
            Next
            ' DataOnly keeps the template's table definitions and loads only the rows from the
            ' XML.
            db1.ImportXml(SysVar.iDataFilePath & cXMLFile.ToString,
                           VistaDB.DDA.VistaDBXmlReadMode.DataOnly, True)
            db1.Close()
        Catch exp_ As VistaDB.Diagnostic.VistaDBException
            MsgBox("CANNOT Open Database. Database locked by Another User." & exp_.Message, MsgBoxStyle.Critical, "System Data File Access")
            frmMyStatus.Dispose()
            Exit Sub
        End Try
        db1 = Nothing
        cXMLFile = Nothing
        ' The old data file is deleted first because File.Copy does not overwrite. After the copy
        ' the template is removed, so the next CreateTransferXML starts from a fresh one.
        If IO.File.Exists(SysVar.iDataFilePath.ToString.Trim & SysVar.iDataFileName.ToString()) Then
            IO.File.Delete(SysVar.iDataFilePath.ToString.Trim & SysVar.iDataFileName.ToString())
        End If

        IO.File.Copy(SysVar.iDataFilePath.ToString() & "BLANK.VDB5", SysVar.iDataFilePath.ToString() & SysVar.iDataFileName.ToString())
        IO.File.Delete(SysVar.iDataFilePath.ToString.Trim & "BLANK.VDB5")

        ' Forces a full collection and waits for finalizers before the upgraded file is opened
        ' again by the caller.
        GC.Collect(2, GCCollectionMode.Forced)
        GC.WaitForPendingFinalizers()

        frmMyStatus.Dispose()
        frmMyStatus = Nothing
    End Sub

    ''' <summary>
    ''' Runs set-based SQL on the open data file to rebuild invoice totals and clear hourly pay
    ''' flags, then records step 2. Statement order matters. SUBTOT and OTHERCHARGES are zeroed
    ''' first, so with TOTAL 113, GSTTOT 13 and FSAMT 0, AMOUNT becomes 113 - (13 + 0 + 0) = 100 and
    ''' SUBTOT then becomes 100 + 0 = 100.
    ''' </summary>
    Private Sub UpdateInvoiceFields()
        Cursor.Current = Cursors.WaitCursor
        Dim cnUp As VistaDBConnection
        Dim daUp As VistaDBDataAdapter

        Try
            cnUp = New VistaDBConnection
            cnUp.ConnectionString = DBFOpen.ConStr("W")
            cnUp.Open()

            daUp = New VistaDBDataAdapter
            ' The adapter only holds the command; ExecuteNonQuery runs it at once on cnUp, and
            ' each statement gets a new adapter.
            daUp.UpdateCommand = New VistaDBCommand("UPDATE INVOICE SET SUBTOT = 0, OTHERCHARGES = 0", cnUp)
            daUp.UpdateCommand.ExecuteNonQuery()

            daUp = New VistaDBDataAdapter
            daUp.UpdateCommand = New VistaDBCommand("UPDATE DRAMT SET PAYHOURLY = False", cnUp)
            daUp.UpdateCommand.ExecuteNonQuery()

            daUp = New VistaDBDataAdapter
            daUp.UpdateCommand = New VistaDBCommand("UPDATE INVOICE SET AMOUNT = (TOTAL - (GSTTOT + FSAMT + OTHERCHARGES))", cnUp)
            daUp.UpdateCommand.ExecuteNonQuery()

            daUp = New VistaDBDataAdapter
            daUp.UpdateCommand = New VistaDBCommand("UPDATE INVOICE SET SUBTOT = AMOUNT + OTHERCHARGES", cnUp)
            daUp.UpdateCommand.ExecuteNonQuery()

            daUp = New VistaDBDataAdapter
            ' Every posted invoice is flagged EDI; unposted rows keep their EDI value.
            daUp.UpdateCommand = New VistaDBCommand("UPDATE INVOICE SET EDI = True WHERE POSTED = True", cnUp)
            daUp.UpdateCommand.ExecuteNonQuery()

            daUp = New VistaDBDataAdapter
            daUp.UpdateCommand = New VistaDBCommand("UPDATE INVDET SET SUBTOT = 0, OTHERCHARGES = 0", cnUp)
            daUp.UpdateCommand.ExecuteNonQuery()

            daUp = New VistaDBDataAdapter
            daUp.UpdateCommand = New VistaDBCommand("UPDATE INVDET SET SUBTOT = (AMOUNT + OTHERCHARGES)", cnUp)
            daUp.UpdateCommand.ExecuteNonQuery()

            daUp = New VistaDBDataAdapter
            ' This statement runs last, so a failure in any earlier one leaves SYSUPDATE below 2.
            daUp.UpdateCommand = New VistaDBCommand("UPDATE SYSVALUE SET SYSUPDATE = 2", cnUp)
            daUp.UpdateCommand.ExecuteNonQuery()


            cnUp.Close()
            daUp.Dispose()
            cnUp.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Database Connection - SQL Error")
        End Try
        GC.Collect()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Sets CURRENCY to CDN on every row of twelve tables, with no WHERE clause, then records step
    ''' 1. An exception stops the remaining statements and is only shown in a message.
    ''' </summary>
    Private Sub UpdateNewFieldsData()
        Dim cnUp As VistaDBConnection
        Dim daUp As VistaDBDataAdapter

        Try
            cnUp = New VistaDBConnection
            cnUp.ConnectionString = DBFOpen.ConStr("W")
            cnUp.Open()

            daUp = New VistaDBDataAdapter
            daUp.UpdateCommand = New VistaDBCommand("UPDATE CASH SET CURRENCY = 'CDN'", cnUp)
            daUp.UpdateCommand.ExecuteNonQuery()

            daUp = New VistaDBDataAdapter
            daUp.UpdateCommand = New VistaDBCommand("UPDATE CUSTOMER SET CURRENCY = 'CDN'", cnUp)
            daUp.UpdateCommand.ExecuteNonQuery()

            daUp = New VistaDBDataAdapter
            daUp.UpdateCommand = New VistaDBCommand("UPDATE DRPAY SET CURRENCY = 'CDN'", cnUp)
            daUp.UpdateCommand.ExecuteNonQuery()

            daUp = New VistaDBDataAdapter
            daUp.UpdateCommand = New VistaDBCommand("UPDATE DRAMT SET CURRENCY = 'CDN'", cnUp)
            daUp.UpdateCommand.ExecuteNonQuery()

            daUp = New VistaDBDataAdapter
            daUp.UpdateCommand = New VistaDBCommand("UPDATE DRPAYHEAD SET CURRENCY = 'CDN'", cnUp)
            daUp.UpdateCommand.ExecuteNonQuery()

            daUp = New VistaDBDataAdapter
            daUp.UpdateCommand = New VistaDBCommand("UPDATE HOURLY SET CURRENCY = 'CDN'", cnUp)
            daUp.UpdateCommand.ExecuteNonQuery()

            daUp = New VistaDBDataAdapter
            daUp.UpdateCommand = New VistaDBCommand("UPDATE INVDET SET CURRENCY = 'CDN'", cnUp)
            daUp.UpdateCommand.ExecuteNonQuery()

            daUp = New VistaDBDataAdapter
            daUp.UpdateCommand = New VistaDBCommand("UPDATE INVOICE SET CURRENCY = 'CDN'", cnUp)
            daUp.UpdateCommand.ExecuteNonQuery()

            daUp = New VistaDBDataAdapter
            daUp.UpdateCommand = New VistaDBCommand("UPDATE JOBNO SET CURRENCY = 'CDN'", cnUp)
            daUp.UpdateCommand.ExecuteNonQuery()

            daUp = New VistaDBDataAdapter
            daUp.UpdateCommand = New VistaDBCommand("UPDATE OFFSET SET CURRENCY = 'CDN'", cnUp)
            daUp.UpdateCommand.ExecuteNonQuery()

            daUp = New VistaDBDataAdapter
            daUp.UpdateCommand = New VistaDBCommand("UPDATE TRANS SET CURRENCY = 'CDN'", cnUp)
            daUp.UpdateCommand.ExecuteNonQuery()

            daUp = New VistaDBDataAdapter
            daUp.UpdateCommand = New VistaDBCommand("UPDATE SYSVALUE SET CURRENCY = 'CDN'", cnUp)
            daUp.UpdateCommand.ExecuteNonQuery()

            daUp = New VistaDBDataAdapter
            ' Written last, so step 1 is recorded only when all the currency updates ran without
            ' an exception.
            daUp.UpdateCommand = New VistaDBCommand("UPDATE SYSVALUE SET SYSUPDATE = 1", cnUp)
            daUp.UpdateCommand.ExecuteNonQuery()


            cnUp.Close()
            daUp.Dispose()
            cnUp.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Database Connection - SQL Error")
        End Try
        cnUp = Nothing
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Walks six tables record by record through the shared SysVar tables. It clears invoice
    ''' bad-debt flags and reformats container and bill numbers. For each job it copies DropDate
    ''' into CutOffDate and recomputes Dispatched. Then it records step 3 and sets nUpdate to 3 so
    ''' UpdateOptions moves on to UpdateSectThree.
    ''' </summary>
    Private Sub UpdateSectTwo()
        Dim frmMyStatus As New frmStatus
        frmMyStatus.Show("Upgrading Data File.... Please wait.....")
        ' If the shared tables cannot be opened, nothing changes and nUpdate keeps its value, so
        ' the chain in UpdateOptions goes no further.
        If DBFOpen.OpenAllDbf Then
            Dim cJobNo As String = ""
            SysVar.TInvoiceTable.ActiveIndex = "INVOICE_INVOICE"
            SysVar.TInvoiceTable.First()
            Do While SysVar.TInvoiceTable.EndOfTable = False
                ' A record that LockRecord cannot lock is skipped and keeps its old values, but
                ' the walk still moves on to the next one.
                If DBFOpen.LockRecord(SysVar.TInvoiceTable, "Invoice record") Then
                    SysVar.TInvoiceTable.PutBoolean("BadDebt", False)
                    SysVar.TInvoiceTable.Post()
                    SysVar.TInvoiceTable.Unlock(SysVar.TInvoiceTable.CurrentRow.RowId)
                End If
                SysVar.TInvoiceTable.Next()
            Loop

            SysVar.TDrAmtTable.ActiveIndex = "DRAMT_JOBNO"
            SysVar.TDrAmtTable.First()
            Do While SysVar.TDrAmtTable.EndOfTable = False
                If DBFOpen.LockRecord(SysVar.TDrAmtTable, "Driver/Owner Dispatch record") Then
                    cJobNo = DBFOpen.GetStrData(SysVar.TDrAmtTable, "JobNo").ToString.Trim
                    SysVar.TDrAmtTable.PutBoolean("PayHourly", False)
                    cJobNo = DBFOpen.GetStrData(SysVar.TDrAmtTable, "Container").ToString
                    ' Container fields are limited to 20 characters here and in the next two
                    ' tables; invoice detail fields below use 25.
                    SysVar.TDrAmtTable.PutString("Container", SplitContNumber(cJobNo.ToString, 20).ToString)
                    cJobNo = DBFOpen.GetStrData(SysVar.TDrAmtTable, "Container2").ToString
                    SysVar.TDrAmtTable.PutString("Container2", SplitContNumber(cJobNo.ToString, 20).ToString)
                    SysVar.TDrAmtTable.Post()
                    SysVar.TDrAmtTable.Unlock(SysVar.TDrAmtTable.CurrentRow.RowId)
                End If
                SysVar.TDrAmtTable.Next()
            Loop

            SysVar.THDetTable.ActiveIndex = "HDET_JOBNO"
            SysVar.THDetTable.First()
            Do While SysVar.THDetTable.EndOfTable = False
                If DBFOpen.LockRecord(SysVar.THDetTable, "Hourly Pay record") Then
                    cJobNo = DBFOpen.GetStrData(SysVar.THDetTable, "Container").ToString
                    SysVar.THDetTable.PutString("Container", SplitContNumber(cJobNo.ToString, 20).ToString)
                    cJobNo = DBFOpen.GetStrData(SysVar.THDetTable, "Container2").ToString
                    SysVar.THDetTable.PutString("Container2", SplitContNumber(cJobNo.ToString, 20).ToString)
                    SysVar.THDetTable.Post()
                    SysVar.THDetTable.Unlock(SysVar.THDetTable.CurrentRow.RowId)
                End If
                SysVar.THDetTable.Next()
            Loop

            SysVar.TJobDetTable.ActiveIndex = "JOBDET_JOBNO"
            SysVar.TJobDetTable.First()
            Do While SysVar.TJobDetTable.EndOfTable = False
                If DBFOpen.LockRecord(SysVar.TJobDetTable, "Job Detail record") Then
                    cJobNo = DBFOpen.GetStrData(SysVar.TJobDetTable, "Container").ToString
                    SysVar.TJobDetTable.PutString("Container", SplitContNumber(cJobNo.ToString, 20).ToString)
                    cJobNo = DBFOpen.GetStrData(SysVar.TJobDetTable, "Container2").ToString
                    SysVar.TJobDetTable.PutString("Container2", SplitContNumber(cJobNo.ToString, 20).ToString)
                    SysVar.TJobDetTable.Post()
                    SysVar.TJobDetTable.Unlock(SysVar.TJobDetTable.CurrentRow.RowId)
                End If
                SysVar.TJobDetTable.Next()
            Loop

            SysVar.TJobNoTable.ActiveIndex = "JOBNO_JOBNO"
            SysVar.TJobNoTable.First()
            Do While SysVar.TJobNoTable.EndOfTable = False
                If DBFOpen.LockRecord(SysVar.TJobNoTable, "Job record") Then
                    cJobNo = DBFOpen.GetStrData(SysVar.TJobNoTable, "Container").ToString
                    SysVar.TJobNoTable.PutString("Container", SplitContNumber(cJobNo.ToString, 20).ToString)
                    cJobNo = DBFOpen.GetStrData(SysVar.TJobNoTable, "Container2").ToString
                    SysVar.TJobNoTable.PutString("Container2", SplitContNumber(cJobNo.ToString, 20).ToString)
                    ' CutOffDate takes DropDate only when DropDate is set, otherwise it keeps its
                    ' old value.
                    If Not SysVar.TJobNoTable.Get("DropDate").IsNull Then
                        SysVar.TJobNoTable.PutDateTime("CutOffDate", CDate(SysVar.TJobNoTable.Get("DropDate").Value))
                    End If
                    SysVar.TJobNoTable.PutBoolean("Dispatched", False)
                    ' The job number is padded to 10 characters to match the DRAMT_JOBNO key, and
                    ' any DRAMT row for the job marks it Dispatched.
                    cJobNo = DBFOpen.GetStrData(SysVar.TJobNoTable, "JobNo").ToString.Trim
                    cJobNo = SysFunc.FillInSpace(cJobNo.ToString, 10)
                    If SysVar.TDrAmtTable.Find("JOBNO:" & SysFunc.PrepareStr(cJobNo.ToString), "DRAMT_JOBNO", False, False) Then
                        SysVar.TJobNoTable.PutBoolean("Dispatched", True)
                    End If
                    SysVar.TJobNoTable.Post()
                    SysVar.TJobNoTable.Unlock(SysVar.TJobNoTable.CurrentRow.RowId)
                End If
                SysVar.TJobNoTable.Next()
            Loop

            SysVar.TInvDetTable.ActiveIndex = "INVDET_INVOICE"
            SysVar.TInvDetTable.First()
            Do While SysVar.TInvDetTable.EndOfTable = False
                If DBFOpen.LockRecord(SysVar.TInvDetTable, "Invoice Detail record") Then
                    cJobNo = DBFOpen.GetStrData(SysVar.TInvDetTable, "BolNumber").ToString
                    SysVar.TInvDetTable.PutString("BolNumber", SplitContNumber(cJobNo.ToString, 25).ToString)
                    cJobNo = DBFOpen.GetStrData(SysVar.TInvDetTable, "Container2").ToString
                    SysVar.TInvDetTable.PutString("Container2", SplitContNumber(cJobNo.ToString, 25).ToString)
                    SysVar.TInvDetTable.Post()
                    SysVar.TInvDetTable.Unlock(SysVar.TInvDetTable.CurrentRow.RowId)
                End If
                SysVar.TInvDetTable.Next()
            Loop

            ' SysUpdate becomes 3 only if the settings record can be locked, but nUpdate is set to
            ' 3 either way.
            SysVar.TSysValueTable.First()
            If DBFOpen.LockRecord(SysVar.TSysValueTable, "Systems Default record") Then
                SysVar.TSysValueTable.PutInt64("SysUpdate", 3)
                SysVar.TSysValueTable.Post()
                SysVar.TSysValueTable.Unlock(SysVar.TSysValueTable.CurrentRow.RowId)
            End If
            nUpdate = 3
            cJobNo = Nothing
            DBFOpen.CloseAllFiles()
        End If
        frmMyStatus.Dispose()
        frmMyStatus = Nothing
    End Sub

    ''' <summary>
    ''' Recomputes each invoice's outstanding balance, last pay date and PAID or DUE status from its
    ''' TRANS rows, then records step 4 and sets nUpdate to 4.
    ''' </summary>
    Private Sub UpdateSectThree()
        Dim frmMyStatus As New frmStatus
        frmMyStatus.Show("Upgrading Data File.... Please wait.....")
        If DBFOpen.OpenAllDbf Then
            Dim dBalAmt As Double = 0
            Dim nTrId As Long = 0
            Dim bfound As Boolean = False
            Dim bPFound As Boolean = False
            Dim dPaydate As Date = Now.Date
            SysVar.TInvoiceTable.ActiveIndex = "INVOICE_INVOICE"
            SysVar.TInvoiceTable.First()
            Do While SysVar.TInvoiceTable.EndOfTable = False
                bfound = False : bPFound = False : dBalAmt = 0 : dPaydate = Now.Date
                nTrId = DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "Invoice")

                SysVar.TTransTable.ActiveIndex = "TRANS_INVOICE"
                ' TRANS_INVOICE groups an invoice's transactions together, so the walk goes on
                ' from the found row while the Invoice value still matches.
                If SysVar.TTransTable.Find("INVOICE:" & nTrId, "TRANS_INVOICE", False, False) Then
                    bfound = True
                    Do While DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice") = nTrId And SysVar.TTransTable.EndOfTable = False
                        ' Rows of type D reduce the balance; every other type adds its Total. The
                        ' running sum is rounded to cents after each row.
                        If DBFOpen.GetStrData(SysVar.TTransTable, "TransType").ToString = "D" Then
                            dBalAmt = dBalAmt - DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                        Else
                            dBalAmt = dBalAmt + DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")

                            If DBFOpen.GetStrData(SysVar.TTransTable, "TransType").ToString <> "I" Then
                                If Not SysVar.TTransTable.Get("TransDate").IsNull() Then
                                    dPaydate = CDate(SysVar.TTransTable.Get("TransDate").Value)
                                    bPFound = True
                                End If
                            End If
                        End If
                        dBalAmt = Math.Round(dBalAmt, 2)
                        SysVar.TTransTable.Next()
                    Loop
                End If

                If DBFOpen.LockRecord(SysVar.TInvoiceTable, "Invoice record") Then
                    ' Small remainders count as settled: 0.03 or -0.80 become 0 and PAID, while
                    ' 0.06 stays DUE with OutStand 0.06, and -1.50 stays DUE with OutStand -1.50.
                    If dBalAmt <= 0.05 And dBalAmt >= -1.0 Then
                        dBalAmt = 0
                    End If
                    If bfound Then
                        SysVar.TInvoiceTable.PutDouble("OutStand", dBalAmt)
                        If bPFound Then SysVar.TInvoiceTable.PutDateTime("PayDate", dPaydate.Date)
                        If dBalAmt = 0 Then
                            SysVar.TInvoiceTable.PutString("InvStatus", "PAID")
                        Else
                            SysVar.TInvoiceTable.PutString("InvStatus", "DUE")
                        End If
                    Else
                        ' An invoice with no TRANS rows gets OutStand 0 but status DUE, and its
                        ' PayDate is not touched.
                        SysVar.TInvoiceTable.PutDouble("OutStand", 0.0)
                        SysVar.TInvoiceTable.PutString("InvStatus", "DUE")
                    End If
                    SysVar.TInvoiceTable.Post()
                    SysVar.TInvoiceTable.Unlock(SysVar.TInvoiceTable.CurrentRow.RowId)
                End If
                SysVar.TInvoiceTable.Next()
            Loop

            SysVar.TSysValueTable.First()
            If DBFOpen.LockRecord(SysVar.TSysValueTable, "Systems Default record") Then
                SysVar.TSysValueTable.PutInt64("SysUpdate", 4)
                SysVar.TSysValueTable.Post()
                SysVar.TSysValueTable.Unlock(SysVar.TSysValueTable.CurrentRow.RowId)
            End If
            nUpdate = 4
            dBalAmt = 0
            nTrId = Nothing
            bfound = False
            bPFound = Nothing
            dPaydate = Nothing
            DBFOpen.CloseAllFiles()

        End If
        frmMyStatus.Dispose()
        frmMyStatus = Nothing

    End Sub

    ''' <summary>
    ''' Normalizes a container or bill number: if the trimmed text is longer than 4 characters, a
    ''' space goes after the first four. The result is then upper-cased and cut to nLen. For
    ''' example, abcu1234567 gives ABCU 1234567. Running it again on that result gives the same
    ''' text, because the part after the first four characters is trimmed before the space is added.
    ''' </summary>
    Private Function SplitContNumber(ByVal cNum As String, ByVal nLen As Integer) As String
        Dim cNewNum As String = cNum.ToString
        If cNum.ToString.Trim.Length > 4 Then
            cNewNum = Mid(cNum, 1, 4) & " " & Mid(cNum, 5).ToString.Trim
        End If
        cNewNum = cNewNum.ToString.Trim.ToUpper

        ' Cutting happens after the space is inserted, so the space counts toward nLen.
        If cNewNum.ToString.Length > nLen Then
            cNewNum = Mid(cNewNum.ToString, 1, nLen).ToString
        End If

        Return cNewNum.ToString.Trim
    End Function

    ''' <summary>
    ''' Marks each job Complete and Dispatched, records step 6, then adds any missing cell-provider
    ''' rows and sets nUpdate to 6.
    ''' </summary>
    Private Sub UpdateSectFour()
        Dim frmMyStatus As New frmStatus
        frmMyStatus.Show("Upgrading Data File.... Please wait.....")

        If DBFOpen.OpenAllDbf Then
            Dim bFound As Boolean = False
            Dim bDispatched As Boolean = False
            Dim cJobNo As String = ""
            SysVar.TJobNoTable.ActiveIndex = "JOBNO_JOBNO"
            SysVar.TJobNoTable.First()
            Do While SysVar.TJobNoTable.EndOfTable = False
                bFound = False
                If DBFOpen.GetInt64Data(SysVar.TJobNoTable, "Invoice") > 0 Then
                    bFound = True
                End If

                ' A job without an invoice is Complete when it has a return dock and a DropDate
                ' more than two days ago. With today the 10th, a drop on the 7th qualifies, since
                ' it is before the 8th, but a drop on the 8th does not.
                If Not bFound Then
                    If Not SysVar.TJobNoTable.Get("DropDate").IsNull Then
                        If SysVar.TJobNoTable.Get("DropDate").Value < DateAdd(DateInterval.Day, -2, Now.Date) Then
                            If DBFOpen.GetStrData(SysVar.TJobNoTable, "ReturnDock").ToString.Trim.Length > 0 Then
                                bFound = True
                            End If
                        End If
                    End If
                End If

                cJobNo = DBFOpen.GetStrData(SysVar.TJobNoTable, "JobNo").ToString
                cJobNo = cJobNo.ToString.Trim

                ' Short job numbers are padded to 10 characters for the DRAMT_JOBNO lookup, as in
                ' UpdateSectTwo.
                If cJobNo.ToString.Length < 10 Then
                    cJobNo = SysFunc.FillInSpace(cJobNo.ToString, 10)
                End If
                bDispatched = False
                If SysVar.TDrAmtTable.Find("JOBNO:" & SysFunc.PrepareStr(cJobNo.ToString), "DRAMT_JOBNO", False, False) Then
                    bDispatched = True
                End If
                If DBFOpen.LockRecord(SysVar.TJobNoTable, "Job record") Then
                    SysVar.TJobNoTable.PutBoolean("Complete", bFound)
                    SysVar.TJobNoTable.PutBoolean("Dispatched", bDispatched)
                    SysVar.TJobNoTable.Post()
                    SysVar.TJobNoTable.Unlock(SysVar.TJobNoTable.CurrentRow.RowId)
                End If
                SysVar.TJobNoTable.Next()
            Loop

            SysVar.TSysValueTable.First()
            If DBFOpen.LockRecord(SysVar.TSysValueTable, "Systems Default record") Then
                ' SysUpdate 6 is written before the provider rows are added.
                SysVar.TSysValueTable.PutInt64("SysUpdate", 6)
                SysVar.TSysValueTable.Post()
                SysVar.TSysValueTable.Unlock(SysVar.TSysValueTable.CurrentRow.RowId)
            End If

            ' Ten provider names with their SMTP address suffixes in slots 1 to 10; row 0 and
            ' column 0 stay empty.
            Dim aArray(10, 2) As String
            aArray(1, 1) = "TELUS" : aArray(1, 2) = "@msg.telus.com"
            aArray(2, 1) = "BELL" : aArray(2, 2) = "@txt.bell.ca"
            aArray(3, 1) = "ROGERS" : aArray(3, 2) = "@pcs.rogers.com"
            aArray(4, 1) = "FIDO" : aArray(4, 2) = "@fido.ca"
            aArray(5, 1) = "VIRGIN" : aArray(5, 2) = "@vmobile.ca"
            aArray(6, 1) = "KOODO" : aArray(6, 2) = "@msg.koodomobile.com"
            aArray(7, 1) = "SOLO" : aArray(7, 2) = "@txt.bellmobility.ca"
            aArray(8, 1) = "CHATR" : aArray(8, 2) = "@pcs.rogers.com"
            aArray(9, 1) = "MOBILICITY" : aArray(9, 2) = "@mms.mobilicity.net"
            aArray(10, 1) = "WIND" : aArray(10, 2) = "@txt.windmobile.ca"

            Dim nC As Integer = 1

            For nC = 1 To 10
                ' Names are padded to 20 characters only for the index lookup and are stored
                ' trimmed. Only providers not found are inserted, so running this step again adds
                ' no duplicates.
                aArray(nC, 1) = SysFunc.FillInSpace(aArray(nC, 1).ToString, 20)
                If Not SysVar.TCellProvTable.Find("CELLPROVIDER:" & SysFunc.PrepareStr(aArray(nC, 1).ToString), "CELLPROV_CELLPROVIDER", False, False) Then
                    SysVar.TCellProvTable.Insert()
                    SysVar.TCellProvTable.PutString("CellProvider", aArray(nC, 1).ToString.Trim)
                    SysVar.TCellProvTable.PutString("Company", aArray(nC, 1).ToString.Trim)
                    SysVar.TCellProvTable.PutString("ATSmtp", aArray(nC, 2).ToString.Trim)
                    SysVar.TCellProvTable.Post()
                    SysVar.TCellProvTable.Unlock(SysVar.TCellProvTable.CurrentRow.RowId)
                End If
            Next
            nUpdate = 6
            nC = Nothing
            aArray = Nothing
            bDispatched = Nothing
            bFound = Nothing
            cJobNo = Nothing
            DBFOpen.CloseAllFiles()
        End If

        frmMyStatus.Dispose()
        frmMyStatus = Nothing

    End Sub

    ''' <summary>
    ''' Records step 8 and sets ApptChg to 50 on the first settings row. The caller must have opened
    ''' the shared tables, and nothing changes if the lock fails.
    ''' </summary>
    Private Sub UpdateSysValUpdateAppt()
        SysVar.TSysValueTable.First()
        If DBFOpen.LockRecord(SysVar.TSysValueTable, "Systems Default record") Then
            SysVar.TSysValueTable.PutInt64("SysUpdate", 8)
            SysVar.TSysValueTable.PutDouble("ApptChg", 50)
            SysVar.TSysValueTable.Post()
            SysVar.TSysValueTable.Unlock(SysVar.TSysValueTable.CurrentRow.RowId)
        End If
    End Sub


    Private Sub UpdatePostDateField()
        Dim frmMyStatus As New frmStatus

        frmMyStatus.Show("Upgrading Data File.... Please wait.....")
        Dim nInvId As Long = 0
        Dim nTrId As Long = 0
        Dim dTransDate As Date = Now.Date
        Dim dPostDate As Date = Now.Date
        SysVar.TTransTable.ActiveIndex = "TRANS_INVOICE"
        SysVar.TTransTable.First()
        Do While SysVar.TTransTable.EndOfTable = False
            nInvId = DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice")
            nTrId = DBFOpen.GetInt64Data(SysVar.TTransTable, "TransNo")
            ' Both dates start at today, so a row with no TransDate gets today in both fields
            ' unless its invoice date applies.
            dPostDate = Now.Date : dTransDate = Now.Date
            If Not SysVar.TTransTable.Get("TransDate").IsNull Then
                dTransDate = SysVar.TTransTable.Get("TransDate").Value
                dPostDate = SysVar.TTransTable.Get("TransDate").Value
            End If
            If DBFOpen.GetStrData(SysVar.TTransTable, "TransType").ToString.Trim = "I" Then
                If SysVar.TInvoiceTable.Find("INVOICE:" & nInvId, "INVOICE_INVOICE", False, False) Then
                    If Not SysVar.TInvoiceTable.Get("InvDate").IsNull Then
                        dTransDate = SysVar.TInvoiceTable.Get("InvDate").Value
                    End If
                End If
            End If


            If DBFOpen.LockRecord(SysVar.TTransTable, "Transaction Record") Then
                SysVar.TTransTable.PutDateTime("PostDate", dPostDate.Date)
                SysVar.TTransTable.PutDateTime("TransDate", dTransDate.Date)
                SysVar.TTransTable.Post()
                SysVar.TTransTable.Unlock(SysVar.TTransTable.CurrentRow.RowId)
            End If

            SysVar.TOffSetTable.ActiveIndex = "OFFSET_TRANSNO"
            ' OFFSET_TRANSNO keeps a transaction's offset rows together, so the loop updates each
            ' following row while Transno still matches.
            If SysVar.TOffSetTable.Find("TRANSNO:" & nTrId, "OFFSET_TRANSNO", False, False) Then
                Do While nTrId = DBFOpen.GetInt64Data(SysVar.TOffSetTable, "Transno") And SysVar.TOffSetTable.EndOfTable = False
                    If DBFOpen.LockRecord(SysVar.TOffSetTable, "Transaction Record") Then
                        SysVar.TOffSetTable.PutDateTime("TransDate", dTransDate.Date)
                        SysVar.TOffSetTable.Post()
                        SysVar.TOffSetTable.Unlock(SysVar.TOffSetTable.CurrentRow.RowId)
                    End If
                    SysVar.TOffSetTable.Next()
                Loop
            End If

            SysVar.TTransTable.Next()
        Loop
        SysVar.TSysValueTable.First()
        If DBFOpen.LockRecord(SysVar.TSysValueTable, "Systems Default record") Then
            SysVar.TSysValueTable.PutInt64("SysUpdate", 9)
            SysVar.TSysValueTable.Post()
            SysVar.TSysValueTable.Unlock(SysVar.TSysValueTable.CurrentRow.RowId)
        End If
        ' Setting nUpdate to 9 lets UpdateOptions go on to block 9 in the same call.
        nUpdate = 9

        nInvId = Nothing : nTrId = Nothing : dTransDate = Nothing : dPostDate = Nothing
        frmMyStatus.Dispose()
        frmMyStatus = Nothing
    End Sub

    ''' <summary>
    ''' Writes nNum as SysUpdate on the first settings row. The shared tables must already be open,
    ''' and nothing is written if the lock fails.
    ''' </summary>
    Private Sub UpdateSysValUpdateNum(ByVal nNum As Long)
        SysVar.TSysValueTable.First()
        If DBFOpen.LockRecord(SysVar.TSysValueTable, "Systems Default record") Then
            SysVar.TSysValueTable.PutInt64("SysUpdate", nNum)
            SysVar.TSysValueTable.Post()
            SysVar.TSysValueTable.Unlock(SysVar.TSysValueTable.CurrentRow.RowId)
        End If
    End Sub


End Class
