''' <summary>
''' The Soldera colour states the ATIS uses in its military form (cntDataCard.SolderaColCode).
''' </summary>
Public Class fclsSolderaCodes

    Private Sub fclsSolderaCodes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblCodes.Text = "Code  Visibility  Cloud base" & vbCrLf & vbCrLf &
                        "BLU   8 km        2500 ft" & vbCrLf &
                        "WHT   5 km        1500 ft" & vbCrLf &
                        "GRN   3.7 km       700 ft" & vbCrLf &
                        "YLO   1.6 km       300 ft" & vbCrLf &
                        "AMB   0.8 km       200 ft" & vbCrLf &
                        "RED   below AMB"
    End Sub

End Class
