''' <summary>
''' Turns single lines of text into values on fclsMain: task, package members, steerpoints, ordnance
''' amounts and weather go into arrays of fclsMain.cntDataCard, into fclsMain.LeadTable and into
''' text boxes of fclsMain.cntPerformance. Each public method takes one line, and some also take a
''' slot number that picks the target row or array. Most of them peel fields off the front of the
''' line. Each step finds a separator with one of the private scanners, takes Mid up to it, trims,
''' and cuts the line down to the rest. The class keeps no state of its own, so a call for a slot
''' that is already filled overwrites it, and the caller decides which method sees which line and in
''' what order.
''' </summary>
Public Class clsSortData
    ''' <summary>
    ''' Returns the text before the first space, trimmed, by scanning 1-based positions 1 to Length
    ''' - 1 with Mid; the last character is never examined. If no space turns up in that range, the
    ''' loop ends with i equal to the length and the result is "". Example: "Package 1" has length 9
    ''' and its space is at 8, so Mid(Line, 1, 8) is "Package " and Trim gives "Package". For "abc"
    ''' the scan checks positions 1 and 2, stops at 3 and returns "".
    ''' </summary>
    Private Function FirstWord(ByVal Line As String) As String
        Dim i As Integer
        Dim strLength As Integer
        i = 1
        strLength = Line.Length
        Do Until i = strLength
            If Mid(Line, i, 1) = " " Then Exit Do
            i = i + 1
        Loop
        If i = strLength Then
            FirstWord = ""
        Else
            FirstWord = Mid(Line, 1, i)
            FirstWord = Trim(FirstWord)
        End If
        Return FirstWord
    End Function
    ''' <summary>
    ''' Runs the same scan as FirstWord but returns the position itself: the 1-based index of the
    ''' first space among positions 1 to Length - 1, or Length when there is none. Callers pass it
    ''' as the start of Mid(Line, i, l), which keeps the space and everything after it, and Trim
    ''' then drops that space, so the pair removes the first word. With "12 Push Pt" the result is
    ''' 3, and "Push Pt" is left after the trim.
    ''' </summary>
    Private Function FirstSpace(ByVal Line As String) As Integer
        Dim i As Integer
        Dim strLength As Integer
        i = 1
        strLength = Line.Length
        Do Until i = strLength
            If Mid(Line, i, 1) = " " Then Exit Do
            i = i + 1
        Loop
        FirstSpace = i
        Return FirstSpace
    End Function
    ''' <summary>
    ''' Returns everything up to and including the first colon, trimmed, or "" when no colon sits
    ''' before the last character. Keeping the colon lets Weather compare against keys such as
    ''' "Wind:" and "Cloud Base:". A key may hold spaces, because only the colon ends it. Example:
    ''' "Temp: 15 deg C." gives "Temp:".
    ''' </summary>
    Private Function FirstPhrase(ByVal Line As String) As String
        Dim i As Integer
        Dim strLength As Integer
        i = 1
        strLength = Line.Length
        Do Until i = strLength
            If Mid(Line, i, 1) = ":" Then Exit Do
            i = i + 1
        Loop
        If i = strLength Then
            FirstPhrase = ""
        Else
            FirstPhrase = Mid(Line, 1, i)
            FirstPhrase = Trim(FirstPhrase)
        End If

        Return FirstPhrase
    End Function
    ''' <summary>
    ''' Gives the 1-based position of the first colon, or the line length when none is found before
    ''' the last character; Weather reads the value from this position + 1 onward. For "Temp: 15 deg
    ''' C." it is 5, so Mid from 6 yields " 15 deg C.".
    ''' </summary>
    Private Function FirstDoublePoint(ByVal Line As String) As Integer
        Dim i As Integer
        Dim strLength As Integer
        i = 1
        strLength = Line.Length
        Do Until i = strLength
            If Mid(Line, i, 1) = ":" Then Exit Do
            i = i + 1
        Loop
        FirstDoublePoint = i
        Return FirstDoublePoint
    End Function

    Public Sub Mission(ByVal Line As String)
        Dim strTemp As String
        strTemp = Trim(System.Text.RegularExpressions.Regex.Replace(Line, "Mission:", ""))
        If strTemp <> "NOT A PACKAGE MISSION" Then
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Takes the text after the first colon as the task value and stores it by the Word argument:
    ''' "Your" fills strTask(0), "Time" fills strTask(1), and any other Word leaves both untouched.
    ''' Only the "Your" value has a trailing "(Diverted)" tag removed.
    ''' </summary>
    Public Sub Task(ByVal Line As String, ByVal Word As String)
        Dim i As Integer
        Dim arrTask As String
        Dim Task As String
        Dim TaskLength As Integer
        i = 1
        TaskLength = Line.Length
        Do Until i = TaskLength
            If Mid(Line, i, 1) = ":" Then Exit Do
            i = i + 1
        Loop
        arrTask = Mid(Line, 1, i)
        ' Mid(Line, i + 1, TaskLength) starts just past the first colon and asks for more
        ' characters than remain, which Mid clamps to the end of the string. With "Time: 12:30"
        ' the first colon is at 5, so the value is "12:30"; later colons stay inside the value.
        Task = Mid(Line, i + 1, TaskLength)
        Task = Trim(Task)

        If Word = "Your" Then
            If Task.Length > 10 Then
                ' Example: "Strike (Diverted)" has length 17. Mid from 7 gives " (Diverted)",
                ' which trims to the tag, and the first 7 characters trim to "Strike". The length
                ' check keeps the start of Mid at 1 or more.
                If Trim(Mid(Task, Task.Length - 10, Task.Length)) = "(Diverted)" Then
                    ' Mid(Task, 1, Length - 10) keeps the part before the tag together with the
                    ' separating space, and the next Trim removes that space. The match above
                    ' needs a space just before "(Diverted)", because the slice starts one
                    ' position before the ten-character tag. With a letter there, as in
                    ' "Strike(Diverted)", the slice is "e(Diverted)" and the task stays unchanged.
                    Task = Mid(Task, 1, Task.Length - 10)
                    Task = Trim(Task)
                End If
            End If
            ' The "Your" value lands in strTask(0) whether or not the tag was removed; a task of
            ' 10 characters or fewer is stored as read.
            fclsMain.cntDataCard.strTask(0) = (Task)
        ElseIf Word = "Time" Then
            fclsMain.cntDataCard.strTask(1) = (Task)
        End If

    End Sub
    ''' <summary>
    ''' Parses one package-member line into row PackageNr - 2 of fclsMain.cntDataCard.strPackage, so
    ''' PackageNr 2 to 6 fill rows 0 to 4 and any other number stores no row. Lines whose first word
    ''' is "Package" are passed over entirely. Columns 0 to 6 receive the first word, the text
    ''' inside the leading parentheses, the next two words, a slot counter "1" to "5", the loadout
    ''' text and, for recognised F-16 names only, the marker "1".
    ''' </summary>
    Public Sub Package(ByVal Line As String, ByVal PackageNr As Integer)
        ' An empty line returns at once, so no row and no callsign button is touched.
        If Line = "" Then
            Exit Sub
        End If
        Dim word1 As String
        Dim word2 As String
        Dim word3 As String
        Dim word4 As String
        Dim word5 As String
        Dim first As String
        Dim i As Integer
        Dim l As Integer
        word1 = FirstWord(Line)
        i = FirstSpace(Line)
        l = Line.Length
        ' Mid from the space, with the full length l, runs to the end of the string, and Trim
        ' strips the space itself. This Mid-and-Trim pair is repeated below for each word removed.
        Line = Mid(Line, i, l)
        Line = Trim(Line)
        ' Only member lines go on; a header line that begins with "Package" changes nothing, not
        ' even the callsign buttons at the end.
        If word1 <> "Package" Then
            i = 1
            l = Line.Length
            ' Finds the first ")" among positions 1 to Length - 1. The line is expected to start
            ' with "(" at this point, because word2 is read from position 2.
            Do Until i = l
                If Mid(Line, i, 1) = ")" Then Exit Do
                i = i + 1
            Loop
            ' Mid(Line, 2, i - 2) covers positions 2 to i - 1, the text between the opening
            ' character and ")". Example: "(12) ..." has ")" at 4, so Mid(Line, 2, 2) is "12".
            word2 = Mid(Line, 2, i - 2)
            ' Everything after ")" becomes the new line. word3 and word4 are then taken off its
            ' front one word at a time, each by FirstWord followed by FirstSpace, Mid and Trim.
            Line = Mid(Line, i + 1, l)
            Line = Trim(Line)
            l = Line.Length
            word3 = FirstWord(Line)
            i = FirstSpace(Line)
            Line = Mid(Line, i, l)
            Line = Trim(Line)
            l = Line.Length
            word4 = FirstWord(Line)
            i = FirstSpace(Line)
            Line = Mid(Line, i, l)
            Line = Trim(Line)

            ' first is the word after the aircraft name. When it is "CCIP", it is appended to
            ' word4 with a space, so a two-word aircraft name reaches the Select below as one
            ' value. word5 is taken after this word either way.
            first = FirstWord(Line)
            'ACMI Pod fix
            If first = "CCIP" Then
                word4 = word4 & " " & first
            End If
            ' Control characters with codes 1, 4 and 16 in the aircraft name become spaces, and
            ' the ends are trimmed, so the name can match the Case strings exactly. Each pattern
            ' is a single character that is not a regex metacharacter, so Regex.Replace swaps it
            ' literally.
            word4 = System.Text.RegularExpressions.Regex.Replace(word4, ChrW(1), " ")
            'Replacement due to utf-encoding
            word4 = System.Text.RegularExpressions.Regex.Replace(word4, ChrW(4), " ")
            word4 = System.Text.RegularExpressions.Regex.Replace(word4, ChrW(16), " ")
            'replace linebreak so pod detection works
            word4 = Trim(word4)
            'export fix
            If word4 = "F-16C-52+C" Then
                ' A name that arrives as "F-16C-52+C" is completed so that it takes the
                ' "F-16C-52+CFT" case below.
                word4 = "F-16C-52+CFT"
            End If
            ' Every case does the same thing: for PackageNr 2 to 6 it sets the matching flag
            ' blnF16_1 to blnF16_5 and writes "1" into column 6 of row PackageNr - 2. A name that
            ' is not listed sets nothing here. Nothing in this method clears a flag or a column 6
            ' value left by an earlier call for the same slot. A new variant needs its own Case
            ' with the same five branches.
            Select Case word4
                Case "F-16A-15"
                    'Block15JF17
                    'Block15MLU
                    'Block15MSIP
                    'Block15J
                    If PackageNr = 2 Then
                        fclsMain.cntDataCard.blnF16_1 = True
                        fclsMain.cntDataCard.strPackage(0, 6) = "1"
                    ElseIf PackageNr = 3 Then
                        fclsMain.cntDataCard.blnF16_2 = True
                        fclsMain.cntDataCard.strPackage(1, 6) = "1"
                    ElseIf PackageNr = 4 Then
                        fclsMain.cntDataCard.blnF16_3 = True
                        fclsMain.cntDataCard.strPackage(2, 6) = "1"
                    ElseIf PackageNr = 5 Then
                        fclsMain.cntDataCard.blnF16_4 = True
                        fclsMain.cntDataCard.strPackage(3, 6) = "1"
                    ElseIf PackageNr = 6 Then
                        fclsMain.cntDataCard.blnF16_5 = True
                        fclsMain.cntDataCard.strPackage(4, 6) = "1"
                    End If
                Case "F-16B-15"
                    'Block15 ADF
                    'Block15J
                    If PackageNr = 2 Then
                        fclsMain.cntDataCard.blnF16_1 = True
                        fclsMain.cntDataCard.strPackage(0, 6) = "1"
                    ElseIf PackageNr = 3 Then
                        fclsMain.cntDataCard.blnF16_2 = True
                        fclsMain.cntDataCard.strPackage(1, 6) = "1"
                    ElseIf PackageNr = 4 Then
                        fclsMain.cntDataCard.blnF16_3 = True
                        fclsMain.cntDataCard.strPackage(2, 6) = "1"
                    ElseIf PackageNr = 5 Then
                        fclsMain.cntDataCard.blnF16_4 = True
                        fclsMain.cntDataCard.strPackage(3, 6) = "1"
                    ElseIf PackageNr = 6 Then
                        fclsMain.cntDataCard.blnF16_5 = True
                        fclsMain.cntDataCard.strPackage(4, 6) = "1"
                    End If
                Case "F-16C-25"
                    'Block25
                    If PackageNr = 2 Then
                        fclsMain.cntDataCard.blnF16_1 = True
                        fclsMain.cntDataCard.strPackage(0, 6) = "1"
                    ElseIf PackageNr = 3 Then
                        fclsMain.cntDataCard.blnF16_2 = True
                        fclsMain.cntDataCard.strPackage(1, 6) = "1"
                    ElseIf PackageNr = 4 Then
                        fclsMain.cntDataCard.blnF16_3 = True
                        fclsMain.cntDataCard.strPackage(2, 6) = "1"
                    ElseIf PackageNr = 5 Then
                        fclsMain.cntDataCard.blnF16_4 = True
                        fclsMain.cntDataCard.strPackage(3, 6) = "1"
                    ElseIf PackageNr = 6 Then
                        fclsMain.cntDataCard.blnF16_5 = True
                        fclsMain.cntDataCard.strPackage(4, 6) = "1"
                    End If
                Case "F-16C-30"
                    'Block30SV
                    If PackageNr = 2 Then
                        fclsMain.cntDataCard.blnF16_1 = True
                        fclsMain.cntDataCard.strPackage(0, 6) = "1"
                    ElseIf PackageNr = 3 Then
                        fclsMain.cntDataCard.blnF16_2 = True
                        fclsMain.cntDataCard.strPackage(1, 6) = "1"
                    ElseIf PackageNr = 4 Then
                        fclsMain.cntDataCard.blnF16_3 = True
                        fclsMain.cntDataCard.strPackage(2, 6) = "1"
                    ElseIf PackageNr = 5 Then
                        fclsMain.cntDataCard.blnF16_4 = True
                        fclsMain.cntDataCard.strPackage(3, 6) = "1"
                    ElseIf PackageNr = 6 Then
                        fclsMain.cntDataCard.blnF16_5 = True
                        fclsMain.cntDataCard.strPackage(4, 6) = "1"
                    End If
                Case "F-16C-32"
                    'Block32SU
                    If PackageNr = 2 Then
                        fclsMain.cntDataCard.blnF16_1 = True
                        fclsMain.cntDataCard.strPackage(0, 6) = "1"
                    ElseIf PackageNr = 3 Then
                        fclsMain.cntDataCard.blnF16_2 = True
                        fclsMain.cntDataCard.strPackage(1, 6) = "1"
                    ElseIf PackageNr = 4 Then
                        fclsMain.cntDataCard.blnF16_3 = True
                        fclsMain.cntDataCard.strPackage(2, 6) = "1"
                    ElseIf PackageNr = 5 Then
                        fclsMain.cntDataCard.blnF16_4 = True
                        fclsMain.cntDataCard.strPackage(3, 6) = "1"
                    ElseIf PackageNr = 6 Then
                        fclsMain.cntDataCard.blnF16_5 = True
                        fclsMain.cntDataCard.strPackage(4, 6) = "1"
                    End If
                Case "F-16C-40"
                    'Block40SW
                    If PackageNr = 2 Then
                        fclsMain.cntDataCard.blnF16_1 = True
                        fclsMain.cntDataCard.strPackage(0, 6) = "1"
                    ElseIf PackageNr = 3 Then
                        fclsMain.cntDataCard.blnF16_2 = True
                        fclsMain.cntDataCard.strPackage(1, 6) = "1"
                    ElseIf PackageNr = 4 Then
                        fclsMain.cntDataCard.blnF16_3 = True
                        fclsMain.cntDataCard.strPackage(2, 6) = "1"
                    ElseIf PackageNr = 5 Then
                        fclsMain.cntDataCard.blnF16_4 = True
                        fclsMain.cntDataCard.strPackage(3, 6) = "1"
                    ElseIf PackageNr = 6 Then
                        fclsMain.cntDataCard.blnF16_5 = True
                        fclsMain.cntDataCard.strPackage(4, 6) = "1"
                    End If
                Case "F-16D-40"
                    'Block40SW
                    If PackageNr = 2 Then
                        fclsMain.cntDataCard.blnF16_1 = True
                        fclsMain.cntDataCard.strPackage(0, 6) = "1"
                    ElseIf PackageNr = 3 Then
                        fclsMain.cntDataCard.blnF16_2 = True
                        fclsMain.cntDataCard.strPackage(1, 6) = "1"
                    ElseIf PackageNr = 4 Then
                        fclsMain.cntDataCard.blnF16_3 = True
                        fclsMain.cntDataCard.strPackage(2, 6) = "1"
                    ElseIf PackageNr = 5 Then
                        fclsMain.cntDataCard.blnF16_4 = True
                        fclsMain.cntDataCard.strPackage(3, 6) = "1"
                    ElseIf PackageNr = 6 Then
                        fclsMain.cntDataCard.blnF16_5 = True
                        fclsMain.cntDataCard.strPackage(4, 6) = "1"
                    End If
                Case "F-16C-42"
                    'Block42SM 
                    If PackageNr = 2 Then
                        fclsMain.cntDataCard.blnF16_1 = True
                        fclsMain.cntDataCard.strPackage(0, 6) = "1"
                    ElseIf PackageNr = 3 Then
                        fclsMain.cntDataCard.blnF16_2 = True
                        fclsMain.cntDataCard.strPackage(1, 6) = "1"
                    ElseIf PackageNr = 4 Then
                        fclsMain.cntDataCard.blnF16_3 = True
                        fclsMain.cntDataCard.strPackage(2, 6) = "1"
                    ElseIf PackageNr = 5 Then
                        fclsMain.cntDataCard.blnF16_4 = True
                        fclsMain.cntDataCard.strPackage(3, 6) = "1"
                    ElseIf PackageNr = 6 Then
                        fclsMain.cntDataCard.blnF16_5 = True
                        fclsMain.cntDataCard.strPackage(4, 6) = "1"
                    End If
                Case "F-16C-50"
                    'Block50
                    If PackageNr = 2 Then
                        fclsMain.cntDataCard.blnF16_1 = True
                        fclsMain.cntDataCard.strPackage(0, 6) = "1"
                    ElseIf PackageNr = 3 Then
                        fclsMain.cntDataCard.blnF16_2 = True
                        fclsMain.cntDataCard.strPackage(1, 6) = "1"
                    ElseIf PackageNr = 4 Then
                        fclsMain.cntDataCard.blnF16_3 = True
                        fclsMain.cntDataCard.strPackage(2, 6) = "1"
                    ElseIf PackageNr = 5 Then
                        fclsMain.cntDataCard.blnF16_4 = True
                        fclsMain.cntDataCard.strPackage(3, 6) = "1"
                    ElseIf PackageNr = 6 Then
                        fclsMain.cntDataCard.blnF16_5 = True
                        fclsMain.cntDataCard.strPackage(4, 6) = "1"
                    End If
                Case "F-16C-52"
                    'Block52
                    If PackageNr = 2 Then
                        fclsMain.cntDataCard.blnF16_1 = True
                        fclsMain.cntDataCard.strPackage(0, 6) = "1"
                    ElseIf PackageNr = 3 Then
                        fclsMain.cntDataCard.blnF16_2 = True
                        fclsMain.cntDataCard.strPackage(1, 6) = "1"
                    ElseIf PackageNr = 4 Then
                        fclsMain.cntDataCard.blnF16_3 = True
                        fclsMain.cntDataCard.strPackage(2, 6) = "1"
                    ElseIf PackageNr = 5 Then
                        fclsMain.cntDataCard.blnF16_4 = True
                        fclsMain.cntDataCard.strPackage(3, 6) = "1"
                    ElseIf PackageNr = 6 Then
                        fclsMain.cntDataCard.blnF16_5 = True
                        fclsMain.cntDataCard.strPackage(4, 6) = "1"
                    End If
                Case "F-16C-52+"
                    'Block52+
                    If PackageNr = 2 Then
                        fclsMain.cntDataCard.blnF16_1 = True
                        fclsMain.cntDataCard.strPackage(0, 6) = "1"
                    ElseIf PackageNr = 3 Then
                        fclsMain.cntDataCard.blnF16_2 = True
                        fclsMain.cntDataCard.strPackage(1, 6) = "1"
                    ElseIf PackageNr = 4 Then
                        fclsMain.cntDataCard.blnF16_3 = True
                        fclsMain.cntDataCard.strPackage(2, 6) = "1"
                    ElseIf PackageNr = 5 Then
                        fclsMain.cntDataCard.blnF16_4 = True
                        fclsMain.cntDataCard.strPackage(3, 6) = "1"
                    ElseIf PackageNr = 6 Then
                        fclsMain.cntDataCard.blnF16_5 = True
                        fclsMain.cntDataCard.strPackage(4, 6) = "1"
                    End If
                Case "F-16C-52+CFT"
                    'Block52+ Conformal Fueltank
                    If PackageNr = 2 Then
                        fclsMain.cntDataCard.blnF16_1 = True
                        fclsMain.cntDataCard.strPackage(0, 6) = "1"
                    ElseIf PackageNr = 3 Then
                        fclsMain.cntDataCard.blnF16_2 = True
                        fclsMain.cntDataCard.strPackage(1, 6) = "1"
                    ElseIf PackageNr = 4 Then
                        fclsMain.cntDataCard.blnF16_3 = True
                        fclsMain.cntDataCard.strPackage(2, 6) = "1"
                    ElseIf PackageNr = 5 Then
                        fclsMain.cntDataCard.blnF16_4 = True
                        fclsMain.cntDataCard.strPackage(3, 6) = "1"
                    ElseIf PackageNr = 6 Then
                        fclsMain.cntDataCard.blnF16_5 = True
                        fclsMain.cntDataCard.strPackage(4, 6) = "1"
                    End If
                Case "F-16D-52"
                    'Block52
                    If PackageNr = 2 Then
                        fclsMain.cntDataCard.blnF16_1 = True
                        fclsMain.cntDataCard.strPackage(0, 6) = "1"
                    ElseIf PackageNr = 3 Then
                        fclsMain.cntDataCard.blnF16_2 = True
                        fclsMain.cntDataCard.strPackage(1, 6) = "1"
                    ElseIf PackageNr = 4 Then
                        fclsMain.cntDataCard.blnF16_3 = True
                        fclsMain.cntDataCard.strPackage(2, 6) = "1"
                    ElseIf PackageNr = 5 Then
                        fclsMain.cntDataCard.blnF16_4 = True
                        fclsMain.cntDataCard.strPackage(3, 6) = "1"
                    ElseIf PackageNr = 6 Then
                        fclsMain.cntDataCard.blnF16_5 = True
                        fclsMain.cntDataCard.strPackage(4, 6) = "1"
                    End If
                Case "F-16A-MLU"
                    'MLU
                    If PackageNr = 2 Then
                        fclsMain.cntDataCard.blnF16_1 = True
                        fclsMain.cntDataCard.strPackage(0, 6) = "1"
                    ElseIf PackageNr = 3 Then
                        fclsMain.cntDataCard.blnF16_2 = True
                        fclsMain.cntDataCard.strPackage(1, 6) = "1"
                    ElseIf PackageNr = 4 Then
                        fclsMain.cntDataCard.blnF16_3 = True
                        fclsMain.cntDataCard.strPackage(2, 6) = "1"
                    ElseIf PackageNr = 5 Then
                        fclsMain.cntDataCard.blnF16_4 = True
                        fclsMain.cntDataCard.strPackage(3, 6) = "1"
                    ElseIf PackageNr = 6 Then
                        fclsMain.cntDataCard.blnF16_5 = True
                        fclsMain.cntDataCard.strPackage(4, 6) = "1"
                    End If
                Case "F-16AM-BE"
                    'BelgianF16 MLU
                    If PackageNr = 2 Then
                        fclsMain.cntDataCard.blnF16_1 = True
                        fclsMain.cntDataCard.strPackage(0, 6) = "1"
                    ElseIf PackageNr = 3 Then
                        fclsMain.cntDataCard.blnF16_2 = True
                        fclsMain.cntDataCard.strPackage(1, 6) = "1"
                    ElseIf PackageNr = 4 Then
                        fclsMain.cntDataCard.blnF16_3 = True
                        fclsMain.cntDataCard.strPackage(2, 6) = "1"
                    ElseIf PackageNr = 5 Then
                        fclsMain.cntDataCard.blnF16_4 = True
                        fclsMain.cntDataCard.strPackage(3, 6) = "1"
                    ElseIf PackageNr = 6 Then
                        fclsMain.cntDataCard.blnF16_5 = True
                        fclsMain.cntDataCard.strPackage(4, 6) = "1"
                    End If
                Case "F-16AM-DK"
                    'DanishF16 ALR-56
                    'DanishF16 MLU
                    If PackageNr = 2 Then
                        fclsMain.cntDataCard.blnF16_1 = True
                        fclsMain.cntDataCard.strPackage(0, 6) = "1"
                    ElseIf PackageNr = 3 Then
                        fclsMain.cntDataCard.blnF16_2 = True
                        fclsMain.cntDataCard.strPackage(1, 6) = "1"
                    ElseIf PackageNr = 4 Then
                        fclsMain.cntDataCard.blnF16_3 = True
                        fclsMain.cntDataCard.strPackage(2, 6) = "1"
                    ElseIf PackageNr = 5 Then
                        fclsMain.cntDataCard.blnF16_4 = True
                        fclsMain.cntDataCard.strPackage(3, 6) = "1"
                    ElseIf PackageNr = 6 Then
                        fclsMain.cntDataCard.blnF16_5 = True
                        fclsMain.cntDataCard.strPackage(4, 6) = "1"
                    End If
                Case "F-16AM-NL"
                    'Dutch F16 MLU
                    If PackageNr = 2 Then
                        fclsMain.cntDataCard.blnF16_1 = True
                        fclsMain.cntDataCard.strPackage(0, 6) = "1"
                    ElseIf PackageNr = 3 Then
                        fclsMain.cntDataCard.blnF16_2 = True
                        fclsMain.cntDataCard.strPackage(1, 6) = "1"
                    ElseIf PackageNr = 4 Then
                        fclsMain.cntDataCard.blnF16_3 = True
                        fclsMain.cntDataCard.strPackage(2, 6) = "1"
                    ElseIf PackageNr = 5 Then
                        fclsMain.cntDataCard.blnF16_4 = True
                        fclsMain.cntDataCard.strPackage(3, 6) = "1"
                    ElseIf PackageNr = 6 Then
                        fclsMain.cntDataCard.blnF16_5 = True
                        fclsMain.cntDataCard.strPackage(4, 6) = "1"
                    End If
                Case "F-16AM-NO"
                    'NorwegianF16 MLU
                    If PackageNr = 2 Then
                        fclsMain.cntDataCard.blnF16_1 = True
                        fclsMain.cntDataCard.strPackage(0, 6) = "1"
                    ElseIf PackageNr = 3 Then
                        fclsMain.cntDataCard.blnF16_2 = True
                        fclsMain.cntDataCard.strPackage(1, 6) = "1"
                    ElseIf PackageNr = 4 Then
                        fclsMain.cntDataCard.blnF16_3 = True
                        fclsMain.cntDataCard.strPackage(2, 6) = "1"
                    ElseIf PackageNr = 5 Then
                        fclsMain.cntDataCard.blnF16_4 = True
                        fclsMain.cntDataCard.strPackage(3, 6) = "1"
                    ElseIf PackageNr = 6 Then
                        fclsMain.cntDataCard.blnF16_5 = True
                        fclsMain.cntDataCard.strPackage(4, 6) = "1"
                    End If
            End Select
            ' word5 is the rest of the line after the word that followed the aircraft name. l
            ' still holds the length from before the last cut, which is at least the current
            ' length, so Mid runs to the end.
            i = FirstSpace(Line)
            word5 = Mid(Line, i, l)
            word5 = Trim(word5)

            ' The row index is PackageNr - 2, and column 4 gets the row number plus one as text,
            ' not a value from the line. PackageNr 1 and any number outside 1 to 6 fall through
            ' without storing, but the callsign buttons below are still refreshed.
            Select Case PackageNr
                Case 2
                    fclsMain.cntDataCard.strPackage(0, 0) = word1 'Flightmember ID
                    fclsMain.cntDataCard.strPackage(0, 1) = word2 'Callsign Nr
                    fclsMain.cntDataCard.strPackage(0, 2) = word3 'PackageLeadID
                    fclsMain.cntDataCard.strPackage(0, 3) = word4 'Aircraft
                    fclsMain.cntDataCard.strPackage(0, 4) = "1" 'Setting Flight Size
                    fclsMain.cntDataCard.strPackage(0, 5) = word5 'Loadout
                Case 3
                    fclsMain.cntDataCard.strPackage(1, 0) = word1
                    fclsMain.cntDataCard.strPackage(1, 1) = word2
                    fclsMain.cntDataCard.strPackage(1, 2) = word3
                    fclsMain.cntDataCard.strPackage(1, 3) = word4
                    fclsMain.cntDataCard.strPackage(1, 4) = "2"
                    fclsMain.cntDataCard.strPackage(1, 5) = word5
                Case 4
                    fclsMain.cntDataCard.strPackage(2, 0) = word1
                    fclsMain.cntDataCard.strPackage(2, 1) = word2
                    fclsMain.cntDataCard.strPackage(2, 2) = word3
                    fclsMain.cntDataCard.strPackage(2, 3) = word4
                    fclsMain.cntDataCard.strPackage(2, 4) = "3"
                    fclsMain.cntDataCard.strPackage(2, 5) = word5
                Case 5
                    fclsMain.cntDataCard.strPackage(3, 0) = word1
                    fclsMain.cntDataCard.strPackage(3, 1) = word2
                    fclsMain.cntDataCard.strPackage(3, 2) = word3
                    fclsMain.cntDataCard.strPackage(3, 3) = word4
                    fclsMain.cntDataCard.strPackage(3, 4) = "4"
                    fclsMain.cntDataCard.strPackage(3, 5) = word5
                Case 6
                    fclsMain.cntDataCard.strPackage(4, 0) = word1
                    fclsMain.cntDataCard.strPackage(4, 1) = word2
                    fclsMain.cntDataCard.strPackage(4, 2) = word3
                    fclsMain.cntDataCard.strPackage(4, 3) = word4
                    fclsMain.cntDataCard.strPackage(4, 4) = "5"
                    fclsMain.cntDataCard.strPackage(4, 5) = word5
                Case 1
            End Select
            ' All five buttons are reset from column 0 on each call. Rows not yet filled therefore
            ' show whatever strPackage already held there, and every later call repaints the
            ' earlier slots as well.
            fclsMain.cntDataCard.rbnCallsign1.Text = fclsMain.cntDataCard.strPackage(0, 0)
            fclsMain.cntDataCard.rbnCallsign2.Text = fclsMain.cntDataCard.strPackage(1, 0)
            fclsMain.cntDataCard.rbnCallsign3.Text = fclsMain.cntDataCard.strPackage(2, 0)
            fclsMain.cntDataCard.rbnCallsign4.Text = fclsMain.cntDataCard.strPackage(3, 0)
            fclsMain.cntDataCard.rbnCallsign5.Text = fclsMain.cntDataCard.strPackage(4, 0)
        End If
    End Sub


    ''' <summary>
    ''' Splits one steerpoint line into seven fields of the array among arrSTPT1 to arrSTPT24 that
    ''' Nr picks: 0 type label, 1 the block after the type, 2 position, 3 name, 4 TOT, 5 altitude
    ''' after AltCorrection, 6 the rest of the line. Fields 1 to 5 are one space-free token each, so
    ''' a value with an inner space pushes its remainder into the following fields. Only field 6
    ''' keeps spaces. An Nr outside 1 to 24 writes nothing.
    ''' </summary>
    Public Sub STPT(ByVal Line As String, ByVal Nr As Integer)
        Dim i As Integer
        Dim l As Integer
        Dim WPType As String
        l = Line.Length
        i = 1

        ' Drops the first word, so the type word comes first.
        i = FirstSpace(Line)
        Line = Mid(Line, i, l)
        Line = Trim(Line)
        l = Line.Length

        WPType = FirstWord(Line)
        i = FirstSpace(Line)

        ' Two-word types are mapped to a display label and both words are cut off, leaving Line
        ' with a leading space. One-word types such as "--" are not cut here; the FirstSpace, Mid
        ' and Trim step after the Nr switch removes them. When Line has a leading space, that step
        ' finds the space at position 1 and only trims. Either path therefore leaves Line starting
        ' at the block stored in field 1. A type that is not listed keeps its raw word as WPType.
        Select Case WPType
            Case "Push"
                WPType = "Push Pt"
                Line = Mid(Line, i, l) '"to xxA ⺠Xx.XXX"
                Line = Trim(Line)
                i = FirstSpace(Line)
                l = Line.Length
                Line = Mid(Line, i, l)
            Case "Pre"
                WPType = "Pre IP"
                Line = Mid(Line, i, l)
                Line = Trim(Line)
                i = FirstSpace(Line)
                l = Line.Length
                Line = Mid(Line, i, l)
            Case "Turn"
                WPType = "Turn Pt"
                Line = Mid(Line, i, l)
                Line = Trim(Line)
                i = FirstSpace(Line)
                l = Line.Length
                Line = Mid(Line, i, l)
            Case "--"
                WPType = "Nav"
        End Select

        ' Field 0 gets the label. The same 24-way switch is repeated for every field below, so a
        ' new steerpoint array needs a Case in each of the seven switches.
        Select Case Nr
            Case 1
                fclsMain.cntDataCard.arrSTPT1(0) = WPType
            Case 2
                fclsMain.cntDataCard.arrSTPT2(0) = WPType
            Case 3
                fclsMain.cntDataCard.arrSTPT3(0) = WPType
            Case 4
                fclsMain.cntDataCard.arrSTPT4(0) = WPType
            Case 5
                fclsMain.cntDataCard.arrSTPT5(0) = WPType
            Case 6
                fclsMain.cntDataCard.arrSTPT6(0) = WPType
            Case 7
                fclsMain.cntDataCard.arrSTPT7(0) = WPType
            Case 8
                fclsMain.cntDataCard.arrSTPT8(0) = WPType
            Case 9
                fclsMain.cntDataCard.arrSTPT9(0) = WPType
            Case 10
                fclsMain.cntDataCard.arrSTPT10(0) = WPType
            Case 11
                fclsMain.cntDataCard.arrSTPT11(0) = WPType
            Case 12
                fclsMain.cntDataCard.arrSTPT12(0) = WPType
            Case 13
                fclsMain.cntDataCard.arrSTPT13(0) = WPType
            Case 14
                fclsMain.cntDataCard.arrSTPT14(0) = WPType
            Case 15
                fclsMain.cntDataCard.arrSTPT15(0) = WPType
            Case 16
                fclsMain.cntDataCard.arrSTPT16(0) = WPType
            Case 17
                fclsMain.cntDataCard.arrSTPT17(0) = WPType
            Case 18
                fclsMain.cntDataCard.arrSTPT18(0) = WPType
            Case 19
                fclsMain.cntDataCard.arrSTPT19(0) = WPType
            Case 20
                fclsMain.cntDataCard.arrSTPT20(0) = WPType
            Case 21
                fclsMain.cntDataCard.arrSTPT21(0) = WPType
            Case 22
                fclsMain.cntDataCard.arrSTPT22(0) = WPType
            Case 23
                fclsMain.cntDataCard.arrSTPT23(0) = WPType
            Case 24
                fclsMain.cntDataCard.arrSTPT24(0) = WPType
        End Select

        'WPcode
        i = FirstSpace(Line)
        ' Each block from here on follows one pattern. Scan for the first space, store the trimmed
        ' prefix, and exit the loop with i at that space. Then Mid from i and Trim to move on to
        ' the next block.
        Line = Mid(Line, i, l) ' Block with POI ID and Limit
        Line = Trim(Line)
        i = 1
        l = Line.Length
        ' The scan checks positions 1 to l - 1. If it finds no space, the field keeps its previous
        ' value and i ends equal to l.
        Do Until i = l
            If Mid(Line, i, 1) = " " Then
                Dim Block As String
                ' Mid(Line, 1, i) includes the space at i, and Trim removes it. With "K7 rest", i
                ' is 3 and the stored block is "K7".
                Block = Mid(Line, 1, i)
                Block = Trim(Block)
                Select Case Nr
                    Case 1
                        fclsMain.cntDataCard.arrSTPT1(1) = Block
                    Case 2
                        fclsMain.cntDataCard.arrSTPT2(1) = Block
                    Case 3
                        fclsMain.cntDataCard.arrSTPT3(1) = Block
                    Case 4
                        fclsMain.cntDataCard.arrSTPT4(1) = Block
                    Case 5
                        fclsMain.cntDataCard.arrSTPT5(1) = Block
                    Case 6
                        fclsMain.cntDataCard.arrSTPT6(1) = Block
                    Case 7
                        fclsMain.cntDataCard.arrSTPT7(1) = Block
                    Case 8
                        fclsMain.cntDataCard.arrSTPT8(1) = Block
                    Case 9
                        fclsMain.cntDataCard.arrSTPT9(1) = Block
                    Case 10
                        fclsMain.cntDataCard.arrSTPT10(1) = Block
                    Case 11
                        fclsMain.cntDataCard.arrSTPT11(1) = Block
                    Case 12
                        fclsMain.cntDataCard.arrSTPT12(1) = Block
                    Case 13
                        fclsMain.cntDataCard.arrSTPT13(1) = Block
                    Case 14
                        fclsMain.cntDataCard.arrSTPT14(1) = Block
                    Case 15
                        fclsMain.cntDataCard.arrSTPT15(1) = Block
                    Case 16
                        fclsMain.cntDataCard.arrSTPT16(1) = Block
                    Case 17
                        fclsMain.cntDataCard.arrSTPT17(1) = Block
                    Case 18
                        fclsMain.cntDataCard.arrSTPT18(1) = Block
                    Case 19
                        fclsMain.cntDataCard.arrSTPT19(1) = Block
                    Case 20
                        fclsMain.cntDataCard.arrSTPT20(1) = Block
                    Case 21
                        fclsMain.cntDataCard.arrSTPT21(1) = Block
                    Case 22
                        fclsMain.cntDataCard.arrSTPT22(1) = Block
                    Case 23
                        fclsMain.cntDataCard.arrSTPT23(1) = Block
                    Case 24
                        fclsMain.cntDataCard.arrSTPT24(1) = Block
                End Select
                Exit Do   ' Exit the loop when reaching the first space
            End If
            i = i + 1 'steps forward through the string until the 1st space
            'the first space It extract the POI ID and Limit
        Loop

        'STPT Position
        Line = Mid(Line, i, l) ' Block with STPT Position
        Line = Trim(Line)
        i = 1
        l = Line.Length
        Do Until i = l
            If Mid(Line, i, 1) = " " Then
                Dim Block As String
                Block = Mid(Line, 1, i)
                Block = Trim(Block)
                Select Case Nr
                    Case 1
                        fclsMain.cntDataCard.arrSTPT1(2) = Block
                    Case 2
                        fclsMain.cntDataCard.arrSTPT2(2) = Block
                    Case 3
                        fclsMain.cntDataCard.arrSTPT3(2) = Block
                    Case 4
                        fclsMain.cntDataCard.arrSTPT4(2) = Block
                    Case 5
                        fclsMain.cntDataCard.arrSTPT5(2) = Block
                    Case 6
                        fclsMain.cntDataCard.arrSTPT6(2) = Block
                    Case 7
                        fclsMain.cntDataCard.arrSTPT7(2) = Block
                    Case 8
                        fclsMain.cntDataCard.arrSTPT8(2) = Block
                    Case 9
                        fclsMain.cntDataCard.arrSTPT9(2) = Block
                    Case 10
                        fclsMain.cntDataCard.arrSTPT10(2) = Block
                    Case 11
                        fclsMain.cntDataCard.arrSTPT11(2) = Block
                    Case 12
                        fclsMain.cntDataCard.arrSTPT12(2) = Block
                    Case 13
                        fclsMain.cntDataCard.arrSTPT13(2) = Block
                    Case 14
                        fclsMain.cntDataCard.arrSTPT14(2) = Block
                    Case 15
                        fclsMain.cntDataCard.arrSTPT15(2) = Block
                    Case 16
                        fclsMain.cntDataCard.arrSTPT16(2) = Block
                    Case 17
                        fclsMain.cntDataCard.arrSTPT17(2) = Block
                    Case 18
                        fclsMain.cntDataCard.arrSTPT18(2) = Block
                    Case 19
                        fclsMain.cntDataCard.arrSTPT19(2) = Block
                    Case 20
                        fclsMain.cntDataCard.arrSTPT20(2) = Block
                    Case 21
                        fclsMain.cntDataCard.arrSTPT21(2) = Block
                    Case 22
                        fclsMain.cntDataCard.arrSTPT22(2) = Block
                    Case 23
                        fclsMain.cntDataCard.arrSTPT23(2) = Block
                    Case 24
                        fclsMain.cntDataCard.arrSTPT24(2) = Block
                End Select
                Exit Do
            End If
            i = i + 1 'steps forward through the string until the 1st space
        Loop

        'STPT NAME
        Line = Mid(Line, i, l) ' Block with Waypoint name
        ' Field 3 is a single token as well, so a name containing a space keeps only its first
        ' word here, and its remaining words shift into the TOT, altitude and description fields.
        Line = Trim(Line)
        i = 1
        l = Line.Length
        Do Until i = l
            If Mid(Line, i, 1) = " " Then
                Dim Block As String
                Block = Mid(Line, 1, i)
                Block = Trim(Block)
                Select Case Nr
                    Case 1
                        fclsMain.cntDataCard.arrSTPT1(3) = Block
                    Case 2
                        fclsMain.cntDataCard.arrSTPT2(3) = Block
                    Case 3
                        fclsMain.cntDataCard.arrSTPT3(3) = Block
                    Case 4
                        fclsMain.cntDataCard.arrSTPT4(3) = Block
                    Case 5
                        fclsMain.cntDataCard.arrSTPT5(3) = Block
                    Case 6
                        fclsMain.cntDataCard.arrSTPT6(3) = Block
                    Case 7
                        fclsMain.cntDataCard.arrSTPT7(3) = Block
                    Case 8
                        fclsMain.cntDataCard.arrSTPT8(3) = Block
                    Case 9
                        fclsMain.cntDataCard.arrSTPT9(3) = Block
                    Case 10
                        fclsMain.cntDataCard.arrSTPT10(3) = Block
                    Case 11
                        fclsMain.cntDataCard.arrSTPT11(3) = Block
                    Case 12
                        fclsMain.cntDataCard.arrSTPT12(3) = Block
                    Case 13
                        fclsMain.cntDataCard.arrSTPT13(3) = Block
                    Case 14
                        fclsMain.cntDataCard.arrSTPT14(3) = Block
                    Case 15
                        fclsMain.cntDataCard.arrSTPT15(3) = Block
                    Case 16
                        fclsMain.cntDataCard.arrSTPT16(3) = Block
                    Case 17
                        fclsMain.cntDataCard.arrSTPT17(3) = Block
                    Case 18
                        fclsMain.cntDataCard.arrSTPT18(3) = Block
                    Case 19
                        fclsMain.cntDataCard.arrSTPT19(3) = Block
                    Case 20
                        fclsMain.cntDataCard.arrSTPT20(3) = Block
                    Case 21
                        fclsMain.cntDataCard.arrSTPT21(3) = Block
                    Case 22
                        fclsMain.cntDataCard.arrSTPT22(3) = Block
                    Case 23
                        fclsMain.cntDataCard.arrSTPT23(3) = Block
                    Case 24
                        fclsMain.cntDataCard.arrSTPT24(3) = Block
                End Select
                Exit Do
            End If
            i = i + 1 'steps forward through the string until the 1st space
        Loop

        'STPT TOT set
        Line = Mid(Line, i, l) 'Block with TOT
        Line = Trim(Line)
        i = 1
        l = Line.Length
        Do Until i = l
            If Mid(Line, i, 1) = " " Then
                Dim Block As String
                Block = Mid(Line, 1, i)
                Block = Trim(Block)
                Select Case Nr
                    Case 1
                        fclsMain.cntDataCard.arrSTPT1(4) = Block
                    Case 2
                        fclsMain.cntDataCard.arrSTPT2(4) = Block
                    Case 3
                        fclsMain.cntDataCard.arrSTPT3(4) = Block
                    Case 4
                        fclsMain.cntDataCard.arrSTPT4(4) = Block
                    Case 5
                        fclsMain.cntDataCard.arrSTPT5(4) = Block
                    Case 6
                        fclsMain.cntDataCard.arrSTPT6(4) = Block
                    Case 7
                        fclsMain.cntDataCard.arrSTPT7(4) = Block
                    Case 8
                        fclsMain.cntDataCard.arrSTPT8(4) = Block
                    Case 9
                        fclsMain.cntDataCard.arrSTPT9(4) = Block
                    Case 10
                        fclsMain.cntDataCard.arrSTPT10(4) = Block
                    Case 11
                        fclsMain.cntDataCard.arrSTPT11(4) = Block
                    Case 12
                        fclsMain.cntDataCard.arrSTPT12(4) = Block
                    Case 13
                        fclsMain.cntDataCard.arrSTPT13(4) = Block
                    Case 14
                        fclsMain.cntDataCard.arrSTPT14(4) = Block
                    Case 15
                        fclsMain.cntDataCard.arrSTPT15(4) = Block
                    Case 16
                        fclsMain.cntDataCard.arrSTPT16(4) = Block
                    Case 17
                        fclsMain.cntDataCard.arrSTPT17(4) = Block
                    Case 18
                        fclsMain.cntDataCard.arrSTPT18(4) = Block
                    Case 19
                        fclsMain.cntDataCard.arrSTPT19(4) = Block
                    Case 20
                        fclsMain.cntDataCard.arrSTPT20(4) = Block
                    Case 21
                        fclsMain.cntDataCard.arrSTPT21(4) = Block
                    Case 22
                        fclsMain.cntDataCard.arrSTPT22(4) = Block
                    Case 23
                        fclsMain.cntDataCard.arrSTPT23(4) = Block
                    Case 24
                        fclsMain.cntDataCard.arrSTPT24(4) = Block
                End Select
                Exit Do
            End If
            i = i + 1 'steps forward through the string until the 1st space
        Loop

        'STPT ALT set
        Line = Mid(Line, i, l) 'Block with ALT
        Line = Trim(Line)
        i = 1
        l = Line.Length
        Do Until i = l
            If Mid(Line, i, 1) = " " Then
                Dim Block As String
                Block = Mid(Line, 1, i)
                Block = Trim(Block)
                ' The altitude is the only block transformed before storing; for example, "25M" is
                ' stored as "2500".
                Block = AltCorrection(Block)
                Select Case Nr
                    Case 1
                        fclsMain.cntDataCard.arrSTPT1(5) = Block
                    Case 2
                        fclsMain.cntDataCard.arrSTPT2(5) = Block
                    Case 3
                        fclsMain.cntDataCard.arrSTPT3(5) = Block
                    Case 4
                        fclsMain.cntDataCard.arrSTPT4(5) = Block
                    Case 5
                        fclsMain.cntDataCard.arrSTPT5(5) = Block
                    Case 6
                        fclsMain.cntDataCard.arrSTPT6(5) = Block
                    Case 7
                        fclsMain.cntDataCard.arrSTPT7(5) = Block
                    Case 8
                        fclsMain.cntDataCard.arrSTPT8(5) = Block
                    Case 9
                        fclsMain.cntDataCard.arrSTPT9(5) = Block
                    Case 10
                        fclsMain.cntDataCard.arrSTPT10(5) = Block
                    Case 11
                        fclsMain.cntDataCard.arrSTPT11(5) = Block
                    Case 12
                        fclsMain.cntDataCard.arrSTPT12(5) = Block
                    Case 13
                        fclsMain.cntDataCard.arrSTPT13(5) = Block
                    Case 14
                        fclsMain.cntDataCard.arrSTPT14(5) = Block
                    Case 15
                        fclsMain.cntDataCard.arrSTPT15(5) = Block
                    Case 16
                        fclsMain.cntDataCard.arrSTPT16(5) = Block
                    Case 17
                        fclsMain.cntDataCard.arrSTPT17(5) = Block
                    Case 18
                        fclsMain.cntDataCard.arrSTPT18(5) = Block
                    Case 19
                        fclsMain.cntDataCard.arrSTPT19(5) = Block
                    Case 20
                        fclsMain.cntDataCard.arrSTPT20(5) = Block
                    Case 21
                        fclsMain.cntDataCard.arrSTPT21(5) = Block
                    Case 22
                        fclsMain.cntDataCard.arrSTPT22(5) = Block
                    Case 23
                        fclsMain.cntDataCard.arrSTPT23(5) = Block
                    Case 24
                        fclsMain.cntDataCard.arrSTPT24(5) = Block
                End Select
                Exit Do
            End If
            i = i + 1 'steps forward through the string until the 1st space
        Loop


        'STPT POI
        Line = Mid(Line, i, l) ' Block with POI description
        ' Whatever remains after the altitude, inner spaces included, is trimmed and stored whole
        ' in field 6.
        Line = Trim(Line)
        Select Case Nr
            Case 1
                fclsMain.cntDataCard.arrSTPT1(6) = Line
            Case 2
                fclsMain.cntDataCard.arrSTPT2(6) = Line
            Case 3
                fclsMain.cntDataCard.arrSTPT3(6) = Line
            Case 4
                fclsMain.cntDataCard.arrSTPT4(6) = Line
            Case 5
                fclsMain.cntDataCard.arrSTPT5(6) = Line
            Case 6
                fclsMain.cntDataCard.arrSTPT6(6) = Line
            Case 7
                fclsMain.cntDataCard.arrSTPT7(6) = Line
            Case 8
                fclsMain.cntDataCard.arrSTPT8(6) = Line
            Case 9
                fclsMain.cntDataCard.arrSTPT9(6) = Line
            Case 10
                fclsMain.cntDataCard.arrSTPT10(6) = Line
            Case 11
                fclsMain.cntDataCard.arrSTPT11(6) = Line
            Case 12
                fclsMain.cntDataCard.arrSTPT12(6) = Line
            Case 13
                fclsMain.cntDataCard.arrSTPT13(6) = Line
            Case 14
                fclsMain.cntDataCard.arrSTPT14(6) = Line
            Case 15
                fclsMain.cntDataCard.arrSTPT15(6) = Line
            Case 16
                fclsMain.cntDataCard.arrSTPT16(6) = Line
            Case 17
                fclsMain.cntDataCard.arrSTPT17(6) = Line
            Case 18
                fclsMain.cntDataCard.arrSTPT18(6) = Line
            Case 19
                fclsMain.cntDataCard.arrSTPT19(6) = Line
            Case 20
                fclsMain.cntDataCard.arrSTPT20(6) = Line
            Case 21
                fclsMain.cntDataCard.arrSTPT21(6) = Line
            Case 22
                fclsMain.cntDataCard.arrSTPT22(6) = Line
            Case 23
                fclsMain.cntDataCard.arrSTPT23(6) = Line
            Case 24
                fclsMain.cntDataCard.arrSTPT24(6) = Line
        End Select
    End Sub
    ''' <summary>
    ''' Rewrites an altitude token according to its last character. If it ends in "M", every "M"
    ''' becomes "00", so "25M" gives "2500". If it ends in "A", every "0." is removed first and then
    ''' every "A" becomes "00", so "0.5A" gives "500" and "12A" gives "1200". Any other ending
    ''' returns the text unchanged, for example "3500".
    ''' </summary>
    Private Function AltCorrection(ByVal Alt As String) As String
        Dim Sign As Char
        Dim strTemp As String
        Sign = Right(Alt, 1)
        Select Case Sign
            Case "M"
                strTemp = Replace(Alt, "M", "00")
                AltCorrection = strTemp
            Case "A"
                Alt = Replace(Alt, "0.", "")
                strTemp = Replace(Alt, "A", "00")
                AltCorrection = strTemp
            Case Else
                AltCorrection = Alt
        End Select
        AltCorrection = AltCorrection
        Return AltCorrection
    End Function

    ''' <summary>
    ''' Reads one ordnance line into fclsMain.LeadTable(LineNumber). The leading number becomes
    ''' Amount. The munition name is looked up in fclsMain.WeaponDataEntries by exact Name to give
    ''' WpnID, and that entry's DamageType becomes Type. The line is cut at its first pair of
    ''' adjacent spaces; only the part before the pair is parsed, and the rest goes into Nr. A line
    ''' whose munition is "20mm M61" writes nothing.
    ''' </summary>
    Public Sub OrdnanceLead(ByVal Line As String, ByVal LineNumber As Integer)
        Dim i As Integer
        Dim l As Integer
        Dim k As Integer
        Dim strTemp As String
        i = 1
        l = Line.Length
        k = 0
        ' k counts spaces in a row and is reset by any other character, so single spaces inside a
        ' name like "20mm M61" do not stop the scan. The loop leaves i on the second of two
        ' adjacent spaces. Without such a pair, i ends at the length and the whole line is taken.
        Do Until i = l
            If Mid(Line, i, 1) = " " Then 'type correction if M61A1 or such
                k = k + 1
                If k = 2 Then Exit Do
            Else
                k = 0
            End If
            'This last else is a failsafe but only needed for some rare mod aircraft (seen in android). 
            'It makes the programm need to find two spaces, instead of stoping at the first space. This spaces should be always there in a non modded dcs.
            i = i + 1
        Loop
        ' Mid(Line, 1, i) keeps everything up to the double space, which Trim removes. Example: in
        ' "4 ab CD-1  more" the pair is at 10 and 11, so strTemp is "4 ab CD-1" and Nr is "more".
        strTemp = Mid(Line, 1, i)
        strTemp = Trim(strTemp)
        Dim Nr As String
        Nr = Trim(Mid(Line, i, l))
        Dim word1 As String
        Dim wordNr As Integer
        word1 = FirstWord(strTemp)
        wordNr = 0

        ' wordNr stays 0 unless the first word is numeric, in which case the assignment converts
        ' it to Integer; for "4 ab CD-1" it is 4.
        If IsNumeric(word1) Then
            wordNr = word1
        End If

        ' Two rounds of FirstSpace, Mid and Trim drop the first two words, so the munition name is
        ' everything after them. For "4 ab CD-1", the first round gives "ab CD-1" and the second
        ' gives "CD-1".
        i = FirstSpace(strTemp)
        l = strTemp.Length
        strTemp = Mid(strTemp, i, l)
        strTemp = Trim(strTemp)
        i = FirstSpace(strTemp)
        l = strTemp.Length
        strTemp = Mid(strTemp, i, l)
        strTemp = Trim(strTemp) 'nearly ready munition name, just needs trailing space removed

        Dim Munition As String 'Short name of the Munition
        Munition = Trim(strTemp)
        Dim WeaponTypeID As Integer
        ' The gun name is checked before the lookup, so its LeadTable row and the three cells
        ' below are left untouched.
        If Munition <> "20mm M61" Then 'Hardcoded for internal gun ammo. Everything else goes into looping the airframebuffer.
            Dim Damage As Integer
            Dim switchcounter As Integer
            ' A linear search by exact Name in which the first match wins. WeaponTypeID is
            ' declared without a value, so when no entry matches it stays 0, and entry 0 supplies
            ' both WpnID and Type.
            For switchcounter = 0 To fclsMain.WeaponDataEntries.Length - 1
                If Munition = fclsMain.WeaponDataEntries(switchcounter).Name Then
                    WeaponTypeID = switchcounter
                    Exit For
                End If
            Next
            Damage = fclsMain.WeaponDataEntries(WeaponTypeID).DamageType 'damage of munition inserted

            ' LineNumber indexes LeadTable directly, so the caller's numbering must fit that
            ' table's bounds; each call overwrites all three fields of that row.
            fclsMain.LeadTable(LineNumber).WpnID = WeaponTypeID ' puts the ID of the Weapon for this number in the table
            fclsMain.LeadTable(LineNumber).Amount = wordNr
            fclsMain.LeadTable(LineNumber).Type = Damage
            ' These three cells of strOrdnanceNr1 are trimmed in place on every non-gun line,
            ' whatever the line itself held.
            fclsMain.cntDataCard.strOrdnanceNr1(2, 0) = Trim(fclsMain.cntDataCard.strOrdnanceNr1(2, 0))
            fclsMain.cntDataCard.strOrdnanceNr1(3, 0) = Trim(fclsMain.cntDataCard.strOrdnanceNr1(3, 0))
            fclsMain.cntDataCard.strOrdnanceNr1(6, 0) = Trim(fclsMain.cntDataCard.strOrdnanceNr1(6, 0))
        End If 'No Gun Munitions

    End Sub

    Public Sub OrdnanceElement(ByVal Line As String)
    End Sub
    ''' <summary>
    ''' Decodes the weathercode
    ''' </summary>
    ''' <param name="Line"> The Line which is to be decoded </param>
    Public Sub Weather(ByVal Line As String)
        ' Dispatches on the key before the first colon, colon included: "Situation:", "Wind:",
        ' "Temp:", "Cloud Base:", "Clouds:" or "Con Layer:". Each branch removes unit words from
        ' the value with Replace, trims it, and writes one or two cells of
        ' fclsMain.cntDataCard.strWeather. Wind and temperature also fill text boxes on
        ' fclsMain.cntPerformance. Any other key, or a line without a colon, changes nothing.
        ' Index 4 is written by "Cloud Base:" and "Clouds:", and index 5 by "Clouds:" and "Con
        ' Layer:", so the last line processed for each index decides its value.
        Dim i As Integer
        Dim l As Integer
        Dim word As String
        Dim strTemp As String
        i = 1
        strTemp = ""
        ' An empty line returns before any scanning, leaving every cell as it was.
        If Line = "" Then
            Exit Sub
        End If
        l = Line.Length
        ' word keeps the colon, and i is that colon's position, so Mid(Line, i + 1, l) in the
        ' branches below starts right after the key.
        word = FirstPhrase(Line)
        i = FirstDoublePoint(Line)
        If word = "Situation:" Then
            ' The whole text after the colon is kept, including any inner colons and spaces.
            strTemp = Mid(Line, i + 1, l)
            strTemp = Trim(strTemp)
            fclsMain.cntDataCard.strWeather(0) = strTemp
        ElseIf word = "Wind:" Then
            Dim WDir As String = " deg @ "
            Dim NDir As String = "/"
            Dim WSpd As String = "kts."
            Dim NSpd As String = ""

            ' Example: "Wind: 90 deg @ 5 kts." becomes " 90/5 " after both replacements and "90/5"
            ' after Trim. The slash at 3 then splits it into "90" and "5". The replacements need
            ' these exact spellings, including the spaces around "deg @".
            strTemp = Mid(Line, i + 1, l)
            strTemp = Replace(strTemp, WDir, NDir)
            strTemp = Replace(strTemp, WSpd, NSpd)
            Dim strTemp2 As String = Trim(strTemp)

            i = 1
            l = strTemp2.Length
            ' Locates the first slash among positions 1 to l - 1; after the replacements it is the
            ' only separator between direction and speed.
            Do Until i = l
                If Mid(strTemp2, i, 1) = "/" Then Exit Do
                i = i + 1
            Loop

            ' WindDir is the text before the slash and WindSpd the text after it, with Mid
            ' clamping the length to the end of the string.
            Dim WindDir As String = Mid(strTemp2, 1, i - 1)
            Dim WindSpd As String = Mid(strTemp2, i + 1, l)

            ' Zeros are added up to three digits: "90" becomes "090" and "5" becomes "005".
            If WindDir.Length < 3 Then
                WindDir = WindDir.PadLeft(3, "0"c)
            End If

            ' The same strings go to the data card cells and to the performance text boxes, so
            ' both show the padded direction.
            fclsMain.cntDataCard.strWeather(1) = WindDir
            fclsMain.cntDataCard.strWeather(2) = WindSpd

            fclsMain.cntPerformance.txtWindDir.Text = WindDir
            fclsMain.cntPerformance.txtWindSpd.Text = WindSpd

        ElseIf word = "Temp:" Then
            Dim TempDir As String = "deg C."
            Dim TempNDir As String = ""
            ' Example: "Temp: 15 deg C." yields " 15 " once "deg C." is removed, and "15" after
            ' Trim; a leading minus sign would be kept, since only the unit text is removed.
            strTemp = Mid(Line, i + 1, l)
            strTemp = Replace(strTemp, TempDir, TempNDir)
            Dim Temperature As String = Trim(strTemp)
            fclsMain.cntDataCard.strWeather(3) = Temperature

            fclsMain.cntPerformance.txtTemp.Text = Temperature

        ElseIf word = "Cloud Base:" Then
            'radiobutton cloudbase
            Dim CldBase As String = "ft MSL base"
            Dim CldNBase As String = ""
            ' Removes the unit phrase "ft MSL base" wherever it appears and keeps the number, so
            ' "Cloud Base: 5000 ft MSL base" stores "5000".
            strTemp = Mid(Line, i + 1, l)
            strTemp = Replace(strTemp, CldBase, CldNBase)
            strTemp = Trim(strTemp)
            fclsMain.cntDataCard.strWeather(4) = strTemp
        ElseIf word = "Clouds:" Then
            Dim CldBase As String = "ft MSL base"
            Dim CldNBase As String = ""
            ' Here the key is cut off at the first space rather than at the colon, so the scan
            ' relies on a space following "Clouds:". With "Clouds: X @ 5000 ft MSL base", Line
            ' becomes "X @ 5000 ft MSL base".
            i = 1
            l = Line.Length
            Do Until i = l
                If Mid(Line, i, 1) = " " Then Exit Do
                i = i + 1
            Loop
            Line = Mid(Line, i, l)
            Line = Trim(Line)
            ' On Clear the type is stored as "Clear" and the base ends as "".
            If Line = "Clear" Then
                strTemp = Line
                fclsMain.cntDataCard.strWeather(5) = strTemp
                fclsMain.cntDataCard.strWeather(4) = ""
                Exit Sub
            End If
            i = 1
            l = Line.Length
            Do Until i = l
                If Mid(Line, i, 1) = "@" Then Exit Do
                i = i + 1
            Loop
            ' The "@" at position i separates the two halves: positions 1 to i - 1 give the type,
            ' and i + 1 onward give the base. In the example "@" is at 3, so the type is "X" and
            ' the base, with the unit removed and trimmed, is "5000".
            Dim CloudType As String = Mid(Line, 1, i - 1)
            CloudType = Trim(CloudType)
            fclsMain.cntDataCard.strWeather(5) = CloudType
            strTemp = Mid(Line, i + 1, l)
            strTemp = Replace(strTemp, CldBase, CldNBase)
            strTemp = Trim(strTemp)
            fclsMain.cntDataCard.strWeather(4) = strTemp
        ElseIf word = "Con Layer:" Then
            Dim CldBase As String = "ft MSL base"
            Dim CldNBase As String = ""
            ' The trimmed value, with the unit phrase removed, goes into strWeather(5), the same
            ' cell that "Clouds:" uses for the cloud type.
            strTemp = Mid(Line, i + 1, l)
            strTemp = Replace(strTemp, CldBase, CldNBase)
            strTemp = Trim(strTemp)
            fclsMain.cntDataCard.strWeather(5) = strTemp

        End If
    End Sub
End Class
