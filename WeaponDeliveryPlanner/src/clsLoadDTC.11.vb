' Loads up to ten Harpoon mission points from an INI-style file into the shared
' fclsMain.tblMissionHpn table and adds a north/east position to each. The table is reset to
' defaults first. Each row is then filled from one comma-separated entry in the STPT section, with
' non-numeric or unreadable fields falling back to defaults. Last, the row's feet coordinates are
' converted through objC. objC must first be given the current campaign origin, size, terrain flag
' and projection data from fclsMain, which happens before the loop.
Partial Public Class clsLoadDTC

    Public Sub GetMissionHarpoon(ByVal fName As String)
        '=========================================================================
        ' Datei laden und die einzelnen Schamlons einlesen
        '=========================================================================
        '=================================================================
        ' Variablendefinition
        '=================================================================
        Dim strLine As String
        Dim strTarget As String
        Dim strFalconX As String
        Dim strFalconY As String
        Dim strFalconZ As String
        Dim strAction As String
        Dim strTargetName As String

        Dim sglFalconX As Single
        Dim sglFalconY As Single
        Dim strMGRSCoordinate As String
        '=================================================================
        Dim i As Integer
        '=================================================================

        If System.IO.File.Exists(fName) = False Then
            Exit Sub
        End If

        ' Every row of the table is cleared, including any beyond the ten that the loop below
        ' fills.
        For i = 0 To fclsMain.tblMissionHpn.Length - 1
            fclsMain.tblMissionHpn(i).FalconX = "0.000000"
            fclsMain.tblMissionHpn(i).FalconY = "0.000000"
            fclsMain.tblMissionHpn(i).FalconZ = "0.000000"
            fclsMain.tblMissionHpn(i).North = "00,00.000"
            fclsMain.tblMissionHpn(i).East = "000,00.000"
            fclsMain.tblMissionHpn(i).Action = "-1"
            fclsMain.tblMissionHpn(i).Target = "Not set"
        Next

        strTargetName = ""
        ' The converter needs the same map origin and projection settings as the main form, or
        ' FeetToCoordsBoth would place points against a different map.
        objC.FALCON_ORIGIN_LAT = fclsMain.FALCON_ORIGIN_LAT
        objC.FALCON_ORIGIN_LONG = fclsMain.FALCON_ORIGIN_LONG
        objC.CampW = fclsMain.CampW
        objC.CampH = fclsMain.CampH
        objC.EnableNewTerrain = fclsMain.g_bEnableNewTerrain
        objC.TransverseMercatorMeta = fclsMain.TransverseMercatorMeta


        ' Rows 0 to 9 map to keys target_89 to target_98 (i + 89), so the table must hold at least
        ' ten entries.
        For i = 0 To 9
            strFalconX = "0.000000"
            strFalconY = "0.000000"
            strFalconZ = "0.000000"
            strAction = "-1"
            strTargetName = "Not set"

            ' An entry has the form X,Y,Z,action,name; each field is taken off the front of the
            ' remaining text in turn. Example: "1000.0,2000.0,500,1,Tank" yields X "1000.0", Y
            ' "2000.0", Z "500", action "1" and name "Tank".
            strLine = objIni.INIRead(fName, "STPT", "target_" & (i + 89))

            If strLine <> "" Then
                Try
                    strFalconX = SH.FirstWordCsv(strLine)
                    strLine = SH.CutFirstWordCsv(strLine)

                    strFalconY = SH.FirstWordCsv(strLine)
                    strLine = SH.CutFirstWordCsv(strLine)

                    strFalconZ = SH.FirstWordCsv(strLine)
                    strLine = SH.CutFirstWordCsv(strLine)

                    strAction = SH.FirstWordCsv(strLine)
                    strLine = SH.CutFirstWordCsv(strLine)

                    strTargetName = SH.FirstWordCsv(strLine)

                Catch ex As Exception
                    ' Any exception while splitting discards the partly read fields, so the row
                    ' gets all defaults rather than a mix.
                    strFalconX = "0.000000"
                    strFalconY = "0.000000"
                    strFalconZ = "0.000000"
                    strAction = "-1"
                    strTargetName = "Not set"
                End Try
            End If

            '=========================================================================
            ' X Koordinate einlesen
            '=========================================================================
            If IsNumeric(strFalconX) = True Then
                ' The file's first value goes into FalconY and its second into FalconX. In the
                ' example above FalconY becomes "1000.0" and FalconX "2000.0".
                fclsMain.tblMissionHpn(i).FalconY = strFalconX
            Else
                fclsMain.tblMissionHpn(i).FalconY = 0
            End If
            '=========================================================================
            ' Y Koordinate einlesen
            '=========================================================================
            If IsNumeric(strFalconY) = True Then
                fclsMain.tblMissionHpn(i).FalconX = strFalconY
            Else
                fclsMain.tblMissionHpn(i).FalconX = 0
            End If
            '=========================================================================
            ' Höhe einlesen
            '=========================================================================
            If IsNumeric(strFalconZ) = True Then
                fclsMain.tblMissionHpn(i).FalconZ = strFalconZ
            Else
                fclsMain.tblMissionHpn(i).FalconZ = 0
            End If
            '=========================================================================
            ' Typ suchen
            '=========================================================================
            If IsNumeric(strAction) = True Then
                fclsMain.tblMissionHpn(i).Action = strAction
            Else
                ' A non-numeric action becomes 0, whereas a missing entry leaves the default "-1"
                ' from above.
                fclsMain.tblMissionHpn(i).Action = 0
            End If
            ' A stored name of "-1" is shown as "Not Set".
            If strTargetName = "-1" Then strTargetName = "Not Set"
            fclsMain.tblMissionHpn(i).Target = strTargetName
            '=========================================================================
            ' Koordinaten von Feet nach Grad
            '=========================================================================
            sglFalconX = fclsMain.tblMissionHpn(i).FalconX
            sglFalconY = fclsMain.tblMissionHpn(i).FalconY

            ' FalconY, which holds the file's first value, is passed first. The returned string is
            ' then split into its north and east parts.
            strMGRSCoordinate = objC.FeetToCoordsBoth(sglFalconY, sglFalconX)
            fclsMain.tblMissionHpn(i).North = objC.GetNorthDeg(strMGRSCoordinate)
            fclsMain.tblMissionHpn(i).East = objC.GetEastDeg(strMGRSCoordinate)
        Next

    End Sub


End Class
