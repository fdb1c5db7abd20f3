' Helpers for the data card control that turn campaign data held in FclsMain into briefing text
' and image files. The mission text comes from the flight's mission code, and the enemy ground and
' air lists come from the battalion and squadron tables. The takeoff and target times go through
' L.GetTime, and target names are resolved by walking the class, object and feature tables. The
' briefing bitmap from CreateJpgBriefing, or the weather panel image, is written whole or as one
' half. The threat lists and the mission text for codes 13 to 18 read FclsMain.SelFlightNr, so
' they depend on which flight is selected when they are called.
#Region "Imports"

Imports System.Drawing.Imaging
Imports BMSUtils

#End Region

Partial Public Class cntDataCard
    Inherits System.Windows.Forms.UserControl


    '*************************************************************************************************************************************
    '                                                             Helper
    '*************************************************************************************************************************************
#Region "Helper"

    ''' <summary>
    ''' Maps FlightTable(FltNr).Mission to display text with a Select Case. Codes that have no
    ''' assignment (0, 32, 35, 39) and any value outside the listed cases leave MSet at its initial
    ''' empty string, so an empty string is returned. For code 11 the text depends on
    ''' FclsMain.Build: a build above 13300 gives the destroy wording, and any lower build gives the
    ''' protect wording.
    ''' </summary>
    Private Function MissionYourDescp(ByVal FltNr As Integer) As String
        Dim i As Integer
        Dim MSet As String = ""
        Dim TId As F4Structs.VU_ID
        Dim TgtBld As Integer
        Select Case FclsMain.FlightTable(FltNr).Mission
            Case 0
            Case 1
                MSet = "DCA"
            Case 2
                MSet = "BARCAP"
            Case 3
                MSet = "HAVCAP"
            Case 4
                MSet = "TARCAP"
            Case 5
                MSet = "RESCAP"
            Case 6
                MSet = "AMBUSHCAP"
            Case 7
                MSet = "Clear sweep area of hostile aircraft"
            Case 8
                MSet = "Alert"
            Case 9
                MSet = "Intercept"
            Case 10
                MSet = "Protect package elements from enemy aircraft"
            Case 11
                If FclsMain.Build > 13300 Then
                    MSet = "Destroy enemy air defenses"
                Else
                    MSet = "Protect package from enemy air defenses"
                End If
            Case 12
                MSet = "Protect package from enemy air defenses"
            ' For codes 13 to 18 the waypoints scanned are those of the flight at
            ' FclsMain.SelFlightNr. The scan stops at the first waypoint whose Action is 18, 14 or
            ' 17 and keeps that waypoint's target ID and building index.
            Case 13 To 18
                'check waypoints for the first target action
                For i = 0 To FclsMain.FlightTable(FclsMain.SelFlightNr).waypoints.Length - 1
                    Select Case FclsMain.FlightTable(FclsMain.SelFlightNr).waypoints(i).Action
                        Case 18, 14, 17
                            TId.num_ = FclsMain.FlightTable(FclsMain.SelFlightNr).waypoints(i).TargetID.num_
                            TId.creator_ = FclsMain.FlightTable(FclsMain.SelFlightNr).waypoints(i).TargetID.creator_
                            TgtBld = FclsMain.FlightTable(FclsMain.SelFlightNr).waypoints(i).TargetBuilding
                            Exit For
                    End Select
                Next


                ' If no waypoint matched, TId and TgtBld keep their default values, and the name
                ' is whatever GetTgtBuilding yields for those values.
                Dim TName As String = GetTgtBuilding(TId, TgtBld)
                MSet = "Destroy " & TName & " or other facilities as target site"

            Case 19
                MSet = "FAC"
            Case 20
                MSet = "On Call CAS"
            Case 21
                MSet = "Pre-Planned CAS"
            Case 22
                MSet = "CAS"
            Case 23
                MSet = "SAD"
            Case 24
                MSet = "Interdict"
            Case 25
                MSet = "BAI"
            Case 26
                MSet = "AWACS"
            Case 27
                MSet = "JSTAR"
            Case 27
                MSet = "ELINT"
            Case 28
                MSet = "Tanker"
            Case 29
                MSet = "RECON"
            Case 30
                MSet = "BDA"
            Case 31
                MSet = "JAM"
            Case 32
            Case 33
                MSet = "Airlift"
            Case 34
                MSet = "SAR"
            Case 35
            Case 36
                MSet = "TASMO"
            Case 37
                MSet = "Patol"
            Case 38
                MSet = "Recon Patol"
            Case 39
            Case 40
                MSet = "Training"
        End Select
        Return MSet
    End Function

    ''' <summary>
    ''' Returns the length of the first piece when a line is wrapped at 80 characters. A line of 80
    ''' characters or fewer returns its full length. A longer line returns the index of the last
    ''' space within its first 80 characters. Because that index is zero-based, it equals the count
    ''' of characters before the space. Example: a 100-character line whose last space inside the
    ''' first 80 is at index 75 returns 75.
    ''' </summary>
    Private Function CutSituation(ByVal Line As String) As Integer
        Dim H As Integer = 80

        Dim Substr As String = Line
        Dim i As Integer = Line.Length
        If Line.Length > H Then
            Substr = Mid(Line, 1, H)
            i = Substr.LastIndexOf(" ")
            ' Substr is exactly 80 characters at this point. A long line with no space in its
            ' first 80 characters is therefore cut hard at 80.
            If Substr.Length > 0 And i = -1 Then i = Substr.Length
        End If
        Return i
    End Function

    ''' <summary>
    ''' Builds a sorted, comma-separated list of distinct vehicle names for ground units. A
    ''' battalion is included only if the stance check marks it, bit 131072 is clear in its
    ''' unit_flags, and its class entry has classInfo_(3) equal to 1. The name is looked up by class
    ''' index through FclsMain.GetBatVehName.
    ''' </summary>
    Private Function GndThreats(ByVal Team As Integer) As String
        Dim Str As String = ""
        Dim s As String
        Dim VehName As String, Vehicle As Integer
        Dim [CType] As Int16
        Dim vNameL(-1) As String
        If IsNothing(FclsMain.BattalionTable) Then
            Return Str
        End If
        For j As Integer = 0 To FclsMain.BattalionTable.Length - 1
            ' BatIsNotEnemy returns False when the stance is Hostile or War, or when no flight is
            ' selected, so exactly those battalions are listed.
            If Not BatIsNotEnemy(j) Then
                ' Battalions with bit 131072 set in unit_flags are skipped before any class
                ' lookup.
                If (FclsMain.BattalionTable(j).unit_flags And 131072) <> 131072 Then
                    ' The class table index is entityType minus 100. For example, an entityType of
                    ' 250 reads classTableEntries(150). An entityType below 100 would give a
                    ' negative index.
                    Vehicle = FclsMain.BattalionTable(j).entityType - 100
                    [CType] = FclsMain.classTableEntries(Vehicle).dataType
                    If FclsMain.classTableEntries(Vehicle).vuClassData.classInfo_(3) = 1 Then
                        VehName = FclsMain.GetBatVehName(Vehicle)
                        Dim bNewName As Boolean = True
                        ' Linear search over the names collected so far, so each name enters the
                        ' list once, whatever the number of battalions that share it.
                        For k = 0 To vNameL.Length - 1
                            If vNameL(k) = VehName Then
                                bNewName = False
                            End If
                        Next
                        If bNewName = True Then
                            ' Both branches grow the array by one slot. For example, a length of 2
                            ' becomes ReDim Preserve vNameL(2), which gives upper bound 2 and
                            ' length 3, and the new name goes into index 2. vNameL(-1) starts with
                            ' length 0, and ReDim vNameL(0) gives length 1.
                            If vNameL.Length = 0 Then
                                ReDim Preserve vNameL(0)
                            Else
                                ReDim Preserve vNameL(vNameL.Length)
                            End If
                            vNameL(vNameL.Length - 1) = VehName
                        End If
                    End If
                End If
            End If
        Next
        ' Sorting uses the default string comparison. When no unit matched, the array stays empty
        ' and the loop below leaves Str as "".
        Array.Sort(vNameL)
        Str = ""
        ' Only the last element is appended without the ", " separator. For example, {"A","B","C"}
        ' becomes "A, B, C", and a single name is returned unchanged.
        For j As Integer = 0 To vNameL.Length - 1
            If j = vNameL.Length - 1 Then
                s = vNameL(j)
                Str &= s
            Else
                s = vNameL(j)
                Str &= s & ", "
            End If
        Next
        Return Str
    End Function

    ''' <summary>
    ''' Same filtering, de-duplication and joining as GndThreats, run over SquadronTable with the
    ''' check on SquadIsNotEnemy. A squadron is kept when classInfo_(3) of its class entry is 8. The
    ''' name comes from FclsMain.GetSquadVehName by squadron index, not by class index.
    ''' </summary>
    Private Function AirThreats(ByVal Team As Integer) As String
        Dim Str As String = ""
        Dim s As String
        Dim Vehicle As Integer
        Dim VehName As String
        Dim vNameL(-1) As String
        If IsNothing(FclsMain.SquadronTable) Then
            Return Str
        End If
        For j As Integer = 0 To FclsMain.SquadronTable.Length - 1
            ' SquadIsNotEnemy returns False when the stance is Hostile or War, or when no flight is
            ' selected, so exactly those squadrons are listed.
            If Not SquadIsNotEnemy(j) Then
                If (FclsMain.SquadronTable(j).unit_flags And 131072) <> 131072 Then
                    Vehicle = FclsMain.SquadronTable(j).entityType - 100
                    Dim cinf As Byte = FclsMain.classTableEntries(Vehicle).vuClassData.classInfo_(3)
                    ' The name is fetched for every squadron that passes the stance and flag
                    ' tests, before the class byte is checked.
                    VehName = FclsMain.GetSquadVehName(j)
                    If cinf = 8 Then

                        Dim bNewName As Boolean = True
                        For k = 0 To vNameL.Length - 1
                            If vNameL(k) = VehName Then
                                bNewName = False
                            End If
                        Next
                        If bNewName = True Then
                            If vNameL.Length = 0 Then
                                ReDim Preserve vNameL(0)
                            Else
                                ReDim Preserve vNameL(vNameL.Length)
                            End If
                            vNameL(vNameL.Length - 1) = VehName
                        End If
                    End If
                End If
            End If
        Next
        Array.Sort(vNameL)
        Str = ""
        For j As Integer = 0 To vNameL.Length - 1
            If j = vNameL.Length - 1 Then
                s = vNameL(j)
                Str &= s
            Else
                s = vNameL(j)
                Str &= s & ", "
            End If
        Next
        Return Str
    End Function

    ''' <summary>
    ''' Same procedure as AirThreats, but it keeps squadrons whose class entry has classInfo_(3)
    ''' equal to 9.
    ''' </summary>
    Private Function AirFighterBomberThreats(ByVal Team As Integer) As String
        Dim Str As String = ""
        Dim s As String
        Dim Vehicle As Integer
        Dim VehName As String
        Dim vNameL(-1) As String
        If IsNothing(FclsMain.SquadronTable) Then
            Return Str
        End If
        For j As Integer = 0 To FclsMain.SquadronTable.Length - 1
            If Not SquadIsNotEnemy(j) Then
                If (FclsMain.SquadronTable(j).unit_flags And 131072) <> 131072 Then
                    Vehicle = FclsMain.SquadronTable(j).entityType - 100
                    Dim cinf As Byte = FclsMain.classTableEntries(Vehicle).vuClassData.classInfo_(3)
                    VehName = FclsMain.GetSquadVehName(j)
                    If cinf = 9 Then

                        Dim bNewName As Boolean = True
                        For k = 0 To vNameL.Length - 1
                            If vNameL(k) = VehName Then
                                bNewName = False
                            End If
                        Next
                        If bNewName = True Then
                            If vNameL.Length = 0 Then
                                ReDim Preserve vNameL(0)
                            Else
                                ReDim Preserve vNameL(vNameL.Length)
                            End If
                            vNameL(vNameL.Length - 1) = VehName
                        End If
                    End If
                End If
            End If
        Next
        Array.Sort(vNameL)
        Str = ""
        For j As Integer = 0 To vNameL.Length - 1
            If j = vNameL.Length - 1 Then
                s = vNameL(j)
                Str &= s
            Else
                s = vNameL(j)
                Str &= s & ", "
            End If
        Next
        Return Str
    End Function

    ''' <summary>
    ''' Same procedure as AirThreats, but it keeps squadrons whose class entry has classInfo_(3)
    ''' equal to 3 or 6.
    ''' </summary>
    Private Function AirBomberThreats(ByVal Team As Integer) As String
        Dim Str As String = ""
        Dim s As String
        Dim Vehicle As Integer
        Dim VehName As String
        Dim vNameL(-1) As String
        If IsNothing(FclsMain.SquadronTable) Then
            Return Str
        End If
        For j As Integer = 0 To FclsMain.SquadronTable.Length - 1
            If Not SquadIsNotEnemy(j) Then
                If (FclsMain.SquadronTable(j).unit_flags And 131072) <> 131072 Then
                    Vehicle = FclsMain.SquadronTable(j).entityType - 100
                    Dim cinf As Integer = FclsMain.classTableEntries(Vehicle).vuClassData.classInfo_(3)
                    VehName = FclsMain.GetSquadVehName(j)
                    If cinf = 3 Or cinf = 6 Then

                        Dim bNewName As Boolean = True
                        For k = 0 To vNameL.Length - 1
                            If vNameL(k) = VehName Then
                                bNewName = False
                            End If
                        Next
                        If bNewName = True Then
                            If vNameL.Length = 0 Then
                                ReDim Preserve vNameL(0)
                            Else
                                ReDim Preserve vNameL(vNameL.Length)
                            End If
                            vNameL(vNameL.Length - 1) = VehName
                        End If
                    End If
                End If
            End If
        Next
        Array.Sort(vNameL)
        Str = ""
        For j As Integer = 0 To vNameL.Length - 1
            If j = vNameL.Length - 1 Then
                s = vNameL(j)
                Str &= s
            Else
                s = vNameL(j)
                Str &= s & ", "
            End If
        Next
        Return Str
    End Function

    ''' <summary>
    ''' Same procedure as AirThreats, but it keeps squadrons whose class entry has classInfo_(3)
    ''' equal to 5, 7, 10, 11 or 13.
    ''' </summary>
    Private Function AirSupportThreats(ByVal Team As Integer) As String
        Dim Str As String = ""
        Dim s As String
        Dim Vehicle As Integer
        Dim VehName As String
        Dim vNameL(-1) As String
        If IsNothing(FclsMain.SquadronTable) Then
            Return Str
        End If
        For j As Integer = 0 To FclsMain.SquadronTable.Length - 1
            If Not SquadIsNotEnemy(j) Then
                If (FclsMain.SquadronTable(j).unit_flags And 131072) <> 131072 Then
                    Vehicle = FclsMain.SquadronTable(j).entityType - 100
                    Dim cinf As Integer = FclsMain.classTableEntries(Vehicle).vuClassData.classInfo_(3)
                    VehName = FclsMain.GetSquadVehName(j)

                    ' A squadron whose class byte matches none of the values tested in the five
                    ' air lists appears in none of them.
                    If cinf = 5 Or cinf = 7 Or cinf = 10 Or cinf = 11 Or cinf = 13 Or cinf = 13 Then

                        Dim bNewName As Boolean = True
                        For k = 0 To vNameL.Length - 1
                            If vNameL(k) = VehName Then
                                bNewName = False
                            End If
                        Next
                        If bNewName = True Then
                            If vNameL.Length = 0 Then
                                ReDim Preserve vNameL(0)
                            Else
                                ReDim Preserve vNameL(vNameL.Length)
                            End If
                            vNameL(vNameL.Length - 1) = VehName
                        End If
                    End If
                End If
            End If
        Next
        Array.Sort(vNameL)
        Str = ""
        For j As Integer = 0 To vNameL.Length - 1
            If j = vNameL.Length - 1 Then
                s = vNameL(j)
                Str &= s
            Else
                s = vNameL(j)
                Str &= s & ", "
            End If
        Next
        Return Str
    End Function

    ''' <summary>
    ''' Same procedure as AirThreats, but it keeps squadrons whose class entry has classInfo_(3)
    ''' equal to 4, 12 or 14.
    ''' </summary>
    Private Function AirHeloThreats(ByVal Team As Integer) As String
        Dim Str As String = ""
        Dim s As String
        Dim Vehicle As Integer
        Dim VehName As String
        Dim vNameL(-1) As String
        If IsNothing(FclsMain.SquadronTable) Then
            Return Str
        End If
        For j As Integer = 0 To FclsMain.SquadronTable.Length - 1
            If Not SquadIsNotEnemy(j) Then
                If (FclsMain.SquadronTable(j).unit_flags And 131072) <> 131072 Then
                    Vehicle = FclsMain.SquadronTable(j).entityType - 100
                    Dim cinf As Integer = FclsMain.classTableEntries(Vehicle).vuClassData.classInfo_(3)
                    VehName = FclsMain.GetSquadVehName(j)

                    If cinf = 4 Or cinf = 12 Or cinf = 14 Then
                        Dim bNewName As Boolean = True
                        For k = 0 To vNameL.Length - 1
                            If vNameL(k) = VehName Then
                                bNewName = False
                            End If
                        Next
                        If bNewName = True Then
                            If vNameL.Length = 0 Then
                                ReDim Preserve vNameL(0)
                            Else
                                ReDim Preserve vNameL(vNameL.Length)
                            End If
                            vNameL(vNameL.Length - 1) = VehName
                        End If
                    End If
                End If
            End If
        Next
        Array.Sort(vNameL)
        Str = ""
        For j As Integer = 0 To vNameL.Length - 1
            If j = vNameL.Length - 1 Then
                s = vNameL(j)
                Str &= s
            Else
                s = vNameL(j)
                Str &= s & ", "
            End If
        Next
        Return Str
    End Function

    ''' <summary>
    ''' Reads TeamTable(owner of the selected flight).stance(owner of the battalion). It returns
    ''' True unless that relation is RelType.Hostile or RelType.War. Battalion must be a valid index
    ''' into BattalionTable, and both owner bytes must be valid indexes into TeamTable and its
    ''' stance array.
    ''' </summary>
    Private Function BatIsNotEnemy(ByVal Battalion As Integer) As Boolean
        If FclsMain.SelFlightNr = -1 Then Return False
        Dim Result As Boolean = False
        Dim OwnerBat, OwnerFlt As Byte
        OwnerFlt = FclsMain.FlightTable(FclsMain.SelFlightNr).owner
        ' When BattalionTable is empty, OwnerBat keeps its default of 0 and the stance lookup
        ' still runs with that value.
        If FclsMain.BattalionTable.Length > 0 Then
            OwnerBat = FclsMain.BattalionTable(Battalion).owner
        End If
        Dim Stance As Byte = FclsMain.TeamTable(OwnerFlt).stance(OwnerBat)
        If (Stance = FclsMain.RelType.Hostile) Or (Stance = FclsMain.RelType.War) Then
            Result = False
        Else
            Result = True
        End If
        Return Result
    End Function

    ''' <summary>
    ''' Same stance test as BatIsNotEnemy, applied to the owner of SquadronTable(Squadron). There is
    ''' no empty-table guard here, so Squadron must be in range.
    ''' </summary>
    Private Function SquadIsNotEnemy(ByVal Squadron As Integer) As Boolean
        If FclsMain.SelFlightNr = -1 Then Return False
        Dim Result As Boolean = False
        Dim OwnerSqd, OwnerFlt As Byte
        OwnerFlt = FclsMain.FlightTable(FclsMain.SelFlightNr).owner
        OwnerSqd = FclsMain.SquadronTable(Squadron).owner
        Dim Stance As Byte = FclsMain.TeamTable(OwnerFlt).stance(OwnerSqd)
        If (Stance = FclsMain.RelType.Hostile) Or (Stance = FclsMain.RelType.War) Then
            Result = False
        Else
            Result = True
        End If
        Return Result
    End Function

    ''' <summary>
    ''' The takeoff time is the Depart value of waypoint 0, formatted by L.GetTime. The flight needs
    ''' at least one waypoint.
    ''' </summary>
    Private Function TakeoffTime(ByVal FltNr As Integer) As String
        Dim TheTakeoffTime As UInteger = 0
        TheTakeoffTime = FclsMain.FlightTable(FltNr).waypoints(0).Depart

        Return L.GetTime(TheTakeoffTime)
    End Function

    ''' <summary>
    ''' Formats the flight's stored time_on_target with L.GetTime, the same formatter used for the
    ''' takeoff time.
    ''' </summary>
    Private Function TimeOnTarget(ByVal FltNr As Integer) As String
        Dim ToT As UInteger
        ToT = FclsMain.FlightTable(FltNr).time_on_target
        Return L.GetTime(ToT)
    End Function

    ''' <summary>
    ''' Renders a fresh briefing with CreateJpgBriefing and saves it in the format named by the file
    ''' extension. The comparison is case-sensitive, so an extension such as ".JPG" or ".gif" writes
    ''' nothing and returns False. The bitmap is disposed after saving.
    ''' </summary>
    Private Function SaveBriefing(ByVal fName As String) As Boolean
        Dim FormatType As String = System.IO.Path.GetExtension(fName)

        Dim Result As Boolean
        Dim BmJpg As Bitmap = CreateJpgBriefing()
        If FormatType = ".jpg" Then
            BmJpg.Save(fName, Drawing.Imaging.ImageFormat.Jpeg)
            Result = True
        ElseIf FormatType = ".bmp" Then
            BmJpg.Save(fName, Drawing.Imaging.ImageFormat.Bmp)
            Result = True
        ElseIf FormatType = ".png" Then
            BmJpg.Save(fName, Drawing.Imaging.ImageFormat.Png)
            Result = True
        End If
        BmJpg.Dispose()
        Return Result
    End Function

    ''' <summary>
    ''' Saves only the left half of a freshly rendered briefing. WidthG comes from CInt of width
    ''' divided by 2.0, and CInt rounds halves to even. For example, a width of 1240 gives 620, and
    ''' a width of 1241 gives 620.5, which rounds to 620.
    ''' </summary>
    Private Function SaveBriefingA5Left(ByVal fName As String) As Boolean
        Dim Result As Boolean = False
        Dim FormatType As String = System.IO.Path.GetExtension(fName)

        Dim BmHalf As Bitmap
        Dim BmJpgSiteA5l As Bitmap = CreateJpgBriefing()

        Dim WidthG As Integer = CInt(BmJpgSiteA5l.Width / 2.0)
        Dim HeightG As Integer = BmJpgSiteA5l.Height

        BmHalf = New Bitmap(WidthG, HeightG)

        Dim g As Graphics = Graphics.FromImage(BmHalf)

        Dim DestRect As Rectangle = New Rectangle(0, 0, WidthG, HeightG)
        ' Source and destination rectangles are the same and both start at the origin, so the left
        ' WidthG columns are copied pixel for pixel without scaling.
        Dim SourceRect As Rectangle = New Rectangle(0, 0, WidthG, HeightG)
        g.DrawImage(BmJpgSiteA5l, DestRect, SourceRect, GraphicsUnit.Pixel)

        ' The Graphics object is released before the save. Both bitmaps are disposed at the end,
        ' whether or not the extension matched.
        g.Dispose()
        If FormatType = ".jpg" Then
            BmHalf.Save(fName, Drawing.Imaging.ImageFormat.Jpeg)
            Result = True
        ElseIf FormatType = ".bmp" Then
            BmHalf.Save(fName, Drawing.Imaging.ImageFormat.Bmp)
            Result = True
        ElseIf FormatType = ".png" Then
            BmHalf.Save(fName, Drawing.Imaging.ImageFormat.Png)
            Result = True
        End If
        BmJpgSiteA5l.Dispose()
        BmHalf.Dispose()
        Return Result
    End Function

    ''' <summary>
    ''' Saves the right half of a freshly rendered briefing, using the same width calculation,
    ''' extension handling and disposal as SaveBriefingA5Left. For example, with a width of 1240 the
    ''' source covers columns 620 to 1239.
    ''' </summary>
    Private Function SaveBriefingA5Right(ByVal fName As String) As Boolean
        Dim Result As Boolean = False
        Dim FormatType As String = System.IO.Path.GetExtension(fName)

        Dim BmHalf As Bitmap
        Dim BmJpgSiteA5r As Bitmap = CreateJpgBriefing()

        Dim WidthG As Integer = CInt(BmJpgSiteA5r.Width / 2.0)
        Dim HeightG As Integer = BmJpgSiteA5r.Height

        BmHalf = New Bitmap(WidthG, HeightG)

        Dim g As Graphics = Graphics.FromImage(BmHalf)

        ' SourceRect picks the right half of the briefing and DestRect places it at the left edge
        ' of BmHalf.
        Dim SourceRect As Rectangle = New Rectangle(WidthG, 0, WidthG, HeightG)
        Dim DestRect As Rectangle = New Rectangle(0, 0, WidthG, HeightG)
        g.DrawImage(BmJpgSiteA5r, DestRect, SourceRect, GraphicsUnit.Pixel)

        g.Dispose()
        If FormatType = ".jpg" Then
            BmHalf.Save(fName, Drawing.Imaging.ImageFormat.Jpeg)
            Result = True
        ElseIf FormatType = ".bmp" Then
            BmHalf.Save(fName, Drawing.Imaging.ImageFormat.Bmp)
            Result = True
        ElseIf FormatType = ".png" Then
            BmHalf.Save(fName, Drawing.Imaging.ImageFormat.Png)
            Result = True
        End If
        BmJpgSiteA5r.Dispose()
        BmHalf.Dispose()
        Return Result
    End Function

    ''' <summary>
    ''' Copies pnlWx.BackgroundImage into a new Bitmap, so the panel's own image is never saved or
    ''' disposed here. The extension chooses the format in the same way as SaveBriefing. The panel
    ''' must have a background image set.
    ''' </summary>
    Private Function SaveWx(ByVal fName As String) As Boolean
        Dim BmJpg As Bitmap = New Bitmap(Me.pnlWx.BackgroundImage)
        Dim Result As Boolean
        Dim FormatType As String = System.IO.Path.GetExtension(fName)

        If FormatType = ".jpg" Then
            BmJpg.Save(fName, ImageFormat.Jpeg)
            Result = True
        ElseIf FormatType = ".bmp" Then
            BmJpg.Save(fName, ImageFormat.Bmp)
            Result = True
        ElseIf FormatType = ".png" Then
            BmJpg.Save(fName, ImageFormat.Png)
            Result = True
        End If
        BmJpg.Dispose()
        Return Result
    End Function

    ''' <summary>
    ''' Returns the target ID of the first waypoint whose Action is 9 or higher. If no waypoint
    ''' qualifies, the VU_ID is returned with its default field values.
    ''' </summary>
    Private Function GetTgtId(ByVal FltNr As Integer) As F4Structs.VU_ID
        Dim TId As F4Structs.VU_ID
        For i As Integer = 0 To FclsMain.FlightTable(FltNr).waypoints.Length - 1
            If FclsMain.FlightTable(FltNr).waypoints(i).Action >= 9 Then
                TId.num_ = FclsMain.FlightTable(FltNr).waypoints(i).TargetID.num_
                TId.creator_ = FclsMain.FlightTable(FltNr).waypoints(i).TargetID.creator_
                Exit For
            End If
        Next
        Return TId
    End Function

    ''' <summary>
    ''' A target with num_ equal to 0 gives an empty name without calling FclsMain.GetObjTName.
    ''' </summary>
    Private Function GetTgtName(ByVal Tgt As F4Structs.VU_ID) As String
        Dim TName As String

        If Tgt.num_ = 0 Then ' unknown
            TName = ""
        Else
            TName = FclsMain.GetObjTName(Tgt)
        End If
        Return TName
    End Function

    ''' <summary>
    ''' Resolves a building name through a chain of table lookups. GetObjCt gives the class index of
    ''' the target object, or -1. That class entry's dataType selects an ObjectDataEntries record,
    ''' and FirstFeature plus TargetBuilding selects a FeatureEntryDataTable row. For example, a
    ''' FirstFeature of 40 and a TargetBuilding of 3 read row 43. Any failed check returns "".
    ''' </summary>
    Private Function GetTgtBuilding(ByVal Tgt As F4Structs.VU_ID, ByVal TargetBuilding As Integer) As String
        Dim TName As String = ""
        Dim TId As Integer = FclsMain.GetObjCt(Tgt)

        If TId > -1 Then
            Dim Ty As Integer = FclsMain.classTableEntries(TId).dataType
            ' A dataType of -1 means there is no object data record, so no feature lookup is tried
            ' and the name stays empty.
            If Ty <> -1 Then
                Dim fdt As Integer = FclsMain.ObjectDataEntries(Ty).FirstFeature + TargetBuilding
                ' determine featuretype of building
                Dim FF As Integer = FclsMain.FeatureEntryDataTable(fdt).Index  ' index of feature in FeatureEntry
                ' The feature row's Index points back into classTableEntries. That entry's
                ' dataType then selects the FeatureDataEntries record whose Name is cleaned by
                ' L.FixName.
                Dim Typ As Integer = FclsMain.classTableEntries(FF).dataType
                TName = L.FixName(FclsMain.FeatureDataEntries(Typ).Name)
            End If
        End If
        Return TName
    End Function

#End Region

End Class
