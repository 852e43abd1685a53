Imports System.ComponentModel
''' <summary>
''' Marks one posted invoice as bad debt as of a date, or removes the mark, as CustBDebt does for
''' all invoices of a customer.
''' </summary>
Public Class BadDebt
  ''' <summary>
  ''' Invoice number passed to New(nInv); the parameterless constructor leaves it at 0, so Load and
  ''' Save then look up invoice 0.
  ''' </summary>
  Private nInvNum As Long

  Public Sub New()
    'This call is required by the Windows Form Designer.
    InitializeComponent()
  End Sub

  ''' <summary>
  ''' Me.New() runs InitializeComponent first, so the controls exist before the number is stored.
  ''' </summary>
  Public Sub New(ByVal nInv As Long)
    Me.New()
    nInvNum = nInv
  End Sub

  Private Sub BadDebt_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    nInvNum = 0
    GC.Collect()
  End Sub

  Private Sub BadDebt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    If e.KeyCode = Keys.Enter Then
      e.Handled = True
      SendKeys.Send("{Tab}")
    End If
  End Sub

  Private Sub BadDebt_Load(sender As Object, e As EventArgs) Handles Me.Load
    ToolTip.SetToolTip(ChkBadDebt, "Check to Mark the Invoice as Bad Debt")
    ToolTip.SetToolTip(ChkRemove, "Check to Remove the Bad Debt mark from the Invoice")
    ToolTip.SetToolTip(C1DAsOfBD, "Date to Mark Bad Debt on Invoice")
    ToolTip.SetToolTip(btnSave, "Save and Exit")
    ToolTip.SetToolTip(btnCancel, "Cancel and Exit")

    ' Checking ChkBadDebt fires its handler, which sets the button to Mark and clears ChkRemove,
    ' so the form starts in Mark mode with today's date.
    ChkBadDebt.Checked = True
    C1DAsOfBD.Value = Now.Date
    lblName.ResetText()
    ' When the invoice is not found, the name label stays empty and the form stays in Mark mode.
    If TInvoiceTable.Find("INVOICE:" & nInvNum, "INVOICE_INVOICE", False, False) Then
      lblName.Text = "Invoice #: " & nInvNum & "   " & GetCustomerName(GetStrData(TInvoiceTable, "Cust_Code").ToString)
      ' An invoice already marked opens on Remove, with its own bad debt date.
      If GetBooleanData(TInvoiceTable, "BadDebt") Then
        ' This fires ChkRemove's handler, which unchecks ChkBadDebt; that box's handler then sets
        ' the button text to Remove.
        ChkRemove.Checked = True
        If Not TInvoiceTable.Get("AsOfBd").IsNull Then C1DAsOfBD.Value = TInvoiceTable.Get("AsOfBd").Value
      End If
    End If
  End Sub

  Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
    ' Setting DialogResult on a form shown with ShowDialog closes it; No tells the caller that
    ' nothing was written.
    Me.DialogResult = Windows.Forms.DialogResult.No
  End Sub

  Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
    ' Only marking needs a date; removal clears AsOfBd whatever the picker shows.
    If ChkBadDebt.Checked Then
      If C1DAsOfBD.ValueIsDbNull Then
        MsgBox("Please Enter Date Invoice to be Marked as Bad Debt", MsgBoxStyle.Critical, "Mark Invoice as Bad Debt")
        Exit Sub
      End If
      If MsgBox("Mark Invoice as Bad Debt?", MsgBoxStyle.YesNo, "Mark as Bad Debt") = MsgBoxResult.No Then Exit Sub
    Else
      If MsgBox("Remove Bad Debt from Invoice?", MsgBoxStyle.YesNo, "Remove Bad Debt Invoice") = MsgBoxResult.No Then Exit Sub
    End If

    ' When the invoice can no longer be found, nothing is written and the dialog stays open.
    If TInvoiceTable.Find("INVOICE:" & nInvNum, "INVOICE_INVOICE", False, False) Then
      If LockRecord(TInvoiceTable, "Invoice Record") Then
        If ChkRemove.Checked Then
          TInvoiceTable.PutBoolean("BadDebt", False)
          TInvoiceTable.PutNull("AsOfBd")
        Else
          TInvoiceTable.PutBoolean("BadDebt", True)
          TInvoiceTable.PutDateTime("AsOfBd", CDate(C1DAsOfBD.Value))
        End If
        TInvoiceTable.Post()
        ' Unlock releases the lock that LockRecord took, once Post has written the row.
        TInvoiceTable.Unlock(TInvoiceTable.CurrentRow.RowId)
        ' OK makes FrmInv reload the invoice with the new mark.
        Me.DialogResult = Windows.Forms.DialogResult.OK
      Else
        MsgBox("Invoice Record Locked by another User.  Cannot Save!", MsgBoxStyle.Critical, "Mark/Remove Invoice as Bad Debt")
      End If
    End If
  End Sub

  ''' <summary>
  ''' Each handler sets the other box to the opposite state. The back-and-forth stops because
  ''' setting a CheckBox to the value it already has raises no CheckedChanged.
  ''' </summary>
  Private Sub ChkBadDebt_CheckedChanged(sender As Object, e As EventArgs) Handles ChkBadDebt.CheckedChanged
    ' The two boxes act as a pair, as in CustBDebt.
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
