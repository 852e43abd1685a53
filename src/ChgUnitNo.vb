' Renames a truck unit number across the truck data after checks. A unit can be picked in the
' LookTruck dialog, which hands its choice back through the shared SysVar.iStrData. Leaving the
' From box checks the number against SysVar.TTruckTable and shows the unit's model and plate. The
' Change button requires that From is on file and To is not, then asks for confirmation.
' ChangeTruckUnitNumber asks once more, then runs four parameterised UPDATEs in one VistaDB
' transaction, so the DRAMT, HOURLY, TRMAINT and TRUCK rows all change together or are all rolled
' back.
Imports VistaDB.Provider

Public Class ChgUnitNo

    Private Sub LookUnitNo()     'Modal Form
        ' The shared value is reset before the dialog opens, so an OK result copies whatever the
        ' dialog left there, or this single space if it set nothing.
        SysVar.iStrData = " "
        Dim oForm As New LookTruck(txtUnitNo.Text.ToString)
        If oForm.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtUnitNo.Text = SysVar.iStrData.ToString
        End If
        oForm.Dispose()
    End Sub

    Private Sub ChgUnitNo_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        GC.Collect()
    End Sub

    Private Sub ChgUnitNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Moving focus this way also raises txtUnitNo_Validating when leaving the From box, so
            ' Enter checks the number just as Tab does.
            SendKeys.Send("{Tab}")  'Tab to the next Control
        End If
    End Sub

    Private Sub ChgUnitNo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnExit, "Close and Exit Change Truck Unit Number")
        ToolTip.SetToolTip(btnChg, "Change FROM Truck Unit Number to To Truck Unit Number")
        ToolTip.SetToolTip(txtUnitNo, "Truck Unit Number to change From. Press F5 or Double Click to Browse Truck List")
        ToolTip.SetToolTip(txtToUnitNo, "Change to Truck Unit Number")

        ' Typed input is forced to upper case here, so btnChg_Click can compare and store the text
        ' without calling ToUpper as the Validating handler does.
        txtUnitNo.CharacterCasing = CharacterCasing.Upper
        txtToUnitNo.CharacterCasing = CharacterCasing.Upper

        txtUnitNo.Clear()
        txtToUnitNo.Clear()

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnChg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChg.Click
        Dim iUnitNo As String = "" : Dim iToUnitNo As String = ""

        iUnitNo = txtUnitNo.Text.ToString.Trim
        iToUnitNo = txtToUnitNo.Text.ToString.Trim
        ' When both boxes are blank, only the From message is shown, because the ElseIf chain
        ' stops at the first match.
        If iUnitNo.ToString.Length > 0 And iToUnitNo.ToString.Length > 0 Then
            ' Each value shorter than 12 characters goes through SysFunc.FillInSpace with width
            ' 12, for example "A5" (length 2). ChangeTruckUnitNumber applies the same rule, so the
            ' UPDATE parameters match the values checked here.
            If iUnitNo.ToString.Length < 12 Then
                iUnitNo = SysFunc.FillInSpace(iUnitNo.ToString, 12)
            End If
            If iToUnitNo.ToString.Length < 12 Then
                iToUnitNo = SysFunc.FillInSpace(iToUnitNo.ToString, 12)
            End If

            If SysVar.TTruckTable.Find("UNITNO:" & SysFunc.PrepareStr(iUnitNo.ToString), "TRUCK_UNITNO", False, False) = False Then

                MsgBox("FROM Truck Unit Number NOT on File.", MsgBoxStyle.Critical, "Truck Unit Number Validation")
                Exit Sub
            End If

            ' A True result means the target number already exists. Renaming onto it would leave
            ' two trucks with one unit number, so the change is refused.
            If SysVar.TTruckTable.Find("UNITNO:" & SysFunc.PrepareStr(iToUnitNo.ToString), "TRUCK_UNITNO", False, False) Then        'found
                MsgBox("To Truck Unit Number already on file. Please Enter a Unique Truck Unit Number that is not on file.", MsgBoxStyle.Critical, "Truck Unit Number Validation")
                Exit Sub
            Else
                ' This is the first of two confirmations. ChangeTruckUnitNumber asks "Are You
                ' Sure?" again before it writes anything.
                If MsgBox("Cannot Reverse this procedure. Change Truck Unit Number?", MsgBoxStyle.YesNo, "Change Truck Unit Number") = MsgBoxResult.Yes Then
                    ChangeTruckUnitNumber()
                End If
            End If
        ElseIf iUnitNo.ToString.Length = 0 Then
            MsgBox("From Truck Unit Number Blank!", MsgBoxStyle.Critical, "Change Truck Unit Number")
        ElseIf iToUnitNo.ToString.Length = 0 Then
            MsgBox("To Truck Unit Number Blank!", MsgBoxStyle.Critical, "Change Truck Unit Number")
        End If
        iUnitNo = Nothing : iToUnitNo = Nothing
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub txtUnitNo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUnitNo.DoubleClick
        LookUnitNo()
    End Sub

    Private Sub txtUnitNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUnitNo.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookUnitNo()
        End If
    End Sub

    Private Sub txtUnitNo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtUnitNo.Validating
        Dim iUnitNo As String = txtUnitNo.Text.ToString.Trim.ToUpper
        lblUnitNo.ResetText()
        If iUnitNo.ToString.Length > 0 Then
            ' The length test uses the trimmed text, so a value of 12 or more characters is
            ' searched for unchanged.
            If iUnitNo.ToString.Trim.Length < 12 Then
                iUnitNo = SysFunc.FillInSpace(iUnitNo.ToString, 12)
            End If

            If SysVar.TTruckTable.Find("UNITNO:" & SysFunc.PrepareStr(iUnitNo.ToString), "TRUCK_UNITNO", False, False) = False Then
                MsgBox("Truck - Unit Number Not on File!", MsgBoxStyle.Critical, "Truck - Unit Number Validation")
                ' Clearing the box does not set e.Cancel, so focus still moves on, and
                ' btnChg_Click later reports the blank From number.
                txtUnitNo.Clear()
            Else
                ' These values are read only after a successful Find, and appear in the label as
                ' model then plate, separated by two spaces.
                lblUnitNo.Text = DBFOpen.GetStrData(SysVar.TTruckTable, "Model").ToString.Trim & "  " & DBFOpen.GetStrData(SysVar.TTruckTable, "PlateNo").ToString.Trim
            End If
        End If
        iUnitNo = Nothing
    End Sub

    Private Sub ChangeTruckUnitNumber()     '<---- Direct SQL Update Statement
        ' Any answer other than No continues. With YesNo buttons, that means only Yes.
        If MsgBox("Are You Sure?", MsgBoxStyle.YesNo, "Change Truck Unit Number") <> MsgBoxResult.No Then      'No
            Dim iUnitNo As String = "" : Dim iToUnitNo As String = ""

            ' The values are read again from the text boxes instead of being passed in, so the
            ' padding below must match btnChg_Click for the WHERE clauses to hit the validated
            ' rows.
            iUnitNo = txtUnitNo.Text.ToString.Trim
            iToUnitNo = txtToUnitNo.Text.ToString.Trim
            If iUnitNo.ToString.Length < 12 Then
                iUnitNo = SysFunc.FillInSpace(iUnitNo.ToString, 12)
            End If
            If iToUnitNo.ToString.Length < 12 Then
                iToUnitNo = SysFunc.FillInSpace(iToUnitNo.ToString, 12)
            End If

            lblMsg.Visible = True
            lblMsg.Text = "Processing Truck Unit Number and all Linked Records...." : lblMsg.Refresh()

            Cursor.Current = Cursors.Hand
            btnChg.Enabled = False : btnExit.Enabled = False : txtUnitNo.Enabled = False : txtToUnitNo.Enabled = False

            Dim myCon As VistaDBConnection = Nothing
            Dim myTrans As VistaDBTransaction = Nothing
            Dim bDone As Boolean = False
            Try
                myCon = New VistaDBConnection
                myCon.ConnectionString = DBFOpen.ConStr("W")
                myCon.Open()
                ' All four UPDATEs share this transaction. An exception before Commit leads to the
                ' rollback in the Catch block, leaving no table half renamed.
                myTrans = myCon.BeginTransaction()

                'DRAMT file
                Dim DbCommand As New VistaDBDataAdapter
                ' Only the adapter's UpdateCommand is used, and it runs directly with
                ' ExecuteNonQuery. Binding myTrans puts the statement inside the shared
                ' transaction.
                With DbCommand
                    .UpdateCommand = New VistaDBCommand("UPDATE DRAMT SET UNITNO = @ToUnitNo WHERE UNITNO = @UnitNo", myCon)
                    .UpdateCommand.Transaction = myTrans
                    .UpdateCommand.Parameters.AddWithValue("@ToUnitNo", iToUnitNo.ToString)
                    .UpdateCommand.Parameters.AddWithValue("@UnitNo", iUnitNo.ToString)
                    .UpdateCommand.ExecuteNonQuery()
                End With

                'HOURLY file
                DbCommand = New VistaDBDataAdapter
                With DbCommand
                    .UpdateCommand = New VistaDBCommand("UPDATE HOURLY SET UNITNO = @ToUnitNo WHERE UNITNO = @UnitNo", myCon)
                    .UpdateCommand.Transaction = myTrans
                    .UpdateCommand.Parameters.AddWithValue("@ToUnitNo", iToUnitNo.ToString)
                    .UpdateCommand.Parameters.AddWithValue("@UnitNo", iUnitNo.ToString)
                    .UpdateCommand.ExecuteNonQuery()
                End With

                'TRMAINT file
                DbCommand = New VistaDBDataAdapter
                With DbCommand
                    .UpdateCommand = New VistaDBCommand("UPDATE TRMAINT SET UNITNO = @ToUnitNo WHERE UNITNO = @UnitNo", myCon)
                    .UpdateCommand.Transaction = myTrans
                    .UpdateCommand.Parameters.AddWithValue("@ToUnitNo", iToUnitNo.ToString)
                    .UpdateCommand.Parameters.AddWithValue("@UnitNo", iUnitNo.ToString)
                    .UpdateCommand.ExecuteNonQuery()
                End With

                'Truck file
                DbCommand = New VistaDBDataAdapter
                With DbCommand
                    .UpdateCommand = New VistaDBCommand("UPDATE TRUCK SET UNITNO = @ToUnitNo WHERE UNITNO = @UnitNo", myCon)
                    .UpdateCommand.Transaction = myTrans
                    .UpdateCommand.Parameters.AddWithValue("@ToUnitNo", iToUnitNo.ToString)
                    .UpdateCommand.Parameters.AddWithValue("@UnitNo", iUnitNo.ToString)
                    .UpdateCommand.ExecuteNonQuery()
                End With

                ' bDone is set only after Commit returns, so a later error in Close or Dispose
                ' skips the rollback and does not undo the committed change.
                myTrans.Commit()
                bDone = True
                myCon.Close()
                DbCommand.Dispose()
                myCon.Dispose()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Truck Database Connection - SQL Error")
                Try
                    ' Rollback errors are swallowed here so the connection is still closed and
                    ' disposed below.
                    If myTrans IsNot Nothing And Not bDone Then myTrans.Rollback()
                Catch
                End Try
                ' In this single-line If, both Close and Dispose run only when a connection object
                ' was created.
                If myCon IsNot Nothing Then myCon.Close() : myCon.Dispose()
            End Try
            iUnitNo = Nothing : iToUnitNo = Nothing
            myCon = Nothing

            '-------------------------------------------------------------------------- Completed
            If bDone Then MsgBox("Truck Unit Number Change Complete", MsgBoxStyle.OkOnly, "Change Truck Unit Number")

            btnChg.Enabled = True : btnExit.Enabled = True : txtUnitNo.Enabled = True : txtToUnitNo.Enabled = True

            ' The boxes and the model/plate label are cleared after success and failure alike, so
            ' the next change starts from empty input.
            txtUnitNo.Clear() : txtToUnitNo.Clear() : lblUnitNo.ResetText()
            lblMsg.Visible = False : GC.Collect() : Cursor.Current = Cursors.Default
        End If
    End Sub

End Class
