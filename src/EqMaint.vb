' Provides a modal form that edits one equipment maintenance row in the shared
' SysVar.TEqMaintTable, either creating a new row for a given unit or reloading an existing row by
' its id. On load it fills the maintenance type list, then fills the controls from defaults or the
' stored row, and labels the tax fields with the tax text for the service date. CalcTaxes runs
' whenever an amount, a tax field or a charge checkbox changes, so Amount, GST, PST and Total stay
' consistent. Vendor codes are checked against SysVar.TVendorTable or picked through a lookup
' dialog. Saving writes every field back, posts, unlocks, and returns the id in SysVar.iRetVal
' with DialogResult OK, while Cancel returns No.
Imports C1.Win.C1Input
Public Class EqMaint
    ''' <summary>
    ''' Id of the row being edited; for a new record it is only assigned when Save obtains a fresh
    ''' id.
    ''' </summary>
    Private nMaintId As Long
    Private cUnitNo As String
    ''' <summary>
    ''' Date used to pick tax names for labels and tooltips; it is today unless the stored row has a
    ''' service date.
    ''' </summary>
    Private dServDate As Date
    ''' <summary>
    ''' Chooses between the insert path and the find-and-lock path on save, and whether a validated
    ''' vendor overwrites the charge flags.
    ''' </summary>
    Private lNewRec As Boolean

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' cUnit must not be Nothing, since ToString is called on it; nId matters only when lNew is
    ''' False.
    ''' </summary>
    Friend Sub New(ByVal nId As Long, ByVal cUnit As String, ByVal lNew As Boolean)
        Me.New()
        nMaintId = nId
        cUnitNo = cUnit.ToString
        lNewRec = lNew
    End Sub
    Private Sub LookVendor()
        ' The lookup dialog reports its choice through SysVar.iStrData, so it is reset first and
        ' copied back only when the dialog returns OK.
        SysVar.iStrData = " "
        Dim TLookVendor As New LookVend(txtVendor.Text.ToString)
        If TLookVendor.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtVendor.Text = SysVar.iStrData.ToString
        End If
        ' Modal forms shown with ShowDialog are not disposed on close, so the dialog is released
        ' here.
        TLookVendor.Dispose()
    End Sub
    Private Sub LoadMType()
        ' Walks the MTYPE_MAINTTYPE index from first to last, so the list is in index order; items
        ' are appended without clearing the combo.
        SysVar.TMTypeTable.ActiveIndex = "MTYPE_MAINTTYPE"
        SysVar.TMTypeTable.First()
        While Not SysVar.TMTypeTable.EndOfTable
            CmbMaintType.Items.Add((DBFOpen.GetStrData(SysVar.TMTypeTable, "MaintType")).ToString)
            SysVar.TMTypeTable.Next()
        End While
    End Sub
    Private Sub LoadMaintRec()
        ' Reset to today first, so new records and rows with a null ServiceDate get tax names for
        ' the current date.
        dServDate = Now.Date
        If lNewRec Then
            txtUnitNo.Text = cUnitNo.ToString
            C1DServiceDate.Value = Now.Date
            txtDescription.Text = ""
            ' Needs at least one maintenance type loaded by LoadMType, because setting index 0 on
            ' an empty combo throws.
            CmbMaintType.SelectedIndex = 0
            C1NMileage.Value = 0
            CmbMileKm.SelectedIndex = 0
            txtFixed_At.Text = ""
            txtVendor.Text = ""
            ChkChgPst.Checked = False
            ChkChgGst.Checked = True
            ChkCalcTax.Checked = False
            C1NAmount.Value = 0
            C1NGST.Value = 0
            C1NPst.Value = 0
            C1NOtherTax.Value = 0
            C1NTotal.Value = 0
        Else
            ' If the id is not found, the controls keep their designer values and no message is
            ' shown.
            If SysVar.TEqMaintTable.Find("EQMAINTID:" & nMaintId, "EQMAINT_EQMAINTID", False, False) Then
                txtUnitNo.Text = DBFOpen.GetStrData(SysVar.TEqMaintTable, "UnitNo").ToString.Trim
                txtDescription.Text = DBFOpen.GetStrData(SysVar.TEqMaintTable, "Descript").ToString.Trim
                txtFixed_At.Text = DBFOpen.GetStrData(SysVar.TEqMaintTable, "Fixed_At").ToString.Trim
                ' FindStringExact returns -1 when the stored text is not in the list, which leaves
                ' no type selected; MaintType is matched untrimmed while MileKm is trimmed.
                CmbMaintType.SelectedIndex = CmbMaintType.FindStringExact(DBFOpen.GetStrData(SysVar.TEqMaintTable, "MaintType").ToString)
                CmbMileKm.SelectedIndex = CmbMileKm.FindStringExact(DBFOpen.GetStrData(SysVar.TEqMaintTable, "MileKm").ToString.Trim)

                C1NMileage.Value = DBFOpen.GetDoubleData(SysVar.TEqMaintTable, "Mileage")
                C1NAmount.Value = DBFOpen.GetDoubleData(SysVar.TEqMaintTable, "Amount")
                C1NGST.Value = DBFOpen.GetDoubleData(SysVar.TEqMaintTable, "GST")
                C1NPst.Value = DBFOpen.GetDoubleData(SysVar.TEqMaintTable, "Pst")
                C1NOtherTax.Value = DBFOpen.GetDoubleData(SysVar.TEqMaintTable, "OtherTax")
                C1NTotal.Value = DBFOpen.GetDoubleData(SysVar.TEqMaintTable, "Total")
                '
                ChkCalcTax.Checked = DBFOpen.GetBooleanData(SysVar.TEqMaintTable, "CalcTax")
                ChkChgGst.Checked = DBFOpen.GetBooleanData(SysVar.TEqMaintTable, "ChgGst")
                ChkChgPst.Checked = DBFOpen.GetBooleanData(SysVar.TEqMaintTable, "ChgPst")
                txtVendor.Text = DBFOpen.GetStrData(SysVar.TEqMaintTable, "Vendor").ToString.Trim
                '
                If (SysVar.TEqMaintTable.Get("ServiceDate")).IsNull Then
                    C1DServiceDate.Clear()
                Else
                    C1DServiceDate.Value = SysVar.TEqMaintTable.Get("ServiceDate").Value
                    dServDate = SysVar.TEqMaintTable.Get("ServiceDate").Value
                End If
                lblVendor.Text = SysFunc.GetVendorName(DBFOpen.GetStrData(SysVar.TEqMaintTable, "Vendor").ToString)
            End If
        End If
        ' Checkbox captions and labels are renamed only when tax text is configured; the tooltips
        ' below are refreshed regardless.
        If SysVar.iPstText.ToString.Trim.Length > 0 Then
            ChkChgPst.Text = ("Charge " & SysFunc.GetTaxText("PST", dServDate.Date).ToString.Trim)
            lblPstName.Text = (SysFunc.GetTaxText("PST", dServDate.Date).ToString.Trim & ":")
        End If
        If SysVar.iGstText.ToString.Trim.Length > 0 Then
            ChkChgGst.Text = ("Charge " & SysFunc.GetTaxText("GST", dServDate.Date).ToString.Trim)
            lblGstName.Text = (SysFunc.GetTaxText("GST", dServDate.Date).ToString.Trim & ":")
        End If
        ToolTip.SetToolTip(C1NGST, (SysFunc.GetTaxText("GST", dServDate.Date).ToString.Trim & " paid"))
        ToolTip.SetToolTip(C1NPst, (SysFunc.GetTaxText("PST", dServDate.Date).ToString.Trim & " Paid"))
        ToolTip.SetToolTip(ChkChgGst, ("Check to Charge " & SysFunc.GetTaxText("GST", dServDate.Date).ToString.Trim & " for this line"))
        ToolTip.SetToolTip(ChkChgPst, ("Check to Charge " & SysFunc.GetTaxText("PST", dServDate.Date).ToString.Trim & " for this line"))

        ' The unit number always comes from the caller or the stored row, so it is not editable.
        txtUnitNo.Enabled = False
        C1DServiceDate.Focus()
    End Sub

    ''' <summary>
    ''' Percent values from GetGSTPercent and GetPSTPercent are treated as fractions. With Amount 0,
    ''' Total 112, GST 0.05 and PST 0.07 both charged, Amount becomes 112 / 1.12 = 100.00, then GST
    ''' 5.00, PST 7.00 and Total 112.00 plus OtherTax.
    ''' </summary>
    Private Sub CalcTaxes()
        Dim nAmount As Double = 0.0
        Dim nGst As Double = 0.0
        Dim nPst As Double = 0.0
        Dim dDate As Date = Now.Date
        Dim nGstPer As Double = 0.0
        Dim nPstPer As Double = 0.0
        ' An empty service date falls back to today for the tax rates.
        If Not C1DServiceDate.ValueIsDbNull Then
            dDate = C1DServiceDate.Value
        Else
            dDate = Now.Date
        End If
        nAmount = C1NAmount.Value
        ' Back-calculates the pre-tax amount only when Amount is zero and a positive Total was
        ' entered; OtherTax is not removed from the Total here, so with OtherTax 3 the Total above
        ' becomes 115.00.
        If nAmount = 0.0 And C1NTotal.Value > 0 Then
            nPst = 0.0
            nGst = 0.0
            If ChkChgGst.Checked Then
                nGstPer = SysFunc.GetGSTPercent(dDate)
            End If

            If ChkChgPst.Checked Then
                nPstPer = SysFunc.GetPSTPercent(dDate)
            End If
            nAmount = C1NTotal.Value
            nAmount = nAmount / (1.0 + nPstPer + nGstPer)
            nAmount = Math.Round(nAmount, 2)
            C1NAmount.Value = nAmount
        End If
        nAmount = C1NAmount.Value
        nGst = C1NGST.Value
        nPst = C1NPst.Value
        ' When CalcTax is checked, the GST typed by the user is kept, but an unchecked charge box
        ' still forces the tax to zero.
        If ChkChgGst.Checked Then
            If Not ChkCalcTax.Checked Then
                nGst = nAmount * SysFunc.GetGSTPercent(dDate)
            End If
        Else
            nGst = 0.0
        End If
        If ChkChgPst.Checked Then
            If Not ChkCalcTax.Checked Then
                nPst = nAmount * SysFunc.GetPSTPercent(dDate)
            End If
        Else
            nPst = 0.0
        End If
        nGst = Math.Round(nGst, 2)
        nPst = Math.Round(nPst, 2)

        ' Total is always rebuilt from the parts, so a typed Total survives only through the
        ' back-calculation above.
        C1NTotal.Value = Math.Round((nAmount + nGst + nPst + C1NOtherTax.Value), 2)
        C1NPst.Value = nPst
        C1NGST.Value = nGst
        nAmount = 0.0
        nGst = 0.0
        nPst = 0.0
        dDate = Nothing

    End Sub
#Region "form events"
    Private Sub EqMaint_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Resets the per-record state when the form closes and forces a garbage collection.
        nMaintId = 0
        cUnitNo = Nothing
        lNewRec = False
        dServDate = Nothing
        GC.Collect()
        Return
    End Sub

    Private Sub EqMaint_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter acts like Tab, moving focus to the next control.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub EqMaint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dServDate = Now.Date
        ToolTip.SetToolTip(txtUnitNo, "Unit Number Maintenance for")
        ToolTip.SetToolTip(txtDescription, "Description of type of Maintenance")
        ToolTip.SetToolTip(C1DServiceDate, "Date Service done or rendered")
        ToolTip.SetToolTip(CmbMaintType, "Type of Maintenance")
        ToolTip.SetToolTip(CmbMileKm, "Mileage recorded in Miles or KM")
        ToolTip.SetToolTip(C1NMileage, "Mileage at this service was done on")
        ToolTip.SetToolTip(txtFixed_At, "Name of place or Garage service done")
        ToolTip.SetToolTip(C1NAmount, "Total Cost before taxes")
        ToolTip.SetToolTip(C1NGST, (SysFunc.GetTaxText("GST", dServDate.Date).ToString.Trim & " paid"))
        ToolTip.SetToolTip(C1NPst, (SysFunc.GetTaxText("PST", dServDate.Date).ToString.Trim & " Paid"))
        ToolTip.SetToolTip(txtVendor, "Enter Vendor Code. Press F5 or Double Click to Browse Vendor Code Table")
        ToolTip.SetToolTip(ChkChgGst, ("Check to Charge " & SysFunc.GetTaxText("GST", dServDate.Date).ToString.Trim & " for this line"))
        ToolTip.SetToolTip(ChkChgPst, ("Check to Charge " & SysFunc.GetTaxText("PST", dServDate.Date).ToString.Trim & " for this line"))
        ToolTip.SetToolTip(ChkCalcTax, "Check to calculate taxes manually")
        ToolTip.SetToolTip(C1NOtherTax, "Total of All other Taxes paid")
        ToolTip.SetToolTip(C1NTotal, "Total Paid for the maintenance including taxes")
        ToolTip.SetToolTip(btnSave, "Save Trailer Maintenance Record and Exit")
        ToolTip.SetToolTip(btnCancel, "Close and Exit Trailer Maintenance Edit Screen")

        ' Vendor codes are typed in upper case to match the padded upper-case lookup in
        ' txtVendor_Validating.
        txtVendor.CharacterCasing = CharacterCasing.Upper
        ' The type list must be filled before LoadMaintRec selects an entry in it.
        LoadMType()
        LoadMaintRec()
    End Sub
#End Region
#Region "button Events"
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim nTempMaintId As Long = 0

        If lNewRec Then
            ' A new record gets its id from SysFunc.ReturnEqMaintId and its unit from the
            ' constructor, and is inserted before the fields are written.
            nTempMaintId = SysFunc.ReturnEqMaintId()
            SysVar.TEqMaintTable.Insert()
            SysVar.TEqMaintTable.PutInt64("EqMaintId", nTempMaintId)
            SysVar.TEqMaintTable.PutString("UnitNo", cUnitNo.ToString)
            nMaintId = nTempMaintId
        Else
            nTempMaintId = nMaintId

            ' The table cursor is shared, so the row is found again by id before locking; a failed
            ' find shows the same locked message and nothing is saved.
            If Not SysVar.TEqMaintTable.Find("EQMAINTID:" & nMaintId, "EQMAINT_EQMAINTID", False, False) Then
                MsgBox("Trailer Maintenance Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Trailer Maintenance Record")
                Return
            Else
                If Not DBFOpen.LockRecord(SysVar.TEqMaintTable, "Trailer Maintenance Record") Then
                    MsgBox("Trailer Maintenance Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Trailer Maintenance Record")
                    Return
                End If
            End If
        End If
        SysVar.TEqMaintTable.PutString("Descript", txtDescription.Text.ToString.Trim)
        ' Fixed_At is stored untrimmed, unlike Descript and Vendor.
        SysVar.TEqMaintTable.PutString("Fixed_At", txtFixed_At.Text.ToString)
        SysVar.TEqMaintTable.PutString("MaintType", CmbMaintType.Text.ToString)
        SysVar.TEqMaintTable.PutString("MileKm", CmbMileKm.Text.ToString)
        SysVar.TEqMaintTable.PutString("Vendor", txtVendor.Text.ToString.Trim)
        ' An empty date control is stored as a null ServiceDate.
        If Not C1DServiceDate.ValueIsDbNull Then
            SysVar.TEqMaintTable.PutDateTime("ServiceDate", C1DServiceDate.Value)
        Else
            SysVar.TEqMaintTable.PutNull("ServiceDate")
        End If
        SysVar.TEqMaintTable.PutDouble("Mileage", C1NMileage.Value)
        SysVar.TEqMaintTable.PutDouble("Amount", C1NAmount.Value)
        SysVar.TEqMaintTable.PutDouble("GST", C1NGST.Value)
        SysVar.TEqMaintTable.PutDouble("PST", C1NPst.Value)
        SysVar.TEqMaintTable.PutDouble("OtherTax", C1NOtherTax.Value)
        SysVar.TEqMaintTable.PutDouble("Total", C1NTotal.Value)

        SysVar.TEqMaintTable.PutBoolean("ChgPst", ChkChgPst.Checked)
        SysVar.TEqMaintTable.PutBoolean("ChgGst", ChkChgGst.Checked)
        SysVar.TEqMaintTable.PutBoolean("CalcTax", ChkCalcTax.Checked)
        ' Post commits the row, then the lock taken above, or the one held by the insert, is
        ' released on the current row.
        SysVar.TEqMaintTable.Post()
        SysVar.TEqMaintTable.Unlock(SysVar.TEqMaintTable.CurrentRow.RowId)
        ' Str puts a leading space before a positive number, so id 42 is returned as " 42".
        SysVar.iRetVal = Str(nTempMaintId)
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' No rather than Cancel tells the caller that nothing was saved.
        DialogResult = Windows.Forms.DialogResult.No
    End Sub
#End Region
#Region "C1NumericEdit Events"
    Private Sub TotAmount()
        CalcTaxes()

    End Sub

    ''' <summary>
    ''' Each numeric field recalculates on leaving it; C1NTotal has no handler here, so a Total
    ''' typed with a zero Amount is back-calculated when one of these fields or a checkbox triggers
    ''' CalcTaxes.
    ''' </summary>
    Private Sub C1NAmount_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1NAmount.Validating
        CalcTaxes()

    End Sub

    Private Sub C1NGST_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1NGST.Validating
        CalcTaxes()

    End Sub

    Private Sub C1NOtherTax_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1NOtherTax.Validating

        CalcTaxes()

    End Sub

    Private Sub C1NPst_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1NPst.Validating
        CalcTaxes()

    End Sub


#End Region
#Region "CheckBox Events"

    ''' <summary>
    ''' Also fires when LoadMaintRec or vendor validation changes the box, so the amounts are
    ''' recalculated then too.
    ''' </summary>
    Private Sub ChkChgGst_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkChgGst.CheckedChanged
        CalcTaxes()
    End Sub

    Private Sub ChkChgPst_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkChgPst.CheckedChanged
        CalcTaxes()
    End Sub

#End Region
#Region "vendor Events"
    Private Sub txtVendor_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVendor.DoubleClick
        LookVendor()
    End Sub

    Private Sub txtVendor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVendor.KeyDown
        ' F5 opens the same vendor lookup as a double click and stops the key from reaching the
        ' text box.
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookVendor()
        End If
    End Sub

    Private Sub txtVendor_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVendor.Validating
        ' An empty vendor is accepted without any lookup.
        Dim cVendor As String = txtVendor.Text.ToString.Trim.ToUpper
        If cVendor.ToString.Length > 0 Then
            If cVendor.ToString.Trim.Length < 20 Then
                ' Vendor keys are fixed width, so the code is padded to 20 characters before the
                ' index search.
                cVendor = SysFunc.FillInSpace(cVendor.ToString, 20)
            End If
            If Not SysVar.TVendorTable.Find("VENDOR:" & SysFunc.PrepareStr(cVendor.ToString), "VENDOR_VENDOR", False, False) Then
                MsgBox("Vendor Code NOT on file!", MsgBoxStyle.Critical, "Vendor Code Validation")
                ' An unknown code is cleared after the message, so focus still leaves the field
                ' with an empty vendor.
                txtVendor.Clear()
            Else
                lblVendor.Text = DBFOpen.GetStrData(SysVar.TVendorTable, "Name").ToString.Trim
                ' Fixed_At is filled from the vendor name only when the user left it blank.
                If txtFixed_At.Text.ToString.Trim.Length = 0 Then
                    txtFixed_At.Text = DBFOpen.GetStrData(SysVar.TVendorTable, "Name").ToString.Trim
                End If
                ' Only new records take the vendor's charge flags; changing them runs CalcTaxes
                ' through the CheckedChanged handlers.
                If lNewRec Then
                    ChkChgPst.Checked = DBFOpen.GetBooleanData(SysVar.TVendorTable, "CHGPST")
                    ChkChgGst.Checked = DBFOpen.GetBooleanData(SysVar.TVendorTable, "CHGGST")
                End If
            End If
        End If
        cVendor = Nothing
    End Sub

#End Region

End Class
