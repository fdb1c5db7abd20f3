' Fills the communications card on the data card control from the five package slots and the
' selected airport. FillCommCard reads shared state from fclsMain: the load and flight-selection
' flags, the airport table and the selected airport. It also reads the Packages array and the
' values already entered in this control's radio-frequency and TACAN boxes. From these it writes
' one row of labels and text boxes per package. After the rows it calls SetRouteStpts and
' FillFltPlan, then sets the standard QNH and transition level boxes, and it writes nothing while
' fclsMain is not loaded or a flight is being selected.
Partial Public Class cntDataCard
    Inherits System.Windows.Forms.UserControl

#Region "Variables"
#End Region

#Region "Commo Card"
    ''' <summary>
    ''' Rebuilds every comm-card field on each call, so it can be rerun after any change to
    ''' packages, airport or radio entries. Each of the five rows is overwritten either with data or
    ''' with empty text, so no value from an earlier package stays on screen.
    ''' </summary>
    Public Sub FillCommCard()
        ' Skips all work until fclsMain has finished loading and while a flight is being selected,
        ' so the card is never filled during either of those states.
        If fclsMain.blnLoaded = True AndAlso fclsMain.blnSelectingFlight = False Then
            ' Converts the selected airport id into its row index in AirportTable; the TL of that
            ' row sets both the transition altitude and the format of every hold altitude below.
            Dim ap As Integer = fclsMain.GetAirportRow(fclsMain.intSelApt)
            Dim TransitLvl As Integer
            ' A TL of 0 is treated as no level set, so level 180 is used: TL 0 gives TransitLvl
            ' 180 and TransitAlt 18000, while TL 70 gives TransitAlt 7000.
            If fclsMain.AirportTable(ap).TL = 0 Then
                TransitLvl = 180
            Else
                TransitLvl = fclsMain.AirportTable(ap).TL
            End If
            ' Transition altitude in feet; it is shown only on rows that have a push time.
            Dim TransitAlt As Integer = TransitLvl * 100

            ' The card header joins the package and mission labels with a single space.
            lblCommPackage.Text = lblPackage1.Text & " " & lblMission.Text

            ' The checked radio button marks that package's callsign with "* " and the others get
            ' two spaces, so the callsigns stay aligned. These labels must be set before the
            ' per-row blocks, because each row later copies its callsign label into lblCommCallsN,
            ' star included.
            If rbnCallsign1.Checked = True Then
                lblCommCallsign1.Text = "* " & Packages(0).Callsign
            Else
                lblCommCallsign1.Text = "  " & Packages(0).Callsign
            End If
            If rbnCallsign2.Checked = True Then
                lblCommCallsign2.Text = "* " & Packages(1).Callsign
            Else
                lblCommCallsign2.Text = "  " & Packages(1).Callsign
            End If
            If rbnCallsign3.Checked = True Then
                lblCommCallsign3.Text = "* " & Packages(2).Callsign
            Else
                lblCommCallsign3.Text = "  " & Packages(2).Callsign
            End If
            If rbnCallsign4.Checked = True Then
                lblCommCallsign4.Text = "* " & Packages(3).Callsign
            Else
                lblCommCallsign4.Text = "  " & Packages(3).Callsign
            End If
            If rbnCallsign5.Checked = True Then
                lblCommCallsign5.Text = "* " & Packages(4).Callsign
            Else
                lblCommCallsign5.Text = "  " & Packages(4).Callsign
            End If

            ' For row 1, a Callsign that is Nothing or empty blanks all fourteen fields of the
            ' row, including the callsign label prefixed above, so an unused slot shows nothing.
            ' Packages must hold at least five entries, since indices 0 to 4 are read without a
            ' check.
            If Packages(0).Callsign = Nothing Or Packages(0).Callsign = "" Then
                lblCommCallsign1.Text = ""
                lblCommAc1.Text = ""
                lblCommTask1.Text = ""
                lblCommTO1.Text = ""
                lblCommTaxi1.Text = ""
                txtCommHoldPt1.Text = ""
                txtCommHoldAlt1.Text = ""
                lblCommCalls1.Text = ""
                lblCommFreq1.Text = ""
                lblCommTcn1.Text = ""
                txtCommTransAlt1.Text = ""
                lblCommPushTime1.Text = ""
                lblCommPushAlt1.Text = ""
                lblCommTot1.Text = ""
            Else
                ' Without a takeoff time, the taxi time and holding point are not shown either, so
                ' all four fields are cleared together.
                If Packages(0).TakeOffTime = Nothing Then
                    lblCommTO1.Text = ""
                    lblCommTaxi1.Text = ""
                    txtCommHoldPt1.Text = ""
                    txtCommHoldAlt1.Text = ""
                Else
                    lblCommTO1.Text = L.GetTime(Packages(0).TakeOffTime)
                    ' Taxi time is counted back from takeoff by the shared TaxiTime value, then
                    ' formatted by L.GetTime like the other times on the card.
                    lblCommTaxi1.Text = L.GetTime(Packages(0).TakeOffTime - TaxiTime)
                    txtCommHoldPt1.Text = Packages(0).HoldStptStr
                    ' Hold altitudes at or above the transition altitude are shown as flight
                    ' levels, and those below it as feet. With TransitLvl 180, a HoldAlt of 20000
                    ' shows "FL200" and 12000 shows "12000'".
                    If Packages(0).HoldAlt >= TransitLvl * 100 Then
                        txtCommHoldAlt1.Text = "FL" & (Packages(0).HoldAlt / 100)
                    Else
                        txtCommHoldAlt1.Text = Packages(0).HoldAlt & "'"
                    End If
                End If
                ' The transition altitude, push time and push altitude appear only when a push
                ' time exists; the transition altitude is the same airport-wide value on every
                ' row.
                If Packages(0).PushTime = Nothing Then
                    txtCommTransAlt1.Text = ""
                    lblCommPushTime1.Text = ""
                    lblCommPushAlt1.Text = ""
                Else
                    txtCommTransAlt1.Text = TransitAlt & "'"
                    lblCommPushTime1.Text = L.GetTime(Packages(0).PushTime)
                    lblCommPushAlt1.Text = Packages(0).PushAlt & "'"
                End If
                ' Time on target is checked on its own, so a row can show a TOT while its takeoff
                ' and push fields are blank.
                If Packages(0).TargetTime = Nothing Then
                    lblCommTot1.Text = ""
                Else
                    lblCommTot1.Text = L.GetTime(Packages(0).TargetTime)
                End If
                ' Aircraft count and type share one label, separated by a space.
                lblCommAc1.Text = Packages(0).AC_Nr & " " & Packages(0).AC_Type
                ' Copies the callsign label rather than the package field, so the "* " marker of
                ' the selected package also appears in this column.
                lblCommCalls1.Text = lblCommCallsign1.Text
                lblCommTask1.Text = Packages(0).Task
                ' Frequency and TACAN come from this control's own text boxes for slot 1, not from
                ' the package record, so they show whatever was last entered there.
                lblCommFreq1.Text = txtC1_VHF.Text
                lblCommTcn1.Text = txtTCN_1.Text
            End If
            ' Row 2 repeats the row 1 logic for Packages(1) and the second set of controls, with
            ' the same blanking and formatting rules.
            If Packages(1).Callsign = Nothing Or Packages(1).Callsign = "" Then
                lblCommCallsign2.Text = ""
                lblCommAc2.Text = ""
                lblCommTask2.Text = ""
                lblCommTO2.Text = ""
                lblCommTaxi2.Text = ""
                txtCommHoldPt2.Text = ""
                txtCommHoldAlt2.Text = ""
                lblCommCalls2.Text = ""
                lblCommFreq2.Text = ""
                lblCommTcn2.Text = ""
                txtCommTransAlt2.Text = ""
                lblCommPushTime2.Text = ""
                lblCommPushAlt2.Text = ""
                lblCommTot2.Text = ""
            Else
                If Packages(1).TakeOffTime = Nothing Then
                    lblCommTO2.Text = ""
                    lblCommTaxi2.Text = ""
                    txtCommHoldPt2.Text = ""
                    txtCommHoldAlt2.Text = ""
                Else
                    lblCommTO2.Text = L.GetTime(Packages(1).TakeOffTime)
                    lblCommTaxi2.Text = L.GetTime(Packages(1).TakeOffTime - TaxiTime)
                    txtCommHoldPt2.Text = Packages(1).HoldStptStr
                    If Packages(1).HoldAlt >= TransitLvl * 100 Then
                        txtCommHoldAlt2.Text = "FL" & (Packages(1).HoldAlt / 100)
                    Else
                        txtCommHoldAlt2.Text = Packages(1).HoldAlt & "'"
                    End If
                End If
                If Packages(1).PushTime = Nothing Then
                    txtCommTransAlt2.Text = ""
                    lblCommPushTime2.Text = ""
                    lblCommPushAlt2.Text = ""
                Else
                    txtCommTransAlt2.Text = TransitAlt & "'"
                    lblCommPushTime2.Text = L.GetTime(Packages(1).PushTime)
                    lblCommPushAlt2.Text = Packages(1).PushAlt & "'"
                End If
                If Packages(1).TargetTime = Nothing Then
                    lblCommTot2.Text = ""
                Else
                    lblCommTot2.Text = L.GetTime(Packages(1).TargetTime)
                End If
                lblCommAc2.Text = Packages(1).AC_Nr & " " & Packages(1).AC_Type
                lblCommCalls2.Text = lblCommCallsign2.Text
                lblCommTask2.Text = Packages(1).Task
                lblCommFreq2.Text = txtC2_VHF.Text
                lblCommTcn2.Text = txtTCN_2.Text
            End If
            ' Row 3 applies the same logic to Packages(2).
            If Packages(2).Callsign = Nothing Or Packages(2).Callsign = "" Then
                lblCommCallsign3.Text = ""
                lblCommAc3.Text = ""
                lblCommTask3.Text = ""
                lblCommTO3.Text = ""
                lblCommTaxi3.Text = ""
                txtCommHoldPt3.Text = ""
                txtCommHoldAlt3.Text = ""
                lblCommCalls3.Text = ""
                lblCommFreq3.Text = ""
                lblCommTcn3.Text = ""
                txtCommTransAlt3.Text = ""
                lblCommPushTime3.Text = ""
                lblCommPushAlt3.Text = ""
                lblCommTot3.Text = ""
            Else
                If Packages(2).TakeOffTime = Nothing Then
                    lblCommTO3.Text = ""
                    lblCommTaxi3.Text = ""
                    txtCommHoldPt3.Text = ""
                    txtCommHoldAlt3.Text = ""
                Else
                    lblCommTO3.Text = L.GetTime(Packages(2).TakeOffTime)
                    lblCommTaxi3.Text = L.GetTime(Packages(2).TakeOffTime - TaxiTime)
                    txtCommHoldPt3.Text = Packages(2).HoldStptStr
                    If Packages(2).HoldAlt >= TransitLvl * 100 Then
                        txtCommHoldAlt3.Text = "FL" & (Packages(2).HoldAlt / 100)
                    Else
                        txtCommHoldAlt3.Text = Packages(2).HoldAlt & "'"
                    End If
                End If
                If Packages(2).PushTime = Nothing Then
                    txtCommTransAlt3.Text = ""
                    lblCommPushTime3.Text = ""
                    lblCommPushAlt3.Text = ""
                Else
                    txtCommTransAlt3.Text = TransitAlt & "'"
                    lblCommPushTime3.Text = L.GetTime(Packages(2).PushTime)
                    lblCommPushAlt3.Text = Packages(2).PushAlt & "'"
                End If
                If Packages(2).TargetTime = Nothing Then
                    lblCommTot3.Text = ""
                Else
                    lblCommTot3.Text = L.GetTime(Packages(2).TargetTime)
                End If
                lblCommAc3.Text = Packages(2).AC_Nr & " " & Packages(2).AC_Type
                lblCommCalls3.Text = lblCommCallsign3.Text
                lblCommTask3.Text = Packages(2).Task
                lblCommFreq3.Text = txtC3_VHF.Text
                lblCommTcn3.Text = txtTCN_3.Text
            End If
            ' Row 4 applies the same logic to Packages(3).
            If Packages(3).Callsign = Nothing Or Packages(3).Callsign = "" Then
                lblCommCallsign4.Text = ""
                lblCommAc4.Text = ""
                lblCommTask4.Text = ""
                lblCommTO4.Text = ""
                lblCommTaxi4.Text = ""
                txtCommHoldPt4.Text = ""
                txtCommHoldAlt4.Text = ""
                lblCommCalls4.Text = ""
                lblCommFreq4.Text = ""
                lblCommTcn4.Text = ""
                txtCommTransAlt4.Text = ""
                lblCommPushTime4.Text = ""
                lblCommPushAlt4.Text = ""
                lblCommTot4.Text = ""
            Else
                If Packages(3).TakeOffTime = Nothing Then
                    lblCommTO4.Text = ""
                    lblCommTaxi4.Text = ""
                    txtCommHoldPt4.Text = ""
                    txtCommHoldAlt4.Text = ""
                Else
                    lblCommTO4.Text = L.GetTime(Packages(3).TakeOffTime)
                    lblCommTaxi4.Text = L.GetTime(Packages(3).TakeOffTime - TaxiTime)
                    txtCommHoldPt4.Text = Packages(3).HoldStptStr
                    If Packages(3).HoldAlt >= TransitLvl * 100 Then
                        txtCommHoldAlt4.Text = "FL" & (Packages(3).HoldAlt / 100)
                    Else
                        txtCommHoldAlt4.Text = Packages(3).HoldAlt & "'"
                    End If
                End If
                If Packages(3).PushTime = Nothing Then
                    txtCommTransAlt4.Text = ""
                    lblCommPushTime4.Text = ""
                    lblCommPushAlt4.Text = ""
                Else
                    txtCommTransAlt4.Text = TransitAlt & "'"
                    lblCommPushTime4.Text = L.GetTime(Packages(3).PushTime)
                    lblCommPushAlt4.Text = Packages(3).PushAlt & "'"
                End If
                If Packages(3).TargetTime = Nothing Then
                    lblCommTot4.Text = ""
                Else
                    lblCommTot4.Text = L.GetTime(Packages(3).TargetTime)
                End If
                lblCommAc4.Text = Packages(3).AC_Nr & " " & Packages(3).AC_Type
                lblCommCalls4.Text = lblCommCallsign4.Text
                lblCommTask4.Text = Packages(3).Task
                lblCommFreq4.Text = txtC4_VHF.Text
                lblCommTcn4.Text = txtTCN_4.Text
            End If
            ' Row 5 applies the same logic to Packages(4); any change to the row layout or formats
            ' must be made in all five blocks to keep the rows consistent.
            If Packages(4).Callsign = Nothing Or Packages(4).Callsign = "" Then
                lblCommCallsign5.Text = ""
                lblCommAc5.Text = ""
                lblCommTask5.Text = ""
                lblCommTO5.Text = ""
                lblCommTaxi5.Text = ""
                txtCommHoldPt5.Text = ""
                txtCommHoldAlt5.Text = ""
                lblCommCalls5.Text = ""
                lblCommFreq5.Text = ""
                lblCommTcn5.Text = ""
                txtCommTransAlt5.Text = ""
                lblCommPushTime5.Text = ""
                lblCommPushAlt5.Text = ""
                lblCommTot5.Text = ""
            Else
                If Packages(4).TakeOffTime = Nothing Then
                    lblCommTO5.Text = ""
                    lblCommTaxi5.Text = ""
                    txtCommHoldPt5.Text = ""
                    txtCommHoldAlt5.Text = ""
                Else
                    lblCommTO5.Text = L.GetTime(Packages(4).TakeOffTime)
                    lblCommTaxi5.Text = L.GetTime(Packages(4).TakeOffTime - TaxiTime)
                    txtCommHoldPt5.Text = Packages(4).HoldStptStr
                    If Packages(4).HoldAlt >= TransitLvl * 100 Then
                        txtCommHoldAlt5.Text = "FL" & (Packages(4).HoldAlt / 100)
                    Else
                        txtCommHoldAlt5.Text = Packages(4).HoldAlt & "'"
                    End If
                End If
                If Packages(4).PushTime = Nothing Then
                    txtCommTransAlt5.Text = ""
                    lblCommPushTime5.Text = ""
                    lblCommPushAlt5.Text = ""
                Else
                    txtCommTransAlt5.Text = TransitAlt & "'"
                    lblCommPushTime5.Text = L.GetTime(Packages(4).PushTime)
                    lblCommPushAlt5.Text = Packages(4).PushAlt & "'"
                End If
                If Packages(4).TargetTime = Nothing Then
                    lblCommTot5.Text = ""
                Else
                    lblCommTot5.Text = L.GetTime(Packages(4).TargetTime)
                End If
                lblCommAc5.Text = Packages(4).AC_Nr & " " & Packages(4).AC_Type
                lblCommCalls5.Text = lblCommCallsign5.Text
                lblCommTask5.Text = Packages(4).Task
                lblCommFreq5.Text = txtC5_VHF.Text
                lblCommTcn5.Text = txtTCN_5.Text
            End If
            ' Route steerpoints are set and the flight plan is filled only after all five rows are
            ' written, and only when the load and selection guard above has passed.
            SetRouteStpts()
            FillFltPlan()

            'Flight Plan 
            If blnKmSm = True Then
                ' When blnKmSm is True, standard pressure is shown in hectopascals (1013);
                ' otherwise it is shown in inches of mercury (29.92).
                txtStdQnh.Text = "1013"
            Else
                txtStdQnh.Text = "29.92"
            End If
            ' Shows the level rather than the altitude, for example "FL180" when the airport TL
            ' was 0.
            txtTransitLvl.Text = "FL" & TransitLvl
        End If
    End Sub
#End Region
End Class
