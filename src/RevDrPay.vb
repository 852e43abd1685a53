' Lets the user pick a driver or truck owner, list that payee's payment headers in a grid, and
' view or reverse the highlighted payment. Validating the typed ID fills the name label and calls
' OpenDatabases, which queries DRPAYHEAD by payee type and padded ID, binds the grid and enables
' the buttons. Reversal works on the shared SysVar tables in a fixed order: detail rows are
' deleted, amount rows are reopened, then the header is deleted and the grid reloads. From load
' until a grid fill succeeds, only Exit is enabled.
Imports VistaDB.Provider
Imports System.ComponentModel

Public Class RevDrPay
    ''' <summary>
    ''' Set by MouseUp when the release falls on the grid's data area and cleared after each double
    ''' click, so a double click elsewhere on the grid opens no detail.
    ''' </summary>
    Dim lDClick As Boolean
    Private Sub LookUpId()
        ' The shared SysVar.iStrData is reset before the dialog, so an OK result copies whatever
        ' ID the dialog stored there. Any combo text other than "DRIVER" opens the owner lookup.
        SysVar.iStrData = " "
        If CmbTo.Text.ToString.Trim = "DRIVER" Then
            Dim oDId As New LookDrv(txtSchId.Text.ToString)

            If oDId.ShowDialog = Windows.Forms.DialogResult.OK Then
                txtSchId.Text = SysVar.iStrData.ToString
            End If
            oDId.Dispose()
        Else
            Dim oDId As New LookTrOwn(txtSchId.Text.ToString)

            If oDId.ShowDialog = Windows.Forms.DialogResult.OK Then
                txtSchId.Text = SysVar.iStrData.ToString
            End If
            oDId.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' nDrPayNum comes from grid column 8. The header is deleted last, so if a detail or amount row
    ''' cannot be locked, the header stays listed and the reversal can be run again.
    ''' </summary>
    Private Sub ReversePayment(ByVal nDrPayNum As Long)
        Dim lFindRec As Boolean = True
        Cursor.Current = Cursors.WaitCursor

        'Find Record from DrPay file
        While (lFindRec)
            ' Each deleted row leaves the match, so the next Find moves on to another detail row
            ' with this payment number. The loop stops when none is found. A row that cannot be
            ' locked stops the reversal, leaving the payment header to reverse again later.
            If SysVar.TDrPayTable.Find("DRPAYNUM:" & nDrPayNum, "DRPAY_DRPAYNUM", False, False) Then
                If DBFOpen.LockRecord(SysVar.TDrPayTable, "Driver Pay Record") Then
                    ' RowId is read before Delete so that Unlock gets the id of the removed row
                    ' rather than whatever row is current after Post.
                    Dim nRowId As Long = SysVar.TDrPayTable.CurrentRow.RowId
                    SysVar.TDrPayTable.Delete()
                    SysVar.TDrPayTable.Post()
                    SysVar.TDrPayTable.Unlock(nRowId)
                Else
                    Cursor.Current = Cursors.Default
                    Exit Sub
                End If
            Else
                lFindRec = False
                Exit While
            End If
        End While

        'Find Record from DrAmt file
        lFindRec = True
        While (lFindRec)
            ' The loop advances only because each reopened row has its DrPayNum set to 0, which takes
            ' it out of the DRAMT_DRPAYNUM match. Without that reset, Find would keep returning
            ' the same row. A row that cannot be locked stops the reversal as above.
            If SysVar.TDrAmtTable.Find("DRPAYNUM:" & nDrPayNum, "DRAMT_DRPAYNUM", True, False) Then
                If DBFOpen.LockRecord(SysVar.TDrAmtTable, "Driver Payment Record") Then
                    ' Each reopened row gets back its full Amount as outstanding. For example,
                    ' Amount 250 with AmtPaid 250 becomes AmtPaid 0, Outstand 250, status OPEN,
                    ' DrPayNum 0.
                    SysVar.TDrAmtTable.PutDouble("AmtPaid", 0)
                    SysVar.TDrAmtTable.PutDouble("Outstand", DBFOpen.GetDoubleData(SysVar.TDrAmtTable, "Amount"))
                    SysVar.TDrAmtTable.PutString("DrStatus", "OPEN")
                    SysVar.TDrAmtTable.PutInt64("DrPayNum", 0)
                    SysVar.TDrAmtTable.Post()
                    SysVar.TDrAmtTable.Unlock(SysVar.TDrAmtTable.CurrentRow.RowId)
                Else
                    Cursor.Current = Cursors.Default
                    Exit Sub
                End If

            Else
                lFindRec = False
                Exit While
            End If
        End While

        'Find Record from DrPayHead File
        If SysVar.TDrPayHeadTable.Find("DRPAYNUM:" & nDrPayNum, "DRPAYHEAD_DRPAYNUM", False, False) Then
            If DBFOpen.LockRecord(SysVar.TDrPayHeadTable, "Driver Payment Record") Then
                Dim nRowId As Long = SysVar.TDrPayHeadTable.CurrentRow.RowId
                SysVar.TDrPayHeadTable.Delete()
                SysVar.TDrPayHeadTable.Post()
                SysVar.TDrPayHeadTable.Unlock(nRowId)
            End If
        End If

        ' Reloading drops the deleted header from the grid and re-enables the buttons through
        ' BtnSet(False).
        OpenDatabases()
        MsgBox("Payment reversed", MsgBoxStyle.OkOnly, "Reverse Payment")
        Cursor.Current = Cursors.Default
        lFindRec = False
    End Sub

    ''' <summary>
    ''' Retries the query until the fill succeeds or the user picks Cancel in the error box. On
    ''' Cancel, the grid keeps its previous binding and the buttons keep their state.
    ''' </summary>
    Private Sub OpenDatabases()
        Dim lContinue As Boolean = True
        Dim oDrPayCmd As VistaDBDataAdapter
        Dim oDrPayDs As DataSet
        Dim strLookup As String
        strLookup = txtSchId.Text.ToString.Trim
        ' The ID is padded to 20 characters before it becomes the @PaidTo value, because PAIDTO is
        ' matched exactly.
        strLookup = FillFieldSpace(strLookup.ToString, 20)

        'Display Open DrPay Record
        While (lContinue)
            Try
                oDrPayCmd = New VistaDBDataAdapter()
                If CmbTo.Text.ToString.Trim.ToUpper = "DRIVER" Then
                    ' 'D' selects driver payments and 'O' owner payments. These are the same codes
                    ' FormatText shows as words in column 0.
                    oDrPayCmd.SelectCommand = New VistaDBCommand("SELECT * FROM DRPAYHEAD WHERE PAIDTYPE = 'D' AND PAIDTO = @PaidTo ORDER BY PAYDATE", SysVar.TCon)
                Else
                    oDrPayCmd.SelectCommand = New VistaDBCommand("SELECT * FROM DRPAYHEAD WHERE PAIDTYPE = 'O' AND PAIDTO = @PaidTo ORDER BY PAYDATE", SysVar.TCon)
                End If
                oDrPayCmd.SelectCommand.Parameters.AddWithValue("@PaidTo", strLookup.ToString)
                oDrPayDs = New DataSet
                oDrPayCmd.Fill(oDrPayDs, "DRPAYHEAD")
                DbGDrPay.SetDataBinding(oDrPayDs, "DRPAYHEAD", True)
                lContinue = False
                oDrPayCmd.Dispose()
                ' Buttons and grid are enabled only after a successful fill, which is what first
                ' unlocks them after load.
                BtnSet(False)
            Catch Ex As Exception
                If MsgBox(Ex.Message & " " & Ex.StackTrace, MsgBoxStyle.RetryCancel Or MsgBoxStyle.Critical, "Driver/Owner Payment Database Connection - SQL Error") = MsgBoxResult.Cancel Then lContinue = False
            End Try
        End While

        strLookup = Nothing
        lContinue = False
        GC.Collect()
    End Sub

    ''' <summary>
    ''' True disables the five controls and False enables them all, Exit included.
    ''' </summary>
    Private Sub BtnSet(ByVal lSet As Boolean)
        btnReverse.Enabled = Not (lSet)
        btnDetail.Enabled = Not (lSet)
        BtnExit.Enabled = Not (lSet)
        btnBrowse.Enabled = Not (lSet)
        DbGDrPay.Enabled = Not (lSet)
    End Sub

    Private Sub RevDrPay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtSchId, "Enter ID based on Payment to. Press F5 or double click to browse Owner / Driver List.")
        ToolTip.SetToolTip(CmbTo, "Select Payment to from drop down list")
        ToolTip.SetToolTip(btnReverse, "Reverse Payment Highlighted")
        ToolTip.SetToolTip(btnDetail, "List Payment detail")
        ToolTip.SetToolTip(btnBrowse, "View All Payment records")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Reverse Driver/Owner Payment Screen")
        lDClick = False
        CmbTo.SelectedIndex = 1
        ' Everything is disabled and then Exit alone is re-enabled, so nothing else works until an
        ' ID validates and the grid fills.
        BtnSet(True)
        BtnExit.Enabled = True
        DbGDrPay.FilterBar = True
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub RevDrPay_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter becomes a Tab to move focus on, which fires txtSchId's Validating when leaving the
        ' ID box.
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub btnDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetail.Click
        ' A highlighted row (Bookmark >= 0) and a passing ScrAccess(7, "W") check are both
        ' required. Val turns a non-numeric column 8 value into 0.
        If (DbGDrPay.Bookmark >= 0 AndAlso ScrAccess(7, "W")) Then
            Dim lSelId As Long = CLng(Val(DbGDrPay.Item(DbGDrPay.Bookmark, 8)))
            ' Controls stay disabled while the modal detail view is open and are re-enabled after
            ' it closes.
            BtnSet(True)
            Dim oDrPayDet As New ViewPayDet(lSelId)
            oDrPayDet.ShowDialog(Me)
            oDrPayDet.Dispose()
            lSelId = 0
            BtnSet(False)
        End If
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub btnReverse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReverse.Click
        If (DbGDrPay.Bookmark >= 0 AndAlso ScrAccess(7, "W")) Then
            Dim lSelId As Long = CLng(Val(DbGDrPay.Item(DbGDrPay.Bookmark, 8)))
            ' Controls are disabled during the confirmation and the reversal. BtnSet(False)
            ' re-enables them whether the user answered Yes or No.
            BtnSet(True)
            If (MsgBox("This will reverse all transactions cleared by this payment. Reverse Highlighted Payment?", MsgBoxStyle.YesNo, "Reverse Payment Highlighted") = MsgBoxResult.Yes) Then
                Me.ReversePayment(lSelId)
            End If
            BtnSet(False)
            lSelId = 0
        End If
    End Sub

    Private Sub txtSchId_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSchId.DoubleClick
        LookUpId()
    End Sub

    Private Sub txtSchId_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSchId.KeyDown
        If e.KeyCode = Windows.Forms.Keys.F5 Then
            e.Handled = True
            LookUpId()
        End If
    End Sub

    Private Sub txtSchId_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles txtSchId.Validating
        ' A blank entry skips the lookup, leaving the name label cleared and the grid as it was.
        ' Otherwise the ID is upper-cased, padded with FillInSpace and passed through PrepareStr
        ' to form the Find key.
        Dim strLookup As String = txtSchId.Text.ToString.Trim.ToUpper
        lblSchName.ResetText()
        If (strLookup.ToString.Length) > 0 Then
            strLookup = FillInSpace(strLookup.ToString, 20)

            If CmbTo.Text.ToString.Trim = "DRIVER" Then

                'Find Driver ID on file
                If Not SysVar.TDriverTable.Find("ID:" & PrepareStr(strLookup.ToString), "DRIVER_ID", False, False) Then
                    MsgBox("Driver ID Not on File!", MsgBoxStyle.Critical, "Driver ID Validation")
                    ' An unknown ID only clears the box. e.Cancel is never set, so focus still
                    ' moves on and the grid keeps its previous rows.
                    txtSchId.Clear()
                Else
                    lblSchName.Text = DBFOpen.GetStrData(SysVar.TDriverTable, "LastName").ToString.Trim & ", " & DBFOpen.GetStrData(SysVar.TDriverTable, "FirstName").ToString.Trim
                    OpenDatabases()
                End If

            Else


                'Find Owner ID on file
                If Not SysVar.TOwnerTable.Find("OWNID:" & PrepareStr(strLookup.ToString), "OWNER_OWNID", False, False) Then
                    ' Same handling as an unknown driver: the box is cleared and the grid is left
                    ' unchanged.
                    MsgBox("Truck - Owner ID Not on File!", MsgBoxStyle.Critical, "Truc Owner ID Validation")
                    txtSchId.Text = ""

                Else
                    lblSchName.Text = DBFOpen.GetStrData(SysVar.TOwnerTable, "Name").ToString.Trim
                    'display all DrPay Record
                    OpenDatabases()
                End If
            End If

        End If
        strLookup = Nothing
    End Sub

    Private Sub DbGDrPay_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGDrPay.DoubleClick
        ' Opens detail only if the preceding MouseUp landed on a data row. The flag is then
        ' cleared for the next double click.
        If lDClick Then btnDetail_Click(sender, e)
        lDClick = False
    End Sub

    Private Sub DbGDrPay_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbGDrPay.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            ' Enter in the grid opens detail with the same row and access checks as the Detail
            ' button.
            btnDetail_Click(sender, e)
        End If
    End Sub

    Private Sub DbGDrPay_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbGDrPay.MouseUp
        If DbGDrPay.PointAt(e.X, e.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea Then
            lDClick = True
        Else
            lDClick = False
        End If
    End Sub

    Private Sub DbGDrPay_FormatText(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FormatTextEventArgs) Handles DbGDrPay.FormatText
        ' Only 'D' and 'O' in column 0 are replaced, by words padded to eight characters; any
        ' other value is shown as stored.
        If e.ColIndex = 0 Then
            If e.Value = "D" Then
                e.Value = "DRIVER  "
            End If
            If e.Value = "O" Then
                e.Value = "OWNER   "
            End If

        End If
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        ' Browse reloads the grid for the ID currently in the box and does nothing when the box is
        ' blank.
        If txtSchId.Text.ToString.Trim.Length > 0 Then
            OpenDatabases()
        End If
    End Sub


End Class
