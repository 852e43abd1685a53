Imports VistaDB.Provider

''' <summary>
''' Global > Change Customer Code: renames a customer code in CUSTOMER and in every table that
''' holds it. The FROM code must be on file and the TO code must not.
''' </summary>
Public Class CustChg

    Private Sub LookFromCustomer()
        ' The chosen code comes back through SysVar.iStrData, which is read only when the dialog
        ' returns OK. Cancel leaves the box unchanged.
        SysVar.iStrData = " "
        Dim dlg As New LookCust(Me.txtFromCustCode.Text.ToString)
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.txtFromCustCode.Text = SysVar.iStrData.ToString
        End If
        dlg.Dispose()
    End Sub

    Private Sub CustChg_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        System.GC.Collect()
    End Sub

    Private Sub CustChg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' KeyPreview is on, so Enter moves focus to the next control like Tab.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub CustChg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.ToolTip.SetToolTip(Me.btnExit, "Close and Exit Change Customer Code")
        Me.ToolTip.SetToolTip(Me.btnChg, "Change FROM Customer Code to TO Customer Code")
        Me.ToolTip.SetToolTip(Me.txtFromCustCode, "Customer Code to change From. Press F5 or Double Click to Browse Customer File")
        Me.ToolTip.SetToolTip(Me.txtToCustCode, "Change to Customer Code")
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

    Private Sub txtFromCustCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFromCustCode.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookFromCustomer()
        End If
    End Sub

    Private Sub txtFromCustCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtFromCustCode.Validating
        Dim frmcust As String = Me.txtFromCustCode.Text.ToString.ToUpper.Trim
        Me.lblFromCustName.ResetText()
        If frmcust.ToString.Length > 0 Then
            ' Codes are compared at their full 20-character width.
            If frmcust.ToString.Length < 20 Then frmcust = SysFunc.FillInSpace(frmcust.ToString, 20)
            If SysVar.TCustomerTable.Find("CUST_CODE:" & SysFunc.PrepareStr(frmcust.ToString), "CUSTOMER_CUSTCODE", False, False) = True Then
                Me.lblFromCustName.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
            Else
                ' Clearing the field does not cancel validation, so focus can still leave.
                MsgBox("From Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                Me.txtFromCustCode.Text = ""
            End If
        End If
        frmcust = Nothing
    End Sub

    ''' <summary>
    ''' Both codes are checked again here because Validating lets an empty box through and the text
    ''' can change after validation.
    ''' </summary>
    Private Sub btnChg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChg.Click
        Dim fromcust As String = Me.txtFromCustCode.Text.ToString.Trim.ToUpper
        Dim tocust As String = Me.txtToCustCode.Text.ToString.Trim.ToUpper

        If fromcust.ToString.Length > 0 And tocust.ToString.Length > 0 Then
            If fromcust.ToString.Length < 20 Then fromcust = SysFunc.FillInSpace(fromcust.ToString, 20)
            If tocust.ToString.Length < 20 Then tocust = SysFunc.FillInSpace(tocust.ToString, 20)

            'Check That FROM Customer Code is on File.
            If SysVar.TCustomerTable.Find("CUST_CODE:" & SysFunc.PrepareStr(fromcust.ToString), "CUSTOMER_CUSTCODE", False, False) = False Then
                MsgBox("FROM Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                Exit Sub
            End If
            'Check that TO Customer Code does NOT exist
            If SysVar.TCustomerTable.Find("CUST_CODE:" & SysFunc.PrepareStr(tocust.ToString), "CUSTOMER_CUSTCODE", False, False) = True Then
                MsgBox("To Customer Code already on file. Please Enter a Unique Customer Code that is not on file.", MsgBoxStyle.Critical, "Customer Code Validation")
                Exit Sub
            End If

            If MsgBox("Cannot Reverse this procedure. Change Customer Code?", MsgBoxStyle.YesNo, "Change Customer Code") = MsgBoxResult.Yes Then
                ChangeCustCode(fromcust, tocust)
            End If
        ElseIf fromcust.ToString.Length = 0 Then
            MsgBox("From Customer Code Blank!", MsgBoxStyle.Critical, "Change Customer Code")
        Else
            MsgBox("To Customer Code Blank!", MsgBoxStyle.Critical, "Change Customer Code")
        End If
        fromcust = Nothing
        tocust = Nothing
    End Sub

    ''' <summary>
    ''' Renames the code in the customer table and in every table that stores a customer code.
    ''' BOOKING holds a customer code in two columns, so both are moved.
    ''' </summary>
    Private Sub ChangeCustCode(ByVal fromcust As String, ByVal tocust As String)
        If MsgBox("Are You Sure?", MsgBoxStyle.YesNo, "Change Customer Code") = MsgBoxResult.No Then Exit Sub

        Dim aUpdates() As String = {"CUSTOMER SET CUST_CODE = @ToCode WHERE CUST_CODE = @FromCode", _
                                    "CASH SET CUSTCODE = @ToCode WHERE CUSTCODE = @FromCode", _
                                    "INVOICE SET CUST_CODE = @ToCode WHERE CUST_CODE = @FromCode", _
                                    "JOBNO SET CUST_CODE = @ToCode WHERE CUST_CODE = @FromCode", _
                                    "BOOKING SET CUST_CODE = @ToCode WHERE CUST_CODE = @FromCode", _
                                    "BOOKING SET SHIPPERID = @ToCode WHERE SHIPPERID = @FromCode", _
                                    "TRANS SET CUSTCODE = @ToCode WHERE CUSTCODE = @FromCode", _
                                    "OFFSET SET CUSTCODE = @ToCode WHERE CUSTCODE = @FromCode"}

        Me.lblMsg.Visible = True
        Me.lblMsg.Text = "Processing Customer Code and all Linked Records...."
        ' The updates run on the UI thread, so the label must be painted now.
        Me.lblMsg.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Me.btnChg.Enabled = False
        Me.btnExit.Enabled = False
        Dim DBCon As New VistaDBConnection
        Dim lDone As Boolean = False
        Try
            ' The UPDATEs run one after another in one transaction. If one throws, the later ones
            ' are skipped and the connection is closed uncommitted, so no table keeps the new code.
            DBCon.ConnectionString = DBFOpen.ConStr("W")
            DBCon.Open()
            Dim DBTrans As VistaDBTransaction = DBCon.BeginTransaction()
            For Each cUpdate As String In aUpdates
                Dim DBCmd As New VistaDBCommand("UPDATE " & cUpdate, DBCon)
                DBCmd.Transaction = DBTrans
                DBCmd.Parameters.AddWithValue("@ToCode", tocust.ToString)
                DBCmd.Parameters.AddWithValue("@FromCode", fromcust.ToString)
                DBCmd.ExecuteNonQuery()
                DBCmd.Dispose()
            Next
            DBTrans.Commit()
            lDone = True
            DBCon.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Customer Database Connection - SQL Error")
        Finally
            DBCon.Dispose()
        End Try

        If lDone Then MsgBox("Customer Code Change Complete", MsgBoxStyle.OkOnly, "Change Customer Code")
        Me.btnChg.Enabled = True
        Me.btnExit.Enabled = True
        Me.txtFromCustCode.Clear()
        Me.txtToCustCode.Clear()
        Me.lblFromCustName.ResetText()
        Me.lblMsg.Visible = False
        Cursor.Current = Cursors.Default
        System.GC.Collect()
    End Sub
End Class
