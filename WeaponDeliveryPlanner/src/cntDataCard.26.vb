' Fills the arrival and alternate runway drop-downs of the data card from the shared airport
' table, and seeds the five flights' aircraft counts and fixed IDM and TCN strings. FillArrRWY and
' FillAltnRWY share one pattern: they resolve the airport ID to a row through
' fclsMain.GetAirportRow, read the row's four runway slots, store each slot's ILS frequency as
' text in the ArrILS or AltnILS fields, rebuild the combo box and select a runway. FillBasicFlight
' reads Packages and writes only tblFlight.
Partial Public Class cntDataCard
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Rwy is either "0", which picks the first list entry, or a runway number to select by its
    ''' text.
    ''' </summary>
    Public Sub FillArrRWY(ByVal ID As Integer, ByVal Rwy As String)
        Dim iAirportRow As Integer
        Dim oNewRwy1 As String
        Dim oNewRwy2 As String
        Dim oNewRwy3 As String
        Dim oNewRwy4 As String

        ' ID -1 (a carrier or no airport) has no airport row, where GetAirportRow would give
        ' row 0, so it gets no runways.
        If ID = -1 Then cboArrRWY.Items.Clear() : Exit Sub
        iAirportRow = fclsMain.GetAirportRow(ID)
        oNewRwy1 = fclsMain.AirportTable(iAirportRow).runway(0).nr
        oNewRwy2 = fclsMain.AirportTable(iAirportRow).runway(1).nr
        oNewRwy3 = fclsMain.AirportTable(iAirportRow).runway(2).nr
        oNewRwy4 = fclsMain.AirportTable(iAirportRow).runway(3).nr

        ' Frequencies are held in hundredths and shown with two decimals, so 11130 becomes
        ' "111.30". The four ILS fields follow runway slot order, not the combo box order built
        ' below.
        ArrILS1 = Format(fclsMain.AirportTable(iAirportRow).runway(0).ilsFreq / 100, "#.#0")
        ArrILS2 = Format(fclsMain.AirportTable(iAirportRow).runway(1).ilsFreq / 100, "#.#0")
        ArrILS3 = Format(fclsMain.AirportTable(iAirportRow).runway(2).ilsFreq / 100, "#.#0")
        ArrILS4 = Format(fclsMain.AirportTable(iAirportRow).runway(3).ilsFreq / 100, "#.#0")


        ' The list is rebuilt from scratch on every call, so runways of an airport chosen earlier
        ' never remain.
        cboArrRWY.Items.Clear()

        ' An empty first slot puts the "No RWYs" placeholder first, so the list always has at
        ' least one entry. Empty later slots are skipped, so the list can be shorter than four.
        If oNewRwy1 <> "" Then
            cboArrRWY.Items.Add(oNewRwy1)
        Else
            cboArrRWY.Items.Add("No RWYs")
        End If

        If oNewRwy2 <> "" Then
            cboArrRWY.Items.Add(oNewRwy2)
        End If

        If oNewRwy3 <> "" Then
            cboArrRWY.Items.Add(oNewRwy3)
        End If

        If oNewRwy4 <> "" Then
            cboArrRWY.Items.Add(oNewRwy4)
        End If

        ' Selecting index 0 first gives a default before the requested runway is tried below.
        If cboArrRWY.Items.Count <> 0 Then
            cboArrRWY.SelectedIndex = 0
        End If

        ' When Rwy is not "0", selection is by matching text, so Rwy must equal a runway number
        ' exactly as stored in the table.
        If Rwy = "0" Then
            cboArrRWY.SelectedIndex = 0
        Else
            cboArrRWY.SelectedItem = Rwy
        End If
    End Sub

    ''' <summary>
    ''' Same steps as FillArrRWY, but for the alternate airport, filling cboAltnRWY and the AltnILS
    ''' fields.
    ''' </summary>
    Public Sub FillAltnRWY(ByVal ID As Integer, ByVal Rwy As String)
        Dim iAirportRow As Integer
        Dim oNewRwy1 As String
        Dim oNewRwy2 As String
        Dim oNewRwy3 As String
        Dim oNewRwy4 As String

        ' ID -1 (a carrier or no airport) has no airport row, where GetAirportRow would give
        ' row 0, so it gets no runways.
        If ID = -1 Then cboAltnRWY.Items.Clear() : Exit Sub
        iAirportRow = fclsMain.GetAirportRow(ID)
        oNewRwy1 = fclsMain.AirportTable(iAirportRow).runway(0).nr
        oNewRwy2 = fclsMain.AirportTable(iAirportRow).runway(1).nr
        oNewRwy3 = fclsMain.AirportTable(iAirportRow).runway(2).nr
        oNewRwy4 = fclsMain.AirportTable(iAirportRow).runway(3).nr

        AltnILS1 = Format(fclsMain.AirportTable(iAirportRow).runway(0).ilsFreq / 100, "#.#0")
        AltnILS2 = Format(fclsMain.AirportTable(iAirportRow).runway(1).ilsFreq / 100, "#.#0")
        AltnILS3 = Format(fclsMain.AirportTable(iAirportRow).runway(2).ilsFreq / 100, "#.#0")
        AltnILS4 = Format(fclsMain.AirportTable(iAirportRow).runway(3).ilsFreq / 100, "#.#0")


        cboAltnRWY.Items.Clear()

        If oNewRwy1 <> "" Then
            cboAltnRWY.Items.Add(oNewRwy1)
        Else
            cboAltnRWY.Items.Add("No RWYs")
        End If

        If oNewRwy2 <> "" Then
            cboAltnRWY.Items.Add(oNewRwy2)
        End If

        If oNewRwy3 <> "" Then
            cboAltnRWY.Items.Add(oNewRwy3)
        End If

        If oNewRwy4 <> "" Then
            cboAltnRWY.Items.Add(oNewRwy4)
        End If

        If cboAltnRWY.Items.Count <> 0 Then
            cboAltnRWY.SelectedIndex = 0
        End If

        If Rwy = "0" Then
            cboAltnRWY.SelectedIndex = 0
        Else
            cboAltnRWY.SelectedItem = Rwy
        End If

    End Sub

    ''' <summary>
    ''' Flight n, counting from 1, gets IDM strings "n-1" to "n-4". Its lead TCN is 11+n, and its
    ''' second TCN is 74+n in a two-ship; in a larger flight the second through fourth TCNs are
    ''' 21+n, 74+n and 84+n, all ending in "Y". For example, flight 3 with four aircraft gets 14Y,
    ''' 24Y, 77Y and 87Y.
    ''' </summary>
    Private Sub FillBasicFlight()
        Dim i As Integer

        ' The counts are copied first because each flight's TCN branch below depends on NrAc.
        For i = 0 To 4
            tblFlight(i).NrAc = Packages(i).AC_Nr
        Next

        tblFlight(0).Lead_IDM = "1-1"
        tblFlight(0).Wing1_IDM = "1-2"
        tblFlight(0).Elem_IDM = "1-3"
        tblFlight(0).Wing4_IDM = "1-4"

        ' With two or fewer aircraft only the lead and first wingman TCNs are written, and
        ' Elem_TCN and Wing4_TCN keep whatever they held before. The IDM strings, by contrast, are
        ' set for all four positions regardless of size.
        If tblFlight(0).NrAc <= 2 Then
            tblFlight(0).Lead_TCN = "12Y"
            tblFlight(0).Wing1_TCN = "75Y"
        Else
            tblFlight(0).Lead_TCN = "12Y"
            tblFlight(0).Wing1_TCN = "22Y"
            tblFlight(0).Elem_TCN = "75Y"
            tblFlight(0).Wing4_TCN = "85Y"
        End If

        tblFlight(1).Lead_IDM = "2-1"
        tblFlight(1).Wing1_IDM = "2-2"
        tblFlight(1).Elem_IDM = "2-3"
        tblFlight(1).Wing4_IDM = "2-4"

        If tblFlight(1).NrAc <= 2 Then
            tblFlight(1).Lead_TCN = "13Y"
            tblFlight(1).Wing1_TCN = "76Y"
        Else
            tblFlight(1).Lead_TCN = "13Y"
            tblFlight(1).Wing1_TCN = "23Y"
            tblFlight(1).Elem_TCN = "76Y"
            tblFlight(1).Wing4_TCN = "86Y"
        End If

        tblFlight(2).Lead_IDM = "3-1"
        tblFlight(2).Wing1_IDM = "3-2"
        tblFlight(2).Elem_IDM = "3-3"
        tblFlight(2).Wing4_IDM = "3-4"

        If tblFlight(2).NrAc <= 2 Then
            tblFlight(2).Lead_TCN = "14Y"
            tblFlight(2).Wing1_TCN = "77Y"
        Else
            tblFlight(2).Lead_TCN = "14Y"
            tblFlight(2).Wing1_TCN = "24Y"
            tblFlight(2).Elem_TCN = "77Y"
            tblFlight(2).Wing4_TCN = "87Y"
        End If

        tblFlight(3).Lead_IDM = "4-1"
        tblFlight(3).Wing1_IDM = "4-2"
        tblFlight(3).Elem_IDM = "4-3"
        tblFlight(3).Wing4_IDM = "4-4"

        If tblFlight(3).NrAc <= 2 Then
            tblFlight(3).Lead_TCN = "15Y"
            tblFlight(3).Wing1_TCN = "78Y"
        Else
            tblFlight(3).Lead_TCN = "15Y"
            tblFlight(3).Wing1_TCN = "25Y"
            tblFlight(3).Elem_TCN = "78Y"
            tblFlight(3).Wing4_TCN = "88Y"
        End If

        tblFlight(4).Lead_IDM = "5-1"
        tblFlight(4).Wing1_IDM = "5-2"
        tblFlight(4).Elem_IDM = "5-3"
        tblFlight(4).Wing4_IDM = "5-4"

        If tblFlight(4).NrAc <= 2 Then
            tblFlight(4).Lead_TCN = "16Y"
            tblFlight(4).Wing1_TCN = "79Y"
        Else
            tblFlight(4).Lead_TCN = "16Y"
            tblFlight(4).Wing1_TCN = "26Y"
            tblFlight(4).Elem_TCN = "79Y"
            tblFlight(4).Wing4_TCN = "89Y"
        End If
    End Sub

End Class
