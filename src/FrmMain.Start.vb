' Runs the main window of the application. Its Load handler resets the shared session values in
' SysVar. Its first GotFocus event then drives startup: it chooses the database through the SelVdb
' dialog (seeded from Path.Txt), opens all data files, shows the FrmPass login, loads defaults,
' opens the shared connection SysVar.TCon and reads the licence file. Three form flags coordinate
' this: lLoginFirst makes startup run once, lCloseFiles tells the closing handler whether to
' release the connection and files, and lByExit separates the Exit menu from other ways of
' closing. Menu handlers gate each child form behind SysFunc.ScrAccess before opening it.
Imports C1.Win.C1Report
Imports VistaDB.ADONET
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Marks the close as coming from the Exit menu before closing, so FormClosing lets the close
    ''' finish normally instead of ending the process with End. Hiding first takes the window off
    ''' screen while the connection and files are being released.
    ''' </summary>
    Private Sub mnuFileExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileExit.Click
        lByExit = True
        Me.Hide()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads the licence code from Calnomex.Txt in the user data folder and accepts it only if
    ''' GetLicenseNumber approves it. The folder path is concatenated directly, so it must already
    ''' end with a separator.
    ''' </summary>
    Private Sub CheckLicense()
        ' Clears any earlier licence code, so a missing file or a rejected code leaves it empty.
        ' This method only ever sets iLicense to True, so a failed check leaves it at the False
        ' that FrmMain_Load set.
        SysVar.iLicCode = ""
        Dim cLicFile As String = ""
        Dim iCurPath As String = SysFunc.ReturnUserDataPath().ToString
        If System.IO.File.Exists(iCurPath.ToString & "Calnomex.Txt") Then
            ' Uses file number 1, the same number GetDataPath uses; in the startup order
            ' GetDataPath has already closed it before this method runs.
            FileOpen(1, iCurPath.ToString & "Calnomex.Txt", OpenMode.Input)
            ' Each Input call reads one delimited field into the same variable, so when the file
            ' holds several fields only the last one becomes the code; an empty file leaves
            ' cLicFile as the empty string.
            Do While Not EOF(1)
                Input(1, cLicFile)
            Loop
            FileClose(1)
            ' Trims surrounding spaces so padding in the text file reaches neither
            ' GetLicenseNumber nor the stored code.
            cLicFile = cLicFile.ToString.Trim
            If SysFunc.GetLicenseNumber(cLicFile.ToString) = True Then
                SysVar.iLicense = True
                SysVar.iLicCode = cLicFile.ToString
            End If
        End If
        cLicFile = Nothing
        iCurPath = Nothing
    End Sub

    ''' <summary>
    ''' Runs for every close, including the one started by mnuFileExit_Click; when lByExit is False
    ''' (title bar, system menu or any other close) the window is hidden first.
    ''' </summary>
    Private Sub FrmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If lByExit = False Then
            Me.Hide()
        End If
        ' lCloseFiles starts True in FrmMain_Load and is set False just before the End calls that
        ' follow a failed database or file open, which tells this handler to skip releasing the
        ' connection and files.
        If lCloseFiles = True Then
            ' Closes and disposes the shared connection before DBFOpen closes the data files.
            SysVar.TCon.Close()
            SysVar.TCon.Dispose()
            DBFOpen.CloseAllFiles()
        End If
        ' A close from the Exit menu falls through and the form closes normally; any other close
        ' ends the whole process with End right after the cleanup above.
        If lByExit = True Then

        Else
            End
        End If
    End Sub

    ''' <summary>
    ''' Startup runs here rather than in Load, so the main window already exists to own the
    ''' database, login and other dialogs. It runs only while no login has succeeded and lLoginFirst
    ''' is still True.
    ''' </summary>
    Private Sub FrmMain_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        If Not SysVar.iLoginSuccess And lLoginFirst Then
            ' Cleared before any dialog is shown, so focus returning to this form when SelVdb or
            ' FrmPass closes does not start the sequence a second time.
            lLoginFirst = False
            Dim lGood As Boolean = True
            ' A failure at either step ends the application at once, with lCloseFiles cleared
            ' first because no connection or data files were set up for FormClosing to release.
            If LoadDataBaseDef() = False Then
                lCloseFiles = False
                End
            ElseIf DBFOpen.OpenAllDbf() = False Then
                lCloseFiles = False
                End
            Else
                ' Login dialog shown modally over the main window: a DialogResult.No ends the
                ' application, and any other result loads the system defaults before the captions
                ' below are built.
                Dim Test As New FrmPass
                If Test.ShowDialog(Me) = DialogResult.No Then
                    End
                Else
                    SysFunc.LoadDefaults()
                End If
                Me.Focus()
                ' Builds the window title from the user and client names held in SysVar; the
                ' spaces only separate the names from the product name.
                Me.Text = "LIMS - Logistics Management Information System         " + SysVar.iUserName.ToString + "    " + SysVar.iClientName.ToString
                StatBarPan2.Text = SysVar.iUserName.ToString
                ' Rebuilds the sales-tax menu caption from the tax text for today's date. For
                ' example, a GetTaxText result of " GST " is trimmed to give "Displa&y / Print
                ' Sales and GST Summary", where the & makes Y the menu access key.
                mnuDisplaySalesGSTSummary.Text = "Displa&y / Print Sales and " + SysFunc.GetTaxText("GST", Now.Date).ToString.Trim + " Summary"
                If lGood = True Then
                    ' Opens the shared connection through DBFOpen.ReturnConn, passing in the
                    ' current TCon and keeping the connection it returns, then checks the licence
                    ' file.
                    SysVar.TCon = DBFOpen.ReturnConn(SysVar.TCon, "R")
                    CheckLicense()
                Else
                    lCloseFiles = True
                    End
                End If
                lGood = False
                ' Only the user id SP, compared after trimming, sees the two extra System menu
                ' items; every other user has them hidden.
                If SysVar.iUserId.ToString.Trim = "SP" Then
                    mnuSystemInvDet.Visible = True
                    mnuSystemImpCust.Visible = True
                Else
                    mnuSystemInvDet.Visible = False
                    mnuSystemImpCust.Visible = False
                End If
                Me.Text = "LIMS - Logistics Management Information System             " + SysVar.iUserName.ToString + "    " + SysVar.iClientName.ToString
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets the shared session values that the first GotFocus startup fills in: no user, no
    ''' login, licence off and posting date set to today. It also arms the three flags, so startup
    ''' runs once and a close releases the files.
    ''' </summary>
    Private Sub FrmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        SysVar.iUserName = ""
        SysVar.iUserId = ""
        SysVar.iLoginSuccess = False
        lLoginFirst = True
        lByExit = False
        lCloseFiles = True
        SysVar.iUserEmail = ""
        StatBarPan2.Text = " "
        ' Shows today's date in the third status panel, converted to text implicitly.
        StatBarPan3.Text = Today.Date
        ' Single-space placeholders that stay in place unless GetDataPath finds a valid Path.Txt
        ' entry.
        SysVar.iDataFilePath = " "
        SysVar.iDataFileName = " "
        SysVar.iLicense = False
        SysVar.dPostDate = Now.Date
    End Sub

    ''' <summary>
    ''' Returns the folder of the data file named in Path.Txt under cPath. It returns an empty
    ''' string when Path.Txt is missing, the named file does not exist or reading fails. On success
    ''' it also stores the folder and the trimmed file name in SysVar.iDataFilePath and
    ''' SysVar.iDataFileName.
    ''' </summary>
    Private Function GetDataPath(ByVal cPath As String) As String
        Dim cFilepath As String = ""
        Dim cFileRecord As String = ""
        ' The result starts as the empty string from cFilepath, and callers get that value unless
        ' the existence check below succeeds.
        Dim cRtrnPath As String = cFilepath.ToString
        Try
            If System.IO.File.Exists(cPath & "Path.Txt") Then
                FileOpen(1, cPath & "Path.Txt", OpenMode.Input)
                ' Reads fields in pairs, folder then file name, so with several pairs only the
                ' last pair counts. An odd number of fields makes the second Input reach end of
                ' file and throw, and the Catch turns that into an empty result.
                Do While Not EOF(1)
                    Input(1, cFilepath)
                    Input(1, cFileRecord)
                Loop
                FileClose(1)
                cFilepath = cFilepath.ToString.Trim
                ' The folder is joined straight onto the file name, so the folder text must end
                ' with a separator. A folder field X\ with file field Y checks X\Y, while X and Y
                ' would check XY.
                If System.IO.File.Exists(cFilepath & cFileRecord.ToString) Then
                    cRtrnPath = cFilepath.ToString
                    SysVar.iDataFilePath = cFilepath.ToString
                    SysVar.iDataFileName = cFileRecord.ToString.Trim
                End If
            End If
        Catch ex As Exception
            ' Closes file number 1 in case the failure happened while it was open, so later
            ' FileOpen calls on that number can succeed; the user sees a message and the empty
            ' path is returned.
            FileClose(1)
            MsgBox("Error in connecting to data file", MsgBoxStyle.Critical, "Data File Connection")
        End Try
        cFilepath = Nothing
        cFileRecord = Nothing
        Return cRtrnPath
    End Function

    ''' <summary>
    ''' Returns True only when the SelVdb dialog closes with OK. The dialog is given the folder
    ''' found by GetDataPath, which may be empty. Any other result makes FrmMain_GotFocus end the
    ''' application.
    ''' </summary>
    Private Function LoadDataBaseDef() As Boolean
        Dim cDbPath As String
        Dim cPath As String = SysFunc.ReturnUserDataPath().ToString
        Dim lGood As Boolean = True
        cPath.ToString()
        cDbPath = GetDataPath(cPath.ToString)
        ' The wait cursor shows while SelVdb is created and runs, and is put back after the dialog
        ' is disposed.
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim cDb As New SelVdb(cDbPath.ToString)
        If cDb.ShowDialog(Me) = DialogResult.OK Then
            lGood = True
        Else
            lGood = False
        End If
        ' Disposed explicitly because a form shown with ShowDialog is not disposed when it closes.
        cDb.Dispose()
        System.Windows.Forms.Cursor.Current = Cursors.Default
        cDbPath = Nothing
        cPath = Nothing
        Return lGood
    End Function

    ''' <summary>
    ''' Closes the shared connection and all data files before the ReIndex dialog runs, then reopens
    ''' them whatever the dialog returned. If reopening fails the application ends with lCloseFiles
    ''' False; otherwise TCon is replaced by the connection from ReturnConn.
    ''' </summary>
    Private Sub mnuFileReIndex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileReIndex.Click
        SysVar.TCon.Close()
        DBFOpen.CloseAllFiles()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim Test As New ReIndex(False)
        If Test.ShowDialog(Me) = DialogResult.OK Then
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
        Test.Dispose()
        If DBFOpen.OpenAllDbf() = False Then
            lCloseFiles = False
            End
        Else
            SysVar.TCon = DBFOpen.ReturnConn(SysVar.TCon, "R")
        End If

    End Sub


    ''' <summary>
    ''' Shape shared by the menu handlers below: SysFunc.ScrAccess is asked with a screen number and
    ''' an access string, and only on True is the form created and shown with Show. Because Show is
    ''' modeless, several child forms can be open at once and the handler returns straight away. The
    ''' wait cursor covers only creating and first showing the form, and nothing happens when access
    ''' is refused.
    ''' </summary>
    Private Sub mnuTablesCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTablesCustomer.Click
        If SysFunc.ScrAccess(4, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New FrmCust
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    ''' <summary>
    ''' Driver screens, both the table and the driver reports, check screen number 2.
    ''' </summary>
    Private Sub mnuTablesDrivers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTablesDrivers.Click
        If SysFunc.ScrAccess(2, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New FrmDrv
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    ''' <summary>
    ''' About and change-password open with no access check; they are modal, so each is disposed as
    ''' soon as it closes.
    ''' </summary>
    Private Sub mnuSystemAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSystemAbout.Click
        Dim Test As New frmAbout
        Test.ShowDialog(Me)
        Test.Dispose()
    End Sub

    ''' <summary>
    ''' User maintenance checks screen number 1, the same number used by system defaults and payment
    ''' reversal, though those two pass W instead of WV.
    ''' </summary>
    Private Sub mnuSystemUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSystemUser.Click
        If SysFunc.ScrAccess(1, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New FrmUser
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If

    End Sub

    ''' <summary>
    ''' Screen number 3 covers the truck and trailer tables and every truck, trailer and
    ''' other-equipment report, while the other-equipment table itself checks number 5.
    ''' </summary>
    Private Sub mnuTablesUnitTruck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTablesUnitTruck.Click
        If SysFunc.ScrAccess(3, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New FrmTruck
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    Private Sub mnuTablesTrailer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTablesTrailer.Click
        If SysFunc.ScrAccess(3, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New FrmTrailer
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    ''' <summary>
    ''' Screen number 5 gates the MType, other-equipment, salesman and payment-type tables and the
    ''' salesman list report.
    ''' </summary>
    Private Sub mnuTablesMType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTablesMType.Click
        If SysFunc.ScrAccess(5, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New FrmMType
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    ''' <summary>
    ''' Opens SysValue modally, then reloads the defaults and rebuilds the captions that startup
    ''' built from them (title, user status panel and tax menu caption), so changes show without
    ''' restarting.
    ''' </summary>
    Private Sub mnuSystemSysDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSystemSysDefaults.Click
        If SysFunc.ScrAccess(1, "W") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim frmSys As New SysValue
            frmSys.ShowDialog(Me)
            frmSys.Dispose()
            System.Windows.Forms.Cursor.Current = Cursors.Default
            SysFunc.LoadDefaults()
            Me.Text = "LIMS - Logistics Management Information System    " + SysVar.iUserName.ToString + "    " + SysVar.iClientName.ToString
            StatBarPan2.Text = SysVar.iUserName.ToString
            mnuDisplaySalesGSTSummary.Text = "Displa&y / Print Sales and " + SysFunc.GetTaxText("GST", Now.Date).ToString.Trim + " Summary"
        End If
    End Sub

    Private Sub mnuTablesOtherEquipment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTablesOtherEquipment.Click
        If SysFunc.ScrAccess(5, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New FrmOtherEq
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    Private Sub mnuTablesSalesman_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTablesSalesman.Click
        If SysFunc.ScrAccess(5, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New FrmSalesMan
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    Private Sub mnuTablesPaymentType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTablesPaymentType.Click
        If SysFunc.ScrAccess(5, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New FrmPayType
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If

    End Sub

    Private Sub mnuSystemChangePassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSystemChangePassword.Click
        Dim cPassword As New ChgPass
        cPassword.ShowDialog(Me)
        cPassword.Dispose()
    End Sub

    ''' <summary>
    ''' Invoicing checks screen number 6 with WV, while applying payments, debit/credit notes and
    ''' invoice printing check the same number with W only.
    ''' </summary>
    Private Sub mnuInvoicing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvoicing.Click
        If SysFunc.ScrAccess(6, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New FrmInv
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If

    End Sub

    Private Sub mnuReceiptsApplyPayments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReceiptsApplyPayments.Click
        If SysFunc.ScrAccess(6, "W") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New PayInv
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    Private Sub mnuReceiptsDebitCreditNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReceiptsDebitCreditNote.Click
        If SysFunc.ScrAccess(6, "W") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New DbCrHead
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    ''' <summary>
    ''' Payment reversal is gated by screen number 1 rather than the number 6 used by the receipts
    ''' handlers above it.
    ''' </summary>
    Private Sub mnuReceiptsRevPayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReceiptsRevPayment.Click
        If SysFunc.ScrAccess(1, "W") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New Reverse
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    Private Sub mnuReportsInvoices_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportsInvoices.Click
        If SysFunc.ScrAccess(6, "W") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New PrInvoice
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    ''' <summary>
    ''' The customer list report uses screen number 4, matching the customer table.
    ''' </summary>
    Private Sub mnuReportsTableCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportsTableCustomer.Click
        If SysFunc.ScrAccess(4, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New PrCustList
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    Private Sub mnuReportsTableDriver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportsTableDriver.Click
        If SysFunc.ScrAccess(2, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New PrDrvList
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    Private Sub mnuReportsTableTruck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportsTableTruck.Click
        If SysFunc.ScrAccess(3, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New PrTrkList
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    Private Sub mnuReportsTableSalesman_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportsTableSalesman.Click
        If SysFunc.ScrAccess(5, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New PrSalesMan
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    Private Sub mnuReportsTableTrailer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportsTableTrailer.Click
        If SysFunc.ScrAccess(3, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New PrTrlList
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    Private Sub mnuReportsTableOtherEq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportsTableOtherEq.Click
        If SysFunc.ScrAccess(3, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New PrOEList
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    ''' <summary>
    ''' Each driver report from here down to the start-date report checks screen number 2 with WV,
    ''' like the driver list.
    ''' </summary>
    Private Sub mnuReportsDriverLicenceExpiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportsDriverLicenceExpiry.Click
        If SysFunc.ScrAccess(2, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New PrDrvLicExp
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    Private Sub mnuReportsDriverPhoneList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportsDriverPhoneList.Click
        If SysFunc.ScrAccess(2, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New PrDrvCell
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    Private Sub mnuReportsDriverNationalAbs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportsDriverNationalAbs.Click
        If SysFunc.ScrAccess(2, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New PrDrNat
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    Private Sub mnuReportsDriverPublicAbstract_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportsDriverPublicAbstract.Click
        If SysFunc.ScrAccess(2, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New PrDrvPub
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    Private Sub mnuReportsDriverTDGExpiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportsDriverTDGExpiry.Click
        If SysFunc.ScrAccess(2, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New PrDrvTDG
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    Private Sub mnuReportsDriverStartDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportsDriverStartDate.Click
        If SysFunc.ScrAccess(2, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New PrDrvStart
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    ''' <summary>
    ''' Truck, trailer and other-equipment reports from here to mnuReportsOESummaryList_Click all
    ''' check screen number 3 with WV.
    ''' </summary>
    Private Sub mnuReportsTruckSummaryList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportsTruckSummaryList.Click
        If SysFunc.ScrAccess(3, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New PrTrSumm
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    Private Sub mnuReportsTruckInsuranceExpiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportsTruckInsuranceExpiry.Click
        If SysFunc.ScrAccess(3, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New PrTrInsExp
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    Private Sub mnuReportsTruckSafetyExpiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportsTruckSafetyExpiry.Click
        If SysFunc.ScrAccess(3, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New PrTrSafety
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    Private Sub mnuReportsTruckMaintenance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportsTruckMaintenance.Click
        If SysFunc.ScrAccess(3, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New PrTrMaint
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    Private Sub mnuReportsTrailerMaintenanceList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportsTrailerMaintenanceList.Click
        If SysFunc.ScrAccess(3, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New PrEqMaint
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If

    End Sub

    Private Sub mnuReportsTrailerSummaryList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportsTrailerSummaryList.Click
        If SysFunc.ScrAccess(3, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New PrEQSumm
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If

    End Sub

    Private Sub mnuReportsTrailerInsExp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportsTrailerInsExp.Click
        If SysFunc.ScrAccess(3, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New PrEqInsExp
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    Private Sub mnuReportsTrailerSafetyExp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportsTrailerSafetyExp.Click
        If SysFunc.ScrAccess(3, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New PrEqSafety
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    Private Sub mnuReportsOEMaintenanceList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportsOEMaintenanceList.Click
        If SysFunc.ScrAccess(3, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New PrOEMaint
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    Private Sub mnuReportsOESafetyExp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportsOESafetyExp.Click
        If SysFunc.ScrAccess(3, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New PrOeSafety
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    Private Sub mnuReportsOESummaryList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportsOESummaryList.Click
        If SysFunc.ScrAccess(3, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New PrOESumm
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    ''' <summary>
    ''' The displays and financial reports from here to the end of the class, aged receivables
    ''' included, all check screen number 9 with WV.
    ''' </summary>
    Private Sub mnuDisplayCustomerActivity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDisplayCustomerActivity.Click
        If SysFunc.ScrAccess(9, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New DispCust
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    Private Sub mnuDisplayCustomerSummary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDisplayCustomerSummary.Click
        If SysFunc.ScrAccess(9, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New DispCustSumm
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    ''' <summary>
    ''' This item's caption is rebuilt from the tax text at startup and after system defaults
    ''' change; the handler itself opens DispSales the same way as the other displays.
    ''' </summary>
    Private Sub mnuDisplaySalesGSTSummary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDisplaySalesGSTSummary.Click
        If SysFunc.ScrAccess(9, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New DispSales
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    Private Sub mnuDisplayARSummaryTotals_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDisplayARSummaryTotals.Click
        If SysFunc.ScrAccess(9, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New DispAgeSum
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    Private Sub mnuReportsAgedAr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportsAgedAr.Click
        If SysFunc.ScrAccess(9, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New AgedAr
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    Private Sub mnuDisplayContainerTotal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDisplayContainerTotal.Click
        If SysFunc.ScrAccess(9, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New DispCont
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    Private Sub mnuDisplayAgedSummary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDisplayAgedSummary.Click
        If SysFunc.ScrAccess(9, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New DispAgeCust
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    ''' <summary>
    ''' The posted sales and tax report opens PrInvList under screen 9, separately from PrInvoice,
    ''' which the invoice menu gates with screen 6.
    ''' </summary>
    Private Sub mnuReportsGSTandSalesPosted_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportsGSTandSalesPosted.Click
        If SysFunc.ScrAccess(9, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New PrInvList
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    Private Sub mnuReportsInvoiceListOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportsInvoiceListOpen.Click
        If SysFunc.ScrAccess(9, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New PrInvOpen
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    Private Sub mnuReportsOutStandingbyCust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportsOutStandingbyCust.Click
        If SysFunc.ScrAccess(9, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New PrOutCust
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    Private Sub mnuReportsRecieptsList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportsRecieptsList.Click
        If SysFunc.ScrAccess(9, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New PrRecList
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    Private Sub mnuReportsReceiptsSummary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportsReceiptsSummary.Click
        If SysFunc.ScrAccess(9, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New PrRecSumm
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    Private Sub mnuReportsSalesSummary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportsSalesSummary.Click
        If SysFunc.ScrAccess(9, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New PrCustSumm
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    Private Sub mnuReportsSalesbySalesman_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportsSalesbySalesman.Click
        If SysFunc.ScrAccess(9, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New PrSMSales
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    Private Sub mnuReportsBookingList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportsBookingList.Click
        If SysFunc.ScrAccess(9, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New PrBook
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub

    ''' <summary>
    ''' A new menu form follows the same shape as this one: access check, wait cursor, create, Show,
    ''' then the default cursor.
    ''' </summary>
    Private Sub mnuReportsStatements_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportsStatements.Click
        If SysFunc.ScrAccess(9, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Test As New PrState
            Test.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End If
    End Sub


End Class
