Partial Public Class clsPW200
    ''' <summary>
    ''' Expects a climb index from 0.0 to 15.0 and a drag index from 0 to 400. If either is outside
    ''' those ranges, or the climb index is NaN, no branch below matches. Returned_Value then keeps
    ''' its default of 0, and the method returns 0 whatever the temperature deviation. Each
    ''' interpolated value is a Double, rounded to the nearest whole number (halves to even) when
    ''' stored in the Integer result.
    ''' </summary>
    Public Function SolderaClimbDistance(ByVal ClimbIndex As Double, ByVal DragIndex As Integer, ByVal ISA_Dev As Integer) As Integer

        'FUNCTION DESCRIPTION

        'This function accepts a climb index, a drag index and a temperature deviation from ISA
        'from the calling procedure and returns an integer value, the distance travelled during
        'a military power climb

        'ARGUMENTS PASSED

        'Climb Index - double, this is the climb index for the manoeuvre
        'Drag Index - integer, this is the aircraft drag index for the manoeuvre
        'ISA Deviation - integer, this is the temperature deviation from ISA for the manoeuvre

        'ARGUMENTS RETURNED

        'Climb distance - integer, this is the distance travelled in performing the manoeuvre.

        'LOCAL VARIABLES

        'table 1 - single dimension integer array, the table row for drag index 0
        'table 2 - single dimension integer array, the table row for drag index 50
        'table 3 - single dimension integer array, the table row for drag index 100
        'table 4 - single dimension integer array, the table row for drag index 150
        'table 5 - single dimension integer array, the table row for drag index 200
        'table 6 - single dimension integer array, the table row for drag index 300
        'table 7 - single dimension integer array, the table row for drag index 400
        'F_Dash - double variable, the fraction used to interpolate between two drag index rows
        'G_Dash - double variable, the fraction used to interpolate between two climb index columns
        'Returned value - integer variable - the climb distance; final value of the method

        'STEP 1 - PERFORM PRE-LIMINARY SET-UPS AND INITIALISATIONS

        Dim Returned_Value As Integer
        ' Weight given to the higher-drag row. It is set only in the bands that lie strictly
        ' between two table rows, where it is always above 0 and below 1; elsewhere it stays 0.
        Dim F_Dash As Double
        ' Position inside one half-step climb-index column: 0 at the lower column, nearing 1 at
        ' the next. Only the branches that read a single row use it.
        Dim G_Dash As Double
        ' The 30 is the upper bound, so each row holds 31 entries, rebuilt on every call. Entry k
        ' belongs to climb index k * 0.5, so entry 9 is climb index 4.5 and entry 30 is climb
        ' index 15.0.
        Dim Table_1(30) As Integer
        Dim Table_2(30) As Integer
        Dim Table_3(30) As Integer
        Dim Table_4(30) As Integer
        Dim Table_5(30) As Integer
        ' Rows 5, 6 and 7 sit 100 drag units apart rather than 50. That is why the two highest
        ' drag bands divide by 100 when they work out F_Dash.
        Dim Table_6(30) As Integer
        Dim Table_7(30) As Integer

        ' Every row starts at 0 for climb index 0. This lets the blended bands return the lower
        ' row's first entry at climb index 0 without weighting it, so any edited row must still
        ' start at 0.
        Table_1(0) = 0
        Table_1(1) = 4
        Table_1(2) = 8
        Table_1(3) = 11
        Table_1(4) = 15
        Table_1(5) = 19
        Table_1(6) = 22
        Table_1(7) = 26
        Table_1(8) = 30
        Table_1(9) = 34
        Table_1(10) = 38
        Table_1(11) = 41
        Table_1(12) = 45
        Table_1(13) = 49
        Table_1(14) = 52
        Table_1(15) = 56
        Table_1(16) = 60
        Table_1(17) = 64
        Table_1(18) = 68
        Table_1(19) = 71
        Table_1(20) = 75
        Table_1(21) = 79
        Table_1(22) = 82
        Table_1(23) = 86
        Table_1(24) = 90
        Table_1(25) = 94
        Table_1(26) = 98
        Table_1(27) = 101
        ' From entry 28 on, the row stays at 105, so a climb index of 14.0 or more gives 105 at
        ' drag index 0.
        Table_1(28) = 105
        Table_1(29) = 105
        Table_1(30) = 105

        Table_2(0) = 0
        Table_2(1) = 4
        Table_2(2) = 9
        Table_2(3) = 13
        Table_2(4) = 18
        Table_2(5) = 22
        Table_2(6) = 27
        Table_2(7) = 32
        Table_2(8) = 37
        Table_2(9) = 42
        Table_2(10) = 47
        Table_2(11) = 53
        Table_2(12) = 59
        Table_2(13) = 65
        Table_2(14) = 73
        Table_2(15) = 82
        Table_2(16) = 92
        Table_2(17) = 102
        ' From entry 18 on, the row stays at 112, so a climb index of 9.0 or more gives 112 at
        ' drag index 50.
        Table_2(18) = 112
        Table_2(19) = 112
        Table_2(20) = 112
        Table_2(21) = 112
        Table_2(22) = 112
        Table_2(23) = 112
        Table_2(24) = 112
        Table_2(25) = 112
        Table_2(26) = 112
        Table_2(27) = 112
        Table_2(28) = 112
        Table_2(29) = 112
        Table_2(30) = 112

        Table_3(0) = 0
        Table_3(1) = 5
        Table_3(2) = 10
        Table_3(3) = 15
        Table_3(4) = 20
        Table_3(5) = 26
        Table_3(6) = 32
        Table_3(7) = 38
        Table_3(8) = 44
        Table_3(9) = 50
        Table_3(10) = 57
        Table_3(11) = 65
        Table_3(12) = 72
        Table_3(13) = 82
        Table_3(14) = 93
        Table_3(15) = 107
        ' From entry 16 on, the row stays at 125, so a climb index of 8.0 or more gives 125 at
        ' drag index 100.
        Table_3(16) = 125
        Table_3(17) = 125
        Table_3(18) = 125
        Table_3(19) = 125
        Table_3(20) = 125
        Table_3(21) = 125
        Table_3(22) = 125
        Table_3(23) = 125
        Table_3(24) = 125
        Table_3(25) = 125
        Table_3(26) = 125
        Table_3(27) = 125
        Table_3(28) = 125
        Table_3(29) = 125
        Table_3(30) = 125

        Table_4(0) = 0
        Table_4(1) = 6
        Table_4(2) = 11
        Table_4(3) = 17
        Table_4(4) = 23
        Table_4(5) = 30
        Table_4(6) = 36
        Table_4(7) = 44
        Table_4(8) = 52
        Table_4(9) = 62
        Table_4(10) = 72
        Table_4(11) = 86
        Table_4(12) = 98
        Table_4(13) = 113
        ' From entry 14 on, the row stays at 126, so a climb index of 7.0 or more gives 126 at
        ' drag index 150.
        Table_4(14) = 126
        Table_4(15) = 126
        Table_4(16) = 126
        Table_4(17) = 126
        Table_4(18) = 126
        Table_4(19) = 126
        Table_4(20) = 126
        Table_4(21) = 126
        Table_4(22) = 126
        Table_4(23) = 126
        Table_4(24) = 126
        Table_4(25) = 126
        Table_4(26) = 126
        Table_4(27) = 126
        Table_4(28) = 126
        Table_4(29) = 126
        Table_4(30) = 126

        Table_5(0) = 0
        Table_5(1) = 6
        Table_5(2) = 12
        Table_5(3) = 19
        Table_5(4) = 25
        Table_5(5) = 33
        Table_5(6) = 41
        Table_5(7) = 51
        Table_5(8) = 61
        Table_5(9) = 74
        Table_5(10) = 87
        Table_5(11) = 106
        ' From entry 12 on, the row stays at 126, so a climb index of 6.0 or more gives 126 at
        ' drag index 200.
        Table_5(12) = 126
        Table_5(13) = 126
        Table_5(14) = 126
        Table_5(15) = 126
        Table_5(16) = 126
        Table_5(17) = 126
        Table_5(18) = 126
        Table_5(19) = 126
        Table_5(20) = 126
        Table_5(21) = 126
        Table_5(22) = 126
        Table_5(23) = 126
        Table_5(24) = 126
        Table_5(25) = 126
        Table_5(26) = 126
        Table_5(27) = 126
        Table_5(28) = 126
        Table_5(29) = 126
        Table_5(30) = 126

        Table_6(0) = 0
        Table_6(1) = 7
        Table_6(2) = 14
        Table_6(3) = 20
        Table_6(4) = 27
        Table_6(5) = 36
        Table_6(6) = 45
        Table_6(7) = 55
        ' From entry 8 on, the row stays at 69, so a climb index of 4.0 or more gives 69 at drag
        ' index 300. This level is below the 126 of rows 4 and 5.
        Table_6(8) = 69
        Table_6(9) = 69
        Table_6(10) = 69
        Table_6(11) = 69
        Table_6(12) = 69
        Table_6(13) = 69
        Table_6(14) = 69
        Table_6(15) = 69
        Table_6(16) = 69
        Table_6(17) = 69
        Table_6(18) = 69
        Table_6(19) = 69
        Table_6(20) = 69
        Table_6(21) = 69
        Table_6(22) = 69
        Table_6(23) = 69
        Table_6(24) = 69
        Table_6(25) = 69
        Table_6(26) = 69
        Table_6(27) = 69
        Table_6(28) = 69
        Table_6(29) = 69
        Table_6(30) = 69

        Table_7(0) = 0
        Table_7(1) = 8
        Table_7(2) = 15
        Table_7(3) = 22
        Table_7(4) = 28
        Table_7(5) = 38
        Table_7(6) = 49
        ' From entry 7 on, the row stays at 65, so a climb index of 3.5 or more gives 65 at drag
        ' index 400.
        Table_7(7) = 65
        Table_7(8) = 65
        Table_7(9) = 65
        Table_7(10) = 65
        Table_7(11) = 65
        Table_7(12) = 65
        Table_7(13) = 65
        Table_7(14) = 65
        Table_7(15) = 65
        Table_7(16) = 65
        Table_7(17) = 65
        Table_7(18) = 65
        Table_7(19) = 65
        Table_7(20) = 65
        Table_7(21) = 65
        Table_7(22) = 65
        Table_7(23) = 65
        Table_7(24) = 65
        Table_7(25) = 65
        Table_7(26) = 65
        Table_7(27) = 65
        Table_7(28) = 65
        Table_7(29) = 65
        Table_7(30) = 65

        'STEP 2 - PERFORM TESTS AND CALCULATIONS REGARDING DRAG INDEX AND CLIMB INDEX

        If DragIndex = 0 Then

            ' On an exact drag-index row there is no drag blend; only the position between two
            ' climb-index columns is weighted. The exact tests and the open ranges between them
            ' cover every climb index from 0.0 to 15.0. Both formulas agree at each column, so a
            ' value a hair off a half step still gives the column's number.
            If ClimbIndex = 0 Then

                Returned_Value = Table_1(0)

            ElseIf ClimbIndex > 0.0 And ClimbIndex < 0.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 0.0) / 0.5
                ' Lower value minus the drop to the next column, which equals lower + (upper -
                ' lower) * G_Dash. Climb index 0.25 gives G_Dash 0.5 and 0 - (0 - 4) * 0.5 = 2.
                Returned_Value = Table_1(0) - ((Table_1(0) - Table_1(1)) * G_Dash)

            ElseIf ClimbIndex = 0.5 Then

                Returned_Value = Table_1(1)

            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 0.5) / 0.5
                ' Climb index 0.8 gives G_Dash 0.6 and 4 - (4 - 8) * 0.6 = 6.4, stored as 6.
                Returned_Value = Table_1(1) - ((Table_1(1) - Table_1(2)) * G_Dash)

            ElseIf ClimbIndex = 1.0 Then

                Returned_Value = Table_1(2)

            ElseIf ClimbIndex > 1.0 And ClimbIndex < 1.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 1.0) / 0.5
                Returned_Value = Table_1(2) - ((Table_1(2) - Table_1(3)) * G_Dash)

            ElseIf ClimbIndex = 1.5 Then

                Returned_Value = Table_1(3)

            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 1.5) / 0.5
                Returned_Value = Table_1(3) - ((Table_1(3) - Table_1(4)) * G_Dash)

            ElseIf ClimbIndex = 2.0 Then

                Returned_Value = Table_1(4)

            ElseIf ClimbIndex > 2.0 And ClimbIndex < 2.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 2.0) / 0.5
                Returned_Value = Table_1(4) - ((Table_1(4) - Table_1(5)) * G_Dash)

            ElseIf ClimbIndex = 2.5 Then

                Returned_Value = Table_1(5)

            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 2.5) / 0.5
                Returned_Value = Table_1(5) - ((Table_1(5) - Table_1(6)) * G_Dash)

            ElseIf ClimbIndex = 3.0 Then

                Returned_Value = Table_1(6)

            ElseIf ClimbIndex > 3.0 And ClimbIndex < 3.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 3.0) / 0.5
                Returned_Value = Table_1(6) - ((Table_1(6) - Table_1(7)) * G_Dash)

            ElseIf ClimbIndex = 3.5 Then

                Returned_Value = Table_1(7)

            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 3.5) / 0.5
                Returned_Value = Table_1(7) - ((Table_1(7) - Table_1(8)) * G_Dash)

            ElseIf ClimbIndex = 4.0 Then

                Returned_Value = Table_1(8)

            ElseIf ClimbIndex > 4.0 And ClimbIndex < 4.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 4.0) / 0.5
                Returned_Value = Table_1(8) - ((Table_1(8) - Table_1(9)) * G_Dash)

            ElseIf ClimbIndex = 4.5 Then

                Returned_Value = Table_1(9)

            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 4.5) / 0.5
                Returned_Value = Table_1(9) - ((Table_1(9) - Table_1(10)) * G_Dash)

            ElseIf ClimbIndex = 5.0 Then

                Returned_Value = Table_1(10)

            ElseIf ClimbIndex > 5.0 And ClimbIndex < 5.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 5.0) / 0.5
                Returned_Value = Table_1(10) - ((Table_1(10) - Table_1(11)) * G_Dash)

            ElseIf ClimbIndex = 5.5 Then

                Returned_Value = Table_1(11)

            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 5.5) / 0.5
                Returned_Value = Table_1(11) - ((Table_1(11) - Table_1(12)) * G_Dash)

            ElseIf ClimbIndex = 6.0 Then

                Returned_Value = Table_1(12)

            ElseIf ClimbIndex > 6.0 And ClimbIndex < 6.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 6.0) / 0.5
                Returned_Value = Table_1(12) - ((Table_1(12) - Table_1(13)) * G_Dash)

            ElseIf ClimbIndex = 6.5 Then

                Returned_Value = Table_1(13)

            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 6.5) / 0.5
                Returned_Value = Table_1(13) - ((Table_1(13) - Table_1(14)) * G_Dash)

            ElseIf ClimbIndex = 7.0 Then

                Returned_Value = Table_1(14)

            ElseIf ClimbIndex > 7.0 And ClimbIndex < 7.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 7.0) / 0.5
                Returned_Value = Table_1(14) - ((Table_1(14) - Table_1(15)) * G_Dash)

            ElseIf ClimbIndex = 7.5 Then

                Returned_Value = Table_1(15)

            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 7.5) / 0.5
                Returned_Value = Table_1(15) - ((Table_1(15) - Table_1(16)) * G_Dash)

            ElseIf ClimbIndex = 8.0 Then

                Returned_Value = Table_1(16)

            ElseIf ClimbIndex > 8.0 And ClimbIndex < 8.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 8.0) / 0.5
                Returned_Value = Table_1(16) - ((Table_1(16) - Table_1(17)) * G_Dash)

            ElseIf ClimbIndex = 8.5 Then

                Returned_Value = Table_1(17)

            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 8.5) / 0.5
                Returned_Value = Table_1(17) - ((Table_1(17) - Table_1(18)) * G_Dash)

            ElseIf ClimbIndex = 9.0 Then

                Returned_Value = Table_1(18)

            ElseIf ClimbIndex > 9.0 And ClimbIndex < 9.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 9.0) / 0.5
                Returned_Value = Table_1(18) - ((Table_1(18) - Table_1(19)) * G_Dash)

            ElseIf ClimbIndex = 9.5 Then

                Returned_Value = Table_1(19)

            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 9.5) / 0.5
                Returned_Value = Table_1(19) - ((Table_1(19) - Table_1(20)) * G_Dash)

            ElseIf ClimbIndex = 10.0 Then

                Returned_Value = Table_1(20)

            ElseIf ClimbIndex > 10.0 And ClimbIndex < 10.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 10.0) / 0.5
                Returned_Value = Table_1(20) - ((Table_1(20) - Table_1(21)) * G_Dash)

            ElseIf ClimbIndex = 10.5 Then

                Returned_Value = Table_1(21)

            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 10.5) / 0.5
                Returned_Value = Table_1(21) - ((Table_1(21) - Table_1(22)) * G_Dash)

            ElseIf ClimbIndex = 11.0 Then

                Returned_Value = Table_1(22)

            ElseIf ClimbIndex > 11.0 And ClimbIndex < 11.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 11.0) / 0.5
                Returned_Value = Table_1(22) - ((Table_1(22) - Table_1(23)) * G_Dash)

            ElseIf ClimbIndex = 11.5 Then

                Returned_Value = Table_1(23)

            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 11.5) / 0.5
                Returned_Value = Table_1(23) - ((Table_1(23) - Table_1(24)) * G_Dash)

            ElseIf ClimbIndex = 12.0 Then

                Returned_Value = Table_1(24)

            ElseIf ClimbIndex > 12.0 And ClimbIndex < 12.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 12.0) / 0.5
                Returned_Value = Table_1(24) - ((Table_1(24) - Table_1(25)) * G_Dash)

            ElseIf ClimbIndex = 12.5 Then

                Returned_Value = Table_1(25)

            ElseIf ClimbIndex > 12.5 And ClimbIndex < 13.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 12.5) / 0.5
                Returned_Value = Table_1(25) - ((Table_1(25) - Table_1(26)) * G_Dash)

            ElseIf ClimbIndex = 13.0 Then

                Returned_Value = Table_1(26)

            ElseIf ClimbIndex > 13.0 And ClimbIndex < 13.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 13.0) / 0.5
                Returned_Value = Table_1(26) - ((Table_1(26) - Table_1(27)) * G_Dash)

            ElseIf ClimbIndex = 13.5 Then

                Returned_Value = Table_1(27)

            ElseIf ClimbIndex > 13.5 And ClimbIndex < 14.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 13.5) / 0.5
                Returned_Value = Table_1(27) - ((Table_1(27) - Table_1(28)) * G_Dash)

            ElseIf ClimbIndex = 14.0 Then

                Returned_Value = Table_1(28)

            ElseIf ClimbIndex > 14.0 And ClimbIndex < 14.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 14.0) / 0.5
                ' Entries 28, 29 and 30 are all 105, so this range and the two after it return
                ' 105.
                Returned_Value = Table_1(28) - ((Table_1(28) - Table_1(29)) * G_Dash)

            ElseIf ClimbIndex = 14.5 Then

                Returned_Value = Table_1(29)

            ElseIf ClimbIndex > 14.5 And ClimbIndex < 15.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 14.5) / 0.5
                Returned_Value = Table_1(29) - ((Table_1(29) - Table_1(30)) * G_Dash)

            ElseIf ClimbIndex = 15.0 Then

                Returned_Value = Table_1(30)

            End If

        ElseIf DragIndex > 0 And DragIndex < 50 Then

            'calculates the fraction to use in calculating the distance
            F_Dash = (DragIndex - 0) / 50.0

            ' F_Dash spreads over the 50 drag units between rows 1 and 2, so drag index 25 gives
            ' 0.5. At climb index 0 both rows hold 0, so no blend is needed. At an exact half step
            ' the two rows are blended at that column alone. Drag index 25 at climb index 1.0
            ' gives 8 + (9 - 8) * 0.5 = 8.5, stored as 8 because halves round to even.
            If ClimbIndex = 0 Then

                Returned_Value = Table_1(0)

            ElseIf ClimbIndex > 0.0 And ClimbIndex < 0.5 Then

                ' Arguments are, in order: the lower column's climb index, the 0.5 column width,
                ' and the climb index. Next come the lower-drag and higher-drag values at the
                ' lower column, then the same pair at the next column, and last the drag weight
                ' F_Dash. Every call in the blended bands follows this order.
                Returned_Value = Interpolate(0, 0.5, ClimbIndex, Table_1(0), Table_2(0), Table_1(1), Table_2(1), F_Dash)

            ElseIf ClimbIndex = 0.5 Then

                'calculates the distance
                Returned_Value = Table_1(1) + ((Table_2(1) - Table_1(1)) * F_Dash)

            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1.0 Then

                Returned_Value = Interpolate(0.5, 0.5, ClimbIndex, Table_1(1), Table_2(1), Table_1(2), Table_2(2), F_Dash)

            ElseIf ClimbIndex = 1.0 Then

                'calculates the distance
                Returned_Value = Table_1(2) + ((Table_2(2) - Table_1(2)) * F_Dash)

            ElseIf ClimbIndex > 1.0 And ClimbIndex < 1.5 Then

                Returned_Value = Interpolate(1.0, 0.5, ClimbIndex, Table_1(2), Table_2(2), Table_1(3), Table_2(3), F_Dash)

            ElseIf ClimbIndex = 1.5 Then

                'calculates the distance
                Returned_Value = Table_1(3) + ((Table_2(3) - Table_1(3)) * F_Dash)

            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2.0 Then

                Returned_Value = Interpolate(1.5, 0.5, ClimbIndex, Table_1(3), Table_2(3), Table_1(4), Table_2(4), F_Dash)

            ElseIf ClimbIndex = 2.0 Then

                'calculates the distance
                Returned_Value = Table_1(4) + ((Table_2(4) - Table_1(4)) * F_Dash)

            ElseIf ClimbIndex > 2.0 And ClimbIndex < 2.5 Then

                Returned_Value = Interpolate(2.0, 0.5, ClimbIndex, Table_1(4), Table_2(4), Table_1(5), Table_2(5), F_Dash)

            ElseIf ClimbIndex = 2.5 Then

                'calculates the distance
                Returned_Value = Table_1(5) + ((Table_2(5) - Table_1(5)) * F_Dash)

            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3.0 Then

                Returned_Value = Interpolate(2.5, 0.5, ClimbIndex, Table_1(5), Table_2(5), Table_1(6), Table_2(6), F_Dash)

            ElseIf ClimbIndex = 3.0 Then

                'calculates the distance
                Returned_Value = Table_1(6) + ((Table_2(6) - Table_1(6)) * F_Dash)

            ElseIf ClimbIndex > 3.0 And ClimbIndex < 3.5 Then

                Returned_Value = Interpolate(3.0, 0.5, ClimbIndex, Table_1(6), Table_2(6), Table_1(7), Table_2(7), F_Dash)

            ElseIf ClimbIndex = 3.5 Then

                'calculates the distance
                Returned_Value = Table_1(7) + ((Table_2(7) - Table_1(7)) * F_Dash)

            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4.0 Then

                Returned_Value = Interpolate(3.5, 0.5, ClimbIndex, Table_1(7), Table_2(7), Table_1(8), Table_2(8), F_Dash)

            ElseIf ClimbIndex = 4.0 Then

                'calculates the distance
                Returned_Value = Table_1(8) + ((Table_2(8) - Table_1(8)) * F_Dash)

            ElseIf ClimbIndex > 4.0 And ClimbIndex < 4.5 Then

                Returned_Value = Interpolate(4.0, 0.5, ClimbIndex, Table_1(8), Table_2(8), Table_1(9), Table_2(9), F_Dash)

            ElseIf ClimbIndex = 4.5 Then

                'calculates the distance
                Returned_Value = Table_1(9) + ((Table_2(9) - Table_1(9)) * F_Dash)

            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5.0 Then

                Returned_Value = Interpolate(4.5, 0.5, ClimbIndex, Table_1(9), Table_2(9), Table_1(10), Table_2(10), F_Dash)

            ElseIf ClimbIndex = 5.0 Then

                'calculates the distance
                Returned_Value = Table_1(10) + ((Table_2(10) - Table_1(10)) * F_Dash)

            ElseIf ClimbIndex > 5.0 And ClimbIndex < 5.5 Then

                Returned_Value = Interpolate(5.0, 0.5, ClimbIndex, Table_1(10), Table_2(10), Table_1(11), Table_2(11), F_Dash)

            ElseIf ClimbIndex = 5.5 Then

                'calculates the distance
                Returned_Value = Table_1(11) + ((Table_2(11) - Table_1(11)) * F_Dash)

            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6.0 Then

                Returned_Value = Interpolate(5.5, 0.5, ClimbIndex, Table_1(11), Table_2(11), Table_1(12), Table_2(12), F_Dash)

            ElseIf ClimbIndex = 6.0 Then

                'calculates the distance
                Returned_Value = Table_1(12) + ((Table_2(12) - Table_1(12)) * F_Dash)

            ElseIf ClimbIndex > 6.0 And ClimbIndex < 6.5 Then

                Returned_Value = Interpolate(6.0, 0.5, ClimbIndex, Table_1(12), Table_2(12), Table_1(13), Table_2(13), F_Dash)

            ElseIf ClimbIndex = 6.5 Then

                'calculates the distance
                Returned_Value = Table_1(13) + ((Table_2(13) - Table_1(13)) * F_Dash)

            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7.0 Then

                Returned_Value = Interpolate(6.5, 0.5, ClimbIndex, Table_1(13), Table_2(13), Table_1(14), Table_2(14), F_Dash)

            ElseIf ClimbIndex = 7.0 Then

                'calculates the distance
                Returned_Value = Table_1(14) + ((Table_2(14) - Table_1(14)) * F_Dash)

            ElseIf ClimbIndex > 7.0 And ClimbIndex < 7.5 Then

                Returned_Value = Interpolate(7.0, 0.5, ClimbIndex, Table_1(14), Table_2(14), Table_1(15), Table_2(15), F_Dash)

            ElseIf ClimbIndex = 7.5 Then

                'calculates the distance
                Returned_Value = Table_1(15) + ((Table_2(15) - Table_1(15)) * F_Dash)

            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8.0 Then

                Returned_Value = Interpolate(7.5, 0.5, ClimbIndex, Table_1(15), Table_2(15), Table_1(16), Table_2(16), F_Dash)

            ElseIf ClimbIndex = 8.0 Then

                'calculates the distance
                Returned_Value = Table_1(16) + ((Table_2(16) - Table_1(16)) * F_Dash)

            ElseIf ClimbIndex > 8.0 And ClimbIndex < 8.5 Then

                Returned_Value = Interpolate(8.0, 0.5, ClimbIndex, Table_1(16), Table_2(16), Table_1(17), Table_2(17), F_Dash)

            ElseIf ClimbIndex = 8.5 Then

                'calculates the distance
                Returned_Value = Table_1(17) + ((Table_2(17) - Table_1(17)) * F_Dash)

            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9.0 Then

                Returned_Value = Interpolate(8.5, 0.5, ClimbIndex, Table_1(17), Table_2(17), Table_1(18), Table_2(18), F_Dash)

            ElseIf ClimbIndex = 9.0 Then

                'calculates the distance
                Returned_Value = Table_1(18) + ((Table_2(18) - Table_1(18)) * F_Dash)

            ElseIf ClimbIndex > 9.0 And ClimbIndex < 9.5 Then

                Returned_Value = Interpolate(9.0, 0.5, ClimbIndex, Table_1(18), Table_2(18), Table_1(19), Table_2(19), F_Dash)

            ElseIf ClimbIndex = 9.5 Then

                'calculates the distance
                Returned_Value = Table_1(19) + ((Table_2(19) - Table_1(19)) * F_Dash)

            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10.0 Then

                Returned_Value = Interpolate(9.5, 0.5, ClimbIndex, Table_1(19), Table_2(19), Table_1(20), Table_2(20), F_Dash)

            ElseIf ClimbIndex = 10.0 Then

                'calculates the distance
                Returned_Value = Table_1(20) + ((Table_2(20) - Table_1(20)) * F_Dash)

            ElseIf ClimbIndex > 10.0 And ClimbIndex < 10.5 Then

                Returned_Value = Interpolate(10.0, 0.5, ClimbIndex, Table_1(20), Table_2(20), Table_1(21), Table_2(21), F_Dash)

            ElseIf ClimbIndex = 10.5 Then

                'calculates the distance
                Returned_Value = Table_1(21) + ((Table_2(21) - Table_1(21)) * F_Dash)

            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11.0 Then

                Returned_Value = Interpolate(10.5, 0.5, ClimbIndex, Table_1(21), Table_2(21), Table_1(22), Table_2(22), F_Dash)

            ElseIf ClimbIndex = 11.0 Then

                'calculates the distance
                Returned_Value = Table_1(22) + ((Table_2(22) - Table_1(22)) * F_Dash)

            ElseIf ClimbIndex > 11.0 And ClimbIndex < 11.5 Then

                Returned_Value = Interpolate(11.0, 0.5, ClimbIndex, Table_1(22), Table_2(22), Table_1(23), Table_2(23), F_Dash)

            ElseIf ClimbIndex = 11.5 Then

                'calculates the distance
                Returned_Value = Table_1(23) + ((Table_2(23) - Table_1(23)) * F_Dash)

            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12.0 Then

                Returned_Value = Interpolate(11.5, 0.5, ClimbIndex, Table_1(23), Table_2(23), Table_1(24), Table_2(24), F_Dash)

            ElseIf ClimbIndex = 12.0 Then

                'calculates the distance
                Returned_Value = Table_1(24) + ((Table_2(24) - Table_1(24)) * F_Dash)

            ElseIf ClimbIndex > 12.0 And ClimbIndex < 12.5 Then

                Returned_Value = Interpolate(12.0, 0.5, ClimbIndex, Table_1(24), Table_2(24), Table_1(25), Table_2(25), F_Dash)

            ElseIf ClimbIndex = 12.5 Then

                'calculates the distance
                Returned_Value = Table_1(25) + ((Table_2(25) - Table_1(25)) * F_Dash)

            ElseIf ClimbIndex > 12.5 And ClimbIndex < 13.0 Then

                Returned_Value = Interpolate(12.5, 0.5, ClimbIndex, Table_1(25), Table_2(25), Table_1(26), Table_2(26), F_Dash)

            ElseIf ClimbIndex = 13.0 Then

                'calculates the distance
                Returned_Value = Table_1(26) + ((Table_2(26) - Table_1(26)) * F_Dash)

            ElseIf ClimbIndex > 13.0 And ClimbIndex < 13.5 Then

                Returned_Value = Interpolate(13.0, 0.5, ClimbIndex, Table_1(26), Table_2(26), Table_1(27), Table_2(27), F_Dash)

            ElseIf ClimbIndex = 13.5 Then

                'calculates the distance
                Returned_Value = Table_1(27) + ((Table_2(27) - Table_1(27)) * F_Dash)

            ElseIf ClimbIndex > 13.5 And ClimbIndex < 14.0 Then

                Returned_Value = Interpolate(13.5, 0.5, ClimbIndex, Table_1(27), Table_2(27), Table_1(28), Table_2(28), F_Dash)

            ElseIf ClimbIndex = 14.0 Then

                'calculates the distance
                Returned_Value = Table_1(28) + ((Table_2(28) - Table_1(28)) * F_Dash)

            ElseIf ClimbIndex > 14.0 And ClimbIndex < 14.5 Then

                Returned_Value = Interpolate(14.0, 0.5, ClimbIndex, Table_1(28), Table_2(28), Table_1(29), Table_2(29), F_Dash)

            ElseIf ClimbIndex = 14.5 Then

                'calculates the distance
                Returned_Value = Table_1(29) + ((Table_2(29) - Table_1(29)) * F_Dash)

            ElseIf ClimbIndex > 14.5 And ClimbIndex < 15.0 Then

                ' Entries 29 and 30 are equal in both rows here, 105 and 112.
                Returned_Value = Interpolate(14.5, 0.5, ClimbIndex, Table_1(29), Table_2(29), Table_1(30), Table_2(30), F_Dash)

            ElseIf ClimbIndex = 15.0 Then

                'calculates the distance
                Returned_Value = Table_1(30) + ((Table_2(30) - Table_1(30)) * F_Dash)

            End If

        ElseIf DragIndex = 50 Then

            ' Row 2 alone, using the same half-step scheme as drag index 0.
            If ClimbIndex = 0 Then

                Returned_Value = Table_2(0)

            ElseIf ClimbIndex > 0.0 And ClimbIndex < 0.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 0.0) / 0.5
                ' Climb index 0.25 gives G_Dash 0.5 and 0 - (0 - 4) * 0.5 = 2.
                Returned_Value = Table_2(0) - ((Table_2(0) - Table_2(1)) * G_Dash)

            ElseIf ClimbIndex = 0.5 Then

                Returned_Value = Table_2(1)

            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 0.5) / 0.5
                Returned_Value = Table_2(1) - ((Table_2(1) - Table_2(2)) * G_Dash)

            ElseIf ClimbIndex = 1.0 Then

                Returned_Value = Table_2(2)

            ElseIf ClimbIndex > 1.0 And ClimbIndex < 1.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 1.0) / 0.5
                Returned_Value = Table_2(2) - ((Table_2(2) - Table_2(3)) * G_Dash)

            ElseIf ClimbIndex = 1.5 Then

                Returned_Value = Table_2(3)

            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 1.5) / 0.5
                Returned_Value = Table_2(3) - ((Table_2(3) - Table_2(4)) * G_Dash)

            ElseIf ClimbIndex = 2.0 Then

                Returned_Value = Table_2(4)

            ElseIf ClimbIndex > 2.0 And ClimbIndex < 2.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 2.0) / 0.5
                Returned_Value = Table_2(4) - ((Table_2(4) - Table_2(5)) * G_Dash)

            ElseIf ClimbIndex = 2.5 Then

                Returned_Value = Table_2(5)

            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 2.5) / 0.5
                Returned_Value = Table_2(5) - ((Table_2(5) - Table_2(6)) * G_Dash)

            ElseIf ClimbIndex = 3.0 Then

                Returned_Value = Table_2(6)

            ElseIf ClimbIndex > 3.0 And ClimbIndex < 3.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 3.0) / 0.5
                Returned_Value = Table_2(6) - ((Table_2(6) - Table_2(7)) * G_Dash)

            ElseIf ClimbIndex = 3.5 Then

                Returned_Value = Table_2(7)

            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 3.5) / 0.5
                Returned_Value = Table_2(7) - ((Table_2(7) - Table_2(8)) * G_Dash)

            ElseIf ClimbIndex = 4.0 Then

                Returned_Value = Table_2(8)

            ElseIf ClimbIndex > 4.0 And ClimbIndex < 4.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 4.0) / 0.5
                Returned_Value = Table_2(8) - ((Table_2(8) - Table_2(9)) * G_Dash)

            ElseIf ClimbIndex = 4.5 Then

                Returned_Value = Table_2(9)

            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 4.5) / 0.5
                Returned_Value = Table_2(9) - ((Table_2(9) - Table_2(10)) * G_Dash)

            ElseIf ClimbIndex = 5.0 Then

                Returned_Value = Table_2(10)

            ElseIf ClimbIndex > 5.0 And ClimbIndex < 5.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 5.0) / 0.5
                Returned_Value = Table_2(10) - ((Table_2(10) - Table_2(11)) * G_Dash)

            ElseIf ClimbIndex = 5.5 Then

                Returned_Value = Table_2(11)

            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 5.5) / 0.5
                Returned_Value = Table_2(11) - ((Table_2(11) - Table_2(12)) * G_Dash)

            ElseIf ClimbIndex = 6.0 Then

                Returned_Value = Table_2(12)

            ElseIf ClimbIndex > 6.0 And ClimbIndex < 6.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 6.0) / 0.5
                Returned_Value = Table_2(12) - ((Table_2(12) - Table_2(13)) * G_Dash)

            ElseIf ClimbIndex = 6.5 Then

                Returned_Value = Table_2(13)

            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 6.5) / 0.5
                Returned_Value = Table_2(13) - ((Table_2(13) - Table_2(14)) * G_Dash)

            ElseIf ClimbIndex = 7.0 Then

                Returned_Value = Table_2(14)

            ElseIf ClimbIndex > 7.0 And ClimbIndex < 7.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 7.0) / 0.5
                ' Climb index 7.25 gives G_Dash 0.5 and 73 - (73 - 82) * 0.5 = 77.5, stored as 78
                ' because halves round to even.
                Returned_Value = Table_2(14) - ((Table_2(14) - Table_2(15)) * G_Dash)

            ElseIf ClimbIndex = 7.5 Then

                Returned_Value = Table_2(15)

            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 7.5) / 0.5
                Returned_Value = Table_2(15) - ((Table_2(15) - Table_2(16)) * G_Dash)

            ElseIf ClimbIndex = 8.0 Then

                Returned_Value = Table_2(16)

            ElseIf ClimbIndex > 8.0 And ClimbIndex < 8.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 8.0) / 0.5
                Returned_Value = Table_2(16) - ((Table_2(16) - Table_2(17)) * G_Dash)

            ElseIf ClimbIndex = 8.5 Then

                Returned_Value = Table_2(17)

            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 8.5) / 0.5
                Returned_Value = Table_2(17) - ((Table_2(17) - Table_2(18)) * G_Dash)

            ElseIf ClimbIndex = 9.0 Then

                Returned_Value = Table_2(18)

            ElseIf ClimbIndex > 9.0 And ClimbIndex < 9.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 9.0) / 0.5
                ' Entries 18 to 30 are all 112, so every climb index from 9.0 up returns 112 here.
                Returned_Value = Table_2(18) - ((Table_2(18) - Table_2(19)) * G_Dash)

            ElseIf ClimbIndex = 9.5 Then

                Returned_Value = Table_2(19)

            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 9.5) / 0.5
                Returned_Value = Table_2(19) - ((Table_2(19) - Table_2(20)) * G_Dash)

            ElseIf ClimbIndex = 10.0 Then

                Returned_Value = Table_2(20)

            ElseIf ClimbIndex > 10.0 And ClimbIndex < 10.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 10.0) / 0.5
                Returned_Value = Table_2(20) - ((Table_2(20) - Table_2(21)) * G_Dash)

            ElseIf ClimbIndex = 10.5 Then

                Returned_Value = Table_2(21)

            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 10.5) / 0.5
                Returned_Value = Table_2(21) - ((Table_2(21) - Table_2(22)) * G_Dash)

            ElseIf ClimbIndex = 11.0 Then

                Returned_Value = Table_2(22)

            ElseIf ClimbIndex > 11.0 And ClimbIndex < 11.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 11.0) / 0.5
                Returned_Value = Table_2(22) - ((Table_2(22) - Table_2(23)) * G_Dash)

            ElseIf ClimbIndex = 11.5 Then

                Returned_Value = Table_2(23)

            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 11.5) / 0.5
                Returned_Value = Table_2(23) - ((Table_2(23) - Table_2(24)) * G_Dash)

            ElseIf ClimbIndex = 12.0 Then

                Returned_Value = Table_2(24)

            ElseIf ClimbIndex > 12.0 And ClimbIndex < 12.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 12.0) / 0.5
                Returned_Value = Table_2(24) - ((Table_2(24) - Table_2(25)) * G_Dash)

            ElseIf ClimbIndex = 12.5 Then

                Returned_Value = Table_2(25)

            ElseIf ClimbIndex > 12.5 And ClimbIndex < 13.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 12.5) / 0.5
                Returned_Value = Table_2(25) - ((Table_2(25) - Table_2(26)) * G_Dash)

            ElseIf ClimbIndex = 13.0 Then

                Returned_Value = Table_2(26)

            ElseIf ClimbIndex > 13.0 And ClimbIndex < 13.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 13.0) / 0.5
                Returned_Value = Table_2(26) - ((Table_2(26) - Table_2(27)) * G_Dash)

            ElseIf ClimbIndex = 13.5 Then

                Returned_Value = Table_2(27)

            ElseIf ClimbIndex > 13.5 And ClimbIndex < 14.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 13.5) / 0.5
                Returned_Value = Table_2(27) - ((Table_2(27) - Table_2(28)) * G_Dash)

            ElseIf ClimbIndex = 14.0 Then

                Returned_Value = Table_2(28)

            ElseIf ClimbIndex > 14.0 And ClimbIndex < 14.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 14.0) / 0.5
                Returned_Value = Table_2(28) - ((Table_2(28) - Table_2(29)) * G_Dash)

            ElseIf ClimbIndex = 14.5 Then

                Returned_Value = Table_2(29)

            ElseIf ClimbIndex > 14.5 And ClimbIndex < 15.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 14.5) / 0.5
                Returned_Value = Table_2(29) - ((Table_2(29) - Table_2(30)) * G_Dash)

            ElseIf ClimbIndex = 15.0 Then

                Returned_Value = Table_2(30)

            End If

        ElseIf DragIndex > 50 And DragIndex < 100 Then

            'calculates the fraction to use in calculating the distance
            F_Dash = (DragIndex - 50) / 50.0

            ' F_Dash spreads over the 50 drag units between rows 2 and 3, so drag index 60 gives
            ' 0.2. At exact climb index 2.0 this gives 18 + (20 - 18) * 0.2 = 18.4, stored as 18.
            If ClimbIndex = 0 Then

                Returned_Value = Table_2(0)

            ElseIf ClimbIndex > 0.0 And ClimbIndex < 0.5 Then

                ' Lower column pair (drag 50 value, then drag 100 value), then the same pair at
                ' the next column, then F_Dash.
                Returned_Value = Interpolate(0, 0.5, ClimbIndex, Table_2(0), Table_3(0), Table_2(1), Table_3(1), F_Dash)

            ElseIf ClimbIndex = 0.5 Then

                'calculates the distance
                Returned_Value = Table_2(1) + ((Table_3(1) - Table_2(1)) * F_Dash)

            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1.0 Then

                Returned_Value = Interpolate(0.5, 0.5, ClimbIndex, Table_2(1), Table_3(1), Table_2(2), Table_3(2), F_Dash)

            ElseIf ClimbIndex = 1.0 Then

                'calculates the distance
                Returned_Value = Table_2(2) + ((Table_3(2) - Table_2(2)) * F_Dash)

            ElseIf ClimbIndex > 1.0 And ClimbIndex < 1.5 Then

                Returned_Value = Interpolate(1.0, 0.5, ClimbIndex, Table_2(2), Table_3(2), Table_2(3), Table_3(3), F_Dash)

            ElseIf ClimbIndex = 1.5 Then

                'calculates the distance
                Returned_Value = Table_2(3) + ((Table_3(3) - Table_2(3)) * F_Dash)

            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2.0 Then

                Returned_Value = Interpolate(1.5, 0.5, ClimbIndex, Table_2(3), Table_3(3), Table_2(4), Table_3(4), F_Dash)

            ElseIf ClimbIndex = 2.0 Then

                'calculates the distance
                Returned_Value = Table_2(4) + ((Table_3(4) - Table_2(4)) * F_Dash)

            ElseIf ClimbIndex > 2.0 And ClimbIndex < 2.5 Then

                Returned_Value = Interpolate(2.0, 0.5, ClimbIndex, Table_2(4), Table_3(4), Table_2(5), Table_3(5), F_Dash)

            ElseIf ClimbIndex = 2.5 Then

                'calculates the distance
                Returned_Value = Table_2(5) + ((Table_3(5) - Table_2(5)) * F_Dash)

            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3.0 Then

                Returned_Value = Interpolate(2.5, 0.5, ClimbIndex, Table_2(5), Table_3(5), Table_2(6), Table_3(6), F_Dash)

            ElseIf ClimbIndex = 3.0 Then

                'calculates the distance
                Returned_Value = Table_2(6) + ((Table_3(6) - Table_2(6)) * F_Dash)

            ElseIf ClimbIndex > 3.0 And ClimbIndex < 3.5 Then

                Returned_Value = Interpolate(3.0, 0.5, ClimbIndex, Table_2(6), Table_3(6), Table_2(7), Table_3(7), F_Dash)

            ElseIf ClimbIndex = 3.5 Then

                'calculates the distance
                Returned_Value = Table_2(7) + ((Table_3(7) - Table_2(7)) * F_Dash)

            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4.0 Then

                Returned_Value = Interpolate(3.5, 0.5, ClimbIndex, Table_2(7), Table_3(7), Table_2(8), Table_3(8), F_Dash)

            ElseIf ClimbIndex = 4.0 Then

                'calculates the distance
                Returned_Value = Table_2(8) + ((Table_3(8) - Table_2(8)) * F_Dash)

            ElseIf ClimbIndex > 4.0 And ClimbIndex < 4.5 Then

                Returned_Value = Interpolate(4.0, 0.5, ClimbIndex, Table_2(8), Table_3(8), Table_2(9), Table_3(9), F_Dash)

            ElseIf ClimbIndex = 4.5 Then

                'calculates the distance
                Returned_Value = Table_2(9) + ((Table_3(9) - Table_2(9)) * F_Dash)

            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5.0 Then

                Returned_Value = Interpolate(4.5, 0.5, ClimbIndex, Table_2(9), Table_3(9), Table_2(10), Table_3(10), F_Dash)

            ElseIf ClimbIndex = 5.0 Then

                'calculates the distance
                Returned_Value = Table_2(10) + ((Table_3(10) - Table_2(10)) * F_Dash)

            ElseIf ClimbIndex > 5.0 And ClimbIndex < 5.5 Then

                Returned_Value = Interpolate(5.0, 0.5, ClimbIndex, Table_2(10), Table_3(10), Table_2(11), Table_3(11), F_Dash)

            ElseIf ClimbIndex = 5.5 Then

                'calculates the distance
                Returned_Value = Table_2(11) + ((Table_3(11) - Table_2(11)) * F_Dash)

            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6.0 Then

                Returned_Value = Interpolate(5.5, 0.5, ClimbIndex, Table_2(11), Table_3(11), Table_2(12), Table_3(12), F_Dash)

            ElseIf ClimbIndex = 6.0 Then

                'calculates the distance
                Returned_Value = Table_2(12) + ((Table_3(12) - Table_2(12)) * F_Dash)

            ElseIf ClimbIndex > 6.0 And ClimbIndex < 6.5 Then

                Returned_Value = Interpolate(6.0, 0.5, ClimbIndex, Table_2(12), Table_3(12), Table_2(13), Table_3(13), F_Dash)

            ElseIf ClimbIndex = 6.5 Then

                'calculates the distance
                Returned_Value = Table_2(13) + ((Table_3(13) - Table_2(13)) * F_Dash)

            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7.0 Then

                Returned_Value = Interpolate(6.5, 0.5, ClimbIndex, Table_2(13), Table_3(13), Table_2(14), Table_3(14), F_Dash)

            ElseIf ClimbIndex = 7.0 Then

                'calculates the distance
                Returned_Value = Table_2(14) + ((Table_3(14) - Table_2(14)) * F_Dash)

            ElseIf ClimbIndex > 7.0 And ClimbIndex < 7.5 Then

                Returned_Value = Interpolate(7.0, 0.5, ClimbIndex, Table_2(14), Table_3(14), Table_2(15), Table_3(15), F_Dash)

            ElseIf ClimbIndex = 7.5 Then

                'calculates the distance
                Returned_Value = Table_2(15) + ((Table_3(15) - Table_2(15)) * F_Dash)

            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8.0 Then

                Returned_Value = Interpolate(7.5, 0.5, ClimbIndex, Table_2(15), Table_3(15), Table_2(16), Table_3(16), F_Dash)

            ElseIf ClimbIndex = 8.0 Then

                'calculates the distance
                Returned_Value = Table_2(16) + ((Table_3(16) - Table_2(16)) * F_Dash)

            ElseIf ClimbIndex > 8.0 And ClimbIndex < 8.5 Then

                Returned_Value = Interpolate(8.0, 0.5, ClimbIndex, Table_2(16), Table_3(16), Table_2(17), Table_3(17), F_Dash)

            ElseIf ClimbIndex = 8.5 Then

                'calculates the distance
                Returned_Value = Table_2(17) + ((Table_3(17) - Table_2(17)) * F_Dash)

            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9.0 Then

                Returned_Value = Interpolate(8.5, 0.5, ClimbIndex, Table_2(17), Table_3(17), Table_2(18), Table_3(18), F_Dash)

            ElseIf ClimbIndex = 9.0 Then

                'calculates the distance
                Returned_Value = Table_2(18) + ((Table_3(18) - Table_2(18)) * F_Dash)

            ElseIf ClimbIndex > 9.0 And ClimbIndex < 9.5 Then

                Returned_Value = Interpolate(9.0, 0.5, ClimbIndex, Table_2(18), Table_3(18), Table_2(19), Table_3(19), F_Dash)

            ElseIf ClimbIndex = 9.5 Then

                'calculates the distance
                Returned_Value = Table_2(19) + ((Table_3(19) - Table_2(19)) * F_Dash)

            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10.0 Then

                Returned_Value = Interpolate(9.5, 0.5, ClimbIndex, Table_2(19), Table_3(19), Table_2(20), Table_3(20), F_Dash)

            ElseIf ClimbIndex = 10.0 Then

                'calculates the distance
                Returned_Value = Table_2(20) + ((Table_3(20) - Table_2(20)) * F_Dash)

            ElseIf ClimbIndex > 10.0 And ClimbIndex < 10.5 Then

                Returned_Value = Interpolate(10.0, 0.5, ClimbIndex, Table_2(20), Table_3(20), Table_2(21), Table_3(21), F_Dash)

            ElseIf ClimbIndex = 10.5 Then

                'calculates the distance
                Returned_Value = Table_2(21) + ((Table_3(21) - Table_2(21)) * F_Dash)

            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11.0 Then

                Returned_Value = Interpolate(10.5, 0.5, ClimbIndex, Table_2(21), Table_3(21), Table_2(22), Table_3(22), F_Dash)

            ElseIf ClimbIndex = 11.0 Then

                'calculates the distance
                Returned_Value = Table_2(22) + ((Table_3(22) - Table_2(22)) * F_Dash)

            ElseIf ClimbIndex > 11.0 And ClimbIndex < 11.5 Then

                Returned_Value = Interpolate(11.0, 0.5, ClimbIndex, Table_2(22), Table_3(22), Table_2(23), Table_3(23), F_Dash)

            ElseIf ClimbIndex = 11.5 Then

                'calculates the distance
                Returned_Value = Table_2(23) + ((Table_3(23) - Table_2(23)) * F_Dash)

            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12.0 Then

                Returned_Value = Interpolate(11.5, 0.5, ClimbIndex, Table_2(23), Table_3(23), Table_2(24), Table_3(24), F_Dash)

            ElseIf ClimbIndex = 12.0 Then

                'calculates the distance
                Returned_Value = Table_2(24) + ((Table_3(24) - Table_2(24)) * F_Dash)

            ElseIf ClimbIndex > 12.0 And ClimbIndex < 12.5 Then

                Returned_Value = Interpolate(12.0, 0.5, ClimbIndex, Table_2(24), Table_3(24), Table_2(25), Table_3(25), F_Dash)

            ElseIf ClimbIndex = 12.5 Then

                'calculates the distance
                Returned_Value = Table_2(25) + ((Table_3(25) - Table_2(25)) * F_Dash)

            ElseIf ClimbIndex > 12.5 And ClimbIndex < 13.0 Then

                Returned_Value = Interpolate(12.5, 0.5, ClimbIndex, Table_2(25), Table_3(25), Table_2(26), Table_3(26), F_Dash)

            ElseIf ClimbIndex = 13.0 Then

                'calculates the distance
                Returned_Value = Table_2(26) + ((Table_3(26) - Table_2(26)) * F_Dash)

            ElseIf ClimbIndex > 13.0 And ClimbIndex < 13.5 Then

                Returned_Value = Interpolate(13.0, 0.5, ClimbIndex, Table_2(26), Table_3(26), Table_2(27), Table_3(27), F_Dash)

            ElseIf ClimbIndex = 13.5 Then

                'calculates the distance
                Returned_Value = Table_2(27) + ((Table_3(27) - Table_2(27)) * F_Dash)

            ElseIf ClimbIndex > 13.5 And ClimbIndex < 14.0 Then

                Returned_Value = Interpolate(13.5, 0.5, ClimbIndex, Table_2(27), Table_3(27), Table_2(28), Table_3(28), F_Dash)

            ElseIf ClimbIndex = 14.0 Then

                'calculates the distance
                Returned_Value = Table_2(28) + ((Table_3(28) - Table_2(28)) * F_Dash)

            ElseIf ClimbIndex > 14.0 And ClimbIndex < 14.5 Then

                Returned_Value = Interpolate(14.0, 0.5, ClimbIndex, Table_2(28), Table_3(28), Table_2(29), Table_3(29), F_Dash)

            ElseIf ClimbIndex = 14.5 Then

                'calculates the distance
                Returned_Value = Table_2(29) + ((Table_3(29) - Table_2(29)) * F_Dash)

            ElseIf ClimbIndex > 14.5 And ClimbIndex < 15.0 Then

                Returned_Value = Interpolate(14.5, 0.5, ClimbIndex, Table_2(29), Table_3(29), Table_2(30), Table_3(30), F_Dash)

            ElseIf ClimbIndex = 15.0 Then

                'calculates the distance
                Returned_Value = Table_2(30) + ((Table_3(30) - Table_2(30)) * F_Dash)

            End If

        ElseIf DragIndex = 100 Then

            ' Row 3 alone, using the same half-step scheme as drag index 0.
            If ClimbIndex = 0 Then

                Returned_Value = Table_3(0)

            ElseIf ClimbIndex > 0.0 And ClimbIndex < 0.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 0.0) / 0.5
                ' Climb index 0.2 gives G_Dash 0.4 and 0 - (0 - 5) * 0.4 = 2.
                Returned_Value = Table_3(0) - ((Table_3(0) - Table_3(1)) * G_Dash)

            ElseIf ClimbIndex = 0.5 Then

                Returned_Value = Table_3(1)

            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 0.5) / 0.5
                Returned_Value = Table_3(1) - ((Table_3(1) - Table_3(2)) * G_Dash)

            ElseIf ClimbIndex = 1.0 Then

                Returned_Value = Table_3(2)

            ElseIf ClimbIndex > 1.0 And ClimbIndex < 1.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 1.0) / 0.5
                Returned_Value = Table_3(2) - ((Table_3(2) - Table_3(3)) * G_Dash)

            ElseIf ClimbIndex = 1.5 Then

                Returned_Value = Table_3(3)

            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 1.5) / 0.5
                Returned_Value = Table_3(3) - ((Table_3(3) - Table_3(4)) * G_Dash)

            ElseIf ClimbIndex = 2.0 Then

                Returned_Value = Table_3(4)

            ElseIf ClimbIndex > 2.0 And ClimbIndex < 2.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 2.0) / 0.5
                Returned_Value = Table_3(4) - ((Table_3(4) - Table_3(5)) * G_Dash)

            ElseIf ClimbIndex = 2.5 Then

                Returned_Value = Table_3(5)

            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 2.5) / 0.5
                Returned_Value = Table_3(5) - ((Table_3(5) - Table_3(6)) * G_Dash)

            ElseIf ClimbIndex = 3.0 Then

                Returned_Value = Table_3(6)

            ElseIf ClimbIndex > 3.0 And ClimbIndex < 3.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 3.0) / 0.5
                Returned_Value = Table_3(6) - ((Table_3(6) - Table_3(7)) * G_Dash)

            ElseIf ClimbIndex = 3.5 Then

                Returned_Value = Table_3(7)

            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 3.5) / 0.5
                Returned_Value = Table_3(7) - ((Table_3(7) - Table_3(8)) * G_Dash)

            ElseIf ClimbIndex = 4.0 Then

                Returned_Value = Table_3(8)

            ElseIf ClimbIndex > 4.0 And ClimbIndex < 4.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 4.0) / 0.5
                Returned_Value = Table_3(8) - ((Table_3(8) - Table_3(9)) * G_Dash)

            ElseIf ClimbIndex = 4.5 Then

                Returned_Value = Table_3(9)

            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 4.5) / 0.5
                Returned_Value = Table_3(9) - ((Table_3(9) - Table_3(10)) * G_Dash)

            ElseIf ClimbIndex = 5.0 Then

                Returned_Value = Table_3(10)

            ElseIf ClimbIndex > 5.0 And ClimbIndex < 5.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 5.0) / 0.5
                Returned_Value = Table_3(10) - ((Table_3(10) - Table_3(11)) * G_Dash)

            ElseIf ClimbIndex = 5.5 Then

                Returned_Value = Table_3(11)

            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 5.5) / 0.5
                Returned_Value = Table_3(11) - ((Table_3(11) - Table_3(12)) * G_Dash)

            ElseIf ClimbIndex = 6.0 Then

                Returned_Value = Table_3(12)

            ElseIf ClimbIndex > 6.0 And ClimbIndex < 6.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 6.0) / 0.5
                Returned_Value = Table_3(12) - ((Table_3(12) - Table_3(13)) * G_Dash)

            ElseIf ClimbIndex = 6.5 Then

                Returned_Value = Table_3(13)

            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 6.5) / 0.5
                Returned_Value = Table_3(13) - ((Table_3(13) - Table_3(14)) * G_Dash)

            ElseIf ClimbIndex = 7.0 Then

                Returned_Value = Table_3(14)

            ElseIf ClimbIndex > 7.0 And ClimbIndex < 7.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 7.0) / 0.5
                Returned_Value = Table_3(14) - ((Table_3(14) - Table_3(15)) * G_Dash)

            ElseIf ClimbIndex = 7.5 Then

                Returned_Value = Table_3(15)

            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 7.5) / 0.5
                ' Climb index 7.75 gives G_Dash 0.5 and 107 - (107 - 125) * 0.5 = 116.
                Returned_Value = Table_3(15) - ((Table_3(15) - Table_3(16)) * G_Dash)

            ElseIf ClimbIndex = 8.0 Then

                Returned_Value = Table_3(16)

            ElseIf ClimbIndex > 8.0 And ClimbIndex < 8.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 8.0) / 0.5
                ' Entries 16 to 30 are all 125, so every climb index from 8.0 up returns 125 here.
                Returned_Value = Table_3(16) - ((Table_3(16) - Table_3(17)) * G_Dash)

            ElseIf ClimbIndex = 8.5 Then

                Returned_Value = Table_3(17)

            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 8.5) / 0.5
                Returned_Value = Table_3(17) - ((Table_3(17) - Table_3(18)) * G_Dash)

            ElseIf ClimbIndex = 9.0 Then

                Returned_Value = Table_3(18)

            ElseIf ClimbIndex > 9.0 And ClimbIndex < 9.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 9.0) / 0.5
                Returned_Value = Table_3(18) - ((Table_3(18) - Table_3(19)) * G_Dash)

            ElseIf ClimbIndex = 9.5 Then

                Returned_Value = Table_3(19)

            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 9.5) / 0.5
                Returned_Value = Table_3(19) - ((Table_3(19) - Table_3(20)) * G_Dash)

            ElseIf ClimbIndex = 10.0 Then

                Returned_Value = Table_3(20)

            ElseIf ClimbIndex > 10.0 And ClimbIndex < 10.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 10.0) / 0.5
                Returned_Value = Table_3(20) - ((Table_3(20) - Table_3(21)) * G_Dash)

            ElseIf ClimbIndex = 10.5 Then

                Returned_Value = Table_3(21)

            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 10.5) / 0.5
                Returned_Value = Table_3(21) - ((Table_3(21) - Table_3(22)) * G_Dash)

            ElseIf ClimbIndex = 11.0 Then

                Returned_Value = Table_3(22)

            ElseIf ClimbIndex > 11.0 And ClimbIndex < 11.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 11.0) / 0.5
                Returned_Value = Table_3(22) - ((Table_3(22) - Table_3(23)) * G_Dash)

            ElseIf ClimbIndex = 11.5 Then

                Returned_Value = Table_3(23)

            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 11.5) / 0.5
                Returned_Value = Table_3(23) - ((Table_3(23) - Table_3(24)) * G_Dash)

            ElseIf ClimbIndex = 12.0 Then

                Returned_Value = Table_3(24)

            ElseIf ClimbIndex > 12.0 And ClimbIndex < 12.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 12.0) / 0.5
                Returned_Value = Table_3(24) - ((Table_3(24) - Table_3(25)) * G_Dash)

            ElseIf ClimbIndex = 12.5 Then

                Returned_Value = Table_3(25)

            ElseIf ClimbIndex > 12.5 And ClimbIndex < 13.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 12.5) / 0.5
                Returned_Value = Table_3(25) - ((Table_3(25) - Table_3(26)) * G_Dash)

            ElseIf ClimbIndex = 13.0 Then

                Returned_Value = Table_3(26)

            ElseIf ClimbIndex > 13.0 And ClimbIndex < 13.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 13.0) / 0.5
                Returned_Value = Table_3(26) - ((Table_3(26) - Table_3(27)) * G_Dash)

            ElseIf ClimbIndex = 13.5 Then

                Returned_Value = Table_3(27)

            ElseIf ClimbIndex > 13.5 And ClimbIndex < 14.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 13.5) / 0.5
                Returned_Value = Table_3(27) - ((Table_3(27) - Table_3(28)) * G_Dash)

            ElseIf ClimbIndex = 14.0 Then

                Returned_Value = Table_3(28)

            ElseIf ClimbIndex > 14.0 And ClimbIndex < 14.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 14.0) / 0.5
                Returned_Value = Table_3(28) - ((Table_3(28) - Table_3(29)) * G_Dash)

            ElseIf ClimbIndex = 14.5 Then

                Returned_Value = Table_3(29)

            ElseIf ClimbIndex > 14.5 And ClimbIndex < 15.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 14.5) / 0.5
                Returned_Value = Table_3(29) - ((Table_3(29) - Table_3(30)) * G_Dash)

            ElseIf ClimbIndex = 15.0 Then

                Returned_Value = Table_3(30)

            End If

        ElseIf DragIndex > 100 And DragIndex < 150 Then

            'calculates the fraction to use in calculating the distance
            F_Dash = (DragIndex - 100) / 50.0

            ' F_Dash spreads over the 50 drag units between rows 3 and 4, so drag index 130 gives
            ' 0.6. At exact climb index 5.0 this gives 57 + (72 - 57) * 0.6 = 66.
            If ClimbIndex = 0 Then

                Returned_Value = Table_3(0)

            ElseIf ClimbIndex > 0.0 And ClimbIndex < 0.5 Then

                ' Lower column pair (drag 100 value, then drag 150 value), then the same pair at
                ' the next column, then F_Dash.
                Returned_Value = Interpolate(0, 0.5, ClimbIndex, Table_3(0), Table_4(0), Table_3(1), Table_4(1), F_Dash)

            ElseIf ClimbIndex = 0.5 Then

                'calculates the distance
                Returned_Value = Table_3(1) + ((Table_4(1) - Table_3(1)) * F_Dash)

            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1.0 Then

                Returned_Value = Interpolate(0.5, 0.5, ClimbIndex, Table_3(1), Table_4(1), Table_3(2), Table_4(2), F_Dash)

            ElseIf ClimbIndex = 1.0 Then

                'calculates the distance
                Returned_Value = Table_3(2) + ((Table_4(2) - Table_3(2)) * F_Dash)

            ElseIf ClimbIndex > 1.0 And ClimbIndex < 1.5 Then

                Returned_Value = Interpolate(1.0, 0.5, ClimbIndex, Table_3(2), Table_4(2), Table_3(3), Table_4(3), F_Dash)

            ElseIf ClimbIndex = 1.5 Then

                'calculates the distance
                Returned_Value = Table_3(3) + ((Table_4(3) - Table_3(3)) * F_Dash)

            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2.0 Then

                Returned_Value = Interpolate(1.5, 0.5, ClimbIndex, Table_3(3), Table_4(3), Table_3(4), Table_4(4), F_Dash)

            ElseIf ClimbIndex = 2.0 Then

                'calculates the distance
                Returned_Value = Table_3(4) + ((Table_4(4) - Table_3(4)) * F_Dash)

            ElseIf ClimbIndex > 2.0 And ClimbIndex < 2.5 Then

                Returned_Value = Interpolate(2.0, 0.5, ClimbIndex, Table_3(4), Table_4(4), Table_3(5), Table_4(5), F_Dash)

            ElseIf ClimbIndex = 2.5 Then

                'calculates the distance
                Returned_Value = Table_3(5) + ((Table_4(5) - Table_3(5)) * F_Dash)

            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3.0 Then

                Returned_Value = Interpolate(2.5, 0.5, ClimbIndex, Table_3(5), Table_4(5), Table_3(6), Table_4(6), F_Dash)

            ElseIf ClimbIndex = 3.0 Then

                'calculates the distance
                Returned_Value = Table_3(6) + ((Table_4(6) - Table_3(6)) * F_Dash)

            ElseIf ClimbIndex > 3.0 And ClimbIndex < 3.5 Then

                Returned_Value = Interpolate(3.0, 0.5, ClimbIndex, Table_3(6), Table_4(6), Table_3(7), Table_4(7), F_Dash)

            ElseIf ClimbIndex = 3.5 Then

                'calculates the distance
                Returned_Value = Table_3(7) + ((Table_4(7) - Table_3(7)) * F_Dash)

            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4.0 Then

                Returned_Value = Interpolate(3.5, 0.5, ClimbIndex, Table_3(7), Table_4(7), Table_3(8), Table_4(8), F_Dash)

            ElseIf ClimbIndex = 4.0 Then

                'calculates the distance
                Returned_Value = Table_3(8) + ((Table_4(8) - Table_3(8)) * F_Dash)

            ElseIf ClimbIndex > 4.0 And ClimbIndex < 4.5 Then

                Returned_Value = Interpolate(4.0, 0.5, ClimbIndex, Table_3(8), Table_4(8), Table_3(9), Table_4(9), F_Dash)

            ElseIf ClimbIndex = 4.5 Then

                'calculates the distance
                Returned_Value = Table_3(9) + ((Table_4(9) - Table_3(9)) * F_Dash)

            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5.0 Then

                Returned_Value = Interpolate(4.5, 0.5, ClimbIndex, Table_3(9), Table_4(9), Table_3(10), Table_4(10), F_Dash)

            ElseIf ClimbIndex = 5.0 Then

                'calculates the distance
                Returned_Value = Table_3(10) + ((Table_4(10) - Table_3(10)) * F_Dash)

            ElseIf ClimbIndex > 5.0 And ClimbIndex < 5.5 Then

                Returned_Value = Interpolate(5.0, 0.5, ClimbIndex, Table_3(10), Table_4(10), Table_3(11), Table_4(11), F_Dash)

            ElseIf ClimbIndex = 5.5 Then

                'calculates the distance
                Returned_Value = Table_3(11) + ((Table_4(11) - Table_3(11)) * F_Dash)

            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6.0 Then

                Returned_Value = Interpolate(5.5, 0.5, ClimbIndex, Table_3(11), Table_4(11), Table_3(12), Table_4(12), F_Dash)

            ElseIf ClimbIndex = 6.0 Then

                'calculates the distance
                Returned_Value = Table_3(12) + ((Table_4(12) - Table_3(12)) * F_Dash)

            ElseIf ClimbIndex > 6.0 And ClimbIndex < 6.5 Then

                Returned_Value = Interpolate(6.0, 0.5, ClimbIndex, Table_3(12), Table_4(12), Table_3(13), Table_4(13), F_Dash)

            ElseIf ClimbIndex = 6.5 Then

                'calculates the distance
                Returned_Value = Table_3(13) + ((Table_4(13) - Table_3(13)) * F_Dash)

            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7.0 Then

                Returned_Value = Interpolate(6.5, 0.5, ClimbIndex, Table_3(13), Table_4(13), Table_3(14), Table_4(14), F_Dash)

            ElseIf ClimbIndex = 7.0 Then

                'calculates the distance
                Returned_Value = Table_3(14) + ((Table_4(14) - Table_3(14)) * F_Dash)

            ElseIf ClimbIndex > 7.0 And ClimbIndex < 7.5 Then

                Returned_Value = Interpolate(7.0, 0.5, ClimbIndex, Table_3(14), Table_4(14), Table_3(15), Table_4(15), F_Dash)

            ElseIf ClimbIndex = 7.5 Then

                'calculates the distance
                Returned_Value = Table_3(15) + ((Table_4(15) - Table_3(15)) * F_Dash)

            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8.0 Then

                Returned_Value = Interpolate(7.5, 0.5, ClimbIndex, Table_3(15), Table_4(15), Table_3(16), Table_4(16), F_Dash)

            ElseIf ClimbIndex = 8.0 Then

                'calculates the distance
                Returned_Value = Table_3(16) + ((Table_4(16) - Table_3(16)) * F_Dash)

            ElseIf ClimbIndex > 8.0 And ClimbIndex < 8.5 Then

                Returned_Value = Interpolate(8.0, 0.5, ClimbIndex, Table_3(16), Table_4(16), Table_3(17), Table_4(17), F_Dash)

            ElseIf ClimbIndex = 8.5 Then

                'calculates the distance
                Returned_Value = Table_3(17) + ((Table_4(17) - Table_3(17)) * F_Dash)

            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9.0 Then

                Returned_Value = Interpolate(8.5, 0.5, ClimbIndex, Table_3(17), Table_4(17), Table_3(18), Table_4(18), F_Dash)

            ElseIf ClimbIndex = 9.0 Then

                'calculates the distance
                Returned_Value = Table_3(18) + ((Table_4(18) - Table_3(18)) * F_Dash)

            ElseIf ClimbIndex > 9.0 And ClimbIndex < 9.5 Then

                Returned_Value = Interpolate(9.0, 0.5, ClimbIndex, Table_3(18), Table_4(18), Table_3(19), Table_4(19), F_Dash)

            ElseIf ClimbIndex = 9.5 Then

                'calculates the distance
                Returned_Value = Table_3(19) + ((Table_4(19) - Table_3(19)) * F_Dash)

            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10.0 Then

                Returned_Value = Interpolate(9.5, 0.5, ClimbIndex, Table_3(19), Table_4(19), Table_3(20), Table_4(20), F_Dash)

            ElseIf ClimbIndex = 10.0 Then

                'calculates the distance
                Returned_Value = Table_3(20) + ((Table_4(20) - Table_3(20)) * F_Dash)

            ElseIf ClimbIndex > 10.0 And ClimbIndex < 10.5 Then

                Returned_Value = Interpolate(10.0, 0.5, ClimbIndex, Table_3(20), Table_4(20), Table_3(21), Table_4(21), F_Dash)

            ElseIf ClimbIndex = 10.5 Then

                'calculates the distance
                Returned_Value = Table_3(21) + ((Table_4(21) - Table_3(21)) * F_Dash)

            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11.0 Then

                Returned_Value = Interpolate(10.5, 0.5, ClimbIndex, Table_3(21), Table_4(21), Table_3(22), Table_4(22), F_Dash)

            ElseIf ClimbIndex = 11.0 Then

                'calculates the distance
                Returned_Value = Table_3(22) + ((Table_4(22) - Table_3(22)) * F_Dash)

            ElseIf ClimbIndex > 11.0 And ClimbIndex < 11.5 Then

                Returned_Value = Interpolate(11.0, 0.5, ClimbIndex, Table_3(22), Table_4(22), Table_3(23), Table_4(23), F_Dash)

            ElseIf ClimbIndex = 11.5 Then

                'calculates the distance
                Returned_Value = Table_3(23) + ((Table_4(23) - Table_3(23)) * F_Dash)

            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12.0 Then

                Returned_Value = Interpolate(11.5, 0.5, ClimbIndex, Table_3(23), Table_4(23), Table_3(24), Table_4(24), F_Dash)

            ElseIf ClimbIndex = 12.0 Then

                'calculates the distance
                Returned_Value = Table_3(24) + ((Table_4(24) - Table_3(24)) * F_Dash)

            ElseIf ClimbIndex > 12.0 And ClimbIndex < 12.5 Then

                Returned_Value = Interpolate(12.0, 0.5, ClimbIndex, Table_3(24), Table_4(24), Table_3(25), Table_4(25), F_Dash)

            ElseIf ClimbIndex = 12.5 Then

                'calculates the distance
                Returned_Value = Table_3(25) + ((Table_4(25) - Table_3(25)) * F_Dash)

            ElseIf ClimbIndex > 12.5 And ClimbIndex < 13.0 Then

                Returned_Value = Interpolate(12.5, 0.5, ClimbIndex, Table_3(25), Table_4(25), Table_3(26), Table_4(26), F_Dash)

            ElseIf ClimbIndex = 13.0 Then

                'calculates the distance
                Returned_Value = Table_3(26) + ((Table_4(26) - Table_3(26)) * F_Dash)

            ElseIf ClimbIndex > 13.0 And ClimbIndex < 13.5 Then

                Returned_Value = Interpolate(13.0, 0.5, ClimbIndex, Table_3(26), Table_4(26), Table_3(27), Table_4(27), F_Dash)

            ElseIf ClimbIndex = 13.5 Then

                'calculates the distance
                Returned_Value = Table_3(27) + ((Table_4(27) - Table_3(27)) * F_Dash)

            ElseIf ClimbIndex > 13.5 And ClimbIndex < 14.0 Then

                Returned_Value = Interpolate(13.5, 0.5, ClimbIndex, Table_3(27), Table_4(27), Table_3(28), Table_4(28), F_Dash)

            ElseIf ClimbIndex = 14.0 Then

                'calculates the distance
                Returned_Value = Table_3(28) + ((Table_4(28) - Table_3(28)) * F_Dash)

            ElseIf ClimbIndex > 14.0 And ClimbIndex < 14.5 Then

                Returned_Value = Interpolate(14.0, 0.5, ClimbIndex, Table_3(28), Table_4(28), Table_3(29), Table_4(29), F_Dash)

            ElseIf ClimbIndex = 14.5 Then

                'calculates the distance
                Returned_Value = Table_3(29) + ((Table_4(29) - Table_3(29)) * F_Dash)

            ElseIf ClimbIndex > 14.5 And ClimbIndex < 15.0 Then

                Returned_Value = Interpolate(14.5, 0.5, ClimbIndex, Table_3(29), Table_4(29), Table_3(30), Table_4(30), F_Dash)

            ElseIf ClimbIndex = 15.0 Then

                'calculates the distance
                Returned_Value = Table_3(30) + ((Table_4(30) - Table_3(30)) * F_Dash)

            End If

        ElseIf DragIndex = 150 Then

            ' Row 4 alone, using the same half-step scheme as drag index 0.
            If ClimbIndex = 0 Then

                Returned_Value = Table_4(0)

            ElseIf ClimbIndex > 0.0 And ClimbIndex < 0.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 0.0) / 0.5
                ' Climb index 0.25 gives G_Dash 0.5 and 0 - (0 - 6) * 0.5 = 3.
                Returned_Value = Table_4(0) - ((Table_4(0) - Table_4(1)) * G_Dash)

            ElseIf ClimbIndex = 0.5 Then

                Returned_Value = Table_4(1)

            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 0.5) / 0.5
                Returned_Value = Table_4(1) - ((Table_4(1) - Table_4(2)) * G_Dash)

            ElseIf ClimbIndex = 1.0 Then

                Returned_Value = Table_4(2)

            ElseIf ClimbIndex > 1.0 And ClimbIndex < 1.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 1.0) / 0.5
                Returned_Value = Table_4(2) - ((Table_4(2) - Table_4(3)) * G_Dash)

            ElseIf ClimbIndex = 1.5 Then

                Returned_Value = Table_4(3)

            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 1.5) / 0.5
                Returned_Value = Table_4(3) - ((Table_4(3) - Table_4(4)) * G_Dash)

            ElseIf ClimbIndex = 2.0 Then

                Returned_Value = Table_4(4)

            ElseIf ClimbIndex > 2.0 And ClimbIndex < 2.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 2.0) / 0.5
                Returned_Value = Table_4(4) - ((Table_4(4) - Table_4(5)) * G_Dash)

            ElseIf ClimbIndex = 2.5 Then

                Returned_Value = Table_4(5)

            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 2.5) / 0.5
                Returned_Value = Table_4(5) - ((Table_4(5) - Table_4(6)) * G_Dash)

            ElseIf ClimbIndex = 3.0 Then

                Returned_Value = Table_4(6)

            ElseIf ClimbIndex > 3.0 And ClimbIndex < 3.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 3.0) / 0.5
                Returned_Value = Table_4(6) - ((Table_4(6) - Table_4(7)) * G_Dash)

            ElseIf ClimbIndex = 3.5 Then

                Returned_Value = Table_4(7)

            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 3.5) / 0.5
                Returned_Value = Table_4(7) - ((Table_4(7) - Table_4(8)) * G_Dash)

            ElseIf ClimbIndex = 4.0 Then

                Returned_Value = Table_4(8)

            ElseIf ClimbIndex > 4.0 And ClimbIndex < 4.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 4.0) / 0.5
                Returned_Value = Table_4(8) - ((Table_4(8) - Table_4(9)) * G_Dash)

            ElseIf ClimbIndex = 4.5 Then

                Returned_Value = Table_4(9)

            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 4.5) / 0.5
                Returned_Value = Table_4(9) - ((Table_4(9) - Table_4(10)) * G_Dash)

            ElseIf ClimbIndex = 5.0 Then

                Returned_Value = Table_4(10)

            ElseIf ClimbIndex > 5.0 And ClimbIndex < 5.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 5.0) / 0.5
                ' Climb index 5.25 gives G_Dash 0.5 and 72 - (72 - 86) * 0.5 = 79.
                Returned_Value = Table_4(10) - ((Table_4(10) - Table_4(11)) * G_Dash)

            ElseIf ClimbIndex = 5.5 Then

                Returned_Value = Table_4(11)

            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 5.5) / 0.5
                Returned_Value = Table_4(11) - ((Table_4(11) - Table_4(12)) * G_Dash)

            ElseIf ClimbIndex = 6.0 Then

                Returned_Value = Table_4(12)

            ElseIf ClimbIndex > 6.0 And ClimbIndex < 6.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 6.0) / 0.5
                Returned_Value = Table_4(12) - ((Table_4(12) - Table_4(13)) * G_Dash)

            ElseIf ClimbIndex = 6.5 Then

                Returned_Value = Table_4(13)

            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 6.5) / 0.5
                Returned_Value = Table_4(13) - ((Table_4(13) - Table_4(14)) * G_Dash)

            ElseIf ClimbIndex = 7.0 Then

                Returned_Value = Table_4(14)

            ElseIf ClimbIndex > 7.0 And ClimbIndex < 7.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 7.0) / 0.5
                Returned_Value = Table_4(14) - ((Table_4(14) - Table_4(15)) * G_Dash)

            ElseIf ClimbIndex = 7.5 Then

                Returned_Value = Table_4(15)

            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 7.5) / 0.5
                Returned_Value = Table_4(15) - ((Table_4(15) - Table_4(16)) * G_Dash)

            ElseIf ClimbIndex = 8.0 Then

                Returned_Value = Table_4(16)

            ElseIf ClimbIndex > 8.0 And ClimbIndex < 8.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 8.0) / 0.5
                Returned_Value = Table_4(16) - ((Table_4(16) - Table_4(17)) * G_Dash)

            ElseIf ClimbIndex = 8.5 Then

                Returned_Value = Table_4(17)

            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 8.5) / 0.5
                Returned_Value = Table_4(17) - ((Table_4(17) - Table_4(18)) * G_Dash)

            ElseIf ClimbIndex = 9.0 Then

                Returned_Value = Table_4(18)

            ElseIf ClimbIndex > 9.0 And ClimbIndex < 9.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 9.0) / 0.5
                Returned_Value = Table_4(18) - ((Table_4(18) - Table_4(19)) * G_Dash)

            ElseIf ClimbIndex = 9.5 Then

                Returned_Value = Table_4(19)

            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 9.5) / 0.5
                Returned_Value = Table_4(19) - ((Table_4(19) - Table_4(20)) * G_Dash)

            ElseIf ClimbIndex = 10.0 Then

                Returned_Value = Table_4(20)

            ElseIf ClimbIndex > 10.0 And ClimbIndex < 10.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 10.0) / 0.5
                Returned_Value = Table_4(20) - ((Table_4(20) - Table_4(21)) * G_Dash)

            ElseIf ClimbIndex = 10.5 Then

                Returned_Value = Table_4(21)

            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 10.5) / 0.5
                Returned_Value = Table_4(21) - ((Table_4(21) - Table_4(22)) * G_Dash)

            ElseIf ClimbIndex = 11.0 Then

                Returned_Value = Table_4(22)

            ElseIf ClimbIndex > 11.0 And ClimbIndex < 11.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 11.0) / 0.5
                Returned_Value = Table_4(22) - ((Table_4(22) - Table_4(23)) * G_Dash)

            ElseIf ClimbIndex = 11.5 Then

                Returned_Value = Table_4(23)

            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 11.5) / 0.5
                Returned_Value = Table_4(23) - ((Table_4(23) - Table_4(24)) * G_Dash)

            ElseIf ClimbIndex = 12.0 Then

                Returned_Value = Table_4(24)

            ElseIf ClimbIndex > 12.0 And ClimbIndex < 12.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 12.0) / 0.5
                Returned_Value = Table_4(24) - ((Table_4(24) - Table_4(25)) * G_Dash)

            ElseIf ClimbIndex = 12.5 Then

                Returned_Value = Table_4(25)

            ElseIf ClimbIndex > 12.5 And ClimbIndex < 13.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 12.5) / 0.5
                Returned_Value = Table_4(25) - ((Table_4(25) - Table_4(26)) * G_Dash)

            ElseIf ClimbIndex = 13.0 Then

                Returned_Value = Table_4(26)

            ElseIf ClimbIndex > 13.0 And ClimbIndex < 13.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 13.0) / 0.5
                Returned_Value = Table_4(27) - ((Table_4(27) - Table_4(28)) * G_Dash)

            ElseIf ClimbIndex = 13.5 Then

                Returned_Value = Table_4(28)

            ElseIf ClimbIndex > 13.5 And ClimbIndex < 14.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 13.5) / 0.5
                Returned_Value = Table_4(27) - ((Table_4(27) - Table_4(28)) * G_Dash)

            ElseIf ClimbIndex = 14.0 Then

                Returned_Value = Table_4(28)

            ElseIf ClimbIndex > 14.0 And ClimbIndex < 14.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 14.0) / 0.5
                Returned_Value = Table_4(28) - ((Table_4(28) - Table_4(29)) * G_Dash)

            ElseIf ClimbIndex = 14.5 Then

                Returned_Value = Table_4(29)

            ElseIf ClimbIndex > 14.5 And ClimbIndex < 15.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 14.5) / 0.5
                Returned_Value = Table_4(29) - ((Table_4(29) - Table_4(30)) * G_Dash)

            ElseIf ClimbIndex = 15.0 Then

                Returned_Value = Table_4(30)

            End If

        ElseIf DragIndex > 150 And DragIndex < 200 Then

            'calculates the fraction to use in calculating the distance
            F_Dash = (DragIndex - 150) / 50.0

            ' F_Dash spreads over the 50 drag units between rows 4 and 5, so drag index 175 gives
            ' 0.5. At exact climb index 6.0 this gives 98 + (126 - 98) * 0.5 = 112.
            If ClimbIndex = 0 Then

                Returned_Value = Table_4(0)

            ElseIf ClimbIndex > 0.0 And ClimbIndex < 0.5 Then

                ' Lower column pair (drag 150 value, then drag 200 value), then the same pair at
                ' the next column, then F_Dash.
                Returned_Value = Interpolate(0, 0.5, ClimbIndex, Table_4(0), Table_5(0), Table_4(1), Table_5(1), F_Dash)

            ElseIf ClimbIndex = 0.5 Then

                'calculates the distance
                Returned_Value = Table_4(1) + ((Table_5(1) - Table_4(1)) * F_Dash)

            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1.0 Then

                Returned_Value = Interpolate(0.5, 0.5, ClimbIndex, Table_4(1), Table_5(1), Table_4(2), Table_5(2), F_Dash)

            ElseIf ClimbIndex = 1.0 Then

                'calculates the distance
                Returned_Value = Table_4(2) + ((Table_5(2) - Table_4(2)) * F_Dash)

            ElseIf ClimbIndex > 1.0 And ClimbIndex < 1.5 Then

                Returned_Value = Interpolate(1.0, 0.5, ClimbIndex, Table_4(2), Table_5(2), Table_4(3), Table_5(3), F_Dash)

            ElseIf ClimbIndex = 1.5 Then

                'calculates the distance
                Returned_Value = Table_4(3) + ((Table_5(3) - Table_4(3)) * F_Dash)

            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2.0 Then

                Returned_Value = Interpolate(1.5, 0.5, ClimbIndex, Table_4(3), Table_5(3), Table_4(4), Table_5(4), F_Dash)

            ElseIf ClimbIndex = 2.0 Then

                'calculates the distance
                Returned_Value = Table_4(4) + ((Table_5(4) - Table_4(4)) * F_Dash)

            ElseIf ClimbIndex > 2.0 And ClimbIndex < 2.5 Then

                Returned_Value = Interpolate(2.0, 0.5, ClimbIndex, Table_4(4), Table_5(4), Table_4(5), Table_5(5), F_Dash)

            ElseIf ClimbIndex = 2.5 Then

                'calculates the distance
                Returned_Value = Table_4(5) + ((Table_5(5) - Table_4(5)) * F_Dash)

            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3.0 Then

                Returned_Value = Interpolate(2.5, 0.5, ClimbIndex, Table_4(5), Table_5(5), Table_4(6), Table_5(6), F_Dash)

            ElseIf ClimbIndex = 3.0 Then

                'calculates the distance
                Returned_Value = Table_4(6) + ((Table_5(6) - Table_4(6)) * F_Dash)

            ElseIf ClimbIndex > 3.0 And ClimbIndex < 3.5 Then

                Returned_Value = Interpolate(3.0, 0.5, ClimbIndex, Table_4(6), Table_5(6), Table_4(7), Table_5(7), F_Dash)

            ElseIf ClimbIndex = 3.5 Then

                'calculates the distance
                Returned_Value = Table_4(7) + ((Table_5(7) - Table_4(7)) * F_Dash)

            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4.0 Then

                Returned_Value = Interpolate(3.5, 0.5, ClimbIndex, Table_4(7), Table_5(7), Table_4(8), Table_5(8), F_Dash)

            ElseIf ClimbIndex = 4.0 Then

                'calculates the distance
                Returned_Value = Table_4(8) + ((Table_5(8) - Table_4(8)) * F_Dash)

            ElseIf ClimbIndex > 4.0 And ClimbIndex < 4.5 Then

                Returned_Value = Interpolate(4.0, 0.5, ClimbIndex, Table_4(8), Table_5(8), Table_4(9), Table_5(9), F_Dash)

            ElseIf ClimbIndex = 4.5 Then

                'calculates the distance
                Returned_Value = Table_4(9) + ((Table_5(9) - Table_4(9)) * F_Dash)

            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5.0 Then

                Returned_Value = Interpolate(4.5, 0.5, ClimbIndex, Table_4(9), Table_5(9), Table_4(10), Table_5(10), F_Dash)

            ElseIf ClimbIndex = 5.0 Then

                'calculates the distance
                Returned_Value = Table_4(10) + ((Table_5(10) - Table_4(10)) * F_Dash)

            ElseIf ClimbIndex > 5.0 And ClimbIndex < 5.5 Then

                Returned_Value = Interpolate(5.0, 0.5, ClimbIndex, Table_4(10), Table_5(10), Table_4(11), Table_5(11), F_Dash)

            ElseIf ClimbIndex = 5.5 Then

                'calculates the distance
                Returned_Value = Table_4(11) + ((Table_5(11) - Table_4(11)) * F_Dash)

            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6.0 Then

                Returned_Value = Interpolate(5.5, 0.5, ClimbIndex, Table_4(11), Table_5(11), Table_4(12), Table_5(12), F_Dash)

            ElseIf ClimbIndex = 6.0 Then

                'calculates the distance
                Returned_Value = Table_4(12) + ((Table_5(12) - Table_4(12)) * F_Dash)

            ElseIf ClimbIndex > 6.0 And ClimbIndex < 6.5 Then

                Returned_Value = Interpolate(6.0, 0.5, ClimbIndex, Table_4(12), Table_5(12), Table_4(13), Table_5(13), F_Dash)

            ElseIf ClimbIndex = 6.5 Then

                'calculates the distance
                Returned_Value = Table_4(13) + ((Table_5(13) - Table_4(13)) * F_Dash)

            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7.0 Then

                Returned_Value = Interpolate(6.5, 0.5, ClimbIndex, Table_4(13), Table_5(13), Table_4(14), Table_5(14), F_Dash)

            ElseIf ClimbIndex = 7.0 Then

                'calculates the distance
                Returned_Value = Table_4(14) + ((Table_5(14) - Table_4(14)) * F_Dash)

            ElseIf ClimbIndex > 7.0 And ClimbIndex < 7.5 Then

                Returned_Value = Interpolate(7.0, 0.5, ClimbIndex, Table_4(14), Table_5(14), Table_4(15), Table_5(15), F_Dash)

            ElseIf ClimbIndex = 7.5 Then

                'calculates the distance
                Returned_Value = Table_4(15) + ((Table_5(15) - Table_4(15)) * F_Dash)

            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8.0 Then

                Returned_Value = Interpolate(7.5, 0.5, ClimbIndex, Table_4(15), Table_5(15), Table_4(16), Table_5(16), F_Dash)

            ElseIf ClimbIndex = 8.0 Then

                'calculates the distance
                Returned_Value = Table_4(16) + ((Table_5(16) - Table_4(16)) * F_Dash)

            ElseIf ClimbIndex > 8.0 And ClimbIndex < 8.5 Then

                Returned_Value = Interpolate(8.0, 0.5, ClimbIndex, Table_4(16), Table_5(16), Table_4(17), Table_5(17), F_Dash)

            ElseIf ClimbIndex = 8.5 Then

                'calculates the distance
                Returned_Value = Table_4(17) + ((Table_5(17) - Table_4(17)) * F_Dash)

            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9.0 Then

                Returned_Value = Interpolate(8.5, 0.5, ClimbIndex, Table_4(17), Table_5(17), Table_4(18), Table_5(18), F_Dash)

            ElseIf ClimbIndex = 9.0 Then

                'calculates the distance
                Returned_Value = Table_4(18) + ((Table_5(18) - Table_4(18)) * F_Dash)

            ElseIf ClimbIndex > 9.0 And ClimbIndex < 9.5 Then

                Returned_Value = Interpolate(9.0, 0.5, ClimbIndex, Table_4(18), Table_5(18), Table_4(19), Table_5(19), F_Dash)

            ElseIf ClimbIndex = 9.5 Then

                'calculates the distance
                Returned_Value = Table_4(19) + ((Table_5(19) - Table_4(19)) * F_Dash)

            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10.0 Then

                Returned_Value = Interpolate(9.5, 0.5, ClimbIndex, Table_4(19), Table_5(19), Table_4(20), Table_5(20), F_Dash)

            ElseIf ClimbIndex = 10.0 Then

                'calculates the distance
                Returned_Value = Table_4(20) + ((Table_5(20) - Table_4(20)) * F_Dash)

            ElseIf ClimbIndex > 10.0 And ClimbIndex < 10.5 Then

                Returned_Value = Interpolate(10.0, 0.5, ClimbIndex, Table_4(20), Table_5(20), Table_4(21), Table_5(21), F_Dash)

            ElseIf ClimbIndex = 10.5 Then

                'calculates the distance
                Returned_Value = Table_4(21) + ((Table_5(21) - Table_4(21)) * F_Dash)

            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11.0 Then

                Returned_Value = Interpolate(10.5, 0.5, ClimbIndex, Table_4(21), Table_5(21), Table_4(22), Table_5(22), F_Dash)

            ElseIf ClimbIndex = 11.0 Then

                'calculates the distance
                Returned_Value = Table_4(22) + ((Table_5(22) - Table_4(22)) * F_Dash)

            ElseIf ClimbIndex > 11.0 And ClimbIndex < 11.5 Then

                Returned_Value = Interpolate(11.0, 0.5, ClimbIndex, Table_4(22), Table_5(22), Table_4(23), Table_5(23), F_Dash)

            ElseIf ClimbIndex = 11.5 Then

                'calculates the distance
                Returned_Value = Table_4(23) + ((Table_5(23) - Table_4(23)) * F_Dash)

            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12.0 Then

                Returned_Value = Interpolate(11.5, 0.5, ClimbIndex, Table_4(23), Table_5(23), Table_4(24), Table_5(24), F_Dash)

            ElseIf ClimbIndex = 12.0 Then

                'calculates the distance
                Returned_Value = Table_4(24) + ((Table_5(24) - Table_4(24)) * F_Dash)

            ElseIf ClimbIndex > 12.0 And ClimbIndex < 12.5 Then

                Returned_Value = Interpolate(12.0, 0.5, ClimbIndex, Table_4(24), Table_5(24), Table_4(25), Table_5(25), F_Dash)

            ElseIf ClimbIndex = 12.5 Then

                'calculates the distance
                Returned_Value = Table_4(25) + ((Table_5(25) - Table_4(25)) * F_Dash)

            ElseIf ClimbIndex > 12.5 And ClimbIndex < 13.0 Then

                Returned_Value = Interpolate(12.5, 0.5, ClimbIndex, Table_4(25), Table_5(25), Table_4(26), Table_5(26), F_Dash)

            ElseIf ClimbIndex = 13.0 Then

                'calculates the distance
                Returned_Value = Table_4(26) + ((Table_5(26) - Table_4(26)) * F_Dash)

            ElseIf ClimbIndex > 13.0 And ClimbIndex < 13.5 Then

                Returned_Value = Interpolate(13.0, 0.5, ClimbIndex, Table_4(26), Table_5(26), Table_4(27), Table_5(27), F_Dash)

            ElseIf ClimbIndex = 13.5 Then

                'calculates the distance
                Returned_Value = Table_4(27) + ((Table_5(27) - Table_4(27)) * F_Dash)

            ElseIf ClimbIndex > 13.5 And ClimbIndex < 14.0 Then

                Returned_Value = Interpolate(13.5, 0.5, ClimbIndex, Table_4(27), Table_5(27), Table_4(28), Table_5(28), F_Dash)

            ElseIf ClimbIndex = 14.0 Then

                'calculates the distance
                Returned_Value = Table_4(28) + ((Table_5(28) - Table_4(28)) * F_Dash)

            ElseIf ClimbIndex > 14.0 And ClimbIndex < 14.5 Then

                Returned_Value = Interpolate(14.0, 0.5, ClimbIndex, Table_4(28), Table_5(28), Table_4(29), Table_5(29), F_Dash)

            ElseIf ClimbIndex = 14.5 Then

                'calculates the distance
                Returned_Value = Table_4(29) + ((Table_5(29) - Table_4(29)) * F_Dash)

            ElseIf ClimbIndex > 14.5 And ClimbIndex < 15.0 Then

                Returned_Value = Interpolate(14.5, 0.5, ClimbIndex, Table_4(29), Table_5(29), Table_4(30), Table_5(30), F_Dash)

            ElseIf ClimbIndex = 15.0 Then

                'calculates the distance
                Returned_Value = Table_4(30) + ((Table_5(30) - Table_4(30)) * F_Dash)

            End If

        ElseIf DragIndex = 200 Then

            ' Row 5 alone, using the same half-step scheme as drag index 0.
            If ClimbIndex = 0 Then

                Returned_Value = Table_5(0)

            ElseIf ClimbIndex > 0.0 And ClimbIndex < 0.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 0.0) / 0.5
                Returned_Value = Table_5(0) - ((Table_5(0) - Table_5(1)) * G_Dash)

            ElseIf ClimbIndex = 0.5 Then

                Returned_Value = Table_5(1)

            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 0.5) / 0.5
                Returned_Value = Table_5(1) - ((Table_5(1) - Table_5(2)) * G_Dash)

            ElseIf ClimbIndex = 1.0 Then

                Returned_Value = Table_5(2)

            ElseIf ClimbIndex > 1.0 And ClimbIndex < 1.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 1.0) / 0.5
                Returned_Value = Table_5(2) - ((Table_5(2) - Table_5(3)) * G_Dash)

            ElseIf ClimbIndex = 1.5 Then

                Returned_Value = Table_5(3)

            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 1.5) / 0.5
                Returned_Value = Table_5(3) - ((Table_5(3) - Table_5(4)) * G_Dash)

            ElseIf ClimbIndex = 2.0 Then

                Returned_Value = Table_5(4)

            ElseIf ClimbIndex > 2.0 And ClimbIndex < 2.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 2.0) / 0.5
                Returned_Value = Table_5(4) - ((Table_5(4) - Table_5(5)) * G_Dash)

            ElseIf ClimbIndex = 2.5 Then

                Returned_Value = Table_5(5)

            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 2.5) / 0.5
                Returned_Value = Table_5(5) - ((Table_5(5) - Table_5(6)) * G_Dash)

            ElseIf ClimbIndex = 3.0 Then

                Returned_Value = Table_5(6)

            ElseIf ClimbIndex > 3.0 And ClimbIndex < 3.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 3.0) / 0.5
                Returned_Value = Table_5(6) - ((Table_5(6) - Table_5(7)) * G_Dash)

            ElseIf ClimbIndex = 3.5 Then

                Returned_Value = Table_5(7)

            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 3.5) / 0.5
                Returned_Value = Table_5(7) - ((Table_5(7) - Table_5(8)) * G_Dash)

            ElseIf ClimbIndex = 4.0 Then

                Returned_Value = Table_5(8)

            ElseIf ClimbIndex > 4.0 And ClimbIndex < 4.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 4.0) / 0.5
                Returned_Value = Table_5(8) - ((Table_5(8) - Table_5(9)) * G_Dash)

            ElseIf ClimbIndex = 4.5 Then

                Returned_Value = Table_5(9)

            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 4.5) / 0.5
                Returned_Value = Table_5(9) - ((Table_5(9) - Table_5(10)) * G_Dash)

            ElseIf ClimbIndex = 5.0 Then

                Returned_Value = Table_5(10)

            ElseIf ClimbIndex > 5.0 And ClimbIndex < 5.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 5.0) / 0.5
                ' Climb index 5.25 gives G_Dash 0.5 and 87 - (87 - 106) * 0.5 = 96.5, stored as 96
                ' because halves round to even.
                Returned_Value = Table_5(10) - ((Table_5(10) - Table_5(11)) * G_Dash)

            ElseIf ClimbIndex = 5.5 Then

                Returned_Value = Table_5(11)

            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 5.5) / 0.5
                ' Climb index 5.75 gives G_Dash 0.5 and 106 - (106 - 126) * 0.5 = 116.
                Returned_Value = Table_5(11) - ((Table_5(11) - Table_5(12)) * G_Dash)

            ElseIf ClimbIndex = 6.0 Then

                Returned_Value = Table_5(12)

            ElseIf ClimbIndex > 6.0 And ClimbIndex < 6.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 6.0) / 0.5
                Returned_Value = Table_5(12) - ((Table_5(12) - Table_5(13)) * G_Dash)

            ElseIf ClimbIndex = 6.5 Then

                Returned_Value = Table_5(13)

            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 6.5) / 0.5
                Returned_Value = Table_5(13) - ((Table_5(13) - Table_5(14)) * G_Dash)

            ElseIf ClimbIndex = 7.0 Then

                Returned_Value = Table_5(14)

            ElseIf ClimbIndex > 7.0 And ClimbIndex < 7.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 7.0) / 0.5
                Returned_Value = Table_5(14) - ((Table_5(14) - Table_5(15)) * G_Dash)

            ElseIf ClimbIndex = 7.5 Then

                Returned_Value = Table_5(15)

            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 7.5) / 0.5
                Returned_Value = Table_5(15) - ((Table_5(15) - Table_5(16)) * G_Dash)

            ElseIf ClimbIndex = 8.0 Then

                Returned_Value = Table_5(16)

            ElseIf ClimbIndex > 8.0 And ClimbIndex < 8.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 8.0) / 0.5
                Returned_Value = Table_5(16) - ((Table_5(16) - Table_5(17)) * G_Dash)

            ElseIf ClimbIndex = 8.5 Then

                Returned_Value = Table_5(17)

            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 8.5) / 0.5
                Returned_Value = Table_5(17) - ((Table_5(17) - Table_5(18)) * G_Dash)

            ElseIf ClimbIndex = 9.0 Then

                Returned_Value = Table_5(18)

            ElseIf ClimbIndex > 9.0 And ClimbIndex < 9.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 9.0) / 0.5
                Returned_Value = Table_5(18) - ((Table_5(18) - Table_5(19)) * G_Dash)

            ElseIf ClimbIndex = 9.5 Then

                Returned_Value = Table_5(19)

            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 9.5) / 0.5
                Returned_Value = Table_5(19) - ((Table_5(19) - Table_5(20)) * G_Dash)

            ElseIf ClimbIndex = 10.0 Then

                Returned_Value = Table_5(20)

            ElseIf ClimbIndex > 10.0 And ClimbIndex < 10.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 10.0) / 0.5
                Returned_Value = Table_5(20) - ((Table_5(20) - Table_5(21)) * G_Dash)

            ElseIf ClimbIndex = 10.5 Then

                Returned_Value = Table_5(21)

            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 10.5) / 0.5
                Returned_Value = Table_5(21) - ((Table_5(21) - Table_5(22)) * G_Dash)

            ElseIf ClimbIndex = 11.0 Then

                Returned_Value = Table_5(22)

            ElseIf ClimbIndex > 11.0 And ClimbIndex < 11.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 11.0) / 0.5
                Returned_Value = Table_5(22) - ((Table_5(22) - Table_5(23)) * G_Dash)

            ElseIf ClimbIndex = 11.5 Then

                Returned_Value = Table_5(23)

            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 11.5) / 0.5
                Returned_Value = Table_5(23) - ((Table_5(23) - Table_5(24)) * G_Dash)

            ElseIf ClimbIndex = 12.0 Then

                Returned_Value = Table_5(24)

            ElseIf ClimbIndex > 12.0 And ClimbIndex < 12.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 12.0) / 0.5
                Returned_Value = Table_5(24) - ((Table_5(24) - Table_5(25)) * G_Dash)

            ElseIf ClimbIndex = 12.5 Then

                Returned_Value = Table_5(25)

            ElseIf ClimbIndex > 12.5 And ClimbIndex < 13.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 12.5) / 0.5
                Returned_Value = Table_5(25) - ((Table_5(25) - Table_5(26)) * G_Dash)

            ElseIf ClimbIndex = 13.0 Then

                Returned_Value = Table_5(26)

            ElseIf ClimbIndex > 13.0 And ClimbIndex < 13.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 13.0) / 0.5
                Returned_Value = Table_5(26) - ((Table_5(26) - Table_5(27)) * G_Dash)

            ElseIf ClimbIndex = 13.5 Then

                Returned_Value = Table_5(27)

            ElseIf ClimbIndex > 13.5 And ClimbIndex < 14.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 13.5) / 0.5
                Returned_Value = Table_5(27) - ((Table_5(27) - Table_5(28)) * G_Dash)

            ElseIf ClimbIndex = 14.0 Then

                Returned_Value = Table_5(28)

            ElseIf ClimbIndex > 14.0 And ClimbIndex < 14.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 14.0) / 0.5
                Returned_Value = Table_5(28) - ((Table_5(28) - Table_5(29)) * G_Dash)

            ElseIf ClimbIndex = 14.5 Then

                Returned_Value = Table_5(29)

            ElseIf ClimbIndex > 14.5 And ClimbIndex < 15.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 14.5) / 0.5
                Returned_Value = Table_5(29) - ((Table_5(29) - Table_5(30)) * G_Dash)

            ElseIf ClimbIndex = 15.0 Then

                Returned_Value = Table_5(30)

            End If

        ElseIf DragIndex > 200 And DragIndex < 300 Then

            'calculates the fraction to use in calculating the distance
            F_Dash = (DragIndex - 200) / 100.0

            ' F_Dash divides by 100 because rows 5 and 6 are 100 drag units apart, so drag index
            ' 250 gives 0.5. Row 6 levels off at 69, below row 5's 126, so at high climb indexes
            ' the blended value falls as drag rises. At exact climb index 10.0 and drag index 250
            ' this gives 126 + (69 - 126) * 0.5 = 97.5, stored as 98.
            If ClimbIndex = 0 Then

                Returned_Value = Table_5(0)

            ElseIf ClimbIndex > 0.0 And ClimbIndex < 0.5 Then

                ' Lower column pair (drag 200 value, then drag 300 value), then the same pair at
                ' the next column, then F_Dash.
                Returned_Value = Interpolate(0, 0.5, ClimbIndex, Table_5(0), Table_6(0), Table_5(1), Table_6(1), F_Dash)

            ElseIf ClimbIndex = 0.5 Then

                'calculates the distance
                Returned_Value = Table_5(1) + ((Table_6(1) - Table_5(1)) * F_Dash)

            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1.0 Then

                Returned_Value = Interpolate(0.5, 0.5, ClimbIndex, Table_5(1), Table_6(1), Table_5(2), Table_6(2), F_Dash)

            ElseIf ClimbIndex = 1.0 Then

                'calculates the distance
                Returned_Value = Table_5(2) + ((Table_6(2) - Table_5(2)) * F_Dash)

            ElseIf ClimbIndex > 1.0 And ClimbIndex < 1.5 Then

                Returned_Value = Interpolate(1.0, 0.5, ClimbIndex, Table_5(2), Table_6(2), Table_5(3), Table_6(3), F_Dash)

            ElseIf ClimbIndex = 1.5 Then

                'calculates the distance
                Returned_Value = Table_5(3) + ((Table_6(3) - Table_5(3)) * F_Dash)

            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2.0 Then

                Returned_Value = Interpolate(1.5, 0.5, ClimbIndex, Table_5(3), Table_6(3), Table_5(4), Table_6(4), F_Dash)

            ElseIf ClimbIndex = 2.0 Then

                'calculates the distance
                Returned_Value = Table_5(4) + ((Table_6(4) - Table_5(4)) * F_Dash)

            ElseIf ClimbIndex > 2.0 And ClimbIndex < 2.5 Then

                Returned_Value = Interpolate(2.0, 0.5, ClimbIndex, Table_5(4), Table_6(4), Table_5(5), Table_6(5), F_Dash)

            ElseIf ClimbIndex = 2.5 Then

                'calculates the distance
                Returned_Value = Table_5(5) + ((Table_6(5) - Table_5(5)) * F_Dash)

            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3.0 Then

                Returned_Value = Interpolate(2.5, 0.5, ClimbIndex, Table_5(5), Table_6(5), Table_5(6), Table_6(6), F_Dash)

            ElseIf ClimbIndex = 3.0 Then

                'calculates the distance
                Returned_Value = Table_5(6) + ((Table_6(6) - Table_5(6)) * F_Dash)

            ElseIf ClimbIndex > 3.0 And ClimbIndex < 3.5 Then

                Returned_Value = Interpolate(3.0, 0.5, ClimbIndex, Table_5(6), Table_6(6), Table_5(7), Table_6(7), F_Dash)

            ElseIf ClimbIndex = 3.5 Then

                'calculates the distance
                Returned_Value = Table_5(7) + ((Table_6(7) - Table_5(7)) * F_Dash)

            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4.0 Then

                Returned_Value = Interpolate(3.5, 0.5, ClimbIndex, Table_5(7), Table_6(7), Table_5(8), Table_6(8), F_Dash)

            ElseIf ClimbIndex = 4.0 Then

                'calculates the distance
                Returned_Value = Table_5(8) + ((Table_6(8) - Table_5(8)) * F_Dash)

            ElseIf ClimbIndex > 4.0 And ClimbIndex < 4.5 Then

                Returned_Value = Interpolate(4.0, 0.5, ClimbIndex, Table_5(8), Table_6(8), Table_5(9), Table_6(9), F_Dash)

            ElseIf ClimbIndex = 4.5 Then

                'calculates the distance
                Returned_Value = Table_5(9) + ((Table_6(9) - Table_5(9)) * F_Dash)

            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5.0 Then

                Returned_Value = Interpolate(4.5, 0.5, ClimbIndex, Table_5(9), Table_6(9), Table_5(10), Table_6(10), F_Dash)

            ElseIf ClimbIndex = 5.0 Then

                'calculates the distance
                Returned_Value = Table_5(10) + ((Table_6(10) - Table_5(10)) * F_Dash)

            ElseIf ClimbIndex > 5.0 And ClimbIndex < 5.5 Then

                Returned_Value = Interpolate(5.0, 0.5, ClimbIndex, Table_5(10), Table_6(10), Table_5(11), Table_6(11), F_Dash)

            ElseIf ClimbIndex = 5.5 Then

                'calculates the distance
                Returned_Value = Table_5(11) + ((Table_6(11) - Table_5(11)) * F_Dash)

            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6.0 Then

                Returned_Value = Interpolate(5.5, 0.5, ClimbIndex, Table_5(11), Table_6(11), Table_5(12), Table_6(12), F_Dash)

            ElseIf ClimbIndex = 6.0 Then

                'calculates the distance
                Returned_Value = Table_5(12) + ((Table_6(12) - Table_5(12)) * F_Dash)

            ElseIf ClimbIndex > 6.0 And ClimbIndex < 6.5 Then

                Returned_Value = Interpolate(6.0, 0.5, ClimbIndex, Table_5(12), Table_6(12), Table_5(13), Table_6(13), F_Dash)

            ElseIf ClimbIndex = 6.5 Then

                'calculates the distance
                Returned_Value = Table_5(13) + ((Table_6(13) - Table_5(13)) * F_Dash)

            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7.0 Then

                Returned_Value = Interpolate(6.5, 0.5, ClimbIndex, Table_5(13), Table_6(13), Table_5(14), Table_6(14), F_Dash)

            ElseIf ClimbIndex = 7.0 Then

                'calculates the distance
                Returned_Value = Table_5(14) + ((Table_6(14) - Table_5(14)) * F_Dash)

            ElseIf ClimbIndex > 7.0 And ClimbIndex < 7.5 Then

                Returned_Value = Interpolate(7.0, 0.5, ClimbIndex, Table_5(14), Table_6(14), Table_5(15), Table_6(15), F_Dash)

            ElseIf ClimbIndex = 7.5 Then

                'calculates the distance
                Returned_Value = Table_5(15) + ((Table_6(15) - Table_5(15)) * F_Dash)

            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8.0 Then

                Returned_Value = Interpolate(7.5, 0.5, ClimbIndex, Table_5(15), Table_6(15), Table_5(16), Table_6(16), F_Dash)

            ElseIf ClimbIndex = 8.0 Then

                'calculates the distance
                Returned_Value = Table_5(16) + ((Table_6(16) - Table_5(16)) * F_Dash)

            ElseIf ClimbIndex > 8.0 And ClimbIndex < 8.5 Then

                Returned_Value = Interpolate(8.0, 0.5, ClimbIndex, Table_5(16), Table_6(16), Table_5(17), Table_6(17), F_Dash)

            ElseIf ClimbIndex = 8.5 Then

                'calculates the distance
                Returned_Value = Table_5(17) + ((Table_6(17) - Table_5(17)) * F_Dash)

            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9.0 Then

                Returned_Value = Interpolate(8.5, 0.5, ClimbIndex, Table_5(17), Table_6(17), Table_5(18), Table_6(18), F_Dash)

            ElseIf ClimbIndex = 9.0 Then

                'calculates the distance
                Returned_Value = Table_5(18) + ((Table_6(18) - Table_5(18)) * F_Dash)

            ElseIf ClimbIndex > 9.0 And ClimbIndex < 9.5 Then

                Returned_Value = Interpolate(9.0, 0.5, ClimbIndex, Table_5(18), Table_6(18), Table_5(19), Table_6(19), F_Dash)

            ElseIf ClimbIndex = 9.5 Then

                'calculates the distance
                Returned_Value = Table_5(19) + ((Table_6(19) - Table_5(19)) * F_Dash)

            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10.0 Then

                Returned_Value = Interpolate(9.5, 0.5, ClimbIndex, Table_5(19), Table_6(19), Table_5(20), Table_6(20), F_Dash)

            ElseIf ClimbIndex = 10.0 Then

                'calculates the distance
                Returned_Value = Table_5(20) + ((Table_6(20) - Table_5(20)) * F_Dash)

            ElseIf ClimbIndex > 10.0 And ClimbIndex < 10.5 Then

                Returned_Value = Interpolate(10.0, 0.5, ClimbIndex, Table_5(20), Table_6(20), Table_5(21), Table_6(21), F_Dash)

            ElseIf ClimbIndex = 10.5 Then

                'calculates the distance
                Returned_Value = Table_5(21) + ((Table_6(21) - Table_5(21)) * F_Dash)

            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11.0 Then

                Returned_Value = Interpolate(10.5, 0.5, ClimbIndex, Table_5(21), Table_6(21), Table_5(22), Table_6(22), F_Dash)

            ElseIf ClimbIndex = 11.0 Then

                'calculates the distance
                Returned_Value = Table_5(22) + ((Table_6(22) - Table_5(22)) * F_Dash)

            ElseIf ClimbIndex > 11.0 And ClimbIndex < 11.5 Then

                Returned_Value = Interpolate(11.0, 0.5, ClimbIndex, Table_5(22), Table_6(22), Table_5(23), Table_6(23), F_Dash)

            ElseIf ClimbIndex = 11.5 Then

                'calculates the distance
                Returned_Value = Table_5(23) + ((Table_6(23) - Table_5(23)) * F_Dash)

            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12.0 Then

                Returned_Value = Interpolate(11.5, 0.5, ClimbIndex, Table_5(23), Table_6(23), Table_5(24), Table_6(24), F_Dash)

            ElseIf ClimbIndex = 12.0 Then

                'calculates the distance
                Returned_Value = Table_5(24) + ((Table_6(24) - Table_5(24)) * F_Dash)

            ElseIf ClimbIndex > 12.0 And ClimbIndex < 12.5 Then

                Returned_Value = Interpolate(12.0, 0.5, ClimbIndex, Table_5(24), Table_6(24), Table_5(25), Table_6(25), F_Dash)

            ElseIf ClimbIndex = 12.5 Then

                'calculates the distance
                Returned_Value = Table_5(25) + ((Table_6(25) - Table_5(25)) * F_Dash)

            ElseIf ClimbIndex > 12.5 And ClimbIndex < 13.0 Then

                Returned_Value = Interpolate(12.5, 0.5, ClimbIndex, Table_5(25), Table_6(25), Table_5(26), Table_6(26), F_Dash)

            ElseIf ClimbIndex = 13.0 Then

                'calculates the distance
                Returned_Value = Table_5(26) + ((Table_6(26) - Table_5(26)) * F_Dash)

            ElseIf ClimbIndex > 13.0 And ClimbIndex < 13.5 Then

                Returned_Value = Interpolate(13.0, 0.5, ClimbIndex, Table_5(26), Table_6(26), Table_5(27), Table_6(27), F_Dash)

            ElseIf ClimbIndex = 13.5 Then

                'calculates the distance
                Returned_Value = Table_5(27) + ((Table_6(27) - Table_5(27)) * F_Dash)

            ElseIf ClimbIndex > 13.5 And ClimbIndex < 14.0 Then

                Returned_Value = Interpolate(13.5, 0.5, ClimbIndex, Table_5(27), Table_6(27), Table_5(28), Table_6(28), F_Dash)

            ElseIf ClimbIndex = 14.0 Then

                'calculates the distance
                Returned_Value = Table_5(28) + ((Table_6(28) - Table_5(28)) * F_Dash)

            ElseIf ClimbIndex > 14.0 And ClimbIndex < 14.5 Then

                Returned_Value = Interpolate(14.0, 0.5, ClimbIndex, Table_5(28), Table_6(28), Table_5(29), Table_6(29), F_Dash)

            ElseIf ClimbIndex = 14.5 Then

                'calculates the distance
                Returned_Value = Table_5(29) + ((Table_6(29) - Table_5(29)) * F_Dash)

            ElseIf ClimbIndex > 14.5 And ClimbIndex < 15.0 Then

                Returned_Value = Interpolate(14.5, 0.5, ClimbIndex, Table_5(29), Table_6(29), Table_5(30), Table_6(30), F_Dash)

            ElseIf ClimbIndex = 15.0 Then

                'calculates the distance
                Returned_Value = Table_5(30) + ((Table_6(30) - Table_5(30)) * F_Dash)

            End If

        ElseIf DragIndex = 300 Then

            ' Row 6 alone, using the same half-step scheme as drag index 0.
            If ClimbIndex = 0 Then

                Returned_Value = Table_6(0)

            ElseIf ClimbIndex > 0.0 And ClimbIndex < 0.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 0.0) / 0.5
                ' Climb index 0.25 gives G_Dash 0.5 and 0 - (0 - 7) * 0.5 = 3.5, stored as 4
                ' because halves round to even.
                Returned_Value = Table_6(0) - ((Table_6(0) - Table_6(1)) * G_Dash)

            ElseIf ClimbIndex = 0.5 Then

                Returned_Value = Table_6(1)

            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 0.5) / 0.5
                Returned_Value = Table_6(1) - ((Table_6(1) - Table_6(2)) * G_Dash)

            ElseIf ClimbIndex = 1.0 Then

                Returned_Value = Table_6(2)

            ElseIf ClimbIndex > 1.0 And ClimbIndex < 1.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 1.0) / 0.5
                Returned_Value = Table_6(2) - ((Table_6(2) - Table_6(3)) * G_Dash)

            ElseIf ClimbIndex = 1.5 Then

                Returned_Value = Table_6(3)

            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 1.5) / 0.5
                Returned_Value = Table_6(3) - ((Table_6(3) - Table_6(4)) * G_Dash)

            ElseIf ClimbIndex = 2.0 Then

                Returned_Value = Table_6(4)

            ElseIf ClimbIndex > 2.0 And ClimbIndex < 2.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 2.0) / 0.5
                Returned_Value = Table_6(4) - ((Table_6(4) - Table_6(5)) * G_Dash)

            ElseIf ClimbIndex = 2.5 Then

                Returned_Value = Table_6(5)

            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 2.5) / 0.5
                Returned_Value = Table_6(5) - ((Table_6(5) - Table_6(6)) * G_Dash)

            ElseIf ClimbIndex = 3.0 Then

                Returned_Value = Table_6(6)

            ElseIf ClimbIndex > 3.0 And ClimbIndex < 3.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 3.0) / 0.5
                Returned_Value = Table_6(6) - ((Table_6(6) - Table_6(7)) * G_Dash)

            ElseIf ClimbIndex = 3.5 Then

                Returned_Value = Table_6(7)

            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 3.5) / 0.5
                ' Climb index 3.75 gives G_Dash 0.5 and 55 - (55 - 69) * 0.5 = 62.
                Returned_Value = Table_6(7) - ((Table_6(7) - Table_6(8)) * G_Dash)

            ElseIf ClimbIndex = 4.0 Then

                Returned_Value = Table_6(8)

            ElseIf ClimbIndex > 4.0 And ClimbIndex < 4.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 4.0) / 0.5
                ' Entries 8 to 30 are all 69, so every climb index from 4.0 up returns 69 here.
                Returned_Value = Table_6(8) - ((Table_6(8) - Table_6(9)) * G_Dash)

            ElseIf ClimbIndex = 4.5 Then

                Returned_Value = Table_6(9)

            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 4.5) / 0.5
                Returned_Value = Table_6(9) - ((Table_6(9) - Table_6(10)) * G_Dash)

            ElseIf ClimbIndex = 5.0 Then

                Returned_Value = Table_6(10)

            ElseIf ClimbIndex > 5.0 And ClimbIndex < 5.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 5.0) / 0.5
                Returned_Value = Table_6(10) - ((Table_6(10) - Table_6(11)) * G_Dash)

            ElseIf ClimbIndex = 5.5 Then

                Returned_Value = Table_6(11)

            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 5.5) / 0.5
                Returned_Value = Table_6(11) - ((Table_6(11) - Table_6(12)) * G_Dash)

            ElseIf ClimbIndex = 6.0 Then

                Returned_Value = Table_6(12)

            ElseIf ClimbIndex > 6.0 And ClimbIndex < 6.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 6.0) / 0.5
                Returned_Value = Table_6(12) - ((Table_6(12) - Table_6(13)) * G_Dash)

            ElseIf ClimbIndex = 6.5 Then

                Returned_Value = Table_6(13)

            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 6.5) / 0.5
                Returned_Value = Table_6(13) - ((Table_6(13) - Table_6(14)) * G_Dash)

            ElseIf ClimbIndex = 7.0 Then

                Returned_Value = Table_6(14)

            ElseIf ClimbIndex > 7.0 And ClimbIndex < 7.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 7.0) / 0.5
                Returned_Value = Table_6(14) - ((Table_6(14) - Table_6(15)) * G_Dash)

            ElseIf ClimbIndex = 7.5 Then

                Returned_Value = Table_6(15)

            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 7.5) / 0.5
                Returned_Value = Table_6(15) - ((Table_6(15) - Table_6(16)) * G_Dash)

            ElseIf ClimbIndex = 8.0 Then

                Returned_Value = Table_6(16)

            ElseIf ClimbIndex > 8.0 And ClimbIndex < 8.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 8.0) / 0.5
                Returned_Value = Table_6(16) - ((Table_6(16) - Table_6(17)) * G_Dash)

            ElseIf ClimbIndex = 8.5 Then

                Returned_Value = Table_6(17)

            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 8.5) / 0.5
                Returned_Value = Table_6(17) - ((Table_6(17) - Table_6(18)) * G_Dash)

            ElseIf ClimbIndex = 9.0 Then

                Returned_Value = Table_6(18)

            ElseIf ClimbIndex > 9.0 And ClimbIndex < 9.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 9.0) / 0.5
                Returned_Value = Table_6(18) - ((Table_6(18) - Table_6(19)) * G_Dash)

            ElseIf ClimbIndex = 9.5 Then

                Returned_Value = Table_6(19)

            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 9.5) / 0.5
                Returned_Value = Table_6(19) - ((Table_6(19) - Table_6(20)) * G_Dash)

            ElseIf ClimbIndex = 10.0 Then

                Returned_Value = Table_6(20)

            ElseIf ClimbIndex > 10.0 And ClimbIndex < 10.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 10.0) / 0.5
                Returned_Value = Table_6(20) - ((Table_6(20) - Table_6(21)) * G_Dash)

            ElseIf ClimbIndex = 10.5 Then

                Returned_Value = Table_6(21)

            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 10.5) / 0.5
                Returned_Value = Table_6(21) - ((Table_6(21) - Table_6(22)) * G_Dash)

            ElseIf ClimbIndex = 11.0 Then

                Returned_Value = Table_6(22)

            ElseIf ClimbIndex > 11.0 And ClimbIndex < 11.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 11.0) / 0.5
                Returned_Value = Table_6(22) - ((Table_6(22) - Table_6(23)) * G_Dash)

            ElseIf ClimbIndex = 11.5 Then

                Returned_Value = Table_6(23)

            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 11.5) / 0.5
                Returned_Value = Table_6(23) - ((Table_6(23) - Table_6(24)) * G_Dash)

            ElseIf ClimbIndex = 12.0 Then

                Returned_Value = Table_6(24)

            ElseIf ClimbIndex > 12.0 And ClimbIndex < 12.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 12.0) / 0.5
                Returned_Value = Table_6(24) - ((Table_6(24) - Table_6(25)) * G_Dash)

            ElseIf ClimbIndex = 12.5 Then

                Returned_Value = Table_6(25)

            ElseIf ClimbIndex > 12.5 And ClimbIndex < 13.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 12.5) / 0.5
                Returned_Value = Table_6(25) - ((Table_6(25) - Table_6(26)) * G_Dash)

            ElseIf ClimbIndex = 13.0 Then

                Returned_Value = Table_6(26)

            ElseIf ClimbIndex > 13.0 And ClimbIndex < 13.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 13.0) / 0.5
                Returned_Value = Table_6(26) - ((Table_6(26) - Table_6(27)) * G_Dash)

            ElseIf ClimbIndex = 13.5 Then

                Returned_Value = Table_6(27)

            ElseIf ClimbIndex > 13.5 And ClimbIndex < 14.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 13.5) / 0.5
                Returned_Value = Table_6(27) - ((Table_6(27) - Table_6(28)) * G_Dash)

            ElseIf ClimbIndex = 14.0 Then

                Returned_Value = Table_6(28)

            ElseIf ClimbIndex > 14.0 And ClimbIndex < 14.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 14.0) / 0.5
                Returned_Value = Table_6(28) - ((Table_6(28) - Table_6(29)) * G_Dash)

            ElseIf ClimbIndex = 14.5 Then

                Returned_Value = Table_6(29)

            ElseIf ClimbIndex > 14.5 And ClimbIndex < 15.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 14.5) / 0.5
                Returned_Value = Table_6(29) - ((Table_6(29) - Table_6(30)) * G_Dash)

            ElseIf ClimbIndex = 15.0 Then

                Returned_Value = Table_6(30)

            End If

        ElseIf DragIndex > 300 And DragIndex < 400 Then

            'calculates the fraction to use in calculating the distance
            F_Dash = (DragIndex - 300) / 100.0

            ' F_Dash divides by 100 because rows 6 and 7 are 100 drag units apart, so drag index
            ' 350 gives 0.5. At exact climb index 3.0 this gives 45 + (49 - 45) * 0.5 = 47.
            If ClimbIndex = 0 Then

                Returned_Value = Table_6(0)

            ElseIf ClimbIndex > 0.0 And ClimbIndex < 0.5 Then

                ' Lower column pair (drag 300 value, then drag 400 value), then the same pair at
                ' the next column, then F_Dash.
                Returned_Value = Interpolate(0, 0.5, ClimbIndex, Table_6(0), Table_7(0), Table_6(1), Table_7(1), F_Dash)

            ElseIf ClimbIndex = 0.5 Then

                'calculates the distance
                Returned_Value = Table_6(1) + ((Table_7(1) - Table_6(1)) * F_Dash)

            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1.0 Then

                Returned_Value = Interpolate(0.5, 0.5, ClimbIndex, Table_6(1), Table_7(1), Table_6(2), Table_7(2), F_Dash)

            ElseIf ClimbIndex = 1.0 Then

                'calculates the distance
                Returned_Value = Table_6(2) + ((Table_7(2) - Table_6(2)) * F_Dash)

            ElseIf ClimbIndex > 1.0 And ClimbIndex < 1.5 Then

                Returned_Value = Interpolate(1.0, 0.5, ClimbIndex, Table_6(2), Table_7(2), Table_6(3), Table_7(3), F_Dash)

            ElseIf ClimbIndex = 1.5 Then

                'calculates the distance
                Returned_Value = Table_6(3) + ((Table_7(3) - Table_6(3)) * F_Dash)

            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2.0 Then

                Returned_Value = Interpolate(1.5, 0.5, ClimbIndex, Table_6(3), Table_7(3), Table_6(4), Table_7(4), F_Dash)

            ElseIf ClimbIndex = 2.0 Then

                'calculates the distance
                Returned_Value = Table_6(4) + ((Table_7(4) - Table_6(4)) * F_Dash)

            ElseIf ClimbIndex > 2.0 And ClimbIndex < 2.5 Then

                Returned_Value = Interpolate(2.0, 0.5, ClimbIndex, Table_6(4), Table_7(4), Table_6(5), Table_7(5), F_Dash)

            ElseIf ClimbIndex = 2.5 Then

                'calculates the distance
                Returned_Value = Table_6(5) + ((Table_7(5) - Table_6(5)) * F_Dash)

            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3.0 Then

                Returned_Value = Interpolate(2.5, 0.5, ClimbIndex, Table_6(5), Table_7(5), Table_6(6), Table_7(6), F_Dash)

            ElseIf ClimbIndex = 3.0 Then

                'calculates the distance
                Returned_Value = Table_6(6) + ((Table_7(6) - Table_6(6)) * F_Dash)

            ElseIf ClimbIndex > 3.0 And ClimbIndex < 3.5 Then

                Returned_Value = Interpolate(3.0, 0.5, ClimbIndex, Table_6(6), Table_7(6), Table_6(7), Table_7(7), F_Dash)

            ElseIf ClimbIndex = 3.5 Then

                'calculates the distance
                Returned_Value = Table_6(7) + ((Table_7(7) - Table_6(7)) * F_Dash)

            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4.0 Then

                Returned_Value = Interpolate(3.5, 0.5, ClimbIndex, Table_6(7), Table_7(7), Table_6(8), Table_7(8), F_Dash)

            ElseIf ClimbIndex = 4.0 Then

                'calculates the distance
                Returned_Value = Table_6(8) + ((Table_7(8) - Table_6(8)) * F_Dash)

            ElseIf ClimbIndex > 4.0 And ClimbIndex < 4.5 Then

                Returned_Value = Interpolate(4.0, 0.5, ClimbIndex, Table_6(8), Table_7(8), Table_6(9), Table_7(9), F_Dash)

            ElseIf ClimbIndex = 4.5 Then

                'calculates the distance
                Returned_Value = Table_6(9) + ((Table_7(9) - Table_6(9)) * F_Dash)

            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5.0 Then

                Returned_Value = Interpolate(4.5, 0.5, ClimbIndex, Table_6(9), Table_7(9), Table_6(10), Table_7(10), F_Dash)

            ElseIf ClimbIndex = 5.0 Then

                'calculates the distance
                Returned_Value = Table_6(10) + ((Table_7(10) - Table_6(10)) * F_Dash)

            ElseIf ClimbIndex > 5.0 And ClimbIndex < 5.5 Then

                Returned_Value = Interpolate(5.0, 0.5, ClimbIndex, Table_6(10), Table_7(10), Table_6(11), Table_7(11), F_Dash)

            ElseIf ClimbIndex = 5.5 Then

                'calculates the distance
                Returned_Value = Table_6(11) + ((Table_7(11) - Table_6(11)) * F_Dash)

            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6.0 Then

                Returned_Value = Interpolate(5.5, 0.5, ClimbIndex, Table_6(11), Table_7(11), Table_6(12), Table_7(12), F_Dash)

            ElseIf ClimbIndex = 6.0 Then

                'calculates the distance
                Returned_Value = Table_6(12) + ((Table_7(12) - Table_6(12)) * F_Dash)

            ElseIf ClimbIndex > 6.0 And ClimbIndex < 6.5 Then

                Returned_Value = Interpolate(6.0, 0.5, ClimbIndex, Table_6(12), Table_7(12), Table_6(13), Table_7(13), F_Dash)

            ElseIf ClimbIndex = 6.5 Then

                'calculates the distance
                Returned_Value = Table_6(13) + ((Table_7(13) - Table_6(13)) * F_Dash)

            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7.0 Then

                Returned_Value = Interpolate(6.5, 0.5, ClimbIndex, Table_6(13), Table_7(13), Table_6(14), Table_7(14), F_Dash)

            ElseIf ClimbIndex = 7.0 Then

                'calculates the distance
                Returned_Value = Table_6(14) + ((Table_7(14) - Table_6(14)) * F_Dash)

            ElseIf ClimbIndex > 7.0 And ClimbIndex < 7.5 Then

                Returned_Value = Interpolate(7.0, 0.5, ClimbIndex, Table_6(14), Table_7(14), Table_6(15), Table_7(15), F_Dash)

            ElseIf ClimbIndex = 7.5 Then

                'calculates the distance
                Returned_Value = Table_6(15) + ((Table_7(15) - Table_6(15)) * F_Dash)

            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8.0 Then

                Returned_Value = Interpolate(7.5, 0.5, ClimbIndex, Table_6(15), Table_7(15), Table_6(16), Table_7(16), F_Dash)

            ElseIf ClimbIndex = 8.0 Then

                'calculates the distance
                Returned_Value = Table_6(16) + ((Table_7(16) - Table_6(16)) * F_Dash)

            ElseIf ClimbIndex > 8.0 And ClimbIndex < 8.5 Then

                Returned_Value = Interpolate(8.0, 0.5, ClimbIndex, Table_6(16), Table_7(16), Table_6(17), Table_7(17), F_Dash)

            ElseIf ClimbIndex = 8.5 Then

                'calculates the distance
                Returned_Value = Table_6(17) + ((Table_7(17) - Table_6(17)) * F_Dash)

            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9.0 Then

                Returned_Value = Interpolate(8.5, 0.5, ClimbIndex, Table_6(17), Table_7(17), Table_6(18), Table_7(18), F_Dash)

            ElseIf ClimbIndex = 9.0 Then

                'calculates the distance
                Returned_Value = Table_6(18) + ((Table_7(18) - Table_6(18)) * F_Dash)

            ElseIf ClimbIndex > 9.0 And ClimbIndex < 9.5 Then

                Returned_Value = Interpolate(9.0, 0.5, ClimbIndex, Table_6(18), Table_7(18), Table_6(19), Table_7(19), F_Dash)

            ElseIf ClimbIndex = 9.5 Then

                'calculates the distance
                Returned_Value = Table_6(19) + ((Table_7(19) - Table_6(19)) * F_Dash)

            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10.0 Then

                Returned_Value = Interpolate(9.5, 0.5, ClimbIndex, Table_6(19), Table_7(19), Table_6(20), Table_7(20), F_Dash)

            ElseIf ClimbIndex = 10.0 Then

                'calculates the distance
                Returned_Value = Table_6(20) + ((Table_7(20) - Table_6(20)) * F_Dash)

            ElseIf ClimbIndex > 10.0 And ClimbIndex < 10.5 Then

                Returned_Value = Interpolate(10.0, 0.5, ClimbIndex, Table_6(20), Table_7(20), Table_6(21), Table_7(21), F_Dash)

            ElseIf ClimbIndex = 10.5 Then

                'calculates the distance
                Returned_Value = Table_6(21) + ((Table_7(21) - Table_6(21)) * F_Dash)

            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11.0 Then

                Returned_Value = Interpolate(10.5, 0.5, ClimbIndex, Table_6(21), Table_7(21), Table_6(22), Table_7(22), F_Dash)

            ElseIf ClimbIndex = 11.0 Then

                'calculates the distance
                Returned_Value = Table_6(22) + ((Table_7(22) - Table_6(22)) * F_Dash)

            ElseIf ClimbIndex > 11.0 And ClimbIndex < 11.5 Then

                Returned_Value = Interpolate(11.0, 0.5, ClimbIndex, Table_6(22), Table_7(22), Table_6(23), Table_7(23), F_Dash)

            ElseIf ClimbIndex = 11.5 Then

                'calculates the distance
                Returned_Value = Table_6(23) + ((Table_7(23) - Table_6(23)) * F_Dash)

            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12.0 Then

                Returned_Value = Interpolate(11.5, 0.5, ClimbIndex, Table_6(23), Table_7(23), Table_6(24), Table_7(24), F_Dash)

            ElseIf ClimbIndex = 12.0 Then

                'calculates the distance
                Returned_Value = Table_6(24) + ((Table_7(24) - Table_6(24)) * F_Dash)

            ElseIf ClimbIndex > 12.0 And ClimbIndex < 12.5 Then

                Returned_Value = Interpolate(12.0, 0.5, ClimbIndex, Table_6(24), Table_7(24), Table_6(25), Table_7(25), F_Dash)

            ElseIf ClimbIndex = 12.5 Then

                'calculates the distance
                Returned_Value = Table_6(25) + ((Table_7(25) - Table_6(25)) * F_Dash)

            ElseIf ClimbIndex > 12.5 And ClimbIndex < 13.0 Then

                Returned_Value = Interpolate(12.5, 0.5, ClimbIndex, Table_6(25), Table_7(25), Table_6(26), Table_7(26), F_Dash)

            ElseIf ClimbIndex = 13.0 Then

                'calculates the distance
                Returned_Value = Table_6(26) + ((Table_7(26) - Table_6(26)) * F_Dash)

            ElseIf ClimbIndex > 13.0 And ClimbIndex < 13.5 Then

                Returned_Value = Interpolate(13.0, 0.5, ClimbIndex, Table_6(26), Table_7(26), Table_6(27), Table_7(27), F_Dash)

            ElseIf ClimbIndex = 13.5 Then

                'calculates the distance
                Returned_Value = Table_6(27) + ((Table_7(27) - Table_6(27)) * F_Dash)

            ElseIf ClimbIndex > 13.5 And ClimbIndex < 14.0 Then

                Returned_Value = Interpolate(13.5, 0.5, ClimbIndex, Table_6(27), Table_7(27), Table_6(28), Table_7(28), F_Dash)

            ElseIf ClimbIndex = 14.0 Then

                'calculates the distance
                Returned_Value = Table_6(28) + ((Table_7(28) - Table_6(28)) * F_Dash)

            ElseIf ClimbIndex > 14.0 And ClimbIndex < 14.5 Then

                Returned_Value = Interpolate(14.0, 0.5, ClimbIndex, Table_6(28), Table_7(28), Table_6(29), Table_7(29), F_Dash)

            ElseIf ClimbIndex = 14.5 Then

                'calculates the distance
                Returned_Value = Table_6(29) + ((Table_7(29) - Table_6(29)) * F_Dash)

            ElseIf ClimbIndex > 14.5 And ClimbIndex < 15.0 Then

                Returned_Value = Interpolate(14.5, 0.5, ClimbIndex, Table_6(29), Table_7(29), Table_6(30), Table_7(30), F_Dash)

            ElseIf ClimbIndex = 15.0 Then

                'calculates the distance
                Returned_Value = Table_6(30) + ((Table_7(30) - Table_6(30)) * F_Dash)

            End If

        ElseIf DragIndex = 400 Then

            ' Row 7 alone, using the same half-step scheme as drag index 0. Every climb index from
            ' 3.5 up returns 65.
            If ClimbIndex = 0 Then

                Returned_Value = Table_7(0)

            ElseIf ClimbIndex > 0.0 And ClimbIndex < 0.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 0.0) / 0.5
                ' Climb index 0.3 gives G_Dash 0.6 and 0 - (0 - 8) * 0.6 = 4.8, stored as 5.
                Returned_Value = Table_7(0) - ((Table_7(0) - Table_7(1)) * G_Dash)

            ElseIf ClimbIndex = 0.5 Then

                Returned_Value = Table_7(1)

            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 0.5) / 0.5
                Returned_Value = Table_7(1) - ((Table_7(1) - Table_7(2)) * G_Dash)

            ElseIf ClimbIndex = 1.0 Then

                Returned_Value = Table_7(2)

            ElseIf ClimbIndex > 1.0 And ClimbIndex < 1.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 1.0) / 0.5
                Returned_Value = Table_7(2) - ((Table_7(2) - Table_7(3)) * G_Dash)

            ElseIf ClimbIndex = 1.5 Then

                Returned_Value = Table_7(3)

            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 1.5) / 0.5
                Returned_Value = Table_7(3) - ((Table_7(3) - Table_7(4)) * G_Dash)

            ElseIf ClimbIndex = 2.0 Then

                Returned_Value = Table_7(4)

            ElseIf ClimbIndex > 2.0 And ClimbIndex < 2.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 2.0) / 0.5
                Returned_Value = Table_7(4) - ((Table_7(4) - Table_7(5)) * G_Dash)

            ElseIf ClimbIndex = 2.5 Then

                Returned_Value = Table_7(5)

            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 2.5) / 0.5
                Returned_Value = Table_7(5) - ((Table_7(5) - Table_7(6)) * G_Dash)

            ElseIf ClimbIndex = 3.0 Then

                Returned_Value = Table_7(6)

            ElseIf ClimbIndex > 3.0 And ClimbIndex < 3.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 3.0) / 0.5
                ' Climb index 3.25 gives G_Dash 0.5 and 49 - (49 - 65) * 0.5 = 57.
                Returned_Value = Table_7(6) - ((Table_7(6) - Table_7(7)) * G_Dash)

            ElseIf ClimbIndex = 3.5 Then

                Returned_Value = Table_7(7)

            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 3.5) / 0.5
                Returned_Value = Table_7(7) - ((Table_7(7) - Table_7(8)) * G_Dash)

            ElseIf ClimbIndex = 4.0 Then

                Returned_Value = Table_7(8)

            ElseIf ClimbIndex > 4.0 And ClimbIndex < 4.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 4.0) / 0.5
                Returned_Value = Table_7(8) - ((Table_7(8) - Table_7(9)) * G_Dash)

            ElseIf ClimbIndex = 4.5 Then

                Returned_Value = Table_7(9)

            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 4.5) / 0.5
                Returned_Value = Table_7(9) - ((Table_7(9) - Table_7(10)) * G_Dash)

            ElseIf ClimbIndex = 5.0 Then

                Returned_Value = Table_7(10)

            ElseIf ClimbIndex > 5.0 And ClimbIndex < 5.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 5.0) / 0.5
                Returned_Value = Table_7(10) - ((Table_7(10) - Table_7(11)) * G_Dash)

            ElseIf ClimbIndex = 5.5 Then

                Returned_Value = Table_7(11)

            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 5.5) / 0.5
                Returned_Value = Table_7(11) - ((Table_7(11) - Table_7(12)) * G_Dash)

            ElseIf ClimbIndex = 6.0 Then

                Returned_Value = Table_7(12)

            ElseIf ClimbIndex > 6.0 And ClimbIndex < 6.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 6.0) / 0.5
                Returned_Value = Table_7(12) - ((Table_7(12) - Table_7(13)) * G_Dash)

            ElseIf ClimbIndex = 6.5 Then

                Returned_Value = Table_7(13)

            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 6.5) / 0.5
                Returned_Value = Table_7(13) - ((Table_7(13) - Table_7(14)) * G_Dash)

            ElseIf ClimbIndex = 7.0 Then

                Returned_Value = Table_7(14)

            ElseIf ClimbIndex > 7.0 And ClimbIndex < 7.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 7.0) / 0.5
                Returned_Value = Table_7(14) - ((Table_7(14) - Table_7(15)) * G_Dash)

            ElseIf ClimbIndex = 7.5 Then

                Returned_Value = Table_7(15)

            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 7.5) / 0.5
                Returned_Value = Table_7(15) - ((Table_7(15) - Table_7(16)) * G_Dash)

            ElseIf ClimbIndex = 8.0 Then

                Returned_Value = Table_7(16)

            ElseIf ClimbIndex > 8.0 And ClimbIndex < 8.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 8.0) / 0.5
                Returned_Value = Table_7(16) - ((Table_7(16) - Table_7(17)) * G_Dash)

            ElseIf ClimbIndex = 8.5 Then

                Returned_Value = Table_7(17)

            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 8.5) / 0.5
                Returned_Value = Table_7(17) - ((Table_7(17) - Table_7(18)) * G_Dash)

            ElseIf ClimbIndex = 9.0 Then

                Returned_Value = Table_7(18)

            ElseIf ClimbIndex > 9.0 And ClimbIndex < 9.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 9.0) / 0.5
                Returned_Value = Table_7(18) - ((Table_7(18) - Table_7(19)) * G_Dash)

            ElseIf ClimbIndex = 9.5 Then

                Returned_Value = Table_7(19)

            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 9.5) / 0.5
                Returned_Value = Table_7(19) - ((Table_7(19) - Table_7(20)) * G_Dash)

            ElseIf ClimbIndex = 10.0 Then

                Returned_Value = Table_7(20)

            ElseIf ClimbIndex > 10.0 And ClimbIndex < 10.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 10.0) / 0.5
                Returned_Value = Table_7(20) - ((Table_7(20) - Table_7(21)) * G_Dash)

            ElseIf ClimbIndex = 10.5 Then

                Returned_Value = Table_7(21)

            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 10.5) / 0.5
                Returned_Value = Table_7(21) - ((Table_7(21) - Table_7(22)) * G_Dash)

            ElseIf ClimbIndex = 11.0 Then

                Returned_Value = Table_7(22)

            ElseIf ClimbIndex > 11.0 And ClimbIndex < 11.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 11.0) / 0.5
                Returned_Value = Table_7(22) - ((Table_7(22) - Table_7(23)) * G_Dash)

            ElseIf ClimbIndex = 11.5 Then

                Returned_Value = Table_7(23)

            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 11.5) / 0.5
                Returned_Value = Table_7(23) - ((Table_7(23) - Table_7(24)) * G_Dash)

            ElseIf ClimbIndex = 12.0 Then

                Returned_Value = Table_7(24)

            ElseIf ClimbIndex > 12.0 And ClimbIndex < 12.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 12.0) / 0.5
                Returned_Value = Table_7(24) - ((Table_7(24) - Table_7(25)) * G_Dash)

            ElseIf ClimbIndex = 12.5 Then

                Returned_Value = Table_7(25)

            ElseIf ClimbIndex > 12.5 And ClimbIndex < 13.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 12.5) / 0.5
                Returned_Value = Table_7(25) - ((Table_7(25) - Table_7(26)) * G_Dash)

            ElseIf ClimbIndex = 13.0 Then

                Returned_Value = Table_7(26)

            ElseIf ClimbIndex > 13.0 And ClimbIndex < 13.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 13.0) / 0.5
                Returned_Value = Table_7(26) - ((Table_7(26) - Table_7(27)) * G_Dash)

            ElseIf ClimbIndex = 13.5 Then

                Returned_Value = Table_7(27)

            ElseIf ClimbIndex > 13.5 And ClimbIndex < 14.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 13.5) / 0.5
                Returned_Value = Table_7(27) - ((Table_7(27) - Table_7(28)) * G_Dash)

            ElseIf ClimbIndex = 14.0 Then

                Returned_Value = Table_7(28)

            ElseIf ClimbIndex > 14.0 And ClimbIndex < 14.5 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 14.0) / 0.5
                Returned_Value = Table_7(28) - ((Table_7(28) - Table_7(29)) * G_Dash)

            ElseIf ClimbIndex = 14.5 Then

                Returned_Value = Table_7(29)

            ElseIf ClimbIndex > 14.5 And ClimbIndex < 15.0 Then

                'calculates the fraction to use in calculating the distance
                G_Dash = (ClimbIndex - 14.5) / 0.5
                Returned_Value = Table_7(29) - ((Table_7(29) - Table_7(30)) * G_Dash)

            ElseIf ClimbIndex = 15.0 Then

                Returned_Value = Table_7(30)

            End If

        End If

        'STEP 3 - ADJUST THE CLIMB DISTANCE FOR TEMPERATURE DEVIATION

        'EACH DEGREE BELOW ISA TAKES OFF 0.4% OF THE DISTANCE, EACH DEGREE ABOVE ISA ADDS 2.5%

        If ISA_Dev < 0 Then

            ' ISA_Dev is negative here, so adding 0.4 * ISA_Dev percent takes from the distance.
            ' A distance of 0 stays 0. The / operator divides as Double, so a small distance is
            ' not cut to 0 before the percentage is applied. The correction works on the already
            ' rounded table result, so a second rounding follows. A distance of 100 at 10 degrees
            ' below ISA gives 100 + 1 * (0.4 * -10) = 96.
            Returned_Value = Returned_Value + (Returned_Value / 100 * (0.4 * (ISA_Dev)))

        ElseIf ISA_Dev > 0 Then

            ' A distance of 100 at 4 degrees above ISA gives 100 + 1 * (2.5 * 4) = 110. A distance
            ' of 45 at 1 degree above gives 46.125, stored as 46. A deviation large enough to take
            ' the result past Integer.MaxValue throws OverflowException when the Double is stored.
            Returned_Value = Returned_Value + (Returned_Value / 100 * (2.5 * (ISA_Dev)))

        End If

        'END OF STEP 3 - ADJUST THE CLIMB DISTANCE FOR TEMPERATURE DEVIATION

        'STEP 4 - RETURN TO CALLING PROCEDURE

        Return Returned_Value

        'END OF METHOD SolderaClimbDistance

    End Function


End Class
