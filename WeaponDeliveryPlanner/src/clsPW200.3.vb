' Looks up performance figures from fixed tables keyed on drag index and, for the ceiling, on
' gross weight. CruiseCeiling builds five seven-entry arrays on each call and rounds the weight to
' whole thousands. It then interpolates linearly along weight and, for drag indexes between array
' lines, across drag index, returning an Integer or 0 when the inputs fall off the grid. The two
' climb schedule functions map an Integer drag index onto fixed bands and return a preset
' slash-separated string. None of the three reads fields or shares state, so they can be called
' independently and in any order.
Partial Public Class clsPW200


    ''' <summary>
    ''' Returns a ceiling by bilinear interpolation over a grid whose weight axis (after dividing by
    ''' 1000) runs 16 to 40 in steps of 4 and whose drag axis runs 0 to 400 in steps of 100. A drag
    ''' index on a grid line reads one array. A drag index between lines blends the two neighbouring
    ''' arrays before interpolating by weight. Weights over 40000 short-circuit to 22000. A rounded
    ''' weight under 16, or a drag index below 0 or above 400, matches no branch and returns 0.
    ''' </summary>
    Public Function CruiseCeiling(ByVal GrossWeight As Integer, ByVal DragIndex As Double) As Integer
        'From Table in Tactics Manual
        Dim tempdata, tempdata2, tempdata3, multi As Double
        ' Each array is one drag-index line of the grid, and indexes 0 to 6 match rounded weights
        ' 16, 20, 24, 28, 32, 36 and 40. FL400 serves drag index 0, FL350 serves 100, FL300 serves
        ' 200, FL250 serves 300 and FL200 serves 400.
        Dim FL400 As Integer()
        Dim FL350 As Integer()
        Dim FL300 As Integer()
        Dim FL250 As Integer()
        Dim FL200 As Integer()

        ' Default result: any input that matches none of the weight or drag branches below leaves
        ' this 0 as the value handed back to the caller.
        CruiseCeiling = 0
        ' Above 40000 the grid is never consulted. The 22000 equals FL200(6), the heaviest,
        ' highest-drag entry. It comes back through the function-name variable at End Function,
        ' because the explicit Return sits only inside the Else.
        If GrossWeight > 40000 Then
            CruiseCeiling = 22000
        Else

            ' ReDim with bound 6 gives seven elements, indexes 0 to 6, one per weight step; the
            ' arrays are rebuilt on every call and kept nowhere.
            ReDim FL400(6)
            ReDim FL350(6)
            ReDim FL300(6)
            ReDim FL250(6)
            ReDim FL200(6)

            ' Within each array the values fall as weight rises, and at any one index they fall
            ' from FL400 through FL200. Every interpolated result therefore lies between the
            ' entries that bracket it.
            FL400(0) = 54000
            FL400(1) = 49900
            FL400(2) = 46400
            FL400(3) = 43500
            FL400(4) = 40900
            FL400(5) = 38200
            FL400(6) = 36000

            ' FL350 and the arrays after it use the same index-to-weight layout as FL400.
            FL350(0) = 51000
            FL350(1) = 46300
            FL350(2) = 42700
            FL350(3) = 39600
            FL350(4) = 36900
            FL350(5) = 34200
            FL350(6) = 32300

            FL300(0) = 47000
            FL300(1) = 42300
            FL300(2) = 38400
            FL300(3) = 35100
            FL300(4) = 32100
            FL300(5) = 29200
            FL300(6) = 27000

            FL250(0) = 44000
            FL250(1) = 38900
            FL250(2) = 35000
            FL250(3) = 31900
            FL250(4) = 29000
            FL250(5) = 26400
            FL250(6) = 24000

            ' FL200 closes the grid at drag index 400; a larger drag index has no further array to
            ' blend toward.
            FL200(0) = 41000
            FL200(1) = 36100
            FL200(2) = 32400
            FL200(3) = 29300
            FL200(4) = 26500
            FL200(5) = 23800
            FL200(6) = 22000

            ' CInt rounds to the nearest whole thousand and sends exact halves to even, so 15500
            ' becomes 16 and enters the grid, 16500 becomes 16, 17500 becomes 18, and 15499
            ' becomes 15 and gets 0. GrossWeight is an Integer afterwards, so the between-point
            ' branches only see values like 17, 18 and 19, and the weight fraction is always 0.25,
            ' 0.5 or 0.75.
            GrossWeight = CInt(GrossWeight / 1000)

            ' Drag index 0 lies on the FL400 line, so only weight interpolation is needed. The
            ' same nine-case weight ladder repeats in every drag branch below, each time with a
            ' different array or blended pair.
            If DragIndex = 0 Then
                ' Exact weight grid points return the stored entry unchanged, and weights between
                ' points interpolate from index k toward index k+1.
                If GrossWeight = 16 Then
                    CruiseCeiling = FL400(0)
                ElseIf GrossWeight > 16 And GrossWeight < 20 Then
                    ' This is the fraction of the way from 16 to 20; for example, 18 gives 0.5.
                    tempdata = ((GrossWeight - 16) / 4)
                    ' Interpolates downward from the lighter entry: for weight 18, 54000 - (54000
                    ' - 49900) * 0.5 = 51950. CInt rounds any fractional result to the nearest
                    ' integer, with halves going to even.
                    CruiseCeiling = CInt(FL400(0) - ((FL400(0) - FL400(1)) * tempdata))
                ElseIf GrossWeight = 20 Then
                    CruiseCeiling = FL400(1)
                ElseIf GrossWeight > 20 And GrossWeight < 24 Then
                    tempdata = ((GrossWeight - 20) / 4)
                    CruiseCeiling = CInt(FL400(1) - ((FL400(1) - FL400(2)) * tempdata))
                ElseIf GrossWeight = 24 Then
                    CruiseCeiling = FL400(2)
                ElseIf GrossWeight > 24 And GrossWeight < 28 Then
                    tempdata = ((GrossWeight - 24) / 4)
                    CruiseCeiling = CInt(FL400(2) - ((FL400(2) - FL400(3)) * tempdata))
                ElseIf GrossWeight = 28 Then
                    CruiseCeiling = FL400(3)
                ElseIf GrossWeight > 28 And GrossWeight < 32 Then
                    tempdata = ((GrossWeight - 28) / 4)
                    CruiseCeiling = CInt(FL400(3) - ((FL400(3) - FL400(4)) * tempdata))
                ElseIf GrossWeight = 32 Then
                    CruiseCeiling = FL400(4)
                ElseIf GrossWeight > 32 And GrossWeight < 36 Then
                    tempdata = ((GrossWeight - 32) / 4)
                    CruiseCeiling = CInt(FL400(4) - ((FL400(4) - FL400(5)) * tempdata))
                ElseIf GrossWeight = 36 Then
                    CruiseCeiling = FL400(5)
                ElseIf GrossWeight > 36 And GrossWeight < 40 Then
                    tempdata = ((GrossWeight - 36) / 4)
                    CruiseCeiling = CInt(FL400(5) - ((FL400(5) - FL400(6)) * tempdata))
                ElseIf GrossWeight = 40 Then
                    ' Rounded weight 40 covers inputs from 39500 up to 40000, since 39.5 rounds to
                    ' the even 40; heavier inputs were already caught by the 40000 check.
                    CruiseCeiling = FL400(6)
                End If
            ElseIf DragIndex > 0 And DragIndex < 100 Then
                ' This is the fraction of the way from drag index 0 to 100. DragIndex is a Double,
                ' so 37.5 gives 0.375. The subtracted 0 matches the lower band edge used in the
                ' later bands (100, 200, 300).
                multi = ((DragIndex - 0) / 100)
                If GrossWeight = 16 Then
                    ' On a weight grid point only drag interpolation is needed. At weight 16 and
                    ' drag 50 the result is 54000 - (54000 - 51000) * 0.5 = 52500.
                    CruiseCeiling = CInt(FL400(0) - ((FL400(0) - FL350(0)) * multi))
                ElseIf GrossWeight > 16 And GrossWeight < 20 Then
                    ' Bilinear case: first blend across drag at the lower weight point (tempdata3)
                    ' and at the upper one (tempdata2). Both stay Doubles, so no rounding happens
                    ' before the final CInt.
                    tempdata3 = FL400(0) - (((FL400(0) - FL350(0))) * multi)
                    tempdata2 = FL400(1) - (((FL400(1) - FL350(1))) * multi)
                    tempdata = ((GrossWeight - 16) / 4)
                    ' Then interpolate by weight between the two blended values. At drag 50 and
                    ' weight 18, tempdata3 = 52500 and tempdata2 = 49900 - 3600 * 0.5 = 48100,
                    ' giving 52500 - 4400 * 0.5 = 50300.
                    CruiseCeiling = CInt(tempdata3 - ((tempdata3 - tempdata2) * tempdata))
                ElseIf GrossWeight = 20 Then
                    CruiseCeiling = CInt(FL400(1) - ((FL400(1) - FL350(1)) * multi))
                ElseIf GrossWeight > 20 And GrossWeight < 24 Then
                    tempdata3 = FL400(1) - (((FL400(1) - FL350(1))) * multi)
                    tempdata2 = FL400(2) - (((FL400(2) - FL350(2))) * multi)
                    tempdata = ((GrossWeight - 20) / 4)
                    CruiseCeiling = CInt(tempdata3 - ((tempdata3 - tempdata2) * tempdata))
                ElseIf GrossWeight = 24 Then
                    CruiseCeiling = CInt(FL400(2) - ((FL400(2) - FL350(2)) * multi))
                ElseIf GrossWeight > 24 And GrossWeight < 28 Then
                    tempdata3 = FL400(2) - (((FL400(2) - FL350(2))) * multi)
                    tempdata2 = FL400(3) - (((FL400(3) - FL350(3))) * multi)
                    tempdata = ((GrossWeight - 24) / 4)
                    CruiseCeiling = CInt(tempdata3 - ((tempdata3 - tempdata2) * tempdata))
                ElseIf GrossWeight = 28 Then
                    CruiseCeiling = CInt(FL400(3) - ((FL400(3) - FL350(3)) * multi))
                ElseIf GrossWeight > 28 And GrossWeight < 32 Then
                    tempdata3 = FL400(3) - (((FL400(3) - FL350(3))) * multi)
                    tempdata2 = FL400(4) - (((FL400(4) - FL350(4))) * multi)
                    tempdata = ((GrossWeight - 28) / 4)
                    CruiseCeiling = CInt(tempdata3 - ((tempdata3 - tempdata2) * tempdata))
                ElseIf GrossWeight = 32 Then
                    CruiseCeiling = CInt(FL400(4) - ((FL400(4) - FL350(4)) * multi))
                ElseIf GrossWeight > 32 And GrossWeight < 36 Then
                    tempdata3 = FL400(4) - (((FL400(4) - FL350(4))) * multi)
                    tempdata2 = FL400(5) - (((FL400(5) - FL350(5))) * multi)
                    tempdata = ((GrossWeight - 32) / 4)
                    CruiseCeiling = CInt(tempdata3 - ((tempdata3 - tempdata2) * tempdata))
                ElseIf GrossWeight = 36 Then
                    CruiseCeiling = CInt(FL400(5) - ((FL400(5) - FL350(5)) * multi))
                ElseIf GrossWeight > 36 And GrossWeight < 40 Then
                    tempdata3 = FL400(5) - (((FL400(5) - FL350(5))) * multi)
                    tempdata2 = FL400(6) - (((FL400(6) - FL350(6))) * multi)
                    tempdata = ((GrossWeight - 36) / 4)
                    ' At weight 38, tempdata is 0.5, halfway between entries 5 and 6, after each
                    ' entry has been blended across drag.
                    CruiseCeiling = CInt(tempdata3 - ((tempdata3 - tempdata2) * tempdata))
                ElseIf GrossWeight = 40 Then
                    CruiseCeiling = CInt(FL400(6) - ((FL400(6) - FL350(6)) * multi))
                End If
            ElseIf DragIndex = 100 Then
                ' A drag index of exactly 100 reads FL350 alone. The Double comparisons are exact,
                ' so 100.0 lands here while 99.999 goes to the blend above.
                If GrossWeight = 16 Then
                    CruiseCeiling = FL350(0)
                ElseIf GrossWeight > 16 And GrossWeight < 20 Then
                    tempdata = ((GrossWeight - 16) / 4)
                    CruiseCeiling = CInt(FL350(0) - ((FL350(0) - FL350(1)) * tempdata))
                ElseIf GrossWeight = 20 Then
                    CruiseCeiling = FL350(1)
                ElseIf GrossWeight > 20 And GrossWeight < 24 Then
                    tempdata = ((GrossWeight - 20) / 4)
                    ' This is single-array weight interpolation: at drag 100 and weight 22 the
                    ' result is 46300 - (46300 - 42700) * 0.5 = 44500.
                    CruiseCeiling = CInt(FL350(1) - ((FL350(1) - FL350(2)) * tempdata))
                ElseIf GrossWeight = 24 Then
                    CruiseCeiling = FL350(2)
                ElseIf GrossWeight > 24 And GrossWeight < 28 Then
                    tempdata = ((GrossWeight - 24) / 4)
                    CruiseCeiling = CInt(FL350(2) - ((FL350(2) - FL350(3)) * tempdata))
                ElseIf GrossWeight = 28 Then
                    CruiseCeiling = FL350(3)
                ElseIf GrossWeight > 28 And GrossWeight < 32 Then
                    tempdata = ((GrossWeight - 28) / 4)
                    CruiseCeiling = CInt(FL350(3) - ((FL350(3) - FL350(4)) * tempdata))
                ElseIf GrossWeight = 32 Then
                    CruiseCeiling = FL350(4)
                ElseIf GrossWeight > 32 And GrossWeight < 36 Then
                    tempdata = ((GrossWeight - 32) / 4)
                    CruiseCeiling = CInt(FL350(4) - ((FL350(4) - FL350(5)) * tempdata))
                ElseIf GrossWeight = 36 Then
                    CruiseCeiling = FL350(5)
                ElseIf GrossWeight > 36 And GrossWeight < 40 Then
                    tempdata = ((GrossWeight - 36) / 4)
                    CruiseCeiling = CInt(FL350(5) - ((FL350(5) - FL350(6)) * tempdata))
                ElseIf GrossWeight = 40 Then
                    CruiseCeiling = FL350(6)
                End If
            ElseIf DragIndex > 100 And DragIndex < 200 Then
                ' This is the same blend as the 0 to 100 band, shifted by 100; drag 150 gives
                ' multi 0.5 between FL350 and FL300.
                multi = ((DragIndex - 100) / 100)
                If GrossWeight = 16 Then
                    ' At weight 16 and drag 150 the result is 51000 - (51000 - 47000) * 0.5 =
                    ' 49000.
                    CruiseCeiling = CInt(FL350(0) - ((FL350(0) - FL300(0)) * multi))
                ElseIf GrossWeight > 16 And GrossWeight < 20 Then
                    tempdata3 = FL350(0) - (((FL350(0) - FL300(0))) * multi)
                    tempdata2 = FL350(1) - (((FL350(1) - FL300(1))) * multi)
                    tempdata = ((GrossWeight - 16) / 4)
                    CruiseCeiling = CInt(tempdata3 - ((tempdata3 - tempdata2) * tempdata))
                ElseIf GrossWeight = 20 Then
                    CruiseCeiling = CInt(FL350(1) - ((FL350(1) - FL300(1)) * multi))
                ElseIf GrossWeight > 20 And GrossWeight < 24 Then
                    tempdata3 = FL350(1) - (((FL350(1) - FL300(1))) * multi)
                    tempdata2 = FL350(2) - (((FL350(2) - FL300(2))) * multi)
                    tempdata = ((GrossWeight - 20) / 4)
                    CruiseCeiling = CInt(tempdata3 - ((tempdata3 - tempdata2) * tempdata))
                ElseIf GrossWeight = 24 Then
                    CruiseCeiling = CInt(FL350(2) - ((FL350(2) - FL300(2)) * multi))
                ElseIf GrossWeight > 24 And GrossWeight < 28 Then
                    tempdata3 = FL350(2) - (((FL350(2) - FL300(2))) * multi)
                    tempdata2 = FL350(3) - (((FL350(3) - FL300(3))) * multi)
                    tempdata = ((GrossWeight - 24) / 4)
                    CruiseCeiling = CInt(tempdata3 - ((tempdata3 - tempdata2) * tempdata))
                ElseIf GrossWeight = 28 Then
                    CruiseCeiling = CInt(FL350(3) - ((FL350(3) - FL300(3)) * multi))
                ElseIf GrossWeight > 28 And GrossWeight < 32 Then
                    tempdata3 = FL350(3) - (((FL350(3) - FL300(3))) * multi)
                    tempdata2 = FL350(4) - (((FL350(4) - FL300(4))) * multi)
                    tempdata = ((GrossWeight - 28) / 4)
                    CruiseCeiling = CInt(tempdata3 - ((tempdata3 - tempdata2) * tempdata))
                ElseIf GrossWeight = 32 Then
                    CruiseCeiling = CInt(FL350(4) - ((FL350(4) - FL300(4)) * multi))
                ElseIf GrossWeight > 32 And GrossWeight < 36 Then
                    tempdata3 = FL350(4) - (((FL350(4) - FL300(4))) * multi)
                    tempdata2 = FL350(5) - (((FL350(5) - FL300(5))) * multi)
                    tempdata = ((GrossWeight - 32) / 4)
                    CruiseCeiling = CInt(tempdata3 - ((tempdata3 - tempdata2) * tempdata))
                ElseIf GrossWeight = 36 Then
                    CruiseCeiling = CInt(FL350(5) - ((FL350(5) - FL300(5)) * multi))
                ElseIf GrossWeight > 36 And GrossWeight < 40 Then
                    tempdata3 = FL350(5) - (((FL350(5) - FL300(5))) * multi)
                    tempdata2 = FL350(6) - (((FL350(6) - FL300(6))) * multi)
                    tempdata = ((GrossWeight - 36) / 4)
                    CruiseCeiling = CInt(tempdata3 - ((tempdata3 - tempdata2) * tempdata))
                ElseIf GrossWeight = 40 Then
                    CruiseCeiling = CInt(FL350(6) - ((FL350(6) - FL300(6)) * multi))
                End If
            ElseIf DragIndex = 200 Then
                ' A drag index of exactly 200 reads FL300 without blending.
                If GrossWeight = 16 Then
                    CruiseCeiling = FL300(0)
                ElseIf GrossWeight > 16 And GrossWeight < 20 Then
                    tempdata = ((GrossWeight - 16) / 4)
                    CruiseCeiling = CInt(FL300(0) - ((FL300(0) - FL300(1)) * tempdata))
                ElseIf GrossWeight = 20 Then
                    CruiseCeiling = FL300(1)
                ElseIf GrossWeight > 20 And GrossWeight < 24 Then
                    tempdata = ((GrossWeight - 20) / 4)
                    CruiseCeiling = CInt(FL300(1) - ((FL300(1) - FL300(2)) * tempdata))
                ElseIf GrossWeight = 24 Then
                    CruiseCeiling = FL300(2)
                ElseIf GrossWeight > 24 And GrossWeight < 28 Then
                    tempdata = ((GrossWeight - 24) / 4)
                    CruiseCeiling = CInt(FL300(2) - ((FL300(2) - FL300(3)) * tempdata))
                ElseIf GrossWeight = 28 Then
                    CruiseCeiling = FL300(3)
                ElseIf GrossWeight > 28 And GrossWeight < 32 Then
                    tempdata = ((GrossWeight - 28) / 4)
                    CruiseCeiling = CInt(FL300(3) - ((FL300(3) - FL300(4)) * tempdata))
                ElseIf GrossWeight = 32 Then
                    CruiseCeiling = FL300(4)
                ElseIf GrossWeight > 32 And GrossWeight < 36 Then
                    tempdata = ((GrossWeight - 32) / 4)
                    CruiseCeiling = CInt(FL300(4) - ((FL300(4) - FL300(5)) * tempdata))
                ElseIf GrossWeight = 36 Then
                    CruiseCeiling = FL300(5)
                ElseIf GrossWeight > 36 And GrossWeight < 40 Then
                    tempdata = ((GrossWeight - 36) / 4)
                    CruiseCeiling = CInt(FL300(5) - ((FL300(5) - FL300(6)) * tempdata))
                ElseIf GrossWeight = 40 Then
                    CruiseCeiling = FL300(6)
                End If
            ElseIf DragIndex > 200 And DragIndex < 300 Then
                ' Drag 200 to 300 blends FL300 toward FL250; for example, drag 275 gives multi
                ' 0.75.
                multi = ((DragIndex - 200) / 100)
                If GrossWeight = 16 Then
                    CruiseCeiling = CInt(FL300(0) - ((FL300(0) - FL250(0)) * multi))
                ElseIf GrossWeight > 16 And GrossWeight < 20 Then
                    tempdata3 = FL300(0) - (((FL300(0) - FL250(0))) * multi)
                    tempdata2 = FL300(1) - (((FL300(1) - FL250(1))) * multi)
                    tempdata = ((GrossWeight - 16) / 4)
                    ' At drag 250 and weight 18, tempdata3 = 47000 - 3000 * 0.5 = 45500 and
                    ' tempdata2 = 42300 - 3400 * 0.5 = 40600, giving 45500 - 4900 * 0.5 = 43050.
                    CruiseCeiling = CInt(tempdata3 - ((tempdata3 - tempdata2) * tempdata))
                ElseIf GrossWeight = 20 Then
                    CruiseCeiling = CInt(FL300(1) - ((FL300(1) - FL250(1)) * multi))
                ElseIf GrossWeight > 20 And GrossWeight < 24 Then
                    tempdata3 = FL300(1) - (((FL300(1) - FL250(1))) * multi)
                    tempdata2 = FL300(2) - (((FL300(2) - FL250(2))) * multi)
                    tempdata = ((GrossWeight - 20) / 4)
                    CruiseCeiling = CInt(tempdata3 - ((tempdata3 - tempdata2) * tempdata))
                ElseIf GrossWeight = 24 Then
                    CruiseCeiling = CInt(FL300(2) - ((FL300(2) - FL250(2)) * multi))
                ElseIf GrossWeight > 24 And GrossWeight < 28 Then
                    tempdata3 = FL300(2) - (((FL300(2) - FL250(2))) * multi)
                    tempdata2 = FL300(3) - (((FL300(3) - FL250(3))) * multi)
                    tempdata = ((GrossWeight - 24) / 4)
                    CruiseCeiling = CInt(tempdata3 - ((tempdata3 - tempdata2) * tempdata))
                ElseIf GrossWeight = 28 Then
                    CruiseCeiling = CInt(FL300(3) - ((FL300(3) - FL250(3)) * multi))
                ElseIf GrossWeight > 28 And GrossWeight < 32 Then
                    tempdata3 = FL300(3) - (((FL300(3) - FL250(3))) * multi)
                    tempdata2 = FL300(4) - (((FL300(4) - FL250(4))) * multi)
                    tempdata = ((GrossWeight - 28) / 4)
                    CruiseCeiling = CInt(tempdata3 - ((tempdata3 - tempdata2) * tempdata))
                ElseIf GrossWeight = 32 Then
                    CruiseCeiling = CInt(FL300(4) - ((FL300(4) - FL250(4)) * multi))
                ElseIf GrossWeight > 32 And GrossWeight < 36 Then
                    tempdata3 = FL300(4) - (((FL300(4) - FL250(4))) * multi)
                    tempdata2 = FL300(5) - (((FL300(5) - FL250(5))) * multi)
                    tempdata = ((GrossWeight - 32) / 4)
                    CruiseCeiling = CInt(tempdata3 - ((tempdata3 - tempdata2) * tempdata))
                ElseIf GrossWeight = 36 Then
                    CruiseCeiling = CInt(FL300(5) - ((FL300(5) - FL250(5)) * multi))
                ElseIf GrossWeight > 36 And GrossWeight < 40 Then
                    tempdata3 = FL300(5) - (((FL300(5) - FL250(5))) * multi)
                    tempdata2 = FL300(6) - (((FL300(6) - FL250(6))) * multi)
                    tempdata = ((GrossWeight - 36) / 4)
                    CruiseCeiling = CInt(tempdata3 - ((tempdata3 - tempdata2) * tempdata))
                ElseIf GrossWeight = 40 Then
                    CruiseCeiling = CInt(FL300(6) - ((FL300(6) - FL250(6)) * multi))
                End If
            ElseIf DragIndex = 300 Then
                ' A drag index of exactly 300 reads FL250 without blending.
                If GrossWeight = 16 Then
                    CruiseCeiling = FL250(0)
                ElseIf GrossWeight > 16 And GrossWeight < 20 Then
                    tempdata = ((GrossWeight - 16) / 4)
                    CruiseCeiling = CInt(FL250(0) - ((FL250(0) - FL250(1)) * tempdata))
                ElseIf GrossWeight = 20 Then
                    CruiseCeiling = FL250(1)
                ElseIf GrossWeight > 20 And GrossWeight < 24 Then
                    tempdata = ((GrossWeight - 20) / 4)
                    CruiseCeiling = CInt(FL250(1) - ((FL250(1) - FL250(2)) * tempdata))
                ElseIf GrossWeight = 24 Then
                    CruiseCeiling = FL250(2)
                ElseIf GrossWeight > 24 And GrossWeight < 28 Then
                    tempdata = ((GrossWeight - 24) / 4)
                    CruiseCeiling = CInt(FL250(2) - ((FL250(2) - FL250(3)) * tempdata))
                ElseIf GrossWeight = 28 Then
                    CruiseCeiling = FL250(3)
                ElseIf GrossWeight > 28 And GrossWeight < 32 Then
                    tempdata = ((GrossWeight - 28) / 4)
                    CruiseCeiling = CInt(FL250(3) - ((FL250(3) - FL250(4)) * tempdata))
                ElseIf GrossWeight = 32 Then
                    CruiseCeiling = FL250(4)
                ElseIf GrossWeight > 32 And GrossWeight < 36 Then
                    tempdata = ((GrossWeight - 32) / 4)
                    CruiseCeiling = CInt(FL250(4) - ((FL250(4) - FL250(5)) * tempdata))
                ElseIf GrossWeight = 36 Then
                    CruiseCeiling = FL250(5)
                ElseIf GrossWeight > 36 And GrossWeight < 40 Then
                    tempdata = ((GrossWeight - 36) / 4)
                    CruiseCeiling = CInt(FL250(5) - ((FL250(5) - FL250(6)) * tempdata))
                ElseIf GrossWeight = 40 Then
                    CruiseCeiling = FL250(6)
                End If
            ElseIf DragIndex > 300 And DragIndex < 400 Then
                ' This is the last blended band, FL250 toward FL200; no band exists beyond drag
                ' index 400.
                multi = ((DragIndex - 300) / 100)
                If GrossWeight = 16 Then
                    CruiseCeiling = CInt(FL250(0) - ((FL250(0) - FL200(0)) * multi))
                ElseIf GrossWeight > 16 And GrossWeight < 20 Then
                    tempdata3 = FL250(0) - (((FL250(0) - FL200(0))) * multi)
                    tempdata2 = FL250(1) - (((FL250(1) - FL200(1))) * multi)
                    tempdata = ((GrossWeight - 16) / 4)
                    CruiseCeiling = CInt(tempdata3 - ((tempdata3 - tempdata2) * tempdata))
                ElseIf GrossWeight = 20 Then
                    CruiseCeiling = CInt(FL250(1) - ((FL250(1) - FL200(1)) * multi))
                ElseIf GrossWeight > 20 And GrossWeight < 24 Then
                    tempdata3 = FL250(1) - (((FL250(1) - FL200(1))) * multi)
                    tempdata2 = FL250(2) - (((FL250(2) - FL200(2))) * multi)
                    tempdata = ((GrossWeight - 20) / 4)
                    CruiseCeiling = CInt(tempdata3 - ((tempdata3 - tempdata2) * tempdata))
                ElseIf GrossWeight = 24 Then
                    CruiseCeiling = CInt(FL250(2) - ((FL250(2) - FL200(2)) * multi))
                ElseIf GrossWeight > 24 And GrossWeight < 28 Then
                    tempdata3 = FL250(2) - (((FL250(2) - FL200(2))) * multi)
                    tempdata2 = FL250(3) - (((FL250(3) - FL200(3))) * multi)
                    tempdata = ((GrossWeight - 24) / 4)
                    CruiseCeiling = CInt(tempdata3 - ((tempdata3 - tempdata2) * tempdata))
                ElseIf GrossWeight = 28 Then
                    CruiseCeiling = CInt(FL250(3) - ((FL250(3) - FL200(3)) * multi))
                ElseIf GrossWeight > 28 And GrossWeight < 32 Then
                    tempdata3 = FL250(3) - (((FL250(3) - FL200(3))) * multi)
                    tempdata2 = FL250(4) - (((FL250(4) - FL200(4))) * multi)
                    tempdata = ((GrossWeight - 28) / 4)
                    CruiseCeiling = CInt(tempdata3 - ((tempdata3 - tempdata2) * tempdata))
                ElseIf GrossWeight = 32 Then
                    CruiseCeiling = CInt(FL250(4) - ((FL250(4) - FL200(4)) * multi))
                ElseIf GrossWeight > 32 And GrossWeight < 36 Then
                    tempdata3 = FL250(4) - (((FL250(4) - FL200(4))) * multi)
                    tempdata2 = FL250(5) - (((FL250(5) - FL200(5))) * multi)
                    tempdata = ((GrossWeight - 32) / 4)
                    CruiseCeiling = CInt(tempdata3 - ((tempdata3 - tempdata2) * tempdata))
                ElseIf GrossWeight = 36 Then
                    CruiseCeiling = CInt(FL250(5) - ((FL250(5) - FL200(5)) * multi))
                ElseIf GrossWeight > 36 And GrossWeight < 40 Then
                    tempdata3 = FL250(5) - (((FL250(5) - FL200(5))) * multi)
                    tempdata2 = FL250(6) - (((FL250(6) - FL200(6))) * multi)
                    tempdata = ((GrossWeight - 36) / 4)
                    CruiseCeiling = CInt(tempdata3 - ((tempdata3 - tempdata2) * tempdata))
                ElseIf GrossWeight = 40 Then
                    ' At weight 40 and drag 350 the result is 24000 - (24000 - 22000) * 0.5 =
                    ' 23000.
                    CruiseCeiling = CInt(FL250(6) - ((FL250(6) - FL200(6)) * multi))
                End If
            ElseIf DragIndex = 400 Then
                ' A drag index of exactly 400 reads FL200. Anything above 400, such as 400.5,
                ' matches no branch and keeps the 0 default.
                If GrossWeight = 16 Then
                    CruiseCeiling = FL200(0)
                ElseIf GrossWeight > 16 And GrossWeight < 20 Then
                    tempdata = ((GrossWeight - 16) / 4)
                    ' At weight 17 and drag 400 the result is 41000 - (41000 - 36100) * 0.25 =
                    ' 39775.
                    CruiseCeiling = CInt(FL200(0) - ((FL200(0) - FL200(1)) * tempdata))
                ElseIf GrossWeight = 20 Then
                    CruiseCeiling = FL200(1)
                ElseIf GrossWeight > 20 And GrossWeight < 24 Then
                    tempdata = ((GrossWeight - 20) / 4)
                    CruiseCeiling = CInt(FL200(1) - ((FL200(1) - FL200(2)) * tempdata))
                ElseIf GrossWeight = 24 Then
                    CruiseCeiling = FL200(2)
                ElseIf GrossWeight > 24 And GrossWeight < 28 Then
                    tempdata = ((GrossWeight - 24) / 4)
                    CruiseCeiling = CInt(FL200(2) - ((FL200(2) - FL200(3)) * tempdata))
                ElseIf GrossWeight = 28 Then
                    CruiseCeiling = FL200(3)
                ElseIf GrossWeight > 28 And GrossWeight < 32 Then
                    tempdata = ((GrossWeight - 28) / 4)
                    CruiseCeiling = CInt(FL200(3) - ((FL200(3) - FL200(4)) * tempdata))
                ElseIf GrossWeight = 32 Then
                    CruiseCeiling = FL200(4)
                ElseIf GrossWeight > 32 And GrossWeight < 36 Then
                    tempdata = ((GrossWeight - 32) / 4)
                    CruiseCeiling = CInt(FL200(4) - ((FL200(4) - FL200(5)) * tempdata))
                ElseIf GrossWeight = 36 Then
                    CruiseCeiling = FL200(5)
                ElseIf GrossWeight > 36 And GrossWeight < 40 Then
                    tempdata = ((GrossWeight - 36) / 4)
                    CruiseCeiling = CInt(FL200(5) - ((FL200(5) - FL200(6)) * tempdata))
                ElseIf GrossWeight = 40 Then
                    CruiseCeiling = FL200(6)
                End If
            End If
            ' Only the in-grid path returns here; the over-40000 path ends with the function-name
            ' variable instead.
            Return CruiseCeiling
        End If

    End Function

    ''' <summary>
    ''' Maps an Integer drag index onto bands 100 wide around multiples of 100, with inclusive upper
    ''' edges at 50, 150, 250, 350 and 450. It returns a fixed slash-separated literal string for
    ''' the band, not numbers, so any numeric use needs parsing.
    ''' </summary>
    Public Function ClimbScheduleSOLDERA(ByVal DragIndex As Integer) As String
        'From Table 2-7
        If DragIndex = 0 Then
            ' Zero is tested on its own but yields the same string as the 1 to 50 band, so 0
            ' through 50 act as one band.
            ClimbScheduleSOLDERA = "450/0.88"
        ElseIf DragIndex > 0 And DragIndex <= 50 Then
            ClimbScheduleSOLDERA = "450/0.88"
        ElseIf DragIndex > 50 And DragIndex <= 150 Then
            ' Drag 150 is the inclusive top of this band and returns "400/0.85", while 151 moves
            ' to the next band.
            ClimbScheduleSOLDERA = "400/0.85"
        ElseIf DragIndex > 150 And DragIndex <= 250 Then
            ClimbScheduleSOLDERA = "350/0.80"
        ElseIf DragIndex > 250 And DragIndex <= 350 Then
            ClimbScheduleSOLDERA = "300/0.72"
        ElseIf DragIndex > 350 And DragIndex <= 450 Then
            ' 351 to 450 is the highest band covered.
            ClimbScheduleSOLDERA = "325/0.65"
        Else
            ' Negative values and anything above 450 fall to this Else. They get the same string
            ' as the 51 to 150 band, not the string of the nearest band.
            ClimbScheduleSOLDERA = "400/0.85"
        End If
    End Function

    ''' <summary>
    ''' Returns the afterburner climb schedule for a drag index as a "speed/Mach" string. It uses
    ''' the same band edges as ClimbScheduleSOLDERA, inclusive at 50, 150, 250, 350 and 450.
    ''' </summary>
    Public Function ClimbScheduleAB(ByVal DragIndex As Integer) As String
        'From Table 2-8

        If DragIndex = 0 Then
            ' As in ClimbScheduleSOLDERA, 0 is tested apart from 1 to 50 but returns the same
            ' string.
            ClimbScheduleAB = "575/0.90"
        ElseIf DragIndex > 0 And DragIndex <= 50 Then
            ClimbScheduleAB = "575/0.90"
        ElseIf DragIndex > 50 And DragIndex <= 150 Then
            ClimbScheduleAB = "550/0.90"
        ElseIf DragIndex > 150 And DragIndex <= 250 Then
            ClimbScheduleAB = "525/0.90"
        ElseIf DragIndex > 250 And DragIndex <= 350 Then
            ClimbScheduleAB = "500/0.85"
        ElseIf DragIndex > 350 And DragIndex <= 450 Then
            ClimbScheduleAB = "475/0.82"
        Else
            ' Negative or above-450 drag indexes fall to this Else and return the same string as
            ' the 51 to 150 band.
            ClimbScheduleAB = "550/0.90"
        End If
    End Function

End Class
