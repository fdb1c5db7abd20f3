' Handles user edits on the data card control and pushes them into the shared mission state held
' by fclsMain. Fuel boxes for rows 10 to 24 recalculate through CalculateFuel on each key release
' once a mission is loaded. The row matching the selected flight's waypoint count also sets
' AltnFuel. Formation boxes open a modal fclsFormation editor and can apply one value to all rows
' through SetAllFormationsSame. ALOW, MSL, bingo and EWS comment boxes commit on Leave into
' fclsMain.CampICP or fclsMain.CampEWS, clear fclsMain.cntDTC.blnCallsignSaved and then call
' Check_Saved_Status, while the weapon boxes only switch which picker controls are visible,
' seeding them from the DTC's selections.
Imports BMSUtils.clsUnitData
Imports BMSUtils.clsWeaponData
Imports BMSUtils.modBMSLib

Partial Public Class cntDataCard
    Inherits System.Windows.Forms.UserControl

#Region "                          <<<<<<<<<<<<<<<<<<<  Events  >>>>>>>>>>>>>>>>>>>"

    ''' <summary>
    ''' Fires on every key release in the row 10 fuel box, so the fuel plan is recomputed per
    ''' keystroke, including keys such as arrows that leave the text unchanged. The handlers for
    ''' rows 11 to 24 below follow the same pattern, each with its own row number.
    ''' </summary>
    Private Sub txtFuel10_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtFuel10.KeyUp
        ' Without a loaded mission, keystrokes are ignored entirely, so FlightTable and
        ' SelFlightNr are only read once a mission is in place.
        If fclsMain.blnMissionLoaded Then
            ' Only an empty box is filtered out; any other text, numeric or not, is passed on as
            ' typed to AltnFuel and CalculateFuel.
            If txtFuel10.Text = "" Then Exit Sub
            ' Only the row whose number equals the selected flight's numWaypoints also sets
            ' AltnFuel. Example: with 10 waypoints, typing 2500 here sets AltnFuel to 2500 and
            ' then recalculates row 10; with 12 waypoints, only the recalculation happens.
            If CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).numWaypoints = 10 Then AltnFuel = txtFuel10.Text
            ' The row number tells CalculateFuel which waypoint the typed value belongs to;
            ' AltnFuel is set before this call, so any use of it inside CalculateFuel already gets
            ' the new value.
            CalculateFuel(txtFuel10.Text, 10)
        End If
    End Sub

    Private Sub txtFuel11_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtFuel11.KeyUp
        If fclsMain.blnMissionLoaded Then
            If txtFuel11.Text = "" Then Exit Sub
            ' Row 11: AltnFuel changes only for a flight with exactly 11 waypoints; for any other
            ' count the text goes to CalculateFuel alone.
            If CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).numWaypoints = 11 Then AltnFuel = txtFuel11.Text
            CalculateFuel(txtFuel11.Text, 11)
        End If
    End Sub

    Private Sub txtFuel12_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtFuel12.KeyUp
        If fclsMain.blnMissionLoaded Then
            If txtFuel12.Text = "" Then Exit Sub
            If CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).numWaypoints = 12 Then AltnFuel = txtFuel12.Text
            CalculateFuel(txtFuel12.Text, 12)
        End If
    End Sub

    Private Sub txtFuel13_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtFuel13.KeyUp
        If fclsMain.blnMissionLoaded Then
            If txtFuel13.Text = "" Then Exit Sub
            If CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).numWaypoints = 13 Then AltnFuel = txtFuel13.Text
            CalculateFuel(txtFuel13.Text, 13)
        End If
    End Sub

    Private Sub txtFuel14_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtFuel14.KeyUp
        If fclsMain.blnMissionLoaded Then
            If txtFuel14.Text = "" Then Exit Sub
            If CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).numWaypoints = 14 Then AltnFuel = txtFuel14.Text
            CalculateFuel(txtFuel14.Text, 14)
        End If
    End Sub

    Private Sub txtFuel15_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtFuel15.KeyUp
        If fclsMain.blnMissionLoaded Then
            If txtFuel15.Text = "" Then Exit Sub
            If CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).numWaypoints = 15 Then AltnFuel = txtFuel15.Text
            CalculateFuel(txtFuel15.Text, 15)
        End If
    End Sub

    Private Sub txtFuel16_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtFuel16.KeyUp
        If fclsMain.blnMissionLoaded Then
            If txtFuel16.Text = "" Then Exit Sub
            If CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).numWaypoints = 16 Then AltnFuel = txtFuel16.Text
            CalculateFuel(txtFuel16.Text, 16)
        End If
    End Sub

    Private Sub txtFuel17_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtFuel17.KeyUp
        If fclsMain.blnMissionLoaded Then
            If txtFuel17.Text = "" Then Exit Sub
            If CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).numWaypoints = 17 Then AltnFuel = txtFuel17.Text
            CalculateFuel(txtFuel17.Text, 17)
        End If
    End Sub

    Private Sub txtFuel18_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtFuel18.KeyUp
        If fclsMain.blnMissionLoaded Then
            If txtFuel18.Text = "" Then Exit Sub
            If CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).numWaypoints = 18 Then AltnFuel = txtFuel18.Text
            CalculateFuel(txtFuel18.Text, 18)
        End If
    End Sub

    Private Sub txtFuel19_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtFuel19.KeyUp
        If fclsMain.blnMissionLoaded Then
            If txtFuel19.Text = "" Then Exit Sub
            If CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).numWaypoints = 19 Then AltnFuel = txtFuel19.Text
            CalculateFuel(txtFuel19.Text, 19)
        End If
    End Sub

    Private Sub txtFuel20_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtFuel20.KeyUp
        If fclsMain.blnMissionLoaded Then
            If txtFuel20.Text = "" Then Exit Sub
            If CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).numWaypoints = 20 Then AltnFuel = txtFuel20.Text
            CalculateFuel(txtFuel20.Text, 20)
        End If
    End Sub

    Private Sub txtFuel21_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtFuel21.KeyUp
        If fclsMain.blnMissionLoaded Then
            If txtFuel21.Text = "" Then Exit Sub
            If CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).numWaypoints = 21 Then AltnFuel = txtFuel21.Text
            CalculateFuel(txtFuel21.Text, 21)
        End If
    End Sub

    Private Sub txtFuel22_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtFuel22.KeyUp
        If fclsMain.blnMissionLoaded Then
            If txtFuel22.Text = "" Then Exit Sub
            If CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).numWaypoints = 22 Then AltnFuel = txtFuel22.Text
            CalculateFuel(txtFuel22.Text, 22)
        End If
    End Sub

    Private Sub txtFuel23_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtFuel23.KeyUp
        If fclsMain.blnMissionLoaded Then
            If Me.txtFuel23.Text = "" Then Exit Sub
            If CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).numWaypoints = 23 Then AltnFuel = txtFuel23.Text
            CalculateFuel(Me.txtFuel23.Text, 23)
        End If
    End Sub

    ''' <summary>
    ''' Row 24 is the highest fuel row handled here, so a flight with more than 24 waypoints never
    ''' gets AltnFuel set from these boxes.
    ''' </summary>
    Private Sub txtFuel24_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtFuel24.KeyUp
        If fclsMain.blnMissionLoaded Then
            If txtFuel24.Text = "" Then Exit Sub
            If CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).numWaypoints = 24 Then AltnFuel = txtFuel24.Text
            CalculateFuel(txtFuel24.Text, 24)
        End If
    End Sub

    ''' <summary>
    ''' Opens the formation editor for row 1, seeded with the current text so the dialog starts from
    ''' what is shown; rows 2 to 24 below repeat this with their own box.
    ''' </summary>
    Private Sub txtFormation1_Click(sender As System.Object, e As System.EventArgs) Handles txtFormation1.Click
        Dim f As New fclsFormation
        f.Formation = Me.txtFormation1.Text
        ' ShowDialog blocks until the editor closes, so its result and the edited Formation can be
        ' read right after it.
        f.ShowDialog()
        ' Any result other than OK, such as closing the window, leaves the box untouched and skips
        ' the apply-to-all step.
        If f.DialogResult = Windows.Forms.DialogResult.OK Then
            txtFormation1.Text = f.Formation
            ' When blnSetAll was set in the editor, the same value also goes through
            ' SetAllFormationsSame, after row 1 already holds it.
            If f.blnSetAll Then SetAllFormationsSame(f.Formation)
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is released here,
        ' after its DialogResult, Formation and blnSetAll have been read.
        f.Dispose()
    End Sub

    Private Sub txtFormation2_Click(sender As System.Object, e As System.EventArgs) Handles txtFormation2.Click
        Dim f As New fclsFormation
        f.Formation = Me.txtFormation2.Text
        f.ShowDialog()
        If f.DialogResult = Windows.Forms.DialogResult.OK Then
            Me.txtFormation2.Text = f.Formation
            If f.blnSetAll Then SetAllFormationsSame(f.Formation)
        End If
        f.Dispose()
    End Sub

    Private Sub txtFormation3_Click(sender As System.Object, e As System.EventArgs) Handles txtFormation3.Click
        Dim f As New fclsFormation
        f.Formation = Me.txtFormation3.Text
        f.ShowDialog()
        If f.DialogResult = Windows.Forms.DialogResult.OK Then
            Me.txtFormation3.Text = f.Formation
            If f.blnSetAll Then SetAllFormationsSame(f.Formation)
        End If
        f.Dispose()
    End Sub

    Private Sub txtFormation4_Click(sender As System.Object, e As System.EventArgs) Handles txtFormation4.Click
        Dim f As New fclsFormation
        f.Formation = Me.txtFormation4.Text
        f.ShowDialog()
        If f.DialogResult = Windows.Forms.DialogResult.OK Then
            Me.txtFormation4.Text = f.Formation
            If f.blnSetAll Then SetAllFormationsSame(f.Formation)
        End If
        f.Dispose()
    End Sub

    Private Sub txtFormation5_Click(sender As System.Object, e As System.EventArgs) Handles txtFormation5.Click
        Dim f As New fclsFormation
        f.Formation = Me.txtFormation5.Text
        f.ShowDialog()
        If f.DialogResult = Windows.Forms.DialogResult.OK Then
            Me.txtFormation5.Text = f.Formation
            If f.blnSetAll Then SetAllFormationsSame(f.Formation)
        End If
        f.Dispose()
    End Sub

    Private Sub txtFormation6_Click(sender As System.Object, e As System.EventArgs) Handles txtFormation6.Click
        Dim f As New fclsFormation
        f.Formation = Me.txtFormation6.Text
        f.ShowDialog()
        If f.DialogResult = Windows.Forms.DialogResult.OK Then
            Me.txtFormation6.Text = f.Formation
            If f.blnSetAll Then SetAllFormationsSame(f.Formation)
        End If
        f.Dispose()
    End Sub

    Private Sub txtFormation7_Click(sender As System.Object, e As System.EventArgs) Handles txtFormation7.Click
        Dim f As New fclsFormation
        f.Formation = Me.txtFormation7.Text
        f.ShowDialog()
        If f.DialogResult = Windows.Forms.DialogResult.OK Then
            Me.txtFormation7.Text = f.Formation
            If f.blnSetAll Then SetAllFormationsSame(f.Formation)
        End If
        f.Dispose()
    End Sub

    Private Sub txtFormation8_Click(sender As System.Object, e As System.EventArgs) Handles txtFormation8.Click
        Dim f As New fclsFormation
        f.Formation = Me.txtFormation8.Text
        f.ShowDialog()
        If f.DialogResult = Windows.Forms.DialogResult.OK Then
            Me.txtFormation8.Text = f.Formation
            If f.blnSetAll Then SetAllFormationsSame(f.Formation)
        End If
        f.Dispose()
    End Sub

    Private Sub txtFormation9_Click(sender As System.Object, e As System.EventArgs) Handles txtFormation9.Click
        Dim f As New fclsFormation
        f.Formation = Me.txtFormation9.Text
        f.ShowDialog()
        If f.DialogResult = Windows.Forms.DialogResult.OK Then
            Me.txtFormation9.Text = f.Formation
            If f.blnSetAll Then SetAllFormationsSame(f.Formation)
        End If
        f.Dispose()
    End Sub

    Private Sub txtFormation10_Click(sender As System.Object, e As System.EventArgs) Handles txtFormation10.Click
        Dim f As New fclsFormation
        f.Formation = Me.txtFormation10.Text
        f.ShowDialog()
        If f.DialogResult = Windows.Forms.DialogResult.OK Then
            Me.txtFormation10.Text = f.Formation
            If f.blnSetAll Then SetAllFormationsSame(f.Formation)
        End If
        f.Dispose()
    End Sub

    Private Sub txtFormation11_Click(sender As System.Object, e As System.EventArgs) Handles txtFormation11.Click
        Dim f As New fclsFormation
        f.Formation = Me.txtFormation11.Text
        f.ShowDialog()
        If f.DialogResult = Windows.Forms.DialogResult.OK Then
            Me.txtFormation11.Text = f.Formation
            If f.blnSetAll Then SetAllFormationsSame(f.Formation)
        End If
        f.Dispose()
    End Sub

    Private Sub txtFormation12_Click(sender As System.Object, e As System.EventArgs) Handles txtFormation12.Click
        Dim f As New fclsFormation
        f.Formation = Me.txtFormation12.Text
        f.ShowDialog()
        If f.DialogResult = Windows.Forms.DialogResult.OK Then
            Me.txtFormation12.Text = f.Formation
            If f.blnSetAll Then SetAllFormationsSame(f.Formation)
        End If
        f.Dispose()
    End Sub

    Private Sub txtFormation13_Click(sender As System.Object, e As System.EventArgs) Handles txtFormation13.Click
        Dim f As New fclsFormation
        f.Formation = Me.txtFormation13.Text
        f.ShowDialog()
        If f.DialogResult = Windows.Forms.DialogResult.OK Then
            Me.txtFormation13.Text = f.Formation
            If f.blnSetAll Then SetAllFormationsSame(f.Formation)
        End If
        f.Dispose()
    End Sub

    Private Sub txtFormation14_Click(sender As System.Object, e As System.EventArgs) Handles txtFormation14.Click
        Dim f As New fclsFormation
        f.Formation = Me.txtFormation14.Text
        f.ShowDialog()
        If f.DialogResult = Windows.Forms.DialogResult.OK Then
            Me.txtFormation14.Text = f.Formation
            If f.blnSetAll Then SetAllFormationsSame(f.Formation)
        End If
        f.Dispose()
    End Sub

    Private Sub txtFormation15_Click(sender As System.Object, e As System.EventArgs) Handles txtFormation15.Click
        Dim f As New fclsFormation
        f.Formation = Me.txtFormation15.Text
        f.ShowDialog()
        If f.DialogResult = Windows.Forms.DialogResult.OK Then
            Me.txtFormation15.Text = f.Formation
            If f.blnSetAll Then SetAllFormationsSame(f.Formation)
        End If
        f.Dispose()
    End Sub

    Private Sub txtFormation16_Click(sender As System.Object, e As System.EventArgs) Handles txtFormation16.Click
        Dim f As New fclsFormation
        f.Formation = Me.txtFormation16.Text
        f.ShowDialog()
        If f.DialogResult = Windows.Forms.DialogResult.OK Then
            Me.txtFormation16.Text = f.Formation
            If f.blnSetAll Then SetAllFormationsSame(f.Formation)
        End If
        f.Dispose()
    End Sub

    Private Sub txtFormation17_Click(sender As System.Object, e As System.EventArgs) Handles txtFormation17.Click
        Dim f As New fclsFormation
        f.Formation = Me.txtFormation17.Text
        f.ShowDialog()
        If f.DialogResult = Windows.Forms.DialogResult.OK Then
            Me.txtFormation17.Text = f.Formation
            If f.blnSetAll Then SetAllFormationsSame(f.Formation)
        End If
        f.Dispose()
    End Sub

    Private Sub txtFormation18_Click(sender As System.Object, e As System.EventArgs) Handles txtFormation18.Click
        Dim f As New fclsFormation
        f.Formation = Me.txtFormation18.Text
        f.ShowDialog()
        If f.DialogResult = Windows.Forms.DialogResult.OK Then
            Me.txtFormation18.Text = f.Formation
            If f.blnSetAll Then SetAllFormationsSame(f.Formation)
        End If
        f.Dispose()
    End Sub

    Private Sub txtFormation19_Click(sender As System.Object, e As System.EventArgs) Handles txtFormation19.Click
        Dim f As New fclsFormation
        f.Formation = Me.txtFormation19.Text
        f.ShowDialog()
        If f.DialogResult = Windows.Forms.DialogResult.OK Then
            Me.txtFormation19.Text = f.Formation
            If f.blnSetAll Then SetAllFormationsSame(f.Formation)
        End If
        f.Dispose()
    End Sub

    Private Sub txtFormation20_Click(sender As System.Object, e As System.EventArgs) Handles txtFormation20.Click
        Dim f As New fclsFormation
        f.Formation = Me.txtFormation20.Text
        f.ShowDialog()
        If f.DialogResult = Windows.Forms.DialogResult.OK Then
            Me.txtFormation20.Text = f.Formation
            If f.blnSetAll Then SetAllFormationsSame(f.Formation)
        End If
        f.Dispose()
    End Sub

    Private Sub txtFormation21_Click(sender As System.Object, e As System.EventArgs) Handles txtFormation21.Click
        Dim f As New fclsFormation
        f.Formation = Me.txtFormation21.Text
        f.ShowDialog()
        If f.DialogResult = Windows.Forms.DialogResult.OK Then
            Me.txtFormation21.Text = f.Formation
            If f.blnSetAll Then SetAllFormationsSame(f.Formation)
        End If
        f.Dispose()
    End Sub

    Private Sub txtFormation22_Click(sender As System.Object, e As System.EventArgs) Handles txtFormation22.Click
        Dim f As New fclsFormation
        f.Formation = Me.txtFormation22.Text
        f.ShowDialog()
        If f.DialogResult = Windows.Forms.DialogResult.OK Then
            Me.txtFormation22.Text = f.Formation
            If f.blnSetAll Then SetAllFormationsSame(f.Formation)
        End If
        f.Dispose()
    End Sub

    Private Sub txtFormation23_Click(sender As System.Object, e As System.EventArgs) Handles txtFormation23.Click
        Dim f As New fclsFormation
        f.Formation = Me.txtFormation23.Text
        f.ShowDialog()
        If f.DialogResult = Windows.Forms.DialogResult.OK Then
            Me.txtFormation23.Text = f.Formation
            If f.blnSetAll Then SetAllFormationsSame(f.Formation)
        End If
        f.Dispose()
    End Sub

    Private Sub txtFormation24_Click(sender As System.Object, e As System.EventArgs) Handles txtFormation24.Click
        Dim f As New fclsFormation
        f.Formation = Me.txtFormation24.Text
        f.ShowDialog()
        If f.DialogResult = Windows.Forms.DialogResult.OK Then
            Me.txtFormation24.Text = f.Formation
            If f.blnSetAll Then SetAllFormationsSame(f.Formation)
        End If
        f.Dispose()
    End Sub

    ''' <summary>
    ''' The Leave handler only forwards to ALOWLeave, keeping the commit logic in a separate method
    ''' that can be called without a focus change.
    ''' </summary>
    Private Sub txtALOW_Leave(sender As System.Object, e As System.EventArgs) Handles txtALOW.Leave
        ALOWLeave()
    End Sub
    ''' <summary>
    ''' Commits the ALOW box into CampICP.AlowAGL as a Single, copies it onto the DTC's mxtALOW_AGL
    ''' and marks the DTC unsaved.
    ''' </summary>
    Private Sub ALOWLeave()
        ' Example: "500" stores 500 in AlowAGL; "abc" or an empty box takes the Else branch.
        If IsNumeric(Me.txtALOW.Text) Then
            fclsMain.CampICP.AlowAGL = CSng(txtALOW.Text)
        Else
            ' The integer 0 becomes the text "0", so after invalid input the box, AlowAGL and the
            ' DTC copy all end up as 0.
            Me.txtALOW.Text = 0
            fclsMain.CampICP.AlowAGL = CSng(txtALOW.Text)
        End If
        'Die SNo bleibt bei Eingabe von Werten auf dem alten SNo
        '----------------------------------------------------------------
        fclsMain.cntDTC.mxtALOW_AGL.Text = Me.txtALOW.Text
        ' The DTC copy is written first and blnCallsignSaved is cleared before Check_Saved_Status,
        ' so that check sees the new value as an unsaved change; the same steps end MSLLeave,
        ' BingoLeave and the EWS handlers.
        fclsMain.cntDTC.blnCallsignSaved = False
        fclsMain.cntDTC.Check_Saved_Status()
    End Sub

    Private Sub txtMSL_Leave(sender As System.Object, e As System.EventArgs) Handles txtMSL.Leave
        MSLLeave()
    End Sub
    ''' <summary>
    ''' Same flow as ALOWLeave but for the MSL box, stored into CampICP.AlowMSL as an Integer.
    ''' </summary>
    Private Sub MSLLeave()
        If IsNumeric(Me.txtMSL.Text) Then
            ' CInt rounds a fractional entry to the nearest integer, with halves going to the even
            ' neighbour: "500.5" stores 500 and "501.5" stores 502, while the box and the DTC copy
            ' keep the typed text.
            fclsMain.CampICP.AlowMSL = CInt(txtMSL.Text)
        Else
            ' Invalid text becomes "0", so the stored value and the DTC copy are both 0.
            Me.txtMSL.Text = "0"
            fclsMain.CampICP.AlowMSL = CInt(txtMSL.Text)
        End If
        'Die SNo bleibt bei Eingabe von Werten auf dem alten SNo
        '----------------------------------------------------------------
        fclsMain.cntDTC.mxtALOW_MSL.Text = Me.txtMSL.Text
        fclsMain.cntDTC.blnCallsignSaved = False
        fclsMain.cntDTC.Check_Saved_Status()
    End Sub

    Private Sub txtBingo_Leave(sender As System.Object, e As System.EventArgs) Handles txtBingo.Leave
        BingoLeave()
    End Sub

    ''' <summary>
    ''' Commits the bingo box into CampICP.BingoFuel as a Single; unlike ALOW and MSL, invalid input
    ''' resets to 1500 rather than 0.
    ''' </summary>
    Private Sub BingoLeave()
        If IsNumeric(Me.txtBingo.Text) Then
            fclsMain.CampICP.BingoFuel = CSng(txtBingo.Text)
        Else
            ' Text and stored value are set separately but to the same 1500, so the DTC copy
            ' written next shows "1500" as well.
            Me.txtBingo.Text = "1500"
            fclsMain.CampICP.BingoFuel = 1500
        End If
        'Die SNo bleibt bei Eingabe von Werten auf dem alten SNo
        '----------------------------------------------------------------
        fclsMain.cntDTC.mxtBingo.Text = Me.txtBingo.Text
        fclsMain.cntDTC.blnCallsignSaved = False
        fclsMain.cntDTC.Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' Keeps the typed comment in strEws1 and in the first EWS program; there is no validation, so
    ''' an empty box clears the comment.
    ''' </summary>
    Private Sub txtEws1_Leave(sender As System.Object, e As System.EventArgs) Handles txtEws1.Leave
        Me.strEws1 = Me.txtEws1.Text
        ' Program is zero-based: box 1 writes Program(0), and the six handlers run up to box 6
        ' writing Program(5).
        fclsMain.CampEWS.Program(0).Comment = Me.strEws1
        fclsMain.cntDTC.blnCallsignSaved = False
        fclsMain.cntDTC.Check_Saved_Status()
    End Sub

    Private Sub txtEws2_Leave(sender As System.Object, e As System.EventArgs) Handles txtEws2.Leave
        Me.strEws2 = Me.txtEws2.Text
        fclsMain.CampEWS.Program(1).Comment = Me.strEws2
        fclsMain.cntDTC.blnCallsignSaved = False
        fclsMain.cntDTC.Check_Saved_Status()
    End Sub

    Private Sub txtEws3_Leave(sender As System.Object, e As System.EventArgs) Handles txtEws3.Leave
        Me.strEws3 = Me.txtEws3.Text
        fclsMain.CampEWS.Program(2).Comment = Me.strEws3
        fclsMain.cntDTC.blnCallsignSaved = False
        fclsMain.cntDTC.Check_Saved_Status()
    End Sub

    Private Sub txtEws4_Leave(sender As System.Object, e As System.EventArgs) Handles txtEws4.Leave
        Me.strEws4 = Me.txtEws4.Text
        fclsMain.CampEWS.Program(3).Comment = Me.strEws4
        fclsMain.cntDTC.blnCallsignSaved = False
        fclsMain.cntDTC.Check_Saved_Status()
    End Sub

    Private Sub txtEws5_Leave(sender As System.Object, e As System.EventArgs) Handles txtEws5.Leave
        Me.strEws5 = Me.txtEws5.Text
        fclsMain.CampEWS.Program(4).Comment = Me.strEws5
        fclsMain.cntDTC.blnCallsignSaved = False
        fclsMain.cntDTC.Check_Saved_Status()
    End Sub

    Private Sub txtEws6_Leave(sender As System.Object, e As System.EventArgs) Handles txtEws6.Leave
        Me.strEws6 = Me.txtEws6.Text
        fclsMain.CampEWS.Program(5).Comment = Me.strEws6
        fclsMain.cntDTC.blnCallsignSaved = False
        fclsMain.cntDTC.Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' Shows or hides the four attack type buttons as a group on each click.
    ''' </summary>
    Private Sub txtWpn_AttackType_Click(sender As System.Object, e As System.EventArgs) Handles txtWpn_AttackType.Click

        ' Only btnPopUp's visibility decides the direction, so the other three follow it even if
        ' one of them was shown or hidden on its own.
        If Me.btnPopUp.Visible = True Then
            Me.btnPopUp.Visible = False
            Me.btnHADB.Visible = False
            Me.btnTOSS.Visible = False
            Me.btnNone.Visible = False
        Else
            Me.btnPopUp.Visible = True
            Me.btnHADB.Visible = True
            Me.btnTOSS.Visible = True
            Me.btnNone.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Handles clicks on txtWpn_SubMode1 and opens the submode picker for slot 1.
    ''' </summary>
    Private Sub txtWpn_Mode1_Click(sender As System.Object, e As System.EventArgs) Handles txtWpn_SubMode1.Click
        ' The picker starts from the DTC's cboP1_SubMode selection so both show the same choice;
        ' an index of -1 there clears the selection here, and the assignment raises cboSubMode1's
        ' SelectedIndexChanged event.
        Me.cboSubMode1.SelectedIndex = fclsMain.cntDTC.cboP1_SubMode.SelectedIndex
        Me.cboSubMode1.Visible = True
        Me.btnSubMode1.Visible = True
        ' The fuze and SGL_PAIR pickers of slots 1 and 2 are hidden so they do not stay open next
        ' to the submode picker.
        Me.cboFuze1.Visible = False
        Me.cboSGL_PAIR1.Visible = False
        Me.btnFuse1.Visible = False
        Me.btnSGL_PAIR1.Visible = False
        Me.cboFuze2.Visible = False
        Me.cboSGL_PAIR2.Visible = False
        Me.btnFuse2.Visible = False
        Me.btnSGL_PAIR2.Visible = False

    End Sub

    ''' <summary>
    ''' Opens the fuze picker for slot 1, seeded from the DTC's cboP1_Fuze selection in the same way
    ''' as the submode picker.
    ''' </summary>
    Private Sub txtWpn_Fuse1_Click(sender As System.Object, e As System.EventArgs) Handles txtWpn_Fuse1.Click
        Me.cboFuze1.SelectedIndex = fclsMain.cntDTC.cboP1_Fuze.SelectedIndex
        Me.cboFuze1.Visible = True
        Me.btnFuse1.Visible = True
        ' Hides the submode and SGL_PAIR pickers of both slots, the counterpart of the submode
        ' click, so the two clicks switch between each other.
        Me.cboSubMode1.Visible = False
        Me.cboSGL_PAIR1.Visible = False
        Me.btnSubMode1.Visible = False
        Me.btnSGL_PAIR1.Visible = False
        Me.cboSubMode2.Visible = False
        Me.cboSGL_PAIR2.Visible = False
        Me.btnSubMode2.Visible = False
        Me.btnSGL_PAIR2.Visible = False

    End Sub

#End Region

#Region "                              <<<<<<<<<<<<<<<<<<<  Functions  >>>>>>>>>>>>>>>>>>>"


#End Region

End Class
