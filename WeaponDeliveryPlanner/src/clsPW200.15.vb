' Turns tabulated chart values into a takeoff refusal speed in knots. RefusalSpeed is the entry
' point: it gets an acceleration value from AccRefusal for the afterburner setting, takeoff factor
' and weight. It passes that value with the runway length to RwyRefusal, then shifts the result
' for wind in RefusalWindCorrection. RwyRefusal interpolates between runway-length rows and then
' along acceleration, and both steps cap the speed at 200. Interpolate is a separate two-way blend
' of value pairs that no method here calls.
Partial Public Class clsPW200
    ''' <summary>
    ''' Calculates takeoff runway refusal speed in kt
    ''' </summary>
    ''' <remarks>PW200 7-110 to 7-112, 7-190 to 7-192</remarks>
    Public Function RwyRefusal(ByVal AB As Boolean, ByVal Acc As Double, ByVal RunwayLenght As Integer) As Double
        ' Each letter array is one runway-length row. Index 0 is the speed at zero acceleration
        ' and index 1 is the speed at an acceleration equal to Reference.
        Dim a(1), b(1), c(1), d(1), e(1), f(1), g(1), h(1), i(1), j(1), k(1), Spread, RefusalSpeed, LowValue, HighValue As Double
        Dim Reference As Integer
        'clear acceleration reference speed
        If AB = True Then
            ' Reference is the acceleration the (1) entries belong to. Acc is divided by it, so
            ' Acc equal to Reference returns the (1) value and larger Acc extrapolates beyond the
            ' table.
            Reference = 70
            a(0) = 60
            a(1) = 84
            b(0) = 70
            b(1) = 109.5
            c(0) = 80
            c(1) = 135
            d(0) = 89.5
            d(1) = 159
            e(0) = 95
            e(1) = 184
            f(0) = 103
            f(1) = 205.9
            g(0) = 111
            g(1) = 227.4
            h(0) = 125
            h(1) = 263.2
            i(0) = 134
            i(1) = 302
            j(0) = 146
            j(1) = 368.4
            k(0) = 160
            k(1) = 440
        Else
            Reference = 90
            a(0) = 45
            a(1) = 98
            b(0) = 55
            b(1) = 112.5
            c(0) = 65
            c(1) = 126
            d(0) = 72.5
            d(1) = 148
            e(0) = 80
            e(1) = 169
            f(0) = 83.5
            f(1) = 187
            g(0) = 87
            g(1) = 204.6
            h(0) = 95
            h(1) = 226.3
            i(0) = 102.5
            i(1) = 262
            j(0) = 113
            j(1) = 308.8
            k(0) = 128
            k(1) = 387.2
        End If


        'calculate refusal speed
        If RunwayLenght = 2000 Then
            ' Exact table lengths use their row directly, for example with AB and Acc 35: 60 + (84
            ' - 60) / 70 * 35 = 72.
            RefusalSpeed = a(0) + (a(1) - a(0)) / Reference * Acc
        ElseIf RunwayLenght > 2000 And RunwayLenght < 3000 Then
            ' Spread is the fraction of the way from the lower row to the upper row. For 2500 with
            ' AB it is 0.5, giving LowValue 65 and HighValue 96.75, so Acc 35 yields 65 + 31.75 /
            ' 70 * 35 = 80.875.
            Spread = (RunwayLenght - 2000) / 1000
            LowValue = a(0) + (b(0) - a(0)) * Spread
            HighValue = a(1) + (b(1) - a(1)) * Spread
            RefusalSpeed = LowValue + (HighValue - LowValue) / Reference * Acc
        ElseIf RunwayLenght = 3000 Then
            RefusalSpeed = b(0) + (b(1) - b(0)) / Reference * Acc
        ElseIf RunwayLenght > 3000 And RunwayLenght < 4000 Then
            Spread = (RunwayLenght - 3000) / 1000
            LowValue = b(0) + (c(0) - b(0)) * Spread
            HighValue = b(1) + (c(1) - b(1)) * Spread
            RefusalSpeed = LowValue + (HighValue - LowValue) / Reference * Acc
        ElseIf RunwayLenght = 4000 Then
            RefusalSpeed = c(0) + (c(1) - c(0)) / Reference * Acc
        ElseIf RunwayLenght > 4000 And RunwayLenght < 5000 Then
            Spread = (RunwayLenght - 4000) / 1000
            LowValue = c(0) + (d(0) - c(0)) * Spread
            HighValue = c(1) + (d(1) - c(1)) * Spread
            RefusalSpeed = LowValue + (HighValue - LowValue) / Reference * Acc
        ElseIf RunwayLenght = 5000 Then
            RefusalSpeed = d(0) + (d(1) - d(0)) / Reference * Acc
        ElseIf RunwayLenght > 5000 And RunwayLenght < 6000 Then
            Spread = (RunwayLenght - 5000) / 1000
            LowValue = d(0) + (e(0) - d(0)) * Spread
            HighValue = d(1) + (e(1) - d(1)) * Spread
            RefusalSpeed = LowValue + (HighValue - LowValue) / Reference * Acc
        ElseIf RunwayLenght = 6000 Then
            RefusalSpeed = e(0) + (e(1) - e(0)) / Reference * Acc
        ElseIf RunwayLenght > 6000 And RunwayLenght < 7000 Then
            Spread = (RunwayLenght - 6000) / 1000
            LowValue = e(0) + (f(0) - e(0)) * Spread
            HighValue = e(1) + (f(1) - e(1)) * Spread
            RefusalSpeed = LowValue + (HighValue - LowValue) / Reference * Acc
        ElseIf RunwayLenght = 7000 Then
            RefusalSpeed = f(0) + (f(1) - f(0)) / Reference * Acc
        ElseIf RunwayLenght > 7000 And RunwayLenght < 8000 Then
            Spread = (RunwayLenght - 7000) / 1000
            LowValue = f(0) + (g(0) - f(0)) * Spread
            HighValue = f(1) + (g(1) - f(1)) * Spread
            RefusalSpeed = LowValue + (HighValue - LowValue) / Reference * Acc
        ElseIf RunwayLenght = 8000 Then
            RefusalSpeed = g(0) + (g(1) - g(0)) / Reference * Acc
        ElseIf RunwayLenght > 8000 And RunwayLenght < 10000 Then
            ' Above 8000 the rows are 2000 apart, and later 3000 and 5000 apart. The divisor must
            ' equal the gap between the two bracketing rows so that Spread stays within 0 to 1.
            Spread = (RunwayLenght - 8000) / 2000
            LowValue = g(0) + (h(0) - g(0)) * Spread
            HighValue = g(1) + (h(1) - g(1)) * Spread
            RefusalSpeed = LowValue + (HighValue - LowValue) / Reference * Acc
        ElseIf RunwayLenght = 10000 Then
            RefusalSpeed = h(0) + (h(1) - h(0)) / Reference * Acc
        ElseIf RunwayLenght > 10000 And RunwayLenght < 12000 Then
            Spread = (RunwayLenght - 10000) / 2000
            LowValue = h(0) + (i(0) - h(0)) * Spread
            HighValue = h(1) + (i(1) - h(1)) * Spread
            RefusalSpeed = LowValue + (HighValue - LowValue) / Reference * Acc
        ElseIf RunwayLenght = 12000 Then
            RefusalSpeed = i(0) + (i(1) - i(0)) / Reference * Acc
        ElseIf RunwayLenght > 12000 And RunwayLenght < 15000 Then
            Spread = (RunwayLenght - 12000) / 3000
            LowValue = i(0) + (j(0) - i(0)) * Spread
            HighValue = i(1) + (j(1) - i(1)) * Spread
            RefusalSpeed = LowValue + (HighValue - LowValue) / Reference * Acc
        ElseIf RunwayLenght = 15000 Then
            RefusalSpeed = j(0) + (j(1) - j(0)) / Reference * Acc
        ElseIf RunwayLenght > 15000 And RunwayLenght < 20000 Then
            Spread = (RunwayLenght - 15000) / 5000
            LowValue = j(0) + (k(0) - j(0)) * Spread
            HighValue = j(1) + (k(1) - j(1)) * Spread
            RefusalSpeed = LowValue + (HighValue - LowValue) / Reference * Acc
        ElseIf RunwayLenght = 20000 Then
            RefusalSpeed = k(0) + (k(1) - k(0)) / Reference * Acc
        End If

        ' A length below 2000 or above 20000 matches no branch, so RefusalSpeed keeps its default
        ' and 0 is returned. Otherwise the result is limited to 200.
        If RefusalSpeed > 200 Then RefusalSpeed = 200
        Return RefusalSpeed

    End Function

    ''' <summary>
    ''' Corrects the refusal speed elementar calculated in RwyRefusal() with wind.
    ''' </summary>
    ''' <remarks>PW200 7-110</remarks>
    Public Function RefusalWindCorrection(ByVal RefusalSpeed As Double, ByVal HWC As Double) As Double

        ' Zero wind leaves the speed unchanged.
        If HWC > 0 Then
            RefusalSpeed += (95 / 100) * HWC
        ElseIf HWC < 0 Then
            ' For negative HWC the product is positive, so both branches amount to adding 0.95
            ' times HWC. For example, HWC -10 lowers the speed by 9.5.
            RefusalSpeed -= ((-95 / 100) * HWC)
        End If

        ' Repeated because a headwind can lift a value that was already capped back above 200.
        If RefusalSpeed > 200 Then RefusalSpeed = 200

        Return RefusalSpeed

    End Function

    ''' <summary>
    ''' Calculates the runway refusal speed dependend on gross weight, runway lenght and wind.
    ''' </summary>
    ''' <remarks>PW200 7-110 -7-112</remarks>
    Public Function RefusalSpeed(ByVal AB As Boolean, ByVal TOFactor As Double, ByVal GrossWt As Double, ByVal RunwayLenght As Integer, ByVal HWC As Double) As Double
        Dim RefusalDistance, CAS As Double
        ' CInt rounds the weight to the nearest integer, with halves going to the even number,
        ' before the lookup. The value stored in CAS is used as the acceleration input of
        ' RwyRefusal.
        CAS = AccRefusal(AB, TOFactor, CInt(GrossWt))

        RefusalDistance = RwyRefusal(AB, CAS, RunwayLenght)

        ' Despite its name, RefusalDistance holds a speed in knots throughout this method.
        RefusalDistance = RefusalWindCorrection(RefusalDistance, HWC)


        Return RefusalDistance
    End Function

    ''' <summary>
    ''' Custom prerformance data interpolation
    ''' </summary>
    Function Interpolate(ByVal Reference As Double, ByVal Spread As Double, ByVal Value As Double, ByVal LowValue1 As Double, ByVal HighValue1 As Double, ByVal LowValue2 As Double, ByVal HighValue2 As Double, ByVal Factor As Double) As Double
        Dim Val1, Val2, Val1Val2, ValRef As Double

        ' Factor blends each low/high pair: 0 gives the low value and 1 gives the high value.
        Val1 = LowValue1 + ((HighValue1 - LowValue1) * Factor)
        Val2 = LowValue2 + ((HighValue2 - LowValue2) * Factor)
        ' ValRef measures how far Value lies from Reference, in units of Spread.
        ValRef = (Value - Reference) / Spread
        Val1Val2 = Val1 - Val2
        ' The result moves linearly from Val1 at Value = Reference to Val2 at Value = Reference +
        ' Spread. For example, Val1 10, Val2 20, Reference 0, Spread 100 and Value 50 give 10 -
        ' (-10 * 0.5) = 15.
        Interpolate = Val1 - (Val1Val2 * ValRef)

    End Function

End Class
