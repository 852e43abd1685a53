'/--------------------------------------------------------------------------------------------/
' Description     : This Program Acts In CONNECTION WITH Designer of Driver/Owner Payment Detail
'                 : System 
' Program Name    : PrCheqDet.vb
' Date            : 06/May/2009
' Modification Log: 
' DD/MMM/YYYY   By      Reason(s)                               Ref ID
'/--------------------------------------------------------------------------------------------/
#Region " Namespace List "
Imports VistaDB
Imports VistaDB.Provider
Imports System.IO
Imports Microsoft.VisualBasic.FileIO
Imports System.Data.SqlClient
Imports System.ComponentModel
#End Region
''' <summary>
''' Form for looking up one driver's or truck owner's payment history and opening the detail or
''' print form for a payment chosen in the grid.
''' </summary>
Public Class PrCheqDet
    Inherits System.Windows.Forms.Form

#Region "-------------------------Local Variables Declaration ----------------------"
    ''' <summary>
    ''' Set by the grid's MouseUp only when the mouse is released over data cells, and read and
    ''' cleared by DoubleClick. A double click on headers or scrollbars therefore opens nothing.
    ''' </summary>
    Private lDClick As Boolean
#End Region 'End of variable declaration

#Region "Help Look And Table Fill During ID Type"
    ''' <summary>
    ''' The lookup form starts from the current ID and hands its choice back through
    ''' SysVar.iStrData. iStrData is reset to a space first, so a value left over from an earlier
    ''' lookup is never copied into txtSchId.
    ''' </summary>
    Private Sub LookUpId()
        SysVar.iStrData = " " : Dim tform As Form

        ' Any combo text other than DRIVER, including an empty one, uses the owner lookup.
        If CmbTo.Text.ToString.Trim = "DRIVER" Then
            tform = New LookDrv(txtSchId.Text.ToString())
            If tform.ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtSchId.Text = SysVar.iStrData.ToString
            End If
            tform.Dispose()
        Else
            tform = New LookTrOwn(txtSchId.Text.ToString())
            If tform.ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtSchId.Text = SysVar.iStrData.ToString
            End If
            tform.Dispose()
        End If
    End Sub
#End Region 'End of procedure

#Region "-----------------------Open Databases---------------------------------------"
    ''' <summary>
    ''' Loads the payment headers for the validated ID into the grid. On an error a Retry/Cancel box
    ''' loops: Retry runs the query again, and Cancel leaves the grid and button states as they
    ''' were.
    ''' </summary>
    Private Sub OpenDatabases()
        Dim lOpen As Boolean = True
        Dim chSchId As String
        chSchId = txtSchId.Text.ToString.Trim()
        Dim daDrv As VistaDBDataAdapter
        ' Same FillFieldSpace width of 20 that Validating applies before its table lookup, so
        ' PAIDTO is compared with the same value that was validated.
        chSchId = SysFunc.FillFieldSpace(chSchId.ToString, 20)
        While lOpen
            Try
                Dim drsSp As New DataSet
                daDrv = New VistaDBDataAdapter
                ' DRIVER selects PAIDTYPE 'D' and any other choice selects 'O'. Rows come sorted
                ' by PAYDATE.
                If CmbTo.Text.ToString.Trim.ToUpper = "DRIVER" Then
                    daDrv.SelectCommand = New VistaDBCommand("SELECT * FROM DRPAYHEAD WHERE PAIDTYPE = 'D' AND PAIDTO = @PAIDTO ORDER BY PAYDATE", SysVar.TCon)
                Else
                    daDrv.SelectCommand = New VistaDBCommand("SELECT * FROM DRPAYHEAD WHERE PAIDTYPE = 'O' AND PAIDTO = @PAIDTO ORDER BY PAYDATE", SysVar.TCon)
                End If
                daDrv.SelectCommand.Parameters.AddWithValue("@PAIDTO", chSchId.ToString)
                daDrv.Fill(drsSp, "DRPAYHEAD")
                ' Each call binds a new DataSet, so the grid shows only the rows for the latest
                ' ID.
                DbGDrPay.SetDataBinding(drsSp, "DRPAYHEAD", True)
                ' Reached only after Fill succeeds. BtnSet(False) then enables the buttons and the
                ' grid.
                lOpen = False : daDrv.Dispose() : BtnSet(False)
            Catch myException As Exception
                If MsgBox(myException.Message + " " + myException.StackTrace, MsgBoxStyle.RetryCancel Or MsgBoxStyle.Critical, "Driver/Owner Payment Database Connection - SQL Error") = MsgBoxResult.Cancel Then lOpen = False
            End Try
        End While
        chSchId = Nothing : lOpen = False
    End Sub
#End Region 'End of procedure

#Region "-------------------Enable/Disable Buttons Procedure---------------------- "
    ''' <summary>
    ''' The flag is inverted: True disables the controls and False enables them. Load disables them
    ''' until the first successful query, and the detail and print handlers disable them while their
    ''' modal form is open.
    ''' </summary>
    Private Sub BtnSet(ByVal lSet As Boolean)
        btnPrint.Enabled = Not (lSet)
        btnDetail.Enabled = Not (lSet)
        BtnExit.Enabled = Not (lSet)
        DbGDrPay.Enabled = Not (lSet)
    End Sub
#End Region 'End of definition

#Region "Form Closing Event-Dispose And Open Form Database Closing"
    Private Sub PrCheqDet_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        DbGDrPay.Dispose()
        lDClick = False
        GC.Collect()
    End Sub
#End Region 'End of procedure

#Region "Form Key Down Event-To Handle Key Strokes"
    Private Sub PrCheqDet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter AndAlso Not DbGDrPay.ContainsFocus Then
            e.Handled = True
            ' Outside the grid Enter acts as Tab; with KeyPreview set, this runs for keys typed in
            ' any other control on the form.
            SendKeys.Send("{Tab}")
        End If
    End Sub
#End Region 'End of procedure

#Region "Form Load Event-Setting Tool Tips And Initial State"
    ''' <summary>
    ''' The buttons start disabled, so nothing can be printed or viewed until an ID has validated
    ''' and its payments have loaded.
    ''' </summary>
    Private Sub PrCheqDet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtSchId, "Enter ID based on Payment to. Press F5 or double click to browse Owner / Driver List.")
        ToolTip.SetToolTip(CmbTo, "Select Payment to from drop down list")
        ToolTip.SetToolTip(btnPrint, "Preview / Print Payment Detail")
        ToolTip.SetToolTip(btnDetail, "List Payment detail")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Driver/Owner Payment Detail Screen")
        lDClick = False : txtSchId.CharacterCasing = CharacterCasing.Upper
        CmbTo.SelectedIndex = 1
        BtnSet(True)
        Cursor.Current = Cursors.Default
    End Sub
#End Region 'End of procedure

#Region "View Detail Button Click Event-Calling Detail Form Based On Header List Selection"
    ''' <summary>
    ''' Bookmark &gt;= 0 means the grid has a current row, and the access check must also pass.
    ''' Column 8 of that row is converted with Val, which reads only leading digits: "123" gives
    ''' 123, and non-numeric text gives 0, which is still passed to ViewPayDet.
    ''' </summary>
    Private Sub btnDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetail.Click
        If DbGDrPay.Bookmark >= 0 Then
            If SysFunc.ScrAccess(7, "W") = True Then
                Dim ltoVal As Long = Val(DbGDrPay(DbGDrPay.Bookmark, 8))
                Dim tform As Form
                BtnSet(True) : tform = New ViewPayDet(ltoVal)
                tform.ShowDialog(Me) : tform.Dispose()
                ltoVal = 0 : BtnSet(False)
            End If
        End If
    End Sub
#End Region 'End of procedure

#Region "Exit Button Click Event-Closing The Form"
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
#End Region 'End of procedure

#Region "-----------------------Procedures for Print Click--------------------------"
    ''' <summary>
    ''' Same guards and row value as btnDetail_Click, but this opens PrDrChqDet. The grid's Enter
    ''' key and a double click on its data cells also come here.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If DbGDrPay.Bookmark >= 0 Then
            If SysFunc.ScrAccess(7, "W") = True Then
                Dim ltoVal As Long = Nothing
                ltoVal = Val(DbGDrPay(DbGDrPay.Bookmark, 8))
                Dim tform As Form
                BtnSet(True) : tform = New PrDrChqDet(ltoVal)
                tform.ShowDialog(Me) : tform.Dispose()
                ltoVal = 0 : BtnSet(False)
            End If
        End If
    End Sub
#End Region 'End of procedure

#Region " Control - Validating, DoubleClick, Keydown And Click Events "


#Region "Double Click Event To Call Help"
    Private Sub txtSchId_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSchId.DoubleClick
        LookUpId()
    End Sub
#End Region 'End of Procedure 

#Region "Key Down Event-For F5 Key To Call Help"
    Private Sub txtSchId_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSchId.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True : LookUpId()
        End If
    End Sub
#End Region 'End of Procedure 

#Region "Validating ID Event-Truck/Driver ID Used Validation"
    ''' <summary>
    ''' Outcomes: an empty ID only clears the name label; an unknown ID shows a message and blanks
    ''' the text box, leaving the grid as it was; a known ID shows the name and reloads the grid
    ''' through OpenDatabases.
    ''' </summary>
    Private Sub txtSchId_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchId.Validating
        Dim chSchId As String
        chSchId = txtSchId.Text.ToString.Trim.Trim()
        lblSchName.ResetText()
        If chSchId.ToString.Length > 0 Then
            ' Padded to width 20 before PrepareStr builds the Find key, matching the padding
            ' OpenDatabases uses for its query parameter.
            chSchId = SysFunc.FillFieldSpace(chSchId.ToString, 20)
            If CmbTo.Text.ToString.Trim = "DRIVER" Then
                If SysVar.TDriverTable.Find("ID:" + SysFunc.PrepareStr(chSchId.ToString), "DRIVER_ID", False, False) = False Then
                    MsgBox("Driver ID Not on File!", MsgBoxStyle.Critical, "Driver ID Validation") : txtSchId.Text = ""
                Else
                    ' Driver names are shown as "LastName, FirstName", each part trimmed. Owners
                    ' show the single Name field.
                    lblSchName.Text = DBFOpen.GetStrData(SysVar.TDriverTable, "LastName").ToString.Trim & ", " & DBFOpen.GetStrData(SysVar.TDriverTable, "FirstName").ToString.Trim
                    OpenDatabases()
                End If
            Else
                If SysVar.TOwnerTable.Find("OWNID:" + SysFunc.PrepareStr(chSchId.ToString), "OWNER_OWNID", False, False) = False Then
                    MsgBox("Truck - Owner ID Not on File!", MsgBoxStyle.Critical, "Truc Owner ID Validation") : txtSchId.Text = ""
                Else
                    lblSchName.Text = DBFOpen.GetStrData(SysVar.TOwnerTable, "Name").ToString.Trim
                    OpenDatabases()
                End If
            End If
        End If 'End of If
        chSchId = Nothing

    End Sub
#End Region 'End of Procedure

#End Region 'End of Region

#Region " Grid - Double Click, Key Down, Mouse Up And Format text Events "

#Region "Double Click Event-to access grid item"
    ''' <summary>
    ''' Acts only when the preceding MouseUp landed on data cells. The flag is cleared after every
    ''' double click, so each print needs a fresh release over the data area.
    ''' </summary>
    Private Sub DbGDrPay_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGDrPay.DoubleClick
        If lDClick Then
            btnPrint_Click(sender, e)
        End If 'End lClick
        lDClick = False
    End Sub
#End Region

#Region "Grid Key Down Event-To Access Grid Item"
    ''' <summary>
    ''' Enter inside the grid prints the current row. The form's KeyDown ignores Enter while the
    ''' grid has focus, so the key is not also turned into a Tab.
    ''' </summary>
    Private Sub DbGDrPay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbGDrPay.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True : btnPrint_Click(sender, e)
        End If
    End Sub
#End Region 'End

#Region "Grid Mouse Up Event-To Access Grid Item"
    Private Sub DbGDrPay_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbGDrPay.MouseUp
        ' Any release outside the data area clears the flag, cancelling a pending double click.
        If DbGDrPay.PointAt(e.X, e.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea Then
            lDClick = True
        Else
            lDClick = False
        End If 'End If
    End Sub
#End Region 'End

#Region "Grid Format Event Override-For Formatting Grid Cells Item"
    ''' <summary>
    ''' Column 0 holds the codes 'D' and 'O', shown as padded words of eight characters. Any other
    ''' value is displayed unchanged, and only the display text changes, not the bound data.
    ''' </summary>
    Private Sub DbGDrPay_FormatText(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FormatTextEventArgs) Handles DbGDrPay.FormatText
        If e.ColIndex = 0 Then
            If e.Value = "D" Then
                e.Value = "DRIVER  "
            End If
            If e.Value = "O" Then
                e.Value = "OWNER   "
            End If
        End If
    End Sub
#End Region 'End of Procedure

#End Region 'End of Region

End Class
