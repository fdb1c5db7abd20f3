Partial Public Class cntHADB
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Maps a north/east position in feet to pixels from the upper-left corner (Y grows southward).
    ''' A zero North or East is an unset point and gives (0,0).
    ''' </summary>
    Private Function ScalePointToMap(ByVal dblUpperL_N As Double, ByVal dblUpperL_E As Double, ByVal North As Double, _
                                     ByVal East As Double, ByVal dblscalefactor As Double) As Point
        Dim Coord As New Point
        If North = 0 Or East = 0 Then Return Coord
        Coord.Y = CInt((dblUpperL_N - North) * dblscalefactor)
        Coord.X = CInt((East - dblUpperL_E) * dblscalefactor)
        Return Coord
    End Function

    Private Sub trbZoom_Scroll(ByVal sender As Object, ByVal e As EventArgs) Handles trbZoom.Scroll
        ZoomLevel()
    End Sub

    Public Sub ZoomLevel()
        ' Trackbar values below 10 give factor 1 (50000 ft across); 30 gives 150000 ft and "70%".
        Dim intZoom As Double = trbZoom.Value / 10
        If intZoom < 1 Then intZoom = 1
        Dim zoom As Integer = 100 - trbZoom.Value
        If zoom = 100 Then
            lblZoom.Text = zoom & "%"
        ElseIf zoom < 100 And zoom > 9 Then
            lblZoom.Text = " " & zoom & "%"
        Else
            lblZoom.Text = "  " & zoom & "%"
        End If

        intZoomFactor = CInt(50000 * intZoom)

        Draw(False)
    End Sub

End Class
