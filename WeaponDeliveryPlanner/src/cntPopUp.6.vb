' Pushes this popup-attack control's planning values out to shared objects on the main form and
' keeps its own buttons and drawing in step. SaveNavOffsets runs only after the control is loaded:
' it turns blank bearing, range and elevation strings into "0", writes them into
' fclsMain.PopUpNavOffsets keyed to the current and previous Stpt, and then has fclsMain.cntDTC
' rebuild its profiles. DTC copies altitude, speed, heading, dive and G values into cntDTC string
' fields. CampTE sets the Camp/TE buttons from strDTC and then calls Get_Coords, while becoming
' visible runs ProgramFlow(False) and every paint runs Draw(False).
Partial Public Class cntPopUp
    Inherits System.Windows.Forms.UserControl

    'Release Height
    'Degrees pulling in G's
    'Attack Heading

    Private Sub SaveNavOffsets()
        ' Until blnLoadedFlag is set, nothing is written to PopUpNavOffsets and Profiles is not
        ' called.
        If blnLoadedFlag Then
            Dim modeSWITCH As Integer

            ' modeSWITCH is 1 when blnRef is True and 2 when it is False, and it is passed on as
            ' Modesel.
            If blnRef Then
                modeSWITCH = 1
            ElseIf blnRef = False Then
                modeSWITCH = 2
            Else : modeSWITCH = 0
            End If

            ' Blank fields are overwritten with "0" in the member fields themselves, so the
            ' control keeps the zero as well. Every Bearing, Range and Elv assigned below is
            ' therefore non-empty. For example, an empty strVIPrng is stored here and sent out as
            ' "0".
            If strVIPbrg = "" Then strVIPbrg = "0"
            If strVIPrng = "" Then strVIPrng = "0"
            If strVIPelv = "" Then strVIPelv = "0"
            If strVIP_PUPbrg = "" Then strVIP_PUPbrg = "0"
            If strVIP_PUPrng = "" Then strVIP_PUPrng = "0"
            If strVIP_PUPelv = "" Then strVIP_PUPelv = "0"
            If strVIP_OA1brg = "" Then strVIP_OA1brg = "0"
            If strVIP_OA1rng = "" Then strVIP_OA1rng = "0"
            If strVIP_OA1elv = "" Then strVIP_OA1elv = "0"
            If strVIP_OA2brg = "" Then strVIP_OA2brg = "0"
            If strVIP_OA2rng = "" Then strVIP_OA2rng = "0"
            If strVIP_OA2elv = "" Then strVIP_OA2elv = "0"

            ' The VRP group gets the same blank-to-"0" treatment as the VIP group above.
            If strVRPbrg = "" Then strVRPbrg = "0"
            If strVRPrng = "" Then strVRPrng = "0"
            If strVRPelv = "" Then strVRPelv = "0"
            If strVRP_PUPbrg = "" Then strVRP_PUPbrg = "0"
            If strVRP_PUPrng = "" Then strVRP_PUPrng = "0"
            If strVRP_PUPelv = "" Then strVRP_PUPelv = "0"
            If strVRP_OA1brg = "" Then strVRP_OA1brg = "0"
            If strVRP_OA1rng = "" Then strVRP_OA1rng = "0"
            If strVRP_OA1elv = "" Then strVRP_OA1elv = "0"
            If strVRP_OA2brg = "" Then strVRP_OA2brg = "0"
            If strVRP_OA2rng = "" Then strVRP_OA2rng = "0"
            If strVRP_OA2elv = "" Then strVRP_OA2elv = "0"

            Dim strinfo = "VIP=" & numWaypoint.Value - 1 & "," & strVIPbrg & "," & strVIPrng & "," & strVIPelv
            Dim strinfo2 = "VIPPUP=" & numWaypoint.Value - 1 & "," & strVIP_PUPbrg & "," & strVIP_PUPrng & "," & strVIP_PUPelv
            Dim strinfo3 = "VRP=" & numWaypoint.Value & "," & strVRPbrg & "," & strVRPrng & "," & strVIPelv
            Dim strinfo4 = "VRPPUP=" & numWaypoint.Value & "," & strVRP_PUPbrg & "," & strVRP_PUPrng & "," & strVRP_PUPelv
            Dim strinfo5 = "OA1-" & numWaypoint.Value - 1 & "=" & strVIP_OA1brg & "," & strVIP_OA1rng & "," & strVIP_OA1elv
            Dim strinfo6 = "OA2-" & numWaypoint.Value - 1 & "=" & strVIP_OA2brg & "," & strVIP_OA2rng & "," & strVIP_OA2elv
            Dim strinfo7 = "OA1-" & numWaypoint.Value & "=" & strVRP_OA1brg & "," & strVRP_OA1rng & "," & strVRP_OA1elv
            Dim strinfo8 = "OA2-" & numWaypoint.Value & "=" & strVRP_OA2brg & "," & strVRP_OA2rng & "," & strVRP_OA2elv
            ' The VIP-side entries (VIP, VIPPUP, OA1_1, OA2_1) take Stpt numWaypoint.Value - 1,
            ' and the VRP-side entries (VRP, VRPPUP, OA1_2, OA2_2) take numWaypoint.Value. With
            ' numWaypoint at 5, the VIP side gets 4 and the VRP side gets 5.
            With fclsMain.PopUpNavOffsets
                .Modesel = modeSWITCH
                .VIP.Stpt = numWaypoint.Value - 1
                .VIP.Bearing = strVIPbrg
                .VIP.Range = strVIPrng
                .VIP.Elv = strVIPelv
                .VIPPUP.Stpt = numWaypoint.Value - 1
                .VIPPUP.Bearing = strVIP_PUPbrg
                .VIPPUP.Range = strVIP_PUPrng
                .VIPPUP.Elv = strVIP_PUPelv
                .VRP.Stpt = numWaypoint.Value
                .VRP.Bearing = strVRPbrg
                .VRP.Range = strVRPrng
                .VRP.Elv = strVRPelv
                .VRPPUP.Stpt = numWaypoint.Value
                .VRPPUP.Bearing = strVRP_PUPbrg
                .VRPPUP.Range = strVRP_PUPrng
                .VRPPUP.Elv = strVRP_PUPelv
                .OA1_1.Stpt = numWaypoint.Value - 1
                .OA1_1.Bearing = strVIP_OA1brg
                .OA1_1.Range = strVIP_OA1rng
                .OA1_1.Elv = strVIP_OA1elv
                .OA1_2.Stpt = numWaypoint.Value
                .OA1_2.Bearing = strVRP_OA1brg
                .OA1_2.Range = strVRP_OA1rng
                .OA1_2.Elv = strVRP_OA1elv
                .OA2_1.Stpt = numWaypoint.Value - 1
                .OA2_1.Bearing = strVIP_OA2brg
                .OA2_1.Range = strVIP_OA2rng
                .OA2_1.Elv = strVIP_OA2elv
                .OA2_2.Stpt = numWaypoint.Value
                .OA2_2.Bearing = strVRP_OA2brg
                .OA2_2.Range = strVRP_OA2rng
                .OA2_2.Elv = strVRP_OA2elv

            End With
            ' Profiles runs only after all twelve point fields are assigned, so it sees the
            ' complete set from this save.
            fclsMain.cntDTC.Profiles()
        End If
    End Sub

    ''' <summary>
    ''' intCAS is used for both ingress speed and release speed. Turn and target-HUD values are
    ''' taken from the label text as currently displayed, not recomputed.
    ''' </summary>
    Public Sub DTC()
        fclsMain.cntDTC.strIngrHgt = intIngressAlt
        fclsMain.cntDTC.strIngrSpd = intCAS
        fclsMain.cntDTC.strRelHgt = intReleaseHeight
        fclsMain.cntDTC.strRelSpd = intCAS
        fclsMain.cntDTC.strAttHed = intAttackHeadingDeg
        fclsMain.cntDTC.strDA = intDiveAngleDeg
        fclsMain.cntDTC.strPullingG = dblPullingGs
        fclsMain.cntDTC.strTurn = lblTurnVal.Text
        fclsMain.cntDTC.strTGTHUD = lblTargetHUD.Text
    End Sub

    ''' <summary>
    ''' A green, disabled button marks the active choice. "Both" picks Camp when blnCampTE is True
    ''' and TE otherwise, and "None" leaves both enabled in the form's back colour. Any other strDTC
    ''' value leaves the buttons as they were.
    ''' </summary>
    Public Sub CampTE()
        Select Case strDTC
            Case "Camp"
                btnCamp.Enabled = False
                btnCamp.BackColor = Color.Green
                btnTE.Enabled = True
                btnTE.BackColor = fclsMain.BackColor
            Case "TE"
                btnCamp.Enabled = True
                btnCamp.BackColor = fclsMain.BackColor
                btnTE.Enabled = False
                btnTE.BackColor = Color.Green
            Case "Both"
                If blnCampTE Then
                    btnCamp.Enabled = False
                    btnCamp.BackColor = Color.Green
                    btnTE.Enabled = True
                    btnTE.BackColor = fclsMain.BackColor
                ElseIf Not blnCampTE Then
                    btnTE.Enabled = False
                    btnTE.BackColor = Color.Green
                    btnCamp.Enabled = True
                    btnCamp.BackColor = fclsMain.BackColor
                End If
            Case "None"
                btnCamp.Enabled = True
                btnCamp.BackColor = fclsMain.BackColor
                btnTE.Enabled = True
                btnTE.BackColor = fclsMain.BackColor
        End Select
        ' Get_Coords runs after the button update for every strDTC value, including values matched
        ' by no case above.
        Get_Coords()
    End Sub

    ''' <summary>
    ''' ProgramFlow(False) runs each time the control becomes visible; hiding it runs nothing.
    ''' </summary>
    Private Sub cntPopUp_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            ProgramFlow(False)
        End If
    End Sub

    ''' <summary>
    ''' Every repaint of the control calls Draw(False).
    ''' </summary>
    Private Sub cntPopUp_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        Draw(False)
    End Sub

End Class
