' Dialog for editing one steerpoint's latitude and longitude as degrees-and-minutes text. The
' caller sets the number and coordinate properties before showing it, and Load copies them into
' the masked boxes. Leaving either coordinate box, or pressing Apply, runs CheckCoords. It carries
' minutes of 60 or more into the degrees and rejects nonzero coordinates below the theater origin.
' Only when that check passes does Apply copy the box text back into the N and E fields and return
' DialogResult.OK, so the caller should read the properties only after an OK result.
Imports BMSUtils

Public Class fclsChangeLineSTPT

    Dim L As New CampLib
    ''' <summary>
    ''' Coordinates are held as the same degrees,minutes text the masked boxes show, such as
    ''' "00,00.000".
    ''' </summary>
    Private m_STPT_Nr As Integer
    Private m_STPT_N As String
    Private m_STPT_E As String
    Private m_STPT_Elv As String

    Public Property STPT_Nr() As Integer
        Get
            Return m_STPT_Nr
        End Get
        Set(ByVal value As Integer)
            m_STPT_Nr = value
        End Set
    End Property
    Public Property STPT_N() As String
        Get
            Return m_STPT_N
        End Get
        Set(ByVal value As String)
            m_STPT_N = value
        End Set
    End Property
    Public Property STPT_E() As String
        Get
            Return m_STPT_E
        End Get
        Set(ByVal value As String)
            m_STPT_E = value
        End Set
    End Property
    Public Property STPT_Elv() As String
        Get
            Return m_STPT_Elv
        End Get
        Set(ByVal value As String)
            m_STPT_Elv = value
        End Set
    End Property

    Private Sub fclsChangeLineSTPT_Load(sender As Object, e As EventArgs) Handles Me.Load
        lblSTPT.Text = "STPT: " & m_STPT_Nr
        mxtSTPT_N.Text = m_STPT_N
        mxtSTPT_E.Text = m_STPT_E
        mxtSTPT_N.Select()
    End Sub

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        ' All-zero text parses to 0, which CheckCoords treats as an unset coordinate, so a cleared
        ' point always passes validation.
        mxtSTPT_N.Text = "00,00.000"
        mxtSTPT_E.Text = "000,00.000"
        mxtSTPT_elv.Text = "0000"
    End Sub

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        Apply()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Close()
    End Sub

    Private Sub mxtSTPT_N_GotFocus(sender As Object, e As EventArgs) Handles mxtSTPT_N.GotFocus
        ' Selecting everything on focus lets new typing replace the whole mask instead of
        ' inserting into it.
        mxtSTPT_N.SelectAll()
    End Sub

    Private Sub mxtSTPT_N_Leave(sender As Object, e As EventArgs) Handles mxtSTPT_N.Leave
        ' The result is ignored here; on failure CheckCoords has already reset the box and moved
        ' focus back to it.
        CheckCoords()
    End Sub

    Private Sub mxtSTPT_E_GotFocus(sender As Object, e As EventArgs) Handles mxtSTPT_E.GotFocus
        mxtSTPT_E.SelectAll()
    End Sub

    Private Sub mxtSTPT_E_Leave(sender As Object, e As EventArgs) Handles mxtSTPT_E.Leave
        CheckCoords()
    End Sub
    Private Sub mxtSTPT_elv_GotFocus(sender As Object, e As EventArgs) Handles mxtSTPT_elv.GotFocus
        mxtSTPT_elv.SelectAll()
    End Sub

    ''' <summary>
    ''' Splits each box at the comma into whole degrees and decimal minutes, then adds minutes
    ''' divided by DEG_TO_MIN to get decimal degrees for the theater-origin comparison.
    ''' </summary>
    Private Function CheckCoords() As Boolean
        Dim Latitude As String = mxtSTPT_N.Text
        Dim Longitude As String = mxtSTPT_E.Text
        Dim LatitudeDecimal As Double
        Dim LongitudeDecimal As Double
        Dim intLenStr1 As Integer
        Dim LatDeg, LonDeg As Integer
        Dim LatMinDec, LonMinDec As Double
        Try
            ' With no comma, InStr returns 0 and Mid throws; the empty Catch then leaves the
            ' decimal at 0, which passes as a reset value.
            intLenStr1 = InStr(Latitude, ",")
            LatDeg = Mid(Latitude, 1, intLenStr1 - 1)
            LatMinDec = Mid(Latitude, intLenStr1 + 1, Len(Latitude))

            ' Carries excess minutes into the degrees and rewrites the box, e.g. "34,65.500"
            ' becomes "35,05.500".
            If LatMinDec >= 60 Then
                LatMinDec = LatMinDec - 60
                LatDeg = LatDeg + 1
                Latitude = Format(LatDeg, "00") & "," & Format(LatMinDec, "00.000")
                mxtSTPT_N.Text = Latitude
                LatitudeDecimal = LatDeg + LatMinDec / clsPhyconst.DEG_TO_MIN
            Else
                LatitudeDecimal = LatDeg + LatMinDec / clsPhyconst.DEG_TO_MIN
            End If
        Catch
        End Try
        Try
            intLenStr1 = InStr(Longitude, ",")
            LonDeg = Mid(Longitude, 1, intLenStr1 - 1)
            LonMinDec = Mid(Longitude, intLenStr1 + 1, Len(Longitude))

            If LonMinDec >= 60 Then
                LonMinDec = LonMinDec - 60
                LonDeg = LonDeg + 1
                Longitude = Format(LonDeg, "000") & "," & Format(LonMinDec, "00.000")
                mxtSTPT_E.Text = Longitude
                LongitudeDecimal = LonDeg + LonMinDec / clsPhyconst.DEG_TO_MIN
            Else
                LongitudeDecimal = LonDeg + LonMinDec / clsPhyconst.DEG_TO_MIN
            End If
        Catch

        End Try
        ' Zero is exempt so the reset value is accepted, and only the lower bound is tested;
        ' latitude is checked first, so a bad longitude is reported only once latitude passes.
        If LatitudeDecimal <> 0 AndAlso LatitudeDecimal < fclsMain.FALCON_ORIGIN_LAT Then
            MessageBox.Show("Coordinate was not inside the theater. Try again or use 00,00.000 to reset the coordinate", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            mxtSTPT_N.Text = "00,00.000"
            mxtSTPT_N.Focus()
            Return False
        ElseIf LongitudeDecimal <> 0 AndAlso LongitudeDecimal < fclsMain.FALCON_ORIGIN_LONG Then
            MessageBox.Show("Coordinate was not inside the theater. Try again or use 000,00.000 to reset the coordinate", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            mxtSTPT_E.Text = "000,00.000"
            mxtSTPT_E.Focus()
            Return False
        Else
            Return True
        End If
    End Function

    Private Sub Apply()
        If CheckCoords() Then
            ' An empty elevation is filled with 0 so the box never holds blank text.
            If mxtSTPT_elv.Text = "" Then
                mxtSTPT_elv.Text = 0
            End If
            m_STPT_N = mxtSTPT_N.Text
            m_STPT_E = mxtSTPT_E.Text
            ' Setting DialogResult before closing is what tells the ShowDialog caller the edit was
            ' accepted; Cancel leaves it unset.
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

End Class
