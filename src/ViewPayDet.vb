''' <summary>
''' Shows the payment detail rows for one payment number in a grid. The numbered constructor stores
''' the number, and the Load handler then calls OpenDatabases. OpenDatabases reads the matching
''' DRAMT rows, sorted by date, and binds them to the grid. The grid's FormatText handler turns
''' one-letter invoice type codes into words as they are shown. Closing the form clears the number
''' and disposes the grid.
''' </summary>
Public Class ViewPayDet
    ''' <summary>
    ''' Payment number used to filter the query. It stays zero if the parameterless constructor is
    ''' used.
    ''' </summary>
    Dim nDrPayNum As Long

    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
    End Sub

    Friend Sub New(ByVal nPayNum As Long)
        ' Chaining to New runs InitializeComponent first, so the controls exist before Load binds
        ' the grid.
        Me.New()
        'ViewDrAmt - Variable Setup
        nDrPayNum = nPayNum

    End Sub

    'ViewDrAmt - Open Databases 
    Private Sub OpenDatabases()
        Dim oDADrAmt As VistaDB.Provider.VistaDBDataAdapter = Nothing
        Dim bResume As Boolean = True
        Dim oDSViewPayDet As System.Data.DataSet
        ' INVTYPE is the fifth name here, zero-based index 4, and the FormatText handler relies on
        ' that position.
        Dim sSQLSetDrAmt As String = "DRIVERID, UNITNO, DRDATE, OWNID, INVTYPE, PAY, AMOUNT, OUTSTAND, AMTTOPAY, JOBNO, " & _
                                     "PICKFROM, DROPAT, DRAMTNUM"

        ' Each failure shows the message; on Retry the adapter and query are built again. The loop
        ' ends once the fill and the grid binding both succeed, or when Cancel is chosen.
        While bResume = True
            Try
                oDADrAmt = New VistaDB.Provider.VistaDBDataAdapter

                'DRAMT
                oDADrAmt.SelectCommand = New VistaDB.Provider.VistaDBCommand("SELECT " & _
                                                                             sSQLSetDrAmt.ToString & _
                                                                             " FROM DRAMT WHERE DRPAYNUM = @DRPAYNUM ORDER BY DRAMT.DRDATE", SysVar.TCon)
                ' The payment number is passed as a query parameter, so it is never spliced into
                ' the SQL text.
                oDADrAmt.SelectCommand.Parameters.AddWithValue("@DRPAYNUM", nDrPayNum)

                ' Each attempt fills a new DataSet, so rows from a failed fill are not bound on a
                ' retry.
                oDSViewPayDet = New System.Data.DataSet()

                'DRAMT
                oDADrAmt.Fill(oDSViewPayDet, "DRAMT")

                'Setting Grid Data Sources 
                DbGDrAmt.SetDataBinding(oDSViewPayDet, "DRAMT", True)

                bResume = False
                oDADrAmt.Dispose()
            Catch ex As System.Exception
                If oDADrAmt IsNot Nothing Then
                    If oDADrAmt.SelectCommand IsNot Nothing Then oDADrAmt.SelectCommand.Dispose()
                    oDADrAmt.Dispose()
                    oDADrAmt = Nothing
                End If
                ' The message includes the stack trace. Cancel ends the loop with the grid left
                ' unbound.
                If MsgBox(ex.Message & " " & ex.StackTrace, MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel, "Driver / Owner Payment Detail Database Connection - SQL Error") = MsgBoxResult.Cancel Then
                    bResume = False
                End If
            End Try
        End While

        bResume = False
        sSQLSetDrAmt = Nothing

    End Sub

    'Closing Event on ViewPayDet
    Private Sub ViewPayDet_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        nDrPayNum = 0
        'Dispose of the grid
        DbGDrAmt.Dispose()
        System.GC.Collect()
    End Sub

    'Form_Load Event
    Private Sub ViewPayDet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(Me.BtnExit, "Close and Exit Driver/Owner Payment Detail Screen")
        OpenDatabases()
        ' Restores the normal cursor once the query and binding have finished.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    'Enter Tabbing Event
    Private Sub ViewPayDet_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter, Chr(13), is swallowed and sent on as Tab, so it moves focus instead of being
        ' typed.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    'Close Button Event
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        ' On a form shown with ShowDialog, setting DialogResult closes it and returns OK to the
        ' caller.
        DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    'Format Text Event on DrAmt
    Private Sub DbGDrAmt_FormatText(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FormatTextEventArgs) Handles DbGDrAmt.FormatText
        If e.ColIndex = 4 Then
            'INVTYPE
            If e.Value = "I" Then
                e.Value = "INVOICE  "
            End If
            If e.Value = "D" Then
                e.Value = "DEDUCTION"
            End If
            If e.Value = "O" Then
                e.Value = "OTHER PAY"
            End If

        End If

    End Sub

End Class
