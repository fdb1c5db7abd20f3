' Loads a mission's point tables from an INI-style file into arrays on the main form: steerpoints,
' PPT entries, line points, weapon targets and a small set of extra targets. Each public method
' follows the same path: if the file exists, it resets its table to defaults, copies the map
' settings from the main form into objC, then reads numbered keys from the "STPT" section one at a
' time. The fields of each key are taken off in order and checked with IsNumeric. They are stored
' with the first two swapped into FalconY and FalconX, then converted through objC into North and
' East strings. Each method sets up objC itself, so none depends on another having run first.
Option Strict Off
Option Explicit On
Imports System.IO

Partial Public Class clsLoadDTC

    ''' <summary>
    ''' Fills tblMissionSTPT from keys target_0 through target_23. When fName does not exist, the
    ''' method does nothing, and the table keeps whatever it held before rather than being reset to
    ''' defaults.
    ''' </summary>
    Public Sub GetMissionSTPT(ByVal fName As String)
        If File.Exists(fName) Then
            Dim _tmpSrc As String
            Dim _STPT_X, _STPT_Y As String
            Dim _STPT_Z As String
            Dim _Action As String
            Dim _Name As String
            Dim _STPT_COORD_X, _STPT_COORD_Y As Single
            Dim _STPT_COORD As String
            Dim _tmpRead As String
            Dim i As Integer
            ' Resets every entry of the table, not just the 24 read below, so any entries past
            ' index 23 stay at these defaults after loading.
            For i = 0 To My.Forms.fclsMain.tblMissionSTPT.Length - 1
                My.Forms.fclsMain.tblMissionSTPT(i).FalconX = "0.000000"
                My.Forms.fclsMain.tblMissionSTPT(i).FalconY = "0.000000"
                My.Forms.fclsMain.tblMissionSTPT(i).FalconZ = "0.000000"
                My.Forms.fclsMain.tblMissionSTPT(i).North = "00,00.000"
                My.Forms.fclsMain.tblMissionSTPT(i).East = "000,00.000"
                My.Forms.fclsMain.tblMissionSTPT(i).Action = "-1"
                My.Forms.fclsMain.tblMissionSTPT(i).Target = "Not set"
            Next i
            ' _Name is set again at the start of every pass below, so this initial value is never
            ' stored in the table.
            _Name = ""
            ' Preparaing clsCoordinates
            objC.FALCON_ORIGIN_LAT = My.Forms.fclsMain.FALCON_ORIGIN_LAT
            ' This block configures objC from the main form before any conversion, because
            ' FeetToCoordsBoth and the North/East getters below work from these origin, campaign
            ' size, terrain and projection settings.
            objC.FALCON_ORIGIN_LONG = My.Forms.fclsMain.FALCON_ORIGIN_LONG
            objC.CampW = My.Forms.fclsMain.CampW
            objC.CampH = My.Forms.fclsMain.CampH
            objC.EnableNewTerrain = My.Forms.fclsMain.g_bEnableNewTerrain
            objC.TransverseMercatorMeta = My.Forms.fclsMain.TransverseMercatorMeta
            ' The count of 24 is fixed here. The defaults set at the top of each pass matter
            ' because an empty read skips parsing and stores them as the entry.
            For i = 0 To 23
                _STPT_X = "0.000000"
                _STPT_Y = "0.000000"
                _STPT_Z = "0.000000"
                _Action = "-1"
                _Name = "Not set"
                _tmpSrc = "target_" & i
                ' An empty result skips parsing entirely, so the entry is stored with the defaults
                ' set just above.
                _tmpRead = objIni.INIRead(fName, "STPT", _tmpSrc)
                If _tmpRead <> "" Then
                    ' Fields are read in a fixed order (X, Y, Z, action, name). Each is taken with
                    ' SH.FirstWordCsv and then removed with SH.CutFirstWordCsv, so the next call
                    ' sees the following field. If any step throws, the catch restores all five
                    ' defaults, so a partly parsed entry is discarded rather than kept
                    ' half-filled.
                    Try
                        _STPT_X = SH.FirstWordCsv(_tmpRead)
                        _tmpRead = SH.CutFirstWordCsv(_tmpRead)
                        _STPT_Y = SH.FirstWordCsv(_tmpRead)
                        _tmpRead = SH.CutFirstWordCsv(_tmpRead)
                        _STPT_Z = SH.FirstWordCsv(_tmpRead)
                        _tmpRead = SH.CutFirstWordCsv(_tmpRead)
                        _Action = SH.FirstWordCsv(_tmpRead)
                        _tmpRead = SH.CutFirstWordCsv(_tmpRead)
                        _Name = SH.FirstWordCsv(_tmpRead)
                    Catch ex As Exception
                        _STPT_X = "0.000000"
                        _STPT_Y = "0.000000"
                        _STPT_Z = "0.000000"
                        _Action = "-1"
                        _Name = "Not set"
                    End Try
                End If
                ' Z is writen as FEET
                If IsNumeric(_STPT_X) Then
                    ' The first field goes to FalconY and the second to FalconX, so the file's
                    ' order is the reverse of the table's naming. For example, fields 1000.5 and
                    ' 2000.25 give FalconY = 1000.5 and FalconX = 2000.25. A value that fails
                    ' IsNumeric is stored as 0.
                    My.Forms.fclsMain.tblMissionSTPT(i).FalconY = _STPT_X
                Else
                    My.Forms.fclsMain.tblMissionSTPT(i).FalconY = 0
                End If
                If IsNumeric(_STPT_Y) Then
                    My.Forms.fclsMain.tblMissionSTPT(i).FalconX = _STPT_Y
                Else
                    My.Forms.fclsMain.tblMissionSTPT(i).FalconX = 0
                End If
                If IsNumeric(_STPT_Z) Then
                    My.Forms.fclsMain.tblMissionSTPT(i).FalconZ = _STPT_Z
                Else
                    My.Forms.fclsMain.tblMissionSTPT(i).FalconZ = 0
                End If
                ' A missing or empty key leaves the action at "-1", but a present key whose action
                ' field is not numeric stores 0, so the two cases end up with different values.
                If IsNumeric(_Action) Then
                    My.Forms.fclsMain.tblMissionSTPT(i).Action = _Action
                Else
                    My.Forms.fclsMain.tblMissionSTPT(i).Action = 0
                End If
                ' A name of "-1" is shown as "Not Set" with a capital S, while the default is "Not
                ' set", so code comparing Target text meets both spellings.
                If _Name = "-1" Then _Name = "Not Set"
                My.Forms.fclsMain.tblMissionSTPT(i).Target = _Name
                ' The coordinates are read back from the table rather than from the parsed
                ' strings, so a field already replaced by 0 converts as 0.
                _STPT_COORD_X = My.Forms.fclsMain.tblMissionSTPT(i).FalconX
                _STPT_COORD_Y = My.Forms.fclsMain.tblMissionSTPT(i).FalconY
                ' FeetToCoordsBoth is given the Y value first and the X value second, so the first
                ' field of the file is passed first. It returns one string from which GetNorthDeg
                ' and GetEastDeg each take their part.
                _STPT_COORD = objC.FeetToCoordsBoth(_STPT_COORD_Y, _STPT_COORD_X)
                My.Forms.fclsMain.tblMissionSTPT(i).North = objC.GetNorthDeg(_STPT_COORD)
                My.Forms.fclsMain.tblMissionSTPT(i).East = objC.GetEastDeg(_STPT_COORD)
            Next i
        End If
    End Sub

    ''' <summary>
    ''' Fills tblMissionPPT from keys ppt_0 through ppt_14 in the same "STPT" section. Each entry
    ''' carries a range and a code in place of an action and a target name.
    ''' </summary>
    Public Sub GetMissionPPT(ByVal fName As String)
        If File.Exists(fName) Then
            Dim _tmpSrc As String
            Dim _PPT_X, _PPT_Y, _PPT_Z, _PPT_Rng As String
            Dim _PPT_Code As String
            Dim _STPT_COORD_X, _STPT_COORD_Y As Single
            Dim _STPT_COORD As String
            Dim _tmpRead As String
            Dim i As Integer
            ' The reset leaves North, East and Name untouched, but the read loop below overwrites
            ' all three for each of the 15 entries, so none keeps an old value once the file
            ' exists.
            For i = 0 To 14
                My.Forms.fclsMain.tblMissionPPT(i).FalconX = "0.000000"
                My.Forms.fclsMain.tblMissionPPT(i).FalconY = "0.000000"
                My.Forms.fclsMain.tblMissionPPT(i).FalconZ = "0.000000"
                My.Forms.fclsMain.tblMissionPPT(i).FalconRNG = "0.000000"
                My.Forms.fclsMain.tblMissionPPT(i).Code = ""
            Next i
            ' Preparaing clsCoordinates
            objC.FALCON_ORIGIN_LAT = My.Forms.fclsMain.FALCON_ORIGIN_LAT
            objC.FALCON_ORIGIN_LONG = My.Forms.fclsMain.FALCON_ORIGIN_LONG
            objC.CampW = My.Forms.fclsMain.CampW
            objC.CampH = My.Forms.fclsMain.CampH
            objC.EnableNewTerrain = My.Forms.fclsMain.g_bEnableNewTerrain
            objC.TransverseMercatorMeta = My.Forms.fclsMain.TransverseMercatorMeta
            For i = 0 To 14
                _PPT_X = "0.000000"
                _PPT_Y = "0.000000"
                _PPT_Z = "0.000000"
                _PPT_Rng = "0.000000"
                _PPT_Code = ""
                ' These keys share the "STPT" section with the steerpoint, line and target keys
                ' and differ only by their prefix.
                _tmpSrc = "ppt_" & i
                _tmpRead = objIni.INIRead(fName, "STPT", _tmpSrc)
                If _tmpRead <> "" Then
                    Try
                        _PPT_X = SH.FirstWordCsv(_tmpRead)
                        _tmpRead = SH.CutFirstWordCsv(_tmpRead)
                        _PPT_Y = SH.FirstWordCsv(_tmpRead)
                        _tmpRead = SH.CutFirstWordCsv(_tmpRead)
                        _PPT_Z = SH.FirstWordCsv(_tmpRead)
                        _tmpRead = SH.CutFirstWordCsv(_tmpRead)
                        _PPT_Rng = SH.FirstWordCsv(_tmpRead)
                        _tmpRead = SH.CutFirstWordCsv(_tmpRead)
                        _PPT_Code = SH.FirstWordCsv(_tmpRead)
                    Catch ex As Exception
                        _PPT_X = "0.000000"
                        _PPT_Y = "0.000000"
                        _PPT_Z = "0.000000"
                        _PPT_Rng = "0.000000"
                        _PPT_Code = ""
                    End Try
                End If
                ' PPT
                If IsNumeric(_PPT_X) Then
                    My.Forms.fclsMain.tblMissionPPT(i).FalconY = _PPT_X
                Else
                    My.Forms.fclsMain.tblMissionPPT(i).FalconY = 0
                End If
                If IsNumeric(_PPT_Y) Then
                    My.Forms.fclsMain.tblMissionPPT(i).FalconX = _PPT_Y
                Else
                    My.Forms.fclsMain.tblMissionPPT(i).FalconX = 0
                End If
                If IsNumeric(_PPT_Z) Then
                    My.Forms.fclsMain.tblMissionPPT(i).FalconZ = _PPT_Z
                Else
                    My.Forms.fclsMain.tblMissionPPT(i).FalconZ = 0
                End If
                ' A range that is missing stays "0.000000", while one that is present but not
                ' numeric becomes 0.
                If IsNumeric(_PPT_Rng) Then
                    My.Forms.fclsMain.tblMissionPPT(i).FalconRNG = _PPT_Rng
                Else
                    My.Forms.fclsMain.tblMissionPPT(i).FalconRNG = 0
                End If
                ' The code is stored as read, even when empty, and the main form's GetSAMName
                ' turns it into the display name. An unused slot therefore passes an empty code to
                ' GetSAMName.
                My.Forms.fclsMain.tblMissionPPT(i).Code = _PPT_Code
                My.Forms.fclsMain.tblMissionPPT(i).Name = My.Forms.fclsMain.GetSAMName(_PPT_Code)
                _STPT_COORD_X = My.Forms.fclsMain.tblMissionPPT(i).FalconX
                _STPT_COORD_Y = My.Forms.fclsMain.tblMissionPPT(i).FalconY
                ' Same conversion as for steerpoints: the Y value goes first, then the X value.
                _STPT_COORD = objC.FeetToCoordsBoth(_STPT_COORD_Y, _STPT_COORD_X)
                My.Forms.fclsMain.tblMissionPPT(i).North = objC.GetNorthDeg(_STPT_COORD)
                My.Forms.fclsMain.tblMissionPPT(i).East = objC.GetEastDeg(_STPT_COORD)
            Next i
        End If
    End Sub

    ''' <summary>
    ''' Fills tblMissionLine from keys lineSTPT_0 through lineSTPT_23. Only three fields (X, Y, Z)
    ''' are parsed, so anything after the third field in a value is not read.
    ''' </summary>
    Public Sub GetMissionLine(ByVal fName As String)
        If File.Exists(fName) Then
            Dim _tmpSrc As String
            Dim _STPT_X, _STPT_Y, _STPT_Z As String
            Dim _STPT_COORD_X, _STPT_COORD_Y As Single
            Dim _STPT_COORD As String
            Dim _tmpRead As String
            Dim i As Integer
            ' Both loops use the fixed bound 23 rather than the table length, so the table must
            ' hold at least 24 entries.
            For i = 0 To 23
                My.Forms.fclsMain.tblMissionLine(i).FalconX = "0.000000"
                My.Forms.fclsMain.tblMissionLine(i).FalconY = "0.000000"
                My.Forms.fclsMain.tblMissionLine(i).FalconZ = "0.000000"
                My.Forms.fclsMain.tblMissionLine(i).North = "00,00.000"
                My.Forms.fclsMain.tblMissionLine(i).East = "000,00.000"
            Next i
            ' Preparaing clsCoordinates
            objC.FALCON_ORIGIN_LAT = My.Forms.fclsMain.FALCON_ORIGIN_LAT
            objC.FALCON_ORIGIN_LONG = My.Forms.fclsMain.FALCON_ORIGIN_LONG
            objC.CampW = My.Forms.fclsMain.CampW
            objC.CampH = My.Forms.fclsMain.CampH
            objC.EnableNewTerrain = My.Forms.fclsMain.g_bEnableNewTerrain
            objC.TransverseMercatorMeta = My.Forms.fclsMain.TransverseMercatorMeta
            For i = 0 To 23
                _STPT_X = "0.000000"
                _STPT_Y = "0.000000"
                _STPT_Z = "0.000000"
                ' The key number matches the table index directly: lineSTPT_5 fills
                ' tblMissionLine(5).
                _tmpSrc = "lineSTPT_" & i
                _tmpRead = objIni.INIRead(fName, "STPT", _tmpSrc)
                If _tmpRead <> "" Then
                    Try
                        _STPT_X = SH.FirstWordCsv(_tmpRead)
                        _tmpRead = SH.CutFirstWordCsv(_tmpRead)
                        _STPT_Y = SH.FirstWordCsv(_tmpRead)
                        _tmpRead = SH.CutFirstWordCsv(_tmpRead)
                        _STPT_Z = SH.FirstWordCsv(_tmpRead)
                    Catch ex As Exception
                        _STPT_X = "0.000000"
                        _STPT_Y = "0.000000"
                        _STPT_Z = "0.000000"
                    End Try
                End If
                ' As with the other tables, the first field is stored as FalconY and the second as
                ' FalconX.
                If IsNumeric(_STPT_X) Then
                    My.Forms.fclsMain.tblMissionLine(i).FalconY = _STPT_X
                Else
                    My.Forms.fclsMain.tblMissionLine(i).FalconY = 0
                End If
                If IsNumeric(_STPT_Y) Then
                    My.Forms.fclsMain.tblMissionLine(i).FalconX = _STPT_Y
                Else
                    My.Forms.fclsMain.tblMissionLine(i).FalconX = 0
                End If
                If IsNumeric(_STPT_Z) Then
                    My.Forms.fclsMain.tblMissionLine(i).FalconZ = _STPT_Z
                Else
                    My.Forms.fclsMain.tblMissionLine(i).FalconZ = 0
                End If
                ' The values are read back from the table, so a field that failed IsNumeric
                ' converts as 0.
                _STPT_COORD_X = My.Forms.fclsMain.tblMissionLine(i).FalconX
                _STPT_COORD_Y = My.Forms.fclsMain.tblMissionLine(i).FalconY
                ' North/South
                _STPT_COORD = objC.FeetToCoordsBoth(_STPT_COORD_Y, _STPT_COORD_X)
                My.Forms.fclsMain.tblMissionLine(i).North = objC.GetNorthDeg(_STPT_COORD)
                My.Forms.fclsMain.tblMissionLine(i).East = objC.GetEastDeg(_STPT_COORD)
            Next i
        End If
    End Sub

    ''' <summary>
    ''' Fills tblMissionTgt from keys wpntarget_0 through wpntarget_99, using the same five fields
    ''' as the steerpoint loader.
    ''' </summary>
    Public Sub GetMissionWpnTarget(ByVal fName As String)
        If File.Exists(fName) Then
            Dim _tmpSrc As String
            Dim _STPT_X, _STPT_Y, _STPT_Z As String
            Dim _STPT_Action As String
            Dim _Name As String
            Dim _STPT_COORD_X, _STPT_COORD_Y As Single
            Dim _STPT_COORD As String
            Dim _tmpRead As String
            Dim i As Integer
            ' Both loops run over 100 fixed indexes, so the table must hold at least 100 entries.
            For i = 0 To 99
                My.Forms.fclsMain.tblMissionTgt(i).FalconX = "0.000000"
                My.Forms.fclsMain.tblMissionTgt(i).FalconY = "0.000000"
                My.Forms.fclsMain.tblMissionTgt(i).FalconZ = "0.000000"
                My.Forms.fclsMain.tblMissionTgt(i).North = "00,00.000"
                My.Forms.fclsMain.tblMissionTgt(i).East = "000,00.000"
                My.Forms.fclsMain.tblMissionTgt(i).Action = "-1"
                My.Forms.fclsMain.tblMissionTgt(i).Target = "Not set"
            Next i
            _Name = ""
            ' Preparaing clsCoordinates
            objC.FALCON_ORIGIN_LAT = My.Forms.fclsMain.FALCON_ORIGIN_LAT
            objC.FALCON_ORIGIN_LONG = My.Forms.fclsMain.FALCON_ORIGIN_LONG
            objC.CampW = My.Forms.fclsMain.CampW
            objC.CampH = My.Forms.fclsMain.CampH
            objC.EnableNewTerrain = My.Forms.fclsMain.g_bEnableNewTerrain
            objC.TransverseMercatorMeta = My.Forms.fclsMain.TransverseMercatorMeta
            For i = 0 To 99
                _STPT_X = "0.000000"
                _STPT_Y = "0.000000"
                _STPT_Z = "0.000000"
                _STPT_Action = "-1"
                _Name = "Not set"
                ' A missing key stores the defaults from just above: action "-1" and target "Not
                ' set".
                _tmpSrc = "wpntarget_" & i
                _tmpRead = objIni.INIRead(fName, "STPT", _tmpSrc)
                If _tmpRead <> "" Then
                    Try
                        _STPT_X = SH.FirstWordCsv(_tmpRead)
                        _tmpRead = SH.CutFirstWordCsv(_tmpRead)
                        _STPT_Y = SH.FirstWordCsv(_tmpRead)
                        _tmpRead = SH.CutFirstWordCsv(_tmpRead)
                        _STPT_Z = SH.FirstWordCsv(_tmpRead)
                        _tmpRead = SH.CutFirstWordCsv(_tmpRead)
                        _STPT_Action = SH.FirstWordCsv(_tmpRead)
                        _tmpRead = SH.CutFirstWordCsv(_tmpRead)
                        _Name = SH.FirstWordCsv(_tmpRead)
                    Catch ex As Exception
                        _STPT_X = "0.000000"
                        _STPT_Y = "0.000000"
                        _STPT_Z = "0.000000"
                        _STPT_Action = "-1"
                        _Name = "Not set"
                    End Try
                End If
                ' Z is writen as FEET
                If IsNumeric(_STPT_X) Then
                    My.Forms.fclsMain.tblMissionTgt(i).FalconY = _STPT_X
                Else
                    My.Forms.fclsMain.tblMissionTgt(i).FalconY = 0
                End If
                If IsNumeric(_STPT_Y) Then
                    My.Forms.fclsMain.tblMissionTgt(i).FalconX = _STPT_Y
                Else
                    My.Forms.fclsMain.tblMissionTgt(i).FalconX = 0
                End If
                If IsNumeric(_STPT_Z) Then
                    My.Forms.fclsMain.tblMissionTgt(i).FalconZ = _STPT_Z
                Else
                    My.Forms.fclsMain.tblMissionTgt(i).FalconZ = 0
                End If
                If IsNumeric(_STPT_Action) Then
                    My.Forms.fclsMain.tblMissionTgt(i).Action = _STPT_Action
                Else
                    My.Forms.fclsMain.tblMissionTgt(i).Action = 0
                End If
                ' Unlike the steerpoint and extra-target loaders, this loader does not replace a
                ' name of "-1", so a stored "-1" appears as it is.
                My.Forms.fclsMain.tblMissionTgt(i).Target = _Name
                _STPT_COORD_X = My.Forms.fclsMain.tblMissionTgt(i).FalconX
                _STPT_COORD_Y = My.Forms.fclsMain.tblMissionTgt(i).FalconY
                _STPT_COORD = objC.FeetToCoordsBoth(_STPT_COORD_Y, _STPT_COORD_X)
                My.Forms.fclsMain.tblMissionTgt(i).North = objC.GetNorthDeg(_STPT_COORD)
                My.Forms.fclsMain.tblMissionTgt(i).East = objC.GetEastDeg(_STPT_COORD)
            Next i
        End If
    End Sub

    ''' <summary>
    ''' Fills tblMissionOpen from nine keys, target_80 through target_88. These use the same key
    ''' names as the steerpoint loader at higher numbers and are stored from index 0.
    ''' </summary>
    Public Sub GetMissionOpen(ByVal fName As String)
        If File.Exists(fName) Then
            Dim _tmpSrc As String
            Dim _targetX, _targetY, _targetZ As String
            Dim _target_Action As String
            Dim _target_Name As String
            Dim _target_COORDX, _target_COORDY As Single
            Dim _target_Coordinates As String
            Dim _tmpRead As String
            Dim i As Integer
            ' The whole table is reset, but only indexes 0 to 8 are filled below, so any later
            ' entries keep these defaults.
            For i = 0 To My.Forms.fclsMain.tblMissionOpen.Length - 1
                My.Forms.fclsMain.tblMissionOpen(i).FalconX = "0.000000"
                My.Forms.fclsMain.tblMissionOpen(i).FalconY = "0.000000"
                My.Forms.fclsMain.tblMissionOpen(i).FalconZ = "0.000000"
                My.Forms.fclsMain.tblMissionOpen(i).North = "00,00.000"
                My.Forms.fclsMain.tblMissionOpen(i).East = "000,00.000"
                My.Forms.fclsMain.tblMissionOpen(i).Action = "-1"
                My.Forms.fclsMain.tblMissionOpen(i).Target = "Not set"
            Next i
            _target_Name = ""
            ' Preparaing clsCoordinates
            objC.FALCON_ORIGIN_LAT = My.Forms.fclsMain.FALCON_ORIGIN_LAT
            objC.FALCON_ORIGIN_LONG = My.Forms.fclsMain.FALCON_ORIGIN_LONG
            objC.CampW = My.Forms.fclsMain.CampW
            objC.CampH = My.Forms.fclsMain.CampH
            objC.EnableNewTerrain = My.Forms.fclsMain.g_bEnableNewTerrain
            objC.TransverseMercatorMeta = My.Forms.fclsMain.TransverseMercatorMeta
            ' If a key is absent or throws while parsing, that slot gets action "-1" and target
            ' "Not set", the same as the reset above.
            For i = 0 To 8
                _targetX = "0.000000"
                _targetY = "0.000000"
                _targetZ = "0.000000"
                _target_Action = "-1"
                _target_Name = "Not set"
                ' The key number is offset by 80 while the table index is not: for i = 3, the
                ' value of target_83 lands in tblMissionOpen(3).
                _tmpSrc = "target_" & (i + 80)
                _tmpRead = objIni.INIRead(fName, "STPT", _tmpSrc)
                If _tmpRead <> "" Then
                    Try
                        _targetX = SH.FirstWordCsv(_tmpRead)
                        _tmpRead = SH.CutFirstWordCsv(_tmpRead)
                        _targetY = SH.FirstWordCsv(_tmpRead)
                        _tmpRead = SH.CutFirstWordCsv(_tmpRead)
                        _targetZ = SH.FirstWordCsv(_tmpRead)
                        _tmpRead = SH.CutFirstWordCsv(_tmpRead)
                        _target_Action = SH.FirstWordCsv(_tmpRead)
                        _tmpRead = SH.CutFirstWordCsv(_tmpRead)
                        _target_Name = SH.FirstWordCsv(_tmpRead)
                    Catch ex As Exception
                        _targetX = "0.000000"
                        _targetY = "0.000000"
                        _targetZ = "0.000000"
                        _target_Action = "-1"
                        _target_Name = "Not set"
                    End Try
                End If
                ' Z is writen as FEET
                If IsNumeric(_targetX) Then
                    My.Forms.fclsMain.tblMissionOpen(i).FalconY = _targetX
                Else
                    My.Forms.fclsMain.tblMissionOpen(i).FalconY = 0
                End If
                If IsNumeric(_targetY) Then
                    My.Forms.fclsMain.tblMissionOpen(i).FalconX = _targetY
                Else
                    My.Forms.fclsMain.tblMissionOpen(i).FalconX = 0
                End If
                If IsNumeric(_targetZ) Then
                    My.Forms.fclsMain.tblMissionOpen(i).FalconZ = _targetZ
                Else
                    My.Forms.fclsMain.tblMissionOpen(i).FalconZ = 0
                End If
                If IsNumeric(_target_Action) Then
                    My.Forms.fclsMain.tblMissionOpen(i).Action = _target_Action
                Else
                    My.Forms.fclsMain.tblMissionOpen(i).Action = 0
                End If
                ' Same substitution as in GetMissionSTPT, producing "Not Set" with a capital S.
                If _target_Name = "-1" Then _target_Name = "Not Set"
                My.Forms.fclsMain.tblMissionOpen(i).Target = _target_Name
                _target_COORDX = My.Forms.fclsMain.tblMissionOpen(i).FalconX
                _target_COORDY = My.Forms.fclsMain.tblMissionOpen(i).FalconY
                ' The Y value goes first, then the X value, as in the other loaders, and the
                ' single result string is split into North and East below.
                _target_Coordinates = objC.FeetToCoordsBoth(_target_COORDY, _target_COORDX)
                My.Forms.fclsMain.tblMissionOpen(i).North = objC.GetNorthDeg(_target_Coordinates)
                My.Forms.fclsMain.tblMissionOpen(i).East = objC.GetEastDeg(_target_Coordinates)
            Next i
        End If
    End Sub

End Class
