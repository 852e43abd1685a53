Option Strict Off 
Option Explicit On
Imports VistaDB
Imports VistaDB.Provider
Imports C1.Win.C1TrueDBGrid
Imports System
Imports System.IO
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Data
Imports System.Drawing.Printing
Imports C1.Win.C1FlexGrid
''' <summary>
''' Customer list screen. The grid is read-only; adds and edits go through CustEdit, and deletion
''' works on the table objects directly after checking for linked records.
''' </summary>
Public Class FrmCust
    ''' <summary>
    ''' Set by MouseUp over the grid data area and consumed by the next double-click.
    ''' </summary>
    Private lDClick As Boolean
    ''' <summary>
    ''' Set when a grid column is moved or resized; decides whether closing offers to save the
    ''' layout.
    ''' </summary>
    Private lColChg As Boolean
    Private Sub OpenDatabases(ByVal cSearch As String, ByVal cWhich As String)
        '
        Dim lAns As Boolean
        Dim lUsed As Boolean = False
        Dim cTempSeek As String
        ' CUST_CODE must stay first, since every handler reads the selected code from grid column
        ' 0.
        Dim cSelect1 As String = "CUST_CODE, COMPANY, ADDR1, CITY, PHONE, CONTACT, EMAIL, CUSTFROM"

        lAns = True
        ' lAns is cleared after a successful fill and bind, or when Cancel is chosen; otherwise
        ' an exception shows its message and Retry runs the whole query again.
        Do While lAns
            Dim TADataSet As DataSet = New DataSet ' Do not change DataSet name!!!
            cTempSeek = cSearch.ToString.Trim.ToUpper
            Dim TAdapt As VistaDBDataAdapter = Nothing
            Try
                TAdapt = New VistaDBDataAdapter

                'Build SQL SELECT Statement using Temp Seek variable
                If cTempSeek.ToString.Trim.Length > 0 Then
                    ' The trailing % makes this a prefix match; for example "AB" finds every code
                    ' or name starting with AB. An empty or all-space search skips this branch and
                    ' lists every customer by code.
                    cTempSeek = cTempSeek.ToString.Trim & "%"
                    If cWhich = "CODE" Then
                        TAdapt.SelectCommand = New VistaDBCommand("SELECT " & cSelect1 & " FROM Customer " & "Where CUST_CODE Like @cSearch" & _
                                                                  " ORDER BY CUST_CODE", SysVar.TCon)
                        TAdapt.SelectCommand.Parameters.AddWithValue("@cSearch", cTempSeek.ToString)
                        lUsed = True
                    Else
                        ' Both sides are upper case here, so the name search ignores case; the
                        ' code search compares CUST_CODE as stored against the upper-cased text.
                        TAdapt.SelectCommand = New VistaDBCommand("SELECT " & cSelect1 & " FROM Customer " & "Where Upper(COMPANY) Like @cSearch" & _
                                                                  " ORDER BY COMPANY", SysVar.TCon)
                        TAdapt.SelectCommand.Parameters.AddWithValue("@cSearch", cTempSeek.ToString)
                        lUsed = True
                    End If
                Else
                    TAdapt.SelectCommand = New VistaDBCommand("SELECT " & cSelect1 & " FROM Customer ORDER BY CUST_CODE", SysVar.TCon)
                    lUsed = True
                End If

                'If not specified and therefore does not pass any SQL then reselect everything from the table 
                If lUsed = False Then
                    TAdapt.SelectCommand = New VistaDBCommand("SELECT " & cSelect1 & " FROM Customer ORDER BY CUST_CODE", SysVar.TCon)
                End If

                ' The table name given to Fill must match the DataMember passed to SetDataBinding
                ' on the next line.
                TAdapt.Fill(TADataSet, "CUSTOMER")
                Me.DbGCust.SetDataBinding(TADataSet, "CUSTOMER", True)

                lAns = False ' Exit Do

            Catch ex As Exception
                If MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel, "Customer Database Connection - SQL Error") = MsgBoxResult.Cancel Then
                    lAns = False
                End If
            Finally
                If TAdapt IsNot Nothing Then
                    If TAdapt.SelectCommand IsNot Nothing Then
                        TAdapt.SelectCommand.Dispose()
                    End If
                    TAdapt.Dispose()
                End If
            End Try
        Loop
        'Destroy variable
        lUsed = False
        cTempSeek = Nothing
        lAns = False
        cSelect1 = Nothing
    End Sub

    ''' <summary>
    ''' Only the five command buttons are toggled; the menu and toolbar stay enabled.
    ''' </summary>
    Private Sub BtnSet(ByVal lSet As Boolean)
        'Enable or Disable Command Buttons
        btnEdit.Enabled = lSet
        btnAdd.Enabled = lSet
        btnDel.Enabled = lSet
        btnBrowse.Enabled = lSet
        BtnExit.Enabled = lSet
    End Sub

    Private Sub FrmCust_FormClosing(ByVal sender As Object, _
        ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' lColChg is set only by column moves and resizes. The file name and the "CUSTOMER" key
        ' must match those used by ExistGridLayout and LoadLayout in FrmCust_Load.
        If lColChg Then
            If MsgBox("Grid Layout changed. Save Changes?", MsgBoxStyle.YesNo, "Save Changes To Grid Layout") = MsgBoxResult.Yes Then
                'Save Grid Layout to File 
                DbGCust.SaveLayout(ReturnUserDataPath().ToString() & "CUSTOMER.txt")
                SaveGridLayOut("CUSTOMER")
            End If
        End If
        lDClick = False
        lColChg = False
        ' The grid is disposed here, so nothing that runs after closing may touch DbGCust.
        DbGCust.Dispose()
        GC.Collect()
    End Sub
    Private Sub FrmCust_KeyDown(ByVal sender As Object, _
            ByVal e As KeyEventArgs) Handles MyBase.KeyDown
        ' KeyPreview is on, so Enter moves focus from any control but the grid; leaving a search
        ' box this way fires its Validating handler and runs the search.
        If e.KeyCode = Keys.Enter AndAlso Not DbGCust.ContainsFocus Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub
    Private Sub FrmCust_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'SET TOOLTIPS
        ToolTip.SetToolTip(Me.txtSchId, "Enter Code you are looking for")
        ToolTip.SetToolTip(Me.txtSchName, "Enter Company Name you are looking for")

        ToolTip.SetToolTip(Me.btnAdd, "Add New Customer Record")
        ToolTip.SetToolTip(Me.btnEdit, "Edit Customer Record Selected")
        ToolTip.SetToolTip(Me.btnDel, "Delete Customer Record Highlighted")

        ToolTip.SetToolTip(Me.BtnExit, "Close and Exit Customer Maintenance" & _
                                       " Screen")

        ToolTip.SetToolTip(Me.btnBrowse, "View All Customer records")

        'Convert all characters entered to Upper Case
        txtSchId.CharacterCasing = CharacterCasing.Upper
        ' Search text is always upper case, matching the upper-cased comparisons in OpenDatabases.
        txtSchName.CharacterCasing = CharacterCasing.Upper
        lDClick = False

        'Re-Build Customer Database with stated SQL statements
        OpenDatabases(" ", "CODE")
        'Get and Execute Grid Layout
        lColChg = False
        If ExistGridLayout("CUSTOMER") Then
            'Set Grid Layout
            DbGCust.LoadLayout(ReturnUserDataPath().ToString() & "CUSTOMER.txt")
        End If

        'Allow All row Filtering
        DbGCust.FilterBar = True
        'Change mousepointer back to default
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim p_TModule As CustEdit
        Dim cAnswer As DialogResult
        Dim cTempCode As String ' Holds current Customer Code

        If DbGCust.Bookmark < 0 Then ' nothing to select
            Exit Sub
        End If
        ' Get current Customer Code
        cTempCode = DbGCust(DbGCust.Bookmark, 0).ToString()

        ' Without write access the handler does nothing and shows no message.
        If ScrAccess(4, "W") Then
            'Call Sub-Routine to Disable All Buttons
            BtnSet(False)
            p_TModule = New CustEdit(cTempCode, False, "EDIT")
            cAnswer = p_TModule.ShowDialog(Me)
            ' Any OK result reloads the full list, dropping an active search, and then reselects
            ' the edited code.
            If cAnswer = Windows.Forms.DialogResult.OK Then
                'Re build dataset with sql statement
                OpenDatabases(" ", "CODE")
                'Highlight record that was returned by Exit Status
                HighlightRec(cTempCode.ToString)
            End If
            p_TModule.Dispose()
            'Call Sub-Routine to Enable All Buttons
            BtnSet(True)
        End If
        cTempCode = Nothing
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        'View All records
        OpenDatabases(" ", "CODE")
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim p_TModule As CustEdit
        Dim cAnswer As DialogResult

        If ScrAccess(4, "W") Then
            'Call Sub-Routine to Disable All Buttons
            BtnSet(False)
            'Call Form Add Customer Maintenance 
            p_TModule = New CustEdit(" ", True, "ADD")
            cAnswer = p_TModule.ShowDialog(Me)
            If cAnswer = System.Windows.Forms.DialogResult.OK Then
                'Re build dataset with sql statement
                OpenDatabases(" ", "CODE")
                'Highlight record that was returned by Exit Status
                HighlightRec(iRetVal.ToString)
            End If
            p_TModule.Dispose()
            'Call Sub-Routine to Enable All Buttons
            BtnSet(True)
        End If
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim lDeleted As Boolean

        If DbGCust.Bookmark < 0 Then ' nothing to select
            Exit Sub
        End If
        'Check if append, edit, delete save has access
        If ScrAccess(1, "W") Then
            Dim cTempCode As String
            lDeleted = False
            If MsgBox("Delete Customer Code Selected?", MsgBoxStyle.YesNo, "Delete Customer Code") = MsgBoxResult.Yes Then

                'disable all buttons
                BtnSet(False)

                'Get current Customer Code from Grid
                cTempCode = CStr(DbGCust(DbGCust.Bookmark, 0).ToString.Trim.ToUpper)

                'Pad with Spaces to Field Length
                If cTempCode.ToString.Length < 20 Then
                    ' Codes are padded before the index seeks, so a 3-character code becomes 20
                    ' characters; codes of 20 characters or more are passed unchanged.
                    cTempCode = FillInSpace(cTempCode.ToString, 20)
                End If

                'Seek Customer Code
                If TInvoiceTable.Find("CUST_CODE:" & PrepareStr(cTempCode.ToString), "INVOICE_CUSTCODE", False, False) Then
                    ' This and the three checks below re-enable the buttons themselves, because
                    ' Exit Sub skips the BtnSet(True) near the end of this handler.
                    MsgBox("Customer Record Linked to Invoice Records. Cannot Delete!", MsgBoxStyle.Critical, "Delete Customer Record")

                    'Enable All Buttons
                    BtnSet(True)

                    'Exit <><><><><><><><><><><><><><><><><><><>
                    Exit Sub
                End If

                'Seek Customer Code
                If TJobNoTable.Find("CUST_CODE:" & PrepareStr(cTempCode.ToString), "JOBNO_CUSTID", True, False) Then
                    MsgBox("Customer Record Linked to Jobs Records. Cannot Delete!", MsgBoxStyle.Critical, "Delete Customer Record")

                    'Enable All Buttons
                    BtnSet(True)

                    'Exit <><><><><><><><><><><><><><><><><><>
                    Exit Sub
                End If

                'Seek Customer Code
                If TBookingTable.Find("CUST_CODE:" & PrepareStr(cTempCode.ToString), "BOOKING_CUSTCODE", False, False) Then
                    MsgBox("Customer Record Linked to Booking Records. Cannot Delete!", MsgBoxStyle.Critical, "Delete Customer Record")

                    'Enable All Buttons
                    BtnSet(True)

                    'Exit <><><><><><><><><><><><><><><><><><><><><><><><>
                    Exit Sub
                End If

                'Seek Customer Code
                If TBookingTable.Find("SHIPPERID:" & PrepareStr(cTempCode.ToString), "BOOKING_SHIPPERID", False, False) Then
                    ' Bookings are checked a second time under the shipper index, so a customer
                    ' used only as a shipper still blocks deletion.
                    MsgBox("Customer Record Linked to Booking Records as Shipper. Cannot Delete!", MsgBoxStyle.Critical, "Delete Customer Record")

                    'Enable All Buttons
                    BtnSet(True)

                    'Exit <><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><><>
                    Exit Sub
                End If

                'Seek Customer Code to Delete Record
                If TCustomerTable.Find("CUST_CODE:" & PrepareStr(cTempCode.ToString), "CUSTOMER_CUSTCODE", False, False) Then
                    'Lock customer record
                    If LockRecord(TCustomerTable, "Customer Record") Then
                        'Delete Selected record
                        Dim nLockRowId As Long = TCustomerTable.CurrentRow.RowId
                        TCustomerTable.Delete()
                        ' Delete and Post run only while the lock from LockRecord is held, and the
                        ' unlock follows them.
                        TCustomerTable.Post()
                        'Unlock customer record
                        TCustomerTable.Unlock(nLockRowId)
                        lDeleted = True
                    Else
                        MsgBox("Customer Record Locked by Another User. Cannot Delete!", MsgBoxStyle.Critical, "Delete Customer Record")
                    End If
                End If
                cTempCode = Nothing

            End If
            ' lDeleted is set only when the record was found, locked, deleted and posted;
            ' otherwise the grid is not reloaded.
            If lDeleted = True Then
                'Refresh grid
                OpenDatabases(" ", "CODE")
                MsgBox("Customer Record Deleted!", MsgBoxStyle.Critical, "Delete Customer Record")
            End If
            'enable Buttons
            BtnSet(True)
        End If
        lDeleted = False
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub txtSchName_Validating(ByVal sender As Object, _
            ByVal e As CancelEventArgs) Handles txtSchName.Validating
        Dim cTempData As String

        cTempData = Me.txtSchName.Text.ToString.Trim.ToUpper
        ' An empty box does not search, so clearing it leaves the current list in place; View All
        ' reloads everything. Filling one box clears the other so only one filter applies.
        If cTempData.ToString.Length > 0 Then
            'Clear other Textbox
            Me.txtSchId.Clear()
            'Search for customer Company Name
            OpenDatabases(cTempData.ToString, "NAME")
        End If
        cTempData = Nothing
    End Sub
    Private Sub txtSchId_Validating(ByVal sender As Object, _
            ByVal e As CancelEventArgs) Handles txtSchId.Validating
        Dim cTempData As String

        cTempData = Me.txtSchId.Text.ToString.Trim
        If cTempData.ToString.Length > 0 Then
            'Clear other Textbox
            Me.txtSchName.Clear()
            'Search for customer code
            OpenDatabases(cTempData.ToString, "CODE")
        End If
        cTempData = Nothing
    End Sub
    Private Sub DbGCust_ColMove(ByVal sender As Object, _
            ByVal e As C1.Win.C1TrueDBGrid.ColMoveEventArgs) Handles DbGCust.ColMove
        lColChg = True
    End Sub

    Private Sub DbGCust_ColResize(ByVal sender As Object, _
            ByVal e As C1.Win.C1TrueDBGrid.ColResizeEventArgs) Handles DbGCust.ColResize
        lColChg = True
    End Sub

    Private Sub DbGCust_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGCust.DoubleClick
        'If Double Clicked Process Edit Customer Maintenance
        If lDClick Then
            ' lDClick comes from the preceding MouseUp and is true only when that click landed in
            ' the data area, so double-clicks on headers, caption or filter bar do not open the
            ' editor.
            btnEdit_Click(sender, e)
        End If
        ' Reset after every double-click so a stale flag cannot carry over to the next one.
        lDClick = False
    End Sub
    Private Sub DbGCust_KeyDown(ByVal sender As Object, _
            ByVal e As KeyEventArgs) Handles DbGCust.KeyDown
        'If Return Key is Pressed process Edit Customer Maintenance
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            btnEdit_Click(sender, e)
        End If
    End Sub
    Private Sub DbGCust_MouseUp(ByVal sender As Object, _
            ByVal e As MouseEventArgs) Handles DbGCust.MouseUp
        If DbGCust.PointAt(e.X, e.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea Then ' point at data area
            lDClick = True
        Else
            lDClick = False
        End If
    End Sub
    Private Sub HighlightRec(ByVal cCode As String)
        Dim nRowCount As Int32
        Dim nCurrentRow As Int32
        Dim nNextRow As Int32

        nRowCount = DbGCust.Splits(0).Rows.Count
        If nRowCount = 0 Then Exit Sub

        'Get current bookmark
        nCurrentRow = DbGCust.Row

        ' The search starts after the current row and wraps round; with 5 rows and current row 3
        ' it checks 4, 0, 1, 2. If nothing matches, the loop stops back at the current row and the
        ' selection stays put.
        nNextRow = (nCurrentRow + 1) Mod nRowCount ' increment by 1

        Do While nNextRow <> nCurrentRow

            ' test for match
            If CStr(DbGCust(nNextRow, 0).ToString.ToString.Trim) = cCode.ToString.Trim Then
                'Point to row that contains required match
                Exit Do
            End If
            nNextRow = (nNextRow + 1) Mod nRowCount ' increment by 1
        Loop
        'Go to bookmark that has Customer code required
        DbGCust.Row = nNextRow
        'Destroy variable
        nRowCount = Nothing
        nNextRow = Nothing
        nCurrentRow = Nothing
    End Sub


    Private Sub mnuCustOutBal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCustOutBal.Click
        Dim cTempCode As String = ""
        Dim p_TModule As DispBal

        'Point at Grid
        If DbGCust.Bookmark < 0 Then ' nothing to select
            Exit Sub
        End If
        'Get current Customer Code
        cTempCode = CStr(DbGCust(DbGCust.Bookmark, 0).ToString())

        'Call Form Disp Outstanding Balance Report
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        p_TModule = New DispBal(cTempCode.ToString)
        p_TModule.ShowDialog(Me)
        p_TModule.Dispose()
        Cursor.Current = System.Windows.Forms.Cursors.Default
        'Destroy variable
        cTempCode = Nothing
    End Sub

    Private Sub mnuCustBadDebt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCustBadDebt.Click
        Dim cTempCode As String = ""
        Dim p_TModule As CustBDebt

        'Point at Grid
        If DbGCust.Bookmark < 0 Then ' nothing to select
            Exit Sub
        End If
        'Get Customer Code Selected
        cTempCode = CStr(DbGCust(DbGCust.Bookmark, 0).ToString)

        If ScrAccess(1, "W") = True Then
            'Call Form
            p_TModule = New CustBDebt(cTempCode.ToString)
            'disable all buttons
            BtnSet(False)
            p_TModule.ShowDialog(Me)
            p_TModule.Dispose()
            'Enable All Buttons
            BtnSet(True)
        End If
        'Destroy variable
        cTempCode = Nothing
    End Sub

    Private Sub mnuCustEnvelope_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCustEnvelope.Click
        Dim cTempCode As String = ""

        'Point at Grid
        If DbGCust.Bookmark < 0 Then ' nothing to select
            Exit Sub
        End If
        'Get Customer Code Selected
        cTempCode = CStr(DbGCust(DbGCust.Bookmark, 0).ToString)

        'Create address on Envelope
        Dim cnvForm As New Envelope(cTempCode.ToString, 0, _
                                    "CUSTOMER")
        'disable all buttons
        BtnSet(False)
        cnvForm.ShowDialog(Me)
        cnvForm.Dispose()
        'collect all destroyed variables
        GC.Collect()
        'Enable All Buttons
        BtnSet(True)

        'Destroy variable
        cTempCode = Nothing
    End Sub

    Private Sub mnuCustExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCustExit.Click
        BtnExit_Click(sender, e)
    End Sub

    Private Sub TBarSCust_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles TBarSCust.ItemClicked
        Dim cTempItem As String

        ' Dispatch is by item Name, so renaming a toolbar button in the designer silently
        ' disconnects it.
        cTempItem = e.ClickedItem.Name.ToString.Trim.ToUpper
        'CHECK IF ANY BUTTONS ON THE TOOLSTRIP WAS CLICKED ON
        Select Case cTempItem
            Case "TBBALANCE"
                mnuCustOutBal_Click(sender, e)
            Case "TBBADDEBT"
                mnuCustBadDebt_Click(sender, e)
            Case "TBENVELOPE"
                mnuCustEnvelope_Click(sender, e)
            Case "TBEXIT"
                mnuCustExit_Click(sender, e)

        End Select

    End Sub

    End Class
