' Estimates takeoff and rotation speeds from an aircraft gross weight, a pitch setting and an
' afterburner flag. TakeOffSpeed looks up a speed by linear interpolation in a fixed table of
' weights from 18000 to 48000, in steps of 1000. It clamps weights outside that span to the end
' values, then scales the result by a factor chosen from the pitch. TakeOffSpeedOld computes a
' speed from a straight-line formula instead, with its own pitch adjustment of three percent per
' step. RotationSpeed works from a takeoff speed supplied by the caller and subtracts a fixed
' margin. The methods share no state and can be called in any order.
Partial Public Class clsPW200

#Region "Takeoff Speed"
    ''' <summary>
    ''' Returns the speed unrounded. Any Integer weight and pitch is accepted without error, because
    ''' every weight falls into exactly one branch below and an unmatched pitch leaves the speed
    ''' unchanged.
    ''' </summary>
    Function TakeOffSpeed(ByVal GrossWt As Integer, ByVal Pitch As Integer) As Double
        ' ########################################################################################################
        ' For these calcs interpolate between figures in table
        ' ########################################################################################################
        Dim TOS As Double
        Dim Calc As Double, Interpolate As Double
        ' Table of speeds at each 1000 weight step. The values rise with weight, so the
        ' interpolated result rises with GrossWt across the whole span. Changing one value
        ' reshapes the two segments that meet at it.
        Dim WT18000 As Double = 121.0
        Dim WT19000 As Double = 124.5
        Dim WT20000 As Double = 128.0
        Dim WT21000 As Double = 131.5
        Dim WT22000 As Double = 135.0
        Dim WT23000 As Double = 138.5
        Dim WT24000 As Double = 141.5
        Dim WT25000 As Double = 145.0
        Dim WT26000 As Double = 148.5
        Dim WT27000 As Double = 151.8
        Dim WT28000 As Double = 155.0
        Dim WT29000 As Double = 158.3
        Dim WT30000 As Double = 161.5
        Dim WT31000 As Double = 164.2
        Dim WT32000 As Double = 167.5
        Dim WT33000 As Double = 170.0
        Dim WT34000 As Double = 173.5
        Dim WT35000 As Double = 176.0
        Dim WT36000 As Double = 179.0
        Dim WT37000 As Double = 181.8
        Dim WT38000 As Double = 184.5
        Dim WT39000 As Double = 187.0
        Dim WT40000 As Double = 189.5
        Dim WT41000 As Double = 192.5
        Dim WT42000 As Double = 194.5
        Dim WT43000 As Double = 197.5
        Dim WT44000 As Double = 199.5
        Dim WT45000 As Double = 202.0
        Dim WT46000 As Double = 204.0
        Dim WT47000 As Double = 206.0
        Dim WT48000 As Double = 208.0

        ' <=18000
        If GrossWt <= 18000 Then
            TOS = WT18000
            ' between 18000 and 19000
        ElseIf GrossWt > 18000 And GrossWt <= 19000 Then
            ' Each branch finds how far GrossWt lies through its 1000-wide segment and adds that
            ' share of the segment's speed rise to the lower table value. The / operator yields a
            ' Double, so the fraction is kept: for 18500, Interpolate = 500 / 1000 = 0.5, Calc =
            ' 3.5 * 0.5 = 1.75, and TOS = 122.75. A boundary weight such as 19000 matches the
            ' upper end of its branch and gives exactly the table value, 124.5.
            Interpolate = (GrossWt - 18000) / (19000 - 18000)
            Calc = (WT19000 - WT18000) * Interpolate
            TOS = WT18000 + Calc
            ' between 19000 and 20000
        ElseIf GrossWt > 19000 And GrossWt <= 20000 Then
            Interpolate = (GrossWt - 19000) / (20000 - 19000)
            Calc = (WT20000 - WT19000) * Interpolate
            TOS = WT19000 + Calc
            ' between 20000 and 21000
        ElseIf GrossWt > 20000 And GrossWt <= 21000 Then
            Interpolate = (GrossWt - 20000) / (21000 - 20000)
            Calc = (WT21000 - WT20000) * Interpolate
            TOS = WT20000 + Calc
            ' between 21000 and 22000
        ElseIf GrossWt > 21000 And GrossWt <= 22000 Then
            Interpolate = (GrossWt - 21000) / (22000 - 21000)
            Calc = (WT22000 - WT21000) * Interpolate
            TOS = WT21000 + Calc
            ' between 22000 and 23000
        ElseIf GrossWt > 22000 And GrossWt <= 23000 Then
            Interpolate = (GrossWt - 22000) / (23000 - 22000)
            Calc = (WT23000 - WT22000) * Interpolate
            TOS = WT22000 + Calc
            ' between 23000 and 24000
        ElseIf GrossWt > 23000 And GrossWt <= 24000 Then
            Interpolate = (GrossWt - 23000) / (24000 - 23000)
            Calc = (WT24000 - WT23000) * Interpolate
            TOS = WT23000 + Calc
            ' between 24000 and 25000
        ElseIf GrossWt > 24000 And GrossWt <= 25000 Then
            Interpolate = (GrossWt - 24000) / (25000 - 24000)
            Calc = (WT25000 - WT24000) * Interpolate
            TOS = WT24000 + Calc
            ' between 25000 and 26000
        ElseIf GrossWt > 25000 And GrossWt <= 26000 Then
            Interpolate = (GrossWt - 25000) / (26000 - 25000)
            Calc = (WT26000 - WT25000) * Interpolate
            TOS = WT25000 + Calc
            ' between 26000 and 27000
        ElseIf GrossWt > 26000 And GrossWt <= 27000 Then
            Interpolate = (GrossWt - 26000) / (27000 - 26000)
            Calc = (WT27000 - WT26000) * Interpolate
            TOS = WT26000 + Calc
            ' between 27000 and 28000
        ElseIf GrossWt > 27000 And GrossWt <= 28000 Then
            Interpolate = (GrossWt - 27000) / (28000 - 27000)
            Calc = (WT28000 - WT27000) * Interpolate
            TOS = WT27000 + Calc
            ' between 28000 and 29000
        ElseIf GrossWt > 28000 And GrossWt <= 29000 Then
            Interpolate = (GrossWt - 28000) / (29000 - 28000)
            Calc = (WT29000 - WT28000) * Interpolate
            TOS = WT28000 + Calc
            ' between 29000 and 30000
        ElseIf GrossWt > 29000 And GrossWt <= 30000 Then
            Interpolate = (GrossWt - 29000) / (30000 - 29000)
            Calc = (WT30000 - WT29000) * Interpolate
            TOS = WT29000 + Calc
            ' between 30000 and 31000
        ElseIf GrossWt > 30000 And GrossWt <= 31000 Then
            Interpolate = (GrossWt - 30000) / (31000 - 30000)
            Calc = (WT31000 - WT30000) * Interpolate
            TOS = WT30000 + Calc
            ' between 31000 and 32000
        ElseIf GrossWt > 31000 And GrossWt <= 32000 Then
            Interpolate = (GrossWt - 31000) / (32000 - 31000)
            Calc = (WT32000 - WT31000) * Interpolate
            TOS = WT31000 + Calc
            ' between 32000 and 33000
        ElseIf GrossWt > 32000 And GrossWt <= 33000 Then
            Interpolate = (GrossWt - 32000) / (33000 - 32000)
            Calc = (WT33000 - WT32000) * Interpolate
            TOS = WT32000 + Calc
            ' between 33000 and 34000
        ElseIf GrossWt > 33000 And GrossWt <= 34000 Then
            Interpolate = (GrossWt - 33000) / (34000 - 33000)
            Calc = (WT34000 - WT33000) * Interpolate
            TOS = WT33000 + Calc
            ' between 34000 and 35000
        ElseIf GrossWt > 34000 And GrossWt <= 35000 Then
            Interpolate = (GrossWt - 34000) / (35000 - 34000)
            Calc = (WT35000 - WT34000) * Interpolate
            TOS = WT34000 + Calc
            ' between 35000 and 36000
        ElseIf GrossWt > 35000 And GrossWt <= 36000 Then
            Interpolate = (GrossWt - 35000) / (36000 - 35000)
            Calc = (WT36000 - WT35000) * Interpolate
            TOS = WT35000 + Calc
            ' between 36000 and 37000
        ElseIf GrossWt > 36000 And GrossWt <= 37000 Then
            Interpolate = (GrossWt - 36000) / (37000 - 36000)
            Calc = (WT37000 - WT36000) * Interpolate
            TOS = WT36000 + Calc
            ' between 37000 and 38000
        ElseIf GrossWt > 37000 And GrossWt <= 38000 Then
            Interpolate = (GrossWt - 37000) / (38000 - 37000)
            Calc = (WT38000 - WT37000) * Interpolate
            TOS = WT37000 + Calc
            ' between 38000 and 39000
        ElseIf GrossWt > 38000 And GrossWt <= 39000 Then
            Interpolate = (GrossWt - 38000) / (39000 - 38000)
            Calc = (WT39000 - WT38000) * Interpolate
            TOS = WT38000 + Calc
            ' between 39000 and 40000
        ElseIf GrossWt > 39000 And GrossWt <= 40000 Then
            Interpolate = (GrossWt - 39000) / (40000 - 39000)
            Calc = (WT40000 - WT39000) * Interpolate
            TOS = WT39000 + Calc
            ' between 40000 and 41000
        ElseIf GrossWt > 40000 And GrossWt <= 41000 Then
            Interpolate = (GrossWt - 40000) / (41000 - 40000)
            Calc = (WT41000 - WT40000) * Interpolate
            TOS = WT40000 + Calc
            ' between 41000 and 42000
        ElseIf GrossWt > 41000 And GrossWt <= 42000 Then
            Interpolate = (GrossWt - 41000) / (42000 - 41000)
            Calc = (WT42000 - WT41000) * Interpolate
            TOS = WT41000 + Calc
            ' between 42000 and 43000
        ElseIf GrossWt > 42000 And GrossWt <= 43000 Then
            Interpolate = (GrossWt - 42000) / (43000 - 42000)
            Calc = (WT43000 - WT42000) * Interpolate
            TOS = WT42000 + Calc
            ' between 43000 and 44000
        ElseIf GrossWt > 43000 And GrossWt <= 44000 Then
            Interpolate = (GrossWt - 43000) / (44000 - 43000)
            Calc = (WT44000 - WT43000) * Interpolate
            TOS = WT43000 + Calc
            ' between 44000 and 45000
        ElseIf GrossWt > 44000 And GrossWt <= 45000 Then
            Interpolate = (GrossWt - 44000) / (45000 - 44000)
            Calc = (WT45000 - WT44000) * Interpolate
            TOS = WT44000 + Calc
            ' between 45000 and 46000
        ElseIf GrossWt > 45000 And GrossWt <= 46000 Then
            Interpolate = (GrossWt - 45000) / (46000 - 45000)
            Calc = (WT46000 - WT45000) * Interpolate
            TOS = WT45000 + Calc
            ' between 46000 and 47000
        ElseIf GrossWt > 46000 And GrossWt <= 47000 Then
            Interpolate = (GrossWt - 46000) / (47000 - 46000)
            Calc = (WT47000 - WT46000) * Interpolate
            TOS = WT46000 + Calc
            ' between 47000 and 48000
        ElseIf GrossWt > 47000 And GrossWt <= 48000 Then
            Interpolate = (GrossWt - 47000) / (48000 - 47000)
            Calc = (WT48000 - WT47000) * Interpolate
            TOS = WT47000 + Calc
            ' >48000
        ElseIf GrossWt > 48000 Then
            TOS = WT48000
        End If
        ' Scales the table speed by pitch: 8 raises it by 8%, 9 raises it by 4%, and 10 leaves it
        ' unchanged through its empty branch. Pitches 11, 12 and 13 lower it by 2%, 4% and 6%. Any
        ' other pitch falls through and the unscaled table speed is returned. For 18500 at pitch
        ' 12 the result is 122.75 * 0.96 = 117.84.
        If Pitch = 8 Then
            TOS *= 1.08
        ElseIf Pitch = 9 Then
            TOS *= 1.04
        ElseIf Pitch = 10 Then
        ElseIf Pitch = 11 Then
            TOS *= 0.98
        ElseIf Pitch = 12 Then
            TOS *= 0.96
        ElseIf Pitch = 13 Then
            TOS *= 0.94
        End If

        Return TOS
    End Function
    ''' <summary>
    ''' Gives an estimate from a linear formula in weight instead of the table, rounded to whole
    ''' units. Pitch 12 is the unadjusted case here, whereas TakeOffSpeed leaves pitch 10
    ''' unadjusted, so the two methods give different results for the same inputs.
    ''' </summary>
    Function TakeOffSpeedOld(ByVal GrossWt As Integer, ByVal Pitch As Integer) As Double
        Dim TOS As Double
        ' Uses a slope of 3.1875 per 1000 of weight plus 64.25, rounded by Math.Round's default
        ' rule, which sends an exact .5 to the even neighbour. For 30000 this gives 95.625 + 64.25
        ' = 159.875, which rounds to 160. There is no clamping, so the formula extends beyond the
        ' table's weight range.
        TOS = Math.Round(((3.1875 * GrossWt) / 1000) + 64.25, 0)
        ' Adds 3% of the speed for each pitch step below 12 and removes 3% for each step above,
        ' then rounds again. At pitch 10 the factor is 0.06, so 160 + 9.6 = 169.6 becomes 170.
        ' Nothing bounds the pitch, so a large pitch such as 46 gives a factor of -1.02 and a
        ' negative speed.
        TOS = Math.Round(TOS + (TOS * ((12 - Pitch) * 0.03)), 0)
        Return TOS
    End Function
    ''' <summary>
    ''' Rotation speed is the takeoff speed less 15 when MAXAB is True and less 10 otherwise, so 170
    ''' gives 155 or 160. Because the parameter is an Integer the difference is already whole, and
    ''' the rounding leaves it as it is.
    ''' </summary>
    Function RotationSpeed(ByVal TakeoffSpeed As Integer, ByVal MAXAB As Boolean) As Double
        Dim Res As Double
        If MAXAB = True Then
            Res = Math.Round(TakeoffSpeed - 15, 0)
        Else
            Res = Math.Round(TakeoffSpeed - 10, 0)
        End If
        Return Res
    End Function
#End Region
End Class
