' Declares entry points of the native ESCApi_x64.dll and supplies a random alphanumeric string
' generator. The first two declarations marshal strings as ANSI and the last three as Unicode. All
' five take both arguments ByRef and receive their result as a BSTR.
Option Compare Text

Imports System.Runtime.InteropServices

Module EscCryptoInterop

    Public Declare Ansi Function Decrypt3 Lib "ESCApi_x64.dll" Alias "Decrypt3" (ByRef source As String, ByRef key As String) As <MarshalAs(UnmanagedType.BStr)> String
    Public Declare Ansi Function Decrypt3Utf8 Lib "ESCApi_x64.dll" Alias "Decrypt3_utf8" (ByRef source As String, ByRef key As String) As <MarshalAs(UnmanagedType.BStr)> String
    Friend Declare Unicode Function Decrypt3Utf8V2 Lib "ESCApi_x64.dll" Alias "Decrypt3_utf8_2" (ByRef source As String, ByRef key As String) As <MarshalAs(UnmanagedType.BStr)> String
    Friend Declare Unicode Function EncryptSM4 Lib "ESCApi_x64.dll" Alias "EncryptSM4" (ByRef source As String, ByRef key As String) As <MarshalAs(UnmanagedType.BStr)> String
    Friend Declare Unicode Function DecryptSM4 Lib "ESCApi_x64.dll" Alias "DecryptSM4" (ByRef source As String, ByRef key As String) As <MarshalAs(UnmanagedType.BStr)> String

    Public Function RandomAlphanumeric(vLen As Integer) As String
        Dim s As String = ""
        Dim v As Integer
        Call Randomize()
        Do Until Len(s) >= vLen
            ' Draws codes 48 to 122 and keeps only digits (48–57), A–Z (65–90) and a–z (97–122),
            ' discarding the punctuation codes in between. The loop runs until vLen characters are
            ' collected, so a zero or negative vLen returns an empty string.
            v = Int(Rnd() * (122 - 48 + 1)) + 48
            If (v >= 48 And v <= 57) Or (v >= 65 And v <= 90) Or (v >= 97 And v <= 122) Then
                s = s + ChrW(v)
            End If
        Loop
        RandomAlphanumeric = s
    End Function
End Module
