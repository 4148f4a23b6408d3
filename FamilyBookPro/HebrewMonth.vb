''' <summary>
''' Holds the shared string and counter fields that the other modules read and write. It also maps a
''' month name in StrHebrewMonthStr to a three-digit month number in StrHebrewMonthNum. Callers set
''' a module's input field before invoking its Main and read the result field afterwards.
''' </summary>
Module HebrewMonth

    Public StrRemoveNonWordCharacters As String
    Public StrSplitBySpace As String
    Public StrSplitMax As Integer
    Public ChangeStrToNumber As String
    Public StrHebrewMonthStr As String
    Public StrHebrewMonthNum As String
    Public LetterNumSum As Integer
    Public FullHeberewDateNumber As String
    Public StrSplictStr(10) As String

    Public Sub main()
        ' Mid from position 2 ignores the first character, so only the rest must match exactly; if
        ' no name matches, StrHebrewMonthNum keeps its earlier value.
        If Mid(StrHebrewMonthStr, 2) = "תשרי" Then StrHebrewMonthNum = "001"
        If Mid(StrHebrewMonthStr, 2) = "חשוון" Then StrHebrewMonthNum = "002"
        If Mid(StrHebrewMonthStr, 2) = "כסלו" Then StrHebrewMonthNum = "003"
        If Mid(StrHebrewMonthStr, 2) = "טבת" Then StrHebrewMonthNum = "004"
        If Mid(StrHebrewMonthStr, 2) = "שבט" Then StrHebrewMonthNum = "005"
        If Mid(StrHebrewMonthStr, 2) = "אדר" Then StrHebrewMonthNum = "006"
        If Mid(StrHebrewMonthStr, 2) = "ניסן" Then StrHebrewMonthNum = "007"
        If Mid(StrHebrewMonthStr, 2) = "אייר" Then StrHebrewMonthNum = "008"
        If Mid(StrHebrewMonthStr, 2) = "סיון" Then StrHebrewMonthNum = "009"
        If Mid(StrHebrewMonthStr, 2) = "תמוז" Then StrHebrewMonthNum = "010"
        If Mid(StrHebrewMonthStr, 2) = "אב" Then StrHebrewMonthNum = "011"
        If Mid(StrHebrewMonthStr, 2) = "אלול" Then StrHebrewMonthNum = "012"
    End Sub

End Module
