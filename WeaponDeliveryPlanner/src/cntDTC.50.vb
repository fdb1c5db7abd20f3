Imports System.IO

Partial Public Class cntDTC
    Inherits System.Windows.Forms.UserControl

    '//True = the file dialogs (fclsDTCFiles, fclsDTCSave) work on the callsign file, False = on the mission file
    Public blnLoadCampOrTE As Boolean
    ''' <summary>
    ''' GetTEFile sets this from the result of LoadMission. Check_DTC shows the mission-to-callsign
    ''' copy buttons only while it is True, and lblTESaved needs it together with blnMissionSaved.
    ''' </summary>
    Public blnMissionDtcLoaded As Boolean

    '//Attack profile values handed over by the PopUp panel for the data card
    Public strAttHed, strDA, strIngrHgt, strIngrSpd, strPullingG, strRelHgt, strRelSpd, strTGTHUD, strTurn As String

    '//Stops the HARM handlers while FillHarmData writes the controls
    Private HarmLocked As Boolean

    '//Bomb profile delays shared by FillWeapondata and the mxt*_Leave handlers
    Private dblP1_C1_AD1, dblP1_C1_AD2, dblP1_C2_AD1, dblP2_C1_AD1, dblP2_C1_AD2, dblP2_C2_AD1 As Double

    '//Selected row of the PPT list and the last browsed ppt.ini
    Private RowIndex As Integer
    Private PptfName As String

    '//Values of CampNavOffsets.Modesel
    Private Enum navmode
        center = 0
        left = 1
        right = 2
    End Enum

    ''' <summary>
    ''' The controls exist only after InitializeComponent, so FillHarmCombo must come after it.
    ''' Setting blnCamp_TE to True makes the campaign set the one shown first.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        L = New CampLib
        P = New clsPhyconst
        ' objC holds no theater origin or size until SetCoordData copies them in during
        ' cntDTC_Load.
        objC = New clsCoordinates
        ' The program folder, the same value as fclsMain.ProgramPath (fclsMain is still being built here).
        ProgramPath = My.Application.Info.DirectoryPath
        ReadHarmList()
        FillHarmCombo()
        ' Because this starts True, the first Camp_TE disables btnCampaign and enables btnTE.
        blnCamp_TE = True
    End Sub

    Private Sub cntDTC_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' blnLoaded becomes True only here, after objC has its theater data. Until then FillLines,
        ' FillTargets and the forward call in Check_Saved_Status do nothing.
        SetCoordData()
        blnLoaded = True
    End Sub

    ''' <summary>
    ''' Finds a control of this view by its name.
    ''' </summary>
    Private Function Ctl(ByVal strName As String) As Control
        ' Controls.Find with True searches nested containers too. Indexing (0) throws when no
        ' control has the name, so every name built in LabelVisCheckSTPT, LabelVisCheckLine,
        ' ChangeCOMM and the MFD methods must exist. If several controls share a name, the first
        ' one found is used.
        Return Me.Controls.Find(strName, True)(0)
    End Function

#Region "Status"
    ''' <summary>
    ''' Each green panel is shown exactly when its red partner is hidden. The callsign flag drives
    ''' fourteen pairs across the point and system pages; the mission flag drives six pairs on the
    ''' point pages only.
    ''' </summary>
    Public Sub Check_Saved_Status()
        For Each pnl As Panel In New Panel() {pnlStptCallsignGreen, pnlPptCallsignGreen, pnlLineCallsignGreen, pnlTgtCallsignGreen, pnlOpenCallsignGreen, pnlHpnCallsignGreen, pnlEwsGreen, pnlMfdGreen, pnlRadGreen, pnlIffGreen, pnlHarmGreen, pnlOffsetGreen, pnlSystemGreen, pnlWeaponGreen}
            pnl.Visible = blnCallsignSaved
        Next
        For Each pnl As Panel In New Panel() {pnlStptCallsignRed, pnlPptCallsignRed, pnlLineCallsignRed, pnlTgtCallsignRed, pnlOpenCallsignRed, pnlHpnCallsignRed, pnlEwsRed, pnlMfdRed, pnlRadRed, pnlIffRed, pnlHarmRed, pnlOffsetRed, pnlSystemRed, pnlWeaponRed}
            pnl.Visible = Not blnCallsignSaved
        Next
        For Each pnl As Panel In New Panel() {pnlStptMissionGreen, pnlPptMissionGreen, pnlLineMissionGreen, pnlTgtMissionGreen, pnlOpenMissionGreen, pnlHpnMissionGreen}
            pnl.Visible = blnMissionSaved
        Next
        For Each pnl As Panel In New Panel() {pnlStptMissionRed, pnlPptMissionRed, pnlLineMissionRed, pnlTgtMissionRed, pnlOpenMissionRed, pnlHpnMissionRed}
            pnl.Visible = Not blnMissionSaved
        Next
        ' Both saved labels also need a loaded file, so a True flag before any load shows neither
        ' label.
        lblCampSaved.Visible = blnCallsignSaved And blnCallsignDtcLoaded
        lblTESaved.Visible = blnMissionSaved And blnMissionDtcLoaded

        ' During construction blnLoaded is still False, so calls made then do not reach fclsMain.
        If blnLoaded Then fclsMain.Check_Saved_Status()
    End Sub

    ''' <summary>A click on the DTC tabs shows the point pages and the saved status as they stand.</summary>
    Private Sub tabDTC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabDTC.Click
        ' Camp_TE refills every point page before the status panels are set.
        Camp_TE()
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' Shows the callsign data (blnCamp_TE = True) or the mission data on every point page. The
    ''' button of the shown set is disabled, so btnCampaign.Enabled = False means campaign mode.
    ''' </summary>
    Public Sub Camp_TE()
        ' The label text defaults to the mission wording and switches only when campaign mode is
        ' on.
        Dim strText As String = "Mission coordinates"
        If blnCamp_TE Then strText = "Campaign coordinates"

        ' The button of the shown set is the one disabled, so exactly one of each pair is
        ' clickable.
        For Each btn As Button In New Button() {btnCampaign, btnPPTCampaign, btnLineCampaign, btnTgtCampaign, btnOpenCampaign, btnHpnCampaign}
            btn.Enabled = Not blnCamp_TE
        Next
        For Each btn As Button In New Button() {btnTE, btnPptTE, btnLineTE, btnTgtTE, btnOpenTE, btnHpnTE}
            btn.Enabled = blnCamp_TE
        Next
        For Each lbl As Label In New Label() {lblCamp_TE, lblPptCamp_TE, lblLineCamp_Te, lblTGTCamp_TE, lblOpenCamp_TE, lblHpnCamp_TE}
            lbl.Text = strText
        Next

        ' These fills read blnCamp_TE to pick the campaign or the mission table, so they must
        ' follow any change of that flag.
        FillLabelsSTPT()
        FillLabelsPPT()
        FillLabelsLines()
        FillLines()
        FillTargets()
        FillLabelsOpen()
        FillLabelsHpn()
    End Sub

    ''' <summary>
    ''' Shows the mission-to-callsign copy buttons again once a mission file is loaded.
    ''' </summary>
    Public Sub Check_DTC()
        ' Only the mission-to-callsign buttons depend on a loaded mission file; the
        ' callsign-to-mission buttons are not touched here.
        btnCopyStptMtoC.Visible = blnMissionDtcLoaded
        btnCopyLineMtoC.Visible = blnMissionDtcLoaded
        btnCopyPptMtoC.Visible = blnMissionDtcLoaded
        Camp_TE()
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' blnVersion is passed to LoadCallsign and LoadMission by GetCampFile and GetTEFile.
    ''' </summary>
    Public Sub SetVersion(ByVal Version As Boolean, Optional ByVal intBuild As Integer = 0)
        blnVersion = Version
    End Sub

    Public Sub SetToolTips()
        ttpDtc.SetToolTip(btnCampaign, "Show the data of the callsign file")
        ttpDtc.SetToolTip(btnTE, "Show the data of the mission file")
        ttpDtc.SetToolTip(btnCopyStptMtoC, "Copy the mission STPTs to the callsign file")
        ttpDtc.SetToolTip(btnCopyStptCtoM, "Copy the callsign STPTs to the mission file")
        ttpDtc.SetToolTip(btnGetCampFile, "Load the callsign file")
        ttpDtc.SetToolTip(btnGetTEFile, "Load the mission file")
        ttpDtc.SetToolTip(btnSaveCampFile, "Save the callsign file")
        ttpDtc.SetToolTip(btnSaveTEFile, "Save the mission file")
    End Sub
#End Region

#Region "Files"
    ''' <summary>
    ''' Copies the theater origin and size from fclsMain into objC.
    ''' </summary>
    Public Sub SetCoordData()
        ' Every feet and coordinate conversion in objC uses these values. GetTEFile calls this
        ' again before GetMissionCoords so that conversions use the theater as it stands at load
        ' time.
        objC.FALCON_ORIGIN_LAT = fclsMain.FALCON_ORIGIN_LAT
        objC.FALCON_ORIGIN_LONG = fclsMain.FALCON_ORIGIN_LONG
        objC.CampW = fclsMain.CampW
        objC.CampH = fclsMain.CampH
        objC.EnableNewTerrain = fclsMain.g_bEnableNewTerrain
        objC.TransverseMercatorMeta = fclsMain.TransverseMercatorMeta
    End Sub

    ''' <summary>
    ''' Loads the callsign file fclsMain.strCallsignFile and refills every page.
    ''' </summary>
    Public Sub GetCampFile()
        Dim objLoad As New clsLoadDTC
        Dim intErr As Integer

        ' On failure the method exits before any table-driven refill. Labels other than
        ' lblCampLoaded and the saved flag keep their old state.
        blnCallsignDtcLoaded = objLoad.LoadCallsign(fclsMain.strCallsignFile, blnVersion, intErr)
        If blnCallsignDtcLoaded = False Then
            lblCampLoaded.Text = "Data NOT Loaded"
            Exit Sub
        End If
        ' SetLoadError receives the intErr the loader returned and runs only after a successful
        ' load.
        SetLoadError(intErr)

        lblCallsignfName.Text = fclsMain.strCallsignFile
        lblCallsignfName.Visible = True
        lblCampLoaded.Text = "Data Loaded"
        For Each lbl As Label In New Label() {lblCallsignName, lblPptCallsignName, lblLineCallsignName, lblTgtCallsignName, lblOpenCallsignName, lblHpnCallsignName}
            lbl.Text = Path.GetFileName(fclsMain.strCallsignFile)
        Next

        ' Camp_TE refills the six point pages; the calls after it fill the system pages from the
        ' newly loaded callsign data.
        Camp_TE()
        FillEWS()
        FillMFD()
        FillRadiodata()
        FillNAVOFFSETSdata()
        FillSystemdata()
        FillWeapondata()
        FillHarmData()
        FillIffData()

        ' Freshly loaded data equals the file, so it counts as saved. The flag is set before the
        ' status refresh reads it.
        blnCallsignSaved = True
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' Loads a mission file and converts its points for display.
    ''' </summary>
    Public Sub GetTEFile(ByVal fName As String, ByVal LoadPpt As Boolean)
        Dim objLoad As New clsLoadDTC

        ' LoadPpt is forwarded to the loader unchanged; OpenTEFile always passes True.
        blnMissionDtcLoaded = objLoad.LoadMission(fName, LoadPpt, blnVersion)
        If blnMissionDtcLoaded = False Then
            lblTELoaded.Text = "Data NOT Loaded"
            Exit Sub
        End If

        ' The theater data is refreshed before GetMissionCoords converts the mission points, so
        ' the converted values use the current origin.
        SetCoordData()
        GetMissionCoords()

        lblTEfName.Text = fName
        lblTEfName.Visible = True
        lblTELoaded.Text = "Data Loaded"
        For Each lbl As Label In New Label() {lblMissionName, lblPptMissionName, lblLineMissionName, lblTgtMissionName, lblOpenMissionName, lblHpnMissionName}
            lbl.Text = Path.GetFileName(fName)
        Next

        ' Check_DTC then shows the copy buttons, refills the pages through Camp_TE and updates the
        ' status panels.
        blnMissionSaved = True
        Check_DTC()
    End Sub

    ''' <summary>
    ''' Asks for the mission file (fclsDTCFiles) and loads it.
    ''' </summary>
    Public Sub OpenTEFile()
        ' The flag is set before fclsDTCFiles is created, so the dialog works on the mission file.
        blnLoadCampOrTE = False
        Dim frmFiles As New fclsDTCFiles
        ' The file is loaded only when the dialog returns OK and fclsMain.strMissionFile is not
        ' empty. The dialog is expected to have written that path.
        If frmFiles.ShowDialog() = DialogResult.OK AndAlso fclsMain.strMissionFile <> "" Then
            GetTEFile(fclsMain.strMissionFile, True)
        End If
        ' The form is disposed whether or not a file was loaded.
        frmFiles.Dispose()
    End Sub

    ''' <summary>
    ''' Writes the callsign file. With blnStpt the point groups (STPT, PPT, lines, targets, open,
    ''' harpoon) go into it too; otherwise they stay in the mission file.
    ''' </summary>
    Public Sub SaveCallsignDtc(ByVal blnStpt As Boolean)
        Dim objSave As New clsSaveDTC
        Dim fName As String = fclsMain.strCallsignFile

        ' Without a callsign file name, the path is built as Falcon folder + callsign location +
        ' user name + ".ini". fclsMain.strCallsignFile itself is not updated.
        If fName = "" Then fName = fclsMain.strFalconDir & fclsMain.strCallsignLoc & fclsMain.strUserName & ".ini"

        ' With blnStpt False, none of the six point groups is written to the callsign file by this
        ' call.
        If blnStpt Then
            objSave.SaveCallsign_STPT(fName)
            objSave.SaveCallsign_PPT(fName)
            objSave.SaveCallsign_Line(fName)
            objSave.SaveCallsign_WpnTarget(fName)
            objSave.SaveCallsign_OpenSTPT(fName)
            objSave.SaveCallsign_HarpoonSTPT(fName)
        End If
        ' The remaining sections are written on every save, one writer per section, all to the
        ' same file.
        objSave.SaveCallsign_EWS(fName)
        objSave.SaveCallsign_MFD(fName)
        objSave.SaveCallsign_Bullseye(fName)
        objSave.SaveCallsign_Radio(fName)
        objSave.SaveCallsign_Comm(fName)
        objSave.SaveCallsign_NavOffsets(fName)
        objSave.SaveCallsign_HUD(fName)
        objSave.SaveCallsign_ICP(fName)
        objSave.SaveCallsign_IFF(fName)
        objSave.SaveCallsign_View(fName)
        objSave.SaveCallsign_OTW(fName)
        objSave.SaveCallsign_Weapons(fName)
        objSave.SaveCallsign_HARM(fName)
        objSave.SaveCallsign_Laser(fName)
        objSave.SaveCallsign_AIM(fName)
        objSave.SaveCallsign_AGM(fName)
        objSave.SaveCallsign_AGB(fName)
        objSave.SaveCallsign_SnsrPwr(fName)
        objSave.SaveCallsign_IntLight(fName)

        ' The callsign data is marked saved after the last writer returns. An exception in any
        ' writer leaves the flag as it was.
        blnCallsignSaved = True
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' Writes the mission tables into the mission file fclsMain.strMissionFile. Mode is "Both"
    ''' after a callsign save or "Backup" from the data card; both write the same sections.
    ''' </summary>
    Public Sub SaveMissionDtc(ByVal Mode As String)
        Dim objSave As New clsSaveDTC
        Dim fName As String = fclsMain.strMissionFile

        ' With no mission file name, nothing is written and blnMissionSaved keeps its value, so
        ' the red mission panels stay up.
        If fName = "" Then Exit Sub

        ' Mode is not read here, so "Both" and "Backup" write the same seven sections.
        objSave.SaveMission_Title(fName)
        objSave.SaveMission_STPT(fName)
        objSave.SaveMission_PPT(fName)
        objSave.SaveMission_Line(fName)
        objSave.SaveMission_WpnTarget(fName)
        objSave.SaveMission_OpenSTPT(fName)
        objSave.SaveMission_HarpoonSTPT(fName)

        ' The mission data counts as saved only after all seven writers have run.
        blnMissionSaved = True
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' Opens a backup file of one page and loads it through the page's loader.
    ''' </summary>
    Private Sub Open_File(ByVal strKind As String)
        Dim ofd As New OpenFileDialog
        ofd.Title = "Load " & strKind & " file"
        ' Only "rad" gets a start folder and its own filter; every other kind uses the .ini filter
        ' and the dialog's default folder.
        If strKind = "rad" Then
            ofd.InitialDirectory = ProgramPath & "\Files\Radio"
            ofd.Filter = "Radio file (*.rad)|*.rad"
        Else
            ofd.Filter = "DTC file (*.ini)|*.ini"
        End If
        If ofd.ShowDialog() = DialogResult.OK Then
            ' An strKind matching no Case still shows the dialog but loads nothing.
            Select Case strKind
                Case "harpoon" : LoadHarpoon(ofd.FileName)
                Case "open" : LoadOpen(ofd.FileName)
                Case "ppt" : LoadPTH(ofd.FileName)
                Case "line" : LoadLine(ofd.FileName)
                Case "target" : LoadTarget(ofd.FileName)
                Case "ews" : LoadEWS(ofd.FileName)
                Case "mfd" : LoadMFD(ofd.FileName)
                Case "rad" : LoadRadio(ofd.FileName)
                Case "sys" : LoadSystems(ofd.FileName)
                Case "wpn" : LoadWeapons(ofd.FileName)
                Case "harm" : LoadHarm(ofd.FileName)
            End Select
        End If
        ' The dialog is disposed on both the OK and the cancel path.
        ofd.Dispose()
    End Sub

    ''' <summary>
    ''' Saves one page to a backup file through the page's writer.
    ''' </summary>
    Private Sub Save_File(ByVal strKind As String)
        Dim sfd As New SaveFileDialog
        sfd.Title = "Save " & strKind & " file"
        ' The kinds and filters mirror Open_File, so a page saved here can be reopened there with
        ' the same strKind.
        If strKind = "rad" Then
            sfd.InitialDirectory = ProgramPath & "\Files\Radio"
            sfd.Filter = "Radio file (*.rad)|*.rad"
        Else
            sfd.Filter = "DTC file (*.ini)|*.ini"
        End If
        If sfd.ShowDialog() = DialogResult.OK Then
            Select Case strKind
                Case "harpoon" : SaveHarpoon(sfd.FileName)
                Case "open" : SaveOpen(sfd.FileName)
                Case "ppt" : SavePTH(sfd.FileName)
                Case "line" : SaveLine(sfd.FileName)
                Case "target" : SaveTarget(sfd.FileName)
                Case "ews" : SaveEWS(sfd.FileName)
                Case "mfd" : SaveMFD(sfd.FileName)
                Case "rad" : SaveRadio(sfd.FileName)
                Case "sys" : SaveSystems(sfd.FileName)
                Case "wpn" : SaveWeapons(sfd.FileName)
                ' An strKind matching no Case writes no file.
                Case "harm" : SaveHarm(sfd.FileName)
            End Select
        End If
        sfd.Dispose()
    End Sub

    Private Sub SaveLine(ByVal fName As String)
        Dim objSave As New clsSaveDTC
        ' The writer follows the shown set, so the backup holds the lines currently on screen.
        If blnCamp_TE Then
            objSave.SaveCallsign_Line(fName)
        Else
            objSave.SaveMission_Line(fName)
        End If
    End Sub

    Private Sub LoadLine(ByVal fName As String)
        CheckOpenHeader(fName)
        Dim objLoad As New clsLoadDTC
        ' The loader writes into the table of the shown set; neither saved flag is changed by this
        ' load.
        If blnCamp_TE Then
            objLoad.GetCallsignLine(fName)
        Else
            objLoad.GetMissionLine(fName)
        End If
        ' Labels are refilled before FillLines, matching the order used elsewhere after line
        ' changes.
        FillLabelsLines()
        FillLines()
    End Sub

    Private Sub SaveTarget(ByVal fName As String)
        Dim objSave As New clsSaveDTC
        If blnCamp_TE Then
            objSave.SaveCallsign_WpnTarget(fName)
        Else
            objSave.SaveMission_WpnTarget(fName)
        End If
    End Sub

    ''' <summary>
    ''' The target backup goes into the shown set's table, and the grid is rebuilt from it.
    ''' </summary>
    Private Sub LoadTarget(ByVal fName As String)
        CheckOpenHeader(fName)
        Dim objLoad As New clsLoadDTC
        If blnCamp_TE Then
            objLoad.GetCallsignWpnTarget(fName)
        Else
            objLoad.GetMissionWpnTarget(fName)
        End If
        FillTargets()
    End Sub
#End Region

#Region "STPT"
    Public Sub ClearSTPT()
        ' Only the position fields (FalconX/Y/Z, North, East) are cleared; Action, Target and the
        ' other fields keep their values. Saved flags are not changed.
        If blnCamp_TE = True Then
            For i = 0 To fclsMain.tblCampSTPT.Length - 1
                fclsMain.tblCampSTPT(i).FalconX = 0
                fclsMain.tblCampSTPT(i).FalconY = 0
                fclsMain.tblCampSTPT(i).FalconZ = 0
                fclsMain.tblCampSTPT(i).North = ""
                fclsMain.tblCampSTPT(i).East = ""
            Next
        Else
            For i = 0 To fclsMain.tblMissionSTPT.Length - 1
                fclsMain.tblMissionSTPT(i).FalconX = 0
                fclsMain.tblMissionSTPT(i).FalconY = 0
                fclsMain.tblMissionSTPT(i).FalconZ = 0
                fclsMain.tblMissionSTPT(i).North = ""
                fclsMain.tblMissionSTPT(i).East = ""
            Next
        End If
        ' The labels are filled before LabelVisCheckSTPT because the check reads their text: an
        ' empty North hides the row's details.
        Call FillLabelsSTPT()
        Call LabelVisCheckSTPT()
    End Sub

    Public Sub CopySTPTMtoC()
        For i = 0 To fclsMain.tblMissionSTPT.Length - 1
            ' The mission Action is converted with CInt and the campaign one with CStr in
            ' CopySTPTCtoM, so the two tables hold Action as different types. A mission Action
            ' text that is not numeric makes CInt throw.
            fclsMain.tblCampSTPT(i).Action = CInt(fclsMain.tblMissionSTPT(i).Action)
            fclsMain.tblCampSTPT(i).Distance = fclsMain.tblMissionSTPT(i).Distance
            fclsMain.tblCampSTPT(i).FalconX = fclsMain.tblMissionSTPT(i).FalconX
            fclsMain.tblCampSTPT(i).FalconY = fclsMain.tblMissionSTPT(i).FalconY
            fclsMain.tblCampSTPT(i).FalconZ = fclsMain.tblMissionSTPT(i).FalconZ
            fclsMain.tblCampSTPT(i).North = fclsMain.tblMissionSTPT(i).North
            fclsMain.tblCampSTPT(i).East = fclsMain.tblMissionSTPT(i).East
            fclsMain.tblCampSTPT(i).HalfWayX = fclsMain.tblMissionSTPT(i).HalfWayX
            fclsMain.tblCampSTPT(i).HalfWayY = fclsMain.tblMissionSTPT(i).HalfWayY
            fclsMain.tblCampSTPT(i).Track = fclsMain.tblMissionSTPT(i).Track
            fclsMain.tblCampSTPT(i).Target = fclsMain.tblMissionSTPT(i).Target
        Next
        ' The copy marks the callsign data unsaved, then Camp_TE refills all point pages.
        blnCallsignSaved = False
        Check_Saved_Status()
        Camp_TE()
    End Sub

    Public Sub CopySTPTCtoM()
        ' Both tables are indexed with the mission table's length, so the campaign table needs at
        ' least as many rows.
        For i = 0 To fclsMain.tblMissionSTPT.Length - 1
            fclsMain.tblMissionSTPT(i).Action = CStr(fclsMain.tblCampSTPT(i).Action)
            fclsMain.tblMissionSTPT(i).Distance = fclsMain.tblCampSTPT(i).Distance
            fclsMain.tblMissionSTPT(i).FalconX = fclsMain.tblCampSTPT(i).FalconX
            fclsMain.tblMissionSTPT(i).FalconY = fclsMain.tblCampSTPT(i).FalconY
            fclsMain.tblMissionSTPT(i).FalconZ = fclsMain.tblCampSTPT(i).FalconZ
            fclsMain.tblMissionSTPT(i).North = fclsMain.tblCampSTPT(i).North
            fclsMain.tblMissionSTPT(i).East = fclsMain.tblCampSTPT(i).East
            fclsMain.tblMissionSTPT(i).HalfWayX = fclsMain.tblCampSTPT(i).HalfWayX
            fclsMain.tblMissionSTPT(i).HalfWayY = fclsMain.tblCampSTPT(i).HalfWayY
            fclsMain.tblMissionSTPT(i).Track = fclsMain.tblCampSTPT(i).Track
            fclsMain.tblMissionSTPT(i).Target = fclsMain.tblCampSTPT(i).Target
        Next
        blnMissionSaved = False
        Check_Saved_Status()
        Camp_TE()
    End Sub

    ''' <summary>
    ''' Steerpoints are edited in the same dialog as the open steerpoints.
    ''' </summary>
    Private Sub ChangeSTPT(ByRef ThisSTPT As fclsMain.Camp_STPT, ByRef Apply As Boolean)
        ' ChangeSTPT passes both ByRef arguments straight through, so the caller sees whatever
        ' ChangeOpenSTPT writes.
        ChangeOpenSTPT(ThisSTPT, Apply)
    End Sub

    ''' <summary>
    ''' Hides the detail labels of empty rows and adds " N" to the title of filled ones.
    ''' </summary>
    Private Sub LabelVisCheckSTPT()
        ' A row counts as set unless its North label is "" or "00,00.000". For example, a filled
        ' lblSTPT_N_5 gives the title "STPT 5: N" and shows its six detail labels.
        For i As Integer = 1 To 24
            Dim blnSet As Boolean = Not (Ctl("lblSTPT_N_" & i).Text = "00,00.000" Or Ctl("lblSTPT_N_" & i).Text = "")
            Ctl("lblSTPT_" & i).Text = "STPT " & i & ":" & If(blnSet, " N", "")
            For Each strName As String In New String() {"lblSTPT_N_", "lblSTPT_E_", "lblE_", "lblElv_", "lblElvName_", "lblAction"}
                Ctl(strName & i).Visible = blnSet
            Next
        Next
    End Sub

    ''' <summary>
    ''' Recomputes North/East of every callsign point from its Falcon feet and refills the labels.
    ''' </summary>
    Public Sub GetCallsignCoords()
        Dim Temp As String

        ' The loop bounds fix the table sizes this method needs: 25 STPT, 15 PPT, 24 line, 100
        ' target, 9 open and 10 harpoon rows. The north feet (FalconY) are passed first, then the
        ' east feet (FalconX).
        For i = 0 To 24
            Temp = objC.FeetToCoordsBoth(fclsMain.tblCampSTPT(i).FalconY, fclsMain.tblCampSTPT(i).FalconX)
            fclsMain.tblCampSTPT(i).North = objC.GetNorthDeg(Temp)
            fclsMain.tblCampSTPT(i).East = objC.GetEastDeg(Temp)
        Next
        For i = 0 To 14
            Temp = objC.FeetToCoordsBoth(fclsMain.tblCampPPT(i).FalconY, fclsMain.tblCampPPT(i).FalconX)
            fclsMain.tblCampPPT(i).North = objC.GetNorthDeg(Temp)
            fclsMain.tblCampPPT(i).East = objC.GetEastDeg(Temp)
        Next
        For i = 0 To 23
            Temp = objC.FeetToCoordsBoth(fclsMain.tblCampLine(i).FalconY, fclsMain.tblCampLine(i).FalconX)
            fclsMain.tblCampLine(i).North = objC.GetNorthDeg(Temp)
            fclsMain.tblCampLine(i).East = objC.GetEastDeg(Temp)
        Next
        For i = 0 To 99
            Temp = objC.FeetToCoordsBoth(fclsMain.tblCampTgt(i).FalconY, fclsMain.tblCampTgt(i).FalconX)
            fclsMain.tblCampTgt(i).North = objC.GetNorthDeg(Temp)
            fclsMain.tblCampTgt(i).East = objC.GetEastDeg(Temp)
        Next
        For i = 0 To 8
            Temp = objC.FeetToCoordsBoth(fclsMain.tblCampOpen(i).FalconY, fclsMain.tblCampOpen(i).FalconX)
            fclsMain.tblCampOpen(i).North = objC.GetNorthDeg(Temp)
            fclsMain.tblCampOpen(i).East = objC.GetEastDeg(Temp)
        Next
        For i = 0 To 9
            Temp = objC.FeetToCoordsBoth(fclsMain.tblCampHpn(i).FalconY, fclsMain.tblCampHpn(i).FalconX)
            fclsMain.tblCampHpn(i).North = objC.GetNorthDeg(Temp)
            fclsMain.tblCampHpn(i).East = objC.GetEastDeg(Temp)
        Next

        ' The labels are refilled after all tables are converted, so every page shows the new
        ' North and East text.
        FillLabelsSTPT()
        FillLabelsPPT()
        FillLabelsLines()
        FillLines()
        FillTargets()
        FillLabelsOpen()
        FillLabelsHpn()
    End Sub
#End Region

#Region "Lines"
    ''' <summary>
    ''' Edits one line point in fclsChangeLineSTPT. ThisLine gets the new North/East and the Falcon
    ''' feet converted from them when the dialog closes with OK.
    ''' </summary>
    Private Sub ChangeLine(ByRef ThisLine As fclsMain.Camp_Line, ByRef Apply As Boolean)
        ' Apply is reset first, so a cancelled dialog leaves the caller's flag False.
        Apply = False
        Dim strCoords As String
        Dim strFeet As String = ""

        Dim frmLine As New fclsChangeLineSTPT
        frmLine.STPT_Nr = ThisLine.Nr
        frmLine.STPT_N = ThisLine.North
        frmLine.STPT_E = ThisLine.East
        ' Only STPT_N and STPT_E are read back below, so FalconZ leaves this method as it came in.
        frmLine.STPT_Elv = CStr(ThisLine.FalconZ)
        frmLine.ShowDialog()

        If frmLine.DialogResult = DialogResult.OK Then
            Apply = True
            ThisLine.North = frmLine.STPT_N
            ThisLine.East = frmLine.STPT_E
            ' The coordinates are joined as "North/East" before conversion.
            strCoords = ThisLine.North & "/" & ThisLine.East
            ' With new terrain the conversion goes through ConvertLatLonToFeet, which must fill
            ' strFeet because strFeet is read right after. Otherwise CoordsToFeet uses the theater
            ' origin from fclsMain.
            If fclsMain.g_bEnableNewTerrain = True Then
                objC.ConvertLatLonToFeet(strCoords, strFeet)
            Else
                strFeet = objC.CoordsToFeet(strCoords, fclsMain.FALCON_ORIGIN_LAT, fclsMain.FALCON_ORIGIN_LONG)
            End If
            ' North feet go to FalconY and east feet to FalconX, the axis order GetCallsignCoords
            ' uses when converting back.
            ThisLine.FalconY = CSng(objC.GetNorthFeet(strFeet))
            ThisLine.FalconX = CSng(objC.GetEastFeet(strFeet))
        End If
        frmLine.Dispose()
    End Sub

    Private Sub LabelVisCheckLine()
        ' Point numbers are 30 + i, so i = 1 gives "Line Point 31:" and i = 24 gives "Line Point
        ' 54:".
        For i As Integer = 1 To 24
            Dim blnSet As Boolean = Not (Ctl("lblLine_N_" & i).Text = "00,00.000" Or Ctl("lblLine_N_" & i).Text = "")
            Ctl("lblL_" & i).Text = "Line Point " & (30 + i) & ":" & If(blnSet, " N", "")
            For Each strName As String In New String() {"lblLine_N_", "lblLine_E_", "lblLe_", "lblLelv_", "lblL_Elv_"}
                Ctl(strName & i).Visible = blnSet
            Next
        Next
    End Sub

    ''' <summary>
    ''' Shows the area of each of the four lines (6 points each).
    ''' </summary>
    Public Sub FillLines()
        ' Before both this control and fclsMain have loaded, the area labels keep their previous
        ' text.
        If blnLoaded = False Or fclsMain.blnLoaded = False Then Exit Sub
        lblLine_1.Text = "1: " & FindArea(1)
        lblLine_2.Text = "2: " & FindArea(2)
        lblLine_3.Text = "3: " & FindArea(3)
        lblLine_4.Text = "4: " & FindArea(4)
    End Sub

    Public Sub ClearLines()
        ' Only position fields are cleared, and only in the shown set; the saved flags stay as
        ' they were.
        If blnCamp_TE = True Then
            For i = 0 To fclsMain.tblCampLine.Length - 1
                fclsMain.tblCampLine(i).FalconX = 0
                fclsMain.tblCampLine(i).FalconY = 0
                fclsMain.tblCampLine(i).FalconZ = 0
                fclsMain.tblCampLine(i).North = ""
                fclsMain.tblCampLine(i).East = ""
            Next
        Else
            For i = 0 To fclsMain.tblMissionLine.Length - 1
                fclsMain.tblMissionLine(i).FalconX = 0
                fclsMain.tblMissionLine(i).FalconY = 0
                fclsMain.tblMissionLine(i).FalconZ = 0
                fclsMain.tblMissionLine(i).North = ""
                fclsMain.tblMissionLine(i).East = ""
            Next
        End If
        ' The labels are refilled before the visibility check reads them, and FillLines then shows
        ' "No Line" unless an area happens to lie at all-zero points.
        Call FillLabelsLines()
        Call LabelVisCheckLine()
        Call FillLines()
    End Sub

    Public Sub CopyLinesMtoC()
        For i = 0 To fclsMain.tblMissionLine.Length - 1
            ' Only the five position fields are copied; any other Camp_Line fields keep their
            ' campaign values.
            fclsMain.tblCampLine(i).FalconX = fclsMain.tblMissionLine(i).FalconX
            fclsMain.tblCampLine(i).FalconY = fclsMain.tblMissionLine(i).FalconY
            fclsMain.tblCampLine(i).FalconZ = fclsMain.tblMissionLine(i).FalconZ
            fclsMain.tblCampLine(i).North = fclsMain.tblMissionLine(i).North
            fclsMain.tblCampLine(i).East = fclsMain.tblMissionLine(i).East
        Next
        blnCallsignSaved = False
        Check_Saved_Status()
        Camp_TE()
    End Sub

    Public Sub CopyLinesCtoM()
        For i = 0 To fclsMain.tblMissionLine.Length - 1
            fclsMain.tblMissionLine(i).FalconX = fclsMain.tblCampLine(i).FalconX
            fclsMain.tblMissionLine(i).FalconY = fclsMain.tblCampLine(i).FalconY
            fclsMain.tblMissionLine(i).FalconZ = fclsMain.tblCampLine(i).FalconZ
            fclsMain.tblMissionLine(i).North = fclsMain.tblCampLine(i).North
            fclsMain.tblMissionLine(i).East = fclsMain.tblCampLine(i).East
        Next
        blnMissionSaved = False
        Check_Saved_Status()
        Camp_TE()
    End Sub

    ''' <summary>
    ''' Returns the name of the area whose six points line intLine (1-4) holds, and stores that
    ''' area's row in fclsMain.intAreaRow1..4. Area X is the line's FalconY and area Y its FalconX,
    ''' as the tanker tracks are stored (fclsChangeLine.FillTanker).
    ''' </summary>
    Public Function FindArea(ByVal intLine As Integer) As String
        Dim X(5), Y(5) As Single
        Dim intFirst As Integer = (intLine - 1) * 6

        For i = 0 To 5
            If blnCamp_TE Then
                X(i) = fclsMain.tblCampLine(intFirst + i).FalconX
                Y(i) = fclsMain.tblCampLine(intFirst + i).FalconY
            Else
                X(i) = fclsMain.tblMissionLine(intFirst + i).FalconX
                Y(i) = fclsMain.tblMissionLine(intFirst + i).FalconY
            End If
        Next

        ' An area matches when each of its six points lies within 1 foot of the line's point,
        ' comparing area X with FalconY and area Y with FalconX. The first matching area wins.
        ' With no match, "No Line" is returned and intAreaRowN is left unchanged.
        For t As Integer = 0 To fclsMain.numAreas - 1
            With fclsMain.AreaTable(t)
                Dim AX() As Single = {.Point1_X, .Point2_X, .Point3_X, .Point4_X, .Point5_X, .Point6_X}
                Dim AY() As Single = {.Point1_Y, .Point2_Y, .Point3_Y, .Point4_Y, .Point5_Y, .Point6_Y}
                Dim blnMatch As Boolean = True
                For i = 0 To 5
                    If Math.Abs(AX(i) - Y(i)) > 1 Or Math.Abs(AY(i) - X(i)) > 1 Then blnMatch = False
                Next
                If blnMatch Then
                    Select Case intLine
                        Case 1 : fclsMain.intAreaRow1 = t
                        Case 2 : fclsMain.intAreaRow2 = t
                        Case 3 : fclsMain.intAreaRow3 = t
                        Case 4 : fclsMain.intAreaRow4 = t
                    End Select
                    ' The area name is stored as a character array and becomes a String before
                    ' FixName formats it.
                    Return L.FixName(New String(.name))
                End If
            End With
        Next
        Return "No Line"
    End Function

    ''' <summary>
    ''' Writes the areas chosen in fclsChangeLine (fclsMain.intAreaRow1..4, -1 = a random area of
    ''' the theater) into the four lines of the shown table.
    ''' </summary>
    Public Sub InsertArea()
        ' A new Random is made per call, and a single call can draw different random areas for
        ' different lines.
        Dim rndArea As New Random
        Dim Temp As String

        For intLine As Integer = 1 To 4
            ' Choose picks the row field of the current line: intLine 2 reads intAreaRow2.
            Dim intRow As Integer = Choose(intLine, fclsMain.intAreaRow1, fclsMain.intAreaRow2, fclsMain.intAreaRow3, fclsMain.intAreaRow4)
            ' A row of -1 draws an area of the current theater (TheaterId = intTheaterID). If the
            ' theater has none, the row stays -1 and is skipped below.
            If intRow = -1 Then
                Dim lstRows As New List(Of Integer)
                For t As Integer = 0 To fclsMain.numAreas - 1
                    If fclsMain.AreaTable(t).TheaterId = fclsMain.intTheaterID Then lstRows.Add(t)
                Next
                If lstRows.Count > 0 Then intRow = lstRows(rndArea.Next(lstRows.Count))
            End If
            ' Out-of-range rows are skipped, so that line keeps its old six points.
            If intRow < 0 Or intRow >= fclsMain.numAreas Then Continue For

            Dim AX(), AY(), AZ() As Single
            With fclsMain.AreaTable(intRow)
                AX = New Single() {.Point1_X, .Point2_X, .Point3_X, .Point4_X, .Point5_X, .Point6_X}
                AY = New Single() {.Point1_Y, .Point2_Y, .Point3_Y, .Point4_Y, .Point5_Y, .Point6_Y}
                AZ = New Single() {.Point1_Z, .Point2_Z, .Point3_Z, .Point4_Z, .Point5_Z, .Point6_Z}
            End With

            For i = 0 To 5
                Dim n As Integer = (intLine - 1) * 6 + i
                ' The area's X is passed as north feet and stored in FalconY, which keeps the axis
                ' order FindArea expects.
                Temp = objC.FeetToCoordsBoth(AX(i), AY(i))
                If blnCamp_TE Then
                    fclsMain.tblCampLine(n).FalconY = AX(i)
                    fclsMain.tblCampLine(n).FalconX = AY(i)
                    fclsMain.tblCampLine(n).FalconZ = AZ(i)
                    fclsMain.tblCampLine(n).North = objC.GetNorthDeg(Temp)
                    fclsMain.tblCampLine(n).East = objC.GetEastDeg(Temp)
                Else
                    fclsMain.tblMissionLine(n).FalconY = AX(i)
                    fclsMain.tblMissionLine(n).FalconX = AY(i)
                    fclsMain.tblMissionLine(n).FalconZ = AZ(i)
                    fclsMain.tblMissionLine(n).North = objC.GetNorthDeg(Temp)
                    fclsMain.tblMissionLine(n).East = objC.GetEastDeg(Temp)
                End If
            Next
        Next
    End Sub
#End Region

#Region "Targets"
    ''' <summary>
    ''' Fills dgvTargets with the 100 weapon targets of the shown table.
    ''' </summary>
    Public Sub FillTargets()
        ' Before both flags are True the grid is not cleared, so it keeps its old rows.
        If blnLoaded = False Or fclsMain.blnLoaded = False Then Exit Sub
        dgvTargets.Rows.Clear()
        For i = 0 To 99
            If blnCamp_TE Then
                ' The elevation column shows the rounded absolute FalconZ: -1234.6 becomes 1235.
                ' The last cell is left empty.
                dgvTargets.Rows.Add(New Object() {i + 1, fclsMain.tblCampTgt(i).North, fclsMain.tblCampTgt(i).East,
                    Math.Abs(Math.Round(fclsMain.tblCampTgt(i).FalconZ)), L.ActionString(fclsMain.tblCampTgt(i).Action), fclsMain.tblCampTgt(i).Target, ""})
            Else
                dgvTargets.Rows.Add(New Object() {i + 1, fclsMain.tblMissionTgt(i).North, fclsMain.tblMissionTgt(i).East,
                    Math.Abs(Math.Round(fclsMain.tblMissionTgt(i).FalconZ)), L.ActionString(fclsMain.tblMissionTgt(i).Action), fclsMain.tblMissionTgt(i).Target, ""})
            End If
        Next
    End Sub

    Public Sub ClearTgt()
        ' The loop bound of 100 rows is fixed, whatever the table length.
        For i = 0 To 99
            If blnCamp_TE Then
                fclsMain.tblCampTgt(i).FalconX = 0
                fclsMain.tblCampTgt(i).FalconY = 0
                fclsMain.tblCampTgt(i).FalconZ = 0
                fclsMain.tblCampTgt(i).North = ""
                fclsMain.tblCampTgt(i).East = ""
            Else
                fclsMain.tblMissionTgt(i).FalconX = 0
                fclsMain.tblMissionTgt(i).FalconY = 0
                fclsMain.tblMissionTgt(i).FalconZ = 0
                fclsMain.tblMissionTgt(i).North = ""
                fclsMain.tblMissionTgt(i).East = ""
            End If
        Next
        FillTargets()
    End Sub

    Public Sub CopyTgtMtoC()
        For i = 0 To 99
            ' Whole entries are assigned, so every field of each target is copied, Action and
            ' Target included.
            fclsMain.tblCampTgt(i) = fclsMain.tblMissionTgt(i)
        Next
        blnCallsignSaved = False
        Check_Saved_Status()
        Camp_TE()
    End Sub

    Public Sub CopyTgtCtoM()
        For i = 0 To 99
            ' The reverse copy also overwrites all 100 mission targets and marks only the mission
            ' data unsaved.
            fclsMain.tblMissionTgt(i) = fclsMain.tblCampTgt(i)
        Next
        blnMissionSaved = False
        Check_Saved_Status()
        Camp_TE()
    End Sub

    ''' <summary>
    ''' Draws half intHalf (1 = targets 1-50, 2 = 51-100) of the shown target list. The list starts
    ''' 44 pixels in and takes the left half of the image, which is what the kneeboards cut out.
    ''' </summary>
    Public Function CreateTgtList(ByVal intHalf As Integer) As Bitmap
        Const RowH As Integer = 18
        ' The height fits a header and 50 rows: 18 × 51 + 4 = 922 pixels.
        Dim bmp As New Bitmap(1000, RowH * 51 + 4)
        Dim g As Graphics = Graphics.FromImage(bmp)
        Dim fnt As New Font("Arial", 9)
        ' These are the left x positions of the six columns; text starts at 44 and the row lines
        ' run from 44 to 544.
        Dim intX() As Integer = {44, 80, 170, 260, 310, 410}

        g.Clear(Color.White)
        Dim strHead() As String = {"Nr", "North", "East", "Elv", "Action", "DMPI"}
        For c = 0 To 5
            g.DrawString(strHead(c), fnt, Brushes.Black, intX(c), 2)
        Next
        For r = 0 To 49
            ' intHalf 2 with r = 0 reads index 50 and prints "51" in the Nr column.
            Dim i As Integer = (intHalf - 1) * 50 + r
            Dim T As fclsMain.Camp_TGT = If(blnCamp_TE, fclsMain.tblCampTgt(i), fclsMain.tblMissionTgt(i))
            Dim strCell() As String = {CStr(i + 1), T.North, T.East, CStr(Math.Abs(Math.Round(T.FalconZ))), L.ActionString(T.Action), T.Target}
            For c = 0 To 5
                g.DrawString(strCell(c), fnt, Brushes.Black, intX(c), 2 + RowH * (r + 1))
            Next
            g.DrawLine(Pens.LightGray, 44, 1 + RowH * (r + 1), 544, 1 + RowH * (r + 1))
        Next
        ' The font and graphics are released here; the returned bitmap belongs to the caller.
        fnt.Dispose()
        g.Dispose()
        Return bmp
    End Function
#End Region

#Region "PPT list"
    ''' <summary>
    ''' Fills dgvPPT with fclsMain.PPT (code, range, name).
    ''' </summary>
    Public Sub FillPPTdata()
        dgvPPT.Rows.Clear()
        For i = 0 To fclsMain.PPT.Length - 1
            dgvPPT.Rows.Add(New Object() {fclsMain.PPT(i).Code, fclsMain.PPT(i).Range, fclsMain.PPT(i).Name})
        Next
        ' Resetting RowIndex to 0 makes CheckPPT write to the first row until another row is
        ' chosen.
        RowIndex = 0
    End Sub

    ''' <summary>
    ''' Applies txtCode, txtRange and txtName to the selected row and its fclsMain.PPT entry.
    ''' </summary>
    Private Sub CheckPPT()
        ' An out-of-range RowIndex writes nothing. A range that is not numeric is replaced by
        ' "0.1" in the text box before it is stored.
        If RowIndex < 0 Or RowIndex >= dgvPPT.Rows.Count Then Exit Sub
        If IsNumeric(txtRange.Text) = False Then txtRange.Text = "0.1"
        dgvPPT.Rows(RowIndex).Cells(0).Value = Trim(txtCode.Text)
        dgvPPT.Rows(RowIndex).Cells(1).Value = CDbl(txtRange.Text)
        dgvPPT.Rows(RowIndex).Cells(2).Value = Trim(txtName.Text)
        ' Grid rows beyond fclsMain.PPT only change the grid, not the list.
        If RowIndex < fclsMain.PPT.Length Then
            fclsMain.PPT(RowIndex).Code = Trim(txtCode.Text)
            fclsMain.PPT(RowIndex).Range = CDbl(txtRange.Text)
            fclsMain.PPT(RowIndex).Name = Trim(txtName.Text)
        End If
    End Sub

    ''' <summary>
    ''' Writes the PPT list as ppt.ini lines "code range name", the format ReadPPT reads.
    ''' </summary>
    Private Sub SavePPT(ByVal fName As String)
        ' File.CreateText replaces any existing file. Each grid row becomes one line with code,
        ' range and name separated by single spaces.
        Dim sw As StreamWriter = File.CreateText(fName)
        For Each row As DataGridViewRow In dgvPPT.Rows
            sw.WriteLine(CStr(row.Cells(0).Value) & " " & CStr(row.Cells(1).Value) & " " & CStr(row.Cells(2).Value))
        Next
        sw.Flush()
        sw.Dispose()
    End Sub
#End Region

#Region "Comms"
    ''' <summary>
    ''' Asks for a new frequency for preset intCommNr (1-20 UHF, 31-50 VHF), starting from strUHF
    ''' or strVHF, and stores it in the label and in CampRadio (kHz).
    ''' </summary>
    Private Sub ChangeCOMM()
        ' Presets up to 20 are UHF; higher numbers are VHF minus 30, so intCommNr 35 edits VHF
        ' preset 5.
        Dim blnUHF As Boolean = intCommNr <= 20
        Dim intPreset As Integer = If(blnUHF, intCommNr, intCommNr - 30)
        Dim strFreq As String

        strFreq = InputBox(If(blnUHF, "UHF ", "VHF ") & intPreset & " frequency (MHz):", "Change preset", If(blnUHF, strUHF, strVHF))
        ' Cancelling the InputBox returns "", which exits like any non-numeric text, leaving the
        ' label, CampRadio and the flags as they were.
        If strFreq = "" Or IsNumeric(strFreq) = False Then Exit Sub

        If blnUHF Then
            Ctl("lblUHF_Val_" & intPreset).Text = Format(CDbl(strFreq), "#0.000")
            ' Frequencies are stored in kHz: 251.5 MHz becomes 251500, while the label shows
            ' "251.500".
            fclsMain.CampRadio.UHF(intPreset) = CInt(CDbl(strFreq) * 1000)
        Else
            Ctl("lblVHF_Val_" & intPreset).Text = Format(CDbl(strFreq), "#0.000")
            fclsMain.CampRadio.VHF(intPreset) = CInt(CDbl(strFreq) * 1000)
        End If

        CheckFreq()
        ' A valid entry always marks the callsign data unsaved, even when the value is unchanged.
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' Copies the COMM1/2 presets and comments, TACAN and ILS fields into fclsMain.CampComm.
    ''' </summary>
    Private Sub ArrayComms()
        ' SelectedIndex is stored as-is, so a combo with no selection stores -1.
        fclsMain.CampComm.Comm1 = cboPreset_1.SelectedIndex
        fclsMain.CampComm.Comm2 = cboPreset_2.SelectedIndex
        fclsMain.CampComm.Comm1_Comment = txtComm1_Comment.Text
        fclsMain.CampComm.Comm2_Comment = txtComm2_Comment.Text
        If IsNumeric(mxtTACAN.Text) Then fclsMain.CampComm.TACANChannel = CInt(mxtTACAN.Text)
        fclsMain.CampComm.TACANBand = cboTACAN.SelectedIndex
        fclsMain.CampComm.TACANDomain = cboTACANFunc.SelectedIndex
        ' The ILS frequency is stored ×100: 108.10 becomes 10810. A field that is not numeric
        ' keeps its previous value in CampComm.
        If IsNumeric(mxtILS_FREQ.Text) Then fclsMain.CampComm.ILSFrequency = CInt(CDbl(mxtILS_FREQ.Text) * 100)
        If IsNumeric(mxtILS_CRS.Text) Then fclsMain.CampComm.ILSCRS = CInt(mxtILS_CRS.Text)
    End Sub
#End Region

#Region "MFD"
    ''' <summary>
    ''' Loads the page names into every MFD combo. Item 0 is the empty reset entry; the order is
    ''' the MfdToInteger order of the running version.
    ''' </summary>
    Public Sub FillMfdBoxes()
        ' Item 0 is the empty entry. TCN is added only when MinorPart ≥ 34 and Build > 16500,
        ' which moves every later page up one index: HSD is item 8 without TCN and item 9 with it.
        Dim lstPages As New List(Of String)({"", "TFR", "FLIR", "TEST", "DTE", "FLCS", "WPN", "TGP"})
        If fclsMain.MinorPart >= 34 And fclsMain.Build > 16500 Then lstPages.Add("TCN")
        lstPages.AddRange({"HSD", "FCR", "SMS", "RWR", "HUD", "HAD"})

        ' Six modes × four sets × three sides fill 72 combos, named like "cboAG1_Left".
        For Each strMode As String In New String() {"AG", "AA", "NAV", "MSL", "DGFT", "SJ"}
            For n = 1 To 4
                For Each strSide As String In New String() {"_Left", "_Center", "_Right"}
                    Dim cbo As ComboBox = CType(Ctl("cbo" & strMode & n & strSide), ComboBox)
                    cbo.Items.Clear()
                    cbo.Items.AddRange(lstPages.ToArray)
                Next
            Next
        Next
    End Sub

    ''' <summary>
    ''' Resets all MFD page settings and shows them.
    ''' </summary>
    Private Sub ClearAllSettings()
        ' Each mode gets four default entries (indices 0 to 3), the four sets FillMfdMode reads.
        fclsMain.CampMFD.A_G = New fclsMain.Camp_MFD(3) {}
        fclsMain.CampMFD.A_A = New fclsMain.Camp_MFD(3) {}
        fclsMain.CampMFD.NAV = New fclsMain.Camp_MFD(3) {}
        fclsMain.CampMFD.MSL = New fclsMain.Camp_MFD(3) {}
        fclsMain.CampMFD.DGF = New fclsMain.Camp_MFD(3) {}
        fclsMain.CampMFD.S_J = New fclsMain.Camp_MFD(3) {}
        FillMFD()
    End Sub

    Public Sub FillMFD()
        ' The page lists are loaded once, on the first fill, detected by an empty cboAG1_Left.
        If cboAG1_Left.Items.Count = 0 Then FillMfdBoxes()
        FillMFD_AG()
        FillMFD_AA()
        FillMFD_NAV()
        FillMFD_MSL()
        FillMFD_DGFT()
        FillMFD_SJ()
        FillBullseye()
    End Sub

    Private Sub FillMFD_AG()
        FillMfdMode("AG", fclsMain.CampMFD.A_G)
    End Sub

    Private Sub FillMFD_AA()
        FillMfdMode("AA", fclsMain.CampMFD.A_A)
    End Sub

    ''' <summary>
    ''' Same rules as FillMFD_NAV for the four sets of one mode: an empty page selects item 0, Csel
    ''' 0, 1 and 2 check right, centre and left, anything else clears all three boxes.
    ''' </summary>
    Private Sub FillMfdMode(ByVal strMode As String, ByVal Sets() As fclsMain.Camp_MFD)
        ' Only the checkbox matching Csel is set; in cases 0 to 2 the other two keep whatever
        ' state they had.
        For n = 1 To 4
            Dim strPage() As String = {MfdToString(Sets(n - 1).Left), MfdToString(Sets(n - 1).Center), MfdToString(Sets(n - 1).Right)}
            Dim strSide() As String = {"_Left", "_Center", "_Right"}
            For s = 0 To 2
                Dim cbo As ComboBox = CType(Ctl("cbo" & strMode & n & strSide(s)), ComboBox)
                If strPage(s) = "" Then cbo.SelectedIndex = 0 Else cbo.SelectedItem = strPage(s)
            Next
            Select Case Sets(n - 1).Csel
                Case 0 : CType(Ctl("chb" & strMode & "_MFD" & n & "_Right"), CheckBox).CheckState = CheckState.Checked
                Case 1 : CType(Ctl("chb" & strMode & "_MFD" & n & "_Center"), CheckBox).CheckState = CheckState.Checked
                Case 2 : CType(Ctl("chb" & strMode & "_MFD" & n & "_Left"), CheckBox).CheckState = CheckState.Checked
                Case Else
                    For s = 0 To 2
                        CType(Ctl("chb" & strMode & "_MFD" & n & strSide(s)), CheckBox).CheckState = CheckState.Unchecked
                    Next
            End Select
        Next
    End Sub
#End Region

#Region "IFF"
    ''' <summary>
    ''' Shows fclsMain.CampIff: the mode switches and the code digits (Mode 1: 2 digits, Mode 2 and
    ''' 3A: 4 digits, each 0-7).
    ''' </summary>
    Private Sub FillIffData()
        ' Only a value of 1 checks a box; any other value leaves it unchecked.
        chbMode1.Checked = fclsMain.CampIff.Mode1_On = 1
        chbMode2.Checked = fclsMain.CampIff.Mode2_On = 1
        chbMode3A.Checked = fclsMain.CampIff.Mode3A_On = 1
        chbMode4.Checked = fclsMain.CampIff.Mode4_On = 1
        chbModeC.Checked = fclsMain.CampIff.ModeC_On = 1
        chbModeS.Checked = fclsMain.CampIff.ModeS_On = 1
        ' The code is padded to fixed digits and split, with each digit capped at 7. For example,
        ' 53 gives 5 and 3, and 58 gives 5 and 7. A code longer than the format uses only its
        ' first digits: 123 gives 1 and 2.
        Dim strCode As String = Format(fclsMain.CampIff.Mode1_Code, "00")
        numMode1_D1.Value = Math.Min(7, Val(Mid(strCode, 1, 1)))
        numMode1_D2.Value = Math.Min(7, Val(Mid(strCode, 2, 1)))
        strCode = Format(fclsMain.CampIff.Mode2_Code, "0000")
        numMode2_D1.Value = Math.Min(7, Val(Mid(strCode, 1, 1)))
        numMode2_D2.Value = Math.Min(7, Val(Mid(strCode, 2, 1)))
        numMode2_D3.Value = Math.Min(7, Val(Mid(strCode, 3, 1)))
        numMode2_D4.Value = Math.Min(7, Val(Mid(strCode, 4, 1)))
        strCode = Format(fclsMain.CampIff.Mode3A_Code, "0000")
        numMode3A_D1.Value = Math.Min(7, Val(Mid(strCode, 1, 1)))
        numMode3A_D2.Value = Math.Min(7, Val(Mid(strCode, 2, 1)))
        numMode3A_D3.Value = Math.Min(7, Val(Mid(strCode, 3, 1)))
        numMode3A_D4.Value = Math.Min(7, Val(Mid(strCode, 4, 1)))
    End Sub

    Private Sub Iff_Change(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbMode1.Click, chbMode2.Click, chbMode3A.Click, chbMode4.Click, chbModeC.Click, chbModeS.Click,
            numMode1_D1.Leave, numMode1_D2.Leave, numMode2_D1.Leave, numMode2_D2.Leave, numMode2_D3.Leave, numMode2_D4.Leave,
            numMode3A_D1.Leave, numMode3A_D2.Leave, numMode3A_D3.Leave, numMode3A_D4.Leave
        ' Any click or Leave rebuilds every IFF field from the controls and marks the callsign
        ' data unsaved, even when nothing changed. For example, digits 1, 2, 0, 0 give a Mode 3A
        ' code of 1200.
        fclsMain.CampIff.Mode1_On = If(chbMode1.Checked, 1, 0)
        fclsMain.CampIff.Mode2_On = If(chbMode2.Checked, 1, 0)
        fclsMain.CampIff.Mode3A_On = If(chbMode3A.Checked, 1, 0)
        fclsMain.CampIff.Mode4_On = If(chbMode4.Checked, 1, 0)
        fclsMain.CampIff.ModeC_On = If(chbModeC.Checked, 1, 0)
        fclsMain.CampIff.ModeS_On = If(chbModeS.Checked, 1, 0)
        fclsMain.CampIff.Mode1_Code = CShort(numMode1_D1.Value * 10 + numMode1_D2.Value)
        fclsMain.CampIff.Mode2_Code = CShort(numMode2_D1.Value * 1000 + numMode2_D2.Value * 100 + numMode2_D3.Value * 10 + numMode2_D4.Value)
        fclsMain.CampIff.Mode3A_Code = CShort(numMode3A_D1.Value * 1000 + numMode3A_D2.Value * 100 + numMode3A_D3.Value * 10 + numMode3A_D4.Value)
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub
#End Region

End Class
