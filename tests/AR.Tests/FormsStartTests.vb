Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

''' <summary>
''' The start-up, system, jobs and dispatch forms, each through the job it does for its caller.
''' </summary>
Public Class FormsStartTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of this class for each fact, so every test starts from the set
    ''' that TestHelp.OpenNewSet prepares and from a newly opened read connection.
    ''' </summary>
    Public Sub New()
        TestHelp.OpenNewSet()
        ' The read connection, as FrmMain opens it after the log in (closed first, as FrmMain does).
        SysVar.TCon.Close()
        ' ReturnConn is handed the closed connection and "R", and its result replaces SysVar.TCon.
        ' The grids of the forms under test read through that connection, and Dispose closes it
        ' again.
        SysVar.TCon = DBFOpen.ReturnConn(SysVar.TCon, "R")
    End Sub

    ''' <summary>
    ''' Runs after each fact and undoes the constructor in reverse order: first the read connection,
    ''' then the set.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        SysVar.TCon.Close()
        TestHelp.CloseSet()
    End Sub

    ''' <summary>
    ''' With searchAllChildren set to True, Find also reaches controls inside panels and group
    ''' boxes. Indexing (0) throws when no control has that name, so a renamed control fails the
    ''' test instead of passing silently.
    ''' </summary>
    Private Shared Function Ctl(Of T As Control)(ByVal f As Form, ByVal cName As String) As T
        Return CType(f.Controls.Find(cName, True)(0), T)
    End Function

    Private Shared Sub Click(ByVal f As Form, ByVal cName As String)
        ' The click runs inside TestHelp.Answer, the same wrapper the tests use wherever a click
        ' may bring up another window.
        TestHelp.Answer(Sub() Ctl(Of Button)(f, cName).PerformClick())
    End Sub

    ''' <summary>A job J1 for CUST1, not yet dispatched, with one move (driver D1) and one hourly line.</summary>
    Private Shared Sub AddJob()
        ' J2 is stored as already dispatched, so a list of jobs still to dispatch should show only
        ' J1. That is the single row ToDispatch_ReturnsThePickedJob expects.
        With SysVar.TJobNoTable
            .Insert() : .PutString("JobNo", "J1") : .PutInt64("Id", 1) : .PutString("Cust_Code", "CUST1")
            .PutBoolean("Complete", False) : .PutBoolean("Dispatched", False) : .PutInt64("Invoice", 0)
            .PutDateTime("CutOffDate", Today) : .Post()
            .Insert() : .PutString("JobNo", "J2") : .PutInt64("Id", 2) : .PutString("Cust_Code", "CUST2")
            .PutBoolean("Complete", False) : .PutBoolean("Dispatched", True) : .PutInt64("Invoice", 0)
            .PutDateTime("CutOffDate", Today) : .Post()
        End With
        ' DrAmtNum 5 is the value FrmJobDetail's grid must show in row 0, column 0. JobNo and
        ' DriverId tie this move to J1 and to the driver search on D1.
        With SysVar.TDrAmtTable
            .Insert() : .PutInt64("DrAmtNum", 5) : .PutString("JobNo", "J1") : .PutString("DriverId", "D1")
            .PutString("UnitNo", "T1") : .PutDateTime("DrDate", Today) : .PutString("InvType", "I") : .Post()
        End With
        ' HDetId 7 is what ViewHdet must show. HourlyId H1 links this line to the hourly record
        ' added next and to job J1.
        With SysVar.THDetTable
            .Insert() : .PutInt64("HDetId", 7) : .PutString("HourlyId", "H1") : .PutString("JobNo", "J1")
            .PutDateTime("DrDate", Today) : .Post()
        End With
        ' The header H1 carries the same driver and day as the detail line, so FrmHourly lists it
        ' with exactly one detail row.
        With SysVar.THourlyTable
            .Insert() : .PutString("HourlyId", "H1") : .PutString("Status", "OPEN") : .PutString("DriverId", "D1")
            .PutDateTime("DrDate", Today) : .Post()
        End With
    End Sub

    <Fact>
    Public Sub FrmPass_AcceptsAdminAndRefusesWrongPassword()
        ' Both globals are reset first, so the assertions can pass only if the login itself sets
        ' them.
        SysVar.iLoginSuccess = False
        SysVar.iUserId = ""
        Using f As New FrmPass
            f.Show()
            Ctl(Of TextBox)(f, "txtUserId").Text = "adminsys"
            Ctl(Of TextBox)(f, "txtPassword").Text = "WRONG"
            Click(f, "btnLogin")
            Assert.False(SysVar.iLoginSuccess)
            ' A second try on the same form, after the refused one, shows that a wrong password
            ' does not lock the dialog.
            Ctl(Of TextBox)(f, "txtPassword").Text = "adminsys"
            Click(f, "btnLogin")
            Assert.True(SysVar.iLoginSuccess)
            ' The id was typed in lower case; the form stores it upper case in SysVar.iUserId.
            Assert.Equal("ADMINSYS", SysVar.iUserId)
            Assert.Equal("ADMINISTRATOR", SysVar.iUserName)
            Assert.Equal(DialogResult.OK, f.DialogResult)
        End Using
    End Sub

    <Fact>
    Public Sub FrmUser_RightsReachScrAccess()
        Using f As New FrmUser
            f.Show()
            Assert.Equal("ADMINSYS", Ctl(Of TextBox)(f, "txtLoginId").Text)
            ' Group 8 (jobs): view only.
            Ctl(Of DataGridView)(f, "DgvRights").Rows(7).Cells(2).Value = False
            ' Row index 7 is zero-based, so the change lands on the eighth row, which answers to
            ' group 8 in ScrAccess below.
            Click(f, "btnSave")
        End Using
        Dim lWrite As Boolean = True
        ' lWrite starts True, so False can only come from ScrAccess refusing. The call runs
        ' through TestHelp.Answer because a refusal may bring up a window.
        TestHelp.Answer(Sub() lWrite = SysFunc.ScrAccess(8, "W"))
        Assert.False(lWrite)
        ' "WV" is still granted for group 8 with write removed, and group 1, left untouched, still
        ' has "W".
        Assert.True(SysFunc.ScrAccess(8, "WV"))
        Assert.True(SysFunc.ScrAccess(1, "W"))
    End Sub

    <Fact>
    Public Sub DataPath_PointsSysVarAtTheChosenFile()
        Dim cDir As String = SysVar.iDataFilePath
        ' Path.Txt in the user data folder is the file DataPath writes the chosen data file into.
        ' Its old content is saved so the Finally block can restore it, and Nothing marks that it
        ' did not exist before.
        Dim cPathTxt As String = SysFunc.ReturnUserDataPath() & "Path.Txt"
        Dim cOld As String = If(File.Exists(cPathTxt), File.ReadAllText(cPathTxt), Nothing)
        ' The copy gives DataPath a real second file in the same folder. File.Copy throws if
        ' OTHER.VDB5 is already there.
        File.Copy(cDir & "TEST.VDB5", cDir & "OTHER.VDB5")
        Try
            Using f As New DataPath
                f.Show()
                Ctl(Of TextBox)(f, "txtFile").Text = cDir & "OTHER.VDB5"
                Click(f, "btnSave")
                Assert.Equal(DialogResult.OK, f.DialogResult)
            End Using
            ' Saving splits the chosen full path into file name and folder. The folder stays as
            ' before because the copy sits beside TEST.VDB5.
            Assert.Equal("OTHER.VDB5", SysVar.iDataFileName)
            Assert.Equal(cDir, SysVar.iDataFilePath)
            Assert.Contains("OTHER.VDB5", File.ReadAllText(cPathTxt))
        Finally
            ' Puts Path.Txt back as it was, deleting it when it did not exist before, so later
            ' tests open the usual file.
            If cOld Is Nothing Then File.Delete(cPathTxt) Else File.WriteAllText(cPathTxt, cOld)
        End Try
    End Sub

    <Fact>
    Public Sub FrmAbout_ShowsTheAssemblyInfoWithoutError()
        ' lMsg turns True if any window comes up while the form is shown. A message here would
        ' mean building the about box failed.
        Dim lMsg As Boolean = False
        Using f As New frmAbout
            TestHelp.Answer(Sub() f.Show(),
                            Sub(m)
                                lMsg = True
                                m.Close()
                            End Sub)
            Assert.False(lMsg)
            Assert.Contains(New AssemblyInfo().Version, Ctl(Of Label)(f, "lblVersion").Text)
        End Using
    End Sub

    <Fact>
    Public Sub SysValue_SavesTheCompany()
        Using f As New SysValue
            f.Show()
            Ctl(Of TextBox)(f, "txtCompany").Text = "TEST CARTAGE"
            Click(f, "btnSave")
        End Using
        ' Save copies the company text into SysVar.iClientName as well as the stored settings.
        Assert.Equal("TEST CARTAGE", SysVar.iClientName)
    End Sub

    <Fact>
    Public Sub ChgPass_BlankNewPasswordKeepsTheStoredOne()
        Using f As New ChgPass
            f.Show()
            ' Only the current password is filled in; both new-password boxes stay blank.
            Ctl(Of TextBox)(f, "txtPassword").Text = "adminsys"
            Click(f, "btnLogin")
        End Using
        ' The search key is built as the LOGINID index expects: the id passed through FillInSpace
        ' with width 10, then PrepareStr. The stored password, trimmed, must still equal the old
        ' one.
        Assert.True(SysVar.TPasswdTable.Find("LOGINID:" & SysFunc.PrepareStr(SysFunc.FillInSpace("ADMINSYS", 10)), "LOGINID", False, False))
        Assert.Equal("ADMINSYS", DBFOpen.GetStrData(SysVar.TPasswdTable, "Password").ToString.Trim)
    End Sub

    ''' <summary>Re-index and Backup need the file alone; they say so and close when it cannot be
    ''' opened, and Backup refuses the data folder itself as the destination.</summary>
    <Fact>
    Public Sub ReIndexAndBackup_MissingFileOrDataFolder_AreRefusedWithAMessage()
        ' As the File menu does, the set is closed first.
        TestHelp.CloseSet()
        Dim aTitles As New List(Of String)
        ' Run shows f modally. Its Shown handler lets oAnswer work the screen and then closes it,
        ' so ShowDialog always returns. aTitles is cleared on each run, so each assert sees only
        ' that run's windows.
        Dim Run = Sub(f As Form, oAnswer As Action(Of Form))
                      aTitles.Clear()
                      ' A screen still up once shown is used (or else closed); messages are closed.
                      AddHandler f.Shown, Sub()
                                              If oAnswer IsNot Nothing Then oAnswer(f)
                                              f.Close()
                                          End Sub
                      ' Every window other than f is a message: its title is recorded and it is
                      ' closed. f itself is left to the Shown handler.
                      TestHelp.Answer(Sub() f.ShowDialog(), Sub(w)
                                                                If w Is f Then Exit Sub
                                                                aTitles.Add(w.Text)
                                                                w.Close()
                                                            End Sub)
                      ' A form shown with ShowDialog is not disposed when it closes, so Run
                      ' disposes it.
                      f.Dispose()
                  End Sub
        Dim cFile As String = SysVar.iDataFileName
        SysVar.iDataFileName = "MISSING.VDB5"
        Run(New ReIndex(False), Nothing)
        Assert.Contains("System Data File Access", aTitles)
        Run(New Backup, Nothing)
        Assert.Contains("System Data File Access", aTitles)
        SysVar.iDataFileName = cFile
        ' With the real file, Backup opens. Typing the data folder itself as the destination
        ' should draw the validation message instead of a backup.
        Run(New Backup, Sub(w)
                            Ctl(Of TextBox)(w, "txtPath").Text = SysVar.iDataFilePath
                            Ctl(Of Button)(w, "btnBackup").PerformClick()
                        End Sub)
        Assert.Contains("Folder and File Name Validation", aTitles)
    End Sub

    <Fact>
    Public Sub FrmFiscalDates_SetsThePostingPeriod()
        ' A day inside the period saved below.
        Dim dDay As New Date(2031, 3, 15)
        Using f As New FrmFiscalDates
            f.Show()
            Ctl(Of C1.Win.C1Input.C1DateEdit)(f, "C1DFiscalStart").Value = New Date(2031, 3, 1)
            Ctl(Of C1.Win.C1Input.C1DateEdit)(f, "C1DFiscalEnd").Value = New Date(2031, 3, 31)
            Click(f, "btnSave")
        End Using
        ' ValidatePostDate accepts the day because it falls between the fiscal start and end just
        ' saved.
        Assert.True(DBFOpen.ValidatePostDate(dDay))
    End Sub

    <Fact>
    Public Sub ToDispatch_ReturnsThePickedJob()
        AddJob()
        ' Cleared so that "J1" afterwards can only come from the selection.
        SysVar.iRetJobNo = ""
        Using f As New ToDispatch("J1")
            f.Show()
            ' J2 is dispatched already, so only J1 is listed.
            Assert.Equal(1, Ctl(Of C1.Win.C1TrueDBGrid.C1TrueDBGrid)(f, "DbGJob").Splits(0).Rows.Count)
            Click(f, "btnSelect")
            Assert.Equal(DialogResult.OK, f.DialogResult)
        End Using
        Assert.Equal("J1", SysVar.iRetJobNo.Trim)
    End Sub

    <Fact>
    Public Sub LookJob_EmptyListHandsBackNoJob()
        ' CUST9 has no open job. Select leaves the dialog open rather than handing back what an
        ' earlier lookup left, and after a job is added that the list does not show (EditJob
        ' returns OK) the list stays empty.
        SysVar.iStrData = "OLD"
        Using f As New LookJob("CUST9", "", "CDN")
            f.Show()
            Click(f, "btnSelect")
            ' DialogResult None means Select on the empty list neither closed the dialog nor
            ' handed back the "OLD" left in iStrData.
            Assert.Equal(DialogResult.None, f.DialogResult)
            TestHelp.Answer(Sub() Ctl(Of Button)(f, "btnAdd").PerformClick(),
                            Sub(w)
                                ' EditJob is answered OK without saving a job, and any other
                                ' window is closed. The list must then stay empty.
                                If TypeOf w Is EditJob Then w.DialogResult = DialogResult.OK Else w.Close()
                            End Sub)
            Assert.Equal(0, Ctl(Of C1.Win.C1TrueDBGrid.C1TrueDBGrid)(f, "DbGJob").Splits(0).Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub ToDisCust_ListsTheJobsOfTheCustomer()
        AddJob()
        Using f As New ToDisCust("J1")
            f.Show()
            ' The customer box is filled from the customer of the job passed in, so the list opens
            ' on CUST1's jobs.
            Assert.Equal("CUST1", Ctl(Of TextBox)(f, "txtSchCust").Text)
            Click(f, "btnSelect")
        End Using
        Assert.Equal("J1", SysVar.iRetJobNo.Trim)
    End Sub

    <Fact>
    Public Sub SchJobDet_FindsTheJobByDriver()
        AddJob()
        Using f As New SchJobDet
            f.Show()
            Ctl(Of TextBox)(f, "txtSchDriver").Text = "D1"
            ' Leaving the box runs the search, as for the user.
            TestHelp.Answer(Sub() f.ValidateChildren())
            Assert.Equal(1, Ctl(Of C1.Win.C1TrueDBGrid.C1TrueDBGrid)(f, "DbGMoves").Splits(0).Rows.Count)
            Click(f, "btnSelect")
        End Using
        Assert.Equal("J1", SysVar.iRetJobNo.Trim)
        ' The search hands back JOBNO_ID in iRetData alongside the job number.
        Assert.Equal("JOBNO_ID", SysVar.iRetData)
    End Sub

    <Fact>
    Public Sub FrmJobDetail_ViewHdet_FrmHourly_ListTheJobsPayLines()
        AddJob()
        ' In "EDIT" mode the moves grid holds J1's single move; column 0 of row 0 is its DrAmtNum.
        Using f As New FrmJobDetail("J1", "EDIT")
            f.Show()
            Dim g = Ctl(Of C1.Win.C1TrueDBGrid.C1TrueDBGrid)(f, "DbGDrAmt")
            Assert.Equal(1, g.Splits(0).Rows.Count)
            Assert.Equal(5L, CLng(g(0, 0)))
        End Using
        Using f As New ViewHdet("J1", " ")
            f.Show()
            Assert.Equal(7L, CLng(Ctl(Of C1.Win.C1TrueDBGrid.C1TrueDBGrid)(f, "DbGHDet")(0, 0)))
        End Using
        Using f As New FrmHourly()
            f.Show()
            Assert.Equal("H1", Ctl(Of C1.Win.C1TrueDBGrid.C1TrueDBGrid)(f, "DbGHourly")(0, 0).ToString.Trim)
            Assert.Equal(1, Ctl(Of C1.Win.C1TrueDBGrid.C1TrueDBGrid)(f, "DbGHDet").Splits(0).Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub FrmText_SendsToTheGatewayAndLogsTheMessage()
        ' A one-message SMTP server on this machine, named in the settings.
        Dim oListen As New TcpListener(IPAddress.Loopback, 0)
        ' Port 0 lets the system pick a free port; it is read back from LocalEndpoint when the
        ' settings are written.
        oListen.Start()
        Dim cRcpt As String = ""
        Dim oThread As New Thread(
            Sub()
                ' A minimal SMTP exchange: greet with 220, answer each command with 250, answer
                ' DATA with 354 and read the body up to the lone ".". The 250 after the loop then
                ' acknowledges the message, and QUIT gets 221 and ends the session.
                Using oClient = oListen.AcceptTcpClient(), oStream = oClient.GetStream(),
                      oRead As New StreamReader(oStream), oWrite As New StreamWriter(oStream) With {.AutoFlush = True, .NewLine = vbCrLf}
                    oWrite.WriteLine("220 test")
                    Dim cLine As String = oRead.ReadLine()
                    Do While cLine IsNot Nothing
                        ' Keeps the last RCPT command, which holds the address the form sent to.
                        If cLine.StartsWith("RCPT") Then cRcpt = cLine
                        If cLine = "QUIT" Then
                            oWrite.WriteLine("221 bye")
                            Exit Do
                        ElseIf cLine = "DATA" Then
                            oWrite.WriteLine("354 go")
                            Do
                                cLine = oRead.ReadLine()
                            Loop Until cLine Is Nothing OrElse cLine = "."
                        End If
                        oWrite.WriteLine("250 ok")
                        cLine = oRead.ReadLine()
                    Loop
                End Using
            End Sub)
        ' As a background thread it cannot keep the test process alive if the form never connects.
        oThread.IsBackground = True
        oThread.Start()
        With SysVar.TSysValueTable
            ' Points the mail server and text port at the local listener, so FrmText sends to it.
            .First() : .PutString("EMailServer", "127.0.0.1") : .PutInt64("TxtPort", CType(oListen.LocalEndpoint, IPEndPoint).Port)
            .PutString("EMail", "office@example.com") : .Post()
        End With
        With SysVar.TDriverTable
            .Insert() : .PutString("Id", "D1") : .PutString("LastName", "DRIVER") : .PutString("CellNum", "(604) 555-1234")
            .PutString("CellProvider", "TELUS") : .Post()
        End With
        Using f As New FrmText("D1", "PKU: PORT")
            f.Show()
            ' Send must finish its exchange with the server before the form closes with OK.
            Click(f, "btnSend")
            Assert.Equal(DialogResult.OK, f.DialogResult)
        End Using
        oListen.Stop()
        ' The recipient is the cell number with its punctuation removed, at the provider's gateway
        ' domain.
        Assert.Contains("6045551234@msg.telus.com", cRcpt)
        ' The send is also logged: the first message gets MSGID 1 and keeps the text passed to the
        ' form.
        Assert.True(SysVar.TTxtMsgTable.Find("MSGID:1", "TXTMSG_MSGID", False, False))
        Assert.Equal("PKU: PORT", DBFOpen.GetStrData(SysVar.TTxtMsgTable, "MessageText").Trim)
    End Sub

    ''' <summary>Opens the data file at upgrade stage 9 through SelVdb's current-file choice, after
    ''' cSetUp has run on the data folder, and returns the titles of the windows shown.</summary>
    Private Shared Function OpenCurrentAtStage9(ByVal cSetUp As Action(Of String), ByRef nResult As DialogResult) As List(Of String)
        With SysVar.TSysValueTable
            ' Stage 9 is posted before the set is closed, so SelVdb reads it from the file.
            .First() : .PutInt64("SysUpdate", 9) : .Post()
        End With
        TestHelp.CloseSet()
        ' cSetUp runs while the set is closed, so it can add or lock files in the data folder.
        cSetUp(SysVar.iDataFilePath)
        Dim aTitles As New List(Of String)
        Using f As New SelVdb(SysVar.iDataFilePath)
            f.Show()
            f.ChkCurr.Checked = True
            TestHelp.Answer(Sub() f.btnNext.PerformClick(), Sub(w)
                                                               aTitles.Add(w.Text)
                                                               w.Close()
                                                           End Sub)
            ' Read before the Using block disposes the form; the caller gets it through ByRef.
            nResult = f.DialogResult
        End Using
        Return aTitles
    End Function

    <Fact>
    Public Sub SelVdb_ImportIntoBlankFails_DataFileKeepsItsRows()
        AddJob()
        ' Another user holds BLANK.VDB5 alone, so the import into it fails.
        Dim oOther As VistaDB.DDA.IVistaDBDatabase = Nothing
        Dim nResult As DialogResult
        Dim aTitles = OpenCurrentAtStage9(Sub(cDir)
                                              File.Copy(Path.Combine(TestHelp.AppDir(), "BLANK.VDB5"), cDir & "BLANK.VDB5")
                                              ' An exclusive open on BLANK.VDB5 keeps SelVdb's
                                              ' import from opening it.
                                              oOther = VistaDB.DDA.VistaDBEngine.Connections.OpenDDA().OpenDatabase(cDir & "BLANK.VDB5", VistaDB.VistaDBDatabaseOpenMode.ExclusiveReadWrite, Nothing)
                                          End Sub, nResult)
        ' The file is released only after SelVdb has finished.
        oOther.Close()
        Assert.Contains("System Data File Access", aTitles)
        ' The set is left closed by OpenCurrentAtStage9, so it is opened just to count and closed
        ' again. AddJob's two jobs must still be there.
        DBFOpen.OpenAllDbf()
        Dim nJobs As Long = SysVar.TJobNoTable.RowCount
        DBFOpen.CloseAllFiles()
        Assert.Equal(2L, nJobs)
    End Sub

    <Fact>
    Public Sub SelVdb_CurrentFileStepThrows_IsShownAndClosesWithNo()
        ' A folder in the way of the XML export makes that step throw.
        Dim nResult As DialogResult
        ' A folder named TEST.XML stands where the export would write its file, so that step
        ' throws.
        Dim aTitles = OpenCurrentAtStage9(Sub(cDir) Directory.CreateDirectory(cDir & "TEST.XML"), nResult)
        ' CreateTransferXML leaves its status window up when the export throws; it is closed here.
        For Each f As frmStatus In Application.OpenForms.OfType(Of frmStatus).ToList : f.Dispose() : Next
        Assert.Contains("System Data File Access", aTitles)
        ' After the failed step SelVdb closes with No instead of going on.
        Assert.Equal(DialogResult.No, nResult)
    End Sub

End Class
