' Computes a climb index for a gross weight and cruise altitude by looking it up in a fixed
' two-way table and interpolating linearly between its grid points. The table has rows every 2000
' of weight from 16000 to 36000 and columns every 5000 of altitude from 0 to 50000, held as 121
' local variables. The weight is first reduced to whole thousands. An outer chain of altitude
' tests then picks either a pair of bracketing columns or, on an exact multiple of 5000, a single
' column, and an inner chain of weight tests picks one row or a pair of rows. Exact grid points
' are read directly, points on one grid line are blended in place, and points inside a cell are
' passed to Interpolate with the altitude fraction. Altitude 0, altitudes outside 0 to 50000 and
' weights that round below 16 thousand all give 0, and weights above the top row are held to the
' 36000 row.
Imports System.Math
Partial Public Class clsPW200
    ''' <summary>
    ''' Returns the tabulated value for GrossWeight and CruiseAlt, both taken as integers.
    ''' GrossWeight is overwritten inside the function with its value in thousands, and because it
    ''' is passed ByVal the caller's variable is left unchanged. No state outside the function is
    ''' read or written apart from the call to Interpolate.
    ''' </summary>
    Public Function ABClimbIndex(ByVal GrossWeight As Integer, ByVal CruiseAlt As Integer) As Double

        ' Result accumulator. It is left unassigned when the rounded weight is under 16, and in
        ' that case the Double default of 0 is what gets returned.
        Dim ABCImin As Double
        ' x is how far the altitude lies through its 5000-wide band, and it is set only in the
        ' between-column branches. y is how far the weight lies between two rows, and it is set
        ' only in the exact-column branches. Both fall between 0 and 1 whenever they are set.
        Dim x, y As Double

        ' Naming rule for the grid: the number after W is the weight in thousands and the number
        ' after cruise is the altitude. Each name is therefore one cell of an 11 by 11 grid, and
        ' the neighbours used in any blend differ by exactly 2 in weight or 5000 in altitude. The
        ' 0 column is read only by the band from 0 to 5000, because the exact-0 branch returns 0
        ' without touching it.
        Dim W16_cruise0 As Double           'Net du poids 16000 et de l'altitude 0
        Dim W18_cruise0 As Double           'Net du poids 18000 et de l'altitude 0
        Dim W20_cruise0 As Double           'Net du poids 20000 et de l'altitude 0
        Dim W22_cruise0 As Double           'Net du poids 22000 et de l'altitude 0
        Dim W24_cruise0 As Double           'Net du poids 24000 et de l'altitude 0
        Dim W26_cruise0 As Double           'Net du poids 26000 et de l'altitude 0
        Dim W28_cruise0 As Double           'Net du poids 28000 et de l'altitude 0
        Dim W30_cruise0 As Double           'Net du poids 30000 et de l'altitude 0
        Dim W32_cruise0 As Double           'Net du poids 32000 et de l'altitude 0
        Dim W34_cruise0 As Double           'Net du poids 34000 et de l'altitude 0
        Dim W36_cruise0 As Double           'Net du poids 36000 et de l'altitude 0

        ' The 5000 column, like every inner column up to 45000, is read by three altitude
        ' branches: the band below, where it is the upper edge; its own exact branch; and the band
        ' above, where it is the lower edge. Editing one of these values therefore moves results
        ' on both sides of 5000.
        Dim W16_cruise5000 As Double        'Net du poids 16000 et de l'altitude 5000
        Dim W18_cruise5000 As Double        'Net du poids 18000 et de l'altitude 5000
        Dim W20_cruise5000 As Double        'Net du poids 20000 et de l'altitude 5000
        Dim W22_cruise5000 As Double        'Net du poids 22000 et de l'altitude 5000
        Dim W24_cruise5000 As Double        'Net du poids 24000 et de l'altitude 5000
        Dim W26_cruise5000 As Double        'Net du poids 26000 et de l'altitude 5000
        Dim W28_cruise5000 As Double        'Net du poids 28000 et de l'altitude 5000
        Dim W30_cruise5000 As Double        'Net du poids 30000 et de l'altitude 5000
        Dim W32_cruise5000 As Double        'Net du poids 32000 et de l'altitude 5000
        Dim W34_cruise5000 As Double        'Net du poids 34000 et de l'altitude 5000
        Dim W36_cruise5000 As Double        'Net du poids 36000 et de l'altitude 5000

        ' The 10000 column bounds the 5000 to 10000 and the 10000 to 15000 bands, and it is read
        ' alone when CruiseAlt is exactly 10000.
        Dim W16_cruise10000 As Double       'Net du poids 16000 et de l'altitude 10000
        Dim W18_cruise10000 As Double       'Net du poids 18000 et de l'altitude 10000
        Dim W20_cruise10000 As Double       'Net du poids 20000 et de l'altitude 10000
        Dim W22_cruise10000 As Double       'Net du poids 22000 et de l'altitude 10000
        Dim W24_cruise10000 As Double       'Net du poids 24000 et de l'altitude 10000
        Dim W26_cruise10000 As Double       'Net du poids 26000 et de l'altitude 10000
        Dim W28_cruise10000 As Double       'Net du poids 28000 et de l'altitude 10000
        Dim W30_cruise10000 As Double       'Net du poids 30000 et de l'altitude 10000
        Dim W32_cruise10000 As Double       'Net du poids 32000 et de l'altitude 10000
        Dim W34_cruise10000 As Double       'Net du poids 34000 et de l'altitude 10000
        Dim W36_cruise10000 As Double       'Net du poids 36000 et de l'altitude 10000

        Dim W16_cruise15000 As Double       'Net du poids 16000 et de l'altitude 15000
        Dim W18_cruise15000 As Double       'Net du poids 18000 et de l'altitude 15000
        Dim W20_cruise15000 As Double       'Net du poids 20000 et de l'altitude 15000
        Dim W22_cruise15000 As Double       'Net du poids 22000 et de l'altitude 15000
        Dim W24_cruise15000 As Double       'Net du poids 24000 et de l'altitude 15000
        Dim W26_cruise15000 As Double       'Net du poids 26000 et de l'altitude 15000
        Dim W28_cruise15000 As Double       'Net du poids 28000 et de l'altitude 15000
        Dim W30_cruise15000 As Double       'Net du poids 30000 et de l'altitude 15000
        Dim W32_cruise15000 As Double       'Net du poids 32000 et de l'altitude 15000
        Dim W34_cruise15000 As Double       'Net du poids 34000 et de l'altitude 15000
        Dim W36_cruise15000 As Double       'Net du poids 36000 et de l'altitude 15000

        Dim W16_cruise20000 As Double       'Net du poids 16000 et de l'altitude 20000
        Dim W18_cruise20000 As Double       'Net du poids 18000 et de l'altitude 20000
        Dim W20_cruise20000 As Double       'Net du poids 20000 et de l'altitude 20000
        Dim W22_cruise20000 As Double       'Net du poids 22000 et de l'altitude 20000
        Dim W24_cruise20000 As Double       'Net du poids 24000 et de l'altitude 20000
        Dim W26_cruise20000 As Double       'Net du poids 26000 et de l'altitude 20000
        Dim W28_cruise20000 As Double       'Net du poids 28000 et de l'altitude 20000
        Dim W30_cruise20000 As Double       'Net du poids 30000 et de l'altitude 20000
        Dim W32_cruise20000 As Double       'Net du poids 32000 et de l'altitude 20000
        Dim W34_cruise20000 As Double       'Net du poids 34000 et de l'altitude 20000
        Dim W36_cruise20000 As Double       'Net du poids 36000 et de l'altitude 20000

        ' The 25000 column is the first where values pass 0.5 for every weight, and it is shared
        ' by the 20000 to 25000 band, the exact 25000 branch and the 25000 to 30000 band.
        Dim W16_cruise25000 As Double       'Net du poids 16000 et de l'altitude 25000
        Dim W18_cruise25000 As Double       'Net du poids 18000 et de l'altitude 25000
        Dim W20_cruise25000 As Double       'Net du poids 20000 et de l'altitude 25000
        Dim W22_cruise25000 As Double       'Net du poids 22000 et de l'altitude 25000
        Dim W24_cruise25000 As Double       'Net du poids 24000 et de l'altitude 25000
        Dim W26_cruise25000 As Double       'Net du poids 26000 et de l'altitude 25000
        Dim W28_cruise25000 As Double       'Net du poids 28000 et de l'altitude 25000
        Dim W30_cruise25000 As Double       'Net du poids 30000 et de l'altitude 25000
        Dim W32_cruise25000 As Double       'Net du poids 32000 et de l'altitude 25000
        Dim W34_cruise25000 As Double       'Net du poids 34000 et de l'altitude 25000
        Dim W36_cruise25000 As Double       'Net du poids 36000 et de l'altitude 25000

        Dim W16_cruise30000 As Double       'Net du poids 16000 et de l'altitude 30000
        Dim W18_cruise30000 As Double       'Net du poids 18000 et de l'altitude 30000
        Dim W20_cruise30000 As Double       'Net du poids 20000 et de l'altitude 30000
        Dim W22_cruise30000 As Double       'Net du poids 22000 et de l'altitude 30000
        Dim W24_cruise30000 As Double       'Net du poids 24000 et de l'altitude 30000
        Dim W26_cruise30000 As Double       'Net du poids 26000 et de l'altitude 30000
        Dim W28_cruise30000 As Double       'Net du poids 28000 et de l'altitude 30000
        Dim W30_cruise30000 As Double       'Net du poids 30000 et de l'altitude 30000
        Dim W32_cruise30000 As Double       'Net du poids 32000 et de l'altitude 30000
        Dim W34_cruise30000 As Double       'Net du poids 34000 et de l'altitude 30000
        Dim W36_cruise30000 As Double       'Net du poids 36000 et de l'altitude 30000

        Dim W16_cruise35000 As Double       'Net du poids 16000 et de l'altitude 35000
        Dim W18_cruise35000 As Double       'Net du poids 18000 et de l'altitude 35000
        Dim W20_cruise35000 As Double       'Net du poids 20000 et de l'altitude 35000
        Dim W22_cruise35000 As Double       'Net du poids 22000 et de l'altitude 35000
        Dim W24_cruise35000 As Double       'Net du poids 24000 et de l'altitude 35000
        Dim W26_cruise35000 As Double       'Net du poids 26000 et de l'altitude 35000
        Dim W28_cruise35000 As Double       'Net du poids 28000 et de l'altitude 35000
        Dim W30_cruise35000 As Double       'Net du poids 30000 et de l'altitude 35000
        Dim W32_cruise35000 As Double       'Net du poids 32000 et de l'altitude 35000
        Dim W34_cruise35000 As Double       'Net du poids 34000 et de l'altitude 35000
        Dim W36_cruise35000 As Double       'Net du poids 36000 et de l'altitude 35000

        Dim W16_cruise40000 As Double       'Net du poids 16000 et de l'altitude 40000
        Dim W18_cruise40000 As Double       'Net du poids 18000 et de l'altitude 40000
        Dim W20_cruise40000 As Double       'Net du poids 20000 et de l'altitude 40000
        Dim W22_cruise40000 As Double       'Net du poids 22000 et de l'altitude 40000
        Dim W24_cruise40000 As Double       'Net du poids 24000 et de l'altitude 40000
        Dim W26_cruise40000 As Double       'Net du poids 26000 et de l'altitude 40000
        Dim W28_cruise40000 As Double       'Net du poids 28000 et de l'altitude 40000
        Dim W30_cruise40000 As Double       'Net du poids 30000 et de l'altitude 40000
        Dim W32_cruise40000 As Double       'Net du poids 32000 et de l'altitude 40000
        Dim W34_cruise40000 As Double       'Net du poids 34000 et de l'altitude 40000
        Dim W36_cruise40000 As Double       'Net du poids 36000 et de l'altitude 40000

        ' The 45000 column is the lower edge of the last band, so every altitude from 40001 to
        ' 49999 depends on it together with either the 40000 or the 50000 column.
        Dim W16_cruise45000 As Double       'Net du poids 16000 et de l'altitude 45000
        Dim W18_cruise45000 As Double       'Net du poids 18000 et de l'altitude 45000
        Dim W20_cruise45000 As Double       'Net du poids 20000 et de l'altitude 45000
        Dim W22_cruise45000 As Double       'Net du poids 22000 et de l'altitude 45000
        Dim W24_cruise45000 As Double       'Net du poids 24000 et de l'altitude 45000
        Dim W26_cruise45000 As Double       'Net du poids 26000 et de l'altitude 45000
        Dim W28_cruise45000 As Double       'Net du poids 28000 et de l'altitude 45000
        Dim W30_cruise45000 As Double       'Net du poids 30000 et de l'altitude 45000
        Dim W32_cruise45000 As Double       'Net du poids 32000 et de l'altitude 45000
        Dim W34_cruise45000 As Double       'Net du poids 34000 et de l'altitude 45000
        Dim W36_cruise45000 As Double       'Net du poids 36000 et de l'altitude 45000

        ' The 50000 column is the last one. Only the 45000 to 50000 band and the exact 50000
        ' branch read it, and no branch looks beyond it: higher altitudes fall to the final Else.
        Dim W16_cruise50000 As Double       'Net du poids 16000 et de l'altitude 50000
        Dim W18_cruise50000 As Double       'Net du poids 18000 et de l'altitude 50000
        Dim W20_cruise50000 As Double       'Net du poids 20000 et de l'altitude 50000
        Dim W22_cruise50000 As Double       'Net du poids 22000 et de l'altitude 50000
        Dim W24_cruise50000 As Double       'Net du poids 24000 et de l'altitude 50000
        Dim W26_cruise50000 As Double       'Net du poids 26000 et de l'altitude 50000
        Dim W28_cruise50000 As Double       'Net du poids 28000 et de l'altitude 50000
        Dim W30_cruise50000 As Double       'Net du poids 30000 et de l'altitude 50000
        Dim W32_cruise50000 As Double       'Net du poids 32000 et de l'altitude 50000
        Dim W34_cruise50000 As Double       'Net du poids 34000 et de l'altitude 50000
        Dim W36_cruise50000 As Double       'Net du poids 36000 et de l'altitude 50000

        ' Every weight has 0 at altitude 0, so in the band from 0 to 5000 each blend reduces to
        ' the 5000 value times x. For example, 2500 at weight 30000 gives 0.61 times 0.5, which is
        ' 0.305.
        W16_cruise0 = 0.0D
        W18_cruise0 = 0.0D
        W20_cruise0 = 0.0D
        W22_cruise0 = 0.0D
        W24_cruise0 = 0.0D
        W26_cruise0 = 0.0D
        W28_cruise0 = 0.0D
        W30_cruise0 = 0.0D
        W32_cruise0 = 0.0D
        W34_cruise0 = 0.0D
        W36_cruise0 = 0.0D

        ' Values in each column rise with weight. At 5000 they run from 0.28 for 16000 to 0.86 for
        ' 36000, and the largest single step is the 0.13 between 28000 and 30000.
        W16_cruise5000 = 0.28
        W18_cruise5000 = 0.31
        W20_cruise5000 = 0.33
        W22_cruise5000 = 0.38
        W24_cruise5000 = 0.39
        W26_cruise5000 = 0.41
        W28_cruise5000 = 0.48
        W30_cruise5000 = 0.61
        W32_cruise5000 = 0.64
        W34_cruise5000 = 0.76
        W36_cruise5000 = 0.86

        ' Each value here is at most 0.02 above the 5000 value for the same weight, and the 18000
        ' row is unchanged at 0.31. Blends between 5000 and 10000 therefore barely move with
        ' altitude.
        W16_cruise10000 = 0.29
        W18_cruise10000 = 0.31
        W20_cruise10000 = 0.34
        W22_cruise10000 = 0.39
        W24_cruise10000 = 0.4
        W26_cruise10000 = 0.42
        W28_cruise10000 = 0.49
        W30_cruise10000 = 0.62
        W32_cruise10000 = 0.66
        W34_cruise10000 = 0.77
        W36_cruise10000 = 0.87

        ' Values in the 15000 column run from 0.31 to 0.9. They sit 0.02 to 0.04 above the 10000
        ' column for the same weight.
        W16_cruise15000 = 0.31
        W18_cruise15000 = 0.33
        W20_cruise15000 = 0.37
        W22_cruise15000 = 0.42
        W24_cruise15000 = 0.43
        W26_cruise15000 = 0.45
        W28_cruise15000 = 0.52
        W30_cruise15000 = 0.65
        W32_cruise15000 = 0.69
        W34_cruise15000 = 0.8
        W36_cruise15000 = 0.9

        ' The 20000 column reaches 1.0 at the heaviest weight. From here upward the gap to the
        ' next column widens quickly, so altitude matters more in the higher bands.
        W16_cruise20000 = 0.37
        W18_cruise20000 = 0.4
        W20_cruise20000 = 0.45
        W22_cruise20000 = 0.5
        W24_cruise20000 = 0.52
        W26_cruise20000 = 0.55
        W28_cruise20000 = 0.63
        W30_cruise20000 = 0.75
        W32_cruise20000 = 0.8
        W34_cruise20000 = 0.9
        W36_cruise20000 = 1.0

        ' At 25000 the values jump by 0.18 to 0.3 over the 20000 column. A blend inside the 20000
        ' to 25000 band therefore changes much faster per unit of altitude than the blends below
        ' it.
        W16_cruise25000 = 0.55
        W18_cruise25000 = 0.6
        W20_cruise25000 = 0.7
        W22_cruise25000 = 0.74
        W24_cruise25000 = 0.79
        W26_cruise25000 = 0.85
        W28_cruise25000 = 0.95
        W30_cruise25000 = 1.05
        W32_cruise25000 = 1.13
        W34_cruise25000 = 1.2
        W36_cruise25000 = 1.3

        ' Values in the 30000 column run from 0.75 to 1.8. The rows stay in ascending order, so
        ' the blend between two rows always falls between their two values.
        W16_cruise30000 = 0.75
        W18_cruise30000 = 0.8
        W20_cruise30000 = 0.9
        W22_cruise30000 = 1.0
        W24_cruise30000 = 1.13
        W26_cruise30000 = 1.25
        W28_cruise30000 = 1.33
        W30_cruise30000 = 1.48
        W32_cruise30000 = 1.6
        W34_cruise30000 = 1.7
        W36_cruise30000 = 1.8

        ' The 35000 column spans 0.99 to 2.5. Its 24000 to 26000 step of 0.18 is larger than its
        ' neighbouring steps, and a weight of 25 lands halfway at 1.59.
        W16_cruise35000 = 0.99
        W18_cruise35000 = 1.1
        W20_cruise35000 = 1.22
        W22_cruise35000 = 1.3
        W24_cruise35000 = 1.5
        W26_cruise35000 = 1.68
        W28_cruise35000 = 1.8
        W30_cruise35000 = 1.98
        W32_cruise35000 = 2.13
        W34_cruise35000 = 2.3
        W36_cruise35000 = 2.5

        ' At 40000 the heaviest row is almost three times the lightest: 3.75 against 1.3.
        W16_cruise40000 = 1.3
        W18_cruise40000 = 1.5
        W20_cruise40000 = 1.7
        W22_cruise40000 = 1.87
        W24_cruise40000 = 2.08
        W26_cruise40000 = 2.28
        W28_cruise40000 = 2.5
        W30_cruise40000 = 2.75
        W32_cruise40000 = 3.02
        W34_cruise40000 = 3.35
        W36_cruise40000 = 3.75

        ' The 45000 column reaches 7.6. The step between 34000 and 36000 is 1.3, so weights in
        ' that range swing the result widely.
        W16_cruise45000 = 1.9
        W18_cruise45000 = 2.13
        W20_cruise45000 = 2.4
        W22_cruise45000 = 2.7
        W24_cruise45000 = 3.05
        W26_cruise45000 = 3.55
        W28_cruise45000 = 4.1
        W30_cruise45000 = 4.75
        W32_cruise45000 = 5.45
        W34_cruise45000 = 6.3
        W36_cruise45000 = 7.6

        ' The 32000, 34000 and 36000 rows all hold 13.0 here. Any weight of 32 thousand or more
        ' gives exactly 13.0 on this column, and the 30000 to 32000 step of 2.5 is the largest in
        ' the table.
        W16_cruise50000 = 2.6
        W18_cruise50000 = 3.05
        W20_cruise50000 = 3.65
        W22_cruise50000 = 4.35
        W24_cruise50000 = 5.35
        W26_cruise50000 = 6.7
        W28_cruise50000 = 8.4
        W30_cruise50000 = 10.5
        W32_cruise50000 = 13.0
        W34_cruise50000 = 13.0
        W36_cruise50000 = 13.0


        ' GrossWeight is an Integer, so the Double quotient is stored back as a whole number of
        ' thousands, with halves rounded to the even number. For example, 23400 becomes 23, 17500
        ' becomes 18 and 16500 becomes 16. Every test below compares against whole thousands, so a
        ' between-row branch such as 16 to 18 is reached only by the odd value in the middle.
        GrossWeight = GrossWeight / 1000

        ' Altitude 0 returns 0 for every weight without reading the table, which agrees with the
        ' all-zero 0 column. The remaining tests split 1 to 50000 into open bands and exact
        ' multiples of 5000, so each altitude in that range matches exactly one branch.
        If CruiseAlt = 0 Then                                                           'When cruise altitude is null
            ABCImin = 0.0D

        ElseIf CruiseAlt > 0 And CruiseAlt < 5000 Then                                  'When cruise altitude is ]0000-5000[
            ' x is the altitude's share of the way from 0 to 5000. The / operator on two Integers
            ' gives a Double, so 2500 yields 0.5 and not 0.
            x = (CruiseAlt - 0) / (5000 - 0)

            ' Weight tests run in ascending order. An exact row uses that row alone, a value
            ' strictly between two rows uses both, and anything from 36 up is held to the 36 row.
            ' Weights from 15500 to 16500 round to 16 and land here, while anything below 15500
            ' matches none of the tests and leaves the result at 0.
            If GrossWeight = 16 Then                                                    'When gross weight is 16
                ' On an exact row only the altitude needs blending: start at the lower column and
                ' add x times the rise to the upper column. With 0 in the lower column this is
                ' 0.28 times x, so an altitude of 1000 gives 0.056.
                ABCImin = W16_cruise0 + ((W16_cruise5000 - W16_cruise0) * x)

            ElseIf GrossWeight > 16 And GrossWeight < 18 Then                           'When gross weight is ]16-18[
                ' Between two rows both altitude edges of both rows are needed. The four corner
                ' values go to Interpolate together with x, 16 as the lower row, 2 as the row
                ' spacing and the rounded weight.
                ABCImin = Interpolate(16, 2, GrossWeight, W16_cruise0, W16_cruise5000, W18_cruise0, W18_cruise5000, x)

            ElseIf GrossWeight = 18 Then                                                'When gross weight is 18
                ABCImin = W18_cruise0 + ((W18_cruise5000 - W18_cruise0) * x)

            ElseIf GrossWeight > 18 And GrossWeight < 20 Then                           'When gross weight is ]18-20[
                ' Same call shape as the 16 to 18 case, shifted up one row. The first argument
                ' always matches the lower row named in the corner values, and the spacing stays
                ' 2.
                ABCImin = Interpolate(18, 2, GrossWeight, W18_cruise0, W18_cruise5000, W20_cruise0, W20_cruise5000, x)

            ElseIf GrossWeight = 20 Then                                                'When gross weight is 20
                ABCImin = W20_cruise0 + ((W20_cruise5000 - W20_cruise0) * x)

            ElseIf GrossWeight > 20 And GrossWeight < 22 Then                           'When gross weight is ]20-22[
                ABCImin = Interpolate(20, 2, GrossWeight, W20_cruise0, W20_cruise5000, W22_cruise0, W22_cruise5000, x)

            ElseIf GrossWeight = 22 Then                                                'When gross weight is 22 
                ABCImin = W22_cruise0 + ((W22_cruise5000 - W22_cruise0) * x)

            ElseIf GrossWeight > 22 And GrossWeight < 24 Then                           'When gross weight is ]22-24[
                ABCImin = Interpolate(22, 2, GrossWeight, W22_cruise0, W22_cruise5000, W24_cruise0, W24_cruise5000, x)

            ElseIf GrossWeight = 24 Then                                                'When gross weight is 24
                ABCImin = W24_cruise0 + ((W24_cruise5000 - W24_cruise0) * x)

            ElseIf GrossWeight > 24 And GrossWeight < 26 Then                           'When gross weight is ]24-26[
                ABCImin = Interpolate(24, 2, GrossWeight, W24_cruise0, W24_cruise5000, W26_cruise0, W26_cruise5000, x)

            ElseIf GrossWeight = 26 Then                                                'When gross weight is 26
                ABCImin = W26_cruise0 + ((W26_cruise5000 - W26_cruise0) * x)

            ElseIf GrossWeight > 26 And GrossWeight < 28 Then                           'When gross weight is ]26-28[
                ABCImin = Interpolate(26, 2, GrossWeight, W26_cruise0, W26_cruise5000, W28_cruise0, W28_cruise5000, x)

            ElseIf GrossWeight = 28 Then                                                'When gross weight is 28
                ABCImin = W28_cruise0 + ((W28_cruise5000 - W28_cruise0) * x)

            ElseIf GrossWeight > 28 And GrossWeight < 30 Then                           'When gross weight is ]28-30[
                ABCImin = Interpolate(28, 2, GrossWeight, W28_cruise0, W28_cruise5000, W30_cruise0, W30_cruise5000, x)

            ElseIf GrossWeight = 30 Then                                                'When gross wieght is 30
                ' For weight 30 at altitude 2500 the result is 0 + (0.61 - 0) * 0.5 = 0.305,
                ' exactly half the 5000 value.
                ABCImin = W30_cruise0 + ((W30_cruise5000 - W30_cruise0) * x)

            ElseIf GrossWeight > 30 And GrossWeight < 32 Then                           'When gross weight is ]30-32[
                ABCImin = Interpolate(30, 2, GrossWeight, W30_cruise0, W30_cruise5000, W32_cruise0, W32_cruise5000, x)

            ElseIf GrossWeight = 32 Then                                                'When gross weight is 32
                ABCImin = W32_cruise0 + ((W32_cruise5000 - W32_cruise0) * x)

            ElseIf GrossWeight > 32 And GrossWeight < 34 Then                           'When gross weight is ]32-34
                ABCImin = Interpolate(32, 2, GrossWeight, W32_cruise0, W32_cruise5000, W34_cruise0, W34_cruise5000, x)

            ElseIf GrossWeight = 34 Then                                                'When gross weight is 34
                ABCImin = W34_cruise0 + ((W34_cruise5000 - W34_cruise0) * x)

            ElseIf GrossWeight > 34 And GrossWeight < 36 Then                           'When gross weight is ]34-36[
                ABCImin = Interpolate(34, 2, GrossWeight, W34_cruise0, W34_cruise5000, W36_cruise0, W36_cruise5000, x)

            ElseIf GrossWeight >= 36 Then
                ' Using >= 36 rather than = 36 holds every heavier weight to the 36000 row. At
                ' altitude 2500, weights of 36000 and 40000 both give 0.86 times 0.5, which is
                ' 0.43.
                ABCImin = W36_cruise0 + ((W36_cruise5000 - W36_cruise0) * x)

            End If

        ElseIf CruiseAlt = 5000 Then
            ' On an exact column only the weight needs blending, so these branches work out y and
            ' never read x.
            If GrossWeight = 16 Then
                ABCImin = W16_cruise5000
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                ' y is the weight's share of the way from 16 to 18. After the earlier rounding it
                ' can only be 0.5, coming from a weight of 17.
                y = (GrossWeight - 16) / (18 - 16)
                ' The lower row minus y times the drop to the upper row traces the same straight
                ' line as adding y times the rise. A weight of 17 gives 0.28 - (0.28 - 0.31) * 0.5
                ' = 0.295.
                ABCImin = W16_cruise5000 - ((W16_cruise5000 - W18_cruise5000) * y)

            ElseIf GrossWeight = 18 Then
                ABCImin = W18_cruise5000
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                y = (GrossWeight - 18) / (20 - 18)
                ABCImin = W18_cruise5000 - ((W18_cruise5000 - W20_cruise5000) * y)

            ElseIf GrossWeight = 20 Then
                ABCImin = W20_cruise5000
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                y = (GrossWeight - 20) / (22 - 20)
                ABCImin = W20_cruise5000 - ((W20_cruise5000 - W22_cruise5000) * y)

            ElseIf GrossWeight = 22 Then
                ABCImin = W22_cruise5000
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                y = (GrossWeight - 22) / (24 - 22)
                ABCImin = W22_cruise5000 - ((W22_cruise5000 - W24_cruise5000) * y)

            ElseIf GrossWeight = 24 Then
                ABCImin = W24_cruise5000
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                y = (GrossWeight - 24) / (26 - 24)
                ABCImin = W24_cruise5000 - ((W24_cruise5000 - W26_cruise5000) * y)

            ElseIf GrossWeight = 26 Then
                ABCImin = W26_cruise5000
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                y = (GrossWeight - 26) / (28 - 26)
                ABCImin = W26_cruise5000 - ((W26_cruise5000 - W28_cruise5000) * y)

            ElseIf GrossWeight = 28 Then
                ABCImin = W28_cruise5000
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                y = (GrossWeight - 28) / (30 - 28)
                ABCImin = W28_cruise5000 - ((W28_cruise5000 - W30_cruise5000) * y)

            ElseIf GrossWeight = 30 Then
                ABCImin = W30_cruise5000
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                y = (GrossWeight - 30) / (32 - 30)
                ABCImin = W30_cruise5000 - ((W30_cruise5000 - W32_cruise5000) * y)

            ElseIf GrossWeight = 32 Then
                ABCImin = W32_cruise5000
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                y = (GrossWeight - 32) / (34 - 32)
                ABCImin = W32_cruise5000 - ((W32_cruise5000 - W34_cruise5000) * y)

            ElseIf GrossWeight = 34 Then
                ABCImin = W34_cruise5000
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                y = (GrossWeight - 34) / (36 - 34)
                ' The top between-row case. A weight of 35 gives 0.76 - (0.76 - 0.86) * 0.5 =
                ' 0.81.
                ABCImin = W34_cruise5000 - ((W34_cruise5000 - W36_cruise5000) * y)

            ElseIf GrossWeight >= 36 Then
                ' Weights of 36 or more take the 36000 value unchanged, 0.86 on this column.
                ABCImin = W36_cruise5000

            End If

        ElseIf CruiseAlt > 5000 And CruiseAlt < 10000 Then
            ' x now measures from 5000, so 7500 gives 0.5 and 6000 gives 0.2. The same pattern
            ' repeats in every open band, with the band's lower edge subtracted and 5000 as the
            ' divisor.
            x = (CruiseAlt - 5000) / (10000 - 5000)

            If GrossWeight = 16 Then                                                    'When gross weight is 16
                ABCImin = W16_cruise5000 + ((W16_cruise10000 - W16_cruise5000) * x)

            ElseIf GrossWeight > 16 And GrossWeight < 18 Then                           'When gross weight is ]16-18[
                ' Same corner pattern as the lowest band, moved up one column. The 5000 and 10000
                ' values of the rows on either side go to Interpolate with x measured from 5000.
                ABCImin = Interpolate(16, 2, GrossWeight, W16_cruise5000, W16_cruise10000, W18_cruise5000, W18_cruise10000, x)

            ElseIf GrossWeight = 18 Then                                                'When gross weight is 18
                ' The 18000 row holds 0.31 at both 5000 and 10000, so every altitude in this band
                ' gives 0.31 for a weight of 18.
                ABCImin = W18_cruise5000 + ((W18_cruise10000 - W18_cruise5000) * x)

            ElseIf GrossWeight > 18 And GrossWeight < 20 Then                           'When gross weight is ]18-20[
                ABCImin = Interpolate(18, 2, GrossWeight, W18_cruise5000, W18_cruise10000, W20_cruise5000, W20_cruise10000, x)

            ElseIf GrossWeight = 20 Then                                                'When gross weight is 20
                ABCImin = W20_cruise5000 + ((W20_cruise10000 - W20_cruise5000) * x)

            ElseIf GrossWeight > 20 And GrossWeight < 22 Then                           'When gross weight is ]20-22[
                ABCImin = Interpolate(20, 2, GrossWeight, W20_cruise5000, W20_cruise10000, W22_cruise5000, W22_cruise10000, x)

            ElseIf GrossWeight = 22 Then                                                'When gross weight is 22 
                ABCImin = W22_cruise5000 + ((W22_cruise10000 - W22_cruise5000) * x)

            ElseIf GrossWeight > 22 And GrossWeight < 24 Then                           'When gross weight is ]22-24[
                ABCImin = Interpolate(22, 2, GrossWeight, W22_cruise5000, W22_cruise10000, W24_cruise5000, W24_cruise10000, x)

            ElseIf GrossWeight = 24 Then                                                'When gross weight is 24
                ABCImin = W24_cruise5000 + ((W24_cruise10000 - W24_cruise5000) * x)

            ElseIf GrossWeight > 24 And GrossWeight < 26 Then                           'When gross weight is ]24-26[
                ABCImin = Interpolate(24, 2, GrossWeight, W24_cruise5000, W24_cruise10000, W26_cruise5000, W26_cruise10000, x)

            ElseIf GrossWeight = 26 Then                                                'When gross weight is 26
                ABCImin = W26_cruise5000 + ((W26_cruise10000 - W26_cruise5000) * x)

            ElseIf GrossWeight > 26 And GrossWeight < 28 Then                           'When gross weight is ]26-28[
                ABCImin = Interpolate(26, 2, GrossWeight, W26_cruise5000, W26_cruise10000, W28_cruise5000, W28_cruise10000, x)

            ElseIf GrossWeight = 28 Then                                                'When gross weight is 28
                ABCImin = W28_cruise5000 + ((W28_cruise10000 - W28_cruise5000) * x)

            ElseIf GrossWeight > 28 And GrossWeight < 30 Then                           'When gross weight is ]28-30[
                ABCImin = Interpolate(28, 2, GrossWeight, W28_cruise5000, W28_cruise10000, W30_cruise5000, W30_cruise10000, x)

            ElseIf GrossWeight = 30 Then                                                'When gross wieght is 30
                ABCImin = W30_cruise5000 + ((W30_cruise10000 - W30_cruise5000) * x)

            ElseIf GrossWeight > 30 And GrossWeight < 32 Then                           'When gross weight is ]30-32[
                ABCImin = Interpolate(30, 2, GrossWeight, W30_cruise5000, W30_cruise10000, W32_cruise5000, W32_cruise10000, x)

            ElseIf GrossWeight = 32 Then                                                'When gross weight is 32
                ABCImin = W32_cruise5000 + ((W32_cruise10000 - W32_cruise5000) * x)

            ElseIf GrossWeight > 32 And GrossWeight < 34 Then                           'When gross weight is ]32-34
                ABCImin = Interpolate(32, 2, GrossWeight, W32_cruise5000, W32_cruise10000, W34_cruise5000, W34_cruise10000, x)

            ElseIf GrossWeight = 34 Then                                                'When gross weight is 34
                ABCImin = W34_cruise5000 + ((W34_cruise10000 - W34_cruise5000) * x)

            ElseIf GrossWeight > 34 And GrossWeight < 36 Then                           'When gross weight is ]34-36[
                ' A weight of 35 in this band is handed to Interpolate with the 34000 and 36000
                ' corners at 5000 and 10000.
                ABCImin = Interpolate(34, 2, GrossWeight, W34_cruise5000, W34_cruise10000, W36_cruise5000, W36_cruise10000, x)

            ElseIf GrossWeight >= 36 Then
                ' Heavier weights follow the 36000 row. At 7500 this gives 0.86 + (0.87 - 0.86) *
                ' 0.5 = 0.865.
                ABCImin = W36_cruise5000 + ((W36_cruise10000 - W36_cruise5000) * x)

            End If

        ElseIf CruiseAlt = 10000 Then

            ' Exact 10000: the 10000 column is read directly, or blended across weight with y as
            ' in the 5000 case.
            If GrossWeight = 16 Then
                ABCImin = W16_cruise10000
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                y = (GrossWeight - 16) / (18 - 16)
                ABCImin = W16_cruise10000 - ((W16_cruise10000 - W18_cruise10000) * y)

            ElseIf GrossWeight = 18 Then
                ABCImin = W18_cruise10000
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                y = (GrossWeight - 18) / (20 - 18)
                ABCImin = W18_cruise10000 - ((W18_cruise10000 - W20_cruise10000) * y)

            ElseIf GrossWeight = 20 Then
                ABCImin = W20_cruise10000
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                y = (GrossWeight - 20) / (22 - 20)
                ABCImin = W20_cruise10000 - ((W20_cruise10000 - W22_cruise10000) * y)

            ElseIf GrossWeight = 22 Then
                ABCImin = W22_cruise10000
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                y = (GrossWeight - 22) / (24 - 22)
                ' A weight of 23 gives 0.39 - (0.39 - 0.4) * 0.5 = 0.395.
                ABCImin = W22_cruise10000 - ((W22_cruise10000 - W24_cruise10000) * y)

            ElseIf GrossWeight = 24 Then
                ABCImin = W24_cruise10000
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                y = (GrossWeight - 24) / (26 - 24)
                ABCImin = W24_cruise10000 - ((W24_cruise10000 - W26_cruise10000) * y)

            ElseIf GrossWeight = 26 Then
                ABCImin = W26_cruise10000
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                y = (GrossWeight - 26) / (28 - 26)
                ABCImin = W26_cruise10000 - ((W26_cruise10000 - W28_cruise10000) * y)

            ElseIf GrossWeight = 28 Then
                ABCImin = W28_cruise10000
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                y = (GrossWeight - 28) / (30 - 28)
                ABCImin = W28_cruise10000 - ((W28_cruise10000 - W30_cruise10000) * y)

            ElseIf GrossWeight = 30 Then
                ABCImin = W30_cruise10000
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                y = (GrossWeight - 30) / (32 - 30)
                ABCImin = W30_cruise10000 - ((W30_cruise10000 - W32_cruise10000) * y)

            ElseIf GrossWeight = 32 Then
                ABCImin = W32_cruise10000
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                y = (GrossWeight - 32) / (34 - 32)
                ABCImin = W32_cruise10000 - ((W32_cruise10000 - W34_cruise10000) * y)

            ElseIf GrossWeight = 34 Then
                ABCImin = W34_cruise10000
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                y = (GrossWeight - 34) / (36 - 34)
                ABCImin = W34_cruise10000 - ((W34_cruise10000 - W36_cruise10000) * y)

            ElseIf GrossWeight >= 36 Then
                ' Weights of 36 or more return 0.87 at exactly 10000.
                ABCImin = W36_cruise10000

            End If


        ElseIf CruiseAlt > 10000 And CruiseAlt < 15000 Then

            ' x is the fraction of the way from 10000 to 15000. For example, 12500 gives 0.5 and
            ' 11000 gives 0.2.
            x = (CruiseAlt - 10000) / (15000 - 10000)

            If GrossWeight = 16 Then                                                    'When gross weight is 16
                ABCImin = W16_cruise10000 + ((W16_cruise15000 - W16_cruise10000) * x)

            ElseIf GrossWeight > 16 And GrossWeight < 18 Then                           'When gross weight is ]16-18[
                ABCImin = Interpolate(16, 2, GrossWeight, W16_cruise10000, W16_cruise15000, W18_cruise10000, W18_cruise15000, x)

            ElseIf GrossWeight = 18 Then                                                'When gross weight is 18
                ABCImin = W18_cruise10000 + ((W18_cruise15000 - W18_cruise10000) * x)

            ElseIf GrossWeight > 18 And GrossWeight < 20 Then                           'When gross weight is ]18-20[
                ABCImin = Interpolate(18, 2, GrossWeight, W18_cruise10000, W18_cruise15000, W20_cruise10000, W20_cruise15000, x)

            ElseIf GrossWeight = 20 Then                                                'When gross weight is 20
                ABCImin = W20_cruise10000 + ((W20_cruise15000 - W20_cruise10000) * x)

            ElseIf GrossWeight > 20 And GrossWeight < 22 Then                           'When gross weight is ]20-22[
                ABCImin = Interpolate(20, 2, GrossWeight, W20_cruise10000, W20_cruise15000, W22_cruise10000, W22_cruise15000, x)

            ElseIf GrossWeight = 22 Then                                                'When gross weight is 22 
                ABCImin = W22_cruise10000 + ((W22_cruise15000 - W22_cruise10000) * x)

            ElseIf GrossWeight > 22 And GrossWeight < 24 Then                           'When gross weight is ]22-24[
                ABCImin = Interpolate(22, 2, GrossWeight, W22_cruise10000, W22_cruise15000, W24_cruise10000, W24_cruise15000, x)

            ElseIf GrossWeight = 24 Then                                                'When gross weight is 24
                ' For weight 24 at 12500: 0.4 + (0.43 - 0.4) * 0.5 = 0.415.
                ABCImin = W24_cruise10000 + ((W24_cruise15000 - W24_cruise10000) * x)

            ElseIf GrossWeight > 24 And GrossWeight < 26 Then                           'When gross weight is ]24-26[
                ABCImin = Interpolate(24, 2, GrossWeight, W24_cruise10000, W24_cruise15000, W26_cruise10000, W26_cruise15000, x)

            ElseIf GrossWeight = 26 Then                                                'When gross weight is 26
                ABCImin = W26_cruise10000 + ((W26_cruise15000 - W26_cruise10000) * x)

            ElseIf GrossWeight > 26 And GrossWeight < 28 Then                           'When gross weight is ]26-28[
                ABCImin = Interpolate(26, 2, GrossWeight, W26_cruise10000, W26_cruise15000, W28_cruise10000, W28_cruise15000, x)

            ElseIf GrossWeight = 28 Then                                                'When gross weight is 28
                ABCImin = W28_cruise10000 + ((W28_cruise15000 - W28_cruise10000) * x)

            ElseIf GrossWeight > 28 And GrossWeight < 30 Then                           'When gross weight is ]28-30[
                ABCImin = Interpolate(28, 2, GrossWeight, W28_cruise10000, W28_cruise15000, W30_cruise10000, W30_cruise15000, x)

            ElseIf GrossWeight = 30 Then                                                'When gross wieght is 30
                ABCImin = W30_cruise10000 + ((W30_cruise15000 - W30_cruise10000) * x)

            ElseIf GrossWeight > 30 And GrossWeight < 32 Then                           'When gross weight is ]30-32[
                ABCImin = Interpolate(30, 2, GrossWeight, W30_cruise10000, W30_cruise15000, W32_cruise10000, W32_cruise15000, x)

            ElseIf GrossWeight = 32 Then                                                'When gross weight is 32
                ABCImin = W32_cruise10000 + ((W32_cruise15000 - W32_cruise10000) * x)

            ElseIf GrossWeight > 32 And GrossWeight < 34 Then                           'When gross weight is ]32-34
                ABCImin = Interpolate(32, 2, GrossWeight, W32_cruise10000, W32_cruise15000, W34_cruise10000, W34_cruise15000, x)

            ElseIf GrossWeight = 34 Then                                                'When gross weight is 34
                ABCImin = W34_cruise10000 + ((W34_cruise15000 - W34_cruise10000) * x)

            ElseIf GrossWeight > 34 And GrossWeight < 36 Then                           'When gross weight is ]34-36[
                ABCImin = Interpolate(34, 2, GrossWeight, W34_cruise10000, W34_cruise15000, W36_cruise10000, W36_cruise15000, x)

            ElseIf GrossWeight >= 36 Then
                ' Weights of 36 or more at 12500 give 0.87 + (0.9 - 0.87) * 0.5 = 0.885.
                ABCImin = W36_cruise10000 + ((W36_cruise15000 - W36_cruise10000) * x)

            End If

        ElseIf CruiseAlt = 15000 Then
            ' Exact 15000 reads the 15000 column, which is also the upper edge of the band below
            ' and the lower edge of the band above, so all three meet at the same value.
            If GrossWeight = 16 Then
                ABCImin = W16_cruise15000
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                y = (GrossWeight - 16) / (18 - 16)
                ABCImin = W16_cruise15000 - ((W16_cruise15000 - W18_cruise15000) * y)

            ElseIf GrossWeight = 18 Then
                ABCImin = W18_cruise15000
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                y = (GrossWeight - 18) / (20 - 18)
                ABCImin = W18_cruise15000 - ((W18_cruise15000 - W20_cruise15000) * y)

            ElseIf GrossWeight = 20 Then
                ABCImin = W20_cruise15000
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                y = (GrossWeight - 20) / (22 - 20)
                ABCImin = W20_cruise15000 - ((W20_cruise15000 - W22_cruise15000) * y)

            ElseIf GrossWeight = 22 Then
                ABCImin = W22_cruise15000
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                y = (GrossWeight - 22) / (24 - 22)
                ABCImin = W22_cruise15000 - ((W22_cruise15000 - W24_cruise15000) * y)

            ElseIf GrossWeight = 24 Then
                ABCImin = W24_cruise15000
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                y = (GrossWeight - 24) / (26 - 24)
                ABCImin = W24_cruise15000 - ((W24_cruise15000 - W26_cruise15000) * y)

            ElseIf GrossWeight = 26 Then
                ABCImin = W26_cruise15000
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                y = (GrossWeight - 26) / (28 - 26)
                ' A weight of 27 gives 0.45 - (0.45 - 0.52) * 0.5 = 0.485.
                ABCImin = W26_cruise15000 - ((W26_cruise15000 - W28_cruise15000) * y)

            ElseIf GrossWeight = 28 Then
                ABCImin = W28_cruise15000
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                y = (GrossWeight - 28) / (30 - 28)
                ABCImin = W28_cruise15000 - ((W28_cruise15000 - W30_cruise15000) * y)

            ElseIf GrossWeight = 30 Then
                ABCImin = W30_cruise15000
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                y = (GrossWeight - 30) / (32 - 30)
                ABCImin = W30_cruise15000 - ((W30_cruise15000 - W32_cruise15000) * y)

            ElseIf GrossWeight = 32 Then
                ABCImin = W32_cruise15000
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                y = (GrossWeight - 32) / (34 - 32)
                ABCImin = W32_cruise15000 - ((W32_cruise15000 - W34_cruise15000) * y)

            ElseIf GrossWeight = 34 Then
                ABCImin = W34_cruise15000
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                y = (GrossWeight - 34) / (36 - 34)
                ABCImin = W34_cruise15000 - ((W34_cruise15000 - W36_cruise15000) * y)

            ElseIf GrossWeight >= 36 Then
                ' Weights of 36 or more return 0.9 here.
                ABCImin = W36_cruise15000

            End If


        ElseIf CruiseAlt > 15000 And CruiseAlt < 20000 Then

            ' x is the fraction of the way from 15000 to 20000, so 17500 gives 0.5.
            x = (CruiseAlt - 15000) / (20000 - 15000)

            If GrossWeight = 16 Then                                                    'When gross weight is 16
                ABCImin = W16_cruise15000 + ((W16_cruise20000 - W16_cruise15000) * x)

            ElseIf GrossWeight > 16 And GrossWeight < 18 Then                           'When gross weight is ]16-18[
                ABCImin = Interpolate(16, 2, GrossWeight, W16_cruise15000, W16_cruise20000, W18_cruise15000, W18_cruise20000, x)

            ElseIf GrossWeight = 18 Then                                                'When gross weight is 18
                ABCImin = W18_cruise15000 + ((W18_cruise20000 - W18_cruise15000) * x)

            ElseIf GrossWeight > 18 And GrossWeight < 20 Then                           'When gross weight is ]18-20[
                ABCImin = Interpolate(18, 2, GrossWeight, W18_cruise15000, W18_cruise20000, W20_cruise15000, W20_cruise20000, x)

            ElseIf GrossWeight = 20 Then                                                'When gross weight is 20
                ABCImin = W20_cruise15000 + ((W20_cruise20000 - W20_cruise15000) * x)

            ElseIf GrossWeight > 20 And GrossWeight < 22 Then                           'When gross weight is ]20-22[
                ABCImin = Interpolate(20, 2, GrossWeight, W20_cruise15000, W20_cruise20000, W22_cruise15000, W22_cruise20000, x)

            ElseIf GrossWeight = 22 Then                                                'When gross weight is 22 
                ABCImin = W22_cruise15000 + ((W22_cruise20000 - W22_cruise15000) * x)

            ElseIf GrossWeight > 22 And GrossWeight < 24 Then                           'When gross weight is ]22-24[
                ABCImin = Interpolate(22, 2, GrossWeight, W22_cruise15000, W22_cruise20000, W24_cruise15000, W24_cruise20000, x)

            ElseIf GrossWeight = 24 Then                                                'When gross weight is 24
                ABCImin = W24_cruise15000 + ((W24_cruise20000 - W24_cruise15000) * x)

            ElseIf GrossWeight > 24 And GrossWeight < 26 Then                           'When gross weight is ]24-26[
                ABCImin = Interpolate(24, 2, GrossWeight, W24_cruise15000, W24_cruise20000, W26_cruise15000, W26_cruise20000, x)

            ElseIf GrossWeight = 26 Then                                                'When gross weight is 26
                ' For weight 26 at 17500: 0.45 + (0.55 - 0.45) * 0.5 = 0.5.
                ABCImin = W26_cruise15000 + ((W26_cruise20000 - W26_cruise15000) * x)

            ElseIf GrossWeight > 26 And GrossWeight < 28 Then                           'When gross weight is ]26-28[
                ABCImin = Interpolate(26, 2, GrossWeight, W26_cruise15000, W26_cruise20000, W28_cruise15000, W28_cruise20000, x)

            ElseIf GrossWeight = 28 Then                                                'When gross weight is 28
                ABCImin = W28_cruise15000 + ((W28_cruise20000 - W28_cruise15000) * x)

            ElseIf GrossWeight > 28 And GrossWeight < 30 Then                           'When gross weight is ]28-30[
                ABCImin = Interpolate(28, 2, GrossWeight, W28_cruise15000, W28_cruise20000, W30_cruise15000, W30_cruise20000, x)

            ElseIf GrossWeight = 30 Then                                                'When gross wieght is 30
                ABCImin = W30_cruise15000 + ((W30_cruise20000 - W30_cruise15000) * x)

            ElseIf GrossWeight > 30 And GrossWeight < 32 Then                           'When gross weight is ]30-32[
                ABCImin = Interpolate(30, 2, GrossWeight, W30_cruise15000, W30_cruise20000, W32_cruise15000, W32_cruise20000, x)

            ElseIf GrossWeight = 32 Then                                                'When gross weight is 32
                ABCImin = W32_cruise15000 + ((W32_cruise20000 - W32_cruise15000) * x)

            ElseIf GrossWeight > 32 And GrossWeight < 34 Then                           'When gross weight is ]32-34
                ABCImin = Interpolate(32, 2, GrossWeight, W32_cruise15000, W32_cruise20000, W34_cruise15000, W34_cruise20000, x)

            ElseIf GrossWeight = 34 Then                                                'When gross weight is 34
                ABCImin = W34_cruise15000 + ((W34_cruise20000 - W34_cruise15000) * x)

            ElseIf GrossWeight > 34 And GrossWeight < 36 Then                           'When gross weight is ]34-36[
                ABCImin = Interpolate(34, 2, GrossWeight, W34_cruise15000, W34_cruise20000, W36_cruise15000, W36_cruise20000, x)

            ElseIf GrossWeight >= 36 Then
                ' Weights of 36 or more at 17500 give 0.9 + (1.0 - 0.9) * 0.5 = 0.95.
                ABCImin = W36_cruise15000 + ((W36_cruise20000 - W36_cruise15000) * x)

            End If


        ElseIf CruiseAlt = 20000 Then
            ' Exact 20000 reads the 20000 column directly for even weights and blends two rows for
            ' odd ones.
            If GrossWeight = 16 Then
                ABCImin = W16_cruise20000
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                y = (GrossWeight - 16) / (18 - 16)
                ABCImin = W16_cruise20000 - ((W16_cruise20000 - W18_cruise20000) * y)

            ElseIf GrossWeight = 18 Then
                ABCImin = W18_cruise20000
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                y = (GrossWeight - 18) / (20 - 18)
                ABCImin = W18_cruise20000 - ((W18_cruise20000 - W20_cruise20000) * y)

            ElseIf GrossWeight = 20 Then
                ABCImin = W20_cruise20000
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                y = (GrossWeight - 20) / (22 - 20)
                ABCImin = W20_cruise20000 - ((W20_cruise20000 - W22_cruise20000) * y)

            ElseIf GrossWeight = 22 Then
                ABCImin = W22_cruise20000
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                y = (GrossWeight - 22) / (24 - 22)
                ABCImin = W22_cruise20000 - ((W22_cruise20000 - W24_cruise20000) * y)

            ElseIf GrossWeight = 24 Then
                ABCImin = W24_cruise20000
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                y = (GrossWeight - 24) / (26 - 24)
                ABCImin = W24_cruise20000 - ((W24_cruise20000 - W26_cruise20000) * y)

            ElseIf GrossWeight = 26 Then
                ABCImin = W26_cruise20000
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                y = (GrossWeight - 26) / (28 - 26)
                ABCImin = W26_cruise20000 - ((W26_cruise20000 - W28_cruise20000) * y)

            ElseIf GrossWeight = 28 Then
                ABCImin = W28_cruise20000
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                y = (GrossWeight - 28) / (30 - 28)
                ABCImin = W28_cruise20000 - ((W28_cruise20000 - W30_cruise20000) * y)

            ElseIf GrossWeight = 30 Then
                ABCImin = W30_cruise20000
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                y = (GrossWeight - 30) / (32 - 30)
                ABCImin = W30_cruise20000 - ((W30_cruise20000 - W32_cruise20000) * y)

            ElseIf GrossWeight = 32 Then
                ABCImin = W32_cruise20000
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                y = (GrossWeight - 32) / (34 - 32)
                ABCImin = W32_cruise20000 - ((W32_cruise20000 - W34_cruise20000) * y)

            ElseIf GrossWeight = 34 Then
                ABCImin = W34_cruise20000
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                y = (GrossWeight - 34) / (36 - 34)
                ' A weight of 35 gives 0.9 - (0.9 - 1.0) * 0.5 = 0.95.
                ABCImin = W34_cruise20000 - ((W34_cruise20000 - W36_cruise20000) * y)

            ElseIf GrossWeight >= 36 Then
                ' Weights of 36 or more return 1.0 at 20000.
                ABCImin = W36_cruise20000

            End If

        ElseIf CruiseAlt > 20000 And CruiseAlt < 25000 Then

            ' x is the fraction of the way from 20000 to 25000. For example, 22000 gives 2000 /
            ' 5000 = 0.4.
            x = (CruiseAlt - 20000) / (25000 - 20000)

            If GrossWeight = 16 Then                                                    'When gross weight is 16
                ABCImin = W16_cruise20000 + ((W16_cruise25000 - W16_cruise20000) * x)

            ElseIf GrossWeight > 16 And GrossWeight < 18 Then                           'When gross weight is ]16-18[
                ABCImin = Interpolate(16, 2, GrossWeight, W16_cruise20000, W16_cruise25000, W18_cruise20000, W18_cruise25000, x)

            ElseIf GrossWeight = 18 Then                                                'When gross weight is 18
                ABCImin = W18_cruise20000 + ((W18_cruise25000 - W18_cruise20000) * x)

            ElseIf GrossWeight > 18 And GrossWeight < 20 Then                           'When gross weight is ]18-20[
                ABCImin = Interpolate(18, 2, GrossWeight, W18_cruise20000, W18_cruise25000, W20_cruise20000, W20_cruise25000, x)

            ElseIf GrossWeight = 20 Then                                                'When gross weight is 20
                ' For weight 20 at 22000: 0.45 + (0.7 - 0.45) * 0.4 = 0.55.
                ABCImin = W20_cruise20000 + ((W20_cruise25000 - W20_cruise20000) * x)

            ElseIf GrossWeight > 20 And GrossWeight < 22 Then                           'When gross weight is ]20-22[
                ABCImin = Interpolate(20, 2, GrossWeight, W20_cruise20000, W20_cruise25000, W22_cruise20000, W22_cruise25000, x)

            ElseIf GrossWeight = 22 Then                                                'When gross weight is 22 
                ABCImin = W22_cruise20000 + ((W22_cruise25000 - W22_cruise20000) * x)

            ElseIf GrossWeight > 22 And GrossWeight < 24 Then                           'When gross weight is ]22-24[
                ABCImin = Interpolate(22, 2, GrossWeight, W22_cruise20000, W22_cruise25000, W24_cruise20000, W24_cruise25000, x)

            ElseIf GrossWeight = 24 Then                                                'When gross weight is 24
                ABCImin = W24_cruise20000 + ((W24_cruise25000 - W24_cruise20000) * x)

            ElseIf GrossWeight > 24 And GrossWeight < 26 Then                           'When gross weight is ]24-26[
                ABCImin = Interpolate(24, 2, GrossWeight, W24_cruise20000, W24_cruise25000, W26_cruise20000, W26_cruise25000, x)

            ElseIf GrossWeight = 26 Then                                                'When gross weight is 26
                ABCImin = W26_cruise20000 + ((W26_cruise25000 - W26_cruise20000) * x)

            ElseIf GrossWeight > 26 And GrossWeight < 28 Then                           'When gross weight iS ]26-28[
                ABCImin = Interpolate(26, 2, GrossWeight, W26_cruise20000, W26_cruise25000, W28_cruise20000, W28_cruise25000, x)

            ElseIf GrossWeight = 28 Then                                                'When gross weight is 28
                ABCImin = W28_cruise20000 + ((W28_cruise25000 - W28_cruise20000) * x)

            ElseIf GrossWeight > 28 And GrossWeight < 30 Then                           'When gross weight is ]28-30[
                ABCImin = Interpolate(28, 2, GrossWeight, W28_cruise20000, W28_cruise25000, W30_cruise20000, W30_cruise25000, x)

            ElseIf GrossWeight = 30 Then                                                'When gross wieght is 30
                ABCImin = W30_cruise20000 + ((W30_cruise25000 - W30_cruise20000) * x)

            ElseIf GrossWeight > 30 And GrossWeight < 32 Then                           'When gross weight is ]30-32[
                ABCImin = Interpolate(30, 2, GrossWeight, W30_cruise20000, W30_cruise25000, W32_cruise20000, W32_cruise25000, x)

            ElseIf GrossWeight = 32 Then                                                'When gross weight is 32
                ABCImin = W32_cruise20000 + ((W32_cruise25000 - W32_cruise20000) * x)

            ElseIf GrossWeight > 32 And GrossWeight < 34 Then                           'When gross weight is ]32-34
                ABCImin = Interpolate(32, 2, GrossWeight, W32_cruise20000, W32_cruise25000, W34_cruise20000, W34_cruise25000, x)

            ElseIf GrossWeight = 34 Then                                                'When gross weight is 34
                ABCImin = W34_cruise20000 + ((W34_cruise25000 - W34_cruise20000) * x)

            ElseIf GrossWeight > 34 And GrossWeight < 36 Then                           'When gross weight is ]34-36[
                ABCImin = Interpolate(34, 2, GrossWeight, W34_cruise20000, W34_cruise25000, W36_cruise20000, W36_cruise25000, x)

            ElseIf GrossWeight >= 36 Then
                ' Weights of 36 or more at 22000 give 1.0 + (1.3 - 1.0) * 0.4 = 1.12.
                ABCImin = W36_cruise20000 + ((W36_cruise25000 - W36_cruise20000) * x)

            End If

        ElseIf CruiseAlt = 25000 Then
            ' Exact 25000 reads the 25000 column, blending across weight only for odd thousands.
            If GrossWeight = 16 Then
                ABCImin = W16_cruise25000
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                y = (GrossWeight - 16) / (18 - 16)
                ABCImin = W16_cruise25000 - ((W16_cruise25000 - W18_cruise25000) * y)

            ElseIf GrossWeight = 18 Then
                ABCImin = W18_cruise25000
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                y = (GrossWeight - 18) / (20 - 18)
                ' A weight of 19 gives 0.6 - (0.6 - 0.7) * 0.5 = 0.65.
                ABCImin = W18_cruise25000 - ((W18_cruise25000 - W20_cruise25000) * y)

            ElseIf GrossWeight = 20 Then
                ABCImin = W20_cruise25000
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                y = (GrossWeight - 20) / (22 - 20)
                ABCImin = W20_cruise25000 - ((W20_cruise25000 - W22_cruise25000) * y)

            ElseIf GrossWeight = 22 Then
                ABCImin = W22_cruise25000
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                y = (GrossWeight - 22) / (24 - 22)
                ABCImin = W22_cruise25000 - ((W22_cruise25000 - W24_cruise25000) * y)

            ElseIf GrossWeight = 24 Then
                ABCImin = W24_cruise25000
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                y = (GrossWeight - 24) / (26 - 24)
                ABCImin = W24_cruise25000 - ((W24_cruise25000 - W26_cruise25000) * y)

            ElseIf GrossWeight = 26 Then
                ABCImin = W26_cruise25000
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                y = (GrossWeight - 26) / (28 - 26)
                ABCImin = W26_cruise25000 - ((W26_cruise25000 - W28_cruise25000) * y)

            ElseIf GrossWeight = 28 Then
                ABCImin = W28_cruise25000
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                y = (GrossWeight - 28) / (30 - 28)
                ABCImin = W28_cruise25000 - ((W28_cruise25000 - W30_cruise25000) * y)

            ElseIf GrossWeight = 30 Then
                ABCImin = W30_cruise25000
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                y = (GrossWeight - 30) / (32 - 30)
                ABCImin = W30_cruise25000 - ((W30_cruise25000 - W32_cruise25000) * y)

            ElseIf GrossWeight = 32 Then
                ABCImin = W32_cruise25000
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                y = (GrossWeight - 32) / (34 - 32)
                ABCImin = W32_cruise25000 - ((W32_cruise25000 - W34_cruise25000) * y)

            ElseIf GrossWeight = 34 Then
                ABCImin = W34_cruise25000
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                y = (GrossWeight - 34) / (36 - 34)
                ABCImin = W34_cruise25000 - ((W34_cruise25000 - W36_cruise25000) * y)

            ElseIf GrossWeight >= 36 Then
                ' Weights of 36 or more return 1.3 at 25000.
                ABCImin = W36_cruise25000

            End If

        ElseIf CruiseAlt > 25000 And CruiseAlt < 30000 Then

            ' x is the fraction of the way from 25000 to 30000, so 27500 gives 0.5.
            x = (CruiseAlt - 25000) / (30000 - 25000)

            If GrossWeight = 16 Then                                                    'When gross weight is 16
                ABCImin = W16_cruise25000 + ((W16_cruise30000 - W16_cruise25000) * x)

            ElseIf GrossWeight > 16 And GrossWeight < 18 Then                           'When gross weight is ]16-18[
                ABCImin = Interpolate(16, 2, GrossWeight, W16_cruise25000, W16_cruise30000, W18_cruise25000, W18_cruise30000, x)

            ElseIf GrossWeight = 18 Then                                                'When gross weight is 18
                ABCImin = W18_cruise25000 + ((W18_cruise30000 - W18_cruise25000) * x)

            ElseIf GrossWeight > 18 And GrossWeight < 20 Then                           'When gross weight is ]18-20[
                ABCImin = Interpolate(18, 2, GrossWeight, W18_cruise25000, W18_cruise30000, W20_cruise25000, W20_cruise30000, x)

            ElseIf GrossWeight = 20 Then                                                'When gross weight is 20
                ABCImin = W20_cruise25000 + ((W20_cruise30000 - W20_cruise25000) * x)

            ElseIf GrossWeight > 20 And GrossWeight < 22 Then                           'When gross weight is ]20-22[
                ABCImin = Interpolate(20, 2, GrossWeight, W20_cruise25000, W20_cruise30000, W22_cruise25000, W22_cruise30000, x)

            ElseIf GrossWeight = 22 Then                                                'When gross weight is 22 
                ABCImin = W22_cruise25000 + ((W22_cruise30000 - W22_cruise25000) * x)

            ElseIf GrossWeight > 22 And GrossWeight < 24 Then                           'When gross weight is ]22-24[
                ABCImin = Interpolate(22, 2, GrossWeight, W22_cruise25000, W22_cruise30000, W24_cruise25000, W24_cruise30000, x)

            ElseIf GrossWeight = 24 Then                                                'When gross weight is 24
                ABCImin = W24_cruise25000 + ((W24_cruise30000 - W24_cruise25000) * x)

            ElseIf GrossWeight > 24 And GrossWeight < 26 Then                           'When gross weight is ]24-26[
                ABCImin = Interpolate(24, 2, GrossWeight, W24_cruise25000, W24_cruise30000, W26_cruise25000, W26_cruise30000, x)

            ElseIf GrossWeight = 26 Then                                                'When gross weight is 26
                ABCImin = W26_cruise25000 + ((W26_cruise30000 - W26_cruise25000) * x)

            ElseIf GrossWeight > 26 And GrossWeight < 28 Then                           'When gross weight iS ]26-28[
                ABCImin = Interpolate(26, 2, GrossWeight, W26_cruise25000, W26_cruise30000, W28_cruise25000, W28_cruise30000, x)

            ElseIf GrossWeight = 28 Then                                                'When gross weight is 28
                ABCImin = W28_cruise25000 + ((W28_cruise30000 - W28_cruise25000) * x)

            ElseIf GrossWeight > 28 And GrossWeight < 30 Then                           'When gross weight is ]28-30[
                ABCImin = Interpolate(28, 2, GrossWeight, W28_cruise25000, W28_cruise30000, W30_cruise25000, W30_cruise30000, x)

            ElseIf GrossWeight = 30 Then                                                'When gross wieght is 30
                ABCImin = W30_cruise25000 + ((W30_cruise30000 - W30_cruise25000) * x)

            ElseIf GrossWeight > 30 And GrossWeight < 32 Then                           'When gross weight is ]30-32[
                ABCImin = Interpolate(30, 2, GrossWeight, W30_cruise25000, W30_cruise30000, W32_cruise25000, W32_cruise30000, x)

            ElseIf GrossWeight = 32 Then                                                'When gross weight is 32
                ' For weight 32 at 27500: 1.13 + (1.6 - 1.13) * 0.5 = 1.365.
                ABCImin = W32_cruise25000 + ((W32_cruise30000 - W32_cruise25000) * x)

            ElseIf GrossWeight > 32 And GrossWeight < 34 Then                           'When gross weight is ]32-34
                ABCImin = Interpolate(32, 2, GrossWeight, W32_cruise25000, W32_cruise30000, W34_cruise25000, W34_cruise30000, x)

            ElseIf GrossWeight = 34 Then                                                'When gross weight is 34
                ABCImin = W34_cruise25000 + ((W34_cruise30000 - W34_cruise25000) * x)

            ElseIf GrossWeight > 34 And GrossWeight < 36 Then                           'When gross weight is ]34-36[
                ABCImin = Interpolate(34, 2, GrossWeight, W34_cruise25000, W34_cruise30000, W36_cruise25000, W36_cruise30000, x)

            ElseIf GrossWeight >= 36 Then
                ' Weights of 36 or more at 27500 give 1.3 + (1.8 - 1.3) * 0.5 = 1.55.
                ABCImin = W36_cruise25000 + ((W36_cruise30000 - W36_cruise25000) * x)

            End If


        ElseIf CruiseAlt = 30000 Then
            ' Exact 30000 reads the 30000 column, blending across weight only for odd thousands.
            If GrossWeight = 16 Then
                ABCImin = W16_cruise30000
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                y = (GrossWeight - 16) / (18 - 16)
                ABCImin = W16_cruise30000 - ((W16_cruise30000 - W18_cruise30000) * y)

            ElseIf GrossWeight = 18 Then
                ABCImin = W18_cruise30000
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                y = (GrossWeight - 18) / (20 - 18)
                ABCImin = W18_cruise30000 - ((W18_cruise30000 - W20_cruise30000) * y)

            ElseIf GrossWeight = 20 Then
                ABCImin = W20_cruise30000
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                y = (GrossWeight - 20) / (22 - 20)
                ABCImin = W20_cruise30000 - ((W20_cruise30000 - W22_cruise30000) * y)

            ElseIf GrossWeight = 22 Then
                ABCImin = W22_cruise30000
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                y = (GrossWeight - 22) / (24 - 22)
                ABCImin = W22_cruise30000 - ((W22_cruise30000 - W24_cruise30000) * y)

            ElseIf GrossWeight = 24 Then
                ABCImin = W24_cruise30000
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                y = (GrossWeight - 24) / (26 - 24)
                ' A weight of 25 gives 1.13 - (1.13 - 1.25) * 0.5 = 1.19.
                ABCImin = W24_cruise30000 - ((W24_cruise30000 - W26_cruise30000) * y)

            ElseIf GrossWeight = 26 Then
                ABCImin = W26_cruise30000
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                y = (GrossWeight - 26) / (28 - 26)
                ABCImin = W26_cruise30000 - ((W26_cruise30000 - W28_cruise30000) * y)

            ElseIf GrossWeight = 28 Then
                ABCImin = W28_cruise30000
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                y = (GrossWeight - 28) / (30 - 28)
                ABCImin = W28_cruise30000 - ((W28_cruise30000 - W30_cruise30000) * y)

            ElseIf GrossWeight = 30 Then
                ABCImin = W30_cruise30000
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                y = (GrossWeight - 30) / (32 - 30)
                ABCImin = W30_cruise30000 - ((W30_cruise30000 - W32_cruise30000) * y)

            ElseIf GrossWeight = 32 Then
                ABCImin = W32_cruise30000
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                y = (GrossWeight - 32) / (34 - 32)
                ABCImin = W32_cruise30000 - ((W32_cruise30000 - W34_cruise30000) * y)

            ElseIf GrossWeight = 34 Then
                ABCImin = W34_cruise30000
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                y = (GrossWeight - 34) / (36 - 34)
                ABCImin = W34_cruise30000 - ((W34_cruise30000 - W36_cruise30000) * y)

            ElseIf GrossWeight >= 36 Then
                ' Weights of 36 or more return 1.8 at 30000.
                ABCImin = W36_cruise30000

            End If

        ElseIf CruiseAlt > 30000 And CruiseAlt < 35000 Then

            ' x is the fraction of the way from 30000 to 35000. For example, 32000 gives 0.4.
            x = (CruiseAlt - 30000) / (35000 - 30000)

            If GrossWeight = 16 Then                                                    'When gross weight is 16
                ABCImin = W16_cruise30000 + ((W16_cruise35000 - W16_cruise30000) * x)

            ElseIf GrossWeight > 16 And GrossWeight < 18 Then                           'When gross weight is ]16-18[
                ABCImin = Interpolate(16, 2, GrossWeight, W16_cruise30000, W16_cruise35000, W18_cruise30000, W18_cruise35000, x)

            ElseIf GrossWeight = 18 Then                                                'When gross weight is 18
                ABCImin = W18_cruise30000 + ((W18_cruise35000 - W18_cruise30000) * x)

            ElseIf GrossWeight > 18 And GrossWeight < 20 Then                           'When gross weight is ]18-20[
                ABCImin = Interpolate(18, 2, GrossWeight, W18_cruise30000, W18_cruise35000, W20_cruise30000, W20_cruise35000, x)

            ElseIf GrossWeight = 20 Then                                                'When gross weight is 20
                ABCImin = W20_cruise30000 + ((W20_cruise35000 - W20_cruise30000) * x)

            ElseIf GrossWeight > 20 And GrossWeight < 22 Then                           'When gross weight is ]20-22[
                ABCImin = Interpolate(20, 2, GrossWeight, W20_cruise30000, W20_cruise35000, W22_cruise30000, W22_cruise35000, x)

            ElseIf GrossWeight = 22 Then                                                'When gross weight is 22 
                ' For weight 22 at 32000: 1.0 + (1.3 - 1.0) * 0.4 = 1.12.
                ABCImin = W22_cruise30000 + ((W22_cruise35000 - W22_cruise30000) * x)

            ElseIf GrossWeight > 22 And GrossWeight < 24 Then                           'When gross weight is ]22-24[
                ABCImin = Interpolate(22, 2, GrossWeight, W22_cruise30000, W22_cruise35000, W24_cruise30000, W24_cruise35000, x)

            ElseIf GrossWeight = 24 Then                                                'When gross weight is 24
                ABCImin = W24_cruise30000 + ((W24_cruise35000 - W24_cruise30000) * x)

            ElseIf GrossWeight > 24 And GrossWeight < 26 Then                           'When gross weight is ]24-26[
                ABCImin = Interpolate(24, 2, GrossWeight, W24_cruise30000, W24_cruise35000, W26_cruise30000, W26_cruise35000, x)

            ElseIf GrossWeight = 26 Then                                                'When gross weight is 26
                ABCImin = W26_cruise30000 + ((W26_cruise35000 - W26_cruise30000) * x)

            ElseIf GrossWeight > 26 And GrossWeight < 28 Then                           'When gross weight iS ]26-28[
                ABCImin = Interpolate(26, 2, GrossWeight, W26_cruise30000, W26_cruise35000, W28_cruise30000, W28_cruise35000, x)

            ElseIf GrossWeight = 28 Then                                                'When gross weight is 28
                ABCImin = W28_cruise30000 + ((W28_cruise35000 - W28_cruise30000) * x)

            ElseIf GrossWeight > 28 And GrossWeight < 30 Then                           'When gross weight is ]28-30[
                ABCImin = Interpolate(28, 2, GrossWeight, W28_cruise30000, W28_cruise35000, W30_cruise30000, W30_cruise35000, x)

            ElseIf GrossWeight = 30 Then                                                'When gross wieght is 30
                ABCImin = W30_cruise30000 + ((W30_cruise35000 - W30_cruise30000) * x)

            ElseIf GrossWeight > 30 And GrossWeight < 32 Then                           'When gross weight is ]30-32[
                ABCImin = Interpolate(30, 2, GrossWeight, W30_cruise30000, W30_cruise35000, W32_cruise30000, W32_cruise35000, x)

            ElseIf GrossWeight = 32 Then                                                'When gross weight is 32
                ABCImin = W32_cruise30000 + ((W32_cruise35000 - W32_cruise30000) * x)

            ElseIf GrossWeight > 32 And GrossWeight < 34 Then                           'When gross weight is ]32-34
                ABCImin = Interpolate(32, 2, GrossWeight, W32_cruise30000, W32_cruise35000, W34_cruise30000, W34_cruise35000, x)

            ElseIf GrossWeight = 34 Then                                                'When gross weight is 34
                ABCImin = W34_cruise30000 + ((W34_cruise35000 - W34_cruise30000) * x)

            ElseIf GrossWeight > 34 And GrossWeight < 36 Then                           'When gross weight is ]34-36[
                ABCImin = Interpolate(34, 2, GrossWeight, W34_cruise30000, W34_cruise35000, W36_cruise30000, W36_cruise35000, x)

            ElseIf GrossWeight >= 36 Then
                ABCImin = W36_cruise30000 + ((W36_cruise35000 - W36_cruise30000) * x)

            End If

        ElseIf CruiseAlt = 35000 Then
            ' Exact 35000 reads the 35000 column, blending across weight only for odd thousands.
            If GrossWeight = 16 Then
                ABCImin = W16_cruise35000
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                y = (GrossWeight - 16) / (18 - 16)
                ABCImin = W16_cruise35000 - ((W16_cruise35000 - W18_cruise35000) * y)

            ElseIf GrossWeight = 18 Then
                ABCImin = W18_cruise35000
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                y = (GrossWeight - 18) / (20 - 18)
                ABCImin = W18_cruise35000 - ((W18_cruise35000 - W20_cruise35000) * y)

            ElseIf GrossWeight = 20 Then
                ABCImin = W20_cruise35000
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                y = (GrossWeight - 20) / (22 - 20)
                ' A weight of 21 gives 1.22 - (1.22 - 1.3) * 0.5 = 1.26.
                ABCImin = W20_cruise35000 - ((W20_cruise35000 - W22_cruise35000) * y)

            ElseIf GrossWeight = 22 Then
                ABCImin = W22_cruise35000
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                y = (GrossWeight - 22) / (24 - 22)
                ABCImin = W22_cruise35000 - ((W22_cruise35000 - W24_cruise35000) * y)

            ElseIf GrossWeight = 24 Then
                ABCImin = W24_cruise35000
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                y = (GrossWeight - 24) / (26 - 24)
                ABCImin = W24_cruise35000 - ((W24_cruise35000 - W26_cruise35000) * y)

            ElseIf GrossWeight = 26 Then
                ABCImin = W26_cruise35000
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                y = (GrossWeight - 26) / (28 - 26)
                ABCImin = W26_cruise35000 - ((W26_cruise35000 - W28_cruise35000) * y)

            ElseIf GrossWeight = 28 Then
                ABCImin = W28_cruise35000
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                y = (GrossWeight - 28) / (30 - 28)
                ABCImin = W28_cruise35000 - ((W28_cruise35000 - W30_cruise35000) * y)

            ElseIf GrossWeight = 30 Then
                ABCImin = W30_cruise35000
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                y = (GrossWeight - 30) / (32 - 30)
                ABCImin = W30_cruise35000 - ((W30_cruise35000 - W32_cruise35000) * y)

            ElseIf GrossWeight = 32 Then
                ABCImin = W32_cruise35000
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                y = (GrossWeight - 32) / (34 - 32)
                ABCImin = W32_cruise35000 - ((W32_cruise35000 - W34_cruise35000) * y)

            ElseIf GrossWeight = 34 Then
                ABCImin = W34_cruise35000
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                y = (GrossWeight - 34) / (36 - 34)
                ABCImin = W34_cruise35000 - ((W34_cruise35000 - W36_cruise35000) * y)

            ElseIf GrossWeight >= 36 Then
                ABCImin = W36_cruise35000

            End If


        ElseIf CruiseAlt > 35000 And CruiseAlt < 40000 Then

            ' x is the fraction of the way from 35000 to 40000, so 37500 gives 0.5.
            x = (CruiseAlt - 35000) / (40000 - 35000)

            If GrossWeight = 16 Then                                                    'When gross weight is 16
                ABCImin = W16_cruise35000 + ((W16_cruise40000 - W16_cruise35000) * x)

            ElseIf GrossWeight > 16 And GrossWeight < 18 Then                           'When gross weight is ]16-18[
                ABCImin = Interpolate(16, 2, GrossWeight, W16_cruise35000, W16_cruise40000, W18_cruise35000, W18_cruise40000, x)

            ElseIf GrossWeight = 18 Then                                                'When gross weight is 18
                ABCImin = W18_cruise35000 + ((W18_cruise40000 - W18_cruise35000) * x)

            ElseIf GrossWeight > 18 And GrossWeight < 20 Then                           'When gross weight is ]18-20[
                ABCImin = Interpolate(18, 2, GrossWeight, W18_cruise35000, W18_cruise40000, W20_cruise35000, W20_cruise40000, x)

            ElseIf GrossWeight = 20 Then                                                'When gross weight is 20
                ABCImin = W20_cruise35000 + ((W20_cruise40000 - W20_cruise35000) * x)

            ElseIf GrossWeight > 20 And GrossWeight < 22 Then                           'When gross weight is ]20-22[
                ABCImin = Interpolate(20, 2, GrossWeight, W20_cruise35000, W20_cruise40000, W22_cruise35000, W22_cruise40000, x)

            ElseIf GrossWeight = 22 Then                                                'When gross weight is 22 
                ABCImin = W22_cruise35000 + ((W22_cruise40000 - W22_cruise35000) * x)

            ElseIf GrossWeight > 22 And GrossWeight < 24 Then                           'When gross weight is ]22-24[
                ABCImin = Interpolate(22, 2, GrossWeight, W22_cruise35000, W22_cruise40000, W24_cruise35000, W24_cruise40000, x)

            ElseIf GrossWeight = 24 Then                                                'When gross weight is 24
                ABCImin = W24_cruise35000 + ((W24_cruise40000 - W24_cruise35000) * x)

            ElseIf GrossWeight > 24 And GrossWeight < 26 Then                           'When gross weight is ]24-26[
                ABCImin = Interpolate(24, 2, GrossWeight, W24_cruise35000, W24_cruise40000, W26_cruise35000, W26_cruise40000, x)

            ElseIf GrossWeight = 26 Then                                                'When gross weight is 26
                ABCImin = W26_cruise35000 + ((W26_cruise40000 - W26_cruise35000) * x)

            ElseIf GrossWeight > 26 And GrossWeight < 28 Then                           'When gross weight iS ]26-28[
                ABCImin = Interpolate(26, 2, GrossWeight, W26_cruise35000, W26_cruise40000, W28_cruise35000, W28_cruise40000, x)

            ElseIf GrossWeight = 28 Then                                                'When gross weight is 28
                ' For weight 28 at 37500: 1.8 + (2.5 - 1.8) * 0.5 = 2.15.
                ABCImin = W28_cruise35000 + ((W28_cruise40000 - W28_cruise35000) * x)

            ElseIf GrossWeight > 28 And GrossWeight < 30 Then                           'When gross weight is ]28-30[
                ABCImin = Interpolate(28, 2, GrossWeight, W28_cruise35000, W28_cruise40000, W30_cruise35000, W30_cruise40000, x)

            ElseIf GrossWeight = 30 Then                                                'When gross wieght is 30
                ABCImin = W30_cruise35000 + ((W30_cruise40000 - W30_cruise35000) * x)

            ElseIf GrossWeight > 30 And GrossWeight < 32 Then                           'When gross weight is ]30-32[
                ABCImin = Interpolate(30, 2, GrossWeight, W30_cruise35000, W30_cruise40000, W32_cruise35000, W32_cruise40000, x)

            ElseIf GrossWeight = 32 Then                                                'When gross weight is 32
                ABCImin = W32_cruise35000 + ((W32_cruise40000 - W32_cruise35000) * x)

            ElseIf GrossWeight > 32 And GrossWeight < 34 Then                           'When gross weight is ]32-34
                ABCImin = Interpolate(32, 2, GrossWeight, W32_cruise35000, W32_cruise40000, W34_cruise35000, W34_cruise40000, x)

            ElseIf GrossWeight = 34 Then                                                'When gross weight is 34
                ABCImin = W34_cruise35000 + ((W34_cruise40000 - W34_cruise35000) * x)

            ElseIf GrossWeight > 34 And GrossWeight < 36 Then                           'When gross weight is ]34-36[
                ABCImin = Interpolate(34, 2, GrossWeight, W34_cruise35000, W34_cruise40000, W36_cruise35000, W36_cruise40000, x)

            ElseIf GrossWeight >= 36 Then
                ABCImin = W36_cruise35000 + ((W36_cruise40000 - W36_cruise35000) * x)

            End If


        ElseIf CruiseAlt = 40000 Then
            ' Exact 40000 reads the 40000 column, blending across weight only for odd thousands.
            If GrossWeight = 16 Then
                ABCImin = W16_cruise40000
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                y = (GrossWeight - 16) / (18 - 16)
                ABCImin = W16_cruise40000 - ((W16_cruise40000 - W18_cruise40000) * y)

            ElseIf GrossWeight = 18 Then
                ABCImin = W18_cruise40000
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                y = (GrossWeight - 18) / (20 - 18)
                ABCImin = W18_cruise40000 - ((W18_cruise40000 - W20_cruise40000) * y)

            ElseIf GrossWeight = 20 Then
                ABCImin = W20_cruise40000
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                y = (GrossWeight - 20) / (22 - 20)
                ABCImin = W20_cruise40000 - ((W20_cruise40000 - W22_cruise40000) * y)

            ElseIf GrossWeight = 22 Then
                ABCImin = W22_cruise40000
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                y = (GrossWeight - 22) / (24 - 22)
                ABCImin = W22_cruise40000 - ((W22_cruise40000 - W24_cruise40000) * y)

            ElseIf GrossWeight = 24 Then
                ABCImin = W24_cruise40000
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                y = (GrossWeight - 24) / (26 - 24)
                ABCImin = W24_cruise40000 - ((W24_cruise40000 - W26_cruise40000) * y)

            ElseIf GrossWeight = 26 Then
                ABCImin = W26_cruise40000
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                y = (GrossWeight - 26) / (28 - 26)
                ABCImin = W26_cruise40000 - ((W26_cruise40000 - W28_cruise40000) * y)

            ElseIf GrossWeight = 28 Then
                ABCImin = W28_cruise40000
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                y = (GrossWeight - 28) / (30 - 28)
                ABCImin = W28_cruise40000 - ((W28_cruise40000 - W30_cruise40000) * y)

            ElseIf GrossWeight = 30 Then
                ABCImin = W30_cruise40000
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                y = (GrossWeight - 30) / (32 - 30)
                ABCImin = W30_cruise40000 - ((W30_cruise40000 - W32_cruise40000) * y)

            ElseIf GrossWeight = 32 Then
                ABCImin = W32_cruise40000
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                y = (GrossWeight - 32) / (34 - 32)
                ' A weight of 33 gives 3.02 - (3.02 - 3.35) * 0.5 = 3.185.
                ABCImin = W32_cruise40000 - ((W32_cruise40000 - W34_cruise40000) * y)

            ElseIf GrossWeight = 34 Then
                ABCImin = W34_cruise40000
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                y = (GrossWeight - 34) / (36 - 34)
                ABCImin = W34_cruise40000 - ((W34_cruise40000 - W36_cruise40000) * y)

            ElseIf GrossWeight >= 36 Then
                ABCImin = W36_cruise40000

            End If

        ElseIf CruiseAlt > 40000 And CruiseAlt < 45000 Then

            ' x is the fraction of the way from 40000 to 45000, so 42500 gives 0.5.
            x = (CruiseAlt - 40000) / (45000 - 40000)

            If GrossWeight = 16 Then                                                    'When gross weight is 16
                ' For weight 16 at 42500: 1.3 + (1.9 - 1.3) * 0.5 = 1.6.
                ABCImin = W16_cruise40000 + ((W16_cruise45000 - W16_cruise40000) * x)

            ElseIf GrossWeight > 16 And GrossWeight < 18 Then                           'When gross weight is ]16-18[
                ABCImin = Interpolate(16, 2, GrossWeight, W16_cruise40000, W16_cruise45000, W18_cruise40000, W18_cruise45000, x)

            ElseIf GrossWeight = 18 Then                                                'When gross weight is 18
                ABCImin = W18_cruise40000 + ((W18_cruise45000 - W18_cruise40000) * x)

            ElseIf GrossWeight > 18 And GrossWeight < 20 Then                           'When gross weight is ]18-20[
                ABCImin = Interpolate(18, 2, GrossWeight, W18_cruise40000, W18_cruise45000, W20_cruise40000, W20_cruise45000, x)

            ElseIf GrossWeight = 20 Then                                                'When gross weight is 20
                ABCImin = W20_cruise40000 + ((W20_cruise45000 - W20_cruise40000) * x)

            ElseIf GrossWeight > 20 And GrossWeight < 22 Then                           'When gross weight is ]20-22[
                ABCImin = Interpolate(20, 2, GrossWeight, W20_cruise40000, W20_cruise45000, W22_cruise40000, W22_cruise45000, x)

            ElseIf GrossWeight = 22 Then                                                'When gross weight is 22 
                ABCImin = W22_cruise40000 + ((W22_cruise45000 - W22_cruise40000) * x)

            ElseIf GrossWeight > 22 And GrossWeight < 24 Then                           'When gross weight is ]22-24[
                ABCImin = Interpolate(22, 2, GrossWeight, W22_cruise40000, W22_cruise45000, W24_cruise40000, W24_cruise45000, x)

            ElseIf GrossWeight = 24 Then                                                'When gross weight is 24
                ABCImin = W24_cruise40000 + ((W24_cruise45000 - W24_cruise40000) * x)

            ElseIf GrossWeight > 24 And GrossWeight < 26 Then                           'When gross weight is ]24-26[
                ABCImin = Interpolate(24, 2, GrossWeight, W24_cruise40000, W24_cruise45000, W26_cruise40000, W26_cruise45000, x)

            ElseIf GrossWeight = 26 Then                                                'When gross weight is 26
                ABCImin = W26_cruise40000 + ((W26_cruise45000 - W26_cruise40000) * x)

            ElseIf GrossWeight > 26 And GrossWeight < 28 Then                           'When gross weight iS ]26-28[
                ABCImin = Interpolate(26, 2, GrossWeight, W26_cruise40000, W26_cruise45000, W28_cruise40000, W28_cruise45000, x)

            ElseIf GrossWeight = 28 Then                                                'When gross weight is 28
                ABCImin = W28_cruise40000 + ((W28_cruise45000 - W28_cruise40000) * x)

            ElseIf GrossWeight > 28 And GrossWeight < 30 Then                           'When gross weight is ]28-30[
                ABCImin = Interpolate(28, 2, GrossWeight, W28_cruise40000, W28_cruise45000, W30_cruise40000, W30_cruise45000, x)

            ElseIf GrossWeight = 30 Then                                                'When gross wieght is 30
                ABCImin = W30_cruise40000 + ((W30_cruise45000 - W30_cruise40000) * x)

            ElseIf GrossWeight > 30 And GrossWeight < 32 Then                           'When gross weight is ]30-32[
                ABCImin = Interpolate(30, 2, GrossWeight, W30_cruise40000, W30_cruise45000, W32_cruise40000, W32_cruise45000, x)

            ElseIf GrossWeight = 32 Then                                                'When gross weight is 32
                ABCImin = W32_cruise40000 + ((W32_cruise45000 - W32_cruise40000) * x)

            ElseIf GrossWeight > 32 And GrossWeight < 34 Then                           'When gross weight is ]32-34
                ABCImin = Interpolate(32, 2, GrossWeight, W32_cruise40000, W32_cruise45000, W34_cruise40000, W34_cruise45000, x)

            ElseIf GrossWeight = 34 Then                                                'When gross weight is 34
                ABCImin = W34_cruise40000 + ((W34_cruise45000 - W34_cruise40000) * x)

            ElseIf GrossWeight > 34 And GrossWeight < 36 Then                           'When gross weight is ]34-36[
                ABCImin = Interpolate(34, 2, GrossWeight, W34_cruise40000, W34_cruise45000, W36_cruise40000, W36_cruise45000, x)

            ElseIf GrossWeight >= 36 Then
                ' Weights of 36 or more at 42500 give 3.75 + (7.6 - 3.75) * 0.5 = 5.675.
                ABCImin = W36_cruise40000 + ((W36_cruise45000 - W36_cruise40000) * x)

            End If


        ElseIf CruiseAlt = 45000 Then
            ' Exact 45000 reads the 45000 column, blending across weight only for odd thousands.
            If GrossWeight = 16 Then
                ABCImin = W16_cruise45000
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                y = (GrossWeight - 16) / (18 - 16)
                ABCImin = W16_cruise45000 - ((W16_cruise45000 - W18_cruise45000) * y)

            ElseIf GrossWeight = 18 Then
                ABCImin = W18_cruise45000
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                y = (GrossWeight - 18) / (20 - 18)
                ABCImin = W18_cruise45000 - ((W18_cruise45000 - W20_cruise45000) * y)

            ElseIf GrossWeight = 20 Then
                ABCImin = W20_cruise45000
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                y = (GrossWeight - 20) / (22 - 20)
                ABCImin = W20_cruise45000 - ((W20_cruise45000 - W22_cruise45000) * y)

            ElseIf GrossWeight = 22 Then
                ABCImin = W22_cruise45000
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                y = (GrossWeight - 22) / (24 - 22)
                ABCImin = W22_cruise45000 - ((W22_cruise45000 - W24_cruise45000) * y)

            ElseIf GrossWeight = 24 Then
                ABCImin = W24_cruise45000
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                y = (GrossWeight - 24) / (26 - 24)
                ABCImin = W24_cruise45000 - ((W24_cruise45000 - W26_cruise45000) * y)

            ElseIf GrossWeight = 26 Then
                ABCImin = W26_cruise45000
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                y = (GrossWeight - 26) / (28 - 26)
                ABCImin = W26_cruise45000 - ((W26_cruise45000 - W28_cruise45000) * y)

            ElseIf GrossWeight = 28 Then
                ABCImin = W28_cruise45000
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                y = (GrossWeight - 28) / (30 - 28)
                ' A weight of 29 gives 4.1 - (4.1 - 4.75) * 0.5 = 4.425.
                ABCImin = W28_cruise45000 - ((W28_cruise45000 - W30_cruise45000) * y)

            ElseIf GrossWeight = 30 Then
                ABCImin = W30_cruise45000
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                y = (GrossWeight - 30) / (32 - 30)
                ABCImin = W30_cruise45000 - ((W30_cruise45000 - W32_cruise45000) * y)

            ElseIf GrossWeight = 32 Then
                ABCImin = W32_cruise45000
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                y = (GrossWeight - 32) / (34 - 32)
                ABCImin = W32_cruise45000 - ((W32_cruise45000 - W34_cruise45000) * y)

            ElseIf GrossWeight = 34 Then
                ABCImin = W34_cruise45000
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                y = (GrossWeight - 34) / (36 - 34)
                ABCImin = W34_cruise45000 - ((W34_cruise45000 - W36_cruise45000) * y)

            ElseIf GrossWeight >= 36 Then
                ABCImin = W36_cruise45000

            End If


        ElseIf CruiseAlt > 45000 And CruiseAlt < 50000 Then

            ' x is the fraction of the way from 45000 to 50000, and this is the last open band.
            ' For example, 47500 gives 0.5.
            x = (CruiseAlt - 45000) / (50000 - 45000)

            If GrossWeight = 16 Then                                                    'When gross weight is 16
                ABCImin = W16_cruise45000 + ((W16_cruise50000 - W16_cruise45000) * x)

            ElseIf GrossWeight > 16 And GrossWeight < 18 Then                           'When gross weight is ]16-18[
                ABCImin = Interpolate(16, 2, GrossWeight, W16_cruise45000, W16_cruise50000, W18_cruise45000, W18_cruise50000, x)

            ElseIf GrossWeight = 18 Then                                                'When gross weight is 18
                ABCImin = W18_cruise45000 + ((W18_cruise50000 - W18_cruise45000) * x)

            ElseIf GrossWeight > 18 And GrossWeight < 20 Then                           'When gross weight is ]18-20[
                ABCImin = Interpolate(18, 2, GrossWeight, W18_cruise45000, W18_cruise50000, W20_cruise45000, W20_cruise50000, x)

            ElseIf GrossWeight = 20 Then                                                'When gross weight is 20
                ABCImin = W20_cruise45000 + ((W20_cruise50000 - W20_cruise45000) * x)

            ElseIf GrossWeight > 20 And GrossWeight < 22 Then                           'When gross weight is ]20-22[
                ABCImin = Interpolate(20, 2, GrossWeight, W20_cruise45000, W20_cruise50000, W22_cruise45000, W22_cruise50000, x)

            ElseIf GrossWeight = 22 Then                                                'When gross weight is 22 
                ABCImin = W22_cruise45000 + ((W22_cruise50000 - W22_cruise45000) * x)

            ElseIf GrossWeight > 22 And GrossWeight < 24 Then                           'When gross weight is ]22-24[
                ABCImin = Interpolate(22, 2, GrossWeight, W22_cruise45000, W22_cruise50000, W24_cruise45000, W24_cruise50000, x)

            ElseIf GrossWeight = 24 Then                                                'When gross weight is 24
                ABCImin = W24_cruise45000 + ((W24_cruise50000 - W24_cruise45000) * x)

            ElseIf GrossWeight > 24 And GrossWeight < 26 Then                           'When gross weight is ]24-26[
                ABCImin = Interpolate(24, 2, GrossWeight, W24_cruise45000, W24_cruise50000, W26_cruise45000, W26_cruise50000, x)

            ElseIf GrossWeight = 26 Then                                                'When gross weight is 26
                ABCImin = W26_cruise45000 + ((W26_cruise50000 - W26_cruise45000) * x)

            ElseIf GrossWeight > 26 And GrossWeight < 28 Then                           'When gross weight iS ]26-28[
                ABCImin = Interpolate(26, 2, GrossWeight, W26_cruise45000, W26_cruise50000, W28_cruise45000, W28_cruise50000, x)

            ElseIf GrossWeight = 28 Then                                                'When gross weight is 28
                ABCImin = W28_cruise45000 + ((W28_cruise50000 - W28_cruise45000) * x)

            ElseIf GrossWeight > 28 And GrossWeight < 30 Then                           'When gross weight is ]28-30[
                ABCImin = Interpolate(28, 2, GrossWeight, W28_cruise45000, W28_cruise50000, W30_cruise45000, W30_cruise50000, x)

            ElseIf GrossWeight = 30 Then                                                'When gross wieght is 30
                ABCImin = W30_cruise45000 + ((W30_cruise50000 - W30_cruise45000) * x)

            ElseIf GrossWeight > 30 And GrossWeight < 32 Then                           'When gross weight is ]30-32[
                ABCImin = Interpolate(30, 2, GrossWeight, W30_cruise45000, W30_cruise50000, W32_cruise45000, W32_cruise50000, x)

            ElseIf GrossWeight = 32 Then                                                'When gross weight is 32
                ' For weight 32 at 47500: 5.45 + (13.0 - 5.45) * 0.5 = 9.225.
                ABCImin = W32_cruise45000 + ((W32_cruise50000 - W32_cruise45000) * x)

            ElseIf GrossWeight > 32 And GrossWeight < 34 Then                           'When gross weight is ]32-34
                ABCImin = Interpolate(32, 2, GrossWeight, W32_cruise45000, W32_cruise50000, W34_cruise45000, W34_cruise50000, x)

            ElseIf GrossWeight = 34 Then                                                'When gross weight is 34
                ABCImin = W34_cruise45000 + ((W34_cruise50000 - W34_cruise45000) * x)

            ElseIf GrossWeight > 34 And GrossWeight < 36 Then                           'When gross weight is ]34-36[
                ABCImin = Interpolate(34, 2, GrossWeight, W34_cruise45000, W34_cruise50000, W36_cruise45000, W36_cruise50000, x)

            ElseIf GrossWeight >= 36 Then
                ' Weights of 36 or more at 47500 give 7.6 + (13.0 - 7.6) * 0.5 = 10.3.
                ABCImin = W36_cruise45000 + ((W36_cruise50000 - W36_cruise45000) * x)

            End If


        ElseIf CruiseAlt = 50000 Then
            ' Exact 50000 is the highest altitude that reads the table. It uses the 50000 column
            ' alone, with no altitude blending.
            If GrossWeight = 16 Then
                ABCImin = W16_cruise50000
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                y = (GrossWeight - 16) / (18 - 16)
                ABCImin = W16_cruise50000 - ((W16_cruise50000 - W18_cruise50000) * y)

            ElseIf GrossWeight = 18 Then
                ABCImin = W18_cruise50000
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                y = (GrossWeight - 18) / (20 - 18)
                ABCImin = W18_cruise50000 - ((W18_cruise50000 - W20_cruise50000) * y)

            ElseIf GrossWeight = 20 Then
                ABCImin = W20_cruise50000
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                y = (GrossWeight - 20) / (22 - 20)
                ABCImin = W20_cruise50000 - ((W20_cruise50000 - W22_cruise50000) * y)

            ElseIf GrossWeight = 22 Then
                ABCImin = W22_cruise50000
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                y = (GrossWeight - 22) / (24 - 22)
                ABCImin = W22_cruise50000 - ((W22_cruise50000 - W24_cruise50000) * y)

            ElseIf GrossWeight = 24 Then
                ABCImin = W24_cruise50000
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                y = (GrossWeight - 24) / (26 - 24)
                ABCImin = W24_cruise50000 - ((W24_cruise50000 - W26_cruise50000) * y)

            ElseIf GrossWeight = 26 Then
                ABCImin = W26_cruise50000
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                y = (GrossWeight - 26) / (28 - 26)
                ABCImin = W26_cruise50000 - ((W26_cruise50000 - W28_cruise50000) * y)

            ElseIf GrossWeight = 28 Then
                ABCImin = W28_cruise50000
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                y = (GrossWeight - 28) / (30 - 28)
                ABCImin = W28_cruise50000 - ((W28_cruise50000 - W30_cruise50000) * y)

            ElseIf GrossWeight = 30 Then
                ABCImin = W30_cruise50000
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                y = (GrossWeight - 30) / (32 - 30)
                ' A weight of 31 gives 10.5 - (10.5 - 13.0) * 0.5 = 11.75.
                ABCImin = W30_cruise50000 - ((W30_cruise50000 - W32_cruise50000) * y)

            ElseIf GrossWeight = 32 Then
                ABCImin = W32_cruise50000
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                y = (GrossWeight - 32) / (34 - 32)
                ' The 32000 and 34000 rows are equal here, so a weight of 33 gives 13.0 - (13.0 -
                ' 13.0) * 0.5 = 13.0.
                ABCImin = W32_cruise50000 - ((W32_cruise50000 - W34_cruise50000) * y)

            ElseIf GrossWeight = 34 Then
                ABCImin = W34_cruise50000
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                y = (GrossWeight - 34) / (36 - 34)
                ABCImin = W34_cruise50000 - ((W34_cruise50000 - W36_cruise50000) * y)

            ElseIf GrossWeight >= 36 Then
                ' Weights of 36 or more return 13.0 at 50000, the same as weights of 32 and 34.
                ABCImin = W36_cruise50000

            End If
        Else
            ' Reached only for negative altitudes and anything above 50000, since every value from
            ' 0 to 50000 is caught by one of the tests above. For example, 50001 and -500 both
            ' return 0.
            ABCImin = 0.0

        End If

        ' ABCImin has been set by exactly one branch, or it still holds its 0 default when no
        ' weight test matched.
        Return ABCImin

    End Function

End Class
