Option Strict On
Option Explicit On
Imports System.Text

Public Class IniFile
    Dim Path As String
    Dim _Path As String

    Private Declare Ansi Function GetPrivateProfileString Lib "kernel32.dll" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As System.Text.StringBuilder, ByVal nSize As Integer, ByVal lpFileName As String) As Int32

    Private Declare Ansi Function WritePrivateProfileString Lib "kernel32.dll" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Int32

    Public Sub New(ByVal IniPath As String)
        _Path = IniPath ' Must change with your ini path
    End Sub
    Public Function ReadValue(ByVal section As String, ByVal key As String) As String
        Dim ret As Int32
        ' Values longer than 254 characters are cut off. A missing section or key returns "".
        Dim sb As New StringBuilder(255)
        Dim str As String = ""
        ret = GetPrivateProfileString(section, key, str, sb, 255, _Path)
        Return sb.ToString
    End Function
    Sub WriteValue(ByVal section As String, ByVal key As String, ByVal value As String)
        ' Writes go to IniPathNew, not the path passed to the constructor.
        WritePrivateProfileString(section, key, value, IniPathNew)
    End Sub

End Class
