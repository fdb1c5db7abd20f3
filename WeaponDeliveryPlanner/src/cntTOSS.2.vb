Imports System.Math
Imports BMSLocation
Imports WeaponDeliveryPlanner.clsPhyconst

Partial Public Class cntTOSS
    Inherits UserControl

    ''' <summary>
    ''' Runs only when blnLoadedFlag is set. It converts the target and IP labels to feet, builds
    ''' the XYZ strings, and places PUP, OA1 and OA2 around the target. It then gives range, bearing
    ''' and heading from the IP to the target and to each point. Calc_LAT, OA2 and OA1 must have run
    ''' first, because their ranges and bearings are read here.
    ''' </summary>
    Private Sub CoordFlow()

        'Purpose: Copy the coords to the bottom text box
        '

        'Local variables
        Dim strTargetNorthCoords As String
        Dim strTargetEastCoords As String
        Dim strJTacNorthCoords As String
        Dim strJTacEastCoords As String

        If blnLoadedFlag = True Then
            'intialize variables
            strTargetNorthCoords = ""
            strTargetEastCoords = ""
            strJTacNorthCoords = ""
            strJTacEastCoords = ""

            Dim dblTGT_Nfeet As Double
            Dim dblTGT_Efeet As Double
            Dim dblJTac_Nfeet As Double
            Dim dblJTac_Efeet As Double

            Dim Comma_Index As Integer
            Dim Index As Integer
            Dim Current_Character As String

            Dim intVIP_PUP As Integer
            Dim intVIP_OA1 As Integer
            Dim intVIP_OA2 As Integer


            'Checks to see if the coords are good before posting
            Try
                ' Any exception while reading the labels replaces both values with the zero
                ' strings. Those strings skip feet conversion below.
                Dim test1 As String = lblTGT_NS.Text 'North/South lable next to the latitude
                Dim test2 As String = lblTGT_EW.Text 'East/West lable next to the longitute
                strTargetNorthCoords = lblTGT_N.Text  'Either the lat or the X coords
                strTargetEastCoords = lblTGT_E.Text

            Catch
                strTargetNorthCoords = "00,00.000"
                strTargetEastCoords = "000,00.000"
            End Try

            'Checks to see if the coords are good before posting
            Try
                Dim test3 As String = lblIP_NS.Text 'North/South lable next to the latitude
                strJTacNorthCoords = lblIP_N.Text  'Either the lat or the X coords
                Dim test4 As String = lblIP_EW.Text 'East/West lable next to the longitute
                strJTacEastCoords = lblIP_E.Text   'Either the long or the Y coords

            Catch
                strJTacNorthCoords = "00,00.000"
                strJTacEastCoords = "000,00.000"
            End Try

            ' These joined strings carry no hemisphere letters because they feed the feet
            ' conversion. Further down they are rebuilt with the N/S and E/W labels for display.
            strTargetCoords = strTargetNorthCoords + "/" + strTargetEastCoords
            strIPCoords = strJTacNorthCoords + "/" + strJTacEastCoords

            Dim strTGT_feet As String
            Dim strIP_feet As String
            strTGT_feet = ""
            strIP_feet = ""

            'Main code
            If strTargetCoords = "00,00.000/000,00.000" Then
                ' The zero coordinate is given a ready-made feet string so the comma search below
                ' still finds a comma.
                strTGT_feet = "0.000000, 0.000000"
            ElseIf fclsMain.g_bEnableNewTerrain Then
                ' With the new terrain the result is read back from strTGT_feet; otherwise it is
                ' converted from the Falcon origin.
                objC.ConvertLatLonToFeet(strTargetCoords, strTGT_feet)
            Else
                strTGT_feet = objC.CoordsToFeet(strTargetCoords, fclsMain.FALCON_ORIGIN_LAT, fclsMain.FALCON_ORIGIN_LONG)
            End If

            If strIPCoords = "00,00.000/000,00.000" Then
                strIP_feet = "0.000000, 0.000000"
            ElseIf fclsMain.g_bEnableNewTerrain Then
                objC.ConvertLatLonToFeet(strIPCoords, strIP_feet)
            Else
                strIP_feet = objC.CoordsToFeet(strIPCoords, fclsMain.FALCON_ORIGIN_LAT, fclsMain.FALCON_ORIGIN_LONG)
            End If


            'comma index for strtgt
            strTargetCoords = lblTGT_NS.Text + " " + strTargetNorthCoords + "/" + lblTGT_EW.Text + " " + strTargetEastCoords
            'comma index for strjtac
            strIPCoords = lblIP_NS.Text + " " + strJTacNorthCoords + "/" + lblIP_EW.Text + " " + strJTacEastCoords

            '********************************************************************************************
            'converting strtgtcoords into X and Y ft coords of the lable on the GUI
            Comma_Index = 0
            Index = 1
            Current_Character = ""

            ' The feet string must contain a comma, because this loop has no other exit.
            ' Comma_Index ends as the count of characters before the first comma. Example:
            ' "1234.5, 678.9" gives 6, so east is Mid(1, 6) = "1234.5" and north starts at
            ' position 8, just past the comma (the converters give east first).
            Current_Character = Mid(strTGT_feet, 1, 1)
            Do Until Current_Character = ","
                Comma_Index = Comma_Index + 1
                Index = Index + 1
                Current_Character = Mid(strTGT_feet, Index, 1)
            Loop

            'Below breaks up the correct text for the feet values.
            dblTGT_Efeet = CDbl(Mid(strTGT_feet, 1, Comma_Index)) ' East Feet
            ' Mid clamps a length that runs past the end, so Len of the whole string simply takes
            ' the rest. The leading space after the comma is accepted by CDbl.
            dblTGT_Nfeet = CDbl(Mid(strTGT_feet, Comma_Index + 2, Len(strTGT_feet))) 'North Feet

            '********************************************************************************************
            'converting strjtaccoords into X and Y ft coords of the lable
            Comma_Index = 0
            Index = 1

            Current_Character = Mid(strIP_feet, 1, 1)
            Do Until Current_Character = ","
                Comma_Index = Comma_Index + 1
                Index = Index + 1
                Current_Character = Mid(strIP_feet, Index, 1)
            Loop

            'Below breaks up the correct text for the feet values.
            dblJTac_Efeet = CDbl(Mid(strIP_feet, 1, Comma_Index)) ' East Feet
            dblJTac_Nfeet = CDbl(Mid(strIP_feet, Comma_Index + 2, Len(strIP_feet))) 'North Feet

            '********************************************************************
            'Code to handle the elevations for the coordinats.
            'If the lables are empty then set their elevations to zero
            Dim TGT_Elv As Integer
            Dim JTac_Elv As Integer

            'Target Elevations
            If lblTGT_elv.Text = "" Then
                TGT_Elv = 0
            Else
                ' The elevation label must be empty or hold a number; this conversion is not
                ' inside a Try.
                TGT_Elv = CInt(lblTGT_elv.Text)
            End If
            'JTAC elevations
            If lblIP_elv.Text = "" Then
                JTac_Elv = 0
            Else
                JTac_Elv = CInt(lblIP_elv.Text)
            End If

            Dim strTGT_Elv As String
            Dim strJTac_Elv As String

            strTGT_Elv = ""
            strJTac_Elv = ""

            'Code to add a minus sign in front of the elevations just in case it is typed wrong.
            JTac_Elv = Abs(JTac_Elv) * -1
            TGT_Elv = Abs(TGT_Elv) * -1

            'Code to put the XY coors together correctly. 
            strTGT_Elv = Format(TGT_Elv, "###0.000000")
            strJTac_Elv = Format(JTac_Elv, "###0.000000")

            strTGT_XYZ = strTGT_feet + ", " + strTGT_Elv
            strIP_XYZ = strIP_feet + ", " + strJTac_Elv

            'Laying out the functions for navigation and then giving values to the different
            'variables listed at the bottom of the page.

            'Puts degress into radians for VRP_PUP X,Y
            Dim VRP_PUP_rad As Double
            ' Each point is projected from the target with x as north (cos) and y as east (sin),
            ' and bearings run clockwise from north. Example: bearing 90 and 10000 ft give x5 =
            ' north + 0 and y5 = east + 10000.
            VRP_PUP_rad = dblVRPPUPBearingDeg * DTR
            intVIP_PUP = intVRPPUPToTgt

            'VRP_PUP X,Y Coordinates
            Dim x5, y5 As Double

            '******************************************************************************************

            x5 = (dblTGT_Nfeet) + Cos(VRP_PUP_rad) * (intVIP_PUP)
            y5 = (dblTGT_Efeet) + Sin(VRP_PUP_rad) * (intVIP_PUP)

            'Puts degress into radians for VRP_OA1 X,Y
            Dim VRP_OA1_rad As Double
            VRP_OA1_rad = dblOA1BearingDeg * DTR
            intVIP_OA1 = intOA1ToTgt

            'VRP_OA1 X,Y Coordinates
            Dim x6, y6 As Double

            '****************************************************************************************

            x6 = (dblTGT_Nfeet) + Cos(VRP_OA1_rad) * (intVIP_OA1)
            y6 = (dblTGT_Efeet) + Sin(VRP_OA1_rad) * (intVIP_OA1)

            'Puts degress into radians for VRP_OA2 X,Y
            Dim VRP_OA2_rad As Double
            VRP_OA2_rad = dblOA2BearingDeg * DTR
            intVIP_OA2 = intOA2ToTgt

            'VRP_OA2 X,Y Coordinates
            Dim x7, y7 As Double

            '*****************************************************************************************

            x7 = (dblTGT_Nfeet) + Cos(VRP_OA2_rad) * (intVIP_OA2)
            y7 = (dblTGT_Efeet) + Sin(VRP_OA2_rad) * (intVIP_OA2)

            'VIP Range and bearing from the Target (VIP to Tgt)
            Dim VIPrangeX, VIPrangeY As Double
            Dim dblVIPnm, dblVIPHeadingDeg, dblVIPBearingDeg As Double

            VIPrangeX = dblJTac_Nfeet - dblTGT_Nfeet 'Note: in feet
            VIPrangeY = dblJTac_Efeet - dblTGT_Efeet 'Note: in feet
            ' The range is rounded to whole feet before the nautical mile value is taken from it.
            ' Example: offsets of 3000 and 4000 ft give 5000 ft.
            strVIPrng = CInt(Sqrt((VIPrangeX) ^ 2 + (VIPrangeY) ^ 2)) 'Range in feet
            dblVIPnm = CDbl(strVIPrng) / NM_TO_FT 'Range in nm


            'If x and Y values aren't zero, then tg the bearing of the JTAC to PUP angel.
            'If they are  zero then simply give the JTAC to PUP angle as 180
            If ((VIPrangeX <> 0) And (VIPrangeY <> 0)) Then
                If (VIPrangeY >= 0) Then
                    If (VIPrangeX >= 0) Then
                        ' Example: 3000 ft north and 3000 ft east give a heading of 45.
                        dblVIPHeadingDeg = Atan(VIPrangeY / VIPrangeX) * RTD
                    Else
                        dblVIPHeadingDeg = 90 + Atan(Abs(VIPrangeX) / VIPrangeY) * RTD
                    End If
                Else
                    If (VIPrangeX >= 0) Then
                        dblVIPHeadingDeg = 270 + Atan(Abs(VIPrangeX / VIPrangeY)) * RTD
                    Else
                        dblVIPHeadingDeg = 180 + Atan(Abs(VIPrangeY) / Abs(VIPrangeX)) * RTD
                    End If
                End If
            Else
                dblVIPHeadingDeg = 180
            End If
            'Modify the brg for the JTAC to PUP angle for easy use.
            If (dblVIPHeadingDeg < 0) Then
                dblVIPHeadingDeg = dblVIPHeadingDeg + 360
            End If
            If (dblVIPHeadingDeg >= 360) Then
                dblVIPHeadingDeg = dblVIPHeadingDeg - 360
            End If

            ' The bearing is the reciprocal of the heading. Example: a heading of 45 gives -135,
            ' which wraps to 225.
            dblVIPBearingDeg = dblVIPHeadingDeg - 180 'This will give the JTAC opposite value of dblJTacBearingDeg'

            If (dblVIPBearingDeg < 0) Then
                dblVIPBearingDeg = dblVIPBearingDeg + 360
            ElseIf (dblVIPBearingDeg >= 360) Then
                dblVIPBearingDeg = dblVIPBearingDeg - 360
            End If

            'Set the brg, rng and hdg for the strings and labels for the correct lable dispaly. 
            strVIPnm = Format(dblVIPnm, "##0.0")
            strVIPhdg = Format(dblVIPHeadingDeg, "##0.0")
            strVIPbrg = Format(dblVIPBearingDeg, "##0.0")

            '***************************************************************************************

            'VIP_PUP Range and bearing from the Push Up Point (VIP to PUP)
            Dim VIP_PUPrangeX, VIP_PUPrangeY As Double
            Dim dblVIP_PUPnm, dblVIP_PUPHeadingDeg, dblVIP_PUPBearingDeg As Double

            VIP_PUPrangeX = x5 - dblJTac_Nfeet 'Note: in feet
            VIP_PUPrangeY = y5 - dblJTac_Efeet 'Note: in feet
            strVIP_PUPrng = CInt(Sqrt((VIP_PUPrangeX) ^ 2 + (VIP_PUPrangeY) ^ 2)) 'Range in feet
            dblVIP_PUPnm = CDbl(strVIP_PUPrng) / NM_TO_FT 'Range in nm

            ' Double division by zero does not throw. A zero X gives Atan(Infinity), so the
            ' bearing is 90 or 270, and a zero Y with negative X gives 180. A point that coincides
            ' with the IP gives 0/0, which is NaN.
            If (VIP_PUPrangeY >= 0) Then
                If (VIP_PUPrangeX >= 0) Then
                    dblVIP_PUPBearingDeg = Atan(Abs(VIP_PUPrangeY / VIP_PUPrangeX)) * RTD
                Else
                    dblVIP_PUPBearingDeg = 90 + Atan(Abs(VIP_PUPrangeX / VIP_PUPrangeY)) * RTD
                End If
            ElseIf (VIP_PUPrangeY < 0) Then
                If (VIP_PUPrangeX >= 0) Then

                    dblVIP_PUPBearingDeg = 270 + Atan(Abs(VIP_PUPrangeX / VIP_PUPrangeY)) * RTD
                Else
                    dblVIP_PUPBearingDeg = 180 + Atan(Abs(VIP_PUPrangeY / VIP_PUPrangeX)) * RTD
                End If
            End If

            'Modify the brg for the JTAC to PUP angle for easy use.
            If (dblVIP_PUPBearingDeg < 0) Then
                dblVIP_PUPBearingDeg = dblVIP_PUPBearingDeg + 360
            ElseIf (dblVIP_PUPBearingDeg >= 360) Then
                dblVIP_PUPBearingDeg = dblVIP_PUPBearingDeg - 360
            End If

            dblVIP_PUPHeadingDeg = dblVIP_PUPBearingDeg - 180 'This will give the JTAC opposite value of dblJTacBearingDeg'
            If (dblVIP_PUPHeadingDeg < 0) Then
                dblVIP_PUPHeadingDeg = dblVIP_PUPHeadingDeg + 360
            ElseIf (dblVIP_PUPHeadingDeg >= 360) Then
                dblVIP_PUPHeadingDeg = dblVIP_PUPHeadingDeg - 360
            End If

            'Set the brg, rng and hdg for the strings and labels for the correct lable dispaly. 
            strVIP_PUPnm = Format(dblVIP_PUPnm, "##0.0")
            strVIP_PUPhdg = Format(dblVIP_PUPHeadingDeg, "##0.0")
            strVIP_PUPbrg = Format(dblVIP_PUPBearingDeg, "##0.0")


            '*******************************************************************************************

            'VIP_OA1 Range and bearing from the OA1 (VIP to OA1)
            Dim VIP_OA1rangeX, VIP_OA1rangeY As Double
            Dim dblVIP_OA1nm, dblVIP_OA1HeadingDeg, dblVIP_OA1BearingDeg As Double

            VIP_OA1rangeX = x6 - dblJTac_Nfeet 'Note: in feet
            VIP_OA1rangeY = y6 - dblJTac_Efeet 'Note: in feet
            strVIP_OA1rng = CInt(Sqrt((VIP_OA1rangeX) ^ 2 + (VIP_OA1rangeY) ^ 2)) 'Range in feet
            dblVIP_OA1nm = CDbl(strVIP_OA1rng) / NM_TO_FT 'Range in nm

            If (VIP_OA1rangeY >= 0) Then
                If (VIP_OA1rangeX >= 0) Then
                    dblVIP_OA1BearingDeg = Atan(Abs(VIP_OA1rangeY / VIP_OA1rangeX)) * RTD
                Else
                    dblVIP_OA1BearingDeg = 90 + Atan(Abs(VIP_OA1rangeX / VIP_OA1rangeY)) * RTD
                End If
            ElseIf (VIP_OA1rangeY < 0) Then
                If (VIP_OA1rangeX >= 0) Then
                    dblVIP_OA1BearingDeg = 270 + Atan(Abs(VIP_OA1rangeX / VIP_OA1rangeY)) * RTD
                Else
                    dblVIP_OA1BearingDeg = 180 + Atan(Abs(VIP_OA1rangeY / VIP_OA1rangeX)) * RTD
                End If
            End If
            'Modify the brg for the JTAC to OA1 angle for easy use.
            If (dblVIP_OA1BearingDeg < 0) Then
                dblVIP_OA1BearingDeg = dblVIP_OA1BearingDeg + 360
            ElseIf (dblVIP_OA1BearingDeg >= 360) Then
                dblVIP_OA1BearingDeg = dblVIP_OA1BearingDeg - 360
            End If

            dblVIP_OA1HeadingDeg = dblVIP_OA1BearingDeg - 180 'This will give the JTAC opposite value of dblJTacBearingDeg'
            If (dblVIP_OA1HeadingDeg < 0) Then
                dblVIP_OA1HeadingDeg = dblVIP_OA1HeadingDeg + 360
            ElseIf (dblVIP_OA1HeadingDeg >= 360) Then
                dblVIP_OA1HeadingDeg = dblVIP_OA1HeadingDeg - 360
            End If

            'Set the brg, rng and hdg for the strings and labels for the correct lable dispaly. 
            strVIP_OA1nm = Format(dblVIP_OA1nm, "##0.0")
            strVIP_OA1hdg = Format(dblVIP_OA1HeadingDeg, "##0.0")
            strVIP_OA1brg = Format(dblVIP_OA1BearingDeg, "##0.0")

            '******************************************************************************************************

            'VIP_OA2 Range and bearing from the OA2 (VIP to OA2)
            Dim VIP_OA2rangeX, VIP_OA2rangeY As Double
            Dim dblVIP_OA2nm, dblVIP_OA2HeadingDeg, dblVIP_OA2BearingDeg As Double

            VIP_OA2rangeX = x7 - dblJTac_Nfeet 'Note: in feet
            VIP_OA2rangeY = y7 - dblJTac_Efeet 'Note: in feet
            strVIP_OA2rng = CInt(Sqrt((VIP_OA2rangeX) ^ 2 + (VIP_OA2rangeY) ^ 2)) 'Range in feet
            dblVIP_OA2nm = CDbl(strVIP_OA2rng) / NM_TO_FT 'Range in nm

            If (VIP_OA2rangeY >= 0) Then
                If (VIP_OA2rangeX >= 0) Then
                    dblVIP_OA2BearingDeg = Atan(Abs(VIP_OA2rangeY / VIP_OA2rangeX)) * RTD
                Else
                    dblVIP_OA2BearingDeg = 90 + Atan(Abs(VIP_OA2rangeX / VIP_OA2rangeY)) * RTD
                End If
            Else
                If (VIP_OA2rangeX >= 0) Then
                    dblVIP_OA2BearingDeg = 270 + Atan(Abs(VIP_OA2rangeX / VIP_OA2rangeY)) * RTD
                Else
                    dblVIP_OA2BearingDeg = 180 + Atan(Abs(VIP_OA2rangeY / VIP_OA2rangeX)) * RTD
                End If
            End If
            'Modify the brg for the JTAC to OA2 angle for easy use.
            If (dblVIP_OA2BearingDeg < 0) Then
                dblVIP_OA2BearingDeg = dblVIP_OA2BearingDeg + 360
            ElseIf (dblVIP_OA2BearingDeg >= 360) Then
                dblVIP_OA2BearingDeg = dblVIP_OA2BearingDeg - 360
            End If

            dblVIP_OA2HeadingDeg = dblVIP_OA2BearingDeg - 180 'This will give the JTAC opposite value of dblJTacBearingDeg'
            If (dblVIP_OA2HeadingDeg < 0) Then
                dblVIP_OA2HeadingDeg = dblVIP_OA2HeadingDeg + 360
            ElseIf (dblVIP_OA2HeadingDeg >= 360) Then
                dblVIP_OA2HeadingDeg = dblVIP_OA2HeadingDeg - 360
            End If
            'Set the brg, rng and hdg for the strings and labels for the correct lable dispaly. 
            strVIP_OA2nm = Format(dblVIP_OA2nm, "##0.0")
            strVIP_OA2hdg = Format(dblVIP_OA2HeadingDeg, "##0.0")
            strVIP_OA2brg = Format(dblVIP_OA2BearingDeg, "##0.0")

        End If


    End Sub


    ''' <summary>
    ''' Only one arrow panel and one button panel are shown at a time. The figure is redrawn only
    ''' when the middle state with the Profile button is shown. blnUP and blnDOWN are fixed True and
    ''' False, so each Case compares blnMouseClick against them.
    ''' </summary>
    Private Sub Selections()
        'Purpose: Switch and flips the arrow and then disables or enables the other panels so the user can't select different panels at the same time. 
        '
        'local variables
        Dim blnUP As Boolean = True
        Dim blnDOWN As Boolean = False


        If (strSelections = "Selections") Then

            ' Only a True click acts here; False leaves the panels as they are.
            Select Case blnMouseClick
                Case blnUP
                    'Display arrow
                    pnlSelections_Up.Visible = False
                    pnlSelections_Middle.Visible = True 'This is for the selections and profile. Using this middle panel means that  the user is selecting either profile or the DED data
                    pnlSelections_Down.Visible = False
                    'Selections Button 
                    pnlSelections.Visible = False
                    'Profile Button    
                    pnlProfile.Visible = True  'Will enable the user to selection this button
                    'DED Data Button   
                    pnlDEDData.Visible = False
                    'Give heading trackbar (outstide the form) focus so one can use the mouse wheel without effect other settings
                    trbHeading.Select()
                    'Redraw figure
                    blnDraw = True
                    Draw(False)
            End Select

        ElseIf (strSelections = "Profile") Then

            Select Case blnMouseClick
                Case blnUP
                    'Display arrow
                    pnlSelections_Up.Visible = False
                    pnlSelections_Middle.Visible = False
                    pnlSelections_Down.Visible = True
                    'Selections Button 
                    pnlSelections.Visible = False
                    'Profile Button    
                    pnlProfile.Visible = False
                    'DED Data Button   
                    pnlDEDData.Visible = True 'Will enable the user to selection this button
                    'Give heading trackbar (outstide the form) focus so one can use the mouse wheel without effect other settings
                    trbHeading.Select()
                    'Redraw figure
                    blnDraw = False
                Case blnDOWN
                    'Display arrow
                    pnlSelections_Up.Visible = True
                    pnlSelections_Middle.Visible = False
                    pnlSelections_Down.Visible = False
                    'Selections Button 
                    pnlSelections.Visible = True    'Gives the user access to the selections panel which gives access to both profile and DED data
                    'Profile Button    
                    pnlProfile.Visible = False
                    'DED Data Button   
                    pnlDEDData.Visible = False
                    'Give heading trackbar (outstide the form) focus so one can use the mouse wheel without effect other settings
                    trbHeading.Select()
                    'Redraw figure
                    blnDraw = False
            End Select

        ElseIf (strSelections = "DED Data") Then

            Select Case blnMouseClick
                Case blnDOWN
                    'Display arrow
                    pnlSelections_Up.Visible = False
                    pnlSelections_Middle.Visible = True
                    pnlSelections_Down.Visible = False
                    'Selections Button 
                    pnlSelections.Visible = False
                    'Profile Button    
                    pnlProfile.Visible = True
                    'DED Data Button   
                    pnlDEDData.Visible = False
                    'Give heading trackbar (outstide the form) focus so one can use the mouse wheel without effect other settings
                    trbHeading.Select()
                    'Redraw figure
                    blnDraw = True
                    Draw(False)
            End Select
        Else
            'Purpose is to limit other child controls from being used when the arrow is down.
            pnlSelections_Up.Visible = True
            pnlSelections_Middle.Visible = False
            pnlSelections_Down.Visible = False
            'Selections Button 
            pnlSelections.Visible = True
            'Profile Button    
            pnlProfile.Visible = False
            'DED Data Button   
            pnlDEDData.Visible = False
            'Give heading trackbar (outstide the form) focus so one can use the mouse wheel without effect other settings
            trbHeading.Select()
        End If

    End Sub

    ''' <summary>
    ''' Any turn text other than Right or Left leaves PicturePath as it was, so the previous picture
    ''' is loaded again.
    ''' </summary>
    Private Sub ProfileSwitch()
        'Purpose: Switch and chose which picture to display 
        '

        Select Case lblTurnVal.Text

            Case "Right"
                If blnRef = True Then
                    PicturePath = (ProgramPath & "\Pictures\TOSS_VIP_Right.jpg")
                Else : PicturePath = (ProgramPath & "\Pictures\TOSS_VRP_Right.jpg")
                End If


            Case "Left"
                If blnRef = True Then
                    PicturePath = (ProgramPath & "\Pictures\TOSS_VIP_Left.jpg")
                Else : PicturePath = (ProgramPath & "\Pictures\TOSS_VRP_Left.jpg")
                End If


        End Select


        Try

            ' In VB an empty string also equals Nothing, so an empty path exits without a message.
            If PicturePath = Nothing Then Exit Sub

            picProfile.BackgroundImage = System.Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(PicturePath)))
        Catch ex As Exception
            MessageBox.Show("An error has occurred with loading the correct picture! Error: " & ex.Message, "TOSS", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub


    ''' <summary>
    ''' The slider counts hundreds of feet: 100 to 2000 ft for LAT, otherwise 1000 to 12000 ft.
    ''' </summary>
    Private Sub TrackBarIngrHeight()


        'Redefining the TrackBar1 Range before changing the ingresscas
        If blnLAT = True Then
            'Redefining the TrackBar1 Range before changing the ingresscas
            trbIngrHeight.Minimum = 1
            trbIngrHeight.Maximum = 20


        Else
            trbIngrHeight.Minimum = 10
            trbIngrHeight.Maximum = 120


        End If


        'Do these first, otherwise the trackbar will blow up when the data does not match the current range.
        'Therefore we need to check the position, because we may have temporarily set the range.
        If trbIngrHeight.Value < trbIngrHeight.Minimum Then
            trbIngrHeight.Value = trbIngrHeight.Minimum

        ElseIf trbIngrHeight.Value > trbIngrHeight.Maximum Then
            trbIngrHeight.Value = trbIngrHeight.Maximum


        ElseIf ((intIngressHeight / 100) >= trbIngrHeight.Minimum) And ((intIngressHeight / 100) <= trbIngrHeight.Maximum) Then
            ' CInt rounds halves to even, so 4550 ft gives 46 and 4650 ft also gives 46.
            trbIngrHeight.Value = CInt(intIngressHeight / 100)


        Else
            trbIngrHeight.Value = trbIngrHeight.Minimum

            'Label the new TrackBar1 position before changing the ingresscas
        End If


        ChangeIngressHeight()
    End Sub

    ''' <summary>
    ''' The band is chosen from intPosReleaseHeight, set in PullUp, and the slider counts hundreds
    ''' of feet. Example: 7000 ft selects 65 to 90, that is 6500 to 9000 ft. The comparisons mix
    ''' &gt; and &gt;=, so exactly 5000 and 4000 both take 40 to 70, and exactly 3000 and 2000 both
    ''' take 25 to 50.
    ''' </summary>
    Private Sub TrackBarReleaseHeight()

        'Redefining the TrackBar2 Range before changing the releasecas
        If (intPosReleaseHeight) > 10000 Then
            trbReleaseHeight.Minimum = 105
            trbReleaseHeight.Maximum = 130
        ElseIf (intPosReleaseHeight) > 8000 Then
            trbReleaseHeight.Minimum = 85
            trbReleaseHeight.Maximum = 110
        ElseIf (intPosReleaseHeight) > 6000 Then
            trbReleaseHeight.Minimum = 65
            trbReleaseHeight.Maximum = 90
        ElseIf (intPosReleaseHeight) > 5000 Then
            trbReleaseHeight.Minimum = 54
            trbReleaseHeight.Maximum = 80
        ElseIf (intPosReleaseHeight) >= 4000 Then
            trbReleaseHeight.Minimum = 40
            trbReleaseHeight.Maximum = 70
        ElseIf (intPosReleaseHeight) > 3000 Then
            trbReleaseHeight.Minimum = 35
            trbReleaseHeight.Maximum = 60
        ElseIf (intPosReleaseHeight) >= 2000 Then
            trbReleaseHeight.Minimum = 25
            trbReleaseHeight.Maximum = 50
        ElseIf (intPosReleaseHeight) > 1000 Then
            trbReleaseHeight.Minimum = 15
            trbReleaseHeight.Maximum = 30
        ElseIf (intPosReleaseHeight) <= 1000 Then
            trbReleaseHeight.Minimum = 10
            trbReleaseHeight.Maximum = 30
        End If


        'Do these first, otherwise the trackbar will blow up when the data does not match the current range.
        'Therefore we need to check the position, because we may have temporarily set the range.
        If trbReleaseHeight.Value < trbReleaseHeight.Minimum Then
            trbReleaseHeight.Value = trbReleaseHeight.Minimum
        ElseIf trbReleaseHeight.Value > trbReleaseHeight.Maximum Then
            trbReleaseHeight.Value = trbReleaseHeight.Maximum

        ElseIf (intReleaseHeight / 100) >= trbReleaseHeight.Minimum And (intReleaseHeight / 100) <= trbReleaseHeight.Maximum Then
            trbReleaseHeight.Value = CInt(intReleaseHeight / 100)
        Else
            trbReleaseHeight.Value = trbReleaseHeight.Minimum

        End If
        'Label the new TrackBar2 position before changing the releasecas
        lblReleaseHeightVal.Text = CStr(trbReleaseHeight.Value * 100)
        intReleaseHeight = trbReleaseHeight.Value * 100
    End Sub

    ''' <summary>
    ''' Left adds the angle-off and Right subtracts it; any other text also subtracts. One wrap
    ''' covers only results within 360 of the range. Example: attack 350 with a left 30 gives 380,
    ''' which wraps to 20.
    ''' </summary>
    Private Sub ApproachHed()

        'Purpose: Gives the correct approach heading value in the calcultions and labels.

        If strTurnDirection = "Left" Then
            intApproachHeadingDeg = intAttackHeadingDeg + intAngleOff
        ElseIf strTurnDirection = "Right" Then
            intApproachHeadingDeg = intAttackHeadingDeg - intAngleOff
        Else
            intApproachHeadingDeg = intAttackHeadingDeg - intAngleOff
        End If

        ' A single correction assumes the attack heading is 0 to 359 and the angle-off is under
        ' 360.
        If intApproachHeadingDeg >= 360 Then
            intApproachHeadingDeg = intApproachHeadingDeg - 360
        ElseIf intApproachHeadingDeg < 0 Then
            intApproachHeadingDeg = intApproachHeadingDeg + 360
        End If
        lblApproachHedVal.Text = CStr(intApproachHeadingDeg)
    End Sub

    ''' <summary>
    ''' A zero CAS or height skips that speed and keeps the earlier TAS. Only the release TAS is
    ''' written to the label.
    ''' </summary>
    Private Sub GetTAS()
        Dim objPerf As New cntPerformance
        If intIngressCAS = 0 Or intIngressHeight = 0 Then
        Else
            intIngressTAS = CInt(objPerf.IngressTAS(intIngressCAS, intIngressHeight))

        End If


        If (intReleaseCAS = 0) Or (intReleaseHeight = 0) Then
        Else
            intReleaseTAS = CInt(objPerf.TAS(intReleaseCAS, intReleaseHeight))


            'Put TAS number into Label lblTASval
            lblTASval.Text = CStr(intReleaseTAS)


        End If

    End Sub

    ''' <summary>
    ''' A zero G value leaves intTurnRadius unchanged. The radius uses the ingress TAS, so GetTAS
    ''' must run first.
    ''' </summary>
    Private Sub GetTurnRadius()
        'Purpose:  Get the turn radius value based by the user input of the pulling Gs. (Start by user in the speed and distance section and defualts to 1G. Though the user can manually change by selecting the pull-ups gxx.x field box and typing in thier own G. This will effect the pull-ups turn radius by manipulating the calculations and those manipulations will be displayed in the lower left text box of manual calculations, much like the pull-ups turn radius.


        If intPullingGs = 0 Then
            Exit Sub
        Else
            'Call Perfromance to retrieve TAS
            Dim objPerf As New cntPerformance
            intTurnRadius = CInt(objPerf.TurnRadius(intPullingGs, intIngressTAS)) 'TASp (releasecas)


        End If


    End Sub

    ''' <summary>
    ''' The pull-up is treated as an arc of the turn radius through release plus dive angle: cos
    ''' gives ground distance and sin gives height gained. Example: 30 degrees and a 6000 ft radius
    ''' give X = 5196 and Z = 3000. Ingress at 1000 ft then releases at 4000 ft. GetTurnRadius must
    ''' run first.
    ''' </summary>
    Private Sub PullUp()
        intPulldeg = (intReleaseAngleDeg + intDiveAngleDeg)
        dblPullrad = DTR * intPulldeg
        intPullX = CInt(Cos(dblPullrad) * intTurnRadius)
        intPullZ = CInt(Sin(dblPullrad) * intTurnRadius)
        intPosReleaseHeight = intIngressHeight + intPullZ
        intRoundPRH = Convert.ToInt32(Math.Round(New Decimal(intPosReleaseHeight)))
    End Sub

    ''' <summary>
    ''' The bomb type is always "Low". A zero CAS or height leaves the range and labels unchanged.
    ''' </summary>
    Private Sub Bombrange()
        If (intReleaseCAS = 0) Or (intReleaseHeight = 0) Then
            Exit Sub
        Else
            'Call ballistics here
            Dim objBall As New clsBallistics
            strBombType = "Low"
            intBombRange = objBall.Bombrange(intReleaseAngleDeg, intReleaseTAS, intReleaseHeight, strBombType)
            'Put bombrange int Label and bombrange nm in other label
            lblBombrangeVal.Text = CStr(intBombRange)


            lblBombrangeNmVal.Text = Format(intBombRange / NM_TO_FT, "#0.0")


        End If
    End Sub

    ''' <summary>
    ''' The pull-up point distance is bomb range plus the horizontal part of the pull-up arc plus
    ''' any straight climb still needed to reach release height. PullUp and Bombrange must have run
    ''' first. Example: release at 5000 ft, pull-up ending at 4000 ft and a 30 degree release angle
    ''' leave 1000 ft to climb, which takes 1000 / Tan(30°) = 1732 ft of track.
    ''' </summary>
    Private Sub Calc_LAT()

        'Purpose: Perfrom all needed calculations for this function. 

        'Use if else for the case where releaseheight is < than Posrelheight, then set Vert Track dist mininum is 0
        'If they are then do the calculations. 
        If intReleaseHeight > intPosReleaseHeight Then
            intVertTrackDist = intReleaseHeight - intPosReleaseHeight
        Else
            'Do if release and p/u hT are the same or if the p/u is > than the release hT
            intVertTrackDist = 0
        End If

        If intVertTrackDist > 0 Then
            ' With a zero or negative release angle the horizontal distance is not recomputed and
            ' keeps its previous value.
            If (dblReleaseAngleRad > 0) Then
                'Only perform Calculations if y is numeric 
                intHorzTrackDist = CInt(intVertTrackDist / Tan(dblReleaseAngleRad))
            End If
        Else
            intHorzTrackDist = 0
        End If

        intMAP = intBombRange + intPullX + intHorzTrackDist
        '*******************************************************************************************
        ''These next set of individual values are for the profile labels and diplay.
        intVRPPUPToTgt = intMAP
        dblVRPPUPnm = intVRPPUPToTgt / NM_TO_FT

        dblVRPPUPHeadingDeg = intAttackHeadingDeg

        'Check to make sure all degree values are between 0 and 359
        If dblVRPPUPHeadingDeg < 0 Then
            dblVRPPUPHeadingDeg = dblVRPPUPHeadingDeg + 360
        ElseIf dblVRPPUPHeadingDeg >= 360 Then
            dblVRPPUPHeadingDeg = dblVRPPUPHeadingDeg - 360
        End If

        '-----------------
        'Set Bearing Degrees using local variables to control setup
        dblVRPPUPBearingDeg = dblVRPPUPHeadingDeg - 180
        'Check to make sure all degree values are between 0 and 359
        If dblVRPPUPBearingDeg < 0 Then
            dblVRPPUPBearingDeg = dblVRPPUPBearingDeg + 360
        ElseIf dblVRPPUPBearingDeg >= 360 Then
            dblVRPPUPBearingDeg = dblVRPPUPBearingDeg - 360
        End If

        'Set the strings for VRP-PUP Brg, rng and elv
        strVRP_PUPbrg = Format(dblVRPPUPBearingDeg, "##0.0")
        strVRP_PUPrng = CStr(intVRPPUPToTgt)
        strVRP_PUPelv = CStr(intVRPPUPelv)

        Dim VRP_PUP_brgrad As Double
        Dim VRP_PUP_rad As Double
        VRP_PUP_brgrad = (DTR * dblVRPPUPBearingDeg)
        VRP_PUP_rad = DTR * dblVRPPUPHeadingDeg

        'Check incase of reset
        If decOrig_TGT.X = 0 Then decOrig_TGT.X = 1510000.0
        If decOrig_TGT.Y = 0 Then decOrig_TGT.Y = 1510000.0

        ' NewPos_N and NewPos_E take north (Y) before east (X). Y holds north and X holds east.
        dblPUP.Y = NewPos_N(decOrig_TGT.Y, decOrig_TGT.X, VRP_PUP_brgrad, intVRPPUPToTgt)
        dblPUP.X = NewPos_E(decOrig_TGT.Y, decOrig_TGT.X, VRP_PUP_brgrad, intVRPPUPToTgt)

        Dim x1_1, y1_1 As Integer
        x1_1 = CInt(Math.Abs(Math.Cos(VRP_PUP_brgrad) * intVRPPUPToTgt))
        y1_1 = CInt(Math.Abs(Math.Sin(VRP_PUP_brgrad) * intVRPPUPToTgt))

        'Set X Y coordinates depending on Bearing Degree
        ' X cartesian coordinates appear to be flipped(?)
        Select Case (dblVRPPUPBearingDeg)
            Case 0 ' is North of VRP
                intPUP_X = 0 + x1_1
                intPUP_Y = 0

            Case 90  'is East of VRP
                intPUP_X = 0
                intPUP_Y = 0 + y1_1

            Case 180  'is South of VRP
                intPUP_X = 0 - x1_1
                intPUP_Y = 0


            Case 270 'is West of VRP
                intPUP_X = 0
                intPUP_Y = 0 - y1_1


            Case 0 To 90  'is North  of VRP
                intPUP_X = 0 + x1_1
                intPUP_Y = 0 + y1_1

            Case 90 To 180 'is East of VRP
                intPUP_X = 0 - x1_1
                intPUP_Y = 0 + y1_1

            Case 180 To 270 'is South of VRP
                intPUP_X = 0 - x1_1
                intPUP_Y = 0 - y1_1


            Case 270 To 360 'is West of VRP
                intPUP_X = 0 + x1_1
                intPUP_Y = 0 - y1_1

        End Select

    End Sub

    ''' <summary>
    ''' Builds the offset attack point from the OA2 leg and the turn radius. OA2 must run first,
    ''' since it sets intOA2ToTgt and intLineupToOA2. Example: adjacent 30000 ft and turn radius
    ''' 4000 ft give a hypotenuse of about 30265 ft. With 30 degrees angle-off, Atan(4000 / 30000) =
    ''' 0.1326 scaled by Sin(30°) = 0.5 gives 0.0663 rad, so about 3.8 degrees of bearing change.
    ''' Adding Cos(0.5) * 4000 = 3510 ft brings the range to about 33775 ft.
    ''' </summary>
    Private Sub OA1()
        'Purpose: To calculate the Optional Attack Points' rng, brg, elv. 

        Dim intAdjacent As Integer

        'Set class level variable - converts the line up dist from nm to feet.
        ''I didn't include the line up distance to the center of the bubble in order to minmize blowing up and retain a more
        ''workable turning point. Hence, the -1.5

        'Increase the adjacent length (distance from OA2 to OA-1) by the amount of distance needed for the + or - degrees of heading off.
        'This then gives us the distance from the OA2 to a longer tun point so any clock change wont blow up the rng brg hdg,


        intAdjacent = intOA2ToTgt + intLineupToOA2
        dblDiffrad = Atan(intTurnRadius / intAdjacent) 'Divide the turn radius by the adjacent length and then take the arc tangent of that #.

        intOA1ToTgt = CInt(Sqrt(((intAdjacent) ^ 2) + ((intTurnRadius) ^ 2))) 'Get the hypotensues value to get the length of the OA2 to the TP.

        dblTurnRad = DTR * intAngleOff 'Convert the degrees to radians
        dblCorr = Sin(dblTurnRad) 'Get the sin of that radian value
        dblDiffrad = dblCorr * dblDiffrad 'multiply the correct degree radian against the x axis (CorrX)

        dblDiffDeg = Abs(dblDiffrad * 180 / Math.PI) 'Convert the radians back into degrees

        'Add in the extra leg for the intLineupToOA2
        intOA1ToTgt = CInt(intOA1ToTgt + Cos(dblCorr) * intTurnRadius)


        'Read if statement in TimeDistCalc function in performance.vb
        'Producing opposite of what it should be 11/8/08.

        If strTurnDirection = "Right" Then
            dblOA1BearingDeg = intAttackBearingDeg - dblDiffDeg 'New dblOAxBearingDeg minus the  dblDiffDeg  (intAttackBearingDeg - intAngleOff - dblDiffDeg )
        ElseIf strTurnDirection = "Left" Then
            'Change to add the dblDiffDeg because you want to get larger angle in order to accomodate those number above 360.
            dblOA1BearingDeg = intAttackBearingDeg + dblDiffDeg 'New dblOAxBearingDeg plus the  dblDiffDeg    (intAttackBearingDeg + intAngleOff + dblDiffDeg )
        End If

        'This takes the bearing deg value and will give you the correct value to be use for heading 
        'Set Bearing and Headings in Degrees using local variables to control setup
        If dblOA1BearingDeg < 0 Then
            dblOA1BearingDeg = dblOA1BearingDeg + 360
        ElseIf dblOA1BearingDeg >= 360 Then
            dblOA1BearingDeg = dblOA1BearingDeg - 360
        End If
        ' This string keeps full precision; the display string below is rounded to one decimal.
        strOA1brg = CStr(dblOA1BearingDeg)

        dblOA1HeadingDeg = dblOA1BearingDeg - 180
        If dblOA1HeadingDeg < 0 Then
            dblOA1HeadingDeg = dblOA1HeadingDeg + 360
        ElseIf dblOA1HeadingDeg >= 360 Then
            dblOA1HeadingDeg = dblOA1HeadingDeg - 360
        End If


        'Set elevation equal to the PUP elevation.
        intOA1elv = intVRPPUPelv

        '****************************************
        'Draw new position point 
        Dim VRP_OA1_brgRad As Double
        Dim VRP_OA1_rad As Double

        'Get rad values
        VRP_OA1_brgRad = (DTR * dblOA1BearingDeg)
        VRP_OA1_rad = DTR * dblOA1HeadingDeg

        dblOA1.Y = NewPos_N(decOrig_TGT.Y, decOrig_TGT.X, VRP_OA1_brgRad, intOA1ToTgt)
        dblOA1.X = NewPos_E(decOrig_TGT.Y, decOrig_TGT.X, VRP_OA1_brgRad, intOA1ToTgt)

        strVRP_OA1brg = Format(dblOA1BearingDeg, "##0.0")
        strVRP_OA1rng = CStr(intOA1ToTgt)
        strVRP_OA1elv = CStr(intOA1elv)


    End Sub
    ''' <summary>
    ''' OA2 sits on the same bearing as the pull-up point, farther out by intOA2toVRPPUPfeet. It
    ''' must run after Calc_LAT and before OA1, which reads the range and lineup set here.
    ''' </summary>
    Private Sub OA2()
        'Purpose: This will get all of the OA2 pionts values and then it will draw the OA2 point on the screen.


        intOA2ToTgt = intVRPPUPToTgt + intOA2toVRPPUPfeet
        dblOA2nm = intOA2ToTgt / NM_TO_FT

        ' OA1 adds this fixed 6000 ft to the OA2 range when it builds its adjacent leg.
        intLineupToOA2 = 6000 'Sets a standard 6000 feet length to use as our IP to TGT line up point.

        '*****************************************************
        'Create new position for OA2
        dblOA2BearingDeg = dblVRPPUPBearingDeg
        Dim VRP_OA2_brgRad As Double
        Dim VRP_OA2_rad As Double
        'Get rad values
        VRP_OA2_brgRad = DTR * dblOA2BearingDeg
        VRP_OA2_rad = DTR * dblOA2HeadingDeg

        dblOA2.Y = NewPos_N(decOrig_TGT.Y, decOrig_TGT.X, VRP_OA2_brgRad, intOA2ToTgt)
        dblOA2.X = NewPos_E(decOrig_TGT.Y, decOrig_TGT.X, VRP_OA2_brgRad, intOA2ToTgt)

        strVRP_OA2brg = Format(dblOA2BearingDeg, "##0.0")
        strVRP_OA2rng = CStr(intOA2ToTgt)
        strVRP_OA2elv = CStr(intOA2elv)
    End Sub


End Class
