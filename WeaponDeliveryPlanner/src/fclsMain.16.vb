' Builds a table of surface-to-air sites from the loaded campaign, one row per battalion whose
' class type passes a filter. For each battalion it resolves unit and vehicle data through
' classTableEntries. It then looks for a nearby objective whose point data gives an exact site
' position, falling back to the battalion's grid-cell centre. Each row records position, range,
' code, owner and flags for active, radar alive, moving and spotted. Spotted is decided by JSTAR
' range, the battalion's spotted field, or its spot time against ReconLossTime for its move type.
' It needs a loaded mission and a nonzero BattalionNR, and it sets blnGotIntel and enables
' btnAutoPPT once the table is rebuilt.
Imports System.Runtime.InteropServices
Imports dbwdp
Imports WeaponDeliveryPlanner.Tools
Imports NETGeographicLib
Imports System.Math

Partial Public Class fclsMain
    Inherits Form

#Region "  F4 specific "

#Region "  Variables "

#End Region

#Region "  Menu items, events and methods "

    ''' <summary>
    ''' Rebuilds tblSamIntel from scratch on each call, showing a progress dialog while it walks
    ''' BattalionTable.
    ''' </summary>
    Private Sub SamIntel()

        Dim vectorObj As F4Utils.CampLib.Dvector3
        Dim classId, dataId As Integer
        Dim vuClasId, vuDataId As Integer
        Dim moveType, sclassType As Integer
        Dim name As String
        Dim samType As String = ""
        Dim j, k As Integer
        Dim Resp As String
        Dim templeate As String
        Dim samPos As PointF

        ' Without a mission it clears blnGotIntel and returns before the cursor or dialog are
        ' touched, so nothing needs restoring.
        If blnMissionLoaded = False Then
            blnGotIntel = False
            Exit Sub
        End If

        ' With no battalions it returns early and leaves blnGotIntel and tblSamIntel as they were.
        If BattalionNR = 0 Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        ' ReconLossTime is indexed by the unit's moveType in the spot check below, so entries 0 to
        ' 7 cover the move types it can hold; type 0 gets an hour and the others multiples of a
        ' minute.
        ReconLossTime(0) = L.CampaignHours
        ReconLossTime(1) = 20 * L.CampaignMinutes
        ReconLossTime(2) = 10 * L.CampaignMinutes
        ReconLossTime(3) = 10 * L.CampaignMinutes
        ReconLossTime(4) = 1 * L.CampaignMinutes
        ReconLossTime(5) = 1 * L.CampaignMinutes
        ReconLossTime(6) = 10 * L.CampaignMinutes
        ReconLossTime(7) = 10 * L.CampaignMinutes

        Resp = TeFile

        ' Emptied here so rows from an earlier call never survive.
        Array.Resize(tblSamIntel, 0)

        ' Start by parsing the support areas to get the locations of their centers
        Dim db_idx As Integer
        Dim targetObjectiveId As Integer
        Dim ptrPtHdr As Integer
        Dim ptDataIdx As Integer
        Dim PtDataNum As Integer
        Dim ptDataVal As Integer

        Dim PPTFound As Boolean
        Dim cnt As Integer

        Dim BatRecord As Integer
        Dim t As Integer
        Dim ObjRecord As Integer

        Dim tObjectivePosition As PointF

        Dim fWaitDlg As New fclsWait

        fWaitDlg.pgbWait.Value = 0
        fWaitDlg.pgbWait.Maximum = 100

        fWaitDlg.StartPosition = FormStartPosition.Manual
        fWaitDlg.MainLoc = Me.Location
        fWaitDlg.MainWidth = Me.Width
        fWaitDlg.MainHeight = Me.Height

        fWaitDlg.Width = 700
        fWaitDlg.Height = 116
        fWaitDlg.Text = "Standby... Gathering intel"

        fWaitDlg.Show()

        For k = 0 To BattalionTable.Length - 1

            ' Percent done, e.g. k = 5 of 20 battalions gives 25.
            db_idx = CInt((k / CDbl(BattalionTable.Length)) * 100.0R)
            fWaitDlg.pgbWait.Value = db_idx

            'get the unit type and loc
            classId = CType(BattalionTable(k), BMSUtils.CampaignBase).entityType - 100
            ' entityType minus 100 indexes classTableEntries, whose dataType indexes
            ' UnitDataEntries.
            dataId = CInt(classTableEntries(classId).dataType)
            name = L.FixName(New String(UnitDataEntries(dataId).Name))
            moveType = CInt(UnitDataEntries(dataId).MoveType)
            ' The first vehicle gives the default template name; the vehicle scan further down may
            ' replace it.
            vuClasId = CType(UnitDataEntries(dataId).VehicleType(0), Integer)
            vuDataId = classTableEntries(vuClasId).dataType
            samType = L.FixName(New String(VehicleDataEntries(vuDataId).Name))
            templeate = GetPptName(samType)
            ' Class type read here decides, at the Select Case below, whether the battalion gets a
            ' row.
            sclassType = classTableEntries(classId).vuClassData.classInfo_(3)

            PPTFound = False

            ' Adding 0.5 centres the position in its grid cell; samPos stays in campaign units for
            ' the distance test, while vectorObj is scaled to feet and is the position kept if no
            ' point data is found.
            samPos.X = CType(BattalionTable(k), BMSUtils.CampaignBase).x + 0.5F
            samPos.Y = CType(BattalionTable(k), BMSUtils.CampaignBase).y + 0.5F

            vectorObj.x = (CType(BattalionTable(k), BMSUtils.CampaignBase).x + 0.5F) * L.FEET_PER_KM
            vectorObj.y = (CType(BattalionTable(k), BMSUtils.CampaignBase).y + 0.5F) * L.FEET_PER_KM
            vectorObj.z = 0

            For j = 0 To ObjectiveTable.Length() - 1

                ' Only objectives closer than 3.0 to the battalion centre, as measured by
                ' GetObjDistToPoint, are searched for point data.
                If GetObjDistToPoint(CType(ObjectiveTable(j), BMSUtils.CampaignBase).id, samPos) < 3.0F Then

                    ObjRecord = CType(ObjectiveTable(j), BMSUtils.CampaignBase).entityType - 100
                    targetObjectiveId = -1
                    ' An out-of-range class index leaves targetObjectiveId at -1 so the objective
                    ' is skipped.
                    If ObjRecord >= 0 And ObjRecord < classTableEntries.Length Then targetObjectiveId = classTableEntries(ObjRecord).dataType

                    If targetObjectiveId <> -1 Then

                        ptDataIdx = ObjectDataEntries(targetObjectiveId).PtDataIndex
                        ' Hack to protect against Last entry in Pt Header table getting broke
                        PtDataNum = -1

                        ' Walks at most 11 header entries from PtDataIndex, stopping early when
                        ' nextHeader is 0 or a position is found.
                        For BatRecord = ptDataIdx To ptDataIdx + 10
                            If BatRecord < PtHeaderDataEntries.Length Then
                                PtDataNum = PtHeaderDataEntries(BatRecord).nextHeader
                                'search for a certain kind of data for certain object
                                If PtHeaderDataEntries(BatRecord).objID = targetObjectiveId And _
                                    PtHeaderDataEntries(BatRecord).type = 4 Then
                                    'the object we want has the data 
                                    ptrPtHdr = PtHeaderDataEntries(BatRecord).first
                                    ' first and count give the slice of PtDataEntriesExtended
                                    ' owned by this header.
                                    ptDataVal = PtHeaderDataEntries(BatRecord).count

                                    'loop thru entries until flag is found
                                    For t = ptrPtHdr To ptrPtHdr + ptDataVal - 1
                                        'is the entries pointed to exist?
                                        If ptrPtHdr + ptDataVal - 1 < PtDataEntriesExtended.Length Then
                                            'is the type we are looking for?
                                            If PtDataEntriesExtended(t).type = 7 Then

                                                'we have the falcon bulls so retrieve the position
                                                If MinorPart >= 35 And Build >= 20434 And intFileVer >= 103 Then
                                                    tObjectivePosition.X = CType(ObjectiveTable(j), BMSUtils.Objective).simPostion.x
                                                    tObjectivePosition.Y = CType(ObjectiveTable(j), BMSUtils.Objective).simPostion.y
                                                Else
                                                    tObjectivePosition.X = (CType(ObjectiveTable(j), BMSUtils.CampaignBase).x + 0.5F) * P.KM_TO_FT
                                                    tObjectivePosition.Y = (CType(ObjectiveTable(j), BMSUtils.CampaignBase).y + 0.5F) * P.KM_TO_FT
                                                End If

                                                'add the objective bull and the object bull
                                                vectorObj.x = tObjectivePosition.X + PtDataEntriesExtended(t).xOffset
                                                vectorObj.y = tObjectivePosition.Y + PtDataEntriesExtended(t).yOffset
                                                ' z is the negated terrain height at the site; the
                                                ' call takes y before x.
                                                vectorObj.z = GetTerrainHeight(CType(vectorObj.y, Single), CType(vectorObj.x, Single)) * -1

                                                ' This flag ends the point-entry, header and
                                                ' objective loops, so the first qualifying objective
                                                ' in table order wins.
                                                PPTFound = True
                                                Exit For
                                            End If
                                        End If
                                    Next t
                                    If PPTFound = True Then
                                        Exit For
                                    End If
                                End If
                            End If
                            ' no more entries so get outta here 
                            If PtDataNum = 0 Then
                                Exit For
                            End If
                        Next
                    End If
                End If
                'if we have a found pos we'll use it and not use the last objective found (this is so we treat all objectives exact same)
                If PPTFound = True Then
                    Exit For
                End If
            Next

            ' Only class types 1, 3, 4, 6 and 11 get a row; the rest skip to the next battalion
            ' after the position search.
            Select Case sclassType
                Case 1, 6, 3, 4, 11
                Case Else
                    Continue For
            End Select

            ' Grows the table by one per kept battalion; cnt is the new row.
            Array.Resize(tblSamIntel, tblSamIntel.Length + 1)
            cnt = tblSamIntel.Length - 1

            ' Scans every vehicle for the listed short-range types and takes the first match as
            ' the template; a vuDataId of -1 yields an empty name that cannot match.
            For j = 0 To UnitDataEntries(dataId).VehicleType.Length - 1
                vuClasId = CType(UnitDataEntries(dataId).VehicleType(j), Integer)
                vuDataId = classTableEntries(vuClasId).dataType
                If vuDataId <> -1 Then
                    samType = L.FixName(New String(VehicleDataEntries(vuDataId).Name))
                Else
                    samType = ""
                End If
                If InStr(samType, "SA-8") > 0 Or InStr(samType, "SA-13") > 0 Or _
                    InStr(samType, "SA-15") > 0 Or InStr(samType, "SA-17") > 0 Or _
                     InStr(samType, "SA-19") > 0 Or InStr(samType, "2S6") > 0 Then
                    templeate = GetPptName(samType)
                    Exit For
                End If
            Next

            tblSamIntel(cnt).FalconX = vectorObj.x
            tblSamIntel(cnt).FalconY = vectorObj.y
            tblSamIntel(cnt).FalconZ = vectorObj.z
            ' Range and code are looked up from the template name chosen above.
            tblSamIntel(cnt).FalconRNG = GetSAMRng(templeate)
            tblSamIntel(cnt).Code = GetSAMCode(templeate)
            tblSamIntel(cnt).Type = templeate
            tblSamIntel(cnt).Owner = CType(BattalionTable(k), BMSUtils.CampaignBase).owner
            tblSamIntel(cnt).Spotted = False

            tblSamIntel(cnt).CampId = CType(BattalionTable(k), BMSUtils.CampaignBase).campId
            tblSamIntel(cnt).Name = templeate
            tblSamIntel(cnt).NameId = CType(BattalionTable(k), BMSUtils.Unit).name_id
            ' Set as soon as any row is written.
            blnPPT = True

            Dim spotTime As UInteger = CType(BattalionTable(k), BMSUtils.CampaignBase).spotTime

            If CType(BattalionTable(k), BMSUtils.Unit).numWaypoints <> 0 Then
                Dim Arrive As UInteger = CType(BattalionTable(k), BMSUtils.Unit).waypoints(CType(BattalionTable(k), BMSUtils.Unit).numWaypoints - 1).Arrive
            End If

            'ARGH we need to document every condition for intel or we go in circles and waste our time trying to figure out old code
            If (CType(BattalionTable(k), BMSUtils.Unit).unit_flags And 131072) = 131072 Then
                tblSamIntel(cnt).Active = False
                tblSamIntel(cnt).Spotted = False
                Continue For
            Else
                tblSamIntel(cnt).Active = True
                ' Radar state comes from the unit's roster checked against its class index.
                If SamRadarAlive(CType(BattalionTable(k), BMSUtils.Unit).roster, CType(BattalionTable(k), BMSUtils.CampaignBase).entityType - 100) = True Then
                    tblSamIntel(cnt).RadarAlive = True
                Else
                    tblSamIntel(cnt).RadarAlive = False
                End If
            End If

            ''''''''''''''''''''
            'MOVING script unknown but moving condition seems to have 3 properties
            'SEAD / Tracking / Tracking in the waterline
            'if needed add later
            ''''''''''''''''''''
            If (CType(BattalionTable(k), BMSUtils.Unit).unit_flags And 1024) = 1024 Then
                ' A moving unit skips the JSTAR and spot checks, so its Spotted stays False.
                tblSamIntel(cnt).Moving = True
                Continue For
            Else
                tblSamIntel(cnt).Moving = False
            End If

            If blnJstarActive = True Then
                ' DistToJstar returns -1 when there is no usable distance, which the test below
                ' excludes; anything within MaxJstarRange counts as spotted.
                Dim tmp As Integer = DistToJstar(k)
                If tmp <= MaxJstarRange And tmp <> -1 Then
                    tblSamIntel(cnt).Spotted = True 'SpottedByEnemy
                    Continue For
                End If
            End If

            'If spotTime in past or not been spotted in the future with detected = 0
            If CType(BattalionTable(k), BMSUtils.CampaignBase).spotted = 0 Then

                ' A nonzero spotted field marks the site directly; otherwise a zero spotTime falls
                ' back to last_combat.
                If CType(BattalionTable(k), BMSUtils.CampaignBase).spotTime = 0 Then
                    spotTime = BattalionTable(k).last_combat
                Else
                    spotTime = CType(BattalionTable(k), BMSUtils.CampaignBase).spotTime
                End If

                ' A spot time ahead of the campaign clock counts as spotted; otherwise it must be
                ' more recent than ReconLossTime(moveType). With moveType 1 the window is 20
                ' minutes: 15 minutes since spotting marks it, 25 does not. Units with moveType 2
                ' are never marked in this branch.
                If spotTime > CampaignTable(0).CurrentTime Then
                    If moveType <> 2 Then
                        tblSamIntel(cnt).Spotted = True 'SpottedByEnemy
                    End If
                Else
                    If (CampaignTable(0).CurrentTime - spotTime) < ReconLossTime(moveType) Then
                        If moveType <> 2 Then
                            tblSamIntel(cnt).Spotted = True 'SpottedByEnemy
                        End If
                    End If
                End If
            Else
                tblSamIntel(cnt).Spotted = True 'SpottedByEnemy
            End If

        Next

        Resp += vbCrLf & "End"

        ' Set only after every battalion has been processed.
        blnGotIntel = True
        ' AutoFillPPT takes its PPTs from the sites this intel gives (SAMsNew).
        btnAutoPPT.Enabled = True
        ' The dialog is closed and disposed and the cursor restored only on this normal path.
        fWaitDlg.Close()
        fWaitDlg.Dispose()
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#End Region

End Class
