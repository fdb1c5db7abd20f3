' Manages a fixed set of 15 PPT entries held in shared tables on fclsMain, and the grid list of
' PPT files. blnCamp_TE decides whether the campaign (callsign) table or the mission table is
' loaded, saved or cleared. The two Copy methods move all 15 entries from one table to the other,
' mark the receiving side unsaved and refresh the saved status. Loading first ensures the file
' contains an "[STPT]" line, then reads it and refreshes the labels. ChangePPT edits one entry
' through a dialog and converts its coordinates to feet, and LabelVisCheckPpt shows or hides each
' of the 15 label rows depending on whether its north text is empty.
Imports System.IO

Partial Public Class cntDTC
    Inherits UserControl

#Region " PPT Handling "

#Region " Transfer data between Mission & Campaign "

    ''' <summary>
    ''' Copies entries 0 to 14 field by field from the mission table into the campaign table. Nr is
    ''' not among the copied fields, so each campaign entry keeps its own number. Both tables must
    ''' hold at least 15 entries or the loop throws IndexOutOfRangeException.
    ''' </summary>
    Public Sub CopyPPTMtoC()

        For i = 0 To 14
            fclsMain.tblCampPPT(i).CampId = fclsMain.tblMissionPPT(i).CampId
            fclsMain.tblCampPPT(i).Code = fclsMain.tblMissionPPT(i).Code
            fclsMain.tblCampPPT(i).DistToStpt = fclsMain.tblMissionPPT(i).DistToStpt
            fclsMain.tblCampPPT(i).Name = fclsMain.tblMissionPPT(i).Name
            fclsMain.tblCampPPT(i).FalconX = fclsMain.tblMissionPPT(i).FalconX
            fclsMain.tblCampPPT(i).FalconY = fclsMain.tblMissionPPT(i).FalconY
            fclsMain.tblCampPPT(i).FalconZ = fclsMain.tblMissionPPT(i).FalconZ
            fclsMain.tblCampPPT(i).FalconRNG = fclsMain.tblMissionPPT(i).FalconRNG
            fclsMain.tblCampPPT(i).North = fclsMain.tblMissionPPT(i).North
            fclsMain.tblCampPPT(i).East = fclsMain.tblMissionPPT(i).East
            fclsMain.tblCampPPT(i).Used = fclsMain.tblMissionPPT(i).Used
        Next
        ' The campaign side has just changed, so its saved flag is cleared before the status is
        ' re-evaluated.
        blnCallsignSaved = False
        Check_Saved_Status()
        Camp_TE()
    End Sub

    ''' <summary>
    ''' Mirror of CopyPPTMtoC: the same eleven fields of entries 0 to 14 go from the campaign table
    ''' into the mission table, and Nr is again left untouched.
    ''' </summary>
    Public Sub CopyPPTCtoM()

        For i = 0 To 14
            fclsMain.tblMissionPPT(i).CampId = fclsMain.tblCampPPT(i).CampId
            fclsMain.tblMissionPPT(i).Code = fclsMain.tblCampPPT(i).Code
            fclsMain.tblMissionPPT(i).DistToStpt = fclsMain.tblCampPPT(i).DistToStpt
            fclsMain.tblMissionPPT(i).Name = fclsMain.tblCampPPT(i).Name
            fclsMain.tblMissionPPT(i).FalconX = fclsMain.tblCampPPT(i).FalconX
            fclsMain.tblMissionPPT(i).FalconY = fclsMain.tblCampPPT(i).FalconY
            fclsMain.tblMissionPPT(i).FalconZ = fclsMain.tblCampPPT(i).FalconZ
            fclsMain.tblMissionPPT(i).FalconRNG = fclsMain.tblCampPPT(i).FalconRNG
            fclsMain.tblMissionPPT(i).North = fclsMain.tblCampPPT(i).North
            fclsMain.tblMissionPPT(i).East = fclsMain.tblCampPPT(i).East
            fclsMain.tblMissionPPT(i).Used = fclsMain.tblCampPPT(i).Used
        Next
        ' The mission side has just changed, so its saved flag is cleared before the status is
        ' re-evaluated.
        blnMissionSaved = False
        Check_Saved_Status()
        Camp_TE()
    End Sub

#End Region ' Transfer data between Mission & Campaign

    ''' <summary>
    ''' Picks the writer by mode: when blnCamp_TE is True the callsign PPT format is written to
    ''' fName, otherwise the mission PPT format. A new clsSaveDTC is created on each call.
    ''' </summary>
    Private Sub SavePTH(fName As String)

        Dim savedtc As New clsSaveDTC

        If blnCamp_TE = True Then
            savedtc.SaveCallsign_PPT(fName)
        Else
            savedtc.SaveMission_PPT(fName)
        End If
    End Sub

    ''' <summary>
    ''' The order matters: CheckPPTHeader may rewrite fName with a header line, and only after that
    ''' is the file read into the active table. The labels are refilled last, so they show the
    ''' freshly loaded data. The Boolean returned by the header check is not used.
    ''' </summary>
    Private Sub LoadPTH(ByVal fName As String)

        CheckPPTHeader(fName)

        Dim loaddtc As New clsLoadDTC

        If blnCamp_TE = True Then
            loaddtc.GetCallsignPPT(fName)
        Else
            loaddtc.GetMissionPPT(fName)
        End If

        Call FillLabelsPPT()

    End Sub

    ''' <summary>
    ''' Reads every line of fName and, if no line equals "[STPT]" exactly (case and surrounding
    ''' spaces count), rewrites the file with that line prepended. PPTData starts with one slot and
    ''' grows by one before each read, so after n lines it holds n+1 slots and the last one stays
    ''' Nothing. Example: lines "A" and "B" give a length of 3, and the rewrite produces "[STPT]",
    ''' CrLf, "A", CrLf, "B", CrLf, because the trailing Nothing joins as an empty string.
    ''' </summary>
    Private Function CheckPPTHeader(ByVal fName As String) As Boolean
        Dim fstrm As New FileStream(fName, System.IO.FileMode.Open, System.IO.FileAccess.Read)
        Dim f As New StreamReader(fstrm)
        Dim blnHeader As Boolean = False
        Dim PPTData(0) As String
        Dim intLine As Integer = 0
        Try
            ' A read error is caught and ends the loop silently. Whatever lines were read up to
            ' that point are the ones used by the rewrite below.
            Do Until f.EndOfStream = True
                Array.Resize(PPTData, PPTData.Length + 1)
                PPTData(intLine) = f.ReadLine
                If PPTData(intLine) = "[STPT]" Then blnHeader = True
                intLine += 1
            Loop
        Catch ex As Exception

        End Try
        ' The read stream must be closed before File.CreateText reopens the same path for writing.
        ' Otherwise the open read handle would conflict with the write.
        fstrm.Flush()
        fstrm.Close()
        ' A file that already contains the header is left byte-for-byte unchanged.
        If blnHeader = False Then
            Dim strData As String = "[STPT]"
            For i = 0 To PPTData.Length - 1
                strData = strData & vbCrLf & PPTData(i)
            Next
            Try
                ' File.CreateText truncates the existing file and writes UTF-8 text, so the
                ' original encoding is not kept.
                Dim writer As StreamWriter = File.CreateText(fName)
                writer.Write(strData)
                writer.Flush()
                writer.Dispose()
            Catch ex As Exception
                ' Write failures propagate to the caller, unlike read failures above, which are
                ' swallowed.
                Throw
            End Try
        End If

        ' The result is always True, so callers cannot use it to tell whether the header was
        ' added.
        Return True
    End Function

#Region " PPT Changes "

    ''' <summary>
    ''' Shows fclsChangePPT modally, prefilled from ThisPPT. Only if the user confirms with OK does
    ''' it copy the results back into ThisPPT, which is ByRef, so the caller's entry changes in
    ''' place. It then recomputes FalconX and FalconY from the new north/east text. Apply is reset
    ''' to False first, so a cancelled dialog always reports False.
    ''' </summary>
    Private Sub ChangePPT(ByRef ThisPPT As fclsMain.Camp_PPT, ByRef Apply As Boolean)
        Apply = False
        ' Text of an all-zero north/east pair as built on the ppt_String line below; strLatLong is
        ' its decimal-degree counterpart.
        Dim strGPS As String = "00,00.000/000,00.000"
        Dim strLatLong As String = "0.000000, 0.000000"
        Dim ppt_String As String
        Dim strNorthEastFeet As String = ""
        Dim ppt_Change As New fclsChangePPT
        ppt_Change.Version = fclsMain.blnVersion
        ppt_Change.PPT_Nr = ThisPPT.Nr
        ppt_Change.PPT_N = ThisPPT.North
        ppt_Change.PPT_E = ThisPPT.East
        ppt_Change.PPT_Elv = CStr(ThisPPT.FalconZ)
        ppt_Change.PPT_Name = ThisPPT.Name
        ppt_Change.ShowDialog()
        If ppt_Change.DialogResult = DialogResult.OK Then
            Apply = True
            ThisPPT.North = ppt_Change.PPT_N
            ThisPPT.East = ppt_Change.PPT_E
            ' The elevation typed in the dialog is stored negated, for example "1500" becomes
            ' -1500.0. The value passed into the dialog above is FalconZ as stored, without the
            ' sign change.
            ThisPPT.FalconZ = CSng(CDbl(ppt_Change.PPT_Elv) * (-1))
            ThisPPT.FalconRNG = ppt_Change.PPT_Rng
            ThisPPT.Name = ppt_Change.PPT_Name
            ThisPPT.Code = ppt_Change.PPT_Code
            ' Builds "north/east", for example "00,00.000" & "/" & "000,00.000", which equals
            ' strGPS when both fields are zero.
            ppt_String = ThisPPT.North & "/" & ThisPPT.East
            'CHECK FOR EMPTY COORDINATES
            If ppt_String = strGPS Then strNorthEastFeet = strLatLong
            ' g_bEnableNewTerrain chooses the conversion of ppt_String to a north/east feet
            ' string. The other branch converts relative to FALCON_ORIGIN_LAT/LONG and assigns
            ' strNorthEastFeet outright, replacing the value set for empty coordinates.
            If fclsMain.g_bEnableNewTerrain Then
                objC.ConvertLatLonToFeet(ppt_String, strNorthEastFeet)
            Else
                strNorthEastFeet = objC.CoordsToFeet(ppt_String, fclsMain.FALCON_ORIGIN_LAT, fclsMain.FALCON_ORIGIN_LONG)
            End If
            ' Y takes the north component and X the east component, both narrowed to Single.
            ThisPPT.FalconY = CSng(objC.GetNorthFeet(strNorthEastFeet))
            ThisPPT.FalconX = CSng(objC.GetEastFeet(strNorthEastFeet))
        End If
        ' A form shown with ShowDialog is not disposed on close, so it is disposed here after its
        ' properties have been read.
        ppt_Change.Dispose()
    End Sub

    ''' <summary>
    ''' Blanks every entry of the active table, chosen by blnCamp_TE, but leaves the Used field of
    ''' those entries as it was. The tblAF_PPT loop afterwards runs in both modes. The label refresh
    ''' comes last so the display matches the cleared data.
    ''' </summary>
    Public Sub ClearPPT()
        If blnCamp_TE = True Then
            For i = 0 To fclsMain.tblCampPPT.Length - 1
                fclsMain.tblCampPPT(i).Name = ""
                fclsMain.tblCampPPT(i).FalconX = 0
                fclsMain.tblCampPPT(i).FalconY = 0
                fclsMain.tblCampPPT(i).FalconZ = 0
                fclsMain.tblCampPPT(i).FalconRNG = 0
                ' Code is a String field, so it is reset to the text "0" rather than to an empty
                ' string.
                fclsMain.tblCampPPT(i).Code = CStr(0)
                fclsMain.tblCampPPT(i).CampId = 0
                fclsMain.tblCampPPT(i).North = ""
                fclsMain.tblCampPPT(i).East = ""
            Next
        Else
            For i = 0 To fclsMain.tblMissionPPT.Length - 1
                fclsMain.tblMissionPPT(i).Name = ""
                fclsMain.tblMissionPPT(i).FalconX = 0
                fclsMain.tblMissionPPT(i).FalconY = 0
                fclsMain.tblMissionPPT(i).FalconZ = 0
                fclsMain.tblMissionPPT(i).FalconRNG = 0
                fclsMain.tblMissionPPT(i).Code = CStr(0)
                fclsMain.tblMissionPPT(i).CampId = 0
                fclsMain.tblMissionPPT(i).North = ""
                fclsMain.tblMissionPPT(i).East = ""
            Next
        End If
        ' Clears the Used flag of every tblAF_PPT entry, whichever table was blanked above.
        For i = 0 To fclsMain.tblAF_PPT.Length - 1
            fclsMain.tblAF_PPT(i).Used = 0
        Next
        Call FillLabelsPPT()
        ' Runs after FillLabelsPPT because it decides visibility from the label text left by that
        ' call.
        Call LabelVisCheckPpt()
    End Sub

    ''' <summary>
    ''' Handles 15 fixed label rows, where row k is titled "PPT" followed by 55 + k, so row 1 is 56
    ''' and row 15 is 70. A row counts as empty when its north label reads exactly "00,00.000" or is
    ''' blank. The east text is not checked. An empty row keeps only its title, without the " N",
    ''' and hides its detail labels. A filled row shows them all.
    ''' </summary>
    Private Sub LabelVisCheckPpt()
        If lblPPT_N_1.Text = "00,00.000" Or lblPPT_N_1.Text = "" Then
            lblPPT_1.Text = "PPT 56:"
            lblP_E_1.Visible = False
            lblPPT_T_1.Visible = False
            lblPPT_N_1.Visible = False
            lblPPT_E_1.Visible = False
            lblPPT_Elv_1.Visible = False
            lblPPT_Name_1.Visible = False
            lblPPT_RNG_1.Visible = False
        Else
            lblPPT_1.Text = "PPT 56: N"
            lblP_E_1.Visible = True
            lblPPT_T_1.Visible = True
            lblPPT_N_1.Visible = True
            lblPPT_E_1.Visible = True
            lblPPT_Elv_1.Visible = True
            lblPPT_Name_1.Visible = True
            lblPPT_RNG_1.Visible = True
        End If

        ' Same rule as row 1, applied to row 2 titled 57. Each following block repeats it with the
        ' next row and number.
        If lblPPT_N_2.Text = "00,00.000" Or lblPPT_N_2.Text = "" Then
            lblPPT_2.Text = "PPT 57:"
            lblP_E_2.Visible = False
            lblPPT_T_2.Visible = False
            lblPPT_N_2.Visible = False
            lblPPT_E_2.Visible = False
            lblPPT_Elv_2.Visible = False
            lblPPT_Name_2.Visible = False
            lblPPT_RNG_2.Visible = False
        Else
            lblPPT_2.Text = "PPT 57: N"
            lblP_E_2.Visible = True
            lblPPT_T_2.Visible = True
            lblPPT_N_2.Visible = True
            lblPPT_E_2.Visible = True
            lblPPT_Elv_2.Visible = True
            lblPPT_Name_2.Visible = True
            lblPPT_RNG_2.Visible = True
        End If

        If lblPPT_N_3.Text = "00,00.000" Or lblPPT_N_3.Text = "" Then
            lblPPT_3.Text = "PPT 58:"
            lblP_E_3.Visible = False
            lblPPT_T_3.Visible = False
            lblPPT_N_3.Visible = False
            lblPPT_E_3.Visible = False
            lblPPT_Elv_3.Visible = False
            lblPPT_Name_3.Visible = False
            lblPPT_RNG_3.Visible = False
        Else
            lblPPT_3.Text = "PPT 58: N"
            lblP_E_3.Visible = True
            lblPPT_T_3.Visible = True
            lblPPT_N_3.Visible = True
            lblPPT_E_3.Visible = True
            lblPPT_Elv_3.Visible = True
            lblPPT_Name_3.Visible = True
            lblPPT_RNG_3.Visible = True
        End If

        If lblPPT_N_4.Text = "00,00.000" Or lblPPT_N_4.Text = "" Then
            lblPPT_4.Text = "PPT 59:"
            lblP_E_4.Visible = False
            lblPPT_T_4.Visible = False
            lblPPT_N_4.Visible = False
            lblPPT_E_4.Visible = False
            lblPPT_Elv_4.Visible = False
            lblPPT_Name_4.Visible = False
            lblPPT_RNG_4.Visible = False
        Else
            lblPPT_4.Text = "PPT 59: N"
            lblP_E_4.Visible = True
            lblPPT_T_4.Visible = True
            lblPPT_N_4.Visible = True
            lblPPT_E_4.Visible = True
            lblPPT_Elv_4.Visible = True
            lblPPT_Name_4.Visible = True
            lblPPT_RNG_4.Visible = True
        End If

        If lblPPT_N_5.Text = "00,00.000" Or lblPPT_N_5.Text = "" Then
            lblPPT_5.Text = "PPT 60:"
            lblP_E_5.Visible = False
            lblPPT_T_5.Visible = False
            lblPPT_N_5.Visible = False
            lblPPT_E_5.Visible = False
            lblPPT_Elv_5.Visible = False
            lblPPT_Name_5.Visible = False
            lblPPT_RNG_5.Visible = False
        Else
            lblPPT_5.Text = "PPT 60: N"
            lblP_E_5.Visible = True
            lblPPT_T_5.Visible = True
            lblPPT_N_5.Visible = True
            lblPPT_E_5.Visible = True
            lblPPT_Elv_5.Visible = True
            lblPPT_Name_5.Visible = True
            lblPPT_RNG_5.Visible = True
        End If

        If lblPPT_N_6.Text = "00,00.000" Or lblPPT_N_6.Text = "" Then
            lblPPT_6.Text = "PPT 61:"
            lblP_E_6.Visible = False
            lblPPT_T_6.Visible = False
            lblPPT_N_6.Visible = False
            lblPPT_E_6.Visible = False
            lblPPT_Elv_6.Visible = False
            lblPPT_Name_6.Visible = False
            lblPPT_RNG_6.Visible = False
        Else
            lblPPT_6.Text = "PPT 61: N"
            lblP_E_6.Visible = True
            lblPPT_T_6.Visible = True
            lblPPT_N_6.Visible = True
            lblPPT_E_6.Visible = True
            lblPPT_Elv_6.Visible = True
            lblPPT_Name_6.Visible = True
            lblPPT_RNG_6.Visible = True
        End If

        If lblPPT_N_7.Text = "00,00.000" Or lblPPT_N_7.Text = "" Then
            lblPPT_7.Text = "PPT 62:"
            lblP_E_7.Visible = False
            lblPPT_T_7.Visible = False
            lblPPT_N_7.Visible = False
            lblPPT_E_7.Visible = False
            lblPPT_Elv_7.Visible = False
            lblPPT_Name_7.Visible = False
            lblPPT_RNG_7.Visible = False
        Else
            lblPPT_7.Text = "PPT 62: N"
            lblP_E_7.Visible = True
            lblPPT_T_7.Visible = True
            lblPPT_N_7.Visible = True
            lblPPT_E_7.Visible = True
            lblPPT_Elv_7.Visible = True
            lblPPT_Name_7.Visible = True
            lblPPT_RNG_7.Visible = True
        End If

        If lblPPT_N_8.Text = "00,00.000" Or lblPPT_N_8.Text = "" Then
            lblPPT_8.Text = "PPT 63:"
            lblP_E_8.Visible = False
            lblPPT_T_8.Visible = False
            lblPPT_N_8.Visible = False
            lblPPT_E_8.Visible = False
            lblPPT_Elv_8.Visible = False
            lblPPT_Name_8.Visible = False
            lblPPT_RNG_8.Visible = False
        Else
            lblPPT_8.Text = "PPT 63: N"
            lblP_E_8.Visible = True
            lblPPT_T_8.Visible = True
            lblPPT_N_8.Visible = True
            lblPPT_E_8.Visible = True
            lblPPT_Elv_8.Visible = True
            lblPPT_Name_8.Visible = True
            lblPPT_RNG_8.Visible = True
        End If

        If lblPPT_N_9.Text = "00,00.000" Or lblPPT_N_9.Text = "" Then
            lblPPT_9.Text = "PPT 64:"
            lblP_E_9.Visible = False
            lblPPT_T_9.Visible = False
            lblPPT_N_9.Visible = False
            lblPPT_E_9.Visible = False
            lblPPT_Elv_9.Visible = False
            lblPPT_Name_9.Visible = False
            lblPPT_RNG_9.Visible = False
        Else
            lblPPT_9.Text = "PPT 64: N"
            lblP_E_9.Visible = True
            lblPPT_T_9.Visible = True
            lblPPT_N_9.Visible = True
            lblPPT_E_9.Visible = True
            lblPPT_Elv_9.Visible = True
            lblPPT_Name_9.Visible = True
            lblPPT_RNG_9.Visible = True
        End If

        If lblPPT_N_10.Text = "00,00.000" Or lblPPT_N_10.Text = "" Then
            lblPPT_10.Text = "PPT 65:"
            lblP_E_10.Visible = False
            lblPPT_T_10.Visible = False
            lblPPT_N_10.Visible = False
            lblPPT_E_10.Visible = False
            lblPPT_Elv_10.Visible = False
            lblPPT_Name_10.Visible = False
            lblPPT_RNG_10.Visible = False
        Else
            lblPPT_10.Text = "PPT 65: N"
            lblP_E_10.Visible = True
            lblPPT_T_10.Visible = True
            lblPPT_N_10.Visible = True
            lblPPT_E_10.Visible = True
            lblPPT_Elv_10.Visible = True
            lblPPT_Name_10.Visible = True
            lblPPT_RNG_10.Visible = True
        End If

        If lblPPT_N_11.Text = "00,00.000" Or lblPPT_N_11.Text = "" Then
            lblPPT_11.Text = "PPT 66:"
            lblP_E_11.Visible = False
            lblPPT_T_11.Visible = False
            lblPPT_N_11.Visible = False
            lblPPT_E_11.Visible = False
            lblPPT_Elv_11.Visible = False
            lblPPT_Name_11.Visible = False
            lblPPT_RNG_11.Visible = False
        Else
            lblPPT_11.Text = "PPT 66: N"
            lblP_E_11.Visible = True
            lblPPT_T_11.Visible = True
            lblPPT_N_11.Visible = True
            lblPPT_E_11.Visible = True
            lblPPT_Elv_11.Visible = True
            lblPPT_Name_11.Visible = True
            lblPPT_RNG_11.Visible = True
        End If

        If lblPPT_N_12.Text = "00,00.000" Or lblPPT_N_12.Text = "" Then
            lblPPT_12.Text = "PPT 67:"
            lblP_E_12.Visible = False
            lblPPT_T_12.Visible = False
            lblPPT_N_12.Visible = False
            lblPPT_E_12.Visible = False
            lblPPT_Elv_12.Visible = False
            lblPPT_Name_12.Visible = False
            lblPPT_RNG_12.Visible = False
        Else
            lblPPT_12.Text = "PPT 67: N"
            lblP_E_12.Visible = True
            lblPPT_T_12.Visible = True
            lblPPT_N_12.Visible = True
            lblPPT_E_12.Visible = True
            lblPPT_Elv_12.Visible = True
            lblPPT_Name_12.Visible = True
            lblPPT_RNG_12.Visible = True
        End If

        If lblPPT_N_13.Text = "00,00.000" Or lblPPT_N_13.Text = "" Then
            lblPPT_13.Text = "PPT 68:"
            lblP_E_13.Visible = False
            lblPPT_T_13.Visible = False
            lblPPT_N_13.Visible = False
            lblPPT_E_13.Visible = False
            lblPPT_Elv_13.Visible = False
            lblPPT_Name_13.Visible = False
            lblPPT_RNG_13.Visible = False
        Else
            lblPPT_13.Text = "PPT 68: N"
            lblP_E_13.Visible = True
            lblPPT_T_13.Visible = True
            lblPPT_N_13.Visible = True
            lblPPT_E_13.Visible = True
            lblPPT_Elv_13.Visible = True
            lblPPT_Name_13.Visible = True
            lblPPT_RNG_13.Visible = True
        End If

        If lblPPT_N_14.Text = "00,00.000" Or lblPPT_N_14.Text = "" Then
            lblPPT_14.Text = "PPT 69:"
            lblP_E_14.Visible = False
            lblPPT_T_14.Visible = False
            lblPPT_N_14.Visible = False
            lblPPT_E_14.Visible = False
            lblPPT_Elv_14.Visible = False
            lblPPT_Name_14.Visible = False
            lblPPT_RNG_14.Visible = False
        Else
            lblPPT_14.Text = "PPT 69: N"
            lblP_E_14.Visible = True
            lblPPT_T_14.Visible = True
            lblPPT_N_14.Visible = True
            lblPPT_E_14.Visible = True
            lblPPT_Elv_14.Visible = True
            lblPPT_Name_14.Visible = True
            lblPPT_RNG_14.Visible = True
        End If

        ' Last row, number 70. A change to the row count or numbering must be made both here and
        ' in every block above, since the rows are not generated in a loop.
        If lblPPT_N_15.Text = "00,00.000" Or lblPPT_N_15.Text = "" Then
            lblPPT_15.Text = "PPT 70:"
            lblP_E_15.Visible = False
            lblPPT_T_15.Visible = False
            lblPPT_N_15.Visible = False
            lblPPT_E_15.Visible = False
            lblPPT_Elv_15.Visible = False
            lblPPT_Name_15.Visible = False
            lblPPT_RNG_15.Visible = False
        Else
            lblPPT_15.Text = "PPT 70: N"
            lblP_E_15.Visible = True
            lblPPT_T_15.Visible = True
            lblPPT_N_15.Visible = True
            lblPPT_E_15.Visible = True
            lblPPT_Elv_15.Visible = True
            lblPPT_Name_15.Visible = True
            lblPPT_RNG_15.Visible = True
        End If
    End Sub

#End Region 'PPT Changes

#Region " PPT List "

    ''' <summary>
    ''' Grows fclsMain.PPT by one slot and adds a matching grid row with an empty first cell, "0.0"
    ''' and an empty third cell. It then selects the new row and scrolls it into view. Array.Resize
    ''' keeps the existing elements and gives the new slot its default value.
    ''' </summary>
    Private Sub btnNew_Click(sender As System.Object, e As System.EventArgs) Handles btnNew.Click
        Array.Resize(fclsMain.PPT, fclsMain.PPT.Length + 1)
        Me.dgvPPT.Rows.Add(New Object() {"", "0.0", ""})
        Me.dgvPPT.Rows(Me.dgvPPT.Rows.Count - 1).Selected = True
        Me.dgvPPT.FirstDisplayedScrollingRowIndex = Me.dgvPPT.Rows.Count - 1
    End Sub

    ''' <summary>
    ''' Removes the grid row at RowIndex, which is set elsewhere, then moves the selection and
    ''' scroll position to the first row and resets RowIndex to match. Rows(0) requires at least one
    ''' row to remain after the removal. Only the grid row is removed; fclsMain.PPT keeps its
    ''' length.
    ''' </summary>
    Private Sub btnDel_Click(sender As System.Object, e As System.EventArgs) Handles btnDel.Click
        Me.dgvPPT.Rows.Remove(Me.dgvPPT.Rows(RowIndex))
        Me.dgvPPT.Rows(0).Selected = True
        Me.dgvPPT.FirstDisplayedScrollingRowIndex = 0
        RowIndex = 0
    End Sub

    ''' <summary>
    ''' Apply only delegates; all checking happens in CheckPPT.
    ''' </summary>
    Private Sub btnApply_Click(sender As System.Object, e As System.EventArgs) Handles btnApply.Click
        Call CheckPPT()
    End Sub

    ''' <summary>
    ''' The path is campaigndir joined to "ppt.ini" with no separator added, so campaigndir must
    ''' already end in one. A save happens only when the file exists and the user answers Yes; No
    ''' and Cancel both do nothing. A missing file only produces a warning and is not created.
    ''' </summary>
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        Dim strPath As String = fclsMain.campaigndir & "ppt.ini"
        If System.IO.File.Exists(strPath) = True Then
            If MessageBox.Show("Do you want to overwrite: " & strPath, "Warning", MessageBoxButtons.YesNoCancel) = DialogResult.Yes Then
                SavePPT(strPath)
            End If
        Else
            MessageBox.Show(strPath & " not found", "Warning", MessageBoxButtons.OK)
        End If
    End Sub

    ''' <summary>
    ''' Loads the RadarZone.ini file under the program folder's Files\PPT\BMS through ReadPPT, with
    ''' the flag set to True.
    ''' </summary>
    Private Sub btnPptDefault_Click(sender As System.Object, e As System.EventArgs) Handles btnPptDefault.Click
        Dim strPath As String = fclsMain.ProgramPath & "\Files\PPT\BMS\RadarZone.ini"
        Call fclsMain.ReadPPT(strPath, True)
    End Sub

    ''' <summary>
    ''' Same as the RadarZone button, but reads EngageZone.ini from the same folder.
    ''' </summary>
    Private Sub btnEngageZone_Click(sender As System.Object, e As System.EventArgs) Handles btnEngageZone.Click
        Dim strPath As String = fclsMain.ProgramPath & "\Files\PPT\BMS\EngageZone.ini"
        Call fclsMain.ReadPPT(strPath, True)
    End Sub

    ''' <summary>
    ''' Lets the user pick a single .ini file, starting in the last mission folder with "ppt" as the
    ''' suggested name. On OK the chosen path is kept in PptfName and read through ReadPPT with the
    ''' flag False, unlike the two built-in files. Cancelling changes nothing.
    ''' </summary>
    Private Sub btnBrowsePPT_Click(sender As System.Object, e As System.EventArgs) Handles btnBrowsePPT.Click

        Dim FileBrowse_PPT As New OpenFileDialog()

        FileBrowse_PPT.Title = "Browse PPT.ini file"
        FileBrowse_PPT.InitialDirectory = fclsMain.strLastMissionDir
        FileBrowse_PPT.FileName = "ppt"
        FileBrowse_PPT.DefaultExt = ".ini"
        FileBrowse_PPT.Filter = "ini files (*.ini)|*.ini"
        FileBrowse_PPT.Multiselect = False
        FileBrowse_PPT.ValidateNames = True
        If FileBrowse_PPT.ShowDialog() = DialogResult.OK Then
            PptfName = FileBrowse_PPT.FileName
            fclsMain.ReadPPT(PptfName, False)
        End If

    End Sub


#End Region ' PPT List

#End Region ' PPT Handling

End Class 'cntDTC
