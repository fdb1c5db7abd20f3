' Loads one callsign's EWS settings from the "EWS" section of an INI file into fclsMain.CampEWS,
' and sets the chbCmdsIncl checkbox on fclsMain.cntDTC. Each key is read as text through
' objIni.INIRead and then converted. Flags become True only for "1" or "true". Bingo counts fall
' back to 10. Program fields fall back to 0. The Program array is sized to six entries before the
' loop writes to it by index, and nothing is touched when the file is absent.
Option Strict Off
Option Explicit On

Imports System.IO
Imports dbwdp.SharedXMLFunctions
Imports WeaponDeliveryPlanner.clsWDPMath
Imports Arrow.clsMagVar
Imports System.Math
Imports clsDTC.clsDTC

Partial Public Class clsLoadDTC

    ''' <summary>
    '''     Reads EWS Data from a Callsign-specific INI File
    ''' </summary>
    Public Sub GetCallsignEWS(ByVal fName As String)

        ' When the file does not exist the method returns without changing anything, so CampEWS
        ' and the checkbox keep whatever values they already had.
        If File.Exists(fName) Then

            Dim sTemp As String

            Dim strMode As String
            Dim strNum As String

            sTemp = objIni.INIRead(fName, "EWS", "Reqjam")
            ' "1" or "true" in any letter case gives True. Any other text, such as "yes", "0" or
            ' an empty value, gives False, and the same rule applies to Reqctr, Bingo and Fdbk
            ' below.
            If sTemp = "1" Or LCase(sTemp) = "true" Then
                fclsMain.CampEWS.Reqjam = True
            Else
                fclsMain.CampEWS.Reqjam = False
            End If

            sTemp = objIni.INIRead(fName, "EWS", "Reqctr")
            If sTemp = "1" Or LCase(sTemp) = "true" Then
                fclsMain.CampEWS.Reqctr = True
            Else
                fclsMain.CampEWS.Reqctr = False
            End If

            sTemp = objIni.INIRead(fName, "EWS", "Bingo")
            If sTemp = "1" Or LCase(sTemp) = "true" Then
                fclsMain.CampEWS.Bingo = True
            Else
                fclsMain.CampEWS.Bingo = False
            End If

            sTemp = objIni.INIRead(fName, "EWS", "Fdbk")
            If sTemp = "1" Or LCase(sTemp) = "true" Then
                fclsMain.CampEWS.Fdbk = True
            Else
                fclsMain.CampEWS.Fdbk = False
            End If


            sTemp = objIni.INIRead(fName, "EWS", "Flare Bingo")
            ' A numeric, non-negative value is converted with CByte, so "4" gives 4 and "2.5"
            ' rounds to even, giving 2. A negative value such as "-2", or non-numeric text, falls
            ' back to 10, and Chaff Bingo below follows the same rule.
            If IsNumeric(sTemp) Then
                If CDbl(sTemp) >= 0 Then
                    fclsMain.CampEWS.FlareBingo = CByte(sTemp)
                Else
                    fclsMain.CampEWS.FlareBingo = 10
                End If
            Else
                fclsMain.CampEWS.FlareBingo = 10
            End If


            sTemp = objIni.INIRead(fName, "EWS", "Chaff Bingo")
            If IsNumeric(sTemp) Then
                If CDbl(sTemp) >= 0 Then
                    fclsMain.CampEWS.ChaffBingo = CByte(sTemp)
                Else
                    fclsMain.CampEWS.ChaffBingo = 10
                End If
            Else
                fclsMain.CampEWS.ChaffBingo = 10
            End If

            ' Array.Resize keeps any existing entries and makes the array exactly six long, so
            ' indexes 0 through 5 used in the loop exist even if Program was smaller or Nothing.
            Array.Resize(fclsMain.CampEWS.Program, 6)

            Dim strFld As String = ""
            ' Keys are built from the program index, giving names such as "PGM 0 Chaff BQ" through
            ' "PGM 5 Flare SI".
            For pg = 0 To 5

                ' Each of the eight quantity and interval fields uses one rule. Non-negative
                ' numeric text is converted with CInt, which rounds, so "1.5" gives 2. Negative or
                ' non-numeric text gives 0.
                strFld = "PGM " & pg & " Chaff BQ"
                sTemp = objIni.INIRead(fName, "EWS", strFld)
                If IsNumeric(sTemp) Then
                    If CDbl(sTemp) >= 0 Then
                        fclsMain.CampEWS.Program(pg).ChaffBQ = CInt(sTemp)
                    Else
                        fclsMain.CampEWS.Program(pg).ChaffBQ = 0
                    End If
                Else
                    fclsMain.CampEWS.Program(pg).ChaffBQ = 0
                End If

                strFld = "PGM " & pg & " Chaff BI"
                sTemp = objIni.INIRead(fName, "EWS", strFld)
                If IsNumeric(sTemp) Then
                    If CDbl(sTemp) >= 0 Then
                        fclsMain.CampEWS.Program(pg).ChaffBI = CInt(sTemp)
                    Else
                        fclsMain.CampEWS.Program(pg).ChaffBI = 0
                    End If
                Else
                    fclsMain.CampEWS.Program(pg).ChaffBI = 0
                End If

                strFld = "PGM " & pg & " Chaff SQ"
                sTemp = objIni.INIRead(fName, "EWS", strFld)
                If IsNumeric(sTemp) Then
                    If CDbl(sTemp) >= 0 Then
                        fclsMain.CampEWS.Program(pg).ChaffSQ = CInt(sTemp)
                    Else
                        fclsMain.CampEWS.Program(pg).ChaffSQ = 0
                    End If
                Else
                    fclsMain.CampEWS.Program(pg).ChaffSQ = 0
                End If

                strFld = "PGM " & pg & " Chaff SI"
                sTemp = objIni.INIRead(fName, "EWS", strFld)
                If IsNumeric(sTemp) Then
                    If CDbl(sTemp) >= 0 Then
                        fclsMain.CampEWS.Program(pg).ChaffSI = CInt(sTemp)
                    Else
                        fclsMain.CampEWS.Program(pg).ChaffSI = 0
                    End If
                Else
                    fclsMain.CampEWS.Program(pg).ChaffSI = 0
                End If

                strFld = "PGM " & pg & " Flare BQ"
                sTemp = objIni.INIRead(fName, "EWS", strFld)
                If IsNumeric(sTemp) Then
                    If CDbl(sTemp) >= 0 Then
                        fclsMain.CampEWS.Program(pg).FlareBQ = CInt(sTemp)
                    Else
                        fclsMain.CampEWS.Program(pg).FlareBQ = 0
                    End If
                Else
                    fclsMain.CampEWS.Program(pg).FlareBQ = 0
                End If

                strFld = "PGM " & pg & " Flare BI"
                sTemp = objIni.INIRead(fName, "EWS", strFld)
                If IsNumeric(sTemp) Then
                    If CDbl(sTemp) >= 0 Then
                        fclsMain.CampEWS.Program(pg).FlareBI = CInt(sTemp)
                    Else
                        fclsMain.CampEWS.Program(pg).FlareBI = 0
                    End If
                Else
                    fclsMain.CampEWS.Program(pg).FlareBI = 0
                End If

                strFld = "PGM " & pg & " Flare SQ"
                sTemp = objIni.INIRead(fName, "EWS", strFld)
                If IsNumeric(sTemp) Then
                    If CDbl(sTemp) >= 0 Then
                        fclsMain.CampEWS.Program(pg).FlareSQ = CInt(sTemp)
                    Else
                        fclsMain.CampEWS.Program(pg).FlareSQ = 0
                    End If
                Else
                    fclsMain.CampEWS.Program(pg).FlareSQ = 0
                End If

                strFld = "PGM " & pg & " Flare SI"
                sTemp = objIni.INIRead(fName, "EWS", strFld)
                If IsNumeric(sTemp) Then
                    If CDbl(sTemp) >= 0 Then
                        fclsMain.CampEWS.Program(pg).FlareSI = CInt(sTemp)
                    Else
                        fclsMain.CampEWS.Program(pg).FlareSI = 0
                    End If
                Else
                    fclsMain.CampEWS.Program(pg).FlareSI = 0
                End If

                strFld = "PGM " & pg & " Comment"
                sTemp = objIni.INIRead(fName, "EWS", strFld)
                ' The comment text is stored as read, with no conversion or default of its own.
                fclsMain.CampEWS.Program(pg).Comment = sTemp

            Next


            ' Both selection keys are read into locals first, because the checkbox decision below
            ' depends on their raw text before any conversion.
            strMode = objIni.INIRead(fName, "EWS", "Mode Selection")
            strNum = objIni.INIRead(fName, "EWS", "Number Selection")

            ' The box is checked when either key has any text at all, even text that is not
            ' numeric. For example, Mode "abc" checks the box while ModeSelection still becomes 0.
            If strMode <> "" Or strNum <> "" Then
                fclsMain.cntDTC.chbCmdsIncl.CheckState = CheckState.Checked
            Else
                fclsMain.cntDTC.chbCmdsIncl.CheckState = CheckState.Unchecked
            End If


            ' ModeSelection accepts any numeric value with no range check, unlike NumberSelection
            ' below.
            If IsNumeric(strMode) Then
                fclsMain.CampEWS.ModeSelection = CInt(strMode)
            Else
                fclsMain.CampEWS.ModeSelection = 0
            End If

            If IsNumeric(strNum) Then
                ' Only values from 0 to 3 inclusive are kept. "2" gives 2, while "4" or "-1" gives
                ' 0.
                If CDbl(strNum) >= 0 And CDbl(strNum) <= 3 Then
                    fclsMain.CampEWS.NumberSelection = CInt(strNum)
                Else
                    fclsMain.CampEWS.NumberSelection = 0
                End If
            Else
                fclsMain.CampEWS.NumberSelection = 0
            End If


        End If

    End Sub

End Class
