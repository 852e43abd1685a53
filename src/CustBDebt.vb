' Lets the user either mark every outstanding invoice of one customer as bad debt as of a chosen
' date, or clear the bad-debt mark from those invoices. The customer code comes in through the
' Friend constructor. Load uses it to show the customer's name, and save uses it to walk the
' invoice table by its customer-code index. The two check boxes always stay opposite to each
' other. Both save and cancel close the dialog with DialogResult.No.
Imports System.ComponentModel
Public Class CustBDebt
  Private cCustId As String

  Public Sub New()
    '
    'This call is required by the Windows Form Designer.
    InitializeComponent()
  End Sub

  ''' <summary>
  ''' Load and save both call ToString on cCustId, so the form has to be opened through this
  ''' constructor.
  ''' </summary>
  Friend Sub New(ByVal cCode As String)
    Me.New()
    '
    'Add any initialization after the InitializeComponent() call
    cCustId = cCode.ToString
  End Sub

  Private Sub CustBDebt_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    cCustId = Nothing
    GC.Collect()
  End Sub


  Private Sub CustBDebt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    ' Handled suppresses the Enter key's default action, so Enter moves focus to the next control
    ' the way Tab does.
    If e.KeyCode = Keys.Enter Then
      e.Handled = True
      SendKeys.Send("{Tab}")
    End If
  End Sub

  Private Sub CustBDebt_Load(sender As Object, e As EventArgs) Handles Me.Load
    ToolTip.SetToolTip(ChkBadDebt, "Check to Mark all outstanding Invoices as Bad Debt")
    ToolTip.SetToolTip(ChkRemove, "Check to Remove all Outstanding Invoices marked as Bad Debt")
    ToolTip.SetToolTip(C1DAsOfBD, "Date to Mark Bad Debt on Invoices")
    ToolTip.SetToolTip(btnSave, "Save and Exit")
    ToolTip.SetToolTip(btnCancel, "Cancel and Exit")

    ' Checking this box raises its CheckedChanged handler, which clears ChkRemove and sets the
    ' save button's text, so the form opens in mark mode.
    ChkBadDebt.Checked = True

    C1DAsOfBD.Value = Now.Date

    lblName.Text = GetCustomerName(cCustId.ToString)
  End Sub

  Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
    Me.DialogResult = Windows.Forms.DialogResult.No
  End Sub

  Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
    If ChkBadDebt.Checked Then
      If MsgBox("Mark all Outstanding Invoices by Customer as Bad Debt?", MsgBoxStyle.YesNo, "Mark as Bad Debt") = MsgBoxResult.No Then Exit Sub
      ' Only mark mode needs a date; removal writes null into AsOfBd instead.
      If C1DAsOfBD.ValueIsDbNull Then
        MsgBox("Please Enter Date Invoices to be Marked as Bad Debt", MsgBoxStyle.Critical, "Mark Invoices as Bad Debt")
        Exit Sub
      End If
    Else
      If MsgBox("Remove all Bad Debt Invoices by Customer?", MsgBoxStyle.YesNo, "Remove Bad Debt Invoices") = MsgBoxResult.No Then Exit Sub
    End If

    Cursor.Current = Cursors.WaitCursor

    Dim mForm As New frmStatus
    mForm.Show("Mark/Remove Bad Debt on all Customer Outstanding Invoices... Please Wait...")

    cCustId = cCustId.ToString.Trim
    ' For example, "AB" is padded out to 20 characters, and the loop's stop test compares
    ' Cust_Code against this same padded value.
    If cCustId.ToString.Length < 20 Then cCustId = FillInSpace(cCustId.ToString, 20)

    Dim bChange As Boolean = False

    TInvoiceTable.ActiveIndex = "INVOICE_CUSTCODE"

    If (TInvoiceTable.Find("CUST_CODE:" + PrepareStr(cCustId.ToString), "INVOICE_CUSTCODE", False, False)) Then
      ' Rows are walked in INVOICE_CUSTCODE order from the first match, so the loop stops at the
      ' first row belonging to another customer.
      Do While (GetStrData(TInvoiceTable, "Cust_Code").ToString) = cCustId.ToString And Not TInvoiceTable.EndOfTable
        bChange = True
        ' Zero-balance invoices are skipped. In mark mode, already-marked invoices are also
        ' skipped, so they keep their earlier AsOfBd.
        If GetInvoiceBalance(GetInt64Data(TInvoiceTable, "Invoice")) = 0 Then bChange = False

        If ChkBadDebt.Checked AndAlso GetBooleanData(TInvoiceTable, "BadDebt") Then bChange = False

        If bChange Then
          ' If the lock fails, the row is left unchanged and the loop continues without reporting
          ' it.
          If LockRecord(TInvoiceTable, "Invoice Record") Then
            If ChkRemove.Checked Then
              TInvoiceTable.PutBoolean("BadDebt", False)
              TInvoiceTable.PutNull("AsOfBd")
            Else
              TInvoiceTable.PutBoolean("BadDebt", True)
              TInvoiceTable.PutDateTime("AsOfBd", CDate(C1DAsOfBD.Value))
            End If
            TInvoiceTable.Post()
            TInvoiceTable.Unlock(TInvoiceTable.CurrentRow.RowId)
          End If
        End If

        ' Next runs for every row, including skipped ones, so the loop keeps advancing toward its
        ' end condition.
        TInvoiceTable.Next()
      Loop
    End If

    mForm.Dispose()
    mForm = Nothing

    If ChkBadDebt.Checked Then
      MsgBox("All Outstanding Invoices by Customer Marked as Bad Debt?", MsgBoxStyle.Information, "Mark as Bad Debt")
    Else
      MsgBox("Removed all Bad Debt Invoices by Customer?", MsgBoxStyle.Information, "Remove Bad Debt Invoices")
    End If

    Cursor.Current = Cursors.Default
    bChange = False

    Me.DialogResult = Windows.Forms.DialogResult.No
  End Sub

  Private Sub ChkBadDebt_CheckedChanged(sender As Object, e As EventArgs) Handles ChkBadDebt.CheckedChanged
    ' The two handlers set each other's box, but the recursion stops after one round because
    ' setting Checked to its current value does not raise CheckedChanged.
    If ChkBadDebt.Checked = False Then
      ChkRemove.Checked = True
      btnSave.Text = "&Remove Bad Debt"
      Exit Sub
    End If

    btnSave.Text = "&Mark Bad Debt"
    ChkRemove.Checked = False
  End Sub

  Private Sub ChkRemove_CheckedChanged(sender As Object, e As EventArgs) Handles ChkRemove.CheckedChanged
    If ChkRemove.Checked = False Then
      ChkBadDebt.Checked = True
      btnSave.Text = "&Mark Bad Debt"
      Exit Sub
    End If
    ChkBadDebt.Checked = False
    btnSave.Text = "&Remove Bad Debt"
  End Sub
End Class
