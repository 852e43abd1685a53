' A modal lookup dialog for salesman records. It loads SALESMAN rows whose SALESID starts with the
' search text into the grid DbGSM, reloading whenever a search, browse, add or edit finishes. The
' user can pick a row with the Select button, Enter in the grid, or a double-click on the data
' area; the chosen SALESID is written to SysVar.iStrData and DialogResult becomes OK. Exit writes
' a single space and returns No. Add and Edit open SalesManEdit only after SysFunc.ScrAccess(5,
' "W") allows it, then requery using SysVar.iRetVal as the search text.
Imports System.Drawing
Imports System.Windows.Forms
Imports C1.Win.C1FlexGrid
Imports VistaDB.Provider

Public Class LookSalesId
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Set by DbGSM_MouseUp only when the mouse is released over the grid's data area, and cleared
    ''' by DbGSM_DoubleClick. This keeps double-clicks on headers or the filter bar from selecting a
    ''' row.
    ''' </summary>
    Dim lDClick As Boolean

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private cSalesId As String
    ''' <summary>
    ''' Load passes the stored code to OpenDatabases as the first search. cCode must not be Nothing,
    ''' because ToString is called on it here.
    ''' </summary>
    Friend Sub New(ByVal cCode As String)
        Me.New()
        cSalesId = cCode.ToString
    End Sub

#End Region

    Private Sub OpenDatabases(ByVal cSearch As String)
        Dim formOK As Boolean = True
        Dim cString As String
        Dim cStrDisp As String
        cStrDisp = "SALESID, LASTNAME, FIRSTNAME, ADDR1, CITY, PHONE"
        ' The query is run again after each error message when Retry is chosen; the loop ends once
        ' Fill and the grid binding both succeed or Cancel is chosen.
        While formOK = True
            cString = cSearch.ToString.Trim.ToUpper
            Dim DataAdapter As New VistaDBDataAdapter
            Try
                Dim DataSet As New DataSet

                ' The search is trimmed, uppercased and given a trailing % for a prefix LIKE
                ' match; for example " ab " becomes "AB%". Blank text, such as the " " that Browse
                ' passes, skips the filter and lists every row.
                If cString.ToString.Trim.Length > 0 Then
                    cString = cString.ToString.Trim + "%"
                    DataAdapter.SelectCommand = New VistaDBCommand("SELECT " + _
                        cStrDisp + _
                        " FROM SALESMAN Where SALESID Like @SalesId" + _
                        " ORDER BY SALESID", _
                        SysVar.TCon)
                    ' The search text is bound as a parameter rather than joined into the SQL
                    ' string.
                    DataAdapter.SelectCommand.Parameters.AddWithValue("@SalesId", cString)
                Else
                    DataAdapter.SelectCommand = New VistaDBCommand("SELECT " + _
                        cStrDisp + _
                        " FROM SALESMAN ORDER BY SALESID", _
                        SysVar.TCon)
                End If
                ' formOK is cleared only after both Fill and the grid binding succeed, so an
                ' exception in either one reaches the Retry/Cancel prompt.
                DataAdapter.Fill(DataSet, "SALESMAN")
                DbGSM.SetDataBinding(DataSet, "SALESMAN", True)
                formOK = False
            Catch ex As Exception
                If MsgBox(ex.Message, MsgBoxStyle.RetryCancel Or MsgBoxStyle.Critical, "Salesman Database Connection - SQL Error") <> MsgBoxResult.Retry Then
                    formOK = False
                End If
            Finally
                ' A new adapter and command are created on each pass of the loop, so both are
                ' disposed here on every pass, including failed ones.
                If DataAdapter.SelectCommand IsNot Nothing Then
                    DataAdapter.SelectCommand.Dispose()
                End If
                DataAdapter.Dispose()
            End Try
        End While
        formOK = Nothing
        cString = Nothing
        cStrDisp = Nothing
    End Sub
    Private Sub LookSalesId_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        lDClick = False
        cSalesId = Nothing
        DbGSM.Dispose()
        GC.Collect()
    End Sub
    Private Sub LookSalesId_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Outside the grid, Enter moves focus like Tab. Inside the grid, Enter is left to
        ' DbGSM_KeyDown, which selects the current row.
        If eventArgs.KeyCode = Keys.Enter AndAlso Not DbGSM.ContainsFocus Then
            eventArgs.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub LookSalesId_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        ToolTip.SetToolTip(Me.btnAdd, "Add New Salesman Record")
        ToolTip.SetToolTip(Me.btnEdit, "Edit Salesman Record Selected")
        ToolTip.SetToolTip(Me.btnSelect, "Select Salesman Record Highlighted and Exit")
        ToolTip.SetToolTip(Me.BtnExit, "Close and Exit Salesman Search / Browse Screen")
        ToolTip.SetToolTip(Me.btnBrowse, "View All Salesman records")

        lDClick = False
        ' The initial search runs before the filter bar is enabled on the bound grid.
        OpenDatabases(cSalesId.ToString)
        Me.DbGSM.FilterBar = True

        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnAdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnAdd.Click
        If SysFunc.ScrAccess(5, "W") = True Then
            ' Add passes a single space and True. Edit passes the row's id and False.
            Dim cOptionEDT As SalesManEdit = New SalesManEdit(" ", True)
            If cOptionEDT.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                ' Only an OK result triggers the requery, which lists rows starting with
                ' SysVar.iRetVal.
                OpenDatabases(SysVar.iRetVal.ToString)
            End If
            cOptionEDT.Dispose()
        End If
    End Sub

    Private Sub btnBrowse_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnBrowse.Click
        OpenDatabases(" ")
    End Sub

    Private Sub BtnExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnExit.Click
        ' Setting DialogResult closes the modal form. Callers can tell an exit (No, iStrData " ")
        ' from a selection (OK).
        SysVar.iStrData = " "
        DialogResult = System.Windows.Forms.DialogResult.No
    End Sub

    Private Sub btnSelect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSelect.Click
        ' With no current row, nothing is returned and the form stays open.
        If Not Me.DbGSM.Bookmark < 0 Then
            ' Column 0 holds SALESID because it is first in the SELECT list. The value is trimmed
            ' before it is returned.
            SysVar.iStrData = DbGSM(Me.DbGSM.Bookmark, 0).ToString.ToString.Trim
            DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub
    Private Sub btnEdit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnEdit.Click
        Dim cCode As String = ""
        Dim cOptionEDT As SalesManEdit
        If Not Me.DbGSM.Bookmark < 0 Then
            ' Unlike Select, the id is passed to SalesManEdit untrimmed.
            cCode = DbGSM(Me.DbGSM.Bookmark, 0).ToString
            If SysFunc.ScrAccess(5, "W") = True Then
                cOptionEDT = New SalesManEdit(cCode, False)
                If cOptionEDT.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                    OpenDatabases(SysVar.iRetVal.ToString)
                End If
                cOptionEDT.Dispose()
            End If
        End If
        cCode = Nothing
    End Sub
    Private Sub DbGSM_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DbGSM.DoubleClick
        If lDClick = True Then
            btnSelect_Click(eventSender, eventArgs)
        End If
        ' The flag is cleared after every double-click, so the next one needs a fresh MouseUp over
        ' the data area.
        lDClick = False
    End Sub

    Private Sub DbGSM_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles DbGSM.KeyDown
        If eventArgs.KeyCode = Keys.Enter Then
            eventArgs.Handled = True
            btnSelect_Click(eventSender, eventArgs)
        End If
    End Sub
    Private Sub DbGSM_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles DbGSM.MouseUp
        ' PointAt classifies the release point; only AtDataArea arms a double-click selection.
        If Me.DbGSM.PointAt(eventArgs.X, eventArgs.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea Then
            lDClick = True
        Else
            lDClick = False
        End If
    End Sub
End Class
