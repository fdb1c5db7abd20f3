' Computes take-off performance figures for the planner from gross weight, pitch, afterburner use,
' runway length and head wind. TakeOffSpeed interpolates a fixed weight-to-speed table and then
' scales the result by a pitch factor, while TakeOffSpeedOld gets a comparable figure from a
' quadratic fit. RotationSpeed takes a take-off speed as input and subtracts a fixed margin.
' RefusalSpeed chains three other members of the class in a set order, so each stage works on the
' previous stage's output.
Partial Public Class clsPW220

#Region "Take-off"
    ''' <summary>
    ''' Returns a speed interpolated linearly within 1000-unit weight bands and then multiplied by a
    ''' pitch factor; Pitch values outside 8 to 13, and pitch 10 itself, leave the speed unscaled.
    ''' </summary>
    Public Function TakeOffSpeed(ByVal GrossWt As Int32, ByVal Pitch As Int32) As Double
        Dim Rtn As Double
        Dim tmp As Double
        Dim x As Double
        'Source: SU-30MKI Flight manual table 3.1-8

        Dim TO1 As Double = 121
        Dim TO2 As Double = 124.5
        Dim TO3 As Double = 128
        Dim TO4 As Double = 131.5
        Dim TO5 As Double = 135
        Dim TO6 As Double = 138.5
        Dim TO7 As Double = 141.5
        Dim TO8 As Double = 145
        Dim TO9 As Double = 148.5
        Dim TO10 As Double = 151.8
        Dim TO11 As Double = 155
        Dim TO12 As Double = 158.3
        Dim TO13 As Double = 161.5
        Dim TO14 As Double = 164.2
        Dim TO15 As Double = 167.5
        Dim TO16 As Double = 170
        Dim TO17 As Double = 173.5
        Dim TO18 As Double = 176
        Dim TO19 As Double = 179
        Dim TO20 As Double = 181.8
        Dim TO21 As Double = 184.5
        Dim TO22 As Double = 187
        Dim TO23 As Double = 189.5
        Dim TO24 As Double = 192.5
        Dim TO25 As Double = 194.5
        Dim TO26 As Double = 197.5
        Dim TO27 As Double = 199.5
        Dim TO28 As Double = 202
        Dim TO29 As Double = 204
        Dim TO30 As Double = 206
        Dim TO31 As Double = 208

        ' Weights at or below 18000 clamp to the first entry, and weights above 48000 clamp to the
        ' last, so the result never leaves the TO1..TO31 range before pitch scaling.
        If GrossWt <= 18000 Then
            Rtn = TO1
        ElseIf GrossWt > 18000 And GrossWt <= 19000 Then
            ' The "/" operator divides as Double, so tmp is the fraction across the band; for
            ' example, 18500 gives tmp = 0.5 and Rtn = 121 + 3.5 × 0.5 = 122.75.
            tmp = (GrossWt - 18000) / 1000
            Rtn = TO1 + (TO2 - TO1) * tmp
        ElseIf GrossWt > 19000 And GrossWt <= 20000 Then
            tmp = (GrossWt - 19000) / 1000
            Rtn = TO2 + (TO3 - TO2) * tmp
        ElseIf GrossWt > 20000 And GrossWt <= 21000 Then
            tmp = (GrossWt - 20000) / 1000
            Rtn = TO3 + (TO4 - TO3) * tmp
        ElseIf GrossWt > 21000 And GrossWt <= 22000 Then
            tmp = (GrossWt - 21000) / 1000
            Rtn = TO4 + (TO5 - TO4) * tmp
        ElseIf GrossWt > 22000 And GrossWt <= 23000 Then
            tmp = (GrossWt - 22000) / 1000
            Rtn = TO5 + (TO6 - TO5) * tmp
        ElseIf GrossWt > 23000 And GrossWt <= 24000 Then
            tmp = (GrossWt - 23000) / 1000
            Rtn = TO6 + (TO7 - TO6) * tmp
        ElseIf GrossWt > 24000 And GrossWt <= 25000 Then
            tmp = (GrossWt - 24000) / 1000
            Rtn = TO7 + (TO8 - TO7) * tmp
        ElseIf GrossWt > 25000 And GrossWt <= 26000 Then
            tmp = (GrossWt - 25000) / 1000
            Rtn = TO8 + (TO9 - TO8) * tmp
        ElseIf GrossWt > 26000 And GrossWt <= 27000 Then
            tmp = (GrossWt - 26000) / 1000
            Rtn = TO9 + (TO10 - TO9) * tmp
        ElseIf GrossWt > 27000 And GrossWt <= 28000 Then
            tmp = (GrossWt - 27000) / 1000
            Rtn = TO10 + (TO11 - TO10) * tmp
        ElseIf GrossWt > 28000 And GrossWt <= 29000 Then
            tmp = (GrossWt - 28000) / 1000
            Rtn = TO11 + (TO12 - TO11) * tmp
        ElseIf GrossWt > 29000 And GrossWt <= 30000 Then
            tmp = (GrossWt - 29000) / 1000
            Rtn = TO12 + (TO13 - TO12) * tmp
        ElseIf GrossWt > 30000 And GrossWt <= 31000 Then
            tmp = (GrossWt - 30000) / 1000
            Rtn = TO13 + (TO14 - TO13) * tmp
        ElseIf GrossWt > 31000 And GrossWt <= 32000 Then
            tmp = (GrossWt - 31000) / 1000
            Rtn = TO14 + (TO15 - TO14) * tmp
        ElseIf GrossWt > 32000 And GrossWt <= 33000 Then
            tmp = (GrossWt - 32000) / 1000
            Rtn = TO15 + (TO16 - TO15) * tmp
        ElseIf GrossWt > 33000 And GrossWt <= 34000 Then
            tmp = (GrossWt - 33000) / 1000
            Rtn = TO16 + (TO17 - TO16) * tmp
        ElseIf GrossWt > 34000 And GrossWt <= 35000 Then
            tmp = (GrossWt - 34000) / 1000
            Rtn = TO17 + (TO18 - TO17) * tmp
        ElseIf GrossWt > 35000 And GrossWt <= 36000 Then
            tmp = (GrossWt - 35000) / 1000
            Rtn = TO18 + (TO19 - TO18) * tmp
        ElseIf GrossWt > 36000 And GrossWt <= 37000 Then
            tmp = (GrossWt - 36000) / 1000
            Rtn = TO19 + (TO20 - TO19) * tmp
        ElseIf GrossWt > 37000 And GrossWt <= 38000 Then
            tmp = (GrossWt - 37000) / 1000
            Rtn = TO20 + (TO21 - TO20) * tmp
        ElseIf GrossWt > 38000 And GrossWt <= 39000 Then
            tmp = (GrossWt - 38000) / 1000
            Rtn = TO21 + (TO22 - TO21) * tmp
        ElseIf GrossWt > 39000 And GrossWt <= 40000 Then
            tmp = (GrossWt - 39000) / 1000
            Rtn = TO22 + (TO23 - TO22) * tmp
        ElseIf GrossWt > 40000 And GrossWt <= 41000 Then
            tmp = (GrossWt - 40000) / 1000
            Rtn = TO23 + (TO24 - TO23) * tmp
        ElseIf GrossWt > 41000 And GrossWt <= 42000 Then
            tmp = (GrossWt - 41000) / 1000
            Rtn = TO24 + (TO25 - TO24) * tmp
        ElseIf GrossWt > 42000 And GrossWt <= 43000 Then
            tmp = (GrossWt - 42000) / 1000
            Rtn = TO25 + (TO26 - TO25) * tmp
        ElseIf GrossWt > 43000 And GrossWt <= 44000 Then
            tmp = (GrossWt - 43000) / 1000
            Rtn = TO26 + (TO27 - TO26) * tmp
        ElseIf GrossWt > 44000 And GrossWt <= 45000 Then
            tmp = (GrossWt - 44000) / 1000
            Rtn = TO27 + (TO28 - TO27) * tmp
        ElseIf GrossWt > 45000 And GrossWt <= 46000 Then
            tmp = (GrossWt - 45000) / 1000
            Rtn = TO28 + (TO29 - TO28) * tmp
        ElseIf GrossWt > 46000 And GrossWt <= 47000 Then
            tmp = (GrossWt - 46000) / 1000
            Rtn = TO29 + (TO30 - TO29) * tmp
        ElseIf GrossWt > 47000 And GrossWt <= 48000 Then
            tmp = (GrossWt - 47000) / 1000
            Rtn = TO30 + (TO31 - TO30) * tmp
        ElseIf GrossWt > 48000 Then
            Rtn = TO31
        End If
        'Correct foor pitch
        If Pitch = 8 Then
            ' Lower pitch raises the speed and higher pitch lowers it; for example, 122.75 at
            ' pitch 8 becomes 122.75 × 1.08 = 132.57, with no rounding applied anywhere in this
            ' method.
            x = 1.08
            Rtn = Rtn * x
        ElseIf Pitch = 9 Then
            x = 1.04
            Rtn = Rtn * x
        ElseIf Pitch = 10 Then

        ElseIf Pitch = 11 Then
            x = 0.98
            Rtn = Rtn * x
        ElseIf Pitch = 12 Then
            x = 0.96
            Rtn = Rtn * x
        ElseIf Pitch = 13 Then
            x = 0.94
            Rtn = Rtn * x
        End If


        Return Rtn
    End Function

    ''' <summary>
    ''' Fits speed as a quadratic in weight per 1000, then adds 3% for each pitch step below 12 (or
    ''' subtracts for each step above it) and rounds to a whole number.
    ''' </summary>
    Public Function TakeOffSpeedOld(ByVal GrossWt As Int32, ByVal Pitch As Int32) As Double
        Dim Rtn As Double

        Rtn = (-0.0422) * (((GrossWt) / 1000) ^ 2) + 5.6514 * (GrossWt / 1000) + 30.927
        ' For example, GrossWt 30000 gives 162.489 from the quadratic; at pitch 10 this becomes
        ' 162.489 × 1.06 ≈ 172.24, which rounds to 172.
        Rtn = Rtn + Rtn * ((12 - Pitch) * 0.03)
        Rtn = Math.Round(Rtn, 0)
        Return Rtn
    End Function

    'Rotation speed
    Public Function RotationSpeed(ByVal TakeoffSpeed As Int32, ByVal MAXAB As Boolean) As Double
        ' With MAXAB set the margin is 15, otherwise 10; for example, 160 gives 145 or 150, and
        ' because the input is an integer the rounding never changes the value.
        If MAXAB = True Then
            Return Math.Round(TakeoffSpeed - 15, 0)
        Else
            Return Math.Round(TakeoffSpeed - 10, 0)
        End If

    End Function


    ''' <summary>
    ''' The refusal speed is built in three steps: an acceleration-based speed from afterburner,
    ''' TOFactor and weight, then limited by runway length, and finally adjusted by head wind.
    ''' </summary>
    Public Function RefusalSpeed(ByVal AB As Boolean, ByVal TOFactor As Double, ByVal GrossWt As Double, ByVal RunwayLenght As Int32, ByVal HWC As Double) As Double
        Dim Rtn As Double
        Dim AccRefusalSpeed As Double
        'Head wind correction handeld in subs
        AccRefusalSpeed = AccRefusal(AB, TOFactor, CInt(GrossWt))
        ' The runway stage needs the acceleration result as its input, so this call must follow
        ' AccRefusal.
        Rtn = RwyRefusal(AB, AccRefusalSpeed, RunwayLenght)
        ' Wind correction is applied last, to the runway-limited value, not to the raw
        ' acceleration figure.
        Rtn = RefusalWindCorrection(Rtn, HWC)
        Return Rtn
    End Function

#End Region

End Class
