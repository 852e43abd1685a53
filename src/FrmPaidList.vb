' Lists payment header rows from DRPAYHEAD whose PAYDATE falls between two user-chosen dates, in a
' filterable grid that can be printed or opened into a detail dialog. Load sets a default 30-day
' range and restores a saved grid layout. The Load and Browse buttons validate the dates through
' CheckonPayDates before OpenDatabases queries the table and binds the grid. Two form-level flags
' carry state between events: lDClick gates double-click detail viewing, and lColChg decides
' whether closing offers to save the layout.
Imports VistaDB
Imports VistaDB.Engine
Imports VistaDB.Provider
Imports System.Data.DataRow
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Input
Imports C1.Win.C1TrueDBGrid
Imports C1.C1Report
Imports C1.Win.C1ReportDesigner
Public Class FrmPaidList
    ''' <summary>
    ''' Set by MouseUp only when the button is released over data cells, and cleared after every
    ''' DoubleClick, so double-clicks on headers, the filter bar or empty space open nothing.
    ''' </summary>
    Dim lDClick As Boolean
    ''' <summary>
    ''' Set by any column move or resize and read only at FormClosing, where it decides whether to
    ''' offer saving the layout.
    ''' </summary>
    Dim lColChg As Boolean
    Private Sub OpenDatabases()
        Dim Sql As VistaDBDataAdapter
        Dim lRetry As Boolean = True
        Dim ds As DataSet
        Dim lFDate As String = ""
        Dim lTDate As String = ""

        ' When called from the buttons, CheckonPayDates has already rejected blank pickers, so
        ' CDate never receives a null value here.
        lFDate = SysFunc.RetDBDateFormat(CDate(C1DFromDate.Value))
        lTDate = SysFunc.RetDBDateFormatTime(CDate(C1DToDate.Value))

        ' A successful fill and bind, or Cancel, clears lRetry. Any exception shows the message and
        ' runs the same query again if the user chooses Retry.
        While lRetry = True
            Try
                'Get data from database into dataadapters 
                Sql = New VistaDBDataAdapter
                ' The formatted dates are spliced into the SQL text through SysFunc.PrepareStr.
                ' BETWEEN includes both bounds, and ORDER BY PAYDATE gives the grid its starting
                ' order.
                Sql.SelectCommand = New VistaDBCommand("SELECT * FROM DRPAYHEAD WHERE PAYDATE BETWEEN " & SysFunc.PrepareStr(lFDate.ToString) & " AND " & SysFunc.PrepareStr(lTDate.ToString) & " ORDER BY PAYDATE", SysVar.TCon)
                'Fill DataSets using adapters 
                ds = New DataSet
                Sql.Fill(ds, "DRPAYHEAD")
                ' Each successful pass binds a new DataSet, replacing whatever list the grid
                ' showed before.
                DbGPayList.SetDataBinding(ds, "DRPAYHEAD", True)
                lRetry = False
            Catch ex As Exception
                ' Retry sets lRetry True, so the loop runs again with a fresh adapter. Cancel
                ' exits and leaves the grid on its previous binding.
                lRetry = (MsgBox(ex.Message & " " & ex.StackTrace, MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel, "Payment Database Connection - SQL Error") = MsgBoxResult.Retry)
            Finally
                ' Finally runs after both success and failure, so each pass disposes its command
                ' and adapter before any retry.
                If Sql IsNot Nothing Then
                    If Sql.SelectCommand IsNot Nothing Then Sql.SelectCommand.Dispose()
                    Sql.Dispose()
                    Sql = Nothing
                End If
            End Try
        End While

        lRetry = False
        lFDate = Nothing
        lTDate = Nothing

    End Sub
    Private Sub FrmPaidList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' The layout is written to CHQLIST.txt in the user data path, the same file Load reads
        ' back when SysFunc.ExistGridLayout("CHQLIST") reports one.
        If lColChg = True Then
            If MsgBox("Grid Layout changed. Save Changes?", MsgBoxStyle.YesNo, "Save Changes To Grid Layout") = MsgBoxResult.Yes Then
                DbGPayList.SaveLayout(SysFunc.ReturnUserDataPath().ToString + "CHQLIST.txt") 'SAVE GRID SETTINGS
                SysFunc.SaveGridLayOut("CHQLIST")
            End If
        End If

        lDClick = False
        lColChg = False
        GC.Collect()

    End Sub

    Private Sub FrmPaidList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Outside the grid, Enter moves to the next control like Tab. Inside the grid it is left
        ' alone, because the grid's own KeyDown uses Enter to open details.
        If e.KeyCode = Keys.Enter AndAlso Not DbGPayList.ContainsFocus Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If

    End Sub

    Private Sub FrmPaidList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ToolTip.SetToolTip(C1DFromDate, "Enter From Payment Date to load list.")
        ToolTip.SetToolTip(C1DToDate, "Enter To Payment Date to load payment List to")
        ToolTip.SetToolTip(btnLoad, "Click to Load list between Payment dates entered")
        ToolTip.SetToolTip(btnPrint, "Print List Displayed in the grid")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Payment List Screen")
        ToolTip.SetToolTip(btnViewDetail, "View Payment Detail of the Payment selected")
        ToolTip.SetToolTip(btnBrowse, "View All - Remove filters and view all selected by Payment Dates")

        ' The default range starts thirty days before the current moment, time of day included,
        ' and ends at today's date with no time part.
        C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now)
        C1DToDate.Value = Now.Date

        lDClick = False
        lColChg = False
        'LOAD LAYOUT
        If SysFunc.ExistGridLayout("CHQLIST") = True Then
            DbGPayList.LoadLayout(SysFunc.ReturnUserDataPath().ToString + "CHQLIST.txt") 'get grid settings
        End If

        DbGPayList.FilterBar = True
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim Info As PrintInfo
        Dim myFont As Font
        ' A negative Bookmark means the grid has no current row, so no preview is built.
        If DbGPayList.Bookmark < 0 Then
            Exit Sub
        End If
        Info = DbGPayList.PrintInfo
        Info.ProgressCaption = "Creating Payment List Preview"
        Info.PageSettings.Landscape = True
        Info.PageSettings.Margins.Left = 2
        Info.PageSettings.Margins.Right = 2
        Info.PageSettings.Margins.Top = 2
        Info.PageSettings.Margins.Bottom = 2
        myFont = New Font(Info.PageHeaderStyle.Font.Name, Info.PageHeaderStyle.Font.Size, FontStyle.Italic)
        Info.PageHeaderStyle.Font = myFont
        Info.PageHeader = "Rates List"
        Info.RepeatGridHeader = True
        Info.RepeatColumnHeaders = True
        ' The print engine replaces \p in the footer with the page number.
        Info.PageFooter = "Page: \p"
        Info.FillAreaWidth = PrintInfo.FillEmptyEnum.None

        Info.UseGridColors = True
        Info.PrintPreview()
        myFont = Nothing
        Info = Nothing
    End Sub

    Private Sub btnViewDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewDetail.Click
        Dim lPayID As Long = 0

        If DbGPayList.Bookmark < 0 Then
            Exit Sub
        End If

        ' Column 9 of the current row is read as the payment ID. Val turns text that is not
        ' numeric into 0, and that 0 is still passed to ViewPayDet.
        lPayID = Val(DbGPayList(DbGPayList.Bookmark, 9).ToString)
        Dim formTemp As New ViewPayDet(lPayID)
        formTemp.ShowDialog(Me)
        ' Disposed explicitly, since a form shown with ShowDialog is not disposed when it closes.
        formTemp.Dispose()

    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        ' Runs exactly the same validation and query as the Load button.
        If CheckonPayDates() = True Then
            OpenDatabases()
        End If
    End Sub

    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click
        If CheckonPayDates() = True Then
            OpenDatabases()
        End If
    End Sub
    ''' <summary>
    ''' The checks run in order and stop at the first failure, so at most one message appears: blank
    ''' from date, then blank to date, then a to date earlier than the from date. Equal dates pass.
    ''' </summary>
    Private Function CheckonPayDates() As Boolean
        CheckonPayDates = True

        If C1DFromDate.ValueIsDbNull = True Then
            MsgBox("Blank From Payment Date", MsgBoxStyle.Critical, "From Payment Date Validation")
            CheckonPayDates = False
        End If

        If CheckonPayDates = True Then
            If C1DToDate.ValueIsDbNull = True Then
                MsgBox("Blank To Payment Date", MsgBoxStyle.Critical, "To Payment Date Validation")
                CheckonPayDates = False
            End If
        End If

        If CheckonPayDates = True Then
            If C1DToDate.Value < C1DFromDate.Value Then
                MsgBox("Error in Payment Date Range", MsgBoxStyle.Critical, "Payment Date Range Validation")
                CheckonPayDates = False
            End If
        End If

    End Function

    Private Sub DbGPayList_ColMove(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColMoveEventArgs) Handles DbGPayList.ColMove
        lColChg = True
    End Sub

    Private Sub DbGPayList_ColResize(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColResizeEventArgs) Handles DbGPayList.ColResize
        lColChg = True
    End Sub

    Private Sub DbGPayList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGPayList.DoubleClick
        If lDClick = True Then
            btnViewDetail_Click(sender, e)
        End If
        ' Cleared on every double-click, so the next one needs a fresh MouseUp over the data area.
        lDClick = False
    End Sub

    Private Sub DbGPayList_FormatText(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FormatTextEventArgs) Handles DbGPayList.FormatText
        Dim lCode As String = "", lType As String = ""

        ' Column 1 holds the payee type code. "O", in any case and with any padding, shows OWNER;
        ' every other value, blank included, shows DRIVER.
        If e.ColIndex = 1 Then
            If e.Value.ToString.Trim.ToUpper = "O" Then
                e.Value = "OWNER"
            Else
                e.Value = "DRIVER"
            End If
        End If

        If e.ColIndex = 2 Then
            lType = ""
            ' The type is read from column 1's raw cell value for the same row, not its formatted
            ' OWNER/DRIVER text, so the "O" test below still matches.
            lType = DbGPayList.Columns(1).CellValue(e.Row).ToString.Trim.ToUpper

            lCode = ""
            lCode = e.Value.ToString.Trim.ToUpper
            ' The upper-cased code is passed through SysFunc.FillInSpace with width 20 before the
            ' name lookup. The displayed text is the trimmed code, two spaces, then the trimmed
            ' name.
            lCode = SysFunc.FillInSpace(lCode.ToString, 20)
            If lType = "O" Then
                e.Value = e.Value.ToString.Trim + "  " + SysFunc.GetOwnerName(lCode.ToString).ToString.Trim
            Else
                e.Value = e.Value.ToString.Trim + "  " + SysFunc.GetDriverName(lCode.ToString).ToString.Trim
            End If
            lCode = Nothing
        End If

    End Sub

    Private Sub DbGPayList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbGPayList.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Marked handled so the grid does not also act on Enter while the detail dialog is
            ' opened for the current row.
            e.Handled = True
            btnViewDetail_Click(sender, e)
        End If
    End Sub

    Private Sub DbGPayList_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbGPayList.MouseUp
        ' PointAt classifies the release point, and only AtDataArea arms the next double-click.
        If DbGPayList.PointAt(e.X, e.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea Then
            lDClick = True
        Else
            lDClick = False
        End If
    End Sub
End Class
