' Runs a lookup dialog that lists OTHEREQ rows in a grid. The user can narrow the list by unit
' number, VIN or six-ID, add or edit a record, and pick one. Every search path ends in
' OpenDatabases, which rebuilds the query and rebinds DbGOEq. Picking a row writes its first
' column to iStrData and closes with OK, while Exit stores a space and returns No. The lDClick
' flag, set by MouseUp, decides whether a double-click counts as a pick.
Imports VistaDB
Imports VistaDB.Provider
Public Class LookOe
    ''' <summary>
    ''' Code passed to the Friend constructor; Load uses it as the first unit-number prefix.
    ''' </summary>
    Private cUnitNo As String

    Public Sub New()
        Call InitializeComponent()
    End Sub

    Friend Sub New(ByVal cCode As String)
        Me.New()
        cUnitNo = cCode.ToString()
    End Sub

    ''' <summary>
    ''' cWhich picks the column: "UNIT", "VIN" or "SIXID". A search text that is empty after
    ''' trimming lists every row. An unknown cWhich with non-empty text falls back to that same full
    ''' list.
    ''' </summary>
    Private Sub OpenDatabases(ByVal cSearch As String, ByVal cWhich As String)

        Dim lTryAgain As Boolean = True
        Dim cSrchStr As String
        Dim lFound As Boolean = False
        ' Trimmed and uppercased once, so " ab1 " becomes "AB1" before it is used as a prefix.
        cSrchStr = cSearch.ToString().Trim().ToUpper

        ' Each pass builds the query and binds the grid; when anything throws, the message is
        ' shown and the user may run the whole step again or cancel it.
        While lTryAgain
            ' A fresh adapter is built on every pass and disposed in Finally, so a retry never
            ' reuses a failed command.
            Dim InvcAdapter As New VistaDBDataAdapter()
            Try
                If cSrchStr.ToString.Trim.Length > 0 Then
                    ' The trailing "%" makes this a prefix match, so "AB1" finds "AB100"; the text
                    ' goes in as a parameter, not spliced into the SQL.
                    ' Only UNITNO is compared as stored; VIN and SIXID are uppercased on both
                    ' sides.
                    If cWhich = "UNIT" Then
                        InvcAdapter.SelectCommand = New VistaDBCommand("SELECT * FROM OTHEREQ Where UNITNO Like @cSrchStr" _
                                            + " ORDER BY UNITNO", TCon)
                        InvcAdapter.SelectCommand.Parameters.AddWithValue("@cSrchStr", cSrchStr + "%")
                        lFound = True
                    End If
                    If cWhich = "VIN" Then
                        InvcAdapter.SelectCommand = New VistaDBCommand("SELECT * FROM OtherEq Where Upper(VIN) Like @cSrchStr" _
                                           + " ORDER BY VIN", TCon)
                        InvcAdapter.SelectCommand.Parameters.AddWithValue("@cSrchStr", cSrchStr + "%")
                        lFound = True
                    End If
                    If cWhich = "SIXID" Then
                        InvcAdapter.SelectCommand = New VistaDBCommand("SELECT * FROM OtherEq Where Upper(SIXID) Like @cSrchStr" _
                                           + " ORDER BY VIN", TCon)
                        InvcAdapter.SelectCommand.Parameters.AddWithValue("@cSrchStr", cSrchStr + "%")
                        lFound = True
                    End If
                Else
                    InvcAdapter.SelectCommand = New VistaDBCommand("SELECT * FROM OTHEREQ ORDER BY UNITNO", TCon)
                    lFound = True
                End If
                ' Reached false only when the text is non-empty and cWhich matches none of the
                ' three columns.
                If lFound = False Then
                    InvcAdapter.SelectCommand = New VistaDBCommand("SELECT * FROM OTHEREQ ORDER BY UNITNO", TCon)
                End If
                Dim InvcDataSet As New DataSet()
                ' The table name given here must match the one named in SetDataBinding, or the
                ' grid binds to nothing.
                InvcAdapter.Fill(InvcDataSet, "OTHEREQ")

                'load the data into e DataView
                DbGOEq.SetDataBinding(InvcDataSet, "OTHEREQ", True)
                lTryAgain = False

            Catch ex As Exception
                ' Retry sets the flag and runs the whole loop again. Cancel ends it and leaves the
                ' grid as it was before the call.
                lTryAgain = (MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel, "Truck Database Connection - SQL Error") = MsgBoxResult.Retry)
            Finally
                If InvcAdapter.SelectCommand IsNot Nothing Then InvcAdapter.SelectCommand.Dispose()
                InvcAdapter.Dispose()
            End Try
        End While

        lTryAgain = False
        cSrchStr = Nothing
        lFound = False

    End Sub

    ''' <summary>
    ''' Clears the click flag and disposes the grid when the form closes.
    ''' </summary>
    Private Sub LookOe_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        cUnitNo = Nothing
        lDClick = False
        Me.DbGOEq.Dispose()
        GC.Collect()

    End Sub

    Private Sub LookOe_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Outside the grid, Enter acts like Tab and moves to the next control. Inside the grid,
        ' DbGOEq_KeyDown treats Enter as a pick instead.
        If e.KeyCode = Keys.Enter AndAlso Not DbGOEq.ContainsFocus Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub LookOe_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        ToolTip.SetToolTip(txtSchId, "Enter Other Equipment Unit Number you are looking for")
        ToolTip.SetToolTip(txtSchVIN, "Enter Other Equipment VIN you are looking for")

        ToolTip.SetToolTip(btnAdd, "Add New Other Equipment (Unit) Record")
        ToolTip.SetToolTip(btnEdit, "Edit Other Equipment (Unit) Record Selected")
        ToolTip.SetToolTip(btnSelect, "Select Other Equipment (Unit) Record Highlighted and Exit")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Other Equipment Search / Browse Screen")
        ToolTip.SetToolTip(btnBrowse, "View All Other Equipment Records")

        lDClick = False
        txtSchId.CharacterCasing = CharacterCasing.Upper
        txtSchVIN.CharacterCasing = CharacterCasing.Upper
        'load the Other Equipment list
        Call OpenDatabases(cUnitNo.ToString(), "UNIT")

        DbGOEq.FilterBar = True

        Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub btnAdd_Click(sender As Object, e As System.EventArgs) Handles btnAdd.Click
        'Check Employee Access for ADD
        If Not ScrAccess(5, "W") Then
            Exit Sub
        End If

        Dim oForm As OeqEdit
        oForm = New OeqEdit(" ", True)
        If oForm.ShowDialog(Me) = DialogResult.OK Then
            ' After a successful save, the grid is reloaded with iRetVal as the unit-number
            ' prefix.
            Call OpenDatabases(iRetVal.ToString(), "UNIT")
        End If
        oForm.Dispose()

    End Sub

    Private Sub btnBrowse_Click(sender As Object, e As System.EventArgs) Handles btnBrowse.Click
        ' A single space trims to empty in OpenDatabases, which selects the unfiltered list.
        Call OpenDatabases(" ", "UNIT")
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As System.EventArgs) Handles btnEdit.Click

        Dim cID As String = ""

        'Added Proper selected line checking
        If DbGOEq.Bookmark >= 0 Then
            ' Column 0 of the current row is the key passed to OeqEdit. btnSelect returns the same
            ' column.
            cID = DbGOEq(DbGOEq.Bookmark, 0).ToString()
            'Check Employee Access
            If ScrAccess(5, "W") Then
                Dim oForm As OeqEdit
                ' Edit is allowed only after the same ScrAccess check as Add.
                oForm = New OeqEdit(cID, False)
                If oForm.ShowDialog(Me) = DialogResult.OK Then
                    Call OpenDatabases(iRetVal.ToString(), "UNIT")
                End If
                oForm.Dispose()
            End If
        End If

        cID = Nothing

    End Sub

    Private Sub BtnExit_Click(sender As Object, e As System.EventArgs) Handles BtnExit.Click
        ' Setting DialogResult closes a modal form; the caller gets No and a single space.
        iStrData = " "
        DialogResult = DialogResult.No
    End Sub

    Private Sub btnSelect_Click(sender As Object, e As System.EventArgs) Handles btnSelect.Click
        ' With no current row nothing is selected and the dialog stays open.
        If DbGOEq.Bookmark >= 0 Then
            ' The value is trimmed before it is handed back in iStrData.
            iStrData = ((DbGOEq(DbGOEq.Bookmark, 0).ToString()).ToString()).Trim()
            DialogResult = DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' Runs when focus leaves the box. A non-empty value clears the other two boxes, so only one
    ''' criterion ever shows, and an empty value leaves the grid unchanged.
    ''' </summary>
    Private Sub txtSchId_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtSchId.Validating

        Dim cStrVal As String
        cStrVal = txtSchId.Text.ToString().Trim

        If cStrVal.ToString().Length > 0 Then
            txtSchVIN.Text = ""
            txtSchSixId.Text = ""
            ' The value is not uppercased here, but OpenDatabases uppercases it anyway.
            Call OpenDatabases(cStrVal.ToString(), "UNIT")
        End If

        cStrVal = Nothing
 
    End Sub

    Private Sub txtSchSixId_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtSchSixId.Validating

        Dim cStrVal As String
        cStrVal = txtSchSixId.Text.ToString().Trim.ToUpper

        If cStrVal.ToString().Length > 0 Then
            txtSchId.Text = ""
            txtSchVIN.Text = ""
            Call OpenDatabases(cStrVal.ToString(), "SIXID")
        End If
    End Sub

    Private Sub txtSchVIN_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtSchVIN.Validating

        Dim cStrVal As String
        cStrVal = txtSchVIN.Text.ToString().Trim.ToUpper

        If cStrVal.ToString().Length > 0 Then
            txtSchId.Text = ""
            txtSchSixId.Text = ""
            Call OpenDatabases(cStrVal.ToString(), "VIN")
        End If

        cStrVal = Nothing
    End Sub

    ''' <summary>
    ''' Set by MouseUp only when the pointer was over grid data cells.
    ''' </summary>
    Private lDClick As Boolean

    Private Sub DbGOEq_DoubleClick(sender As Object, e As System.EventArgs) Handles DbGOEq.DoubleClick
        ' A double-click picks a row only if the MouseUp before it landed in the data area, so
        ' double-clicks on headers or the filter bar never select. The flag is cleared after every
        ' double-click.
        If lDClick Then
            Call btnSelect_Click(sender, e)
        End If
        lDClick = False
    End Sub

    Private Sub DbGOEq_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DbGOEq.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter inside the grid picks the current row, using the same Bookmark check as the
            ' Select button.
            Call btnSelect_Click(sender, e)
        End If
    End Sub

    Private Sub DbGOEq_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DbGOEq.MouseUp
        ' PointAt reports which grid region lies under the mouse; only AtDataArea arms the
        ' double-click.
        If DbGOEq.PointAt(e.X, e.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea Then
            lDClick = True
        Else
            lDClick = False
        End If
    End Sub

End Class
