Imports System.Reflection

''' <summary>
''' The input stand-ins as the program's forms use them: what is typed into a form's date, number
''' and masked boxes is what the form saves.
''' </summary>
Public Class C1InputTests

    ''' <summary>A new driver typed into DrvEdit is saved with the typed date, rate and phone
    ''' digits; a date box left empty is saved as NULL.</summary>
    <Fact>
    Public Sub DrvEditSavesWhatWasTyped()
        TestHelp.OpenNewSet()
        Try
            Dim frm As New DrvEdit("", True, "ADD")
            TestHelp.Answer(
                Sub()
                    frm.Show()
                    Application.DoEvents()
                    TypeInto(frm.TxtLastName, "SMITH")
                    TypeInto(frm.TdbPhone, "6045551234")
                    TypeInto(frm.C1DStartDate, "2026-03-15")
                    TypeInto(frm.C1NHourRate, "27.50")
                    frm.TxtLastName.Focus()
                    Application.DoEvents()
                    Assert.Equal(#3/15/2026#, CDate(frm.C1DStartDate.Text).Date)
                    frm.btnSave.PerformClick()
                    Application.DoEvents()
                    frm.Close()
                End Sub)

            Assert.Equal("6045551234", DBFOpen.GetStrData(SysVar.TDriverTable, "Phone").ToString.Trim)
            Assert.Equal(#3/15/2026#, CDate(SysVar.TDriverTable.Get("StartDate").Value))
            Assert.Equal(27.5, DBFOpen.GetDoubleData(SysVar.TDriverTable, "HourRate"))
            Assert.True(SysVar.TDriverTable.Get("EndDate").IsNull)
        Finally
            TestHelp.CloseSet()
        End Try
    End Sub

    ''' <summary>Sales Tax Defaults shows the shipped GST rate 0.05 as 5 %, and 7 typed as the PST
    ''' rate is saved as 0.07.</summary>
    <Fact>
    Public Sub TaxDefaultShowsAndSavesPercent()
        TestHelp.OpenNewSet()
        Try
            Dim frm As New TaxDefault
            TestHelp.Answer(
                Sub()
                    frm.Show()
                    Application.DoEvents()
                    Assert.Equal("5.00 %", frm.C1NGstRate.Text)
                    TypeInto(frm.C1NPSTRate, "7")
                    frm.txtGstNo.Focus()
                    Application.DoEvents()
                    frm.btnSave.PerformClick()
                    Application.DoEvents()
                End Sub)

            SysVar.TSysValueTable.First()
            Assert.Equal(0.07, DBFOpen.GetDoubleData(SysVar.TSysValueTable, "PstRate"))
        Finally
            TestHelp.CloseSet()
        End Try
    End Sub

    ''' <summary>Focuses the box, selects what it shows and types the text key by key
    ''' (WM_CHAR), as the keyboard does.</summary>
    Private Shared Sub TypeInto(ByVal ctl As TextBoxBase, ByVal cText As String)
        ctl.Focus()
        ctl.SelectAll()
        Dim oWndProc As MethodInfo = GetType(Control).GetMethod("WndProc", BindingFlags.Instance Or BindingFlags.NonPublic)
        For Each ch As Char In cText
            oWndProc.Invoke(ctl, New Object() {Message.Create(ctl.Handle, &H102, New IntPtr(AscW(ch)), IntPtr.Zero)})
        Next
    End Sub

End Class
