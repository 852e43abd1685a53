' Renames a driver ID across the database. The From box is filled by typing, or through a lookup
' dialog opened with F5 or a double-click. When focus leaves it, the ID is checked against
' TDriverTable and the driver's name is shown. The Change button checks that the From ID exists
' and the To ID does not, asks for confirmation twice, then ChangeDriverID rewrites the ID in six
' tables inside one transaction. Each ID shorter than 20 characters goes through FillInSpace with
' width 20 before it is used, so lookups and updates use the same form of the key.
Imports System
Imports VistaDB.Provider
Imports System.ComponentModel
Imports System.Windows.Forms

Public Class ChgDrv

    ''' <summary>
    ''' Opens the driver lookup dialog, seeded with the current From text. iStrData is set to a
    ''' single space before the dialog opens, and it is copied into the From box only when the
    ''' dialog returns OK.
    ''' </summary>
    Private Sub LookDriver()  'Find Driver ID

        iStrData = " "
        Dim f As New LookDrv(txtDriverId.Text.ToString())

        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtDriverId.Text = iStrData.ToString
        End If
        ' The dialog is disposed whether it returned OK or was cancelled.
        f.Dispose()

    End Sub

    Private Sub ChgDrv_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        GC.Collect()
    End Sub

    Private Sub ChgDrv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        'Text Boxes
        If e.KeyCode = Keys.Return Then
            ' Enter is swallowed and replaced by a Tab keystroke, so Enter moves focus to the next
            ' control in tab order.
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If

    End Sub

    Private Sub ChgDrv_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Help Tips
        ToolTip.SetToolTip(btnExit, "Close and Exit Change Driver ID")
        ToolTip.SetToolTip(btnChg, "Change FROM Driver ID to To Driver ID")
        ToolTip.SetToolTip(txtDriverId, "Driver ID to change From. Press F5 or Double Click to Browse Driver List")
        ToolTip.SetToolTip(txtToDrId, "Change to Driver ID")

        'Set Data
        txtDriverId.CharacterCasing = CharacterCasing.Upper
        ' Typed IDs are forced to upper case, matching the ToUpper applied in the From box's
        ' Validating handler.
        txtToDrId.CharacterCasing = CharacterCasing.Upper
        txtDriverId.Clear()
        txtToDrId.Clear()
        Windows.Forms.Cursor.Current = Cursors.Default

    End Sub

    Private Sub btnChg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChg.Click


        Dim DrId As String = ""
        Dim ToDrId As String = ""
        DrId = txtDriverId.Text.ToString.Trim()
        ToDrId = txtToDrId.Text.ToString.Trim()

        ' Both boxes must be non-blank after trimming. Otherwise the ElseIf branches below report
        ' the first blank one.
        If DrId.ToString.Length > 0 And ToDrId.ToString.Length > 0 Then

            ' The same FillInSpace step is repeated in ChangeDriverID, so the keys checked here
            ' are the keys used in the UPDATE statements.
            If DrId.ToString.Length < 20 Then DrId = FillInSpace(DrId.ToString, 20)
            If ToDrId.ToString.Length < 20 Then ToDrId = FillInSpace(ToDrId.ToString, 20)

            'Check That FROM Driver ID is on File.
            If TDriverTable.Find("ID:" & PrepareStr(DrId.ToString), "DRIVER_ID", False, False) = False Then
                ' Find returned False for the From ID, so the change stops before any database
                ' work.
                MsgBox("FROM Driver ID NOT on File.", MsgBoxStyle.Critical, "Driver ID Validation")
                Exit Sub
            End If

            'Check that TO Driver ID NOT EXIST
            If TDriverTable.Find("ID:" & PrepareStr(ToDrId.ToString), "DRIVER_ID", False, False) = True Then
                ' The To ID must not match an existing driver. Otherwise the DRIVER update would
                ' give two rows the same ID.
                MsgBox("To Driver ID already on file. Please Enter a Unique Driver ID that is not on file.", MsgBoxStyle.Critical, "Driver ID Validation")
                Exit Sub
            End If

            ' This is the first confirmation. ChangeDriverID asks "Are You Sure?" again before
            ' touching the database.
            If MsgBox("Cannot Reverse this procedure. Change Driver ID?", MsgBoxStyle.YesNo, "Change Driver ID") = MsgBoxResult.Yes Then
                ChangeDriverID()  'Proceed with Changing Driver IDs in all tables.
            End If

        ElseIf DrId.ToString.Length = 0 Then
            ' When both boxes are blank, only this From message appears, because the ElseIf chain
            ' stops at the first match.
            MsgBox("From Driver ID Blank!", MsgBoxStyle.Critical, "Change Driver ID")
        ElseIf ToDrId.ToString.Length = 0 Then
            MsgBox("To Driver ID Blank!", MsgBoxStyle.Critical, "Change Driver ID")
        End If
        DrId = Nothing
        ToDrId = Nothing

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        Me.Close()

    End Sub

    Private Sub txtDriverId_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDriverId.DoubleClick

        LookDriver()  'Find Driver

    End Sub

    Private Sub txtDriverId_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDriverId.KeyDown

        'Key Down F5
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookDriver()  'Find Driver
        End If

    End Sub

    Private Sub txtDriverId_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDriverId.Validating

        ' The ID is trimmed and upper-cased here as well, whatever the box's CharacterCasing.
        Dim iDrId As String = txtDriverId.Text.ToString.Trim.ToUpper()

        ' The name label is cleared first, so a blank or unknown ID leaves it empty.
        lblDriverName.ResetText()

        If iDrId.ToString.Trim.Length > 0 Then

            'Add Leading Spaces if Less than 20 Characters
            If iDrId.ToString.Length < 20 Then iDrId = FillInSpace(iDrId.ToString, 20)

            'Check that Driver ID is on File.
            If TDriverTable.Find("ID:" & PrepareStr(iDrId.ToString), "DRIVER_ID", False, False) = False Then
                MsgBox("Driver ID Not on File!", MsgBoxStyle.Critical, "Driver ID Validation")
                ' The unknown ID is cleared, but e.Cancel is not set, so focus still moves on. An
                ' empty From box is then caught by the blank check in btnChg_Click.
                txtDriverId.Text = ""
            Else
                'Show Driver Name    
                lblDriverName.Text = GetStrData(TDriverTable, "LastName").ToString.Trim + ", " + GetStrData(TDriverTable, "FirstName").ToString.Trim
            End If

        End If
        iDrId = Nothing

    End Sub

    ''' <summary>
    ''' Re-reads both boxes and rewrites every DRIVERID, ID or PAIDTO match from the From ID to the
    ''' To ID. All updates share one connection and one transaction, so either all of them are
    ''' committed or the caught exception rolls them back.
    ''' </summary>
    Private Sub ChangeDriverID()

        'Prompt User
        If MsgBox("Are You Sure?", MsgBoxStyle.YesNo, "Change Driver ID") = MsgBoxResult.No Then Exit Sub

        Dim DrId As String = ""
        Dim ToDrId As String = ""
        DrId = txtDriverId.Text.ToString.Trim()
        ToDrId = txtToDrId.Text.ToString.Trim()
        ' For example, "A1" is passed to FillInSpace with width 20. An ID that is already 20 or
        ' more characters is left unchanged.
        If DrId.ToString.Length < 20 Then DrId = FillInSpace(DrId.ToString, 20)
        If ToDrId.ToString.Length < 20 Then ToDrId = FillInSpace(ToDrId.ToString, 20)

        lblMsg.Visible() = True
        lblMsg.Text = "Processing Driver ID and all Linked Records...."
        lblMsg.Refresh()
        ' Buttons and boxes stay disabled while the updates run, so a second change or a close
        ' cannot start mid-transaction.
        Windows.Forms.Cursor.Current = Cursors.Hand
        btnChg.Enabled = False
        btnExit.Enabled = False
        txtDriverId.Enabled = False
        txtToDrId.Enabled = False

        Dim DaUpdate As VistaDBDataAdapter
        Dim DBCon As VistaDBConnection = Nothing
        Dim DbTran As VistaDBTransaction = Nothing
        Dim bOk As Boolean = False

        Try

            DBCon = New VistaDBConnection()
            DBCon.ConnectionString = ConStr("W")
            DBCon.Open()
            ' Every command below is bound to this transaction through its Transaction property.
            DbTran = DBCon.BeginTransaction()

            'Update DRAMT File
            DaUpdate = New VistaDBDataAdapter()
            ' The adapter only holds the command. ExecuteNonQuery runs it directly, and the
            ' update's row count is not checked.
            DaUpdate.UpdateCommand = New VistaDBCommand("UPDATE DRAMT SET DRIVERID = @ToDrId WHERE DRIVERID = @DrId", DBCon)
            DaUpdate.UpdateCommand.Transaction = DbTran
            DaUpdate.UpdateCommand.Parameters.AddWithValue("@ToDrId", ToDrId.ToString)
            DaUpdate.UpdateCommand.Parameters.AddWithValue("@DrId", DrId.ToString)
            DaUpdate.UpdateCommand.ExecuteNonQuery()

            'Update DRIVER File
            DaUpdate = New VistaDBDataAdapter()
            DaUpdate.UpdateCommand = New VistaDBCommand("UPDATE DRIVER SET ID = @ToDrId WHERE ID = @DrId", DBCon)
            DaUpdate.UpdateCommand.Transaction = DbTran
            DaUpdate.UpdateCommand.Parameters.AddWithValue("@ToDrId", ToDrId.ToString)
            DaUpdate.UpdateCommand.Parameters.AddWithValue("@DrId", DrId.ToString)
            DaUpdate.UpdateCommand.ExecuteNonQuery()

            'Update DRPAY FILE
            DaUpdate = New VistaDBDataAdapter()
            ' Only payment rows with PAIDTYPE 'D' are moved. Other PAIDTO rows with the same value
            ' are left as they are.
            DaUpdate.UpdateCommand = New VistaDBCommand("UPDATE DRPAY SET PAIDTO = @ToDrId WHERE PAIDTO = @DrId AND PAIDTYPE = 'D'", DBCon)
            DaUpdate.UpdateCommand.Transaction = DbTran
            DaUpdate.UpdateCommand.Parameters.AddWithValue("@ToDrId", ToDrId.ToString)
            DaUpdate.UpdateCommand.Parameters.AddWithValue("@DrId", DrId.ToString)
            DaUpdate.UpdateCommand.ExecuteNonQuery()

            'Update DRPAYHEAD FILE
            DaUpdate = New VistaDBDataAdapter()
            DaUpdate.UpdateCommand = New VistaDBCommand("UPDATE DRPAYHEAD SET PAIDTO = @ToDrId WHERE PAIDTO = @DrId AND PAIDTYPE = 'D'", DBCon)
            DaUpdate.UpdateCommand.Transaction = DbTran
            DaUpdate.UpdateCommand.Parameters.AddWithValue("@ToDrId", ToDrId.ToString)
            DaUpdate.UpdateCommand.Parameters.AddWithValue("@DrId", DrId.ToString)
            DaUpdate.UpdateCommand.ExecuteNonQuery()

            'Update TEXTMSG FILE
            DaUpdate = New VistaDBDataAdapter()
            DaUpdate.UpdateCommand = New VistaDBCommand("UPDATE TXTMSG SET DRIVERID = @ToDrId WHERE DRIVERID = @DrId", DBCon)
            DaUpdate.UpdateCommand.Transaction = DbTran
            DaUpdate.UpdateCommand.Parameters.AddWithValue("@ToDrId", ToDrId.ToString)
            DaUpdate.UpdateCommand.Parameters.AddWithValue("@DrId", DrId.ToString)
            DaUpdate.UpdateCommand.ExecuteNonQuery()

            'Update HOURLY FILE
            DaUpdate = New VistaDBDataAdapter()
            DaUpdate.UpdateCommand = New VistaDBCommand("UPDATE HOURLY SET DRIVERID = @ToDrId WHERE DRIVERID = @DrId", DBCon)
            DaUpdate.UpdateCommand.Transaction = DbTran
            DaUpdate.UpdateCommand.Parameters.AddWithValue("@ToDrId", ToDrId.ToString)
            DaUpdate.UpdateCommand.Parameters.AddWithValue("@DrId", DrId.ToString)
            DaUpdate.UpdateCommand.ExecuteNonQuery()

            ' bOk is set only after Commit succeeds. It decides both whether the catch rolls back
            ' and whether the completion message is shown.
            DbTran.Commit()
            bOk = True
            DBCon.Close()

            'Free up Memory
            DaUpdate.Dispose()
            DBCon.Dispose()

        Catch ex As Exception
            ' On an error, any updates that already ran are rolled back here. Execution then
            ' continues below.
            If DbTran IsNot Nothing AndAlso Not bOk Then
                ' Rollback runs only for a transaction that has not been committed. A failure
                ' inside Rollback is ignored, so the error message below still shows the original
                ' exception.
                Try
                    DbTran.Rollback()
                Catch
                End Try
            End If
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Driver Database Connection - SQL Error")
        Finally
            ' The connection is disposed on both the success path and the error path.
            If DBCon IsNot Nothing Then DBCon.Dispose()
        End Try

        DrId = Nothing
        ToDrId = Nothing
        DaUpdate = Nothing
        DBCon = Nothing

        ' The completion message appears only after a commit. The form is reset afterwards either
        ' way.
        If bOk Then MsgBox("Driver ID Change Complete", MsgBoxStyle.OkOnly, "Change Driver ID")
        btnChg.Enabled = True
        btnExit.Enabled = True
        txtDriverId.Enabled = True
        txtToDrId.Enabled = True
        ' Both IDs and the name label are cleared even after a failed change, so the user must
        ' re-enter them to retry.
        txtDriverId.Clear()
        txtToDrId.Clear()
        lblDriverName.ResetText()
        lblMsg.Visible() = False
        GC.Collect()
        Windows.Forms.Cursor.Current = Cursors.Default

    End Sub

End Class
