' Fills this control's airport information panel for one airport ID from the shared airport,
' station ILS and objective tables on fclsMain. Radio and TACAN values come from the station ILS
' record whose campaign ID matches the airport, or from the airport record when there is none. A
' nearby station's TACAN may be borrowed and marked with an asterisk. Coordinates, courses,
' thresholds and centres use stored values where present, else helper results shown in
' LightSteelBlue. The method also sets DbRow, the chart names and the chart directory on fclsMain,
' then calls CheckAptLabel and CheckAptElv; WrapCourse keeps every shown course in 000 to 359.
Partial Public Class cntDTC
    Inherits System.Windows.Forms.UserControl


#Region " Database Information "

    ''' <summary>
    ''' Either guard returns before any label is touched, so a call made before setup or the airport
    ''' table is loaded leaves every label as it was.
    ''' </summary>
    Sub Database(ByVal AptID As Integer)

        If fclsMain.blnLoadedSetup = False Then Exit Sub
        If fclsMain.blnAirports = False Then Exit Sub

        ' LightSteelBlue marks a value that was computed, overridden or moved from the stored
        ' airport or runway fields; White marks a value shown as stored.
        Dim AptEditColor As Color = Color.LightSteelBlue
        Dim AptNormalColor As Color = Color.White

        Dim strN_East As String, i As Integer

        Dim AptRow As Integer
        AptRow = fclsMain.GetAirportRow(AptID)

        ' DbRow keeps the airport row for the other members of this partial class, and it is set
        ' before any label is filled.
        DbRow = AptRow

        ' -1 means no station ILS record matches. This loop has no Exit For, so when several
        ' records share the campaign ID the last one wins; an empty array leaves -1.
        Dim intStatIlsRow As Integer = -1

        For i = 0 To fclsMain.arrStatIls.Length - 1
            If fclsMain.AirportTable(AptRow).campId = fclsMain.arrStatIls(i).CampId Then
                intStatIlsRow = i
            End If
        Next i

        ' ObjRow may be -1; only the centre lookup below checks it, while GetClosestTcn and
        ' GetRwyCrs receive it as it is.
        Dim ObjRow As Integer = fclsMain.GetObjNrFromCampId(fclsMain.AirportTable(AptRow).campId)

        Dim AptName As String
        Dim CountryName As String

        ' RWYcrsInDb, RWYcrs and strRWYcrs are reused by all four runway blocks. strRWYcrs holds a
        ' number despite its name.
        Dim RWYcrsInDb As Single
        Dim RWYcrs As Single
        Dim strRWYcrs As Single

        'APT Name
        AptName = L.FixName(New String(fclsMain.AirportTable(AptRow).name))
        ' This label text is read again at the end to build the chart directory, so it must be set
        ' before that point.
        lblAPT_VAL.Text = AptName

        'ICAO
        lblIcao_Val.Text = L.FixName(New String(fclsMain.AirportTable(AptRow).Icao))

        'IATA
        lblIata_Val.Text = L.FixName(New String(fclsMain.AirportTable(AptRow).Iata))


        'FindChartPath
        fclsMain.strAPTLayout = L.FixName(New String(fclsMain.AirportTable(AptRow).layout))

        'FindingChartPath
        fclsMain.strParkingChart1 = L.FixName(New String(fclsMain.AirportTable(AptRow).runway(0).ParkingChart))

        ' Parking charts are read from runway slots 0 to 3, the same four slots the runway panels
        ' below use, so the runway array needs at least four entries.
        fclsMain.strParkingChart2 = L.FixName(New String(fclsMain.AirportTable(AptRow).runway(1).ParkingChart))
        fclsMain.strParkingChart3 = L.FixName(New String(fclsMain.AirportTable(AptRow).runway(2).ParkingChart))
        fclsMain.strParkingChart4 = L.FixName(New String(fclsMain.AirportTable(AptRow).runway(3).ParkingChart))

        ' x is taken as north and y as east. Every FeetToCoordsBoth call in this method passes the
        ' y value first and the x value second.
        Dim AptNorth As Single = fclsMain.AirportTable(AptRow).x
        Dim AptEast As Single = fclsMain.AirportTable(AptRow).y

        ' CInt rounds the elevation to a whole number before the foot mark is appended.
        lblELV_Val.Text = CInt(fclsMain.AirportTable(AptRow).z) & "'"

        lblTrl_Val.Text = fclsMain.AirportTable(AptRow).TL

        ' With no station ILS record, all radio and TACAN labels come from the airport record
        ' itself.
        If intStatIlsRow = -1 Then
            If fclsMain.AirportTable(AptRow).uhf = 0 Then
                lblAPT_UHF_Val.Text = ""
            Else
                ' Dividing by 1000 and formatting with three decimals turns 251000 into "251.000".
                ' A zero frequency blanks the label instead of showing ".000".
                lblAPT_UHF_Val.Text = Format(fclsMain.AirportTable(AptRow).uhf / 1000, "#.000")
            End If

            If fclsMain.AirportTable(AptRow).vhf = 0 Then
                lblAPT_VHF_Val.Text = ""
            Else
                lblAPT_VHF_Val.Text = Format(fclsMain.AirportTable(AptRow).vhf / 1000, "#.000")
            End If

            ' The ground, approach, LSO and ops labels are only written when MinorPart is at least
            ' 34 and Build is above 16500. Otherwise they keep whatever text they already held.
            ' The ATIS label also needs Build 19040 or later.
            If fclsMain.MinorPart >= 34 And fclsMain.Build > 16500 Then

                If fclsMain.AirportTable(AptRow).GndUhf = 0 Then
                    lblAPT_GndUHF_Val.Text = ""
                Else
                    lblAPT_GndUHF_Val.Text = Format(fclsMain.AirportTable(AptRow).GndUhf / 1000, "#.000")
                End If

                If fclsMain.AirportTable(AptRow).AppUhf = 0 Then
                    lblAPT_AppUHF_Val.Text = ""
                Else
                    lblAPT_AppUHF_Val.Text = Format(fclsMain.AirportTable(AptRow).AppUhf / 1000, "#.000")
                End If

                If fclsMain.AirportTable(AptRow).LsoUhf = 0 Then
                    lblAPT_LsoUHF_Val.Text = ""
                Else
                    lblAPT_LsoUHF_Val.Text = Format(fclsMain.AirportTable(AptRow).LsoUhf / 1000, "#.000")
                End If

                If fclsMain.AirportTable(AptRow).OpsUhf = 0 Then
                    lblAPT_OpsUHF_Val.Text = ""
                Else
                    lblAPT_OpsUHF_Val.Text = Format(fclsMain.AirportTable(AptRow).OpsUhf / 1000, "#.000")
                End If

                If fclsMain.Build >= 19040 Then

                    If fclsMain.AirportTable(AptRow).AtisVhf = 0 Then
                        lblAPT_AtisVHF_Val.Text = ""
                    Else
                        lblAPT_AtisVHF_Val.Text = Format(fclsMain.AirportTable(AptRow).AtisVhf / 1000, "#.000")
                    End If

                End If
            End If

            ' A TACAN range of zero or less counts as no TACAN and clears both labels. Otherwise
            ' the channel number is followed by the band characters.
            If fclsMain.AirportTable(AptRow).tcnRange <= 0 Then
                lblTCN_Val.Text = ""
                lblTCN_RNG_Val.Text = ""
            Else
                lblTCN_Val.Text = fclsMain.AirportTable(AptRow).tcnChnl & " " & New String(fclsMain.AirportTable(AptRow).tcnBand)
                lblTCN_RNG_Val.Text = CInt(fclsMain.AirportTable(AptRow).tcnRange)
            End If
        Else

            ' The station ILS record takes priority here. It uses the same zero-means-blank rule
            ' and the same version gates as the airport branch.
            If fclsMain.arrStatIls(intStatIlsRow).UHF = 0 Then
                lblAPT_UHF_Val.Text = ""
            Else
                lblAPT_UHF_Val.Text = Format(fclsMain.arrStatIls(intStatIlsRow).UHF / 1000, "#.000")
            End If

            If fclsMain.arrStatIls(intStatIlsRow).VHF = 0 Then
                lblAPT_VHF_Val.Text = ""
            Else
                lblAPT_VHF_Val.Text = Format(fclsMain.arrStatIls(intStatIlsRow).VHF / 1000, "#.000")
            End If

            If fclsMain.MinorPart >= 34 And fclsMain.Build > 16500 Then

                If fclsMain.arrStatIls(intStatIlsRow).GroundUHF = 0 Then
                    lblAPT_GndUHF_Val.Text = ""
                Else
                    lblAPT_GndUHF_Val.Text = Format(fclsMain.arrStatIls(intStatIlsRow).GroundUHF / 1000, "#.000")
                End If

                If fclsMain.arrStatIls(intStatIlsRow).ApproachUHF = 0 Then
                    lblAPT_AppUHF_Val.Text = ""
                Else
                    lblAPT_AppUHF_Val.Text = Format(fclsMain.arrStatIls(intStatIlsRow).ApproachUHF / 1000, "#.000")
                End If

                If fclsMain.arrStatIls(intStatIlsRow).LsoUHF = 0 Then
                    lblAPT_LsoUHF_Val.Text = ""
                Else
                    lblAPT_LsoUHF_Val.Text = Format(fclsMain.arrStatIls(intStatIlsRow).LsoUHF / 1000, "#.000")
                End If

                If fclsMain.arrStatIls(intStatIlsRow).OpsUHF = 0 Then
                    lblAPT_OpsUHF_Val.Text = ""
                Else
                    lblAPT_OpsUHF_Val.Text = Format(fclsMain.arrStatIls(intStatIlsRow).OpsUHF / 1000, "#.000")
                End If

                If fclsMain.Build >= 19040 Then

                    If fclsMain.arrStatIls(intStatIlsRow).ATIS_freq_VHF = 0 Then
                        lblAPT_AtisVHF_Val.Text = ""
                    Else
                        lblAPT_AtisVHF_Val.Text = Format(fclsMain.arrStatIls(intStatIlsRow).ATIS_freq_VHF / 1000, "#.000")
                    End If
                End If
            End If

            ' The station has no TACAN of its own, so the nearest TACAN objective is looked for to
            ' fill the gap.
            If fclsMain.arrStatIls(intStatIlsRow).TCN_Range <= 0 Then
                lblTCN_Val.Text = ""
                lblTCN_RNG_Val.Text = ""

                Dim TOrow As Integer
                Dim TCRange As Single
                Dim TOCampId As Integer
                Dim intTOIls As Integer

                TOrow = GetClosestTcn(ObjRow, TCRange)

                ' A TACAN is borrowed only if one was found and the range handed back through
                ' TCRange is within six times L.NM_TO_KM. Otherwise both labels stay blank.
                If TOrow <> -1 AndAlso TCRange <= 6 * L.NM_TO_KM Then

                    TOCampId = fclsMain.ObjectiveTable(TOrow).campId
                    intTOIls = -1

                    ' Unlike the first search, this one stops at the first station record with the
                    ' objective's campaign ID.
                    For k As Integer = 0 To fclsMain.arrStatIls.Length - 1
                        If TOCampId = fclsMain.arrStatIls(k).CampId Then
                            intTOIls = k
                            Exit For
                        End If
                    Next k

                    If intTOIls <> -1 Then
                        ' The trailing "*" shows that the channel belongs to a neighbouring
                        ' station rather than to this airport.
                        lblTCN_Val.Text = fclsMain.arrStatIls(intTOIls).TCN_Channel & _
                        " " & fclsMain.arrStatIls(intTOIls).TCN_Band & "*"
                        lblTCN_RNG_Val.Text = fclsMain.arrStatIls(intTOIls).TCN_Range
                    End If
                End If

            Else
                lblTCN_Val.Text = fclsMain.arrStatIls(intStatIlsRow).TCN_Channel & " " & fclsMain.arrStatIls(intStatIlsRow).TCN_Band
                lblTCN_RNG_Val.Text = fclsMain.arrStatIls(intStatIlsRow).TCN_Range
            End If

        End If

        Dim AptCenterX As Single
        Dim AptCenterY As Single

        ' The centre is chosen in this order: the objective's simulation position when MinorPart
        ' is at least 35, Build at least 20434 and the objective file version at least 103; for
        ' older data, the objective x and y plus 0.5, scaled by P.KM_TO_FT; with no objective row,
        ' the airport record's x and y.
        If ObjRow <> -1 Then

            If fclsMain.MinorPart >= 35 And fclsMain.Build >= 20434 And fclsMain.intObjFileVer >= 103 Then
                AptCenterX = fclsMain.ObjectiveTable(ObjRow).simPostion.x
                AptCenterY = fclsMain.ObjectiveTable(ObjRow).simPostion.y
            Else
                AptCenterX = (fclsMain.ObjectiveTable(ObjRow).x + 0.5F) * P.KM_TO_FT
                AptCenterY = (fclsMain.ObjectiveTable(ObjRow).y + 0.5F) * P.KM_TO_FT
            End If

        Else

            AptCenterX = fclsMain.AirportTable(AptRow).x
            AptCenterY = fclsMain.AirportTable(AptRow).y

        End If

        Dim pAptCenter As PointF

        pAptCenter.X = AptCenterX
        pAptCenter.Y = AptCenterY

        ' The centre replaces the stored position when either axis differs by more than 10. For
        ' example, a stored x of 1000 against a centre of 1012 differs by 12, so the centre is
        ' shown in the edit colour.
        If Math.Abs(AptCenterX - AptNorth) > 10 Or Math.Abs(AptCenterY - AptEast) > 10 Then
            strN_East = objC.FeetToCoordsBoth(AptCenterY, AptCenterX)
            lblLAT_Val.ForeColor = AptEditColor
            lblLON_Val.ForeColor = AptEditColor
        Else
            strN_East = objC.FeetToCoordsBoth(AptEast, AptNorth)
            lblLAT_Val.ForeColor = AptNormalColor
            lblLON_Val.ForeColor = AptNormalColor
        End If

        lblLAT_Val.Text = "N   " + objC.GetNorthDeg(strN_East)
        lblLON_Val.Text = "E " + objC.GetEastDeg(strN_East)

        'Magnetic Variation
        Dim MagVarDeg As Single
        Dim MagVarStr As String

        ' MagVarDeg is only assigned in this branch. The runway blocks subtract it only under the
        ' same flag, so it is never read unset.
        If fclsMain.blnGotMagVar = True Then

            MagVarDeg = fclsMain.GetMagVar(pAptCenter)

            ' Negative variation is shown as West. For example, -3.456 rounds to -3.46, and its
            ' absolute value is shown as "3.46 W".
            If MagVarDeg < 0 Then
                MagVarStr = "W" 'NegativeMagVar
            Else
                MagVarStr = "E"
            End If

            lblMagVar.Text = Format(Math.Abs(Math.Round(MagVarDeg, 2)), "#0.00") & " " & MagVarStr
            lblVar.Visible = True
            lblMagVar.Visible = True

        Else

            ' Without magnetic variation data, the caption and the value are both hidden, not left
            ' blank.
            lblVar.Visible = False
            lblMagVar.Visible = False

        End If

        ' A runway number of "0" marks an unused slot, and only the number and course labels are
        ' cleared. The ILS, threshold and distance labels below are still filled from the same
        ' slot.
        If L.FixName(New String(fclsMain.AirportTable(AptRow).runway(0).nr)) = "0" Then
            lblRWY_Val_1.Text = ""
            lblCRS_Val_1.Text = ""
        Else

            lblRWY_Val_1.Text = New String(fclsMain.AirportTable(AptRow).runway(0).nr)

            ' The base course is the stored course plus GetAbRotation for the airbase's campaign
            ' ID, which is the value GetRwyCrs falls back on.
            RWYcrsInDb = fclsMain.AirportTable(AptRow).runway(0).coarse + GetAbRotation(fclsMain.AirportTable(AptRow).campId)

            ' GetRwyCrs returns -1 when it has no course of its own for this objective and index.
            ' Slots 0 and 1 both ask for index 0, and slots 2 and 3 ask for index 1.
            Dim RwyIndex As Integer = 0
            RWYcrs = GetRwyCrs(ObjRow, RwyIndex, RWYcrsInDb)

            If RWYcrs <> -1 Then
                strRWYcrs = RWYcrs
                lblCRS_Val_1.ForeColor = AptEditColor
            Else
                strRWYcrs = RWYcrsInDb
                lblCRS_Val_1.ForeColor = AptNormalColor
            End If

            If fclsMain.blnGotMagVar = True Then
                ' Subtracting the variation turns the course magnetic. For example, a course of 5
                ' with a variation of 7.5 gives -2.5, which WrapCourse turns into 358, shown as
                ' "358º M". Without the flag the "M" suffix is left off.
                strRWYcrs -= MagVarDeg

                strRWYcrs = WrapCourse(strRWYcrs)
                lblCRS_Val_1.Text = Format(strRWYcrs, "000") + "º M"
            Else
                strRWYcrs = WrapCourse(strRWYcrs)
                lblCRS_Val_1.Text = Format(strRWYcrs, "000") + "º"
            End If

        End If

        If fclsMain.AirportTable(AptRow).runway(0).ilsFreq = 0 Then
            lblILS_Val_1.Text = ""
        Else
            ' Dividing by 100 with two decimals turns 10950 into "109.50". Zero blanks the label.
            lblILS_Val_1.Text = Format(fclsMain.AirportTable(AptRow).runway(0).ilsFreq / 100, "#.00")
        End If

        ' The stored threshold is used only when thresholdX is non-zero and ThresholdInDb is set.
        ' Otherwise GetThreshold's string goes straight to GetNorthDeg and GetEastDeg with no "0"
        ' check, unlike the centre lookup.
        If fclsMain.AirportTable(AptRow).runway(0).thresholdX <> 0 And fclsMain.AirportTable(AptRow).runway(0).ThresholdInDb = True Then
            strN_East = objC.FeetToCoordsBoth(fclsMain.AirportTable(AptRow).runway(0).thresholdY, fclsMain.AirportTable(AptRow).runway(0).thresholdX)
            lblN_CoordsRwy1.Text = "N   " + objC.GetNorthDeg(strN_East)
            lblE_CoordsRwy1.Text = "E " + objC.GetEastDeg(strN_East)
            lblN_CoordsRwy1.ForeColor = AptNormalColor
            lblE_CoordsRwy1.ForeColor = AptNormalColor
        Else
            strN_East = GetThreshold(AptRow, AptID, 0)
            lblN_CoordsRwy1.Text = "N " + objC.GetNorthDeg(strN_East)
            lblE_CoordsRwy1.Text = "E " + objC.GetEastDeg(strN_East)
            lblN_CoordsRwy1.ForeColor = AptEditColor
            lblE_CoordsRwy1.ForeColor = AptEditColor
        End If

        If fclsMain.AirportTable(AptRow).runway(0).toda = 0 Then
            lblTodaRwy1.Text = "TODA: N/A"
        Else
            ' TODA, LDA and width are each divided by P.FEET_PER_METER and rounded to a whole
            ' number. A zero value shows "N/A" instead.
            lblTodaRwy1.Text = "TODA: " & Math.Round(fclsMain.AirportTable(AptRow).runway(0).toda / P.FEET_PER_METER, 0)
        End If

        If fclsMain.AirportTable(AptRow).runway(0).lda = 0 Then
            lblLdaRwy1.Text = "LDA: N/A"
        Else
            lblLdaRwy1.Text = "LDA: " & Math.Round(fclsMain.AirportTable(AptRow).runway(0).lda / P.FEET_PER_METER, 0)
        End If

        If fclsMain.AirportTable(AptRow).runway(0).width = 0 Then
            lblWidthRwy1.Text = "width: N/A"
        Else
            lblWidthRwy1.Text = "width: " & Math.Round(fclsMain.AirportTable(AptRow).runway(0).width / P.FEET_PER_METER, 0)
        End If

        ' The runway centre follows the same stored-or-computed pattern. When GetRwyCenter returns
        ' "0", the labels fall back to bare "N" and "E" and keep their previous colour.
        If fclsMain.AirportTable(AptRow).runway(0).centerX <> 0 And fclsMain.AirportTable(AptRow).runway(0).CenterInDb = True Then
            strN_East = objC.FeetToCoordsBoth(fclsMain.AirportTable(AptRow).runway(0).centerY, fclsMain.AirportTable(AptRow).runway(0).centerX)
            lblCntNorthRwy1.Text = "N " + objC.GetNorthDeg(strN_East)
            lblCntEastRwy1.Text = "E " + objC.GetEastDeg(strN_East)
            lblCntNorthRwy1.ForeColor = AptNormalColor
            lblCntEastRwy1.ForeColor = AptNormalColor
        Else
            strN_East = GetRwyCenter(AptRow, AptID, 0)
            If strN_East <> "0" Then
                lblCntNorthRwy1.Text = "N " + objC.GetNorthDeg(strN_East)
                lblCntEastRwy1.Text = "E " + objC.GetEastDeg(strN_East)
                lblCntNorthRwy1.ForeColor = AptEditColor
                lblCntEastRwy1.ForeColor = AptEditColor
            Else
                lblCntNorthRwy1.Text = "N"
                lblCntEastRwy1.Text = "E"
            End If
        End If

        '---------------------------

        If L.FixName(New String(fclsMain.AirportTable(AptRow).runway(1).nr)) = "0" Then
            lblRWY_Val_2.Text = ""
            lblCRS_Val_2.Text = ""
        Else

            ' Slot 1 repeats the slot 0 steps but has no centre labels.
            lblRWY_Val_2.Text = New String(fclsMain.AirportTable(AptRow).runway(1).nr)

            RWYcrsInDb = fclsMain.AirportTable(AptRow).runway(1).coarse + GetAbRotation(fclsMain.AirportTable(AptRow).campId)

            ' Slot 1 passes index 0, the same index as slot 0.
            Dim RwyIndex As Integer = 0
            RWYcrs = GetRwyCrs(ObjRow, RwyIndex, RWYcrsInDb)

            If RWYcrs <> -1 Then
                strRWYcrs = RWYcrs
                lblCRS_Val_2.ForeColor = AptEditColor
            Else
                strRWYcrs = RWYcrsInDb
                lblCRS_Val_2.ForeColor = AptNormalColor
            End If

            If fclsMain.blnGotMagVar = True Then
                strRWYcrs -= MagVarDeg

                strRWYcrs = WrapCourse(strRWYcrs)
                lblCRS_Val_2.Text = Format(strRWYcrs, "000") + "º M"
            Else
                strRWYcrs = WrapCourse(strRWYcrs)
                lblCRS_Val_2.Text = Format(strRWYcrs, "000") + "º"
            End If

        End If

        If fclsMain.AirportTable(AptRow).runway(1).ilsFreq = 0 Then
            lblILS_Val_2.Text = ""
        Else
            lblILS_Val_2.Text = Format(fclsMain.AirportTable(AptRow).runway(1).ilsFreq / 100, "#.00")
        End If

        ' Stored or computed threshold for slot 1, using the same rule as slot 0.
        If fclsMain.AirportTable(AptRow).runway(1).thresholdX <> 0 And fclsMain.AirportTable(AptRow).runway(1).ThresholdInDb = True Then
            strN_East = objC.FeetToCoordsBoth(fclsMain.AirportTable(AptRow).runway(1).thresholdY, fclsMain.AirportTable(AptRow).runway(1).thresholdX)
            lblN_CoordsRwy2.Text = "N   " + objC.GetNorthDeg(strN_East)
            lblE_CoordsRwy2.Text = "E " + objC.GetEastDeg(strN_East)
            lblN_CoordsRwy2.ForeColor = AptNormalColor
            lblE_CoordsRwy2.ForeColor = AptNormalColor
        Else
            strN_East = GetThreshold(AptRow, AptID, 1)
            lblN_CoordsRwy2.Text = "N " + objC.GetNorthDeg(strN_East)
            lblE_CoordsRwy2.Text = "E " + objC.GetEastDeg(strN_East)
            lblN_CoordsRwy2.ForeColor = AptEditColor
            lblE_CoordsRwy2.ForeColor = AptEditColor
        End If


        If fclsMain.AirportTable(AptRow).runway(1).toda = 0 Then
            lblTodaRwy2.Text = "TODA: N/A"
        Else
            lblTodaRwy2.Text = "TODA: " & Math.Round(fclsMain.AirportTable(AptRow).runway(1).toda / P.FEET_PER_METER, 0)
        End If

        If fclsMain.AirportTable(AptRow).runway(1).lda = 0 Then
            lblLdaRwy2.Text = "LDA: N/A"
        Else
            lblLdaRwy2.Text = "LDA: " & Math.Round(fclsMain.AirportTable(AptRow).runway(1).lda / P.FEET_PER_METER, 0)
        End If

        If fclsMain.AirportTable(AptRow).runway(1).width = 0 Then
            lblWidthRwy2.Text = "width: N/A"
        Else
            lblWidthRwy2.Text = "width: " & Math.Round(fclsMain.AirportTable(AptRow).runway(1).width / P.FEET_PER_METER, 0)
        End If


        '------------------------
        If L.FixName(New String(fclsMain.AirportTable(AptRow).runway(2).nr)) = "0" Then
            lblRWY_Val_3.Text = ""
            lblCRS_Val_3.Text = ""
        Else

            ' Slot 2 repeats the same steps; its centre goes to the second pair of centre labels.
            lblRWY_Val_3.Text = New String(fclsMain.AirportTable(AptRow).runway(2).nr)

            RWYcrsInDb = fclsMain.AirportTable(AptRow).runway(2).coarse + GetAbRotation(fclsMain.AirportTable(AptRow).campId)

            ' Slots 2 and 3 both pass index 1 to GetRwyCrs.
            Dim RwyIndex As Integer = 1
            RWYcrs = GetRwyCrs(ObjRow, RwyIndex, RWYcrsInDb)

            If RWYcrs <> -1 Then
                strRWYcrs = RWYcrs
                lblCRS_Val_3.ForeColor = AptEditColor
            Else
                strRWYcrs = RWYcrsInDb
                lblCRS_Val_3.ForeColor = AptNormalColor
            End If

            If fclsMain.blnGotMagVar = True Then
                strRWYcrs -= MagVarDeg
                strRWYcrs = WrapCourse(strRWYcrs)
                lblCRS_Val_3.Text = Format(strRWYcrs, "000") + "º M"
            Else
                strRWYcrs = WrapCourse(strRWYcrs)
                lblCRS_Val_3.Text = Format(strRWYcrs, "000") + "º"
            End If

        End If

        If fclsMain.AirportTable(AptRow).runway(2).ilsFreq = 0 Then
            lblILS_Val_3.Text = ""
        Else
            lblILS_Val_3.Text = Format(fclsMain.AirportTable(AptRow).runway(2).ilsFreq / 100, "#.00")
        End If

        If fclsMain.AirportTable(AptRow).runway(2).thresholdX <> 0 And fclsMain.AirportTable(AptRow).runway(2).ThresholdInDb = True Then
            strN_East = objC.FeetToCoordsBoth(fclsMain.AirportTable(AptRow).runway(2).thresholdY, fclsMain.AirportTable(AptRow).runway(2).thresholdX)
            lblN_CoordsRwy3.Text = "N   " + objC.GetNorthDeg(strN_East)
            lblE_CoordsRwy3.Text = "E " + objC.GetEastDeg(strN_East)
            lblN_CoordsRwy3.ForeColor = AptNormalColor
            lblE_CoordsRwy3.ForeColor = AptNormalColor
        Else
            strN_East = GetThreshold(AptRow, AptID, 2)
            lblN_CoordsRwy3.Text = "N " + objC.GetNorthDeg(strN_East)
            lblE_CoordsRwy3.Text = "E " + objC.GetEastDeg(strN_East)
            lblN_CoordsRwy3.ForeColor = AptEditColor
            lblE_CoordsRwy3.ForeColor = AptEditColor
        End If

        If fclsMain.AirportTable(AptRow).runway(2).toda = 0 Then
            lblTodaRwy3.Text = "TODA: N/A"
        Else
            lblTodaRwy3.Text = "TODA: " & Math.Round(fclsMain.AirportTable(AptRow).runway(2).toda / P.FEET_PER_METER, 0)
        End If

        If fclsMain.AirportTable(AptRow).runway(2).lda = 0 Then
            lblLdaRwy3.Text = "LDA: N/A"
        Else
            lblLdaRwy3.Text = "LDA: " & Math.Round(fclsMain.AirportTable(AptRow).runway(2).lda / P.FEET_PER_METER, 0)
        End If

        If fclsMain.AirportTable(AptRow).runway(2).width = 0 Then
            lblWidthRwy3.Text = "width: N/A"
        Else
            lblWidthRwy3.Text = "width: " & Math.Round(fclsMain.AirportTable(AptRow).runway(2).width / P.FEET_PER_METER, 0)
        End If

        ' Only slots 0 and 2 have centre labels on this panel; slot 2 writes to lblCntNorthRwy2
        ' and lblCntEastRwy2.
        If fclsMain.AirportTable(AptRow).runway(2).centerX <> 0 And fclsMain.AirportTable(AptRow).runway(2).CenterInDb = True Then
            strN_East = objC.FeetToCoordsBoth(fclsMain.AirportTable(AptRow).runway(2).centerY, fclsMain.AirportTable(AptRow).runway(2).centerX)
            lblCntNorthRwy2.Text = "N   " + objC.GetNorthDeg(strN_East)
            lblCntEastRwy2.Text = "E " + objC.GetEastDeg(strN_East)
            lblCntNorthRwy2.ForeColor = AptNormalColor
            lblCntEastRwy2.ForeColor = AptNormalColor
        Else
            strN_East = GetRwyCenter(AptRow, AptID, 2)
            If strN_East <> "0" Then
                lblCntNorthRwy2.Text = "N " + objC.GetNorthDeg(strN_East)
                lblCntEastRwy2.Text = "E " + objC.GetEastDeg(strN_East)
                lblCntNorthRwy2.ForeColor = AptEditColor
                lblCntEastRwy2.ForeColor = AptEditColor
            Else
                lblCntNorthRwy2.Text = "N"
                lblCntEastRwy2.Text = "E"
            End If
        End If

        '---------------------------

        If L.FixName(New String(fclsMain.AirportTable(AptRow).runway(3).nr)) = "0" Then
            lblRWY_Val_4.Text = ""
            lblCRS_Val_4.Text = ""
        Else

            ' Slot 3 repeats the slot 1 steps, again without centre labels.
            lblRWY_Val_4.Text = New String(fclsMain.AirportTable(AptRow).runway(3).nr)

            RWYcrsInDb = fclsMain.AirportTable(AptRow).runway(3).coarse + GetAbRotation(fclsMain.AirportTable(AptRow).campId)

            ' Slot 3 passes index 1, the same index as slot 2.
            Dim RwyIndex As Integer = 1
            RWYcrs = GetRwyCrs(ObjRow, RwyIndex, RWYcrsInDb)

            If RWYcrs <> -1 Then
                strRWYcrs = RWYcrs
                lblCRS_Val_4.ForeColor = AptEditColor
            Else
                strRWYcrs = RWYcrsInDb
                lblCRS_Val_4.ForeColor = AptNormalColor
            End If

            If fclsMain.blnGotMagVar = True Then
                strRWYcrs -= MagVarDeg

                strRWYcrs = WrapCourse(strRWYcrs)
                lblCRS_Val_4.Text = Format(strRWYcrs, "000") + "º M"
            Else
                strRWYcrs = WrapCourse(strRWYcrs)
                lblCRS_Val_4.Text = Format(strRWYcrs, "000") + "º"
            End If

        End If

        If fclsMain.AirportTable(AptRow).runway(3).ilsFreq = 0 Then
            lblILS_Val_4.Text = ""
        Else
            lblILS_Val_4.Text = Format(fclsMain.AirportTable(AptRow).runway(3).ilsFreq / 100, "#.00")
        End If


        ' Stored or computed threshold for slot 3.
        If fclsMain.AirportTable(AptRow).runway(3).thresholdX <> 0 And fclsMain.AirportTable(AptRow).runway(3).ThresholdInDb = True Then
            strN_East = objC.FeetToCoordsBoth(fclsMain.AirportTable(AptRow).runway(3).thresholdY, fclsMain.AirportTable(AptRow).runway(3).thresholdX)
            lblN_CoordsRwy4.Text = "N   " + objC.GetNorthDeg(strN_East)
            lblE_CoordsRwy4.Text = "E " + objC.GetEastDeg(strN_East)
            lblN_CoordsRwy4.ForeColor = AptNormalColor
            lblE_CoordsRwy4.ForeColor = AptNormalColor
        Else
            strN_East = GetThreshold(AptRow, AptID, 3)
            lblN_CoordsRwy4.Text = "N " + objC.GetNorthDeg(strN_East)
            lblE_CoordsRwy4.Text = "E " + objC.GetEastDeg(strN_East)
            lblN_CoordsRwy4.ForeColor = AptEditColor
            lblE_CoordsRwy4.ForeColor = AptEditColor
        End If

        If fclsMain.AirportTable(AptRow).runway(3).toda = 0 Then
            lblTodaRwy4.Text = "TODA: N/A"
        Else
            lblTodaRwy4.Text = "TODA: " & Math.Round(fclsMain.AirportTable(AptRow).runway(3).toda / P.FEET_PER_METER, 0)
        End If

        If fclsMain.AirportTable(AptRow).runway(3).lda = 0 Then
            lblLdaRwy4.Text = "LDA: N/A"
        Else
            lblLdaRwy4.Text = "LDA: " & Math.Round(fclsMain.AirportTable(AptRow).runway(3).lda / P.FEET_PER_METER, 0)
        End If

        If fclsMain.AirportTable(AptRow).runway(3).width = 0 Then
            lblWidthRwy4.Text = "width: N/A"
        Else
            lblWidthRwy4.Text = "width: " & Math.Round(fclsMain.AirportTable(AptRow).runway(3).width / P.FEET_PER_METER, 0)
        End If

        ' intCountryRow is published on fclsMain. The chart directory is then built from the
        ' country name and the airport label set above, in the form \Charts\country\airport\.
        fclsMain.intCountryRow = fclsMain.GetCountryRow(fclsMain.AirportTable(AptRow).countryId)
        CountryName = fclsMain.GetCountryName(fclsMain.intCountryRow)
        fclsMain.strChartDir = "\Charts\" & CountryName & "\" & lblAPT_VAL.Text & "\"


        Dim AptFound As Boolean = False

        ' The button starts disabled and is enabled only when no PPT entry's Code equals the IATA
        ' label. The loop does not stop at a match, and an empty PPT array leaves the button
        ' enabled.
        btnCreatePPT.Enabled = False

        For k As Integer = 0 To fclsMain.PPT.Length - 1

            If fclsMain.PPT(k).Code = lblIata_Val.Text Then
                AptFound = True
            End If

        Next k

        If AptFound = False Then btnCreatePPT.Enabled = True


        ' lblDbInfo is recoloured on every successful load, whatever data was found.
        lblDbInfo.ForeColor = Color.LightSteelBlue

        ' Both checks run only after every label and shared field above has been set.
        CheckAptLabel()
        CheckAptElv(AptID)

    End Sub

    ''' <summary>
    ''' Rounds a course to whole degrees and wraps it into 0 to 359, as magnetic variation can take it
    ''' below 0 or past 359.
    ''' </summary>
    Private Function WrapCourse(ByVal Course As Double) As Double
        ' Math.Round rounds halves to even, so 2.5 becomes 2. VB's Mod keeps the sign, so -2 Mod
        ' 360 is -2; adding 360 gives 358, and the final Mod leaves 358. A course of 359.6 rounds
        ' to 360 and wraps to 0.
        Return ((Math.Round(Course, 0) Mod 360) + 360) Mod 360
    End Function

#End Region

End Class
