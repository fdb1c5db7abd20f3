Option Strict Off
Option Explicit On

' String helpers for reading the game's and the program's text files. An older copy of FirstWordSpace,
' FirstSpace and CutFirstWordSpace stands in flcsMain.7.vb, out of the build.
Public Class clsStringHelper

    ' Overview:    Function to obtain the first word of a line
    Public Function FirstWordSpace(ByVal Line As String) As String
        ' Returns the line up to its first space, trimmed. A line with no space comes back whole.
        Dim i As Integer = 1

        i = FirstSpace(Line)

        FirstWordSpace = Mid(Line, 1, i)
        FirstWordSpace = Trim(FirstWordSpace)
    End Function

    ' Overview:    Function to locate the first space in a line
    Public Function FirstSpace(ByVal Line As String) As Integer
        ' Returns the 1-based position of the first space. The last character is never examined,
        ' so a line without a space returns its length: "NumGroups 12" gives 10 and "Rack" gives
        ' 4.
        Dim ch As Char
        Dim ctr As Integer = 1
        Dim max As Integer

        max = Line.Length


        Do Until (ctr = max)
            ch = Mid(Line, ctr, 1)
            If ch = " " Then
                Exit Do
            End If
            ctr = ctr + 1
        Loop
        Return ctr
    End Function

    ' Overview:    Function to cut the first word of a line from the line
    Public Function CutFirstWordSpace(ByVal Line As String) As String
        Dim ctr As Integer

        ctr = FirstSpace(Line)

        ' With no space, FirstSpace returns the line length, so only the last character is left:
        ' "Rack" gives "k".
        CutFirstWordSpace = Mid(Line, ctr, Line.Length)
        CutFirstWordSpace = Trim(CutFirstWordSpace)
    End Function

    ' Overview:    1-based position of the first comma in a line, 0 when there is none
    Public Function FirstComma(ByVal Line As String) As Integer
        Return InStr(Line, ",")
    End Function

    ' Overview:    True for a comment line (starting with #, ; or //)
    Public Function IsComment(ByVal Line As String) As Boolean
        Dim t As String = Trim(Line)
        Return t.StartsWith("#") Or t.StartsWith(";") Or t.StartsWith("//")
    End Function

    ' Overview:    First field of a comma delimited line, trimmed; the whole line when there is no comma
    Public Function FirstWordCsv(ByVal Line As String) As String
        Dim i As Integer = FirstComma(Line)
        If i = 0 Then Return Trim(Line)
        Return Trim(Mid(Line, 1, i - 1))
    End Function

    ' Overview:    The line after its first field and comma, trimmed; "" when there is no comma
    Public Function CutFirstWordCsv(ByVal Line As String) As String
        Dim i As Integer = FirstComma(Line)
        If i = 0 Then Return ""
        Return Trim(Mid(Line, i + 1))
    End Function

End Class
