' Shows one customer record for adding, editing or viewing, using the customer and salesman tables
' held in SysVar. The constructor stores the code, the new-record flag and the mode. Load sets
' tooltips and casing, then calls LoadCustRec, which either fills in defaults or finds the record
' by code and copies it into the controls. Validating handlers check entries as focus leaves each
' box, and the code check sets lAddErr, which btnSave_Click reads before writing. Save inserts or
' locks the row, writes every field, posts, unlocks and returns the code in SysVar.iRetVal.
Option Strict Off
Option Explicit On

Public Class CustEdit

    ''' <summary>
    ''' Customer code the form was opened for; LoadCustRec and btnSave_Click both normalize it in
    ''' place before searching, so after load it holds the trimmed, uppercased, filled form rather
    ''' than what the caller passed.
    ''' </summary>
    Private cCustId As String
    ''' <summary>
    ''' True when the form adds a record: load then resets the controls to defaults instead of
    ''' reading the table, and save inserts a row with a fresh Cust_Id instead of locking an
    ''' existing one.
    ''' </summary>
    Private lNewCust As Boolean
    ''' <summary>
    ''' Only the value "VIEW" changes behaviour: it disables the inputs, hides Save, and changes
    ''' which buttons the F8 capture hides and restores. Any other value leaves an existing record
    ''' editable.
    ''' </summary>
    Private cMode As String
    ''' <summary>
    ''' Set by txtCust_Code_Validating when the entered code is blank or already on file, and
    ''' cleared when a later check passes; btnSave_Click refuses to save while it is True.
    ''' </summary>
    Dim lAddErr As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Callers use this to open the form on a given customer; Me.New() runs InitializeComponent
    ''' first so the controls exist. cCode and cM must not be Nothing, because ToString is called on
    ''' both. The stored values are read only later, when the Load event runs LoadCustRec.
    ''' </summary>
    Friend Sub New(ByVal cCode As String, ByVal lNew As Boolean, ByVal cM As String)
        Me.New()
        cCustId = cCode.ToString()
        lNewCust = lNew
        cMode = cM.ToString()
    End Sub

    ''' <summary>
    ''' Opens the salesman lookup, seeded with the current text, from F5 or a double-click on the
    ''' salesman box. SysVar.iStrData carries the chosen id back. It is set to a single space first,
    ''' so an OK leaves either the dialog's value or that space, never an earlier lookup's result.
    ''' The box changes only on OK.
    ''' </summary>
    Private Sub LookSalesMan()
        SysVar.iStrData = " "
        Dim lookSales As LookSalesId
        lookSales = New LookSalesId(txtSalesId.Text.ToString())
        If lookSales.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtSalesId.Text = SysVar.iStrData.ToString()
        End If
        ' ShowDialog does not dispose a dialog when it closes, so it is released here.
        lookSales.Dispose()
    End Sub

    Private Sub LoadCustRec()
        Dim cWorkStr As String = ""
        ' Each load starts with no pending code error.
        lAddErr = False
        ' The mail link stays hidden unless an existing record has a primary e-mail.
        llEMail.Visible = False
        ' All three phone editors get the same mask, whose 14 characters (brackets, space, dash
        ' and ten digits) match MaxLength 14. With SaveLiterals off, the mask's literal characters
        ' are not saved with the value.
        TdbPhone.MaxLength = 14
        TdbPhone.EditMask = "(999) 999-9999"
        TdbPhone.MaskInfo.SaveLiterals = False
        tdbFax.MaxLength = 14
        tdbFax.EditMask = "(999) 999-9999"
        tdbFax.MaskInfo.SaveLiterals = False
        tdbContPhone.MaxLength = 14
        tdbContPhone.EditMask = "(999) 999-9999"
        tdbContPhone.MaskInfo.SaveLiterals = False
        ' Cleared here so that a new record, or one with no salesman or an unknown one, shows no
        ' name.
        LblSalesMan.ResetText()
        ' A new record starts with BC as province, Canada as country, a thank-you invoice comment,
        ' today as the customer-from date, 30 days and the first currency in the list; the other
        ' shown fields are emptied or zeroed.
        If lNewCust = True Then
            Me.txtCust_Code.Text = ""
            Me.txtCompany.Text = ""
            Me.txtAddr1.Text = ""
            Me.txtAddr2.Text = ""
            Me.txtCity.Text = ""
            Me.txtProvince.Text = "BC"
            Me.txtPostalCode.Text = ""
            Me.tdbFax.Clear()
            Me.txtContact.Text = ""
            Me.txtEMail.Text = ""
            Me.txtEmail2.Text = ""
            Me.txtEMail3.Text = ""
            Me.txtCustComment.Text = ""
            Me.txtInvComment.Text = "Thank you for your business!"
            Me.txtCountry.Text = "Canada"
            Me.txtSalesId.Text = ""
            Me.C1DCustFrom.Value = Now.Date
            Me.C1NFSPer.Value = 0
            Me.ChkFuelSurCharge.Checked = False
            Me.ChkPopupMsg.Checked = False
            Me.txtPopupTxt.Text = ""
            Me.tdbContPhone.Clear()
            Me.txtUserComment.Text = ""
            Me.TdbPhone.Clear()
            Me.C1NInvLimit.Value = 0
            Me.C1NHourlyRate.Value = 0
            Me.C1NDays.Value = 30
            Me.C1NDiscount.Value = 0
            CmbCurrency.SelectedIndex = 0
        Else
            ' The key is built as in btnSave_Click and txtCust_Code_Validating: trim, uppercase,
            ' then SysFunc.FillInSpace with 20 when shorter. For example " ab1 " becomes "AB1",
            ' which at length 3 goes through FillInSpace, while a 20-character code is used
            ' unchanged. It is joined to "CUST_CODE:" through SysFunc.PrepareStr and searched on
            ' the CUSTOMER_CUSTCODE index.
            cCustId = cCustId.ToString().Trim().ToUpper()
            If cCustId.ToString().Length < 20 Then
                cCustId = SysFunc.FillInSpace(cCustId.ToString(), 20)
            End If
            ' When the code is not found, none of the fields below are filled, the VIEW step is
            ' skipped so the controls stay enabled, and no message is shown.
            If SysVar.TCustomerTable.Find("CUST_CODE:" & SysFunc.PrepareStr(cCustId.ToString()), "CUSTOMER_CUSTCODE", False, False) = True Then
                Me.txtCust_Code.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Cust_Code").ToString().Trim()
                Me.txtCompany.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString().Trim()
                Me.txtAddr1.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Addr1").ToString().Trim()
                Me.txtAddr2.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Addr2").ToString().Trim()
                Me.txtCity.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "City").ToString().Trim()
                Me.txtProvince.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Province").ToString().Trim()
                Me.txtPostalCode.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "PostalCode").ToString().Trim()
                Me.TdbPhone.Value = DBFOpen.GetStrData(SysVar.TCustomerTable, "Phone").ToString().Trim()
                Me.tdbFax.Value = DBFOpen.GetStrData(SysVar.TCustomerTable, "Fax").ToString().Trim()
                Me.txtContact.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Contact").ToString().Trim()
                Me.txtEMail.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "EMail").ToString().Trim()
                Me.txtEmail2.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "EMail2").ToString().Trim()
                Me.txtEMail3.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "EMail3").ToString().Trim()
                ' The link label mirrors the primary e-mail only when the stored value is
                ' non-empty, which gives llEMail_LinkClicked an address to open.
                If DBFOpen.GetStrData(SysVar.TCustomerTable, "EMail").ToString().Trim().Length > 0 Then
                    Me.llEMail.Visible = True
                    Me.llEMail.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "EMail").ToString().Trim()
                End If
                Me.txtCustComment.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "CustComment").ToString().Trim()
                Me.txtUserComment.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "UserComment").ToString().Trim()
                Me.txtInvComment.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "InvComment").ToString().Trim()
                Me.txtSalesId.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "SalesId").ToString().Trim()
                Me.tdbContPhone.Value = DBFOpen.GetStrData(SysVar.TCustomerTable, "ContPhone").ToString().Trim()
                Me.txtCountry.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Country").ToString().Trim()
                Me.ChkGst.Checked = IIf(DBFOpen.GetBooleanData(SysVar.TCustomerTable, "Gst"), True, False)
                Me.C1NInvLimit.Value = DBFOpen.GetDoubleData(SysVar.TCustomerTable, "InvLimit")
                Me.C1NDiscount.Value = DBFOpen.GetDoubleData(SysVar.TCustomerTable, "Discount")
                Me.C1NHourlyRate.Value = DBFOpen.GetDoubleData(SysVar.TCustomerTable, "HourlyRate")
                Me.C1NFSPer.Value = DBFOpen.GetDoubleData(SysVar.TCustomerTable, "FsPer")
                Me.ChkFuelSurCharge.Checked = DBFOpen.GetBooleanData(SysVar.TCustomerTable, "FuelSurCharge")
                Me.C1NDays.Value = DBFOpen.GetInt64Data(SysVar.TCustomerTable, "Days")
                ' FindStringExact returns -1 when the stored currency is not in the list, and
                ' SelectedIndex -1 leaves nothing selected; save then writes CmbCurrency.Text as
                ' it stands.
                CmbCurrency.SelectedIndex = CmbCurrency.FindStringExact(DBFOpen.GetStrData(SysVar.TCustomerTable, "Currency").ToString().Trim())
                Me.ChkPopupMsg.Checked = DBFOpen.GetBooleanData(SysVar.TCustomerTable, "PopUpMsg")
                Me.txtPopupTxt.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Popuptxt").ToString().Trim()
                ' A null CustFrom clears the date editor rather than showing a date, and
                ' btnSave_Click writes null back while the editor stays empty.
                If SysVar.TCustomerTable.Get("CustFrom").IsNull Then
                    Me.C1DCustFrom.Clear()
                Else
                    Me.C1DCustFrom.Value = SysVar.TCustomerTable.Get("CustFrom").Value
                End If
                'Read Salesman Id from Customer
                cWorkStr = DBFOpen.GetStrData(SysVar.TCustomerTable, "SalesId").ToString().Trim()
                ' The salesman name is shown only when the stored SalesId is non-blank and found.
                ' This key is trimmed and filled to 20 but not uppercased, unlike the one in
                ' txtSalesId_Validating.
                If cWorkStr.ToString().Trim().Length > 0 Then
                    If cWorkStr.ToString().Length < 20 Then
                        cWorkStr = SysFunc.FillInSpace(cWorkStr.ToString(), 20)
                    End If
                    ' Find Salesman record
                    If SysVar.TSalesManTable.Find("SALESID:" & SysFunc.PrepareStr(cWorkStr.ToString()), "SALESMAN_SALESID", False, False) = True Then
                        LblSalesMan.Text = DBFOpen.GetStrData(SysVar.TSalesManTable, "LastName").ToString().Trim() + ", " + DBFOpen.GetStrData(SysVar.TSalesManTable, "FirstName").ToString().Trim()
                    End If
                End If
                ' Check if Customer Information is yo be edited or just view (display) only
                If cMode = "VIEW" Then
                    txtCust_Code.Enabled = False
                    txtCompany.Enabled = False
                    txtAddr1.Enabled = False
                    txtAddr2.Enabled = False
                    txtCity.Enabled = False
                    txtProvince.Enabled = False
                    txtPostalCode.Enabled = False
                    TdbPhone.Enabled = False
                    tdbFax.Enabled = False
                    txtContact.Enabled = False
                    txtEMail.Enabled = False
                    txtEmail2.Enabled = False
                    txtEMail3.Enabled = False
                    txtCustComment.Enabled = False
                    txtUserComment.Enabled = False
                    txtInvComment.Enabled = False
                    txtSalesId.Enabled = False
                    tdbContPhone.Enabled = False
                    txtCountry.Enabled = False
                    txtPopupTxt.Enabled = False
                    Me.C1NInvLimit.Enabled = False
                    Me.C1NDiscount.Enabled = False
                    Me.C1NFSPer.Enabled = False
                    Me.C1NDays.Enabled = False
                    Me.C1NHourlyRate.Enabled = False
                    Me.C1DCustFrom.Enabled = False
                    CmbCurrency.Enabled = False
                    btnSave.Visible = False
                    btnCancel.Text = "E&xit"
                    ' Cancel is moved toward the middle because Save is hidden; on a form 600
                    ' pixels wide it lands at 600 / 2 - 42 = 258.
                    btnCancel.Left = CInt(Me.Width / 2 - 42)
                    ToolTip.SetToolTip(Me.btnCancel, "Close and Exit Customer Information Screen")
                    Me.Text = "Customer Information"
                    Exit Sub
                End If
                ' The code box is disabled in edit mode so the key cannot change, because save
                ' finds the row by cCustId but writes Cust_Code from this box. Since the box
                ' cannot take focus, txtCust_Code_Validating does not run and lAddErr stays False.
                txtCust_Code.Enabled = False
                txtCompany.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets the form's state fields to empty values when the form closes, then forces a garbage
    ''' collection.
    ''' </summary>
    Private Sub CustEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' *************************
        ' * Customer EDIT CLOSING *
        ' *************************
        cMode = Nothing
        lAddErr = False
        cCustId = Nothing
        lNewCust = False
        GC.Collect()
    End Sub

    ''' <summary>
    ''' F8 captures the form's screen area into a bitmap and passes it to PrScreen. The buttons are
    ''' hidden first so they do not appear in the image, then shown again according to the mode,
    ''' because in VIEW mode Save is already hidden.
    ''' </summary>
    Private Sub CustEdit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F8 Then
            If cMode = "VIEW" Then
                btnCancel.Visible = False
            Else
                btnSave.Visible = False
                btnCancel.Visible = False
            End If
            Dim bmp As New Bitmap(Me.Width, Me.Height)
            Dim srcSize As New System.Drawing.Size(Me.Width, Me.Height)
            Dim oGraphics = System.Drawing.Graphics.FromImage(bmp)
            ' CopyFromScreen copies whatever pixels are on screen at the form's top-left corner,
            ' for the form's size, so any window overlapping the form is captured too.
            oGraphics.CopyFromScreen(New Point(Me.Left, Me.Top), New Point(0, 0), srcSize)
            Dim form As PrScreen = New PrScreen(bmp, "Print Customer Screen", True)
            form.Show(Me)
            form.Dispose()
            oGraphics.Dispose()
            bmp.Dispose()
            srcSize = Nothing
            If cMode = "VIEW" Then
                btnCancel.Visible = True
            Else
                btnSave.Visible = True
                btnCancel.Visible = True
            End If
        End If
        ' Enter is swallowed and replaced by a Tab keystroke, so pressing Enter moves to the next
        ' control instead of acting on the current one.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Runs once, after the constructor has stored the code and mode. Tooltips are set before
    ''' LoadCustRec so that its VIEW branch can replace Cancel's tooltip.
    ''' </summary>
    Private Sub CustEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' *********************************
        ' *    Load Tooltip Descriptions  *
        ' *********************************
        ToolTip.SetToolTip(Me.txtCust_Code, "Enter Unique Customer Code")
        ToolTip.SetToolTip(Me.txtCompany, "Company Name")
        ToolTip.SetToolTip(Me.txtAddr1, "Mailing Address Line 1")
        ToolTip.SetToolTip(Me.txtAddr2, "Mailing Address Line 2")
        ToolTip.SetToolTip(Me.txtCity, "Mailing City")
        ToolTip.SetToolTip(Me.txtProvince, "Mailing Province")
        ToolTip.SetToolTip(Me.txtPostalCode, "Mailing Postal Code")
        ToolTip.SetToolTip(Me.TdbPhone, "Telephone Number")
        ToolTip.SetToolTip(Me.tdbFax, "Company FAX Number")
        ToolTip.SetToolTip(Me.txtEmail2, "Company - E-Mail Address 2")
        ToolTip.SetToolTip(Me.txtEMail3, "Company - E-Mail Address 3")
        ToolTip.SetToolTip(Me.txtContact, "Company Contact Name")
        ToolTip.SetToolTip(Me.txtInvComment, "Enter Comments that will be printed on Customer Invoice")
        ToolTip.SetToolTip(Me.txtCustComment, "Enter Comments about / for customer")
        ToolTip.SetToolTip(Me.txtUserComment, "Enter Remarks for Invoicing. Remarks will appear while invoicing")
        ToolTip.SetToolTip(Me.tdbContPhone, "Contact Telephone Number")
        ToolTip.SetToolTip(Me.txtCountry, "Mailing Address - Country")
        ToolTip.SetToolTip(Me.txtSalesId, "Enter Sales Man Id this customer belongs to")
        ToolTip.SetToolTip(Me.ChkGst, "Check if Customer is GST Exempt")
        ToolTip.SetToolTip(Me.C1NInvLimit, "Enter Total Dollar Amount Customer is allowed to have outstanding")
        ToolTip.SetToolTip(Me.C1NDays, "Enter Number of Days from Invoice Date to Invoice Due Date")
        ToolTip.SetToolTip(Me.C1NDiscount, "Enter Discount Percent to be taken off each Invoice")
        ToolTip.SetToolTip(Me.C1NHourlyRate, "Enter Default Hourly Rate for Invoicing")
        ToolTip.SetToolTip(Me.C1DCustFrom, "Enter Customer As of Date")
        ToolTip.SetToolTip(Me.C1NFSPer, "Enter Fuel Surcharge %")
        ToolTip.SetToolTip(Me.ChkFuelSurCharge, "Check if Fuel Surcharge is to be applied on customer invoices")
        ToolTip.SetToolTip(Me.CmbCurrency, "Select Customer Default Currency for Billings (Invoicing)")
        ToolTip.SetToolTip(Me.ChkPopupMsg, "Check - System will popup message every time Customer is selected on Jobs or Invoice")
        ToolTip.SetToolTip(Me.txtPopupTxt, "Pop-Up Message to Display")
        ToolTip.SetToolTip(Me.btnSave, "Save Company Record and Exit")
        ToolTip.SetToolTip(Me.btnCancel, "Close and Exit Company Edit Screen")
        ' CharacterCasing converts text as it is typed, so code, province, postal code and
        ' salesman id boxes hold uppercase and the e-mail boxes lowercase.
        Me.txtCust_Code.CharacterCasing = CharacterCasing.Upper
        Me.txtProvince.CharacterCasing = CharacterCasing.Upper
        Me.txtPostalCode.CharacterCasing = CharacterCasing.Upper
        Me.txtSalesId.CharacterCasing = CharacterCasing.Upper
        Me.txtEMail.CharacterCasing = CharacterCasing.Lower
        Me.txtEmail2.CharacterCasing = CharacterCasing.Lower
        Me.txtEMail3.CharacterCasing = CharacterCasing.Lower
        'Execute Load Customer Record Sub
        LoadCustRec()
    End Sub

    ''' <summary>
    ''' Fires when focus leaves the code box, which can happen only for a new record because edit
    ''' and view modes disable it. A blank code or one already in the table sets lAddErr and shows a
    ''' message. A duplicate also clears the box and cancels, keeping focus there; a blank code lets
    ''' focus move on and relies on the flag to block save.
    ''' </summary>
    Private Sub txtCust_Code_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCust_Code.Validating
        Dim cText As String = txtCust_Code.Text.ToString().Trim().ToUpper()
        lAddErr = False
        ' Check if Customer Id = "" or exists on file
        If cText.ToString().Length > 0 Then
            If cText.ToString().Length < 20 Then
                cText = SysFunc.FillInSpace(cText.ToString(), 20)
            End If
            If SysVar.TCustomerTable.Find("CUST_CODE:" & SysFunc.PrepareStr(cText.ToString()), "CUSTOMER_CUSTCODE", False, False) = True Then
                lAddErr = True
                MsgBox("Customer Code Already on File. Please Enter a Unique Customer Code!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Customer Code Validation")
                txtCust_Code.Text = ""
                e.Cancel = True
            End If
        Else
            MsgBox("Blank Customer Code. Please Enter a Unique Customer Code!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Customer Code Validation")
            lAddErr = True
        End If
        cText = Nothing
    End Sub

    ''' <summary>
    ''' Stops at once while lAddErr is set. A new record gets its Cust_Id from SysFunc.ReturnCustID
    ''' on an inserted row. An existing record is found again by its normalized code and locked; a
    ''' failed find or a failed lock shows the same locked message and returns before any field is
    ''' written.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim lRecId As Int64 = 0
        If lAddErr = True Then
            MsgBox("Error in Code.  Please Re-Enter Code", MsgBoxStyle.Critical, "Add Customer Record")
            Exit Sub
        End If
        If lNewCust = True Then     ' Add record, generate record Id
            lRecId = SysFunc.ReturnCustID()
            SysVar.TCustomerTable.Insert()
            SysVar.TCustomerTable.PutInt64("Cust_Id", lRecId)
        Else
            cCustId = cCustId.ToString().Trim().ToUpper()
            If cCustId.ToString().Length < 20 Then
                cCustId = SysFunc.FillInSpace(cCustId.ToString(), 20)
            End If
            If SysVar.TCustomerTable.Find("CUST_CODE:" & SysFunc.PrepareStr(cCustId.ToString()), "CUSTOMER_CUSTCODE", False, False) = True Then
                If DBFOpen.LockRecord(SysVar.TCustomerTable, "Customer Record") = False Then
                    MsgBox("Customer Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Save Changes to Customer Record")
                    Exit Sub
                End If
            Else
                MsgBox("Customer Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Save Changes to Customer Record")
                Exit Sub
            End If
        End If
        ' Only the code is trimmed and uppercased on the way out; the other text fields are
        ' written exactly as they appear in the controls.
        SysVar.TCustomerTable.PutString("Cust_Code", Me.txtCust_Code.Text.ToString().Trim().ToUpper())
        SysVar.TCustomerTable.PutString("Company", Me.txtCompany.Text.ToString())
        SysVar.TCustomerTable.PutString("Addr1", Me.txtAddr1.Text.ToString())
        SysVar.TCustomerTable.PutString("Addr2", Me.txtAddr2.Text.ToString())
        SysVar.TCustomerTable.PutString("City", Me.txtCity.Text.ToString())
        SysVar.TCustomerTable.PutString("PostalCode", Me.txtPostalCode.Text.ToString())
        SysVar.TCustomerTable.PutString("Province", Me.txtProvince.Text.ToString())
        SysVar.TCustomerTable.PutString("Phone", Me.TdbPhone.Value.ToString())
        SysVar.TCustomerTable.PutString("Fax", Me.tdbFax.Value.ToString())
        SysVar.TCustomerTable.PutString("Contact", Me.txtContact.Text.ToString())
        SysVar.TCustomerTable.PutString("EMail", Me.txtEMail.Text.ToString())
        SysVar.TCustomerTable.PutString("EMail2", Me.txtEmail2.Text.ToString())
        SysVar.TCustomerTable.PutString("EMail3", Me.txtEMail3.Text.ToString())
        SysVar.TCustomerTable.PutString("InvComment", Me.txtInvComment.Text.ToString())
        SysVar.TCustomerTable.PutString("CustComment", Me.txtCustComment.Text.ToString())
        SysVar.TCustomerTable.PutString("UserComment", Me.txtUserComment.Text.ToString())
        SysVar.TCustomerTable.PutString("Currency", CmbCurrency.Text.ToString())
        SysVar.TCustomerTable.PutString("SalesId", Me.txtSalesId.Text.ToString())
        SysVar.TCustomerTable.PutString("ContPhone", Me.tdbContPhone.Value.ToString())
        SysVar.TCustomerTable.PutString("Country", Me.txtCountry.Text.ToString())
        SysVar.TCustomerTable.PutBoolean("GST", Me.ChkGst.Checked)
        SysVar.TCustomerTable.PutBoolean("PopUpMsg", Me.ChkPopupMsg.Checked)
        SysVar.TCustomerTable.PutString("PopUpTxt", Me.txtPopupTxt.Text.ToString())
        SysVar.TCustomerTable.PutBoolean("FuelSurCharge", Me.ChkFuelSurCharge.Checked)
        SysVar.TCustomerTable.PutDouble("FSPer", Me.C1NFSPer.Value)
        SysVar.TCustomerTable.PutDouble("InvLimit", Me.C1NInvLimit.Value)
        SysVar.TCustomerTable.PutDouble("Discount", Me.C1NDiscount.Value)
        SysVar.TCustomerTable.PutDouble("HourlyRate", Me.C1NHourlyRate.Value)
        SysVar.TCustomerTable.PutInt64("Days", Me.C1NDays.Value)
        ' An empty date editor reports a DB null value, and that case writes null so a cleared
        ' date stays cleared on the next load.
        If Me.C1DCustFrom.ValueIsDbNull = False Then
            SysVar.TCustomerTable.PutDateTime("CustFrom", Me.C1DCustFrom.Value)
        Else
            SysVar.TCustomerTable.PutNull("CustFrom")
        End If
        ' Post is called before Unlock, so the row is released by its RowId only after its changes
        ' are sent; the insert path unlocks the new row the same way.
        SysVar.TCustomerTable.Post()
        SysVar.TCustomerTable.Unlock(SysVar.TCustomerTable.CurrentRow.RowId)
        ' The caller reads the saved code from SysVar.iRetVal, and Cancel empties it. Setting
        ' DialogResult closes a form shown with ShowDialog, and the caller can tell OK from No.
        SysVar.iRetVal = Me.txtCust_Code.Text.ToString()
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        SysVar.iRetVal = ""
        Me.DialogResult = Windows.Forms.DialogResult.No
    End Sub

    ''' <summary>
    ''' Clears the name label first and accepts an empty box without checks. A non-empty id is
    ''' uppercased, trimmed and filled to 20 before the SALESMAN_SALESID search. A match shows
    ''' "LastName, FirstName" in the label; a miss clears the box and cancels so focus stays.
    ''' </summary>
    Private Sub txtSalesId_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSalesId.Validating
        Dim cText As String = txtSalesId.Text.ToString().ToUpper().Trim()
        ' Check if Sales Id on file
        LblSalesMan.ResetText()
        If cText.ToString().Length > 0 Then
            If cText.ToString().Length < 20 Then
                cText = SysFunc.FillInSpace(cText.ToString(), 20)
            End If
            ' Find Salesman record
            If SysVar.TSalesManTable.Find("SALESID:" & SysFunc.PrepareStr(cText.ToString()), "SALESMAN_SALESID", False, False) = True Then
                LblSalesMan.Text = DBFOpen.GetStrData(SysVar.TSalesManTable, "LastName").ToString().Trim() + ", " + DBFOpen.GetStrData(SysVar.TSalesManTable, "FirstName").ToString().Trim()
            Else
                MsgBox("Salesman ID NOT on File.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Salesman ID Validation")
                txtSalesId.Text = ""
                e.Cancel = True
            End If
        End If
        cText = Nothing
    End Sub

    Private Sub txtSalesId_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSalesId.KeyDown
        ' Handled stops F5 from reaching the text box once the lookup has been opened.
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookSalesMan()
        End If
    End Sub

    Private Sub txtSalesId_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSalesId.DoubleClick
        LookSalesMan()
    End Sub

    ''' <summary>
    ''' Each time focus leaves the checkbox while it is checked, the surcharge percent is replaced
    ''' by SysFunc.GetFuelSurCharge, overwriting a percent typed earlier; unchecking leaves the
    ''' percent as it was.
    ''' </summary>
    Private Sub ChkFuelSurCharge_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ChkFuelSurCharge.Validating
        If ChkFuelSurCharge.Checked = True Then
            Me.C1NFSPer.Value = SysFunc.GetFuelSurCharge()
        End If
    End Sub

    ''' <summary>
    ''' When focus leaves the company phone, its value is copied to the contact phone only if the
    ''' contact phone is blank. A filled company phone with an empty contact gives both the same
    ''' number, while an existing contact number is kept.
    ''' </summary>
    Private Sub TdbPhone_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TdbPhone.Validating
        Dim cWorkStr As String = ""
        Dim cCompPhone As String = ""
        cWorkStr = Me.tdbContPhone.Value.ToString()
        cCompPhone = Me.TdbPhone.Value.ToString()
        If cCompPhone.ToString().Trim().Length > 0 And cWorkStr.ToString().Trim().Length = 0 Then
            Me.tdbContPhone.Value = cCompPhone.ToString()
        End If
        cWorkStr = Nothing
        cCompPhone = Nothing
    End Sub

    ''' <summary>
    ''' Opens the system handler for a mailto address built from the label text. LoadCustRec set
    ''' that text from the stored primary e-mail, and it does not follow later edits to the e-mail
    ''' box.
    ''' </summary>
    Private Sub llEMail_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llEMail.LinkClicked
        Dim cWork As String = llEMail.Text.ToString().Trim
        Process.Start("mailto:" + cWork.ToString())
        cWork = Nothing
    End Sub

    ''' <summary>
    ''' An empty address is allowed; anything else must pass SysFunc.ValidateEmail, or a message is
    ''' shown and focus stays in the box.
    ''' </summary>
    Private Sub txtEMail_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtEMail.Validating
        Dim cCity As String = Me.txtEMail.Text.ToString().Trim()
        If (cCity.ToString().Length > 0) Then
            If Not SysFunc.ValidateEmail(cCity.ToString()) Then
                MsgBox("Please enter a valid e-mail address!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "E-Mail address Validation")
                e.Cancel = True
            End If
        End If
        cCity = Nothing
    End Sub

    ''' <summary>
    ''' Applies the same rule as the primary address box to the second address.
    ''' </summary>
    Private Sub txtEmail2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtEmail2.Validating
        Dim cCity As String = Me.txtEmail2.Text.ToString().Trim()
        If (cCity.ToString().Length > 0) Then
            If Not SysFunc.ValidateEmail(cCity.ToString()) Then
                MsgBox("Please enter a valid e-mail address!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "E-Mail address Validation")
                e.Cancel = True
            End If
        End If
        cCity = Nothing
    End Sub

    ''' <summary>
    ''' Applies the same rule as the primary address box to the third address.
    ''' </summary>
    Private Sub txtEMail3_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtEMail3.Validating
        Dim cCity As String = Me.txtEMail3.Text.ToString().Trim()
        If (cCity.ToString().Length > 0) Then
            If Not SysFunc.ValidateEmail(cCity.ToString()) Then
                MsgBox("Please enter a valid e-mail address!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "E-Mail address Validation")
                e.Cancel = True
            End If
        End If
        cCity = Nothing
    End Sub
End Class
