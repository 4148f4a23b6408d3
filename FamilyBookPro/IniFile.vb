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
        ' Values longer than 254 characters are cut off. A missing file, section or key returns "".
        Dim lines As String() = If(IO.File.Exists(_Path), IO.File.ReadAllLines(_Path, Encoding.Default), New String() {})
        Dim i As Integer = FindKey(lines, section, key)
        If i < 0 Then Return ""
        ' The value is everything after the first "=", trimmed, so "Title = A=B" reads as "A=B".
        Dim value As String = lines(i).Substring(lines(i).IndexOf("="c) + 1).Trim()
        Return If(value.Length > 254, value.Substring(0, 254), value)
    End Function

    ''' <summary>
    ''' The line of key in [section], or -1. With no such key, -2 - (the last line of the section),
    ''' or -2 - lines.Length when the section is missing.
    ''' </summary>
    Private Shared Function FindKey(ByVal lines As String(), ByVal section As String, ByVal key As String) As Integer
        Dim inSection As Boolean = False
        Dim last As Integer = -1
        For i As Integer = 0 To lines.Length - 1
            Dim line As String = lines(i).Trim()
            If line.StartsWith("[") Then
                ' Each header switches the section on or off, so keys of a section repeated later
                ' in the file are still found. Example: "[Main]" loses its brackets and matches
                ' "main".
                inSection = String.Equals(line.Trim("["c, "]"c), section, StringComparison.OrdinalIgnoreCase)
                If inSection Then last = i
            ElseIf inSection And line.Contains("=") Then
                If String.Equals(line.Substring(0, line.IndexOf("="c)).Trim(), key, StringComparison.OrdinalIgnoreCase) Then Return i
                ' Tracks the section's last key line so a new key can go right after it.
                last = i
            End If
        Next
        ' Both results are -2 or less, so a caller recovers the position as -2 minus the result.
        Return If(last < 0, -2 - lines.Length, -2 - last)
    End Function
    Sub WriteValue(ByVal section As String, ByVal key As String, ByVal value As String)
        Dim lines As New List(Of String)(If(IO.File.Exists(_Path), IO.File.ReadAllLines(_Path, Encoding.Default), New String() {}))
        Dim i As Integer = FindKey(lines.ToArray(), section, key)
        If i >= 0 Then
            ' The stored line takes the caller's key spelling and drops any spacing around "=".
            lines(i) = key & "=" & value
        ElseIf -2 - i = lines.Count Then
            lines.Add("[" & section & "]")
            lines.Add(key & "=" & value)
        Else
            lines.Insert(-1 - i, key & "=" & value)
        End If
        ' The whole file is rewritten with the same encoding ReadValue reads.
        IO.File.WriteAllLines(_Path, lines.ToArray(), Encoding.Default)
    End Sub

End Class
