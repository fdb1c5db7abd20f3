' Fills blank entries in the fifth slot of twenty-four per-steerpoint string arrays with values
' taken from one of two tables on fclsMain. The flag fclsMain.cntDTC.blnCamp_TE picks the source:
' tblCampSTPT when True, tblMissionSTPT otherwise. Each array arrSTPTn is paired with table entry
' n, so array numbering and table indices must stay aligned from 1 to 24. A slot holding any other
' text is left as it is, so repeated calls never overwrite values already set.
Partial Public Class cntDataCard
    Inherits UserControl

    ''' <summary>
    ''' Only the exact strings "--" and "0" count as blank. Variants such as "00", " 0" or an empty
    ''' string are kept. A Nothing slot compares equal to "" in Visual Basic, so it is kept too. The
    ''' chosen table must have entries at every index from 1 through 24, or the lookup throws.
    ''' </summary>
    Public Sub CheckElevation()

        ' The flag is read once per call, so all twenty-four slots in one call come from the same
        ' table.
        If fclsMain.cntDTC.blnCamp_TE = True Then
            ' The stored FalconZ is negated before rounding, so -1500.4 becomes 1500.4 and CInt
            ' gives "1500". CInt rounds halves to even: -2.5 becomes 2.5 and yields "2", while
            ' -3.5 yields "4". A magnitude beyond the Integer range throws OverflowException and
            ' stops the remaining rows.
            If arrSTPT1(5) = "--" Or arrSTPT1(5) = "0" Then arrSTPT1(5) = CStr(CInt(fclsMain.tblCampSTPT(1).FalconZ * -1))
            If arrSTPT2(5) = "--" Or arrSTPT2(5) = "0" Then arrSTPT2(5) = CStr(CInt(fclsMain.tblCampSTPT(2).FalconZ * -1))
            If arrSTPT3(5) = "--" Or arrSTPT3(5) = "0" Then arrSTPT3(5) = CStr(CInt(fclsMain.tblCampSTPT(3).FalconZ * -1))
            If arrSTPT4(5) = "--" Or arrSTPT4(5) = "0" Then arrSTPT4(5) = CStr(CInt(fclsMain.tblCampSTPT(4).FalconZ * -1))
            If arrSTPT5(5) = "--" Or arrSTPT5(5) = "0" Then arrSTPT5(5) = CStr(CInt(fclsMain.tblCampSTPT(5).FalconZ * -1))
            If arrSTPT6(5) = "--" Or arrSTPT6(5) = "0" Then arrSTPT6(5) = CStr(CInt(fclsMain.tblCampSTPT(6).FalconZ * -1))
            If arrSTPT7(5) = "--" Or arrSTPT7(5) = "0" Then arrSTPT7(5) = CStr(CInt(fclsMain.tblCampSTPT(7).FalconZ * -1))
            If arrSTPT8(5) = "--" Or arrSTPT8(5) = "0" Then arrSTPT8(5) = CStr(CInt(fclsMain.tblCampSTPT(8).FalconZ * -1))
            If arrSTPT9(5) = "--" Or arrSTPT9(5) = "0" Then arrSTPT9(5) = CStr(CInt(fclsMain.tblCampSTPT(9).FalconZ * -1))
            If arrSTPT10(5) = "--" Or arrSTPT10(5) = "0" Then arrSTPT10(5) = CStr(CInt(fclsMain.tblCampSTPT(10).FalconZ * -1))
            If arrSTPT11(5) = "--" Or arrSTPT11(5) = "0" Then arrSTPT11(5) = CStr(CInt(fclsMain.tblCampSTPT(11).FalconZ * -1))
            If arrSTPT12(5) = "--" Or arrSTPT12(5) = "0" Then arrSTPT12(5) = CStr(CInt(fclsMain.tblCampSTPT(12).FalconZ * -1))
            ' A table value that rounds to zero writes "0" back. That still matches the blank
            ' test, so later calls simply recompute it from the same entry with the same result.
            If arrSTPT13(5) = "--" Or arrSTPT13(5) = "0" Then arrSTPT13(5) = CStr(CInt(fclsMain.tblCampSTPT(13).FalconZ * -1))
            If arrSTPT14(5) = "--" Or arrSTPT14(5) = "0" Then arrSTPT14(5) = CStr(CInt(fclsMain.tblCampSTPT(14).FalconZ * -1))
            If arrSTPT15(5) = "--" Or arrSTPT15(5) = "0" Then arrSTPT15(5) = CStr(CInt(fclsMain.tblCampSTPT(15).FalconZ * -1))
            If arrSTPT16(5) = "--" Or arrSTPT16(5) = "0" Then arrSTPT16(5) = CStr(CInt(fclsMain.tblCampSTPT(16).FalconZ * -1))
            If arrSTPT17(5) = "--" Or arrSTPT17(5) = "0" Then arrSTPT17(5) = CStr(CInt(fclsMain.tblCampSTPT(17).FalconZ * -1))
            If arrSTPT18(5) = "--" Or arrSTPT18(5) = "0" Then arrSTPT18(5) = CStr(CInt(fclsMain.tblCampSTPT(18).FalconZ * -1))
            If arrSTPT19(5) = "--" Or arrSTPT19(5) = "0" Then arrSTPT19(5) = CStr(CInt(fclsMain.tblCampSTPT(19).FalconZ * -1))
            If arrSTPT20(5) = "--" Or arrSTPT20(5) = "0" Then arrSTPT20(5) = CStr(CInt(fclsMain.tblCampSTPT(20).FalconZ * -1))
            If arrSTPT21(5) = "--" Or arrSTPT21(5) = "0" Then arrSTPT21(5) = CStr(CInt(fclsMain.tblCampSTPT(21).FalconZ * -1))
            If arrSTPT22(5) = "--" Or arrSTPT22(5) = "0" Then arrSTPT22(5) = CStr(CInt(fclsMain.tblCampSTPT(22).FalconZ * -1))
            If arrSTPT23(5) = "--" Or arrSTPT23(5) = "0" Then arrSTPT23(5) = CStr(CInt(fclsMain.tblCampSTPT(23).FalconZ * -1))
            ' Filling stops at table entry 24 in this branch.
            If arrSTPT24(5) = "--" Or arrSTPT24(5) = "0" Then arrSTPT24(5) = CStr(CInt(fclsMain.tblCampSTPT(24).FalconZ * -1))

        Else
            ' This follows the same rule as the first branch but reads tblMissionSTPT. Both
            ' branches must be edited together if the slot index, the blank markers or the sign
            ' handling change.
            If arrSTPT1(5) = "--" Or arrSTPT1(5) = "0" Then arrSTPT1(5) = CStr(CInt(fclsMain.tblMissionSTPT(1).FalconZ * -1))
            If arrSTPT2(5) = "--" Or arrSTPT2(5) = "0" Then arrSTPT2(5) = CStr(CInt(fclsMain.tblMissionSTPT(2).FalconZ * -1))
            If arrSTPT3(5) = "--" Or arrSTPT3(5) = "0" Then arrSTPT3(5) = CStr(CInt(fclsMain.tblMissionSTPT(3).FalconZ * -1))
            If arrSTPT4(5) = "--" Or arrSTPT4(5) = "0" Then arrSTPT4(5) = CStr(CInt(fclsMain.tblMissionSTPT(4).FalconZ * -1))
            If arrSTPT5(5) = "--" Or arrSTPT5(5) = "0" Then arrSTPT5(5) = CStr(CInt(fclsMain.tblMissionSTPT(5).FalconZ * -1))
            If arrSTPT6(5) = "--" Or arrSTPT6(5) = "0" Then arrSTPT6(5) = CStr(CInt(fclsMain.tblMissionSTPT(6).FalconZ * -1))
            If arrSTPT7(5) = "--" Or arrSTPT7(5) = "0" Then arrSTPT7(5) = CStr(CInt(fclsMain.tblMissionSTPT(7).FalconZ * -1))
            If arrSTPT8(5) = "--" Or arrSTPT8(5) = "0" Then arrSTPT8(5) = CStr(CInt(fclsMain.tblMissionSTPT(8).FalconZ * -1))
            If arrSTPT9(5) = "--" Or arrSTPT9(5) = "0" Then arrSTPT9(5) = CStr(CInt(fclsMain.tblMissionSTPT(9).FalconZ * -1))
            If arrSTPT10(5) = "--" Or arrSTPT10(5) = "0" Then arrSTPT10(5) = CStr(CInt(fclsMain.tblMissionSTPT(10).FalconZ * -1))
            If arrSTPT11(5) = "--" Or arrSTPT11(5) = "0" Then arrSTPT11(5) = CStr(CInt(fclsMain.tblMissionSTPT(11).FalconZ * -1))
            ' The mission table is indexed the same way as the campaign table, so entry 12 here
            ' feeds arrSTPT12 just as in the first branch.
            If arrSTPT12(5) = "--" Or arrSTPT12(5) = "0" Then arrSTPT12(5) = CStr(CInt(fclsMain.tblMissionSTPT(12).FalconZ * -1))
            If arrSTPT13(5) = "--" Or arrSTPT13(5) = "0" Then arrSTPT13(5) = CStr(CInt(fclsMain.tblMissionSTPT(13).FalconZ * -1))
            If arrSTPT14(5) = "--" Or arrSTPT14(5) = "0" Then arrSTPT14(5) = CStr(CInt(fclsMain.tblMissionSTPT(14).FalconZ * -1))
            If arrSTPT15(5) = "--" Or arrSTPT15(5) = "0" Then arrSTPT15(5) = CStr(CInt(fclsMain.tblMissionSTPT(15).FalconZ * -1))
            If arrSTPT16(5) = "--" Or arrSTPT16(5) = "0" Then arrSTPT16(5) = CStr(CInt(fclsMain.tblMissionSTPT(16).FalconZ * -1))
            If arrSTPT17(5) = "--" Or arrSTPT17(5) = "0" Then arrSTPT17(5) = CStr(CInt(fclsMain.tblMissionSTPT(17).FalconZ * -1))
            If arrSTPT18(5) = "--" Or arrSTPT18(5) = "0" Then arrSTPT18(5) = CStr(CInt(fclsMain.tblMissionSTPT(18).FalconZ * -1))
            If arrSTPT19(5) = "--" Or arrSTPT19(5) = "0" Then arrSTPT19(5) = CStr(CInt(fclsMain.tblMissionSTPT(19).FalconZ * -1))
            If arrSTPT20(5) = "--" Or arrSTPT20(5) = "0" Then arrSTPT20(5) = CStr(CInt(fclsMain.tblMissionSTPT(20).FalconZ * -1))
            If arrSTPT21(5) = "--" Or arrSTPT21(5) = "0" Then arrSTPT21(5) = CStr(CInt(fclsMain.tblMissionSTPT(21).FalconZ * -1))
            If arrSTPT22(5) = "--" Or arrSTPT22(5) = "0" Then arrSTPT22(5) = CStr(CInt(fclsMain.tblMissionSTPT(22).FalconZ * -1))
            If arrSTPT23(5) = "--" Or arrSTPT23(5) = "0" Then arrSTPT23(5) = CStr(CInt(fclsMain.tblMissionSTPT(23).FalconZ * -1))
            If arrSTPT24(5) = "--" Or arrSTPT24(5) = "0" Then arrSTPT24(5) = CStr(CInt(fclsMain.tblMissionSTPT(24).FalconZ * -1))

        End If

    End Sub

End Class
