''' <summary>
''' A lookup dialog that loads Truck rows into the grid DbGTruck and lets the user pick one,
''' optionally filtered by a prefix match on unit number, VIN or SIXID. Each search box's Validating
''' handler clears the other two boxes and calls OpenDatabases, which builds a fresh adapter, fills
''' a new DataSet and rebinds the grid. Select, Enter in the grid, or a double-click over data rows
''' puts the current row's first column into iStrData and closes with DialogResult OK, while Exit
''' sets iStrData to a space and closes with No. Add and Edit open TruckEdit when ScrAccess(3, "W")
''' is True and reload the grid by iRetVal on OK.
''' </summary>
Public Class LookTruck
    ''' <summary>
    ''' Unit number given to the constructor, which Load uses as the first UNIT prefix search.
    ''' </summary>
    Private cUnitNo As String

    ''' <summary>
    ''' Records whether the last mouse-up landed in the grid's data area, so a double-click selects
    ''' only over data rows.
    ''' </summary>
    Private lDClick As Boolean

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Friend Sub New(ByVal cCode As String)
        Me.New()
        cUnitNo = cCode.ToString
    End Sub

    Private Sub OpenDatabases(ByVal cSearch As String, ByVal cWhich As String)
        Dim bInd As Boolean = True
        Dim cSearchStr As String
        Dim bRecFound As Boolean = False
        Dim otd As VistaDB.Provider.VistaDBDataAdapter = Nothing
        Dim MyDSTruck As DataSet

        ' The search is trimmed and upper-cased, so " ab1 " becomes "AB1" and is matched as
        ' "AB1%"; a blank search skips the filters and loads every truck.
        cSearchStr = cSearch.ToString.Trim.ToUpper
        ' The query is retried until a fill and bind succeed; each failure shows its message and,
        ' unless Cancel is chosen, runs the whole attempt again.
        While bInd = True
            Try
                otd = New VistaDB.Provider.VistaDBDataAdapter
                ' UNITNO is compared as stored, while VIN and SIXID are wrapped in Upper so the
                ' upper-cased prefix matches them whatever their stored case.
                If cSearchStr.ToString.Trim.Length > 0 Then
                    If cWhich = "UNIT" Then
                        otd.SelectCommand() = New VistaDB.Provider.VistaDBCommand("SELECT * FROM Truck Where UNITNO Like @cSearch ORDER BY UNITNO", TCon)
                        otd.SelectCommand.Parameters.AddWithValue("@cSearch", cSearchStr & "%")
                        bRecFound = True
                    End If
                    If cWhich = "VIN" Then
                        otd.SelectCommand() = New VistaDB.Provider.VistaDBCommand("SELECT * FROM Truck Where Upper(VIN) Like @cSearch ORDER BY VIN", TCon)
                        otd.SelectCommand.Parameters.AddWithValue("@cSearch", cSearchStr & "%")
                        bRecFound = True
                    End If
                    If cWhich = "SIXID" Then
                        ' SIXID matches are sorted by VIN, not by SIXID.
                        otd.SelectCommand() = New VistaDB.Provider.VistaDBCommand("SELECT * FROM Truck Where Upper(SIXID) Like @cSearch ORDER BY VIN", TCon)
                        otd.SelectCommand.Parameters.AddWithValue("@cSearch", cSearchStr & "%")
                        bRecFound = True
                    End If
                Else
                    otd.SelectCommand() = New VistaDB.Provider.VistaDBCommand("SELECT * FROM TRUCK ORDER BY UNITNO", TCon)
                    bRecFound = True
                End If
                ' When cWhich is none of UNIT, VIN or SIXID, no filtered command was set, so the
                ' query falls back to all trucks ordered by UNITNO.
                If bRecFound = False Then
                    otd.SelectCommand() = New VistaDB.Provider.VistaDBCommand("SELECT * FROM TRUCK ORDER BY UNITNO", TCon)
                End If
                MyDSTruck = New DataSet
                otd.Fill(MyDSTruck, "TRUCK")
                ' Each pass binds a new DataSet, so the grid's earlier rows are replaced.
                DbGTruck.SetDataBinding(MyDSTruck, "TRUCK", True)
                bInd = False
            Catch ex As Exception
                If MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel, "Truck Database Connection - SQL Error") = MsgBoxResult.Cancel Then
                    bInd = False
                End If
            Finally
                ' This runs on every pass, success or failure, so each retry builds a new adapter
                ' and command.
                If otd IsNot Nothing Then
                    If otd.SelectCommand IsNot Nothing Then otd.SelectCommand.Dispose()
                    otd.Dispose()
                    otd = Nothing
                End If
            End Try
        End While
        bInd = False
        cSearchStr = Nothing
        bRecFound = Nothing
    End Sub

    Private Sub LookTruck_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        lDClick = False
        cUnitNo = Nothing

        DbGTruck.Dispose()
        GC.Collect()
    End Sub
    Private Sub LookTruck_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Outside the grid, Enter acts like Tab and moves to the next control; inside the grid,
        ' DbGTruck_KeyDown handles Enter by selecting the row.
        If e.KeyCode = Keys.Enter AndAlso Not DbGTruck.ContainsFocus Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub
    Private Sub LookTruck_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ToolTip.SetToolTip(txtSchId, "Enter Unit Number you are looking for")
        ToolTip.SetToolTip(txtSchVIN, "Enter Truck VIN you are looking for")
        ToolTip.SetToolTip(btnAdd, "Add New Truck (Unit) Record")
        ToolTip.SetToolTip(btnEdit, "Edit Truck (Unit) Record Selected")
        ToolTip.SetToolTip(btnSelect, "Select Highlighted Truck Unit Record and Exit")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Browse / Search Truck (Unit) Screen")
        ToolTip.SetToolTip(btnBrowse, "View All Truck (Unit) Records")

        txtSchId.CharacterCasing = CharacterCasing.Upper
        txtSchVIN.CharacterCasing = CharacterCasing.Upper

        lDClick = False

        ' The first load filters by the unit number passed to the constructor.
        OpenDatabases(cUnitNo.ToString, "UNIT")

        ' The filter bar is switched on only after the first binding.
        DbGTruck.FilterBar = True

        Cursor.Current = Cursors.Default
    End Sub
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If ScrAccess(3, "W") = True Then
            ' On OK the grid is reloaded with a unit prefix search on iRetVal.
            Dim aForm As New TruckEdit(" ", True)
            If aForm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                OpenDatabases(iRetVal, "UNIT")
            End If
            aForm.Dispose()
        End If
    End Sub
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim cOpen As String = ""
        ' A Bookmark below zero means the grid has no current row, so nothing is opened.
        If DbGTruck.Bookmark >= 0 Then
            ' Column 0 of the current row is the key passed to TruckEdit.
            cOpen = DbGTruck(DbGTruck.Bookmark, 0).ToString
            If ScrAccess(3, "W") = True Then
                Dim aForm As New TruckEdit(cOpen, False)
                If aForm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    OpenDatabases(iRetVal, "UNIT")
                End If
                aForm.Dispose()
            End If
        End If
        cOpen = Nothing
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        ' Setting DialogResult closes the modal form; callers see No and a single space rather
        ' than a unit.
        iStrData = " "
        DialogResult = Windows.Forms.DialogResult.No
    End Sub
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' With no current row nothing is selected and the form stays open.
        If DbGTruck.Bookmark >= 0 Then
            iStrData = DbGTruck(DbGTruck.Bookmark, 0).ToString.ToString.Trim
            DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        ' A single space trims to empty in OpenDatabases, so this loads every truck.
        OpenDatabases(" ", "UNIT")
    End Sub
    Private Sub txtSchId_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchId.Validating
        Dim cSearchStr As String = txtSchId.Text.ToString.Trim
        ' A blank box leaves the grid as it is; clearing the other boxes keeps only one search
        ' criterion on screen.
        If cSearchStr.ToString.Length > 0 Then
            txtSchVIN.Text = ""
            txtSchSixId.Text = ""
            OpenDatabases(cSearchStr.ToString, "UNIT")
        End If
        cSearchStr = Nothing
    End Sub
    Private Sub txtSchSixId_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchSixId.Validating
        ' Upper-casing here is repeated inside OpenDatabases, so the SIXID search is
        ' case-insensitive either way.
        Dim cSearchStr As String = txtSchSixId.Text.ToString.Trim.ToUpper
        If cSearchStr.ToString.Length > 0 Then
            txtSchId.Text = ""
            txtSchVIN.Text = ""
            OpenDatabases(cSearchStr.ToString, "SIXID")
        End If
        cSearchStr = Nothing
    End Sub
    Private Sub txtSchVIN_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchVIN.Validating
        Dim cSearchStr As String = txtSchVIN.Text.ToString.Trim.ToUpper
        If cSearchStr.ToString.Length > 0 Then
            txtSchId.Text = ""
            txtSchSixId.Text = ""
            OpenDatabases(cSearchStr.ToString, "VIN")
        End If
        cSearchStr = Nothing
    End Sub
    Private Sub DbGTruck_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGTruck.DoubleClick
        ' The flag is reset after every double-click, so each selection needs a fresh mouse-up in
        ' the data area.
        If lDClick = True Then
            btnSelect_Click(sender, e)
        End If
        lDClick = False
    End Sub
    Private Sub DbGTruck_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbGTruck.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter in the grid selects the current row, the same as the Select button.
            btnSelect_Click(sender, e)
        End If
    End Sub
    Private Sub DbGTruck_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbGTruck.MouseUp
        ' Only the data area arms double-click selection; any other spot clears the flag.
        If DbGTruck.PointAt(e.X, e.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea Then
            lDClick = True
            Exit Sub
        End If
        lDClick = False
    End Sub
End Class
