' Keeps the Harpoon steerpoint tables and the EWS settings in step with this control. All of that
' data lives in shared state on fclsMain (tblMissionHpn, tblCampHpn, CampEWS, cntDataCard), not in
' the control. Each method here changes that shared state and then clears blnCallsignSaved or
' blnMissionSaved and calls Check_Saved_Status, so the UI shows unsaved work. Harpoon files go
' through CheckHpnHeader before clsLoadDTC reads them. blnCamp_TE chooses between the callsign and
' mission loaders and savers. The EWS tab's many input handlers all pass the user's edits to
' EWS_Change.
Option Strict Off
Option Explicit On
Imports BMSUtils
Partial Public Class cntDTC
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' This is a separate field from fclsMain.blnVersion; ChangeHarnSTPT passes fclsMain.blnVersion
    ''' to the dialog, not this field.
    ''' </summary>
    Public blnVersion As Boolean


    ''' <summary>
    ''' Copies the mission Harpoon table into the callsign table, entry by entry at the same index.
    ''' Only the eleven fields listed are copied; any other member of an entry keeps its old value
    ''' in the target. The loop bound comes from the mission table, so tblCampHpn must be at least
    ''' as long or the indexing throws.
    ''' </summary>
    Public Sub CopyHpnMtoC()
        For I As Int32 = 0 To fclsMain.tblMissionHpn.Length - 1
            fclsMain.tblCampHpn(I).Action = fclsMain.tblMissionHpn(I).Action
            fclsMain.tblCampHpn(I).Distance = fclsMain.tblMissionHpn(I).Distance
            fclsMain.tblCampHpn(I).FalconX = fclsMain.tblMissionHpn(I).FalconX
            fclsMain.tblCampHpn(I).FalconY = fclsMain.tblMissionHpn(I).FalconY
            fclsMain.tblCampHpn(I).FalconZ = fclsMain.tblMissionHpn(I).FalconZ
            fclsMain.tblCampHpn(I).North = fclsMain.tblMissionHpn(I).North
            fclsMain.tblCampHpn(I).East = fclsMain.tblMissionHpn(I).East
            fclsMain.tblCampHpn(I).HalfWayX = fclsMain.tblMissionHpn(I).HalfWayX
            fclsMain.tblCampHpn(I).HalfWayY = fclsMain.tblMissionHpn(I).HalfWayY
            fclsMain.tblCampHpn(I).Track = fclsMain.tblMissionHpn(I).Track
            fclsMain.tblCampHpn(I).Target = fclsMain.tblMissionHpn(I).Target
        Next I
        ' Only the callsign side changed, so only its saved flag is cleared before
        ' Check_Saved_Status refreshes the saved state; Camp_TE runs last, after the data is
        ' updated.
        Me.blnCallsignSaved = False
        Me.Check_Saved_Status()
        Me.Camp_TE()
    End Sub

    ''' <summary>
    ''' Mirror of CopyHpnMtoC, from the callsign table into the mission table. The bound is still
    ''' taken from tblMissionHpn, so both copy directions expect the two tables to have matching
    ''' lengths.
    ''' </summary>
    Public Sub CopyHpnCtoM()
        For I As Int32 = 0 To fclsMain.tblMissionHpn.Length - 1
            fclsMain.tblMissionHpn(I).Action = fclsMain.tblCampHpn(I).Action
            fclsMain.tblMissionHpn(I).Distance = fclsMain.tblCampHpn(I).Distance
            fclsMain.tblMissionHpn(I).FalconX = fclsMain.tblCampHpn(I).FalconX
            fclsMain.tblMissionHpn(I).FalconY = fclsMain.tblCampHpn(I).FalconY
            fclsMain.tblMissionHpn(I).FalconZ = fclsMain.tblCampHpn(I).FalconZ
            fclsMain.tblMissionHpn(I).North = fclsMain.tblCampHpn(I).North
            fclsMain.tblMissionHpn(I).East = fclsMain.tblCampHpn(I).East
            fclsMain.tblMissionHpn(I).HalfWayX = fclsMain.tblCampHpn(I).HalfWayX
            fclsMain.tblMissionHpn(I).HalfWayY = fclsMain.tblCampHpn(I).HalfWayY
            fclsMain.tblMissionHpn(I).Track = fclsMain.tblCampHpn(I).Track
            fclsMain.tblMissionHpn(I).Target = fclsMain.tblCampHpn(I).Target
        Next I
        ' Here the mission side is the target, so the mission flag is the one cleared.
        Me.blnMissionSaved = False
        Me.Check_Saved_Status()
        Me.Camp_TE()
    End Sub

    ''' <summary>
    ''' Lets the user edit one steerpoint in a modal dialog. ThisSTPT is ByRef, so edits go straight
    ''' back into the caller's element. Apply reports whether the user pressed OK; it is reset to
    ''' False first so a cancel leaves it False and leaves ThisSTPT untouched. On OK, the typed
    ''' north/east text is turned back into Falcon feet so that FalconX/FalconY match the new
    ''' position.
    ''' </summary>
    Private Sub ChangeHarnSTPT(ByRef ThisSTPT As fclsMain.Camp_STPT, ByRef Apply As Boolean)
        Apply = False

        Dim DefaultCoord As String
        Dim strCoord As String
        Dim strFeet As String
        strFeet = ""

        ' The all-zero coordinate string. When the edited position joins to exactly this text,
        ' strFeet is preset to DefaultFeet before conversion. On the old-terrain branch, strFeet
        ' is then replaced by CoordsToFeet's return value.
        DefaultCoord = "00,00.000/000,00.000"
        Dim DefaultFeet As String = "0.000000, 0.000000"

        ' The dialog is filled from the steerpoint: elevation as text, and Action handed over
        ' through L.ActionString and read back through L.ActionInteger.
        Dim frmChSTPT As fclsChangeSTPT = New fclsChangeSTPT
        frmChSTPT.Version = fclsMain.blnVersion
        frmChSTPT.STPT_Nr = ThisSTPT.Nr
        frmChSTPT.STPT_N = ThisSTPT.North
        frmChSTPT.STPT_E = ThisSTPT.East
        frmChSTPT.STPT_Elv = CStr(ThisSTPT.FalconZ)
        frmChSTPT.STPT_Act = L.ActionString(ThisSTPT.Action)
        Call frmChSTPT.ShowDialog()
        If frmChSTPT.DialogResult = Windows.Forms.DialogResult.OK Then
            Apply = True
            ThisSTPT.North = frmChSTPT.STPT_N
            ThisSTPT.East = frmChSTPT.STPT_E

            ' CSng parses the dialog's elevation text; text that is not numeric raises an
            ' InvalidCastException here. The Action is rebuilt after FalconZ, and neither depends
            ' on the coordinate conversion below.
            ThisSTPT.FalconZ = CSng(frmChSTPT.STPT_Elv)
            ThisSTPT.Action = L.ActionInteger(frmChSTPT.STPT_Act)

            ' North and East are joined with "/" in the same layout as DefaultCoord. A point with
            ' both parts zeroed gives "00,00.000/000,00.000" and matches the check on the next
            ' line.
            strCoord = ThisSTPT.North & "/" & ThisSTPT.East
            If strCoord = DefaultCoord Then strFeet = DefaultFeet

            ' g_bEnableNewTerrain picks the converter. The new path fills strFeet through
            ' ConvertLatLonToFeet; the old path computes feet from the fixed
            ' FALCON_ORIGIN_LAT/FALCON_ORIGIN_LONG origin.
            If fclsMain.g_bEnableNewTerrain Then
                objC.ConvertLatLonToFeet(strCoord, strFeet)
            Else
                strFeet = objC.CoordsToFeet(strCoord, fclsMain.FALCON_ORIGIN_LAT, fclsMain.FALCON_ORIGIN_LONG)
            End If

            ' The north component goes to FalconY and the east component to FalconX; swapping them
            ' would move the point. Distance, Track and HalfWay fields are not recalculated here.
            ThisSTPT.FalconY = objC.GetNorthFeet(strFeet)
            ThisSTPT.FalconX = objC.GetEastFeet(strFeet)
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here on
        ' both the OK and cancel paths, after its properties have been read.
        frmChSTPT.Dispose()
    End Sub

    ''' <summary>
    ''' blnCamp_TE decides which table is written: the callsign Harpoon steerpoints when set,
    ''' otherwise the mission ones. A fresh clsSaveDTC is created for each save.
    ''' </summary>
    Private Sub SaveHarpoon(ByVal fName As String)
        Dim objSaveDTC As New clsSaveDTC

        If Me.blnCamp_TE Then
            Call objSaveDTC.SaveCallsign_HarpoonSTPT(fName)
        Else
            Call objSaveDTC.SaveMission_HarpoonSTPT(fName)
        End If
    End Sub

    ''' <summary>
    ''' The header check must run before the loader, so that any file it reads contains a "[STPT]"
    ''' line; the Boolean result is not used here. FillLabelsHpn then refreshes the labels from
    ''' whichever table was just loaded.
    ''' </summary>
    Private Sub LoadHarpoon(ByVal fName As String)

        CheckHpnHeader(fName)

        Dim objLoadDTC As New clsLoadDTC

        If Me.blnCamp_TE Then
            Call objLoadDTC.GetCallsignHarpoon(fName)
        Else
            Call objLoadDTC.GetMissionHarpoon(fName)
        End If
        Call FillLabelsHpn()
    End Sub

    ''' <summary>
    ''' Returns True if any line of the file is exactly "[STPT]"; the match is case- and
    ''' whitespace-sensitive. If no such line exists, the file is rewritten with "[STPT]" as its
    ''' first line and False is returned. If the file cannot be opened, the exception reaches the
    ''' caller, because the open is outside the Try.
    ''' </summary>
    Private Function CheckHpnHeader(ByVal fName As String) As Boolean
        Dim fs As New System.IO.FileStream(fName, IO.FileMode.Open, IO.FileAccess.Read)
        Dim sr As New System.IO.StreamReader(fs)

        Dim blnExists As Boolean = False

        ' strBuff starts with one slot and grows by one before each read, so it always ends with
        ' one extra Nothing slot. For example, a two-line file leaves three slots, and the rewrite
        ' produces "[STPT]", line1, line2 and a final empty line.
        Dim strBuff(0) As String
        Dim I As Integer = 0
        ' An exception during reading ends the loop with no error raised; the method then
        ' continues with whatever lines were collected up to that point.
        Try
            Do Until sr.EndOfStream
                Array.Resize(strBuff, strBuff.Length + 1)
                strBuff(I) = sr.ReadLine
                If strBuff(I) = "[STPT]" Then
                    blnExists = True
                End If
                I += 1
            Loop
        Catch ex As System.Exception
        End Try

        ' The read stream must be closed before CreateText reopens the same path. The stream was
        ' opened for reading with the default read-only sharing, so writing while it is open would
        ' fail.
        fs.Flush()
        fs.Close()

        If blnExists = False Then
            Dim strBuff_NEW As String = "[STPT]"
            For I = 0 To strBuff.Length - 1
                strBuff_NEW = strBuff_NEW & vbCrLf & strBuff(I)
            Next
            Try
                ' CreateText overwrites the existing file. Any write error is rethrown to the
                ' caller, so False is only returned when the rewrite succeeded.
                Dim wr As IO.StreamWriter = IO.File.CreateText(fName)
                wr.Write(strBuff_NEW)
                wr.Flush()
                wr.Dispose()
            Catch ex As System.Exception
                Throw
            End Try

        End If
        Return blnExists
    End Function

    ''' <summary>
    ''' Resets the callsign EWS settings to False or zero, including all six program slots (indexes
    ''' 0 to 5), so CampEWS.Program needs at least six entries. Program comments are left unchanged.
    ''' FillEWS then pushes the cleared values back into the controls before the control is marked
    ''' unsaved.
    ''' </summary>
    Private Sub btnClear_EWS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear_EWS.Click
        fclsMain.CampEWS.Reqjam = False
        fclsMain.CampEWS.Reqctr = False
        fclsMain.CampEWS.Bingo = False
        fclsMain.CampEWS.Fdbk = False
        fclsMain.CampEWS.FlareBingo = 0
        fclsMain.CampEWS.ChaffBingo = 0
        For I As Integer = 0 To 5
            fclsMain.CampEWS.Program(I).ChaffBQ = 0
            fclsMain.CampEWS.Program(I).ChaffBI = 0
            fclsMain.CampEWS.Program(I).ChaffSQ = 0
            fclsMain.CampEWS.Program(I).ChaffSI = 0
            fclsMain.CampEWS.Program(I).FlareBQ = 0
            fclsMain.CampEWS.Program(I).FlareBI = 0
            fclsMain.CampEWS.Program(I).FlareSQ = 0
            fclsMain.CampEWS.Program(I).FlareSI = 0
        Next I
        fclsMain.CampEWS.ModeSelection = 0
        fclsMain.CampEWS.NumberSelection = 0
        Call FillEWS()
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' Saving to a file does not change blnCallsignSaved; only loading and editing do.
    ''' </summary>
    Private Sub btnSave_EWS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave_EWS.Click
        Me.Save_File("ews")
    End Sub

    ''' <summary>
    ''' The unsaved mark is set unconditionally once Open_File returns.
    ''' </summary>
    Private Sub btnLoad_EWS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad_EWS.Click
        Me.Open_File("ews")
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    Private Sub btnSaveDtcEws_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDtcEws.Click
        fclsMain.SaveCallsign_DTC(True)
    End Sub

    ''' <summary>
    ''' These checkboxes use Click, not CheckedChanged. Click fires only when the user clicks, so
    ''' FillEWS setting Checked in code does not loop back into EWS_Change.
    ''' </summary>
    Private Sub chbREQJAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbREQJAM.Click
        Call EWS_Change()
    End Sub

    Private Sub chbREQCTR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbREQCTR.Click
        Call EWS_Change()
    End Sub

    Private Sub chbFeedback_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbFeedback.Click
        Call EWS_Change()
    End Sub

    Private Sub chbBingo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbBingo.Click
        Call EWS_Change()
    End Sub

    ''' <summary>
    ''' This one uses CheckedChanged, which also fires when code sets Checked, so the label colour
    ''' and the unsaved mark follow every change to the box.
    ''' </summary>
    Private Sub chbCmdsIncl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbCmdsIncl.CheckedChanged
        Call CheckLabelColor()
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' Each comment box N writes to CampEWS.Program(N-1).Comment and copies the same text into the
    ''' data card's strEwsN field and txtEwsN box. These handlers do not call EWS_Change and do not
    ''' clear the saved flag.
    ''' </summary>
    Private Sub txtComment1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtComment1.Leave
        fclsMain.CampEWS.Program(0).Comment = Me.txtComment1.Text
        fclsMain.cntDataCard.strEws1 = fclsMain.CampEWS.Program(0).Comment
        fclsMain.cntDataCard.txtEws1.Text = fclsMain.CampEWS.Program(0).Comment
    End Sub

    Private Sub txtComment2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtComment2.Leave
        fclsMain.CampEWS.Program(1).Comment = Me.txtComment2.Text
        fclsMain.cntDataCard.strEws2 = fclsMain.CampEWS.Program(1).Comment
        fclsMain.cntDataCard.txtEws2.Text = fclsMain.CampEWS.Program(1).Comment
    End Sub

    Private Sub txtComment3_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtComment3.Leave
        fclsMain.CampEWS.Program(2).Comment = Me.txtComment3.Text
        fclsMain.cntDataCard.strEws3 = fclsMain.CampEWS.Program(2).Comment
        fclsMain.cntDataCard.txtEws3.Text = fclsMain.CampEWS.Program(2).Comment
    End Sub

    Private Sub txtComment4_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtComment4.Leave
        fclsMain.CampEWS.Program(3).Comment = Me.txtComment4.Text
        fclsMain.cntDataCard.strEws4 = fclsMain.CampEWS.Program(3).Comment
        fclsMain.cntDataCard.txtEws4.Text = fclsMain.CampEWS.Program(3).Comment
    End Sub

    Private Sub txtComment5_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtComment5.Leave
        fclsMain.CampEWS.Program(4).Comment = Me.txtComment5.Text
        fclsMain.cntDataCard.strEws5 = fclsMain.CampEWS.Program(4).Comment
        fclsMain.cntDataCard.txtEws5.Text = fclsMain.CampEWS.Program(4).Comment
    End Sub

    Private Sub txtComment6_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtComment6.Leave
        fclsMain.CampEWS.Program(5).Comment = Me.txtComment6.Text
        fclsMain.cntDataCard.strEws6 = fclsMain.CampEWS.Program(5).Comment
        fclsMain.cntDataCard.txtEws6.Text = fclsMain.CampEWS.Program(5).Comment
    End Sub

    ''' <summary>
    ''' The masked edit boxes commit on Leave rather than on every keystroke, so EWS_Change sees the
    ''' finished value once focus moves away.
    ''' </summary>
    Private Sub mxtBingo_Flare_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtBingo_Flare.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtBingo_Chaff_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtBingo_Chaff.Leave
        Call EWS_Change()
    End Sub

    ''' <summary>
    ''' One Leave handler exists for each BQ/BI/SQ/SI box on the C and F rows of programs 1 to 6.
    ''' All of them call EWS_Change, which collects the whole EWS tab at once.
    ''' </summary>
    Private Sub mxtBQ_C1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtBQ_C1.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtBI_C1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtBI_C1.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtSQ_C1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtSQ_C1.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtSI_C1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtSI_C1.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtBQ_F1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtBQ_F1.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtBI_F1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtBI_F1.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtSQ_F1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtSQ_F1.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtSI_F1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtSI_F1.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtBQ_C2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtBQ_C2.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtBI_C2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtBI_C2.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtSQ_C2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtSQ_C2.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtSI_C2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtSI_C2.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtBQ_F2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtBQ_F2.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtBI_F2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtBI_F2.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtSQ_F2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtSQ_F2.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtSI_F2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtSI_F2.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtBQ_C3_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtBQ_C3.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtBI_C3_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtBI_C3.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtSQ_C3_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtSQ_C3.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtSI_C3_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtSI_C3.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtBQ_F3_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtBQ_F3.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtBI_F3_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtBI_F3.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtSQ_F3_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtSQ_F3.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtSI_F3_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtSI_F3.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtBQ_C4_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtBQ_C4.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtBI_C4_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtBI_C4.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtSQ_C4_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtSQ_C4.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtSI_C4_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtSI_C4.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtBQ_F4_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtBQ_F4.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtBI_F4_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtBI_F4.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtSQ_F4_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtSQ_F4.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtSI_F4_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtSI_F4.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtBQ_C5_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtBQ_C5.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtBI_C5_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtBI_C5.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtSQ_C5_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtSQ_C5.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtSI_C5_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtSI_C5.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtBQ_F5_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtBQ_F5.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtBI_F5_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtBI_F5.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtSQ_F5_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtSQ_F5.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtSI_F5_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtSI_F5.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtBQ_C6_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtBQ_C6.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtBI_C6_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtBI_C6.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtSQ_C6_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtSQ_C6.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtSI_C6_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtSI_C6.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtBQ_F6_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtBQ_F6.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtBI_F6_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtBI_F6.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtSQ_F6_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtSQ_F6.Leave
        Call EWS_Change()
    End Sub

    Private Sub mxtSI_F6_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtSI_F6.Leave
        Call EWS_Change()
    End Sub

    ''' <summary>
    ''' A new mode or program choice in these combo boxes is applied only when focus leaves the box,
    ''' not while the selection is changing.
    ''' </summary>
    Private Sub cboMode_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMode.Leave
        Call EWS_Change()
    End Sub

    Private Sub cboProgram_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboProgram.Leave
        Call EWS_Change()
    End Sub
End Class
