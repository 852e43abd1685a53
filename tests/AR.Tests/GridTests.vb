Imports C1.Win.C1TrueDBGrid

''' <summary>
''' The data grid as the forms use it: a list shows the columns of its layout and hands the row the
''' user picks to the code; an editable grid takes a typed amount that the form's own checks keep
''' or refuse.
''' </summary>
Public Class GridTests
    Implements IDisposable

    Public Sub New()
        TestHelp.OpenNewSet()
        ' The read connection, as FrmMain opens it after the log in.
        SysVar.TCon = DBFOpen.ReturnConn(SysVar.TCon, "R")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        SysVar.TCon.Close()
        TestHelp.CloseSet()
    End Sub

    Private Shared Function Ctl(Of T As Control)(ByVal f As Form, ByVal cName As String) As T
        Return CType(f.Controls.Find(cName, True)(0), T)
    End Function

    ''' <summary>Types cText into a cell as a user does, and leaves the cell.</summary>
    Private Shared Sub TypeInto(ByVal g As DataGridView, ByVal nRow As Integer, ByVal nCol As Integer, ByVal cText As String)
        g.CurrentCell = g.Rows(nRow).Cells(nCol)
        g.BeginEdit(True)
        g.EditingControl.Text = cText
        g.EndEdit()
    End Sub

    <Fact>
    Public Sub FrmCust_ShowsLayoutAndEditsPickedRow()
        With SysVar.TCustomerTable
            For Each cCode As String In {"ACME", "BETA", "CORE"}
                .Insert() : .PutString("Cust_Code", cCode) : .PutString("Company", cCode & " LTD") : .Post()
            Next
        End With
        Using f As New FrmCust
            f.Show()
            Dim g = Ctl(Of C1TrueDBGrid)(f, "DbGCust")
            Dim v As DataGridView = g
            Assert.Equal({"Customer Code", "Company", "Address", "City", "Phone", "Contact", "E-Mail", "Customer Since"},
                         v.Columns.Cast(Of DataGridViewColumn).OrderBy(Function(c) c.DisplayIndex).Select(Function(c) c.HeaderText).ToArray)
            Assert.Equal("BETA LTD", v.Rows(1).Cells(1).FormattedValue.ToString.Trim)

            Dim cOpened As String = ""
            Dim edit = Sub() TestHelp.Answer(Sub() Ctl(Of Button)(f, "btnEdit").PerformClick(),
                                             Sub(d)
                                                 cOpened = Ctl(Of TextBox)(d, "txtCust_Code").Text.Trim
                                                 Ctl(Of Button)(d, "btnCancel").PerformClick()
                                             End Sub)
            ' The user clicks the third row.
            v.CurrentCell = v.Rows(2).Cells(3)
            edit()
            Assert.Equal("CORE", cOpened)

            ' The filter bar leaves one row, which is then the one the code reads.
            g.Controls.OfType(Of TextBox)().First.Text = "BE"
            Assert.Equal(1, g.Splits(0).Rows.Count)
            edit()
            Assert.Equal("BETA", cOpened)
        End Using
    End Sub

    <Fact>
    Public Sub PayInv_TypedApplyAmountIsKeptOrRefused()
        With SysVar.TCustomerTable
            .Insert() : .PutString("Cust_Code", "ACME") : .PutString("Company", "ACME LTD") : .Post()
        End With
        With SysVar.TTransTable
            .Insert() : .PutString("CustCode", "ACME") : .PutInt64("Invoice", 7) : .PutString("TransType", "I")
            .PutDouble("Total", 100.0) : .PutDateTime("TransDate", Today) : .PutString("Currency", SysFunc.GetDefaultCurrency) : .Post()
        End With
        Using f As New PayInv
            f.Show()
            Ctl(Of C1.Win.C1Input.C1NumericEdit)(f, "C1NAmount").Value = 60.0
            Dim t = Ctl(Of TextBox)(f, "txtSchCustCode")
            t.Text = "ACME"
            ' Leaving the customer box fills the grid with the open invoices.
            t.Focus()
            TestHelp.Answer(Sub() Ctl(Of Control)(f, "CmbPayType").Focus())
            Dim g = Ctl(Of C1TrueDBGrid)(f, "DbGPay")
            Assert.Equal(1, g.Splits(0).Rows.Count)
            Assert.Equal(100.0, CDbl(g(0, 3)))

            TypeInto(g, 0, 4, "25")
            Assert.Equal(25.0, CDbl(g(0, 4)))
            Assert.Equal("$25.00", Ctl(Of Label)(f, "lblApplied").Text)

            ' More than is left to apply: the form says so and the old amount stays.
            Dim cMsg As String = ""
            TestHelp.Answer(Sub() TypeInto(g, 0, 4, "80"), Sub(d)
                                                                cMsg = d.Text
                                                                d.Close()
                                                            End Sub)
            Assert.Equal("Amount Entered Validation", cMsg)
            Assert.Equal(25.0, CDbl(g(0, 4)))
        End Using
    End Sub

End Class
