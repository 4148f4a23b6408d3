' Splits HebrewMonth.StrSplitBySpace on single spaces into HebrewMonth.StrSplictStr starting at
' index 1, and sets StrSplitMax to the number of pieces.
Option Explicit On 
Module SplitBySpace

    Public Sub Main()


        Dim SplitStr As String = HebrewMonth.StrSplitBySpace
        Dim s As String
        Dim splitstrarr() As String = SplitStr.Split(New Char() {" "c})


        HebrewMonth.StrSplitMax = 0
        For Each s In splitstrarr
            HebrewMonth.StrSplitMax += 1
            ' Index 0 stays unused and the array ends at index 10, so the input may hold at most
            ' ten pieces; adjacent spaces yield counted empty pieces, so "a  b" gives 3.
            HebrewMonth.StrSplictStr(HebrewMonth.StrSplitMax) = s
        Next

    End Sub

End Module
