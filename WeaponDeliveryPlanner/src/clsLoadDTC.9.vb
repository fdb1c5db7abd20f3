' Resets the shared campaign cockpit data held on fclsMain to baseline values, screens HUD colours
' against a fixed list, and loads a mission file by running a series of readers over it.
' Reset_Callsign overwrites steerpoints, preplanned points, countermeasure programs, MFD pages,
' radio presets, navigation offsets and HUD, ICP and weapon settings with zeros or fixed defaults.
' LoadMission may first reload ppt.ini from the mission's own folder, then passes the same file
' path to each GetMission reader in a fixed order. GetMissionTitle pulls the title from the file
' through clsIni. The members shown here keep no state of their own and work only through fields
' on fclsMain.
Imports System.IO

Partial Public Class clsLoadDTC


	''' <summary>
	''' Overwrites fclsMain's campaign tables with baseline values, mixing zeroed entries with fixed
	''' presets, so no value from earlier data survives in the fields it touches.
	''' </summary>
	Private Sub Reset_Callsign()
		'STPT
		Dim lIndex As Integer
		' Steerpoints 1 to 23 are reset and index 0 is left alone; Action takes -1 as its reset
		' value instead of 0.
		For lIndex = 1 To 23
			fclsMain.tblCampSTPT(lIndex).FalconX = 0
			fclsMain.tblCampSTPT(lIndex).FalconY = 0
			fclsMain.tblCampSTPT(lIndex).FalconZ = 0
			fclsMain.tblCampSTPT(lIndex).Action = -1
		Next lIndex
		'PPT
		For lIndex = 0 To 13
			' The preplanned table runs 0 to 13, fourteen entries, with Code cleared to an empty
			' string.
			fclsMain.tblCampPPT(lIndex).FalconX = 0
			fclsMain.tblCampPPT(lIndex).FalconY = 0
			fclsMain.tblCampPPT(lIndex).FalconZ = 0
			fclsMain.tblCampPPT(lIndex).FalconRNG = 0
			fclsMain.tblCampPPT(lIndex).Code = ""
		Next lIndex
		'EW
		lIndex = 0
		lIndex = 0
		lIndex = 0
		' Only the flags, bingo counts and the six programs 0 to 5 below are reset, along with the
		' two selections after the loop.
		fclsMain.CampEWS.Reqjam = False
		fclsMain.CampEWS.Reqctr = False
		fclsMain.CampEWS.Bingo = False
		fclsMain.CampEWS.Fdbk = False
		fclsMain.CampEWS.FlareBingo = 0
		fclsMain.CampEWS.ChaffBingo = 0
		For lIndex = 0 To 5
			' Each program has burst and salvo quantity and interval fields for chaff and for
			' flares, all zeroed.
			fclsMain.CampEWS.Program(lIndex).ChaffBQ = 0
			fclsMain.CampEWS.Program(lIndex).ChaffBI = 0
			fclsMain.CampEWS.Program(lIndex).ChaffSQ = 0
			fclsMain.CampEWS.Program(lIndex).ChaffSI = 0
			fclsMain.CampEWS.Program(lIndex).FlareBQ = 0
			fclsMain.CampEWS.Program(lIndex).FlareBI = 0
			fclsMain.CampEWS.Program(lIndex).FlareSQ = 0
			fclsMain.CampEWS.Program(lIndex).FlareSI = 0
		Next lIndex
		fclsMain.CampEWS.ModeSelection = 0
		fclsMain.CampEWS.NumberSelection = 0
		'MFD
		' Resize array
		Array.Resize(fclsMain.CampMFD.A_A, 4)
		' Each page array is forced to four elements so indices 0 to 3 exist for the loop below;
		' Array.Resize keeps existing elements and creates the array if the field is Nothing.
		Array.Resize(fclsMain.CampMFD.A_G, 4)
		Array.Resize(fclsMain.CampMFD.NAV, 4)
		Array.Resize(fclsMain.CampMFD.MSL, 4)
		Array.Resize(fclsMain.CampMFD.DGF, 4)
		For lIndex = 0 To 3
			fclsMain.CampMFD.A_G(lIndex).Left = 0
			fclsMain.CampMFD.A_G(lIndex).Center = 0
			fclsMain.CampMFD.A_G(lIndex).Right = 0
			fclsMain.CampMFD.A_G(lIndex).Csel = 0
			fclsMain.CampMFD.A_A(lIndex).Left = 0
			fclsMain.CampMFD.A_A(lIndex).Center = 0
			fclsMain.CampMFD.A_A(lIndex).Right = 0
			fclsMain.CampMFD.A_A(lIndex).Csel = 0
			fclsMain.CampMFD.NAV(lIndex).Left = 0
			fclsMain.CampMFD.NAV(lIndex).Center = 0
			fclsMain.CampMFD.NAV(lIndex).Right = 0
			fclsMain.CampMFD.NAV(lIndex).Csel = 0
			fclsMain.CampMFD.MSL(lIndex).Left = 0
			fclsMain.CampMFD.MSL(lIndex).Center = 0
			fclsMain.CampMFD.MSL(lIndex).Right = 0
			fclsMain.CampMFD.MSL(lIndex).Csel = 0
			fclsMain.CampMFD.DGF(lIndex).Left = 0
			fclsMain.CampMFD.DGF(lIndex).Center = 0
			fclsMain.CampMFD.DGF(lIndex).Right = 0
			fclsMain.CampMFD.DGF(lIndex).Csel = 0
		Next lIndex
		' The bullseye flag sits with the MFD block because its setting is shown on the MFD.
		fclsMain.CampBullsEye.BullseyeInfoOnMFD = False
		'RADIO
		fclsMain.CampRadio.UHF(1) = 297500
		' Presets 1 to 20 receive fixed values, and the same holds for the VHF list and both
		' comment lists; index 0 of each array is not written here.
		fclsMain.CampRadio.UHF(2) = 381300
		fclsMain.CampRadio.UHF(3) = 275800
		fclsMain.CampRadio.UHF(4) = 294700
		fclsMain.CampRadio.UHF(5) = 279600
		fclsMain.CampRadio.UHF(6) = 349000
		fclsMain.CampRadio.UHF(7) = 377100
		fclsMain.CampRadio.UHF(8) = 292200
		fclsMain.CampRadio.UHF(9) = 264600
		fclsMain.CampRadio.UHF(10) = 286400
		fclsMain.CampRadio.UHF(11) = 354400
		fclsMain.CampRadio.UHF(12) = 269100
		fclsMain.CampRadio.UHF(13) = 307300
		fclsMain.CampRadio.UHF(14) = 377200
		fclsMain.CampRadio.UHF(15) = 354000
		fclsMain.CampRadio.UHF(16) = 318100
		fclsMain.CampRadio.UHF(17) = 359300
		fclsMain.CampRadio.UHF(18) = 324500
		fclsMain.CampRadio.UHF(19) = 339100
		fclsMain.CampRadio.UHF(20) = 280500
		'
		fclsMain.CampRadio.VHF(1) = 138050
		fclsMain.CampRadio.VHF(2) = 138100
		fclsMain.CampRadio.VHF(3) = 138200
		fclsMain.CampRadio.VHF(4) = 126200
		fclsMain.CampRadio.VHF(5) = 134250
		fclsMain.CampRadio.VHF(6) = 133150
		fclsMain.CampRadio.VHF(7) = 132350
		fclsMain.CampRadio.VHF(8) = 126150
		fclsMain.CampRadio.VHF(9) = 132875
		fclsMain.CampRadio.VHF(10) = 132325
		fclsMain.CampRadio.VHF(11) = 132575
		fclsMain.CampRadio.VHF(12) = 121200
		fclsMain.CampRadio.VHF(13) = 119500
		fclsMain.CampRadio.VHF(14) = 120100
		fclsMain.CampRadio.VHF(15) = 134100
		fclsMain.CampRadio.VHF(16) = 126800
		fclsMain.CampRadio.VHF(17) = 120000
		fclsMain.CampRadio.VHF(18) = 141800
		fclsMain.CampRadio.VHF(19) = 123700
		fclsMain.CampRadio.VHF(20) = 121700
		'
		fclsMain.CampRadio.UHFcomment(1) = "UHF Preset 1"
		fclsMain.CampRadio.UHFcomment(2) = "UHF Preset 2"
		fclsMain.CampRadio.UHFcomment(3) = "UHF Preset 3"
		fclsMain.CampRadio.UHFcomment(4) = "UHF Preset 4"
		fclsMain.CampRadio.UHFcomment(5) = "UHF Preset 5"
		fclsMain.CampRadio.UHFcomment(6) = "UHF Preset 6"
		fclsMain.CampRadio.UHFcomment(7) = "UHF Preset 7"
		fclsMain.CampRadio.UHFcomment(8) = "UHF Preset 8"
		fclsMain.CampRadio.UHFcomment(9) = "UHF Preset 9"
		fclsMain.CampRadio.UHFcomment(10) = "UHF Preset 10"
		fclsMain.CampRadio.UHFcomment(11) = "UHF Preset 11"
		fclsMain.CampRadio.UHFcomment(12) = "UHF Preset 12"
		fclsMain.CampRadio.UHFcomment(13) = "UHF Preset 13"
		fclsMain.CampRadio.UHFcomment(14) = "UHF Preset 14"
		fclsMain.CampRadio.UHFcomment(15) = "UHF Preset 15"
		fclsMain.CampRadio.UHFcomment(16) = "UHF Preset 16"
		fclsMain.CampRadio.UHFcomment(17) = "UHF Preset 17"
		fclsMain.CampRadio.UHFcomment(18) = "UHF Preset 18"
		fclsMain.CampRadio.UHFcomment(19) = "UHF Preset 19"
		fclsMain.CampRadio.UHFcomment(20) = "UHF Preset 20"
		'
		fclsMain.CampRadio.VHFcomment(1) = "VHF Preset 1"
		fclsMain.CampRadio.VHFcomment(2) = "VHF Preset 2"
		fclsMain.CampRadio.VHFcomment(3) = "VHF Preset 3"
		fclsMain.CampRadio.VHFcomment(4) = "VHF Preset 4"
		fclsMain.CampRadio.VHFcomment(5) = "VHF Preset 5"
		fclsMain.CampRadio.VHFcomment(6) = "VHF Preset 6"
		fclsMain.CampRadio.VHFcomment(7) = "VHF Preset 7"
		fclsMain.CampRadio.VHFcomment(8) = "VHF Preset 8"
		fclsMain.CampRadio.VHFcomment(9) = "VHF Preset 9"
		fclsMain.CampRadio.VHFcomment(10) = "VHF Preset 10"
		fclsMain.CampRadio.VHFcomment(11) = "VHF Preset 11"
		fclsMain.CampRadio.VHFcomment(12) = "VVHF Preset 12"
		fclsMain.CampRadio.VHFcomment(13) = "VHF Preset 13"
		fclsMain.CampRadio.VHFcomment(14) = "VHF Preset 14"
		fclsMain.CampRadio.VHFcomment(15) = "VHF Preset 15"
		fclsMain.CampRadio.VHFcomment(16) = "VHF Preset 16"
		fclsMain.CampRadio.VHFcomment(17) = "VHF Preset 17"
		fclsMain.CampRadio.VHFcomment(18) = "VHF Preset 18"
		fclsMain.CampRadio.VHFcomment(19) = "VHF Preset 19"
		fclsMain.CampRadio.VHFcomment(20) = "VHF Preset 20"
		'COMM
		fclsMain.CampComm.Comm1 = 6
		' Unlike most fields in this method, the COMM defaults are nonzero: fixed preset
		' selections for Comm1 and Comm2, TACAN channel 94 and a fixed ILS frequency, while the
		' comments are emptied.
		fclsMain.CampComm.Comm2 = 1
		fclsMain.CampComm.Comm1_Comment = ""
		fclsMain.CampComm.Comm2_Comment = ""
		fclsMain.CampComm.TACANChannel = 94
		fclsMain.CampComm.TACANBand = 0
		fclsMain.CampComm.TACANDomain = 0
		fclsMain.CampComm.ILSFrequency = 10900
		fclsMain.CampComm.ILSCRS = 0
		'NAV OFFSET
		fclsMain.CampNavOffsets.Modesel = 0
		' VIP and VRP offsets, including their pop-up variants, are reset to steerpoint 0 with
		' zero bearing, range and elevation.
		fclsMain.CampNavOffsets.VIP.Stpt = 0
		fclsMain.CampNavOffsets.VIP.Bearing = 0
		fclsMain.CampNavOffsets.VIP.Range = 0
		fclsMain.CampNavOffsets.VIP.Elv = 0
		fclsMain.CampNavOffsets.VIPPUP.Stpt = 0
		fclsMain.CampNavOffsets.VIPPUP.Bearing = 0
		fclsMain.CampNavOffsets.VIPPUP.Range = 0
		fclsMain.CampNavOffsets.VIPPUP.Elv = 0
		'
		fclsMain.CampNavOffsets.VRP.Stpt = 0
		fclsMain.CampNavOffsets.VRP.Bearing = 0
		fclsMain.CampNavOffsets.VRP.Range = 0
		fclsMain.CampNavOffsets.VRP.Elv = 0
		fclsMain.CampNavOffsets.VRPPUP.Stpt = 0
		fclsMain.CampNavOffsets.VRPPUP.Bearing = 0
		fclsMain.CampNavOffsets.VRPPUP.Range = 0
		fclsMain.CampNavOffsets.VRPPUP.Elv = 0
		'
		fclsMain.CampNavOffsets.OA1_1.Stpt = 3
		fclsMain.CampNavOffsets.OA1_1.Bearing = 0
		fclsMain.CampNavOffsets.OA1_1.Range = 0
		fclsMain.CampNavOffsets.OA1_1.Elv = 0
		fclsMain.CampNavOffsets.OA2_1.Stpt = 3
		fclsMain.CampNavOffsets.OA2_1.Bearing = 0
		fclsMain.CampNavOffsets.OA2_1.Range = 0
		fclsMain.CampNavOffsets.OA2_1.Elv = 0
		'
		fclsMain.CampNavOffsets.OA1_2.Stpt = 4
		fclsMain.CampNavOffsets.OA1_2.Bearing = 0
		fclsMain.CampNavOffsets.OA1_2.Range = 0
		fclsMain.CampNavOffsets.OA1_2.Elv = 0
		fclsMain.CampNavOffsets.OA2_2.Stpt = 4
		fclsMain.CampNavOffsets.OA2_2.Bearing = 0
		fclsMain.CampNavOffsets.OA2_2.Range = 0
		fclsMain.CampNavOffsets.OA2_2.Elv = 0
		'HUD
		fclsMain.CampHud.Color = &HFF00FF00		  ' Green
		fclsMain.CampHud.Scales = 1 ' >PRIM
		fclsMain.CampHud.Brightness = 1 ' >MED
		fclsMain.CampHud.FPM = 0 ' AUTO
		fclsMain.CampHud.DED = 0 ' AUTO
		fclsMain.CampHud.Velocity = 0 ' IAS
		fclsMain.CampHud.Alt = 1 ' BARO
		fclsMain.CampHud.SymWheelPos = 1000
		'ICP
		fclsMain.CampICP.MasterMode = 1 'navigation
		fclsMain.CampICP.AlowAGL = 300
		fclsMain.CampICP.AlowMSL = 10000
		fclsMain.CampICP.AlowTFAdv = 400
		fclsMain.CampICP.ManualWingspan = 35
		fclsMain.CampICP.BingoFuel = 1500
		'OTW
		fclsMain.CampOTW.Mode = 0			   'A6 Mode
		' View
		fclsMain.CampView.WideView = 0
		'WEAPON
		fclsMain.CampWeapons.MasterArm = 0
		'LASER
		fclsMain.CampLaser.LaserST = 8
		'AIM-120
		fclsMain.CampAIM.SpotScan = 0
		fclsMain.CampAIM.TD_BP = 0
		fclsMain.CampAIM.TargetSize = 0
		' AGM-65
		fclsMain.CampAGM.Mav_AutoPwr = 0
		fclsMain.CampAGM.Mav_AutoPwrDir = 1
		fclsMain.CampAGM.Mav_AutoPwrWpt = 1
		' AGB
		' PROFILE 1
		fclsMain.CampAGB.Profile1.Submode = 8			'Off
		' Both bombing profiles share fuze, pairing, spacing, angle and the C1 and C2 distances;
		' they differ only in Submode, 8 here and 7 in the second profile.
		fclsMain.CampAGB.Profile1.Fuze = 1				' Inst
		fclsMain.CampAGB.Profile1.SGL_PAIR = 0			' Right
		fclsMain.CampAGB.Profile1.Release_Spacing = 175
		fclsMain.CampAGB.Profile1.Release_Pulse = 0
		fclsMain.CampAGB.Profile1.Release_Angle = 45
		fclsMain.CampAGB.Profile1.C1_AD1 = 400
		fclsMain.CampAGB.Profile1.C1_AD2 = 600
		fclsMain.CampAGB.Profile1.C2_AD = 150
		fclsMain.CampAGB.Profile1.C2_BA = 500
		' PROFILE 2
		fclsMain.CampAGB.Profile2.Submode = 7			'Off
		fclsMain.CampAGB.Profile2.Fuze = 1				' Inst
		fclsMain.CampAGB.Profile2.SGL_PAIR = 0			' Right
		fclsMain.CampAGB.Profile2.Release_Spacing = 175
		fclsMain.CampAGB.Profile2.Release_Pulse = 0
		fclsMain.CampAGB.Profile2.Release_Angle = 45
		fclsMain.CampAGB.Profile2.C1_AD1 = 400
		fclsMain.CampAGB.Profile2.C1_AD2 = 600
		fclsMain.CampAGB.Profile2.C2_AD = 150
		fclsMain.CampAGB.Profile2.C2_BA = 500
	End Sub

	''' <summary>
	''' Returns Col when it equals one of fifteen accepted values, otherwise the green default; the
	''' hex literals are negative Integers because their top bit is set, and each is converted to
	''' Single for the comparison.
	''' </summary>
	Private Function CheckHUDcolor(ByVal Col As Single) As Single
		If Col = &HFF00FF00 Or Col = &HFF007F00 Or Col = &HFF00FFFF Or Col = &HFF007F7F Or
		   Col = -2 Or Col = &HFF7F7F7F Or Col = &HFF0000FF Or Col = &HFF00007F Or
		   Col = &HFFFF0000 Or Col = &HFF7F0000 Or Col = &HFFFFFF00 Or Col = &HFF7F7F00 Or
		   Col = &HFFFF00FF Or Col = &HFF7F007F Or Col = &HFF222222 Then
			' Example: an input of -2 is in the list and comes back unchanged.
			CheckHUDcolor = Col
		Else
			' Any value not listed, such as 0, is replaced by green &HFF00FF00.
			CheckHUDcolor = &HFF00FF00
		End If

	End Function

	''' <summary>
	''' Returns False at once when Version is False, before anything is read; otherwise it returns
	''' True once every reader has run, since no reader's outcome changes the result.
	''' </summary>
	Public Function LoadMission(fName As String, LoadPpt As Boolean, ByVal Version As Boolean) As Boolean
		If Version = False Then
			LoadMission = False
			Exit Function
		End If
		If LoadPpt = True Then
			Dim aPath As String
			' Both paths are lowercased so a difference only in letter case does not trigger a
			' reload; for example "C:\Missions\A\m.ini" gives "c:\missions\a" and, if that differs
			' from PptPath, reads "c:\missions\a\ppt.ini".
			aPath = LCase(Path.GetDirectoryName(fName))
			If aPath <> LCase(fclsMain.PptPath) Then _
				fclsMain.ReadPPT(aPath & "\ppt.ini", False)
		End If

		' The readers run in a fixed order, title, steerpoints, preplanned points, lines, weapon
		' targets, open data and harpoon data, and each receives the full file path.
		GetMissionTitle(fName)

		GetMissionSTPT(fName)
		GetMissionPPT(fName)
		' 4.32.x
		GetMissionLine(fName)
		GetMissionWpnTarget(fName)
		'----
		GetMissionOpen(fName)
		GetMissionHarpoon(fName)
		LoadMission = True
	End Function
	Public Sub GetMissionTitle(ByVal fName As String)
		' A missing file leaves MissionTitle as it was instead of clearing it.
		If File.Exists(fName) = False Then Exit Sub
		Dim lIni As New clsIni

		' The title is read from the "title" key in the MISSION section of the mission file.
		fclsMain.MissionTitle = lIni.INIRead(fName, "MISSION", "title")
	End Sub
End Class
