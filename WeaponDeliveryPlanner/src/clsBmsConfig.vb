Option Strict Off
Option Explicit On
Imports System.IO

''' <summary>
''' Reads settings from the game's .cfg files, lines of the form "set name value" (// starts a
''' comment). The last line that sets a name wins, as in the game. Found tells whether the file
''' sets the name; when it does not, the value is the type's default (False, 0, "").
''' </summary>
Public Class clsBmsConfig

    Private Function ReadBmsCfgValue(ByVal ConfigFile As String, ByVal Key As String, ByRef Found As Boolean) As String
        Dim Value As String = ""
        Found = False
        If Not File.Exists(ConfigFile) Then Return ""
        For Each Line As String In File.ReadAllLines(ConfigFile)
            Dim t As String = Line
            Dim c As Integer = t.IndexOf("//")
            If c >= 0 Then t = t.Substring(0, c)
            Dim Words() As String = t.Split(New Char() {" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
            If Words.Length >= 3 AndAlso Words(0).ToLower() = "set" AndAlso String.Equals(Words(1), Key, StringComparison.OrdinalIgnoreCase) Then
                Value = String.Join(" ", Words, 2, Words.Length - 2).Trim(""""c)
                Found = True
            End If
        Next
        Return Value
    End Function

    Public Function ReadBmsCfgString(ByVal ConfigFile As String, ByVal Key As String, ByRef Found As Boolean) As String
        Return ReadBmsCfgValue(ConfigFile, Key, Found)
    End Function

    Public Function ReadBmsCfgBool(ByVal ConfigFile As String, ByVal Key As String, ByRef Found As Boolean) As Boolean
        Dim v As String = ReadBmsCfgValue(ConfigFile, Key, Found).ToLower()
        If IsNumeric(v) Then Return CDbl(v) <> 0
        Return v = "true"
    End Function

    Public Function ReadBmsCfgInteger(ByVal ConfigFile As String, ByVal Key As String, ByRef Found As Boolean) As Integer
        Dim v As String = ReadBmsCfgValue(ConfigFile, Key, Found)
        If IsNumeric(v) Then Return CInt(v)
        Return 0
    End Function

End Class
