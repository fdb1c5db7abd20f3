' Fills nine route stpt controls on the data card from the numWaypoints count of the flight picked
' by fclsMain.SelFlightNr, and can hide the two taxi controls. SetRouteStpts reads the entry of
' fclsMain.FlightTable at that index, casts it to Unit, and maps its count onto nine slot values
' through a fixed Select Case table. Short routes get their waypoints numbered from 1 with zeros
' in the unused slots, and longer ones get a nine-wide window of waypoint numbers. No selection,
' or any failure along the way, falls back to the window 3 to 11, and neither method keeps state
' of its own.
Imports System.Windows.Forms

Imports BMSUtils
Imports BMSLocation.Conversions
Imports BMSLocation.GeoFunctions
Imports System.Math

Partial Public Class cntDataCard
    Inherits System.Windows.Forms.UserControl


    ''' <summary>
    ''' Each branch writes all nine slots in one pass, in order from numRouteStpt1 to numRouteStpt9,
    ''' so after any branch but Case Else the controls show one consistent set derived from a single
    ''' count.
    ''' </summary>
    Public Sub SetRouteStpts()
        Try
            ' A value of -1 marks that no flight is chosen, and only then is FlightTable skipped
            ' in favour of the default window. Any other value, including one past the end of the
            ' table, is used directly as an index. A failed lookup, or an entry that cannot be
            ' cast to Unit, goes to the Catch below.
            If fclsMain.SelFlightNr <> -1 Then
                ' The count selects one row of a lookup table written out case by case. A count of
                ' 0, a negative count or a count above 24 matches no Case and falls to Case Else.
                Select Case CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).numWaypoints
                    ' For counts 1 to 9, slot k holds k when k is no larger than the count and 0
                    ' otherwise, so zero marks an unused slot. For example, a count of 4 gives 1,
                    ' 2, 3, 4, 0, 0, 0, 0, 0.
                    Case 1
                        Me.numRouteStpt1.Value = 1
                        Me.numRouteStpt2.Value = 0
                        Me.numRouteStpt3.Value = 0
                        Me.numRouteStpt4.Value = 0
                        Me.numRouteStpt5.Value = 0
                        Me.numRouteStpt6.Value = 0
                        Me.numRouteStpt7.Value = 0
                        Me.numRouteStpt8.Value = 0
                        Me.numRouteStpt9.Value = 0
                    Case 2
                        Me.numRouteStpt1.Value = 1
                        Me.numRouteStpt2.Value = 2
                        Me.numRouteStpt3.Value = 0
                        Me.numRouteStpt4.Value = 0
                        Me.numRouteStpt5.Value = 0
                        Me.numRouteStpt6.Value = 0
                        Me.numRouteStpt7.Value = 0
                        Me.numRouteStpt8.Value = 0
                        Me.numRouteStpt9.Value = 0

                    Case 3
                        Me.numRouteStpt1.Value = 1
                        Me.numRouteStpt2.Value = 2
                        Me.numRouteStpt3.Value = 3
                        Me.numRouteStpt4.Value = 0
                        Me.numRouteStpt5.Value = 0
                        Me.numRouteStpt6.Value = 0
                        Me.numRouteStpt7.Value = 0
                        Me.numRouteStpt8.Value = 0
                        Me.numRouteStpt9.Value = 0
                    Case 4
                        Me.numRouteStpt1.Value = 1
                        Me.numRouteStpt2.Value = 2
                        Me.numRouteStpt3.Value = 3
                        Me.numRouteStpt4.Value = 4
                        Me.numRouteStpt5.Value = 0
                        Me.numRouteStpt6.Value = 0
                        Me.numRouteStpt7.Value = 0
                        Me.numRouteStpt8.Value = 0
                        Me.numRouteStpt9.Value = 0
                    Case 5
                        Me.numRouteStpt1.Value = 1
                        Me.numRouteStpt2.Value = 2
                        Me.numRouteStpt3.Value = 3
                        Me.numRouteStpt4.Value = 4
                        Me.numRouteStpt5.Value = 5
                        Me.numRouteStpt6.Value = 0
                        Me.numRouteStpt7.Value = 0
                        Me.numRouteStpt8.Value = 0
                        Me.numRouteStpt9.Value = 0
                    Case 6
                        Me.numRouteStpt1.Value = 1
                        Me.numRouteStpt2.Value = 2
                        Me.numRouteStpt3.Value = 3
                        Me.numRouteStpt4.Value = 4
                        Me.numRouteStpt5.Value = 5
                        Me.numRouteStpt6.Value = 6
                        Me.numRouteStpt7.Value = 0
                        Me.numRouteStpt8.Value = 0
                        Me.numRouteStpt9.Value = 0
                    Case 7
                        Me.numRouteStpt1.Value = 1
                        Me.numRouteStpt2.Value = 2
                        Me.numRouteStpt3.Value = 3
                        Me.numRouteStpt4.Value = 4
                        Me.numRouteStpt5.Value = 5
                        Me.numRouteStpt6.Value = 6
                        Me.numRouteStpt7.Value = 7
                        Me.numRouteStpt8.Value = 0
                        Me.numRouteStpt9.Value = 0
                    Case 8
                        Me.numRouteStpt1.Value = 1
                        Me.numRouteStpt2.Value = 2
                        Me.numRouteStpt3.Value = 3
                        Me.numRouteStpt4.Value = 4
                        Me.numRouteStpt5.Value = 5
                        Me.numRouteStpt6.Value = 6
                        Me.numRouteStpt7.Value = 7
                        Me.numRouteStpt8.Value = 8
                        Me.numRouteStpt9.Value = 0
                    ' Nine waypoints exactly fill the nine slots, and this is the last count for
                    ' which numbering starts at 1 with no zero padding.
                    Case 9
                        Me.numRouteStpt1.Value = 1
                        Me.numRouteStpt2.Value = 2
                        Me.numRouteStpt3.Value = 3
                        Me.numRouteStpt4.Value = 4
                        Me.numRouteStpt5.Value = 5
                        Me.numRouteStpt6.Value = 6
                        Me.numRouteStpt7.Value = 7
                        Me.numRouteStpt8.Value = 8
                        Me.numRouteStpt9.Value = 9
                    ' Ten waypoints no longer fit, so the window moves up by one and drops
                    ' waypoint 1. The slots then read 2 through 10, which keeps the final waypoint
                    ' in the last slot.
                    Case 10
                        Me.numRouteStpt1.Value = 2
                        Me.numRouteStpt2.Value = 3
                        Me.numRouteStpt3.Value = 4
                        Me.numRouteStpt4.Value = 5
                        Me.numRouteStpt5.Value = 6
                        Me.numRouteStpt6.Value = 7
                        Me.numRouteStpt7.Value = 8
                        Me.numRouteStpt8.Value = 9
                        Me.numRouteStpt9.Value = 10
                    ' With eleven waypoints the window starts at 3 and ends at 11, so it still
                    ' ends on the final waypoint.
                    Case 11
                        Me.numRouteStpt1.Value = 3
                        Me.numRouteStpt2.Value = 4
                        Me.numRouteStpt3.Value = 5
                        Me.numRouteStpt4.Value = 6
                        Me.numRouteStpt5.Value = 7
                        Me.numRouteStpt6.Value = 8
                        Me.numRouteStpt7.Value = 9
                        Me.numRouteStpt8.Value = 10
                        Me.numRouteStpt9.Value = 11
                    ' From 12 to 24 waypoints the window stays at 3 through 11 and does not follow
                    ' the count. For a count of 20, waypoints 1, 2 and 12 to 20 get no slot. To
                    ' change the window for long routes, each of these identical rows must be
                    ' edited.
                    Case 12
                        Me.numRouteStpt1.Value = 3
                        Me.numRouteStpt2.Value = 4
                        Me.numRouteStpt3.Value = 5
                        Me.numRouteStpt4.Value = 6
                        Me.numRouteStpt5.Value = 7
                        Me.numRouteStpt6.Value = 8
                        Me.numRouteStpt7.Value = 9
                        Me.numRouteStpt8.Value = 10
                        Me.numRouteStpt9.Value = 11
                    Case 13
                        Me.numRouteStpt1.Value = 3
                        Me.numRouteStpt2.Value = 4
                        Me.numRouteStpt3.Value = 5
                        Me.numRouteStpt4.Value = 6
                        Me.numRouteStpt5.Value = 7
                        Me.numRouteStpt6.Value = 8
                        Me.numRouteStpt7.Value = 9
                        Me.numRouteStpt8.Value = 10
                        Me.numRouteStpt9.Value = 11
                    Case 14
                        Me.numRouteStpt1.Value = 3
                        Me.numRouteStpt2.Value = 4
                        Me.numRouteStpt3.Value = 5
                        Me.numRouteStpt4.Value = 6
                        Me.numRouteStpt5.Value = 7
                        Me.numRouteStpt6.Value = 8
                        Me.numRouteStpt7.Value = 9
                        Me.numRouteStpt8.Value = 10
                        Me.numRouteStpt9.Value = 11
                    Case 15
                        Me.numRouteStpt1.Value = 3
                        Me.numRouteStpt2.Value = 4
                        Me.numRouteStpt3.Value = 5
                        Me.numRouteStpt4.Value = 6
                        Me.numRouteStpt5.Value = 7
                        Me.numRouteStpt6.Value = 8
                        Me.numRouteStpt7.Value = 9
                        Me.numRouteStpt8.Value = 10
                        Me.numRouteStpt9.Value = 11
                    Case 16
                        Me.numRouteStpt1.Value = 3
                        Me.numRouteStpt2.Value = 4
                        Me.numRouteStpt3.Value = 5
                        Me.numRouteStpt4.Value = 6
                        Me.numRouteStpt5.Value = 7
                        Me.numRouteStpt6.Value = 8
                        Me.numRouteStpt7.Value = 9
                        Me.numRouteStpt8.Value = 10
                        Me.numRouteStpt9.Value = 11
                    Case 17
                        Me.numRouteStpt1.Value = 3
                        Me.numRouteStpt2.Value = 4
                        Me.numRouteStpt3.Value = 5
                        Me.numRouteStpt4.Value = 6
                        Me.numRouteStpt5.Value = 7
                        Me.numRouteStpt6.Value = 8
                        Me.numRouteStpt7.Value = 9
                        Me.numRouteStpt8.Value = 10
                        Me.numRouteStpt9.Value = 11
                    Case 18
                        Me.numRouteStpt1.Value = 3
                        Me.numRouteStpt2.Value = 4
                        Me.numRouteStpt3.Value = 5
                        Me.numRouteStpt4.Value = 6
                        Me.numRouteStpt5.Value = 7
                        Me.numRouteStpt6.Value = 8
                        Me.numRouteStpt7.Value = 9
                        Me.numRouteStpt8.Value = 10
                        Me.numRouteStpt9.Value = 11
                    Case 19
                        Me.numRouteStpt1.Value = 3
                        Me.numRouteStpt2.Value = 4
                        Me.numRouteStpt3.Value = 5
                        Me.numRouteStpt4.Value = 6
                        Me.numRouteStpt5.Value = 7
                        Me.numRouteStpt6.Value = 8
                        Me.numRouteStpt7.Value = 9
                        Me.numRouteStpt8.Value = 10
                        Me.numRouteStpt9.Value = 11
                    Case 20
                        Me.numRouteStpt1.Value = 3
                        Me.numRouteStpt2.Value = 4
                        Me.numRouteStpt3.Value = 5
                        Me.numRouteStpt4.Value = 6
                        Me.numRouteStpt5.Value = 7
                        Me.numRouteStpt6.Value = 8
                        Me.numRouteStpt7.Value = 9
                        Me.numRouteStpt8.Value = 10
                        Me.numRouteStpt9.Value = 11
                    Case 21
                        Me.numRouteStpt1.Value = 3
                        Me.numRouteStpt2.Value = 4
                        Me.numRouteStpt3.Value = 5
                        Me.numRouteStpt4.Value = 6
                        Me.numRouteStpt5.Value = 7
                        Me.numRouteStpt6.Value = 8
                        Me.numRouteStpt7.Value = 9
                        Me.numRouteStpt8.Value = 10
                        Me.numRouteStpt9.Value = 11
                    Case 22
                        Me.numRouteStpt1.Value = 3
                        Me.numRouteStpt2.Value = 4
                        Me.numRouteStpt3.Value = 5
                        Me.numRouteStpt4.Value = 6
                        Me.numRouteStpt5.Value = 7
                        Me.numRouteStpt6.Value = 8
                        Me.numRouteStpt7.Value = 9
                        Me.numRouteStpt8.Value = 10
                        Me.numRouteStpt9.Value = 11
                    Case 23
                        Me.numRouteStpt1.Value = 3
                        Me.numRouteStpt2.Value = 4
                        Me.numRouteStpt3.Value = 5
                        Me.numRouteStpt4.Value = 6
                        Me.numRouteStpt5.Value = 7
                        Me.numRouteStpt6.Value = 8
                        Me.numRouteStpt7.Value = 9
                        Me.numRouteStpt8.Value = 10
                        Me.numRouteStpt9.Value = 11
                    Case 24
                        Me.numRouteStpt1.Value = 3
                        Me.numRouteStpt2.Value = 4
                        Me.numRouteStpt3.Value = 5
                        Me.numRouteStpt4.Value = 6
                        Me.numRouteStpt5.Value = 7
                        Me.numRouteStpt6.Value = 8
                        Me.numRouteStpt7.Value = 9
                        Me.numRouteStpt8.Value = 10
                        Me.numRouteStpt9.Value = 11
                    ' Counts outside 1 to 24 reach this empty branch, so all nine controls keep
                    ' the values they held before the call. Those values may belong to a flight
                    ' chosen earlier.
                    Case Else

                End Select
            Else
                ' With no flight chosen, the slots get the same 3 to 11 window used for long
                ' routes, so this case always sets every slot.
                Me.numRouteStpt1.Value = 3
                Me.numRouteStpt2.Value = 4
                Me.numRouteStpt3.Value = 5
                Me.numRouteStpt4.Value = 6
                Me.numRouteStpt5.Value = 7
                Me.numRouteStpt6.Value = 8
                Me.numRouteStpt7.Value = 9
                Me.numRouteStpt8.Value = 10
                Me.numRouteStpt9.Value = 11
            End If
        Catch ex As Exception
            ' Any exception raised in the Try, whether from the index, the cast or one of the
            ' assignments, is swallowed here and replaced by the 3 to 11 window. The caller gets
            ' no sign that the lookup failed. If the exception came partway through a branch,
            ' these lines overwrite the slots that were already written.
            Me.numRouteStpt1.Value = 3
            Me.numRouteStpt2.Value = 4
            Me.numRouteStpt3.Value = 5
            Me.numRouteStpt4.Value = 6
            Me.numRouteStpt5.Value = 7
            Me.numRouteStpt6.Value = 8
            Me.numRouteStpt7.Value = 9
            Me.numRouteStpt8.Value = 10
            Me.numRouteStpt9.Value = 11
        End Try
    End Sub


    ''' <summary>
    ''' Only the Visible property changes. The values held by numTaxi1 and numTaxi2 are left as they
    ''' are, so making the controls visible again shows what they held before.
    ''' </summary>
    Public Sub HideTaxi()
        numTaxi1.Visible = False
        numTaxi2.Visible = False
	End Sub

End Class
