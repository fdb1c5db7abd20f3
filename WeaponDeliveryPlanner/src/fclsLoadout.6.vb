Partial Public Class fclsLoadout
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Reports whether WpnID appears in the weapon list of any of the hardpoints Hpt_1 through
    ''' Hpt_5 in m_WeaponListDataTable. It returns True at the first of those hardpoints whose list
    ''' holds the ID, and False when none of the five do. A hardpoint after Hpt_5 is never
    ''' consulted, so a weapon listed only there is reported as not loadable. Matching is plain
    ''' integer equality, and an ID listed several times, or on several hardpoints, gives the same
    ''' True as a single entry.
    ''' </summary>
    Private Function CanBeLoaded(ByVal WpnID As Integer) As Boolean

        ' Stays False unless a match is found. Every True path sets it just before returning, so
        ' the final Return in the innermost Else always yields False.
        Dim Result As Boolean = False

        ' All fifty slots of Hpt_1, indices 0 through 49, are read before any comparison is made.
        ' This hardpoint's list must answer for every one of those indices, even when the ID would
        ' match an early slot. Slots past 49 are never looked at. The values are taken once here,
        ' so the test below compares against what the table held at this moment.
        Dim Hpt_1_Wpn0 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(0)
        ' Every line in this run indexes m_WeaponListDataTable by fclsMain.Hardpoint.Hpt_1 again
        ' and then reads WeaponID at one fixed position, so the hardpoint lookup is evaluated
        ' fifty times, once per slot. None of these reads is wrapped in error handling. If any
        ' lookup or index throws, the exception leaves CanBeLoaded at once, and the caller gets no
        ' Boolean at all rather than a False.
        Dim Hpt_1_Wpn1 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(1)
        Dim Hpt_1_Wpn2 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(2)
        Dim Hpt_1_Wpn3 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(3)
        Dim Hpt_1_Wpn4 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(4)
        Dim Hpt_1_Wpn5 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(5)
        ' The number in each local's name equals the index it reads, so Hpt_1_WpnN holds
        ' WeaponID(N). Keep this pairing exact when editing. The If below names the locals, not
        ' the indices, so a copied line with the wrong index would compare one slot twice and skip
        ' another without any error.
        Dim Hpt_1_Wpn6 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(6)
        Dim Hpt_1_Wpn7 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(7)
        Dim Hpt_1_Wpn8 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(8)
        Dim Hpt_1_Wpn9 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(9)
        Dim Hpt_1_Wpn10 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(10)
        ' Slots are compared by value only. Nothing records which slot or hardpoint matched, so
        ' the caller learns only True or False and cannot tell where the ID was found.
        Dim Hpt_1_Wpn11 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(11)
        Dim Hpt_1_Wpn12 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(12)
        Dim Hpt_1_Wpn13 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(13)
        Dim Hpt_1_Wpn14 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(14)
        Dim Hpt_1_Wpn15 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(15)
        ' For example, with WpnID = 7 and Hpt_1's slot 16 holding 7, all fifty reads here still
        ' happen. The test below yields True after fifty comparisons, and the function returns
        ' without touching Hpt_2.
        Dim Hpt_1_Wpn16 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(16)
        Dim Hpt_1_Wpn17 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(17)
        Dim Hpt_1_Wpn18 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(18)
        Dim Hpt_1_Wpn19 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(19)
        Dim Hpt_1_Wpn20 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(20)
        ' WpnID is not checked against any range before use. Whatever Integer arrives, negative
        ' values included, is compared as it stands against every slot read here.
        Dim Hpt_1_Wpn21 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(21)
        Dim Hpt_1_Wpn22 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(22)
        Dim Hpt_1_Wpn23 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(23)
        Dim Hpt_1_Wpn24 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(24)
        Dim Hpt_1_Wpn25 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(25)
        ' If Hpt_1 holds the requested ID in both slot 3 and slot 26, both equalities are True. Or
        ' folds them into a single True, so the duplicate changes neither the answer nor the
        ' amount of work.
        Dim Hpt_1_Wpn26 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(26)
        Dim Hpt_1_Wpn27 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(27)
        Dim Hpt_1_Wpn28 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(28)
        Dim Hpt_1_Wpn29 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(29)
        Dim Hpt_1_Wpn30 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(30)
        Dim Hpt_1_Wpn31 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(31)
        Dim Hpt_1_Wpn32 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(32)
        Dim Hpt_1_Wpn33 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(33)
        Dim Hpt_1_Wpn34 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(34)
        Dim Hpt_1_Wpn35 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(35)
        ' WpnID and every local here are Integer, so each test compares two Integers exactly
        ' across the whole Integer range, with no conversion or rounding between them.
        Dim Hpt_1_Wpn36 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(36)
        Dim Hpt_1_Wpn37 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(37)
        Dim Hpt_1_Wpn38 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(38)
        Dim Hpt_1_Wpn39 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(39)
        Dim Hpt_1_Wpn40 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(40)
        Dim Hpt_1_Wpn41 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(41)
        Dim Hpt_1_Wpn42 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(42)
        Dim Hpt_1_Wpn43 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(43)
        Dim Hpt_1_Wpn44 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(44)
        Dim Hpt_1_Wpn45 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(45)
        ' The If below names all fifty of these locals, Hpt_1_Wpn0 through Hpt_1_Wpn49. Adding a
        ' slot means both declaring a local here and adding its equality to the test. A local
        ' declared but left out of the If is read and never compared.
        Dim Hpt_1_Wpn46 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(46)
        Dim Hpt_1_Wpn47 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(47)
        Dim Hpt_1_Wpn48 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(48)
        ' Index 49 is the highest index read for any hardpoint. The same bound recurs in each of
        ' the five blocks, so widening the search past fifty slots means extending all five blocks
        ' and all five tests alike.
        Dim Hpt_1_Wpn49 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_1).WeaponID(49)

        ' In Visual Basic, Or evaluates both of its operands, unlike OrElse, so all fifty
        ' comparisons run even after one has matched. The outcome is the same either way; only the
        ' amount of work differs. The method has no notion of an empty slot, and each slot's value
        ' is compared as it stands.
        If ((WpnID = Hpt_1_Wpn0) Or (WpnID = Hpt_1_Wpn1) Or (WpnID = Hpt_1_Wpn2) Or (WpnID = Hpt_1_Wpn3) Or (WpnID = Hpt_1_Wpn4) Or (WpnID = Hpt_1_Wpn5) Or (WpnID = Hpt_1_Wpn6) Or (WpnID = Hpt_1_Wpn7) Or (WpnID = Hpt_1_Wpn8) Or (WpnID = Hpt_1_Wpn9) Or (WpnID = Hpt_1_Wpn10) Or (WpnID = Hpt_1_Wpn11) Or (WpnID = Hpt_1_Wpn12) Or (WpnID = Hpt_1_Wpn13) Or (WpnID = Hpt_1_Wpn14) Or (WpnID = Hpt_1_Wpn15) Or (WpnID = Hpt_1_Wpn16) Or (WpnID = Hpt_1_Wpn17) Or (WpnID = Hpt_1_Wpn18) Or (WpnID = Hpt_1_Wpn19) Or (WpnID = Hpt_1_Wpn20) Or (WpnID = Hpt_1_Wpn21) Or (WpnID = Hpt_1_Wpn22) Or (WpnID = Hpt_1_Wpn23) Or (WpnID = Hpt_1_Wpn24) Or (WpnID = Hpt_1_Wpn25) Or (WpnID = Hpt_1_Wpn26) Or (WpnID = Hpt_1_Wpn27) Or (WpnID = Hpt_1_Wpn28) Or (WpnID = Hpt_1_Wpn29) Or (WpnID = Hpt_1_Wpn30) Or (WpnID = Hpt_1_Wpn31) Or (WpnID = Hpt_1_Wpn32) Or (WpnID = Hpt_1_Wpn33) Or (WpnID = Hpt_1_Wpn34) Or (WpnID = Hpt_1_Wpn35) Or (WpnID = Hpt_1_Wpn36) Or (WpnID = Hpt_1_Wpn37) Or (WpnID = Hpt_1_Wpn38) Or (WpnID = Hpt_1_Wpn39) Or (WpnID = Hpt_1_Wpn40) Or (WpnID = Hpt_1_Wpn41) Or (WpnID = Hpt_1_Wpn42) Or (WpnID = Hpt_1_Wpn43) Or (WpnID = Hpt_1_Wpn44) Or (WpnID = Hpt_1_Wpn45) Or (WpnID = Hpt_1_Wpn46) Or (WpnID = Hpt_1_Wpn47) Or (WpnID = Hpt_1_Wpn48) Or (WpnID = Hpt_1_Wpn49)) Then

            ' The True/False answer does not depend on the order in which hardpoints are searched,
            ' because any single match is enough. Order only decides which later tables get read.
            Result = True

            ' Returning here means Hpt_2 through Hpt_5 are never read when Hpt_1 accepts the
            ' weapon.
            Return Result

        Else

            ' Reached only when none of Hpt_1's fifty slots matched. Hpt_2 follows the same rule:
            ' slots 0 through 49 are all read first. For example, a WpnID found only in slot 7 of
            ' Hpt_3 costs 150 reads, fifty each for Hpt_1, Hpt_2 and Hpt_3, and leaves Hpt_4 and
            ' Hpt_5 untouched.
            Dim Hpt_2_Wpn0 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(0)
            ' These Hpt_2 locals are declared inside the Else, so they exist only on the path
            ' where Hpt_1 failed. Their values are taken after Hpt_1's test, not at the start of
            ' the method. The Hpt_1 locals stay in scope here and in every deeper branch.
            Dim Hpt_2_Wpn1 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(1)
            Dim Hpt_2_Wpn2 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(2)
            Dim Hpt_2_Wpn3 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(3)
            Dim Hpt_2_Wpn4 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(4)
            Dim Hpt_2_Wpn5 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(5)
            Dim Hpt_2_Wpn6 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(6)
            Dim Hpt_2_Wpn7 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(7)
            Dim Hpt_2_Wpn8 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(8)
            Dim Hpt_2_Wpn9 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(9)
            ' Trace for a WpnID present only in Hpt_2 slot 10: Hpt_1's fifty comparisons all give
            ' False, and these fifty reads follow. The Hpt_2 test then gives True, and the method
            ' returns True after 100 reads and 100 comparisons.
            Dim Hpt_2_Wpn10 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(10)
            Dim Hpt_2_Wpn11 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(11)
            Dim Hpt_2_Wpn12 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(12)
            Dim Hpt_2_Wpn13 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(13)
            Dim Hpt_2_Wpn14 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(14)
            Dim Hpt_2_Wpn15 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(15)
            Dim Hpt_2_Wpn16 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(16)
            Dim Hpt_2_Wpn17 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(17)
            Dim Hpt_2_Wpn18 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(18)
            Dim Hpt_2_Wpn19 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(19)
            Dim Hpt_2_Wpn20 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(20)
            Dim Hpt_2_Wpn21 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(21)
            Dim Hpt_2_Wpn22 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(22)
            Dim Hpt_2_Wpn23 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(23)
            Dim Hpt_2_Wpn24 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(24)
            ' Each line in this block differs from its Hpt_1 counterpart only in the Hardpoint
            ' member and the local's name. Copying a block for another hardpoint means changing
            ' that member on all fifty lines. A line left at Hpt_1 would compare against Hpt_1's
            ' slot a second time instead of the new hardpoint's.
            Dim Hpt_2_Wpn25 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(25)
            Dim Hpt_2_Wpn26 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(26)
            Dim Hpt_2_Wpn27 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(27)
            Dim Hpt_2_Wpn28 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(28)
            Dim Hpt_2_Wpn29 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(29)
            Dim Hpt_2_Wpn30 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(30)
            Dim Hpt_2_Wpn31 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(31)
            Dim Hpt_2_Wpn32 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(32)
            Dim Hpt_2_Wpn33 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(33)
            Dim Hpt_2_Wpn34 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(34)
            ' An ID listed on both Hpt_1 and Hpt_2 never reaches these reads, because Hpt_1's
            ' match returns first. The answer would be True either way.
            Dim Hpt_2_Wpn35 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(35)
            Dim Hpt_2_Wpn36 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(36)
            Dim Hpt_2_Wpn37 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(37)
            Dim Hpt_2_Wpn38 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(38)
            Dim Hpt_2_Wpn39 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(39)
            Dim Hpt_2_Wpn40 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(40)
            Dim Hpt_2_Wpn41 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(41)
            Dim Hpt_2_Wpn42 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(42)
            Dim Hpt_2_Wpn43 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(43)
            Dim Hpt_2_Wpn44 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(44)
            Dim Hpt_2_Wpn45 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(45)
            Dim Hpt_2_Wpn46 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(46)
            Dim Hpt_2_Wpn47 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(47)
            Dim Hpt_2_Wpn48 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(48)
            ' This is the last Hpt_2 read. On this path 100 slots have now been read, and the 50
            ' belonging to Hpt_1 have been compared and found unequal.
            Dim Hpt_2_Wpn49 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_2).WeaponID(49)


            ' Same fifty-way test as for Hpt_1, now against Hpt_2's values. All fifty comparisons
            ' run, and any single equality is enough.
            If ((WpnID = Hpt_2_Wpn0) Or (WpnID = Hpt_2_Wpn1) Or (WpnID = Hpt_2_Wpn2) Or (WpnID = Hpt_2_Wpn3) Or (WpnID = Hpt_2_Wpn4) Or (WpnID = Hpt_2_Wpn5) Or (WpnID = Hpt_2_Wpn6) Or (WpnID = Hpt_2_Wpn7) Or (WpnID = Hpt_2_Wpn8) Or (WpnID = Hpt_2_Wpn9) Or (WpnID = Hpt_2_Wpn10) Or (WpnID = Hpt_2_Wpn11) Or (WpnID = Hpt_2_Wpn12) Or (WpnID = Hpt_2_Wpn13) Or (WpnID = Hpt_2_Wpn14) Or (WpnID = Hpt_2_Wpn15) Or (WpnID = Hpt_2_Wpn16) Or (WpnID = Hpt_2_Wpn17) Or (WpnID = Hpt_2_Wpn18) Or (WpnID = Hpt_2_Wpn19) Or (WpnID = Hpt_2_Wpn20) Or (WpnID = Hpt_2_Wpn21) Or (WpnID = Hpt_2_Wpn22) Or (WpnID = Hpt_2_Wpn23) Or (WpnID = Hpt_2_Wpn24) Or (WpnID = Hpt_2_Wpn25) Or (WpnID = Hpt_2_Wpn26) Or (WpnID = Hpt_2_Wpn27) Or (WpnID = Hpt_2_Wpn28) Or (WpnID = Hpt_2_Wpn29) Or (WpnID = Hpt_2_Wpn30) Or (WpnID = Hpt_2_Wpn31) Or (WpnID = Hpt_2_Wpn32) Or (WpnID = Hpt_2_Wpn33) Or (WpnID = Hpt_2_Wpn34) Or (WpnID = Hpt_2_Wpn35) Or (WpnID = Hpt_2_Wpn36) Or (WpnID = Hpt_2_Wpn37) Or (WpnID = Hpt_2_Wpn38) Or (WpnID = Hpt_2_Wpn39) Or (WpnID = Hpt_2_Wpn40) Or (WpnID = Hpt_2_Wpn41) Or (WpnID = Hpt_2_Wpn42) Or (WpnID = Hpt_2_Wpn43) Or (WpnID = Hpt_2_Wpn44) Or (WpnID = Hpt_2_Wpn45) Or (WpnID = Hpt_2_Wpn46) Or (WpnID = Hpt_2_Wpn47) Or (WpnID = Hpt_2_Wpn48) Or (WpnID = Hpt_2_Wpn49)) Then

                ' Reached when no Hpt_1 slot matched and at least one Hpt_2 slot did. For example,
                ' an ID present only in Hpt_2 slot 0 ends here after 100 comparisons.
                Result = True

                ' A match on Hpt_2 ends the search, so Hpt_3 through Hpt_5 are not read.
                Return Result

            Else

                ' Reached only after Hpt_1 and Hpt_2 both failed to match. Hpt_3's slots 0 through
                ' 49 are read in full before its test, so its list must also answer for all fifty
                ' indices.
                Dim Hpt_3_Wpn0 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(0)
                ' Hpt_3's reads start only after 100 slots across Hpt_1 and Hpt_2 have all
                ' compared unequal. Its locals live only inside this Else and take their values at
                ' this point in the call.
                Dim Hpt_3_Wpn1 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(1)
                Dim Hpt_3_Wpn2 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(2)
                Dim Hpt_3_Wpn3 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(3)
                Dim Hpt_3_Wpn4 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(4)
                Dim Hpt_3_Wpn5 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(5)
                Dim Hpt_3_Wpn6 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(6)
                Dim Hpt_3_Wpn7 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(7)
                Dim Hpt_3_Wpn8 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(8)
                Dim Hpt_3_Wpn9 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(9)
                Dim Hpt_3_Wpn10 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(10)
                Dim Hpt_3_Wpn11 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(11)
                Dim Hpt_3_Wpn12 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(12)
                Dim Hpt_3_Wpn13 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(13)
                ' For an ID held in both Hpt_3 slot 14 and Hpt_5 slot 2, the Hpt_3 test returns
                ' True and Hpt_5's listing is never read. Only the earliest matching hardpoint in
                ' the nesting order is ever seen by this method.
                Dim Hpt_3_Wpn14 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(14)
                Dim Hpt_3_Wpn15 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(15)
                Dim Hpt_3_Wpn16 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(16)
                Dim Hpt_3_Wpn17 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(17)
                Dim Hpt_3_Wpn18 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(18)
                Dim Hpt_3_Wpn19 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(19)
                Dim Hpt_3_Wpn20 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(20)
                Dim Hpt_3_Wpn21 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(21)
                Dim Hpt_3_Wpn22 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(22)
                Dim Hpt_3_Wpn23 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(23)
                ' Or here is the non-short-circuit Boolean Or. If it were changed to OrElse the
                ' result would stay the same, but only the comparisons would be cut short, not the
                ' reads, because every operand is a local that has already been read.
                Dim Hpt_3_Wpn24 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(24)
                Dim Hpt_3_Wpn25 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(25)
                Dim Hpt_3_Wpn26 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(26)
                Dim Hpt_3_Wpn27 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(27)
                Dim Hpt_3_Wpn28 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(28)
                Dim Hpt_3_Wpn29 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(29)
                Dim Hpt_3_Wpn30 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(30)
                Dim Hpt_3_Wpn31 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(31)
                Dim Hpt_3_Wpn32 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(32)
                Dim Hpt_3_Wpn33 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(33)
                Dim Hpt_3_Wpn34 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(34)
                Dim Hpt_3_Wpn35 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(35)
                Dim Hpt_3_Wpn36 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(36)
                Dim Hpt_3_Wpn37 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(37)
                Dim Hpt_3_Wpn38 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(38)
                Dim Hpt_3_Wpn39 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(39)
                Dim Hpt_3_Wpn40 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(40)
                Dim Hpt_3_Wpn41 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(41)
                Dim Hpt_3_Wpn42 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(42)
                Dim Hpt_3_Wpn43 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(43)
                Dim Hpt_3_Wpn44 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(44)
                Dim Hpt_3_Wpn45 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(45)
                Dim Hpt_3_Wpn46 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(46)
                Dim Hpt_3_Wpn47 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(47)
                Dim Hpt_3_Wpn48 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(48)
                ' In the test below each equality sits in its own parentheses. In Visual Basic, =
                ' already binds tighter than Or, so this grouping does not change the result; the
                ' outer parentheses enclose the whole fifty-term Or.
                Dim Hpt_3_Wpn49 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_3).WeaponID(49)

                ' Same fifty-way test against Hpt_3's values. Each nesting level adds one
                ' hardpoint to the search. Checking a further hardpoint would take another level
                ' of this shape inside the final Else, placed where it should fall in the search
                ' order.
                If ((WpnID = Hpt_3_Wpn0) Or (WpnID = Hpt_3_Wpn1) Or (WpnID = Hpt_3_Wpn2) Or (WpnID = Hpt_3_Wpn3) Or (WpnID = Hpt_3_Wpn4) Or (WpnID = Hpt_3_Wpn5) Or (WpnID = Hpt_3_Wpn6) Or (WpnID = Hpt_3_Wpn7) Or (WpnID = Hpt_3_Wpn8) Or (WpnID = Hpt_3_Wpn9) Or (WpnID = Hpt_3_Wpn10) Or (WpnID = Hpt_3_Wpn11) Or (WpnID = Hpt_3_Wpn12) Or (WpnID = Hpt_3_Wpn13) Or (WpnID = Hpt_3_Wpn14) Or (WpnID = Hpt_3_Wpn15) Or (WpnID = Hpt_3_Wpn16) Or (WpnID = Hpt_3_Wpn17) Or (WpnID = Hpt_3_Wpn18) Or (WpnID = Hpt_3_Wpn19) Or (WpnID = Hpt_3_Wpn20) Or (WpnID = Hpt_3_Wpn21) Or (WpnID = Hpt_3_Wpn22) Or (WpnID = Hpt_3_Wpn23) Or (WpnID = Hpt_3_Wpn24) Or (WpnID = Hpt_3_Wpn25) Or (WpnID = Hpt_3_Wpn26) Or (WpnID = Hpt_3_Wpn27) Or (WpnID = Hpt_3_Wpn28) Or (WpnID = Hpt_3_Wpn29) Or (WpnID = Hpt_3_Wpn30) Or (WpnID = Hpt_3_Wpn31) Or (WpnID = Hpt_3_Wpn32) Or (WpnID = Hpt_3_Wpn33) Or (WpnID = Hpt_3_Wpn34) Or (WpnID = Hpt_3_Wpn35) Or (WpnID = Hpt_3_Wpn36) Or (WpnID = Hpt_3_Wpn37) Or (WpnID = Hpt_3_Wpn38) Or (WpnID = Hpt_3_Wpn39) Or (WpnID = Hpt_3_Wpn40) Or (WpnID = Hpt_3_Wpn41) Or (WpnID = Hpt_3_Wpn42) Or (WpnID = Hpt_3_Wpn43) Or (WpnID = Hpt_3_Wpn44) Or (WpnID = Hpt_3_Wpn45) Or (WpnID = Hpt_3_Wpn46) Or (WpnID = Hpt_3_Wpn47) Or (WpnID = Hpt_3_Wpn48) Or (WpnID = Hpt_3_Wpn49)) Then

                    ' Reached after 150 reads when Hpt_1 and Hpt_2 held no match and Hpt_3 did.
                    ' For example, an ID found only in Hpt_3 slot 49 arrives here after all 150
                    ' comparisons.
                    Result = True

                    ' A match on Hpt_3 ends the search, so Hpt_4 and Hpt_5 are not read.
                    Return Result

                Else

                    ' Reached only after Hpt_1, Hpt_2 and Hpt_3 all failed to match, that is after
                    ' 150 slots have been compared. Hpt_4's fifty slots are read in full before
                    ' its test.
                    Dim Hpt_4_Wpn0 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(0)
                    ' Hpt_4's locals are declared at the fourth level of nesting and are visible
                    ' only inside it. At this point the method has compared 150 slots and has read
                    ' nothing from Hpt_4 or Hpt_5.
                    Dim Hpt_4_Wpn1 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(1)
                    Dim Hpt_4_Wpn2 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(2)
                    Dim Hpt_4_Wpn3 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(3)
                    Dim Hpt_4_Wpn4 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(4)
                    Dim Hpt_4_Wpn5 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(5)
                    Dim Hpt_4_Wpn6 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(6)
                    Dim Hpt_4_Wpn7 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(7)
                    Dim Hpt_4_Wpn8 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(8)
                    Dim Hpt_4_Wpn9 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(9)
                    Dim Hpt_4_Wpn10 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(10)
                    Dim Hpt_4_Wpn11 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(11)
                    Dim Hpt_4_Wpn12 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(12)
                    Dim Hpt_4_Wpn13 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(13)
                    Dim Hpt_4_Wpn14 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(14)
                    Dim Hpt_4_Wpn15 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(15)
                    Dim Hpt_4_Wpn16 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(16)
                    Dim Hpt_4_Wpn17 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(17)
                    Dim Hpt_4_Wpn18 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(18)
                    Dim Hpt_4_Wpn19 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(19)
                    Dim Hpt_4_Wpn20 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(20)
                    Dim Hpt_4_Wpn21 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(21)
                    ' Trace for a WpnID present only in Hpt_4 slot 21: fifty reads and comparisons
                    ' each for Hpt_1, Hpt_2 and Hpt_3 find no match. These fifty reads follow, and
                    ' the Hpt_4 test returns True after 200 reads.
                    Dim Hpt_4_Wpn22 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(22)
                    Dim Hpt_4_Wpn23 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(23)
                    Dim Hpt_4_Wpn24 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(24)
                    Dim Hpt_4_Wpn25 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(25)
                    Dim Hpt_4_Wpn26 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(26)
                    Dim Hpt_4_Wpn27 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(27)
                    Dim Hpt_4_Wpn28 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(28)
                    Dim Hpt_4_Wpn29 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(29)
                    Dim Hpt_4_Wpn30 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(30)
                    Dim Hpt_4_Wpn31 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(31)
                    Dim Hpt_4_Wpn32 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(32)
                    Dim Hpt_4_Wpn33 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(33)
                    Dim Hpt_4_Wpn34 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(34)
                    Dim Hpt_4_Wpn35 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(35)
                    Dim Hpt_4_Wpn36 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(36)
                    ' The Hardpoint member passed to m_WeaponListDataTable is Hpt_4 on every line
                    ' here. The search order, Hpt_1 to Hpt_5, comes only from this nesting and not
                    ' from the values of the Hardpoint members.
                    Dim Hpt_4_Wpn37 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(37)
                    Dim Hpt_4_Wpn38 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(38)
                    Dim Hpt_4_Wpn39 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(39)
                    Dim Hpt_4_Wpn40 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(40)
                    Dim Hpt_4_Wpn41 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(41)
                    Dim Hpt_4_Wpn42 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(42)
                    Dim Hpt_4_Wpn43 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(43)
                    Dim Hpt_4_Wpn44 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(44)
                    Dim Hpt_4_Wpn45 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(45)
                    Dim Hpt_4_Wpn46 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(46)
                    Dim Hpt_4_Wpn47 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(47)
                    Dim Hpt_4_Wpn48 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(48)
                    ' This ends Hpt_4's reads. On this path 200 slots have now been read, and 150
                    ' of them have been compared and found unequal.
                    Dim Hpt_4_Wpn49 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_4).WeaponID(49)

                    ' Same fifty-way test against Hpt_4's values.
                    If ((WpnID = Hpt_4_Wpn0) Or (WpnID = Hpt_4_Wpn1) Or (WpnID = Hpt_4_Wpn2) Or (WpnID = Hpt_4_Wpn3) Or (WpnID = Hpt_4_Wpn4) Or (WpnID = Hpt_4_Wpn5) Or (WpnID = Hpt_4_Wpn6) Or (WpnID = Hpt_4_Wpn7) Or (WpnID = Hpt_4_Wpn8) Or (WpnID = Hpt_4_Wpn9) Or (WpnID = Hpt_4_Wpn10) Or (WpnID = Hpt_4_Wpn11) Or (WpnID = Hpt_4_Wpn12) Or (WpnID = Hpt_4_Wpn13) Or (WpnID = Hpt_4_Wpn14) Or (WpnID = Hpt_4_Wpn15) Or (WpnID = Hpt_4_Wpn16) Or (WpnID = Hpt_4_Wpn17) Or (WpnID = Hpt_4_Wpn18) Or (WpnID = Hpt_4_Wpn19) Or (WpnID = Hpt_4_Wpn20) Or (WpnID = Hpt_4_Wpn21) Or (WpnID = Hpt_4_Wpn22) Or (WpnID = Hpt_4_Wpn23) Or (WpnID = Hpt_4_Wpn24) Or (WpnID = Hpt_4_Wpn25) Or (WpnID = Hpt_4_Wpn26) Or (WpnID = Hpt_4_Wpn27) Or (WpnID = Hpt_4_Wpn28) Or (WpnID = Hpt_4_Wpn29) Or (WpnID = Hpt_4_Wpn30) Or (WpnID = Hpt_4_Wpn31) Or (WpnID = Hpt_4_Wpn32) Or (WpnID = Hpt_4_Wpn33) Or (WpnID = Hpt_4_Wpn34) Or (WpnID = Hpt_4_Wpn35) Or (WpnID = Hpt_4_Wpn36) Or (WpnID = Hpt_4_Wpn37) Or (WpnID = Hpt_4_Wpn38) Or (WpnID = Hpt_4_Wpn39) Or (WpnID = Hpt_4_Wpn40) Or (WpnID = Hpt_4_Wpn41) Or (WpnID = Hpt_4_Wpn42) Or (WpnID = Hpt_4_Wpn43) Or (WpnID = Hpt_4_Wpn44) Or (WpnID = Hpt_4_Wpn45) Or (WpnID = Hpt_4_Wpn46) Or (WpnID = Hpt_4_Wpn47) Or (WpnID = Hpt_4_Wpn48) Or (WpnID = Hpt_4_Wpn49)) Then

                        ' Reached when, among the first four hardpoints, only Hpt_4 held the ID.
                        ' The method returns True here after 200 reads and 200 comparisons,
                        ' leaving Hpt_5 unread.
                        Result = True

                        ' A match on Hpt_4 ends the search, so Hpt_5 is not read.
                        Return Result

                    Else

                        ' Reached only when none of the first four hardpoints matched. Hpt_5 is
                        ' the last table consulted, and its slots 0 through 49 are read in full
                        ' like the others.
                        Dim Hpt_5_Wpn0 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(0)
                        ' Hpt_5's locals exist only in this innermost Else. Reaching this line
                        ' means all 200 slots of Hpt_1 through Hpt_4 compared unequal.
                        Dim Hpt_5_Wpn1 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(1)
                        Dim Hpt_5_Wpn2 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(2)
                        Dim Hpt_5_Wpn3 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(3)
                        Dim Hpt_5_Wpn4 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(4)
                        Dim Hpt_5_Wpn5 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(5)
                        Dim Hpt_5_Wpn6 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(6)
                        Dim Hpt_5_Wpn7 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(7)
                        ' The Hpt_5 block mirrors the four before it, differing only in the
                        ' Hardpoint member and the local names. A change to the slot count or to
                        ' the matching rule must be made the same way in all five blocks.
                        Dim Hpt_5_Wpn8 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(8)
                        Dim Hpt_5_Wpn9 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(9)
                        Dim Hpt_5_Wpn10 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(10)
                        Dim Hpt_5_Wpn11 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(11)
                        Dim Hpt_5_Wpn12 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(12)
                        Dim Hpt_5_Wpn13 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(13)
                        Dim Hpt_5_Wpn14 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(14)
                        Dim Hpt_5_Wpn15 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(15)
                        Dim Hpt_5_Wpn16 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(16)
                        Dim Hpt_5_Wpn17 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(17)
                        ' Nothing is cached between calls, and each call to CanBeLoaded starts
                        ' again from Hpt_1 slot 0. Checking ten IDs that are listed nowhere
                        ' therefore costs 2500 reads, 250 per ID.
                        Dim Hpt_5_Wpn18 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(18)
                        Dim Hpt_5_Wpn19 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(19)
                        Dim Hpt_5_Wpn20 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(20)
                        Dim Hpt_5_Wpn21 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(21)
                        Dim Hpt_5_Wpn22 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(22)
                        Dim Hpt_5_Wpn23 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(23)
                        Dim Hpt_5_Wpn24 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(24)
                        Dim Hpt_5_Wpn25 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(25)
                        Dim Hpt_5_Wpn26 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(26)
                        Dim Hpt_5_Wpn27 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(27)
                        Dim Hpt_5_Wpn28 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(28)
                        Dim Hpt_5_Wpn29 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(29)
                        Dim Hpt_5_Wpn30 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(30)
                        Dim Hpt_5_Wpn31 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(31)
                        Dim Hpt_5_Wpn32 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(32)
                        Dim Hpt_5_Wpn33 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(33)
                        Dim Hpt_5_Wpn34 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(34)
                        Dim Hpt_5_Wpn35 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(35)
                        Dim Hpt_5_Wpn36 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(36)
                        Dim Hpt_5_Wpn37 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(37)
                        Dim Hpt_5_Wpn38 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(38)
                        Dim Hpt_5_Wpn39 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(39)
                        Dim Hpt_5_Wpn40 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(40)
                        Dim Hpt_5_Wpn41 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(41)
                        Dim Hpt_5_Wpn42 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(42)
                        Dim Hpt_5_Wpn43 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(43)
                        Dim Hpt_5_Wpn44 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(44)
                        Dim Hpt_5_Wpn45 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(45)
                        Dim Hpt_5_Wpn46 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(46)
                        Dim Hpt_5_Wpn47 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(47)
                        Dim Hpt_5_Wpn48 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(48)
                        ' This is the last read in the method. After it, every slot the method
                        ' ever inspects, 250 in all on this path, has been read exactly once.
                        Dim Hpt_5_Wpn49 As Integer = m_WeaponListDataTable(fclsMain.Hardpoint.Hpt_5).WeaponID(49)

                        ' Same fifty-way test against Hpt_5's values. This is the final chance for
                        ' a True result.
                        If ((WpnID = Hpt_5_Wpn0) Or (WpnID = Hpt_5_Wpn1) Or (WpnID = Hpt_5_Wpn2) Or (WpnID = Hpt_5_Wpn3) Or (WpnID = Hpt_5_Wpn4) Or (WpnID = Hpt_5_Wpn5) Or (WpnID = Hpt_5_Wpn6) Or (WpnID = Hpt_5_Wpn7) Or (WpnID = Hpt_5_Wpn8) Or (WpnID = Hpt_5_Wpn9) Or (WpnID = Hpt_5_Wpn10) Or (WpnID = Hpt_5_Wpn11) Or (WpnID = Hpt_5_Wpn12) Or (WpnID = Hpt_5_Wpn13) Or (WpnID = Hpt_5_Wpn14) Or (WpnID = Hpt_5_Wpn15) Or (WpnID = Hpt_5_Wpn16) Or (WpnID = Hpt_5_Wpn17) Or (WpnID = Hpt_5_Wpn18) Or (WpnID = Hpt_5_Wpn19) Or (WpnID = Hpt_5_Wpn20) Or (WpnID = Hpt_5_Wpn21) Or (WpnID = Hpt_5_Wpn22) Or (WpnID = Hpt_5_Wpn23) Or (WpnID = Hpt_5_Wpn24) Or (WpnID = Hpt_5_Wpn25) Or (WpnID = Hpt_5_Wpn26) Or (WpnID = Hpt_5_Wpn27) Or (WpnID = Hpt_5_Wpn28) Or (WpnID = Hpt_5_Wpn29) Or (WpnID = Hpt_5_Wpn30) Or (WpnID = Hpt_5_Wpn31) Or (WpnID = Hpt_5_Wpn32) Or (WpnID = Hpt_5_Wpn33) Or (WpnID = Hpt_5_Wpn34) Or (WpnID = Hpt_5_Wpn35) Or (WpnID = Hpt_5_Wpn36) Or (WpnID = Hpt_5_Wpn37) Or (WpnID = Hpt_5_Wpn38) Or (WpnID = Hpt_5_Wpn39) Or (WpnID = Hpt_5_Wpn40) Or (WpnID = Hpt_5_Wpn41) Or (WpnID = Hpt_5_Wpn42) Or (WpnID = Hpt_5_Wpn43) Or (WpnID = Hpt_5_Wpn44) Or (WpnID = Hpt_5_Wpn45) Or (WpnID = Hpt_5_Wpn46) Or (WpnID = Hpt_5_Wpn47) Or (WpnID = Hpt_5_Wpn48) Or (WpnID = Hpt_5_Wpn49)) Then

                            ' Reached when only Hpt_5 held the ID, for example an ID listed just
                            ' in Hpt_5 slot 33. This is the deepest True path, and it follows 250
                            ' reads and 250 comparisons.
                            Result = True

                            ' This Return and the one in the Else below are the two exits of the
                            ' innermost If. Every path through the method ends in one of its six
                            ' Return statements, five giving True and one giving False, so control
                            ' never reaches End Function.
                            Return Result

                        Else

                            ' Every one of the 250 slots, fifty on each of the five hardpoints,
                            ' has been compared without a match. Result is therefore still False.
                            Return Result

                        End If

                    End If

                End If

            End If

        End If

    End Function


End Class
