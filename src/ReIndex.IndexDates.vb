' The form opens the data file exclusively, rebuilds the FILENAME index on the INDDATE table, and
' shows one date box and one user box for each data file named in INDDATE. The form-level fields
' vDb and tTable are shared by every method, and tTable always holds whichever table was opened
' last. LoadSetIndDate and LoadSetUserId read the current row of tTable, so they only give useful
' results right after a Find or Post has positioned that row. UpDateIndDate stores today's date
' and the current user for one file name and repaints that file's boxes. On load, the form keeps
' SysVar.VDatabase open only when lIndexAllNow is set, then calls LoadIndFile, which sets lClosed
' when the open fails so that FormClosing does not close a database that was never opened.
Imports VistaDB
Imports VistaDB.DDA
Imports VistaDB.Diagnostic

Partial Public Class ReIndex
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Reads IndDate from whatever row of tTable is current, so a Find or Post must have positioned
    ''' it. A null date gives an empty string. Any other date is formatted as a two-digit month, a
    ''' two-digit day and a four-digit year, separated by slashes.
    ''' </summary>
    Private Function LoadSetIndDate() As String

        Dim cIndDate As String = ""


        If Not tTable.Get("IndDate").IsNull Then
            cIndDate = Format(tTable.Get("IndDate").Value, "MM/dd/yyyy")
        End If

        Return cIndDate.ToString

    End Function

    ''' <summary>
    ''' Reads UserId from the same current row of tTable through DBFOpen.GetStrData and trims
    ''' surrounding spaces. It has the same precondition as LoadSetIndDate.
    ''' </summary>
    Private Function LoadSetUserId() As String
        Return DBFOpen.GetStrData(tTable, "UserId").ToString.Trim
    End Function

    ''' <summary>
    ''' Records today's date and iUserId for one file name in INDDATE. It updates the matching
    ''' record or inserts a new one. It then copies the stored values back into that file's two
    ''' boxes while the row is still current, and closes the table.
    ''' </summary>
    Private Sub UpDateIndDate(ByVal cFile As String)

        ' Reassigns the shared tTable. Any table a caller held there is no longer reachable
        ' through tTable, and this INDDATE table is closed at the end of the method.
        tTable = vDb.OpenTable("INDDATE", True, False)

        ' Names shorter than 8 characters are passed to SysFunc.FillInSpace with width 8, so
        ' "CASH" goes in as a 4-character name. Names of 8 or more characters are left at their
        ' own length.
        If cFile.ToString.Length < 8 Then
            cFile = SysFunc.FillInSpace(cFile.ToString, 8)
        End If

        ' correct tranfile for empty table file created by vpro01
        ' fillinspace the tranfile instead of add one space to cfile
        cFile = cFile.ToString.ToUpper

        ' Searches the FILENAME index, which LoadIndFile rebuilds, using the key prepared by
        ' SysFunc.PrepareStr. A successful Find makes the matching row current for the Put calls
        ' that follow.
        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "FILENAME", False, False) Then
            ' The update path overwrites only the date and the user and leaves FileName as stored.
            ' Now.Date drops the time of day, so two runs on the same day store the same value.
            tTable.PutDateTime("IndDate", Now.Date)
            tTable.PutString("UserId", iUserId.ToString)
            tTable.Post()
        Else
            ' The insert path writes all three columns, so a file seen for the first time gets a
            ' complete record.
            tTable.Insert()
            tTable.PutString("UserId", iUserId.ToString)
            tTable.PutString("FileName", cFile.ToString)
            tTable.PutDateTime("IndDate", Now.Date)
            tTable.Post()
        End If

        ' Each comparison trims cFile, so padding added above does not stop a match, and at most
        ' one block can run. A name outside this list still gets its INDDATE record, but no box
        ' changes. Refresh repaints each box at once instead of waiting for the message loop.
        If cFile.ToString.Trim = "CASH" Then
            txtCashDate.Text = LoadSetIndDate()
            txtCashUser.Text = LoadSetUserId()
            txtCashDate.Refresh()
            txtCashUser.Refresh()
        End If

        If cFile.ToString.Trim = "CUSTOMER" Then
            txtCustomerDate.Text = LoadSetIndDate()
            txtCustomerUser.Text = LoadSetUserId()
            txtCustomerDate.Refresh()
            txtCustomerUser.Refresh()
        End If

        If cFile.ToString.Trim = "DRIVER" Then
            TxtDriverDate.Text = LoadSetIndDate()
            txtDriverUser.Text = LoadSetUserId()
            TxtDriverDate.Refresh()
            txtDriverUser.Refresh()
        End If

        If cFile.ToString.Trim = "EQMAINT" Then
            txtEqMaintDate.Text = LoadSetIndDate()
            txtEqMaintUser.Text = LoadSetUserId()
            txtEqMaintDate.Refresh()
            txtEqMaintUser.Refresh()
        End If

        If cFile.ToString.Trim = "INVDET" Then
            txtInvDetDate.Text = LoadSetIndDate()
            txtInvDetUser.Text = LoadSetUserId()
            txtInvDetDate.Refresh()
            txtInvDetUser.Refresh()
        End If

        If cFile.ToString.Trim = "INVOICE" Then
            txtInvoiceDate.Text = LoadSetIndDate()
            txtInvoiceUser.Text = LoadSetUserId()
            txtInvoiceDate.Refresh()
            txtInvoiceUser.Refresh()
        End If

        If cFile.ToString.Trim = "MTYPE" Then
            txtMTypeDate.Text = LoadSetIndDate()
            txtMTypeUser.Text = LoadSetUserId()
            txtMTypeDate.Refresh()
            txtMTypeUser.Refresh()
        End If

        If cFile.ToString.Trim = "OFFSET" Then
            txtOffSetDate.Text = LoadSetIndDate()
            txtOffSetUser.Text = LoadSetUserId()
            txtOffSetDate.Refresh()
            txtOffSetUser.Refresh()
        End If

        If cFile.ToString.Trim = "OTHEREQ" Then
            txtOtherEqDate.Text = LoadSetIndDate()
            txtOtherEqUser.Text = LoadSetUserId()
            txtOtherEqDate.Refresh()
            txtOtherEqUser.Refresh()
        End If

        If cFile.ToString.Trim = "OTHERMAINT" Then
            txtOtherMaintDate.Text = LoadSetIndDate()
            txtOtherMaintUser.Text = LoadSetUserId()
            txtOtherMaintDate.Refresh()
            txtOtherMaintUser.Refresh()
        End If

        If cFile.ToString.Trim = "PASSWD" Then
            txtPassWdDate.Text = LoadSetIndDate()
            TxtPasswdUser.Text = LoadSetUserId()
            txtPassWdDate.Refresh()
            TxtPasswdUser.Refresh()
        End If

        If cFile.ToString.Trim = "PAYTYPE" Then
            txtPayTypeDate.Text = LoadSetIndDate()
            txtPayTypeUser.Text = LoadSetUserId()
            txtPayTypeDate.Refresh()
            txtPayTypeUser.Refresh()
        End If

        If cFile.ToString.Trim = "SALESMAN" Then
            txtSalesManDate.Text = LoadSetIndDate()
            txtSalesManUser.Text = LoadSetUserId()
            txtSalesManDate.Refresh()
            txtSalesManUser.Refresh()
        End If

        If cFile.ToString.Trim = "TRAILER" Then
            txtTrailerDate.Text = LoadSetIndDate()
            txtTrailerUser.Text = LoadSetUserId()
            txtTrailerDate.Refresh()
            txtTrailerUser.Refresh()
        End If

        If cFile.ToString.Trim = "TRANS" Then
            TxtTransDate.Text = LoadSetIndDate()
            txtTransUser.Text = LoadSetUserId()
            TxtTransDate.Refresh()
            txtTransUser.Refresh()
        End If

        If cFile.ToString.Trim = "TRMAINT" Then
            txtTrMaintDate.Text = LoadSetIndDate()
            txtTrMaintUser.Text = LoadSetUserId()
            txtTrMaintDate.Refresh()
            txtTrMaintUser.Refresh()
        End If

        If cFile.ToString.Trim = "TRUCK" Then
            txtTruckDate.Text = LoadSetIndDate()
            txtTruckUser.Text = LoadSetUserId()
            txtTruckDate.Refresh()
            txtTruckUser.Refresh()
        End If

        If cFile.ToString.Trim = "OWNER" Then
            txtOwnerDate.Text = LoadSetIndDate()
            txtOwnerUser.Text = LoadSetUserId()
            txtOwnerDate.Refresh()
            txtOwnerUser.Refresh()
        End If

        If cFile.ToString.Trim = "JOBNO" Then
            txtJobNoDate.Text = LoadSetIndDate()
            txtJobNoUser.Text = LoadSetUserId()
            txtJobNoDate.Refresh()
            txtJobNoUser.Refresh()
        End If

        If cFile.ToString.Trim = "TERMINAL" Then
            txtTerminalDate.Text = LoadSetIndDate()
            txtTerminalUser.Text = LoadSetUserId()
            txtTerminalDate.Refresh()
            txtTerminalUser.Refresh()
        End If

        If cFile.ToString.Trim = "DRPAY" Then
            txtDrPayDate.Text = LoadSetIndDate()
            txtDrPayUser.Text = LoadSetUserId()
            txtDrPayDate.Refresh()
            txtDrPayUser.Refresh()
        End If

        If cFile.ToString.Trim = "VENDOR" Then
            txtVendorDate.Text = LoadSetIndDate()
            txtVendorUser.Text = LoadSetUserId()
            txtVendorDate.Refresh()
            txtVendorUser.Refresh()
        End If

        If cFile.ToString.Trim = "PAYABLE" Then
            txtPayableDate.Text = LoadSetIndDate()
            txtPayableUser.Text = LoadSetUserId()
            txtPayableDate.Refresh()
            txtPayableUser.Refresh()
        End If

        If cFile.ToString.Trim = "BOOKING" Then
            txtBookingDate.Text = LoadSetIndDate()
            txtBookingUser.Text = LoadSetUserId()
            txtBookingDate.Refresh()
            txtBookingUser.Refresh()
        End If

        ' Closed only after every box has been filled, because LoadSetIndDate and LoadSetUserId
        ' read from this open table.
        tTable.Close()

    End Sub

    ''' <summary>
    ''' Opens the database exclusively, rebuilds the FILENAME index on INDDATE and fills each file's
    ''' date and user boxes. Returns False, leaving lClosed set, when the exclusive open fails, for
    ''' example when it is refused with error 117.
    ''' </summary>
    Private Function LoadIndFile() As Boolean
        Dim cFile As String = ""

        ' Set before the Try so that every Exit Function path returns False.
        LoadIndFile = False

        Try
            ' The path is formed by plain concatenation, so iDataFilePath must already end with a
            ' separator. Exclusive read-write mode is required here because the index on INDDATE
            ' is dropped and recreated below.
            vDb = VistaDBEngine.Connections.OpenDDA().OpenDatabase(iDataFilePath.ToString & iDataFileName.ToString, VistaDBDatabaseOpenMode.ExclusiveReadWrite, Nothing)
        Catch e As VistaDBException
            ' Error 117 gets its own message. Any other VistaDBException shows its own text. Both
            ' paths set lClosed, so FormClosing skips vDb.Close.
            If (e.ErrorId = 117) Then
                MsgBox("CANNOT Open Database in exclusive Mode. Log all the users out of the system before proceeding.", MsgBoxStyle.Critical, "System Data File Access")
                lClosed = True
                Exit Function
            End If
            MsgBox(e.Message, MsgBoxStyle.Critical, "System Data File Access")
            lClosed = True
            Exit Function
        End Try

        ' DelIndFile works on the table currently held in tTable, so INDDATE must be opened before
        ' IndexExists is called.
        tTable = vDb.OpenTable("INDDATE", True, False)

        IndexExists("INDDATE")

        ' Recreates FILENAME as the index used by every Find below and in UpDateIndDate. If this
        ' line is removed, those searches name an index that IndexExists has just dropped.
        tTable.CreateIndex("FILENAME", "FILENAME", False, False)

        tTable.Post()

        ' Each name here is padded to 20 characters before the search. When a Find succeeds, it
        ' positions the row that LoadSetIndDate and LoadSetUserId read. When a name has no record,
        ' both of its boxes keep their current text.
        cFile = "CASH                "

        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "FILENAME", False, False) Then
            txtCashDate.Text = LoadSetIndDate()
            txtCashUser.Text = LoadSetUserId()
        End If

        cFile = "CUSTOMER            "

        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "FILENAME", False, False) Then
            txtCustomerDate.Text = LoadSetIndDate()
            txtCustomerUser.Text = LoadSetUserId()
        End If

        cFile = "DRIVER              "

        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "FILENAME", False, False) Then
            TxtDriverDate.Text = LoadSetIndDate()
            txtDriverUser.Text = LoadSetUserId()
        End If

        cFile = "EQMAINT             "

        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "FILENAME", False, False) Then
            txtEqMaintDate.Text = LoadSetIndDate()
            txtEqMaintUser.Text = LoadSetUserId()
        End If

        cFile = "INVDET              "

        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "FILENAME", False, False) Then
            txtInvDetDate.Text = LoadSetIndDate()
            txtInvDetUser.Text = LoadSetUserId()
        End If

        cFile = "INVOICE             "


        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "FILENAME", False, False) Then
            txtInvoiceDate.Text = LoadSetIndDate()
            txtInvoiceUser.Text = LoadSetUserId()
        End If

        cFile = "MTYPE               "

        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "FILENAME", False, False) Then
            txtMTypeDate.Text = LoadSetIndDate()
            txtMTypeUser.Text = LoadSetUserId()
        End If

        cFile = "OFFSET              "

        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "FILENAME", False, False) Then
            txtOffSetDate.Text = LoadSetIndDate()
            txtOffSetUser.Text = LoadSetUserId()
        End If

        cFile = "OTHEREQ             "

        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "FILENAME", False, False) Then
            txtOtherEqDate.Text = LoadSetIndDate()
            txtOtherEqUser.Text = LoadSetUserId()
        End If

        cFile = "OTHERMAINT          "

        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "FILENAME", False, False) Then
            txtOtherMaintDate.Text = LoadSetIndDate()
            txtOtherMaintUser.Text = LoadSetUserId()
        End If

        cFile = "PASSWD              "

        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "FILENAME", False, False) Then
            txtPassWdDate.Text = LoadSetIndDate()
            TxtPasswdUser.Text = LoadSetUserId()
        End If

        cFile = "PAYTYPE             "

        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "FILENAME", False, False) Then
            txtPayTypeDate.Text = LoadSetIndDate()
            txtPayTypeUser.Text = LoadSetUserId()
        End If

        cFile = "SALESMAN            "

        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "FILENAME", False, False) Then
            txtSalesManDate.Text = LoadSetIndDate()
            txtSalesManUser.Text = LoadSetUserId()
        End If

        cFile = "TRAILER             "

        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "FILENAME", False, False) Then
            txtTrailerDate.Text = LoadSetIndDate()
            txtTrailerUser.Text = LoadSetUserId()
        End If

        cFile = "TRANS               "

        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "FILENAME", False, False) Then
            TxtTransDate.Text = LoadSetIndDate()
            txtTransUser.Text = LoadSetUserId()
        End If

        cFile = "TRMAINT             "


        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "FILENAME", False, False) Then
            txtTrMaintDate.Text = LoadSetIndDate()
            txtTrMaintUser.Text = LoadSetUserId()
        End If

        cFile = "TRUCK               "

        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "FILENAME", False, False) Then
            txtTruckDate.Text = LoadSetIndDate()
            txtTruckUser.Text = LoadSetUserId()
        End If

        cFile = "OWNER               "

        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "FILENAME", False, False) Then
            txtOwnerDate.Text = LoadSetIndDate()
            txtOwnerUser.Text = LoadSetUserId()
        End If

        cFile = "JOBNO               "

        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "FILENAME", False, False) Then
            txtJobNoDate.Text = LoadSetIndDate()
            txtJobNoUser.Text = LoadSetUserId()
        End If

        cFile = "TERMINAL            "


        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "FILENAME", False, False) Then
            txtTerminalDate.Text = LoadSetIndDate()
            txtTerminalUser.Text = LoadSetUserId()
        End If

        cFile = "DRPAY               "


        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "FILENAME", False, False) Then
            txtDrPayDate.Text = LoadSetIndDate()
            txtDrPayUser.Text = LoadSetUserId()
        End If

        cFile = "VENDOR              "

        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "FILENAME", False, False) Then
            txtVendorDate.Text = LoadSetIndDate()
            txtVendorUser.Text = LoadSetUserId()
        End If

        cFile = "PAYABLE             "

        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "FILENAME", False, False) Then
            txtPayableDate.Text = LoadSetIndDate()
            txtPayableUser.Text = LoadSetUserId()
        End If

        cFile = "BOOKING             "

        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "FILENAME", False, False) Then
            txtBookingDate.Text = LoadSetIndDate()
            txtBookingUser.Text = LoadSetUserId
        End If

        ' Only the table is closed here. vDb stays open for the indexing run and is closed in
        ' FormClosing.
        tTable.Close()

        cFile = Nothing

        ' This line is reached only when the exclusive open succeeded and every lookup finished
        ' without an exception.
        LoadIndFile = True

    End Function

    ''' <summary>
    ''' Closes vDb only when LoadIndFile opened it and did not set lClosed. It then clears the
    ''' shared references and resets lIndexAllNow, so the next time the form loads it does not start
    ''' indexing on its own.
    ''' </summary>
    Private Sub ReIndex_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If Not lClosed Then
            vDb.Close()
        End If

        tTable = Nothing
        vDb = Nothing
        lIndexAllNow = False

        GC.Collect()

    End Sub

    ''' <summary>
    ''' The order of steps matters. SysVar.VDatabase is closed first unless lIndexAllNow is set,
    ''' lClosed is cleared, and only then is the exclusive open attempted.
    ''' </summary>
    Private Sub ReIndex_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ToolTip.SetToolTip(btnIndex, "Index Files Selected")
        ToolTip.SetToolTip(btnExit, "Exit Data File Index")

        ' keeps db open when runn all
        If Not lIndexAllNow Then
            SysVar.VDatabase.Close()
        End If

        ' Cleared before the open attempt; LoadIndFile sets it only when the exclusive open
        ' fails.
        lClosed = False

        If Not LoadIndFile() Then
            ' When the form is shown with ShowDialog, setting DialogResult closes it. FormClosing
            ' then finds lClosed set and leaves vDb alone.
            DialogResult = Windows.Forms.DialogResult.OK
        End If

        ' reindex all files, unless the form is closing because the open failed
        If lIndexAllNow And Not lClosed Then
            ' Starts the indexing run directly through the button handler, passing along Load's
            ' sender and arguments.
            btnIndex_Click(sender, e)
        End If

        ' Restores the normal cursor once loading and any automatic run have finished.
        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens the named table into the shared tTable. The method always returns True, so a failed
    ''' open surfaces as an exception from OpenTable rather than as False.
    ''' </summary>
    Private Function OpenExcFile(ByVal cFile As String) As Boolean

        tTable = vDb.OpenTable(cFile.ToString, True, False)

        Return True

    End Function

    Private Sub DelIndFile(ByVal cFile As String)


        ' Drops each regular index of the table currently held in tTable, so the caller must open
        ' the target table into tTable first.
        Dim tIndex As IVistaDBIndexCollection = tTable.RegularIndexes

        For Each index As IVistaDBIndexInformation In tIndex

            tTable.DropIndex(index.Name)

        Next

        tIndex = Nothing

    End Sub

    Private Sub IndexExists(ByVal cFile As String)

        DelIndFile(cFile.ToString)

        ' Lets the form process pending messages, such as repaints, after the indexes are dropped
        ' and before the caller continues.
        Application.DoEvents()

    End Sub

End Class
