' Copies a runway threshold or centre point of the selected airport into a chosen steerpoint,
' looks up an objective's heading, and handles the profile buttons, nav-offset fields and
' reference-mode panels of the DTC control. Each runway routine follows one path: the airport row
' comes from fclsMain.GetAirportRow, feet coordinates become a coordinate string through objC, the
' fclsAptToStpt dialog picks a steerpoint number, and the same values are then written into both
' fclsMain.tblCampSTPT and fclsMain.tblMissionSTPT. Edits made by the handlers clear the shared
' blnCallsignSaved flag, and the runway routines also clear blnMissionSaved. Check_Saved_Status is
' always called after the flags change so the displayed save state follows the edit.
Partial Public Class cntDTC
    Inherits System.Windows.Forms.UserControl

#Region "Declarations"

    ''' <summary>
    ''' Holds the current attack profile; the buttons below set it to "None", "PopUp", "HADB" or
    ''' "TOSS" just before calling Profiles().
    ''' </summary>
    Public strProfile As String

    ''' <summary>
    ''' Puts the threshold of runway index 0 into a steerpoint. The SetRwy routines differ only in
    ''' the runway index (one less than the digit in the name) and in whether they read the
    ''' threshold or centre fields.
    ''' </summary>
    Private Sub SetRwyThr1()

        ' A new dialog is made on each call and disposed at the end, whether or not the user
        ' confirms.
        Dim fclsDlg As New fclsAptToStpt

        Dim fltX As Single
        Dim fltY As Single
        Dim intAirportRow As Integer
        ' Every lookup below reads AirportTable through this row, so every value comes from the
        ' same airport that fclsMain.intSelApt selects.
        intAirportRow = fclsMain.GetAirportRow(fclsMain.intSelApt)
        fltX = fclsMain.AirportTable(intAirportRow).runway(0).thresholdX
        fltY = fclsMain.AirportTable(intAirportRow).runway(0).thresholdY

        Dim strDegMin As String
        Dim intStptNr As Integer

        ' Y is passed first and X second. The one returned string is then split by GetNorthDeg and
        ' GetEastDeg, both for the dialog and again for the tables.
        strDegMin = objC.FeetToCoordsBoth(fltY, fltX)

        fclsDlg.North = objC.GetNorthDeg(strDegMin)
        fclsDlg.East = objC.GetEastDeg(strDegMin)
        ' The dialog opens with steerpoint 1 preselected; the user may change it before
        ' confirming.
        fclsDlg.Nr = 1

        ' On Cancel nothing is written and no flag changes.
        If fclsDlg.ShowDialog() = DialogResult.OK Then
            ' Nr is 1-based in the dialog and the tables are 0-based. For example, choosing
            ' steerpoint 5 writes to index 4.
            intStptNr = fclsDlg.Nr - 1

            ' North and East are taken again from strDegMin, not from the dialog. Only the
            ' dialog's Nr is read back, so edits to its coordinate fields are not stored.
            fclsMain.tblCampSTPT(intStptNr).North = objC.GetNorthDeg(strDegMin)
            fclsMain.tblCampSTPT(intStptNr).East = objC.GetEastDeg(strDegMin)
            ' The axes are crossed on purpose in every SetRwy routine: FalconX takes the runway's
            ' Y value and FalconY takes its X value, matching the Y-then-X order passed to
            ' FeetToCoordsBoth.
            fclsMain.tblCampSTPT(intStptNr).FalconX = fclsMain.AirportTable(intAirportRow).runway(0).thresholdY
            fclsMain.tblCampSTPT(intStptNr).FalconY = fclsMain.AirportTable(intAirportRow).runway(0).thresholdX
            ' Height is the airport's z with the sign flipped, so z = 50 stores -50. It comes from
            ' the airport row, not the runway, so every runway point of one airport gets the same
            ' FalconZ.
            fclsMain.tblCampSTPT(intStptNr).FalconZ = -1 * fclsMain.AirportTable(intAirportRow).z
            ' Action is set to -1 in both tables for every runway steerpoint written here.
            fclsMain.tblCampSTPT(intStptNr).Action = -1

            ' The mission table receives exactly the same values as the campaign table, so both
            ' stay in step for this steerpoint.
            fclsMain.tblMissionSTPT(intStptNr).North = objC.GetNorthDeg(strDegMin)
            fclsMain.tblMissionSTPT(intStptNr).East = objC.GetEastDeg(strDegMin)
            fclsMain.tblMissionSTPT(intStptNr).FalconX = fclsMain.AirportTable(intAirportRow).runway(0).thresholdY
            fclsMain.tblMissionSTPT(intStptNr).FalconY = fclsMain.AirportTable(intAirportRow).runway(0).thresholdX
            fclsMain.tblMissionSTPT(intStptNr).FalconZ = -1 * fclsMain.AirportTable(intAirportRow).z
            fclsMain.tblMissionSTPT(intStptNr).Action = -1
            ' The labels are refreshed only after both tables are written, so they show the new
            ' steerpoint.
            FillLabelsSTPT()
            ' Both saved flags are cleared because the change touches callsign and mission data
            ' alike. Check_Saved_Status then runs last so it sees the cleared flags.
            blnCallsignSaved = False
            blnMissionSaved = False
            Check_Saved_Status()
        End If

        fclsDlg.Dispose()
        ' A full collection is forced after each dialog, on both the OK and Cancel paths.
        GC.Collect()

    End Sub

    ''' <summary>
    ''' Same flow as SetRwyThr1, but it uses the centre point of runway index 0 instead of its
    ''' threshold.
    ''' </summary>
    Private Sub SetRwyCnt1()
        Dim fclsDlg As New fclsAptToStpt

        Dim intAirportRow As Integer

        intAirportRow = fclsMain.GetAirportRow(fclsMain.intSelApt)


        Dim strDegMin As String
        Dim intStptNr As Integer

        ' centerY is passed before centerX, the same Y-then-X order used for thresholds.
        strDegMin = objC.FeetToCoordsBoth(fclsMain.AirportTable(intAirportRow).runway(0).centerY, fclsMain.AirportTable(intAirportRow).runway(0).centerX)

        fclsDlg.North = objC.GetNorthDeg(strDegMin)
        fclsDlg.East = objC.GetEastDeg(strDegMin)
        fclsDlg.Nr = 1

        If fclsDlg.ShowDialog() = DialogResult.OK Then
            intStptNr = fclsDlg.Nr - 1

            fclsMain.tblCampSTPT(intStptNr).North = objC.GetNorthDeg(strDegMin)
            fclsMain.tblCampSTPT(intStptNr).East = objC.GetEastDeg(strDegMin)
            ' As with thresholds, FalconX gets centerY and FalconY gets centerX.
            fclsMain.tblCampSTPT(intStptNr).FalconX = fclsMain.AirportTable(intAirportRow).runway(0).centerY
            fclsMain.tblCampSTPT(intStptNr).FalconY = fclsMain.AirportTable(intAirportRow).runway(0).centerX
            fclsMain.tblCampSTPT(intStptNr).FalconZ = -1 * fclsMain.AirportTable(intAirportRow).z
            fclsMain.tblCampSTPT(intStptNr).Action = -1

            fclsMain.tblMissionSTPT(intStptNr).North = objC.GetNorthDeg(strDegMin)
            fclsMain.tblMissionSTPT(intStptNr).East = objC.GetEastDeg(strDegMin)
            fclsMain.tblMissionSTPT(intStptNr).FalconX = fclsMain.AirportTable(intAirportRow).runway(0).centerY
            fclsMain.tblMissionSTPT(intStptNr).FalconY = fclsMain.AirportTable(intAirportRow).runway(0).centerX
            fclsMain.tblMissionSTPT(intStptNr).FalconZ = -1 * fclsMain.AirportTable(intAirportRow).z
            fclsMain.tblMissionSTPT(intStptNr).Action = -1
            FillLabelsSTPT()
            blnCallsignSaved = False
            blnMissionSaved = False
            Check_Saved_Status()
        End If

        fclsDlg.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Threshold of runway index 1. It indexes runway(1) directly, so the airport row must hold at
    ''' least two runways when this is called.
    ''' </summary>
    Private Sub SetRwyThr2()

        Dim fclsDlg As New fclsAptToStpt

        Dim intAirportRow As Integer

        intAirportRow = fclsMain.GetAirportRow(fclsMain.intSelApt)

        Dim strDegMin As String
        Dim intStptNr As Integer

        ' The Y and X arguments are split over two lines but keep the same order as SetRwyThr1.
        strDegMin = objC.FeetToCoordsBoth(fclsMain.AirportTable(intAirportRow).runway(1).thresholdY, _
                                          fclsMain.AirportTable(intAirportRow).runway(1).thresholdX)

        fclsDlg.North = objC.GetNorthDeg(strDegMin)
        fclsDlg.East = objC.GetEastDeg(strDegMin)
        fclsDlg.Nr = 1

        If fclsDlg.ShowDialog() = DialogResult.OK Then
            intStptNr = fclsDlg.Nr - 1

            fclsMain.tblCampSTPT(intStptNr).North = objC.GetNorthDeg(strDegMin)
            fclsMain.tblCampSTPT(intStptNr).East = objC.GetEastDeg(strDegMin)
            fclsMain.tblCampSTPT(intStptNr).FalconX = fclsMain.AirportTable(intAirportRow).runway(1).thresholdY
            fclsMain.tblCampSTPT(intStptNr).FalconY = fclsMain.AirportTable(intAirportRow).runway(1).thresholdX
            fclsMain.tblCampSTPT(intStptNr).FalconZ = -1 * fclsMain.AirportTable(intAirportRow).z
            fclsMain.tblCampSTPT(intStptNr).Action = -1

            fclsMain.tblMissionSTPT(intStptNr).North = objC.GetNorthDeg(strDegMin)
            fclsMain.tblMissionSTPT(intStptNr).East = objC.GetEastDeg(strDegMin)
            fclsMain.tblMissionSTPT(intStptNr).FalconX = fclsMain.AirportTable(intAirportRow).runway(1).thresholdY
            fclsMain.tblMissionSTPT(intStptNr).FalconY = fclsMain.AirportTable(intAirportRow).runway(1).thresholdX
            fclsMain.tblMissionSTPT(intStptNr).FalconZ = -1 * fclsMain.AirportTable(intAirportRow).z
            fclsMain.tblMissionSTPT(intStptNr).Action = -1
            FillLabelsSTPT()
            blnCallsignSaved = False
            blnMissionSaved = False
            Check_Saved_Status()

        End If

        fclsDlg.Dispose()
        GC.Collect()

    End Sub

    ''' <summary>
    ''' Threshold of runway index 2, with the same flow and the same table writes as the other
    ''' threshold routines.
    ''' </summary>
    Private Sub SetRwyThr3()

        Dim fclsDlg As New fclsAptToStpt

        Dim intAirportRow As Integer

        intAirportRow = fclsMain.GetAirportRow(fclsMain.intSelApt)
        Dim strDegMin As String
        Dim intStptNr As Integer

        strDegMin = objC.FeetToCoordsBoth(fclsMain.AirportTable(intAirportRow).runway(2).thresholdY, _
                                          fclsMain.AirportTable(intAirportRow).runway(2).thresholdX)

        fclsDlg.North = objC.GetNorthDeg(strDegMin)
        fclsDlg.East = objC.GetEastDeg(strDegMin)
        fclsDlg.Nr = 1

        If fclsDlg.ShowDialog() = DialogResult.OK Then
            intStptNr = fclsDlg.Nr - 1

            fclsMain.tblCampSTPT(intStptNr).North = objC.GetNorthDeg(strDegMin)
            fclsMain.tblCampSTPT(intStptNr).East = objC.GetEastDeg(strDegMin)
            fclsMain.tblCampSTPT(intStptNr).FalconX = fclsMain.AirportTable(intAirportRow).runway(2).thresholdY
            fclsMain.tblCampSTPT(intStptNr).FalconY = fclsMain.AirportTable(intAirportRow).runway(2).thresholdX
            fclsMain.tblCampSTPT(intStptNr).FalconZ = -1 * fclsMain.AirportTable(intAirportRow).z
            fclsMain.tblCampSTPT(intStptNr).Action = -1

            fclsMain.tblMissionSTPT(intStptNr).North = objC.GetNorthDeg(strDegMin)
            fclsMain.tblMissionSTPT(intStptNr).East = objC.GetEastDeg(strDegMin)
            fclsMain.tblMissionSTPT(intStptNr).FalconX = fclsMain.AirportTable(intAirportRow).runway(2).thresholdY
            fclsMain.tblMissionSTPT(intStptNr).FalconY = fclsMain.AirportTable(intAirportRow).runway(2).thresholdX
            fclsMain.tblMissionSTPT(intStptNr).FalconZ = -1 * fclsMain.AirportTable(intAirportRow).z
            fclsMain.tblMissionSTPT(intStptNr).Action = -1
            FillLabelsSTPT()
            blnCallsignSaved = False
            blnMissionSaved = False
            Check_Saved_Status()

        End If

        fclsDlg.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Centre point of runway index 2, following SetRwyCnt1 apart from the runway index.
    ''' </summary>
    Private Sub SetRwyCnt3()
        Dim fclsDlg As New fclsAptToStpt

        Dim intAirportRow As Integer

        intAirportRow = fclsMain.GetAirportRow(fclsMain.intSelApt)
        Dim strDegMin As String
        Dim intStptNr As Integer

        strDegMin = objC.FeetToCoordsBoth(fclsMain.AirportTable(intAirportRow).runway(2).centerY, fclsMain.AirportTable(intAirportRow).runway(2).centerX)

        fclsDlg.North = objC.GetNorthDeg(strDegMin)
        fclsDlg.East = objC.GetEastDeg(strDegMin)
        fclsDlg.Nr = 1

        If fclsDlg.ShowDialog() = DialogResult.OK Then
            intStptNr = fclsDlg.Nr - 1

            fclsMain.tblCampSTPT(intStptNr).North = objC.GetNorthDeg(strDegMin)
            fclsMain.tblCampSTPT(intStptNr).East = objC.GetEastDeg(strDegMin)
            fclsMain.tblCampSTPT(intStptNr).FalconX = fclsMain.AirportTable(intAirportRow).runway(2).centerY
            fclsMain.tblCampSTPT(intStptNr).FalconY = fclsMain.AirportTable(intAirportRow).runway(2).centerX
            fclsMain.tblCampSTPT(intStptNr).FalconZ = -1 * fclsMain.AirportTable(intAirportRow).z
            fclsMain.tblCampSTPT(intStptNr).Action = -1

            fclsMain.tblMissionSTPT(intStptNr).North = objC.GetNorthDeg(strDegMin)
            fclsMain.tblMissionSTPT(intStptNr).East = objC.GetEastDeg(strDegMin)
            fclsMain.tblMissionSTPT(intStptNr).FalconX = fclsMain.AirportTable(intAirportRow).runway(2).centerY
            fclsMain.tblMissionSTPT(intStptNr).FalconY = fclsMain.AirportTable(intAirportRow).runway(2).centerX
            fclsMain.tblMissionSTPT(intStptNr).FalconZ = -1 * fclsMain.AirportTable(intAirportRow).z
            fclsMain.tblMissionSTPT(intStptNr).Action = -1
            FillLabelsSTPT()
            blnCallsignSaved = False
            blnMissionSaved = False
            Check_Saved_Status()
        End If
        fclsDlg.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Threshold of runway index 3, the highest runway index used in this file.
    ''' </summary>
    Private Sub SetRwyThr4()
        Dim fclsDlg As New fclsAptToStpt

        Dim intAirportRow As Integer

        intAirportRow = fclsMain.GetAirportRow(fclsMain.intSelApt)
        Dim strDegMin As String
        Dim intStptNr As Integer

        strDegMin = objC.FeetToCoordsBoth(fclsMain.AirportTable(intAirportRow).runway(3).thresholdY, _
                                          fclsMain.AirportTable(intAirportRow).runway(3).thresholdX)

        fclsDlg.North = objC.GetNorthDeg(strDegMin)
        fclsDlg.East = objC.GetEastDeg(strDegMin)
        fclsDlg.Nr = 1

        If fclsDlg.ShowDialog() = DialogResult.OK Then
            intStptNr = fclsDlg.Nr - 1

            fclsMain.tblCampSTPT(intStptNr).North = objC.GetNorthDeg(strDegMin)
            fclsMain.tblCampSTPT(intStptNr).East = objC.GetEastDeg(strDegMin)
            fclsMain.tblCampSTPT(intStptNr).FalconX = fclsMain.AirportTable(intAirportRow).runway(3).thresholdY
            fclsMain.tblCampSTPT(intStptNr).FalconY = fclsMain.AirportTable(intAirportRow).runway(3).thresholdX
            fclsMain.tblCampSTPT(intStptNr).FalconZ = -1 * fclsMain.AirportTable(intAirportRow).z
            fclsMain.tblCampSTPT(intStptNr).Action = -1

            fclsMain.tblMissionSTPT(intStptNr).North = objC.GetNorthDeg(strDegMin)
            fclsMain.tblMissionSTPT(intStptNr).East = objC.GetEastDeg(strDegMin)
            fclsMain.tblMissionSTPT(intStptNr).FalconX = fclsMain.AirportTable(intAirportRow).runway(3).thresholdY
            fclsMain.tblMissionSTPT(intStptNr).FalconY = fclsMain.AirportTable(intAirportRow).runway(3).thresholdX
            fclsMain.tblMissionSTPT(intStptNr).FalconZ = -1 * fclsMain.AirportTable(intAirportRow).z
            fclsMain.tblMissionSTPT(intStptNr).Action = -1
            FillLabelsSTPT()
            blnCallsignSaved = False
            blnMissionSaved = False
            Check_Saved_Status()

        End If
        fclsDlg.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Returns the heading of the objective whose campId matches, folded into the range -180 to 180
    ''' and rounded to whole degrees. It returns 0 when there is no objective table, no objective
    ''' matches or the version gate fails.
    ''' </summary>
    Private Function GetAbRotation(ByVal CampId As Integer) As Single
        ' Assigning Nothing to a Single gives 0, which is the value returned on every path that
        ' finds no heading.
        Dim sngRot As Single = Nothing
        Dim sngRotBMS As Single
        Dim intArrayNr As Integer = -1

        ' Returns early so the loop and the length checks below never touch a missing table.
        If fclsMain.ObjectiveTable Is Nothing Then
            Return sngRot
        End If

        ' All three conditions must hold: MinorPart at least 35, Build at least 20434 and
        ' intObjFileVer at least 103. If any one fails, the function returns 0 even when a
        ' matching objective exists.
        If fclsMain.MinorPart >= 35 And fclsMain.Build >= 20434 And fclsMain.intObjFileVer >= 103 Then

            ' A linear scan that stops at the first campId match, so with duplicate ids the lowest
            ' index wins. If nothing matches, intArrayNr stays -1.
            For i As Integer = 0 To (fclsMain.ObjectiveTable.Length - 1)


                If CampId = fclsMain.ObjectiveTable(i).campId Then
                    intArrayNr = i
                    Exit For
                End If

            Next

            ' The -1 left by a failed search fails the first test, so no heading is read.
            If intArrayNr >= 0 And intArrayNr <= fclsMain.ObjectiveTable.Length Then

                sngRotBMS = fclsMain.ObjectiveTable(intArrayNr).simHeaing


                ' Folds 0–360 headings into -180..180. For example, 270 becomes -90 and 181
                ' becomes -179, while exactly 180 stays 180.
                If sngRotBMS > 180 Then
                    sngRot = sngRotBMS - 360
                Else
                    sngRot = sngRotBMS
                End If

                ' Math.Round with zero digits uses the default round-half-to-even rule, so 12.5
                ' becomes 12 and 13.5 becomes 14.
                sngRot = Math.Round(sngRot, 0)

            End If

        End If

        Return sngRot

    End Function
#End Region

#Region "Buttons"

    ''' <summary>
    ''' Besides clearing the profile, this also resets Modesel to 0, the same value the left
    ''' reference panel sets. The other profile buttons leave Modesel unchanged.
    ''' </summary>
    Private Sub btnNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNone.Click
        strProfile = "None"
        fclsMain.CampNavOffsets.Modesel = 0
        Profiles()
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' strProfile is assigned before Profiles() runs. Profile buttons clear only blnCallsignSaved,
    ''' not blnMissionSaved.
    ''' </summary>
    Private Sub btnPopUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPopUp.Click
        strProfile = "PopUp"
        Profiles()
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    Private Sub btnHADB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHADB.Click
        strProfile = "HADB"
        Profiles()
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    Private Sub btnTOSS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTOSS.Click
        strProfile = "TOSS"
        Profiles()
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' Saves straight away and does not touch the saved flags here.
    ''' </summary>
    Private Sub btnSaveDtcNavOffset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDtcNavOffset.Click
        fclsMain.SaveCallsign_DTC(True)
    End Sub

    ''' <summary>
    ''' Clicking the tab reloads the nav-offset fields first and then refreshes the save status.
    ''' </summary>
    Private Sub tabNavOffsets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabNavOffsets.Click
        FillNAVOFFSETSdata()
        Check_Saved_Status()
    End Sub

#End Region

#Region "numbers"
    ''' <summary>
    ''' All eight handlers in this region send the Leave event of the steerpoint-number, range,
    ''' bearing and elevation fields of their group to ManualData. A typed value is therefore taken
    ''' only once focus leaves the field, not on each keystroke.
    ''' </summary>
    Private Sub numVIP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles numVIP_STPTnr.Leave, numVIP_RNG_VAL.Leave, numVIP_BRG_VAL.Leave, numVIP_ELV_VAL.Leave
        ManualData()
    End Sub
    Private Sub numVIPPUP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles numVIPPUP_STPTnr.Leave, numVIPPUP_RNG_VAL.Leave, numVIPPUP_BRG_VAL.Leave, numVIPPUP_ELV_VAL.Leave
        ManualData()
    End Sub
    Private Sub numVIPOA1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles numVIPOA1_STPTnr.Leave, numVIPOA1_RNG_VAL.Leave, numVIPOA1_BRG_VAL.Leave, numVIPOA1_ELV_VAL.Leave
        ManualData()
    End Sub
    Private Sub numVIPOA2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles numVIPOA2_STPTnr.Leave, numVIPOA2_RNG_VAL.Leave, numVIPOA2_BRG_VAL.Leave, numVIPOA2_ELV_VAL.Leave
        ManualData()
    End Sub
    Private Sub numVRP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles numVRP_STPTnr.Leave, numVRP_RNG_VAL.Leave, numVRP_BRG_VAL.Leave, numVRP_ELV_VAL.Leave
        ManualData()
    End Sub

    Private Sub numVRPPUP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles numVRPPUP_STPTnr.Leave, numVRPPUP_RNG_VAL.Leave, numVRPPUP_BRG_VAL.Leave, numVRPPUP_ELV_VAL.Leave
        ManualData()
    End Sub

    Private Sub numVRPOA1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles numVRPOA1_STPTnr.Leave, numVRPOA1_RNG_VAL.Leave, numVRPOA1_BRG_VAL.Leave, numVRPOA1_ELV_VAL.Leave
        ManualData()
    End Sub
    Private Sub numVRPOA2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles numVRPOA2_STPTnr.Leave, numVRPOA2_RNG_VAL.Leave, numVRPOA2_BRG_VAL.Leave, numVRPOA2_ELV_VAL.Leave
        ManualData()
    End Sub

#End Region

#Region "mode selection"
    ''' <summary>
    ''' The reference panels map to Modesel values that are not in screen order: left is 0, right is
    ''' 1 and centre is 2.
    ''' </summary>
    Private Sub pnlRefLeft_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlRefLeft.Click
        ' Modesel is set before Mode() runs, and each panel clears only blnCallsignSaved before
        ' the save status is refreshed.
        fclsMain.CampNavOffsets.Modesel = 0
        Mode()
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    Private Sub pnlRefCenter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlRefCenter.Click
        ' The centre panel uses 2, even though it sits between the panels that use 0 and 1.
        fclsMain.CampNavOffsets.Modesel = 2
        Mode()
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    Private Sub pnlRefRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlRefRight.Click
        ' The right panel uses 1; swapping these values would change which panel each stored mode
        ' stands for.
        fclsMain.CampNavOffsets.Modesel = 1
        Mode()
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub
#End Region

End Class
