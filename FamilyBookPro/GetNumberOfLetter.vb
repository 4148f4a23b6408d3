''' <summary>
''' Adds to HebrewMonth.LetterNumSum the numeric value of each Hebrew letter in
''' HebrewMonth.ChangeStrToNumber, using the standard letter values, with final forms valued like
''' their regular forms. It never resets the sum, so the caller sets both LetterNumSum and
''' ChangeStrToNumber before calling Main.
''' </summary>
Module GetNumberOfLetter

    Public Sub main()
        Dim intLn As Integer
        Dim intLetterNumOfWord As Integer
        'Increments LetterNumSum by the total numeric value of the letters in
        'ChangeStrToNumber.
        For intLn = 1 To Len(HebrewMonth.ChangeStrToNumber)
            Dim letter As String = Mid(HebrewMonth.ChangeStrToNumber, intLn, 1)
            ' Reset for each character so that any character missing from the table, such as a
            ' space, digit or Latin letter, adds zero instead of repeating the previous letter's
            ' value.
            intLetterNumOfWord = 0
            If letter = "א" Then
                intLetterNumOfWord = 1
            ElseIf letter = "ב" Then
                intLetterNumOfWord = 2
            ElseIf letter = "ג" Then
                intLetterNumOfWord = 3
            ElseIf letter = "ד" Then
                intLetterNumOfWord = 4
            ElseIf letter = "ה" Then
                intLetterNumOfWord = 5
            ElseIf letter = "ו" Then
                intLetterNumOfWord = 6
            ElseIf letter = "ז" Then
                intLetterNumOfWord = 7
            ElseIf letter = "ח" Then
                intLetterNumOfWord = 8
            ElseIf letter = "ט" Then
                intLetterNumOfWord = 9
            ElseIf letter = "י" Then
                intLetterNumOfWord = 10
            ElseIf letter = "כ" Or letter = "ך" Then
                intLetterNumOfWord = 20
            ElseIf letter = "ל" Then
                intLetterNumOfWord = 30
            ElseIf letter = "מ" Or letter = "ם" Then
                intLetterNumOfWord = 40
            ElseIf letter = "נ" Or letter = "ן" Then
                intLetterNumOfWord = 50
            ElseIf letter = "ס" Then
                intLetterNumOfWord = 60
            ElseIf letter = "ע" Then
                intLetterNumOfWord = 70
            ElseIf letter = "פ" Or letter = "ף" Then
                intLetterNumOfWord = 80
            ElseIf letter = "צ" Or letter = "ץ" Then
                intLetterNumOfWord = 90
            ElseIf letter = "ק" Then
                intLetterNumOfWord = 100
            ElseIf letter = "ר" Then
                intLetterNumOfWord = 200
            ElseIf letter = "ש" Then
                intLetterNumOfWord = 300
            ElseIf letter = "ת" Then
                intLetterNumOfWord = 400
            End If

            ' Worked example: ChangeStrToNumber "שלום" adds 300 + 30 + 6 + 40 = 376, the final mem
            ' counting 40 like the regular one; an empty string adds nothing.
            HebrewMonth.LetterNumSum += intLetterNumOfWord
        Next intLn
    End Sub

End Module
