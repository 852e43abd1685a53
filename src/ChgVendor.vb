Imports VistaDB.Provider

''' <summary>
''' Global > Change Vendor Code: renames a vendor code in VENDOR and in every table that
''' holds it. The FROM code must be on file and the TO code must not.
''' </summary>
Public Class ChgVendor

    Private Sub LookVendor()
        ' The chosen code comes back through SysVar.iStrData, which is read only when the dialog
        ' returns OK. Cancel leaves the box unchanged.
        SysVar.iStrData = " "
        Dim dlg As New LookVend(Me.txtVendor.Text.ToString)
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.txtVendor.Text = SysVar.iStrData.ToString
        End If
        dlg.Dispose()
    End Sub

    Private Sub ChgVendor_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        System.GC.Collect()
    End Sub

    Private Sub ChgVendor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' KeyPreview is on, so Enter moves focus to the next control like Tab.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub ChgVendor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.ToolTip.SetToolTip(Me.btnExit, "Close and Exit Change Vendor Code")
        Me.ToolTip.SetToolTip(Me.btnChg, "Change FROM Vendor Code to TO Vendor Code")
        Me.ToolTip.SetToolTip(Me.txtVendor, "Vendor Code to change From. Press F5 or Double Click to Browse Vendor File")
        Me.ToolTip.SetToolTip(Me.txtToVendor, "Change to Vendor Code")
        Me.txtVendor.CharacterCasing = CharacterCasing.Upper
        Me.txtToVendor.CharacterCasing = CharacterCasing.Upper
        Me.txtVendor.Text = ""
        Me.txtToVendor.Text = ""
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub txtVendor_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVendor.DoubleClick
        LookVendor()
    End Sub

    Private Sub txtVendor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVendor.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookVendor()
        End If
    End Sub

    Private Sub txtVendor_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVendor.Validating
        Dim frmvend As String = Me.txtVendor.Text.ToString.ToUpper.Trim
        Me.lblVendorName.ResetText()
        If frmvend.ToString.Length > 0 Then
            ' Codes are compared at their full 20-character width.
            If frmvend.ToString.Length < 20 Then frmvend = SysFunc.FillInSpace(frmvend.ToString, 20)
            If SysVar.TVendorTable.Find("VENDOR:" & SysFunc.PrepareStr(frmvend.ToString), "VENDOR_VENDOR", False, False) = True Then
                Me.lblVendorName.Text = DBFOpen.GetStrData(SysVar.TVendorTable, "Name").ToString.Trim
            Else
                ' Clearing the field does not cancel validation, so focus can still leave.
                MsgBox("From Vendor Code NOT on File.", MsgBoxStyle.Critical, "Vendor Code Validation")
                Me.txtVendor.Text = ""
            End If
        End If
        frmvend = Nothing
    End Sub

    ''' <summary>
    ''' Both codes are checked again here because Validating lets an empty box through and the text
    ''' can change after validation.
    ''' </summary>
    Private Sub btnChg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChg.Click
        Dim fromvend As String = Me.txtVendor.Text.ToString.Trim.ToUpper
        Dim tovend As String = Me.txtToVendor.Text.ToString.Trim.ToUpper

        If fromvend.ToString.Length > 0 And tovend.ToString.Length > 0 Then
            If fromvend.ToString.Length < 20 Then fromvend = SysFunc.FillInSpace(fromvend.ToString, 20)
            If tovend.ToString.Length < 20 Then tovend = SysFunc.FillInSpace(tovend.ToString, 20)

            'Check That FROM Vendor Code is on File.
            If SysVar.TVendorTable.Find("VENDOR:" & SysFunc.PrepareStr(fromvend.ToString), "VENDOR_VENDOR", False, False) = False Then
                MsgBox("FROM Vendor Code NOT on File.", MsgBoxStyle.Critical, "Vendor Code Validation")
                Exit Sub
            End If
            'Check that TO Vendor Code does NOT exist
            If SysVar.TVendorTable.Find("VENDOR:" & SysFunc.PrepareStr(tovend.ToString), "VENDOR_VENDOR", False, False) = True Then
                MsgBox("To Vendor Code already on file. Please Enter a Unique Vendor Code that is not on file.", MsgBoxStyle.Critical, "Vendor Code Validation")
                Exit Sub
            End If

            If MsgBox("Cannot Reverse this procedure. Change Vendor Code?", MsgBoxStyle.YesNo, "Change Vendor Code") = MsgBoxResult.Yes Then
                ChangeVendorCode(fromvend, tovend)
            End If
        ElseIf fromvend.ToString.Length = 0 Then
            MsgBox("From Vendor Code Blank!", MsgBoxStyle.Critical, "Change Vendor Code")
        Else
            MsgBox("To Vendor Code Blank!", MsgBoxStyle.Critical, "Change Vendor Code")
        End If
        fromvend = Nothing
        tovend = Nothing
    End Sub

    ''' <summary>
    ''' Renames the code in the vendor table and in every table that stores a vendor code.
    ''' </summary>
    Private Sub ChangeVendorCode(ByVal fromvend As String, ByVal tovend As String)
        If MsgBox("Are You Sure?", MsgBoxStyle.YesNo, "Change Vendor Code") = MsgBoxResult.No Then Exit Sub

        Dim aUpdates() As String = {"VENDOR SET VENDOR = @ToCode WHERE VENDOR = @FromCode", _
                                    "PAYABLE SET VENDOR = @ToCode WHERE VENDOR = @FromCode", _
                                    "PAYCASH SET VENDOR = @ToCode WHERE VENDOR = @FromCode", _
                                    "EQMAINT SET VENDOR = @ToCode WHERE VENDOR = @FromCode", _
                                    "TRMAINT SET VENDOR = @ToCode WHERE VENDOR = @FromCode", _
                                    "OTHERMAINT SET VENDOR = @ToCode WHERE VENDOR = @FromCode"}

        Me.lblMsg.Visible = True
        Me.lblMsg.Text = "Processing Vendor Code and all Linked Records...."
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
                DBCmd.Parameters.AddWithValue("@ToCode", tovend.ToString)
                DBCmd.Parameters.AddWithValue("@FromCode", fromvend.ToString)
                DBCmd.ExecuteNonQuery()
                DBCmd.Dispose()
            Next
            DBTrans.Commit()
            lDone = True
            DBCon.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Vendor Database Connection - SQL Error")
        Finally
            DBCon.Dispose()
        End Try

        If lDone Then MsgBox("Vendor Code Change Complete", MsgBoxStyle.OkOnly, "Change Vendor Code")
        Me.btnChg.Enabled = True
        Me.btnExit.Enabled = True
        Me.txtVendor.Clear()
        Me.txtToVendor.Clear()
        Me.lblVendorName.ResetText()
        Me.lblMsg.Visible = False
        Cursor.Current = Cursors.Default
        System.GC.Collect()
    End Sub
End Class
