Option Strict Off
Option Explicit On
Imports System.IO
' The campaign string tables fclsMain reads in SetTheater:
' strings.idx/.wch and objects.idx/.wch are index/text pairs (the .idx holds a UInt16 count and
' then that many UInt16 offsets into the .wch text; string i runs from offset i to offset i + 1),
' Strings.txt holds one string a line, optionally led by its number ("12 Osan").
Partial Public Class fclsMain

    ' Reads an .idx/.wch pair into a string array; Nothing when either file is missing or unreadable.
    Private Function ReadIdxWch(ByVal IdxFile As String, ByVal WchFile As String) As String()
        If Not File.Exists(IdxFile) OrElse Not File.Exists(WchFile) Then Return Nothing
        Try
            Dim idx() As Byte = File.ReadAllBytes(IdxFile)
            Dim wch() As Byte = File.ReadAllBytes(WchFile)
            Dim n As Integer = BitConverter.ToUInt16(idx, 0)
            Dim s(n - 1) As String
            For i As Integer = 0 To n - 1
                Dim a As Integer = BitConverter.ToUInt16(idx, 2 + i * 2)
                Dim b As Integer = If(i + 1 < n AndAlso 4 + i * 2 < idx.Length, CInt(BitConverter.ToUInt16(idx, 4 + i * 2)), wch.Length)
                If b > wch.Length Then b = wch.Length
                s(i) = If(b > a, System.Text.Encoding.Default.GetString(wch, a, b - a).TrimEnd(ChrW(0)), "")
            Next
            Return s
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>StringText from the campaign's strings.idx / strings.wch.</summary>
    Public Sub ReadString()
        StringIdxFile = campaigndir & "strings.idx"
        StringWchFile = campaigndir & "strings.wch"
        StringText = ReadIdxWch(StringIdxFile, StringWchFile)
        If StringText Is Nothing Then ReDim StringText(-1)
    End Sub

    ''' <summary>StringText from Strings.txt; False when the file is missing or unreadable.</summary>
    Public Function ReadStringFromTxt(ByVal strFile As String) As Boolean
        If Not File.Exists(strFile) Then Return False
        Try
            Dim Lines() As String = File.ReadAllLines(strFile, System.Text.Encoding.Default)
            Dim Txt(-1) As String
            Dim Nr As Integer = 0
            For Each Line As String In Lines
                Dim t As String = Line
                Dim sp As Integer = t.IndexOf(" "c)
                If sp > 0 AndAlso IsNumeric(t.Substring(0, sp)) Then
                    Nr = CInt(t.Substring(0, sp))
                    t = t.Substring(sp + 1)
                End If
                If Nr >= Txt.Length Then ReDim Preserve Txt(Nr)
                Txt(Nr) = t.Trim().Trim(""""c)
                Nr += 1
            Next
            StringText = Txt
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>ObjectsIndex / ObjectsText (the names of the objectives) from objects.idx / objects.wch.</summary>
    Public Sub ReadObjString()
        ObjectsIdxFile = campaigndir & "objects.idx"
        ObjectsWchFile = campaigndir & "objects.wch"
        ObjectsText = ReadIdxWch(ObjectsIdxFile, ObjectsWchFile)
        If ObjectsText Is Nothing Then ReDim ObjectsText(-1)
        ReDim ObjectsIndex(ObjectsText.Length - 1)
        For i As Integer = 0 To ObjectsText.Length - 1
            ObjectsIndex(i) = i
        Next
    End Sub

End Class
