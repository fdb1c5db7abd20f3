' Loads a saved data cartridge file, read as an INI file, into the shared tables held on fclsMain,
' one section loader at a time. LoadCallsign is the entry point: it checks the file, runs each
' section loader in its own Try so a failing section sets a bit in LoadError without stopping the
' rest, then calls CheckLabelColor on fclsMain.cntDTC. The STPT, PPT and line loaders each clear
' their table, copy origin, campaign size, terrain and projection settings from fclsMain into the
' shared coordinate converter, and read numbered keys from the STPT section. They split each
' comma-separated value and store feet positions together with derived north and east text. The
' converter settings must be copied before any FeetToCoordsBoth call, which is why every loader
' repeats that step.
Partial Public Class clsLoadDTC
    Dim P As New clsPhyconst
    Dim objIni As New clsIni 'ini file handler
    ''' <summary>
    ''' Shared by all loaders below; each one overwrites its origin and projection properties before
    ''' use, so its state reflects whichever loader ran last.
    ''' </summary>
    Dim objC As New clsCoordinates 'coordinate conversion handler
    Dim SH As New clsStringHelper 'string helper


    ''' <summary>
    ''' Returns False without touching LoadError when Version is False, and False with LoadError =
    ''' -1 when the file is missing. Otherwise LoadError starts at 0 and each failing section ORs in
    ''' its own CallsignError flag, so failures combine: a failed PPT and Radio section leave both
    ''' flags set. It returns True whenever the file existed, even with LoadError nonzero, so
    ''' callers must test LoadError to see partial failures.
    ''' </summary>
    Public Function LoadCallsign(ByVal fName As String, ByVal Version As Boolean, ByRef LoadError As Integer)
        If Version = False Then Return False
        If Not System.IO.File.Exists(fName) Then
            LoadError = -1
            Return False
        Else
            LoadError = 0
        End If

        ' STPT
        Try
            ' An exception escaping one loader is recorded here and the next section still loads;
            ' sections are filled in the order of these blocks.
            GetCallsignSTPT(fName)
        Catch ex As Exception
            LoadError = LoadError Or fclsMain.CallsignError.Stpt
        End Try
        ' PPT
        Try
            GetCallsignPPT(fName)
        Catch ex As Exception
            LoadError = LoadError Or fclsMain.CallsignError.Ppt
        End Try
        ' line
        Try
            GetCallsignLine(fName)
        Catch ex As Exception
            LoadError = LoadError Or fclsMain.CallsignError.Line
        End Try
        ' target
        Try
            GetCallsignWpnTarget(fName)
        Catch ex As Exception
            LoadError = LoadError Or fclsMain.CallsignError.WpnTgt
        End Try
        ' open / closed
        Try
            GetCallsignOpen(fName)
        Catch ex As Exception
            LoadError = LoadError Or fclsMain.CallsignError.Open
        End Try
        ' harpoon
        Try
            GetCallsignHarpoon(fName)
        Catch ex As Exception
            LoadError = LoadError Or fclsMain.CallsignError.Harpoon
        End Try
        ' EWS
        Try
            GetCallsignEWS(fName)
        Catch ex As Exception
            LoadError = LoadError Or fclsMain.CallsignError.Ews
        End Try
        ' MFD
        Try
            GetCallsignMFD(fName)
        Catch ex As Exception
            LoadError = LoadError Or fclsMain.CallsignError.Mfd
        End Try
        ' Bullseye
        Try
            GetCallsignBullseye(fName)
        Catch ex As Exception
            LoadError = LoadError Or fclsMain.CallsignError.Bullseye
        End Try
        ' Radio
        Try
            GetCallsignRadio(fName)
        Catch ex As Exception
            LoadError = LoadError Or fclsMain.CallsignError.Radio
        End Try
        ' Comm
        Try
            GetCallsignComm(fName)
        Catch ex As Exception
            LoadError = LoadError Or fclsMain.CallsignError.Comm
        End Try
        ' Nav offsets
        Try
            GetCallsignNavOffsets(fName)
        Catch ex As Exception
            LoadError = LoadError Or fclsMain.CallsignError.NavOffset
        End Try
        ' Hud
        Try
            GetCallsignHud(fName)
        Catch ex As Exception
            LoadError = LoadError Or fclsMain.CallsignError.Hud
        End Try
        'ICP
        Try
            GetCallsignIcp(fName)
        Catch ex As Exception
            LoadError = LoadError Or fclsMain.CallsignError.Icp
        End Try
        'IFF
        Try
            GetCallsignIff(fName)
        Catch ex As Exception
            LoadError = LoadError Or fclsMain.CallsignError.Iff
        End Try
        ' View
        Try
            GetCallsignView(fName)
        Catch ex As Exception
            LoadError = LoadError Or fclsMain.CallsignError.View
        End Try
        ' OTW
        Try
            GetCallsignOtw(fName)
        Catch ex As Exception
            LoadError = LoadError Or fclsMain.CallsignError.Otw
        End Try
        ' weapons
        Try
            GetCallsignWeapons(fName)
        Catch ex As Exception
            LoadError = LoadError Or fclsMain.CallsignError.Weapons
        End Try
        ' harm
        Try
            GetCallsignHarm(fName)
        Catch ex As Exception
            LoadError = LoadError Or fclsMain.CallsignError.Harm
        End Try
        ' laser
        Try
            GetCallsignLaser(fName)
        Catch ex As Exception
            LoadError = LoadError Or fclsMain.CallsignError.Laser
        End Try
        ' AIM
        Try
            GetCallsignAIM(fName)
        Catch ex As Exception
            LoadError = LoadError Or fclsMain.CallsignError.Aim
        End Try
        ' AGM
        Try
            GetCallsignAGM(fName)
        Catch ex As Exception
            LoadError = LoadError Or fclsMain.CallsignError.Agm
        End Try
        ' AGB
        Try
            GetCallsignAGB(fName)
        Catch ex As Exception
            LoadError = LoadError Or fclsMain.CallsignError.Agb
        End Try
        ' Sensors
        Try
            GetCallsignSnsr(fName)
        Catch ex As Exception
            LoadError = LoadError Or fclsMain.CallsignError.Snsr
        End Try
        ' Light
        Try
            GetCallsignLight(fName)
        Catch ex As Exception
            LoadError = LoadError Or fclsMain.CallsignError.Light
        End Try

        ' Runs after every section has been attempted, whether or not any of them failed.
        fclsMain.cntDTC.CheckLabelColor()
        Return True
    End Function

    Public Sub GetCallsignSTPT(ByVal fName As String)
        Dim xFeet As Single
        Dim yFeet As Single
        Dim iniTmp As String
        Dim tmpFalconX As String
        Dim tmpFalconY As String
        Dim tmpFalconZ As String
        Dim tmpAction As String
        Dim tmpTarget As String
        Dim cNorthEast As String
        Dim objIniEntry As String

        ' When the file is missing the table keeps its previous contents, unlike GetCallsignLine,
        ' which clears first.
        If Not System.IO.File.Exists(fName) Then Exit Sub
        ' Marks every steerpoint unused (action -1) and resets every matching tblCampTgt target;
        ' tblCampTgt is indexed with the same i, so it must have at least as many entries as
        ' tblCampSTPT.
        For i As Integer = 0 To fclsMain.tblCampSTPT.Length - 1
            fclsMain.tblCampSTPT(i).FalconX = "0.000000"
            fclsMain.tblCampSTPT(i).FalconY = "0.000000"
            fclsMain.tblCampSTPT(i).FalconZ = "0.000000"
            fclsMain.tblCampSTPT(i).North = "00,00.000"
            fclsMain.tblCampSTPT(i).East = "000,00.000"
            fclsMain.tblCampSTPT(i).Action = "-1"
            fclsMain.tblCampTgt(i).Target = "Not set"
        Next

        tmpTarget = ""
        ' Copy variables to coordinate handler
        objC.FALCON_ORIGIN_LAT = fclsMain.FALCON_ORIGIN_LAT
        objC.FALCON_ORIGIN_LONG = fclsMain.FALCON_ORIGIN_LONG
        objC.CampW = fclsMain.CampW
        objC.CampH = fclsMain.CampH
        objC.EnableNewTerrain = fclsMain.g_bEnableNewTerrain
        objC.TransverseMercatorMeta = fclsMain.TransverseMercatorMeta

        ' Reads the fixed keys target_0 to target_23, so tblCampSTPT needs at least 24 entries
        ' even though the reset loop above uses its actual length.
        For I As Integer = 0 To 23
            tmpFalconX = "0.000000"
            tmpFalconY = "0.000000"
            tmpFalconZ = "0.000000"
            tmpAction = "-1"
            tmpTarget = ""

            objIniEntry = "target_" & CStr(I)
            iniTmp = objIni.INIRead(fName, "STPT", objIniEntry)
            ' An empty value skips parsing, leaving the defaults set just above and an empty
            ' Target.
            If Not iniTmp = "" Then
                Try
                    ' The value is comma-separated as x, y, z, action, target; FirstWordCsv takes
                    ' the leading field and CutFirstWordCsv drops it, so the text shrinks field by
                    ' field. Any exception resets all five fields, with the target shown as Not
                    ' set.
                    tmpFalconX = SH.FirstWordCsv(iniTmp)
                    iniTmp = SH.CutFirstWordCsv(iniTmp)
                    tmpFalconY = SH.FirstWordCsv(iniTmp)
                    iniTmp = SH.CutFirstWordCsv(iniTmp)
                    tmpFalconZ = SH.FirstWordCsv(iniTmp)
                    iniTmp = SH.CutFirstWordCsv(iniTmp)
                    tmpAction = SH.FirstWordCsv(iniTmp)
                    iniTmp = SH.CutFirstWordCsv(iniTmp)
                    tmpTarget = SH.FirstWordCsv(iniTmp)
                Catch ex As Exception
                    tmpFalconX = "0.000000"
                    tmpFalconY = "0.000000"
                    tmpFalconZ = "0.000000"
                    tmpAction = "-1"
                    tmpTarget = "Not set"
                End Try
            End If
            ' Both sides are converted to numbers; a point at 0,0 is treated as
            ' unused and its action forced to -1. Non-numeric text counts as 0 here, as it does
            ' in the position checks below.
            If If(IsNumeric(tmpFalconX), CSng(tmpFalconX), 0) = 0 And If(IsNumeric(tmpFalconY), CSng(tmpFalconY), 0) = 0 Then tmpAction = -1

            ' The first CSV field is stored in FalconY and the second in FalconX: a value starting
            ' 1000,2000 gives FalconY = 1000 and FalconX = 2000. Non-numeric fields become 0.
            If IsNumeric(tmpFalconX) Then
                fclsMain.tblCampSTPT(I).FalconY = CSng(tmpFalconX)
            Else
                fclsMain.tblCampSTPT(I).FalconY = 0
            End If
            If IsNumeric(tmpFalconY) Then
                fclsMain.tblCampSTPT(I).FalconX = CSng(tmpFalconY)
            Else
                fclsMain.tblCampSTPT(I).FalconX = 0
            End If
            If IsNumeric(tmpFalconZ) Then
                fclsMain.tblCampSTPT(I).FalconZ = CSng(tmpFalconZ)
            Else
                fclsMain.tblCampSTPT(I).FalconZ = 0
            End If
            ' A non-numeric action becomes 0, not the -1 used for unused points.
            If IsNumeric(tmpAction) Then
                fclsMain.tblCampSTPT(I).Action = CInt(tmpAction)
            Else
                fclsMain.tblCampSTPT(I).Action = 0
            End If
            ' A target of -1 in the file is stored as display text instead of the number.
            If tmpTarget = "-1" Then tmpTarget = "Not Set"

            fclsMain.tblCampSTPT(I).Target = tmpTarget

            ' Convert feet to coordinates
            xFeet = fclsMain.tblCampSTPT(I).FalconX
            yFeet = fclsMain.tblCampSTPT(I).FalconY
            cNorthEast = objC.FeetToCoordsBoth(yFeet, xFeet)

            ' The converter returns one combined string, from which the north and east parts are
            ' taken separately.
            fclsMain.tblCampSTPT(I).North = objC.GetNorthDeg(cNorthEast)
            fclsMain.tblCampSTPT(I).East = objC.GetEastDeg(cNorthEast)
        Next
    End Sub

    ''' <summary>
    ''' Follows the GetCallsignSTPT pattern for the ppt_ keys of the STPT section, whose values hold
    ''' x, y, z, range and code; unlike steerpoints, no zero-position check marks entries as unused.
    ''' </summary>
    Public Sub GetCallsignPPT(ByVal fName As String)
        Dim xFeet As Single
        Dim yFeet As Single
        Dim iniTmp As String
        Dim tmpFalconX As String
        Dim tmpFalconY As String
        Dim tmpFalconZ As String
        Dim tmpFalconRNG As String
        Dim tmpCode As String
        Dim cNorthEast As String
        Dim objIniEntry As String

        If Not System.IO.File.Exists(fName) Then Exit Sub
        ' Resets exactly 15 entries; North, East and Name are not reset here, but the loop below
        ' overwrites them for every entry.
        For i As Integer = 0 To 14
            fclsMain.tblCampPPT(i).FalconX = "0.000000"
            fclsMain.tblCampPPT(i).FalconY = "0.000000"
            fclsMain.tblCampPPT(i).FalconZ = "0.000000"
            fclsMain.tblCampPPT(i).FalconRNG = "0.000000"
            fclsMain.tblCampPPT(i).Code = ""
        Next

        ' Copy variables to coordinate handler
        objC.FALCON_ORIGIN_LAT = fclsMain.FALCON_ORIGIN_LAT
        objC.FALCON_ORIGIN_LONG = fclsMain.FALCON_ORIGIN_LONG
        objC.CampW = fclsMain.CampW
        objC.CampH = fclsMain.CampH
        objC.EnableNewTerrain = fclsMain.g_bEnableNewTerrain
        objC.TransverseMercatorMeta = fclsMain.TransverseMercatorMeta

        For I As Integer = 0 To 14
            tmpFalconX = "0.000000"
            tmpFalconY = "0.000000"
            tmpFalconZ = "0.000000"
            tmpFalconRNG = "0.000000"
            tmpCode = ""

            objIniEntry = "ppt_" & CStr(I)
            iniTmp = objIni.INIRead(fName, "STPT", objIniEntry)
            ' Parsing stops after the fifth field; any text after the code is ignored, and a parse
            ' exception restores all five defaults.
            If Not iniTmp = "" Then
                Try
                    tmpFalconX = SH.FirstWordCsv(iniTmp)
                    iniTmp = SH.CutFirstWordCsv(iniTmp)
                    tmpFalconY = SH.FirstWordCsv(iniTmp)
                    iniTmp = SH.CutFirstWordCsv(iniTmp)
                    tmpFalconZ = SH.FirstWordCsv(iniTmp)
                    iniTmp = SH.CutFirstWordCsv(iniTmp)
                    tmpFalconRNG = SH.FirstWordCsv(iniTmp)
                    iniTmp = SH.CutFirstWordCsv(iniTmp)
                    tmpCode = SH.FirstWordCsv(iniTmp)
                Catch ex As Exception
                    tmpFalconX = "0.000000"
                    tmpFalconY = "0.000000"
                    tmpFalconZ = "0.000000"
                    tmpFalconRNG = "0.000000"
                    tmpCode = ""
                End Try
            End If

            ' Same swap as for steerpoints: the first CSV field lands in FalconY, the second in
            ' FalconX.
            If IsNumeric(tmpFalconX) Then
                fclsMain.tblCampPPT(I).FalconY = CSng(tmpFalconX)
            Else
                fclsMain.tblCampPPT(I).FalconY = 0
            End If
            If IsNumeric(tmpFalconY) Then
                fclsMain.tblCampPPT(I).FalconX = CSng(tmpFalconY)
            Else
                fclsMain.tblCampPPT(I).FalconX = 0
            End If
            If IsNumeric(tmpFalconZ) Then
                fclsMain.tblCampPPT(I).FalconZ = CSng(tmpFalconZ)
            Else
                fclsMain.tblCampPPT(I).FalconZ = 0
            End If
            If IsNumeric(tmpFalconRNG) Then
                ' The range is kept as read, with no conversion to coordinates.
                fclsMain.tblCampPPT(I).FalconRNG = CSng(tmpFalconRNG)
            Else
                fclsMain.tblCampPPT(I).FalconRNG = 0
            End If
            fclsMain.tblCampPPT(I).Code = tmpCode
            ' The display name is looked up from the code even when the code is empty because the
            ' key was blank or parsing failed.
            fclsMain.tblCampPPT(I).Name = fclsMain.GetSAMName(tmpCode)

            ' Convert feet to coordinates
            xFeet = fclsMain.tblCampPPT(I).FalconX
            yFeet = fclsMain.tblCampPPT(I).FalconY
            cNorthEast = objC.FeetToCoordsBoth(yFeet, xFeet)

            fclsMain.tblCampPPT(I).North = objC.GetNorthDeg(cNorthEast)
            fclsMain.tblCampPPT(I).East = objC.GetEastDeg(cNorthEast)
        Next
    End Sub

    ''' <summary>
    ''' Loads 24 line points from the keys lineSTPT_0 to lineSTPT_23, each value holding only x, y
    ''' and z.
    ''' </summary>
    Public Sub GetCallsignLine(ByVal fName As String)
        ' This reset runs before the file check, so a missing file leaves the line table cleared
        ' rather than unchanged.
        For i As Integer = 0 To 23
            fclsMain.tblCampLine(i).FalconX = "0.000000"
            fclsMain.tblCampLine(i).FalconY = "0.000000"
            fclsMain.tblCampLine(i).FalconZ = "0.000000"
            fclsMain.tblCampLine(i).North = "00,00.000"
            fclsMain.tblCampLine(i).East = "000,00.000"
        Next
        If Not System.IO.File.Exists(fName) Then Exit Sub

        ' Copy variables to coordinate handler
        objC.FALCON_ORIGIN_LAT = fclsMain.FALCON_ORIGIN_LAT
        objC.FALCON_ORIGIN_LONG = fclsMain.FALCON_ORIGIN_LONG
        objC.CampW = fclsMain.CampW
        objC.CampH = fclsMain.CampH
        objC.EnableNewTerrain = fclsMain.g_bEnableNewTerrain
        objC.TransverseMercatorMeta = fclsMain.TransverseMercatorMeta

        Dim xFeet As Single
        Dim yFeet As Single
        Dim tmpFalconX As String
        Dim tmpFalconY As String
        Dim tmpFalconZ As String
        Dim cNorthEast As String
        Dim objIniEntry As String

        For I As Integer = 0 To 23
            tmpFalconX = "0.000000"
            tmpFalconY = "0.000000"
            tmpFalconZ = "0.000000"

            objIniEntry = "lineSTPT_" & CStr(I)
            ' Declared inside the loop, so each key starts from a fresh read; an empty value keeps
            ' the 0.000000 defaults.
            Dim iniTmp As String = objIni.INIRead(fName, "STPT", objIniEntry)
            If Not iniTmp = "" Then
                Try
                    tmpFalconX = SH.FirstWordCsv(iniTmp)
                    iniTmp = SH.CutFirstWordCsv(iniTmp)
                    tmpFalconY = SH.FirstWordCsv(iniTmp)
                    iniTmp = SH.CutFirstWordCsv(iniTmp)
                    tmpFalconZ = SH.FirstWordCsv(iniTmp)
                Catch ex As Exception
                    tmpFalconX = "0.000000"
                    tmpFalconY = "0.000000"
                    tmpFalconZ = "0.000000"
                End Try
            End If

            ' Same swap of the first two CSV fields into FalconY and FalconX as in the other
            ' loaders.
            If IsNumeric(tmpFalconX) Then
                fclsMain.tblCampLine(I).FalconY = CSng(tmpFalconX)
            Else
                fclsMain.tblCampLine(I).FalconY = 0
            End If
            If IsNumeric(tmpFalconY) Then
                fclsMain.tblCampLine(I).FalconX = CSng(tmpFalconY)
            Else
                fclsMain.tblCampLine(I).FalconX = 0
            End If
            If IsNumeric(tmpFalconZ) Then
                fclsMain.tblCampLine(I).FalconZ = CSng(tmpFalconZ)
            Else
                fclsMain.tblCampLine(I).FalconZ = 0
            End If

            ' Convert feet to coordinates
            xFeet = fclsMain.tblCampLine(I).FalconX
            yFeet = fclsMain.tblCampLine(I).FalconY
            ' Every point is converted, including ones left at 0,0, so unused points get whatever
            ' coordinates the converter gives for feet position 0,0.
            cNorthEast = objC.FeetToCoordsBoth(yFeet, xFeet)

            fclsMain.tblCampLine(I).North = objC.GetNorthDeg(cNorthEast)
            fclsMain.tblCampLine(I).East = objC.GetEastDeg(cNorthEast)
        Next


    End Sub


End Class
