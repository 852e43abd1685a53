' Handles the main window's menu and toolbar clicks: most handlers ask SysFunc.ScrAccess for
' permission, then build and show one screen under a wait cursor, and the toolbar reuses these
' handlers through PerformClick. The File handlers for opening, creating and backing up data share
' one sequence: close SysVar.TCon and all tables through DBFOpen, run a modal dialog, reopen the
' tables with OpenAllDbf, then get a connection back from ReturnConn; a failed reopen ends the
' process with End. When the data set changes, FrmPass must succeed before SysFunc.LoadDefaults
' runs, and a refused login also ends the process. The upgrade functions rewrite whole tables held
' in SysVar row by row, locking, writing, posting and unlocking each row and skipping any row that
' won't lock, with a status window shown during each pass.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports VistaDB.DDA
Imports VistaDB
Imports C1.Win.C1TrueDBGrid
Imports Microsoft.Win32
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region "Declarations"
#End Region

#Region "Methods"

    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub mnuSystemLogo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSystemLogo.Click
        '+++ This Event Opens the Logo Form
        If SysFunc.ScrAccess(EnumScrId.System_Configuration, "WV") = True Then
            ' Access is checked before anything is built, so a refused user gets no form at all.
            ' The wait cursor covers the form's constructor; Show is modeless and returns at once,
            ' so the cursor goes back to default while the new window stays open, and the handler
            ' keeps no reference to it.
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim frm As New Logo
            frm.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub mnuDisplayCustomerSalesTotal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDisplayCustomerSalesTotal.Click
        '+++ This Event Opens the Customer Sales Totals Form
        If SysFunc.ScrAccess(9, "WV") = True Then
            ' Gated by the literal screen id 9 with the "WV" flag rather than by an EnumScrId
            ' member; the report handlers further down that pass 9 share this same gate.
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim frm As New PrCustTot
            frm.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub mnuReceiptsDBCrInvoice_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuReceiptsDBCrInvoice.Click
        '+++ This Event Opens the Debit/Credit Invoice Form
        If SysFunc.ScrAccess(6, "W") = True Then
            ' Literal screen id 6 with only the "W" flag, unlike the "WV" that most screens in
            ' this file pass.
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim frm As New DbCrInv
            frm.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub

    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub mnuGlobalCustCodeMerge_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGlobalCustCodeMerge.Click
        '+++ This Event Opens the Customer Code Merge Form
        If SysFunc.ScrAccess(EnumScrId.System_Configuration, "W") = True Then
            ' The merge screen shares the System_Configuration gate with the other global change
            ' screens and asks only for "W".
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Frm As New CustMerge
            Frm.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub

    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub mnuGlobalCustCodeChange_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGlobalCustCodeChange.Click
        '+++ This Event Opens the Customer Code Change Form
        If SysFunc.ScrAccess(EnumScrId.System_Configuration, "W") = True Then
            ' Same System_Configuration "W" gate as the merge above; each click builds a new
            ' CustChg, so a second click opens a second window.
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Frm As New CustChg
            Frm.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Runs each time the main window is activated, not only once at startup.
    ''' </summary>
    Private Sub FrmMain_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        ' CBool turns the shared login flag into a Boolean; until a login has succeeded the window
        ' is not forced visible here. DoEvents lets pending messages be handled before Show.
        If CBool(SysVar.iLoginSuccess) = True Then
            System.Windows.Forms.Application.DoEvents()
            Me.Show()
        End If
        ' A full garbage collection is forced on every activation, whether or not the login flag
        ' is set.
        GC.Collect()
    End Sub

    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub mnuDriverPayTruckOwners_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDriverPayTruckOwners.Click
        '+++ This Event Opens the Truck Owners Form
        If SysFunc.ScrAccess(EnumScrId.Truck_Owners, "WV") = True Then
            ' The Truck_Owners gate with "WV" also guards every driver-pay and hourly-pay screen
            ' further down.
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim frm As New FrmOwn
            frm.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub mnuFileOpenExisting_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles mnuFileOpenExisting.Click
        '+++ This Event Opens the List of Data Path Form
        Dim lForm As FrmPass
        ' Both values are trimmed and uppercased now so that the comparison after the dialog
        ' ignores case and padding: a path or file name that differs only in letter case or
        ' surrounding spaces counts as unchanged.
        Dim lCurDataPath As String = SysVar.iDataFilePath.ToString.Trim.ToUpper
        Dim lCurDataName As String = SysVar.iDataFileName.ToString.Trim.ToUpper
        ' The shared connection and every open table are closed before the DataPath dialog runs,
        ' so no table stays open on the old location; each path out of this handler either reopens
        ' them or ends the program.
        SysVar.TCon.Close()
        DBFOpen.CloseAllFiles()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim pathForm As New DataPath
        ' Modal; the handler ignores the DialogResult and only checks afterwards whether
        ' SysVar.iDataFilePath or SysVar.iDataFileName now differ from the saved values.
        pathForm.ShowDialog(Me)
        ' Or evaluates both sides; a change to either the path or the file name alone counts as
        ' switching to another data set.
        If lCurDataPath.ToString <> SysVar.iDataFilePath.ToString.Trim.ToUpper _
            Or lCurDataName.ToString <> SysVar.iDataFileName.ToString.Trim.ToUpper Then

            ' If the tables can't be reopened, End stops the whole process at once, with no
            ' further cleanup in this handler.
            If Not DbfOpen.OpenAllDbf Then End

            ' A switched data set needs a fresh login: answering No on FrmPass ends the program,
            ' and any other result loads the defaults of the newly opened set.
            lForm = New FrmPass
            If lForm.ShowDialog(Me) = DialogResult.No Then
                End
            Else
                SysFunc.LoadDefaults()
            End If
            lForm.Dispose()
        Else
            ' Same set as before: the tables are only reopened, with no login and no reload of
            ' defaults.
            If Not DbfOpen.OpenAllDbf Then End
        End If

        ' Caption and status pane are rebuilt from the shared user and client names, which a new
        ' login may have changed.
        Me.Text = "LIMS - Logistics Management Information System         " & SysVar.iUserName.ToString & "    " & SysVar.iClientName.ToString
        StatBarPan2.Text = SysVar.iUserName.ToString
        ' Moves the system value table back to its first row after the reopen.
        SysVar.TSysValueTable.First()
        ' The connection is reacquired last, after the tables are open again, and stored back into
        ' the shared SysVar.TCon that was closed at the start.
        SysVar.TCon = DbfOpen.ReturnConn(SysVar.TCon, "R")
        lCurDataName = Nothing
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub mnuFileCreateNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileCreateNew.Click
        '+++ This Event Opens the List of Data Path(Variation of Code for Create New Menu Selected)
        Dim lForm As FrmPass
        ' Saved the same way as in Open Existing, trimmed and uppercased, so a change can be
        ' detected after the dialog.
        Dim lCurDataPath As String = SysVar.iDataFilePath.ToString.Trim.ToUpper
        Dim lCurDataName As String = SysVar.iDataFileName.ToString.Trim.ToUpper
        ' Tables and connection are closed before NewSet runs; every branch below reopens them.
        SysVar.TCon.Close()
        DBFOpen.CloseAllFiles()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim nForm As New NewSet

        ' Only an OK result goes through change detection and a possible new login; any other
        ' result just reopens the old set.
        If nForm.ShowDialog(Me) = DialogResult.OK Then
            ' The saved path is replaced by GetDataPath's result before comparing, so the test
            ' below runs against that value rather than the one read at the start.
            lCurDataPath = GetDataPath(lCurDataPath.ToString)
            If lCurDataPath.ToString <> SysVar.iDataFilePath.ToString.Trim.ToUpper _
                Or lCurDataName.ToString <> SysVar.iDataFileName.ToString.Trim.ToUpper Then

                If Not DbfOpen.OpenAllDbf Then End

                ' As in Open Existing, a different set requires FrmPass: No ends the program,
                ' anything else loads the defaults.
                lForm = New FrmPass
                If lForm.ShowDialog(Me) = DialogResult.No Then
                    End
                Else
                    SysFunc.LoadDefaults()
                End If
                lForm.Dispose()
            Else
                If Not DbfOpen.OpenAllDbf Then End
            End If

            ' Caption and status pane are refreshed only on the OK path.
            Me.Text = "LIMS - Logistics Management Information System            " & SysVar.iUserName.ToString & "    " & SysVar.iClientName.ToString
            StatBarPan2.Text = SysVar.iUserName.ToString
            System.Windows.Forms.Cursor.Current = Cursors.Default
        Else
            ' Non-OK path: the unchanged set is reopened, and a failed reopen ends the program.
            If Not DbfOpen.OpenAllDbf Then End
        End If
        ' Disposed on both branches, since a form shown with ShowDialog is not disposed when it
        ' closes.
        nForm.Dispose()
        nForm = Nothing
        ' The connection is reacquired after OpenAllDbf on every path that reaches this line.
        SysVar.TCon = DBFOpen.ReturnConn(SysVar.TCon, "R")
        lCurDataPath = Nothing
        lCurDataName = Nothing
    End Sub

    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub mnuJobs_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles mnuJobs.Click
        '+++ This Event Opens the Jobs Form
        If SysFunc.ScrAccess(8, "WV") = True Then
            ' Literal id 8 with "WV"; Booking and Dispatch below use the same gate, and the
            ' toolbar's TSMENUJOBS button lands here.
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim frm As New Jobs
            frm.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub mnuTablesTerminal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTablesTerminal.Click
        '+++ This Event Opens the Terminal Form
        If SysFunc.ScrAccess(EnumScrId.Terminal_Setup, "WV") = True Then
            ' Terminal_Setup "WV" gate, shared with the invoice type screen further down.
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim frm As New FrmTerminal
            frm.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Owner pay shares the Truck_Owners "WV" gate of the truck owner screen.
    ''' </summary>
    Private Sub mnuDriverPayOwnerPay_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDriverPayOwnerPay.Click
        '+++ This Event Opens the Owner Pay Form
        If SysFunc.ScrAccess(EnumScrId.Truck_Owners, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim frm As New TrPay
            frm.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Driver pay opens PayDr behind the same Truck_Owners "WV" check as owner pay.
    ''' </summary>
    Private Sub mnuDriverPayDriver_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDriverPayDriver.Click
        '+++ This Event Opens the Driver Pay Form
        If SysFunc.ScrAccess(EnumScrId.Truck_Owners, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim frm As New PayDr
            frm.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Reversing a driver payment asks for the same "WV" access as entering one; there is no
    ''' separate "W"-only gate like the one the payables reversal uses.
    ''' </summary>
    Private Sub mnuDriverPayReversePayment_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDriverPayReversePayment.Click
        '+++ This Event Opens the Reverse Driver Payment Form
        If SysFunc.ScrAccess(EnumScrId.Truck_Owners, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim frm As New RevDrPay
            frm.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Driver-pay reports are gated by Truck_Owners rather than by a reports id, unlike payables
    ''' reports, which use Vendor_Reports.
    ''' </summary>
    Private Sub mnuDriverPayReportsPayTransList_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDriverPayReportsPayTransList.Click
        '+++ This Event Opens the Driver Pay Transaction List Form
        If SysFunc.ScrAccess(EnumScrId.Truck_Owners, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim frm As New PrDrPay
            frm.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Cheque detail report, same Truck_Owners "WV" gate as the other driver-pay reports.
    ''' </summary>
    Private Sub mnuDriverPayReportsPayCheqDet_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDriverPayReportsPayCheqDet.Click
        '+++ This Event Opens the Pay Cheque Detail Form
        If SysFunc.ScrAccess(EnumScrId.Truck_Owners, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim frm As New PrCheqDet
            frm.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Unit allocation report, also behind Truck_Owners "WV".
    ''' </summary>
    Private Sub mnuDriverPayReportsUnitAlloc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDriverPayReportsUnitAlloc.Click
        '+++ This Event Opens the Unit Allocation Form
        If SysFunc.ScrAccess(EnumScrId.Truck_Owners, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim frm As New PrUnitPay
            frm.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' No ScrAccess check here: the fax cover screen opens for any user who can reach the menu.
    ''' </summary>
    Private Sub mnuReportsMiscFaxCover_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuReportsMiscFaxCover.Click
        '+++ This Event Opens the Fax Cover Form
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim frm As New PrFaxCover
        frm.Show()
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Likewise unguarded; the letterhead screen opens without an access check.
    ''' </summary>
    Private Sub mnuReportsMiscLetterHead_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuReportsMiscLetterHead.Click
        '+++ This Event Opens the Letterhead Form
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim frm As New PrLetterH
        frm.Show()
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub
    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub mnuGlobalChangeVendor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGlobalChangeVendor.Click
        '+++ This Event Opens the Change Vendor Form
        If SysFunc.ScrAccess(EnumScrId.System_Configuration, "W") = True Then
            ' Vendor code change sits with the other global changes behind System_Configuration
            ' "W".
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim Frm As New ChgVendor
            Frm.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub mnuPayablesInvoices_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPayablesInvoices.Click
        '+++ This Event Opens the Payable Invoices Form
        If SysFunc.ScrAccess(EnumScrId.Vendor_Setup, "WV") = True Then
            ' Vendor_Setup "WV" guards payables entry; the toolbar's TSMENUPAYABLES button reaches
            ' this screen through PerformClick.
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim frm As New Payable
            frm.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    Private Sub mnuPayablesPayments_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPayablesPayments.Click
        '+++ This Event Opens the Payables Payments Form
        If SysFunc.ScrAccess(EnumScrId.Vendor_Setup, "WV") = True Then
            ' Payments use the same Vendor_Setup "WV" gate as invoices.
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim frm As New APPay
            frm.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    Private Sub mnuPayablesType_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPayablesType.Click
        '+++ This Event Opens the Payable Type Form
        If SysFunc.ScrAccess(EnumScrId.Vendor_Setup, "WV") = True Then
            ' Payable types are maintained behind the Vendor_Setup "WV" gate too.
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim frm As New FrmApType
            frm.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    Private Sub mnuPayablesReverse_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPayablesReverse.Click
        '+++ This Event Opens the Payables Reversal Form
        If SysFunc.ScrAccess(EnumScrId.Vendor_Setup, "W") = True Then
            ' Reversal asks only for "W" under Vendor_Setup, while the other payables screens pass
            ' "WV".
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim frm As New ApRev
            frm.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub mnuPayablesReportsOutstandingList_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPayablesReportsOutstandingList.Click
        '+++ This Event Opens the Outstanding Payables Report Form
        If SysFunc.ScrAccess(EnumScrId.Vendor_Reports, "WV") = True Then
            ' Payables reports use Vendor_Reports, separate from the Vendor_Setup id of the entry
            ' screens, so report access can be granted apart from entry.
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim frm As New PrPayAge
            frm.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub mnuPayablesReportListbyInvDate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPayablesReportListbyInvDate.Click
        '+++ This Event Opens the Payables List by Invoice Date Report Form
        If SysFunc.ScrAccess(EnumScrId.Vendor_Reports, "WV") = True Then
            ' Same Vendor_Reports "WV" gate as the outstanding list.
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim frm As New PrPayList
            frm.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub mnuPayablesReportsListbyAcctype_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPayablesReportsListbyAcctype.Click
        '+++ This Event Opens the Payables List by Account Type Report Form
        If SysFunc.ScrAccess(EnumScrId.Vendor_Reports, "WV") = True Then
            ' Account type listing, also behind Vendor_Reports "WV".
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim frm As New PrPayPAT
            frm.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub mnuPayablesReportsPaidList_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPayablesReportsPaidList.Click
        '+++ This Event Opens the Paid Payables Report Form
        If SysFunc.ScrAccess(EnumScrId.Vendor_Reports, "WV") = True Then
            ' Paid list, Vendor_Reports "WV".
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim frm As New PrPayDet
            frm.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub mnuPayablesReportsOutDueList_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPayablesReportsOutDueList.Click
        '+++ This Event Opens the Outstanding Due Payables Report Form
        If SysFunc.ScrAccess(EnumScrId.Vendor_Reports, "WV") = True Then
            ' Due list, Vendor_Reports "WV".
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim frm As New PrPayDue
            frm.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub


    Private Sub mnuPayablesVendor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPayablesVendor.Click
        '+++ This Event Opens the Vendor Form
        If SysFunc.ScrAccess(EnumScrId.Vendor_Setup, "WV") = True Then
            ' The vendor master shares the Vendor_Setup "WV" gate with payables entry.
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim frm As New FrmVendor
            frm.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub

    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub mnuFileBackup_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles mnuFileBackup.Click
        '+++ This Event Opens the Backup Form

        SysVar.TCon.Close()
        ' Backup runs with the connection and all tables closed; they are reopened after the
        ' dialog whatever its result.
        DBFOpen.CloseAllFiles()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim pathForm As New Backup

        ' Only an OK result resets the cursor here; the dialog is disposed either way.
        If pathForm.ShowDialog(Me) = DialogResult.OK Then
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
        pathForm.Dispose()
        ' If reopening fails, lCloseFiles is set to False before End terminates the process.
        If Not DBFOpen.OpenAllDbf Then
            lCloseFiles = False
            End
            Exit Sub
        End If

        ' Passes the old connection object and "R", as the other file handlers do, and keeps the
        ' result in SysVar.TCon.
        SysVar.TCon = DBFOpen.ReturnConn(SysVar.TCon, "R")
    End Sub

    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub mnuTablesInvType_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles mnuTablesInvType.Click
        '+++ This Event Opens the Invoice Type Form
        If SysFunc.ScrAccess(EnumScrId.Terminal_Setup, "WV") = True Then
            ' Invoice types share the Terminal_Setup "WV" gate with the terminal screen.
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim frm As New FrmInvType
            frm.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Function UpInvDetCurrency() As Boolean
        ' Copies the header currency down to the details: for each invoice whose Currency is
        ' exactly "USD" after trimming, every detail row of that invoice gets Currency "USD". The
        ' comparison is case-sensitive, so a header holding "usd" is passed over.
        Dim bOpenForm As New frmStatus
        bOpenForm.Show("Upgrading Data File.... Please wait.....")
        Dim nInvoice As Int64 = 0
        ' Walks every invoice in INVOICE_INVOICE index order.
        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_INVOICE"
        SysVar.TInvoiceTable.First()
        While Not SysVar.TInvoiceTable.EndOfTable
            If DBFOpen.GetStrData(SysVar.TInvoiceTable, "Currency").ToString.Trim = "USD" Then
                ' Find places the detail table on the first row keyed by this invoice number; when
                ' the invoice has no detail rows, the GoTo skips straight to the next invoice.
                nInvoice = DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "Invoice")
                SysVar.TInvDetTable.ActiveIndex = "INVDET_INVOICE"
                If Not SysVar.TInvDetTable.Find("INVOICE:" & nInvoice, "INVDET_INVOICE", False, False) Then GoTo skipnext
                ' Detail rows of one invoice sit together in INVDET_INVOICE order, so the loop
                ' stops at the first row carrying another invoice number or at end of table.
                ' Example: invoice 1001 with three detail rows writes three rows, then stops on
                ' the first row of 1002.
                While DBFOpen.GetInt64Data(SysVar.TInvDetTable, "Invoice") = nInvoice And Not SysVar.TInvDetTable.EndOfTable
                    ' A row that can't be locked is left unchanged and is not retried; each locked
                    ' row is written, posted and unlocked before the cursor moves on.
                    If DBFOpen.LockRecord(SysVar.TInvDetTable, "Invoice Detail record") Then
                        SysVar.TInvDetTable.PutString("Currency", "USD")
                        SysVar.TInvDetTable.Post()
                        SysVar.TInvDetTable.Unlock(SysVar.TInvDetTable.CurrentRow.RowId)
                    End If
                    SysVar.TInvDetTable.Next()
                End While
skipnext:
            End If
            SysVar.TInvoiceTable.Next()
        End While
        ' Returns True once the full pass is done, after disposing the status window.
        nInvoice = 0
        bOpenForm.Dispose()
        bOpenForm = Nothing
        Return True
    End Function
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Function ContNumSplit() As Boolean
        ' Rewrites container-style fields through SplitContNumber and resets some flags in five
        ' table passes run one after another: driver amounts, hourly detail, job detail, jobs,
        ' then invoice detail. Rows that won't lock are skipped, and the function returns True at
        ' the end.
        Dim bOpenForm As New frmStatus
        bOpenForm.Show("Upgrading Data File.... Please wait.....")
        Dim cCont As String = ""

        SysVar.TDrAmtTable.ActiveIndex = "DRAMT_JOBNO"
        SysVar.TDrAmtTable.First()
        While Not SysVar.TDrAmtTable.EndOfTable
            ' Driver/owner dispatch rows: PayHourly is cleared and both container fields are
            ' reformatted with a cap of 20 characters.
            If DBFOpen.LockRecord(SysVar.TDrAmtTable, "Driver/Owner Dispatch record") = True Then
                cCont = DBFOpen.GetStrData(SysVar.TDrAmtTable, "JobNo").ToString.Trim
                SysVar.TDrAmtTable.PutBoolean("PayHourly", False)

                cCont = DBFOpen.GetStrData(SysVar.TDrAmtTable, "Container").ToString
                SysVar.TDrAmtTable.PutString("Container", SplitContNumber(cCont.ToString, 20).ToString)
                cCont = DBFOpen.GetStrData(SysVar.TDrAmtTable, "Container2").ToString
                SysVar.TDrAmtTable.PutString("Container2", SplitContNumber(cCont.ToString, 20).ToString)
                SysVar.TDrAmtTable.Post()
                SysVar.TDrAmtTable.Unlock(SysVar.TDrAmtTable.CurrentRow.RowId)
            End If
            SysVar.TDrAmtTable.Next()
        End While


        ' Hourly pay detail: only the two container fields change, capped at 20.
        SysVar.THDetTable.ActiveIndex = "HDET_JOBNO"
        SysVar.THDetTable.First()
        While Not SysVar.THDetTable.EndOfTable
            If DBFOpen.LockRecord(SysVar.THDetTable, "Hourly Pay record") Then
                cCont = DBFOpen.GetStrData(SysVar.THDetTable, "Container").ToString
                SysVar.THDetTable.PutString("Container", SplitContNumber(cCont.ToString, 20).ToString)
                cCont = DBFOpen.GetStrData(SysVar.THDetTable, "Container2").ToString
                SysVar.THDetTable.PutString("Container2", SplitContNumber(cCont.ToString, 20).ToString)
                SysVar.THDetTable.Post()
                SysVar.THDetTable.Unlock(SysVar.THDetTable.CurrentRow.RowId)
            End If
            SysVar.THDetTable.Next()
        End While


        ' Job detail rows get the same two-field reformat, capped at 20.
        SysVar.TJobDetTable.ActiveIndex = "JOBDET_JOBNO"
        SysVar.TJobDetTable.First()
        While Not SysVar.TJobDetTable.EndOfTable
            If DBFOpen.LockRecord(SysVar.TJobDetTable, "Job Detail record") Then
                cCont = DBFOpen.GetStrData(SysVar.TJobDetTable, "Container").ToString
                SysVar.TJobDetTable.PutString("Container", SplitContNumber(cCont.ToString, 20).ToString)
                cCont = DBFOpen.GetStrData(SysVar.TJobDetTable, "Container2").ToString
                SysVar.TJobDetTable.PutString("Container2", SplitContNumber(cCont.ToString, 20).ToString)
                SysVar.TJobDetTable.Post()
                SysVar.TJobDetTable.Unlock(SysVar.TJobDetTable.CurrentRow.RowId)
            End If
            SysVar.TJobDetTable.Next()
        End While

        ' Job rows: besides the containers, CutOffDate is copied from DropDate when DropDate isn't
        ' null, and Dispatched is recomputed.
        SysVar.TJobNoTable.ActiveIndex = "JOBNO_JOBNO"
        SysVar.TJobNoTable.First()
        While Not SysVar.TJobNoTable.EndOfTable
            If DBFOpen.LockRecord(SysVar.TJobNoTable, "Job record") Then
                cCont = DBFOpen.GetStrData(SysVar.TJobNoTable, "Container").ToString
                SysVar.TJobNoTable.PutString("Container", SplitContNumber(cCont.ToString, 20).ToString)
                cCont = DBFOpen.GetStrData(SysVar.TJobNoTable, "Container2").ToString
                SysVar.TJobNoTable.PutString("Container2", SplitContNumber(cCont.ToString, 20).ToString)
                If Not SysVar.TJobNoTable.Get("DropDate").IsNull Then
                    SysVar.TJobNoTable.PutDateTime("CutOffDate", CDate(SysVar.TJobNoTable.Get("DropDate").Value))
                End If
                ' Dispatched starts False and becomes True only if a driver-amount row with this
                ' job number exists, so a job with no dispatch rows ends up not dispatched
                ' whatever it held before.
                SysVar.TJobNoTable.PutBoolean("Dispatched", False)
                cCont = DBFOpen.GetStrData(SysVar.TJobNoTable, "JobNo").ToString.Trim
                ' The job number is padded to 10 characters with FillInSpace and passed through
                ' PrepareStr before the "JOBNO:" key is built; mnuSystemInvDet builds its job key
                ' the same way.
                cCont = SysFunc.FillInSpace(cCont.ToString, 10)
                If SysVar.TDrAmtTable.Find("JOBNO:" & SysFunc.PrepareStr(cCont.ToString), "DRAMT_JOBNO", False, False) = True Then
                    SysVar.TJobNoTable.PutBoolean("Dispatched", True)
                End If
                SysVar.TJobNoTable.Post()
                SysVar.TJobNoTable.Unlock(SysVar.TJobNoTable.CurrentRow.RowId)
            End If
            SysVar.TJobNoTable.Next()
        End While

        ' Invoice detail: BolNumber and Container2 are reformatted with a 25-character cap instead
        ' of 20.
        SysVar.TInvDetTable.ActiveIndex = "INVDET_INVOICE"
        SysVar.TInvDetTable.First()

        While Not SysVar.TInvDetTable.EndOfTable
            If DBFOpen.LockRecord(SysVar.TInvDetTable, "Invoice Detail record") = True Then
                cCont = DBFOpen.GetStrData(SysVar.TInvDetTable, "BolNumber").ToString
                SysVar.TInvDetTable.PutString("BolNumber", SplitContNumber(cCont.ToString, 25).ToString)
                cCont = DBFOpen.GetStrData(SysVar.TInvDetTable, "Container2").ToString
                SysVar.TInvDetTable.PutString("Container2", SplitContNumber(cCont.ToString, 25).ToString)
                SysVar.TInvDetTable.Post()
                SysVar.TInvDetTable.Unlock(SysVar.TInvDetTable.CurrentRow.RowId)
            End If
            SysVar.TInvDetTable.Next()

        End While

        cCont = Nothing
        bOpenForm.Dispose()
        bOpenForm = Nothing
        Return True
    End Function
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Function SplitContNumber(ByVal cNum As String, ByVal nLen As Integer) As String
        ' Puts one space after the fourth character and trims what follows, uppercases, then caps
        ' the length at nLen. Example: "abcu1234567" becomes "ABCU 1234567"; an input of four
        ' characters or fewer after trimming, such as "AB12", is only trimmed and uppercased, and
        ' an empty string stays empty.
        Dim cFinCont As String = cNum.ToString
        ' The length test uses the trimmed value, but the split is taken from the untrimmed cNum,
        ' so leading spaces shift the split point: "  ABCDE" gives "  AB" & " " & "CDE", which
        ' trims to "AB CDE".
        If cNum.ToString.Trim.Length > 4 Then
            cFinCont = Mid(cNum, 1, 4) & " " & Mid(cNum, 5).ToString.Trim
        End If
        cFinCont = cFinCont.ToString.Trim.ToUpper
        ' Truncation happens after the space is inserted, so the space counts toward nLen: with
        ' nLen 20 an 11-character container becomes 12 characters and fits, while with nLen 5
        ' "ABCU1234567" gives "ABCU " and the final Trim returns "ABCU".
        If cFinCont.ToString.Length > nLen Then
            cFinCont = Mid(cFinCont.ToString, 1, nLen).ToString
        End If

        Return cFinCont.ToString.Trim
    End Function
    Private Function DateMatchInvTrans() As Boolean
        Dim bOpenForm As New frmStatus
        bOpenForm.Show("Upgrading Data File.... Please wait.....")
        Dim nInvoice As Int64 = 0

        nInvoice = 0
        Dim nNewDate As Date

        bOpenForm.Dispose()
        bOpenForm = Nothing
        DateMatchInvTrans = True
    End Function
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub mnuSystemInvDet_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSystemInvDet.Click
        ' The upgrade routines are called in this order, and the handler returns at the first one
        ' that reports True; the invoice detail rebuild below runs only when none of them does.
        If DateMatchInvTrans() = True Then
            Exit Sub
        End If
        If UpInvDetCurrency() = True Then Exit Sub
        If ContNumSplit() = True Then Exit Sub

        Dim nInvoice As Int64 = 0
        Dim nInvDet As Int64 = 0
        Dim cJob As String = ""
        Dim dNewDate As Date = Now.Date
        Dim bFound As Boolean = True
        ' Guard against running twice: if the first row in INVDET_INVOICE order already has an
        ' INVDETID above zero, the whole update is treated as done. Only that first row is
        ' checked.
        SysVar.TInvDetTable.ActiveIndex = "INVDET_INVOICE"
        SysVar.TInvDetTable.First()
        If DBFOpen.GetInt64Data(SysVar.TInvDetTable, "INVDETID") > 0 Then
            MsgBox("Already Done")
            Exit Sub
        End If
        ' The first pass over invoice details gives each row a new id, marks it as a non-hourly
        ' JOB line and sets its job date.
        While Not SysVar.TInvDetTable.EndOfTable
            ' The job date defaults to BolDate, or to today's date when BolDate is null; a
            ' matching job's PickUpDate, when present, overrides either.
            If Not SysVar.TInvDetTable.Get("BolDate").IsNull Then
                dNewDate = CDate(SysVar.TInvDetTable.Get("BolDate").Value)
            Else
                dNewDate = Now.Date
            End If

            nInvoice = DBFOpen.GetInt64Data(SysVar.TInvDetTable, "Invoice")
            cJob = DBFOpen.GetStrData(SysVar.TInvDetTable, "JOBNO").ToString.Trim
            ' Blank job numbers skip the job lookup; otherwise the key is padded to 10 characters
            ' and passed through PrepareStr, as in ContNumSplit.
            If cJob.ToString.Length > 0 Then
                cJob = SysFunc.FillInSpace(cJob.ToString, 10)
                If SysVar.TJobNoTable.Find("JOBNO:" & SysFunc.PrepareStr(cJob.ToString), "JOBNO_JOBNO", False, False) = True Then
                    If Not SysVar.TJobNoTable.Get("PickUpDate").IsNull Then
                        dNewDate = CDate(SysVar.TJobNoTable.Get("PickUpDate").Value)
                    End If
                    ' The found job gets this detail row's invoice number; when several detail
                    ' rows name the same job, the last one processed wins.
                    If DBFOpen.LockRecord(SysVar.TJobNoTable, "Jobs File") Then
                        SysVar.TJobNoTable.PutInt64("Invoice", nInvoice)
                        SysVar.TJobNoTable.Post()
                        SysVar.TJobNoTable.Unlock(SysVar.TJobNoTable.CurrentRow.RowId)
                    End If
                End If
            End If
            ' A new id is taken from SysFunc.ReturnNextInvDetId for every row, before the lock on
            ' that row is attempted.
            nInvDet = SysFunc.ReturnNextInvDetId()
            ' Hours and HourRate are zeroed and Hourly is cleared, so each updated detail becomes
            ' a plain JOB line dated by the rule above.
            If DBFOpen.LockRecord(SysVar.TInvDetTable, "Invoice Detail") Then
                SysVar.TInvDetTable.PutInt64("InvDetId", nInvDet)
                SysVar.TInvDetTable.PutString("InvType", "JOB")
                SysVar.TInvDetTable.PutDateTime("JobDate", dNewDate.Date)
                SysVar.TInvDetTable.PutBoolean("Hourly", False)
                SysVar.TInvDetTable.PutDouble("Hours", 0.0)
                SysVar.TInvDetTable.PutDouble("HourRate", 0.0)
                SysVar.TInvDetTable.Post()
                SysVar.TInvDetTable.Unlock(SysVar.TInvDetTable.CurrentRow.RowId)
            End If
            SysVar.TInvDetTable.Next()
        End While
        ' Second pass over jobs: Invoice values of zero or below are written back as 0, so
        ' negative values become 0, and both hourly flags are cleared.
        SysVar.TJobNoTable.ActiveIndex = "JOBNO_JOBNO"
        SysVar.TJobNoTable.First()
        While Not SysVar.TJobNoTable.EndOfTable
            If DBFOpen.LockRecord(SysVar.TJobNoTable, "Jobs File") Then
                If DBFOpen.GetInt64Data(SysVar.TJobNoTable, "Invoice") <= 0 Then
                    SysVar.TJobNoTable.PutInt64("Invoice", 0)
                End If
                SysVar.TJobNoTable.PutBoolean("Hourly", False)
                SysVar.TJobNoTable.PutBoolean("PayHourly", False)
                SysVar.TJobNoTable.Post()
                SysVar.TJobNoTable.Unlock(SysVar.TJobNoTable.CurrentRow.RowId)
            End If
            SysVar.TJobNoTable.Next()
        End While

        ' Third pass: A/R transactions are linked to the invoice detail row whose BolNumber
        ' matches the transaction's CheqNo.
        SysVar.TTransTable.ActiveIndex = "TRANS_INVOICE"
        SysVar.TTransTable.First()
        While Not SysVar.TTransTable.EndOfTable
            ' Only transaction types "X" and "Y" are handled; TransType is compared as returned,
            ' without trimming and case-sensitively.
            If DBFOpen.GetStrData(SysVar.TTransTable, "TransType") = "X" _
                Or DBFOpen.GetStrData(SysVar.TTransTable, "TransType") = "Y" Then
                ' bFound records whether any detail row of this invoice matched the transaction.
                bFound = False
                nInvoice = DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice")
                SysVar.TInvDetTable.ActiveIndex = "INVDET_INVOICE"
                If SysVar.TInvDetTable.Find("INVOICE:" & nInvoice, "INVDET_INVOICE", False, False) Then
                    ' CheqNo and BolNumber are compared trimmed and uppercased. The loop does not
                    ' stop at a match, so if several detail rows of the invoice share one
                    ' BolNumber, the transaction ends up with the id of the last row it locked.
                    While DBFOpen.GetInt64Data(SysVar.TInvDetTable, "INVOICE") = nInvoice And Not SysVar.TInvDetTable.EndOfTable
                        nInvDet = DBFOpen.GetInt64Data(SysVar.TInvDetTable, "InvDetId")
                        If DBFOpen.GetStrData(SysVar.TTransTable, "CheqNo").ToString.Trim.ToUpper = DBFOpen.GetStrData(SysVar.TInvDetTable, "BolNumber").ToString.Trim.ToUpper Then
                            If DBFOpen.LockRecord(SysVar.TTransTable, "A/R Trans Table") = True Then
                                SysVar.TTransTable.PutInt64("InvDetId", nInvDet)
                                SysVar.TTransTable.Post()
                                SysVar.TTransTable.Unlock(SysVar.TTransTable.CurrentRow.RowId)
                                bFound = True
                            End If
                        End If
                        SysVar.TInvDetTable.Next()
                    End While
                End If

                ' No match, or no detail rows for the invoice: InvDetId is written as 0, so an
                ' unmatched transaction doesn't keep its previous value, provided the lock
                ' succeeds.
                If bFound = False Then
                    If DBFOpen.LockRecord(SysVar.TTransTable, "A/R Trans Table") = True Then
                        SysVar.TTransTable.PutInt64("InvDetId", 0)
                        SysVar.TTransTable.Post()
                        SysVar.TTransTable.Unlock(SysVar.TTransTable.CurrentRow.RowId)
                        bFound = True
                    End If
                End If

            End If
            SysVar.TTransTable.Next()
        End While
        cJob = Nothing
        nInvoice = 0
        nInvDet = 0
        bFound = False
        ' One message at the end; rows that could not be locked are not reported.
        MsgBox("Update Complete")
    End Sub

    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub TSMenu_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles TSMenu.ItemClicked
        '+++ Each toolbar button does what the menu item of the same caption does
        Select Case e.ClickedItem.Name.ToUpper
            ' The clicked button's Name is uppercased before matching, so its case doesn't matter,
            ' and a name that isn't listed does nothing. PerformClick runs the menu item's own
            ' Click handler, so toolbar buttons go through the same ScrAccess checks as the menu.
            Case "TSMENUJOBS"
                mnuJobs.PerformClick()
            Case "TSMENUDISPATCH"
                mnuDispatch.PerformClick()
            Case "TSMENUINVOICE"
                mnuInvoicing.PerformClick()
            Case "TSMENURECEIPTS"
                mnuReceiptsApplyPayments.PerformClick()
            Case "TSMENUCUSTOMER"
                mnuTablesCustomer.PerformClick()
            Case "TSMENUTRUCK"
                mnuTablesUnitTruck.PerformClick()
            Case "TSMENUDRIVER"
                mnuTablesDrivers.PerformClick()
            Case "TSMENUPAYABLES"
                mnuPayablesInvoices.PerformClick()
            ' Exit is routed through mnuFileExit, like the menu command.
            Case "TSMENUEXIT"
                mnuFileExit.PerformClick()
        End Select
    End Sub
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub mnuBooking_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBooking.Click
        '+++ This Event Opens the Booking List, where bookings are added and edited
        If SysFunc.ScrAccess(8, "WV") = True Then
            ' Booking uses the id 8 gate like Jobs and Dispatch. The cursor is reset before
            ' ShowDialog so the modal list isn't shown under the wait cursor, and the form is
            ' disposed once it closes.
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim frm As New LookBook("")
            System.Windows.Forms.Cursor.Current = Cursors.Default
            frm.ShowDialog()
            frm.Dispose()
        End If
    End Sub
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub mnuCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCustomer.Click
        '+++ The same screen as Tables > Customer
        mnuTablesCustomer.PerformClick()
    End Sub
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub mnuDispatch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDispatch.Click
        '+++ This Event Opens the Dispatch Form
        If SysFunc.ScrAccess(8, "WV") = True Then
            ' Dispatch; the toolbar's TSMENUDISPATCH button comes here.
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim frm As New Dispatch
            frm.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub mnuDriverHourlyPay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDriverHourlyPay.Click
        '+++ This Event Opens the Open Hourly Pay List
        If SysFunc.ScrAccess(EnumScrId.Truck_Owners, "WV") = True Then
            ' Open hourly list: FrmHourly is built with no argument, while the closed list below
            ' passes True.
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim frm As New FrmHourly()
            frm.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub mnuDriverClosedHourlyPay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDriverClosedHourlyPay.Click
        '+++ This Event Opens the Closed Hourly Pay List
        If SysFunc.ScrAccess(EnumScrId.Truck_Owners, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ' Same form class as the open hourly list, constructed with True.
            Dim frm As New FrmHourly(True)
            frm.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub mnuDriverPaymentList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDriverPaymentList.Click
        '+++ This Event Opens the Driver / Owner Payment List
        If SysFunc.ScrAccess(EnumScrId.Truck_Owners, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ' Payment list, behind the same Truck_Owners "WV" gate as the other driver-pay
            ' screens.
            Dim frm As New FrmPaidList
            frm.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub mnuGlobalChangeDriver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGlobalChangeDriver.Click
        '+++ This Event Opens the Change Driver ID Form
        If SysFunc.ScrAccess(EnumScrId.System_Configuration, "W") = True Then
            ' Driver, truck unit and trailer unit renumbering all sit behind System_Configuration
            ' "W".
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim frm As New ChgDrv
            frm.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub mnuGlobalChangeTruckUnitNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGlobalChangeTruckUnitNo.Click
        '+++ This Event Opens the Change Truck Unit Number Form
        If SysFunc.ScrAccess(EnumScrId.System_Configuration, "W") = True Then
            ' Truck unit number change, same gate as the driver change.
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim frm As New ChgUnitNo
            frm.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub mnuGlobalChangeTrailerUnitNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGlobalChangeTrailerUnitNo.Click
        '+++ This Event Opens the Change Trailer Unit Number Form
        If SysFunc.ScrAccess(EnumScrId.System_Configuration, "W") = True Then
            ' Trailer unit number change, same gate.
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim frm As New ChgTrUnitNo
            frm.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub mnuReportsJobToInv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportsJobToInv.Click
        '+++ This Event Opens the Print Jobs to Invoice List Form
        If SysFunc.ScrAccess(9, "WV") = True Then
            ' The job-to-invoice report shares literal id 9 with the customer sales totals.
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim frm As New PrJobsToInv
            frm.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub mnuReportsPostingDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportsPostingDetail.Click
        '+++ This Event Opens the Print Transaction List by Transaction Date Form
        If SysFunc.ScrAccess(9, "WV") = True Then
            ' Transaction list report, literal id 9.
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim frm As New PrTransList
            frm.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub mnuReportsPostingSummary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportsPostingSummary.Click
        '+++ This Event Opens the Postings Summary Totals by Transaction Date Form
        If SysFunc.ScrAccess(9, "WV") = True Then
            ' Posting summary opens PrTaxSub behind literal id 9.
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim frm As New PrTaxSub
            frm.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub mnuReportsBookingDetailList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportsBookingDetailList.Click
        '+++ This Event Opens the Print Booking Detail List Form
        If SysFunc.ScrAccess(9, "WV") = True Then
            ' Booking detail list, literal id 9 like the other sales reports.
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim frm As New PrBookDet
            frm.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub mnuSystemImpCust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSystemImpCust.Click
        '+++ This Event Opens the Import Customer Data Form
        If SysFunc.ScrAccess(EnumScrId.System_Configuration, "W") = True Then
            ' The import screen is constructed with the "CUST" argument and shown modeless.
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim frm As New ImpCust("CUST")
            frm.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub mnuSystemPostingPeriod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSystemPostingPeriod.Click
        '+++ This Event Opens the Transactions Posting Period Form
        If SysFunc.ScrAccess(EnumScrId.System_Configuration, "W") = True Then
            ' Posting period is shown modally with no wait cursor and is disposed once closed.
            Dim frm As New FrmFiscalDates
            frm.ShowDialog()
            frm.Dispose()
        End If
    End Sub
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub mnuSystemSalesTax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSystemSalesTax.Click
        '+++ This Event Opens the Sales Tax Defaults Form
        If SysFunc.ScrAccess(EnumScrId.System_Configuration, "W") = True Then
            ' Sales tax defaults, behind System_Configuration "W".
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim frm As New TaxDefault
            frm.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub mnuTablesLoadDrop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTablesLoadDrop.Click
        '+++ This Event Opens the Load/Drop Address List
        If SysFunc.ScrAccess(4, "WV") = True Then
            ' Literal id 4 with "WV" gates the load/drop address list.
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim frm As New FrmLD
            frm.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub

#End Region
End Class
