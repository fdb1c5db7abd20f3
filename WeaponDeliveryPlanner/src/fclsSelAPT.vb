''' <summary>
''' Picks an airport of the current theater. It starts on fclsMain.intSelApt; on OK, AptId holds
''' the chosen airport's id and cntDataCard.AptName its name.
''' </summary>
Public Class fclsSelAPT

    Public CountryId As Integer
    Public AptId As Integer

    Private L As New F4Utils.CampLib

    ''' <summary>
    ''' The card shows the default instance again and again, so the list is filled on every show.
    ''' </summary>
    Private Sub fclsSelAPT_VisibleChanged(sender As Object, e As EventArgs) Handles MyBase.VisibleChanged
        If Not Visible Then Exit Sub
        Dim TRow As Integer = fclsMain.GetTheaterRow(fclsMain.GetTheaterID(fclsMain.ThrDatabaseName))
        Dim Base As Integer = fclsMain.TheaterTable(TRow).base
        Dim AName As String
        lsbAirport.Items.Clear()
        For i As Integer = 0 To fclsMain.AirportTable.Length - 1
            If fclsMain.CountryTable(fclsMain.GetCountryRow(fclsMain.AirportTable(i).countryId)).theaterId <> Base Then Continue For
            AName = L.FixName(New String(fclsMain.AirportTable(i).name))
            lsbAirport.Items.Add(AName)
            If fclsMain.AirportTable(i).id = fclsMain.intSelApt Then lsbAirport.SelectedItem = AName
        Next
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If lsbAirport.SelectedIndex = -1 Then Exit Sub
        fclsMain.cntDataCard.AptName = CStr(lsbAirport.SelectedItem)
        AptId = fclsMain.GetAirportID(fclsMain.cntDataCard.AptName, fclsMain.ThrDatabaseName)
        DialogResult = DialogResult.OK
    End Sub

End Class
