' Shows and edits the HARM threat tables and also holds shared helpers for folders, control
' enabling, data card transfer and load error text. For the HARM part, LoadHarm hands a file to
' clsLoadDTC and then calls FillHarmData. FillHarmData copies fclsMain.CampHarm into the numeric
' controls and radio buttons, and it calls SetAllHarm. SetAllHarm turns each numeric code into a
' combo selection and a symbol label through GetHarmSys. ApplyHarm writes the radio button choices
' back into CampHarm. FillHarmCombo must have filled the fifteen combos before SetAllHarm runs,
' because the fallback selects index 0. HarmLocked is set to True while FillHarmData writes the
' controls and is reset to False when it ends.
Partial Public Class cntDTC
    Inherits System.Windows.Forms.UserControl


#Region "Harm"

    ''' <summary>
    ''' Rebuilds the fifteen threat combos (three tables, five threats each) with the same list.
    ''' "Not in List" is always at index 0, followed by each HarmSystems System name in array order,
    ''' so a combo index equals the HarmSystems index plus one. For example, HarmSystems(2) shows at
    ''' combo index 3.
    ''' </summary>
    Private Sub FillHarmCombo()

        ' This placeholder must stay the first item added, because every SetTbl*Sys* method falls
        ' back to SelectedIndex 0 for an unknown code.
        Dim strNone As String = "Not in List"

        ' Clearing first lets the method run again without duplicating entries. Each combo ends up
        ' with HarmSystems.Length + 1 items.
        cboTbl1_Thr1.Items.Clear()
        cboTbl1_Thr2.Items.Clear()
        cboTbl1_Thr3.Items.Clear()
        cboTbl1_Thr4.Items.Clear()
        cboTbl1_Thr5.Items.Clear()

        cboTbl2_Thr1.Items.Clear()
        cboTbl2_Thr2.Items.Clear()
        cboTbl2_Thr3.Items.Clear()
        cboTbl2_Thr4.Items.Clear()
        cboTbl2_Thr5.Items.Clear()

        cboTbl3_Thr1.Items.Clear()
        cboTbl3_Thr2.Items.Clear()
        cboTbl3_Thr3.Items.Clear()
        cboTbl3_Thr4.Items.Clear()
        cboTbl3_Thr5.Items.Clear()

        cboTbl1_Thr1.Items.Add(strNone)
        cboTbl1_Thr2.Items.Add(strNone)
        cboTbl1_Thr3.Items.Add(strNone)
        cboTbl1_Thr4.Items.Add(strNone)
        cboTbl1_Thr5.Items.Add(strNone)

        cboTbl2_Thr1.Items.Add(strNone)
        cboTbl2_Thr2.Items.Add(strNone)
        cboTbl2_Thr3.Items.Add(strNone)
        cboTbl2_Thr4.Items.Add(strNone)
        cboTbl2_Thr5.Items.Add(strNone)

        cboTbl3_Thr1.Items.Add(strNone)
        cboTbl3_Thr2.Items.Add(strNone)
        cboTbl3_Thr3.Items.Add(strNone)
        cboTbl3_Thr4.Items.Add(strNone)
        cboTbl3_Thr5.Items.Add(strNone)


        ' If HarmSystems is empty, the loop adds nothing and each combo holds only the
        ' placeholder.
        For n = 0 To HarmSystems.Length - 1
            cboTbl1_Thr1.Items.Add(HarmSystems(n).System)
            cboTbl1_Thr2.Items.Add(HarmSystems(n).System)
            cboTbl1_Thr3.Items.Add(HarmSystems(n).System)
            cboTbl1_Thr4.Items.Add(HarmSystems(n).System)
            cboTbl1_Thr5.Items.Add(HarmSystems(n).System)

            cboTbl2_Thr1.Items.Add(HarmSystems(n).System)
            cboTbl2_Thr2.Items.Add(HarmSystems(n).System)
            cboTbl2_Thr3.Items.Add(HarmSystems(n).System)
            cboTbl2_Thr4.Items.Add(HarmSystems(n).System)
            cboTbl2_Thr5.Items.Add(HarmSystems(n).System)

            cboTbl3_Thr1.Items.Add(HarmSystems(n).System)
            cboTbl3_Thr2.Items.Add(HarmSystems(n).System)
            cboTbl3_Thr3.Items.Add(HarmSystems(n).System)
            cboTbl3_Thr4.Items.Add(HarmSystems(n).System)
            cboTbl3_Thr5.Items.Add(HarmSystems(n).System)
        Next


    End Sub
    ''' <summary>
    ''' Pushes the stored HARM settings into the controls. Table(0), Table(1) and Table(2) each give
    ''' five threat codes, Threat_0 to Threat_4, which go to the numTbl controls in that order. This
    ''' requires CampHarm.Table to have at least three entries.
    ''' </summary>
    Private Sub FillHarmData()
        ' Stays True through every control assignment below and is reset at the end of the method.
        HarmLocked = True

        numTbl1_Thr1.Value = fclsMain.CampHarm.Table(0).Threat_0
        numTbl1_Thr2.Value = fclsMain.CampHarm.Table(0).Threat_1
        numTbl1_Thr3.Value = fclsMain.CampHarm.Table(0).Threat_2
        numTbl1_Thr4.Value = fclsMain.CampHarm.Table(0).Threat_3
        numTbl1_Thr5.Value = fclsMain.CampHarm.Table(0).Threat_4

        numTbl2_Thr1.Value = fclsMain.CampHarm.Table(1).Threat_0
        numTbl2_Thr2.Value = fclsMain.CampHarm.Table(1).Threat_1
        numTbl2_Thr3.Value = fclsMain.CampHarm.Table(1).Threat_2
        numTbl2_Thr4.Value = fclsMain.CampHarm.Table(1).Threat_3
        numTbl2_Thr5.Value = fclsMain.CampHarm.Table(1).Threat_4

        numTbl3_Thr1.Value = fclsMain.CampHarm.Table(2).Threat_0
        numTbl3_Thr2.Value = fclsMain.CampHarm.Table(2).Threat_1
        numTbl3_Thr3.Value = fclsMain.CampHarm.Table(2).Threat_2
        numTbl3_Thr4.Value = fclsMain.CampHarm.Table(2).Threat_3
        numTbl3_Thr5.Value = fclsMain.CampHarm.Table(2).Threat_4

        ' Runs after all fifteen numeric values are set, so each combo and symbol label matches
        ' the loaded code.
        SetAllHarm()

        ' Only Mode 1 selects rbnHAS; 0, 2, 3 and any other value select rbnPOS. ApplyHarm writes
        ' rbnPOS back as 0, so a stored Mode of 2 or 3 comes back as 0 after a load and an apply.
        If fclsMain.CampHarm.Mode = 0 Then
            rbnPOS.Checked = True
            rbnHAS.Checked = False

        ElseIf fclsMain.CampHarm.Mode = 1 Then
            rbnPOS.Checked = False
            rbnHAS.Checked = True

        ElseIf fclsMain.CampHarm.Mode = 2 Then
            rbnPOS.Checked = True
            rbnHAS.Checked = False
        ElseIf fclsMain.CampHarm.Mode = 3 Then
            rbnPOS.Checked = True
            rbnHAS.Checked = False

        Else
            rbnPOS.Checked = True
            rbnHAS.Checked = False
        End If

        ' SubMode 0, 1 and 2 map to rbnPB, rbnEom and rbnRuk. Any other value falls back to rbnPB,
        ' the same default ApplyHarm uses when no button is checked.
        If fclsMain.CampHarm.SubMode = 0 Then
            rbnPB.Checked = True
            rbnEom.Checked = False
            rbnRuk.Checked = False
        ElseIf fclsMain.CampHarm.SubMode = 1 Then
            rbnPB.Checked = False
            rbnEom.Checked = True
            rbnRuk.Checked = False
        ElseIf fclsMain.CampHarm.SubMode = 2 Then

            rbnPB.Checked = False
            rbnEom.Checked = False
            rbnRuk.Checked = True
        Else

            rbnPB.Checked = True
            rbnEom.Checked = False
            rbnRuk.Checked = False
        End If

        ' TER 0, 1 and 2 select table buttons 1 to 3. Every other value, including the -1 that
        ' ApplyHarm stores for rbnTbl0, selects rbnTbl0.
        If fclsMain.CampHarm.TER = 0 Then
            rbnTbl1.Checked = True
            rbnTbl2.Checked = False
            rbnTbl3.Checked = False
            rbnTbl0.Checked = False
        ElseIf fclsMain.CampHarm.TER = 1 Then
            rbnTbl1.Checked = False
            rbnTbl2.Checked = True
            rbnTbl3.Checked = False
            rbnTbl0.Checked = False
        ElseIf fclsMain.CampHarm.TER = 2 Then
            rbnTbl1.Checked = False
            rbnTbl2.Checked = False
            rbnTbl3.Checked = True
            rbnTbl0.Checked = False
        Else
            rbnTbl1.Checked = False
            rbnTbl2.Checked = False
            rbnTbl3.Checked = False
            rbnTbl0.Checked = True
        End If

        HarmLocked = False
    End Sub

    ''' <summary>
    ''' Passes the file name straight to clsSaveDTC.SaveCallsign_HARM. This method reads no controls
    ''' and does not call ApplyHarm.
    ''' </summary>
    Private Sub SaveHarm(ByVal fName As String)
        Dim dtcSave As New clsSaveDTC
        dtcSave.SaveCallsign_HARM(fName)

    End Sub

    ''' <summary>
    ''' After clsLoadDTC has processed the file, FillHarmData pushes whatever fclsMain.CampHarm now
    ''' holds into the controls.
    ''' </summary>
    Private Sub LoadHarm(ByVal fName As String)
        Dim dtcLoad As New clsLoadDTC
        dtcLoad.GetCallsignHarm(fName) 'Full path to dtc file

        FillHarmData()
    End Sub

    ''' <summary>
    ''' Linear search of HarmSystems by Code, returning the array index or -1 when nothing matches
    ''' or the array is empty. The loop never exits early, so with duplicate codes the last match
    ''' wins. For example, codes {5, 7, 5} searched for 5 return 2.
    ''' </summary>
    Private Function GetHarmSys(ByVal Code As Integer) As Integer
        Dim nFinal As Integer = -1

        For n = 0 To HarmSystems.Length - 1
            If HarmSystems(n).Code = Code Then nFinal = n
        Next

        Return nFinal

    End Function

    ''' <summary>
    ''' The same search by exact System string with the VB = operator. The last match wins, and the
    ''' result is -1 when nothing matches.
    ''' </summary>
    Private Function GetHarmSysByName(ByVal sName As String) As Integer
        Dim nFinal As Integer = -1

        For n = 0 To HarmSystems.Length - 1
            If HarmSystems(n).System = sName Then nFinal = n
        Next

        Return nFinal

    End Function

    ''' <summary>
    ''' Copies the radio button states into fclsMain.CampHarm. The threat table values are not
    ''' touched here; only Mode, SubMode and TER are written.
    ''' </summary>
    Public Sub ApplyHarm()

        ' rbnHAS takes priority if both buttons are somehow checked. When neither is checked, Mode
        ' falls back to 1, while FillHarmData's fallback for an unknown Mode is rbnPOS.
        If rbnHAS.Checked Then
            fclsMain.CampHarm.Mode = 1
        ElseIf rbnPOS.Checked Then
            fclsMain.CampHarm.Mode = 0
        Else
            fclsMain.CampHarm.Mode = 1
        End If

        If rbnPB.Checked Then
            fclsMain.CampHarm.SubMode = 0
        ElseIf rbnEom.Checked Then
            fclsMain.CampHarm.SubMode = 1
        ElseIf rbnRuk.Checked Then
            fclsMain.CampHarm.SubMode = 2
        Else
            fclsMain.CampHarm.SubMode = 0
        End If


        ' Table buttons 1 to 3 store TER 0 to 2. rbnTbl0, or no table button checked, stores -1,
        ' which FillHarmData maps back to rbnTbl0.
        If rbnTbl1.Checked Then
            fclsMain.CampHarm.TER = 0
        ElseIf rbnTbl2.Checked Then
            fclsMain.CampHarm.TER = 1
        ElseIf rbnTbl3.Checked Then
            fclsMain.CampHarm.TER = 2
        ElseIf rbnTbl0.Checked Then
            fclsMain.CampHarm.TER = -1
        Else
            fclsMain.CampHarm.TER = -1
        End If

    End Sub

    ''' <summary>
    ''' Refreshes every combo selection and symbol label from the current numeric control values,
    ''' table by table and threat by threat. Each Value is passed as the Integer code that
    ''' GetHarmSys compares against HarmSystems.Code.
    ''' </summary>
    Private Sub SetAllHarm()
        SetTbl1Sys1(numTbl1_Thr1.Value)
        SetTbl1Sys2(numTbl1_Thr2.Value)
        SetTbl1Sys3(numTbl1_Thr3.Value)
        SetTbl1Sys4(numTbl1_Thr4.Value)
        SetTbl1Sys5(numTbl1_Thr5.Value)

        SetTbl2Sys1(numTbl2_Thr1.Value)
        SetTbl2Sys2(numTbl2_Thr2.Value)
        SetTbl2Sys3(numTbl2_Thr3.Value)
        SetTbl2Sys4(numTbl2_Thr4.Value)
        SetTbl2Sys5(numTbl2_Thr5.Value)

        SetTbl3Sys1(numTbl3_Thr1.Value)
        SetTbl3Sys2(numTbl3_Thr2.Value)
        SetTbl3Sys3(numTbl3_Thr3.Value)
        SetTbl3Sys4(numTbl3_Thr4.Value)
        SetTbl3Sys5(numTbl3_Thr5.Value)


    End Sub


    ''' <summary>
    ''' Table 1, threat 1: finds the HarmSystems entry whose Code matches. If found, it selects that
    ''' entry's System name and shows its Symbol. An unknown code selects the "Not in List"
    ''' placeholder at index 0 and blanks the label, which fails with an index error if
    ''' FillHarmCombo has not filled the combo.
    ''' </summary>
    Private Sub SetTbl1Sys1(ByVal Code As Integer)
        Dim nIdx As Integer = GetHarmSys(Code)

        If nIdx <> -1 Then
            ' The combo is matched by string, so if two HarmSystems entries share a System name,
            ' the first one in the list is selected even when nIdx points at a later entry.
            cboTbl1_Thr1.SelectedItem = HarmSystems(nIdx).System
            lblTbl1_Thr1.Text = HarmSystems(nIdx).Symbol
        Else
            cboTbl1_Thr1.SelectedIndex = 0
            lblTbl1_Thr1.Text = ""
        End If


    End Sub
    Private Sub SetTbl1Sys2(ByVal Code As Integer)
        Dim nIdx As Integer = GetHarmSys(Code)

        If nIdx <> -1 Then
            cboTbl1_Thr2.SelectedItem = HarmSystems(nIdx).System
            lblTbl1_Thr2.Text = HarmSystems(nIdx).Symbol
        Else
            cboTbl1_Thr2.SelectedIndex = 0
            lblTbl1_Thr2.Text = ""
        End If


    End Sub
    Private Sub SetTbl1Sys3(ByVal Code As Integer)
        Dim nIdx As Integer = GetHarmSys(Code)

        If nIdx <> -1 Then
            cboTbl1_Thr3.SelectedItem = HarmSystems(nIdx).System
            lblTbl1_Thr3.Text = HarmSystems(nIdx).Symbol
        Else
            cboTbl1_Thr3.SelectedIndex = 0
            lblTbl1_Thr3.Text = ""
        End If


    End Sub
    Private Sub SetTbl1Sys4(ByVal Code As Integer)
        Dim nIdx As Integer = GetHarmSys(Code)

        If nIdx <> -1 Then
            cboTbl1_Thr4.SelectedItem = HarmSystems(nIdx).System
            lblTbl1_Thr4.Text = HarmSystems(nIdx).Symbol
        Else
            cboTbl1_Thr4.SelectedIndex = 0
            lblTbl1_Thr4.Text = ""
        End If


    End Sub
    Private Sub SetTbl1Sys5(ByVal Code As Integer)
        Dim nIdx As Integer = GetHarmSys(Code)

        If nIdx <> -1 Then
            cboTbl1_Thr5.SelectedItem = HarmSystems(nIdx).System
            lblTbl1_Thr5.Text = HarmSystems(nIdx).Symbol
        Else
            cboTbl1_Thr5.SelectedIndex = 0
            lblTbl1_Thr5.Text = ""
        End If


    End Sub
    ''' <summary>
    ''' The same lookup and fallback as SetTbl1Sys1, applied to table 2's five combo and label pairs
    ''' through SetTbl2Sys5.
    ''' </summary>
    Private Sub SetTbl2Sys1(ByVal Code As Integer)
        Dim nIdx As Integer = GetHarmSys(Code)

        If nIdx <> -1 Then
            cboTbl2_Thr1.SelectedItem = HarmSystems(nIdx).System
            lblTbl2_Thr1.Text = HarmSystems(nIdx).Symbol
        Else
            cboTbl2_Thr1.SelectedIndex = 0
            lblTbl2_Thr1.Text = ""
        End If


    End Sub
    Private Sub SetTbl2Sys2(ByVal Code As Integer)
        Dim nIdx As Integer = GetHarmSys(Code)

        If nIdx <> -1 Then
            cboTbl2_Thr2.SelectedItem = HarmSystems(nIdx).System
            lblTbl2_Thr2.Text = HarmSystems(nIdx).Symbol
        Else
            cboTbl2_Thr2.SelectedIndex = 0
            lblTbl2_Thr2.Text = ""
        End If


    End Sub
    Private Sub SetTbl2Sys3(ByVal Code As Integer)
        Dim nIdx As Integer = GetHarmSys(Code)

        If nIdx <> -1 Then
            cboTbl2_Thr3.SelectedItem = HarmSystems(nIdx).System
            lblTbl2_Thr3.Text = HarmSystems(nIdx).Symbol
        Else
            cboTbl2_Thr3.SelectedIndex = 0
            lblTbl2_Thr3.Text = ""
        End If


    End Sub
    Private Sub SetTbl2Sys4(ByVal Code As Integer)
        Dim nIdx As Integer = GetHarmSys(Code)

        If nIdx <> -1 Then
            cboTbl2_Thr4.SelectedItem = HarmSystems(nIdx).System
            lblTbl2_Thr4.Text = HarmSystems(nIdx).Symbol
        Else
            cboTbl2_Thr4.SelectedIndex = 0
            lblTbl2_Thr4.Text = ""
        End If


    End Sub
    Private Sub SetTbl2Sys5(ByVal Code As Integer)
        Dim nIdx As Integer = GetHarmSys(Code)

        If nIdx <> -1 Then
            cboTbl2_Thr5.SelectedItem = HarmSystems(nIdx).System
            lblTbl2_Thr5.Text = HarmSystems(nIdx).Symbol
        Else
            cboTbl2_Thr5.SelectedIndex = 0
            lblTbl2_Thr5.Text = ""
        End If


    End Sub

    ''' <summary>
    ''' The same lookup and fallback as SetTbl1Sys1, applied to table 3's five combo and label pairs
    ''' through SetTbl3Sys5.
    ''' </summary>
    Private Sub SetTbl3Sys1(ByVal Code As Integer)
        Dim nIdx As Integer = GetHarmSys(Code)

        If nIdx <> -1 Then
            cboTbl3_Thr1.SelectedItem = HarmSystems(nIdx).System
            lblTbl3_Thr1.Text = HarmSystems(nIdx).Symbol
        Else
            cboTbl3_Thr1.SelectedIndex = 0
            lblTbl3_Thr1.Text = ""
        End If


    End Sub
    Private Sub SetTbl3Sys2(ByVal Code As Integer)
        Dim nIdx As Integer = GetHarmSys(Code)

        If nIdx <> -1 Then
            cboTbl3_Thr2.SelectedItem = HarmSystems(nIdx).System
            lblTbl3_Thr2.Text = HarmSystems(nIdx).Symbol
        Else
            cboTbl3_Thr2.SelectedIndex = 0
            lblTbl3_Thr2.Text = ""
        End If


    End Sub
    Private Sub SetTbl3Sys3(ByVal Code As Integer)
        Dim nIdx As Integer = GetHarmSys(Code)

        If nIdx <> -1 Then
            cboTbl3_Thr3.SelectedItem = HarmSystems(nIdx).System
            lblTbl3_Thr3.Text = HarmSystems(nIdx).Symbol
        Else
            cboTbl3_Thr3.SelectedIndex = 0
            lblTbl3_Thr3.Text = ""
        End If


    End Sub
    Private Sub SetTbl3Sys4(ByVal Code As Integer)
        Dim nIdx As Integer = GetHarmSys(Code)

        If nIdx <> -1 Then
            cboTbl3_Thr4.SelectedItem = HarmSystems(nIdx).System
            lblTbl3_Thr4.Text = HarmSystems(nIdx).Symbol
        Else
            cboTbl3_Thr4.SelectedIndex = 0
            lblTbl3_Thr4.Text = ""
        End If


    End Sub
    Private Sub SetTbl3Sys5(ByVal Code As Integer)
        Dim nIdx As Integer = GetHarmSys(Code)

        If nIdx <> -1 Then
            cboTbl3_Thr5.SelectedItem = HarmSystems(nIdx).System
            lblTbl3_Thr5.Text = HarmSystems(nIdx).Symbol
        Else
            cboTbl3_Thr5.SelectedIndex = 0
            lblTbl3_Thr5.Text = ""
        End If


    End Sub

#End Region

#Region "Funktionen"

    ''' <summary>
    ''' One steerpoint record. Position is held both as numeric FeetX and FeetY values and as North
    ''' and East text, alongside an integer elevation and an integer action code.
    ''' </summary>
    Public Structure Steerpoint
        Dim Nr As Integer
        Dim FeetX As Single
        Dim FeetY As Single
        Dim North As String
        Dim East As String
        Dim Elv As Integer
        Dim Action As Integer

    End Structure

    ''' <summary>
    ''' Creates the folder only when it is missing. Directory.CreateDirectory also creates any
    ''' missing parent folders in the path.
    ''' </summary>
    Public Sub CheckForDir(ByVal fPath As String)
        If System.IO.Directory.Exists(fPath) = False Then
            System.IO.Directory.CreateDirectory(fPath)
        End If
    End Sub

    ''' <summary>
    ''' Takes the folder part of a full file path and creates that folder if it is missing, so a
    ''' file can then be written there.
    ''' </summary>
    Public Sub CheckForDirFromFile(ByVal fName As String)
        Dim sPath As String = System.IO.Path.GetDirectoryName(fName)

        If System.IO.Directory.Exists(sPath) = False Then
            System.IO.Directory.CreateDirectory(sPath)
        End If
    End Sub

    ''' <summary>
    ''' Brings each option group in line with its "include" check box. A checked box paints the
    ''' group's labels White and enables its inputs; otherwise the labels turn Gray and the inputs
    ''' are disabled. Only CheckState.Checked counts as on, so an Indeterminate box disables its
    ''' group.
    ''' </summary>
    Public Sub CheckLabelColor()
        ' The group for chbCmdsIncl covers the mode and program combos.
        If chbCmdsIncl.CheckState = CheckState.Checked Then
            lblMode.ForeColor = Color.White
            lblProgram.ForeColor = Color.White
            cboMode.Enabled = True
            cboProgram.Enabled = True
        Else
            lblMode.ForeColor = Color.Gray
            lblProgram.ForeColor = Color.Gray
            cboMode.Enabled = False
            cboProgram.Enabled = False
        End If


        ' The HUD group has eight label and input pairs. Brightness is a text box; the other seven
        ' are combos.
        If chbHudIncl.CheckState = CheckState.Checked Then
            lblColor.ForeColor = Color.White
            lblBrightness.ForeColor = Color.White
            lblSymWheelPos.ForeColor = Color.White
            lblScales.ForeColor = Color.White
            lblFPM.ForeColor = Color.White
            lblDED.ForeColor = Color.White
            lblVelocity.ForeColor = Color.White
            lblAlt.ForeColor = Color.White
            cboColor.Enabled = True
            txtBrightness.Enabled = True
            cboSymWheelPos.Enabled = True
            cboScales.Enabled = True
            cboFPM.Enabled = True
            cboDED.Enabled = True
            cboVelocity.Enabled = True
            cboAlt.Enabled = True
        Else
            lblColor.ForeColor = Color.Gray
            lblBrightness.ForeColor = Color.Gray
            lblSymWheelPos.ForeColor = Color.Gray
            lblScales.ForeColor = Color.Gray
            lblFPM.ForeColor = Color.Gray
            lblDED.ForeColor = Color.Gray
            lblVelocity.ForeColor = Color.Gray
            lblAlt.ForeColor = Color.Gray
            cboColor.Enabled = False
            txtBrightness.Enabled = False
            cboSymWheelPos.Enabled = False
            cboScales.Enabled = False
            cboFPM.Enabled = False
            cboDED.Enabled = False
            cboVelocity.Enabled = False
            cboAlt.Enabled = False
        End If

        If chbViewsIncl.CheckState = CheckState.Checked Then
            lblWideView.ForeColor = Color.White
            lblStartView.ForeColor = Color.White
            cboWideView.Enabled = True
            cboStartView.Enabled = True
        Else
            lblWideView.ForeColor = Color.Gray
            lblStartView.ForeColor = Color.Gray
            cboWideView.Enabled = False
            cboStartView.Enabled = False
        End If

        ' The remaining include boxes (master arm, sensor power, interior light) each control a
        ' single label and combo pair.
        If chbMasterArmIncl.CheckState = CheckState.Checked Then
            lblMasterArm.ForeColor = Color.White
            cboMasterArm.Enabled = True
        Else
            lblMasterArm.ForeColor = Color.Gray
            cboMasterArm.Enabled = False
        End If

        If chbSnsrPowerIncl.CheckState = CheckState.Checked Then
            lblRalt.ForeColor = Color.White
            cboRalt.Enabled = True
        Else
            lblRalt.ForeColor = Color.Gray
            cboRalt.Enabled = False
        End If

        If chbIntLghtIncl.CheckState = CheckState.Checked Then
            lblDedBrt.ForeColor = Color.White
            cboDedBrt.Enabled = True
        Else
            lblDedBrt.ForeColor = Color.Gray
            cboDedBrt.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Copies this control's current entries into fclsMain.cntDataCard: the ALOW AGL and MSL
    ''' values, bingo, and two parallel sets of weapon profile fields (P1 and P2). Text is passed
    ''' exactly as displayed, including masked text box content. FillDataCard is called only after
    ''' every field has been assigned.
    ''' </summary>
    Public Sub DoDataCard()
        fclsMain.cntDataCard.txtALOW.Text = mxtALOW_AGL.Text
        fclsMain.cntDataCard.txtMSL.Text = mxtALOW_MSL.Text
        fclsMain.cntDataCard.txtBingo.Text = mxtBingo.Text
        ' P1 fields go to the fields ending in 1 and P2 fields to those ending in 2. Each set
        ' holds submode, fuze, single or pair, arm delay, burst altitude, pulse, spacing and
        ' angle.
        fclsMain.cntDataCard.strSubMode1 = cboP1_SubMode.Text
        fclsMain.cntDataCard.strFuse1 = cboP1_Fuze.Text
        fclsMain.cntDataCard.strSglPair1 = cboP1_SGL_PAIR.Text
        fclsMain.cntDataCard.strArmDelay1 = mxtP1_C1_AD1.Text
        fclsMain.cntDataCard.strBurstAlt1 = mxtP1_C2_BA.Text
        fclsMain.cntDataCard.strRipple1 = mxtP1_Pulse.Text
        fclsMain.cntDataCard.strSpacing1 = mxtP1_Spacing.Text
        fclsMain.cntDataCard.strRelAngle1 = mxtP1_Angle.Text

        fclsMain.cntDataCard.strSubMode2 = cboP2_SubMode.Text
        fclsMain.cntDataCard.strFuse2 = cboP2_Fuze.Text
        fclsMain.cntDataCard.strSglPair2 = cboP2_SGL_PAIR.Text
        fclsMain.cntDataCard.strArmDelay2 = mxtP2_C1_AD1.Text
        fclsMain.cntDataCard.strBurstAlt2 = mxtP2_C2_BA.Text
        fclsMain.cntDataCard.strRipple2 = mxtP2_Pulse.Text
        fclsMain.cntDataCard.strSpacing2 = mxtP2_Spacing.Text
        fclsMain.cntDataCard.strRelAngle2 = mxtP2_Angle.Text
        fclsMain.cntDataCard.FillDataCard()

    End Sub

    ''' <summary>
    ''' Turns a bit-flag error value into a readable list. Zero clears the label. Otherwise each
    ''' fclsMain.CallsignError flag set in LoadError adds its name and a space, in the fixed order
    ''' below. For example, with the Stpt and Harm bits set, the text becomes "Stpt Harm " with a
    ''' trailing space.
    ''' </summary>
    Public Sub SetLoadError(ByVal LoadError As Integer)
        Dim loaderrorStr As String = ""

        If LoadError = 0 Then
            lblLoadError.Text = ""
        Else
            ' Each test masks LoadError with one flag and checks for a nonzero result. Bits that
            ' match none of these flags add nothing, so a nonzero value made only of such bits
            ' leaves the label empty.
            If (LoadError And fclsMain.CallsignError.Stpt) > 0 Then loaderrorStr = loaderrorStr & "Stpt "
            If (LoadError And fclsMain.CallsignError.Ppt) > 0 Then loaderrorStr = loaderrorStr & "Ppt "
            If (LoadError And fclsMain.CallsignError.Line) > 0 Then loaderrorStr = loaderrorStr & "Line "
            If (LoadError And fclsMain.CallsignError.WpnTgt) > 0 Then loaderrorStr = loaderrorStr & "WpnTgt "
            If (LoadError And fclsMain.CallsignError.Open) > 0 Then loaderrorStr = loaderrorStr & "Open "
            If (LoadError And fclsMain.CallsignError.Harpoon) > 0 Then loaderrorStr = loaderrorStr & "Harpoon "
            If (LoadError And fclsMain.CallsignError.Ews) > 0 Then loaderrorStr = loaderrorStr & "Ews "
            If (LoadError And fclsMain.CallsignError.Mfd) > 0 Then loaderrorStr = loaderrorStr & "Mfd "
            If (LoadError And fclsMain.CallsignError.Bullseye) > 0 Then loaderrorStr = loaderrorStr & "Bullseye "
            If (LoadError And fclsMain.CallsignError.Radio) > 0 Then loaderrorStr = loaderrorStr & "Radio "
            If (LoadError And fclsMain.CallsignError.Comm) > 0 Then loaderrorStr = loaderrorStr & "Comm "
            If (LoadError And fclsMain.CallsignError.NavOffset) > 0 Then loaderrorStr = loaderrorStr & "NavOffset "
            If (LoadError And fclsMain.CallsignError.Hud) > 0 Then loaderrorStr = loaderrorStr & "Hud "
            If (LoadError And fclsMain.CallsignError.Icp) > 0 Then loaderrorStr = loaderrorStr & "Icp "
            If (LoadError And fclsMain.CallsignError.Iff) > 0 Then loaderrorStr = loaderrorStr & "Iff "
            If (LoadError And fclsMain.CallsignError.View) > 0 Then loaderrorStr = loaderrorStr & "View "
            If (LoadError And fclsMain.CallsignError.Otw) > 0 Then loaderrorStr = loaderrorStr & "Otw "
            If (LoadError And fclsMain.CallsignError.Weapons) > 0 Then loaderrorStr = loaderrorStr & "Weapons "
            If (LoadError And fclsMain.CallsignError.Harm) > 0 Then loaderrorStr = loaderrorStr & "Harm "
            If (LoadError And fclsMain.CallsignError.Laser) > 0 Then loaderrorStr = loaderrorStr & "Laser "
            If (LoadError And fclsMain.CallsignError.Aim) > 0 Then loaderrorStr = loaderrorStr & "Aim "
            If (LoadError And fclsMain.CallsignError.Agm) > 0 Then loaderrorStr = loaderrorStr & "Agm "
            If (LoadError And fclsMain.CallsignError.Agb) > 0 Then loaderrorStr = loaderrorStr & "Agb "
            If (LoadError And fclsMain.CallsignError.Snsr) > 0 Then loaderrorStr = loaderrorStr & "Snsr "
            ' This flag appends the lowercase "light ", unlike the capitalised names above.
            If (LoadError And fclsMain.CallsignError.Light) > 0 Then loaderrorStr = loaderrorStr & "light "

            lblLoadError.Text = loaderrorStr

        End If


    End Sub

#End Region


End Class
