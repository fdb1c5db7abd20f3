' Estimates how far a bomb travels horizontally after release and how long it falls. It steps a
' point-mass trajectory under drag and gravity until it drops below the ground. Range comes back
' in feet, and the flight time is left in the public TOF, so callers read TOF after calling
' Bombrange.
Imports System.Windows.Forms

Public Class clsBallistics
    Const dblKTStoFeet_Sec As Double = 1.687778
    Const GRAVITY As Double = -32.177

    ''' <summary>
    ''' Time of fall in seconds, set by Bombrange and rounded to 0.1.
    ''' </summary>
    Public TOF As Double

    Public Function Bombrange(ByVal DiveAngle As Integer, ByVal TAS As Integer, _
    ByVal ReleaseHeight As Integer, ByVal Bombtype As String) As Double
        '26.11.03
        Dim dblRange As Double
        Dim dblDragCoeff As Double
        Dim dblDragForce As Double
        Dim Deltat As Double = 0.1

        Const Mass As Double = 140
        Dim dblGravity As Double = GRAVITY
        Dim DiveAngleRad As Double
        Dim VeloX, VeloY As Double

        Dim x, Y, Vx, Vy As Double
        Dim dblVelocity As Double
        Dim VelocityX, VelocityY As Double
        Dim CosDive, SinDive As Double


        DiveAngleRad = DiveAngle * clsPhyconst.DTR
        VeloX = TAS * dblKTStoFeet_Sec
        VeloY = Math.Round(Math.Sin(DiveAngleRad) * VeloX, 2)
        VeloX = Math.Round(Math.Cos(DiveAngleRad) * VeloX, 2)

        Dim term = (-1 * VeloY + Math.Sqrt(VeloY * Math.Abs(VeloY) - _
            4 * -16.0885 * ReleaseHeight)) / (2 * -16.0885)
        Dim tmp1 = Math.Abs(term)
        ' A Bombtype not listed here leaves the drag coefficient at 0.
        Select Case Bombtype
            Case "Low"
                dblDragCoeff = 0.165
            Case "High"
                dblDragCoeff = 1.0
            Case "Cluster"
                dblDragCoeff = 0.165
            Case ""
                dblDragCoeff = 0.165
        End Select
        ' Only "High" reaches 1, so only it also uses the reduced gravity.
        If dblDragCoeff >= 1 Then dblGravity = -20.91505

        Dim time1 As Double
        Dim NewTime As Double

        ' The first second is taken as one whole step before the loop, so TOF starts at 1.
        x = 0
        Y = ReleaseHeight
        Vx = VeloX
        Vy = VeloY + -16.0885
        VeloY = VeloY + GRAVITY
        x = x + Vx
        Y = Y + Vy
        TOF = 1
        Dim counter As Integer = 0
        While Y > 0

            counter = counter + 1
            dblVelocity = Math.Sqrt(VeloX * VeloX + VeloY * VeloY + 0.1)
            CosDive = Math.Abs(VeloX) / dblVelocity
            ' Drag scales with the horizontal share of speed.
            dblDragForce = dblDragCoeff * Mass * CosDive

            If dblDragForce = -1 Then
                time1 = Math.Abs(VeloX) / dblDragForce
                If time1 < Deltat Then Deltat = time1
            End If
            If VeloX > 0 Then dblDragForce = -dblDragForce

            ' Once horizontal speed reaches or passes zero, it is held at zero.
            If VeloX <= 0 Then
                VeloX = 0
            Else
                VeloX = VeloX + dblDragForce * Deltat
            End If
            VeloY = VeloY + dblGravity * Deltat
            ' Each 0.1 s step moves by the constant-acceleration formula.
            Vx = VeloX * Deltat - 0.5 * dblDragForce * Deltat * Deltat
            Vy = VeloY * Deltat - 0.5 * dblGravity * Deltat * Deltat
            x = x + Vx
            Y = Y + Vy
            TOF = TOF + Deltat
        End While

        ' Y is now negative, so Y/Vy is the fraction of the last step spent underground. For
        ' example, Y=-3 and Vy=-12 give 0.25, which cuts TOF by 0.025 s and x by a quarter of Vx.
        NewTime = Y / Vy
        ' If the loop never ran, the step backed off is the initial one-second step.
        If counter = 0 Then Deltat = 1
        TOF = TOF - NewTime * Deltat
        Dim Range As Double = x - NewTime * Vx
        TOF = Math.Round(TOF, 1)
        Bombrange = Math.Round(Range, 0)
    End Function
End Class
