Imports System.IO
Imports C1.Win.C1TrueDBGrid
Imports C1.Win.C1Preview

''' <summary>
''' The events the main window and the job editor handle, each through the job it carries.
''' </summary>
Public Class MainTests
    Implements IDisposable

    ''' <summary>
    ''' Each test starts on a fresh data set from TestHelp.OpenNewSet, so rows inserted by one test
    ''' are not seen by the next.
    ''' </summary>
    Public Sub New()
        TestHelp.OpenNewSet()
    End Sub

    ''' <summary>
    ''' xUnit calls Dispose after every test, passed or failed, so the set opened in the constructor
    ''' is always closed again.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        TestHelp.CloseSet()
    End Sub

    ''' <summary>
    ''' Searches the whole control tree of the form, nested containers included. An unknown name
    ''' makes the (0) index throw, and a control of another type makes CType throw, so a renamed
    ''' control fails the test at once.
    ''' </summary>
    Private Shared Function Ctl(Of T As Control)(ByVal f As Form, ByVal cName As String) As T
        Return CType(f.Controls.Find(cName, True)(0), T)
    End Function

    ''' <summary>Clicks the button captioned cText (without its "&amp;") of a message box.</summary>
    Private Shared Sub Press(ByVal w As Form, ByVal cText As String)
        ' Gathers every Button under the window with an explicit stack rather than recursion. The
        ' window is pushed first, and each popped control pushes its children, so buttons inside
        ' panels or group boxes are found too.
        Dim lst As New List(Of Button)
        Dim oStack As New Stack(Of Control)
        oStack.Push(w)
        While oStack.Count > 0
            Dim c As Control = oStack.Pop()
            If TypeOf c Is Button Then lst.Add(CType(c, Button))
            For Each k As Control In c.Controls
                oStack.Push(k)
            Next
        End While
        ' Captions are compared with the ampersand removed, so "&Yes" matches "Yes". The first
        ' match in stack order is used.
        Dim btn As Button = lst.FirstOrDefault(Function(b) b.Text.Replace("&", "") = cText)
        ' A window without such a button, such as a form that is no message box, is closed
        ' instead, so the flow that raised it can go on.
        If btn Is Nothing Then w.Close() Else btn.PerformClick()
    End Sub

    <Fact>
    Public Sub ChequeLayout_SavesAFieldPosition()
        ' The layout is saved to this file in the data path. Once the form is gone, C1Report loads
        ' the file anew, which checks what reached disk and not only what the form holds.
        Dim cFile As String = SysVar.iDataFilePath & "CHEQ_JALDANIX.XML"
        Using frm As New ChqLayout
            TestHelp.Answer(Sub()
                                frm.Show()
                                Dim lv As ListView = Ctl(Of ListView)(frm, "lvFields")
                                ' The fourth entry of the list (index 3) is selected. The
                                ' assertion reads it back as PAYEE, so the test depends on the
                                ' order of that list.
                                lv.Items(3).Selected = True
                                Ctl(Of NumericUpDown)(frm, "NudLeft").Value = 1000
                                Ctl(Of Button)(frm, "btnSave").PerformClick()
                            End Sub)
        End Using
        Dim oRep As New C1.C1Report.C1Report
        ' CHEQUE_DATE names the report inside the file; the field's Left must equal the 1000 set
        ' in NudLeft, unscaled.
        oRep.Load(cFile, "CHEQUE_DATE")
        Assert.Equal(1000.0, oRep.Fields("PAYEE").Left)
    End Sub

    <Fact>
    Public Sub EditJob_SaveWritesTheNewJobAndFrmJobListsIt()
        With SysVar.TCustomerTable
            .Insert() : .PutString("Cust_Code", "CUST1") : .PutString("Company", "FIRST HAULAGE") : .PutString("Currency", "CDN") : .Post()
        End With
        ' EditJob hands the new job number back through iRetVal. Clearing it first keeps a value
        ' left by an earlier test from passing for the new job.
        SysVar.iRetVal = ""
        Dim nResult As DialogResult = DialogResult.None
        ' Opened as Jobs opens it for a new job; the fields are filled and Save clicked in the dialog.
        Using frm As New EditJob(" ", True, False)
            ' ShowDialog blocks, so the fields are filled from the callback while the dialog is
            ' up. Any other window that appears, such as a message, is closed instead.
            TestHelp.Answer(Sub() nResult = frm.ShowDialog(),
                            Sub(w)
                                If w Is frm Then
                                    Ctl(Of TextBox)(frm, "txtCust_Code").Text = "CUST1"
                                    Ctl(Of TextBox)(frm, "txtContainer").Text = "ABCU1234567"
                                    Ctl(Of Button)(frm, "btnSave").PerformClick()
                                Else
                                    w.Close()
                                End If
                            End Sub)
        End Using
        Assert.Equal(DialogResult.OK, nResult)
        ' The returned job number must begin with "J"; it is trimmed because the key below is
        ' built from the bare number.
        Dim cJob As String = SysVar.iRetVal.ToString.Trim
        Assert.StartsWith("J", cJob)
        ' The key is the job number padded by FillInSpace to 10 characters for the JOBNO_JOBNO
        ' index. Find positions the table on that row, and the two GetStrData reads that follow
        ' depend on it having returned True.
        Assert.True(SysVar.TJobNoTable.Find("JOBNO:" & SysFunc.PrepareStr(SysFunc.FillInSpace(cJob, 10)), "JOBNO_JOBNO", False, False))
        Assert.Equal("CUST1", DBFOpen.GetStrData(SysVar.TJobNoTable, "Cust_Code").ToString.Trim)
        Assert.Equal("ABCU1234567", DBFOpen.GetStrData(SysVar.TJobNoTable, "Container").ToString.Trim)

        ' The job search list shows it.
        Using f As New FrmJob(cJob, "JOBNO_ID")
            ' FrmJob opens on the new number with the JOBNO_ID index. Exactly one row must come
            ' back, with the job number in column 0.
            TestHelp.Answer(Sub() f.Show())
            Dim g As C1TrueDBGrid = Ctl(Of C1TrueDBGrid)(f, "DbGJob")
            Assert.Equal(1, g.Splits(0).Rows.Count)
            Assert.Equal(cJob, g.Item(0, 0).ToString.Trim)
        End Using
    End Sub

    ''' <summary>A job saved in EditJob (which writes no COMPLETE) is listed by To Dispatch.</summary>
    <Fact>
    Public Sub EditJob_SavedJobIsListedToDispatch()
        ' Cleared for the same reason as in the previous test, so a job number left over cannot be
        ' mistaken for this one.
        SysVar.iRetVal = ""
        ' Only the customer is filled. The saved job carries no COMPLETE value, and that is what
        ' puts it on the To Dispatch list.
        Using frm As New EditJob(" ", True, False)
            TestHelp.Answer(Sub() frm.ShowDialog(),
                            Sub(w)
                                If w Is frm Then
                                    Ctl(Of TextBox)(frm, "txtCust_Code").Text = "CUST1"
                                    Ctl(Of Button)(frm, "btnSave").PerformClick()
                                Else
                                    w.Close()
                                End If
                            End Sub)
        End Using
        Dim cJob As String = SysVar.iRetVal.ToString.Trim
        ' ToDispatch is opened on the new job number; its grid must hold that one job.
        Using f As New ToDispatch(cJob)
            f.Show()
            Dim g As C1TrueDBGrid = Ctl(Of C1TrueDBGrid)(f, "DbGJob")
            Assert.Equal(1, g.Splits(0).Rows.Count)
            Assert.Equal(cJob, g.Item(0, 0).ToString.Trim)
        End Using
    End Sub

    <Fact>
    Public Sub FrmMain_DispatchMenuOpensTheDispatchBoard()
        Using fMain As New FrmMain
            ' The menu opens Dispatch modeless, so the form is looked up among
            ' Application.OpenForms after the click and not taken from the call.
            TestHelp.Answer(Sub() fMain.mnuDispatch.PerformClick())
            Dim frm As Dispatch = Application.OpenForms.OfType(Of Dispatch).FirstOrDefault
            Assert.NotNull(frm)
            ' Closing also runs through Answer, so any window that comes up while the board closes
            ' is dealt with.
            TestHelp.Answer(Sub() frm.Close())
        End Using
    End Sub

    <Fact>
    Public Sub FrmMain_SystemDefaults_TitleShowsTheSavedCompany()
        Using fMain As New FrmMain
            ' Only the SysValue dialog is filled and saved; any other window is closed. The title
            ' of the main window must then show the saved company, without reopening it.
            TestHelp.Answer(Sub() fMain.mnuSystemSysDefaults.PerformClick(),
                            Sub(w)
                                If TypeOf w Is SysValue Then
                                    Ctl(Of TextBox)(w, "txtCompany").Text = "TEST CARTAGE"
                                    Ctl(Of Button)(w, "btnSave").PerformClick()
                                Else
                                    w.Close()
                                End If
                            End Sub)
            Assert.Contains("TEST CARTAGE", fMain.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PrBadDebt_ListsOnlyBadDebtsOfTheCurrencyWithBalanceFromTrans()
        With SysVar.TCustomerTable
            .Insert() : .PutString("Cust_Code", "CUST1") : .PutString("Company", "FIRST HAULAGE") : .Post()
        End With
        ' 101 and 102 are CDN bad debts, 103 a USD bad debt, 104 an ordinary CDN invoice.
        With SysVar.TInvoiceTable
            .Insert() : .PutInt64("Invoice", 101) : .PutString("Cust_Code", "CUST1") : .PutString("Currency", "CDN")
            .PutBoolean("BadDebt", True) : .PutDateTime("AsOfBD", New Date(2026, 3, 1)) : .PutDouble("Total", 100.0) : .Post()
            .Insert() : .PutInt64("Invoice", 102) : .PutString("Cust_Code", "CUST1") : .PutString("Currency", "CDN")
            .PutBoolean("BadDebt", True) : .PutDateTime("AsOfBD", New Date(2026, 3, 2)) : .PutDouble("Total", 50.25) : .Post()
            .Insert() : .PutInt64("Invoice", 103) : .PutString("Cust_Code", "CUST1") : .PutString("Currency", "USD")
            .PutBoolean("BadDebt", True) : .PutDateTime("AsOfBD", New Date(2026, 3, 3)) : .PutDouble("Total", 999.0) : .Post()
            .Insert() : .PutInt64("Invoice", 104) : .PutString("Cust_Code", "CUST1") : .PutString("Currency", "CDN")
            .PutBoolean("BadDebt", False) : .PutDouble("Total", 777.0) : .Post()
        End With
        ' 101 was invoiced for 100.00 and 40.00 of it paid: 60.00 is still owed.
        With SysVar.TTransTable
            ' The payment is stored as a negative Total. The balance of an invoice is therefore
            ' the sum of its transactions: 100.00 + (-40.00) = 60.00. Invoice 102 has no
            ' transactions, so 0.00 is owed on it.
            .Insert() : .PutInt64("TransNo", 1) : .PutInt64("Invoice", 101) : .PutString("CustCode", "CUST1")
            .PutString("TransType", "I") : .PutDouble("Total", 100.0) : .PutString("Currency", "CDN") : .Post()
            .Insert() : .PutInt64("TransNo", 2) : .PutInt64("Invoice", 101) : .PutString("CustCode", "CUST1")
            .PutString("TransType", "P") : .PutDouble("Total", -40.0) : .PutString("Currency", "CDN") : .Post()
        End With
        Dim cText As String = Nothing
        Using f As New PrBadDebt
            f.Show()
            ' The first currency in the combo is taken. The assertions expect CDN, so CDN has to
            ' be the first entry of that list.
            Ctl(Of ComboBox)(f, "CmbCurrency").SelectedIndex = 0
            TestHelp.Answer(Sub() Ctl(Of Button)(f, "btnPreview").PerformClick(),
                            Sub(w)
                                ' The preview text is read while the preview is still open, before
                                ' it is closed; other windows are only closed.
                                If TypeOf w Is PreviewNew Then cText = CType(w.Controls.Find("C1PInv", True)(0), C1PrintPreviewControl).PreviewPane.Text
                                w.Close()
                            End Sub)
        End Using
        Assert.NotNull(cText)
        Assert.Contains("BAD DEBT LIST - CURRENCY: CDN", cText)
        Assert.Contains("101", cText)
        Assert.Contains("102", cText)
        ' 103 drops out on its currency and 104 because BadDebt is False. Neither may appear
        ' anywhere in the text.
        Assert.DoesNotContain("103", cText)
        Assert.DoesNotContain("104", cText)
        Assert.Contains("$60.00", cText)
        ' Totals: 100.00 + 50.25 invoiced, 60.00 + 0.00 still owed.
        Assert.Contains("$150.25", cText)
        ' The sum of the balances still owed is 60.00 + 0.00 = 60.00, the same as 101's own line.
        ' The last "$60.00" must therefore come after the totals heading, where it is the total.
        Assert.True(cText.IndexOf("TOTAL BAD DEBTS:") < cText.LastIndexOf("$60.00"))
    End Sub

    <Fact>
    Public Sub FrmMain_ResetGridLayoutRemovesOnlyTheUsersLayoutsAndFiles()
        ' A layout file for the current user and grid MAINTEST, plus a saved layout row for that
        ' user.
        Dim cFile As String = SysFunc.ReturnUserDataPath() & "MAINTEST.txt"
        File.WriteAllText(cFile, "JOBNO|Job|80")
        SysFunc.SaveGridLayOut("MAINTEST")
        With SysVar.TGrLayoutTable
            ' A layout row for another user on the same grid, which the reset must leave in place.
            .Insert() : .PutString("UserId", "OTHER") : .PutString("GridName", "MAINTEST") : .Post()
        End With
        Assert.True(SysFunc.ExistGridLayout("MAINTEST"))

        Using fMain As New FrmMain
            ' The confirmation of the reset is answered Yes.
            TestHelp.Answer(Sub() fMain.mnuSystemGridLayout.PerformClick(), Sub(w) Press(w, "Yes"))
        End Using
        ' Only the current user's file and layout row are gone. OTHER's row is still found, with
        ' the user id padded to 10 characters for GRLAYOUT_USERGR.
        Assert.False(File.Exists(cFile))
        Assert.False(SysFunc.ExistGridLayout("MAINTEST"))
        Assert.True(SysVar.TGrLayoutTable.Find("USERID:" & SysFunc.PrepareStr(SysFunc.FillInSpace("OTHER", 10)), "GRLAYOUT_USERGR", False, False))
    End Sub

    <Fact>
    Public Sub DrPay_SavingMovesKeepsTheJobOnTheDispatchBoardUntilDispatchComplete()
        ' J1 has one move: it is dispatched, not complete.
        With SysVar.TJobNoTable
            ' J1 is dispatched but not complete and not invoiced, which keeps it on the dispatch
            ' board.
            .Insert() : .PutString("JobNo", "J1") : .PutInt64("Id", 1) : .PutString("Cust_Code", "CUST1")
            .PutBoolean("Complete", False) : .PutBoolean("Dispatched", True) : .PutInt64("Invoice", 0)
            .PutDateTime("CutOffDate", Today) : .Post()
        End With
        ' One move of J1 is already on file, so the table starts at one row.
        With SysVar.TDrAmtTable
            .Insert() : .PutInt64("DrAmtNum", 1) : .PutString("JobNo", "J1") : .PutString("DriverId", "D1")
            .PutDateTime("DrDate", Today) : .PutString("InvType", "I") : .Post()
        End With
        Using fMain As New FrmMain
            TestHelp.Answer(Sub() fMain.mnuDispatch.PerformClick())
            Dim frm As Dispatch = Application.OpenForms.OfType(Of Dispatch).FirstOrDefault
            Dim g As C1TrueDBGrid = Ctl(Of C1TrueDBGrid)(frm, "DbGJobs")
            ' The move dialog is saved by its driver, "Dispatch Complete" ticked or not; the other
            ' questions are answered No.
            Dim Save = Sub(cBtn As String, lComplete As Boolean)
                           ' Each call clicks the given button on the board. In the DrPay dialog
                           ' it sets driver D2, ticks ChkDispatched only when asked to, and saves;
                           ' every other window is answered No.
                           TestHelp.Answer(Sub() Ctl(Of Button)(frm, cBtn).PerformClick(),
                                           Sub(w)
                                               If TypeOf w Is DrPay Then
                                                   Ctl(Of TextBox)(w, "txtDriverId").Text = "D2"
                                                   If lComplete Then Ctl(Of CheckBox)(w, "ChkDispatched").Checked = True
                                                   Ctl(Of Button)(w, "btnSave").PerformClick()
                                               Else
                                                   Press(w, "No")
                                               End If
                                           End Sub)
                       End Sub
            Assert.Equal(1, g.Splits(0).Rows.Count)
            Save("btnDispatch", False)
            Save("BtnEditDispatch", False)
            ' The two saves leave two rows, one more than were on file, so only one of the saves
            ' added a move.
            Assert.Equal(2L, SysVar.TDrAmtTable.RowCount)
            ' While Dispatch Complete is unticked, the job stays on the board and Complete stays
            ' False.
            Assert.Equal(1, g.Splits(0).Rows.Count)
            Assert.True(SysVar.TJobNoTable.Find("JOBNO:" & SysFunc.PrepareStr(SysFunc.FillInSpace("J1", 10)), "JOBNO_JOBNO", False, False))
            Assert.False(DBFOpen.GetBooleanData(SysVar.TJobNoTable, "Complete"))
            ' Saving with Dispatch Complete ticked empties the board at once. After the board is
            ' closed, J1 is read again from the table and is found Complete.
            Save("BtnEditDispatch", True)
            Assert.Equal(0, g.Splits(0).Rows.Count)
            TestHelp.Answer(Sub() frm.Close())
        End Using
        Assert.True(SysVar.TJobNoTable.Find("JOBNO:" & SysFunc.PrepareStr(SysFunc.FillInSpace("J1", 10)), "JOBNO_JOBNO", False, False))
        Assert.True(DBFOpen.GetBooleanData(SysVar.TJobNoTable, "Complete"))
    End Sub

    <Fact>
    Public Sub SqlErrorBox_CancelEndsTheRetries()
        ' With the read connection closed every grid query fails. Cancel in the error box ends
        ' the retries, once per query; were a box shown a third time the connection is opened
        ' again, so that a screen that only retries still ends.
        Dim Boxes = Function(f As Form, cButton As String) As Integer
                        ' Counts the SQL Error boxes that this one form raises.
                        Dim n As Integer = 0
                        ' With the read connection closed, every grid query of the form fails and
                        ' raises an error box.
                        SysVar.TCon.Close()
                        TestHelp.Answer(Sub()
                                            f.Show()
                                            ' When a button name is given, it is clicked after
                                            ' Show, for forms such as PrBookDet that query only on
                                            ' that click.
                                            If cButton IsNot Nothing Then Ctl(Of Button)(f, cButton).PerformClick()
                                        End Sub,
                                        Sub(w)
                                            ' Error boxes are recognised by a title ending in "SQL
                                            ' Error". Other windows are closed without being
                                            ' counted.
                                            If w.Text.EndsWith("SQL Error") Then
                                                n += 1
                                                ' On the third box the connection is opened again,
                                                ' so a screen that keeps retrying succeeds at last
                                                ' and the test ends. The count of 3 then fails the
                                                ' assertion.
                                                If n = 3 Then SysVar.TCon = DBFOpen.ReturnConn(SysVar.TCon, "R")
                                                Press(w, "Cancel")
                                            Else
                                                w.Close()
                                            End If
                                        End Sub)
                        ' Closing may run a query again (Dispatch reloads when its date box is left).
                        TestHelp.Answer(Sub() f.Close(), Sub(w) Press(w, "Cancel"))
                        f.Dispose()
                        ' Reopened after every form, so the next form starts with a working
                        ' connection, however many boxes came up.
                        SysVar.TCon = DBFOpen.ReturnConn(SysVar.TCon, "R")
                        Return n
                    End Function
        ' The dispatch board asks for its jobs, then for its trucks.
        Assert.Equal(2, Boxes(New Dispatch, Nothing))
        ' Each of these screens runs one grid query on opening, so Cancel in one box ends it.
        Assert.Equal(1, Boxes(New FrmJob("", "JOBNO_ID"), Nothing))
        Assert.Equal(1, Boxes(New LookJob("CUST1", "", "CDN"), Nothing))
        Assert.Equal(1, Boxes(New MsgScr, Nothing))
        Assert.Equal(1, Boxes(New ViewTrLoc, Nothing))
        Assert.Equal(1, Boxes(New ViewJobDet(1), Nothing))
        ' PrBookDet queries only when Preview is clicked, hence the button name.
        Assert.Equal(1, Boxes(New PrBookDet, "btnPreview"))
    End Sub

    <Fact>
    Public Sub DrPay_OlderMoveLeavesTheTrucksNewerLocation()
        With SysVar.TJobNoTable
            .Insert() : .PutString("JobNo", "J1") : .PutInt64("Id", 1) : .PutString("Cust_Code", "CUST1") : .Post()
        End With
        ' T1 is at YARD A, and its last move is dated today.
        With SysVar.TTruckTable
            .Insert() : .PutString("UnitNo", "T1") : .PutString("CurrLoc", "YARD A") : .PutDateTime("LastMove", Today) : .Post()
        End With
        ' A move of T1 dated five days back is saved; the other questions are answered No.
        Using f As New DrPay(0, "J1", "ADD")
            TestHelp.Answer(Sub()
                                f.Show()
                                ' The move is dated five days before the truck's LastMove.
                                Ctl(Of C1.Win.C1Input.C1DateEdit)(f, "C1DDrDate").Value = Today.AddDays(-5)
                                Ctl(Of TextBox)(f, "txtUnitNo").Text = "T1"
                                Ctl(Of TextBox)(f, "txtDropAt").Text = "PORT B"
                                Ctl(Of Button)(f, "btnSave").PerformClick()
                            End Sub, Sub(w) Press(w, "No"))
        End Using
        ' Unit numbers are padded to 12 characters for the TRUCK_UNITNO key.
        Assert.True(SysVar.TTruckTable.Find("UNITNO:" & SysFunc.PrepareStr(SysFunc.FillInSpace("T1", 12)), "TRUCK_UNITNO", False, False))
        ' The older move leaves the truck as it was: PORT B is not recorded as its location, and
        ' LastMove stays today.
        Assert.Equal("YARD A", DBFOpen.GetStrData(SysVar.TTruckTable, "CurrLoc").Trim)
        Assert.Equal(Today, CDate(SysVar.TTruckTable.Get("LastMove").Value))
    End Sub

    <Fact>
    Public Sub DrPayHead_SavesTheAmountOfTheItemsItClears()
        ' Open items of driver D1, 10 and 40 days old. The screen opens on the last 30 days and
        ' its To date is left; then only the From date goes back 60 days, and the payment is
        ' posted.
        With SysVar.TDrAmtTable
            .Insert() : .PutInt64("DrAmtNum", 1) : .PutString("DriverId", "D1") : .PutDateTime("DrDate", Today.AddDays(-10))
            .PutString("InvType", "I") : .PutString("DrStatus", "OPEN") : .PutBoolean("Pay", True) : .PutBoolean("PayHourly", False)
            .PutDouble("Amount", 100) : .Post()
            .Insert() : .PutInt64("DrAmtNum", 2) : .PutString("DriverId", "D1") : .PutDateTime("DrDate", Today.AddDays(-40))
            .PutString("InvType", "I") : .PutString("DrStatus", "OPEN") : .PutBoolean("Pay", True) : .PutBoolean("PayHourly", False)
            .PutDouble("Amount", 50) : .Post()
        End With
        Using f As New DrPayHead("DRIVER", "D1", "ADD")
            TestHelp.Answer(Sub()
                                f.Show()
                                ' ValidateChildren runs the Validating handlers of the boxes,
                                ' which stands for the user leaving the To date.
                                f.ValidateChildren()
                                ' Going back 60 days brings the 40-day-old item into range beside
                                ' the 10-day-old one.
                                Ctl(Of C1.Win.C1Input.C1DateEdit)(f, "C1DFromDate").Value = Today.AddDays(-60)
                                Ctl(Of Button)(f, "btnSave").PerformClick()
                            End Sub, Sub(w) Press(w, If(w.Text.StartsWith("Post Payment"), "Yes", "No")))
        End Using
        ' First moves to the first payment head. EndOfTable being False shows that one was
        ' written.
        SysVar.TDrPayHeadTable.First()
        Assert.False(SysVar.TDrPayHeadTable.EndOfTable)
        ' Both items fall in range, so the cheque is 100 + 50 = 150. Each cleared item gives one
        ' DrPay row, two in all.
        Assert.Equal(150.0, DBFOpen.GetDoubleData(SysVar.TDrPayHeadTable, "CheqAmt"))
        Assert.Equal(2L, SysVar.TDrPayTable.RowCount)
    End Sub

    <Fact>
    Public Sub EditBook_RefusedEntriesAreNotKept()
        ' B1 is on file. A new booking typed with that number loses the number, not its customer;
        ' a negative container count goes back to the last one (0), so the total stays 0.
        With SysVar.TCustomerTable
            .Insert() : .PutString("Cust_Code", "CUST1") : .PutString("Company", "FIRST HAULAGE") : .PutString("Currency", "CDN") : .Post()
        End With
        With SysVar.TBookingTable
            .Insert() : .PutString("Booking", "B1") : .PutString("Cust_Code", "CUST1") : .Post()
        End With
        Using f As New EditBook(" ", True, "ADD")
            TestHelp.Answer(Sub()
                                f.Show()
                                Ctl(Of TextBox)(f, "txtCust_Code").Text = "CUST1"
                                Ctl(Of TextBox)(f, "txtBooking").Text = "B1"
                                ' A negative container count, which the form must refuse.
                                Ctl(Of C1.Win.C1Input.C1NumericEdit)(f, "C1NContainers1").Value = -3
                                ' The checks run in the Validating handlers, so ValidateChildren
                                ' is what applies the refusals.
                                f.ValidateChildren()
                            End Sub)
            Assert.Equal("CUST1", Ctl(Of TextBox)(f, "txtCust_Code").Text)
            ' The booking number is cleared because B1 is already on file, while the customer code
            ' is kept.
            Assert.Equal("", Ctl(Of TextBox)(f, "txtBooking").Text)
            ' The count falls back to the last accepted value, 0, so the total stays 0.
            Assert.Equal(0.0, CDbl(Ctl(Of C1.Win.C1Input.C1NumericEdit)(f, "C1NTotalContainers").Value))
        End Using
    End Sub

End Class
