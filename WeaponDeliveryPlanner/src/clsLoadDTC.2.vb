' Loads target entries from the "STPT" section of an INI file into three target tables on the main
' form: weapon targets into tblCampTgt, the "open" entries into tblCampOpen and the harpoon
' entries into tblCampHpn. Each method first resets its table to defaults. It then copies the map
' origin, campaign size, terrain flag and projection metadata from the main form into objC. Next
' it parses each key's five comma-separated fields (Y, X, Z, action, target), with fallbacks for
' empty, failed or non-numeric input. Finally it derives the North and East strings from the
' stored feet position through objC.
Option Strict Off
Option Explicit On

Imports System.IO

Partial Public Class clsLoadDTC

    ''' <summary>
    ''' Reads keys wpntarget_0 to wpntarget_99 into tblCampTgt(0) to tblCampTgt(99); the table index
    ''' equals the key suffix.
    ''' </summary>
    Public Sub GetCallsignWpnTarget(ByVal fName As String)
        Dim wp As String
        Dim easto As Single
        Dim northo As Single
        Dim b As Integer
        Dim searchtexty As String
        Dim searchtextx As String
        Dim searchtextz As String
        Dim searchaction As String
        Dim searchtarget As String
        Dim tVal As String
        Dim posXY As String
        Dim i As Integer

        ' Returning before the reset means a missing file leaves the previous table contents in
        ' place rather than clearing them.
        If Not File.Exists(fName) Then
            Exit Sub
        End If

        ' The fixed bound of 99, not Length - 1 as in the other two methods, requires tblCampTgt
        ' to hold at least 100 entries.
        For i = 0 To 99 Step 1
            My.Forms.fclsMain.tblCampTgt(i).FalconX = CSng("0.000000")
            My.Forms.fclsMain.tblCampTgt(i).FalconY = CSng("0.000000")
            My.Forms.fclsMain.tblCampTgt(i).FalconZ = CSng("0.000000")
            My.Forms.fclsMain.tblCampTgt(i).North = "00,00.000"
            My.Forms.fclsMain.tblCampTgt(i).East = "000,00.000"
            My.Forms.fclsMain.tblCampTgt(i).Action = CInt("-1")
            My.Forms.fclsMain.tblCampTgt(i).Target = "Not set"
        Next i

        searchtarget = ""
        ' These copies are made on every call, before any conversion, so FeetToCoordsBoth below
        ' works from the main form's current map settings.
        objC.FALCON_ORIGIN_LAT = My.Forms.fclsMain.FALCON_ORIGIN_LAT
        objC.FALCON_ORIGIN_LONG = My.Forms.fclsMain.FALCON_ORIGIN_LONG
        objC.CampW = My.Forms.fclsMain.CampW
        objC.CampH = My.Forms.fclsMain.CampH
        objC.EnableNewTerrain = My.Forms.fclsMain.g_bEnableNewTerrain
        objC.TransverseMercatorMeta = My.Forms.fclsMain.TransverseMercatorMeta


        For b = 0 To 99 Step 1
            searchtexty = "0.000000"
            searchtextx = "0.000000"
            searchtextz = "0.000000"
            searchaction = "-1"
            searchtarget = "Not set"
            wp = "wpntarget_" & b
            ' An empty result skips parsing, so the entry keeps the defaults set at the top of
            ' this loop: position 0, action -1 and target "Not set".
            tVal = objIni.INIRead(fName, "STPT", wp)
            If Not tVal = "" Then
                ' Fields are peeled off the front in the order Y, X, Z, action, target; e.g.
                ' "1200.5,3400,0,2,Bridge" gives Y 1200.5, X 3400, Z 0, Action 2, Target "Bridge".
                ' On any exception all five are reset, so a partly parsed line is never mixed with
                ' defaults.
                Try
                    searchtexty = SH.FirstWordCsv(tVal)
                    tVal = SH.CutFirstWordCsv(tVal)
                    searchtextx = SH.FirstWordCsv(tVal)
                    tVal = SH.CutFirstWordCsv(tVal)
                    searchtextz = SH.FirstWordCsv(tVal)
                    tVal = SH.CutFirstWordCsv(tVal)
                    searchaction = SH.FirstWordCsv(tVal)
                    tVal = SH.CutFirstWordCsv(tVal)
                    searchtarget = SH.FirstWordCsv(tVal)
                Catch ex As Exception
                    searchtexty = "0.000000"
                    searchtextx = "0.000000"
                    searchtextz = "0.000000"
                    searchaction = "-1"
                    searchtarget = "Not set"
                End Try
            End If

            ' A non-numeric coordinate is stored as 0. A non-numeric action is stored as 0, not
            ' the -1 that a missing key produces.
            If IsNumeric(searchtexty) Then
                My.Forms.fclsMain.tblCampTgt(b).FalconY = CSng(searchtexty)
            Else
                My.Forms.fclsMain.tblCampTgt(b).FalconY = 0
            End If
            If IsNumeric(searchtextx) Then
                My.Forms.fclsMain.tblCampTgt(b).FalconX = CSng(searchtextx)
            Else
                My.Forms.fclsMain.tblCampTgt(b).FalconX = 0
            End If
            If IsNumeric(searchtextz) Then
                My.Forms.fclsMain.tblCampTgt(b).FalconZ = CSng(searchtextz)
            Else
                My.Forms.fclsMain.tblCampTgt(b).FalconZ = 0
            End If
            If IsNumeric(searchaction) Then
                My.Forms.fclsMain.tblCampTgt(b).Action = CInt(searchaction)
            Else
                My.Forms.fclsMain.tblCampTgt(b).Action = 0
            End If

            ' The target text is stored as read; unlike the other two methods, "-1" is not
            ' replaced here.
            My.Forms.fclsMain.tblCampTgt(b).Target = searchtarget

            ' X is east and Y is north. The stored Single values are read back, so non-numeric
            ' fields convert as 0. FeetToCoordsBoth returns one string for both axes, and
            ' GetNorthDeg and GetEastDeg split it.
            easto = My.Forms.fclsMain.tblCampTgt(b).FalconX
            northo = My.Forms.fclsMain.tblCampTgt(b).FalconY
            posXY = objC.FeetToCoordsBoth(northo, easto)
            My.Forms.fclsMain.tblCampTgt(b).North = objC.GetNorthDeg(posXY)
            My.Forms.fclsMain.tblCampTgt(b).East = objC.GetEastDeg(posXY)
        Next b

    End Sub

    ''' <summary>
    ''' Reads keys target_80 to target_88 into tblCampOpen(0) to tblCampOpen(8), with the same
    ''' parsing as the weapon targets plus two extra rules for action and target.
    ''' </summary>
    Public Sub GetCallsignOpen(ByVal fName As String)
        Dim wp As String
        Dim easto As Single
        Dim northo As Single
        Dim b As Integer
        Dim searchtexty As String
        Dim searchtextx As String
        Dim searchtextz As String
        Dim searchaction As String
        Dim searchtarget As String
        Dim tVal As String
        Dim posXY As String
        Dim i As Integer

        If Not File.Exists(fName) Then
            Exit Sub
        End If

        ' The whole table is reset, but only the first nine entries are filled below; any further
        ' entries keep these defaults. The table must hold at least nine entries.
        For i = 0 To My.Forms.fclsMain.tblCampOpen.Length - 1 Step 1
            My.Forms.fclsMain.tblCampOpen(i).FalconX = CSng("0.000000")
            My.Forms.fclsMain.tblCampOpen(i).FalconY = CSng("0.000000")
            My.Forms.fclsMain.tblCampOpen(i).FalconZ = CSng("0.000000")
            My.Forms.fclsMain.tblCampOpen(i).North = "00,00.000"
            My.Forms.fclsMain.tblCampOpen(i).East = "000,00.000"
            My.Forms.fclsMain.tblCampOpen(i).Action = CInt("-1")
            My.Forms.fclsMain.tblCampOpen(i).Target = "Not set"
        Next i

        searchtarget = ""
        objC.FALCON_ORIGIN_LAT = My.Forms.fclsMain.FALCON_ORIGIN_LAT
        objC.FALCON_ORIGIN_LONG = My.Forms.fclsMain.FALCON_ORIGIN_LONG
        objC.CampW = My.Forms.fclsMain.CampW
        objC.CampH = My.Forms.fclsMain.CampH
        objC.EnableNewTerrain = My.Forms.fclsMain.g_bEnableNewTerrain
        objC.TransverseMercatorMeta = My.Forms.fclsMain.TransverseMercatorMeta

        For b = 0 To 8 Step 1
            searchtexty = "0.000000"
            searchtextx = "0.000000"
            searchtextz = "0.000000"
            searchaction = "-1"
            searchtarget = "Not set"
            ' & binds looser than +, so b + 80 is computed first: b = 0 gives "target_80" and b =
            ' 8 gives "target_88".
            wp = "target_" & b + 80
            tVal = objIni.INIRead(fName, "STPT", wp)
            If Not tVal = "" Then
                Try
                    searchtexty = SH.FirstWordCsv(tVal)
                    tVal = SH.CutFirstWordCsv(tVal)
                    searchtextx = SH.FirstWordCsv(tVal)
                    tVal = SH.CutFirstWordCsv(tVal)
                    searchtextz = SH.FirstWordCsv(tVal)
                    tVal = SH.CutFirstWordCsv(tVal)
                    searchaction = SH.FirstWordCsv(tVal)
                    tVal = SH.CutFirstWordCsv(tVal)
                    searchtarget = SH.FirstWordCsv(tVal)
                Catch ex As Exception
                    searchtexty = "0.000000"
                    searchtextx = "0.000000"
                    searchtextz = "0.000000"
                    searchaction = "-1"
                    searchtarget = "Not set"
                End Try
            End If
            ' When Y and X are both zero or non-numeric, the action is forced to -1. For example,
            ' "0,0,500,2,Bridge" gives Action -1 while Target stays "Bridge". The OrElse guards
            ' keep CDbl from running on non-numeric text. With Option Strict Off, the integer -1
            ' becomes the string "-1", so it passes the IsNumeric check below.
            If (Not IsNumeric(searchtexty) OrElse CDbl(searchtexty) = 0) And (Not IsNumeric(searchtextx) OrElse CDbl(searchtextx) = 0) Then
                searchaction = -1
            End If
            If IsNumeric(searchtexty) Then
                My.Forms.fclsMain.tblCampOpen(b).FalconY = CSng(searchtexty)
            Else
                My.Forms.fclsMain.tblCampOpen(b).FalconY = 0
            End If
            If IsNumeric(searchtextx) Then
                My.Forms.fclsMain.tblCampOpen(b).FalconX = CSng(searchtextx)
            Else
                My.Forms.fclsMain.tblCampOpen(b).FalconX = 0
            End If
            If IsNumeric(searchtextz) Then
                My.Forms.fclsMain.tblCampOpen(b).FalconZ = CSng(searchtextz)
            Else
                My.Forms.fclsMain.tblCampOpen(b).FalconZ = 0
            End If
            If IsNumeric(searchaction) Then
                My.Forms.fclsMain.tblCampOpen(b).Action = CInt(searchaction)
            Else
                My.Forms.fclsMain.tblCampOpen(b).Action = 0
            End If
            ' A stored target of "-1" is shown as "Not Set".
            If searchtarget = "-1" Then
                searchtarget = "Not Set"
            End If
            My.Forms.fclsMain.tblCampOpen(b).Target = searchtarget

            easto = My.Forms.fclsMain.tblCampOpen(b).FalconX
            northo = My.Forms.fclsMain.tblCampOpen(b).FalconY
            ' The conversion uses the objC settings copied above; the same setup is repeated in
            ' each method, so each can be called on its own.
            posXY = objC.FeetToCoordsBoth(northo, easto)
            My.Forms.fclsMain.tblCampOpen(b).North = objC.GetNorthDeg(posXY)
            My.Forms.fclsMain.tblCampOpen(b).East = objC.GetEastDeg(posXY)
        Next b


    End Sub

    ''' <summary>
    ''' Reads keys target_90 to target_99 into tblCampHpn(0) to tblCampHpn(9). The logic is the same
    ''' as GetCallsignOpen, differing only in the key offset, the entry count and the table.
    ''' </summary>
    Public Sub GetCallsignHarpoon(ByVal fName As String)
        Dim wp As String
        Dim easto As Single
        Dim northo As Single
        Dim b As Integer
        Dim searchtexty As String
        Dim searchtextx As String
        Dim searchtextz As String
        Dim searchaction As String
        Dim searchtarget As String
        Dim tVal As String
        Dim posXY As String
        Dim i As Integer

        If Not File.Exists(fName) Then
            Exit Sub
        End If

        ' Only the first ten entries are filled below, so tblCampHpn must hold at least ten; any
        ' further entries keep these reset defaults.
        For i = 0 To My.Forms.fclsMain.tblCampHpn.Length - 1 Step 1
            My.Forms.fclsMain.tblCampHpn(i).FalconX = CSng("0.000000")
            My.Forms.fclsMain.tblCampHpn(i).FalconY = CSng("0.000000")
            My.Forms.fclsMain.tblCampHpn(i).FalconZ = CSng("0.000000")
            My.Forms.fclsMain.tblCampHpn(i).North = "00,00.000"
            My.Forms.fclsMain.tblCampHpn(i).East = "000,00.000"
            My.Forms.fclsMain.tblCampHpn(i).Action = CInt("-1")
            My.Forms.fclsMain.tblCampHpn(i).Target = "Not set"
        Next i

        searchtarget = ""
        objC.FALCON_ORIGIN_LAT = My.Forms.fclsMain.FALCON_ORIGIN_LAT
        objC.FALCON_ORIGIN_LONG = My.Forms.fclsMain.FALCON_ORIGIN_LONG
        objC.CampW = My.Forms.fclsMain.CampW
        objC.CampH = My.Forms.fclsMain.CampH
        objC.EnableNewTerrain = My.Forms.fclsMain.g_bEnableNewTerrain
        objC.TransverseMercatorMeta = My.Forms.fclsMain.TransverseMercatorMeta

        For b = 0 To 9 Step 1
            searchtexty = "0.000000"
            searchtextx = "0.000000"
            searchtextz = "0.000000"
            searchaction = "-1"
            searchtarget = "Not set"
            ' b + 90 is evaluated before concatenation: b = 0 gives "target_90" and b = 9 gives
            ' "target_99".
            wp = "target_" & b + 90
            tVal = objIni.INIRead(fName, "STPT", wp)
            ' As in the other methods, the Catch restores all five defaults together when parsing
            ' this line throws.
            If Not tVal = "" Then
                Try
                    searchtexty = SH.FirstWordCsv(tVal)
                    tVal = SH.CutFirstWordCsv(tVal)
                    searchtextx = SH.FirstWordCsv(tVal)
                    tVal = SH.CutFirstWordCsv(tVal)
                    searchtextz = SH.FirstWordCsv(tVal)
                    tVal = SH.CutFirstWordCsv(tVal)
                    searchaction = SH.FirstWordCsv(tVal)
                    tVal = SH.CutFirstWordCsv(tVal)
                    searchtarget = SH.FirstWordCsv(tVal)
                Catch ex As Exception
                    searchtexty = "0.000000"
                    searchtextx = "0.000000"
                    searchtextz = "0.000000"
                    searchaction = "-1"
                    searchtarget = "Not set"
                End Try
            End If
            ' Applies the same zero-position rule as GetCallsignOpen, so an entry at Y 0 and X 0
            ' always has Action -1, whatever its action field says.
            If (Not IsNumeric(searchtexty) OrElse CDbl(searchtexty) = 0) And (Not IsNumeric(searchtextx) OrElse CDbl(searchtextx) = 0) Then
                searchaction = -1
            End If
            If IsNumeric(searchtexty) Then
                My.Forms.fclsMain.tblCampHpn(b).FalconY = CSng(searchtexty)
            Else
                My.Forms.fclsMain.tblCampHpn(b).FalconY = 0
            End If
            If IsNumeric(searchtextx) Then
                My.Forms.fclsMain.tblCampHpn(b).FalconX = CSng(searchtextx)
            Else
                My.Forms.fclsMain.tblCampHpn(b).FalconX = 0
            End If
            If IsNumeric(searchtextz) Then
                My.Forms.fclsMain.tblCampHpn(b).FalconZ = CSng(searchtextz)
            Else
                My.Forms.fclsMain.tblCampHpn(b).FalconZ = 0
            End If
            If IsNumeric(searchaction) Then
                My.Forms.fclsMain.tblCampHpn(b).Action = CInt(searchaction)
            Else
                My.Forms.fclsMain.tblCampHpn(b).Action = 0
            End If
            ' "-1" in the target field is shown as "Not Set", matching GetCallsignOpen.
            If searchtarget = "-1" Then
                searchtarget = "Not Set"
            End If
            My.Forms.fclsMain.tblCampHpn(b).Target = searchtarget

            easto = My.Forms.fclsMain.tblCampHpn(b).FalconX
            northo = My.Forms.fclsMain.tblCampHpn(b).FalconY
            ' The North and East strings are always recomputed, even for defaulted entries, so
            ' they come from the conversion of position 0,0 rather than the reset text.
            posXY = objC.FeetToCoordsBoth(northo, easto)
            My.Forms.fclsMain.tblCampHpn(b).North = objC.GetNorthDeg(posXY)
            My.Forms.fclsMain.tblCampHpn(b).East = objC.GetEastDeg(posXY)
        Next b

    End Sub


End Class
