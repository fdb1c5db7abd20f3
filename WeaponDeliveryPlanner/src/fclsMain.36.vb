Option Strict Off
Option Explicit On
Imports BMSUtils
' fclsMain's lookups that its parts and the other classes call, each computed from the tables
' fclsMain holds (PPT, VehToPPT, the campaign tables and the class tables).
' Not found gives -1 for an index, "" for a name and 0 for a range.
Partial Public Class fclsMain

#Region "PPT lookups"
    ''' <summary>Range in feet of the PPT (threat) named Name; 0 when no PPT has that name.</summary>
    Public Function GetSAMRng(ByVal Name As String) As Single
        For i As Integer = 0 To PPT.Length - 1
            If String.Equals(Trim(PPT(i).Name), Trim(Name), StringComparison.OrdinalIgnoreCase) Then
                Return CSng(PPT(i).Range * P.NM_TO_FT)
            End If
        Next
        Return 0
    End Function

    ''' <summary>Code of the PPT named Name; "" when none.</summary>
    Public Function GetSAMCode(ByVal Name As String) As String
        For i As Integer = 0 To PPT.Length - 1
            If String.Equals(Trim(PPT(i).Name), Trim(Name), StringComparison.OrdinalIgnoreCase) Then Return PPT(i).Code
        Next
        Return ""
    End Function

    ''' <summary>Name of the PPT with the code Code; "" when none.</summary>
    Public Function GetSAMName(ByVal Code As String) As String
        If Code Is Nothing Then Return ""
        For i As Integer = 0 To PPT.Length - 1
            If String.Equals(Trim(PPT(i).Code), Trim(Code), StringComparison.OrdinalIgnoreCase) Then Return PPT(i).Name
        Next
        Return ""
    End Function

    ''' <summary>The PPT name VehToPpt.ini gives the vehicle VehName; "" when it lists none.</summary>
    Public Function GetPptName(ByVal VehName As String) As String
        For i As Integer = 0 To VehToPPT.Length - 1
            If String.Equals(Trim(VehToPPT(i).VehName), Trim(VehName), StringComparison.OrdinalIgnoreCase) Then Return VehToPPT(i).PptName
        Next
        Return ""
    End Function
#End Region

#Region "Objectives"
    ''' <summary>Row of the campaign object with id ID in Table; -1 when none.</summary>
    Private Function FindById(ByVal Table() As CampaignBase, ByVal ID As F4Structs.VU_ID) As Integer
        If Table Is Nothing Then Return -1
        For i As Integer = 0 To Table.Length - 1
            If Table(i).id.num_ = ID.num_ AndAlso Table(i).id.creator_ = ID.creator_ Then Return i
        Next
        Return -1
    End Function

    Public Function GetObjNr(ByVal Num As UInteger) As Integer
        If ObjectiveTable Is Nothing Then Return -1
        For i As Integer = 0 To ObjectiveTable.Length - 1
            If ObjectiveTable(i).id.num_ = Num Then Return i
        Next
        Return -1
    End Function

    Public Function GetObjNr(ByVal ID As F4Structs.VU_ID) As Integer
        Return FindById(ObjectiveTable, ID)
    End Function

    Public Function GetObjNrFromCampId(ByVal CampId As Integer) As Integer
        If ObjectiveTable Is Nothing Then Return -1
        For i As Integer = 0 To ObjectiveTable.Length - 1
            If ObjectiveTable(i).campId = CampId Then Return i
        Next
        Return -1
    End Function

    ''' <summary>The objective's name (text nameId).</summary>
    Public Function GetObjName(ByVal ID As F4Structs.VU_ID) As String
        Dim n As Integer = GetObjNr(ID)
        If n = -1 Then Return ""
        Dim t As Integer = ObjectiveTable(n).nameId
        ' Older object files name objectives in the objects text, newer ones in the string table.
        If ObjectsText IsNot Nothing AndAlso ObjectsText.Length > 0 Then
            If t >= 0 AndAlso t < ObjectsText.Length Then Return Trim(ObjectsText(t))
        ElseIf StringText IsNot Nothing AndAlso t >= 0 AndAlso t < StringText.Length Then
            Return Trim(StringText(t))
        End If
        Return ""
    End Function

    ''' <summary>The objective's name, or its class name when the objects text has none.</summary>
    Public Function GetObjTName(ByVal ID As F4Structs.VU_ID) As String
        Dim Name As String = GetObjName(ID)
        If Name <> "" Then Return Name
        Dim ct As Integer = GetObjCt(ID)
        If ct = -1 OrElse ObjectDataEntries Is Nothing Then Return ""
        Dim d As Integer = classTableEntries(ct).dataType
        If d < 0 OrElse d >= ObjectDataEntries.Length Then Return ""
        Return L.FixName(ObjectDataEntries(d).Name)
    End Function

    Public Function GetAirbaseName(ByVal ID As F4Structs.VU_ID) As String
        Return GetObjTName(ID)
    End Function

    Public Function GetTgtName(ByVal Tgt As F4Structs.VU_ID) As String
        If Tgt.num_ = 0 Then Return ""
        Return GetObjTName(Tgt)
    End Function

    ''' <summary>Owner of the objective now: its delta record when the campaign holds one, else its own.</summary>
    Public Function GetObjCurrentOwner(ByVal ID As F4Structs.VU_ID) As Integer
        If ObjectiveDeltaTable IsNot Nothing Then
            For i As Integer = 0 To ObjectiveDeltaTable.Length - 1
                If ObjectiveDeltaTable(i) IsNot Nothing AndAlso ObjectiveDeltaTable(i).id.num_ = ID.num_ AndAlso ObjectiveDeltaTable(i).id.creator_ = ID.creator_ Then
                    Return ObjectiveDeltaTable(i).owner
                End If
            Next
        End If
        Dim n As Integer = GetObjNr(ID)
        If n = -1 Then Return -1
        Return ObjectiveTable(n).owner
    End Function

    ''' <summary>Grid distance (km cells) from the objective to Point; Single.MaxValue when not found.</summary>
    Public Function GetObjDistToPoint(ByVal ID As F4Structs.VU_ID, ByVal Point As PointF) As Single
        Dim n As Integer = GetObjNr(ID)
        If n = -1 Then Return Single.MaxValue
        Dim dx As Single = ObjectiveTable(n).x - Point.X
        Dim dy As Single = ObjectiveTable(n).y - Point.Y
        Return CSng(Math.Sqrt(dx * dx + dy * dy))
    End Function

    ''' <summary>Class table index (entityType - 100) of the objective; -1 when not found.</summary>
    Public Function GetObjCt(ByVal ID As F4Structs.VU_ID) As Integer
        Dim n As Integer = GetObjNr(ID)
        If n = -1 Then Return -1
        Return ObjectiveTable(n).entityType - 100
    End Function

    Public Function GetObjCt(ByVal Num As UInteger) As Integer
        Dim n As Integer = GetObjNr(Num)
        If n = -1 Then Return -1
        Return ObjectiveTable(n).entityType - 100
    End Function

    ''' <summary>Target id number of waypoint Wpt of the selected flight; 0 when there is none.</summary>
    Public Function GetTargetIdNum(ByVal Wpt As Integer) As UInteger
        If SelFlightNr < 0 OrElse FlightTable Is Nothing OrElse SelFlightNr >= FlightTable.Length Then Return 0
        Dim w() As Waypoint = FlightTable(SelFlightNr).waypoints
        If w Is Nothing OrElse Wpt < 0 OrElse Wpt >= w.Length Then Return 0
        Return w(Wpt).TargetID.num_
    End Function

    ''' <summary>True when the objective's radar (its class or features name a radar) works.</summary>
    Public Function ObjHasWorkingRadar(ByVal ObjNr As Integer) As Boolean
        Dim ct As Integer = ObjectiveTable(ObjNr).entityType - 100
        If ct < 0 OrElse ct >= classTableEntries.Length Then Return False
        Dim d As Integer = classTableEntries(ct).dataType
        If d < 0 OrElse ObjectDataEntries Is Nothing OrElse d >= ObjectDataEntries.Length Then Return False
        Dim od As F4Structs.ObjClassDataType = ObjectDataEntries(d)
        If InStr(LCase(L.FixName(od.Name)), "radar") = 0 Then Return False
        ' Each feature has two status bits: 3 means destroyed.
        Dim st() As Byte = ObjectiveTable(ObjNr).fstatus
        If st Is Nothing Then Return True
        For f As Integer = 0 To od.Features - 1
            Dim b As Integer = f \ 4
            If b < st.Length AndAlso ((st(b) >> ((f Mod 4) * 2)) And 3) <> 3 Then Return True
        Next
        Return od.Features = 0
    End Function
#End Region

#Region "Sides"
    ''' <summary>True when Owner is the own side (Side) or a team allied or friendly with it.</summary>
    Public Function CheckOwnSide(ByVal Owner As Integer) As Boolean
        If Owner = Side Then Return True
        If TeamTable Is Nothing OrElse Side < 0 OrElse Side >= TeamTable.Length OrElse TeamTable(Side) Is Nothing Then Return False
        Dim st() As Byte = TeamTable(Side).stance
        If st Is Nothing OrElse Owner < 0 OrElse Owner >= st.Length Then Return False
        Return st(Owner) = RelType.Allied Or st(Owner) = RelType.Friendly
    End Function

    Public Function CheckOwnSideObj(ByVal ObjNr As Integer) As Boolean
        Return CheckOwnSide(GetObjCurrentOwner(ObjectiveTable(ObjNr).id))
    End Function

    ''' <summary>Name of the team Owner.</summary>
    Public Function GetOwner(ByVal Owner As Integer) As String
        If TeamBasicInfoTable Is Nothing OrElse Owner < 0 OrElse Owner >= TeamBasicInfoTable.Length Then Return ""
        Return L.FixName(New String(TeamBasicInfoTable(Owner).teamName))
    End Function
#End Region

#Region "Units, flights and vehicles"
    ''' <summary>Unit data index (into UnitDataEntries) of the class table entry CT; -1 when none.</summary>
    Public Function GetUnitNr(ByVal CT As Integer) As Integer
        If classTableEntries Is Nothing OrElse CT < 0 OrElse CT >= classTableEntries.Length Then Return -1
        Return classTableEntries(CT).dataType
    End Function

    Public Function GetUnitNrinUnitTable(ByVal ID As F4Structs.VU_ID) As Integer
        Return FindById(UnitTable, ID)
    End Function

    Public Function GetFlightNr(ByVal ID As F4Structs.VU_ID) As Integer
        Return FindById(FlightTable, ID)
    End Function

    Public Function GetPackageNr(ByVal ID As F4Structs.VU_ID) As Integer
        Return FindById(PackageTable, ID)
    End Function

    Public Function GetSquadNr(ByVal ID As F4Structs.VU_ID) As Integer
        Return FindById(SquadronTable, ID)
    End Function

    ''' <summary>Vehicle data index of the first vehicle of unit data entry UnitNr; -1 when none.</summary>
    Private Function UnitVehId(ByVal UnitNr As Integer) As Integer
        If UnitDataEntries Is Nothing OrElse UnitNr < 0 OrElse UnitNr >= UnitDataEntries.Length Then Return -1
        Dim vt() As Short = UnitDataEntries(UnitNr).VehicleType
        If vt Is Nothing OrElse vt.Length = 0 Then Return -1
        If vt(0) < 0 OrElse vt(0) >= classTableEntries.Length Then Return -1
        Return classTableEntries(vt(0)).dataType
    End Function

    ''' <summary>Name of the first vehicle of unit data entry UnitNr; "" when none.</summary>
    Public Function GetVehName(ByVal UnitNr As Integer) As String
        Dim vd As Integer = UnitVehId(UnitNr)
        If vd < 0 OrElse VehicleDataEntries Is Nothing OrElse vd >= VehicleDataEntries.Length Then Return ""
        Return L.FixName(VehicleDataEntries(vd).Name)
    End Function

    Public Function GetBatVehName(ByVal CT As Integer) As String
        Return GetVehName(GetUnitNr(CT))
    End Function

    Public Function GetSquadVehName(ByVal SquadNr As Integer) As String
        If SquadronTable Is Nothing OrElse SquadNr < 0 OrElse SquadNr >= SquadronTable.Length Then Return ""
        Return GetVehName(GetUnitNr(SquadronTable(SquadNr).entityType - 100))
    End Function

    Public Function GetFlightVehName(ByVal FltNr As Integer) As String
        If FlightTable Is Nothing OrElse FltNr < 0 OrElse FltNr >= FlightTable.Length Then Return ""
        Return GetVehName(GetUnitNr(FlightTable(FltNr).entityType - 100))
    End Function

    ''' <summary>Vehicle data index of the flight's aircraft; -1 when none.</summary>
    Public Function GetFlightVehId(ByVal FltNr As Integer) As Integer
        If FlightTable Is Nothing OrElse FltNr < 0 OrElse FltNr >= FlightTable.Length Then Return -1
        Return UnitVehId(GetUnitNr(FlightTable(FltNr).entityType - 100))
    End Function

    ''' <summary>Index of the vehicle named Name in VehicleDataEntries; 0 (the default entry) when none is.</summary>
    Public Function GetVCDIDfromName(ByVal Name As String) As Integer
        If VehicleDataEntries Is Nothing Then Return 0
        For i As Integer = 0 To VehicleDataEntries.Length - 1
            If String.Equals(L.FixName(VehicleDataEntries(i).Name), Trim(Name), StringComparison.OrdinalIgnoreCase) Then Return i
        Next
        Return 0
    End Function

    ''' <summary>Row of the weapon named Name in WeaponDataEntries; -1 when none.</summary>
    Public Function GetWpnIdName(ByVal Name As String) As Integer
        If WeaponDataEntries Is Nothing Then Return -1
        For i As Integer = 0 To WeaponDataEntries.Length - 1
            If String.Equals(L.FixName(WeaponDataEntries(i).Name), Trim(Name), StringComparison.OrdinalIgnoreCase) Then Return i
        Next
        Return -1
    End Function

    ''' <summary>Sim weapon data row of the weapon with class table index CtIdx (the weapon's SimDataIdx).</summary>
    Public Function GetAltnOffset(ByVal CtIdx As Integer) As Integer
        If WeaponDataEntries IsNot Nothing Then
            For i As Integer = 0 To WeaponDataEntries.Length - 1
                If WeaponDataEntries(i).Index = CtIdx Then Return WeaponDataEntries(i).SimDataIdx
            Next
        End If
        If classTableEntries Is Nothing OrElse CtIdx < 0 OrElse CtIdx >= classTableEntries.Length Then Return -1
        Return classTableEntries(CtIdx).vehicleDataIndex
    End Function

    ''' <summary>Aircraft in the flight, from its highest used plane slot: 4, 3, 2 or 1 (4 with no flight).</summary>
    Public Function GetNrOfAc(ByVal FltNr As Integer) As Integer
        If FltNr = -1 Then Return 4
        Dim ps() As Byte = FlightTable(FltNr).plane_stats
        For k As Integer = 3 To 1 Step -1
            If ps IsNot Nothing AndAlso k < ps.Length AndAlso ps(k) <> 0 Then Return k + 1
        Next
        Return 1
    End Function

    ''' <summary>Mission name from the string table (missions start at string 300).</summary>
    Public Function GetMissionName(ByVal Mission As Integer) As String
        Dim s As Integer = Mission + 299
        If StringText Is Nothing OrElse s < 0 OrElse s >= StringText.Length Then Return ""
        Return Trim(StringText(s))
    End Function

    Public Function GetNumExt(ByVal Nr As Integer) As String
        Return L.GetNumExt(Nr)
    End Function

    ''' <summary>The name without its base word (Airbase, Air Base, Airstrip, Highwaystrip, AB).</summary>
    Public Function RemoveBase(ByVal Name As String) As String
        If Name Is Nothing Then Return ""
        For Each w As String In New String() {"Air Base", "Airbase", "Airstrip", "Highwaystrip", "AB"}
            If Name.EndsWith(" " & w, StringComparison.OrdinalIgnoreCase) Then Return Trim(Name.Substring(0, Name.Length - w.Length))
        Next
        Return Trim(Name)
    End Function
#End Region

#Region "Carriers"
    Private Const DOMAIN_SEA As Byte = 4

    ''' <summary>True when ObjNr is an objective whose class lies in the sea domain (a carrier).</summary>
    Public Function IsCarrierObjective(ByVal ObjNr As Integer) As Boolean
        If ObjectiveTable Is Nothing OrElse ObjNr < 0 OrElse ObjNr >= ObjectiveTable.Length Then Return False
        Dim ct As Integer = ObjectiveTable(ObjNr).entityType - 100
        If ct < 0 OrElse ct >= classTableEntries.Length Then Return False
        Dim ci() As Byte = classTableEntries(ct).vuClassData.classInfo_
        Return ci IsNot Nothing AndAlso ci.Length > 0 AndAlso ci(0) = DOMAIN_SEA
    End Function

    ''' <summary>Objective of the carrier a waypoint targets: the objective with that id, or the one
    ''' at the position of the unit with that id; -1 when none.</summary>
    Public Function GetCarrierObjNr(ByVal Tgt As F4Structs.VU_ID) As Integer
        Dim n As Integer = GetObjNr(Tgt)
        If n <> -1 Then Return n
        Dim u As Integer = GetUnitNrinUnitTable(Tgt)
        If u = -1 OrElse ObjectiveTable Is Nothing Then Return -1
        For i As Integer = 0 To ObjectiveTable.Length - 1
            If ObjectiveTable(i).x = UnitTable(u).x AndAlso ObjectiveTable(i).y = UnitTable(u).y Then Return i
        Next
        Return -1
    End Function

    ''' <summary>UnitTable row of the carrier unit for the class table entry CT: the unit of that class,
    ''' else the first sea-domain unit; -1 when none.</summary>
    Public Function GetCarrierNr(ByVal CT As Integer) As Integer
        If UnitTable Is Nothing Then Return -1
        For i As Integer = 0 To UnitTable.Length - 1
            If UnitTable(i).entityType - 100 = CT Then Return i
        Next
        For i As Integer = 0 To UnitTable.Length - 1
            Dim c As Integer = UnitTable(i).entityType - 100
            If c >= 0 AndAlso c < classTableEntries.Length Then
                Dim ci() As Byte = classTableEntries(c).vuClassData.classInfo_
                If ci IsNot Nothing AndAlso ci.Length > 0 AndAlso ci(0) = DOMAIN_SEA Then Return i
            End If
        Next
        Return -1
    End Function

    ''' <summary>Vehicle name of the carrier unit in UnitTable row UnitRow; "" when none.</summary>
    Public Function GetCarrierType(ByVal UnitRow As Integer) As String
        If UnitTable Is Nothing OrElse UnitRow < 0 OrElse UnitRow >= UnitTable.Length Then Return ""
        Return GetVehName(GetUnitNr(UnitTable(UnitRow).entityType - 100))
    End Function
#End Region

#Region "Support tracks"
    Private Const MIS_AWACS As Integer = 26   ' AMIS_AWACS
    Private Const MIS_JSTAR As Integer = 27   ' AMIS_JSTAR
    Private Const MIS_TANKER As Integer = 28  ' AMIS_TANKER

    ''' <summary>Track of each flight flying Mission: the leg from the first waypoint where it waits on
    ''' station (Depart after Arrive) to the next, drawn as an orbit of four corners.</summary>
    Private Function SupportTracks(ByVal Mission As Integer) As Tanker()
        Dim t(-1) As Tanker
        If FlightTable Is Nothing Then Return t
        Dim Now As UInteger = 0
        If CampaignTable IsNot Nothing AndAlso CampaignTable.Length > 0 Then Now = CampaignTable(0).CurrentTime
        For f As Integer = 0 To FlightTable.Length - 1
            If FlightTable(f).mission <> Mission Then Continue For
            Dim w() As Waypoint = FlightTable(f).waypoints
            If w Is Nothing OrElse w.Length < 2 Then Continue For
            Dim k As Integer = -1
            For j As Integer = 0 To w.Length - 2
                If w(j).Depart > w(j).Arrive Then k = j : Exit For
            Next
            If k = -1 Then Continue For
            Dim e As New Tanker
            e.Name = CallsignTable(FlightTable(f).callsign_id).Name & FlightTable(f).callsign_num
            e.VehType = GetFlightVehName(f)
            e.FalconX_1 = CDec((w(k).GridX + 0.5) * P.KM_TO_FT)
            e.FalconY_1 = CDec((w(k).GridY + 0.5) * P.KM_TO_FT)
            e.FalconX_2 = CDec((w(k + 1).GridX + 0.5) * P.KM_TO_FT)
            e.FalconY_2 = CDec((w(k + 1).GridY + 0.5) * P.KM_TO_FT)
            e.FalconX_3 = e.FalconX_2
            e.FalconY_3 = e.FalconY_2
            e.FalconX_4 = e.FalconX_1
            e.FalconY_4 = e.FalconY_1
            e.CenterX = (e.FalconX_1 + e.FalconX_2) / 2
            e.CenterY = (e.FalconY_1 + e.FalconY_2) / 2
            e.Depart = w(0).Depart
            e.Arrive = w(w.Length - 1).Arrive
            e.Time1 = w(k).Arrive
            e.Time2 = w(k).Depart
            e.Tcn = ""
            e.Loc = objC.FeetToCoordsBoth(CSng(e.CenterY), CSng(e.CenterX))
            e.OnStation = Now >= e.Time1 And Now <= e.Time2
            ReDim Preserve t(t.Length)
            t(t.Length - 1) = e
        Next
        Return t
    End Function

    Public Sub Tankers()
        tblTankerTrack = SupportTracks(MIS_TANKER)
        TankerNR = tblTankerTrack.Length
    End Sub

    Public Sub Awacs()
        tblAwacsTrack = SupportTracks(MIS_AWACS)
        AwacsNR = tblAwacsTrack.Length
    End Sub

    Public Sub JSTAR()
        tblJSTARTrack = SupportTracks(MIS_JSTAR)
        JstarNR = tblJSTARTrack.Length
        blnJstarActive = False
        For i As Integer = 0 To tblJSTARTrack.Length - 1
            If tblJSTARTrack(i).OnStation Then blnJstarActive = True
        Next
    End Sub

    ''' <summary>Distance in nm from battalion BatNr to the nearest JSTAR on station; -1 when none is.</summary>
    Public Function DistToJstar(ByVal BatNr As Integer) As Integer
        If tblJSTARTrack Is Nothing Then Return -1
        Dim best As Double = -1
        Dim bx As Double = (BattalionTable(BatNr).x + 0.5) * P.KM_TO_FT
        Dim by As Double = (BattalionTable(BatNr).y + 0.5) * P.KM_TO_FT
        For i As Integer = 0 To tblJSTARTrack.Length - 1
            If Not tblJSTARTrack(i).OnStation Then Continue For
            Dim d As Double = Math.Sqrt((tblJSTARTrack(i).CenterX - bx) ^ 2 + (tblJSTARTrack(i).CenterY - by) ^ 2) / P.NM_TO_FT
            If best = -1 OrElse d < best Then best = d
        Next
        Return CInt(best)
    End Function
#End Region

#Region "Weather maps"
    ''' <summary>Campaign time (ms) of a weather map update named DDHHMM (day, hour, minute; day 1 is
    ''' the first campaign day); UInt32.MaxValue for a name that is no number.</summary>
    Public Function AutoMapToTime(ByVal MapName As String) As UInt32
        If Not IsNumeric(MapName) Then Return UInt32.MaxValue
        Dim N As Long = CLng(MapName)
        Dim Minutes As Long = (N Mod 100) + ((N \ 100) Mod 100) * 60 + Math.Max(0L, N \ 10000 - 1) * 1440
        Return CUInt(Minutes * 60000L)
    End Function

    ''' <summary>Weather cells of the theater (CELLSIZE feet each) from its size.</summary>
    Public Sub SetTheaterCells()
        TheaterXCells = CInt(Math.Ceiling(CampW / CELLSIZE))
        TheaterYCells = CInt(Math.Ceiling(CampH / CELLSIZE))
    End Sub

    ''' <summary>Empties the weather grids before a map is read.</summary>
    Public Sub ClearWxValues()
        XCELLS = -1
        YCELLS = -1
        WeatherType = New Int32(0, 0) {}
        Pressure = New Int32(0, 0) {}
        Temperature = New Single(0, 0) {}
        WindSpeed = New Single(0, 0) {}
        WindHeading = New Single(0, 0) {}
        WindSpeedNew = New Single(0, 0, 0) {}
        WindHeadingNew = New Single(0, 0, 0) {}
        CumulusBase = New Single(0, 0) {}
        CumulusSize = New Single(0, 0) {}
        CumulusDensity = New Int32(0, 0) {}
        HasTowerCumulus = New Int32(0, 0) {}
        HasShowerCumulus = New Int32(0, 0) {}
        FogEndBelowLayerMapData = New Single(0, 0) {}
        FogLayerZ = New Single(0, 0) {}
    End Sub
#End Region

#Region "DTC and map pictures"
    Public Sub SaveCallsign_DTC(ByVal blnStpt As Boolean)
        cntDTC.SaveCallsignDtc(blnStpt)
    End Sub

    Public Sub SaveTE_DTC(ByVal Mode As String)
        cntDTC.SaveMissionDtc(Mode)
    End Sub

    ''' <summary>The map view as CreateSaveMap gives it, cut to the A5 page ratio (148 x 210) for the kneeboard.</summary>
    Public Function CreateSaveMapA5() As Bitmap
        Dim bmp As Bitmap = CreateSaveMap()
        If bmp Is Nothing Then Return Nothing
        Dim w As Integer = Math.Min(bmp.Width, CInt(bmp.Height * 148 / 210))
        Dim h As Integer = Math.Min(bmp.Height, CInt(w * 210 / 148))
        Dim a5 As Bitmap = bmp.Clone(New Rectangle((bmp.Width - w) \ 2, (bmp.Height - h) \ 2, w, h), bmp.PixelFormat)
        bmp.Dispose()
        Return a5
    End Function

    ''' <summary>Draws the nav offsets SetNavOffsets computed (VIP/VRP, PUP, OA1, OA2) as lines from
    ''' their steerpoint with a small circle and a label.</summary>
    Private Function DrawMapNavOffsets(ByVal Map As Bitmap) As Bitmap
        SetNavOffsets()
        Dim g As Graphics = Graphics.FromImage(Map)
        Dim pen As New Pen(Color.Magenta, 2)
        Dim fnt As New Font("Arial", 8)
        Dim st As New PointF(CSng(tblCampSTPT(NavOffsetStpt).FalconX / FeetPerPixel), CSng((CampH - tblCampSTPT(NavOffsetStpt).FalconY) / FeetPerPixel))
        Dim First As PointF = If(CampNavOffsets.Modesel = 2, pntVRP, pntVIP)
        Dim Names() As String = {If(CampNavOffsets.Modesel = 2, "VRP", "VIP"), "PUP", "OA1", "OA2"}
        Dim Pts() As PointF = {First, pntPUP, pntOA1, pntOA2}
        For i As Integer = 0 To Pts.Length - 1
            If Pts(i).X = 0 And Pts(i).Y = 0 Then Continue For
            Dim p As New PointF(CSng(Pts(i).X / FeetPerPixel), CSng((CampH - Pts(i).Y) / FeetPerPixel))
            g.DrawLine(pen, st, p)
            g.DrawEllipse(pen, p.X - 4, p.Y - 4, 8, 8)
            g.DrawString(Names(i), fnt, Brushes.Magenta, p.X + 6, p.Y - 6)
        Next
        fnt.Dispose()
        pen.Dispose()
        g.Dispose()
        Return Map
    End Function
#End Region

End Class
