' A Windows form that shows one driver record from the shared driver table so it can be added,
' edited or only viewed, and then writes it back. The constructor stores the driver code, a
' new-record flag and a mode string. The Load handler sets tooltips and casing, fills the
' cell-provider combo, and then calls LoadDrvRec, which either blanks the controls around a
' generated ID or copies the found record into them. txtID validation sets lAddErr, which btnSave
' checks before it inserts or finds and locks the row, writes every field, posts, unlocks and
' returns the ID through SysVar.iRetVal with DialogResult OK. F8 captures the form to an image for
' printing, and Enter moves focus the way Tab does.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Public Class DrvEdit

    ''' <summary>
    ''' Driver code given by the caller. In edit or view mode LoadDrvRec trims it, uppercases it and
    ''' pads it to 20 characters, and btnSave uses that normalized value to find the same row again.
    ''' </summary>
    Private cDriverId As String
    ''' <summary>
    ''' True when adding. LoadDrvRec then blanks the controls and takes a new ID, and btnSave
    ''' inserts a row instead of finding and locking an existing one.
    ''' </summary>
    Private lNewDriver As Boolean
    ''' <summary>
    ''' Mode string. Only the value "VIEW" is tested: it disables input controls on load and changes
    ''' which buttons are hidden around an F8 capture.
    ''' </summary>
    Private cMode As String

    ''' <summary>
    ''' Set by txtID_Validating when the typed ID is blank or already on file, and reset by
    ''' LoadDrvRec. While it is True, btnSave refuses to write anything.
    ''' </summary>
    Dim lAddErr As Boolean

    Sub New()

        MyBase.New()
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Calls Me.New() first so InitializeComponent has built the controls before the form is shown.
    ''' cCode must not be Nothing, because ToString is called on it.
    ''' </summary>
    Friend Sub New(ByVal cCode As String, ByVal lNew As Boolean, ByVal cEd As String)

        Me.New()
        cDriverId = cCode.ToString()
        lNewDriver = lNew
        cMode = cEd

    End Sub

    ''' <summary>
    ''' Fills the controls before the form appears, so it depends on LoadSMSServer having already
    ''' filled the provider combo. It applies input masks, then takes one of two paths: a new driver
    ''' gets blank controls, while an existing driver is looked up and copied field by field. A
    ''' driver code that is not found loads nothing and shows no message.
    ''' </summary>
    Private Sub LoadDrvRec()
        Dim cTemp As String = ""

        lAddErr = False
        llEMail.Visible = False
        lblCurrLoc.ResetText()

        ' MaxLength matches the mask's width: "(999) 999-9999" is 14 characters and "999-999-999"
        ' is 11. SaveLiterals False keeps the brackets, spaces and dashes out of Value, so Value
        ' is what btnSave stores and what is read back here.
        TdbPhone.MaxLength = 14
        TdbPhone.EditMask = "(999) 999-9999"
        TdbPhone.MaskInfo.SaveLiterals = False

        tdbFax.MaxLength = 14
        tdbFax.EditMask = "(999) 999-9999"
        tdbFax.MaskInfo.SaveLiterals = False

        TdbCellNum.MaxLength = 14
        TdbCellNum.EditMask = "(999) 999-9999"
        TdbCellNum.MaskInfo.SaveLiterals = False

        TdbSINNo.MaxLength = 11
        TdbSINNo.EditMask = "999-999-999"
        TdbSINNo.MaskInfo.SaveLiterals = False

        If lNewDriver = True Then
            ' Str puts a leading space before a positive number, so the result is trimmed before
            ' it becomes the ID text.
            cTemp = Str(SysFunc.ReturnDriverId())
            cTemp = cTemp.ToString().Trim()

            txtID.Text = cTemp.ToString()
            txtCompany.Text = ""
            txtAddr1.Text = ""
            txtAddr2.Text = ""
            txtCity.Text = ""
            txtProvince.Text = ""
            txtPostalCode.Text = ""
            tdbFax.Clear()
            TdbPhone.Clear()
            TdbCellNum.Clear()
            TxtLastName.Text = ""
            txtFirstName.Text = ""
            txtCountry.Text = ""
            txtEMail.Text = ""
            TdbSINNo.Clear()
            txtDLNum.Text = ""
            TxtDlProv.Text = ""
            txtWCBNum.Text = ""
            C1NHourRate.Value = 0
            C1DDLExpiry.Clear()
            C1DNatAbs.Clear()
            C1DTDGAbs.Clear()
            C1DPubAbs.Clear()
            ' A new driver's start date defaults to today. The other date pickers are cleared so
            ' that they save as null.
            C1DStartDate.Value = VB.Now.Date
            ' Index 0 is the blank row that LoadSMSServer adds first, which means no provider is
            ' selected.
            C1CCellProvider.SelectedIndex = 0
            C1DEndDate.Clear()
            ChkLineHaul.Checked = False
            ChkLocHaul.Checked = False
            ChkOwnerOp.Checked = False
            ChkInActive.Checked = False
        Else
            ' The lookup key has to match the indexed format: trimmed, uppercase and padded to 20
            ' characters by FillInSpace. A 4-character code therefore gains 16 characters of
            ' padding before the search.
            cDriverId = cDriverId.ToString().Trim().ToUpper()
            If cDriverId.ToString().Length < 20 Then
                cDriverId = SysFunc.FillInSpace(cDriverId.ToString(), 20)
            End If

            ' Searches the DRIVER_ID index using the "ID:" prefix and the key passed through
            ' PrepareStr. Only a successful Find fills the controls and applies the view or edit
            ' rules below.
            If SysVar.TDriverTable.Find("ID:" + SysFunc.PrepareStr(cDriverId.ToString()), "DRIVER_ID", False, False) Then
                txtID.Text = DBFOpen.GetStrData(SysVar.TDriverTable, "ID").ToString().Trim()
                txtCompany.Text = DBFOpen.GetStrData(SysVar.TDriverTable, "Company").ToString().Trim()
                txtAddr1.Text = DBFOpen.GetStrData(SysVar.TDriverTable, "Addr1").ToString().Trim()
                txtAddr2.Text = DBFOpen.GetStrData(SysVar.TDriverTable, "Addr2").ToString().Trim()
                txtCity.Text = DBFOpen.GetStrData(SysVar.TDriverTable, "City").ToString().Trim()
                txtProvince.Text = DBFOpen.GetStrData(SysVar.TDriverTable, "Province").ToString().Trim()
                txtPostalCode.Text = DBFOpen.GetStrData(SysVar.TDriverTable, "PostalCode").ToString().Trim()
                txtCountry.Text = DBFOpen.GetStrData(SysVar.TDriverTable, "Country").ToString().Trim()
                TxtLastName.Text = DBFOpen.GetStrData(SysVar.TDriverTable, "LastName").ToString().Trim()
                txtFirstName.Text = DBFOpen.GetStrData(SysVar.TDriverTable, "FirstName").ToString().Trim()
                TdbSINNo.Value = DBFOpen.GetStrData(SysVar.TDriverTable, "Sinno").ToString().Trim()
                TdbCellNum.Value = DBFOpen.GetStrData(SysVar.TDriverTable, "CellNum").ToString().Trim()
                TdbPhone.Value = DBFOpen.GetStrData(SysVar.TDriverTable, "Phone").ToString().Trim()
                ' Selects the combo row whose text matches the stored provider name. The items are
                ' "Provider;Server" pairs built by LoadSMSServer.
                C1CCellProvider.SelectedIndex = C1CCellProvider.FindString(DBFOpen.GetStrData(SysVar.TDriverTable, "CellProvider").ToString())
                tdbFax.Value = DBFOpen.GetStrData(SysVar.TDriverTable, "Fax").ToString().Trim()
                txtDLNum.Text = DBFOpen.GetStrData(SysVar.TDriverTable, "DlNum").ToString().Trim()
                txtEMail.Text = DBFOpen.GetStrData(SysVar.TDriverTable, "EMail").ToString().Trim()
                ' The clickable e-mail link is shown only when an address exists. Clicking it
                ' opens a mailto handler in llEMail_LinkClicked.
                If DBFOpen.GetStrData(SysVar.TDriverTable, "EMail").ToString().Trim().Length > 0 Then
                    llEMail.Visible = True
                    llEMail.Text = DBFOpen.GetStrData(SysVar.TDriverTable, "EMail").ToString().Trim()
                End If
                TxtDlProv.Text = DBFOpen.GetStrData(SysVar.TDriverTable, "DlProv").ToString().Trim()
                txtWCBNum.Text = DBFOpen.GetStrData(SysVar.TDriverTable, "WcbNum").ToString().Trim()
                txtPortPass.Text = DBFOpen.GetStrData(SysVar.TDriverTable, "PortPass").ToString().Trim()

                C1NHourRate.Value = DBFOpen.GetDoubleData(SysVar.TDriverTable, "HourRate")

                ChkLineHaul.Checked = DBFOpen.GetBooleanData(SysVar.TDriverTable, "LineHaul")
                ChkLocHaul.Checked = DBFOpen.GetBooleanData(SysVar.TDriverTable, "LocHaul")
                ChkOwnerOp.Checked = DBFOpen.GetBooleanData(SysVar.TDriverTable, "OwnerOp")
                ChkInActive.Checked = DBFOpen.GetBooleanData(SysVar.TDriverTable, "InActive")

                ' A null date leaves its picker cleared rather than showing a default date.
                ' btnSave checks ValueIsDbNull to write null back, so empty dates round-trip as
                ' null.
                If SysVar.TDriverTable.Get("DlExpiry").IsNull Then
                    C1DDLExpiry.Clear()
                Else
                    C1DDLExpiry.Value = SysVar.TDriverTable.Get("DlExpiry").Value
                End If

                If SysVar.TDriverTable.Get("NatAbs").IsNull Then
                    C1DNatAbs.Clear()
                Else
                    C1DNatAbs.Value = SysVar.TDriverTable.Get("NatAbs").Value
                End If

                If SysVar.TDriverTable.Get("TDGAbs").IsNull Then
                    C1DTDGAbs.Clear()
                Else
                    C1DTDGAbs.Value = SysVar.TDriverTable.Get("TDGAbs").Value
                End If

                If SysVar.TDriverTable.Get("PubAbs").IsNull Then
                    C1DPubAbs.Clear()
                Else
                    C1DPubAbs.Value = SysVar.TDriverTable.Get("PubAbs").Value
                End If

                If SysVar.TDriverTable.Get("StartDate").IsNull Then
                    C1DStartDate.Clear()
                Else
                    C1DStartDate.Value = SysVar.TDriverTable.Get("StartDate").Value
                End If

                If SysVar.TDriverTable.Get("EndDate").IsNull Then
                    C1DEndDate.Clear()
                Else
                    C1DEndDate.Value = SysVar.TDriverTable.Get("EndDate").Value
                End If

                Dim cFleetLoc As String = ""

                ' The label reads "Last Move on: " followed by the date as a month abbreviation,
                ' two-digit day, comma and four-digit year, then two spaces and CurrLoc. Without
                ' LastMove, the Trim calls remove the leading spaces so only the location shows.
                If SysVar.TDriverTable.Get("LastMove").IsNull = False Then
                    cFleetLoc = "Last Move on: " & VB.Format(SysVar.TDriverTable.Get("LastMove").Value, "MMM dd,yyyy")
                End If
                cFleetLoc = cFleetLoc.ToString().Trim() & "  " & DBFOpen.GetStrData(SysVar.TDriverTable, "CurrLoc").ToString().Trim()
                lblCurrLoc.Text = cFleetLoc.ToString().Trim()
                cFleetLoc = Nothing

                ' View mode disables the input controls and turns Cancel into an Exit button,
                ' placed 45 pixels left of the form's horizontal middle, with its tooltip and the
                ' form caption changed to match.
                If cMode = "VIEW" Then
                    txtID.Enabled = False
                    txtCompany.Enabled = False
                    txtAddr1.Enabled = False
                    txtAddr2.Enabled = False
                    txtCity.Enabled = False
                    txtProvince.Enabled = False
                    txtPostalCode.Enabled = False
                    tdbFax.Enabled = False
                    TdbPhone.Enabled = False
                    TdbCellNum.Enabled = False
                    TxtLastName.Enabled = False
                    txtFirstName.Enabled = False
                    txtCountry.Enabled = False
                    txtEMail.Enabled = False
                    TdbSINNo.Enabled = False
                    txtDLNum.Enabled = False
                    TxtDlProv.Enabled = False
                    txtWCBNum.Enabled = False
                    C1DDLExpiry.Enabled = False
                    txtPortPass.Enabled = False
                    C1DNatAbs.Enabled = False
                    C1DTDGAbs.Enabled = False
                    C1DPubAbs.Enabled = False
                    C1DStartDate.Enabled = False
                    C1NHourRate.Enabled = False
                    C1DEndDate.Enabled = False
                    C1CCellProvider.Enabled = False
                    btnCancel.Text = "E&xit"
                    btnCancel.Left = ((Me.Width / 2) - 45)
                    ToolTip.SetToolTip(btnCancel, "Close and Exit Driver Information Screen")
                    Me.Text = "Driver Information"
                Else
                    ' In edit mode the ID stays locked, because btnSave finds the row again by the
                    ' original cDriverId and not by the text box.
                    txtID.Enabled = False
                    TxtLastName.Focus()
                End If

            End If

        End If

        cTemp = Nothing

    End Sub

    ''' <summary>
    ''' Fills the cell-provider combo with two columns. The first row is blank (20 and 40 spaces) so
    ''' that index 0 means no provider. The remaining rows follow the CELLPROV_CELLPROVIDER index
    ''' order, each written as "provider;smtp", where the semicolon separates the columns.
    ''' </summary>
    Private Sub LoadSMSServer()

        C1CCellProvider.AddItemTitles("Provider;Server")
        SysVar.TCellProvTable.ActiveIndex = "CELLPROV_CELLPROVIDER"

        C1CCellProvider.AddItem(Space(20) & ";" & Space(40))
        SysVar.TCellProvTable.First()
        While Not SysVar.TCellProvTable.EndOfTable
            C1CCellProvider.AddItem(DBFOpen.GetStrData(SysVar.TCellProvTable, "CellProvider").ToString() & ";" & DBFOpen.GetStrData(SysVar.TCellProvTable, "ATSmtp").ToString())
            SysVar.TCellProvTable.Next()
        End While

    End Sub

    ''' <summary>
    ''' Clears the form's state fields and forces a garbage collection when the form closes.
    ''' </summary>
    Private Sub DrvEdit_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        cDriverId = Nothing
        lNewDriver = Nothing
        cMode = Nothing
        lAddErr = Nothing
        System.GC.Collect()

    End Sub

    ''' <summary>
    ''' F8 hides the buttons so they do not appear in the captured image, copies the form's screen
    ''' area into a bitmap, shows it in PrScreen, and then shows the buttons again. Which buttons
    ''' are hidden depends on the mode, because view mode only uses btnCancel.
    ''' </summary>
    Private Sub DrvEdit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If (e.KeyCode = Windows.Forms.Keys.F8) Then

            If cMode = "VIEW" Then
                btnCancel.Visible = False
            Else
                btnSave.Visible = False
                btnCancel.Visible = False
            End If

            Dim bmap As New Bitmap(Me.Width, Me.Height)
            Dim bmSize As New Size(Me.Width, Me.Height)
            Dim g As Graphics = Graphics.FromImage(bmap)

            ' Copies pixels from the screen at the form's position, so anything on top of the form
            ' at that moment is captured as well.
            g.CopyFromScreen(New Point(Me.Left, Me.Top), New Point(0, 0), bmSize)

            Dim frmPreview As New PrScreen(bmap, "Print Driver Information", True)

            frmPreview.Show(Me)
            frmPreview.Dispose()
            g.Dispose()
            bmap.Dispose()
            bmSize = Nothing

            If cMode = "VIEW" Then
                btnCancel.Visible = True
            Else
                btnSave.Visible = True
                btnCancel.Visible = True
            End If

        End If

        ' Enter is marked as handled and replaced by a Tab keystroke, which moves focus to the
        ' next control instead of triggering a default button.
        If (e.KeyCode = Windows.Forms.Keys.Return) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If

    End Sub

    ''' <summary>
    ''' Sets tooltips and uppercase casing, then fills the combo before LoadDrvRec, because loading
    ''' a record selects a combo row by name.
    ''' </summary>
    Private Sub DrvEdit_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        ToolTip.SetToolTip(txtID, "Enter Unique Driver ID")
        ToolTip.SetToolTip(txtCompany, "Enter Driver Employer Name")
        ToolTip.SetToolTip(txtAddr1, "Mailing Address Line 1")
        ToolTip.SetToolTip(txtAddr2, "Mailing Address Line 2")
        ToolTip.SetToolTip(txtCity, "Mailing City")
        ToolTip.SetToolTip(txtProvince, "Mailing Province")
        ToolTip.SetToolTip(txtPostalCode, "Mailing Postal Code")
        ToolTip.SetToolTip(TdbPhone, "Telephone Number")
        ToolTip.SetToolTip(tdbFax, "FAX Number")
        ToolTip.SetToolTip(txtEMail, "E-Mail Address")
        ToolTip.SetToolTip(TxtLastName, "Enter Driver Last Name")
        ToolTip.SetToolTip(txtFirstName, "Enter Driver First Name")
        ToolTip.SetToolTip(TdbSINNo, "Enter Driver Social Insurance Number (SIN)")
        ToolTip.SetToolTip(TdbCellNum, "Enter Cellular Number")
        ToolTip.SetToolTip(txtCountry, "Mailing Address - Country")
        ToolTip.SetToolTip(txtDLNum, "Enter Driver Licence Number")
        ToolTip.SetToolTip(TxtDlProv, "Enter Province Drivers Licence issued in")
        ToolTip.SetToolTip(txtWCBNum, "Enter WCB Number")
        ToolTip.SetToolTip(C1DDLExpiry, "Enter Date Drivers Licence Expires")
        ToolTip.SetToolTip(C1DNatAbs, "Enter Date National Abstract Expires")
        ToolTip.SetToolTip(C1DTDGAbs, "Enter Date Dangerous Goods Abstract Expires")
        ToolTip.SetToolTip(txtPortPass, "Enter Driver Port Pass #")
        ToolTip.SetToolTip(C1DPubAbs, "Enter Date Public Abstract Expires")
        ToolTip.SetToolTip(C1NHourRate, "Enter Amount Charged per hour by Driver")
        ToolTip.SetToolTip(ChkLineHaul, "Check if Line Haul")
        ToolTip.SetToolTip(ChkLocHaul, "Check if Local Haul")
        ToolTip.SetToolTip(ChkOwnerOp, "Check if Owner Operator")
        ToolTip.SetToolTip(ChkInActive, "Check if Inactive Driver")
        ToolTip.SetToolTip(C1CCellProvider, "Select Cell Provider to Send SMS texts from Dispatch")
        ToolTip.SetToolTip(C1DStartDate, "Enter Date Driver Started job")
        ToolTip.SetToolTip(C1DEndDate, "Enter Last Day Driver was on the job")
        ToolTip.SetToolTip(btnSave, "Save Driver Record and Exit")
        ToolTip.SetToolTip(btnCancel, "Close and Exit Driver Edit Screen")

        ' These fields are forced to uppercase as they are typed. The ID also has to match the
        ' uppercased lookup key that the validation and save code build.
        txtID.CharacterCasing = CharacterCasing.Upper
        txtProvince.CharacterCasing = CharacterCasing.Upper
        txtPostalCode.CharacterCasing = CharacterCasing.Upper
        TxtDlProv.CharacterCasing = CharacterCasing.Upper
        txtPortPass.CharacterCasing = CharacterCasing.Upper

        LoadSMSServer()
        LoadDrvRec()

    End Sub

    ''' <summary>
    ''' Runs when focus leaves the ID box. It pads the typed ID the same way as the lookup key and
    ''' rejects it when it is blank or already on file. The local cDriverId hides the field of the
    ''' same name, so the caller's driver code is left unchanged.
    ''' </summary>
    Private Sub txtID_Validating(ByVal sender As Object, _
                                 ByVal e As System.ComponentModel.CancelEventArgs) Handles txtID.Validating

        Dim cDriverId As String

        cDriverId = txtID.Text.ToString().Trim().ToUpper()
        lAddErr = False
        If cDriverId.ToString().Length > 0 Then
            If cDriverId.ToString().Length < 20 Then
                cDriverId = SysFunc.FillInSpace(cDriverId.ToString(), 20)
            End If

            ' A duplicate ID clears the box and sets e.Cancel, so focus stays in the ID box until
            ' a unique value is entered.
            If SysVar.TDriverTable.Find("ID:" + SysFunc.PrepareStr(cDriverId.ToString()), "DRIVER_ID", False, False) = True Then
                lAddErr = True
                MsgBox("Driver ID Already on File. Please Enter a Unique Driver ID!", MsgBoxStyle.Critical, "Driver ID Validation")
                txtID.Text = ""
                e.Cancel = True

            End If
        Else
            ' A blank ID only shows a message and sets lAddErr without cancelling, so focus can
            ' leave, but btnSave will still refuse to save.
            MsgBox("Blank Driver ID. Please Enter a Unique Driver ID!", MsgBoxStyle.Critical, "Driver ID Validation")
            lAddErr = True

        End If

        cDriverId = Nothing

    End Sub

    ''' <summary>
    ''' Saves the record in this order: check lAddErr; insert a new row, or find and lock the
    ''' existing one; write every column from the controls; then post and unlock. Any failed check
    ''' exits before a field is written, and the form stays open.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) Handles btnSave.Click

        If lAddErr = True Then
            MsgBox("Error in Driver ID.  Please Re-Enter Driver ID", MsgBoxStyle.Critical, "Add New Driver Record")
            Exit Sub
        End If

        If lNewDriver = True Then
            ' For a new driver, Insert starts a fresh row, which the Put calls below fill.
            SysVar.TDriverTable.Insert()
        Else
            ' Finds the row again by the normalized driver code, because the table's current row
            ' may have moved since the record was loaded. Both a failed Find and a failed lock
            ' report the record as locked.
            cDriverId = cDriverId.ToString().ToUpper()
            If cDriverId.ToString().Length < 20 Then
                cDriverId = SysFunc.FillInSpace(cDriverId.ToString(), 20)
            End If

            If SysVar.TDriverTable.Find("ID:" + SysFunc.PrepareStr(cDriverId.ToString()), "DRIVER_ID", False, False) = False Then
                MsgBox("Driver Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Driver Record")
                Exit Sub
            Else
                If DBFOpen.LockRecord(SysVar.TDriverTable, "Driver Record") = False Then
                    MsgBox("Driver Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Driver Record")
                    Exit Sub
                End If
            End If
        End If

        ' The ID is stored trimmed and uppercased, the same form that the lookups search for.
        SysVar.TDriverTable.PutString("ID", txtID.Text.ToString().Trim().ToUpper())
        SysVar.TDriverTable.PutString("Company", txtCompany.Text.ToString())
        SysVar.TDriverTable.PutString("Addr1", txtAddr1.Text.ToString())
        SysVar.TDriverTable.PutString("Addr2", txtAddr2.Text.ToString())
        SysVar.TDriverTable.PutString("City", txtCity.Text.ToString())
        SysVar.TDriverTable.PutString("PostalCode", txtPostalCode.Text.ToString())
        SysVar.TDriverTable.PutString("Province", txtProvince.Text.ToString())
        SysVar.TDriverTable.PutString("Phone", TdbPhone.Value.ToString())
        SysVar.TDriverTable.PutString("Fax", tdbFax.Value.ToString())
        SysVar.TDriverTable.PutString("LastName", TxtLastName.Text.ToString())
        SysVar.TDriverTable.PutString("FirstName", txtFirstName.Text.ToString())
        SysVar.TDriverTable.PutString("EMail", txtEMail.Text.ToString())
        SysVar.TDriverTable.PutString("DlNum", txtDLNum.Text.ToString())
        SysVar.TDriverTable.PutString("DlProv", TxtDlProv.Text.ToString())
        SysVar.TDriverTable.PutString("WCBNum", txtWCBNum.Text.ToString())
        SysVar.TDriverTable.PutString("PortPass", txtPortPass.Text.ToString())
        ' Stores the combo's displayed text as the provider name, which LoadDrvRec matches again
        ' when the record is next loaded.
        SysVar.TDriverTable.PutString("CellProvider", C1CCellProvider.Text.ToString())

        SysVar.TDriverTable.PutString("Sinno", TdbSINNo.Value.ToString())
        SysVar.TDriverTable.PutString("CellNum", TdbCellNum.Value.ToString())
        SysVar.TDriverTable.PutString("Country", txtCountry.Text.ToString())
        SysVar.TDriverTable.PutBoolean("LineHaul", ChkLineHaul.Checked)
        SysVar.TDriverTable.PutBoolean("LocHaul", ChkLocHaul.Checked)
        SysVar.TDriverTable.PutBoolean("OwnerOp", ChkOwnerOp.Checked)
        SysVar.TDriverTable.PutBoolean("InActive", ChkInActive.Checked)

        SysVar.TDriverTable.PutDouble("HourRate", C1NHourRate.Value)

        ' A cleared picker writes null instead of a date, which matches the IsNull checks in
        ' LoadDrvRec.
        If C1DDLExpiry.ValueIsDbNull <> True Then
            SysVar.TDriverTable.PutDateTime("DlExpiry", C1DDLExpiry.Value)
        Else
            SysVar.TDriverTable.PutNull("DlExpiry")
        End If

        If C1DNatAbs.ValueIsDbNull <> True Then
            SysVar.TDriverTable.PutDateTime("NatAbs", C1DNatAbs.Value)
        Else
            SysVar.TDriverTable.PutNull("NatAbs")
        End If

        If C1DTDGAbs.ValueIsDbNull <> True Then
            SysVar.TDriverTable.PutDateTime("TDGAbs", C1DTDGAbs.Value)
        Else
            SysVar.TDriverTable.PutNull("TDGAbs")
        End If

        If C1DPubAbs.ValueIsDbNull <> True Then
            SysVar.TDriverTable.PutDateTime("PubAbs", C1DPubAbs.Value)
        Else
            SysVar.TDriverTable.PutNull("PubAbs")
        End If

        If C1DStartDate.ValueIsDbNull <> True Then
            SysVar.TDriverTable.PutDateTime("StartDate", C1DStartDate.Value)
        Else
            SysVar.TDriverTable.PutNull("StartDate")
        End If

        If C1DEndDate.ValueIsDbNull <> True Then
            SysVar.TDriverTable.PutDateTime("EndDate", C1DEndDate.Value)
        Else
            SysVar.TDriverTable.PutNull("EndDate")
        End If

        ' Post commits the row, and then the current row's lock is released by its RowId.
        SysVar.TDriverTable.Post()
        SysVar.TDriverTable.Unlock(SysVar.TDriverTable.CurrentRow.RowId)
        ' The saved ID is returned to the caller through SysVar.iRetVal. Setting DialogResult
        ' closes a form shown as a dialog.
        SysVar.iRetVal = txtID.Text.ToString()
        Me.DialogResult = DialogResult.OK

    End Sub

    ''' <summary>
    ''' Cancel returns an empty string through SysVar.iRetVal together with DialogResult No, so the
    ''' caller can tell that nothing was saved.
    ''' </summary>
    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click

        SysVar.iRetVal = ""
        Me.DialogResult = DialogResult.No

    End Sub

    ''' <summary>
    ''' A non-empty SIN that fails SysFunc.SinCheck is cleared. Focus is not held, so the field is
    ''' simply left empty, and btnSave then stores an empty string.
    ''' </summary>
    Private Sub TdbSINNo_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles TdbSINNo.Validating

        Dim c1Tsin As String = ""

        c1Tsin = TdbSINNo.Value.ToString()

        If c1Tsin.ToString().Trim().Length > 0 Then
            If SysFunc.SinCheck(c1Tsin.ToString()) = False Then TdbSINNo.Value = ""
        End If

        c1Tsin = Nothing

    End Sub

    ''' <summary>
    ''' Opens the default mail handler for the displayed address using a mailto URI.
    ''' </summary>
    Private Sub llEMail_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llEMail.LinkClicked

        Dim cAddress As String = ""

        cAddress = llEMail.Text.ToString().Trim()
        Process.Start("mailto:" + cAddress.ToString())
        cAddress = Nothing

    End Sub
End Class
