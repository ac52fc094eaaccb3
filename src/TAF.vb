''' <summary>
''' Spells an amount in words. Digital rounds the amount to two places, spells the whole part and
''' the two fraction digits each with AmountWord, and adds the unit names it is given, choosing
''' Filses for fractions of three to nine; it then appends a fixed closing phrase. AmountWord pads
''' the whole number to twelve digits and builds units and tens, then hundreds, then the three-digit
''' groups of thousands, millions and billions. It calls itself to spell each group's count and
''' joins the parts with a fixed separator. Both use On Error Resume Next, so a failing statement is
''' skipped.
''' </summary>
Module TAF
    Public Function Digital(ByVal AMOUNT As Decimal, ByVal Dinar As String, ByVal Dinars As String, ByVal Fils As String, ByVal Filses As String)
        On Error Resume Next
        Dim IntAmount As Decimal
        Dim D3 As Integer
        Dim STR1 As Object
        Dim STR2 As Object
        Dim STR3 As Object
        Dim STR2s As Object
        Dim STR As Object
        Dim STRD3 As String
        STRD3 = " " & Dinar & " "
        STR2 = " " & Fils & " "
        STR2s = " " & Filses & " "
        STR3 = " " & Dinars & " "
        ' The sign is dropped, so a negative amount reads the same as its absolute value. The whole
        ' part is taken after rounding to the fils, as the fraction below is, so 5.996 reads six.
        IntAmount = Int(Math.Abs(Math.Round(AMOUNT, 2, MidpointRounding.AwayFromZero)))
        ' Three to ten whole units take the plural name.
        If IntAmount >= 3 And IntAmount <= 10 Then STRD3 = STR3
        D3 = Val(Microsoft.VisualBasic.Right(Format(AMOUNT, "000000000000.00"), 2))
        STR1 = AmountWord(IntAmount)
        STR3 = AmountWord(D3)
        If STR1 <> "" And D3 <= 2 Then
            STR = STR1 & STRD3 & " و " & STR3 & STR2 & "فقط لاغير "
        End If
        If STR1 <> "" And (D3 >= 3 And D3 <= 9) Then
            STR = STR1 & STRD3 & " و " & STR3 & STR2s & "فقط لاغير "
        End If
        If STR1 <> "" And (D3 > 9) Then
            STR = STR1 & STRD3 & " و " & STR3 & STR2 & "فقط لاغير "
        End If
        If STR1 = "" And D3 <= 2 Then
            STR = STR3 & STR2 & "فقط لاغير "
        End If
        If STR1 = "" And (D3 >= 3 And D3 <= 9) Then
            STR = STR3 & STR2s & "فقط لاغير "
        End If
        If STR1 = "" And D3 > 9 Then
            STR = STR3 & STR2 & "فقط لاغير "
        End If
        If STR1 = "" And D3 = 0 Then
            STR = ""
        End If
        If STR1 <> "" And D3 = 0 Then
            STR = STR1 & STRD3 & "فقط لاغير "
        End If
        Digital = STR
    End Function
    Private Function AmountWord(ByVal AMOUNT As Decimal) As String
        On Error Resume Next

        Dim D1 As Integer
        Dim D2 As Integer
        Dim D3 As Integer
        Dim D4 As Integer
        Dim Strn As String
        Dim STR1 As Object
        Dim STR2 As Object
        Dim STR3 As Object
        Dim STR4 As Object
        Dim N As Decimal
        N = Int(AMOUNT)
        Strn = Format(N, "000000000000")
        D1 = Val(Mid(Strn, 12, 1))
        Select Case D1
            Case 1
                STR1 = "واحد"
            Case 2
                STR1 = "اثنان"
            Case 3
                STR1 = "ثلاثة"
            Case 4
                STR1 = "اربعة"
            Case 5
                STR1 = "خمسة"
            Case 6
                STR1 = "ستة"
            Case 7
                STR1 = "سبعة"
            Case 8
                STR1 = "ثمانية"
            Case 9
                STR1 = "تسعة"
        End Select
        D2 = Val(Mid(Strn, 11, 1))
        Select Case D2
            Case 1
                STR2 = "عشر"
            Case 2
                STR2 = "عشرون"
            Case 3
                STR2 = "ثلاثون"
            Case 4
                STR2 = "اربعون"
            Case 5
                STR2 = "خمسون"
            Case 6
                STR2 = "ستون"
            Case 7
                STR2 = "سبعون"
            Case 8
                STR2 = "ثمانون"
            Case 9
                STR2 = "تسعون"
        End Select
        If STR1 <> "" And D2 > 1 Then
            STR2 = STR1 & " و" & STR2
        End If
        If STR2 = "" Then STR2 = STR1

        If D1 = 0 And D2 = 1 Then
            STR2 = STR2 & "ة"
        End If
        If D1 = 1 And D2 = 1 Then
            STR2 = "احدى عشر"
        End If
        If D1 = 2 And D2 = 1 Then
            STR2 = "اثنى عشر"
        End If
        If D1 > 2 And D2 = 1 Then
            STR2 = STR1 & " " & STR2
        End If

        D3 = Val(Mid(Strn, 10, 1))
        Select Case D3
            Case 1
                STR3 = "مائة"
            Case 2
                STR3 = "مئتان"

            Case Is > 2
                STR3 = Left(AmountWord(D3), Len(AmountWord(D3)) - 1) & "مائة"
        End Select
        If STR3 <> "" And STR2 <> "" Then
            STR3 = STR3 & " و" & STR2
        End If
        If STR3 = "" Then STR3 = STR2
        D4 = Val(Mid(Strn, 7, 3))
        Select Case D4
            Case 1
                STR4 = "الف"
            Case 2
                STR4 = "الفان"
            Case 3 To 10
                STR4 = AmountWord(D4) & " آلاف"
            Case Is > 10
                STR4 = AmountWord(D4) & " الف"
        End Select
        If STR4 <> "" And STR3 <> "" Then
            STR4 = STR4 & " و" & STR3
        End If
        If STR4 = "" Then STR4 = STR3

        Dim D5 As Decimal
        Dim STR5 As String
        D5 = Val(Mid(Strn, 4, 3))
        Select Case D5
            Case 1
                STR5 = "مليون"
            Case 2
                STR5 = "مليونان"
            Case 3 To 10
                STR5 = AmountWord(D5) & " ملايين"
            Case Is > 10
                STR5 = AmountWord(D5) & " مليون"
        End Select
        If STR5 <> "" And STR4 <> "" Then
            STR5 = STR5 & " و" & STR4
        End If
        If STR5 = "" Then STR5 = STR4

        Dim D6 As Decimal
        Dim STR6 As String
        D6 = Val(Mid(Strn, 1, 3))
        Select Case D6
            Case 1
                STR6 = "مليار"
            Case 2
                STR6 = "ملياران"
            Case Is > 2
                STR6 = AmountWord(D6) & " مليار"
        End Select
        If STR6 <> "" And STR5 <> "" Then
            STR6 = STR6 & " و" & STR5
        End If
        If STR6 = "" Then STR6 = STR5
        AmountWord = STR6
    End Function
End Module
