' Lets a user pick a source and a target customer code and then reassigns every row under the
' source code to the target across seven columns in six tables. Each code box is filled by typing
' or from the LookCust dialog, which returns its pick through the shared SysVar.iStrData. Each box
' is checked against SysVar.TCustomerTable when it loses focus. The Merge button checks both codes
' again and asks for confirmation. MergeCust then asks a second time and runs the updates in one
' VistaDB transaction.
Imports System.Windows.Forms
Imports System.IO
Public Class CustMerge
    ''' <summary>
    ''' Opens the LookCust dialog seeded with the current FROM code. The value is handed back
    ''' through the shared SysVar.iStrData, not through a property of the dialog.
    ''' </summary>
    Private Sub LookFromCustomer()
        ' Reset before the dialog opens, so a value left over from an earlier lookup is not what
        ' lands in the box after OK.
        SysVar.iStrData = " "
        Dim dlg As New LookCust(Me.txtFromCustCode.Text.ToString)
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.txtFromCustCode.Text = SysVar.iStrData.ToString
        End If
        dlg.Dispose()
    End Sub
    ''' <summary>
    ''' Same flow as LookFromCustomer, but it reads and writes the TO box.
    ''' </summary>
    Private Sub LookToCustomer()
        SysVar.iStrData = " "
        Dim dlg As New LookCust(Me.txtToCustCode.Text.ToString)
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.txtToCustCode.Text = SysVar.iStrData.ToString
        End If
        dlg.Dispose()
    End Sub
    Private Sub CustMerge_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        System.GC.Collect()
    End Sub
    ''' <summary>
    ''' Pressing Enter anywhere on the form is turned into a Tab, so the user moves from field to
    ''' field. Marking the key handled stops Enter from also acting on the control.
    ''' </summary>
    Private Sub CustMerge_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub
    Private Sub CustMerge_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.ToolTip.SetToolTip(Me.btnExit, "Close and Exit Merge Customer Code")
        Me.ToolTip.SetToolTip(Me.btnMerge, "Merge all FROM Customer code records to Merge To Customer Code")
        Me.ToolTip.SetToolTip(Me.txtFromCustCode, "Customer Code to Merge From. Press F5 or Double Click to Browse Customer File")
        Me.ToolTip.SetToolTip(Me.txtToCustCode, "Customer Code to Merge TO. Press F5 or Double Click to Browse Customer File")
        ' Upper casing keeps what the user types in the same case as the codes the lookups and
        ' updates search for.
        Me.txtFromCustCode.CharacterCasing = CharacterCasing.Upper
        Me.txtToCustCode.CharacterCasing = CharacterCasing.Upper
        Me.txtFromCustCode.Text = ""
        Me.txtToCustCode.Text = ""
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    Private Sub txtFromCustCode_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFromCustCode.DoubleClick
        LookFromCustomer()
    End Sub
    ''' <summary>
    ''' F5 opens the same browse dialog as a double click. Setting Handled keeps the key from
    ''' reaching the text box.
    ''' </summary>
    Private Sub txtFromCustCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFromCustCode.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookFromCustomer()
        End If
    End Sub
    ''' <summary>
    ''' Runs when the FROM box loses focus. It shows the matching company name, or rejects an
    ''' unknown code and keeps focus in the box.
    ''' </summary>
    Private Sub txtFromCustCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtFromCustCode.Validating
        Dim frmcust As String = ""
        ' The code is normalised here in the same way btnMerge_Click and MergeCust do it.
        ' Otherwise a code that passes here could fail the later lookup.
        frmcust = Me.txtFromCustCode.Text.ToString.ToUpper.Trim
        Me.lblFromCustName.ResetText()
        ' An empty box is allowed and skips the lookup. The name label stays blank because it was
        ' reset just above.
        If frmcust.ToString.Length > 0 Then
            ' Only codes shorter than 20 characters go through FillInSpace with width 20. For
            ' example, "AB" (length 2) is passed through, while a 20-character code is used as
            ' typed.
            If frmcust.ToString.Length < 20 Then
                frmcust = SysFunc.FillInSpace(frmcust.ToString, 20)
            End If
            ' Searches the CUSTOMER_CUSTCODE index with a "CUST_CODE:" key expression. A True
            ' result leaves the table on the found record, so GetStrData reads that customer's
            ' Company field.
            If SysVar.TCustomerTable.Find("CUST_CODE:" & SysFunc.PrepareStr(frmcust.ToString), "CUSTOMER_CUSTCODE", False, False) = True Then
                Me.lblFromCustName.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
            Else
                MsgBox("From Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                Me.txtFromCustCode.Text = ""
                ' The box is cleared before Cancel is set, so focus stays in an empty box rather
                ' than holding the rejected code.
                e.Cancel = True
            End If
        End If
        frmcust = Nothing
    End Sub
    Private Sub txtToCustCode_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtToCustCode.DoubleClick
        LookToCustomer()
    End Sub
    Private Sub txtToCustCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtToCustCode.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookToCustomer()
        End If
    End Sub
    ''' <summary>
    ''' Mirrors the FROM validation for the target code, with its own label and message.
    ''' </summary>
    Private Sub txtToCustCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtToCustCode.Validating
        Dim tocust As String = ""
        tocust = Me.txtToCustCode.Text.ToString.ToUpper.Trim
        Me.lblToCustName.ResetText()
        If tocust.ToString.Length > 0 Then
            If tocust.ToString.Length < 20 Then
                tocust = SysFunc.FillInSpace(tocust.ToString, 20)
            End If
            If SysVar.TCustomerTable.Find("CUST_CODE:" & SysFunc.PrepareStr(tocust.ToString), "CUSTOMER_CUSTCODE", False, False) = True Then
                Me.lblToCustName.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
            Else
                MsgBox("Merge To Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                Me.txtToCustCode.Text = ""
                e.Cancel = True
            End If
        End If
        tocust = Nothing
    End Sub
    ''' <summary>
    ''' Works only when both boxes are non-empty; if either is blank, the click does nothing and
    ''' gives no message. Both codes are looked up again here, so the merge does not depend on
    ''' earlier validation having run.
    ''' </summary>
    Private Sub btnMerge_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMerge.Click
        Dim fromcust As String = ""
        Dim tocust As String = ""
        fromcust = Me.txtFromCustCode.Text.ToString.Trim
        tocust = Me.txtToCustCode.Text.ToString.Trim
        If fromcust.ToString.Length > 0 And tocust.ToString.Length > 0 Then
            If fromcust.ToString.Length < 20 Then
                fromcust = SysFunc.FillInSpace(fromcust.ToString, 20)
            End If
            If tocust.ToString.Length < 20 Then
                tocust = SysFunc.FillInSpace(tocust.ToString, 20)
            End If
            ' Either failed lookup stops the click after its message, and MergeCust is never
            ' reached.
            If SysVar.TCustomerTable.Find("CUST_CODE:" & SysFunc.PrepareStr(fromcust.ToString), "CUSTOMER_CUSTCODE", False, False) = False Then
                MsgBox("FROM Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                Exit Sub
            End If
            If SysVar.TCustomerTable.Find("CUST_CODE:" & SysFunc.PrepareStr(tocust.ToString), "CUSTOMER_CUSTCODE", False, False) = False Then
                MsgBox("MERGE To Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                Exit Sub
            End If
            ' This is the first of two confirmations. MergeCust asks "Are You Sure?" again before
            ' any table is changed.
            If MsgBox("Cannot Reverse this procedure. Merge Customer Codes?", MsgBoxStyle.YesNo, "Merge Customer Codes") = MsgBoxResult.Yes Then
                MergeCust()
            End If
        End If
        fromcust = Nothing
        tocust = Nothing
    End Sub
    ''' <summary>
    ''' Reads the codes from the text boxes again instead of taking parameters, and pads them the
    ''' same way as the callers. The customer table itself is not updated, so the FROM customer's
    ''' record stays on file.
    ''' </summary>
    Private Sub MergeCust()
        ' With YesNo buttons, comparing against No means only an explicit Yes goes on.
        If MsgBox("Are You Sure?", MsgBoxStyle.YesNo, "Merge Customer Codes") <> MsgBoxResult.No Then
            Dim fromcust As String = ""
            Dim tocust As String = ""
            fromcust = Me.txtFromCustCode.Text.ToString.Trim
            tocust = Me.txtToCustCode.Text.ToString.Trim
            If fromcust.ToString.Length < 20 Then
                fromcust = SysFunc.FillInSpace(fromcust.ToString, 20)
            End If
            If tocust.ToString.Length < 20 Then
                tocust = SysFunc.FillInSpace(tocust.ToString, 20)
            End If
            ' Refresh repaints the label at once, because the updates below run on the UI thread
            ' and nothing else repaints until they finish.
            Me.lblMsg.Visible = True
            Me.lblMsg.Text = "Processing Customer Records...."
            Me.lblMsg.Refresh()
            Cursor.Current = Cursors.Hand
            ' Disabled while the merge runs, so the same merge cannot be started twice. It is
            ' re-enabled after the Try block whether the merge succeeds or fails.
            Me.btnMerge.Enabled = False
            Dim cnLocal As New VistaDB.Provider.VistaDBConnection
            ' Starts as Nothing so the Catch block can tell whether a transaction was ever begun.
            ' If ConStr or Open throws, there is nothing to roll back.
            Dim tx As VistaDB.Provider.VistaDBTransaction = Nothing
            Try
                ' The seven UPDATEs run one after another on this connection in one transaction.
                ' If one throws, the transaction is rolled back so no table takes the target code.
                cnLocal.ConnectionString = DBFOpen.ConStr("W")
                cnLocal.Open()
                tx = cnLocal.BeginTransaction()
                ' The adapter only holds its UpdateCommand, and the command is executed directly.
                ' Each UPDATE matches on the padded value, so only stored codes in that same
                ' padded form change.
                Dim daca As New VistaDB.Provider.VistaDBDataAdapter
                daca.UpdateCommand = New VistaDB.Provider.VistaDBCommand("UPDATE CASH SET CUSTCODE = @tocust WHERE CUSTCODE = @fromcust", cnLocal)
                daca.UpdateCommand.Parameters.AddWithValue("@tocust", tocust.ToString)
                daca.UpdateCommand.Parameters.AddWithValue("@fromcust", fromcust.ToString)
                ' Every command must be enlisted in tx. Without this line, this statement would
                ' not be part of the transaction that Commit or Rollback acts on.
                daca.UpdateCommand.Transaction = tx
                daca.UpdateCommand.ExecuteNonQuery()
                daca.Dispose()
                Dim dain As New VistaDB.Provider.VistaDBDataAdapter
                dain.UpdateCommand = New VistaDB.Provider.VistaDBCommand("UPDATE INVOICE SET CUST_CODE = @tocust WHERE CUST_CODE = @fromcust", cnLocal)
                dain.UpdateCommand.Parameters.AddWithValue("@tocust", tocust.ToString)
                dain.UpdateCommand.Parameters.AddWithValue("@fromcust", fromcust.ToString)
                dain.UpdateCommand.Transaction = tx
                dain.UpdateCommand.ExecuteNonQuery()
                dain.Dispose()
                Dim dano As New VistaDB.Provider.VistaDBDataAdapter
                dano.UpdateCommand = New VistaDB.Provider.VistaDBCommand("UPDATE JOBNO SET CUST_CODE = @tocust WHERE CUST_CODE = @fromcust", cnLocal)
                dano.UpdateCommand.Parameters.AddWithValue("@tocust", tocust.ToString)
                dano.UpdateCommand.Parameters.AddWithValue("@fromcust", fromcust.ToString)
                dano.UpdateCommand.Transaction = tx
                dano.UpdateCommand.ExecuteNonQuery()
                dano.Dispose()
                Dim daba As New VistaDB.Provider.VistaDBDataAdapter
                daba.UpdateCommand = New VistaDB.Provider.VistaDBCommand("UPDATE BOOKING SET CUST_CODE = @tocust WHERE CUST_CODE = @fromcust", cnLocal)
                daba.UpdateCommand.Parameters.AddWithValue("@tocust", tocust.ToString)
                daba.UpdateCommand.Parameters.AddWithValue("@fromcust", fromcust.ToString)
                daba.UpdateCommand.Transaction = tx
                daba.UpdateCommand.ExecuteNonQuery()
                daba.Dispose()
                Dim daba1 As New VistaDB.Provider.VistaDBDataAdapter
                ' BOOKING is updated twice, once for CUST_CODE and once for SHIPPERID. A booking
                ' whose shipper is the FROM customer is moved as well.
                daba1.UpdateCommand = New VistaDB.Provider.VistaDBCommand("UPDATE BOOKING SET SHIPPERID = @tocust WHERE SHIPPERID = @fromcust", cnLocal)
                daba1.UpdateCommand.Parameters.AddWithValue("@tocust", tocust.ToString)
                daba1.UpdateCommand.Parameters.AddWithValue("@fromcust", fromcust.ToString)
                daba1.UpdateCommand.Transaction = tx
                daba1.UpdateCommand.ExecuteNonQuery()
                daba1.Dispose()
                Dim datra As New VistaDB.Provider.VistaDBDataAdapter
                datra.UpdateCommand = New VistaDB.Provider.VistaDBCommand("UPDATE TRANS SET CUSTCODE = @tocust WHERE CUSTCODE = @fromcust", cnLocal)
                datra.UpdateCommand.Parameters.AddWithValue("@tocust", tocust.ToString)
                datra.UpdateCommand.Parameters.AddWithValue("@fromcust", fromcust.ToString)
                datra.UpdateCommand.Transaction = tx
                datra.UpdateCommand.ExecuteNonQuery()
                datra.Dispose()
                Dim daof As New VistaDB.Provider.VistaDBDataAdapter
                daof.UpdateCommand = New VistaDB.Provider.VistaDBCommand("UPDATE OFFSET SET CUSTCODE = @tocust WHERE CUSTCODE = @fromcust", cnLocal)
                daof.UpdateCommand.Parameters.AddWithValue("@tocust", tocust.ToString)
                daof.UpdateCommand.Parameters.AddWithValue("@fromcust", fromcust.ToString)
                daof.UpdateCommand.Transaction = tx
                daof.UpdateCommand.ExecuteNonQuery()
                tx.Commit()
                ' Cleared right after Commit, so an exception thrown by the later Close, Dispose
                ' or MsgBox does not lead the Catch block to roll back a committed transaction.
                tx = Nothing
                cnLocal.Close()
                daof.Dispose()
                cnLocal.Dispose()
                MsgBox("Merge Complete", MsgBoxStyle.OkOnly, "Merge Customer Code")
            Catch ex As Exception
                ' The error text is shown as it is. When the Catch block runs before Commit, no
                ' table keeps a partial change.
                If tx IsNot Nothing Then tx.Rollback()
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Customer Database Connection - SQL Error")
            Finally
                cnLocal.Dispose()
            End Try
            ' Runs after both success and failure: the Merge button is usable again, the progress
            ' label is hidden and the cursor is restored.
            fromcust = Nothing
            tocust = Nothing
            Me.btnMerge.Enabled = True
            Me.lblMsg.Visible = False
            Cursor.Current = Cursors.Default
            System.GC.Collect()
        End If
    End Sub
End Class
