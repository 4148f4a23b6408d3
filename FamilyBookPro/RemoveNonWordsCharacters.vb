' Deletes every occurrence of the listed punctuation characters, including the double quote
' Chr(34), from HebrewMonth.StrRemoveNonWordCharacters in place.
Option Explicit On 
Module RemoveNonWordsCharacters
    Public Sub Main()

        Dim C As Char

        ' The loop walks the string as it stood when the loop began, so replacing the field inside
        ' the loop does not disturb it.
        For Each C In HebrewMonth.StrRemoveNonWordCharacters
            Select Case C
                Case "&"c, "<"c, ">"c, "'"c, "/"c, "\"c, ":"c, "*"c, "?"c, ";"c, "|"c, Chr(34)
                    HebrewMonth.StrRemoveNonWordCharacters = _
                    HebrewMonth.StrRemoveNonWordCharacters.Replace(C, String.Empty)
            End Select

        Next


    End Sub


    End Module
