Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Text

''' <summary>
''' Reads and writes INI files the way the Windows profile functions do: section and key names
''' match without regard to case, blanks around keys and values are dropped, a missing file,
''' section or key reads as "". A write creates the file and the section when they are missing.
''' </summary>
Public Class clsIni

    Private Shared ReadOnly Enc As Encoding = Encoding.Default

    Private Shared Function ReadLines(ByVal File As String) As List(Of String)
        If File = "" OrElse Not IO.File.Exists(File) Then Return New List(Of String)
        Return New List(Of String)(IO.File.ReadAllLines(File, Enc))
    End Function

    Private Shared Sub WriteLines(ByVal File As String, ByVal Lines As List(Of String))
        IO.File.WriteAllLines(File, Lines.ToArray(), Enc)
    End Sub

    ' [name] gives name, any other line gives Nothing
    Private Shared Function SectionName(ByVal Line As String) As String
        Dim t As String = Line.Trim()
        If t.StartsWith("[") AndAlso t.IndexOf("]"c) > 0 Then Return t.Substring(1, t.IndexOf("]"c) - 1).Trim()
        Return Nothing
    End Function

    ' First line of the section (its header) or -1; LastLine is the last line that belongs to it
    Private Shared Function FindSection(ByVal Lines As List(Of String), ByVal Section As String, ByRef LastLine As Integer) As Integer
        For i As Integer = 0 To Lines.Count - 1
            Dim n As String = SectionName(Lines(i))
            If n IsNot Nothing AndAlso String.Equals(n, Section.Trim(), StringComparison.OrdinalIgnoreCase) Then
                LastLine = i
                For j As Integer = i + 1 To Lines.Count - 1
                    If SectionName(Lines(j)) IsNot Nothing Then Exit For
                    If Lines(j).Trim() <> "" Then LastLine = j
                Next
                Return i
            End If
        Next
        Return -1
    End Function

    Private Shared Function FindKey(ByVal Lines As List(Of String), ByVal First As Integer, ByVal Last As Integer, ByVal Key As String) As Integer
        For i As Integer = First + 1 To Last
            Dim t As String = Lines(i).Trim()
            If t.StartsWith(";") Then Continue For
            Dim eq As Integer = t.IndexOf("="c)
            If eq > 0 AndAlso String.Equals(t.Substring(0, eq).Trim(), Key.Trim(), StringComparison.OrdinalIgnoreCase) Then Return i
        Next
        Return -1
    End Function

    Public Function INIRead(ByVal File As String, ByVal Section As String, ByVal Key As String) As String
        Dim Lines As List(Of String) = ReadLines(File)
        Dim Last As Integer
        Dim First As Integer = FindSection(Lines, Section, Last)
        If First = -1 Then Return ""
        Dim k As Integer = FindKey(Lines, First, Last, Key)
        If k = -1 Then Return ""
        Dim t As String = Lines(k).Trim()
        Dim v As String = t.Substring(t.IndexOf("="c) + 1).Trim()
        If v.Length >= 2 AndAlso ((v.StartsWith("""") AndAlso v.EndsWith("""")) OrElse (v.StartsWith("'") AndAlso v.EndsWith("'"))) Then
            v = v.Substring(1, v.Length - 2)
        End If
        Return v
    End Function

    Public Sub INIWrite(ByVal File As String, ByVal Section As String, ByVal Key As String, ByVal Value As String)
        Dim Lines As List(Of String) = ReadLines(File)
        Dim Last As Integer
        Dim First As Integer = FindSection(Lines, Section, Last)
        Dim NewLine As String = Key & "=" & Value
        If First = -1 Then
            Lines.Add("[" & Section & "]")
            Lines.Add(NewLine)
        Else
            Dim k As Integer = FindKey(Lines, First, Last, Key)
            If k = -1 Then
                Lines.Insert(Last + 1, NewLine)
            Else
                Lines(k) = NewLine
            End If
        End If
        WriteLines(File, Lines)
    End Sub

    ''' <summary>
    ''' Without a key the whole section goes, with a key only that key.
    ''' </summary>
    Public Sub INIDelete(ByVal File As String, ByVal Section As String, Optional ByVal Key As String = Nothing)
        If Not IO.File.Exists(File) Then Return
        Dim Lines As List(Of String) = ReadLines(File)
        Dim Last As Integer
        Dim First As Integer = FindSection(Lines, Section, Last)
        If First = -1 Then Return
        If Key Is Nothing Then
            Dim EndLine As Integer = First + 1
            While EndLine < Lines.Count AndAlso SectionName(Lines(EndLine)) Is Nothing
                EndLine += 1
            End While
            Lines.RemoveRange(First, EndLine - First)
        Else
            Dim k As Integer = FindKey(Lines, First, Last, Key)
            If k = -1 Then Return
            Lines.RemoveAt(k)
        End If
        WriteLines(File, Lines)
    End Sub

End Class
