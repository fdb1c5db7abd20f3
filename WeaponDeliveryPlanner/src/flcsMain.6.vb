' Loads a ppt.ini-style text file whose lines hold a code, a range and an optional description
' into the shared PPT array, then refreshes SAM data, the map and the DTC panel from it. Other
' routines fill related shared state: the feature info table read from the database folder, the
' four flight member values split out of the comma-separated strNames, the tblNavaids table built
' by matching ILS station records to objectives, and the five-entry recent file menu kept in
' arrRecentList.
#Region "Imports"

Imports System.Diagnostics
Imports System.Drawing
Imports System.IO
Imports System.Math
Imports System.Windows.Forms
Imports LzssManaged
Imports BMSUtils
Imports Database
Imports Database.DatabaseStructs

Imports WeaponDeliveryPlanner.BmsCampaign
Imports WeaponDeliveryPlanner.clsMath

#End Region

Partial Public Class flcsMain
    Inherits System.Windows.Forms.Form

#Region "Public Fields"

#End Region

#Region "Public Functions"


    Public Sub ReadPPT(pptFile As String, Backup As Boolean)

        Dim intPos As Integer = 1

        ' The first pass reads only the first line to check it. Its stream is closed before the
        ' main pass below opens the file again from the start.
        If File.Exists(pptFile) Then
            Dim strPPT As String
            Dim fs As FileStream = New FileStream(pptFile, FileMode.Open, FileAccess.Read)
            Dim sr As StreamReader = New StreamReader(fs)
            Try
                strPPT = sr.ReadLine()
                strPPT = Replace(strPPT, vbTab, " ")
                strPPT = Trim(strPPT)
                fs.Close()
                fs.Dispose()
                intPos = strPPT.IndexOf(" ")
                Dim intSpaces As Integer = CountCharacter(strPPT, " "c)
                If intSpaces <> 2 Then
                    If intPos <= 0 And intPos > 3 Then
                        MessageBox.Show(pptFile & vbCrLf & "is not a correct ppt.ini file", "Error", MessageBoxButtons.OK)
                        Exit Sub
                    End If
                End If
            Catch
                MessageBox.Show("Unable to read the file: " & pptFile, "Error", MessageBoxButtons.OK)
                Exit Sub
            End Try

        Else
            MessageBox.Show("File not found: " & pptFile, "Error", MessageBoxButtons.OK)
            Exit Sub
        End If

        Dim code As String
        Dim range As String = ""
        Dim Desc As String = ""
        Dim temp As String = ""
        code = ""
        If File.Exists(pptFile) Then
            Dim fs As FileStream = New FileStream(pptFile, FileMode.Open, FileAccess.Read)
            Dim sr As StreamReader = New StreamReader(fs)

            Dim intNumBullseyes As Integer = 0
            Try
                ' A backup load leaves PptPath pointing at the folder of the previously loaded
                ' primary file.
                If Backup = False Then
                    PptPath = Path.GetDirectoryName(pptFile)
                End If

                ' The table is rebuilt from scratch, so entries from an earlier file never
                ' survive. It grows by one element per non-blank line.
                Array.Resize(PPT, 0)
                Do While sr.EndOfStream <> True
                    temp = sr.ReadLine()
                    temp = Replace(temp, vbTab, " ")
                    temp = Trim(temp)

                    If temp <> "" Then
                        ' Splits on the first space: IndexOf is 0-based and Mid is 1-based, so
                        ' Mid(temp, 1, intPos) is the text before the space. For "12 45.5 SA-6
                        ' site", IndexOf gives 2, so code is "12" and the rest trims to "45.5 SA-6
                        ' site".
                        intPos = temp.IndexOf(" ")
                        ' A line with no space gets an empty code. Its single token falls through
                        ' and becomes the range.
                        If intPos = -1 Then
                            code = ""
                            Desc = code
                        Else
                            code = Mid(temp, 1, intPos)
                            temp = Mid(temp, intPos + 1, temp.Length)
                        End If
                    Else
                        Continue Do  'empty
                    End If

                    temp = Trim(temp)
                    ' The second token is the range and everything after it is the description.
                    ' Continuing the example, range becomes "45.5" and Desc becomes "SA-6 site".
                    If temp <> "" Then
                        intPos = temp.IndexOf(" ")
                        If intPos = -1 Then
                            'only range
                            range = temp

                            Desc = code

                        Else
                            range = Mid(temp, 1, intPos)
                            temp = Mid(temp, intPos + 1, temp.Length)
                            temp = Trim(temp)
                            If temp <> "" Then Desc = temp
                        End If
                    End If

                    Desc = Trim(Desc)
                    range = Trim(range)
                    code = Trim(code)

                    Array.Resize(PPT, PPT.Length + 1)
                    PPT(intNumBullseyes).Code = code

                    ' IsNumeric and CDbl follow the current culture. Any range they reject is
                    ' stored as 0.1 rather than dropping the line.
                    If IsNumeric(range) Then
                        PPT(intNumBullseyes).Range = CDbl(range)
                    Else
                        PPT(intNumBullseyes).Range = 0.1
                    End If
                    PPT(intNumBullseyes).Name = Desc
                    intNumBullseyes = intNumBullseyes + 1
                Loop
                fs.Close()
                fs.Dispose()

                ' These calls run only after the whole file has been parsed, so they see the
                ' complete PPT table. They mark the file as loaded and show its path on the DTC
                ' panel.
                SAMs()
                Draw(False)
                blnPPTloaded = True
                cntDTC.FillPPTdata()
                cntDTC.lblPPTfile.Text = pptFile
            Catch
                fs.Close()
                fs.Dispose()
                MessageBox.Show("Unable to read the file: " & pptFile, "Error", MessageBoxButtons.OK)
            End Try

        End If

    End Sub

    Public Sub ReadFedInfo()

        Dim feat As New FeatureInfo
        Dim pptFile As String
        pptFile = DatabasePath & "FedInfo.dat"
        If File.Exists(pptFile) Then
            ' numFed mirrors the length of the table that was read. It is 0 when the file is
            ' missing or yields no entries, and both cases raise a warning.
            FeatureInfoTable = feat.ReadFeature(pptFile)
            numFed = FeatureInfoTable.Length
            If numFed = 0 Then MessageBox.Show("Error loading FedInfoTable", "Warning")
        Else
            MessageBox.Show("Could not find: " & pptFile, "Warning")
            numFed = 0
        End If

    End Sub


    Private Sub ReadPilotCalligns()

        ' When blnVersion is set and no user name is known yet, the name dialog is shown first.
        ' The pilot label is updated only if the dialog returns OK.
        If blnVersion Then
            If strUserName = "" Then
                fclsUserName.ShowDialog()
                If fclsUserName.DialogResult = DialogResult.OK Then cntDTC.lblPilotName.Text = strUserName
            End If
        End If


        Dim intPos As Integer = 1
        Dim strChar As Char
        Dim strLen As Integer

        ' An empty strNames returns early and leaves the four member values unchanged.
        If strNames = "" Then Exit Sub
        strLen = strNames.Length
        Try
            ' Each scan moves a 1-based position to the first comma or the end of the text. The
            ' segment up to and including that position is assigned, and strNames is cut down to
            ' the remainder. For "3,5,7,9", intLead receives "3," and strNames becomes "5,7,9".
            ' After the call strNames holds only the last segment.
            Do While intPos <> strLen
                strChar = Mid(strNames, intPos, 1)
                If strChar = "," Then
                    Exit Do
                Else
                    intPos = intPos + 1
                End If
            Loop
            intLead = Mid(strNames, 1, intPos)
            strNames = Mid(strNames, intPos + 1, strLen)
            strLen = strNames.Length
            intPos = 1

            Do While intPos < strLen
                strChar = Mid(strNames, intPos, 1)
                If strChar = "," Then
                    Exit Do
                Else
                    intPos = intPos + 1
                End If
            Loop
            intWing1 = Mid(strNames, 1, intPos)
            strNames = Mid(strNames, intPos + 1, strLen)
            strLen = strNames.Length
            intPos = 1

            Do While intPos < strLen
                strChar = Mid(strNames, intPos, 1)
                If strChar = "," Then
                    Exit Do
                Else
                    intPos = intPos + 1
                End If
            Loop
            intElement = Mid(strNames, 1, intPos)
            strNames = Mid(strNames, intPos + 1, strLen)
            strLen = strNames.Length
            intPos = 1

            Do While intPos < strLen
                strChar = Mid(strNames, intPos, 1)
                If strChar = "," Then
                    Exit Do
                Else
                    intPos = intPos + 1
                End If
            Loop
            intWing4 = Mid(strNames, 1, intPos)

        Catch
            ' Any conversion or substring failure resets all four member values to 0 together.
            Debug.WriteLine("Catch Names")
            intLead = 0
            intWing1 = 0
            intElement = 0
            intWing4 = 0
        End Try

    End Sub

    ''' <summary>
    ''' Create a table of the ils stations which might display correctly
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub PopulateNavaids()

        ' The table is cleared and rebuilt each call. Only stations with a non-zero range and a
        ' matching objective are added, one element per station.
        Array.Resize(tblNavaids, 0)

        Dim intCurrentOwner As Integer
        Dim ObjNr As Integer

        For i As Integer = 0 To arrStatIls.Length - 1
            If arrStatIls(i).Range <> 0 Then
                ObjNr = GetObjNrFromCampId(arrStatIls(i).ID)
                If ObjNr <> -1 Then
                    Array.Resize(tblNavaids, tblNavaids.Length + 1)
                    tblNavaids(tblNavaids.Length - 1).TcnCampId = arrStatIls(i).ID
                    tblNavaids(tblNavaids.Length - 1).TcnChnl = CStr(arrStatIls(i).TcnChl)
                    tblNavaids(tblNavaids.Length - 1).TcnBand = arrStatIls(i).TcnBand
                    tblNavaids(tblNavaids.Length - 1).TcnRange = arrStatIls(i).Range
                    ' The display name is the objective name with the words "Airbase" and "Vortac"
                    ' removed.
                    tblNavaids(tblNavaids.Length - 1).TcnName = GetObjTName(ObjectiveTable(ObjNr).Id)
                    tblNavaids(tblNavaids.Length - 1).TcnName = Replace(tblNavaids(tblNavaids.Length - 1).TcnName, "Airbase", "")
                    tblNavaids(tblNavaids.Length - 1).TcnName = Replace(tblNavaids(tblNavaids.Length - 1).TcnName, "Vortac", "")

                    intCurrentOwner = GetObjCurrentOwner(ObjectiveTable(ObjNr).Id)
                    tblNavaids(tblNavaids.Length - 1).TcnOwner = intCurrentOwner
                    ' The grid position is kept as is, and the X and Y fields are the same
                    ' position scaled by P.KM_TO_FT.
                    tblNavaids(tblNavaids.Length - 1).TcnObjCt = ObjectiveTable(ObjNr).entityType - 100
                    tblNavaids(tblNavaids.Length - 1).TcnGridX = ObjectiveTable(ObjNr).x
                    tblNavaids(tblNavaids.Length - 1).TcnGridY = ObjectiveTable(ObjNr).y
                    tblNavaids(tblNavaids.Length - 1).TcnX = ObjectiveTable(ObjNr).x * P.KM_TO_FT
                    tblNavaids(tblNavaids.Length - 1).TcnY = ObjectiveTable(ObjNr).y * P.KM_TO_FT
                Else
                    ' Stations whose campaign ID maps to no objective are skipped and only logged.
                    Debug.WriteLine("ObjNr = -1 for: " & arrStatIls(i).ID)
                End If

            End If
        Next
        Debug.WriteLine("Stop Populate Navaid")
    End Sub

    Public Function CountCharacter(value As String, ch As Char) As Integer
        Dim cnt As Integer = 0
        ' Counts exact matches of one character. ReadPPT uses it on the first line to count
        ' separating spaces.
        For Each c As Char In value
            If c = ch Then
                cnt += 1
            End If
        Next
        Return cnt
    End Function


    Private Sub SetRecentFile()

        ' All five menu items are disabled first, so an entry that became empty does not stay
        ' clickable. This requires arrRecentList to have at least five elements.
        mnuRecent0.Enabled = False
        mnuRecent1.Enabled = False
        mnuRecent2.Enabled = False
        mnuRecent3.Enabled = False
        mnuRecent4.Enabled = False

        If arrRecentList(0) <> "" Then
            ' Menu captions carry a 1-based prefix in front of the stored path.
            mnuRecent0.Text = "1 " & arrRecentList(0)
            mnuRecent0.Enabled = True
        End If

        If arrRecentList(1) <> "" Then
            mnuRecent1.Text = "2 " & arrRecentList(1)
            mnuRecent1.Enabled = True
        End If

        If arrRecentList(2) <> "" Then
            mnuRecent2.Text = "3 " & arrRecentList(2)
            mnuRecent2.Enabled = True
        End If

        If arrRecentList(3) <> "" Then
            mnuRecent3.Text = "4 " & arrRecentList(3)
            mnuRecent3.Enabled = True
        End If

        If arrRecentList(4) <> "" Then
            mnuRecent4.Text = "5 " & arrRecentList(4)
            mnuRecent4.Enabled = True
        End If
    End Sub

    Public Sub UpdateRecent()
        Dim TmpArr(arrRecentList.Length) As String
        Dim i As Integer


        ' Reopening the file already at the top leaves the list unchanged.
        If strLastTeFile = arrRecentList(0) Then Exit Sub

        ' The old order is copied before slot 0 is overwritten, because the shift below reads from
        ' the copy. The new file is pushed to the front and every other entry moves down one slot,
        ' dropping the last. For example, [A,B,C,D,E] with F becomes [F,A,B,C,D].
        For i = 0 To (arrRecentList.Length - 1)
            TmpArr(i) = arrRecentList(i)
        Next i

        arrRecentList(0) = strLastTeFile

        For i = 1 To (arrRecentList.Length - 1)
            arrRecentList(i) = TmpArr(i - 1)
        Next i
        SetRecentFile()
    End Sub

#End Region

End Class
