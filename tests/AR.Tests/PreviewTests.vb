Imports System.IO
Imports C1.Win.C1Preview

''' <summary>
''' Reports and cheques as the program builds them, read back from the text of the preview.
''' </summary>
Public Class PreviewTests
    Implements IDisposable

    ''' <summary>
    ''' Each test starts on a fresh data set, closed again in Dispose.
    ''' </summary>
    Public Sub New()
        TestHelp.OpenNewSet()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        TestHelp.CloseSet()
    End Sub

    ''' <summary>The text the preview form shows.</summary>
    Private Shared Function PreviewText(ByVal f As Form) As String
        ' Takes the first control named C1PInv anywhere under the form and returns the text of its
        ' preview pane.
        Return CType(f.Controls.Find("C1PInv", True)(0), C1PrintPreviewControl).PreviewPane.Text
    End Function

    ''' <summary>
    ''' Recursive: the direct buttons of the control come first, then those of each child in turn,
    ''' so buttons nested in containers are included.
    ''' </summary>
    Private Shared Function Buttons(ByVal c As Control) As List(Of Button)
        Dim lst As List(Of Button) = c.Controls.OfType(Of Button).ToList
        For Each k As Control In c.Controls
            lst.AddRange(Buttons(k))
        Next
        Return lst
    End Function

    <Fact>
    Public Sub PrCustList_PreviewShowsEachCustomerAndTheCount()
        With SysVar.TCustomerTable
            .Insert() : .PutString("Cust_Code", "CUST2") : .PutString("Company", "SECOND FREIGHT") : .PutString("City", "HAMILTON") : .Post()
            .Insert() : .PutString("Cust_Code", "CUST1") : .PutString("Company", "FIRST HAULAGE") : .PutString("City", "TORONTO") : .Post()
        End With
        Dim cText As String = Nothing
        ' The form builds the list on Load, previews it modally and closes itself.
        TestHelp.Answer(Sub()
                            Using f As New PrCustList
                                f.Show()
                            End Using
                        End Sub,
                        Sub(w)
                            If TypeOf w Is PreviewNew Then cText = PreviewText(w)
                            w.Close()
                        End Sub)
        Assert.NotNull(cText)
        Assert.Contains("CUSTOMER LIST", cText)
        Assert.Contains("Page: 1 of  1", cText)
        Assert.Contains("TOTAL CUSTOMERS:  2", cText)
        Assert.Contains("TORONTO", cText)
        ' IndexOf > 0 requires FIRST HAULAGE to be present. It must come before SECOND FREIGHT
        ' although it was inserted second.
        Assert.True(cText.IndexOf("FIRST HAULAGE") > 0 AndAlso cText.IndexOf("FIRST HAULAGE") < cText.IndexOf("SECOND FREIGHT"))
    End Sub

    <Fact>
    Public Sub PayOnePay_ChequePutsPayeeAndAmountInWordsAtTheLayoutFields()
        With SysVar.TVendorTable
            .Insert() : .PutString("Vendor", "V1") : .PutString("Name", "ACME SUPPLY") : .PutString("Addr1", "12 MAIN ST")
            .PutString("City", "TORONTO") : .PutString("Province", "ON") : .Post()
        End With
        With SysVar.TPayableTable
            .Insert() : .PutInt64("PayId", 1) : .PutString("Vendor", "V1") : .PutString("InvoiceNum", "INV9")
            .PutString("Status", "DUE") : .PutDouble("Total", 1234.5) : .PutDouble("Amt_Paid", 0) : .PutDouble("OutStand", 1234.5) : .Post()
        End With
        ' Copies the cheque layout into the data path. PayOnePay prints with it, and the check
        ' below reads the same file.
        File.Copy(Path.Combine(TestHelp.AppDir(), "CHEQ_JALDANIX.XML"), SysVar.iDataFilePath & "CHEQ_JALDANIX.XML")
        Dim cText As String = Nothing
        Using f As New PayOnePay(1)
            f.Show()
            ' Print Cheque prints the cheque (the print dialog is read and cancelled), then asks
            ' whether to post (answered No).
            TestHelp.Answer(Sub() CType(f.Controls.Find("btnPrintCheque", True)(0), Button).PerformClick(),
                            Sub(w)
                                ' The preview is looked up among the open forms and not taken from
                                ' w. Its text is kept from the first time only.
                                Dim pv As PreviewNew = Application.OpenForms.OfType(Of PreviewNew).FirstOrDefault
                                If pv IsNot Nothing AndAlso cText Is Nothing Then cText = PreviewText(pv)
                                ' Each window is answered No if it has such a button; otherwise it
                                ' is closed, which cancels the print dialog.
                                Dim btnNo As Button = Buttons(w).FirstOrDefault(Function(b) b.Text.Replace("&", "") = "No")
                                If btnNo Is Nothing Then w.Close() Else btnNo.PerformClick()
                            End Sub)
        End Using
        Assert.NotNull(cText)
        Dim lines() As String = cText.Replace(vbCr, "").Split(CChar(vbLf))
        Dim rep As New C1.C1Report.C1Report
        rep.Load(SysVar.iDataFilePath & "CHEQ_JALDANIX.XML", "CHEQUE_DATE")
        ' The page text has 15 characters to the inch and 6 lines to the inch.
        Dim At = Function(cField As String, cValue As String) As Boolean
                     Dim nLine As Integer = CInt(Math.Floor((rep.Fields(cField).Top + 575) / 1440 * 6 + 0.5))
                     Dim nCol As Integer = CInt(Math.Floor((rep.Fields(cField).Left + 575) / 1440 * 15 + 0.5))
                     ' The length is checked first, so Substring cannot throw on a short line.
                     Return lines(nLine).Length >= nCol + cValue.Length AndAlso lines(nLine).Substring(nCol, cValue.Length) = cValue
                 End Function
        Assert.True(At("PAYEE", "ACME SUPPLY"))
        Assert.True(At("ADDRESS1", "12 MAIN ST"))
        ' The expected words come from the same DollText.Write_Num, trimmed.
        Assert.True(At("WRITE_DOLL", DollText.Write_Num(1234.5).Trim))
        Assert.True(At("AMOUNT_NUM", "1,234.50"))
    End Sub

End Class
