Partial Public Class cntDataCard
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Fills Packages(0..4) with the flights of the selected flight's package, in package order,
    ''' and marks the selected flight (SelFltInPack, its callsign button).
    ''' </summary>
    Private Sub FillPackages()
        Dim pkgNr As Integer
        Dim FltNr As Integer

        ClearPackage()
        If fclsMain.FlightTable Is Nothing OrElse fclsMain.SelFlightNr = -1 Then Exit Sub

        SelFltInPack = 1
        pkgNr = fclsMain.GetPackageNr(fclsMain.FlightTable(fclsMain.SelFlightNr).package)
        If pkgNr = -1 Then
            fclsMain.SelPackageName = ""
            FillPackage(0, fclsMain.SelFlightNr)
        Else
            fclsMain.SelPackageName = CStr(fclsMain.PackageTable(pkgNr).campId)
            For Posi As Integer = 0 To Math.Min(fclsMain.PackageTable(pkgNr).element.Length, 5) - 1
                FltNr = fclsMain.GetFlightNr(fclsMain.PackageTable(pkgNr).element(Posi))
                If FltNr = -1 Then Continue For
                FillPackage(Posi, FltNr)
                If FltNr = fclsMain.SelFlightNr Then SelFltInPack = Posi + 1
            Next
        End If
        strSelFlight = CStr(SelFltInPack)

        Select Case SelFltInPack
            Case 1 : rbnCallsign1.Checked = True
            Case 2 : rbnCallsign2.Checked = True
            Case 3 : rbnCallsign3.Checked = True
            Case 4 : rbnCallsign4.Checked = True
            Case 5 : rbnCallsign5.Checked = True
        End Select
    End Sub

    Private Sub FillPackage(ByVal Posi As Integer, ByVal FltNr As Integer)
        With fclsMain.FlightTable(FltNr)
            Packages(Posi).FltNr = FltNr
            Packages(Posi).Flt_Id_Num = .id.num_
            Packages(Posi).Flt_Id_Creator = .id.creator_
            Packages(Posi).Callsign = fclsMain.CallsignTable(.callsign_id).Name & .callsign_num
            Packages(Posi).Task = fclsMain.GetMissionName(.mission)
            Packages(Posi).AC_Nr = GetNrOfAc(FltNr)
            Packages(Posi).AC_Type = fclsMain.GetFlightVehName(FltNr)
            Packages(Posi).F16 = IsF16(fclsMain.GetFlightVehId(FltNr))
            Packages(Posi).TakeOffTime = .waypoints(0).Depart
            Packages(Posi).PushStpt = GetFlightPushStpt(FltNr)
            Packages(Posi).TargetStpt = Packages(Posi).PushStpt
            For i As Integer = 0 To .waypoints.Length - 1
                If .waypoints(i).Action = 17 Then
                    Packages(Posi).TargetStpt = CByte(i)
                    Exit For
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' Tanker pickers list every track; the first two tracks on station (else the first two
    ''' tracks) are put on the card.
    ''' </summary>
    Private Sub FillTanker()
        cboTanker1.Items.Clear()
        cboTanker2.Items.Clear()
        cboTanker1.Items.Add("No Tanker")
        cboTanker2.Items.Add("No Tanker")
        FirstTanker = -1
        SecondTanker = -1
        For i As Integer = 0 To fclsMain.TankerNR - 1
            cboTanker1.Items.Add(fclsMain.tblTankerTrack(i).Name)
            cboTanker2.Items.Add(fclsMain.tblTankerTrack(i).Name)
        Next
        For Pass As Integer = 0 To 1
            For i As Integer = 0 To fclsMain.TankerNR - 1
                If Pass = 0 And Not fclsMain.tblTankerTrack(i).OnStation Then Continue For
                If FirstTanker = -1 Then
                    FirstTanker = i
                ElseIf SecondTanker = -1 And i <> FirstTanker Then
                    SecondTanker = i
                End If
            Next
        Next
        TankerText()
    End Sub

    Private Sub FillAwacs()
        SupportText(fclsMain.tblAwacsTrack(0), txtAWACS, txtAWACS_TCN, txtAWACS_UHF, txtAWACS_Loc, txtAWACS_Notes)
    End Sub

    Private Sub FillJSTAR()
        SupportText(fclsMain.tblJSTARTrack(0), txtJSTAR, txtJSTAR_TCN, txtJSTAR_UHF, txtJSTAR_Loc, txtJSTAR_Notes)
    End Sub

    ''' <summary>
    ''' Same fields as TankerText writes for a tanker: name and type, TACAN, UHF from the radio
    ''' plan, location and the on-station times.
    ''' </summary>
    Private Sub SupportText(ByVal Track As fclsMain.Tanker, ByVal txtName As TextBox, ByVal txtTcn As TextBox, ByVal txtUhf As TextBox, ByVal txtLoc As TextBox, ByVal txtNotes As TextBox)
        Dim T As String = L.GetTime(Track.Time1)
        Dim T2 As String = L.GetTime(Track.Time2)
        Dim N As Integer

        txtName.Text = Track.Name & " - " & Track.VehType
        txtTcn.Text = Track.Tcn
        txtLoc.Text = Track.Loc
        txtNotes.Text = Mid(T, 1, T.Length - 3) & " - " & Mid(T2, 1, T2.Length - 3)
        N = fclsMain.GetFltComm(Track.Name)
        If N <> -1 Then
            txtUhf.Text = Format(CDbl(fclsMain.FltRadio(N).Uhf) / 1000, "#.000")
        Else
            txtUhf.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Departure, arrival and alternate rows from tblApt(0..2).
    ''' </summary>
    Public Sub FillAptLabels()
        FillAptRow(tblApt(0), lblDepName, lblDepTCN, lblDEP_UHF, lblDEP_VHF, lblDepElv, lblDepRWY, lblDepILS)
        FillAptRow(tblApt(1), lblArrName, lblArrTCN, lblARR_UHF, lblARR_VHF, lblArrElv, lblArrRWY, lblArrILS)
        FillAptRow(tblApt(2), lblAltnName, lblAltnTCN, lblALTN_UHF, lblALTN_VHF, lblAltnElv, lblAltnRWY, lblAltnILS)
    End Sub

    Private Sub FillAptRow(ByVal Apt As Airport, ByVal lblName As Label, ByVal lblTcn As Label, ByVal lblUhf As Label, ByVal lblVhf As Label, ByVal lblElv As Label, ByVal lblRwy As Label, ByVal lblIls As Label)
        lblName.Text = Apt.Name
        lblTcn.Text = Apt.TCN
        lblRwy.Text = Apt.RWY
        If Apt.Name = "" Then
            lblUhf.Text = ""
            lblVhf.Text = ""
            lblElv.Text = ""
            lblIls.Text = ""
            Exit Sub
        End If
        lblUhf.Text = Format(Apt.UHF, "0.000")
        lblVhf.Text = Format(Apt.VHF, "0.000")
        lblElv.Text = CStr(CInt(Apt.Elv))
        If Apt.ILS = 0 Then
            lblIls.Text = ""
        Else
            lblIls.Text = Format(Apt.ILS, "0.00")
        End If
    End Sub

    ''' <summary>
    ''' The two eight-value weapon sets go to the txtWpn boxes of the same name.
    ''' </summary>
    Public Sub FillWeaponProfile()
        txtWpn_SubMode1.Text = strSubMode1
        txtWpn_ArmDly1.Text = strArmDelay1
        txtWpn_BA1.Text = strBurstAlt1
        txtWpn_Fuse1.Text = strFuse1
        txtWpn_SGLPAIR1.Text = strSglPair1
        txtWpn_Ripple1.Text = strRipple1
        txtWpn_Space1.Text = strSpacing1
        txtWpn_RelAngle1.Text = strRelAngle1
        txtWpn_SubMode2.Text = strSubMode2
        txtWpn_ArmDly2.Text = strArmDelay2
        txtWpn_BA2.Text = strBurstAlt2
        txtWpn_Fuse2.Text = strFuse2
        txtWpn_SGLPAIR2.Text = strSglPair2
        txtWpn_Ripple2.Text = strRipple2
        txtWpn_Space2.Text = strSpacing2
        txtWpn_RelAngle2.Text = strRelAngle2
    End Sub

    ''' <summary>
    ''' Switches the formation column between formation names and swing bearing/distance, and
    ''' refills the flight plan.
    ''' </summary>
    Public Sub SetSwingFltpln()
        blnSwingFlpn = Not blnSwingFlpn
        If blnSwingFlpn Then
            lblFormation.Text = "Swing"
        Else
            lblFormation.Text = "Form"
        End If
        FillFlightplan()
    End Sub

    ''' <summary>
    ''' Number of flight-plan rows in use: the selected flight's waypoints, or all 24 rows without
    ''' a flight.
    ''' </summary>
    Private Function RowsInUse() As Integer
        If fclsMain.FlightTable Is Nothing OrElse fclsMain.SelFlightNr = -1 Then Return 24
        Return CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).numWaypoints
    End Function

    ''' <summary>
    ''' KIAS rows 2 to the last waypoint can be typed in; row 1 is the take-off row.
    ''' </summary>
    Private Sub EnableSpeed()
        Dim Rows As Integer = RowsInUse()
        For n As Integer = 2 To 24
            pnlPage_1.Controls("txtKias" & n).Enabled = (n <= Rows)
        Next
    End Sub

    Private Sub EnableFuel()
        Dim Rows As Integer = RowsInUse()
        For n As Integer = 1 To 24
            pnlPage_1.Controls("txtFuel" & n).Enabled = (n <= Rows)
        Next
    End Sub

    ''' <summary>
    ''' The card's map picture: the attack profile page, or the map for "None" and "Else" (as
    ''' CreateJpgData picks it).
    ''' </summary>
    Public Sub FillMap()
        Dim imgMap As Bitmap = Nothing
        Select Case fclsMain.cntDTC.strProfile
            Case "None", "Else"
                imgMap = fclsMain.CreateSaveMap()
            Case "PopUp"
                imgMap = fclsMain.cntPopUp.Draw(True)
            Case "HADB"
                imgMap = fclsMain.cntHADB.Draw(True)
            Case "TOSS"
                imgMap = fclsMain.cntTOSS.Draw(True)
        End Select
        PlaceMap(imgMap)
    End Sub

End Class
