' Fills the data card's boxes and labels from the campaign tables held on fclsMain and from
' cntPerformance. The primary and secondary target fillers share one routine: they locate a
' building feature of an objective, place it in world feet, and show its coordinates, terrain
' height and feature name. FillOrdnance calls SetFuel and Weights on cntPerformance before copying
' its labels. FillFuel then right-pads the takeoff and block fuel figures, and FillEws copies six
' EWS strings.
Partial Public Class cntDataCard
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' The objective name is written before any lookup, so it stays on screen even when the method
    ''' exits early and leaves the coordinate and DMPI boxes unchanged.
    ''' </summary>
    Public Sub FillPriTarget(ByVal LinkedToStpt As Boolean, ByVal objNr As Integer, ByVal TargetBuilding As Integer)
        Dim ObjectiveID As BMSUtils.F4Structs.VU_ID = fclsMain.ObjectiveTable(objNr).id
        Dim strObjName As String = fclsMain.GetObjTName(fclsMain.ObjectiveTable(objNr).id)

        txtTGT_Pri.Text = strObjName
        Dim objCt As Integer
        Dim i As Integer
        Dim objDataIndex As Integer = -1
        Dim ObjName As String
        Dim intBldngLat As String
        Dim intBldngLong As String
        Dim AlternatePrimary As Integer = -1

        ' When GetObjCt returns a negative count there is no class entry to read, so the method
        ' stops.
        If ObjectiveID.num_ > -1 Then
            objCt = fclsMain.GetObjCt(ObjectiveID)
            If objCt > -1 Then
                AlternatePrimary = fclsMain.GetObjNr(ObjectiveID)
                objDataIndex = fclsMain.classTableEntries(objCt).dataType
            Else
                Exit Sub
            End If
        End If

        ' The feature row is the objective type's first feature plus TargetBuilding, so
        ' TargetBuilding is a zero-based offset. For example, FirstFeature 120 with TargetBuilding
        ' 3 selects row 123.
        i = fclsMain.ObjectDataEntries(objDataIndex).FirstFeature + TargetBuilding

        Dim BldngID As Integer
        Dim BldngClass As Integer
        Dim intHeight As Integer
        Dim intREAL_X As Single
        Dim intREAL_Y As Single
        Dim intBldngX As Single
        Dim intBldngY As Single
        Dim strBldngLatLong As String

        ' All three version checks must hold to use simPostion as is. Otherwise the grid x/y is
        ' moved to the cell centre by adding 0.5 and scaled by KM_TO_FT, so x = 10 becomes 10.5 *
        ' KM_TO_FT.
        If (fclsMain.MinorPart >= 35) And (fclsMain.Build >= 20434) And (fclsMain.intObjFileVer >= 103) Then
            intREAL_X = fclsMain.ObjectiveTable(AlternatePrimary).simPostion.x
            intREAL_Y = fclsMain.ObjectiveTable(AlternatePrimary).simPostion.y
        Else
            intREAL_X = (fclsMain.ObjectiveTable(AlternatePrimary).x + 0.5F) * P.KM_TO_FT
            intREAL_Y = (fclsMain.ObjectiveTable(AlternatePrimary).y + 0.5F) * P.KM_TO_FT
        End If
        ' Adding the feature's offset to the objective position gives the building's own position
        ' in the same feet units.
        intBldngX = intREAL_X + fclsMain.FeatureEntryDataTable(i).Offset.x
        intBldngY = intREAL_Y + fclsMain.FeatureEntryDataTable(i).Offset.y
        ' Y is passed before X here and in FeetToCoordsBoth, so keep that order if either call
        ' changes.
        intHeight = fclsMain.GetTerrainHeight(intBldngY, intBldngX)

        strBldngLatLong = objC.FeetToCoordsBoth(intBldngY, intBldngX)
        intBldngLat = objC.GetNorthDeg(strBldngLatLong)
        intBldngLong = objC.GetEastDeg(strBldngLatLong)

        ' Produces text such as "N<lat> / E<long> - <height>'", with the height in feet.
        txtLatLong_Pri.Text = "N" & intBldngLat & " / E" & intBldngLong & " - " & intHeight & "'"

        ' The feature entry's Index selects a class table row, and that row's dataType indexes
        ' FeatureDataEntries for the building name.
        BldngID = fclsMain.FeatureEntryDataTable(i).Index
        BldngClass = fclsMain.classTableEntries(BldngID).dataType
        ObjName = L.FixName(CStr(fclsMain.FeatureDataEntries(BldngClass).Name))
        txtDMPI_Pri.Text = ObjName
    End Sub

    ''' <summary>
    ''' Same steps as FillPriTarget, but writes to the secondary boxes, so any change to one must be
    ''' mirrored in the other.
    ''' </summary>
    Public Sub FillSecTarget(ByVal LinkedToStpt As Boolean, ByVal objNr As Integer, ByVal TargetBuilding As Integer)
        Dim ObjectiveID As BMSUtils.F4Structs.VU_ID = fclsMain.ObjectiveTable(objNr).id
        Dim strObjName As String = fclsMain.GetObjTName(fclsMain.ObjectiveTable(objNr).id)

        txtTGT_Sec.Text = strObjName
        Dim objCt As Integer
        Dim i As Integer
        Dim objDataIndex As Integer = -1
        Dim ObjName As String
        Dim intBldngLat As String
        Dim intBldngLong As String
        Dim AlternatePrimary As Integer = -1

        If ObjectiveID.num_ > -1 Then
            objCt = fclsMain.GetObjCt(ObjectiveID)
            If objCt > -1 Then
                AlternatePrimary = fclsMain.GetObjNr(ObjectiveID)
                objDataIndex = fclsMain.classTableEntries(objCt).dataType
            Else
                Exit Sub
            End If
        End If

        i = fclsMain.ObjectDataEntries(objDataIndex).FirstFeature + TargetBuilding

        Dim BldngID As Integer
        Dim BldngClass As Integer
        Dim intHeight As Integer
        Dim intREAL_X As Single
        Dim intREAL_Y As Single
        Dim intBldngX As Single
        Dim intBldngY As Single
        Dim strBldngLatLong As String

        If (fclsMain.MinorPart >= 35) And (fclsMain.Build >= 20434) And (fclsMain.intObjFileVer >= 103) Then
            intREAL_X = fclsMain.ObjectiveTable(AlternatePrimary).simPostion.x
            intREAL_Y = fclsMain.ObjectiveTable(AlternatePrimary).simPostion.y
        Else
            intREAL_X = (fclsMain.ObjectiveTable(AlternatePrimary).x + 0.5F) * P.KM_TO_FT
            intREAL_Y = (fclsMain.ObjectiveTable(AlternatePrimary).y + 0.5F) * P.KM_TO_FT
        End If
        intBldngX = intREAL_X + fclsMain.FeatureEntryDataTable(i).Offset.x
        intBldngY = intREAL_Y + fclsMain.FeatureEntryDataTable(i).Offset.y
        intHeight = fclsMain.GetTerrainHeight(intBldngY, intBldngX)

        strBldngLatLong = objC.FeetToCoordsBoth(intBldngY, intBldngX)
        intBldngLat = objC.GetNorthDeg(strBldngLatLong)
        intBldngLong = objC.GetEastDeg(strBldngLatLong)

        txtLatLong_Sec.Text = "N" & intBldngLat & " / E" & intBldngLong & " - " & intHeight & "'"

        BldngID = fclsMain.FeatureEntryDataTable(i).Index
        BldngClass = fclsMain.classTableEntries(BldngID).dataType
        ObjName = L.FixName(CStr(fclsMain.FeatureDataEntries(BldngClass).Name))
        txtDMPI_Sec.Text = ObjName
    End Sub

    Public Sub FillOrdnance()
        ' Rows 2, 3, 5 and 6 of column 0 in strOrdnanceNr1 hold the AA, AG, ECM and tank texts.
        lblAA.Text = strOrdnanceNr1(2, 0)
        lblAG.Text = strOrdnanceNr1(3, 0)
        lblECM.Text = strOrdnanceNr1(5, 0)

        tltOrdnance.SetToolTip(lblAA, strOrdnanceNr1(2, 0))
        tltOrdnance.SetToolTip(lblAG, strOrdnanceNr1(3, 0))

        lblTanks.Text = strOrdnanceNr1(6, 0)
        ' SetFuel and Weights must run first so the gross weight, drag, rotation and fuel labels
        ' read below are current.
        fclsMain.cntPerformance.SetFuel()
        fclsMain.cntPerformance.Weights()
        lblGrossWgt.Text = fclsMain.cntPerformance.lblGross_Val.Text
        lblDrag.Text = fclsMain.cntPerformance.lblDrag_Val.Text
        lblRotation.Text = fclsMain.cntPerformance.lblRotate_Val.Text

        lblTOFuel.Text = fclsMain.cntPerformance.lblFuel_val.Text
        ' Internal fuel starts as a copy of takeoff fuel; FillFuel sets both labels from
        ' cntPerformance's own values.
        lblIntFuel.Text = lblTOFuel.Text
    End Sub

    Public Sub FillFuel()
        Dim blnFlying As Boolean = False

        ' The flight counts as airborne only when campaign time is past the first waypoint's
        ' departure and its current waypoint is beyond 0. Any exception, such as a failed cast,
        ' leaves it counted as not flying.
        Try
            If fclsMain.CampaignTable(0).CurrentTime > CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).waypoints(0).Depart And CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).current_wp > 0 Then
                blnFlying = True
            End If
        Catch ex As Exception
        End Try

        If blnFlying Then
            lblTOFuel.Text = "----"
        Else
            ' Leading spaces right-align the value: three spaces below 1000, two below 10000, one
            ' below 100000, none above. For example, 4500 becomes "  4500", and negative values
            ' take the first branch.
            If fclsMain.cntPerformance.intTakeoffFuel < 1000 Then
                lblTOFuel.Text = "   " & fclsMain.cntPerformance.intTakeoffFuel
            ElseIf fclsMain.cntPerformance.intTakeoffFuel > 999 And fclsMain.cntPerformance.intTakeoffFuel < 10000 Then
                lblTOFuel.Text = "  " & fclsMain.cntPerformance.intTakeoffFuel
            ElseIf fclsMain.cntPerformance.intTakeoffFuel > 9999 And fclsMain.cntPerformance.intTakeoffFuel < 100000 Then
                lblTOFuel.Text = " " & fclsMain.cntPerformance.intTakeoffFuel
            Else
                lblTOFuel.Text = fclsMain.cntPerformance.intTakeoffFuel
            End If
        End If

        ' Block fuel uses the same padding and is shown even while flying.
        If fclsMain.cntPerformance.intBlockFuel < 1000 Then
            lblIntFuel.Text = "   " & fclsMain.cntPerformance.intBlockFuel
        ElseIf fclsMain.cntPerformance.intBlockFuel > 999 And fclsMain.cntPerformance.intBlockFuel < 10000 Then
            lblIntFuel.Text = "  " & fclsMain.cntPerformance.intBlockFuel
        ElseIf fclsMain.cntPerformance.intBlockFuel > 9999 And fclsMain.cntPerformance.intBlockFuel < 100000 Then
            lblIntFuel.Text = " " & fclsMain.cntPerformance.intBlockFuel
        Else
            lblIntFuel.Text = fclsMain.cntPerformance.intBlockFuel
        End If
    End Sub

    Public Sub FillEws()
        ' Copies the six EWS strings into their boxes in order.
        txtEws1.Text = strEws1
        txtEws2.Text = strEws2
        txtEws3.Text = strEws3
        txtEws4.Text = strEws4
        txtEws5.Text = strEws5
        txtEws6.Text = strEws6
    End Sub
End Class
