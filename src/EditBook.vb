''' <summary>
''' A Windows Forms dialog for creating, editing or viewing one booking record in the shared booking
''' table, and for generating the container job rows that belong to it. The constructor stores the
''' booking key, a new-record flag and a mode; the Load handler calls LoadCustRec, which either
''' clears the form or fills it from the found record. Field Validating handlers check codes against
''' the customer, terminal and address tables and fill name labels. Save writes every control back,
''' posts and unlocks the row, and can then call AddContainerstoBooking, which counts existing job
''' rows with RetTotContainers and inserts the missing ones through UpdateContRec. Lookup dialogs
''' return their choice through SysVar.iStrData, and all tables are shared SysVar objects whose
''' current-row position changes with each Find.
''' </summary>
Public Class EditBook
    ''' <summary>
    ''' Booking number passed in by the caller; it is uppercased and padded to 20 characters before
    ''' each key lookup.
    ''' </summary>
    Private cBook As String
    ''' <summary>
    ''' True when the form adds a new booking: LoadCustRec clears the controls and Save calls Insert
    ''' instead of finding and locking an existing row.
    ''' </summary>
    Private lNewBook As Boolean
    ''' <summary>
    ''' The value "VIEW" makes the form read-only; any other value allows editing of an existing
    ''' booking.
    ''' </summary>
    Private cMode As String
    ''' <summary>
    ''' Set by txtBooking_Validating when the typed booking number is blank or already on file; Save
    ''' refuses to run while it is True.
    ''' </summary>
    Private lAddErr As Boolean
    ''' <summary>
    ''' Chooses the AddContainerstoBooking loop step: True creates one job row per two containers,
    ''' False one row per container.
    ''' </summary>
    Private lTwo As Boolean
    ''' <summary>
    ''' Container counts as loaded from the record (0 for a new booking); TotalContNumbers restores
    ''' them when an entered count is rejected.
    ''' </summary>
    Private nOldCont1 As Long
    Private nOldCont2 As Long
    ''' <summary>
    ''' Only stores the arguments; the controls are filled later by LoadCustRec from the Load
    ''' handler, so the values must be set before the form is shown.
    ''' </summary>
    Public Sub New(ByVal cB As String, ByVal lNew As Boolean, ByVal cM As String)

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        cBook = cB.ToString
        lNewBook = lNew
        cMode = cM.ToString
    End Sub
    ''' <summary>
    ''' Opens the customer lookup seeded with the current code; on OK the selected code comes back
    ''' through the shared SysVar.iStrData, which is reset to a blank first.
    ''' </summary>
    Private Sub LookCustCode()
        SysVar.iStrData = " "
        Dim LookCust1 As New LookCust(txtCust_Code.Text.ToString)
        If LookCust1.ShowDialog = DialogResult.OK Then
            txtCust_Code.Text = SysVar.iStrData.ToString
        End If
        LookCust1.Dispose()
    End Sub

    ''' <summary>
    ''' Same customer lookup as LookCustCode, but the selection lands in the shipper field, since
    ''' shippers are kept as customer codes.
    ''' </summary>
    Private Sub LookShipperID()
        SysVar.iStrData = " "
        Dim LookCust1 As New LookCust(txtShipperId.Text.ToString)
        If LookCust1.ShowDialog = DialogResult.OK Then
            txtShipperId.Text = SysVar.iStrData.ToString
        End If
        LookCust1.Dispose()
    End Sub
    ''' <summary>
    ''' Terminal lookup for the loading dock; the chosen terminal code is returned through
    ''' SysVar.iStrData.
    ''' </summary>
    Private Sub LookTerminal()
        SysVar.iStrData = " "
        Dim LookTerm1 As New LookTerm(txtDockCode.Text.ToString)
        If LookTerm1.ShowDialog = DialogResult.OK Then
            txtDockCode.Text = SysVar.iStrData.ToString
        End If
        LookTerm1.Dispose()
    End Sub
    ''' <summary>
    ''' Terminal lookup for the pickup dock; picking a code here does not copy the address until
    ''' txtPickDock_Validating runs.
    ''' </summary>
    Private Sub LookPickDock()
        SysVar.iStrData = " "
        Dim LookTerm1 As New LookTerm(txtPickDock.Text.ToString)
        If LookTerm1.ShowDialog = DialogResult.OK Then
            txtPickDock.Text = SysVar.iStrData.ToString
        End If
        LookTerm1.Dispose()
    End Sub
    ''' <summary>
    ''' The address lookup returns a numeric record id in SysVar.iStrData, not a name, so the text
    ''' goes through Val and CLng: "12" becomes 12, and non-numeric text becomes 0, which
    ''' UpdateDropPickName ignores.
    ''' </summary>
    Private Sub LookPickFrom()
        SysVar.iStrData = " "
        Dim LookLD1 As New LookLD(txtPickFrom.Text.ToString.ToUpper)
        If LookLD1.ShowDialog = DialogResult.OK Then
            UpdateDropPickName(CLng(Val(SysVar.iStrData.ToString)))
        End If
        LookLD1.Dispose()
    End Sub
    ''' <summary>
    ''' Fills the five pickup fields from the address-book row whose id is nId; ids of zero or
    ''' below, and ids not found, leave the fields as they are.
    ''' </summary>
    Private Sub UpdateDropPickName(ByVal nId As Long)
        If nId > 0 Then
            ' Find takes a key expression and an index name, returns True when a row matches, and
            ' leaves the table positioned on that row for the GetStrData reads below.
            If SysVar.TAddrTable.Find("LDID:" & nId, "ADDR_LDID") Then
                txtPickFrom.Text = DBFOpen.GetStrData(SysVar.TAddrTable, "Name").ToString.Trim
                txtPickAddr.Text = DBFOpen.GetStrData(SysVar.TAddrTable, "Address").ToString.Trim
                txtPickCity.Text = DBFOpen.GetStrData(SysVar.TAddrTable, "City").ToString.Trim
                txtPickProv.Text = DBFOpen.GetStrData(SysVar.TAddrTable, "Province").ToString.Trim
                txtPickPostal.Text = DBFOpen.GetStrData(SysVar.TAddrTable, "PostalCode").ToString.Trim
            End If
        End If
    End Sub
    ''' <summary>
    ''' Resets the error flag, name labels and fallback counts, then either prepares a blank new
    ''' booking or loads the existing one and applies the mode's enabled and disabled controls.
    ''' </summary>
    Private Sub LoadCustRec()
        lAddErr = False
        lblCustName.ResetText()
        lblDockCode.ResetText()
        lblShipper.ResetText()
        nOldCont1 = 0
        nOldCont2 = 0
        ' New booking: every field is cleared, the pickup province defaults to the client's own
        ' province, all dates to today, all counts to zero and both size lists to their first
        ' entry.
        If lNewBook = True Then

            txtCust_Code.Clear()
            txtComments.Clear()
            txtCustPO.Clear()
            txtDestination.Clear()
            txtDockCode.Clear()
            txtPickDock.Clear()
            txtOrderNumber.Clear()
            txtReference.Clear()
            txtShipperId.Clear()
            txtShipperRef.Clear()
            txtStuffing.Clear()
            txtVesselName.Clear()
            txtShippingLine.Clear()
            txtShipMentID.Clear()
            txtVoyage.Clear()
            txtPickFrom.Text = ""
            txtPickAddr.Text = ""
            txtPickCity.Text = ""
            txtPickProv.Text = SysFunc.ReturnClientInfo("PROVINCE").ToString
            txtPickPostal.Text = ""
            C1DCutOffDate.Value = Now.Date
            C1DDocCutOff.Value = Now.Date
            C1DEtaDate.Value = Now.Date
            C1DSailDate.Value = Now.Date
            C1DPickupDate.Value = Now.Date
            C1DDropDate.Value = Now.Date

            C1NContainers1.Value = 0
            C1NContainers2.Value = 0
            C1NContainersLoaded.Value = 0
            C1NTotalContainers.Value = 0
            CmbContSize1.SelectedIndex = 0
            CmbContSize2.SelectedIndex = 0
            ChkHourly.Checked = False
            ChkPayHourly.Checked = False
            ' Loaded and total counts are never typed: the total is computed by TotalContNumbers
            ' and the loaded count is only displayed.
            C1NContainersLoaded.Enabled = False
            C1NTotalContainers.Enabled = False

        Else
            ' The key is normalised exactly as Save and the Validating handlers do it (trim,
            ' uppercase, pad to 20), so "ab12" is searched as "AB12" followed by 16 spaces.
            cBook = cBook.ToString.Trim.ToUpper
            If cBook.ToString.Length < 20 Then cBook = SysFunc.FillInSpace(cBook.ToString, 20)
            ' If the booking is not found nothing below runs: the controls keep their designer
            ' state and no mode settings are applied.
            If SysVar.TBookingTable.Find("BOOKING:" & SysFunc.PrepareStr(cBook.ToString), "BOOKING_BOOKING") = True Then
                txtCust_Code.Text = DBFOpen.GetStrData(SysVar.TBookingTable, "Cust_Code").ToString.Trim
                txtBooking.Text = DBFOpen.GetStrData(SysVar.TBookingTable, "Booking").ToString.Trim
                Me.txtComments.Text = DBFOpen.GetStrData(SysVar.TBookingTable, "Comments").ToString.Trim
                Me.txtCustPO.Text = DBFOpen.GetStrData(SysVar.TBookingTable, "CustPo").ToString.Trim
                Me.txtDestination.Text = DBFOpen.GetStrData(SysVar.TBookingTable, "Destination").ToString.Trim
                Me.txtDockCode.Text = DBFOpen.GetStrData(SysVar.TBookingTable, "DockCode").ToString.Trim
                txtPickDock.Text = DBFOpen.GetStrData(SysVar.TBookingTable, "PickDock").ToString.Trim
                Me.txtOrderNumber.Text = DBFOpen.GetStrData(SysVar.TBookingTable, "OrderNumber").ToString.Trim
                Me.txtReference.Text = DBFOpen.GetStrData(SysVar.TBookingTable, "Reference").ToString.Trim
                Me.txtShipperId.Text = DBFOpen.GetStrData(SysVar.TBookingTable, "ShipperId").ToString.Trim
                Me.txtShipperRef.Text = DBFOpen.GetStrData(SysVar.TBookingTable, "ShipperRef").ToString.Trim
                Me.txtStuffing.Text = DBFOpen.GetStrData(SysVar.TBookingTable, "Stuffing").ToString.Trim
                Me.txtVesselName.Text = DBFOpen.GetStrData(SysVar.TBookingTable, "VesselName").ToString.Trim
                Me.txtVoyage.Text = DBFOpen.GetStrData(SysVar.TBookingTable, "Voyage").ToString.Trim
                Me.txtShippingLine.Text = DBFOpen.GetStrData(SysVar.TBookingTable, "ShippingLine").ToString.Trim
                C1NContainers1.Value = DBFOpen.GetInt64Data(SysVar.TBookingTable, "Containers1")
                C1NContainers2.Value = DBFOpen.GetInt64Data(SysVar.TBookingTable, "Containers2")
                ' The loaded counts are kept separately so a rejected edit in TotalContNumbers can
                ' fall back to them.
                nOldCont1 = DBFOpen.GetInt64Data(SysVar.TBookingTable, "Containers1")
                nOldCont2 = DBFOpen.GetInt64Data(SysVar.TBookingTable, "Containers2")
                C1NTotalContainers.Value = DBFOpen.GetInt64Data(SysVar.TBookingTable, "TotalContainers")
                C1NContainersLoaded.Value = DBFOpen.GetInt64Data(SysVar.TBookingTable, "ContainersLoaded")

                ' FindStringExact returns -1 when the stored size text is not one of the list
                ' entries, which leaves the list with no selection.
                CmbContSize1.SelectedIndex = CmbContSize1.FindStringExact(DBFOpen.GetStrData(SysVar.TBookingTable, "ContSize1").ToString.Trim)
                CmbContSize2.SelectedIndex = CmbContSize2.FindStringExact(DBFOpen.GetStrData(SysVar.TBookingTable, "ContSize2").ToString.Trim)
                txtPickFrom.Text = DBFOpen.GetStrData(SysVar.TBookingTable, "PickFrom").ToString.Trim
                txtPickAddr.Text = DBFOpen.GetStrData(SysVar.TBookingTable, "PickAddr").ToString.Trim
                txtPickCity.Text = DBFOpen.GetStrData(SysVar.TBookingTable, "PickCity").ToString.Trim
                txtPickProv.Text = DBFOpen.GetStrData(SysVar.TBookingTable, "PickProvince").ToString.Trim
                txtPickPostal.Text = DBFOpen.GetStrData(SysVar.TBookingTable, "PickPostal").ToString.Trim
                txtShipMentID.Text = DBFOpen.GetStrData(SysVar.TBookingTable, "ShipMentId").ToString.Trim
                ChkHourly.Checked = DBFOpen.GetBooleanData(SysVar.TBookingTable, "Hourly")
                ChkPayHourly.Checked = DBFOpen.GetBooleanData(SysVar.TBookingTable, "PayHourly")
                ' A null date clears the control rather than showing a default, so Save sees
                ' ValueIsDbNull and writes the null back unchanged.
                If SysVar.TBookingTable.Get("DocCutOff").IsNull = True Then
                    C1DDocCutOff.Clear()
                Else
                    C1DDocCutOff.Value = SysVar.TBookingTable.Get("DocCutOff").Value
                End If
                If SysVar.TBookingTable.Get("EtaDate").IsNull = True Then
                    C1DEtaDate.Clear()
                Else
                    C1DEtaDate.Value = SysVar.TBookingTable.Get("EtaDate").Value
                End If

                If SysVar.TBookingTable.Get("CutOffDate").IsNull = True Then
                    C1DCutOffDate.Clear()
                Else
                    C1DCutOffDate.Value = SysVar.TBookingTable.Get("CutOffDate").Value
                End If
                If SysVar.TBookingTable.Get("SailDate").IsNull = True Then
                    C1DSailDate.Clear()
                Else
                    C1DSailDate.Value = SysVar.TBookingTable.Get("SailDate").Value
                End If
                If SysVar.TBookingTable.Get("PickDate").IsNull = True Then
                    C1DPickupDate.Clear()
                Else
                    C1DPickupDate.Value = SysVar.TBookingTable.Get("PickDate").Value
                End If
                If SysVar.TBookingTable.Get("DropDate").IsNull = True Then
                    C1DDropDate.Clear()
                Else
                    C1DDropDate.Value = SysVar.TBookingTable.Get("DropDate").Value
                End If

                ' The name labels come from helper lookups on the stored codes, as the Validating
                ' handlers would set them, because those handlers have not run yet.
                lblCustName.Text = SysFunc.GetCustomerName(DBFOpen.GetStrData(SysVar.TBookingTable, "Cust_Code").ToString)
                lblShipper.Text = SysFunc.GetCustomerName(DBFOpen.GetStrData(SysVar.TBookingTable, "ShipperId").ToString)
                lblDockCode.Text = SysFunc.GetTerminalName(DBFOpen.GetStrData(SysVar.TBookingTable, "DockCode").ToString)
                ' View mode disables every input, hides Save and turns Cancel into a single Exit
                ' button.
                If cMode = "VIEW" Then
                    txtCust_Code.Enabled = False
                    txtBooking.Enabled = False
                    txtCustPO.Enabled = False
                    txtComments.Enabled = False
                    txtDestination.Enabled = False
                    txtDockCode.Enabled = False
                    txtOrderNumber.Enabled = False
                    txtReference.Enabled = False
                    txtShipperId.Enabled = False
                    txtShipperRef.Enabled = False
                    txtStuffing.Enabled = False
                    txtVesselName.Enabled = False
                    txtVoyage.Enabled = False
                    txtShippingLine.Enabled = False
                    txtPickFrom.Enabled = False
                    txtPickAddr.Enabled = False
                    txtPickCity.Enabled = False
                    txtPickPostal.Enabled = False
                    txtPickProv.Enabled = False
                    txtShipMentID.Enabled = False
                    C1DCutOffDate.Enabled = False
                    C1DDocCutOff.Enabled = False
                    C1DDropDate.Enabled = False
                    C1DEtaDate.Enabled = False
                    C1DPickupDate.Enabled = False
                    C1DSailDate.Enabled = False
                    CmbContSize1.Enabled = False
                    CmbContSize2.Enabled = False
                    txtPickDock.Enabled = False
                    C1NContainers1.Enabled = False
                    C1NContainers2.Enabled = False
                    C1NContainersLoaded.Enabled = False
                    C1NTotalContainers.Enabled = False
                    ChkHourly.Enabled = False
                    ChkPayHourly.Enabled = False
                    btnSave.Visible = False
                    btnCancel.Text = "E&xit"
                    ' Centers the lone Exit button; with a form 600 pixels wide it is placed at
                    ' 258.
                    btnCancel.Left = Me.Width / 2 - 42
                    ToolTip.SetToolTip(btnCancel, "Close and Exit Customer Information Screen")
                    Me.Text = "Customer Information"
                Else
                    ' Edit mode keeps the booking number disabled because it is the record's
                    ' lookup key, and keeps the two computed counts locked as in new mode.
                    C1NContainersLoaded.Enabled = False
                    C1NTotalContainers.Enabled = False
                    txtBooking.Enabled = False
                    txtCust_Code.Focus()
                End If

            End If

        End If

    End Sub
    ''' <summary>
    ''' Resets every field to its starting value when the form closes and then requests a garbage
    ''' collection.
    ''' </summary>
    Private Sub EditBook_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        cMode = Nothing
        lAddErr = False
        cBook = Nothing
        lNewBook = Nothing
        nOldCont1 = 0
        nOldCont2 = 0
        lTwo = False
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Form-level key handling: Enter moves to the next control like Tab, and F8 captures the
    ''' form's screen area and hands the image to the print-screen form.
    ''' </summary>
    Private Sub EditBook_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If

        If e.KeyCode = Keys.F8 Then

            ' Buttons are hidden before the capture so they do not appear in the image; which ones
            ' are hidden depends on the mode, since Save is already hidden in view mode.
            If cMode = "VIEW" Then
                btnCancel.Visible = False
            Else
                btnSave.Visible = False
                btnCancel.Visible = False
            End If
            Dim oImage As New Bitmap(Me.Width, Me.Height)
            Dim oRectangle As New Size(Me.Width, Me.Height)
            Dim oGraphics As Graphics = Graphics.FromImage(oImage)
            ' Copies the screen rectangle at the form's on-screen position and size into the
            ' bitmap, so anything overlapping the form at that moment is captured too.
            oGraphics.CopyFromScreen(New Point(Me.Left, Me.Top), New Point(0, 0), oRectangle)
            Dim PrScreen1 As New PrScreen(oImage, "Print Booking Detail", True)
            PrScreen1.Show(Me)
            PrScreen1.Dispose()
            oGraphics.Dispose()
            oImage.Dispose()
            oRectangle = Nothing


            ' Restores the buttons with the same mode split used when hiding them, so view mode
            ' never shows Save.
            If cMode = "VIEW" Then
                btnCancel.Visible = True
            Else
                btnSave.Visible = True
                btnCancel.Visible = True
            End If


        End If
    End Sub

    ''' <summary>
    ''' Sets the tooltips and forces uppercase typing in the code fields, which matches the
    ''' uppercase keys used by the lookups, then loads the record.
    ''' </summary>
    Private Sub EditBook_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ToolTip.SetToolTip(Me.txtCust_Code, "Enter Customer Code. Press F5 or Double Click to Select from Customer Table")
        ToolTip.SetToolTip(Me.txtBooking, "Enter a Unique Booking Number")
        ToolTip.SetToolTip(Me.txtComments, "Enter Comments for this booking")
        ToolTip.SetToolTip(Me.txtCustPO, "Enter Customer Purchase Order (P.O) Number")
        ToolTip.SetToolTip(Me.txtDestination, "Enter Booking Destination")
        ToolTip.SetToolTip(Me.txtDockCode, "Enter Loading Dock of all Containers from this booking. Press F5 or Double Click to Browse Terminal Codes")
        ToolTip.SetToolTip(Me.txtPickDock, "Enter Pick Up Dock of all Containers from this booking. Press F5 or Double Click to Browse Terminal Codes")
        ToolTip.SetToolTip(Me.txtOrderNumber, "Enter Order Number for this Booking")
        ToolTip.SetToolTip(Me.txtReference, "Enter Customer Reference Number")
        ToolTip.SetToolTip(Me.txtShipperId, "Enter Shipper ID. Press F5 or Double Click to Browse Customer / Shipper list")
        ToolTip.SetToolTip(Me.txtShipperRef, "Enter Shipper Reference")
        ToolTip.SetToolTip(Me.txtStuffing, "Enter Stuffing or loaded at")
        ToolTip.SetToolTip(Me.txtVesselName, "Enter Vessel Name this Booking Containers will be loaded on")
        ToolTip.SetToolTip(Me.txtVoyage, "Enter Vessel Voyage Number")
        ToolTip.SetToolTip(Me.txtShippingLine, "Enter Shipping Line Name")
        ToolTip.SetToolTip(Me.C1NContainers1, "Enter Number of Containers as per the size Selected in Number 1")
        ToolTip.SetToolTip(Me.C1NContainers2, "Enter Number of Containers as per the size Selected in Number 2")
        ToolTip.SetToolTip(Me.C1NTotalContainers, "Total Containers on this Booking")
        ToolTip.SetToolTip(Me.C1NContainersLoaded, "Total Containers Loaded/Moved")
        ToolTip.SetToolTip(Me.CmbContSize1, "Select Container Size on this booking")
        ToolTip.SetToolTip(Me.CmbContSize2, "Select 2nd Container size on this booking")
        ToolTip.SetToolTip(Me.C1DCutOffDate, "Enter Booking Cut-Off-Date")
        ToolTip.SetToolTip(Me.C1DDocCutOff, "Enter Booking Document Cut-Off-Date")
        ToolTip.SetToolTip(Me.C1DEtaDate, "Enter Estimated Date of Arrival. ETA Date")
        ToolTip.SetToolTip(Me.C1DSailDate, "Enter Vessel Sailing Date")
        ToolTip.SetToolTip(Me.txtPickFrom, "Enter Container Pickup Location Name")
        ToolTip.SetToolTip(Me.txtPickAddr, "Enter Container Pickup Location Address")
        ToolTip.SetToolTip(Me.txtPickCity, "Enter Container Pickup Location City")
        ToolTip.SetToolTip(Me.txtPickProv, "Enter Container Pickup Location Province / State")
        ToolTip.SetToolTip(Me.txtPickPostal, "Enter Container Pickup Location - Postal / Zip Code")
        ToolTip.SetToolTip(Me.txtShipMentID, "Enter Shipment Id provided by the Shipper")
        ToolTip.SetToolTip(Me.C1DPickupDate, "Enter Date these Containers will be picked up from source")
        ToolTip.SetToolTip(Me.C1DDropDate, "Enter Date Containers are to be delivered to Port")
        ToolTip.SetToolTip(Me.ChkHourly, "Check - Invoice on hourly basis. Remove check - Invoice by move")
        ToolTip.SetToolTip(Me.ChkPayHourly, "Check - Pay Driver / Owner on hourly basis. Remove check - Pay by move")
        ToolTip.SetToolTip(Me.btnSave, "Save Booking Record and Exit")
        ToolTip.SetToolTip(Me.btnCancel, "Close and Exit Booking Edit Screen")
        Me.txtCust_Code.CharacterCasing = CharacterCasing.Upper
        Me.txtShipperId.CharacterCasing = CharacterCasing.Upper
        Me.txtBooking.CharacterCasing = CharacterCasing.Upper
        Me.txtDockCode.CharacterCasing = CharacterCasing.Upper
        Me.txtPickDock.CharacterCasing = CharacterCasing.Upper

        lTwo = False
        LoadCustRec()

        ' Switches the cursor back to the default once LoadCustRec has finished.
        Windows.Forms.Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Clears the shared return value so the caller gets no booking number, and setting
    ''' DialogResult closes the modal form.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        SysVar.iRetVal = ""
        Me.DialogResult = DialogResult.No

    End Sub

    ''' <summary>
    ''' Writes every control into the booking table, posts and unlocks the row, returns the booking
    ''' number in SysVar.iRetVal, and may create container job rows before closing with OK.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim cB As String
        Dim lEr As Boolean

        ' Blocks saving after txtBooking_Validating has flagged a blank or duplicate booking
        ' number.
        If lAddErr = True Then
            MsgBox("Error in Booking Number.  Please Re-Enter Code", MsgBoxStyle.Critical, "Add Booking Record")
            Exit Sub
        End If

        ' A new booking starts a fresh row; an existing one is found again first because the
        ' shared table's current row may have moved since the form loaded.
        If lNewBook = True Then
            SysVar.TBookingTable.Insert()
        Else
            cBook = cBook.ToString.Trim.ToUpper
            If cBook.ToString.Length < 20 Then cBook = SysFunc.FillInSpace(cBook.ToString, 20)
            lEr = SysVar.TBookingTable.Find("BOOKING:" & SysFunc.PrepareStr(cBook.ToString), "BOOKING_BOOKING")
            If lEr = False Then
                MsgBox("Booking Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Booking Record")
                Exit Sub
            End If
            ' The row must be locked before the Put calls; if the lock fails the method exits and
            ' nothing is written.
            lEr = DBFOpen.LockRecord(SysVar.TBookingTable, "Booking Record")

            If lEr = False Then
                MsgBox("Booking Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Booking Record")
                Exit Sub
            End If

        End If

        ' Codes are trimmed (the customer code is also uppercased) so later padded key lookups
        ' match; free-text fields are stored as typed.
        SysVar.TBookingTable.PutString("Cust_Code", txtCust_Code.Text.ToString.Trim.ToUpper)
        SysVar.TBookingTable.PutString("Comments", txtComments.Text.ToString)
        SysVar.TBookingTable.PutString("Booking", txtBooking.Text.ToString.Trim)
        SysVar.TBookingTable.PutString("CustPo", txtCustPO.Text.ToString)
        SysVar.TBookingTable.PutString("Destination", txtDestination.Text.ToString)
        SysVar.TBookingTable.PutString("DockCode", txtDockCode.Text.ToString.Trim)
        SysVar.TBookingTable.PutString("PickDock", txtPickDock.Text.ToString.Trim)
        SysVar.TBookingTable.PutString("OrderNumber", txtOrderNumber.Text.ToString)
        SysVar.TBookingTable.PutString("Reference", txtReference.Text.ToString)
        SysVar.TBookingTable.PutString("ShipperId", txtShipperId.Text.ToString.Trim)
        SysVar.TBookingTable.PutString("ShipperRef", txtShipperRef.Text.ToString)
        SysVar.TBookingTable.PutString("Stuffing", txtStuffing.Text.ToString)
        SysVar.TBookingTable.PutString("VesselName", txtVesselName.Text.ToString)
        SysVar.TBookingTable.PutString("Voyage", txtVoyage.Text.ToString)
        SysVar.TBookingTable.PutString("ShippingLine", txtShippingLine.Text.ToString)
        SysVar.TBookingTable.PutString("PickFrom", txtPickFrom.Text.ToString.Trim)
        SysVar.TBookingTable.PutString("PickAddr", txtPickAddr.Text.ToString.Trim)
        SysVar.TBookingTable.PutString("PickCity", txtPickCity.Text.ToString.Trim)
        SysVar.TBookingTable.PutString("PickProvince", txtPickProv.Text.ToString.Trim)
        SysVar.TBookingTable.PutString("PickPostal", txtPickPostal.Text.ToString.Trim)
        SysVar.TBookingTable.PutInt64("Containers1", C1NContainers1.Value)
        SysVar.TBookingTable.PutInt64("Containers2", C1NContainers2.Value)
        SysVar.TBookingTable.PutInt64("TotalContainers", C1NTotalContainers.Value)
        SysVar.TBookingTable.PutInt64("ContainersLoaded", C1NContainersLoaded.Value)
        SysVar.TBookingTable.PutString("ContSize1", CmbContSize1.Text.ToString)
        SysVar.TBookingTable.PutString("ContSize2", CmbContSize2.Text.ToString)
        SysVar.TBookingTable.PutString("ShipMentId", txtShipMentID.Text.ToString.Trim)
        SysVar.TBookingTable.PutBoolean("Hourly", ChkHourly.Checked)
        SysVar.TBookingTable.PutBoolean("PayHourly", ChkPayHourly.Checked)
        ' Each date is written only when its control holds a value; an empty control stores null,
        ' the same rule LoadCustRec reads back.
        If C1DPickupDate.ValueIsDbNull = False Then
            SysVar.TBookingTable.PutDateTime("PickDate", C1DPickupDate.Value)
        Else
            SysVar.TBookingTable.PutNull("PickDate")
        End If
        If C1DDropDate.ValueIsDbNull = False Then
            SysVar.TBookingTable.PutDateTime("DropDate", C1DDropDate.Value)
        Else
            SysVar.TBookingTable.PutNull("DropDate")
        End If
        If C1DCutOffDate.ValueIsDbNull = False Then
            SysVar.TBookingTable.PutDateTime("CutOffDate", C1DCutOffDate.Value)
        Else
            SysVar.TBookingTable.PutNull("CutOffDate")
        End If
        If C1DDocCutOff.ValueIsDbNull = False Then
            SysVar.TBookingTable.PutDateTime("DocCutOff", C1DDocCutOff.Value)
        Else
            SysVar.TBookingTable.PutNull("DocCutOff")
        End If
        If C1DEtaDate.ValueIsDbNull = False Then
            SysVar.TBookingTable.PutDateTime("EtaDate", C1DEtaDate.Value)
        Else
            SysVar.TBookingTable.PutNull("EtaDate")
        End If
        If C1DSailDate.ValueIsDbNull = False Then
            SysVar.TBookingTable.PutDateTime("SailDate", C1DSailDate.Value)
        Else
            SysVar.TBookingTable.PutNull("SailDate")
        End If
        ' Post commits the row and Unlock releases the lock by row id; this happens before the
        ' container prompt, so the booking is saved whether or not slots are added.
        SysVar.TBookingTable.Post()
        SysVar.TBookingTable.Unlock(SysVar.TBookingTable.CurrentRow.RowId)
        ' The caller reads the saved booking number from this shared variable after the dialog
        ' returns OK.
        SysVar.iRetVal = txtBooking.Text.ToString
        'Create Mode Check
        If lNewBook = True Then
            Dim Msg As Microsoft.VisualBasic.MsgBoxResult
            Msg = MsgBox("Create Container Slots for Dispatching? - (These containers will require your input of actual Container number later on)", MsgBoxStyle.YesNo, "Add Containers to Booking")
            If Msg = MsgBoxResult.Yes Then
                AddContainerstoBooking()
            End If

        Else
            Dim Msg As Microsoft.VisualBasic.MsgBoxResult
            ' For an existing booking the prompt appears only when the stored total differs from
            ' the count of job rows; with a total of 10 and 8 counted the user is asked, and with
            ' 10 and 10 they are not.
            If Not C1NTotalContainers.Value = RetTotContainers() Then
                Msg = MsgBox("Create Container Slots for Dispatching? - (These containers will require your input of actual Container number later on)", MsgBoxStyle.YesNo, "Add Containers to Booking")
                If Msg = MsgBoxResult.Yes Then
                    AddContainerstoBooking()
                End If
            End If
        End If
        Me.DialogResult = DialogResult.OK
    End Sub
    ''' <summary>
    ''' Recomputes the read-only total from the two per-size counts after rejecting negative counts
    ''' and any total below the number already loaded or moved.
    ''' </summary>
    Private Sub TotalContNumbers()
        Dim nTotCont As Integer

        nTotCont = 0

        ' A negative count is replaced by the value loaded with the record, so a new booking falls
        ' back to 0.
        If C1NContainers1.Value < 0 Then
            MsgBox("Error in Number of Containers. Cannot be a negative number", MsgBoxStyle.Critical, "Number of Container Validation")
            C1NContainers1.Value = nOldCont1

        End If
        If C1NContainers2.Value < 0 Then
            MsgBox("Error in Number of Containers. Cannot be a negative number", MsgBoxStyle.Critical, "Number of Container Validation")
            C1NContainers2.Value = nOldCont2

        End If

        nTotCont = C1NContainers1.Value + C1NContainers2.Value

        ' With 6 and 2 entered but 9 already loaded, 8 is below 9, so both counts revert to their
        ' loaded values (for example 5 and 4) and the total becomes 9.
        If C1NContainersLoaded.Value > 0 Then
            If nTotCont < C1NContainersLoaded.Value Then
                MsgBox("Error in Number of Containers. Total Number of Containers Cannot be Less then Containers already Loaded/Moved", MsgBoxStyle.Critical, "Container Total Validation")
                C1NContainers1.Value = nOldCont1
                C1NContainers2.Value = nOldCont2
            End If
        End If

        ' The total control is enabled only for the moment its value is set and is locked again so
        ' the user cannot type into it.
        C1NTotalContainers.Enabled = True
        C1NTotalContainers.Value = C1NContainers1.Value + C1NContainers2.Value
        C1NTotalContainers.Enabled = False

    End Sub
    ''' <summary>
    ''' Both count fields recompute the total when focus leaves them, whichever one changed.
    ''' </summary>
    Private Sub C1NContainers1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1NContainers1.Validating
        TotalContNumbers()
    End Sub

    Private Sub C1NContainers2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1NContainers2.Validating
        TotalContNumbers()
    End Sub

    ''' <summary>
    ''' Flags a blank or already-used booking number through lAddErr; Save checks that flag.
    ''' </summary>
    Private Sub txtBooking_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBooking.Validating

        Dim cBooking As String
        cBooking = txtBooking.Text.ToString.Trim.ToUpper
        lAddErr = False
        If cBooking.ToString.Length > 0 Then
            If cBooking.ToString.Length < 20 Then cBooking = SysFunc.FillInSpace(cBooking.ToString, 20)
            ' A match means the number is taken: the text is cleared and Cancel keeps focus in the
            ' field. This Find also moves the shared booking table's current row.
            If SysVar.TBookingTable.Find("BOOKING:" & SysFunc.PrepareStr(cBooking.ToString), "BOOKING_BOOKING") = True Then
                lAddErr = True
                MsgBox("Booking Number Already on File. Please Enter a Unique Booking Number!", MsgBoxStyle.Critical, "Booking Number Validation")
                txtBooking.Text = ""
                e.Cancel = True
            End If
        Else
            ' A blank number sets the error flag without cancelling, so focus can leave the field
            ' but Save stays blocked until a valid number is entered.
            MsgBox("Blank Booking Number. Please Enter a Unique Booking Number!", MsgBoxStyle.Critical, "Booking Number Validation")
            lAddErr = True
        End If
        cBooking = Nothing

    End Sub

    Private Sub txtCust_Code_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCust_Code.DoubleClick
        LookCustCode()
    End Sub

    Private Sub txtCust_Code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCust_Code.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookCustCode()
        End If
    End Sub

    ''' <summary>
    ''' An empty customer code passes without a check; a code that is not in the customer table is
    ''' cleared and focus is held, otherwise the company name is shown in the label.
    ''' </summary>
    Private Sub txtCust_Code_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCust_Code.Validating
        Dim cCust As String

        cCust = txtCust_Code.Text.ToString.ToUpper.Trim
        lblCustName.ResetText()
        If cCust.ToString.Length > 0 Then
            ' Customer codes are padded to 20 characters to match the index key width.
            If cCust.ToString.Length < 20 Then cCust = SysFunc.FillInSpace(cCust.ToString, 20)
            If SysVar.TCustomerTable.Find("CUST_CODE:" & SysFunc.PrepareStr(cCust.ToString), "CUSTOMER_CUSTCODE") = True Then
                Me.lblCustName.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
            Else
                MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                txtCust_Code.Clear()
                e.Cancel = True

            End If
        End If
        cCust = Nothing

    End Sub


    Private Sub txtDockCode_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDockCode.DoubleClick
        LookTerminal()
    End Sub

    Private Sub txtDockCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDockCode.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookTerminal()
        End If
    End Sub

    ''' <summary>
    ''' Same check as the customer code but against the terminal table, whose dock codes are padded
    ''' to 10 characters.
    ''' </summary>
    Private Sub txtDockCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDockCode.Validating

        Dim cDock As String

        cDock = txtDockCode.Text.ToString.ToUpper.Trim
        lblDockCode.ResetText()
        If cDock.ToString.Length > 0 Then
            If cDock.ToString.Length < 10 Then cDock = SysFunc.FillInSpace(cDock.ToString, 10)
            If SysVar.TTerminalTable.Find("DOCKCODE:" & SysFunc.PrepareStr(cDock.ToString), "TERMINAL_DOCKCODE") = True Then
                Me.lblDockCode.Text = DBFOpen.GetStrData(SysVar.TTerminalTable, "TerminalName").ToString.Trim

            Else
                MsgBox("Terminal (Dock) Code NOT on File.", MsgBoxStyle.Critical, "Terminal (Dock) Code  Validation")
                txtDockCode.Clear()
                e.Cancel = True

            End If
        End If
        cDock = Nothing

    End Sub
    Private Sub txtShipperId_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtShipperId.DoubleClick
        LookShipperID()
    End Sub

    Private Sub txtShipperId_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtShipperId.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookShipperID()
        End If
    End Sub

    ''' <summary>
    ''' The shipper id is checked against the customer table with the same 20-character padding, and
    ''' the company name goes to the shipper label.
    ''' </summary>
    Private Sub txtShipperId_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtShipperId.Validating

        Dim cCust As String

        cCust = txtShipperId.Text.ToString.ToUpper.Trim
        lblShipper.ResetText()
        If cCust.ToString.Length > 0 Then
            If cCust.ToString.Length < 20 Then cCust = SysFunc.FillInSpace(cCust.ToString, 20)
            If SysVar.TCustomerTable.Find("CUST_CODE:" & SysFunc.PrepareStr(cCust.ToString), "CUSTOMER_CUSTCODE") = True Then
                Me.lblShipper.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim

            Else
                MsgBox("Shipper ID (Customer Code) NOT on File.", MsgBoxStyle.Critical, "Shipper ID (Customer Code) Validation")
                txtShipperId.Clear()
                e.Cancel = True

            End If
        End If
        cCust = Nothing
    End Sub
    Private Sub txtPickFrom_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPickFrom.DoubleClick
        LookPickFrom()
    End Sub

    Private Sub txtPickFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPickFrom.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookPickFrom()
        End If
    End Sub

    ''' <summary>
    ''' If the typed name matches an address-book entry, the stored name and address replace what
    ''' was typed; an unmatched name is kept as free text without any error.
    ''' </summary>
    Private Sub txtPickFrom_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPickFrom.Validating

        Dim cFrom As String

        cFrom = txtPickFrom.Text.ToString.Trim.ToUpper
        If cFrom.ToString.Length > 0 Then
            ' Address names are always padded to 50 characters to fit the name index.
            cFrom = SysFunc.FillInSpace(cFrom.ToString, 50)
            If SysVar.TAddrTable.Find("NAME:" & SysFunc.PrepareStr(cFrom.ToString), "ADDR_NAME") = True Then
                txtPickFrom.Text = DBFOpen.GetStrData(SysVar.TAddrTable, "Name").ToString.Trim
                txtPickAddr.Text = DBFOpen.GetStrData(SysVar.TAddrTable, "Address").ToString.Trim
                txtPickCity.Text = DBFOpen.GetStrData(SysVar.TAddrTable, "City").ToString.Trim
                txtPickPostal.Text = DBFOpen.GetStrData(SysVar.TAddrTable, "PostalCode").ToString.Trim
                txtPickProv.Text = DBFOpen.GetStrData(SysVar.TAddrTable, "Province").ToString.Trim
            End If
        End If
        cFrom = Nothing

    End Sub
    ''' <summary>
    ''' Counts the container slots already held by this booking's job rows: one per row, plus one
    ''' when its Container2 field is not blank, so 3 rows with one second container give 4.
    ''' </summary>
    Private Function RetTotContainers() As Integer
        ' This local shadows the form's cBook field, so the field is not changed here.
        Dim cBook As String
        Dim nTot As Integer

        nTot = 0
        cBook = txtBooking.Text.ToString.Trim
        If cBook.ToString.Length > 0 Then
            If cBook.ToString.Length < 20 Then cBook = SysFunc.FillInSpace(cBook.ToString, 20)
            ' The table is switched to the booking index so Next walks the rows in booking order
            ' and the loop stops at the first row of another booking.
            SysVar.TJobNoTable.ActiveIndex = "JOBNO_BOOKING"
            If SysVar.TJobNoTable.Find("BOOKING:" & SysFunc.PrepareStr(cBook.ToString), "JOBNO_BOOKING") Then
                ' Both sides are trimmed, so the 20-character padded key matches the stored value;
                ' reaching the end of the table also ends the loop.
                While cBook.ToString.Trim = DBFOpen.GetStrData(SysVar.TJobNoTable, "Booking").ToString.Trim And Not SysVar.TJobNoTable.EndOfTable
                    nTot = nTot + 1
                    If DBFOpen.GetStrData(SysVar.TJobNoTable, "Container2").ToString.Trim.Length > 0 Then
                        nTot = nTot + 1
                    End If

                    SysVar.TJobNoTable.Next()
                End While
            End If
        End If
        cBook = Nothing
        RetTotContainers = nTot
    End Function
    ''' <summary>
    ''' Inserts one job row per missing slot (or per pair of slots) until the existing count from
    ''' RetTotContainers reaches the booking total; each row is filled, posted and unlocked by
    ''' UpdateContRec.
    ''' </summary>
    Private Sub AddContainerstoBooking()

        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim nTot, nTot2 As Integer
        Dim nId As Long
        Dim cJob As String

        lTwo = True
        nTot2 = 0

        nTot2 = RetTotContainers()
        ' Nothing is added when the existing count already equals or exceeds the total, even after
        ' the user answered Yes in Save.
        If nTot2 < C1NTotalContainers.Value Then

            lTwo = True
            ' Two containers per trip is offered only when a second size is chosen and its count
            ' is above zero; answering Yes means one container per trip.
            If CmbContSize2.Text.ToString.Trim.Length = 0 Or C1NContainers2.Value <= 0 Then
                lTwo = False
            ElseIf MsgBox("Click on YES for 1 Container per trip. NO for 2 Containers per trip?", MsgBoxStyle.YesNo, "One or Two Container Option") = MsgBoxResult.Yes Then
                lTwo = False
            End If
            ' Numbering continues after the existing slots. With 2 existing and a total of 7, one
            ' per trip creates rows for 3 through 7 (5 rows); two per trip creates rows at 3, 5
            ' and 7 (3 rows).
            nTot2 = nTot2 + 1
            nTot = C1NTotalContainers.Value
            Do While nTot2 <= nTot
                ' Each row takes the next job number from the shared counter helper; its code is
                ' "J" plus the number, trimmed because Str puts a leading space before positive
                ' numbers (1500 becomes "J1500").
                nId = SysFunc.ReturnNextJobNo

                cJob = Str(nId)
                cJob = "J" & cJob.ToString.Trim

                SysVar.TJobNoTable.Insert()
                SysVar.TJobNoTable.PutString("JobStatus", "OPEN")
                SysVar.TJobNoTable.PutInt64("Id", nId)

                SysVar.TJobNoTable.PutInt64("Invoice", 0)
                SysVar.TJobNoTable.PutString("JobNo", cJob.ToString)
                ' This writes the form's cBook field, which UpdateContRec then overwrites with the
                ' trimmed booking text from the form.
                SysVar.TJobNoTable.PutString("Booking", cBook.ToString.Trim)

                SysVar.TJobNoTable.PutString("Container", " ")

                SysVar.TJobNoTable.PutBoolean("Dispatched", False)

                ' UpdateContRec fills the rest of the row and posts it, so every inserted row is
                ' committed before the next Insert.
                UpdateContRec()

                nTot2 = nTot2 + 1
                ' In two-per-trip mode each row stands for two slots. Rows created here have a
                ' blank Container2, so RetTotContainers counts each as one until a second
                ' container number is entered.
                If lTwo = True Then nTot2 = nTot2 + 1
            Loop

        End If
        ' Clears the form's cBook field, since this method declares no local of that name.
        cBook = Nothing
        cJob = Nothing
        nId = 0
        nTot2 = 0
        nTot = 0
        Windows.Forms.Cursor.Current = Cursors.Default

    End Sub
    ''' <summary>
    ''' Fills the current job row with the booking's customer, pickup address, dock codes, vessel,
    ''' reference, comments, billing flags and dates, then posts and unlocks it; the row must
    ''' already be started with Insert.
    ''' </summary>
    Private Sub UpdateContRec()
        SysVar.TJobNoTable.PutString("Cust_Code", txtCust_Code.Text.ToString.Trim.ToUpper)
        SysVar.TJobNoTable.PutString("PickFrom", txtPickFrom.Text.ToString.Trim)
        SysVar.TJobNoTable.PutString("PickAddr", txtPickAddr.Text.ToString.Trim)
        SysVar.TJobNoTable.PutString("PickCity", txtPickCity.Text.ToString.Trim)
        SysVar.TJobNoTable.PutString("PickProv", txtPickProv.Text.ToString.Trim)
        SysVar.TJobNoTable.PutString("PickPostal", txtPickPostal.Text.ToString.Trim)
        ' Only the first container size is copied, and trip type, load states, currency and amount
        ' get fixed starting values.
        SysVar.TJobNoTable.PutString("Cansize", CmbContSize1.Text.ToString)
        SysVar.TJobNoTable.PutString("TrType", "STANDARD")
        SysVar.TJobNoTable.PutString("PickLoad", "FULL")
        SysVar.TJobNoTable.PutString("DropLoad", "FULL")
        SysVar.TJobNoTable.PutString("SteamShip", txtVesselName.Text.ToString.Trim)
        SysVar.TJobNoTable.PutString("Booking", txtBooking.Text.ToString.Trim)
        SysVar.TJobNoTable.PutString("ReferenceNum", txtReference.Text.ToString.Trim)
        SysVar.TJobNoTable.PutString("Container", " ")
        SysVar.TJobNoTable.PutString("Container2", " ")
        SysVar.TJobNoTable.PutString("ReturnDock", txtDockCode.Text.ToString.Trim)
        SysVar.TJobNoTable.PutString("PickupDock", txtPickDock.Text.ToString.Trim)
        SysVar.TJobNoTable.PutString("Currency", "CDN")
        SysVar.TJobNoTable.PutString("Comments", txtComments.Text.ToString)
        SysVar.TJobNoTable.PutDouble("JobAmt", 0)
        SysVar.TJobNoTable.PutBoolean("Hourly", ChkHourly.Checked)
        SysVar.TJobNoTable.PutBoolean("PayHourly", ChkPayHourly.Checked)
        ' The null-or-date rule matches the booking save: an empty date control stores null on the
        ' job row.
        If C1DCutOffDate.ValueIsDbNull = False Then
            SysVar.TJobNoTable.PutDateTime("CutOffDate", C1DCutOffDate.Value)
        Else
            SysVar.TJobNoTable.PutNull("CutOffDate")
        End If
        If C1DPickupDate.ValueIsDbNull = False Then
            SysVar.TJobNoTable.PutDateTime("PickupDate", C1DPickupDate.Value)
        Else
            SysVar.TJobNoTable.PutNull("PickupDate")
        End If
        If C1DDropDate.ValueIsDbNull = False Then
            SysVar.TJobNoTable.PutDateTime("DropDate", C1DDropDate.Value)
        Else
            SysVar.TJobNoTable.PutNull("DropDate")
        End If
        SysVar.TJobNoTable.Post()
        SysVar.TJobNoTable.Unlock(SysVar.TJobNoTable.CurrentRow.RowId)
    End Sub
    ''' <summary>
    ''' Walks every job row of the booking, locks each one and copies the current customer code and
    ''' cut-off date onto it; rows that cannot be locked are skipped, and the result is True in
    ''' every case.
    ''' </summary>
    Private Function UpdateEditBook() As Boolean
        Dim cBook As String
        cBook = txtBooking.Text.ToString.Trim
        If cBook.ToString.Length > 0 Then
            cBook = SysFunc.FillInSpace(cBook.ToString, 20)
            SysVar.TJobNoTable.ActiveIndex = "JOBNO_BOOKING"
            If SysVar.TJobNoTable.Find("BOOKING:" & SysFunc.PrepareStr(cBook.ToString), "JOBNO_BOOKING") = True Then
                ' The loop ends at the first row whose trimmed booking differs or at the end of
                ' the table, which relies on the booking index set just above.
                Do While DBFOpen.GetStrData(SysVar.TJobNoTable, "Booking").ToString.Trim = cBook.ToString.Trim And Not SysVar.TJobNoTable.EndOfTable = True
                    If DBFOpen.LockRecord(SysVar.TJobNoTable, "Container Update for Booking") Then
                        SysVar.TJobNoTable.PutString("Cust_Code", txtCust_Code.Text.ToString.Trim)
                        If C1DCutOffDate.ValueIsDbNull = False Then
                            SysVar.TJobNoTable.PutDateTime("CutOffDate", C1DCutOffDate.Value)
                        Else
                            SysVar.TJobNoTable.PutNull("CutOffDate")
                        End If
                        SysVar.TJobNoTable.Post()
                        SysVar.TJobNoTable.Unlock(SysVar.TJobNoTable.CurrentRow.RowId)

                    End If
                    SysVar.TJobNoTable.Next()
                Loop
            End If

        End If
        cBook = Nothing

        UpdateEditBook = True
    End Function

    Private Sub txtPickDoc_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPickDock.DoubleClick
        LookPickDock()
    End Sub

    Private Sub txtPickDock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPickDock.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookPickDock()
        End If
    End Sub

    ''' <summary>
    ''' A valid pickup dock offers to copy the terminal's name and address into the pickup fields;
    ''' an unknown dock is cleared and keeps focus, and an empty field is not checked.
    ''' </summary>
    Private Sub txtPickDock_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPickDock.Validating
        Dim cDock As String
        Dim Msg As Microsoft.VisualBasic.MsgBoxResult

        cDock = txtPickDock.Text.ToString.ToUpper.Trim
        If cDock.ToString.Length > 0 Then
            ' Dock codes are padded to 10 characters to match the terminal index, as in
            ' txtDockCode_Validating.
            If cDock.ToString.Length < 10 Then cDock = SysFunc.FillInSpace(cDock.ToString, 10)
            If SysVar.TTerminalTable.Find("DOCKCODE:" & SysFunc.PrepareStr(cDock.ToString), "TERMINAL_DOCKCODE") = True Then
                Msg = MsgBox("Update From Pick Up information from Terminal Pick Up Dock Address?", MsgBoxStyle.YesNo, "Copy pickup Address from Terminal Dock Address")
                If Msg = MsgBoxResult.Yes Then
                    txtPickFrom.Text = DBFOpen.GetStrData(SysVar.TTerminalTable, "TerminalName").ToString.Trim
                    txtPickAddr.Text = DBFOpen.GetStrData(SysVar.TTerminalTable, "Addr1").ToString.Trim
                    txtPickCity.Text = DBFOpen.GetStrData(SysVar.TTerminalTable, "City").ToString.Trim
                    txtPickProv.Text = DBFOpen.GetStrData(SysVar.TTerminalTable, "Province").ToString.Trim
                    txtPickPostal.Text = DBFOpen.GetStrData(SysVar.TTerminalTable, "PostalCode").ToString.Trim
                End If

            Else
                MsgBox("Pick Up Terminal (Dock) Code NOT on File.", MsgBoxStyle.Critical, "Pick Up Terminal (Dock) Code  Validation")
                txtPickDock.Clear()
                e.Cancel = True

            End If
        End If
        cDock = Nothing
    End Sub
End Class
