' Manages open steerpoints 81 to 89 and the Harpoon rows 90 to 93 on the DTC control. It shows or
' hides each row's labels, copies the open-steerpoint table between its mission and campaign
' versions, loads and saves it through clsLoadDTC and clsSaveDTC, and edits single points through
' a dialog. blnCamp_TE chooses whether an edit, load or save uses the campaign table or the
' mission table. After a change the matching blnCallsignSaved or blnMissionSaved flag is cleared
' and Check_Saved_Status is called. An edit goes from a label row into a temporary Camp_STPT,
' through ChangeOpenSTPT, which converts coordinates to Falcon feet, and back into both the labels
' and the chosen table.
Imports System.IO

Partial Public Class cntDTC
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Shows or hides each of the nine open steerpoint rows (81 to 89) by looking only at the text
    ''' of its north label. An empty string or "00,00.000" hides the whole row and drops the "N"
    ''' from its caption. For example, if lblOpen_N_3 reads "00,00.000", lblOpen_3 becomes "STPT 83:
    ''' " and its east, elevation, action, offset, elevation-name and target labels are hidden. The
    ''' method reads label text, so it reflects the data only after the labels have been filled.
    ''' </summary>
    Private Sub LabelVisCheckOpen()

        ' The east label is not tested, so a point with a zero north value but a non-zero east
        ' value is still hidden. Or evaluates both comparisons, and either match counts as no
        ' data.
        If lblOpen_N_1.Text = "00,00.000" Or lblOpen_N_1.Text = "" Then
            lblOpen_1.Text = "STPT 81: "
            lblOpen_N_1.Visible = False
            lblOpen_E_1.Visible = False
            lblOpen_Elv_1.Visible = False
            lblOpenAction1.Visible = False
            lblOe_1.Visible = False
            lblOpenElvName_1.Visible = False
            lblOpenTarget_1.Visible = False
        Else
            lblOpen_1.Text = "STPT 81: N"
            lblOpen_N_1.Visible = True
            lblOpen_E_1.Visible = True
            lblOpen_Elv_1.Visible = True
            lblOpenAction1.Visible = True
            lblOe_1.Visible = True
            lblOpenElvName_1.Visible = True
            lblOpenTarget_1.Visible = True
        End If
        ' Rows 2 to 9 repeat the same test, each against its own north label.
        If lblOpen_N_2.Text = "00,00.000" Or lblOpen_N_2.Text = "" Then
            lblOpen_2.Text = "STPT 82: "
            lblOpen_N_2.Visible = False
            lblOpen_E_2.Visible = False
            lblOpen_Elv_2.Visible = False
            lblOpenAction2.Visible = False
            lblOe_2.Visible = False
            lblOpenElvName_2.Visible = False
            lblOpenTarget_2.Visible = False
        Else
            lblOpen_2.Text = "STPT 82: N"
            lblOpen_N_2.Visible = True
            lblOpen_E_2.Visible = True
            lblOpen_Elv_2.Visible = True
            lblOpenAction2.Visible = True
            lblOe_2.Visible = True
            lblOpenElvName_2.Visible = True
            lblOpenTarget_2.Visible = True
        End If
        If lblOpen_N_3.Text = "00,00.000" Or lblOpen_N_3.Text = "" Then
            lblOpen_3.Text = "STPT 83: "
            lblOpen_N_3.Visible = False
            lblOpen_E_3.Visible = False
            lblOpen_Elv_3.Visible = False
            lblOpenAction3.Visible = False
            lblOe_3.Visible = False
            lblOpenElvName_3.Visible = False
            lblOpenTarget_3.Visible = False
        Else
            lblOpen_3.Text = "STPT 83: N"
            lblOpen_N_3.Visible = True
            lblOpen_E_3.Visible = True
            lblOpen_Elv_3.Visible = True
            lblOpenAction3.Visible = True
            lblOe_3.Visible = True
            lblOpenElvName_3.Visible = True
            lblOpenTarget_3.Visible = True
        End If
        If lblOpen_N_4.Text = "00,00.000" Or lblOpen_N_4.Text = "" Then
            lblOpen_4.Text = "STPT 84: "
            lblOpen_N_4.Visible = False
            lblOpen_E_4.Visible = False
            lblOpen_Elv_4.Visible = False
            lblOpenAction4.Visible = False
            lblOe_4.Visible = False
            lblOpenElvName_4.Visible = False
            lblOpenTarget_4.Visible = False
        Else
            lblOpen_4.Text = "STPT 84: N"
            lblOpen_N_4.Visible = True
            lblOpen_E_4.Visible = True
            lblOpen_Elv_4.Visible = True
            lblOpenAction4.Visible = True
            lblOe_4.Visible = True
            lblOpenElvName_4.Visible = True
            lblOpenTarget_4.Visible = True
        End If
        If lblOpen_N_5.Text = "00,00.000" Or lblOpen_N_5.Text = "" Then
            lblOpen_5.Text = "STPT 85: "
            lblOpen_N_5.Visible = False
            lblOpen_E_5.Visible = False
            lblOpen_Elv_5.Visible = False
            lblOpenAction5.Visible = False
            lblOe_5.Visible = False
            lblOpenElvName_5.Visible = False
            lblOpenTarget_5.Visible = False
        Else
            lblOpen_5.Text = "STPT 85: N"
            lblOpen_N_5.Visible = True
            lblOpen_E_5.Visible = True
            lblOpen_Elv_5.Visible = True
            lblOpenAction5.Visible = True
            lblOe_5.Visible = True
            lblOpenElvName_5.Visible = True
            lblOpenTarget_5.Visible = True
        End If
        If lblOpen_N_6.Text = "00,00.000" Or lblOpen_N_6.Text = "" Then
            lblOpen_6.Text = "STPT 86: "
            lblOpen_N_6.Visible = False
            lblOpen_E_6.Visible = False
            lblOpen_Elv_6.Visible = False
            lblOpenAction6.Visible = False
            lblOe_6.Visible = False
            lblOpenElvName_6.Visible = False
            lblOpenTarget_6.Visible = False
        Else
            lblOpen_6.Text = "STPT 86: N"
            lblOpen_N_6.Visible = True
            lblOpen_E_6.Visible = True
            lblOpen_Elv_6.Visible = True
            lblOpenAction6.Visible = True
            lblOe_6.Visible = True
            lblOpenElvName_6.Visible = True
            lblOpenTarget_6.Visible = True
        End If
        If lblOpen_N_7.Text = "00,00.000" Or lblOpen_N_7.Text = "" Then
            lblOpen_7.Text = "STPT 87: "
            lblOpen_N_7.Visible = False
            lblOpen_E_7.Visible = False
            lblOpen_Elv_7.Visible = False
            lblOpenAction7.Visible = False
            lblOe_7.Visible = False
            lblOpenElvName_7.Visible = False
            lblOpenTarget_7.Visible = False
        Else
            lblOpen_7.Text = "STPT 87: N"
            lblOpen_N_7.Visible = True
            lblOpen_E_7.Visible = True
            lblOpen_Elv_7.Visible = True
            lblOpenAction7.Visible = True
            lblOe_7.Visible = True
            lblOpenElvName_7.Visible = True
            lblOpenTarget_7.Visible = False
        End If
        If lblOpen_N_8.Text = "00,00.000" Or lblOpen_N_8.Text = "" Then
            lblOpen_8.Text = "STPT 88: "
            lblOpen_N_8.Visible = False
            lblOpen_E_8.Visible = False
            lblOpen_Elv_8.Visible = False
            lblOpenAction8.Visible = False
            lblOe_8.Visible = False
            lblOpenElvName_8.Visible = False
            lblOpenTarget_8.Visible = False
        Else
            lblOpen_8.Text = "STPT 88: N"
            lblOpen_N_8.Visible = True
            lblOpen_E_8.Visible = True
            lblOpen_Elv_8.Visible = True
            lblOpenAction8.Visible = True
            lblOe_8.Visible = True
            lblOpenElvName_8.Visible = True
            lblOpenTarget_8.Visible = False
        End If
        If lblOpen_N_9.Text = "00,00.000" Or lblOpen_N_9.Text = "" Then
            lblOpen_9.Text = "STPT 89: "
            lblOpen_N_9.Visible = False
            lblOpen_E_9.Visible = False
            lblOpen_Elv_9.Visible = False
            lblOpenAction9.Visible = False
            lblOe_9.Visible = False
            lblOpenElvName_9.Visible = False
            lblOpenTarget_9.Visible = False
        Else
            lblOpen_9.Text = "STPT 89: N"
            lblOpen_N_9.Visible = True
            lblOpen_E_9.Visible = True
            lblOpen_Elv_9.Visible = True
            lblOpenAction9.Visible = True
            lblOe_9.Visible = True
            lblOpenElvName_9.Visible = True
            lblOpenTarget_9.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Copies every row of the mission open-steerpoint table into the campaign table at the same
    ''' index. Action is converted from the mission's string form to an integer with CInt. The loop
    ''' is bounded by the mission table's length, so the campaign table must be at least that long.
    ''' A non-numeric Action string makes CInt throw partway through, leaving the earlier rows
    ''' already copied.
    ''' </summary>
    Public Sub CopyOpenMtoC()

        Dim i As Integer

        For i = 0 To fclsMain.tblMissionOpen.Length - 1
            fclsMain.tblCampOpen(i).Action = CInt(fclsMain.tblMissionOpen(i).Action)
            fclsMain.tblCampOpen(i).Distance = fclsMain.tblMissionOpen(i).Distance
            fclsMain.tblCampOpen(i).FalconX = fclsMain.tblMissionOpen(i).FalconX
            fclsMain.tblCampOpen(i).FalconY = fclsMain.tblMissionOpen(i).FalconY
            fclsMain.tblCampOpen(i).FalconZ = fclsMain.tblMissionOpen(i).FalconZ
            fclsMain.tblCampOpen(i).North = fclsMain.tblMissionOpen(i).North
            fclsMain.tblCampOpen(i).East = fclsMain.tblMissionOpen(i).East
            fclsMain.tblCampOpen(i).HalfWayX = fclsMain.tblMissionOpen(i).HalfWayX
            fclsMain.tblCampOpen(i).HalfWayY = fclsMain.tblMissionOpen(i).HalfWayY
            fclsMain.tblCampOpen(i).Track = fclsMain.tblMissionOpen(i).Track
            fclsMain.tblCampOpen(i).Target = fclsMain.tblMissionOpen(i).Target
        Next

        ' Only the campaign copy changed, so only the callsign flag is cleared. Camp_TE is then
        ' called, as the mode buttons also do after setting blnCamp_TE.
        blnCallsignSaved = False
        Check_Saved_Status()
        Camp_TE()
    End Sub

    ''' <summary>
    ''' Works like CopyOpenMtoC in reverse: each campaign row overwrites the mission row at the same
    ''' index, and Action goes from integer to string with CStr (for example 3 becomes "3"). The
    ''' length again comes from the mission table.
    ''' </summary>
    Public Sub CopyOpenCtoM()

        Dim i As Integer

        For i = 0 To fclsMain.tblMissionOpen.Length - 1
            fclsMain.tblMissionOpen(i).Action = CStr(fclsMain.tblCampOpen(i).Action)
            fclsMain.tblMissionOpen(i).Distance = fclsMain.tblCampOpen(i).Distance
            fclsMain.tblMissionOpen(i).FalconX = fclsMain.tblCampOpen(i).FalconX
            fclsMain.tblMissionOpen(i).FalconY = fclsMain.tblCampOpen(i).FalconY
            fclsMain.tblMissionOpen(i).FalconZ = fclsMain.tblCampOpen(i).FalconZ
            fclsMain.tblMissionOpen(i).North = fclsMain.tblCampOpen(i).North
            fclsMain.tblMissionOpen(i).East = fclsMain.tblCampOpen(i).East
            fclsMain.tblMissionOpen(i).HalfWayX = fclsMain.tblCampOpen(i).HalfWayX
            fclsMain.tblMissionOpen(i).HalfWayY = fclsMain.tblCampOpen(i).HalfWayY
            fclsMain.tblMissionOpen(i).Track = fclsMain.tblCampOpen(i).Track
            fclsMain.tblMissionOpen(i).Target = fclsMain.tblCampOpen(i).Target
        Next

        ' Only the mission side changed here, so only its saved flag is cleared.
        blnMissionSaved = False
        Check_Saved_Status()
        Camp_TE()
    End Sub

    ''' <summary>
    ''' Edits one steerpoint through the fclsChangeSTPT dialog. ThisSTPT is passed ByRef and is
    ''' updated in place only when the dialog returns OK. Apply is set to False first, so callers
    ''' see False on cancel. Action travels through the dialog as text: L.ActionString converts it
    ''' on the way in and L.ActionInteger converts it back.
    ''' </summary>
    Private Sub ChangeOpenSTPT(ByRef ThisSTPT As fclsMain.Camp_STPT, ByRef Apply As Boolean)

        Apply = False

        Dim sCoordVehicleCheck As String
        ' North/East pair meaning no coordinate has been entered. It is compared against the
        ' string built from North & "/" & East.
        Dim sDefaultOffset As String = "00,00.000/000,00.000"

        Dim sCoordDefault As String = "0.000000, 0.000000"
        Dim sCoordTemp As String = ""

        Dim frmChangeSTPT As New fclsChangeSTPT
        frmChangeSTPT.Version = fclsMain.blnVersion
        frmChangeSTPT.STPT_Nr = ThisSTPT.Nr
        frmChangeSTPT.STPT_N = ThisSTPT.North
        frmChangeSTPT.STPT_E = ThisSTPT.East
        frmChangeSTPT.STPT_Elv = CStr(ThisSTPT.FalconZ)
        frmChangeSTPT.STPT_Act = L.ActionString(ThisSTPT.Action)
        ' ShowDialog blocks until the user closes the form. The outcome is then read from the
        ' form's DialogResult, and the edited values are still readable because the form has not
        ' yet been disposed.
        frmChangeSTPT.ShowDialog()

        If frmChangeSTPT.DialogResult = System.Windows.Forms.DialogResult.OK Then

            Apply = True

            ThisSTPT.North = frmChangeSTPT.STPT_N
            ThisSTPT.East = frmChangeSTPT.STPT_E
            ' CSng throws if the dialog returns elevation text that is not numeric. In that case
            ' North and East have already been replaced and Apply is already True.
            ThisSTPT.FalconZ = CSng(frmChangeSTPT.STPT_Elv)
            ThisSTPT.Action = L.ActionInteger(frmChangeSTPT.STPT_Act)

            ' Joined string, such as "00,00.000/000,00.000", that the coordinate converters take
            ' as a single argument.
            sCoordVehicleCheck = ThisSTPT.North & "/" & ThisSTPT.East

            ' When both coordinates are zero, the decimal default is loaded into sCoordTemp before
            ' the conversion step.
            If sCoordVehicleCheck = sDefaultOffset Then
                sCoordTemp = sCoordDefault
            End If

            ' g_bEnableNewTerrain selects the conversion. The new path passes both strings to
            ' ConvertLatLonToFeet and reads sCoordTemp afterwards; the other path computes feet
            ' from the Falcon origin latitude and longitude constants.
            If fclsMain.g_bEnableNewTerrain = True Then
                objC.ConvertLatLonToFeet(sCoordVehicleCheck, sCoordTemp)
            Else
                sCoordTemp = objC.CoordsToFeet(sCoordVehicleCheck, fclsMain.FALCON_ORIGIN_LAT, fclsMain.FALCON_ORIGIN_LONG)
            End If

            ' Falcon Y comes from the north feet and Falcon X from the east feet, so Y is the
            ' north axis in these tables.
            ThisSTPT.FalconY = CSng(objC.GetNorthFeet(sCoordTemp))
            ThisSTPT.FalconX = CSng(objC.GetEastFeet(sCoordTemp))

        End If

        ' Dispose runs after both OK and cancel, and only after every value has been read from the
        ' form.
        frmChangeSTPT.Dispose()

    End Sub

    ''' <summary>
    ''' Writes the open steerpoints to fName from the table blnCamp_TE selects: the callsign writer
    ''' in campaign mode, the mission writer otherwise.
    ''' </summary>
    Private Sub SaveOpen(ByVal fName As String)

        Dim clsSaveDTC_Class As New clsSaveDTC
        If blnCamp_TE Then
            clsSaveDTC_Class.SaveCallsign_OpenSTPT(fName)
        Else
            clsSaveDTC_Class.SaveMission_OpenSTPT(fName)
        End If


    End Sub

    ''' <summary>
    ''' Loads fName into the table chosen by blnCamp_TE. CheckOpenHeader runs first and may rewrite
    ''' the file so that it contains an [STPT] line before the loaders parse it.
    ''' </summary>
    Private Sub LoadOpen(ByVal fName As String)

        CheckOpenHeader(fName)

        Dim clsLoadDTC_Class As New clsLoadDTC
        If blnCamp_TE Then
            clsLoadDTC_Class.GetCallsignOpen(fName)
        Else
            clsLoadDTC_Class.GetMissionOpen(fName)
        End If

        ' FillLabelsOpen runs after the load so the labels show the newly read table.
        FillLabelsOpen()

    End Sub

    ''' <summary>
    ''' Returns True when any line of fName is exactly "[STPT]". Otherwise the file is rewritten
    ''' with "[STPT]" as a new first line followed by its original lines joined with CR LF, and the
    ''' function returns False. The file must exist, because FileMode.Open throws if it does not.
    ''' </summary>
    Private Function CheckOpenHeader(ByVal fName As String) As Boolean

        Dim fsOpen As New FileStream(fName, FileMode.Open, FileAccess.Read)
        Dim srOpen As New StreamReader(fsOpen)

        CheckOpenHeader = False

        ' The array starts with one slot and grows by one before each read, so after n lines it
        ' holds n+1 entries, the last one Nothing. When the header is added, that last entry
        ' becomes a trailing line break.
        Dim lineStr(0) As String
        Dim j As Integer = 0

        ' An exception while reading ends the scan quietly, keeping the lines read so far and the
        ' header result found so far.
        Try
            While srOpen.EndOfStream <> True
                Array.Resize(lineStr, lineStr.Length + 1)
                lineStr(j) = srOpen.ReadLine()
                If lineStr(j) = "[STPT]" Then
                    CheckOpenHeader = True
                End If
                j += 1
            End While
        Catch ex As Exception
        End Try

        ' The stream is closed before File.CreateText reopens the same path for writing.
        fsOpen.Flush()
        fsOpen.Close()

        If CheckOpenHeader = False Then

            Dim mainLine As String = "[STPT]"

            For j = 0 To lineStr.Length - 1
                ' For a two-line file "A", "B", this builds "[STPT]", CR LF, "A", CR LF, "B", CR
                ' LF.
                mainLine = mainLine & vbCrLf & lineStr(j)
            Next
            Try
                ' CreateText truncates fName and overwrites it. Any write error is rethrown to the
                ' caller unchanged.
                Dim swOpen As StreamWriter = File.CreateText(fName)
                swOpen.Write(mainLine)
                swOpen.Flush()
                swOpen.Dispose()
            Catch ex As Exception
                Throw
            End Try
        End If

    End Function

    'Harpoon
    Private Sub btnHpnCampaign_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHpnCampaign.Click

        ' Selects the campaign tables for the Harpoon page. Camp_TE is called right after the flag
        ' changes, so it sees the new mode.
        blnCamp_TE = True
        Camp_TE()


    End Sub

    Private Sub btnHpnTE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHpnTE.Click

        ' Same as the campaign button, but selects the mission tables.
        blnCamp_TE = False
        Camp_TE()


    End Sub

    Private Sub btnClearHpn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClearHpn.Click

        ClearHpn()

        ' The flag to clear is chosen by btnCampaign.Enabled rather than blnCamp_TE: a disabled
        ' campaign button marks the callsign data unsaved, otherwise the mission data is marked
        ' unsaved.
        If btnCampaign.Enabled = False Then blnCallsignSaved = False Else blnMissionSaved = False
        Check_Saved_Status()

    End Sub

    Private Sub btnCopyHpnMtoC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCopyHpnMtoC.Click

        CopyHpnMtoC()

    End Sub

    Private Sub btnCopyHpnCtoM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCopyHpnCtoM.Click

        CopyHpnCtoM()

    End Sub

    Private Sub btnSaveDtcHpn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveDtcHpn.Click

        ' Writes the callsign DTC and then the TE DTC with the "Both" argument, in that order.
        fclsMain.SaveCallsign_DTC(True)
        fclsMain.SaveTE_DTC("Both")

    End Sub

    Private Sub btnLoad_Hpn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad_Hpn.Click

        Open_File("harpoon")

        ' Uses the same btnCampaign.Enabled test as the clear button to decide which side is
        ' marked unsaved after Open_File.
        If btnCampaign.Enabled = False Then blnCallsignSaved = False Else blnMissionSaved = False
        Check_Saved_Status()

    End Sub

    Private Sub btnSave_Hpn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave_Hpn.Click

        Save_File("harpoon")

    End Sub

    Private Sub btnHpnInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHpnInfo.Click

        ' Modal info box, disposed as soon as it is closed.
        Dim infoFormHpn As New fclsInfo
        infoFormHpn.infoText = "10 STPTs for use with the Harpoon."
        infoFormHpn.ShowDialog()
        infoFormHpn.Dispose()

    End Sub

    ''' <summary>
    ''' Edits Harpoon row 1 (steerpoint 90, table index 0) through ChangeOpenSTPT. The temporary
    ''' Camp_STPT is built from the row's labels, so CSng throws if the elevation label is not
    ''' numeric. On OK the labels get the edited North, East, elevation and action. The table for
    ''' the current mode receives only FalconX, FalconY, FalconZ and Action.
    ''' </summary>
    Private Sub btnHpnChange_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHpnChange_1.Click

        Dim bApply As Boolean
        Dim sTmpSTPT As fclsMain.Camp_STPT
        ' Nr is only passed to the dialog; this handler does not write it back into any table.
        sTmpSTPT.Nr = 90
        sTmpSTPT.North = lblHpn_N_1.Text
        sTmpSTPT.East = lblHpn_E_1.Text
        sTmpSTPT.FalconZ = CSng(lblHpn_Elv_1.Text)
        sTmpSTPT.Action = L.ActionInteger(lblHpnAction1.Text)

        ChangeOpenSTPT(sTmpSTPT, bApply)

        If bApply = True Then

            lblHpn_N_1.Text = sTmpSTPT.North
            lblHpn_E_1.Text = sTmpSTPT.East
            lblHpn_Elv_1.Text = CStr(sTmpSTPT.FalconZ)
            lblHpnAction1.Text = L.ActionString(sTmpSTPT.Action)

            ' The campaign table keeps Action as an integer, while the mission table stores it as
            ' text through CStr.
            If blnCamp_TE Then
                fclsMain.tblCampHpn(0).FalconX = sTmpSTPT.FalconX
                fclsMain.tblCampHpn(0).FalconY = sTmpSTPT.FalconY
                fclsMain.tblCampHpn(0).FalconZ = sTmpSTPT.FalconZ
                fclsMain.tblCampHpn(0).Action = sTmpSTPT.Action
            Else
                fclsMain.tblMissionHpn(0).FalconX = sTmpSTPT.FalconX
                fclsMain.tblMissionHpn(0).FalconY = sTmpSTPT.FalconY
                fclsMain.tblMissionHpn(0).FalconZ = sTmpSTPT.FalconZ
                fclsMain.tblMissionHpn(0).Action = CStr(sTmpSTPT.Action)
            End If

            ' Visibility is rechecked after the labels change.
            LabelVisCheckHpn()

            ' In mission mode the user is also offered CopyHpnMtoC, to carry the edit over to the
            ' callsign side.
            If blnCamp_TE = False Then
                If MessageBox.Show("Do you want to copy the STPT to your callsign.ini?", "Question", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    CopyHpnMtoC()
                End If
            End If

            ' Unlike the clear and load buttons, the saved flag cleared here follows blnCamp_TE.
            If blnCamp_TE Then blnCallsignSaved = False Else blnMissionSaved = False
            Check_Saved_Status()

        End If

    End Sub

    ''' <summary>
    ''' Same flow as row 1, for steerpoint 91 at table index 1.
    ''' </summary>
    Private Sub btnHpnChange_2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHpnChange_2.Click

        Dim bApply As Boolean
        Dim sTmpSTPT As fclsMain.Camp_STPT
        sTmpSTPT.Nr = 91
        sTmpSTPT.North = lblHpn_N_2.Text
        sTmpSTPT.East = lblHpn_E_2.Text
        sTmpSTPT.FalconZ = CSng(lblHpn_Elv_2.Text)
        sTmpSTPT.Action = L.ActionInteger(lblHpnAction2.Text)

        ChangeOpenSTPT(sTmpSTPT, bApply)

        If bApply = True Then

            lblHpn_N_2.Text = sTmpSTPT.North
            lblHpn_E_2.Text = sTmpSTPT.East
            lblHpn_Elv_2.Text = CStr(sTmpSTPT.FalconZ)
            lblHpnAction2.Text = L.ActionString(sTmpSTPT.Action)

            If blnCamp_TE Then
                fclsMain.tblCampHpn(1).FalconX = sTmpSTPT.FalconX
                fclsMain.tblCampHpn(1).FalconY = sTmpSTPT.FalconY
                fclsMain.tblCampHpn(1).FalconZ = sTmpSTPT.FalconZ
                fclsMain.tblCampHpn(1).Action = sTmpSTPT.Action
            Else
                fclsMain.tblMissionHpn(1).FalconX = sTmpSTPT.FalconX
                fclsMain.tblMissionHpn(1).FalconY = sTmpSTPT.FalconY
                fclsMain.tblMissionHpn(1).FalconZ = sTmpSTPT.FalconZ
                fclsMain.tblMissionHpn(1).Action = CStr(sTmpSTPT.Action)
            End If

            LabelVisCheckHpn()

            If blnCamp_TE = False Then
                If MessageBox.Show("Do you want to copy the STPT to your callsign.ini?", "Question", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    CopyHpnMtoC()
                End If
            End If

            If blnCamp_TE Then blnCallsignSaved = False Else blnMissionSaved = False
            Check_Saved_Status()

        End If

    End Sub

    ''' <summary>
    ''' Same flow, for steerpoint 92 at table index 2.
    ''' </summary>
    Private Sub btnHpnChange_3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHpnChange_3.Click

        Dim bApply As Boolean
        Dim sTmpSTPT As fclsMain.Camp_STPT
        sTmpSTPT.Nr = 92
        sTmpSTPT.North = lblHpn_N_3.Text
        sTmpSTPT.East = lblHpn_E_3.Text
        sTmpSTPT.FalconZ = CSng(lblHpn_Elv_3.Text)
        sTmpSTPT.Action = L.ActionInteger(lblHpnAction3.Text)

        ChangeOpenSTPT(sTmpSTPT, bApply)

        If bApply = True Then

            lblHpn_N_3.Text = sTmpSTPT.North
            lblHpn_E_3.Text = sTmpSTPT.East
            lblHpn_Elv_3.Text = CStr(sTmpSTPT.FalconZ)
            lblHpnAction3.Text = L.ActionString(sTmpSTPT.Action)

            If blnCamp_TE Then
                fclsMain.tblCampHpn(2).FalconX = sTmpSTPT.FalconX
                fclsMain.tblCampHpn(2).FalconY = sTmpSTPT.FalconY
                fclsMain.tblCampHpn(2).FalconZ = sTmpSTPT.FalconZ
                fclsMain.tblCampHpn(2).Action = sTmpSTPT.Action
            Else
                fclsMain.tblMissionHpn(2).FalconX = sTmpSTPT.FalconX
                fclsMain.tblMissionHpn(2).FalconY = sTmpSTPT.FalconY
                fclsMain.tblMissionHpn(2).FalconZ = sTmpSTPT.FalconZ
                fclsMain.tblMissionHpn(2).Action = CStr(sTmpSTPT.Action)
            End If

            LabelVisCheckHpn()

            If blnCamp_TE = False Then
                If MessageBox.Show("Do you want to copy the STPT to your callsign.ini?", "Question", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    CopyHpnMtoC()
                End If
            End If

            If blnCamp_TE Then blnCallsignSaved = False Else blnMissionSaved = False
            Check_Saved_Status()

        End If

    End Sub

    ''' <summary>
    ''' Same flow, for steerpoint 93 at table index 3. In each of these four handlers the Nr sent to
    ''' the dialog is 90 plus the table index.
    ''' </summary>
    Private Sub btnHpnChange_4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHpnChange_4.Click

        Dim bApply As Boolean
        Dim sTmpSTPT As fclsMain.Camp_STPT
        sTmpSTPT.Nr = 93
        sTmpSTPT.North = lblHpn_N_4.Text
        sTmpSTPT.East = lblHpn_E_4.Text
        sTmpSTPT.FalconZ = CSng(lblHpn_Elv_4.Text)
        sTmpSTPT.Action = L.ActionInteger(lblHpnAction4.Text)

        ChangeOpenSTPT(sTmpSTPT, bApply)

        If bApply = True Then

            lblHpn_N_4.Text = sTmpSTPT.North
            lblHpn_E_4.Text = sTmpSTPT.East
            lblHpn_Elv_4.Text = CStr(sTmpSTPT.FalconZ)
            lblHpnAction4.Text = L.ActionString(sTmpSTPT.Action)

            If blnCamp_TE Then
                fclsMain.tblCampHpn(3).FalconX = sTmpSTPT.FalconX
                fclsMain.tblCampHpn(3).FalconY = sTmpSTPT.FalconY
                fclsMain.tblCampHpn(3).FalconZ = sTmpSTPT.FalconZ
                fclsMain.tblCampHpn(3).Action = sTmpSTPT.Action
            Else
                fclsMain.tblMissionHpn(3).FalconX = sTmpSTPT.FalconX
                fclsMain.tblMissionHpn(3).FalconY = sTmpSTPT.FalconY
                fclsMain.tblMissionHpn(3).FalconZ = sTmpSTPT.FalconZ
                fclsMain.tblMissionHpn(3).Action = CStr(sTmpSTPT.Action)
            End If

            LabelVisCheckHpn()

            If blnCamp_TE = False Then
                If MessageBox.Show("Do you want to copy the STPT to your callsign.ini?", "Question", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    CopyHpnMtoC()
                End If
            End If

            If blnCamp_TE Then blnCallsignSaved = False Else blnMissionSaved = False
            Check_Saved_Status()

        End If

    End Sub

End Class
