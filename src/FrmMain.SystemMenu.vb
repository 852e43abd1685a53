Imports System.IO
Imports VistaDB.Provider
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region "Methods"

    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub mnuReportsBadDebt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportsBadDebt.Click
        '+++ This Event Opens the Print Bad Debt List Form
        If SysFunc.ScrAccess(9, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim frm As New PrBadDebt
            frm.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub mnuSystemEmailDef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSystemEmailDef.Click
        '+++ This Event Opens the E-Mail Defaults Form
        If SysFunc.ScrAccess(EnumScrId.System_Configuration, "W") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim frm As New EMailDef
            frm.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub mnuTablesCellProvider_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTablesCellProvider.Click
        '+++ This Event Opens the Cellular Provider List
        If SysFunc.ScrAccess(5, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim frm As New FrmCellProv
            frm.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub mnuTablesCityCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTablesCityCode.Click
        '+++ This Event Opens the City Code List
        If SysFunc.ScrAccess(5, "WV") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim frm As New FrmCity
            frm.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub mnySystemChequeLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnySystemChequeLayout.Click
        '+++ This Event Opens the Cheque Layout Form
        If SysFunc.ScrAccess(EnumScrId.System_Configuration, "W") = True Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim frm As New ChqLayout
            frm.Show()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub mnuSystemGridLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSystemGridLayout.Click
        '+++ This Event Removes the User's Saved Grid Layouts, so every Grid opens with its Default Layout
        Dim cUser As String
        Dim cGrid As String

        ' Both guards come before anything is touched. A failed access check or a No answer leaves
        ' every layout file and row in place.
        If SysFunc.ScrAccess(EnumScrId.System_Configuration, "W") = False Then Exit Sub
        If MsgBox("Reset all Grid Layouts to their Default Settings?", MsgBoxStyle.YesNo, "Reset Grid Layout") = MsgBoxResult.No Then Exit Sub

        ' The user id is trimmed, upper-cased and passed through FillInSpace with 10. FrmPass
        ' builds its LOGINID key the same way, so the USERID search matches the stored key.
        cUser = SysFunc.FillInSpace(SysVar.iUserId.ToString.Trim.ToUpper, 10)
        ' Each pass finds the user's first remaining layout, removes its file and its row.
        Do While SysVar.TGrLayoutTable.Find("USERID:" & SysFunc.PrepareStr(cUser.ToString), "GRLAYOUT_USERGR", False, False) = True
            ' GridName is read while the row is still current, because after Delete the name can
            ' no longer be taken from it.
            cGrid = DBFOpen.GetStrData(SysVar.TGrLayoutTable, "GridName").ToString.Trim
            ' The forms name the file in their own case (Job.txt for JOB), so any case matches.
            For Each cName As String In Directory.GetFiles(SysFunc.ReturnUserDataPath())
                If String.Equals(Path.GetFileName(cName), cGrid.ToString & ".txt", StringComparison.OrdinalIgnoreCase) Then
                    ' Every file in the user data folder whose name matches is removed. When no
                    ' file matches, the pass still goes on to delete the row.
                    File.Delete(cName)
                End If
            Next
            ' If the row cannot be locked, the routine stops without the closing message. This
            ' grid's file may already be gone, but its row remains, so a later run finds that row
            ' first and finishes the job. The loop ends only because each pass deletes the row it
            ' found.
            If DBFOpen.LockRecord(SysVar.TGrLayoutTable, "Grid layout record") = False Then Exit Sub
            ' The row id is taken before Delete, so Unlock gets the id of the row that was locked,
            ' whatever row is current afterward.
            Dim nRowId As Long = SysVar.TGrLayoutTable.CurrentRow.RowId
            SysVar.TGrLayoutTable.Delete()
            SysVar.TGrLayoutTable.Post()
            SysVar.TGrLayoutTable.Unlock(nRowId)
        Loop
        cUser = Nothing
        cGrid = Nothing

        ' This message also appears when the user had no saved layouts and the loop body never
        ' ran.
        MsgBox("All Grid Layouts Reset to Default Settings.", MsgBoxStyle.Information, "Reset Grid Layout")
    End Sub
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub mnuSystemLicense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSystemLicense.Click
        '+++ This Event Saves the License Key Code to Calnomex.Txt and Checks it as at Start-up
        Dim cCode As String
        Dim nFile As Integer

        If SysFunc.ScrAccess(1, "W") = False Then Exit Sub
        cCode = InputBox("Enter the License Key Code", "License Key Code", SysVar.iLicCode.ToString).ToString.Trim
        ' Cancel or a blank code leaves the saved code as it is.
        If cCode.Length = 0 Then Exit Sub

        ' Written as one quoted field, the form CheckLicense reads back with Input.
        nFile = FreeFile()
        ' OpenMode.Output replaces whatever Calnomex.Txt held. The path is joined with no
        ' separator, so ReturnUserDataPath must already end with one.
        FileOpen(nFile, SysFunc.ReturnUserDataPath().ToString & "Calnomex.Txt", OpenMode.Output)
        WriteLine(nFile, cCode.ToString)
        ' The file is closed before CheckLicense runs, so the code is fully written when it is
        ' read back.
        FileClose(nFile)

        CheckLicense()
        ' Acceptance needs both values left by CheckLicense: the license flag must be set, and the
        ' loaded code must equal the one typed.
        If SysVar.iLicense = True And SysVar.iLicCode.ToString = cCode.ToString Then
            MsgBox("License Key Code Accepted.", MsgBoxStyle.Information, "License Key Code")
        Else
            ' The rejected code stays saved in Calnomex.Txt, since the file was written before the
            ' check.
            MsgBox("License Key Code NOT Valid. The System runs as a DEMO SYSTEM.", MsgBoxStyle.Critical, "License Key Code")
        End If
        cCode = Nothing
    End Sub
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub mnuSystemDataIntegrity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSystemDataIntegrity.Click
        '+++ This Event Checks each Posted Invoice's Balance and Status against its A/R Transactions and Corrects them
        Dim VDA As VistaDBDataAdapter
        Dim Ds As New DataSet
        Dim nInv As Long
        Dim dOldBal As Double
        Dim cOldStatus As String
        Dim nFixed As Integer = 0

        If SysFunc.ScrAccess(EnumScrId.System_Configuration, "W") = False Then Exit Sub
        If MsgBox("Check the Balance of every Posted Invoice against its A/R Transactions and Correct it?", MsgBoxStyle.YesNo, "Data Integrity") = MsgBoxResult.No Then Exit Sub

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim mForm As New frmStatus
        mForm.Show("Checking Invoice Balances... Please Wait...")

        ' The invoice numbers are read first, since PostInvStatus moves the invoice table.
        VDA = New VistaDBDataAdapter
        ' Every invoice is read and the posted filter is applied in the loop. ORDER BY makes the
        ' corrections run in invoice-number order.
        VDA.SelectCommand = New VistaDBCommand("SELECT INVOICE, POSTED FROM INVOICE ORDER BY INVOICE", SysVar.TCon)
        VDA.Fill(Ds, "INVOICE")
        ' The adapter is released right after Fill. The DataSet keeps the rows, so the loop does
        ' not depend on the invoice table's position.
        VDA.Dispose()

        For Each oRow As DataRow In Ds.Tables("INVOICE").Rows
            ' A null POSTED value counts as not posted, and that invoice is skipped.
            If Not IsDBNull(oRow("POSTED")) AndAlso CBool(oRow("POSTED")) = True Then
                nInv = CLng(oRow("INVOICE"))
                ' Find puts TInvoiceTable on this invoice. The balance and status are saved before
                ' PostInvStatus runs, so they can be compared afterward. An invoice in the list
                ' but no longer found by Find is skipped.
                If SysVar.TInvoiceTable.Find("INVOICE:" & nInv, "INVOICE_INVOICE", False, False) = True Then
                    ' Both the saved and the new balance are rounded to 2 places, so
                    ' floating-point noise is not counted as a correction. For example, 12.3
                    ' stored and 12.300000001 recomputed both round to 12.3, and the invoice is
                    ' not counted.
                    dOldBal = Math.Round(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OutStand"), 2)
                    cOldStatus = DBFOpen.GetStrData(SysVar.TInvoiceTable, "InvStatus").ToString.Trim
                    ' PostInvStatus sets OutStand and InvStatus from TRANS and leaves the row current.
                    SysFunc.PostInvStatus(nInv)
                    ' Or evaluates both sides in VB, but either difference alone is enough. An
                    ' invoice whose balance and status both changed adds one to the count, not
                    ' two.
                    If Math.Round(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OutStand"), 2) <> dOldBal Or DBFOpen.GetStrData(SysVar.TInvoiceTable, "InvStatus").ToString.Trim <> cOldStatus Then
                        nFixed = nFixed + 1
                    End If
                End If
            End If
        Next
        ' The DataSet is released once every row has been handled.
        Ds.Dispose()

        ' The status form is closed only after every invoice has been checked.
        mForm.Dispose()
        mForm = Nothing
        System.Windows.Forms.Cursor.Current = Cursors.Default

        ' The count covers invoices whose rounded balance or whose status changed. Invoices that
        ' PostInvStatus left the same are not counted.
        MsgBox("Data Integrity Check Complete. " & nFixed.ToString & " Invoice Balance(s) Corrected.", MsgBoxStyle.Information, "Data Integrity")
    End Sub
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub mnuSystemTeamViewer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSystemTeamViewer.Click
        '+++ This Event Starts the Remote Support Program from the Program Folder
        Dim cProgram As String = Application.StartupPath & "\TeamViewer.exe"

        ' The program is looked for only in the application's own folder under one fixed name. The
        ' Exists check keeps Process.Start from throwing on a missing file.
        If System.IO.File.Exists(cProgram) Then
            Process.Start(cProgram)
        Else
            ' The full path is shown, so the user can see where the program was expected.
            MsgBox("Remote Support Program NOT Found: " & cProgram, MsgBoxStyle.Information, "Remote Support")
        End If
        cProgram = Nothing
    End Sub

#End Region
End Class
