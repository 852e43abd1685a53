' Builds and previews a payment statement for one driver or owner payment, chosen by the payment
' number given to the constructor. On load, a status window is shown while the list builder runs.
' The builder fills a page header with company, date, page numbers, payee and cheque details from
' the payment head record. It then fills a body table with rows for each amount record, extra rows
' for second containers and hourly job details, and a closing total. The document is generated,
' shown modally and cleared, and it is disposed when the form closes.
Imports C1.C1Preview

Public Class PrDrChqDet

    Private nDrPayNum As Int64

    Public Sub New()

        MyBase.New()

        '   This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Chaining to the parameterless constructor runs InitializeComponent before the payment number
    ''' is stored. Load later reads that number.
    ''' </summary>
    Friend Sub New(ByVal nPayNum As Int64)

        MyClass.New()
        nDrPayNum = nPayNum

    End Sub

    Private Sub PrDrChqDet_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        nDrPayNum = 0
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    Private Sub PrDrChqDet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim oPreviewDialogN As PreviewNew

        Windows.Forms.Cursor.Current = Cursors.Default
        Dim frmS As New frmStatus
        frmS.Show("Creating Driver/Owner Payment List. Please Wait...")
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        PrDrPayList()
        Pdoc.Generate()
        Windows.Forms.Cursor.Current = Cursors.Default
        frmS.Dispose()
        oPreviewDialogN = New PreviewNew(Pdoc, "Print Driver/Owner Payment List", False)
        oPreviewDialogN.ShowDialog(Me)
        oPreviewDialogN.Dispose()
        Pdoc.Clear()
        GC.Collect()
        Windows.Forms.Cursor.Current = Cursors.Default
        DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    ''' <summary>
    ''' Reads the payment head, amount, job and hourly detail tables through their global cursors.
    ''' This moves their current positions.
    ''' </summary>
    Private Sub PrDrPayList()

        Dim nRow As Int32 = 0
        Dim cText As String = ""


        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim oFont As Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        Dim oFontBold As Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        Dim c1rt As RenderTable
        Dim c1rtl As RenderTable

        c1rt = New RenderTable(Pdoc)
        c1rtl = New RenderTable(Pdoc)

        TSysValueTable.First()
        nRow = 0

        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"
        Pdoc.PageLayout.PageHeader = c1rt

        c1rt.Cols(0).SizingMode = TableSizingModeEnum.Stretch
        c1rt.Cols(1).SizingMode = TableSizingModeEnum.Stretch
        c1rt.Cols(2).SizingMode = TableSizingModeEnum.Stretch
        c1rt.Style.Spacing.Bottom = "2mm"
        c1rt.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        c1rt.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        c1rt.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
        ' Row 0 spans all three columns so the company name centres across the page. Row 1 uses
        ' the left and right columns for the date and page counter.
        c1rt.Cells(0, 0).SpanCols = 3
        c1rt.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        c1rt.Cells(0, 0).Text = GetStrData(TSysValueTable, "Company").ToString.Trim
        c1rt.Cells(0, 0).Style.FontSize = 14.0
        c1rt.Cells(0, 0).Style.FontBold = True
        c1rt.Cells(0, 0).Style.FontUnderline = True
        c1rt.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        c1rt.Cells(1, 0).Style.FontBold = True
        ' [PageNo] and [PageCount] are preview tags that are filled in when pages are rendered.
        c1rt.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        c1rt.Cells(1, 2).Style.FontBold = True
        c1rt.Rows(1).Style.FontSize = 10

        TDrPayHeadTable.Find("DRPAYNUM:" & nDrPayNum, "DRPAYHEAD_DRPAYNUM", False, False)
        ' A PaidType of "D" names a driver; any other value is looked up as an owner.
        If GetStrData(TDrPayHeadTable, "PaidType") = "D" Then
            cText = "Driver Payment To: " & GetDriverName(GetStrData(TDrPayHeadTable, "PaidTo")).ToString.Trim
        Else
            cText = "Owner Payment To: " & GetOwnerName(GetStrData(TDrPayHeadTable, "PaidTo")).ToString.Trim
        End If
        c1rt.Cells(2, 0).SpanCols = 3
        c1rt.Cells(2, 0).Text = cText.ToString.Trim
        c1rt.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        c1rt.Cells(2, 0).Style.FontBold = True
        c1rt.Cells(2, 0).Style.FontSize = 10


        ' Without a cheque date, the line shows only the amount and cheque number.
        If TDrPayHeadTable.Get("CheqDate").IsNull Then
            cText = "Payment Amount: " & Format(GetDoubleData(TDrPayHeadTable, "CheqAmt"), "$##,###,##0.00") & "   Cheque #: " _
            & GetStrData(TDrPayHeadTable, "CheqNo").ToString.Trim
        Else
            cText = "Payment Amount: " & Format(GetDoubleData(TDrPayHeadTable, "CheqAmt"), "$##,###,##0.00") & "   Cheque Date: " _
            & Format(TDrPayHeadTable.Get("CheqDate").Value, "MMM dd, yyyy") & "   Cheque Number: " & _
            GetStrData(TDrPayHeadTable, "CheqNo").ToString.Trim
        End If
        c1rt.Cells(3, 0).SpanCols = 3
        c1rt.Cells(3, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        c1rt.Cells(3, 0).Text = cText.ToString.Trim
        c1rt.Cells(3, 0).Style.FontBold = True
        c1rt.Rows(3).Style.FontSize = 10
        nRow = 0

        ' Row 0 is the column heading, repeated at the top of each page. Data rows therefore start
        ' at row 1.
        c1rtl.RowGroups(0, 1).PageHeader = True
        c1rtl.Cols(0).Width = 0.9
        c1rtl.Cols(1).Width = 1.1
        c1rtl.Cols(2).Width = 2.5
        c1rtl.Cols(3).Width = 2.5
        c1rtl.Cols(4).Width = 1.1
        c1rtl.Cells(0, 0).Text = "DATE"
        c1rtl.Cells(0, 1).Text = "Container #"
        c1rtl.Cells(0, 2).Text = "Moved FROM / Description"
        c1rtl.Cells(0, 3).Text = "Moved TO"
        c1rtl.Cells(0, 4).Text = "AMOUNT"
        c1rtl.Rows(0).Style.Font = oFontBold
        c1rtl.Cols(4).Style.TextAlignHorz = AlignHorzEnum.Right
        ' This replaces the font set two lines above, so the heading prints in 10pt bold.
        c1rtl.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 10, FontStyle.Bold)
        c1rtl.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        c1rtl.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        c1rtl.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)
        nRow = 1
        Dim cJobNo As String = ""
        Dim nAmt As Double = 0
        TDrAmtTable.ActiveIndex = "DRAMT_DRPAYNUM"
        TDrAmtTable.Find("DRPAYNUM:" & nDrPayNum, "DRAMT_DRPAYNUM", True, False)

        ' Walks amount records forward while DrPayNum still equals this payment. This relies on
        ' the DRAMT_DRPAYNUM index keeping a payment's records together.
        Do Until TDrAmtTable.EndOfTable Or GetInt64Data(TDrAmtTable, "DrPayNum") <> nDrPayNum
            If TDrAmtTable.Get("DrDate").IsNull Then
                c1rtl.Cells(nRow, 0).Text = " "
            Else
                c1rtl.Cells(nRow, 0).Text = Format(TDrAmtTable.Get("DrDate").Value, "MMM dd, yyyy")
            End If
            ' cJobNo is reloaded for every amount record. When it is blank, the container cell
            ' stays empty and the second-container and hourly steps below are skipped.
            cJobNo = GetStrData(TDrAmtTable, "JobNo").ToString.Trim
            If cJobNo.ToString.Length > 0 Then
                ' The job number is padded to 10 characters before the key lookup. The same padded
                ' value is reused below for the second container and the hourly detail key.
                cJobNo = FillFieldSpace(cJobNo.ToString, 10)
                If TJobNoTable.Find("JOBNO:" & PrepareStr(cJobNo.ToString), "JOBNO_JOBNO", False, False) Then
                    c1rtl.Cells(nRow, 1).Text = GetStrData(TJobNoTable, "Container").ToString.Trim
                Else
                    c1rtl.Cells(nRow, 1).Text = " "
                End If
            End If
            If GetStrData(TDrAmtTable, "InvType") = "I" Then
                ' For an "I" record whose job number starts with H, the from and to columns merge
                ' into one cell showing the pick-up text with hours and rate. Other "I" records
                ' show from and to separately.
                If Mid(cJobNo.ToString, 1, 1) = "H" Then
                    c1rtl.Cells(nRow, 2).SpanCols = 2
                    cText = GetStrData(TDrAmtTable, "PickFrom").ToString.Trim
                    cText = cText.ToString & "   Hours:  " & Format(GetDoubleData(TDrAmtTable, "Hours"), "###,##0.00")
                    cText = cText.ToString & "   @ Rate:  " & Format(GetDoubleData(TDrAmtTable, "HourlyRate"), "$###,##0.00")
                    c1rtl.Cells(nRow, 2).Text = cText.ToString.Trim
                Else
                    c1rtl.Cells(nRow, 2).Text = GetStrData(TDrAmtTable, "PickFrom").ToString.Trim
                    c1rtl.Cells(nRow, 3).Text = GetStrData(TDrAmtTable, "DropAt").ToString.Trim
                End If
            Else
                ' Non-"I" records always merge the from and to columns. Only "D" records get the
                ' DEDUCTION prefix.
                c1rtl.Cells(nRow, 2).SpanCols = 2
                If GetStrData(TDrAmtTable, "InvType").ToString = "D" Then
                    c1rtl.Cells(nRow, 2).Text = "DEDUCTION:  " & GetStrData(TDrAmtTable, "PickFrom").ToString.Trim
                Else
                    c1rtl.Cells(nRow, 2).Text = GetStrData(TDrAmtTable, "PickFrom").ToString.Trim
                End If
            End If
            If GetStrData(TDrAmtTable, "InvType") = "D" Then
                ' Deductions print in parentheses, so 25.5 shows as ($25.50).
                c1rtl.Cells(nRow, 4).Text = Format(GetDoubleData(TDrAmtTable, "Amount"), "($#,###,##0.00)")
            Else
                c1rtl.Cells(nRow, 4).Text = Format(GetDoubleData(TDrAmtTable, "Amount"), "$#,###,##0.00")
            End If
            c1rtl.Rows(nRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
            nRow = nRow + 1
            ' A job with a second container gets an extra row holding only that container under
            ' column 1. nRow advances again, so the next record starts below it.
            If cJobNo.ToString.Length > 0 Then
                cJobNo = FillFieldSpace(cJobNo.ToString, 10)
                If TJobNoTable.Find("JOBNO:" & PrepareStr(cJobNo.ToString), "JOBNO_JOBNO", False, False) Then
                    If GetStrData(TJobNoTable, "Container2").ToString.Trim.Length > 0 Then
                        c1rtl.Cells(nRow, 1).Text = GetStrData(TJobNoTable, "Container2").ToString.Trim
                        c1rtl.Rows(nRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
                        nRow = nRow + 1
                    End If
                End If
            End If
            ' The total subtracts "D" records and adds every other type, rounding to cents after
            ' each step. For example, 100.00 "I" then 25.50 "D" gives 74.50.
            If GetStrData(TDrAmtTable, "InvType").ToString = "D" Then
                nAmt = nAmt - GetDoubleData(TDrAmtTable, "Amount")
            Else
                nAmt = nAmt + GetDoubleData(TDrAmtTable, "Amount")
            End If
            nAmt = Math.Round(nAmt, 2)
            ' Hourly jobs are followed by their detail rows from the hourly table, matched on
            ' HourlyId equal to the padded job number. These rows show date, container, from and
            ' to but no amount, so they do not change the total.
            If GetStrData(TDrAmtTable, "InvType") = "I" Then
                If Mid(cJobNo.ToString, 1, 1) = "H" Then
                    THDetTable.ActiveIndex = "HDET_HJOB"
                    If THDetTable.Find("HOURLYID:" & PrepareStr(cJobNo.ToString), "HDET_HJOB", True, False) Then
                        Do Until GetStrData(THDetTable, "HourlyId").ToString <> cJobNo.ToString Or THDetTable.EndOfTable
                            If THDetTable.Get("DrDate").IsNull Then
                                c1rtl.Cells(nRow, 0).Text = " "
                            Else
                                c1rtl.Cells(nRow, 0).Text = Format(THDetTable.Get("DrDate").Value, "MMM dd, yyyy")
                            End If
                            If TJobNoTable.Find("JOBNO:" & PrepareStr(GetStrData(THDetTable, "JobNo").ToString), "JOBNO_JOBNO", False, False) Then
                                c1rtl.Cells(nRow, 1).Text = GetStrData(TJobNoTable, "Container").ToString.Trim
                            Else
                                c1rtl.Cells(nRow, 1).Text = " "
                            End If
                            c1rtl.Cells(nRow, 2).Text = GetStrData(THDetTable, "PickFrom").ToString.Trim
                            c1rtl.Cells(nRow, 3).Text = GetStrData(THDetTable, "DropAt").ToString.Trim
                            c1rtl.Rows(nRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
                            nRow = nRow + 1
                            If TJobNoTable.Find("JOBNO:" & PrepareStr(GetStrData(THDetTable, "JobNo").ToString), "JOBNO_JOBNO", False, False) Then
                                If GetStrData(TJobNoTable, "Container2").ToString.Trim.Length > 0 Then
                                    c1rtl.Cells(nRow, 1).Text = GetStrData(TJobNoTable, "Container2").ToString.Trim
                                    c1rtl.Rows(nRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
                                    nRow = nRow + 1
                                End If
                            End If
                            THDetTable.Next()
                        Loop
                    End If
                End If
            End If
            TDrAmtTable.Next()
        Loop
        ' The label spans the first four columns, so the total lines up under the AMOUNT column.
        c1rtl.Cells(nRow, 0).SpanCols = 4
        c1rtl.Cells(nRow, 0).Text = "Payment Total:"
        c1rtl.Cells(nRow, 0).Style.TextAlignHorz = AlignHorzEnum.Right
        c1rtl.Cells(nRow, 4).Text = Format(nAmt, "$#,###,##0.00")
        c1rtl.Rows(nRow).Style.Font = oFont
        nRow = nRow + 1
        c1rtl.CellStyle.FontSize = 9

        c1rtl.CellStyle.Padding.All = "1mm"
        c1rtl.Style.Borders.All = New LineDef(New Unit("1pt"), Color.Black)

        c1rtl.Style.GridLines.All = New LineDef(New Unit("1pt"), Color.Black)
        c1rtl.Style.GridLines.Horz = New LineDef(New Unit("1pt"), Color.Black)
        c1rtl.Style.GridLines.Vert = New LineDef(New Unit("1pt"), Color.Black)
        ' The table is added to the body only after all rows are filled, so the preview sees the
        ' finished table when Pdoc.Generate runs in Load.
        Pdoc.Body.Children.Add(c1rtl)

        c1rtl = Nothing
        c1rt = Nothing

        nRow = 0
        oFont = Nothing
        oFontBold = Nothing
        cJobNo = Nothing
        nAmt = Nothing
        cText = Nothing

        Windows.Forms.Cursor.Current = Cursors.Default

    End Sub
End Class
