' Moves EWS settings between this control's inputs, the shared fclsMain.CampEWS object and EWS
' files on disk. EWS_Change reads the check boxes, the two bingo boxes, six chaff and flare
' program rows and the mode and program combo boxes into CampEWS, then marks the callsign data as
' unsaved. LoadEWS first makes sure the file holds an [EWS] line, rewriting the file with one on
' top when it is absent, then has clsLoadDTC read the file and FillEWS refresh the controls from
' the result. SaveEWS passes the file name to clsSaveDTC and does no header check of its own.
Partial Public Class cntDTC
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Rebuilds the whole EWS state from the controls on every call rather than just the field that
    ''' changed, so CampEWS always matches what is on screen. Fields are written in screen order, so
    ''' an exception part way through leaves the earlier fields updated and the later ones
    ''' unchanged.
    ''' </summary>
    Private Sub EWS_Change()
        ' Each CheckState is stored as it stands, so a three-state box can pass Indeterminate as
        ' well as Checked and Unchecked.
        fclsMain.CampEWS.Reqjam = chbREQJAM.CheckState
        fclsMain.CampEWS.Reqctr = chbREQCTR.CheckState
        fclsMain.CampEWS.Bingo = chbBingo.CheckState
        fclsMain.CampEWS.Fdbk = chbFeedback.CheckState
        ' Like the program fields below, the bingo boxes fall back to 0. Empty or non-numeric text
        ' and values outside 0 to 255 are stored as 0.
        Dim bytBingo As Byte
        ' One variable serves both boxes. This works because TryParse sets it to 0 on failure, so
        ' a bad chaff entry never inherits the flare value.
        Byte.TryParse(mxtBingo_Flare.Text, bytBingo)
        fclsMain.CampEWS.FlareBingo = bytBingo
        Byte.TryParse(mxtBingo_Chaff.Text, bytBingo)
        fclsMain.CampEWS.ChaffBingo = bytBingo
        Dim strTmp As String

        ' Count fields use IsNumeric as a guard and CInt to convert. CInt rounds halves to the
        ' even neighbour, so 2.5 is stored as 2 and 3.5 as 4. Numeric text beyond the Integer
        ' range makes CInt throw out of this sub.
        strTmp = "0"
        If IsNumeric(mxtBQ_C1.Text) = True Then
            strTmp = mxtBQ_C1.Text
        End If
        fclsMain.CampEWS.Program(0).ChaffBQ = CInt(strTmp)

        ' Interval fields are scaled by 1000 before storage. The Double product is put in the
        ' string and converted back by CInt, so 0.125 becomes 125.0, then "125", then 125. 0.0125
        ' becomes 12.5, which rounds to 12. Both conversions use the current culture, so the
        ' decimal separator must match it.
        strTmp = "0"
        If IsNumeric(mxtBI_C1.Text) = True Then
            strTmp = CDbl(mxtBI_C1.Text) * 1000
        End If
        fclsMain.CampEWS.Program(0).ChaffBI = CInt(strTmp)

        strTmp = "0"
        If IsNumeric(mxtSQ_C1.Text) = True Then
            strTmp = mxtSQ_C1.Text
        End If
        fclsMain.CampEWS.Program(0).ChaffSQ = CInt(strTmp)

        strTmp = "0"
        If IsNumeric(mxtSI_C1.Text) = True Then
            strTmp = CDbl(mxtSI_C1.Text) * 1000
        End If
        fclsMain.CampEWS.Program(0).ChaffSI = CInt(strTmp)

        strTmp = "0"
        If IsNumeric(mxtBQ_F1.Text) = True Then
            strTmp = mxtBQ_F1.Text
        End If
        fclsMain.CampEWS.Program(0).FlareBQ = CInt(strTmp)

        strTmp = "0"
        If IsNumeric(mxtBI_F1.Text) = True Then
            strTmp = CDbl(mxtBI_F1.Text) * 1000
        End If
        fclsMain.CampEWS.Program(0).FlareBI = CInt(strTmp)

        strTmp = "0"
        If IsNumeric(mxtSQ_F1.Text) = True Then
            strTmp = mxtSQ_F1.Text
        End If
        fclsMain.CampEWS.Program(0).FlareSQ = CInt(strTmp)

        strTmp = "0"
        If IsNumeric(mxtSI_F1.Text) = True Then
            strTmp = CDbl(mxtSI_F1.Text) * 1000
        End If
        fclsMain.CampEWS.Program(0).FlareSI = CInt(strTmp)

        ' Controls with suffix n feed Program(n - 1), from 1 to 6 giving indexes 0 to 5. Each row
        ' writes chaff BQ, BI, SQ and SI, then the same four for flare.
        strTmp = "0"
        If IsNumeric(mxtBQ_C2.Text) = True Then
            strTmp = mxtBQ_C2.Text
        End If
        fclsMain.CampEWS.Program(1).ChaffBQ = CInt(strTmp)

        strTmp = "0"
        If IsNumeric(mxtBI_C2.Text) = True Then
            strTmp = CDbl(mxtBI_C2.Text) * 1000
        End If
        fclsMain.CampEWS.Program(1).ChaffBI = CInt(strTmp)

        strTmp = "0"
        If IsNumeric(mxtSQ_C2.Text) = True Then
            strTmp = mxtSQ_C2.Text
        End If
        fclsMain.CampEWS.Program(1).ChaffSQ = CInt(strTmp)

        strTmp = "0"
        If IsNumeric(mxtSI_C2.Text) = True Then
            strTmp = CDbl(mxtSI_C2.Text) * 1000
        End If
        fclsMain.CampEWS.Program(1).ChaffSI = CInt(strTmp)

        strTmp = "0"
        If IsNumeric(mxtBQ_F2.Text) = True Then
            strTmp = mxtBQ_F2.Text
        End If
        fclsMain.CampEWS.Program(1).FlareBQ = CInt(strTmp)

        strTmp = "0"
        If IsNumeric(mxtBI_F2.Text) = True Then
            strTmp = CDbl(mxtBI_F2.Text) * 1000
        End If
        fclsMain.CampEWS.Program(1).FlareBI = CInt(strTmp)

        strTmp = "0"
        If IsNumeric(mxtSQ_F2.Text) = True Then
            strTmp = mxtSQ_F2.Text
        End If
        fclsMain.CampEWS.Program(1).FlareSQ = CInt(strTmp)

        strTmp = "0"
        If IsNumeric(mxtSI_F2.Text) = True Then
            strTmp = CDbl(mxtSI_F2.Text) * 1000
        End If
        fclsMain.CampEWS.Program(1).FlareSI = CInt(strTmp)

        strTmp = "0"
        If IsNumeric(mxtBQ_C3.Text) = True Then
            strTmp = mxtBQ_C3.Text
        End If
        fclsMain.CampEWS.Program(2).ChaffBQ = CInt(strTmp)

        strTmp = "0"
        If IsNumeric(mxtBI_C3.Text) = True Then
            strTmp = CDbl(mxtBI_C3.Text) * 1000
        End If
        fclsMain.CampEWS.Program(2).ChaffBI = CInt(strTmp)

        strTmp = "0"
        If IsNumeric(mxtSQ_C3.Text) = True Then
            strTmp = mxtSQ_C3.Text
        End If
        fclsMain.CampEWS.Program(2).ChaffSQ = CInt(strTmp)

        strTmp = "0"
        If IsNumeric(mxtSI_C3.Text) = True Then
            strTmp = CDbl(mxtSI_C3.Text) * 1000
        End If
        fclsMain.CampEWS.Program(2).ChaffSI = CInt(strTmp)

        strTmp = "0"
        If IsNumeric(mxtBQ_F3.Text) = True Then
            strTmp = mxtBQ_F3.Text
        End If
        fclsMain.CampEWS.Program(2).FlareBQ = CInt(strTmp)

        strTmp = "0"
        If IsNumeric(mxtBI_F3.Text) = True Then
            strTmp = CDbl(mxtBI_F3.Text) * 1000
        End If
        fclsMain.CampEWS.Program(2).FlareBI = CInt(strTmp)

        strTmp = "0"
        If IsNumeric(mxtSQ_F3.Text) = True Then
            strTmp = mxtSQ_F3.Text
        End If
        fclsMain.CampEWS.Program(2).FlareSQ = CInt(strTmp)

        strTmp = "0"
        If IsNumeric(mxtSI_F3.Text) = True Then
            strTmp = CDbl(mxtSI_F3.Text) * 1000
        End If
        fclsMain.CampEWS.Program(2).FlareSI = CInt(strTmp)

        strTmp = "0"
        If IsNumeric(mxtBQ_C4.Text) = True Then
            strTmp = mxtBQ_C4.Text
        End If
        fclsMain.CampEWS.Program(3).ChaffBQ = CInt(strTmp)

        strTmp = "0"
        If IsNumeric(mxtBI_C4.Text) = True Then
            strTmp = CDbl(mxtBI_C4.Text) * 1000
        End If
        fclsMain.CampEWS.Program(3).ChaffBI = CInt(strTmp)

        strTmp = "0"
        If IsNumeric(mxtSQ_C4.Text) = True Then
            strTmp = mxtSQ_C4.Text
        End If
        fclsMain.CampEWS.Program(3).ChaffSQ = CInt(strTmp)

        strTmp = "0"
        If IsNumeric(mxtSI_C4.Text) = True Then
            strTmp = CDbl(mxtSI_C4.Text) * 1000
        End If
        fclsMain.CampEWS.Program(3).ChaffSI = CInt(strTmp)

        strTmp = "0"
        If IsNumeric(mxtBQ_F4.Text) = True Then
            strTmp = mxtBQ_F4.Text
        End If
        fclsMain.CampEWS.Program(3).FlareBQ = CInt(strTmp)

        strTmp = "0"
        If IsNumeric(mxtBI_F4.Text) = True Then
            strTmp = CDbl(mxtBI_F4.Text) * 1000
        End If
        fclsMain.CampEWS.Program(3).FlareBI = CInt(strTmp)

        strTmp = "0"
        If IsNumeric(mxtSQ_F4.Text) = True Then
            strTmp = mxtSQ_F4.Text
        End If
        fclsMain.CampEWS.Program(3).FlareSQ = CInt(strTmp)

        strTmp = "0"
        If IsNumeric(mxtSI_F4.Text) = True Then
            strTmp = CDbl(mxtSI_F4.Text) * 1000
        End If
        fclsMain.CampEWS.Program(3).FlareSI = CInt(strTmp)

        strTmp = "0"
        If IsNumeric(mxtBQ_C5.Text) = True Then
            strTmp = mxtBQ_C5.Text
        End If
        fclsMain.CampEWS.Program(4).ChaffBQ = CInt(strTmp)

        strTmp = "0"
        If IsNumeric(mxtBI_C5.Text) = True Then
            strTmp = CDbl(mxtBI_C5.Text) * 1000
        End If
        fclsMain.CampEWS.Program(4).ChaffBI = CInt(strTmp)

        strTmp = "0"
        If IsNumeric(mxtSQ_C5.Text) = True Then
            strTmp = mxtSQ_C5.Text
        End If
        fclsMain.CampEWS.Program(4).ChaffSQ = CInt(strTmp)

        strTmp = "0"
        If IsNumeric(mxtSI_C5.Text) = True Then
            strTmp = CDbl(mxtSI_C5.Text) * 1000
        End If
        fclsMain.CampEWS.Program(4).ChaffSI = CInt(strTmp)

        strTmp = "0"
        If IsNumeric(mxtBQ_F5.Text) = True Then
            strTmp = mxtBQ_F5.Text
        End If
        fclsMain.CampEWS.Program(4).FlareBQ = CInt(strTmp)

        strTmp = "0"
        If IsNumeric(mxtBI_F5.Text) = True Then
            strTmp = CDbl(mxtBI_F5.Text) * 1000
        End If
        fclsMain.CampEWS.Program(4).FlareBI = CInt(strTmp)

        strTmp = "0"
        If IsNumeric(mxtSQ_F5.Text) = True Then
            strTmp = mxtSQ_F5.Text
        End If
        fclsMain.CampEWS.Program(4).FlareSQ = CInt(strTmp)

        strTmp = "0"
        If IsNumeric(mxtSI_F5.Text) = True Then
            strTmp = CDbl(mxtSI_F5.Text) * 1000
        End If
        fclsMain.CampEWS.Program(4).FlareSI = CInt(strTmp)

        strTmp = "0"
        If IsNumeric(mxtBQ_C6.Text) = True Then
            strTmp = mxtBQ_C6.Text
        End If
        fclsMain.CampEWS.Program(5).ChaffBQ = CInt(strTmp)

        strTmp = "0"
        If IsNumeric(mxtBI_C6.Text) = True Then
            strTmp = CDbl(mxtBI_C6.Text) * 1000
        End If
        fclsMain.CampEWS.Program(5).ChaffBI = CInt(strTmp)

        strTmp = "0"
        If IsNumeric(mxtSQ_C6.Text) = True Then
            strTmp = mxtSQ_C6.Text
        End If
        fclsMain.CampEWS.Program(5).ChaffSQ = CInt(strTmp)

        strTmp = "0"
        If IsNumeric(mxtSI_C6.Text) = True Then
            strTmp = CDbl(mxtSI_C6.Text) * 1000
        End If
        fclsMain.CampEWS.Program(5).ChaffSI = CInt(strTmp)

        strTmp = "0"
        If IsNumeric(mxtBQ_F6.Text) = True Then
            strTmp = mxtBQ_F6.Text
        End If
        fclsMain.CampEWS.Program(5).FlareBQ = CInt(strTmp)

        strTmp = "0"
        If IsNumeric(mxtBI_F6.Text) = True Then
            strTmp = CDbl(mxtBI_F6.Text) * 1000
        End If
        fclsMain.CampEWS.Program(5).FlareBI = CInt(strTmp)

        strTmp = "0"
        If IsNumeric(mxtSQ_F6.Text) = True Then
            strTmp = mxtSQ_F6.Text
        End If
        fclsMain.CampEWS.Program(5).FlareSQ = CInt(strTmp)

        strTmp = "0"
        If IsNumeric(mxtSI_F6.Text) = True Then
            strTmp = CDbl(mxtSI_F6.Text) * 1000
        End If
        fclsMain.CampEWS.Program(5).FlareSI = CInt(strTmp)

        ' SelectedIndex is -1 when a combo box has no selection, and that value is stored
        ' unchanged.
        fclsMain.CampEWS.ModeSelection = cboMode.SelectedIndex
        fclsMain.CampEWS.NumberSelection = cboProgram.SelectedIndex
        ' The flag is cleared before Check_Saved_Status runs, so the status check that follows
        ' sees the edit.
        blnCallsignSaved = False
        Check_Saved_Status()

    End Sub


    ''' <summary>
    ''' A new clsSaveDTC is created for each save, and the file name reaches SaveCallsign_EWS
    ''' unchanged.
    ''' </summary>
    Private Sub SaveEWS(ByVal fName As String)


        Dim clsSaveEWS As New clsSaveDTC
        clsSaveEWS.SaveCallsign_EWS(fName)

    End Sub

    ''' <summary>
    ''' The order matters. The header check may rewrite the file, so it runs before the loader opens
    ''' it. FillEWS runs last so the controls show what was just loaded.
    ''' </summary>
    Private Sub LoadEWS(ByVal fName As String)
        ' The Boolean result is ignored here. If the file cannot be opened, the FileStream
        ' constructor throws and the load stops before anything is read.
        CheckEwsHeader(fName)
        Dim clsLoadEWS As New clsLoadDTC

        clsLoadEWS.GetCallsignEWS(fName)

        FillEWS()

    End Sub


    ''' <summary>
    ''' Returns True when a line equal to [EWS] already exists. Returns False when none was found
    ''' and the file was rewritten with that line added first.
    ''' </summary>
    Private Function CheckEwsHeader(ByVal fName As String) As Boolean
        Dim objFile As New IO.FileStream(fName, IO.FileMode.Open, IO.FileAccess.Read)
        Dim objFileReader As New IO.StreamReader(objFile)
        Dim blnHeaderFoud As Boolean = False
        Dim strFileCont(0) As String, strEwsText As String
        Dim i As Integer = 0

        ' A read error ends the loop without a message, keeping the lines read so far.
        Try
            While objFileReader.EndOfStream = False
                ' The array starts with one slot and grows by one before each line is stored, so
                ' it always has one more element than lines read. For two lines it has three, and
                ' the last is Nothing.
                ReDim Preserve strFileCont(strFileCont.Length)
                strFileCont(i) = objFileReader.ReadLine
                ' The header counts only as a whole line with no extra spaces, and it may appear
                ' on any line, not just the first.
                If strFileCont(i) = "[EWS]" Then blnHeaderFoud = True
                i += 1
            End While
        Catch ex As Exception
        End Try

        ' The read handle is released here so that the CreateText call below can open the same
        ' file for writing.
        objFile.Flush()
        objFile.Close()

        If blnHeaderFoud = False Then
            'Add ews header
            strEwsText = "[EWS]"
            ' The loop also visits the trailing Nothing slot, which adds a final line break. Lines
            ' A and B are written back as [EWS], A, B, each followed by CRLF. An empty file
            ' becomes [EWS] plus CRLF.
            For z As Integer = 0 To strFileCont.Length - 1
                strEwsText &= vbCrLf & strFileCont(z)
            Next
            Try
                ' CreateText truncates the existing file and writes it back as UTF-8. If the write
                ' fails the error reaches the caller, and the load does not go on.
                Dim objFileSW As IO.StreamWriter = IO.File.CreateText(fName)
                objFileSW.Write(strEwsText)
                objFileSW.Flush()
                objFileSW.Dispose()

            Catch ex As Exception
                Throw
            End Try

        End If

        ' When the header was missing, False is returned only after the rewrite has succeeded,
        ' because a failed write rethrows before this line.
        Return blnHeaderFoud
    End Function


End Class
