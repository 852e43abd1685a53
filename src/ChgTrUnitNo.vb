' A form that renames a trailer's unit number everywhere it is stored. The From box is checked
' against TTrailerTable when focus leaves it, showing the trailer's model and plate, and F5 or a
' double-click opens a lookup dialog that hands its choice back through SysVar.iStrData. The
' change button pads both values to 12 characters, requires From to exist and To not to, and asks
' for confirmation before ChangeTrailerUnitNumber asks again. That method then rewrites the unit
' number in four tables inside one transaction, with the form's controls disabled while it runs.
Imports VistaDB
Imports VistaDB.DDA
Imports VistaDB.Provider
Imports System.Data.OleDb
Imports System.IO
Public Class ChgTrUnitNo

    Private Sub LookTrailer()

        ' The chosen unit number comes back through this shared value, which is read only on OK;
        ' resetting it first keeps an earlier lookup's value from being reused.
        SysVar.iStrData = " "

        Dim LookTrailerNo As New LookTrl(txtTrUnitNo.Text.ToString)
        If LookTrailerNo.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtTrUnitNo.Text = SysVar.iStrData.ToString  'Set Value
        End If
        ' ShowDialog does not dispose a modal form, so it is released here.
        LookTrailerNo.Dispose()
    End Sub

    Private Sub ChgTrUnitNo_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        GC.Collect()
    End Sub

    Private Sub ChgTrUnitNo_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter is turned into Tab so it moves focus to the next control.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub ChgTrUnitNo_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnExit, "Close and Exit Change Trailer Unit Number")
        ToolTip.SetToolTip(btnChg, "Change FROM Trailer Unit Number to To Trailer Unit Number")
        ToolTip.SetToolTip(txtTrUnitNo, "Trailer Unit Number to change From. Press F5 or Double Click to Browse Trailer List")
        ToolTip.SetToolTip(txtToUnitNo, "Change to Trailer Unit Number")
        ' Upper casing means the text read later is already upper case; only the Validating
        ' handler upper-cases it again itself.
        txtTrUnitNo.CharacterCasing = CharacterCasing.Upper
        txtToUnitNo.CharacterCasing = CharacterCasing.Upper
        txtTrUnitNo.Clear()
        txtToUnitNo.Clear()
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub btnChg_Click(sender As System.Object, e As System.EventArgs) Handles btnChg.Click
        Dim fromUnitNo As String = ""
        Dim toUnitNo As String = ""
        fromUnitNo = txtTrUnitNo.Text.ToString.Trim
        toUnitNo = txtToUnitNo.Text.ToString.Trim

        ' If both boxes are blank, only the From message is shown because the ElseIf chain stops
        ' at the first match.
        If fromUnitNo.ToString.Length > 0 And toUnitNo.ToString.Length > 0 Then
            'Fill Unit To 12 Spaces/Characters
            If fromUnitNo.ToString.Length < 12 Then
                ' Unit numbers are looked up and updated as 12-character values; a value already
                ' 12 or more characters long is used unchanged.
                fromUnitNo = FillInSpace(fromUnitNo.ToString, 12)
            End If
            If toUnitNo.ToString.Length < 12 Then
                toUnitNo = FillInSpace(toUnitNo.ToString, 12)
            End If

            'Validate From and To
            If Not TTrailerTable.Find("UNITNO:" & PrepareStr(fromUnitNo.ToString), "TRAILER_UNITNO", False, False) Then
                MsgBox("FROM Trailer Unit Number NOT on File.", MsgBoxStyle.Critical, "Trailer Unit Number Validation")
                Exit Sub
            End If
            ' A To value already on file is refused, so the rename can never merge one trailer's
            ' linked records into another's.
            If TTrailerTable.Find("UNITNO:" & PrepareStr(toUnitNo.ToString), "TRAILER_UNITNO", False, False) Then
                MsgBox("To Trailer Unit Number already on file. Please Enter a Unique Trailer Unit Number that is not on file.", MsgBoxStyle.Critical, "Trailer Unit Number Validation")
                Exit Sub
            Else
                'Begin Change
                If MsgBox("Cannot Reverse this procedure. Change Trailer Unit Number?", MsgBoxStyle.YesNo, "Change Trailer Unit Number") = MsgBoxResult.Yes Then
                    ' This re-reads and re-pads both text boxes itself rather than taking the
                    ' validated values, and asks a second confirmation.
                    ChangeTrailerUnitNumber()
                End If
            End If

        ElseIf fromUnitNo.ToString.Length = 0 Then
            MsgBox("From Trailer Unit Number Blank!", MsgBoxStyle.Critical, "Change Trailer Unit Number")
        ElseIf toUnitNo.ToString.Length = 0 Then
            MsgBox("To Trailer Unit Number Blank!", MsgBoxStyle.Critical, "Change Trailer Unit Number")
        End If
        fromUnitNo = Nothing
        toUnitNo = Nothing
    End Sub

    Private Sub btnExit_Click(sender As System.Object, e As System.EventArgs) Handles btnExit.Click
        Close()
    End Sub

    Private Sub txtTrUnitNo_DoubleClick(sender As Object, e As System.EventArgs) Handles txtTrUnitNo.DoubleClick
        LookTrailer()
    End Sub

    Private Sub txtTrUnitNo_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtTrUnitNo.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookTrailer()
        End If
    End Sub

    Private Sub txtTrUnitNo_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtTrUnitNo.Validating
        Dim unitNo As String = ""
        unitNo = txtTrUnitNo.Text.ToString.Trim.ToUpper
        ' Cleared first so the label only shows details when the current value is found.
        lblTrailer.ResetText()
        If unitNo.ToString.Length > 0 Then
            If unitNo.ToString.Length < 12 Then
                unitNo = FillInSpace(unitNo.ToString, 12)
            End If
            If Not TTrailerTable.Find("UNITNO:" & PrepareStr(unitNo.ToString), "TRAILER_UNITNO", False, False) Then
                MsgBox("Trailer - Unit Number Not on File!", MsgBoxStyle.Critical, "Trailer - Unit Number Validation")
                ' The text is cleared but e.Cancel is not set, so focus still leaves the box, now
                ' empty.
                txtTrUnitNo.Text = ""
            Else
                ' Model and plate number are read from TTrailerTable after the successful Find.
                lblTrailer.Text = GetStrData(TTrailerTable, "Model").ToString.Trim & "  " & GetStrData(TTrailerTable, "PlateNo").ToString.Trim
            End If
        End If
        unitNo = Nothing
    End Sub


    Private Sub ChangeTrailerUnitNumber()
        ' With a Yes/No box, anything other than No can only be Yes.
        If MsgBox("Are You Sure?", MsgBoxStyle.YesNo, "Change Trailer Unit Number") <> MsgBoxResult.No Then
            Dim fromUnitNo As String = ""
            Dim toUnitNo As String = ""
            fromUnitNo = txtTrUnitNo.Text.ToString.Trim
            toUnitNo = txtToUnitNo.Text.ToString.Trim

            'Fill Trailer Code to 12 Spaces/Characters
            If fromUnitNo.ToString.Length < 12 Then
                fromUnitNo = FillInSpace(fromUnitNo.ToString, 12)
            End If
            If toUnitNo.ToString.Length < 12 Then
                toUnitNo = FillInSpace(toUnitNo.ToString, 12)
            End If
            ' Refresh paints the message at once, since the updates below run on the UI thread and
            ' block painting until they finish.
            lblMsg.Visible = True
            lblMsg.Text = "Processing Trailer Unit Number and all Linked Records...."
            lblMsg.Refresh()
            Windows.Forms.Cursor.Current = Cursors.Hand
            ' Disabling the buttons and boxes stops a second change or an exit while the updates
            ' are running.
            btnChg.Enabled = False
            btnExit.Enabled = False
            txtTrUnitNo.Enabled = False
            txtToUnitNo.Enabled = False

            Dim DBC As VistaDBConnection = Nothing
            Dim Trans As VistaDBTransaction = Nothing
            Dim Changed As Boolean = False
            Try
                DBC = New VistaDBConnection()
                DBC.ConnectionString = ConStr("W")
                DBC.Open()
                ' All four updates share this transaction; if any one throws, Commit is never
                ' reached and the transaction is disposed uncommitted in Finally, so the tables
                ' are not left half renamed.
                Trans = DBC.BeginTransaction()

                Dim DataAdapter As New VistaDBDataAdapter()
                ' DRAMT and HOURLY hold the unit number in TRUNITNO, EQMAINT and TRAILER in
                ' UNITNO; each update matches rows on the padded 12-character From value.
                DataAdapter.UpdateCommand = New VistaDBCommand("UPDATE DRAMT SET TRUNITNO = @NEWUNITNO WHERE TRUNITNO = @OLDUNITNO", DBC)
                DataAdapter.UpdateCommand.Transaction = Trans
                DataAdapter.UpdateCommand.Parameters.AddWithValue("@NEWUNITNO", toUnitNo.ToString)
                DataAdapter.UpdateCommand.Parameters.AddWithValue("@OLDUNITNO", fromUnitNo.ToString)
                DataAdapter.UpdateCommand.ExecuteNonQuery()

                DataAdapter = New VistaDBDataAdapter()
                DataAdapter.UpdateCommand = New VistaDBCommand("UPDATE HOURLY SET TRUNITNO = @NEWUNITNO WHERE TRUNITNO = @OLDUNITNO", DBC)
                DataAdapter.UpdateCommand.Transaction = Trans
                DataAdapter.UpdateCommand.Parameters.AddWithValue("@NEWUNITNO", toUnitNo.ToString)
                DataAdapter.UpdateCommand.Parameters.AddWithValue("@OLDUNITNO", fromUnitNo.ToString)
                DataAdapter.UpdateCommand.ExecuteNonQuery()

                DataAdapter = New VistaDBDataAdapter()
                DataAdapter.UpdateCommand = New VistaDBCommand("UPDATE EQMAINT SET UNITNO = @NEWUNITNO WHERE UNITNO = @OLDUNITNO", DBC)
                DataAdapter.UpdateCommand.Transaction = Trans
                DataAdapter.UpdateCommand.Parameters.AddWithValue("@NEWUNITNO", toUnitNo.ToString)
                DataAdapter.UpdateCommand.Parameters.AddWithValue("@OLDUNITNO", fromUnitNo.ToString)
                DataAdapter.UpdateCommand.ExecuteNonQuery()

                DataAdapter = New VistaDBDataAdapter()
                ' The trailer master row is renamed last, in the same transaction as its linked
                ' records.
                DataAdapter.UpdateCommand = New VistaDBCommand("UPDATE TRAILER SET UNITNO = @NEWUNITNO WHERE UNITNO = @OLDUNITNO", DBC)
                DataAdapter.UpdateCommand.Transaction = Trans
                DataAdapter.UpdateCommand.Parameters.AddWithValue("@NEWUNITNO", toUnitNo.ToString)
                DataAdapter.UpdateCommand.Parameters.AddWithValue("@OLDUNITNO", fromUnitNo.ToString)
                DataAdapter.UpdateCommand.ExecuteNonQuery()

                ' Changed becomes True only after Commit succeeds; it decides below whether the
                ' success message shows and the inputs are cleared.
                Trans.Commit()
                Changed = True
                DBC.Close()
                DataAdapter.Dispose()
                DBC.Dispose()

            Catch ex As Exception
                ' On failure the error text is shown, and the form is re-enabled below with its
                ' inputs kept so the user can try again.
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Trailer Database Connection - SQL Error")
            Finally
                ' Runs on both paths, so the connection and transaction are released even when an
                ' update throws.
                If Trans IsNot Nothing Then Trans.Dispose()
                If DBC IsNot Nothing Then DBC.Dispose()
            End Try

            fromUnitNo = Nothing
            toUnitNo = Nothing
            DBC = Nothing

            If Changed Then MsgBox("Trailer Unit Number Change Complete", MsgBoxStyle.OkOnly, "Change Trailer Unit Number")
            btnChg.Enabled = True
            btnExit.Enabled = True
            txtTrUnitNo.Enabled = True
            txtToUnitNo.Enabled = True
            ' Inputs and the trailer label are cleared only after a committed change.
            If Changed Then
                txtTrUnitNo.Clear()
                txtToUnitNo.Clear()
                lblTrailer.ResetText()
            End If
            lblMsg.Visible = False
            GC.Collect()
            ' Restores the normal cursor that was switched to the hand cursor before processing.
            Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub

End Class
