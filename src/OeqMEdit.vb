' Drives a modal dialog that adds or edits one maintenance record for a piece of other equipment
' in the shared TOtherMaintTable. The constructor stores the record id, unit number and
' new-or-edit flag. Load then fills the maintenance-type list and copies either defaults or the
' stored row into the controls. Validating and CheckedChanged handlers keep amount, GST, PST,
' other tax and total consistent through TotAmount. Save writes every control back, posts and
' unlocks the row, and leaves the id in SysVar.iRetVal for the caller before closing with OK;
' Cancel closes with No and an empty iRetVal.
Imports System.Math

Public Class OeqMEdit
    ''' <summary>
    ''' Key of the record being edited; after an insert in btnSave it is replaced by the newly
    ''' issued id.
    ''' </summary>
    Dim nMaintId As Long
    Dim cUnitNo As String
    ''' <summary>
    ''' Date whose GST and PST names are shown; today's date unless an edited record has a stored
    ''' service date.
    ''' </summary>
    Dim dServDate As Date
    ''' <summary>
    ''' Chooses insert or edit, both when the controls are filled and when the record is saved.
    ''' </summary>
    Dim lNewRec As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Me.New() runs InitializeComponent before the fields are set. cUnit must not be Nothing,
    ''' since calling ToString on it would throw.
    ''' </summary>
    Friend Sub New(ByVal nId As Long, ByVal cUnit As String, ByVal lNew As Boolean)
        Me.New()
        nMaintId = nId
        cUnitNo = cUnit.ToString
        lNewRec = lNew
    End Sub

    ''' <summary>
    ''' Walks the whole maintenance-type table from First until EndOfTable, adding one list item per
    ''' row. It must run before LoadMaintRec, which selects from these items by index or exact text.
    ''' With an empty table, that selection by index 0 has no item to pick.
    ''' </summary>
    Private Sub LoadMType()
        Call SysVar.TMTypeTable.First()
        While Not SysVar.TMTypeTable.EndOfTable
            CmbMaintType.Items.Add(DBFOpen.GetStrData(SysVar.TMTypeTable, "MaintType").ToString)
            Call SysVar.TMTypeTable.Next()
        End While
    End Sub

    ''' <summary>
    ''' SysVar.iStrData is reset to a single space before the lookup opens, and the LookVend dialog
    ''' returns its choice through it. The text box only changes when the dialog ends with OK.
    ''' </summary>
    Private Sub LookVendor()
        'Lookup value is Vendor Code
        SysVar.iStrData = " "
        Dim GetLook As New LookVend(txtVendor.Text.ToString)
        If GetLook.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtVendor.Text = SysVar.iStrData.ToString()
        End If
        GetLook.Dispose()
    End Sub

    ''' <summary>
    ''' Tax captions are first set for today's date. They are set again at the end, once dServDate
    ''' may hold the record's own service date, so the GST and PST names match the date of the
    ''' service.
    ''' </summary>
    Private Sub LoadMaintRec()
        dServDate = Now.Date()
        If SysVar.iGstText.ToString.Trim.Length > 0 Then
            ChkChgGst.Text = "Apply " & SysFunc.GetTaxText("GST", dServDate.Date).ToString.Trim()
            lblGst.Text = SysFunc.GetTaxText("GST", dServDate.Date).ToString.Trim() & ":"
        End If

        If SysVar.iPstText.ToString.Trim.Length > 0 Then
            ChkChgPst.Text = "Apply " & SysFunc.GetTaxText("PST", dServDate.Date).ToString.Trim()
            lblPst.Text = SysFunc.GetTaxText("PST", dServDate.Date).ToString.Trim() & ":"
        End If


        ' New record: GST is charged by default and PST is not. Integer 0 and 1 convert to False
        ' and True for Checked.
        If (lNewRec = True) Then
            txtUnitNo.Text = cUnitNo.ToString
            C1DServiceDate.Value = Now.Date()

            txtDescription.Text = ""
            ' Index 0 requires LoadMaintType to have added at least one type.
            CmbMaintType.SelectedIndex = 0
            C1NMileage.Value = 0
            CmbMileKm.SelectedIndex = 0
            txtFixed_At.Text = ""
            C1NAmount.Value = 0
            C1NGST.Value = 0
            C1NPst.Value = 0
            C1NOtherTax.Value = 0
            C1NTotal.Value = 0
            ChkChgPst.Checked = 0
            ChkChgGst.Checked = 1
            ChkCalcTax.Checked = 0
            txtVendor.Text = ""

        Else
            ' If no row has this id, the controls keep their designer values and nothing is
            ' reported.
            If SysVar.TOtherMaintTable.Find("OTHERMAINTID:" & nMaintId, "OTHERMAINT_OTHERMAINTID", False, False) Then
                txtUnitNo.Text = DBFOpen.GetStrData(SysVar.TOtherMaintTable, "UnitNo").ToString.Trim()
                txtDescription.Text = DBFOpen.GetStrData(SysVar.TOtherMaintTable, "Descript").ToString.Trim()
                txtFixed_At.Text = DBFOpen.GetStrData(SysVar.TOtherMaintTable, "Fixed_At").ToString.Trim()
                ' FindStringExact returns -1 when the stored type is not in the list, which leaves
                ' nothing selected.
                CmbMaintType.SelectedIndex = CmbMaintType.FindStringExact(DBFOpen.GetStrData(SysVar.TOtherMaintTable, "MaintType").ToString)
                CmbMileKm.SelectedIndex = CmbMileKm.FindStringExact(DBFOpen.GetStrData(SysVar.TOtherMaintTable, "MileKm").ToString.Trim())
                C1NMileage.Value = DBFOpen.GetDoubleData(SysVar.TOtherMaintTable, "Mileage")
                C1NAmount.Value = DBFOpen.GetDoubleData(SysVar.TOtherMaintTable, "Amount")
                C1NGST.Value = DBFOpen.GetDoubleData(SysVar.TOtherMaintTable, "GST")
                C1NPst.Value = DBFOpen.GetDoubleData(SysVar.TOtherMaintTable, "Pst")
                C1NOtherTax.Value = DBFOpen.GetDoubleData(SysVar.TOtherMaintTable, "OtherTax")
                C1NTotal.Value = DBFOpen.GetDoubleData(SysVar.TOtherMaintTable, "Total")
                txtVendor.Text = DBFOpen.GetStrData(SysVar.TOtherMaintTable, "Vendor").ToString.Trim()
                ' Setting a check box to a different value raises CheckedChanged, which runs
                ' TotAmount on the values already loaded above.
                ChkCalcTax.Checked = DBFOpen.GetBooleanData(SysVar.TOtherMaintTable, "CalcTax")
                ChkChgPst.Checked = DBFOpen.GetBooleanData(SysVar.TOtherMaintTable, "ChgPst")
                ChkChgGst.Checked = DBFOpen.GetBooleanData(SysVar.TOtherMaintTable, "ChgGst")

                ' A null stored date clears the date control, and dServDate stays today for the
                ' tax captions.
                If SysVar.TOtherMaintTable.Get("ServiceDate").IsNull Then
                    C1DServiceDate.Clear()
                Else
                    C1DServiceDate.Value = SysVar.TOtherMaintTable.Get("ServiceDate").Value
                    dServDate = CDate(SysVar.TOtherMaintTable.Get("ServiceDate").Value)
                End If
            End If
        End If

        ChkChgGst.Text = "Apply " & SysFunc.GetTaxText("GST", dServDate.Date).ToString.Trim()
        lblGst.Text = SysFunc.GetTaxText("GST", dServDate.Date).ToString.Trim() & ":"
        ChkChgPst.Text = "Apply " & SysFunc.GetTaxText("PST", dServDate.Date).ToString.Trim()
        lblPst.Text = SysFunc.GetTaxText("PST", dServDate.Date).ToString.Trim() & ":"

        ToolTip.SetToolTip(C1NGST, SysFunc.GetTaxText("GST", dServDate.Date).ToString.Trim() & " Paid")
        ToolTip.SetToolTip(C1NPst, SysFunc.GetTaxText("PST", dServDate.Date).ToString.Trim() & " Paid")
        ToolTip.SetToolTip(ChkChgGst, "Check to Charge " & SysFunc.GetTaxText("GST", dServDate.Date).ToString.Trim() & " for this line")
        ToolTip.SetToolTip(ChkChgPst, "Check to Charge " & SysFunc.GetTaxText("PST", dServDate.Date).ToString.Trim() & " for this line")

        ' The unit number is fixed by the caller and cannot be edited here.
        txtUnitNo.Enabled = False
        C1DServiceDate.Focus()
    End Sub

    Private Sub OeqMEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        nMaintId = Nothing
        cUnitNo = Nothing
        lNewRec = Nothing
        dServDate = Nothing

        GC.Collect()
    End Sub

    Private Sub OeqMEdit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Pressing Enter moves focus to the next control, like Tab, so the form can be filled from
        ' the keyboard.
        If e.KeyCode = Keys.Enter Then
            e.Handled = 1
            System.Windows.Forms.SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub OeqMEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        dServDate = Now.Date()

        ToolTip.SetToolTip(txtUnitNo, "Unit Number Maintenance for")
        ToolTip.SetToolTip(txtDescription, "Description of type of Maintenance")
        ToolTip.SetToolTip(C1DServiceDate, "Date Service done or rendered")
        ToolTip.SetToolTip(CmbMaintType, "Type of Maintenance")
        ToolTip.SetToolTip(CmbMileKm, "Mileage recorded in Miles or KM")
        ToolTip.SetToolTip(C1NMileage, "Mileage at this service was done on")
        ToolTip.SetToolTip(txtFixed_At, "Name of place or Garage service done")
        ToolTip.SetToolTip(C1NAmount, "Total Cost before taxes")
        ToolTip.SetToolTip(C1NGST, SysFunc.GetTaxText("GST", dServDate.Date).ToString.Trim() & " Paid")
        ToolTip.SetToolTip(C1NPst, SysFunc.GetTaxText("PST", dServDate.Date).ToString.Trim() & " Paid")
        ToolTip.SetToolTip(C1NOtherTax, "Total of All other Taxes paid")
        ToolTip.SetToolTip(ChkChgGst, "Check to Charge " & SysFunc.GetTaxText("GST", dServDate.Date).ToString.Trim() & " for this line")
        ToolTip.SetToolTip(ChkCalcTax, "Check to manually calculate taxes")
        ToolTip.SetToolTip(ChkChgPst, "Check to Charge " & SysFunc.GetTaxText("PST", dServDate.Date).ToString.Trim() & " for this line")
        ToolTip.SetToolTip(C1NTotal, "Total Paid for the maintenance including taxes")
        ToolTip.SetToolTip(btnSave, "Save Other Equipment Maintenance Record and Exit")
        ToolTip.SetToolTip(btnCancel, "Close and Exit Other Equipment Maintenance Edit Screen")

        Call LoadMType()
        Call LoadMaintRec()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' An empty iRetVal together with DialogResult No tells the caller that nothing was saved;
        ' setting DialogResult closes the modal form.
        SysVar.iRetVal = ""
        Me.DialogResult = Windows.Forms.DialogResult.No
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim nMaintId1 As Long
        nMaintId1 = 0

        ' Insert path: a fresh id is requested, a blank row is started, and the id and unit number
        ' go in first. Edit path: the row is found by key and then locked. If either step fails, a
        ' message is shown and nothing is written.
        If lNewRec = True Then
            'Inserting New Other Equipment Maintenance Record 
            nMaintId1 = SysFunc.ReturnOtherEqMaintId()
            SysVar.TOtherMaintTable.Insert()
            SysVar.TOtherMaintTable.PutInt64("OtherMaintId", nMaintId1)
            SysVar.TOtherMaintTable.PutString("UnitNo", cUnitNo.ToString)
            nMaintId = nMaintId1
        Else
            'Editing Other Equipment Maintenance Table
            nMaintId1 = nMaintId
            If Not SysVar.TOtherMaintTable.Find("OTHERMAINTID:" & nMaintId, "OTHERMAINT_OTHERMAINTID", False, False) Then
                MsgBox("Other Equipment Maintenance Record Locked by another.  Cannot Save record.", 16, "Save Changes to Other Equipment Maintenance Record")
                Exit Sub
            End If
            If Not DBFOpen.LockRecord(SysVar.TOtherMaintTable, "Other Equipment Maintenance Record") Then
                MsgBox("Other Equipment Maintenance Record Locked by another.  Cannot Save record.", 16, "Save Changes to Other Equipment Maintenance Record")
                Exit Sub
            End If
        End If

        SysVar.TOtherMaintTable.PutString("Descript", txtDescription.Text.ToString.Trim)
        SysVar.TOtherMaintTable.PutString("Fixed_At", txtFixed_At.Text.ToString)
        SysVar.TOtherMaintTable.PutString("MaintType", CmbMaintType.Text.ToString)
        SysVar.TOtherMaintTable.PutString("MileKm", CmbMileKm.Text.ToString)
        ' A cleared date control is stored as a null ServiceDate rather than a default date.
        If Not C1DServiceDate.ValueIsDbNull Then
            SysVar.TOtherMaintTable.PutDateTime("ServiceDate", C1DServiceDate.Value)
        Else
            SysVar.TOtherMaintTable.PutNull("ServiceDate")
        End If
        SysVar.TOtherMaintTable.PutDouble("Mileage", C1NMileage.Value)
        SysVar.TOtherMaintTable.PutDouble("Amount", C1NAmount.Value)
        SysVar.TOtherMaintTable.PutDouble("GST", C1NGST.Value)
        SysVar.TOtherMaintTable.PutDouble("PST", C1NPst.Value)
        SysVar.TOtherMaintTable.PutDouble("OtherTax", C1NOtherTax.Value)
        SysVar.TOtherMaintTable.PutDouble("Total", C1NTotal.Value)
        SysVar.TOtherMaintTable.PutString("Vendor", txtVendor.Text.ToString)
        SysVar.TOtherMaintTable.PutBoolean("ChgPst", ChkChgPst.Checked)
        SysVar.TOtherMaintTable.PutBoolean("ChgGst", ChkChgGst.Checked)
        SysVar.TOtherMaintTable.PutBoolean("CalcTax", ChkCalcTax.Checked)

        ' Post commits the row. Unlock then releases the lock by the current row's RowId, which
        ' covers both the inserted and the edited row.
        SysVar.TOtherMaintTable.Post()
        SysVar.TOtherMaintTable.Unlock(SysVar.TOtherMaintTable.CurrentRow.RowId)

        ' Str keeps a leading space for a positive number, so the caller receives the id with that
        ' space.
        SysVar.iRetVal = Str(nMaintId1)

        nMaintId1 = Nothing

        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' A zero Amount is taken to mean the user entered a total, so the pre-tax amount and taxes are
    ''' worked backward from it. Any other Amount drives a forward calculation of taxes and total.
    ''' </summary>
    Private Sub TotAmount()
        If C1NAmount.Value = 0 Then 'Now in back-tax calculation mode
            Call CalcBackTaxes()
        Else 'Now in front-end tax calculation mode
            Call CalcTaxes()
        End If
    End Sub

    ''' <summary>
    ''' Leaving any money field, the Total field or changing a tax check box recomputes the figures
    ''' through TotAmount.
    ''' </summary>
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
    ''' Rates come from the service date on the form, or today's date when that is blank. With
    ''' ChkCalcTax unchecked, each checked tax is Amount times its rate, rounded to cents. For
    ''' example, Amount 100 at a GST rate of 0.05 gives 5.00. With ChkCalcTax checked, the GST and
    ''' PST typed by the user are kept. Total adds other tax, and the GST and PST fields are
    ''' overwritten with the values used.
    ''' </summary>
    Private Sub CalcTaxes()
        Dim dAmount As Double = 0
        Dim dGst As Double = 0
        Dim dPst As Double = 0
        Dim dServD As Date = Now.Date()

        If Not C1DServiceDate.ValueIsDbNull Then dServD = C1DServiceDate.Value

        dAmount = C1NAmount.Value

        If ChkCalcTax.Checked = 0 Then
            If ChkChgGst.Checked Then
                dGst = dAmount * SysFunc.GetGSTPercent(dServD.Date)
                dGst = Round(dGst, 2)
            End If
            If ChkChgPst.Checked Then
                dPst = dAmount * SysFunc.GetPSTPercent(dServD.Date)
                dPst = Round(dPst, 2)
            End If
        Else
            dGst = C1NGST.Value
            dPst = C1NPst.Value
        End If

        C1NTotal.Value = Round(((dAmount + dGst + dPst) + C1NOtherTax.Value), 2)
        C1NPst.Value = dPst
        C1NGST.Value = dGst

        dAmount = Nothing
        dGst = Nothing
        dPst = Nothing
        dServD = Nothing
    End Sub

    ''' <summary>
    ''' Total minus other tax is the taxed amount to split. Only runs its work when Amount is zero.
    ''' With ChkCalcTax checked, the typed taxes are just summed into Total.
    ''' </summary>
    Private Sub CalcBackTaxes() 'Taxes will be back calculated here
        Dim dAmount As Double = 0
        Dim dGst As Double = 0
        Dim dPst As Double = 0
        Dim dTax As Double = 0
        Dim dTot As Double = 0
        Dim dServD As Date = Now.Date()

        If Not C1DServiceDate.ValueIsDbNull Then dServD = C1DServiceDate.Value

        dTot = C1NTotal.Value
        dTot = dTot - C1NOtherTax.Value
        dTot = Round(dTot, 2)

        If C1NAmount.Value = 0 Then
            If ChkCalcTax.Checked = 0 Then
                ' Rates of the checked taxes are added; if none is checked dTax stays 0.
                If ChkChgGst.Checked Then dTax = SysFunc.GetGSTPercent(dServD.Date)
                If ChkChgPst.Checked Then dTax = dTax + SysFunc.GetPSTPercent(dServD.Date)
                ' A rate sum below 1 becomes a multiplier. With rates 0.05 and 0.07, 0.12 becomes
                ' 1.12, and a net total of 112.00 gives an Amount of 100.00, GST 5.00 and PST
                ' 7.00. With no tax checked, 0 becomes 1, so Amount equals Total less other tax.
                If dTax < 1 Then dTax = 1 + dTax
                'Back calculate amount after taxes
                dTax = dTot / dTax
                dTax = Round(dTax, 2)
                C1NAmount.Value = dTax
                dAmount = dTax
                If ChkChgGst.Checked Then
                    dGst = dAmount * SysFunc.GetGSTPercent(dServD.Date)
                    dGst = Round(dGst, 2)
                End If
                If ChkChgPst.Checked Then
                    dPst = dAmount * SysFunc.GetPSTPercent(dServD.Date)
                    dPst = Round(dPst, 2)
                End If
                ' Total is rebuilt from the rounded parts, so it can differ by a cent from the
                ' entered total.
                C1NTotal.Value = Round(((dAmount + dGst + dPst) + C1NOtherTax.Value), 2)
                C1NPst.Value = dPst
                C1NGST.Value = dGst
            Else
                C1NTotal.Value = Round(C1NAmount.Value + C1NPst.Value + C1NGST.Value + C1NOtherTax.Value, 2)
            End If
        End If

        dAmount = 0
        dGst = 0
        dPst = 0
        dTax = 0
        dTot = 0
        dServD = Nothing
    End Sub

    Private Sub txtVendor_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVendor.DoubleClick
        Call LookVendor()
    End Sub

    ''' <summary>
    ''' Codes are upper-cased and padded to 20 characters to match the stored vendor key. A found
    ''' vendor's name is copied into Fixed_At. An unknown code is cleared from the box. A blank code
    ''' only shows a message; e.Cancel is never set, so focus moves on in both cases.
    ''' </summary>
    Private Sub txtVendor_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVendor.Validating
        Dim lookstr As String

        lookstr = txtVendor.Text.ToString.Trim().ToUpper
        If lookstr.ToString.Length > 0 Then
            If lookstr.ToString.Length < 20 Then
                lookstr = SysFunc.FillInSpace(lookstr.ToString, 20)
            End If
            If Not SysVar.TVendorTable.Find("VENDOR:" & SysFunc.PrepareStr(lookstr.ToString), "VENDOR_VENDOR", False, False) Then
                MsgBox("Vendor Code NOT on file!", 16, "Vendor Code Validation")
                txtVendor.Text = ""
            Else
                txtFixed_At.Text = DBFOpen.GetStrData(SysVar.TVendorTable, "Name").ToString.Trim()
            End If
        Else
            MsgBox("Blank Vendor Code. Enter valid Vendor Code", 16, "Vendor Code Validation")
        End If
        lookstr = Nothing
    End Sub

    Private Sub txtVendor_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVendor.KeyDown
        ' F5 opens the same vendor lookup as a double-click.
        If e.KeyCode = Keys.F5 Then
            e.Handled = 1
            Call LookVendor()
        End If
    End Sub

    Private Sub ChkChgGst_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkChgGst.CheckedChanged
        Call TotAmount()
    End Sub

    Private Sub ChkChgPst_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkChgPst.CheckedChanged
        Call TotAmount()
    End Sub

    Private Sub C1NTotal_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1NTotal.Validating
        Call TotAmount()
    End Sub
End Class
