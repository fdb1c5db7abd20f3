' Loads three kinds of text configuration into form-level state: the theater list and each
' theater's folders, a campaign's stations and ILS table, and a ppt.ini point list. ReadTdf needs
' blnFalconFound and strFalconDir set first. It fills arrTdf with the list lines, turns each
' listed theater file into one arrTheaters entry, and records the list path in strTdfLoc.
' ReadStationsIls reads from the campaigndir field, fills arrStatIls and then calls
' PopulateNavaids. ReadPPT checks the file's first line, rebuilds PPT and then refreshes SAMsNew,
' Draw and cntDTC. Each reader starts its array over rather than appending to it.
Option Explicit On
Imports System.Math
Imports System.Collections.Concurrent
Imports System.IO

Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Works in two passes: it first copies every line of the list file into arrTdf with forward
    ''' slashes turned into backslashes, then treats each line as a file path under
    ''' strFalconDir\data\ and parses that theater file.
    ''' </summary>
    Public Sub ReadTdf(ByVal TDF As String)
        Dim i As Integer
        Dim S As String
        Dim Idx As Integer
        i = 0

        ' Without a located install there is no data folder to resolve against, so the stored list
        ' location is cleared and nothing is read.
        If blnFalconFound = False Then
            strTdfLoc = ""
            Return
        End If

        If IO.File.Exists(TDF) Then
            Dim blnSecondTry As Boolean = False
' The label is the target of the single retry in the Catch; blnSecondTry limits it to one extra
' attempt before the error is shown.
retryOption:
            Try
                Dim fileReader As New IO.FileStream(TDF, IO.FileMode.Open, IO.FileAccess.Read)
                Dim strReader As New System.IO.StreamReader(fileReader)
                Dim text As String
                ' The array starts with one slot and grows by one after each stored line, so n
                ' lines leave n+1 elements, with the last one left as Nothing.
                ReDim Preserve arrTdf(0)

                While strReader.EndOfStream = False
                    text = strReader.ReadLine()
                    text = Replace(text, "/", "\")
                    arrTdf(i) = text
                    i += 1
                    ReDim Preserve arrTdf(arrTdf.Length)

                End While
                fileReader.Flush()
                fileReader.Close()
            Catch ex As Exception
                If blnSecondTry Then
                    MessageBox.Show("An error has occurred with reading the TDF file! Error: " & ex.Message, "Open System",
                                               MessageBoxButtons.OK,
                                               MessageBoxIcon.Error)
                Else
                    ' One retry after a one-second pause, as the open fails while another
                    ' process holds the file locked.
                    Threading.Thread.Sleep(1000)
                    blnSecondTry = True
                    GoTo retryOption
                End If
            End Try
        Else
            MessageBox.Show("Couldn't find file: " & TDF)
        End If

        Dim Sy As String
        Dim TheaterNr As Integer = -1
        Dim TheaterPath As String = ""
        Dim BuffStr As String = ""
        Dim BuffValue As String = ""
        Dim blnTheaterFound As Boolean
        ' The theater array is emptied, and TheaterNr starts at -1 so the first theater found
        ' lands at index 0.
        ReDim Preserve arrTheaters(-1)
        ' The trailing Nothing entry yields the path strFalconDir & "\data\", which names a
        ' folder, so File.Exists is false and no theater is added for it.
        For Each Sy In arrTdf
            TheaterPath = strFalconDir & "\data\" & Sy
            If IO.File.Exists(TheaterPath) Then
                ReDim Preserve arrTheaters(arrTheaters.Length)
                TheaterNr += 1
                Dim fileReader As New IO.FileStream(TheaterPath, IO.FileMode.Open, IO.FileAccess.Read)
                Dim strReader As New System.IO.StreamReader(fileReader)

                ' These defaults stay in place for any key the theater file leaves out.
                arrTheaters(TheaterNr).campaigndir = strFalconDir & "\data\campaign\"
                arrTheaters(TheaterNr).objectdir = strFalconDir & "\data\terrdata\objects\"
                arrTheaters(TheaterNr).terraindir = strFalconDir & "\data\Terrdata\korea\terrain\"
                arrTheaters(TheaterNr).artdir = strFalconDir & "\data\art\"
                arrTheaters(TheaterNr).simdatadir = strFalconDir & "\data\Sim\"
                arrTheaters(TheaterNr).threeDDataDir = strFalconDir & "\data\terrdata\objects\"

                Try
                    While strReader.EndOfStream = False
                        S = strReader.ReadLine()
                        ' Lines of zero or one character get an empty key, so they match none of
                        ' the keys below; BuffValue keeps its previous text but is never used for
                        ' them.
                        If S.Length > 1 Then
                            BuffStr = SH.FirstWordSpace(S)
                            BuffStr = LCase(BuffStr)
                            Idx = SH.FirstSpace(S)
                            If Idx <> -1 Then
                                ' BuffValue holds the line from position Idx+1 onward, counted
                                ' 1-based as Mid does; when there is no split point it is empty.
                                BuffValue = Mid(S, Idx + 1, S.Length)
                            Else
                                BuffValue = ""
                            End If
                        Else
                            BuffStr = ""
                        End If


                        If BuffStr = "name" Then
                            arrTheaters(TheaterNr).Name = BuffValue
                        End If

                        ' Each folder key gets the same handling: slashes become backslashes, a
                        ' trailing backslash is added if missing, and the result is placed under
                        ' data. For example, a value of campaign/save becomes strFalconDir &
                        ' "\data\campaign\save\".
                        If BuffStr = "campaigndir" Then
                            BuffValue = Replace(BuffValue, "/", "\")
                            If Mid(BuffValue, BuffValue.Length, 1) <> "\" Then
                                BuffValue = BuffValue & "\"
                            End If
                            arrTheaters(TheaterNr).campaigndir = strFalconDir & "\data\" & BuffValue
                        End If

                        If BuffStr = "objectdir" Then
                            BuffValue = Replace(BuffValue, "/", "\")
                            If Mid(BuffValue, BuffValue.Length, 1) <> "\" Then
                                BuffValue = BuffValue & "\"
                            End If
                            arrTheaters(TheaterNr).objectdir = strFalconDir & "\data\" & BuffValue
                        End If

                        If BuffStr = "3ddatadir" Then
                            BuffValue = Replace(BuffValue, "/", "\")
                            If Mid(BuffValue, BuffValue.Length, 1) <> "\" Then
                                BuffValue = BuffValue & "\"
                            End If
                            arrTheaters(TheaterNr).threeDDataDir = strFalconDir & "\data\" & BuffValue
                        End If

                        If BuffStr = "simdatadir" Then
                            BuffValue = Replace(BuffValue, "/", "\")
                            If Mid(BuffValue, BuffValue.Length, 1) <> "\" Then
                                BuffValue = BuffValue & "\"
                            End If
                            arrTheaters(TheaterNr).simdatadir = strFalconDir & "\data\" & BuffValue
                        End If


                        If BuffStr = "terraindir" Then
                            BuffValue = Replace(BuffValue, "/", "\")
                            If Mid(BuffValue, BuffValue.Length, 1) <> "\" Then
                                BuffValue = BuffValue & "\"
                            End If
                            arrTheaters(TheaterNr).terraindir = strFalconDir & "\data\" & BuffValue
                        End If


                        If BuffStr = "artdir" Then
                            BuffValue = Replace(BuffValue, "/", "\")
                            If Mid(BuffValue, BuffValue.Length, 1) <> "\" Then
                                BuffValue = BuffValue & "\"
                            End If

                            ' The name check is case-sensitive and sees only a name line read
                            ' earlier in the same file. A theater named exactly Korea always gets
                            ' the default art folder, whatever its artdir line says.
                            If arrTheaters(TheaterNr).Name = "Korea" Then
                                BuffValue = strFalconDir & "\data\art\"
                            Else
                                BuffValue = strFalconDir & "\data\" & Mid(S, Idx + 1, S.Length) & "\"
                            End If

                            arrTheaters(TheaterNr).artdir = BuffValue
                            ' The presence of resource\campmap.idx decides whether the folder
                            ' already is the art folder. Because artdir always starts with
                            ' strFalconDir & "\data\", it is longer than four characters, and
                            ' ArtDirEnd takes its last four.
                            Dim TestPath = arrTheaters(TheaterNr).artdir & "resource\campmap.idx"
                            Dim ArtDirEnd As String = ""
                            If arrTheaters(TheaterNr).artdir.Length > 4 Then
                                ArtDirEnd = Mid(arrTheaters(TheaterNr).artdir, arrTheaters(TheaterNr).artdir.Length - 3, 4)
                            ElseIf arrTheaters(TheaterNr).artdir.Length <= 4 Then
                                ArtDirEnd = Mid(arrTheaters(TheaterNr).artdir, arrTheaters(TheaterNr).artdir.Length - 3, 3)
                            End If
                            ' For example, strFalconDir\data\mytheater\ without
                            ' resource\campmap.idx becomes strFalconDir\data\mytheater\art\. A
                            ' path that already ends in art\ is left as it is.
                            If IO.File.Exists(TestPath) = False AndAlso arrTheaters(TheaterNr).artdir.Length > 4 Then
                                If ArtDirEnd <> "art\" Then arrTheaters(TheaterNr).artdir += "art\"
                            End If
                        End If

                        If BuffStr = "tileset" Then
                            arrTheaters(TheaterNr).tileset = BuffValue
                        End If

                    End While

                    ' If the 3D folder lacks KoreaObj.hdr but the object folder has it, the 3D
                    ' folder is pointed at the object folder instead.
                    If arrTheaters(TheaterNr).threeDDataDir <> arrTheaters(TheaterNr).objectdir Then
                        If IO.File.Exists(arrTheaters(TheaterNr).threeDDataDir & "KoreaObj.hdr") = False Then
                            If IO.File.Exists(arrTheaters(TheaterNr).objectdir & "KoreaObj.hdr") Then
                                arrTheaters(TheaterNr).threeDDataDir = arrTheaters(TheaterNr).objectdir
                            End If
                        End If
                    End If


                    ' This is set per theater, so strTdfLoc reflects the last parsed theater: an
                    ' error in one theater clears it, and a later success sets it again. If no
                    ' listed theater file exists, it keeps its earlier value.
                    strTdfLoc = TDF

                Catch ex As Exception
                    MessageBox.Show("An error has occurred with reading the TDF file! Error: " & ex.Message, "Open System",
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Error)
                    strTdfLoc = ""
                End Try

                fileReader.Flush()
                fileReader.Close()
            End If

        Next


    End Sub
    ''' <summary>
    ''' Parses stations+ils.dat from the current campaign folder into arrStatIls, one record per
    ''' data line. Comment lines directly above a record are attached to it, and the navaid list is
    ''' rebuilt afterward.
    ''' </summary>
    Private Sub ReadStationsIls()

        Dim StationsIlsFile As String
        StationsIlsFile = campaigndir & "stations+ils.dat"

        Dim pptBuffy() As String = New String() {}

        Dim line As String

        ReDim Preserve arrStatIls(-1)
        If File.Exists(StationsIlsFile) Then 'Read file
            Dim fileReader As IO.FileStream = Nothing
            Try
                ' FileShare.ReadWrite lets the file open even while another process has it open
                ' for writing.
                fileReader = New IO.FileStream(StationsIlsFile, IO.FileMode.Open, System.IO.FileAccess.Read, IO.FileShare.ReadWrite)
                Dim strReader As New System.IO.StreamReader(fileReader)
                Dim VorCount As Integer
                Dim Comment1 As String = ""
                VorCount = 0
                Dim LineBefore As Integer
                While strReader.EndOfStream = False
                    ' pptBuffy grows before each read so that pptBuffy(VorCount) holds the
                    ' normalized text of every line, including comments. This lets later data
                    ' lines look back at the lines above them.
                    ReDim Preserve pptBuffy(pptBuffy.Length)
                    line = strReader.ReadLine()
                    ' Runs of spaces are shrunk by a fixed number of passes. For example, a run of
                    ' 10 spaces becomes 4 after the first pass, 2 after the second and 1 after the
                    ' third.
                    line = line.Replace(vbTab, " ")
                    line = line.Replace("   ", " ")
                    line = line.Replace("   ", " ")
                    line = line.Replace("  ", " ")
                    line = line.Replace("  ", " ")
                    pptBuffy(VorCount) = line
                    ' Lines that start with # or are three characters or shorter are kept in
                    ' pptBuffy but produce no record.
                    If Mid(line, 1, 1) <> "#" And line.Length > 3 Then 'read data

                        Dim SplitLine() As String = Split(line, " ")
                        ' The first 12 space-separated fields are required, fields 12 to 15 are
                        ' read only when at least 16 are present, and field 16 is read only when
                        ' at least 17 are present. Fields are converted with CShort or CInt, so a
                        ' non-numeric value raises and falls into the Catch.
                        If SplitLine.Count >= 12 Then
                            ReDim Preserve arrStatIls(arrStatIls.Length)
                            arrStatIls(arrStatIls.Length - 1).CampId = CShort(SplitLine(0))
                            arrStatIls(arrStatIls.Length - 1).TCN_Channel = CShort(SplitLine(1))
                            arrStatIls(arrStatIls.Length - 1).TCN_Band = SplitLine(2)
                            arrStatIls(arrStatIls.Length - 1).TCN_Callsign = CShort(SplitLine(3))
                            arrStatIls(arrStatIls.Length - 1).TCN_Range = CShort(SplitLine(4))
                            arrStatIls(arrStatIls.Length - 1).TCN_Type = CShort(SplitLine(5))
                            arrStatIls(arrStatIls.Length - 1).UHF = CInt(SplitLine(6))
                            arrStatIls(arrStatIls.Length - 1).VHF = CInt(SplitLine(7))
                            arrStatIls(arrStatIls.Length - 1).ILS_1 = CInt(SplitLine(8))
                            arrStatIls(arrStatIls.Length - 1).ILS_2 = CInt(SplitLine(9))
                            arrStatIls(arrStatIls.Length - 1).ILS_3 = CInt(SplitLine(10))
                            arrStatIls(arrStatIls.Length - 1).ILS_4 = CInt(SplitLine(11))
                            If SplitLine.Count >= 16 Then
                                arrStatIls(arrStatIls.Length - 1).OpsUHF = CInt(SplitLine(12))
                                arrStatIls(arrStatIls.Length - 1).GroundUHF = CInt(SplitLine(13))
                                arrStatIls(arrStatIls.Length - 1).ApproachUHF = CInt(SplitLine(14))
                                arrStatIls(arrStatIls.Length - 1).LsoUHF = CInt(SplitLine(15))
                            End If
                            If SplitLine.Count >= 17 Then
                                arrStatIls(arrStatIls.Length - 1).ATIS_freq_VHF = CInt(SplitLine(16))
                            End If
                        End If

                        ' A # line two lines above becomes Comment1 and a # line directly above
                        ' becomes Comment2, both written to the most recently added record with
                        ' the # signs removed and the text trimmed.
                        If VorCount > 1 Then 'add Comments to arrStatIls...
                            If Mid(pptBuffy(VorCount - 2), 1, 1) = "#" Then
                                line = pptBuffy(VorCount - 2)
                                line = line.Replace("#", "")
                                line = Trim(line)
                                arrStatIls(arrStatIls.Length - 1).Comment1 = line
                            End If
                        End If
                        If VorCount > 0 Then
                            If Mid(pptBuffy(VorCount - 1), 1, 1) = "#" Then
                                line = pptBuffy(VorCount - 1)
                                line = line.Replace("#", "")
                                line = Trim(line)
                                arrStatIls(arrStatIls.Length - 1).Comment2 = line
                            End If
                        End If

                        If LineBefore = 0 Then
                            For i As Integer = 0 To VorCount - 3
                                Comment1 = Comment1 & pptBuffy(i) & vbCrLf
                            Next
                        End If
                        LineBefore = VorCount

                    End If

                    VorCount += 1
                End While
                fileReader.Flush()
                fileReader.Close()


            Catch ex As Exception
                ' Records parsed before a failure stay in arrStatIls, and PopulateNavaids below
                ' still runs after the error message.
                If fileReader IsNot Nothing Then fileReader.Close()
                MessageBox.Show("An error has occurred with reading " & vbCrLf & StationsIlsFile & vbCrLf & ex.ToString, "Error",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
            End Try

        Else
            MessageBox.Show("Couldn't find file: " & StationsIlsFile)
            ' A missing file ends the method before PopulateNavaids, so the navaid list is not
            ' rebuilt.
            Exit Sub
        End If

        PopulateNavaids()

    End Sub
    ''' <summary>
    ''' Opens the file twice: once to check the first line's shape, then again to rebuild PPT from
    ''' every non-empty line. Backup = True leaves PptPath unchanged.
    ''' </summary>
    Public Sub ReadPPT(ByVal pptFile As String, ByVal Backup As Boolean)
        Dim Linia As String
        Dim Idx As Integer
        Dim PPTName As String
        Dim PPTRange As String
        Dim PPTCode As String
        Idx = 1
        PPTName = ""
        PPTRange = ""
        PPTCode = ""

        If File.Exists(pptFile) Then 'test if it is a good ppt.ini file
            Dim fileReader As New IO.FileStream(pptFile, IO.FileMode.Open, System.IO.FileAccess.Read)
            Dim streamReader As New System.IO.StreamReader(fileReader)
            Try
                ' Only the first line is tested: tabs become spaces and the line is trimmed, and
                ' the stream is closed before it is checked.
                Linia = streamReader.ReadLine()
                Linia = Replace(Linia, Chr(9), " ")
                Linia = Trim(Linia)
                fileReader.Close()
                fileReader.Dispose()
                Idx = Linia.IndexOf(" ")
                ' The file is rejected only when CountCharacter does not return 2 and the first
                ' space is not at index 1 to 3. For example, "A1 20" passes with Idx = 2, while
                ' "ABCDEF 20" passes only if CountCharacter returns 2.
                If CountCharacter(Linia, " "c) <> 2 AndAlso (Idx <= 0 Or Idx > 3) Then
                    MessageBox.Show(pptFile & vbCrLf & "is not a correct ppt.ini file", "Error", MessageBoxButtons.OK)
                    Exit Sub
                End If
            Catch ex As Exception
                MessageBox.Show("Unable to read the file: " & pptFile, "Error", MessageBoxButtons.OK)
                Exit Sub
            End Try

        Else
            MessageBox.Show("File not found: " & pptFile, "Error", MessageBoxButtons.OK)
            Exit Sub
        End If


        If File.Exists(pptFile) Then 'Read File if it exist
            Dim fileReader As New IO.FileStream(pptFile, IO.FileMode.Open, System.IO.FileAccess.Read)
            Dim streamReader As New System.IO.StreamReader(fileReader)
            Dim VorCount As Integer = 0
            Try
                ' The remembered folder for point files is updated only for a normal load.
                If Backup = False Then PptPath = System.IO.Path.GetDirectoryName(pptFile)
                ReDim Preserve PPT(-1)
                While streamReader.EndOfStream = False
                    Linia = streamReader.ReadLine()
                    Linia = Replace(Linia, Chr(9), " ")
                    Linia = Trim(Linia)
                    If Linia <> "" Then
                        ' Tokens split as code, range and then the rest as name. "P1 25 SA-6 site"
                        ' gives code P1, range 25 and name "SA-6 site". "P1 25" gives code P1,
                        ' range 25 and name P1. A single token such as "25" gives an empty code
                        ' and name with range 25.
                        Idx = Linia.IndexOf(" ")
                        If Idx = -1 Then
                            PPTCode = ""
                            PPTName = PPTCode
                        Else
                            PPTCode = Mid(Linia, 1, Idx)
                            Linia = Mid(Linia, Idx + 1, Linia.Length)
                        End If
                        Linia = Trim(Linia)
                        If Linia <> "" Then
                            Idx = Linia.IndexOf(" ")
                            If Idx = -1 Then
                                PPTRange = Linia
                                PPTName = PPTCode
                            Else
                                PPTRange = Mid(Linia, 1, Idx)
                                Linia = Mid(Linia, Idx + 1, Linia.Length)
                                Linia = Trim(Linia)
                                If Linia <> "" Then
                                    PPTName = Linia
                                Else
                                    'Pptname remains the same
                                End If
                            End If
                        End If
                        PPTName = Trim(PPTName)
                        PPTRange = Trim(PPTRange)
                        PPTCode = Trim(PPTCode)

                        ReDim Preserve PPT(PPT.Length) 'add PPT values to PPT(i)
                        PPT(PPT.Length - 1).Code = PPTCode
                        ' A range that IsNumeric rejects falls back to 0.1 rather than failing the
                        ' line.
                        If IsNumeric(PPTRange) Then
                            PPT(PPT.Length - 1).Range = CDbl(PPTRange)
                        Else
                            PPT(PPT.Length - 1).Range = 0.1
                        End If

                        PPT(PPT.Length - 1).Name = PPTName
                    End If

                    VorCount += 1
                End While
                fileReader.Close()
                fileReader.Dispose()
                ' PPT must be complete before these run, because the refresh, redraw and DTC fill
                ' all read from it. blnPPTloaded is set only on this success path.
                SAMsNew()
                Draw(False)
                blnPPTloaded = True
                cntDTC.FillPPTdata()
                cntDTC.lblPPTfile.Text = pptFile
            Catch ex As Exception
                ' Entries read before the failure stay in PPT, but blnPPTloaded and the DTC label
                ' are not updated.
                fileReader.Close()
                fileReader.Dispose()
                MessageBox.Show("Unable to read the file: " & pptFile, "Error", MessageBoxButtons.OK)
            End Try
        End If

    End Sub
End Class
