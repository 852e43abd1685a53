''' <summary>
''' The amount line of a cheque: the dollars in words and the cents as a fraction, e.g.
''' 1234.56 gives "One Thousand Two Hundred Thirty-Four Dollars and 56/100".
''' </summary>
Module DollText

    Private ReadOnly aOnes() As String = {"Zero", "One", "Two", "Three", "Four", "Five", "Six", "Seven", "Eight", "Nine", "Ten",
                                          "Eleven", "Twelve", "Thirteen", "Fourteen", "Fifteen", "Sixteen", "Seventeen", "Eighteen", "Nineteen"}
    Private ReadOnly aTens() As String = {"", "", "Twenty", "Thirty", "Forty", "Fifty", "Sixty", "Seventy", "Eighty", "Ninety"}

    Public Function Write_Num(ByVal nAmount As Double) As String
        Dim nCents As Long
        Dim nDollars As Long
        Dim cText As String = ""
        ' The amount is taken to the cent first, so 10.999 reads as eleven dollars.
        nCents = CLng(Math.Round(Math.Abs(nAmount) * 100, MidpointRounding.AwayFromZero))
        nDollars = nCents \ 100
        nCents = nCents Mod 100

        If nDollars = 0 Then
            cText = aOnes(0)
        Else
            ' Groups of three digits, from billions down to units.
            Dim aGroups() As String = {"Billion", "Million", "Thousand", ""}
            Dim aSize() As Long = {1000000000, 1000000, 1000, 1}
            For i As Integer = 0 To 3
                Dim nGroup As Long = (nDollars \ aSize(i)) Mod 1000
                If nGroup > 0 Then
                    cText = cText & " " & Hundreds(CInt(nGroup)) & " " & aGroups(i)
                End If
            Next
        End If
        cText = cText.Trim & IIf(nDollars = 1, " Dollar", " Dollars") & " and " & nCents.ToString("00") & "/100"
        Return cText.Replace("  ", " ")
    End Function

    ''' <summary>Words for 1 to 999.</summary>
    Private Function Hundreds(ByVal nNum As Integer) As String
        Dim cText As String = ""
        If nNum >= 100 Then
            cText = aOnes(nNum \ 100) & " Hundred"
            nNum = nNum Mod 100
        End If
        If nNum >= 20 Then
            cText = cText & " " & aTens(nNum \ 10)
            If nNum Mod 10 > 0 Then cText = cText & "-" & aOnes(nNum Mod 10)
        ElseIf nNum > 0 Then
            cText = cText & " " & aOnes(nNum)
        End If
        Return cText.Trim
    End Function

End Module
