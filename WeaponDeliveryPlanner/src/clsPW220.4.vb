' Both functions map an integer drag index to a "number/number" schedule string using the same
' five bands, each excluding its lower limit and including its upper one.
Option Strict Off
Option Explicit On

Partial Public Class clsPW220

    Public Function ClimbScheduleSOLDERA(DragIndex As Integer) As String
        ' Starts empty, so any index above 400 falls through every branch and returns "".
        Dim lSchedule As String = ""
        ' Zero and negative indexes land here too; for example, 150 gives "380/0.85" but 151 gives
        ' "340/0.75".
        If DragIndex <= 50 Then
            lSchedule = "450/0.88"
        ElseIf DragIndex > 50 And DragIndex <= 150 Then
            lSchedule = "380/0.85"
        ElseIf DragIndex > 150 And DragIndex <= 250 Then
            lSchedule = "340/0.75"
        ElseIf DragIndex > 250 And DragIndex <= 350 Then
            lSchedule = "310/0.68"
        ElseIf DragIndex > 350 And DragIndex <= 400 Then
            lSchedule = "290/0.64"
        End If
        Return lSchedule
    End Function

    Public Function ClimbScheduleAB(DragIndex As Integer) As String
        Dim lSchedule As String
        ' The band edges match ClimbScheduleSOLDERA, so one index selects the same band in both
        ' functions.
        If DragIndex <= 50 Then
            lSchedule = "550/0.90"
        ElseIf DragIndex > 50 And DragIndex <= 150 Then
            lSchedule = "530/0.90"
        ElseIf DragIndex > 150 And DragIndex <= 250 Then
            lSchedule = "460/0.88"
        ElseIf DragIndex > 250 And DragIndex <= 350 Then
            lSchedule = "400/0.87"
        ElseIf DragIndex > 350 And DragIndex <= 400 Then
            lSchedule = "360/0.85"
        Else
            ' Above 400, unlike ClimbScheduleSOLDERA, which returns "".
            lSchedule = "450/0.87"
        End If
        Return lSchedule
    End Function

End Class
