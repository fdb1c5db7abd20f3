Option Strict Off
Option Explicit On

Partial Public Class clsPW220

    ''' <summary>
    ''' Returns a speed in knots for runway length and acceleration Acc. Lengths below 2000 or above
    ''' 20000 match no branch, so the result is 0.
    ''' </summary>
    Public Function RwyRefusal(ByVal AB As Boolean, ByVal Acc As Double, ByVal RunwayLenght As Integer) As Double

        ' Each of these two-element arrays holds one chart row. Element 0 is the result when Acc
        ' is 0, and element 1 is the result when Acc equals Range, because the blend formula below
        ' returns exactly those values at those two Acc values.
        Dim Acc2000(1) As Double
        Dim Acc3000(1) As Double
        Dim Acc4000(1) As Double
        Dim Acc5000(1) As Double
        Dim Acc6000(1) As Double
        Dim Acc7000(1) As Double
        Dim Acc8000(1) As Double
        Dim Acc9000(1) As Double
        Dim Acc10000(1) As Double
        Dim Acc11000(1) As Double
        Dim Acc12000(1) As Double
        ' Range is the Acc span between the two elements of a row. With Range at 70, Acc above 70
        ' extrapolates past element 1 and negative Acc extrapolates below element 0, since nothing
        ' limits Acc.
        Dim Range As Integer

        ' AB only chooses which set of rows is loaded. Range and all of the lookup code below are
        ' shared by both sets.
        If AB Then
            Range = 70 'knots

            'Afterburner
            Acc2000(0) = 43 : Acc2000(1) = 87
            Acc3000(0) = 48 : Acc3000(1) = 121
            Acc4000(0) = 53 : Acc4000(1) = 152
            Acc5000(0) = 57.5 : Acc5000(1) = 180
            Acc6000(0) = 60 : Acc6000(1) = 200
            Acc7000(0) = 64 : Acc7000(1) = 222.7
            Acc8000(0) = 68 : Acc8000(1) = 242.3
            Acc9000(0) = 79 : Acc9000(1) = 271.5
            Acc10000(0) = 87 : Acc10000(1) = 295.2
            Acc11000(0) = 92 : Acc11000(1) = 328.3
            Acc12000(0) = 102 : Acc12000(1) = 387.8
        Else
            Range = 70 'knots

            'Military
            Acc2000(0) = 38 : Acc2000(1) = 94
            ' The 6000 row is identical in both sets (60 and 200), so AB makes no difference to
            ' the result at exactly 6000.
            Acc3000(0) = 46 : Acc3000(1) = 114
            Acc4000(0) = 52.5 : Acc4000(1) = 152
            Acc5000(0) = 57 : Acc5000(1) = 177.5
            Acc6000(0) = 60 : Acc6000(1) = 200
            Acc7000(0) = 65 : Acc7000(1) = 217.4
            Acc8000(0) = 69 : Acc8000(1) = 238.8
            Acc9000(0) = 77 : Acc9000(1) = 277.2
            Acc10000(0) = 84 : Acc10000(1) = 303.5
            Acc11000(0) = 95 : Acc11000(1) = 324.7
            Acc12000(0) = 106 : Acc12000(1) = 380.2
        End If

        ' Result keeps its default of 0 when no branch below matches. A length equal to a table
        ' length reads one row directly, and a length between two table lengths first blends the
        ' two rows by Factor and then blends by Acc.
        Dim Result As Double

        ' Worked example with afterburner at 2000 and Acc 35: 43 + (87 - 43) / 70 * 35 = 65.
        If RunwayLenght = 2000 Then
            ' At 2000 with afterburner, Acc 0 gives 43 and Acc 70 gives 87, the two stored
            ' elements.
            Result = Acc2000(0) + (Acc2000(1) - Acc2000(0)) / Range * Acc
        ElseIf RunwayLenght > 2000 And RunwayLenght < 3000 Then
            Dim LowSpeed As Double
            Dim HighSpeed As Double
            Dim Factor As Double

            ' VB "/" always divides as Double, so 2500 gives a Factor of 0.5, not 0.
            Factor = (RunwayLenght - 2000) / 1000
            ' LowSpeed blends element 0 of the two neighbouring rows and HighSpeed blends element
            ' 1. The Result line then blends those two by Acc, so the lookup is bilinear over
            ' length and Acc.
            LowSpeed = Acc2000(0) + (Acc3000(0) - Acc2000(0)) * Factor
            HighSpeed = Acc2000(1) + (Acc3000(1) - Acc2000(1)) * Factor
            ' Worked example with afterburner at 2500 and Acc 35: LowSpeed 45.5, HighSpeed 104,
            ' Result 45.5 + 58.5 / 70 * 35 = 74.75.
            Result = LowSpeed + (HighSpeed - LowSpeed) / Range * Acc
        ElseIf RunwayLenght = 3000 Then
            Result = Acc3000(0) + (Acc3000(1) - Acc3000(0)) / Range * Acc
        ElseIf RunwayLenght > 3000 And RunwayLenght < 4000 Then
            Dim LowSpeed As Double
            Dim HighSpeed As Double
            Dim Factor As Double

            ' At 3500 with afterburner, Factor is 0.5, LowSpeed is 48 + 5 * 0.5 = 50.5 and
            ' HighSpeed is 121 + 31 * 0.5 = 136.5.
            Factor = (RunwayLenght - 3000) / 1000
            LowSpeed = Acc3000(0) + (Acc4000(0) - Acc3000(0)) * Factor

            HighSpeed = Acc3000(1) + (Acc4000(1) - Acc3000(1)) * Factor
            Result = LowSpeed + (HighSpeed - LowSpeed) / Range * Acc
        ElseIf RunwayLenght = 4000 Then
            Result = Acc4000(0) + (Acc4000(1) - Acc4000(0)) / Range * Acc
        ElseIf RunwayLenght > 4000 And RunwayLenght < 5000 Then
            Dim LowSpeed As Double
            Dim HighSpeed As Double
            Dim Factor As Double

            Factor = (RunwayLenght - 4000) / 1000
            LowSpeed = Acc4000(0) + (Acc5000(0) - Acc4000(0)) * Factor
            HighSpeed = Acc4000(1) + (Acc5000(1) - Acc4000(1)) * Factor
            Result = LowSpeed + (HighSpeed - LowSpeed) / Range * Acc
        ElseIf RunwayLenght = 5000 Then
            Result = Acc5000(0) + (Acc5000(1) - Acc5000(0)) / Range * Acc
        ElseIf RunwayLenght > 5000 And RunwayLenght < 6000 Then
            Dim LowSpeed As Double
            Dim HighSpeed As Double
            Dim Factor As Double

            Factor = (RunwayLenght - 5000) / 1000
            LowSpeed = Acc5000(0) + (Acc6000(0) - Acc5000(0)) * Factor
            HighSpeed = Acc5000(1) + (Acc6000(1) - Acc5000(1)) * Factor
            Result = LowSpeed + (HighSpeed - LowSpeed) / Range * Acc
        ElseIf RunwayLenght = 6000 Then
            Result = Acc6000(0) + (Acc6000(1) - Acc6000(0)) / Range * Acc
        ElseIf RunwayLenght > 6000 And RunwayLenght < 7000 Then
            Dim LowSpeed As Double
            Dim HighSpeed As Double
            Dim Factor As Double

            Factor = (RunwayLenght - 6000) / 1000
            LowSpeed = Acc6000(0) + (Acc7000(0) - Acc6000(0)) * Factor
            HighSpeed = Acc6000(1) + (Acc7000(1) - Acc6000(1)) * Factor
            Result = LowSpeed + (HighSpeed - LowSpeed) / Range * Acc
        ElseIf RunwayLenght = 7000 Then
            Result = Acc7000(0) + (Acc7000(1) - Acc7000(0)) / Range * Acc
        ElseIf RunwayLenght > 7000 And RunwayLenght < 8000 Then
            Dim LowSpeed As Double
            Dim HighSpeed As Double
            Dim Factor As Double

            Factor = (RunwayLenght - 7000) / 1000
            LowSpeed = Acc7000(0) + (Acc8000(0) - Acc7000(0)) * Factor
            HighSpeed = Acc7000(1) + (Acc8000(1) - Acc7000(1)) * Factor
            Result = LowSpeed + (HighSpeed - LowSpeed) / Range * Acc
        ElseIf RunwayLenght = 8000 Then
            Result = Acc8000(0) + (Acc8000(1) - Acc8000(0)) / Range * Acc
        ElseIf RunwayLenght > 8000 And RunwayLenght < 10000 Then
            ' From here on, row names and lengths differ: Acc9000 serves 10000, Acc10000 serves
            ' 12000, Acc11000 serves 15000 and Acc12000 serves 20000. The divisor is the gap
            ' between the lengths used (2000, 2000, 3000, 5000), which keeps Factor between 0 and
            ' 1.
            Dim LowSpeed As Double
            Dim HighSpeed As Double
            Dim Factor As Double

            ' At 9000, Factor is 0.5 and the afterburner LowSpeed is 68 + 11 * 0.5 = 73.5.
            Factor = (RunwayLenght - 8000) / 2000
            LowSpeed = Acc8000(0) + (Acc9000(0) - Acc8000(0)) * Factor
            HighSpeed = Acc8000(1) + (Acc9000(1) - Acc8000(1)) * Factor
            Result = LowSpeed + (HighSpeed - LowSpeed) / Range * Acc
        ElseIf RunwayLenght = 10000 Then
            ' Length 10000 reads the Acc9000 row, so with afterburner and Acc 0 it returns 79.
            Result = Acc9000(0) + (Acc9000(1) - Acc9000(0)) / Range * Acc
        ElseIf RunwayLenght > 10000 And RunwayLenght < 12000 Then
            Dim LowSpeed As Double
            Dim HighSpeed As Double
            Dim Factor As Double

            Factor = (RunwayLenght - 10000) / 2000
            LowSpeed = Acc9000(0) + (Acc10000(0) - Acc9000(0)) * Factor
            HighSpeed = Acc9000(1) + (Acc10000(1) - Acc9000(1)) * Factor
            Result = LowSpeed + (HighSpeed - LowSpeed) / Range * Acc
        ElseIf RunwayLenght = 12000 Then
            Result = Acc10000(0) + (Acc10000(1) - Acc10000(0)) / Range * Acc
        ElseIf RunwayLenght > 12000 And RunwayLenght < 15000 Then
            Dim LowSpeed As Double
            Dim HighSpeed As Double
            Dim Factor As Double

            ' At 13500, Factor is 1500 / 3000 = 0.5, halfway between the 12000 and 15000 rows.
            Factor = (RunwayLenght - 12000) / 3000
            LowSpeed = Acc10000(0) + (Acc11000(0) - Acc10000(0)) * Factor
            HighSpeed = Acc10000(1) + (Acc11000(1) - Acc10000(1)) * Factor
            Result = LowSpeed + (HighSpeed - LowSpeed) / Range * Acc
        ElseIf RunwayLenght = 15000 Then
            Result = Acc11000(0) + (Acc11000(1) - Acc11000(0)) / Range * Acc
        ElseIf RunwayLenght > 15000 And RunwayLenght < 20000 Then
            Dim LowSpeed As Double
            Dim HighSpeed As Double
            Dim Factor As Double

            ' At 17500, Factor is 0.5 and the afterburner LowSpeed is 92 + 10 * 0.5 = 97.
            Factor = (RunwayLenght - 15000) / 5000
            LowSpeed = Acc11000(0) + (Acc12000(0) - Acc11000(0)) * Factor
            HighSpeed = Acc11000(1) + (Acc12000(1) - Acc11000(1)) * Factor
            Result = LowSpeed + (HighSpeed - LowSpeed) / Range * Acc
        ElseIf RunwayLenght = 20000 Then
            ' With afterburner at 20000, the result passes 200 once Acc exceeds about 24, because
            ' 102 + 285.8 / 70 * 24 is about 200. The cap below then holds it at 200.
            Result = Acc12000(0) + (Acc12000(1) - Acc12000(0)) / Range * Acc
        End If

        ' Every branch, including extrapolated Acc, is capped at 200. There is no lower bound.
        If Result > 200 Then
            ' With afterburner at 8000 and Acc 70, the raw value is 242.3, so 200 is returned.
            Result = 200
        End If

        RwyRefusal = Result

    End Function

    ''' <summary>
    ''' Headwind (positive HWC) raises the speed and tailwind lowers it, by 0.95 per unit either
    ''' way. Both branches equal RefusalSpeed + 0.95 * HWC. For example, 150 gives 159.5 with HWC 10
    ''' and 140.5 with HWC -10.
    ''' </summary>
    Public Function RefusalWindCorrection(ByVal RefusalSpeed As Double, ByVal HWC As Double) As Double

        If HWC > 0 Then
            ' When HWC is 0, or NaN, neither comparison holds and RefusalSpeed passes through
            ' unchanged apart from the cap.
            RefusalSpeed = RefusalSpeed + 0.95 * HWC
        ElseIf HWC < 0 Then
            ' A negative HWC makes -0.95 * HWC positive, so this subtracts. HWC -10 removes 9.5.
            RefusalSpeed = RefusalSpeed - (-0.95 * HWC)
        End If

        ' The cap is applied again because headwind can lift a capped 200 above it.
        If RefusalSpeed > 200 Then
            ' Only the upper limit is applied. A large tailwind can push the result below zero,
            ' for example 10 with HWC -20 gives -9.
            RefusalSpeed = 200
        End If

        RefusalWindCorrection = RefusalSpeed

    End Function

    ''' <summary>
    ''' Blends two pairs by Factor, then moves between the two results by (Value - Reference) /
    ''' Spread. For example, Reference 2000, Spread 1000 and Value 2500 give a Displacement of 0.5.
    ''' A Spread of 0 divides by zero and yields Infinity or NaN.
    ''' </summary>
    Public Function Interpolate(ByVal Reference As Double, ByVal Spread As Double, ByVal Value As Double, ByVal LowValue1 As Double, ByVal HighValue1 As Double, ByVal LowValue2 As Double, ByVal HighValue2 As Double, ByVal Factor As Double) As Double

        Dim LowValue As Double
        Dim HighValue As Double
        Dim Displacement As Double

        ' Factor weights each pair the same way, so LowValue and HighValue lie at the same
        ' fraction along their own pairs. With Factor 0.25, the pair 40 and 80 gives 50.
        LowValue = LowValue1 + (HighValue1 - LowValue1) * Factor
        HighValue = LowValue2 + (HighValue2 - LowValue2) * Factor
        ' Nothing clamps Displacement, so Value outside Reference to Reference + Spread
        ' extrapolates. Reference 2000, Spread 1000 and Value 3500 give 1.5, which lands past
        ' HighValue.
        Displacement = (Value - Reference) / Spread
        ' This equals LowValue + (HighValue - LowValue) * Displacement, so a Displacement of 0
        ' gives LowValue and 1 gives HighValue.
        Interpolate = LowValue - (LowValue - HighValue) * Displacement

    End Function

End Class
