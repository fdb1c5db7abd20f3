' Builds the main form's in-memory game data: LoadDatabase empties every database table, reloads
' them from per-table XML files or from binary files, overlays single-record change files through
' LoadDatabaseChanges, and then reads or starts building the header table before it sets the
' availability flags and calls OpenRackData. PopulateNavaids joins static ILS/TACAN records with
' the objective table to fill tblNavaids. UpdateRecent and SetRecentFile keep two five-entry
' most-recent lists, one for campaign files and one for TE files, and mirror them into ten menu
' items. All of these methods work on shared form-level arrays, and LoadDatabase relies on the
' order clear, load, overlay, header, flags.
Option Strict Off
Option Explicit On

Imports System.Numerics
Imports System.IO
Imports Geodesy
Imports DevIL
Imports Un4seen.Bass
Imports System.Xml
Imports BMSUtils.Coordinates
Imports BMSUtils
Imports WeaponDeliveryPlanner.frmThrdMessage

Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds tblNavaids from scratch. Only ILS entries with a nonzero TCN range that resolve to
    ''' an objective are added, so an entry whose CampId gives -1 is silently dropped.
    ''' </summary>
    Private Sub PopulateNavaids()

        Dim intObject As Int32
        Dim intCampId As Int32
        Dim intTeIndex As Int32
        Dim intOwner As Int32

        ' An upper bound of -1 gives a zero-length array, so the Length-based append below works
        ' from the first row, and the table stays empty if nothing qualifies.
        ReDim tblNavaids(-1)

        For i = 0 To arrStatIls.Length - 1
            If arrStatIls(i).TCN_Range <> 0 Then
                intObject = GetObjNrFromCampId(arrStatIls(i).CampId)
                If intObject <> -1 Then
                    ' Grows the array by one slot for each accepted navaid. The new row is always
                    ' at Length - 1, and every field below is written to that slot.
                    ReDim Preserve tblNavaids(tblNavaids.Length)
                    tblNavaids(tblNavaids.Length - 1).TcnCampId = arrStatIls(i).CampId
                    tblNavaids(tblNavaids.Length - 1).TcnChnl = arrStatIls(i).TCN_Channel
                    tblNavaids(tblNavaids.Length - 1).TcnBand = arrStatIls(i).TCN_Band
                    tblNavaids(tblNavaids.Length - 1).TcnRange = arrStatIls(i).TCN_Range
                    tblNavaids(tblNavaids.Length - 1).TcnName = GetObjTName(ObjectiveTable(intObject).id)
                    ' The objective name is trimmed by removing the substrings "Airbase" and
                    ' "Vortac" wherever they occur. Nothing is trimmed afterwards, so "Osan
                    ' Airbase" becomes "Osan " with a trailing space.
                    tblNavaids(tblNavaids.Length - 1).TcnName = Replace(tblNavaids(tblNavaids.Length - 1).TcnName, "Airbase", "")
                    tblNavaids(tblNavaids.Length - 1).TcnName = Replace(tblNavaids(tblNavaids.Length - 1).TcnName, "Vortac", "")
                    intOwner = GetObjCurrentOwner(ObjectiveTable(intObject).id)
                    tblNavaids(tblNavaids.Length - 1).TcnOwner = intOwner
                    ' Stores the objective's entityType offset by 100. For example, an entityType
                    ' of 107 is stored as 7.
                    tblNavaids(tblNavaids.Length - 1).TcnObjCt = ObjectiveTable(intObject).entityType - 100
                    tblNavaids(tblNavaids.Length - 1).TcnGridX = ObjectiveTable(intObject).x
                    tblNavaids(tblNavaids.Length - 1).TcnGridY = ObjectiveTable(intObject).y
                    ' The raw grid x/y are kept in TcnGridX/Y, and a second copy scaled by
                    ' KM_TO_FT goes into TcnX/TcnY. A grid x of 10 therefore becomes 10 *
                    ' KM_TO_FT.
                    tblNavaids(tblNavaids.Length - 1).TcnX = ObjectiveTable(intObject).x * KM_TO_FT
                    tblNavaids(tblNavaids.Length - 1).TcnY = ObjectiveTable(intObject).y * KM_TO_FT
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Counts exact (case-sensitive) occurrences of one character. For example, "a,b,c" with ","
    ''' returns 2.
    ''' </summary>
    Function CountCharacter(ByVal value As String, ByVal ch As Char) As Integer
        Dim count As Integer = 0
        For Each c As Char In value
            If c = ch Then count += 1
        Next
        Return count
    End Function

    ''' <summary>
    ''' Refreshes the ten recent-file menu items. Items 0–4 show the TE list and items 5–9 show the
    ''' campaign list, each numbered 1–5. Both arrays must have at least five elements.
    ''' </summary>
    Private Sub SetRecentFile()

        ' Everything is disabled first so that only non-empty slots end up clickable. A disabled
        ' item keeps whatever Text it had before.
        mnuRecent0.Enabled = False
        mnuRecent1.Enabled = False
        mnuRecent2.Enabled = False
        mnuRecent3.Enabled = False
        mnuRecent4.Enabled = False

        If arrRecentTeList(0) <> "" Then
            mnuRecent0.Text = "1 " & arrRecentTeList(0)
            mnuRecent0.Enabled = True
        End If
        If arrRecentTeList(1) <> "" Then
            mnuRecent1.Text = "2 " & arrRecentTeList(1)
            mnuRecent1.Enabled = True
        End If
        If arrRecentTeList(2) <> "" Then
            mnuRecent2.Text = "3 " & arrRecentTeList(2)
            mnuRecent2.Enabled = True
        End If
        If arrRecentTeList(3) <> "" Then
            mnuRecent3.Text = "4 " & arrRecentTeList(3)
            mnuRecent3.Enabled = True
        End If
        If arrRecentTeList(4) <> "" Then
            mnuRecent4.Text = "5 " & arrRecentTeList(4)
            mnuRecent4.Enabled = True
        End If

        ' Same pattern for the campaign list, which uses menu items 5–9 but restarts the visible
        ' numbering at 1.
        mnuRecent5.Enabled = False
        mnuRecent6.Enabled = False
        mnuRecent7.Enabled = False
        mnuRecent8.Enabled = False
        mnuRecent9.Enabled = False

        If arrRecentCampList(0) <> "" Then
            mnuRecent5.Text = "1 " & arrRecentCampList(0)
            mnuRecent5.Enabled = True
        End If
        If arrRecentCampList(1) <> "" Then
            mnuRecent6.Text = "2 " & arrRecentCampList(1)
            mnuRecent6.Enabled = True
        End If
        If arrRecentCampList(2) <> "" Then
            mnuRecent7.Text = "3 " & arrRecentCampList(2)
            mnuRecent7.Enabled = True
        End If
        If arrRecentCampList(3) <> "" Then
            mnuRecent8.Text = "4 " & arrRecentCampList(3)
            mnuRecent8.Enabled = True
        End If
        If arrRecentCampList(4) <> "" Then
            mnuRecent9.Text = "5 " & arrRecentCampList(4)
            mnuRecent9.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Pushes the last opened file onto the front of the matching recent list. CamTeTrn 0 selects
    ''' the campaign list, 1 or more selects the TE list, and a negative value changes neither list.
    ''' In every case the menus are refreshed and WriteSetup is called.
    ''' </summary>
    Public Sub UpdateRecent()
        If CamTeTrn = 0 Then
            ' The temporary copy holds the old order so the shift below can read entries it has
            ' already overwritten in the live array.
            Dim tempRecentCampList(arrRecentCampList.Length) As String
            ' If the file is already at the head, the list is left as it is. Otherwise, with
            ' [A,B,C,D,E] and new file F, the result is [F,A,B,C,D] and the last entry falls off.
            ' A copy of F further down is not removed, so reopening C gives [C,A,B,C,D].
            If strLastCampFile <> arrRecentCampList(0) Then
                For x = 0 To arrRecentCampList.Length - 1
                    tempRecentCampList(x) = arrRecentCampList(x)
                Next
                arrRecentCampList(0) = strLastCampFile
                For x = 1 To arrRecentCampList.Length - 1
                    arrRecentCampList(x) = tempRecentCampList(x - 1)
                Next
            End If
        ElseIf CamTeTrn >= 1 Then
            ' Mirrors the campaign branch for the TE list, using strLastTeFile.
            Dim tempRecentTeList(arrRecentTeList.Length) As String
            If strLastTeFile <> arrRecentTeList(0) Then
                For x = 0 To arrRecentTeList.Length - 1
                    tempRecentTeList(x) = arrRecentTeList(x)
                Next
                arrRecentTeList(0) = strLastTeFile
                For x = 1 To arrRecentTeList.Length - 1
                    arrRecentTeList(x) = tempRecentTeList(x - 1)
                Next
            End If
        End If
        SetRecentFile()
        WriteSetup()
    End Sub

    ''' <summary>
    ''' Resets each listed table to a zero-length array before a reload, so a table that is not
    ''' reloaded is empty rather than stale. The binary path in LoadDatabase leaves several of these
    ''' tables, such as the DDP, ICD and RCD tables, empty.
    ''' </summary>
    Private Sub ClearDbAll()
        ReDim SimACDefEntries(-1)
        ReDim classTableEntries(-1)
        ReDim DirtyDataEntries(-1)
        ReDim FeatureEntryDataTable(-1)
        ReDim FeatureDataEntries(-1)
        ReDim IRSTDataTable(-1)
        ReDim ObjectDataEntries(-1)
        ReDim RadarDataTable(-1)
        ReDim PtHeaderDataEntries(-1)
        ReDim RocketDataTable(-1)
        ReDim RwrDataTable(-1)
        ReDim SimWeaponDataEntries(-1)
        ReDim SquadronStoresDataTable(-1)
        ReDim UnitDataEntries(-1)
        ReDim VehicleDataEntries(-1)
        ReDim VisualDataTable(-1)
        ReDim WeaponDataEntries(-1)
        ReDim WeaponListDataTable(-1)
    End Sub

    ''' <summary>
    ''' Loads the full object database for the current objectdir. The data format is chosen first,
    ''' then every table is loaded, then change files are overlaid and the header table is handled.
    ''' The method then decides whether a usable database is present and enables the dependent menu
    ''' and buttons.
    ''' </summary>
    Sub LoadDatabase()

        Dim dtsTod As DateTime

        Dim acdTable As New BMSUtils.AcDefTable()
        Dim ctTable As New BMSUtils.ClassTable()
        Dim ddpTable As New BMSUtils.DirtyDataTable()
        Dim fcdTable As New BMSUtils.FeatureTable()
        Dim fedTable As New BMSUtils.FeatureEntryDataTable()
        Dim icdTable As New BMSUtils.IRSTTable()
        Dim ocdTable As New BMSUtils.ObjectTable()
        Dim pdxTable As New BMSUtils.PtDataTable()
        Dim phdTable As New BMSUtils.PtHeaderDataTable()
        Dim rcdTable As New BMSUtils.RadarTable()
        Dim rktTable As New BMSUtils.RocketDataTable()
        Dim rwdTable As New BMSUtils.RwrTable()
        Dim ssdTable As New BMSUtils.SquadronStoresTable()
        Dim swdTable As New BMSUtils.SimWeaponTable()
        Dim ucdTable As New BMSUtils.UnitTable()
        Dim vcdTable As New BMSUtils.VehicleTable()
        Dim vsdTable As New BMSUtils.VisualDataTable()
        Dim wcdTable As New BMSUtils.WeaponTable()
        Dim wldTable As New BMSUtils.WeaponListData()
        Dim hdrTable As New BMSUtils.HDRTable()

        ' Every file path below is objectdir plus a bare file name, and GetChangeFiles appends a
        ' subfolder name the same way. A missing trailing backslash would therefore glue the
        ' folder and file names together.
        If Mid$(objectdir, objectdir.Length, 1) <> "\" Then objectdir = objectdir & "\"

        ClearDbAll()

        ' XML is used when the MinorPart/Build pair qualifies, when g_bUseXmlDatabase is set, or
        ' when blnReadFromXml was already True. For example, MinorPart 34 with Build 17000 fails
        ' the first test and falls through to the two flags.
        If MinorPart >= 34 And Build > 17364 Then
            blnReadFromXml = True
        ElseIf g_bUseXmlDatabase = True Then
            blnReadFromXml = True
        ElseIf blnReadFromXml Then
            blnReadFromXml = True
        Else
            blnReadFromXml = False
        End If

        LoadErrorText = ""
        dtsTod = Date.Now
        Dim blnTest As Boolean

        ' XML path: each table is loaded in turn while a wait form shows progress. The bar's
        ' maximum is 200, and the steps run 10 to 80, then 100 to 200.
        If blnReadFromXml Then

            ' blnTest is passed to each loader and checked afterwards. When it comes back False, a
            ' note is added to LoadErrorText and the flag is restored to blnReadFromXml so that
            ' the next table again starts in XML mode.
            blnTest = blnReadFromXml

            Me.Cursor = Cursors.WaitCursor

            Dim fclsWait As New fclsWait
            fclsWait.pgbWait.Maximum = 200
            fclsWait.StartPosition = FormStartPosition.Manual
            fclsWait.MainLoc = Me.Location
            fclsWait.MainWidth = Me.Width
            fclsWait.MainHeight = Me.Height
            fclsWait.Width = 700
            fclsWait.Height = 116
            fclsWait.Show()
            fclsWait.pgbWait.Value = 10
            fclsWait.Text = "Standby... Loading Falcon4_ACD.xml"
            fclsWait.lblInfo.Text = objectdir
            fclsWait.Refresh()
            SimACDefEntries = acdTable.LoadACD(DefaultObjectdir, objectdir & "FALCON4_ACD.xml", blnTest)
            If Not blnTest Then
                LoadErrorText = LoadErrorText & "ACD XML not found, reverting to binary." & vbNewLine
                blnTest = blnReadFromXml
            End If
            fclsWait.pgbWait.Value = 20
            fclsWait.Text = "Standby... Loading Falcon4_CT.xml"
            fclsWait.Refresh()
            classTableEntries = ctTable.LoadCT(DefaultObjectdir, objectdir & "FALCON4_CT.xml", blnTest)
            If Not blnTest Then
                LoadErrorText = LoadErrorText & "CT XML not found, reverting to binary." & vbNewLine
                blnTest = blnReadFromXml
            End If
            fclsWait.pgbWait.Value = 30
            fclsWait.Text = "Standby... Loading Falcon4_DDP.xml"
            fclsWait.Refresh()
            DirtyDataEntries = ddpTable.LoadDDP(DefaultObjectdir, objectdir & "FALCON4_DDP.xml", blnTest)
            If Not blnTest Then
                LoadErrorText = LoadErrorText & "DDP XML not found, reverting to binary." & vbNewLine
                blnTest = blnReadFromXml
            End If
            fclsWait.pgbWait.Value = 40
            fclsWait.Text = "Standby... Loading Falcon4_FCD.xml"
            fclsWait.Refresh()
            FeatureDataEntries = fcdTable.LoadFCD(DefaultObjectdir, objectdir & "FALCON4_FCD.xml", blnTest)
            If Not blnTest Then
                LoadErrorText = LoadErrorText & "FCD XML not found, reverting to binary." & vbNewLine
                blnTest = blnReadFromXml
            End If
            fclsWait.pgbWait.Value = 50
            fclsWait.Text = "Standby... Loading Falcon4_FED.xml"
            fclsWait.Refresh()
            ' The FED, OCD, PDX and PHD loaders also receive g_nObjectiveDataReadMode. Mode 0
            ' triggers the count fix-up after the last table.
            FeatureEntryDataTable = fedTable.LoadFED(DefaultObjectdir, objectdir & "FALCON4_FED.xml", blnTest, g_nObjectiveDataReadMode)
            If Not blnTest Then
                LoadErrorText = LoadErrorText & "FED XML not found, reverting to binary." & vbNewLine
                blnTest = blnReadFromXml
            End If
            fclsWait.pgbWait.Value = 60
            fclsWait.Text = "Standby... Loading Falcon4_ICD.xml"
            fclsWait.Refresh()
            IRSTDataTable = icdTable.LoadICD(DefaultObjectdir, objectdir & "FALCON4_ICD.xml", blnTest)
            If Not blnTest Then
                LoadErrorText = LoadErrorText & "ICD XML not found, reverting to binary." & vbNewLine
                blnTest = blnReadFromXml
            End If
            fclsWait.pgbWait.Value = 70
            fclsWait.Text = "Standby... Loading Falcon4_OCD.xml"
            fclsWait.Refresh()
            ObjectDataEntries = ocdTable.LoadOCD(DefaultObjectdir, objectdir & "FALCON4_OCD.xml", blnTest, g_nObjectiveDataReadMode)
            If Not blnTest Then
                LoadErrorText = LoadErrorText & "OCD XML not found, reverting to binary." & vbNewLine
                blnTest = blnReadFromXml
            End If
            fclsWait.pgbWait.Value = 80
            fclsWait.Text = "Standby... Loading Falcon4_PDX.xml"
            fclsWait.Refresh()
            PtDataEntriesExtended = pdxTable.LoadPDX(DefaultObjectdir, objectdir & "FALCON4_PDX.xml", blnTest, g_nObjectiveDataReadMode)
            If Not blnTest Then
                LoadErrorText = LoadErrorText & "PDX XML not found, reverting to binary." & vbNewLine
                blnTest = blnReadFromXml
            End If
            fclsWait.pgbWait.Value = 100
            fclsWait.Text = "Standby... Loading Falcon4_PHD.xml"
            fclsWait.Refresh()
            PtHeaderDataEntries = phdTable.LoadPHD(DefaultObjectdir, objectdir & "FALCON4_PHD.xml", blnTest, g_nObjectiveDataReadMode)
            If Not blnTest Then
                LoadErrorText = LoadErrorText & "PHD XML not found, reverting to binary." & vbNewLine
                blnTest = blnReadFromXml
            End If
            fclsWait.pgbWait.Value = 110
            fclsWait.Text = "Standby... Loading Falcon4_RCD.xml"
            fclsWait.Refresh()
            RadarDataTable = rcdTable.LoadRCD(DefaultObjectdir, objectdir & "FALCON4_RCD.xml", blnTest)
            If Not blnTest Then
                LoadErrorText = LoadErrorText & "RCD XML not found, reverting to binary." & vbNewLine
                blnTest = blnReadFromXml
            End If
            fclsWait.pgbWait.Value = 120
            fclsWait.Text = "Standby... Loading Falcon4_RKT.xml"
            fclsWait.Refresh()
            RocketDataTable = rktTable.LoadRKT(DefaultObjectdir, objectdir & "FALCON4_RKT.xml", blnTest)
            If Not blnTest Then
                LoadErrorText = LoadErrorText & "RKT XML not found, reverting to binary." & vbNewLine
                blnTest = blnReadFromXml
            End If
            fclsWait.pgbWait.Value = 130
            fclsWait.Text = "Standby... Loading Falcon4_RWD.xml"
            fclsWait.Refresh()
            RwrDataTable = rwdTable.LoadRWD(DefaultObjectdir, objectdir & "FALCON4_RWD.xml", blnTest)
            If Not blnTest Then
                LoadErrorText = LoadErrorText & "RWD XML not found, reverting to binary." & vbNewLine
                blnTest = blnReadFromXml
            End If
            fclsWait.pgbWait.Value = 140
            fclsWait.Text = "Standby... Loading Falcon4_SSD.xml"
            fclsWait.Refresh()
            SquadronStoresDataTable = ssdTable.LoadSSD(DefaultObjectdir, objectdir & "FALCON4_SSD.xml", blnTest)
            If Not blnTest Then
                LoadErrorText = LoadErrorText & "SSD XML not found, reverting to binary." & vbNewLine
                blnTest = blnReadFromXml
            End If
            fclsWait.pgbWait.Value = 150
            fclsWait.Text = "Standby... Loading Falcon4_SWD.xml"
            fclsWait.Refresh()
            SimWeaponDataEntries = swdTable.LoadSWD(DefaultObjectdir, objectdir & "FALCON4_SWD.xml", blnTest)
            If Not blnTest Then
                LoadErrorText = LoadErrorText & "SWD XML not found, reverting to binary." & vbNewLine
                blnTest = blnReadFromXml
            End If
            fclsWait.pgbWait.Value = 160
            fclsWait.Text = "Standby... Loading Falcon4_UCD.xml"
            fclsWait.Refresh()
            UnitDataEntries = ucdTable.LoadUCD(DefaultObjectdir, objectdir & "FALCON4_UCD.xml", blnTest)
            If Not blnTest Then
                LoadErrorText = LoadErrorText & "UCD XML not found, reverting to binary." & vbNewLine
                blnTest = blnReadFromXml
            End If
            fclsWait.pgbWait.Value = 170
            fclsWait.Text = "Standby... Loading Falcon4_VCD.xml"
            fclsWait.Refresh()
            VehicleDataEntries = vcdTable.LoadVCD(DefaultObjectdir, objectdir & "FALCON4_VCD.xml", blnTest)
            If Not blnTest Then
                LoadErrorText = LoadErrorText & "VCD XML not found, reverting to binary." & vbNewLine
                blnTest = blnReadFromXml
            End If
            fclsWait.pgbWait.Value = 180
            fclsWait.Text = "Standby... Loading Falcon4_VSD.xml"
            fclsWait.Refresh()
            VisualDataTable = vsdTable.LoadVSD(DefaultObjectdir, objectdir & "FALCON4_VSD.xml", blnTest)
            If Not blnTest Then
                LoadErrorText = LoadErrorText & "VSD XML not found, reverting to binary." & vbNewLine
                blnTest = blnReadFromXml
            End If
            fclsWait.pgbWait.Value = 190
            fclsWait.Text = "Standby... Loading Falcon4_WCD.xml"
            fclsWait.Refresh()
            WeaponDataEntries = wcdTable.LoadWCD(DefaultObjectdir, objectdir & "FALCON4_WCD.xml", blnTest)
            If Not blnTest Then
                LoadErrorText = LoadErrorText & "WCD XML not found, reverting to binary." & vbNewLine
                blnTest = blnReadFromXml
            End If
            fclsWait.pgbWait.Value = 200
            fclsWait.Text = "Standby... Loading Falcon4_WLD.xml"
            fclsWait.Refresh()
            WeaponListDataTable = wldTable.LoadWLD(DefaultObjectdir, objectdir & "FALCON4_WLD.xml", blnTest)
            If Not blnTest Then
                LoadErrorText = LoadErrorText & "WLD XML not found, reverting to binary." & vbNewLine
                blnTest = blnReadFromXml
            End If
            ' In read mode 0, the per-objective feature and point-header positions come from
            ' separate count files in the ObjectiveRelatedData folder. They are copied onto
            ' ObjectDataEntries by index, so each counts array needs at least as many entries as
            ' ObjectDataEntries.
            If g_nObjectiveDataReadMode = 0 Then
                Dim strDir As String = objectdir & "\ObjectiveRelatedData"
                Dim fedCounts() As F4Structs.ItemCountVec = fedTable.ReadXmlFedItemCount(strDir)
                If fedCounts IsNot Nothing Then
                    For i As Integer = 0 To ObjectDataEntries.Length - 1
                        ObjectDataEntries(i).FirstFeature = fedCounts(i).First
                        ObjectDataEntries(i).Features = fedCounts(i).Count
                    Next
                End If
                Dim phdCounts() As F4Structs.ItemCountVec = phdTable.ReadXmlPhdItemCount(strDir)
                If phdCounts IsNot Nothing Then
                    For i As Integer = 0 To ObjectDataEntries.Length - 1
                        ObjectDataEntries(i).PtDataIndex = phdCounts(i).First
                    Next
                End If
                ' Recomputes each point header's first as the previous header's first plus its
                ' count, with an extra 1 added only at index 1. With first0 = 0, count0 = 3 and
                ' count1 = 2, this gives first1 = 4 and first2 = 6. Entry 0 keeps its loaded
                ' value.
                If PtHeaderDataEntries IsNot Nothing Then
                    For i As Integer = 1 To PtHeaderDataEntries.Length - 1
                        Dim prev As Integer = i - 1
                        prev = Math.Max(0, prev)
                        PtHeaderDataEntries(i).first = PtHeaderDataEntries(prev).first + PtHeaderDataEntries(prev).count
                        If i = 1 Then
                            PtHeaderDataEntries(i).first += 1
                        End If
                    Next
                End If
            End If
            fclsWait.pgbWait.Value = fclsWait.pgbWait.Maximum
            fclsWait.Text = "Done"
            fclsWait.Refresh()
            ' The wait form is disposed of directly after it shows "Done", so that final text may
            ' only be visible briefly.
            fclsWait.Dispose()

            Me.Cursor = Cursors.Arrow

        Else

            ' Binary path: only eleven tables are read, from the FALCON4.* files, and no wait form
            ' is shown. blnTest is not checked afterwards here, so no load notes are produced.
            blnTest = blnReadFromXml
            SimACDefEntries = acdTable.LoadACD(DefaultObjectdir, objectdir & "FALCON4.acd", blnTest)
            classTableEntries = ctTable.LoadCT(DefaultObjectdir, objectdir & "FALCON4.ct", blnTest)
            FeatureDataEntries = fcdTable.LoadFCD(DefaultObjectdir, objectdir & "FALCON4.fcd", blnTest)
            FeatureEntryDataTable = fedTable.LoadFED(DefaultObjectdir, objectdir & "FALCON4.fed", blnTest, g_nObjectiveDataReadMode)
            ObjectDataEntries = ocdTable.LoadOCD(DefaultObjectdir, objectdir & "FALCON4.ocd", blnTest, g_nObjectiveDataReadMode)
            SquadronStoresDataTable = ssdTable.LoadSSD(DefaultObjectdir, objectdir & "FALCON4.ssd", blnTest)
            SimWeaponDataEntries = swdTable.LoadSWD(DefaultObjectdir, objectdir & "FALCON4.swd", blnTest)
            UnitDataEntries = ucdTable.LoadUCD(DefaultObjectdir, objectdir & "FALCON4.ucd", blnTest)
            VehicleDataEntries = vcdTable.LoadVCD(DefaultObjectdir, objectdir & "FALCON4.vcd", blnTest)
            WeaponDataEntries = wcdTable.LoadWCD(DefaultObjectdir, objectdir & "FALCON4.wcd", blnTest)
            WeaponListDataTable = wldTable.LoadWLD(DefaultObjectdir, objectdir & "FALCON4.wld", blnTest)

        End If

        ' Change files are applied after either load path, so a per-record override always
        ' replaces the base entry that was just loaded.
        LoadDatabaseChanges()

        Dim tsp = Date.Now - dtsTod
        Dim strHdrFile As String = threeddatadir & "KoreaObj.hdr"
        ' HDRTable is cleared first. It stays Nothing whenever no header file is found, and on the
        ' background-worker path it is not set in this method at all.
        Me.HDRTable = Nothing
        ' For qualifying versions, the bgwCreateNewHDR background worker is started with progress
        ' and cancellation enabled. If it is already busy, it is not restarted, and LoadDatabase
        ' carries on without waiting for it.
        If MinorPart >= 38 And Build >= 24465 Then
            If Not bgwCreateNewHDR.IsBusy Then
                bgwCreateNewHDR.WorkerSupportsCancellation = True
                bgwCreateNewHDR.WorkerReportsProgress = True
                bgwCreateNewHDR.RunWorkerAsync()
            End If
        Else
            If File.Exists(strHdrFile) Then
                Me.HDRTable = hdrTable.ReadHDRTable(strHdrFile)
            Else
                ' When the header is not in threeddatadir, the objects folder of the theater named
                ' "Korea" is used, or a fixed path under strFalconDir if there is no such theater.
                ' The folder found is also stored in the shared DefObjDir.
                Dim num As Integer = -1
                For i As Integer = 0 To arrTheaters.Length - 1
                    If arrTheaters(i).Name = "Korea" Then
                        num = i
                        Exit For
                    End If
                Next
                If num <> -1 Then
                    DefObjDir = arrTheaters(num).objectdir
                Else
                    DefObjDir = strFalconDir & "\data\terrdata\objects\"
                End If

                If File.Exists(DefObjDir & "KoreaObj.hdr") Then
                    Me.HDRTable = hdrTable.ReadHDRTable(DefObjDir & "KoreaObj.hdr")
                End If
            End If
        End If

        ' All XML fallback notes collected above are shown together in one dialog, headed by the
        ' objectdir they apply to.
        If LoadErrorText <> "" Then MessageBox.Show(objectdir & vbNewLine & LoadErrorText, "Warning", MessageBoxButtons.OK, MessageBoxIcon.Error)

        blnCT = False
        blnUCD = False
        blnVCD = False

        ' A table counts as present when it is not Nothing. ClearDbAll leaves empty arrays rather
        ' than Nothing, so only a loader that returns Nothing fails this test.
        If Not (classTableEntries Is Nothing) Then blnCT = True
        If Not (UnitDataEntries Is Nothing) Then blnUCD = True
        If Not (VehicleDataEntries Is Nothing) Then blnVCD = True

        ' blnFalconFound is only ever set to True here and is never cleared in this method. A
        ' previous successful load therefore still suppresses the warning below.
        If blnCT And blnUCD And blnVCD Then
            blnFalconFound = True
            blnFalconDb = True
            mnuOpenMission.Enabled = True
            Me.cntDataCard.btnWeather.Enabled = True
            Me.cntPerformance.btnLoadout.Enabled = True
            Me.Update()
        End If
        If blnFalconFound = False Then MessageBox.Show("No Falcon install found, reverted to default Falcon database")

        OpenRackData()
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Overlays single-record replacements kept in subfolders of objectdir named after each table
    ''' (SWD, WCD, UCD, VCD, SSD, WLD). A change can only replace an existing index and never adds
    ''' new entries.
    ''' </summary>
    Sub LoadDatabaseChanges()
        Dim swdFiles() As String = GetChangeFiles("SWD")
        Dim wcdFiles() As String = GetChangeFiles("WCD")
        Dim ucdFiles() As String = GetChangeFiles("UCD")
        Dim vcdFiles() As String = GetChangeFiles("VCD")
        Dim ssdFiles() As String = GetChangeFiles("SSD")
        Dim wldFiles() As String = GetChangeFiles("WLD")

        ' SSD file names are parsed differently from the others: the name without its extension,
        ' minus "SSD_", must be numeric. For example, "SSD_12.xml" replaces entry 12.
        If Not IsNothing(ssdFiles) Then
            For i As Integer = 0 To ssdFiles.Length - 1
                Dim sDir As String = Path.GetFileNameWithoutExtension(ssdFiles(i))
                sDir = sDir.Replace("SSD_", "")
                If IsNumeric(sDir) Then
                    Dim num As Integer = CInt(sDir)
                    If num >= 0 And num < SquadronStoresDataTable.Length Then
                        ' The SSD reader is given MinorPart and Build, which the other
                        ' single-record readers below do not receive.
                        Dim ssd As New BMSUtils.SquadronStoresTable With {.MinorPart = MinorPart, .Build = Build}
                        Dim dtr As BMSUtils.F4Structs.SquadronStoresDataType = ssd.ReadXmlSSD_DOM_Single(ssdFiles(i))
                        ' If the reader returns Nothing, the entry loaded earlier is kept
                        ' unchanged.
                        If Not IsNothing(dtr) Then
                            SquadronStoresDataTable(num) = dtr
                        End If
                    End If
                End If
            Next
        End If

        ' For the other tables, the index is the text before the first underscore. For example,
        ' "57_x.xml" gives IndexOf 2, then "57", which replaces entry 57. A name with no
        ' underscore (-1) or a leading underscore (0) is skipped.
        If Not IsNothing(swdFiles) Then
            For i As Integer = 0 To swdFiles.Length - 1
                Dim sNum As String = Path.GetFileName(swdFiles(i))
                Dim num As Integer = sNum.IndexOf("_")
                If num > 0 And num <= sNum.Length Then
                    sNum = Mid(sNum, 1, num)
                    If IsNumeric(sNum) Then
                        num = CInt(sNum)
                        ' An index outside the current table length is ignored. If two files map
                        ' to the same index, the one processed later from Directory.GetFiles wins.
                        If num >= 0 And num < SimWeaponDataEntries.Length Then
                            Dim swd As New BMSUtils.SimWeaponTable
                            Dim dtr As BMSUtils.F4Structs.SimWeaponDataType = swd.ReadXmlSWD_Single(swdFiles(i))
                            If Not IsNothing(dtr) Then
                                SimWeaponDataEntries(num) = dtr
                            End If
                        End If
                    End If
                End If
            Next
        End If

        ' Same name parsing and bounds rules, applied to UnitDataEntries.
        If Not IsNothing(ucdFiles) Then
            For i As Integer = 0 To ucdFiles.Length - 1
                Dim sNum As String = Path.GetFileName(ucdFiles(i))
                Dim num As Integer = sNum.IndexOf("_")
                If num > 0 And num <= sNum.Length Then
                    sNum = Mid(sNum, 1, num)
                    If IsNumeric(sNum) Then
                        num = CInt(sNum)
                        If num >= 0 And num < UnitDataEntries.Length Then
                            Dim ucd As New BMSUtils.UnitTable
                            Dim dtr As BMSUtils.F4Structs.UnitClassDataType = ucd.ReadXmlUCD_DOM_Single(ucdFiles(i))
                            If Not IsNothing(dtr) Then
                                UnitDataEntries(num) = dtr
                            End If
                        End If
                    End If
                End If
            Next
        End If

        ' Same name parsing and bounds rules, applied to VehicleDataEntries.
        If Not IsNothing(vcdFiles) Then
            For i As Integer = 0 To vcdFiles.Length - 1
                Dim sNum As String = Path.GetFileName(vcdFiles(i))
                Dim num As Integer = sNum.IndexOf("_")
                If num > 0 And num <= sNum.Length Then
                    sNum = Mid(sNum, 1, num)
                    If IsNumeric(sNum) Then
                        num = CInt(sNum)
                        If num >= 0 And num < VehicleDataEntries.Length Then
                            Dim vcd As New BMSUtils.VehicleTable
                            Dim dtr As BMSUtils.F4Structs.VehicleClassDataType = vcd.ReadXmlVCD_Single(vcdFiles(i))
                            If Not IsNothing(dtr) Then
                                VehicleDataEntries(num) = dtr
                            End If
                        End If
                    End If
                End If
            Next
        End If

        ' Same name parsing and bounds rules, applied to WeaponDataEntries.
        If Not IsNothing(wcdFiles) Then
            For i As Integer = 0 To wcdFiles.Length - 1
                Dim sNum As String = Path.GetFileName(wcdFiles(i))
                Dim num As Integer = sNum.IndexOf("_")
                If num > 0 And num <= sNum.Length Then
                    sNum = Mid(sNum, 1, num)
                    If IsNumeric(sNum) Then
                        num = CInt(sNum)
                        If num >= 0 And num < WeaponDataEntries.Length Then
                            Dim wcd As New BMSUtils.WeaponTable
                            Dim dtr As BMSUtils.F4Structs.WeaponClassDataType = wcd.ReadXmlWCD_Single(wcdFiles(i))
                            If Not IsNothing(dtr) Then
                                WeaponDataEntries(num) = dtr
                            End If
                        End If
                    End If
                End If
            Next
        End If

        ' Same name parsing and bounds rules, applied to WeaponListDataTable using the WLD
        ' folder's files.
        If Not IsNothing(wcdFiles) Then
            For i As Integer = 0 To wldFiles.Length - 1
                Dim sNum As String = Path.GetFileName(wldFiles(i))
                Dim num As Integer = sNum.IndexOf("_")
                If num > 0 And num <= sNum.Length Then
                    sNum = Mid(sNum, 1, num)
                    If IsNumeric(sNum) Then
                        num = CInt(sNum)
                        If num >= 0 And num < WeaponListDataTable.Length Then
                            Dim wld As New BMSUtils.WeaponListData
                            Dim dtr As BMSUtils.F4Structs.WeaponListDataType = wld.ReadXmlWLD_Single(wldFiles(i))
                            If Not IsNothing(dtr) Then
                                WeaponListDataTable(num) = dtr
                            End If
                        End If
                    End If
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Returns every file directly inside objectdir plus SubDir, whatever its extension, with no
    ''' subfolders. A missing folder gives an empty array rather than Nothing, so the caller's loops
    ''' simply run zero times.
    ''' </summary>
    Private Function GetChangeFiles(ByVal SubDir As String) As String()
        Dim sFiles(-1) As String
        Dim sDir As String = objectdir & SubDir
        If Directory.Exists(sDir) Then
            sFiles = Directory.GetFiles(sDir)
        End If
        Return sFiles
    End Function

End Class
