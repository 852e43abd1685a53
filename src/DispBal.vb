''' <summary>
''' Displays one customer's outstanding balance in CDN and USD, both excluding and including
''' invoices flagged as bad debt. The customer code comes in through the Friend constructor. On Load
''' it is trimmed, upper-cased and passed to SysFunc.FillInSpace with a width of 20, then shown
''' beside the customer name. TotalOut then walks the transaction table on its customer index, looks
''' up each transaction's invoice and writes four totals into the numeric controls. Exit closes the
''' dialog with OK.
''' </summary>
Public Class DispBal

#Region "Global Variables"

    ''' <summary>
    ''' Customer code this form reports on; set only by the Friend constructor, normalized in Load
    ''' and cleared when the form closes.
    ''' </summary>
    Private cCustId As String

#End Region

#Region "Constructor"

    Public Sub New()

        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Calls Me.New first so the designer controls exist before the code is stored; cCode must not
    ''' be Nothing, since ToString is called on it.
    ''' </summary>
    Friend Sub New(ByVal cCode As String)

        Me.New()
        cCustId = cCode.ToString()

    End Sub

#End Region

#Region "Form Events"

    Private Sub DispBal_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        cCustId = Nothing

        'Collect Un-used memory
        GC.Collect()

    End Sub

    Private Sub DispBal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ToolTip.SetToolTip(btnExit, "Close and Exit Display Customer Outstanding Balance")

        Cursor.Current = Cursors.WaitCursor

        ' Load expects the form to have been built with a customer code, because cCustId is used
        ' here without a Nothing check.
        cCustId = cCustId.ToString.Trim.ToUpper
        ' Only codes shorter than 20 characters go through FillInSpace; longer codes are kept as
        ' they are.
        If cCustId.ToString.Length < 20 Then
            cCustId = SysFunc.FillInSpace(cCustId.ToString, 20)
        End If

        lblCust.Text = cCustId.ToString.Trim & "   " & SysFunc.GetCustomerName(cCustId.ToString).ToString.Trim
        TotalOut()

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        DialogResult = System.Windows.Forms.DialogResult.OK

    End Sub

#End Region

#Region "Procedure"

    ''' <summary>
    ''' Keeps four running totals. A transaction of type "D" is subtracted and any other type is
    ''' added, and any currency other than "CDN" counts as USD. The IncBD totals take every
    ''' transaction whose invoice is found, while the plain totals skip invoices whose BadDebt is
    ''' true. For example, a CDN type "C" for 100 and a CDN type "D" for 30 on a bad-debt invoice
    ''' give CDN 100 and CDN incl. BD 70. A transaction with no matching invoice adds to no total.
    ''' </summary>
    Private Sub TotalOut()

        Dim nTotDueCDN As Double
        Dim nTotDueUSD As Double
        Dim nTotDueCDNIncBD As Double = 0
        Dim nTotDueUSDIncBD As Double = 0
        Dim nInv As Long

        nTotDueCDN = 0
        nTotDueUSD = 0
        nInv = 0

        With SysVar.TTransTable
            .ActiveIndex = "TRANS_CUSTCODE"
            'Loop till End of Customer 
            If .Find("CUSTCODE:" & SysFunc.PrepareStr(cCustId.ToString), "TRANS_CUSTCODE", True, False) Then
                ' Relies on the TRANS_CUSTCODE order to keep a customer's rows together, and stops
                ' at the first row for another customer or at the table end.
                While DBFOpen.GetStrData(SysVar.TTransTable, "CustCode").ToString.Trim = cCustId.ToString.Trim And Not .EndOfTable

                    nInv = 0
                    nInv = DBFOpen.GetInt32Data(SysVar.TTransTable, "Invoice")
                    With SysVar.TInvoiceTable
                        If .Find("INVOICE:" & nInv, "INVOICE_INVOICE", False, False) Then
                            If DBFOpen.GetStrData(SysVar.TTransTable, "Currency").ToString.Trim = "CDN" Then
                                If DBFOpen.GetStrData(SysVar.TTransTable, "TransType") = "D" Then
                                    nTotDueCDNIncBD -= DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                                Else
                                    nTotDueCDNIncBD += DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                                End If
                            Else
                                If DBFOpen.GetStrData(SysVar.TTransTable, "TransType") = "D" Then
                                    nTotDueUSDIncBD -= DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                                Else
                                    nTotDueUSDIncBD += DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                                End If
                            End If
                            If Not DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "BadDebt") Then
                                If DBFOpen.GetStrData(SysVar.TTransTable, "Currency").ToString.Trim = "CDN" Then
                                    If DBFOpen.GetStrData(SysVar.TTransTable, "TransType") = "D" Then
                                        nTotDueCDN -= DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                                    Else
                                        nTotDueCDN += DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")

                                    End If
                                Else
                                    If DBFOpen.GetStrData(SysVar.TTransTable, "TransType") = "D" Then
                                        nTotDueUSD -= DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                                    Else
                                        nTotDueUSD += DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                                    End If
                                End If

                            End If
                        End If
                    End With
                    ' Advancing the record here is what moves the loop forward; without it the
                    ' same row would be read again and again.
                    SysVar.TTransTable.Next()
                    'Inside Loop
                End While
            End If
        End With

        'Return the Value to the Field 
        C1NOutstandCDN.Value = nTotDueCDN
        C1NOutStandUSD.Value = nTotDueUSD
        C1NCdnBD.Value = nTotDueCDNIncBD
        C1NUsdBD.Value = nTotDueUSDIncBD
        nTotDueCDN = 0
        nTotDueUSD = 0
        nTotDueCDNIncBD = 0
        nTotDueUSDIncBD = 0

    End Sub

#End Region

End Class
