Imports System.IO

''' <summary>
''' The program's start as a new user meets it, through FrmMain: choose a new data file, name it,
''' log in as the shipped user; then every menu item opens its screen.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub NewDataFileLoginAndEveryMenuItem()
        ' Closes any open set, so FrmMain starts with no data file and must go through choosing
        ' one.
        TestHelp.CloseSet()
        ' A new directory named with eight characters of a GUID, so runs do not collide.
        Dim cDir As String = Path.Combine(Path.GetTempPath(), "arstart" & Guid.NewGuid.ToString("N").Substring(0, 8))
        Directory.CreateDirectory(cDir)
        Dim frm As New FrmMain
        TestHelp.Answer(
            Sub()
                frm.Show()
                frm.Focus()
                ' Pumps messages up to 200 times, 50 ms apart, which is about ten seconds. It
                ' stops once the login has succeeded and the title shows ADMINISTRATOR.
                For i As Integer = 1 To 200
                    Application.DoEvents()
                    If SysVar.iLoginSuccess And frm.Text.Contains("ADMINISTRATOR") Then Exit For
                    Threading.Thread.Sleep(50)
                Next
            End Sub,
            Sub(f)
                ' The dialogs come in start-up order: SelVdb with New ticked, NewSet with the
                ' directory and name, then FrmPass with the shipped user. Anything else is closed.
                If TypeOf f Is SelVdb Then
                    CType(f, SelVdb).ChkNew.Checked = True
                    CType(f, SelVdb).btnNext.PerformClick()
                ElseIf TypeOf f Is NewSet Then
                    CType(f, NewSet).txtPath.Text = cDir
                    CType(f, NewSet).txtFileName.Text = "TESTCO"
                    CType(f, NewSet).btnSave.PerformClick()
                ElseIf TypeOf f Is FrmPass Then
                    CType(f, FrmPass).txtUserId.Text = "adminsys"
                    CType(f, FrmPass).txtPassword.Text = "adminsys"
                    CType(f, FrmPass).btnLogin.PerformClick()
                Else
                    f.Close()
                End If
            End Sub)
        Try
            ' NewSet must have created TESTCO.VDB5 in the chosen directory.
            Assert.True(File.Exists(Path.Combine(cDir, "TESTCO.VDB5")))
            Assert.Contains("ADMINISTRATOR", frm.Text)
            Assert.Contains("NEW COMPANY", frm.Text)

            ' Every menu item but those that change or leave the data file (and Help, which has no
            ' help file to show) opens a window.
            Dim lSkip() As String = {"mnuFileExit", "mnuFileOpenExisting", "mnuFileCreateNew", "mnuFileReIndex", "mnuFileBackup", "mnuSystemInvDet", "mnuSystemHelp"}
            Dim aErrors As New List(Of String)
            Dim cItem As String = ""
            ' Exceptions raised on the UI thread during a click reach Application.ThreadException.
            ' They are recorded under the current cItem, so every menu item is tried and not only
            ' up to the first failure.
            Dim oTrap As New Threading.ThreadExceptionEventHandler(Sub(s, e) aErrors.Add(cItem & ": " & e.Exception.ToString))
            AddHandler Application.ThreadException, oTrap
            ' Only leaf items are clicked, since a parent item only opens its submenu.
            For Each oItem As ToolStripMenuItem In MenuLeaves(frm.MSMainMenu.Items)
                If Array.IndexOf(lSkip, oItem.Name) >= 0 Then Continue For
                cItem = oItem.Name
                Dim nOpened As Integer = 0
                ' A snapshot of the open forms, so that modeless windows opened by the click can
                ' be told apart.
                Dim aBefore As List(Of Form) = Application.OpenForms.Cast(Of Form).ToList
                Try
                    TestHelp.Answer(Sub()
                                        oItem.PerformClick()
                                        Application.DoEvents()
                                    End Sub,
                                    Sub(f)
                                        ' Windows passed to the callback are counted and closed.
                                        nOpened += 1
                                        f.Close()
                                    End Sub)
                Catch ex As Exception
                    aErrors.Add(oItem.Name & ": " & ex.Message)
                End Try
                ' Forms still open that were not open before the click are modeless ones; they are
                ' counted and closed too.
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                    If Not aBefore.Contains(f) Then
                        nOpened += 1
                        TestHelp.Answer(Sub() f.Close())
                    End If
                Next
                ' An item that raised no window of either kind is reported.
                If nOpened = 0 Then aErrors.Add(oItem.Name & " opened nothing")
            Next
            ' The handler is removed before the assertion, so it cannot collect errors from later
            ' tests.
            RemoveHandler Application.ThreadException, oTrap
            Assert.Empty(aErrors)
        Finally
            ' Leaves through File Exit whatever happened, so the data file is let go.
            TestHelp.Answer(Sub() frm.mnuFileExit.PerformClick())
        End Try
    End Sub

    ''' <summary>The stage 4 upgrade, run on the current data file from SelVdb, marks an invoiced
    ''' job Complete while another user has that job's invoice open.</summary>
    <Fact>
    Public Sub StageFourUpgradeCompletesInvoicedJobWhileItsInvoiceIsOpenElsewhere()
        TestHelp.OpenNewSet()
        ' Invoice 1 and job J1 that refers to it, not yet complete.
        SysVar.TInvoiceTable.Insert() : SysVar.TInvoiceTable.PutInt64("Invoice", 1) : SysVar.TInvoiceTable.Post()
        With SysVar.TJobNoTable
            .Insert() : .PutString("JobNo", "J1") : .PutInt64("Invoice", 1) : .PutBoolean("Complete", False) : .Post()
        End With
        SysVar.TSysValueTable.First()
        ' Setting SysUpdate to 4 makes the stage 4 upgrade run when the file is next opened.
        SysVar.TSysValueTable.PutInt64("SysUpdate", 4)
        SysVar.TSysValueTable.Post()
        ' The set is closed so that SelVdb opens it itself, while invoice 1 is held locked for
        ' another user.
        TestHelp.CloseSet()
        TestHelp.LockByOtherUser("INVOICE", "INVOICE:1", "INVOICE_INVOICE")
        Dim f As New SelVdb
        TestHelp.Answer(Sub()
                            f.Show()
                            ' ChkCurr picks the current data file and not a new one.
                            f.ChkCurr.Checked = True
                            f.btnNext.PerformClick()
                        End Sub)
        f.Close()
        TestHelp.CloseSet()
        ' Reopened to read the result: SysUpdate has gone from 4 to 7, and J1 is Complete despite
        ' the lock on its invoice.
        DBFOpen.OpenAllDbf()
        Try
            SysVar.TSysValueTable.First()
            Assert.Equal(7L, DBFOpen.GetInt64Data(SysVar.TSysValueTable, "SysUpdate"))
            Assert.True(SysVar.TJobNoTable.Find("JOBNO:" & SysFunc.PrepareStr(SysFunc.FillInSpace("J1", 10)), "JOBNO_JOBNO", False, False))
            Assert.True(CBool(SysVar.TJobNoTable.Get("Complete").Value))
        Finally
            DBFOpen.CloseAllFiles()
        End Try
    End Sub

    ''' <summary>
    ''' Walks the menu depth first and yields items that have no dropdown items. Anything that is
    ''' not a ToolStripMenuItem, such as a separator, is skipped by the TryCast.
    ''' </summary>
    Private Shared Iterator Function MenuLeaves(ByVal items As ToolStripItemCollection) As IEnumerable(Of ToolStripMenuItem)
        For Each oItem As ToolStripItem In items
            Dim oMenu As ToolStripMenuItem = TryCast(oItem, ToolStripMenuItem)
            If oMenu Is Nothing Then Continue For
            If oMenu.DropDownItems.Count > 0 Then
                For Each oLeaf As ToolStripMenuItem In MenuLeaves(oMenu.DropDownItems)
                    Yield oLeaf
                Next
            Else
                Yield oMenu
            End If
        Next
    End Function

End Class
