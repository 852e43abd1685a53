''' <summary>
''' A modal dialog that creates or edits one truck maintenance row in the shared table
''' SysVar.TTrMaintTable for the unit passed to its constructor. On load it fills the
''' maintenance-type list from SysVar.TMTypeTable, then either shows defaults or copies the stored
''' row into the controls. While the user edits, it keeps the tax and total fields consistent: it
''' works forward from the amount, or backward from the total when the amount is zero. It checks
''' vendor codes against SysVar.TVendorTable. On save it inserts the row, or finds and locks the
''' existing one. It then writes every field and returns the id in SysVar.iRetVal with DialogResult
''' OK.
''' </summary>
Public Class TrMEdit
    ''' <summary>
    ''' Key of the row being edited; for a new record it receives the id generated on save.
    ''' </summary>
    Private nMaintId As Long
    ''' <summary>
    ''' Unit number supplied by the caller; shown read-only and written into new rows only.
    ''' </summary>
    Private cUnitNo As String
    ''' <summary>
    ''' Selects defaults versus loading in LoadMaintRec, and insert versus find-and-lock in
    ''' btnSave_Click.
    ''' </summary>
    Private lNewRec As Boolean
    ''' <summary>
    ''' Date used to choose the tax names for labels and tooltips; today by default, replaced by the
    ''' stored service date when one exists.
    ''' </summary>
    Private dServDate As Date
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    ''' <summary>
    ''' Constructor the caller uses; cUnit must not be Nothing, since calling ToString on it would
    ''' throw.
    ''' </summary>
    Friend Sub New(ByVal nId As Long, ByVal cUnit As String, ByVal lNew As Boolean)
        Me.New()
        nMaintId = nId
        cUnitNo = cUnit.ToString
        lNewRec = lNew
    End Sub
    ''' <summary>
    ''' Adds one item per row of SysVar.TMTypeTable, in the table's iteration order. It must run
    ''' before LoadMaintRec, whose index-based selection depends on these items; with an empty
    ''' table, SelectedIndex = 0 for a new record would throw.
    ''' </summary>
    Private Overloads Sub LoadMType()
        SysVar.TMTypeTable.First()
        While Not SysVar.TMTypeTable.EndOfTable
            Me.CmbMaintType.Items.Add(DBFOpen.GetStrData(SysVar.TMTypeTable, "MaintType").ToString())
            SysVar.TMTypeTable.Next()
        End While
    End Sub
    ''' <summary>
    ''' Seeds the lookup form with the current text and copies the shared SysVar.iStrData into the
    ''' box only when the dialog returns OK. Otherwise the box keeps its text.
    ''' </summary>
    Private Overloads Sub LookVendor()
        SysVar.iStrData = " "
        Dim nForm As New LookVend(Me.txtVendor.Text.ToString)
        nForm.ShowDialog()
        If nForm.DialogResult = DialogResult.OK Then
            txtVendor.Text = SysVar.iStrData.ToString
        End If
        nForm.Dispose()
    End Sub
    ''' <summary>
    ''' Sets every control from either defaults or the stored row, then relabels the tax controls
    ''' for the record's date.
    ''' </summary>
    Private Overloads Sub LoadMaintRec()
        Dim lResult As Boolean = False
        dServDate = Now.Date
        ' Early labels only when tax text is configured; the unconditional relabel further down
        ' supersedes them once dServDate may hold the stored date.
        If SysVar.iGstText.ToString.Trim.Length > 0 Then
            ChkChgGst.Text = "Apply " + SysFunc.GetTaxText("GST", dServDate.Date).ToString.Trim
            lblGst.Text = SysFunc.GetTaxText("GST", dServDate.Date).ToString.Trim + ":"
        End If
        If SysVar.iPstText.ToString.Trim.Length > 0 Then
            ChkChgPst.Text = "Apply " + SysFunc.GetTaxText("PST", dServDate.Date).ToString.Trim
            lblPst.Text = SysFunc.GetTaxText("PST", dServDate.Date).ToString.Trim + ":"
        End If
        ' Defaults charge GST but not PST, with automatic tax calculation. Changing these
        ' checkboxes fires CheckedChanged, which recalculates totals during loading.
        If lNewRec Then   'New Record Defaults
            txtUnitNo.Text = cUnitNo.ToString
            C1DServiceDate.Value = Now.Date
            txtDescription.Text = ""
            CmbMaintType.SelectedIndex = 0
            C1NMileage.Value = 0
            CmbMileKm.SelectedIndex = 0
            txtFixed_At.Text = ""
            C1NAmount.Value = 0
            C1NGST.Value = 0
            C1NPst.Value = 0
            C1NOtherTax.Value = 0
            C1NTotal.Value = 0
            ChkChgPst.Checked = False
            ChkChgGst.Checked = True
            ChkCalcTax.Checked = False
            txtVendor.Text = ""
        Else
            ' Looks up the row by "MAINTID:<id>" on the TRMAINT_MAINTID index. If it is not found,
            ' no message appears and the controls keep their designer values.
            lResult = SysVar.TTrMaintTable.Find("MAINTID:" + CStr(nMaintId), "TRMAINT_MAINTID", False, False)
            If lResult Then
                txtUnitNo.Text = DBFOpen.GetStrData(SysVar.TTrMaintTable, "UnitNo").ToString.Trim
                txtDescription.Text = DBFOpen.GetStrData(SysVar.TTrMaintTable, "Descript").ToString.Trim
                txtFixed_At.Text = DBFOpen.GetStrData(SysVar.TTrMaintTable, "Fixed_At").ToString.Trim
                ' FindStringExact returns -1 when the stored text matches no loaded item, which
                ' leaves the combo with no selection.
                CmbMaintType.SelectedIndex = CmbMaintType.FindStringExact(DBFOpen.GetStrData(SysVar.TTrMaintTable, "MaintType").ToString)
                CmbMileKm.SelectedIndex = CmbMileKm.FindStringExact(DBFOpen.GetStrData(SysVar.TTrMaintTable, "MileKm").ToString.Trim)
                C1NMileage.Value = DBFOpen.GetDoubleData(SysVar.TTrMaintTable, "Mileage")
                C1NAmount.Value = DBFOpen.GetDoubleData(SysVar.TTrMaintTable, "Amount")
                C1NGST.Value = DBFOpen.GetDoubleData(SysVar.TTrMaintTable, "GST")
                C1NPst.Value = DBFOpen.GetDoubleData(SysVar.TTrMaintTable, "Pst")
                C1NOtherTax.Value = DBFOpen.GetDoubleData(SysVar.TTrMaintTable, "OtherTax")
                C1NTotal.Value = DBFOpen.GetDoubleData(SysVar.TTrMaintTable, "Total")
                txtVendor.Text = DBFOpen.GetStrData(SysVar.TTrMaintTable, "Vendor").ToString.Trim
                ChkCalcTax.Checked = DBFOpen.GetBooleanData(SysVar.TTrMaintTable, "CalcTax")
                ChkChgPst.Checked = DBFOpen.GetBooleanData(SysVar.TTrMaintTable, "ChgPst")
                ChkChgGst.Checked = DBFOpen.GetBooleanData(SysVar.TTrMaintTable, "ChgGst")
                ' A null stored date clears the picker and leaves dServDate at today, so the tax
                ' names follow today's date.
                If SysVar.TTrMaintTable.Get("ServiceDate").IsNull Then
                    C1DServiceDate.Clear()
                Else
                    C1DServiceDate.Value = SysVar.TTrMaintTable.Get("ServiceDate").Value
                    dServDate = CType(SysVar.TTrMaintTable.Get("ServiceDate").Value, Date)
                End If

            End If
        End If

        ' Tax names can depend on the date. For an existing record they therefore reflect the tax
        ' in force on its service date, not today.
        ChkChgGst.Text = "Apply " + SysFunc.GetTaxText("GST", dServDate.Date).ToString.Trim
        lblGst.Text = SysFunc.GetTaxText("GST", dServDate.Date).ToString.Trim + ":"
        ChkChgPst.Text = "Apply " + SysFunc.GetTaxText("PST", dServDate.Date).ToString.Trim
        lblPst.Text = SysFunc.GetTaxText("PST", dServDate.Date).ToString.Trim + ":"
        ToolTip.SetToolTip(Me.ChkChgGst, "Check to Charge " + SysFunc.GetTaxText("GST", dServDate.Date).ToString.Trim + " for this line")
        ToolTip.SetToolTip(Me.ChkChgPst, "Check to Charge " + SysFunc.GetTaxText("PST", dServDate.Date).ToString.Trim + " for this line")
        ToolTip.SetToolTip(Me.C1NGST, SysFunc.GetTaxText("GST", dServDate.Date).ToString.Trim + " Paid")
        ToolTip.SetToolTip(Me.C1NPst, SysFunc.GetTaxText("PST", dServDate.Date).ToString.Trim + " Paid")

        ' The unit number identifies which truck the row belongs to and is never edited here.
        txtUnitNo.Enabled = False
        C1DServiceDate.Focus()
    End Sub
    ''' <summary>
    ''' New rows get an id from SysFunc.ReturnMaintId before Insert. Existing rows must be found
    ''' again and locked; if either step fails, a message is shown and nothing is written.
    ''' </summary>
    Private Overloads Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim lResult As Boolean = False
        Dim nId As Long = 0
        If lNewRec Then
            nId = SysFunc.ReturnMaintId()
            SysVar.TTrMaintTable.Insert()
            SysVar.TTrMaintTable.PutInt64("MaintId", nId)
            SysVar.TTrMaintTable.PutString("UnitNo", cUnitNo.ToString)
            ' Stored so that the value returned below matches the id just inserted.
            nMaintId = nId
        Else
            nId = nMaintId
            lResult = SysVar.TTrMaintTable.Find("MAINTID:" + CStr(nMaintId), "TRMAINT_MAINTID", False, False)
            If Not lResult Then
                MsgBox("Truck Maintenance Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Truck Maintenance Record")
                Exit Sub
            End If
            ' The find alone does not guard against concurrent edits; the lock is required before
            ' any Put on an existing row.
            lResult = DBFOpen.LockRecord(SysVar.TTrMaintTable, "Truck Maintenance Record")
            If Not lResult Then
                MsgBox("Truck Maintenance Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Truck Maintenance Record")
                Exit Sub
            End If
        End If
        SysVar.TTrMaintTable.PutString("Descript", txtDescription.Text.ToString.Trim)
        SysVar.TTrMaintTable.PutString("Fixed_At", txtFixed_At.Text.ToString)
        SysVar.TTrMaintTable.PutString("MaintType", CmbMaintType.Text.ToString)
        SysVar.TTrMaintTable.PutString("MileKm", CmbMileKm.Text.ToString)
        ' An empty date picker is stored as a null date rather than a default date.
        If Not C1DServiceDate.ValueIsDbNull Then
            SysVar.TTrMaintTable.PutDateTime("ServiceDate", C1DServiceDate.Value)
        Else
            SysVar.TTrMaintTable.PutNull("ServiceDate")
        End If
        SysVar.TTrMaintTable.PutDouble("Mileage", C1NMileage.Value)
        SysVar.TTrMaintTable.PutDouble("Amount", C1NAmount.Value)
        SysVar.TTrMaintTable.PutDouble("GST", C1NGST.Value)
        SysVar.TTrMaintTable.PutDouble("PST", C1NPst.Value)
        SysVar.TTrMaintTable.PutDouble("OtherTax", C1NOtherTax.Value)
        SysVar.TTrMaintTable.PutDouble("Total", C1NTotal.Value)
        SysVar.TTrMaintTable.PutString("Vendor", txtVendor.Text.ToString)
        SysVar.TTrMaintTable.PutBoolean("ChgPst", ChkChgPst.Checked)
        SysVar.TTrMaintTable.PutBoolean("ChgGst", ChkChgGst.Checked)
        SysVar.TTrMaintTable.PutBoolean("CalcTax", ChkCalcTax.Checked)
        ' Post commits the Put calls, and the current row is then unlocked. On the new-record
        ' path, the same Unlock runs on the freshly inserted row.
        SysVar.TTrMaintTable.Post()
        SysVar.TTrMaintTable.Unlock(SysVar.TTrMaintTable.CurrentRow.RowId)
        ' Str reserves a leading space for the sign of non-negative numbers, so id 42 returns "
        ' 42"; callers should trim it.
        SysVar.iRetVal = Str(nId)
        ' Assigning DialogResult closes the modal dialog and reports success to the caller.
        Me.DialogResult = DialogResult.OK
    End Sub
    ''' <summary>
    ''' Cancel returns an empty SysVar.iRetVal with DialogResult.No and writes nothing to the table.
    ''' </summary>
    Private Overloads Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        SysVar.iRetVal = ""
        Me.DialogResult = DialogResult.No
    End Sub
    Private Overloads Sub TrMEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        nMaintId = Nothing
        cUnitNo = Nothing
        lNewRec = Nothing
        dServDate = Nothing
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Enter is turned into Tab so that it moves to the next field instead of activating a button.
    ''' </summary>
    Private Overloads Sub TrMEdit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub
    ''' <summary>
    ''' The tax tooltips set here use dServDate before the record is loaded; LoadMaintRec replaces
    ''' them with the record's date.
    ''' </summary>
    Private Overloads Sub TrMEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(Me.txtUnitNo, "Unit Number Maintenance for")
        ToolTip.SetToolTip(Me.txtDescription, "Description of type of Maintenance")
        ToolTip.SetToolTip(Me.C1DServiceDate, "Date Service done or rendered")
        ToolTip.SetToolTip(Me.CmbMaintType, "Type of Maintenance")
        ToolTip.SetToolTip(Me.CmbMileKm, "Mileage recorded in Miles or KM")
        ToolTip.SetToolTip(Me.C1NMileage, "Mileage at this service was done on")
        ToolTip.SetToolTip(Me.txtFixed_At, "Name of place or Garage service done")
        ToolTip.SetToolTip(Me.C1NAmount, "Total Cost before taxes")
        ToolTip.SetToolTip(Me.ChkChgGst, "Check to Charge " + SysFunc.GetTaxText("GST", dServDate.Date).ToString.Trim + " for this line")
        ToolTip.SetToolTip(Me.ChkCalcTax, "Check to manually calculate taxes")
        ToolTip.SetToolTip(Me.ChkChgPst, "Check to Charge " + SysFunc.GetTaxText("PST", dServDate.Date).ToString.Trim + " for this line")
        ToolTip.SetToolTip(Me.C1NGST, SysFunc.GetTaxText("GST", dServDate.Date).ToString.Trim + " Paid")
        ToolTip.SetToolTip(Me.C1NPst, SysFunc.GetTaxText("PST", dServDate.Date).ToString.Trim + " Paid")
        ToolTip.SetToolTip(Me.C1NOtherTax, "Total of All other Taxes paid")
        ToolTip.SetToolTip(Me.C1NTotal, "Total Paid for the maintenance including taxes")
        ToolTip.SetToolTip(Me.btnSave, "Save Truck Maintenance Record and Exit")
        ToolTip.SetToolTip(Me.btnCancel, "Close and Exit Truck Maintenance Edit Screen")
        ' Order matters: the type list must be filled before LoadMaintRec selects an item in it.
        Call LoadMType()
        Call LoadMaintRec()
    End Sub
    ''' <summary>
    ''' Single entry point for recalculation from every amount, tax, total and checkbox handler. A
    ''' zero amount means the user entered a total to back-calculate from; otherwise taxes and total
    ''' are derived from the amount.
    ''' </summary>
    Private Sub TotAmount()
        If C1NAmount.Value = 0 Then
            Call CalcBackTaxes()
        Else
            Call CalcTaxes()
        End If
    End Sub
    Private Sub C1NAmount_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1NAmount.Validating
        Call TotAmount()
    End Sub
    Private Sub C1NGST_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1NGST.Validating
        Call TotAmount()
    End Sub
    Private Sub C1NOtherTax_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1NOtherTax.Validating
        Call TotAmount()
    End Sub
    Private Sub C1NPst_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1NPst.Validating
        Call TotAmount()
    End Sub
    ''' <summary>
    ''' Uses the picker's date, or today when it is empty, to get the tax rates. With automatic
    ''' taxes, each checked tax is the amount times its rate, rounded to cents; unchecked taxes
    ''' become 0. With manual taxes, the entered values are kept. Example: amount 100, GST rate
    ''' 0.05, PST unchecked, other tax 2 gives GST 5.00, PST 0 and total 107.00.
    ''' </summary>
    Private Overloads Sub CalcTaxes()
        Dim nPst As Double = 0.0, nGst As Double = 0.0, nAmount As Double = 0.0
        Dim dServDate As Date = Now.Date
        If Not C1DServiceDate.ValueIsDbNull Then
            dServDate = C1DServiceDate.Value
        End If
        nAmount = C1NAmount.Value
        If Not ChkCalcTax.Checked Then
            If ChkChgGst.Checked Then
                nGst = nAmount * SysFunc.GetGSTPercent(dServDate.Date)
                nGst = Math.Round(nGst, 2)
            End If
            If ChkChgPst.Checked Then
                nPst = nAmount * SysFunc.GetPSTPercent(dServDate.Date)
                nPst = Math.Round(nPst, 2)
            End If
        Else  'Manually Entered taxes
            nGst = C1NGST.Value
            nPst = C1NPst.Value
        End If
        C1NTotal.Value = Math.Round(nAmount + nGst + nPst + C1NOtherTax.Value, 2)
        C1NPst.Value = nPst
        C1NGST.Value = nGst
        nAmount = Nothing
        nGst = Nothing
        nPst = Nothing
        dServDate = Nothing
    End Sub
    ''' <summary>
    ''' Derives the pre-tax amount from the entered total when the amount is zero. Other taxes are
    ''' subtracted first, so only the checked percentage taxes are removed.
    ''' </summary>
    Private Overloads Sub CalcBackTaxes()
        Dim nPst As Double = 0.0, nGst As Double = 0.0, nTotal As Double = 0.0, rAmount As Double = 0.0
        Dim nPercent As Double = 0.0
        Dim dServDate As Date = Now.Date
        If Not C1DServiceDate.ValueIsDbNull Then
            dServDate = C1DServiceDate.Value
        End If
        rAmount = C1NTotal.Value    'Remove OtherTaxes
        rAmount = rAmount - C1NOtherTax.Value
        rAmount = Math.Round(rAmount, 2)
        If C1NAmount.Value = 0 Then   'Back Calculate Taxes & Amount
            If Not ChkCalcTax.Checked Then   'Don't have Manual Taxes, so Calculate taxes
                If ChkChgGst.Checked Then   'Calculate GST
                    nPercent = SysFunc.GetGSTPercent(dServDate.Date)
                End If
                If ChkChgPst.Checked Then    'Calculate PST
                    nPercent = nPercent + SysFunc.GetPSTPercent(dServDate.Date)
                End If
                ' Turns the summed rate fractions into a divisor. For example, 0.05 + 0.07 becomes
                ' 1.12, and a total of 112.00 with no other tax yields an amount of 100.00. With
                ' no tax checked the divisor is 1.0, so the amount equals the total less other
                ' taxes.
                If nPercent < 1.0 Then
                    nPercent = 1.0 + nPercent
                End If
                nPercent = rAmount / nPercent
                nPercent = Math.Round(nPercent, 2)
                C1NAmount.Value = nPercent
                nTotal = nPercent
                ' Taxes are recomputed from the rounded amount, so with the example rates GST is
                ' 5.00, PST 7.00 and the total stays 112.00. In general, separate rounding can
                ' move the total by a cent.
                If ChkChgGst.Checked Then   'Calculate GST
                    nGst = nTotal * SysFunc.GetGSTPercent(dServDate.Date)
                    nGst = Math.Round(nGst, 2)
                End If
                If ChkChgPst.Checked Then    'Calculate PST
                    nPst = nTotal * SysFunc.GetPSTPercent(dServDate.Date)
                    nPst = Math.Round(nPst, 2)
                End If
                C1NTotal.Value = Math.Round(nTotal + nGst + nPst + C1NOtherTax.Value, 2)
                C1NPst.Value = nPst
                C1NGST.Value = nGst
            Else
                ' With manual taxes and a zero amount, the total is simply the sum of the entered
                ' tax fields.
                C1NTotal.Value = Math.Round(C1NAmount.Value + C1NPst.Value + C1NGST.Value + C1NOtherTax.Value, 2)
            End If
        End If
        nTotal = Nothing
        nGst = Nothing
        nPst = Nothing
        nPercent = Nothing
        rAmount = Nothing
        dServDate = Nothing
    End Sub
    Private Overloads Sub txtVendor_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVendor.DoubleClick
        LookVendor()
    End Sub
    ''' <summary>
    ''' Codes are upper-cased and padded with spaces to 20 characters to match the VENDOR_VENDOR key
    ''' format. An unknown code clears the box; a found code copies the vendor name into
    ''' txtFixed_At. The blank-code message does not set e.Cancel, so focus still leaves the field.
    ''' </summary>
    Private Overloads Sub txtVendor_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVendor.Validating
        Dim cVendor As String = txtVendor.Text.ToString.Trim.ToUpper
        If cVendor.ToString.Length > 0 Then
            If cVendor.ToString.Length < 20 Then
                cVendor = SysFunc.FillInSpace(cVendor.ToString, 20)
            End If
            If Not SysVar.TVendorTable.Find("VENDOR:" + SysFunc.PrepareStr(cVendor.ToString), "VENDOR_VENDOR", False, False) Then
                MsgBox("Vendor Code NOT on file!", MsgBoxStyle.Critical, "Vendor Code Validation")
                txtVendor.Text = ""
            Else
                txtFixed_At.Text = DBFOpen.GetStrData(SysVar.TVendorTable, "Name").ToString.Trim
            End If
        Else
            MsgBox("Blank Vendor Code. Enter valid Vendor Code", MsgBoxStyle.Critical, "Vendor Code Validation")
        End If
        cVendor = Nothing
    End Sub
    ''' <summary>
    ''' F5 opens the same vendor lookup as a double-click.
    ''' </summary>
    Private Sub txtVendor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVendor.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookVendor()
        End If
    End Sub
    ''' <summary>
    ''' Toggling either tax checkbox recalculates immediately, including when LoadMaintRec sets the
    ''' checkboxes in code.
    ''' </summary>
    Private Sub ChkChgGst_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkChgGst.CheckedChanged
        Call TotAmount()
    End Sub
    Private Sub ChkChgPst_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkChgPst.CheckedChanged
        Call TotAmount()
    End Sub
    ''' <summary>
    ''' When the amount is non-zero, the total is recomputed from it, which replaces any total typed
    ''' here.
    ''' </summary>
    Private Sub C1NTotal_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1NTotal.Validating
        Call TotAmount()
    End Sub
End Class
