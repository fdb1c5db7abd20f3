''' <summary>
''' Looks up an aircraft type and fills the main form's performance panel and data card with its
''' engine thrust, power figure and weight limits. Aircraft is the entry point. After its guard
''' checks it resolves the type name to a vehicle ID and picks one of five engine setters by name.
''' Each setter calls Engine to load thrust. Weights then come from built-in defaults when the ID is
''' 0, or from the vehicle entry otherwise, before labels are refreshed and SetFuel runs. The class
''' keeps only the last ID itself, while all other results land on fclsMain's panels, and Pylon
''' separately copies a vehicle entry's nine weapon slots into the panel's hardpoint array.
''' </summary>
Public Class clsAircraftData
    ''' <summary>
    ''' Vehicle ID from the latest Aircraft call that got past the guards; it is a class field, so
    ''' it keeps that value between calls.
    ''' </summary>
    Private intAC_ID As Integer
    Public blnDatabase As Boolean = False

    ''' <summary>
    ''' Returns 2 when it does nothing, 0 when the ID is beyond the vehicle table, and 1 after the
    ''' panels are filled. With no declared return type the result is an Object holding one of these
    ''' integers.
    ''' </summary>
    Public Function Aircraft(ByVal Type As String) 'Set Aircraft Specific Data
        ' These checks return before any panel field is touched, so an early call leaves the
        ' previous aircraft's values on screen.
        If fclsMain.blnLoaded = False Then Return 2
        If fclsMain.blnVCD = False Then Return 2 'not sure if vcd file is needed but betterr watte ploayer resources then to not have it
        If Type = "" Then Return 2 'When Locating a moving object no type is selected so nothing to do

        ' Every later step depends on this ID: it picks the default or database weights and
        ' indexes VehicleDataEntries.
        intAC_ID = fclsMain.GetVCDIDfromName(Type)

        ' intAC and SelVeh are assigned before the range check, so they hold the new ID even when
        ' the function then returns 0.
        fclsMain.cntPerformance.intAC = intAC_ID
        fclsMain.SelVeh = intAC_ID
        ' Any ID equal to or past the table length stops the call here, before VehicleDataEntries
        ' is indexed further down.
        If intAC_ID >= fclsMain.VehicleDataEntries.Length Then
            MessageBox.Show("The Falcon version that has made the Briefing file does not match the database that WDP is using!!!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return 0
        End If
        ' Fallback weights used by any type whose case below does not override them. They reach
        ' the panel only when the ID is 0; any other ID takes its weights from the database.
        Dim Empty As Integer = 19900
        Dim InteralFuel As Integer = 7162
        Dim MaxW As Integer = 48000

        'Default
        Select Case Type
            Case "F-16A-15"
                SetPw200()

            Case "F-16A-15I"
                SetPw200()

            Case "F-16A-15-IAF"
                SetPw200()

            Case "F-16A-15 IAF"
                SetPw200()

            Case "F-16A-MLU"
                SetPw220()

            Case "F-16AM-BE"
                ' The weight overrides here and in later cases matter only on the ID 0 path. For
                ' example, a type in this group with ID 0 ends with empty 17700, fuel 7162 and max
                ' 37500 instead of 19900, 7162 and 48000.
                SetPw220()
                Empty = 17700
                InteralFuel = 7162
                MaxW = 37500

            Case "F-16AM BAF"
                SetPw220()
                Empty = 17700
                InteralFuel = 7162
                MaxW = 37500

            Case "F-16AM-DK"
                SetPw200()
                Empty = 17610
                InteralFuel = 7162
                MaxW = 37500

            Case "F-16AM DAF"
                SetPw200()
                Empty = 17610
                InteralFuel = 7162
                MaxW = 37500

            Case "F-16AM RDAF"
                SetPw200()
                Empty = 17610
                InteralFuel = 7162
                MaxW = 37500

            Case "F-16AM-JO"
                SetPw220()
                Empty = 17700
                InteralFuel = 7162
                MaxW = 37500

            Case "F-16AM RJAF"
                SetPw220()
                Empty = 17700
                InteralFuel = 7162
                MaxW = 37500

            Case "F-16AM-NL"
                SetPw220()
                Empty = 17610
                InteralFuel = 7162
                MaxW = 37500

            Case "F-16AM RNlAF"
                SetPw220()
                Empty = 17610
                InteralFuel = 7162
                MaxW = 37500

            Case "F-16AM-NO"
                SetPw220()
                Empty = 17610
                InteralFuel = 7162
                MaxW = 37500

            Case "F-16AM RNoAF"
                SetPw220()
                Empty = 17610
                InteralFuel = 7162
                MaxW = 37500

            Case "F-16B-15"
                SetPw200()
                Empty = 17600
                InteralFuel = 5898
                MaxW = 37500

            Case "F-16B-15-IAF"
                SetPw200()
                Empty = 17600
                InteralFuel = 5898
                MaxW = 37500

            Case "F-16B-15 IAF"
                SetPw200()
                Empty = 17600
                InteralFuel = 5898
                MaxW = 37500

            Case "F-16C-25"
                SetPw220()

            Case "F-16C-30"
                SetGe100()

            Case "F-16C-30-AGRS"
                SetGe100()

            Case "F-16C-30 AGRS"
                SetGe100()

            Case "F-16C-30I"
                SetGe100()

            Case "F-16C-30-IAF"
                SetGe100()

            Case "F-16C-30 IAF"
                SetGe100()

            Case "F-16C-32"
                SetPw220()

            Case "F-16C-32-AGRS"
                SetPw220()

            Case "F-16C-32 AGRS"
                SetPw220()

            Case "F-16C-32E"
                SetPw220()

            Case "F-16C-32-EAF"
                SetPw220()

            Case "F-16C-32 EAF"
                SetPw220()

            Case "F-16C-32 ROK"
                SetPw220()

            Case "F-16C-40"
                SetGe100()

            Case "F-16C-40I"
                SetGe100()

            Case "F-16C-40 CCIP"
                SetGe100()

            Case "F-16C-40-EAF"
                SetGe100()

            Case "F-16C-40 EAF"
                SetGe100()

            Case "F-16C-40-IAF"
                SetGe100()

            Case "F-16C-40 IAF"
                SetGe100()

            Case "F-16C-42"
                SetPw220()

            Case "F-16C-42E"
                SetPw220()

            Case "F-16C-42 CCIP"
                SetPw220()

            Case "F-16C-50"
                SetGe129()

            Case "F-16C-50 CCIP"
                SetGe129()

            Case "F-16C-52"
                SetPw229()

            Case "F-16C-52 CCIP"
                SetPw229()

            Case "F-16C-52+"
                SetPw229()

            Case "F-16C-52+CFT"
                ' The types with the largest limits in this list (max 52000) also raise internal
                ' fuel to 10219, or to 8847 for the 22900-empty group further down.
                SetPw229()
                Empty = 21200
                InteralFuel = 10219
                MaxW = 52000

            Case "F-16C-52+ CFT"
                SetPw229()
                Empty = 21200
                InteralFuel = 10219
                MaxW = 52000

            Case "F-16C-52+-EAF"
                SetPw229()

            Case "F-16C-52+ EAF"
                SetPw229()

            Case "F-16CM-40"
                SetGe100()

            Case "F-16CM-42"
                SetPw220()

            Case "F-16CM-50"
                SetGe129()

            Case "F-16CM-52"
                SetPw229()

            Case "F-16C-TB"
                SetPw229()
                Empty = 19500
                InteralFuel = 7162
                MaxW = 48000

            Case "F-16CM-TB"
                SetPw229()
                Empty = 19500
                InteralFuel = 7162
                MaxW = 48000

            Case "F-16CM TB"
                SetPw229()
                Empty = 19500
                InteralFuel = 7162
                MaxW = 48000

            Case "F-16D-30"
                SetGe100()
                Empty = 21234
                InteralFuel = 5898
                MaxW = 48000

            Case "F-16D-30-IAF"
                SetGe100()
                Empty = 21234
                InteralFuel = 5898
                MaxW = 48000

            Case "F-16D-30 IAF"
                SetGe100()
                Empty = 21234
                InteralFuel = 5898
                MaxW = 48000

            Case "F-16D-40"
                SetGe100()
                Empty = 20600
                InteralFuel = 5898
                MaxW = 48000

            Case "F-16D-40I"
                SetGe100()
                Empty = 21826
                InteralFuel = 5898
                MaxW = 48000

            Case "F-16D-40-IAF"
                SetGe100()
                Empty = 21826
                InteralFuel = 5898
                MaxW = 48000

            Case "F-16D-40 IAF"
                SetGe100()
                Empty = 21826
                InteralFuel = 5898
                MaxW = 48000

            Case "F-16D-52"
                SetPw229()
                Empty = 20300
                InteralFuel = 5898
                MaxW = 48000

            Case "F-16DM-40"
                SetGe100()
                Empty = 20600
                InteralFuel = 5898
                MaxW = 48000

            Case "F-16DM-52"
                SetPw229()
                Empty = 20300
                InteralFuel = 5898
                MaxW = 48000

            Case "F-16I-52+"
                SetPw229()

            Case "F-16I-52+-CFT"
                SetPw229()
                Empty = 22900
                InteralFuel = 8847
                MaxW = 52000

            Case "F-16I-52+ CFT"
                SetPw229()
                Empty = 22900
                InteralFuel = 8847
                MaxW = 52000

            Case "F-16I-52+ RSAF"
                SetPw229()

            Case "KF-16C-32"
                SetPw220()

            Case "KF-16C ROK"
                SetPw220()

            Case "KF-16C-52"
                SetPw229()

            Case "F-16C-AGRS"
                SetPw229()

            Case "F-16I"
                SetPw229()

            Case "F-16I-CFT"
                SetPw229()
                Empty = 22900
                InteralFuel = 8847
                MaxW = 52000

        End Select

        ' Sets the three weight fields in one branch, so empty, fuel and max always come from the
        ' same source and never mix defaults with database values.
        If intAC_ID = 0 Then 'Using Default?
            fclsMain.cntPerformance.intEmpty = Empty
            fclsMain.cntPerformance.intIntFuel = InteralFuel
            fclsMain.cntPerformance.intMax = MaxW
        Else
            ' Safe to index here because the range check above already returned for IDs at or past
            ' the table length.
            fclsMain.cntPerformance.intEmpty = fclsMain.VehicleDataEntries(intAC_ID).EmptyWt
            fclsMain.cntPerformance.intIntFuel = fclsMain.VehicleDataEntries(intAC_ID).FuelWt
            fclsMain.cntPerformance.intMax = fclsMain.VehicleDataEntries(intAC_ID).MaxWt
        End If

        ' The thrust values were set by Engine through the setter chosen above. For example, the
        ' 129 engine shows "17155 lbs" dry and "28948 lbs" max.
        fclsMain.cntPerformance.lblDry_Val.Text = CStr(fclsMain.cntPerformance.intEngDry) & " lbs"
        fclsMain.cntPerformance.lblMaxPower_Val.Text = CStr(fclsMain.cntPerformance.intEngMax) & " lbs"

        ' Unlike the thrust labels, these get the bare integer turned into text with no " lbs"
        ' suffix.
        fclsMain.cntPerformance.lblEmpty_Val.Text = fclsMain.cntPerformance.intEmpty
        fclsMain.cntPerformance.lblMax_Val.Text = fclsMain.cntPerformance.intMax

        ' Runs last, once engine and weight fields hold this aircraft's values.
        fclsMain.cntPerformance.SetFuel()
        Return 1
    End Function

    ''' <summary>
    ''' The SetXxx subs all follow the same order. They store the engine code, show its name, load
    ''' the thrust through Engine, and then write the soldera power figure to both the performance panel
    ''' and the data card.
    ''' </summary>
    Private Sub SetPw200() 'when using default performance data
        ' CurrentEngine and the Engine argument carry the same code, so the stored engine and the
        ' loaded thrust stay in step.
        fclsMain.cntPerformance.CurrentEngine = 200
        fclsMain.cntPerformance.lblPowerPlant_val.Text = "F100-PW-200"
        ' The integer 200 is converted to the String parameter as "200", which matches Engine's
        ' case. Because a literal is passed, the ByRef parameter gets a temporary, and nothing
        ' flows back.
        Engine(200)

        fclsMain.cntPerformance.lblSolderaP_Val.Text = "96 %"
        fclsMain.cntDataCard.lblSolderaP.Text = "96 %"
    End Sub

    Private Sub SetPw220()
        ' Same order as SetPw200 with code 220; the power figure written is the same "96 %".
        fclsMain.cntPerformance.CurrentEngine = 220
        fclsMain.cntPerformance.lblPowerPlant_val.Text = "F100-PW-220"
        Engine(220)

        fclsMain.cntPerformance.lblSolderaP_Val.Text = "96 %"
        fclsMain.cntDataCard.lblSolderaP.Text = "96 %"
    End Sub

    Private Sub SetPw229()
        ' Code 229 is the only Pratt engine whose power figure differs from the other two, "97 %"
        ' against "96 %".
        fclsMain.cntPerformance.CurrentEngine = 229
        fclsMain.cntPerformance.lblPowerPlant_val.Text = "F100-PW-229"
        Engine(229)

        fclsMain.cntPerformance.lblSolderaP_Val.Text = "97 %"
        fclsMain.cntDataCard.lblSolderaP.Text = "97 %"
    End Sub


    Private Sub SetGe100()
        ' The two GE setters write the highest power figures here, "103 %" and "108 %" for 129
        ' below.
        fclsMain.cntPerformance.CurrentEngine = 100
        fclsMain.cntPerformance.lblPowerPlant_val.Text = "F110-GE-100"
        Engine(100)

        fclsMain.cntPerformance.lblSolderaP_Val.Text = "103 %"
        fclsMain.cntDataCard.lblSolderaP.Text = "103 %"

    End Sub

    Private Sub SetGe129()
        ' Pairs with Engine case "129", which gives the highest dry thrust of the five codes,
        ' 17155.
        fclsMain.cntPerformance.CurrentEngine = 129
        fclsMain.cntPerformance.lblPowerPlant_val.Text = "F110-GE-129"
        Engine(129)

        fclsMain.cntPerformance.lblSolderaP_Val.Text = "108 %"
        fclsMain.cntDataCard.lblSolderaP.Text = "108 %"

    End Sub

    ''' <summary>
    ''' Public, so a caller can also pass a code string directly. A code outside the five cases
    ''' matches nothing and leaves intEngDry and intEngMax unchanged. Codes 100 and 129 share max
    ''' 28948 and differ only in dry thrust; 100 and 200 share dry 14670 and differ only in max.
    ''' </summary>
    Public Sub Engine(ByRef CurrentEng As String)
        Select Case CurrentEng
            Case "100" : fclsMain.cntPerformance.intEngDry = 14670 : fclsMain.cntPerformance.intEngMax = 28948
            Case "129" : fclsMain.cntPerformance.intEngDry = 17155 : fclsMain.cntPerformance.intEngMax = 28948
            Case "200" : fclsMain.cntPerformance.intEngDry = 14670 : fclsMain.cntPerformance.intEngMax = 23830
            Case "220" : fclsMain.cntPerformance.intEngDry = 14590 : fclsMain.cntPerformance.intEngMax = 23770
            Case "229" : fclsMain.cntPerformance.intEngDry = 17000 : fclsMain.cntPerformance.intEngMax = 28500

        End Select
    End Sub


    ''' <summary>
    ''' AC_ID arrives as a String and is converted to an integer when it indexes VehicleDataEntries.
    ''' A non-numeric value therefore fails at the first index, before any hardpoint is written.
    ''' </summary>
    Public Sub Pylon(ByVal AC_ID As String)
        ' Slots 1 to 9 are copied one to one, and index 0 of intHardpoint is never written here.
        fclsMain.cntPerformance.intHardpoint(1) = (fclsMain.VehicleDataEntries(AC_ID).Weapon(1))
        fclsMain.cntPerformance.intHardpoint(2) = (fclsMain.VehicleDataEntries(AC_ID).Weapon(2))
        fclsMain.cntPerformance.intHardpoint(3) = (fclsMain.VehicleDataEntries(AC_ID).Weapon(3))
        fclsMain.cntPerformance.intHardpoint(4) = (fclsMain.VehicleDataEntries(AC_ID).Weapon(4))
        fclsMain.cntPerformance.intHardpoint(5) = (fclsMain.VehicleDataEntries(AC_ID).Weapon(5))
        fclsMain.cntPerformance.intHardpoint(6) = (fclsMain.VehicleDataEntries(AC_ID).Weapon(6))
        fclsMain.cntPerformance.intHardpoint(7) = (fclsMain.VehicleDataEntries(AC_ID).Weapon(7))
        fclsMain.cntPerformance.intHardpoint(8) = (fclsMain.VehicleDataEntries(AC_ID).Weapon(8))
        fclsMain.cntPerformance.intHardpoint(9) = (fclsMain.VehicleDataEntries(AC_ID).Weapon(9))
        'test Arrya Probleme
        Dim l As Integer = 0
        ' Declared with upper bound 9, so it has ten elements. Only 1 to 9 are filled, each with
        ' the text form of the matching hardpoint value, and element 0 stays Nothing.
        Dim strHardpoint(9) As String
        strHardpoint(1) = fclsMain.cntPerformance.intHardpoint(1)
        strHardpoint(2) = fclsMain.cntPerformance.intHardpoint(2)
        strHardpoint(3) = fclsMain.cntPerformance.intHardpoint(3)
        strHardpoint(4) = fclsMain.cntPerformance.intHardpoint(4)
        strHardpoint(5) = fclsMain.cntPerformance.intHardpoint(5)
        strHardpoint(6) = fclsMain.cntPerformance.intHardpoint(6)
        strHardpoint(7) = fclsMain.cntPerformance.intHardpoint(7)
        strHardpoint(8) = fclsMain.cntPerformance.intHardpoint(8)
        strHardpoint(9) = fclsMain.cntPerformance.intHardpoint(9)

        Do Until l = 40
            l = l + 1
        Loop
        l = 0

        Do Until l = 40
            l = l + 1
        Loop

        l = 0

        Do Until l = 40
            l = l + 1
        Loop

        l = 0

        Do Until l = 40
            l = l + 1
        Loop

        l = 0

        Do Until l = 40
            l = l + 1
        Loop

        l = 0

        Do Until l = 40
            l = l + 1
        Loop

        l = 0

        Do Until l = 40
            l = l + 1
        Loop

        l = 0

        Do Until l = 40
            l = l + 1
        Loop

        l = 0

        Do Until l = 40
            l = l + 1
        Loop
    End Sub
End Class
