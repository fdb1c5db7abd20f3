' Loads radio presets and communication settings from an INI file into the shared
' fclsMain.CampRadio and fclsMain.CampComm structures, reading each key through objIni.INIRead.
' GetCallsignRadio first resizes the four preset arrays and fills them with built-in defaults,
' then overwrites them from the "Radio" section when the file exists. GetCallsignComm reads the
' "COMMS" section only when the file exists; otherwise it leaves CampComm as it was. Numeric
' entries are checked with IsNumeric and fall back to a default, while comment entries are copied
' without checks. The two methods write disjoint fields, so neither depends on the other having
' run.
Option Strict Off
Option Explicit On

Imports System.IO

Partial Public Class clsLoadDTC
	
	''' <summary>
	''' Fills twenty UHF and twenty VHF presets, each with a comment, and gives a default for every
	''' one before the file is consulted.
	''' </summary>
	Public Sub GetCallsignRadio(ByVal fName As String)
		
		Dim strTemp As String
		Dim KeyName As String
		Dim RecordID As Integer
		
		
		' An upper bound of 20 gives indexes 0 to 20; slot 0 is never written here, so presets are
		' addressed 1 to 20. Preserve keeps any earlier contents of slots that survive the resize.
		ReDim Preserve fclsMain.CampRadio.UHF(20)
		ReDim Preserve fclsMain.CampRadio.VHF(20)
		ReDim Preserve fclsMain.CampRadio.UHFcomment(20)
		ReDim Preserve fclsMain.CampRadio.VHFcomment(20)
		
		
		' These defaults are written before the File.Exists test, so the arrays are fully
		' populated even when fName is missing.
		fclsMain.CampRadio.UHF(1) = 297500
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
		fclsMain.CampRadio.VHFcomment(12) = "VHF Preset 12"
		fclsMain.CampRadio.VHFcomment(13) = "VHF Preset 13"
		fclsMain.CampRadio.VHFcomment(14) = "VHF Preset 14"
		fclsMain.CampRadio.VHFcomment(15) = "VHF Preset 15"
		fclsMain.CampRadio.VHFcomment(16) = "VHF Preset 16"
		fclsMain.CampRadio.VHFcomment(17) = "VHF Preset 17"
		fclsMain.CampRadio.VHFcomment(18) = "VHF Preset 18"
		fclsMain.CampRadio.VHFcomment(19) = "VHF Preset 19"
		fclsMain.CampRadio.VHFcomment(20) = "VHF Preset 20"
		
		' A missing file simply leaves the defaults just assigned in place.
		If File.Exists(fName) = False Then
		Else
			
			' Reads keys UHF_1 through UHF_20.
			For RecordID = 1 To 20 Step 1
				KeyName = "UHF_" & RecordID
				strTemp = objIni.INIRead(fName, "Radio", KeyName)
				strTemp = Trim(strTemp)
				' A numeric value replaces the default, and CInt rounds any fraction to the
				' nearest integer, with halves going to even, so "297500.5" becomes 297500. A
				' value outside the Integer range makes CInt throw an OverflowException.
				If IsNumeric(strTemp) Then
					fclsMain.CampRadio.UHF(RecordID) = CInt(strTemp)
				Else
					' On a non-numeric value the user is warned, the default stays, and the loop
					' carries on with the next key.
					Call MessageBox.Show("Value for UHF_" & CStr(RecordID) _
						& " is not numeric: " & strTemp, _
						"Loading Callsign.ini", _
						MessageBoxButtons.OK, MessageBoxIcon.Warning, _
						MessageBoxDefaultButton.Button1)
				End If
			Next RecordID
			
			' Uses the same rules as the UHF loop, applied to keys VHF_1 through VHF_20.
			For RecordID = 1 To 20 Step 1
				KeyName = "VHF_" & RecordID
				strTemp = objIni.INIRead(fName, "Radio", KeyName)
				strTemp = Trim(strTemp)
				If IsNumeric(strTemp) Then
					fclsMain.CampRadio.VHF(RecordID) = CInt(strTemp)
				Else
					Call MessageBox.Show("Value for VHF_" & CStr(RecordID) _
						& " is not numeric: " & strTemp, _
						"Loading Callsign.ini", _
						MessageBoxButtons.OK, MessageBoxIcon.Warning, _
						MessageBoxDefaultButton.Button1)
				End If
			Next RecordID
			
			
			' Comments are not trimmed or validated, so whatever INIRead returns replaces the
			' default label, even for a key that is absent.
			For RecordID = 1 To 20 Step 1
				KeyName = "UHF_COMMENT_" & RecordID
				fclsMain.CampRadio.UHFcomment(RecordID) = objIni.INIRead(fName, "Radio", KeyName)
			Next RecordID
			
			For RecordID = 1 To 20 Step 1
				KeyName = "VHF_COMMENT_" & RecordID
				fclsMain.CampRadio.VHFcomment(RecordID) = objIni.INIRead(fName, "Radio", KeyName)
			Next RecordID
			
		End If
	End Sub
	
	
	''' <summary>
	''' Unlike GetCallsignRadio, it sets no defaults up front, so a missing file leaves every
	''' CampComm field at its previous value.
	''' </summary>
	Public Sub GetCallsignComm(ByVal fName As String)
		
		Dim strTemp As String
		Dim KeyName As String
		
		If File.Exists(fName) = False Then
		Else
			
			KeyName = "Comm1"
			strTemp = objIni.INIRead(fName, "COMMS", KeyName)
			If IsNumeric(strTemp) Then
				' Only values above 0 and up to 20 are kept. Anything else, including
				' non-numeric text, falls back to 1.
				If CDbl(strTemp) > 0 And CDbl(strTemp) <= 20 Then
					' CInt rounds the accepted value, so "12.6" is stored as 13, while "20.4"
					' fails the upper check and becomes 1.
					fclsMain.CampComm.Comm1 = CInt(strTemp)
				Else
					fclsMain.CampComm.Comm1 = 1
				End If
			Else
				fclsMain.CampComm.Comm1 = 1
			End If
			
			' Comm2 follows the same above-0, up-to-20 rule as Comm1.
			KeyName = "Comm2"
			strTemp = objIni.INIRead(fName, "COMMS", KeyName)
			If IsNumeric(strTemp) Then
				If CDbl(strTemp) > 0 And CDbl(strTemp) <= 20 Then
					fclsMain.CampComm.Comm2 = CInt(strTemp)
				Else
					fclsMain.CampComm.Comm2 = 1
				End If
			Else
				fclsMain.CampComm.Comm2 = 1
			End If
			
			' Both comment fields are copied as returned, with no trimming.
			KeyName = "Comm1_Comment"
			fclsMain.CampComm.Comm1_Comment = objIni.INIRead(fName, "COMMS", KeyName)
			
			KeyName = "Comm2_Comment"
			fclsMain.CampComm.Comm2_Comment = objIni.INIRead(fName, "COMMS", KeyName)
			
			
			KeyName = "TACAN Channel"
			strTemp = objIni.INIRead(fName, "COMMS", KeyName)
			' TACAN channel, band and domain take any numeric value without a range check;
			' non-numeric text gives 94, 0 and 0 in turn.
			If IsNumeric(strTemp) Then
				fclsMain.CampComm.TACANChannel = CInt(strTemp)
			Else
				fclsMain.CampComm.TACANChannel = 94
			End If
			
			KeyName = "TACAN Band"
			strTemp = objIni.INIRead(fName, "COMMS", KeyName)
			If IsNumeric(strTemp) Then
				fclsMain.CampComm.TACANBand = CInt(strTemp)
			Else
				fclsMain.CampComm.TACANBand = 0
			End If
			
			KeyName = "TACAN Domain"
			strTemp = objIni.INIRead(fName, "COMMS", KeyName)
			If IsNumeric(strTemp) Then
				fclsMain.CampComm.TACANDomain = CInt(strTemp)
			Else
				fclsMain.CampComm.TACANDomain = 0
			End If
			
			KeyName = "ILS Frequency"
			strTemp = objIni.INIRead(fName, "COMMS", KeyName)
			' The value is clamped from below only: "10550" becomes 10900, "11110" is kept as is,
			' and there is no upper limit.
			If IsNumeric(strTemp) Then
				If CDbl(strTemp) < 10900 Then
					fclsMain.CampComm.ILSFrequency = 10900
				Else
					fclsMain.CampComm.ILSFrequency = CInt(strTemp)
				End If
			Else
				fclsMain.CampComm.ILSFrequency = 10900
			End If
			
			KeyName = "ILS CRS"
			strTemp = objIni.INIRead(fName, "COMMS", KeyName)
			' Any numeric course is accepted without a range check, and non-numeric text gives 0.
			If IsNumeric(strTemp) Then
				fclsMain.CampComm.ILSCRS = CInt(strTemp)
			Else
				fclsMain.CampComm.ILSCRS = 0
			End If
			
		End If
	End Sub
	
End Class
