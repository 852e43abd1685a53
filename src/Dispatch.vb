''' <summary>
''' Shows open jobs (not complete, not invoiced, cut-off date on or after a chosen date) in the job
''' grid, the DRAMT move rows of the selected job in a second grid, and truck locations in a third.
''' LoadContData fills the job grid, keeps the user's row and sort, and calls OpenMoveTable for the
''' job key it leaves in cJobNo. Row, filter and sort events on the job grid call OpenMoveTable, and
''' the TSet timer reloads everything on each tick. Buttons check SysFunc.ScrAccess, stop the timer
''' while a modal dialog is open, and reload on OK. Dispatch_Load must set cSortCond and cJobNo
''' before the first LoadContData, because both are read with ToString and would fail while Nothing.
''' </summary>
Public Class Dispatch
    ''' <summary>
    ''' Set by MouseUp only when the pointer is over the data area. DoubleClick reads it and clears
    ''' it, so double-clicks on headers or other grid parts do not open the editor.
    ''' </summary>
    Dim lDClick As Boolean
    ''' <summary>
    ''' Set by column move or resize. FormClosing checks it to decide whether to offer saving the
    ''' job grid layout.
    ''' </summary>
    Dim lColChg As Boolean
    ''' <summary>
    ''' cSortCond holds the grid's last sort condition and is appended to ORDER BY on every reload.
    ''' cJobNo is the job key whose moves OpenMoveTable loads.
    ''' </summary>
    Dim cSortCond, cJobNo As String
    ''' <summary>
    ''' Both are replaced by a new DataSet on each load. FormClosing disposes the last ones.
    ''' </summary>
    Dim dsCont, dsMove As DataSet

    ''' <summary>
    ''' Rebuilds the job grid from JOBNO. It remembers the current job key, queries with the cut-off
    ''' date and sort, rebinds, loads that job's moves, returns to the remembered row through
    ''' HighlightRec, then reloads the truck grid.
    ''' </summary>
    Private Sub LoadContData()
        Dim cCurrCode As String = ""
        Dim cQuery As String = ""
        Dim cQueryStr As String
        Dim lError As Boolean = True

        ' Bookmark is negative when the grid has no current row. The key is read before rebinding
        ' so the same job can be selected again afterwards.
        If DbGJobs.Bookmark >= 0 Then
            cCurrCode = DbGJobs.Item(DbGJobs.Bookmark, 0).ToString
        End If

        Dim dCutOffDate As Date = Now()
        ' The fallback is 60 days back for the trial license code and 30 days back otherwise. For
        ' example, a non-trial user with a cleared date picker sees jobs whose CUTOFFDATE is from
        ' 30 days ago onward.
        If SysVar.iLicCode.ToString.Trim = "TRIAL_LICENSE_CODE" Then
            dCutOffDate = DateAdd(DateInterval.Day, -60, Now())
        Else
            dCutOffDate = DateAdd(DateInterval.Day, -30, Now())
        End If
        ' A non-null picker value always wins. Dispatch_Load fills the picker with the same
        ' default, so normally this is the value used.
        If C1DCutOffDate.ValueIsDbNull = False Then
            dCutOffDate = C1DCutOffDate.Value
        End If

        ' JOBNO must stay the first column: every DbGJobs.Item(..., 0) call in this form reads it
        ' as the job key.
        cQueryStr = "JOBNO.JOBNO, CONTAINER, CONTAINER2, CANSIZE, CUTOFFDATE, PICKUPDATE, PICKUPDOCK, " & _
                    "PICKFROM, DROPNAME, DROPDATE, RETURNDOCK, BOOKING, INVOICE, COMPLETE, PICKLOAD, " & _
                    "RESNUM, RESDATE, TRTYPE, CUST_CODE, WEIGHTKG, LOCATION, STEAMSHIP"

        ' Only the date part of the cut-off is used, and jobs marked complete or invoiced are
        ' excluded. Invoicing a job therefore removes it from this list.
        cQuery = "SELECT " & cQueryStr.ToString & " FROM JOBNO " & _
                 "WHERE (CUTOFFDATE >= '" & SysFunc.RetDBDateFormat(dCutOffDate.Date) & "') AND " & _
                 "COMPLETE = 0 AND INVOICE = 0"

        ' An empty cSortCond falls back to the default order. Nothing here would throw, which is
        ' why Dispatch_Load sets it to "" first.
        If cSortCond.ToString.Trim.Length > 0 Then
            cQuery = cQuery.ToString & "  ORDER BY " & cSortCond.ToString.Trim
        Else
            'DEFAULT DISPATCH SORT IS MOST RECENTLY DISPATCHED CONTAINER
            cQuery = cQuery.ToString & " ORDER BY RESDATE DESC"
        End If
        'Try the connection process
        While lError
            ' A new adapter is made on each pass of the retry loop and is disposed on both the
            ' success path and the error path.
            Dim sCmd As New VistaDB.Provider.VistaDBDataAdapter
            Try
                sCmd.SelectCommand = New VistaDB.Provider.VistaDBCommand(cQuery.ToString, SysVar.TCon)
                dsCont = New DataSet
                sCmd.Fill(dsCont, "JOBNO")

                ' Rebinding to the new DataSet resets the grid's position. That is why the
                ' previous key was saved above.
                DbGJobs.SetDataBinding(dsCont, "JOBNO", True)

                ' With no rows, cJobNo stays empty, so OpenMoveTable shows the moves for an empty
                ' key.
                cJobNo = ""
                If dsCont.Tables("JOBNO").Rows.Count > 0 Then
                    cJobNo = DbGJobs.Item(DbGJobs.Bookmark, 0)
                End If

                ' Cleared before OpenMoveTable runs. If an exception escapes from there, this loop
                ' still ends after the message, whichever button is pressed.
                lError = False
                sCmd.Dispose()
                'Get Container Moves
                OpenMoveTable()

            Catch myerror As System.Exception
                ' Retry runs the whole query again. Cancel ends the loop, and the grid stays bound
                ' to what it showed before.
                If MsgBox(myerror.Message & " " & myerror.StackTrace, MsgBoxStyle.RetryCancel Or MsgBoxStyle.Critical, "Container Database Connection - SQL Error") = MsgBoxResult.Cancel Then lError = False
                sCmd.Dispose()
            End Try
        End While

        ' Runs only when a row was current before the reload, so a first load keeps the grid's own
        ' position.
        If cCurrCode.ToString.Trim.Length > 0 Then
            HighlightRec(cCurrCode.ToString)
        End If

        'TRUCK DATAGRID
        OpenTruckTable()

        cQueryStr = Nothing
        lError = False
        cQuery = Nothing
        cCurrCode = Nothing
        dCutOffDate = Nothing
    End Sub

    ''' <summary>
    ''' Loads the DRAMT rows of the job in cJobNo, ordered by DRDATE, into DbGDrAmt. It is called
    ''' after every job reload and after any row change, filter or sort on the job grid.
    ''' </summary>
    Private Sub OpenMoveTable()
        Dim cQuery As String = ""
        Dim lError As Boolean = True
        Dim dsGridData As New DataSet

        ' cJobNo is trimmed, and if shorter than 10 characters it is passed through FillInSpace
        ' with 10. The result is stored back in the field, so BtnEditDispatch and btnDelDispatch
        ' later use this form.
        cJobNo = cJobNo.ToString.Trim
        If cJobNo.ToString.Length < 10 Then
            cJobNo = SysFunc.FillInSpace(cJobNo.ToString, 10)
        End If

        ' DRAMTNUM is index 5 in this column list. The edit and delete handlers read that index as
        ' the move record number.
        cQuery = "SELECT JOBNO, DRIVERID, UNITNO, DRDATE, PICKFROM, DROPAT, DRAMTNUM " & _
                 "FROM DRAMT " & _
                 "WHERE JOBNO = @JOBNO"

        cQuery = cQuery.ToString & " ORDER BY DRDATE"

        'Try the connection process
        While lError
            Try
                Dim sCmd As New VistaDB.Provider.VistaDBDataAdapter
                sCmd.SelectCommand = New VistaDB.Provider.VistaDBCommand(cQuery.ToString, SysVar.TCon)
                ' The key is passed as a parameter rather than joined into the SQL text.
                sCmd.SelectCommand.Parameters.AddWithValue("@JOBNO", cJobNo.ToString)
                dsMove = New DataSet
                sCmd.Fill(dsMove, "DRAMT")

                DbGDrAmt.SetDataBinding(dsMove, "DRAMT", True)
                lError = False
                sCmd.Dispose()
            Catch myerror As System.Exception
                ' Retry reruns the query and Cancel stops. On Cancel the moves grid keeps its
                ' previous binding.
                If MsgBox(myerror.Message & " " & myerror.StackTrace, MsgBoxStyle.RetryCancel Or MsgBoxStyle.Critical, "Container Moves Database Connection - SQL Error") = MsgBoxResult.Cancel Then lError = False
            End Try
        End While
        lError = False
        cQuery = Nothing
    End Sub

    ''' <summary>
    ''' Loads every truck's unit number and current location, ordered by unit, into DbGTruck. The
    ''' DataSet is local, so FormClosing disposes the grid rather than this data.
    ''' </summary>
    Private Sub OpenTruckTable()
        Dim cQuery As String = ""
        Dim lError As Boolean = True
        Dim dsGridData As New DataSet

        cQuery = "SELECT UNITNO, CURRLOC FROM TRUCK ORDER BY UNITNO"

        'Try the connection process
        While lError
            Try
                Dim sCmd As New VistaDB.Provider.VistaDBDataAdapter
                sCmd.SelectCommand = New VistaDB.Provider.VistaDBCommand(cQuery.ToString, SysVar.TCon)
                sCmd.Fill(dsGridData, "TRUCK")

                DbGTruck.SetDataBinding(dsGridData, "TRUCK", True)
                lError = False
                sCmd.Dispose()
            Catch myerror As System.Exception
                If MsgBox(myerror.Message & " " & myerror.StackTrace, MsgBoxStyle.RetryCancel Or MsgBoxStyle.Critical, "Truck Moves Database Connection - SQL Error") = MsgBoxResult.Cancel Then lError = False
            End Try
        End While
        lError = False
        cQuery = Nothing
    End Sub

    ''' <summary>
    ''' If the user moved or resized columns, asks whether to save the job grid layout. It saves to
    ''' DCONT.txt in the user data path, which Dispatch_Load reads back when
    ''' SysFunc.ExistGridLayout("DCONT") is true. It then disposes the DataSets and grids.
    ''' </summary>
    Private Sub Dispatch_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If lColChg = True Then
            If MsgBox("Container Grid Layout changed. Save Changes?", MsgBoxStyle.YesNo, "Save Changes To Grid Layout") = MsgBoxResult.Yes Then
                Me.DbGJobs.SaveLayout(SysFunc.ReturnUserDataPath().ToString & "DCONT.txt")
                SysFunc.SaveGridLayOut("DCONT")
            End If
        End If

        dsCont.Dispose()
        ' dsCont is assumed set, because Dispatch_Load always runs LoadContData. dsMove gets a
        ' null check.
        If dsMove IsNot Nothing Then dsMove.Dispose()
        DbGTruck.Dispose()
        DbGDrAmt.Dispose()
        DbGJobs.Dispose()
        lDClick = Nothing
        lColChg = Nothing
        cSortCond = Nothing
        cJobNo = Nothing
        GC.Collect()
    End Sub

    Private Sub Dispatch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyPreview is on, so Enter anywhere on the form except the job grid moves focus like Tab.
        If e.KeyCode = Keys.Enter AndAlso Not DbGJobs.ContainsFocus Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Sets tooltips, the default cut-off date and the shared fields, then loads data before
    ''' enabling the refresh timer. The saved layout is applied only after the grid is bound.
    ''' </summary>
    Private Sub Dispatch_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnDispatch, "Add Dispatch information for Container Selected")
        ToolTip.SetToolTip(BtnEditDispatch, "Change Selected Dispatch from Dispatched To list")
        ToolTip.SetToolTip(btnDelDispatch, "Remove Dispatch Record Highlighted")
        ToolTip.SetToolTip(btnEditContainer, "Edit (Modify) Container (Job) Highlighted")
        ToolTip.SetToolTip(btnAddCont, "Add New Job (Container) to Dispatch")
        ToolTip.SetToolTip(btnViewContainer, "View Selected Container (Job) detail")
        ToolTip.SetToolTip(btnTxtMsg, "View / Create Text Messages to send out")
        ToolTip.SetToolTip(DbGTruck, "Displays Truck (Unit #) locations")
        ToolTip.SetToolTip(C1DCutOffDate, "Display Jobs (Containers) from this Cut-Off Date")
        ToolTip.SetToolTip(DbGDrAmt, "Dispatched Information on Container (Job) Selected above")
        ToolTip.SetToolTip(ChkColor, "Apply Colors to Container Numbers based on Pickup Date - Day - Color will change on next refresh")
        ToolTip.SetToolTip(DbGJobs, "Jobs in Dispatch - Remove by Invoicing")
        ToolTip.SetToolTip(btnExit, "Close and Exit Dispatch Screen")


        'Default Cut-Off Date
        If SysVar.iLicCode.ToString.Trim = "TRIAL_LICENSE_CODE" Then
            ' Uses the same 60/30-day default as the fallback in LoadContData, so both agree when
            ' the picker is left alone.
            C1DCutOffDate.Value = DateAdd(DateInterval.Day, -60, Now())
        Else
            C1DCutOffDate.Value = DateAdd(DateInterval.Day, -30, Now())
        End If

        ' Must come before LoadContData, which calls ToString on both fields.
        cSortCond = ""
        cJobNo = ""
        lDClick = False

        LoadContData()

        'ENABLE THE TIMER
        TSet.Enabled = True

        ' Starts false so that only later column moves or resizes by the user trigger the save
        ' prompt at closing.
        lColChg = False
        If SysFunc.ExistGridLayout("DCONT") = True Then
            Me.DbGJobs.LoadLayout(SysFunc.ReturnUserDataPath().ToString & "DCONT.txt")
        End If

        DbGJobs.FilterBar = True
        DbGTruck.FilterBar = True

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens DrPay in ADD mode with record number 0 for the selected job, and reloads on OK. The
    ''' timer is stopped while the dialog is open so a tick cannot reload the grids underneath it.
    ''' </summary>
    Private Sub btnDispatch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDispatch.Click
        If SysFunc.ScrAccess(8, "W") = True Then
            If DbGJobs.Bookmark >= 0 Then
                TSet.Stop()

                Dim cCRec As String = ""
                cCRec = DbGJobs.Item(DbGJobs.Bookmark, 0).ToString.Trim
                ' The grid value is trimmed, and if shorter than 10 characters it goes through
                ' FillInSpace with 10 before the lookup.
                If cCRec.ToString.Length < 10 Then
                    cCRec = SysFunc.FillInSpace(cCRec.ToString, 10)
                End If

                ' If no JOBNO record matches the key, no dialog opens and only the timer is
                ' restarted.
                If SysVar.TJobNoTable.Find("JOBNO:" & SysFunc.PrepareStr(cCRec.ToString), "JOBNO_JOBNO", False, False) = True Then
                    Dim TFrm As DrPay
                    TFrm = (New DrPay(0, cCRec.ToString, "ADD"))
                    If TFrm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                        LoadContData()
                    End If
                    TFrm.Dispose()
                End If
                cCRec = Nothing
                TSet.Start()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens EditJob for the selected job with both flags False. Comparing the calls in this form,
    ''' the second argument is True only for adding (btnAddCont) and the third only for viewing
    ''' (btnViewContainer). A double-click in the grid's data area or Enter in the grid also reaches
    ''' this handler.
    ''' </summary>
    Private Sub btnEditContainer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEditContainer.Click
        If SysFunc.ScrAccess(8, "W") = True Then
            If DbGJobs.Bookmark >= 0 Then
                TSet.Stop()

                Dim cCRec As String = ""

                cCRec = DbGJobs.Item(DbGJobs.Bookmark, 0).ToString.Trim
                ' An empty key opens nothing, but the timer is still restarted below.
                If cCRec.ToString.Length > 0 Then
                    If cCRec.ToString.Length < 10 Then
                        cCRec = SysFunc.FillInSpace(cCRec.ToString, 10)
                    End If
                    'MODIFY = TRUE, VIEW = FALSE
                    Dim TFrm As EditJob
                    TFrm = (New EditJob(cCRec.ToString, False, False))
                    If TFrm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                        LoadContData()
                    End If
                    TFrm.Dispose()
                End If

                cCRec = Nothing
                TSet.Start()
            End If
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Deletes the selected move row from the DRAMT table unless a driver payment refers to it. The
    ''' row is locked, deleted, posted, then unlocked by the row id saved before deletion. The job's
    ''' dispatch status is updated and the grids reload.
    ''' </summary>
    Private Sub btnDelDispatch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelDispatch.Click
        Dim lReload As Boolean = False
        If DbGDrAmt.Bookmark >= 0 Then
            If SysFunc.ScrAccess(8, "W") = True Then
                If MsgBox("Delete Dispatch Detail Record Selected?", MsgBoxStyle.YesNo, "Delete Dispatch Record") = MsgBoxResult.Yes Then
                    'DELETE THIS DRIVER PAY TRANSACTION LINE HERE
                    Dim lDrAmtNum As Long = 0
                    ' Index 5 is DRAMTNUM from the OpenMoveTable query. Val gives 0 for an empty
                    ' or non-numeric cell.
                    lDrAmtNum = Val(DbGDrAmt.Item(DbGDrAmt.Bookmark, 5))

                    'CHECK WITH DRIVER DISPATCH PAYMENT FIRST BEFORE DELETING
                    If SysVar.TDrPayTable.Find("DRAMTNUM:" & lDrAmtNum, "DRPAY_DRAMTNUM", False, False) Then
                        MsgBox("Cannot Delete! Driver/Owner Payment linked to this detail record", MsgBoxStyle.Critical, "Delete Dispatch Record")
                        ' Leaves before UpdateDispatch and the reload, so a refused delete changes
                        ' nothing.
                        Exit Sub
                    Else
                        If SysVar.TDrAmtTable.Find("DRAMTNUM:" & lDrAmtNum, "DRAMT_DRAMTNUM", False, False) Then
                            If DBFOpen.LockRecord(SysVar.TDrAmtTable, "Driver Payment Record") = True Then
                                ' The row id is taken before Delete because the current row no
                                ' longer refers to this record afterwards.
                                Dim nRowId As Long = SysVar.TDrAmtTable.CurrentRow.RowId
                                SysVar.TDrAmtTable.Delete()
                                SysVar.TDrAmtTable.Post()
                                SysVar.TDrAmtTable.Unlock(nRowId)
                                lReload = True
                            Else
                                MsgBox("Dispatch Record Locked by Another User. CANNOT DELETE!", MsgBoxStyle.Critical, "Delete Dispatch Record")
                            End If
                        End If
                    End If
                    'UPDATE DISPATCH STATUS
                    SysFunc.UpdateDispatch(False, cJobNo.ToString)
                    lDrAmtNum = Nothing
                End If

                ' Reloads only when a row was actually deleted. UpdateDispatch above still runs
                ' after a Yes even when the record was not found or was locked.
                If lReload = True Then
                    LoadContData()
                    MsgBox("Dispatch Record Deleted!", MsgBoxStyle.Critical, "Delete Dispatch Record")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as btnEditContainer_Click, but it checks access with "WV" instead of "W" and passes
    ''' True as the third EditJob argument, the viewing flag.
    ''' </summary>
    Private Sub btnViewContainer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnViewContainer.Click
        If SysFunc.ScrAccess(8, "WV") = True Then
            If DbGJobs.Bookmark >= 0 Then
                TSet.Stop()

                Dim cCRec As String = ""
                cCRec = DbGJobs.Item(DbGJobs.Bookmark, 0).ToString.Trim
                If cCRec.ToString.Length > 0 Then
                    If cCRec.ToString.Length < 10 Then
                        cCRec = SysFunc.FillInSpace(cCRec.ToString, 10)
                    End If
                    'MODIFY = TRUE, VIEW = FALSE
                    Dim TFrm As EditJob
                    TFrm = (New EditJob(cCRec.ToString, False, True))
                    If TFrm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                        LoadContData()
                    End If
                    TFrm.Dispose()
                End If

                cCRec = Nothing
                TSet.Start()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens DrPay for the selected move row. When a driver payment refers to it, the mode drops
    ''' from EDIT to VIEW after a warning, and the dialog still opens.
    ''' </summary>
    Private Sub BtnEditDispatch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnEditDispatch.Click
        If SysFunc.ScrAccess(8, "W") = True Then
            If DbGDrAmt.Bookmark >= 0 Then
                TSet.Stop()

                Dim cCRec As String = ""
                Dim cEditMode As String = "EDIT"
                Dim lDrAmtNum As Long = 0
                ' Reads the record number from index 5 (DRAMTNUM) of the selected move row; Val
                ' gives 0 for an empty or non-numeric cell.
                lDrAmtNum = Val(DbGDrAmt.Item(DbGDrAmt.Bookmark, 5))

                'CHECK WITH DRIVER DISPATCH PAYMENT FIRST BEFORE EDIT
                If SysVar.TDrPayTable.Find("DRAMTNUM:" & lDrAmtNum, "DRPAY_DRAMTNUM", False, False) Then
                    MsgBox("Cannot Modify Job Detail Record.  Driver/Owner Payment linked to this detail record", MsgBoxStyle.Critical, "Edit Job Detail Record")
                    cEditMode = "VIEW"
                End If
                ' The job key read here only decides whether the dialog opens at all. DrPay
                ' receives cJobNo, the key OpenMoveTable last padded.
                cCRec = DbGJobs.Item(DbGJobs.Bookmark, 0).ToString.Trim
                If cCRec.ToString.Length > 0 Then
                    If cCRec.ToString.Length < 10 Then
                        cCRec = SysFunc.FillInSpace(cCRec.ToString, 10)
                    End If

                    Dim TFrm As DrPay
                    TFrm = (New DrPay(lDrAmtNum, cJobNo.ToString, cEditMode.ToString))
                    If TFrm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                        LoadContData()
                    End If
                    TFrm.Dispose()
                End If
                cCRec = Nothing
                cEditMode = Nothing
                lDrAmtNum = 0
                TSet.Start()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Searches the job grid in a circle for the row whose first column matches cCode. It starts
    ''' just after the current row and wraps around, stopping on a match or when it returns to the
    ''' current row. For example, with 5 rows and current row 3, it checks 4, 0, 1, 2 and then stops
    ''' at 3.
    ''' </summary>
    Private Sub HighlightRec(ByVal cCode As String)
        Dim i, lMax, lCurr As Integer
        'Get Row Count
        lMax = DbGJobs.Splits(0).Rows.Count
        If lMax > 0 Then
            lCurr = DbGJobs.Row
            i = (lCurr + 1) Mod lMax
            ' While the code applies to a row other than the current row.
            Do While (lCurr <> i)
                If DbGJobs.Item(i, 0).ToString.ToString.Trim = cCode.ToString.Trim Then Exit Do
                i = (i + 1) Mod lMax
            Loop
            ' Set the current row to the row of interest
            DbGJobs.Row = i
            i = Nothing
            lCurr = Nothing
        End If
        lMax = Nothing
    End Sub

    ''' <summary>
    ''' A filter can move or remove the current row, so the moves grid follows it. With no current
    ''' row, the key is cleared.
    ''' </summary>
    Private Sub DBGJobs_AfterFilter(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FilterEventArgs) Handles DbGJobs.AfterFilter
        If DbGJobs.Bookmark < 0 Then
            cJobNo = ""
            OpenMoveTable()
        Else
            cJobNo = DbGJobs.Item(DbGJobs.Bookmark, 0).ToString
            OpenMoveTable()
        End If
    End Sub

    ''' <summary>
    ''' Stores the grid's sort condition so that LoadContData, including the timer's reloads, keeps
    ''' the user's order in its ORDER BY.
    ''' </summary>
    Private Sub DBGJobs_AfterSort(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FilterEventArgs) Handles DbGJobs.AfterSort
        cSortCond = e.Condition.ToString.Trim
        If DbGJobs.Bookmark < 0 Then
            cJobNo = ""
            OpenMoveTable()
        Else
            cJobNo = DbGJobs.Item(DbGJobs.Bookmark, 0).ToString
            OpenMoveTable()
        End If
    End Sub

    Private Sub DBGJobs_ColMove(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColMoveEventArgs) Handles DbGJobs.ColMove
        lColChg = True
    End Sub

    Private Sub DBGJobs_ColResize(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColResizeEventArgs) Handles DbGJobs.ColResize
        lColChg = True
    End Sub

    ''' <summary>
    ''' Opens the editor only when the preceding MouseUp was in the data area. The flag is always
    ''' cleared, so each double-click needs a fresh MouseUp.
    ''' </summary>
    Private Sub DBGJobs_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGJobs.DoubleClick
        If lDClick = True Then
            btnEditContainer_Click(sender, e)
        End If
        lDClick = False
    End Sub

    Private Sub DBGJobs_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbGJobs.KeyDown
        'DO NOT POST NEW JOB IF ESC IS PRESSED
        If e.KeyCode = Keys.Enter Then
            ' Marks Enter as handled and opens the editor for the current job. The form-level
            ' KeyDown skips Enter while this grid has focus.
            e.Handled = True
            btnEditContainer_Click(sender, e)
        End If
    End Sub

    Private Sub DBGJobs_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbGJobs.MouseUp
        If DbGJobs.PointAt(e.X, e.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea Then
            lDClick = True
        Else
            lDClick = False
        End If
    End Sub

    ''' <summary>
    ''' Reloads moves only when the row really changed, so moving between columns of the same row
    ''' does not query again. With no current row, the key is cleared and an empty move list is
    ''' loaded.
    ''' </summary>
    Private Sub DbGJobs_RowColChange(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.RowColChangeEventArgs) Handles DbGJobs.RowColChange
        Dim lLast, lCurr As Integer
        lLast = e.LastRow
        lCurr = DbGJobs.Row
        If DbGJobs.Bookmark < 0 Then
            cJobNo = ""
            OpenMoveTable()
        Else
            If lCurr <> lLast Then
                cJobNo = DbGJobs.Item(DbGJobs.Bookmark, 0).ToString
                OpenMoveTable()
            End If
        End If
        lLast = Nothing
        lCurr = Nothing
    End Sub

    ''' <summary>
    ''' The periodic refresh. LoadContData already reloads the moves and restores the row. Here the
    ''' moves are loaded again for whatever cJobNo the reload left, and the saved key is highlighted
    ''' again.
    ''' </summary>
    Private Sub TSet_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSet.Tick
        Dim cCurrCode As String = ""
        If DbGJobs.Bookmark >= 0 Then
            cCurrCode = DbGJobs.Item(DbGJobs.Bookmark, 0)
        End If

        LoadContData()
        OpenMoveTable()
        If cCurrCode.ToString.Trim.Length > 0 Then
            HighlightRec(cCurrCode.ToString)
        End If
        cCurrCode = Nothing
    End Sub

    ''' <summary>
    ''' Leaving the date picker reloads the jobs using the new cut-off date.
    ''' </summary>
    Private Sub C1DCutOffDate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1DCutOffDate.Validating
        LoadContData()
    End Sub

    ''' <summary>
    ''' For the "PICKUP FROM" and "DROP TO" columns (matched by name, case-insensitively), looks up
    ''' the row's job record and shows name, address and city on three lines joined by CR LF. If no
    ''' record is found, the tip is left as it was.
    ''' </summary>
    Private Sub DbGJobs_FetchCellTips(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FetchCellTipsEventArgs) Handles DbGJobs.FetchCellTips
        Dim cRecId As String = ""
        If e.Column.Name.ToString.Trim.ToUpper = "PICKUP FROM" Then
            cRecId = DbGJobs.Item(e.Row, 0).ToString.Trim
            If cRecId.ToString.Length < 10 Then
                cRecId = SysFunc.FillInSpace(cRecId.ToString, 10)
            End If
            If SysVar.TJobNoTable.Find("JOBNO:" & SysFunc.PrepareStr(cRecId.ToString), "JOBNO_JOBNO", False, False) = True Then
                e.CellTip = DBFOpen.GetStrData(SysVar.TJobNoTable, "PickFrom").ToString.Trim & Chr(13) & Chr(10) & _
                            DBFOpen.GetStrData(SysVar.TJobNoTable, "PickAddr").ToString.Trim & Chr(13) & Chr(10) & _
                            DBFOpen.GetStrData(SysVar.TJobNoTable, "PickCity").ToString.Trim
            End If
        End If
        If e.Column.Name.ToString.Trim.ToUpper = "DROP TO" Then
            cRecId = DbGJobs.Item(e.Row, 0).ToString.Trim
            If cRecId.ToString.Length < 10 Then
                cRecId = SysFunc.FillInSpace(cRecId.ToString, 10)
            End If
            If SysVar.TJobNoTable.Find("JOBNO:" & SysFunc.PrepareStr(cRecId.ToString), "JOBNO_JOBNO", False, False) = True Then
                e.CellTip = DBFOpen.GetStrData(SysVar.TJobNoTable, "DropName").ToString.Trim & Chr(13) & Chr(10) & _
                            DBFOpen.GetStrData(SysVar.TJobNoTable, "DropAddr").ToString.Trim & Chr(13) & Chr(10) & _
                            DBFOpen.GetStrData(SysVar.TJobNoTable, "DropCity").ToString.Trim
            End If
        End If
        cRecId = Nothing
    End Sub

    ''' <summary>
    ''' Copies column 1 of every selected row to the clipboard, one value per line. All spaces are
    ''' removed, not only the outer ones; for example " AB 12 3 " becomes "AB123". Empty cells add
    ''' no line. At least one selected column is required, though only column 1 is read.
    ''' </summary>
    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        TSet.Stop()

        If Me.DbGJobs.SelectedCols.Count > 0 Then
            Dim ArrayPosition As Integer = 0
            Dim rowNumber As Integer
            Dim cString As String = ""
            Dim cRecord As String = ""
            Dim cSelString As String = ""
            For Each rowNumber In Me.DbGJobs.SelectedRows
                cRecord = ""
                cSelString = Me.DbGJobs(rowNumber, 1).ToString.Trim
                If cSelString.ToString.Trim.Length > 0 Then
                    For ArrayPosition = 1 To cSelString.ToString.Length
                        If Mid(cSelString.ToString, ArrayPosition, 1) <> " " Then
                            cRecord = cRecord.ToString & Mid(cSelString.ToString, ArrayPosition, 1)
                        End If
                    Next
                    cString = cString.ToString & cRecord.ToString.Trim & Chr(13) & Chr(10)
                End If
            Next rowNumber

            ' The True argument keeps the text on the clipboard after the application exits.
            Clipboard.SetDataObject(cString, True)
            MsgBox("Range of " & Me.DbGJobs.SelectedCols.Count & " x " & Me.DbGJobs.SelectedRows.Count & " cells have been copied to the clipboard", MsgBoxStyle.Information, "Copy Cell Data")
            rowNumber = Nothing
            cString = Nothing
            ArrayPosition = Nothing
            cRecord = Nothing
            cSelString = Nothing
        Else
            MsgBox("Please select a range of cells", MsgBoxStyle.Critical, "Copy Cell Data")
        End If

        TSet.Start()
    End Sub

    ''' <summary>
    ''' Opens MsgScr with the timer stopped. Nothing is reloaded afterwards.
    ''' </summary>
    Private Sub btnTxtMsg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTxtMsg.Click
        If SysFunc.ScrAccess(8, "W") = True Then
            TSet.Stop()
            Dim TFrm As MsgScr
            TFrm = (New MsgScr())
            TFrm.ShowDialog()
            TFrm.Dispose()
            TSet.Start()
        End If
    End Sub

    ''' <summary>
    ''' Opens ViewTrLoc with the timer stopped. Nothing is reloaded afterwards.
    ''' </summary>
    Private Sub btnTrailer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTrailer.Click
        If SysFunc.ScrAccess(8, "W") = True Then
            TSet.Stop()
            Dim TFrm As ViewTrLoc
            TFrm = (New ViewTrLoc())
            TFrm.ShowDialog()
            TFrm.Dispose()
            TSet.Start()
        End If
    End Sub

    ''' <summary>
    ''' When ChkColor is checked, colors column 1 by the weekday of the date in column index 3 of
    ''' the same row. Valid dates get navy text, and Monday to Friday each get their own back color.
    ''' Weekend dates and values that are not dates keep the default back color.
    ''' </summary>
    Private Sub DbGJobs_FetchCellStyle(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs) Handles DbGJobs.FetchCellStyle
        If ChkColor.Checked = True Then
            If e.Col = 1 Then
                Dim dtPch As Date
                If IsDate(DbGJobs.Columns(3).CellValue(e.Row)) Then
                    dtPch = CType(DbGJobs.Columns(3).CellValue(e.Row), DateTime)
                    e.CellStyle.ForeColor = System.Drawing.Color.Navy
                    If dtPch.DayOfWeek = DayOfWeek.Friday Then
                        e.CellStyle.BackColor = System.Drawing.Color.DeepSkyBlue
                    End If
                    If dtPch.DayOfWeek = DayOfWeek.Monday Then
                        e.CellStyle.BackColor = System.Drawing.Color.SkyBlue
                    End If
                    If dtPch.DayOfWeek = DayOfWeek.Thursday Then
                        e.CellStyle.BackColor = System.Drawing.Color.Khaki
                    End If
                    If dtPch.DayOfWeek = DayOfWeek.Tuesday Then
                        e.CellStyle.BackColor = System.Drawing.Color.CadetBlue
                    End If
                    If dtPch.DayOfWeek = DayOfWeek.Wednesday Then
                        e.CellStyle.BackColor = System.Drawing.Color.DarkSeaGreen
                    End If
                End If
                dtPch = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens EditJob in add mode with a single-space key and reloads the jobs on OK.
    ''' </summary>
    Private Sub btnAddCont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCont.Click
        If SysFunc.ScrAccess(8, "W") = True Then
            TSet.Stop()

            'TRUE = ADD MODE VERSUS MODIFY MODE
            Dim TFrm As EditJob
            TFrm = (New EditJob(" ", True, False))
            If TFrm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                LoadContData()
            End If
            TFrm.Dispose()

            TSet.Start()
        End If
    End Sub

End Class
