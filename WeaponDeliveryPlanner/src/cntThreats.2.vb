Imports dbwdp

''' <summary>
''' The threat view: lists the AAA, SAM system, SAM missile and radar tables of the threat database by
''' side (NatoOpfor 0 = NATO, 1 = OPFOR) and type, shows the chosen one's data, RWR symbols and sounds,
''' and reloads / saves the XML files.
''' </summary>
Partial Public Class cntThreats

    ''' <summary>
    ''' One reader/writer serves all four tables: ReadThreats loads through it and btnSaveXml_Click
    ''' saves through it.
    ''' </summary>
    Private Threats As New dbwdp.Threats
    ''' <summary>
    ''' The order sets the cycle in pnlType_MouseClick. The strings must match the strType values
    ''' that ThreatType tests and the texts that lblType_Click copies into strType.
    ''' </summary>
    Private ReadOnly TypeNames() As String = {"AAA", "SAM SYS", "SAM MSL", "Radar"}

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Order matters here. ReadThreats must build the tables before Side runs, because Side calls
    ''' ThreatType, which calls FillList, which calls ShowThreat, and all of them read those tables
    ''' and the NATO/AAA start state.
    ''' </summary>
    Private Sub cntThreats_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ProgramPath = My.Application.Info.DirectoryPath
        DatabasePath = ProgramPath & "\Database\"
        MM = New clsMusicModule
        blnLoop = True
        ' ExportXml is set True just before it is used, so the save and reload buttons are always
        ' shown.
        ExportXml = True
        btnSaveXml.Visible = ExportXml
        btnReloadXml.Visible = ExportXml
        grpMissileClassification.Visible = False
        blnNATO = True
        strType = "AAA"
        ReadThreats()
        Side()
    End Sub

#Region "Database"
    ''' <summary>
    ''' The raw arrays stay as loaded, and the eight side/type tables are display indexes into them.
    ''' A Nothing array leaves its two tables empty but not Nothing.
    ''' </summary>
    Public Sub ReadThreats()
        dtAAA = Threats.ReadThreatAaa(DatabasePath)
        dtSAM = Threats.ReadThreatSamSys(DatabasePath)
        dtMSL = Threats.ReadThreatSamMsl(DatabasePath)
        dtRAD = Threats.ReadThreatRad(DatabasePath)

        ' The tables are rebuilt on every call, so a reload replaces the old rows instead of
        ' adding to them.
        m_dtNATO_AAA = NewTable() : m_dtOPFOR_AAA = NewTable()
        m_dtNATO_SAM_SYS = NewTable() : m_dtOPFOR_SAM_SYS = NewTable()
        m_dtNATO_SAM_MSL = NewTable() : m_dtOPFOR_SAM_MSL = NewTable()
        m_dtNATO_Radar = NewTable() : m_dtOPFOR_Radar = NewTable()
        If dtAAA IsNot Nothing Then
            ' The stored Index is i, the record's position in its array. ShowThreat later uses
            ' lstName's value to fetch the record with dtAAA(Index) and the like.
            For i As Integer = 0 To dtAAA.Length - 1
                AddRow(m_dtNATO_AAA, m_dtOPFOR_AAA, dtAAA(i).NatoOpfor, i, dtAAA(i).Name, dtAAA(i).NatoName, dtAAA(i).InFalcon)
            Next
        End If
        If dtSAM IsNot Nothing Then
            For i As Integer = 0 To dtSAM.Length - 1
                AddRow(m_dtNATO_SAM_SYS, m_dtOPFOR_SAM_SYS, dtSAM(i).NatoOpfor, i, dtSAM(i).Name, dtSAM(i).NatoName, dtSAM(i).InFalcon)
            Next
        End If
        If dtMSL IsNot Nothing Then
            For i As Integer = 0 To dtMSL.Length - 1
                AddRow(m_dtNATO_SAM_MSL, m_dtOPFOR_SAM_MSL, dtMSL(i).NatoOpfor, i, dtMSL(i).Name, dtMSL(i).NatoName, dtMSL(i).InFalcon)
            Next
        End If
        If dtRAD IsNot Nothing Then
            For i As Integer = 0 To dtRAD.Length - 1
                AddRow(m_dtNATO_Radar, m_dtOPFOR_Radar, dtRAD(i).NatoOpfor, i, dtRAD(i).Name, dtRAD(i).NatoName, dtRAD(i).InFalcon)
            Next
        End If
    End Sub

    ''' <summary>
    ''' The column order Index, Name, NatoName, InFalcon is the order AddRow passes to Rows.Add.
    ''' </summary>
    Private Function NewTable() As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("Index", GetType(Integer))
        dt.Columns.Add("Name", GetType(String))
        dt.Columns.Add("NatoName", GetType(String))
        dt.Columns.Add("InFalcon", GetType(String))
        Return dt
    End Function

    Private Sub AddRow(ByVal dtNATO As DataTable, ByVal dtOPFOR As DataTable, ByVal NatoOpfor As Integer, ByVal Index As Integer, _
                       ByVal Name As String, ByVal NatoName As String, ByVal InFalcon As String)
        ' A record with any NatoOpfor other than 0 or 1 goes into neither table, so it never
        ' appears in the list.
        If NatoOpfor = 0 Then
            dtNATO.Rows.Add(Index, Name, NatoName, InFalcon)
        ElseIf NatoOpfor = 1 Then
            dtOPFOR.Rows.Add(Index, Name, NatoName, InFalcon)
        End If
    End Sub

    ''' <summary>
    ''' This rereads the files into new arrays and refills the list, so the selection falls back to
    ''' the first entry.
    ''' </summary>
    Private Sub btnReloadXml_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReloadXml.Click
        ReadThreats()
        FillList()
    End Sub

    ''' <summary>
    ''' Only the four arrays are written. The split tables are derived from them and hold nothing to
    ''' save.
    ''' </summary>
    Private Sub btnSaveXml_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSaveXml.Click
        Threats.SaveThreatsAaa(dtAAA, DatabasePath)
        Threats.SaveThreatsSamSys(dtSAM, DatabasePath)
        Threats.SaveThreatsSamMsl(dtMSL, DatabasePath)
        Threats.SaveThreatsRad(dtRAD, DatabasePath)
    End Sub
#End Region

#Region "Selections"
    Private Sub Side()
        ' Exactly one of the two side panels is visible, and blnOPFOR is kept as the inverse of
        ' blnNATO.
        pnlLeft.Visible = blnNATO
        pnlRight.Visible = Not blnNATO
        blnOPFOR = Not blnNATO
        ThreatType()
    End Sub

    ''' <summary>
    ''' The shown panel switches to the other side. Clicking pnlLeft, which is visible while NATO is
    ''' chosen, moves to OPFOR.
    ''' </summary>
    Private Sub pnlLeft_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pnlLeft.Click, lblRight.Click
        blnNATO = False
        Side()
    End Sub

    Private Sub pnlRight_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pnlRight.Click, lblLeft.Click
        blnNATO = True
        Side()
    End Sub

    Private Sub ThreatType()
        ' At most one flag is True. If strType matches none of them, CurrentTable and ShowThreat
        ' both fall through to the radar case.
        blnAAA = (strType = "AAA")
        blnSAMSys = (strType = "SAM SYS")
        blnSAMMsl = (strType = "SAM MSL")
        blnRadar = (strType = "Radar")
        pnlTypeLeft.Visible = blnAAA
        pnlTypeLeftUp.Visible = blnSAMSys
        pnlTypeRightUp.Visible = blnSAMMsl
        pnlTypeRight.Visible = blnRadar
        FillList()
    End Sub

    ''' <summary>
    ''' The type switch: left click turns it one step on (AAA, SAM SYS, SAM MSL, Radar), right click one back.
    ''' </summary>
    Private Sub pnlType_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnlTypeLeft.MouseClick, _
            pnlTypeLeftUp.MouseClick, pnlTypeRightUp.MouseClick, pnlTypeRight.MouseClick
        ' For example, from "SAM SYS" n is 1. A left click gives 2, so "SAM MSL". A right click
        ' gives 1+3=4, and 4 Mod 4 = 0, so "AAA". Adding Length-1 instead of subtracting 1 keeps n
        ' non-negative, so from "AAA" a right click gives 3, "Radar". An unknown strType gives n =
        ' -1, so a left click lands on "AAA".
        Dim n As Integer = Array.IndexOf(TypeNames, strType)
        If e.Button = MouseButtons.Right Then n += TypeNames.Length - 1 Else n += 1
        strType = TypeNames(n Mod TypeNames.Length)
        ThreatType()
    End Sub

    Private Sub lblType_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblTypeLeft.Click, _
            lblTypeLeftUp.Click, lblTypeRightUp.Click, lblTypeRight.Click
        ' The clicked label's text becomes the type name directly.
        strType = CType(sender, Label).Text
        ThreatType()
    End Sub

    Private Function CurrentTable() As DataTable
        If blnAAA Then Return If(blnNATO, m_dtNATO_AAA, m_dtOPFOR_AAA)
        If blnSAMSys Then Return If(blnNATO, m_dtNATO_SAM_SYS, m_dtOPFOR_SAM_SYS)
        If blnSAMMsl Then Return If(blnNATO, m_dtNATO_SAM_MSL, m_dtOPFOR_SAM_MSL)
        Return If(blnNATO, m_dtNATO_Radar, m_dtOPFOR_Radar)
    End Function

    Private Sub FillList()
        If CurrentTable() Is Nothing Then Exit Sub
        Dim dv As New DataView(CurrentTable())
        ' The filter matches only the exact string 'Yes' in the InFalcon column.
        If blnInFalcon Then dv.RowFilter = "InFalcon = 'Yes'"
        dv.Sort = If(chbNatoName.Checked, "NatoName", "Name")
        ' While blnSelect is True, lstName_SelectedIndexChanged returns early, so rebinding does
        ' not show intermediate selections. The explicit ShowThreat calls below show the final
        ' one.
        blnSelect = True
        ' Unbinding first lets DisplayMember and ValueMember switch between Name and NatoName
        ' while nothing is bound.
        lstName.DataSource = Nothing
        lstName.DisplayMember = If(chbNatoName.Checked, "NatoName", "Name")
        lstName.ValueMember = "Index"
        lstName.DataSource = dv
        blnSelect = False
        ' SelectedValue is the Index column, the array position and not the list position. An
        ' empty list passes -1, which blanks the info panel.
        If lstName.Items.Count > 0 Then
            lstName.SelectedIndex = 0
            ShowThreat(CInt(lstName.SelectedValue))
        Else
            ShowThreat(-1)
        End If
    End Sub

    Private Sub lstName_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstName.SelectedIndexChanged
        ' Clearing the list raises this event with SelectedIndex -1, so that case is skipped as
        ' well.
        If blnSelect Or lstName.SelectedIndex < 0 Then Exit Sub
        ShowThreat(CInt(lstName.SelectedValue))
    End Sub

    Private Sub chkInFalcon_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkInFalcon.CheckedChanged
        blnInFalcon = chkInFalcon.Checked
        FillList()
    End Sub

    Private Sub chbNatoName_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chbNatoName.CheckedChanged
        FillList()
    End Sub

    Private Sub btnMissileClassification_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMissileClassification.Click
        ' Each click toggles the group, and BringToFront keeps it above the other panels when it
        ' is shown.
        grpMissileClassification.Visible = Not grpMissileClassification.Visible
        grpMissileClassification.BringToFront()
    End Sub
#End Region

#Region "Info"
    ''' <summary>
    ''' Fills the info lines with the record at Index of the chosen type's table (-1 = none).
    ''' </summary>
    Private Sub ShowThreat(ByVal Index As Integer)
        ' Playback of the previous threat's sound stops before its data is replaced.
        StopSound()
        ' All 26 lines are blanked because the lists differ in length: AAA has 17 pairs, SAM
        ' system 19, radar 22 and missile 23. Without this, a short list would leave text from a
        ' longer one.
        For i As Integer = 1 To 26
            SetLine(i, "", "")
        Next
        lblCodeVal.Text = ""
        strRwr = "" : strRwrAcq = "" : strRwrFC = ""
        strWavName = "" : strWavAcqName = "" : strWavFcName = ""
        ' grpRadars appears only for SAM systems and grpInfo only for radars.
        grpRadars.Visible = blnSAMSys
        grpInfo.Visible = blnRadar

        If Index >= 0 Then
            If blnAAA Then
                Dim T As DatabaseStructs.ThreatAaa = dtAAA(Index)
                lblCodeVal.Text = T.Code
                ShowLines(New String() {"Name", T.Name, "NATO name", T.NatoName, "Country", T.Country, "Operational", T.Operational, _
                    "In Falcon", T.InFalcon, "Type", T.Type, "Missile", T.Missile, "Guidance", T.Guidance, "Radar", T.RadarName, _
                    "Min alt", T.MinAlt, "Max alt", T.MaxAlt, "Min range", T.MinRange, "Max range", T.MaxRange, _
                    "Rate of fire", T.RateOfFire, "Barrels", T.Barrels, "Caliber", T.Caliber, "Note", T.Note})
                ' AAA and radar records carry a search and an acquisition sound but one symbol, so
                ' the acquisition and fire-control pictures stay empty.
                strRwr = T.RwrSymbol : strWavName = T.RwrFile : strWavAcqName = T.RwrFileAcq
            ElseIf blnSAMSys Then
                Dim T As DatabaseStructs.ThreatSamSys = dtSAM(Index)
                lblCodeVal.Text = T.Code
                ShowLines(New String() {"Name", T.Name, "NATO name", T.NatoName, "Country", T.Country, "Operational", T.Operational, _
                    "In Falcon", T.InFalcon, "Type", T.Type, "Missile", T.Missile, "Launcher", T.Launcher, "Guidance", T.Guidance, _
                    "Fire on move", T.FireOnMove, "Min alt", T.MinAlt, "Max alt", T.MaxAlt, "Min range", T.MinRange, _
                    "Max range", T.MaxRange, "Ready to fire", T.ReadytoFire, "Reload time", T.ReloadTime, _
                    "Engage tgts", T.EngageTgts, "Msl per tgt", T.MslPerTgt, "Note", T.Note})
                lblSearchRadarVal.Text = T.SearchRadar
                lblAcquisitionRadarVal.Text = T.AcqRadar
                lblFireContRadarVal.Text = T.FireContRadar
                lblHeightFinderVal.Text = T.HeightRadar
                lblIffVal.Text = T.IffRadar
                ' Only SAM systems fill all three symbol and sound slots.
                strRwr = T.SearchRadarSymbol : strRwrAcq = T.AcqRadarSymbol : strRwrFC = T.FireContRadarSymbol
                strWavName = T.SearchRadarFile : strWavAcqName = T.AcqRadarFile : strWavFcName = T.FireContRadarFile
            ElseIf blnSAMMsl Then
                Dim T As DatabaseStructs.ThreatSamMsl = dtMSL(Index)
                lblCodeVal.Text = T.Code
                ShowLines(New String() {"Name", T.Name, "NATO name", T.NatoName, "Country", T.Country, "Operational", T.Operational, _
                    "In Falcon", T.InFalcon, "Guidance", T.Guidance, "Type", T.Type, "Radar", T.RadarName, "Stages", T.Stages, _
                    "Boost time", T.BoostTime, "Length", T.Length, "Weight", T.Weight, "Min alt", T.MinAlt, "Max alt", T.MaxAlt, _
                    "Min range", T.MinRange, "Max range", T.MaxRange, "Max tgt speed", T.MaxTgtSpeed, "Speed", T.Speed, _
                    "Max G", T.MaxG, "Warhead", T.Warhead, "Lethal radius", T.LethalRadius, "Fuse", T.Fuse, "Note", T.Note})
                ' Missiles have one symbol and one sound, so the acquisition and fire-control
                ' buttons end up disabled.
                strRwr = T.RwrSymbol : strWavName = T.RwrFile
            Else
                Dim T As DatabaseStructs.ThreatRad = dtRAD(Index)
                lblCodeVal.Text = T.Code
                ShowLines(New String() {"Name", T.Name, "NATO name", T.NatoName, "Country", T.Country, "Operational", T.Operational, _
                    "In Falcon", T.InFalcon, "Type", T.Type, "Mounted", T.Mounted, "Radar type", T.RadarType, "Power", T.Power, _
                    "Band", T.Band, "Frequency", T.Frequency, "Used by", T.UsedBy, "Track tgts", T.TrackTgts, _
                    "Engage tgts", T.EngageTgts, "IFF", T.IFF, "Min alt", T.MinAlt, "Max alt", T.MaxAlt, "Min range", T.MinRange, _
                    "Max det range", T.MaxDetRange, "Max trk range", T.MaxTrkRange, "Rotation", T.Rotation, "Note", T.Note})
                strRwr = T.RwrSymbol : strWavName = T.RwrFile : strWavAcqName = T.RwrFileAcq
            End If
        End If

        ' Blank symbols give Nothing, which clears each picture when no record or no symbol is
        ' set.
        picRwr.Image = RwrImage(strRwr)
        picRwrAcq.Image = RwrImage(strRwrAcq)
        picRwrFireCont.Image = RwrImage(strRwrFC)
        ' A button is enabled only when its file name is non-empty.
        btnPlay.Enabled = (strWavName <> "")
        btnPlayAcq.Enabled = (strWavAcqName <> "")
        btnPlayFc.Enabled = (strWavFcName <> "")
    End Sub

    ''' <summary>
    ''' Caption/value pairs onto lblLine1/lblLineVal1 on.
    ''' </summary>
    Private Sub ShowLines(ByVal Pairs() As String)
        For i As Integer = 0 To Pairs.Length \ 2 - 1
            SetLine(i + 1, Pairs(2 * i), Pairs(2 * i + 1))
        Next
    End Sub

    Private Sub SetLine(ByVal Nr As Integer, ByVal Caption As String, ByVal Value As String)
        ' Controls are found by name, so pnlInfo must hold lblLine1 through lblLine26 and
        ' lblLineVal1 through lblLineVal26.
        pnlInfo.Controls("lblLine" & Nr).Text = Caption
        pnlInfo.Controls("lblLineVal" & Nr).Text = Value
    End Sub

    ''' <summary>
    ''' The RWR symbol picture from imgRWR (key "symbol_end.jpg"), Nothing if there is none.
    ''' </summary>
    Private Function RwrImage(ByVal Symbol As String) As Image
        If String.IsNullOrEmpty(Symbol) Then Return Nothing
        ' The ContainsKey check means a symbol with no picture in the image list shows nothing
        ' instead of failing.
        If Not imgRWR.Images.ContainsKey(Symbol & "_end.jpg") Then Return Nothing
        Return imgRWR.Images(Symbol & "_end.jpg")
    End Function
#End Region

#Region "Sound"
    Private Sub btnPlay_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPlay.Click
        ' The numbers 1, 2 and 3 identify the button, so PlaySound can tell whether the same one
        ' was pressed again.
        PlaySound(1, strWavName)
    End Sub

    Private Sub btnPlayAcq_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPlayAcq.Click
        PlaySound(2, strWavAcqName)
    End Sub

    Private Sub btnPlayFc_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPlayFc.Click
        PlaySound(3, strWavFcName)
    End Sub

    ''' <summary>
    ''' Plays the RWR sound from the game's sound folder, looping; the same button again stops it.
    ''' </summary>
    Private Sub PlaySound(ByVal Type As Integer, ByVal WavName As String)
        ' blnSame is read before StopSound resets Stream and SoundType. For example, while search
        ' sound 1 is playing, pressing btnPlay again stops it and exits. Pressing btnPlayAcq
        ' instead stops sound 1 and starts sound 2.
        Dim blnSame As Boolean = (Stream <> 0 And SoundType = Type)
        StopSound()
        ' An empty file name only stops whatever was playing.
        If blnSame Or WavName = "" Then Exit Sub
        SoundType = Type
        ' blnLoop is set True in Load, so the sound repeats until stopped. The returned handle is
        ' kept in Stream for StopSound.
        Stream = MM.PlayFile(fclsMain.sounddir & WavName, blnLoop)
    End Sub

    Private Sub StopSound()
        ' Both values are reset so the next PlaySound does not count a finished stream as the same
        ' button.
        If Stream <> 0 Then MM.StopFile(Stream)
        Stream = 0
        SoundType = 0
    End Sub

    Private Sub cntThreats_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.VisibleChanged
        ' Hiding the control stops any looping sound.
        If Not Visible Then StopSound()
    End Sub
#End Region

End Class
