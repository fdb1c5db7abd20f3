' Loads saved planner settings from an INI file into the shared fclsMain state, covering the two
' air-to-ground bombing profiles, the radar altimeter sensor power value and the DED interior
' lighting value. Every value follows one pattern: objIni.INIRead fetches the key as text,
' IsNumeric checks it, and the value is then converted or replaced by a fixed default. If the file
' does not exist, each method returns before writing anything, so the earlier values stay in
' place. The sensor and lighting readers also set an include checkbox on fclsMain.cntDTC. The
' three methods touch separate fields and need no set calling order.
Option Strict Off
Option Explicit On

Imports System.IO

Partial Public Class clsLoadDTC
	
    ''' <summary>
    ''' Profile1 and Profile2 read the same set of key names. Their defaults differ only in Submode,
    ''' which is 8 for Profile1 and 7 for Profile2. Each key is handled on its own, so one bad entry
    ''' resets only that field.
    ''' </summary>
    Public Sub GetCallsignAGB(ByVal fName As String)
        
        Dim str As String
        
        ' A file with no keys at all still resets every field to its default, whereas a missing
        ' file changes nothing.
        If File.Exists(fName) = False Then Exit Sub
        
        str = objIni.INIRead(fName, "FCC_AGB", "Profile1_Submode")
        ' IsNumeric keeps CInt from throwing on text such as "abc". A numeric value outside the
        ' Integer range still passes the check and makes CInt raise an overflow. CInt rounds half
        ' to even, so "2.5" becomes 2.
        If IsNumeric(str) Then
            fclsMain.CampAGB.Profile1.Submode = CInt(str)
        Else
            fclsMain.CampAGB.Profile1.Submode = 8 'default (ALT)
        End If
        
        str = objIni.INIRead(fName, "FCC_AGB", "Profile1_Fuze")
        If IsNumeric(str) Then
            fclsMain.CampAGB.Profile1.Fuze = CInt(str)
        Else
            fclsMain.CampAGB.Profile1.Fuze = 1 'default ALT
        End If
        
        str = objIni.INIRead(fName, "FCC_AGB", "Profile1_SGL/PAIR")
        If IsNumeric(str) Then
            fclsMain.CampAGB.Profile1.SGL_PAIR = CInt(str)
        Else
            fclsMain.CampAGB.Profile1.SGL_PAIR = 0 'default number of A-G weapons (single)
        End If
        
        str = objIni.INIRead(fName, "FCC_AGB", "Profile1_Release_Spacing")
        If IsNumeric(str) Then
            fclsMain.CampAGB.Profile1.Release_Spacing = CInt(str)
        Else
            fclsMain.CampAGB.Profile1.Release_Spacing = 175 'default spacing between A-G release
        End If
        
        str = objIni.INIRead(fName, "FCC_AGB", "Profile1_Release_Pulse")
        If IsNumeric(str) Then
            ' The stored value is one higher than the file value. The text goes through CDbl
            ' before the add, so "0" gives 1 and "1.6" gives 2.6, which rounds to 3. The default
            ' of 0 is not shifted, so a file value of "-1" lands on the same 0 as a missing key.
            fclsMain.CampAGB.Profile1.Release_Pulse = CInt(CDbl(str) + 1) 'adjust DTC/DED menu indexing
        Else
            fclsMain.CampAGB.Profile1.Release_Pulse = 0 'default release pulse (auto)
        End If
        
        str = objIni.INIRead(fName, "FCC_AGB", "Profile1_Release_Angle")
        If IsNumeric(str) Then
            fclsMain.CampAGB.Profile1.Release_Angle = CInt(str)
        Else
            fclsMain.CampAGB.Profile1.Release_Angle = 45 'default release angle for non-calculated method
        End If
        
        str = objIni.INIRead(fName, "FCC_AGB", "Profile1_C1_AD1")
        If IsNumeric(str) Then
            ' The ranging fields use CSng and keep fractions, so "400.5" stays 400.5 instead of
            ' being rounded the way the CInt fields are.
            fclsMain.CampAGB.Profile1.C1_AD1 = CSng(str)
        Else
            fclsMain.CampAGB.Profile1.C1_AD1 = 400 'default C1 ranging (typically for dive, level, and climb attacks)
        End If
        
        str = objIni.INIRead(fName, "FCC_AGB", "Profile1_C1_AD2")
        If IsNumeric(str) Then
            fclsMain.CampAGB.Profile1.C1_AD2 = CSng(str)
        Else
            fclsMain.CampAGB.Profile1.C1_AD2 = 600 'default C1 ranging (typically for toss attacks)
        End If
        
        str = objIni.INIRead(fName, "FCC_AGB", "Profile1_C2_AD")
        If IsNumeric(str) Then
            fclsMain.CampAGB.Profile1.C2_AD = CSng(str)
        Else
            fclsMain.CampAGB.Profile1.C2_AD = 150 'default C2 ranging (for toss attacks)
        End If
        
        str = objIni.INIRead(fName, "FCC_AGB", "Profile1_C2_BA")
        If IsNumeric(str) Then
            fclsMain.CampAGB.Profile1.C2_BA = CInt(str)
        Else
            fclsMain.CampAGB.Profile1.C2_BA = 500 'default C2 breakaway
        End If
        
        
        ' From here on the Profile1 reads repeat for Profile2, including the +1 Release_Pulse
        ' shift, and write to CampAGB.Profile2.
        str = objIni.INIRead(fName, "FCC_AGB", "Profile2_Submode")
        If IsNumeric(str) Then
            fclsMain.CampAGB.Profile2.Submode = CInt(str)
        Else
            fclsMain.CampAGB.Profile2.Submode = 7 'default (cbu)
        End If
        
        str = objIni.INIRead(fName, "FCC_AGB", "Profile2_Fuze")
        If IsNumeric(str) Then
            fclsMain.CampAGB.Profile2.Fuze = CInt(str)
        Else
            fclsMain.CampAGB.Profile2.Fuze = 1 'default ALT
        End If
        
        str = objIni.INIRead(fName, "FCC_AGB", "Profile2_SGL/PAIR")
        If IsNumeric(str) Then
            fclsMain.CampAGB.Profile2.SGL_PAIR = CInt(str)
        Else
            fclsMain.CampAGB.Profile2.SGL_PAIR = 0 'default number of A-G weapons (single)
        End If
        
        str = objIni.INIRead(fName, "FCC_AGB", "Profile2_Release_Spacing")
        If IsNumeric(str) Then
            fclsMain.CampAGB.Profile2.Release_Spacing = CInt(str)
        Else
            fclsMain.CampAGB.Profile2.Release_Spacing = 175 'default spacing between A-G release
        End If
        
        str = objIni.INIRead(fName, "FCC_AGB", "Profile2_Release_Pulse")
        If IsNumeric(str) Then
            ' The shift works the same as for Profile1, so "2" is stored as 3 and a missing key
            ' still gives 0.
            fclsMain.CampAGB.Profile2.Release_Pulse = CInt(CDbl(str) + 1) 'adjust DTC/DED menu indexing
        Else
            fclsMain.CampAGB.Profile2.Release_Pulse = 0 'default release pulse (auto)
        End If
        
        str = objIni.INIRead(fName, "FCC_AGB", "Profile2_Release_Angle")
        If IsNumeric(str) Then
            fclsMain.CampAGB.Profile2.Release_Angle = CInt(str)
        Else
            fclsMain.CampAGB.Profile2.Release_Angle = 45 'default release angle for non-calculated method
        End If
        
        str = objIni.INIRead(fName, "FCC_AGB", "Profile2_C1_AD1")
        If IsNumeric(str) Then
            fclsMain.CampAGB.Profile2.C1_AD1 = CSng(str)
        Else
            fclsMain.CampAGB.Profile2.C1_AD1 = 400 'default C1 ranging (typically for dive, level, and climb attacks)
        End If
        
        str = objIni.INIRead(fName, "FCC_AGB", "Profile2_C1_AD2")
        If IsNumeric(str) Then
            fclsMain.CampAGB.Profile2.C1_AD2 = CSng(str)
        Else
            fclsMain.CampAGB.Profile2.C1_AD2 = 600 'default C1 ranging (typically for toss attacks)
        End If
        
        str = objIni.INIRead(fName, "FCC_AGB", "Profile2_C2_AD")
        If IsNumeric(str) Then
            fclsMain.CampAGB.Profile2.C2_AD = CSng(str)
        Else
            fclsMain.CampAGB.Profile2.C2_AD = 150 'default C2 ranging (for toss attacks)
        End If
        
        str = objIni.INIRead(fName, "FCC_AGB", "Profile2_C2_BA")
        If IsNumeric(str) Then
            fclsMain.CampAGB.Profile2.C2_BA = CInt(str)
        Else
            fclsMain.CampAGB.Profile2.C2_BA = 500 'default C2 breakaway
        End If
        
    End Sub
	
    ''' <summary>
    ''' The checkbox only records whether RALT has any text, and it is set separately from the
    ''' numeric parse. A value such as "abc" ticks the box but leaves Ralt at 0. An empty result
    ''' clears the box and also sets Ralt to 0.
    ''' </summary>
    Public Sub GetCallsignSnsr(ByVal fName As String)
        
        Dim str As String
        
        If File.Exists(fName) = False Then Exit Sub
        
        str = objIni.INIRead(fName, "SNSR_PWR", "RALT")
        ' An empty string here is the only thing that clears the include checkbox.
        If str <> "" Then
            fclsMain.cntDTC.chbSnsrPowerIncl.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            fclsMain.cntDTC.chbSnsrPowerIncl.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        If IsNumeric(str) Then
            fclsMain.CampSnsr.Ralt = CInt(str)
        Else
            fclsMain.CampSnsr.Ralt = 0 'default radar altimeter code
        End If
        
    End Sub
	
    ''' <summary>
    ''' Follows the same pattern as the sensor reader: the DED key decides chbIntLghtIncl and also
    ''' supplies CampLightning.DED.
    ''' </summary>
    Public Sub GetCallsignLight(ByVal fName As String)
        
        Dim str As String
        
        If File.Exists(fName) = False Then Exit Sub
        
        str = objIni.INIRead(fName, "INT_LIGHTING", "DED")
        If str <> "" Then
            fclsMain.cntDTC.chbIntLghtIncl.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            fclsMain.cntDTC.chbIntLghtIncl.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        ' A non-numeric DED value still ticks the checkbox above, but it stores 0 here.
        If IsNumeric(str) Then
            fclsMain.CampLightning.DED = CInt(str)
        Else
            fclsMain.CampLightning.DED = 0
        End If
        
    End Sub

End Class
