' Builds and shows a large raster chart of one airbase objective: a parking chart for one runway
' with a numbered spot table, or, when GroundChart is set, a ground chart of the whole field.
' CreateParkingList turns the objective's point-data headers into the Rwys array, and
' GetParkingCenter or GetCenterOffset fixes a bounding box in feet. CreateParkingChart then paints
' map layers in a fixed order through GetChartPx and adds the list, frequency and variation boxes.
' SetRunway names the output file and refreshes labels and grid, and SetPanel hands the picture to
' the viewer. All table and position properties must be set before the form loads.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.IO
Imports BMSUtils

Public Class fclsParking
    ''' <summary>
    ''' L, P and objC are created with the form. SetData copies the map origin and campaign size
    ''' into objC, and every FeetToCoordsBoth call in the list builders relies on that having run
    ''' first.
    ''' </summary>
    Private L As New CampLib
    Private P As New clsPhyconst
    Private objC As New clsCoordinates
    ''' <summary>
    ''' Selects between the whole-field ground chart and the per-runway parking chart. Drawing, page
    ''' layout, file naming and control layout all branch on it.
    ''' </summary>
    Private m_GroundChart As Boolean
    Private m_FALCON_ORIGIN_LAT As Double
    Private m_FALCON_ORIGIN_LONG As Double
    Private m_CampW As Double
    Private m_CampH As Double

    ''' <summary>
    ''' Shared tables supplied through the properties below. An objective's entityType minus 100
    ''' indexes m_classTableEntries, whose dataType indexes m_ObjectDataEntries. Those entries point
    ''' into the feature table and the point-header table.
    ''' </summary>
    Private m_classTableEntries As F4Structs.Falcon4EntityClassType()
    Private m_ObjectDataEntries As F4Structs.ObjClassDataType()
    Private m_FeatureDataEntries As F4Structs.FeatureClassDataType()
    Private m_FeatureEntryDataTable As F4Structs.FeatureEntry()
    Private m_PtDataEntries() As F4Structs.PtDataType
    ''' <summary>
    ''' The point table read when building Rwys and RwysTemp; each header's first/count range
    ''' indexes into it.
    ''' </summary>
    Private m_PtDataEntriesExtended() As F4Structs.PtDataTypeExtended
    Private m_PtHeaderDataEntries() As F4Structs.PtHeaderDataType
    ''' <summary>
    ''' Starts as an empty array, so Length-based loops are valid before the caller assigns the real
    ''' table.
    ''' </summary>
    Private m_ObjectiveTable() As Objective = New Objective() {}

    ''' <summary>
    ''' Station records matched to an objective by CampId in AddFreqChart and AddIcons; when several
    ''' match, the last one wins.
    ''' </summary>
    Private m_StationIls() As fclsMain.StationsIls
    Private m_ObjNr As Integer
    Private m_ObjName As String
    Private m_Obj As Integer
    Private m_ObjX As Double
    Private m_ObjY As Double
    Private hed As Double
    Private m_fName As String
    ''' <summary>
    ''' Bounding box of the charted area in world feet, written by GetParkingCenter or
    ''' GetCenterOffset. CreateParkingChart reads it to choose the orientation and feet-per-pixel.
    ''' Top holds the larger Y and Bottom the smaller.
    ''' </summary>
    Private m_Left As Single
    Private m_Right As Single
    Private m_Top As Single
    Private m_Bottom As Single
    ''' <summary>
    ''' Index into Rwys of the runway the parking chart shows. A value at or past Rwys.Length makes
    ''' SetRunway and GetParkingCenter return early.
    ''' </summary>
    Private m_SelRwy As Integer
    ''' <summary>
    ''' True only during Load, so SetRunway cannot build a chart before CreateParkingList has filled
    ''' Rwys.
    ''' </summary>
    Private blnLoading As Boolean
    ''' <summary>
    ''' Both are set by SetRunway. fileName is the suggested save path; oName is the title
    ''' AddListChart prints.
    ''' </summary>
    Private fileName As String
    Private oName As String
    Private SetMapSize As Point
    ''' <summary>
    ''' Feet per pixel used by CreateHitbox. AddFeatures and AddCoverRunways set it just before
    ''' their CreateHitbox calls.
    ''' </summary>
    Private ScaleFact As Double
    ''' <summary>
    ''' Set by CreateParkingChart from the bounding box and read by SetPanel to size the viewer.
    ''' </summary>
    Private HorizontalPic As Boolean
    ''' <summary>
    ''' Rwys is rebuilt by CreateParkingList for the charted objective. RwysTemp is rebuilt for each
    ''' neighbour by CreateParkingListTemp and is only valid until the next neighbour is processed.
    ''' </summary>
    Private Rwys() As F4Structs.Runway = New F4Structs.Runway() {}
    Private RwysTemp() As F4Structs.Runway = New F4Structs.Runway() {}
    ''' <summary>
    ''' When True, SetRunway skips refilling the spot grid.
    ''' </summary>
    Private SavingAll As Boolean

    ''' <summary>
    ''' Read in Load and by SetChartType, so it must be set before the form is shown.
    ''' </summary>
    Public Property GroundChart As Boolean
        Get
            Return m_GroundChart
        End Get
        Set(value As Boolean)
            m_GroundChart = value
        End Set
    End Property

    ''' <summary>
    ''' Map origin and campaign size are only stored here; SetData copies them into the coordinate
    ''' converter.
    ''' </summary>
    Public Property FALCON_ORIGIN_LAT As Double
        Get
            Return m_FALCON_ORIGIN_LAT
        End Get
        Set(value As Double)
            m_FALCON_ORIGIN_LAT = value
        End Set
    End Property

    Public Property FALCON_ORIGIN_LONG As Double
        Get
            Return m_FALCON_ORIGIN_LONG
        End Get
        Set(value As Double)
            m_FALCON_ORIGIN_LONG = value
        End Set
    End Property

    Public Property CampW As Double
        Get
            Return m_CampW
        End Get
        Set(value As Double)
            m_CampW = value
        End Set
    End Property

    Public Property CampH As Double
        Get
            Return m_CampH
        End Get
        Set(value As Double)
            m_CampH = value
        End Set
    End Property

    ''' <summary>
    ''' Caller-owned arrays are held by reference. This form only reads them and never resizes them.
    ''' </summary>
    Public Property classTableEntries As F4Structs.Falcon4EntityClassType()
        Get
            Return m_classTableEntries
        End Get
        Set(value As F4Structs.Falcon4EntityClassType())
            m_classTableEntries = value
        End Set
    End Property

    Public Property ObjectDataEntries As F4Structs.ObjClassDataType()
        Get
            Return m_ObjectDataEntries
        End Get
        Set(value As F4Structs.ObjClassDataType())
            m_ObjectDataEntries = value
        End Set
    End Property

    Public Property FeatureDataEntries As F4Structs.FeatureClassDataType()
        Get
            Return m_FeatureDataEntries
        End Get
        Set(value As F4Structs.FeatureClassDataType())
            m_FeatureDataEntries = value
        End Set
    End Property

    Public Property FeatureEntryDataTable As F4Structs.FeatureEntry()
        Get
            Return m_FeatureEntryDataTable
        End Get
        Set(value As F4Structs.FeatureEntry())
            m_FeatureEntryDataTable = value
        End Set
    End Property

    Public Property PtDataEntries As F4Structs.PtDataType()
        Get
            Return m_PtDataEntries
        End Get
        Set(value As F4Structs.PtDataType())
            m_PtDataEntries = value
        End Set
    End Property
    Public Property PtDataEntriesExtendeds As F4Structs.PtDataTypeExtended()
        Get
            Return m_PtDataEntriesExtended
        End Get
        Set(value As F4Structs.PtDataTypeExtended())
            m_PtDataEntriesExtended = value
        End Set
    End Property

    Public Property PtHeaderDataEntries As F4Structs.PtHeaderDataType()
        Get
            Return m_PtHeaderDataEntries
        End Get
        Set(value As F4Structs.PtHeaderDataType())
            m_PtHeaderDataEntries = value
        End Set
    End Property

    Public Property ObjectiveTable As Objective()
        Get
            Return m_ObjectiveTable
        End Get
        Set(value As Objective())
            m_ObjectiveTable = value
        End Set
    End Property

    ''' <summary>
    ''' Station records used for the frequency box and the TACAN channel label.
    ''' </summary>
    Public Property StatlionsIls As fclsMain.StationsIls()
        Get
            Return m_StationIls
        End Get
        Set(value As fclsMain.StationsIls())
            m_StationIls = value
        End Set
    End Property


    ''' <summary>
    ''' The caller sets this runway index. The runway spinner handlers only redraw and do not change
    ''' it.
    ''' </summary>
    Public Property SelRwy As Integer
        Get
            Return m_SelRwy
        End Get
        Set(value As Integer)
            m_SelRwy = value
        End Set
    End Property

    ''' <summary>
    ''' Index into ObjectiveTable of the charted objective. Position, station and runway lookups all
    ''' start from this entry.
    ''' </summary>
    Public Property ObjNr As Integer
        Get
            Return m_ObjNr
        End Get
        Set(value As Integer)
            m_ObjNr = value
        End Set
    End Property

    ''' <summary>
    ''' Used in the window title and, after fclsMain.RemoveBase, in the output file name and chart
    ''' title.
    ''' </summary>
    Public Property ObjName As String
        Get
            Return m_ObjName
        End Get
        Set(value As String)
            m_ObjName = value
        End Set
    End Property
    ''' <summary>
    ''' Base path that SetRunway combines with the objective name to form the suggested PNG path.
    ''' </summary>
    Public Property fName As String
        Get
            Return m_fName
        End Get
        Set(value As String)
            m_fName = value
        End Set
    End Property


    ''' <summary>
    ''' Load order matters. The chart type and option boxes are set first, SetData primes the
    ''' coordinate converter, and CreateParkingList fills Rwys. Only after blnLoading is cleared do
    ''' SetRunway and SetPanel draw. Finally the form is sized to end 35 px right of and 50 px below
    ''' the close button.
    ''' </summary>
    Private Sub fclsParking_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim x As Integer
        Dim y As Integer


        blnLoading = True
        ' Ground charts start at scaling 10, which CreateParkingChart turns into a 1000 px margin
        ' on each axis. Parking charts start with no margin.
        If GroundChart = True Then
            numScalling.Value = 10
            Me.Text = ObjName & " Ground Chart"
        Else
            numScalling.Value = 0
            Me.Text = ObjName & " Parking Chart"
        End If
        SetChartType()
        chbColorSpots.Checked = False
        SetData()
        CreateParkingList()

        blnLoading = False
        SetRunway()
        SetPanel()
        ' On a ground chart the close button is moved so its right edge lines up with the viewer's
        ' right edge.
        If GroundChart = True Then
            x = cntParking.Location.X + cntParking.Width - btnClose.Width
            y = btnClose.Location.Y
            btnClose.Location = New Point(x, y)
        End If
        Width = btnClose.Location.X + btnClose.Width + 35
        Height = btnClose.Location.Y + btnClose.Height + 50
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        SaveChart()
    End Sub

    ''' <summary>
    ''' Changing the runway or the scaling only rebuilds the picture; the Rwys list stays as it is.
    ''' </summary>
    Private Sub numRwy_Click(sender As Object, e As EventArgs) Handles numRwy.Click
        SetRunway()
        SetPanel()
    End Sub

    Private Sub numScalling_Click(sender As Object, e As EventArgs) Handles numScalling.Click
        SetRunway()
        SetPanel()
    End Sub

    ''' <summary>
    ''' Each drawing option rebuilds Rwys, then renames and redraws. CreateParkingList reads no
    ''' check box, so the rebuilt list is the same each time; only the drawing changes.
    ''' </summary>
    Private Sub chbParkingSpots_Click(sender As Object, e As EventArgs) Handles chbParkingSpots.Click
        CreateParkingList()
        SetRunway()
        SetPanel()
    End Sub

    Private Sub chbHeliSpots_Click(sender As Object, e As EventArgs) Handles chbHeliSpots.Click
        CreateParkingList()
        SetRunway()
        SetPanel()
    End Sub

    Private Sub chbColorSpots_Click(sender As Object, e As EventArgs) Handles chbColorSpots.Click
        CreateParkingList()
        SetRunway()
        SetPanel()
    End Sub

    Private Sub chbTaxiLetter_Click(sender As Object, e As EventArgs) Handles chbTaxiLetter.Click
        CreateParkingList()
        SetRunway()
        SetPanel()
    End Sub

    Private Sub chbAllTaxiways_Click(sender As Object, e As EventArgs) Handles chbAllTaxiways.Click
        CreateParkingList()
        SetRunway()
        SetPanel()
    End Sub

    Private Sub chbDrawFeatures_Click(sender As Object, e As EventArgs) Handles chbDrawFeatures.Click
        CreateParkingList()
        SetRunway()
        SetPanel()
    End Sub

    Private Sub chbAtcBox_Click(sender As Object, e As EventArgs) Handles chbAtcBox.Click
        CreateParkingList()
        SetRunway()
        SetPanel()
    End Sub

    Private Sub chbFullRwyInView_Click(sender As Object, e As EventArgs) Handles chbFullRwyInView.Click
        CreateParkingList()
        SetRunway()
        SetPanel()
    End Sub

    ''' <summary>
    ''' Round up and round down exclude each other. Ticking one clears the other before the runway
    ''' name is computed again.
    ''' </summary>
    Private Sub chbRoundUp_Click(sender As Object, e As EventArgs) Handles chbRoundUp.Click
        If chbRoundUp.Checked = True Then
            chbRoundDown.Checked = False
        End If
        SetRunway()
        SetPanel()
    End Sub

    Private Sub chbRoundDown_Click(sender As Object, e As EventArgs) Handles chbRoundDown.Click
        If chbRoundDown.Checked = True Then
            chbRoundUp.Checked = False
        End If
        SetRunway()
        SetPanel()
    End Sub

    ''' <summary>
    ''' Lists the selected runway's spots, followed by the heli spots that CreateParkingList copied
    ''' onto that runway. Rows are keyed by spot index, or by H plus the heli index.
    ''' </summary>
    Private Sub FillDataGrid()
        Dim tName As String
        Dim tgrp As String
        dgvParking.Rows.Clear()


        With Rwys(m_SelRwy)
            For j = 0 To .Spots.Length - 1
                ' Type 11 is listed as Small and type 12 as Large, matching the circle and square
                ' AddParkingChart draws. Group -1 is listed as QRA and is drawn red by
                ' GetFillColor.
                If .Spots(j).Type = 11 Then
                    tName = "Small"
                ElseIf .Spots(j).Type = 12 Then
                    tName = "Large"
                Else
                    tName = "Unknown"
                End If
                If .Spots(j).Group = -1 Then
                    tgrp = "QRA"
                Else
                    tgrp = .Spots(j).Group
                End If

                dgvParking.Rows.Add(j, tName, tgrp, .Spots(j).North, .Spots(j).East, .Spots(j).FeetX, .Spots(j).FeetY)
            Next

        End With
        ' Any exception while adding heli rows is swallowed, so the spot rows already added stay
        ' in the grid.
        Try

            'add Helipoints
            For j = 0 To Rwys(m_SelRwy).HeliPt.Length - 1
                tName = "Heli"

                dgvParking.Rows.Add("H" & j, tName, "", Rwys(m_SelRwy).HeliPt(j).North, Rwys(m_SelRwy).HeliPt(j).East, Rwys(m_SelRwy).HeliPt(j).FeetX, Rwys(m_SelRwy).HeliPt(j).FeetY)
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Builds the finished chart page. The map is painted into NewBit in image-centred feet. For a
    ''' ground chart it is then copied whole; for a parking chart it is scaled into the right part
    ''' of a white page beside the spot table. Later layers overwrite earlier ones.
    ''' </summary>
    Public Function CreateParkingChart() As Bitmap
        Dim nHeight As Integer
        Dim nWidth As Integer
        Dim i As Integer
        Dim rwyChart As Integer
        Dim dFeetPerPx As Single

        Dim CenterOffsetFeet As PointF
        Dim CorrectionOffset As PointF

        ' Both helpers set m_Left..m_Bottom and return the objective's offset from the box centre.
        ' Adding an object-relative point offset to this value gives the point relative to the
        ' image centre, which is what GetChartPx expects.
        If m_GroundChart = True Then
            CenterOffsetFeet = GetCenterOffset(CorrectionOffset)
        Else
            CenterOffsetFeet = GetParkingCenter(CorrectionOffset)
        End If

        Dim hDimFeet As Double
        Dim pDimFeet As Double
        hDimFeet = m_Right - m_Left
        pDimFeet = m_Top - m_Bottom

        ' A box at least as wide as it is tall gives a landscape 5324 × 4096 page; otherwise the
        ' page is portrait, 4096 × 5324.
        If pDimFeet > hDimFeet Then
            HorizontalPic = False
        Else
            HorizontalPic = True
        End If
        If HorizontalPic = True Then
            nWidth = 5324
            nHeight = 4096
        Else
            nHeight = 5324
            nWidth = 4096
        End If

        SetMapSize.X = nWidth
        SetMapSize.Y = nHeight

        ' numScalling counts hundreds of pixels reserved on each axis: 10 reserves 1000 px of
        ' width and 1000 px of height.
        Dim SpaceForChart As Integer
        SpaceForChart = Convert.ToInt32(numScalling.Value * 100)

        Dim pRatio As Single
        pRatio = pDimFeet / CSng(nHeight - SpaceForChart)

        Dim hRatio As Single
        hRatio = hDimFeet / CSng(nWidth - SpaceForChart)

        ' The larger ratio keeps the whole box inside both reduced dimensions. Example: an 8000 ×
        ' 4000 ft box on the landscape page with scaling 10 gives hRatio 8000/4324 ≈ 1.85 and
        ' pRatio 4000/3096 ≈ 1.29, so 1.85 ft/px is used.
        dFeetPerPx = Math.Max(pRatio, hRatio)

        ' Clearing to white makes every undrawn area white in the saved PNG. The charts are 32bpp
        ' ARGB: libgdiplus (Mono) crashes when the kneeboard turns a drawn 32bpp RGB bitmap.
        Dim NewBit As New Bitmap(nWidth, nHeight, PixelFormat.Format32bppArgb)
        Dim gr As Graphics
        gr = Graphics.FromImage(NewBit)
        gr.Clear(Color.White)
        gr.Dispose()

        'Hier sollte alles gemalt werden

        AddOtherObj(NewBit, CenterOffsetFeet, dFeetPerPx, nWidth, nHeight)

        ' Layer order is: neighbouring objectives, this objective's features, taxiways, helipads,
        ' parking spots, taxiway letters, cover features, runway outlines and labels, navaid
        ' icons, then arrestor gear. Runways and icons therefore end up on top.
        If chbDrawFeatures.Checked = True Then
            AddFeatures(NewBit, Me.m_Obj, CenterOffsetFeet, dFeetPerPx, nWidth, nHeight)
        End If
        ' With all taxiways on, every runway's taxi network is drawn; otherwise only the selected
        ' runway's. rwyChart is set only in the Else branch, and that branch is the only route to
        ' the single-runway AddTaxiLetter call below.
        If chbAllTaxiways.Checked = True Then
            For i = 0 To Rwys.Length - 1
                AddTaxiChart(NewBit, i, CenterOffsetFeet, dFeetPerPx)
            Next
        Else
            rwyChart = SelRwy
            AddTaxiChart(NewBit, rwyChart, CenterOffsetFeet, dFeetPerPx)
        End If
        If chbHeliSpots.Checked = True Then
            AddHeliChart(NewBit, CenterOffsetFeet, dFeetPerPx)
        End If
        ' Ground charts draw every runway's spots, as lead-in lines only. Parking charts draw only
        ' the selected runway's numbered spots.
        If chbParkingSpots.Checked = True Then
            If m_GroundChart = True Then
                For i = 0 To Rwys.Length - 1
                    AddParkingChart(NewBit, i, CenterOffsetFeet, dFeetPerPx)
                Next
            Else
                AddParkingChart(NewBit, SelRwy, CenterOffsetFeet, dFeetPerPx)
            End If
        End If
        If chbTaxiLetter.Checked = True And chbAllTaxiways.Checked = True Then
            For i = 0 To Rwys.Length - 1
                AddTaxiLetter(NewBit, i, CenterOffsetFeet, dFeetPerPx)
            Next
        Else
            If chbTaxiLetter.Checked = True Then
                AddTaxiLetter(NewBit, rwyChart, CenterOffsetFeet, dFeetPerPx)
            End If
        End If
        ' AddCoverRunways comes after the taxi and parking layers, so its black shapes hide lines
        ' beneath them. The runway outlines, labels and icons are then drawn over those shapes.
        AddCoverRunways(NewBit, CenterOffsetFeet, dFeetPerPx, nWidth, nHeight)
        AddRunwayChart(NewBit, CenterOffsetFeet, dFeetPerPx)
        AddIcons(NewBit, Me.m_Obj, Me.m_ObjNr, CenterOffsetFeet, dFeetPerPx, nWidth, nHeight)
        AddArrestor(NewBit, CenterOffsetFeet, dFeetPerPx)

        Dim FullChart As New Bitmap(nWidth, nHeight, PixelFormat.Format32bppArgb)

        ' Ground chart: the map becomes the full page and the boxes are laid over it.
        If m_GroundChart = True Then
            FullChart.Dispose()
            FullChart = CType(NewBit.Clone(), Bitmap)
            AddListChart(FullChart)
            If chbAtcBox.Checked = True Then
                AddFreqChart(FullChart)
            End If
            AddMagVarChart(FullChart)
        Else
            ' Parking chart: the map is scaled to fit a 4308 px (landscape) or 3080 px (portrait)
            ' wide area to the right of the 962 px table column. It is centred vertically, plus 52
            ' px. Landscape example: tc = 4096/5324 × 4308 ≈ 3314 and yOff = (4096 − 3314)/2 + 52
            ' = 443.
            Dim chartWid As Integer = 962
            Dim availWidth As Integer = FullChart.Width - chartWid - 54
            Dim tc As Integer = (NewBit.Height / NewBit.Width) * availWidth
            Dim yOff As Integer = (FullChart.Height - tc) / 2 + 52
            Dim mapGrp As Graphics
            mapGrp = Graphics.FromImage(FullChart)
            mapGrp.Clear(Color.White)
            mapGrp.DrawImage(NewBit, chartWid, yOff, availWidth, tc)
            mapGrp.Dispose()

            AddListChart(FullChart)
            If chbAtcBox.Checked = True Then
                AddFreqChart(FullChart)
            End If
            AddMagVarChart(FullChart)
        End If
        ' NewBit is not needed once it has been copied or scaled into FullChart. The wait cursor
        ' set in SetRunway is restored here.
        NewBit.Dispose()
        Me.Cursor = Cursors.Arrow

        Return FullChart
    End Function


    ''' <summary>
    ''' Draws every other objective whose class has classInfo_(2) of 1, 2 or 16 and whose object
    ''' data type differs from m_Obj. The objective must also lie within treshold × L.FEET_PER_KM of
    ''' the charted objective on both axes. It is drawn in the same image-centred frame.
    ''' </summary>
    Private Sub AddOtherObj(ByRef Newbit As Bitmap, CenterOffsetFeet As PointF, FeetPerPix As Single, pSizeW As Single, pSizeH As Single)
        Dim i As Integer
        Dim j As Integer
        Dim d1 As Integer
        Dim d2 As Integer
        Dim d3 As Integer
        Dim treshold As Integer = 5
        Dim TerrainDrawOffsetFeet As PointF
        Dim lX As Single
        Dim lY As Single

        For i = 0 To m_ObjectiveTable.Length - 1
            ' entityType minus 100 is the class-table index. Index 0 and anything past the table
            ' are skipped.
            d1 = m_ObjectiveTable(i).entityType - 100
            If d1 > 0 And d1 < m_classTableEntries.Length Then
                d2 = m_classTableEntries(d1).vuClassData.classInfo_(2)
                d3 = m_classTableEntries(d1).dataType

                If (d2 = 1 Or d2 = 2) Or d2 = 16 Then
                    ' Skipping d3 = m_Obj also skips the charted objective itself, whose layers
                    ' the caller draws separately.
                    If d3 <> m_Obj Then
                        ' When MinorPart ≥ 35, Build ≥ 20434 and intFileVer ≥ 103, positions come
                        ' from simPostion. Otherwise they come from grid x/y plus a half, scaled
                        ' by P.KM_TO_FT. The difference from the charted objective is the
                        ' neighbour's offset. The same choice recurs wherever an objective
                        ' position is read.
                        If fclsMain.MinorPart >= 35 And fclsMain.Build >= 20434 And fclsMain.intFileVer >= 103 Then
                            lX = ObjectiveTable(i).simPostion.x - ObjectiveTable(m_ObjNr).simPostion.x
                            lY = ObjectiveTable(i).simPostion.y - ObjectiveTable(m_ObjNr).simPostion.y
                        Else
                            lX = (m_ObjectiveTable(i).x + 0.5) * P.KM_TO_FT - (m_ObjectiveTable(m_ObjNr).x + 0.5) * P.KM_TO_FT
                            lY = (m_ObjectiveTable(i).y + 0.5) * P.KM_TO_FT - (m_ObjectiveTable(m_ObjNr).y + 0.5) * P.KM_TO_FT
                        End If


                        If Math.Abs(lX) < (treshold * L.FEET_PER_KM) And Math.Abs(lY) < (treshold * L.FEET_PER_KM) Then

                            ' Adding the neighbour's offset to CenterOffsetFeet puts its
                            ' object-relative points in the same frame as the main objective's.
                            TerrainDrawOffsetFeet.X = CenterOffsetFeet.X + lX
                            TerrainDrawOffsetFeet.Y = CenterOffsetFeet.Y + lY

                            ' Classes 1 and 2 get taxiways, features and, when all taxiways are
                            ' on, letters. Class 16 gets icons only.
                            If d2 = 1 Or d2 = 2 Then
                                ' CreateParkingListTemp replaces RwysTemp on every call, so this
                                ' neighbour's taxi layers must be drawn before the loop moves on.
                                CreateParkingListTemp(i)
                                For j = 0 To RwysTemp.Length - 1
                                    AddTaxiTempChart(Newbit, j, TerrainDrawOffsetFeet, FeetPerPix)
                                Next
                                If chbAllTaxiways.Checked = True Then
                                    For j = 0 To RwysTemp.Length - 1
                                        AddTaxiLetterTemp(Newbit, j, TerrainDrawOffsetFeet, FeetPerPix)
                                    Next
                                End If
                                AddFeatures(Newbit, d3, TerrainDrawOffsetFeet, FeetPerPix, pSizeW, pSizeH)
                            End If
                            AddIcons(Newbit, d3, i, TerrainDrawOffsetFeet, FeetPerPix, pSizeW, pSizeH)

                        End If

                    End If

                End If
            End If
        Next

    End Sub
    ''' <summary>
    ''' Draws each runway as an outlined, black-filled shape from its four RwyPt corners, so every
    ''' runway needs four corner entries. It prints length × width in metres for the strip of
    ''' runways 0/1 and, when present, 2/3. It also places a heading circle off one short edge of
    ''' each runway. Runways 0 and 1 share the rwy1/rwyFt1 arrays and 2 and 3 share rwy/rwyFt, so
    ''' the second of each pair overwrites the first's corners.
    ''' </summary>
    Private Sub AddRunwayChart(ByRef NewBit As Bitmap, ShiftFromCenter As PointF, FeetPerPix As Single)
        Dim gr As Graphics
        gr = Graphics.FromImage(NewBit)

        Dim pf As PointF
        Dim pp, pp1, ptext, pHdg As Point
        Dim rwyPen As New Pen(Color.Black, 4)
        Dim pRwyPen As New Pen(Color.Red, 4)
        Dim rwy(3), rwy1(3) As Point
        Dim rwyFt(3), rwyFt1(3) As Point
        Dim hed1 As Single
        Dim hed2 As Single
        Dim fam As System.Drawing.FontFamily
        fam = FontFamily.GenericSansSerif
        ' Text sizes are 72 ft and 46 ft expressed in pixels and are not clamped. At 1.85 ft/px
        ' they round to 39 and 25.
        Dim rpmMid As Integer = 72 / FeetPerPix

        Dim rpmTen As Integer = 72 / FeetPerPix

        Dim rpmWind As Integer = 46 / FeetPerPix

        Dim drawfont As New Font(fam, rpmTen, FontStyle.Bold)
        Dim drawfontRpm As New Font(fam, rpmMid, FontStyle.Regular)
        Dim drawfontRpmWind As New Font(fam, rpmWind, FontStyle.Regular)

        Dim drawwhiteColor As Color
        drawwhiteColor = Color.White

        Dim drawFormatco As New StringFormat
        drawFormatco.Alignment = StringAlignment.Center
        drawFormatco.LineAlignment = StringAlignment.Center

        Dim icHdgLen As Integer
        Dim centerLine As Integer
        Dim CalculatedLine As Integer
        Dim RwyNr As String
        Dim Mhdg As String
        Dim PosCorr As Point

        ' Edges 0-1 and 2-3 give the width and edges 0-3 and 1-2 the length, as measured below.
        ' Feet positions go into the rwyFt arrays for measuring; pixel positions go into the rwy
        ' arrays for filling.
        For i = 0 To Rwys.Length - 1
            pf.X = ShiftFromCenter.X + Rwys(i).RwyPt(0).xOffset
            pf.Y = ShiftFromCenter.Y + Rwys(i).RwyPt(0).yOffset

            pp = GetChartPx(pf, FeetPerPix, NewBit.Width, NewBit.Height)
            If i = 0 Or i = 1 Then
                ' Storing feet in Point rounds them to whole feet, which is precise enough for a
                ' label in whole metres.
                rwyFt1(0).X = pf.X
                rwyFt1(0).Y = pf.Y
            Else
                rwyFt(0).X = pf.X
                rwyFt(0).Y = pf.Y
            End If
            pf.X = ShiftFromCenter.X + Rwys(i).RwyPt(1).xOffset
            pf.Y = ShiftFromCenter.Y + Rwys(i).RwyPt(1).yOffset

            pp1 = GetChartPx(pf, FeetPerPix, NewBit.Width, NewBit.Height)
            If i = 0 Or i = 1 Then
                rwyFt1(1).X = pf.X
                rwyFt1(1).Y = pf.Y
            Else
                rwyFt(1).X = pf.X
                rwyFt(1).Y = pf.Y
            End If
            If i = 0 Or i = 1 Then
                rwy1(0).X = pp.X
                rwy1(0).Y = pp.Y

                rwy1(1).X = pp1.X
                rwy1(1).Y = pp1.Y
            Else

                rwy(0).X = pp.X
                rwy(0).Y = pp.Y

                rwy(1).X = pp1.X
                rwy(1).Y = pp1.Y
            End If
            gr.DrawLine(rwyPen, pp.X, pp.Y, pp1.X, pp1.Y)

            pf.X = ShiftFromCenter.X + Rwys(i).RwyPt(2).xOffset
            pf.Y = ShiftFromCenter.Y + Rwys(i).RwyPt(2).yOffset

            pp = GetChartPx(pf, FeetPerPix, NewBit.Width, NewBit.Height)
            If i = 0 Or i = 1 Then
                rwyFt1(2).X = pf.X
                rwyFt1(2).Y = pf.Y
            Else
                rwyFt(2).X = pf.X
                rwyFt(2).Y = pf.Y
            End If

            pf.X = ShiftFromCenter.X + Rwys(i).RwyPt(3).xOffset
            pf.Y = ShiftFromCenter.Y + Rwys(i).RwyPt(3).yOffset

            pp1 = GetChartPx(pf, FeetPerPix, NewBit.Width, NewBit.Height)
            If i = 0 Or i = 1 Then
                rwyFt1(3).X = pf.X
                rwyFt1(3).Y = pf.Y
            Else
                rwyFt(3).X = pf.X
                rwyFt(3).Y = pf.Y
            End If
            If i = 0 Or i = 1 Then
                rwy1(2).X = pp.X
                rwy1(2).Y = pp.Y
                rwy1(3).X = pp1.X
                rwy1(3).Y = pp1.Y
            Else
                rwy(2).X = pp.X
                rwy(2).Y = pp.Y

                rwy(3).X = pp1.X
                rwy(3).Y = pp1.Y
            End If
            gr.DrawLine(rwyPen, pp.X, pp.Y, pp1.X, pp1.Y)


            pf.X = ShiftFromCenter.X + Rwys(i).RwyPt(0).xOffset
            pf.Y = ShiftFromCenter.Y + Rwys(i).RwyPt(0).yOffset
            pp = GetChartPx(pf, FeetPerPix, NewBit.Width, NewBit.Height)

            pf.X = ShiftFromCenter.X + Rwys(i).RwyPt(3).xOffset
            pf.Y = ShiftFromCenter.Y + Rwys(i).RwyPt(3).yOffset
            pp1 = GetChartPx(pf, FeetPerPix, NewBit.Width, NewBit.Height)

            gr.DrawLine(rwyPen, pp.X, pp.Y, pp1.X, pp1.Y)

            pf.X = ShiftFromCenter.X + Rwys(i).RwyPt(1).xOffset
            pf.Y = ShiftFromCenter.Y + Rwys(i).RwyPt(1).yOffset
            pp = GetChartPx(pf, FeetPerPix, NewBit.Width, NewBit.Height)

            pf.X = ShiftFromCenter.X + Rwys(i).RwyPt(2).xOffset
            pf.Y = ShiftFromCenter.Y + Rwys(i).RwyPt(2).yOffset
            pp1 = GetChartPx(pf, FeetPerPix, NewBit.Width, NewBit.Height)

            gr.DrawLine(rwyPen, pp.X, pp.Y, pp1.X, pp1.Y)


            ' Each runway is filled from its pair's array, which at this point holds that runway's
            ' own freshly stored corners.
            If i = 0 Or i = 1 Then
                gr.FillPolygon(Brushes.Black, rwy1)
            Else
                gr.FillPolygon(Brushes.Black, rwy)
            End If
        Next

        Dim LTu As Point

        ' The label centre is the mean of the four corner pixels. Length runs from corner 0 to 3
        ' and width from corner 0 to 1, both in feet divided by L.FEET_PER_METER and rounded into
        ' Integer for the text.
        LTu.X = ((rwy1(0).X) + rwy1(1).X + rwy1(2).X + rwy1(3).X) / 4
        LTu.Y = ((rwy1(0).Y) + rwy1(1).Y + rwy1(2).Y + rwy1(3).Y) / 4
        Dim CordLenM1t1 As Integer = 0
        Dim CordWidM1t1 As Integer
        CordLenM1t1 = L.GetDistFeet(rwyFt1(0).X, rwyFt1(0).Y, rwyFt1(3).X, rwyFt1(3).Y) / L.FEET_PER_METER

        CordWidM1t1 = L.GetDistFeet(rwyFt1(0).X, rwyFt1(0).Y, rwyFt1(1).X, rwyFt1(1).Y) / L.FEET_PER_METER
        ' Headings over 180 are folded back, and RotateTransform then receives −(90 − folded
        ' heading). Heading 270 folds to 90 and gives no rotation; heading 45 gives a −45° turn.
        hed2 = Rwys(0).Heading
        If hed2 > 180 Then
            hed2 = hed2 - 180
        End If
        hed2 = 90 - hed2
        ' The rotation is prepended to the appended translation. The centred string drawn at 0,0
        ' is therefore turned about its own centre and then moved to LTu. ResetTransform keeps
        ' later drawing untransformed.
        gr.TranslateTransform(LTu.X, LTu.Y, MatrixOrder.Append)
        gr.RotateTransform(-hed2)
        gr.DrawString(CStr(CordLenM1t1) & " X " & CStr(CordWidM1t1) & " M", drawfont, Brushes.White, 0, 0, drawFormatco)

        gr.ResetTransform()


        Dim LTu1 As Point

        LTu1.X = ((rwy(0).X) + rwy(1).X + rwy(2).X + rwy(3).X) / 4
        LTu1.Y = ((rwy(0).Y) + rwy(1).Y + rwy(2).Y + rwy(3).Y) / 4
        Dim CordLenM1t2 As Integer = 0
        Dim CordWidM1t2 As Integer
        CordLenM1t2 = L.GetDistFeet(rwyFt(0).X, rwyFt(0).Y, rwyFt(3).X, rwyFt(3).Y) / L.FEET_PER_METER

        CordWidM1t2 = L.GetDistFeet(rwyFt(0).X, rwyFt(0).Y, rwyFt(1).X, rwyFt(1).Y) / L.FEET_PER_METER
        ' With fewer than three runways, rwyFt stays all zero points, both sizes come out 0 and
        ' the second label is skipped.
        If CordLenM1t2 <> 0 Or CordWidM1t2 <> 0 Then

            hed2 = Rwys(2).Heading
            If hed2 > 180 Then
                hed2 = hed2 - 180
            End If
            hed2 = 90 - hed2
            gr.TranslateTransform(LTu1.X, LTu1.Y, MatrixOrder.Append)
            gr.RotateTransform(-hed2)
            gr.DrawString(CStr(CordLenM1t2) & " X " & CStr(CordWidM1t2) & " M", drawfont, Brushes.White, 0, 0, drawFormatco)
            gr.ResetTransform()
        End If

        ' Runways 0 and 2 measure the bearing from corner 0 to 3 and place their circle at the
        ' middle of the 0-1 edge. Runways 1 and 3 measure from 3 to 0 and use the 3-2 edge.
        For i = 0 To Rwys.Length - 1
            icHdgLen = 230 / FeetPerPix
            centerLine = icHdgLen / 2
            If i = 0 Or i = 2 Then
                CalculatedLine = CInt(L.GetBearingFeet(Rwys(i).RwyPt(0).FeetY, Rwys(i).RwyPt(0).FeetX, Rwys(i).RwyPt(3).FeetY, Rwys(i).RwyPt(3).FeetX))
                If i = 0 Or i = 1 Then
                    pHdg.X = ((rwy1(1).X - rwy1(0).X) / 2) + rwy1(0).X
                    pHdg.Y = ((rwy1(1).Y - rwy1(0).Y) / 2) + rwy1(0).Y
                Else
                    pHdg.X = ((rwy(1).X - rwy(0).X) / 2) + rwy(0).X
                    pHdg.Y = ((rwy(1).Y - rwy(0).Y) / 2) + rwy(0).Y
                End If

            ElseIf i = 1 Or i = 3 Then
                CalculatedLine = CInt(L.GetBearingFeet(Rwys(i).RwyPt(3).FeetY, Rwys(i).RwyPt(3).FeetX, Rwys(i).RwyPt(0).FeetY, Rwys(i).RwyPt(0).FeetX))
                If i = 0 Or i = 1 Then
                    pHdg.X = ((rwy1(2).X - rwy1(3).X) / 2) + rwy1(3).X
                    pHdg.Y = ((rwy1(2).Y - rwy1(3).Y) / 2) + rwy1(3).Y
                Else
                    pHdg.X = ((rwy(2).X - rwy(3).X) / 2) + rwy(3).X
                    pHdg.Y = ((rwy(2).Y - rwy(3).Y) / 2) + rwy(3).Y
                End If

            End If
            ' If the measured bearing is within 10° of this entry's rounded heading, its own
            ' heading and magnetic heading are used. Otherwise the partner entry's are used (i+1
            ' for even i, i−1 for odd), so the circle's label matches the end it sits on.
            If Math.Abs(CalculatedLine - Math.Round(Rwys(i).Heading)) < 10 Then
                hed1 = Rwys(i).Heading
                Mhdg = Format(Math.Round(Rwys(i).MagHdg, 0), "000") & "°"
                ' Round up and round down pass MagHdg plus or minus 5 to fclsMain.GetRwyName;
                ' neither option passes MagHdg unchanged.
                If chbRoundUp.Checked = True Then
                    RwyNr = fclsMain.GetRwyName(Rwys(i).MagHdg + 5, Rwys(i).LtRt)
                ElseIf chbRoundDown.Checked = True Then
                    RwyNr = fclsMain.GetRwyName(Rwys(i).MagHdg - 5, Rwys(i).LtRt)
                Else
                    RwyNr = fclsMain.GetRwyName(Rwys(i).MagHdg, Rwys(i).LtRt)
                End If
            Else
                If i = 0 Or i = 2 Then
                    hed1 = Rwys(i + 1).Heading
                    Mhdg = Format(Math.Round(Rwys(i + 1).MagHdg, 0), "000") & "°"
                    If chbRoundUp.Checked = True Then
                        RwyNr = fclsMain.GetRwyName(Rwys(i + 1).MagHdg + 5, Rwys(i + 1).LtRt)
                    ElseIf chbRoundDown.Checked = True Then
                        RwyNr = fclsMain.GetRwyName(Rwys(i + 1).MagHdg - 5, Rwys(i + 1).LtRt)
                    Else
                        RwyNr = fclsMain.GetRwyName(Rwys(i + 1).MagHdg, Rwys(i + 1).LtRt)
                    End If
                Else
                    hed1 = Rwys(i - 1).Heading
                    Mhdg = Format(Math.Round(Rwys(i - 1).MagHdg, 0), "000") & "°"
                    If chbRoundUp.Checked = True Then
                        RwyNr = fclsMain.GetRwyName(Rwys(i - 1).MagHdg + 5, Rwys(i - 1).LtRt)
                    ElseIf chbRoundDown.Checked = True Then
                        RwyNr = fclsMain.GetRwyName(Rwys(i - 1).MagHdg - 5, Rwys(i - 1).LtRt)
                    Else
                        RwyNr = fclsMain.GetRwyName(Rwys(i - 1).MagHdg, Rwys(i - 1).LtRt)
                    End If
                End If
            End If

            ' The circle is pushed 1.5 circle sizes from the edge midpoint along heading + 90°. At
            ' 1.85 ft/px, icHdgLen is 230/1.85 ≈ 124 px. Names of three or more characters are
            ' shifted further left to stay centred.
            pHdg.X = pHdg.X + Math.Cos(L.DTR * (hed1 + 90)) * (icHdgLen * 1.5)
            pHdg.Y = pHdg.Y + Math.Sin(L.DTR * (hed1 + 90)) * (icHdgLen * 1.5)
            PosCorr.X = drawfontRpmWind.Size * 1.5
            PosCorr.Y = (drawfontRpm.Size / 2)
            ptext.Y = drawfontRpm.Size * 0.85
            If RwyNr.Length > 2 Then
                ptext.X = drawfontRpm.Size * 1.35
            Else
                ptext.X = drawfontRpm.Size
            End If

            ' The outline is drawn before the fill, so the white fill covers the inner half of the
            ' pen and gives the black text a clean background.
            gr.DrawEllipse(rwyPen, pHdg.X - centerLine, pHdg.Y - centerLine + 2, icHdgLen, icHdgLen)

            gr.FillEllipse(New SolidBrush(Color.White), pHdg.X - centerLine, pHdg.Y - centerLine + 2, icHdgLen, icHdgLen)

            gr.DrawString(RwyNr, drawfont, Brushes.Black, pHdg.X - ptext.X, (pHdg.Y - ptext.Y))


            gr.DrawString(Mhdg, drawfontRpmWind, Brushes.Black, pHdg.X - PosCorr.X, pHdg.Y + PosCorr.Y)

        Next
        gr.Dispose()
    End Sub
    ''' <summary>
    ''' Draws the chosen runway's spots and a lead-in line from each spot to the taxi point just
    ''' before it in the header range. Parking charts draw numbered circles (type 11), squares (type
    ''' 12) or bare outlines. Ground charts draw only gray lead-ins.
    ''' </summary>
    Private Sub AddParkingChart(ByRef NewBit As Bitmap, Rwy As Integer, ShiftFromCenter As PointF, FeetPerPix As Single)
        Dim gr As Graphics
        gr = Graphics.FromImage(NewBit)

        Dim pf As PointF
        Dim LastP As Point
        Dim TaxiP As Point
        Dim TaxiPt As PointF
        Dim pp As Point
        Dim pb As PointF
        Dim TaxiIdx As Integer
        Dim rwyPen As New Pen(Color.Black, 4)
        ' Sizes use Math.Max(FeetPerPix, 1), so maps finer than 1 ft/px do not enlarge symbols: at
        ' 0.5 ft/px, rpmMid stays 42.
        Dim rwyWid As Integer = 32 / Math.Max(FeetPerPix, 1)
        Dim rwyLineGray As New Pen(Color.Gray, rwyWid)
        Dim rwyFillColor As Color = Color.White
        Dim fam As System.Drawing.FontFamily
        fam = FontFamily.GenericSansSerif
        Dim rpmSmall As Integer = 40 / Math.Max(FeetPerPix, 1)
        Dim rpmMid As Integer = 42 / Math.Max(FeetPerPix, 1)
        Dim drawfont As New Font(fam, rpmMid, FontStyle.Regular)
        Dim numdis As Single
        Dim wid As Single = NewBit.Width
        Dim tBrg As Single
        ' numdis is the lead-in's gap from the spot centre, in feet. The 5324 px page gives 60 and
        ' the 4096 px page gives 50.
        If wid > 3000 And wid < 5000 Then
            numdis = 50

        ElseIf wid > 5000 And wid < 8000 Then
            numdis = 60

        ElseIf wid > 8000 And wid < 10000 Then
            numdis = 80

        ElseIf wid >= 10000 Then
            numdis = 50

        Else
            numdis = 50


        End If

        For i = 0 To Rwys(Rwy).Spots.Length - 1
            pf.X = ShiftFromCenter.X + Rwys(Rwy).Spots(i).xOffset
            pf.Y = ShiftFromCenter.Y + Rwys(Rwy).Spots(i).yOffset

            LastP = GetChartPx(pf, FeetPerPix, NewBit.Width, NewBit.Height)
            ' Without colour spots the fill stays white; with it, each spot's group chooses the
            ' colour.
            If chbColorSpots.Checked = True Then
                rwyFillColor = GetFillColor(Rwys(Rwy).Spots(i).Group)
            End If
            If m_GroundChart = False Then
                If Rwys(Rwy).Spots(i).Type = 11 Then
                    gr.DrawEllipse(rwyPen, LastP.X - rpmMid, LastP.Y - rpmMid, rpmMid * 2, rpmMid * 2)
                    gr.FillEllipse(New SolidBrush(rwyFillColor), LastP.X - rpmMid, LastP.Y - rpmMid, rpmMid * 2, rpmMid * 2)
                ElseIf Rwys(Rwy).Spots(i).Type = 12 Then
                    gr.DrawRectangle(rwyPen, LastP.X - rpmMid, LastP.Y - rpmMid, rpmMid * 2, rpmMid * 2)
                    gr.FillRectangle(New SolidBrush(rwyFillColor), LastP.X - rpmMid, LastP.Y - rpmMid, rpmMid * 2, rpmMid * 2)
                Else
                    gr.DrawEllipse(rwyPen, LastP.X - rpmMid, LastP.Y - rpmMid, rpmMid * 2, rpmMid * 2)
                End If
                ' Single-digit numbers are shifted right so they sit centred in the symbol.
                If i < 10 Then
                    gr.DrawString(CStr(i), drawfont, Brushes.Black, LastP.X - rpmMid * 0.667, LastP.Y - rpmMid * 0.75)
                Else
                    gr.DrawString(CStr(i), drawfont, Brushes.Black, LastP.X - rpmMid, LastP.Y - rpmMid * 0.75)
                End If
            End If
            ' Spot Nr and taxi Nr are both positions inside the same header range. Nr − 1
            ' therefore looks for a taxi point stored right before the spot, and Nr − 2 is tried
            ' next. A spot with neither gets no lead-in.
            TaxiIdx = GetTaxiNr(Rwy, Rwys(Rwy).Spots(i).Nr - 1)
            If TaxiIdx = -1 Then
                TaxiIdx = GetTaxiNr(Rwy, Rwys(Rwy).Spots(i).Nr - 2)
            End If
            If TaxiIdx <> -1 Then
                pf.X = ShiftFromCenter.X + Rwys(Rwy).TaxiPt(TaxiIdx).xOffset
                pf.Y = ShiftFromCenter.Y + Rwys(Rwy).TaxiPt(TaxiIdx).yOffset

                TaxiP = GetChartPx(pf, FeetPerPix, NewBit.Width, NewBit.Height)
                tBrg = L.GetBearingFeet(Rwys(Rwy).Spots(i).FeetY, Rwys(Rwy).Spots(i).FeetX, Rwys(Rwy).TaxiPt(TaxiIdx).FeetY, Rwys(Rwy).TaxiPt(TaxiIdx).FeetX)
                ' pp holds the spot in image-centred feet, rounded to whole feet by Point.
                ' GetPoint moves numdis feet toward the taxi point, so the line starts outside the
                ' symbol.
                pp.X = ShiftFromCenter.X + Rwys(Rwy).Spots(i).xOffset
                pp.Y = ShiftFromCenter.Y + Rwys(Rwy).Spots(i).yOffset

                TaxiPt = GetPoint(pp, CInt(tBrg), numdis)

                pb = GetChartPx(TaxiPt, FeetPerPix, NewBit.Width, NewBit.Height)
                If m_GroundChart = True Then
                    gr.DrawLine(rwyLineGray, pb.X, pb.Y, TaxiP.X, TaxiP.Y)
                Else
                    gr.DrawLine(rwyPen, pb.X, pb.Y, TaxiP.X, TaxiP.Y)
                End If
            End If
        Next
        gr.Dispose()

    End Sub
    ''' <summary>
    ''' Connects taxi points, walking from the last down to index 1. A point with Idx 0 joins the
    ''' entry before it. Otherwise it joins the entry whose Nr equals Idx, or itself (a zero-length
    ''' line) when none matches. Index 0 is never a start point but is reached as i − 1.
    ''' </summary>
    Private Sub AddTaxiChart(ByRef NewBit As Bitmap, Rwy As Integer, ShiftFromCenter As PointF, FeetPerPix As Single)
        Dim gr As Graphics
        gr = Graphics.FromImage(NewBit)

        Dim pp1, pp2 As Point
        Dim pf As PointF
        Dim tidx As Integer
        ' Line width is 32 ft in pixels, held at 32 px when the map is finer than 1 ft/px.
        Dim rwyWid As Integer = 32 / Math.Max(FeetPerPix, 1)
        Dim rwyPen As New Pen(Color.Gray, rwyWid)

        For i = Rwys(Rwy).TaxiPt.Length - 1 To 1 Step -1
            If Rwys(Rwy).TaxiPt(i).Idx = 0 Then
                pf.X = ShiftFromCenter.X + Rwys(Rwy).TaxiPt(i).xOffset
                pf.Y = ShiftFromCenter.Y + Rwys(Rwy).TaxiPt(i).yOffset
                pp1 = GetChartPx(pf, FeetPerPix, NewBit.Width, NewBit.Height)
                pf.X = ShiftFromCenter.X + Rwys(Rwy).TaxiPt(i - 1).xOffset
                pf.Y = ShiftFromCenter.Y + Rwys(Rwy).TaxiPt(i - 1).yOffset

                pp2 = GetChartPx(pf, FeetPerPix, NewBit.Width, NewBit.Height)

            Else
                tidx = GetTaxiNr(Rwy, Rwys(Rwy).TaxiPt(i).Idx)
                If tidx = -1 Then
                    tidx = i

                End If
                pf.X = ShiftFromCenter.X + Rwys(Rwy).TaxiPt(i).xOffset
                pf.Y = ShiftFromCenter.Y + Rwys(Rwy).TaxiPt(i).yOffset
                pp1 = GetChartPx(pf, FeetPerPix, NewBit.Width, NewBit.Height)
                pf.X = ShiftFromCenter.X + Rwys(Rwy).TaxiPt(tidx).xOffset
                pf.Y = ShiftFromCenter.Y + Rwys(Rwy).TaxiPt(tidx).yOffset
                pp2 = GetChartPx(pf, FeetPerPix, NewBit.Width, NewBit.Height)
            End If

            gr.DrawLine(rwyPen, pp1.X, pp1.Y, pp2.X, pp2.Y)
        Next
        gr.Dispose()
    End Sub
    ''' <summary>
    ''' Same walk as AddTaxiChart but over RwysTemp, for a neighbouring objective.
    ''' </summary>
    Private Sub AddTaxiTempChart(ByRef NewBit As Bitmap, Rwy As Integer, ShiftFromCenter As PointF, FeetPerPix As Single)
        Dim gr As Graphics
        gr = Graphics.FromImage(NewBit)

        Dim pp1, pp2 As Point
        Dim pf As PointF
        Dim tidx As Integer
        Dim rwyWid As Integer = 32 / Math.Max(FeetPerPix, 1)
        Dim rwyPen As New Pen(Color.Gray, rwyWid)

        For i = RwysTemp(Rwy).TaxiPt.Length - 1 To 1 Step -1
            If RwysTemp(Rwy).TaxiPt(i).Idx = 0 Then
                pf.X = ShiftFromCenter.X + RwysTemp(Rwy).TaxiPt(i).xOffset
                pf.Y = ShiftFromCenter.Y + RwysTemp(Rwy).TaxiPt(i).yOffset
                pp1 = GetChartPx(pf, FeetPerPix, NewBit.Width, NewBit.Height)
                pf.X = ShiftFromCenter.X + RwysTemp(Rwy).TaxiPt(i - 1).xOffset
                pf.Y = ShiftFromCenter.Y + RwysTemp(Rwy).TaxiPt(i - 1).yOffset

                pp2 = GetChartPx(pf, FeetPerPix, NewBit.Width, NewBit.Height)

            Else
                tidx = GetTaxiNrTemp(Rwy, RwysTemp(Rwy).TaxiPt(i).Idx)
                If tidx = -1 Then
                    tidx = i

                End If
                pf.X = ShiftFromCenter.X + RwysTemp(Rwy).TaxiPt(i).xOffset
                pf.Y = ShiftFromCenter.Y + RwysTemp(Rwy).TaxiPt(i).yOffset
                pp1 = GetChartPx(pf, FeetPerPix, NewBit.Width, NewBit.Height)
                pf.X = ShiftFromCenter.X + RwysTemp(Rwy).TaxiPt(tidx).xOffset
                pf.Y = ShiftFromCenter.Y + RwysTemp(Rwy).TaxiPt(tidx).yOffset
                pp2 = GetChartPx(pf, FeetPerPix, NewBit.Width, NewBit.Height)
            End If

            gr.DrawLine(rwyPen, pp1.X, pp1.Y, pp2.X, pp2.Y)
        Next
        gr.Dispose()
    End Sub
    ''' <summary>
    ''' Labels type 3 taxi points that carry a letter code. GetTaxiLetter maps codes 1 to 26 to A to
    ''' Z; any other code gives an empty string and is skipped.
    ''' </summary>
    Private Sub AddTaxiLetter(ByRef NewBit As Bitmap, Rwy As Integer, ShiftFromCenter As PointF, FeetPerPix As Single)
        Dim gr As Graphics
        gr = Graphics.FromImage(NewBit)

        Dim pp As Point
        Dim pf As PointF
        Dim fam As System.Drawing.FontFamily
        fam = FontFamily.GenericSansSerif
        Dim rpmWind As Integer = 56 / Math.Max(FeetPerPix, 1)

        Dim drawfontRpmWind As New Font(fam, rpmWind, FontStyle.Regular)

        Dim drawwhiteColor As Color
        Dim Letter As String
        drawwhiteColor = Color.White


        For i = Rwys(Rwy).TaxiPt.Length - 1 To 1 Step -1

            If Rwys(Rwy).TaxiPt(i).Type = 3 Then
                If Rwys(Rwy).TaxiPt(i).taxiwayLetter > 0 Then
                    Letter = GetTaxiLetter(Rwys(Rwy).TaxiPt(i).taxiwayLetter)
                    If Letter <> "" Then
                        pf.X = ShiftFromCenter.X + Rwys(Rwy).TaxiPt(i).xOffset
                        pf.Y = ShiftFromCenter.Y + Rwys(Rwy).TaxiPt(i).yOffset
                        pp = GetChartPx(pf, FeetPerPix, NewBit.Width, NewBit.Height)
                        ' A white square 1.5 × rpmWind wide, just right of the point, sits under
                        ' the letter so taxi lines do not cross it.
                        gr.FillRectangle(New SolidBrush(drawwhiteColor), pp.X + rpmWind, CSng(pp.Y - rpmWind * 0.667), CSng(rpmWind * 1.5), CSng(rpmWind * 1.5))
                        gr.DrawString(Letter, drawfontRpmWind, Brushes.Black, pp.X + rpmWind, (pp.Y - rpmWind * 0.667))
                    End If
                End If
            End If
        Next
        gr.Dispose()
    End Sub
    ''' <summary>
    ''' Letter layer for neighbours: the same as AddTaxiLetter, but reading RwysTemp.
    ''' </summary>
    Private Sub AddTaxiLetterTemp(ByRef NewBit As Bitmap, Rwy As Integer, ShiftFromCenter As PointF, FeetPerPix As Single)
        Dim gr As Graphics
        gr = Graphics.FromImage(NewBit)

        Dim pp As Point
        Dim pf As PointF
        Dim fam As System.Drawing.FontFamily
        fam = FontFamily.GenericSansSerif
        Dim rpmWind As Integer = 56 / Math.Max(FeetPerPix, 1)

        Dim drawfontRpmWind As New Font(fam, rpmWind, FontStyle.Regular)

        Dim drawwhiteColor As Color
        Dim Letter As String
        drawwhiteColor = Color.White


        For i = RwysTemp(Rwy).TaxiPt.Length - 1 To 1 Step -1

            If RwysTemp(Rwy).TaxiPt(i).Type = 3 Then
                If RwysTemp(Rwy).TaxiPt(i).taxiwayLetter > 0 Then
                    Letter = GetTaxiLetter(RwysTemp(Rwy).TaxiPt(i).taxiwayLetter)
                    If Letter <> "" Then
                        pf.X = ShiftFromCenter.X + RwysTemp(Rwy).TaxiPt(i).xOffset
                        pf.Y = ShiftFromCenter.Y + RwysTemp(Rwy).TaxiPt(i).yOffset
                        pp = GetChartPx(pf, FeetPerPix, NewBit.Width, NewBit.Height)
                        gr.FillRectangle(New SolidBrush(drawwhiteColor), pp.X + rpmWind, CSng(pp.Y - rpmWind * 0.667), CSng(rpmWind * 1.5), CSng(rpmWind * 1.5))
                        gr.DrawString(Letter, drawfontRpmWind, Brushes.Black, pp.X + rpmWind, (pp.Y - rpmWind * 0.667))
                    End If
                End If
            End If
        Next
        gr.Dispose()
    End Sub
    ''' <summary>
    ''' CreateParkingList gives every runway the same heli list, so reading the SelRwy entry shows
    ''' all helipads. Each pad is a white square 2 × rpmSmall wide with an H in it.
    ''' </summary>
    Private Sub AddHeliChart(ByRef NewBit As Bitmap, ShiftFromCenter As PointF, FeetPerPix As Single)
        Dim gr As Graphics
        gr = Graphics.FromImage(NewBit)

        Dim pp As Point
        Dim pf As PointF
        Dim Rwy As Integer
        Dim i As Integer
        Dim x1 As Integer
        Dim rwyPen As New Pen(Color.Black, 4)
        Dim rwyFillColor As Color = Color.White
        Dim fam As System.Drawing.FontFamily
        fam = FontFamily.GenericSansSerif
        Dim rpmSmall As Integer = 42 / Math.Max(FeetPerPix, 1)
        Dim rpmMid As Integer = 42 / Math.Max(FeetPerPix, 1)
        Dim drawfont As New Font(fam, CSng(rpmMid * 1.3), FontStyle.Regular)
        Dim drawfontSmall As New Font(fam, rpmMid, FontStyle.Regular)

        Rwy = SelRwy
        ' A Nothing list means no helipads were attached. The Graphics is released before
        ' returning.
        If Rwys(Rwy).HeliPt Is Nothing Then
            gr.Dispose()
            Exit Sub
        End If
        For i = 0 To Rwys(Rwy).HeliPt.Length - 1
            pf.X = ShiftFromCenter.X + Rwys(Rwy).HeliPt(i).xOffset
            pf.Y = ShiftFromCenter.Y + Rwys(Rwy).HeliPt(i).yOffset

            pp = GetChartPx(pf, FeetPerPix, NewBit.Width, NewBit.Height)
            x1 = rpmSmall

            gr.DrawLine(rwyPen, pp.X - x1, pp.Y - x1, pp.X + x1, pp.Y - x1)
            gr.DrawLine(rwyPen, pp.X - x1, pp.Y - x1, pp.X - x1, pp.Y + x1)
            gr.DrawLine(rwyPen, pp.X + x1, pp.Y - x1, pp.X + x1, pp.Y + x1)
            gr.DrawLine(rwyPen, pp.X - x1, pp.Y + x1, pp.X + x1, pp.Y + x1)

            gr.FillRectangle(New SolidBrush(rwyFillColor), pp.X - x1, pp.Y - x1, x1 * 2, x1 * 2)

            If m_GroundChart = True Then
                gr.DrawString("H", drawfont, Brushes.Black, pp.X - rpmMid, (pp.Y - rpmMid))
            Else
                gr.DrawString("H", drawfont, Brushes.Black, pp.X - rpmMid, (pp.Y - rpmMid))
            End If


        Next
        gr.Dispose()
    End Sub
    ''' <summary>
    ''' Prints the title and, for parking charts, the spot table. It then draws the page frame 50 px
    ''' in and paints the margins outside it white, which also clears anything earlier layers drew
    ''' there. Last comes the footer.
    ''' </summary>
    Private Sub AddListChart(ByRef NewBit As Bitmap)
        Dim gr As Graphics
        gr = Graphics.FromImage(NewBit)

        Dim pp As Point
        Dim fam As System.Drawing.FontFamily
        fam = FontFamily.GenericSansSerif
        Dim drawfontCopright As New Font(fam, 26, FontStyle.Regular)
        Dim drawfontSmall As New Font(fam, 42, FontStyle.Regular)
        Dim drawfontMid As New Font(fam, 60, FontStyle.Regular)

        Dim grPen As New Pen(Color.Black, 4)
        Dim grFillColor As Color = Color.White

        Dim xEN, xTU, xLU, xLO, xREM, yREM As Integer
        Dim oLen As Integer
        xEN = 50
        xLU = 160
        xTU = 240
        xLO = 600
        xREM = 960
        yREM = 160
        Dim East, North, copyRight As String

        ' The white box behind the title estimates its width as characters × 42, the small font's
        ' size.
        oName = oName.Replace("_", " ")
        oLen = oName.Length * drawfontSmall.Size
        gr.FillRectangle(Brushes.White, xEN, 54, oLen, CSng(drawfontSmall.Height * 1.5))
        gr.DrawString(oName, drawfontMid, Brushes.Black, xEN, 54)

        Dim RwyIdx As Integer
        Dim NewLabel As String

        ' Table rows are 42 + 32 = 74 px apart, starting at y 160, so row 3 starts at 382. Columns
        ' are index at 50, class letter at 160, north at 240, and east from 600 to 960.
        If m_GroundChart = False Then
            RwyIdx = SelRwy
            For i = 0 To Rwys(RwyIdx).Spots.Length - 1
                pp.X = xEN
                pp.Y = yREM + (drawfontSmall.Size + 32) * i
                gr.FillRectangle(New SolidBrush(grFillColor), xEN, pp.Y + 2, xREM - xEN - 2, drawfontSmall.Size + 28)

                NewLabel = CStr(i)

                gr.DrawString(NewLabel, drawfontSmall, Brushes.Black, pp.X, pp.Y)

                ' Class letter is Q for a type 11 spot in group −1, S for other type 11 spots, L
                ' for type 12, and U for anything else.
                If Rwys(m_SelRwy).Spots(i).Type = 11 Then
                    If Rwys(m_SelRwy).Spots(i).Group = -1 Then
                        East = "Q"
                    Else
                        East = "S"
                    End If
                ElseIf Rwys(m_SelRwy).Spots(i).Type = 12 Then
                    East = "L"
                Else
                    East = "U"
                End If
                pp.X = xLU + 2
                gr.DrawString(East, drawfontSmall, Brushes.Black, pp.X, pp.Y)

                pp.X = xTU + 2
                North = Rwys(RwyIdx).Spots(i).North
                gr.DrawString(North, drawfontSmall, Brushes.Black, pp.X, pp.Y)

                pp.X = xLO + 2
                East = Rwys(RwyIdx).Spots(i).East
                gr.DrawString(East, drawfontSmall, Brushes.Black, pp.X, pp.Y)
                gr.DrawLine(grPen, xEN, pp.Y, xREM, pp.Y)

            Next
            ' After the loop, pp.Y is the top of the last row, and one more step gives the table's
            ' bottom rule. The column rules run from y 160 down to it. With no spots, pp.Y starts
            ' at 0, so the closing rule lands at 74.
            pp.Y = pp.Y + (drawfontSmall.Size + 32)
            gr.DrawLine(grPen, xEN, pp.Y, xREM, pp.Y)

            gr.DrawLine(grPen, xEN, yREM, xTU, yREM)
            gr.DrawLine(grPen, xEN, yREM, xEN, pp.Y)
            gr.DrawLine(grPen, xLU, yREM, xLU, pp.Y)
            gr.DrawLine(grPen, xTU, yREM, xTU, pp.Y)
            gr.DrawLine(grPen, xLO, yREM, xLO, pp.Y)
            gr.DrawLine(grPen, xREM, yREM, xREM, pp.Y)
        End If
        ' The frame is 50 px in from each edge, drawn with a 6 px pen. The four margins outside it
        ' are then painted white.
        grPen.Width = 6
        gr.DrawLine(grPen, xEN, 50, NewBit.Width - 50, 50)
        gr.DrawLine(grPen, xEN, 50, xEN, NewBit.Height - 50)
        gr.DrawLine(grPen, xEN, NewBit.Height - 50, NewBit.Width - 50, NewBit.Height - 50)
        gr.DrawLine(grPen, NewBit.Width - 50, 50, NewBit.Width - 50, NewBit.Height - 50)

        gr.FillRectangle(Brushes.White, 0, 0, NewBit.Width, 49)
        gr.FillRectangle(Brushes.White, 0, 0, 49, NewBit.Height)
        gr.FillRectangle(Brushes.White, NewBit.Width - 47, 0, 49, NewBit.Height)
        gr.FillRectangle(Brushes.White, 0, NewBit.Height - 49, NewBit.Width, 49)
        ' The footer text with today's date sits in the bottom margin, below the frame.
        copyRight = "For BMS  use only, " & CStr(Today)
        gr.DrawString(copyRight, drawfontCopright, Brushes.Black, xEN, NewBit.Height - 47)
        gr.Dispose()
    End Sub
    ''' <summary>
    ''' Builds the green frequency box in the page's top-right corner, from the station record whose
    ''' CampId matches the objective's campId.
    ''' </summary>
    Private Sub AddFreqChart(ByRef NewBit As Bitmap)
        Dim gr As Graphics
        gr = Graphics.FromImage(NewBit)

        Dim pp As Point
        Dim fam As System.Drawing.FontFamily
        fam = FontFamily.GenericSansSerif
        Dim drawfont As New Font(fam, 42, FontStyle.Regular)
        Dim drawfontmid As New Font(fam, 60, FontStyle.Regular)
        Dim grPen As New Pen(Color.Green, 4)
        Dim grFillColor As Color = Color.White

        Dim xLu, xRU, xRO, yOb As Integer
        Dim TextFirst, TextSecond, TextThird, Frequency, FreqGND, FreqTWR, FreqDEP As String
        xLu = NewBit.Width - 650
        xRU = xLu + 4 * drawfont.Size
        xRO = NewBit.Width - 52

        yOb = 54


        Dim StationIndex As Integer
        StationIndex = -1
        Dim station As Integer
        station = m_ObjectiveTable(m_ObjNr).campId
        ' The loop does not stop at the first match, so the last matching station is used.
        For j = 0 To m_StationIls.Length - 1
            If m_StationIls(j).CampId = station Then
                StationIndex = j
            End If
        Next
        ' Nothing is drawn when no station matches.
        If StationIndex <> -1 Then
            Dim blnThird As Boolean
            Dim blnDep As Boolean
            blnThird = False
            blnDep = False
            ' Frequencies are stored in thousandths and shown with three decimals, and zero prints
            ' ---. Example: a GroundUHF of 275800 prints 275.800.
            If m_StationIls(StationIndex).GroundUHF = 0 Then
                FreqGND = "---"
            Else
                FreqGND = Format(m_StationIls(StationIndex).GroundUHF / 1000, "#.000")
            End If

            ' The tower line shows UHF then VHF, each replaced by --- when zero.
            If m_StationIls(StationIndex).UHF = 0 Then
                If m_StationIls(StationIndex).VHF = 0 Then
                    FreqTWR = "--- ---"
                Else
                    FreqTWR = "--- " & Format(m_StationIls(StationIndex).VHF / 1000, "#.000")
                End If

            Else
                If m_StationIls(StationIndex).VHF = 0 Then
                    FreqTWR = Format(m_StationIls(StationIndex).UHF / 1000, "#.000") & " ---"
                Else
                    FreqTWR = Format(m_StationIls(StationIndex).UHF / 1000, "#.000") & " " & Format(m_StationIls(StationIndex).VHF / 1000, "#.000")
                End If

            End If
            If m_StationIls(StationIndex).ApproachUHF = 0 Then
                FreqDEP = "---"
            Else
                FreqDEP = Format(m_StationIls(StationIndex).ApproachUHF / 1000, "#.000")
            End If
            ' With ATIS the box has four lines (ATIS, GND, TWR, DEP). Without it the box has
            ' three, and Frequency stays empty.
            If m_StationIls(StationIndex).ATIS_freq_VHF > 0 Then
                blnThird = True
                TextFirst = "ATIS " & Format(m_StationIls(StationIndex).ATIS_freq_VHF / 1000, "#.000")
                TextSecond = "GND " & FreqGND
                TextThird = "TWR " & FreqTWR
                Frequency = "DEP " & FreqDEP
            Else
                TextFirst = "GND " & FreqGND
                TextSecond = "TWR " & FreqTWR
                TextThird = "DEP " & FreqDEP
                Frequency = ""
            End If
            Dim RwyName As String
            If chbRoundUp.Checked = True Then
                RwyName = fclsMain.GetRwyName(Rwys(0).MagHdg + 5, Rwys(0).LtRt)
            ElseIf chbRoundDown.Checked = True Then
                RwyName = fclsMain.GetRwyName(Rwys(0).MagHdg - 5, Rwys(0).LtRt)
            Else
                RwyName = fclsMain.GetRwyName(Rwys(0).MagHdg, Rwys(0).LtRt)
            End If
            Dim RwyILS As String
            If m_StationIls(StationIndex).ILS_1 = 0 Then
                RwyILS = "Rwy " & RwyName
            Else
                RwyILS = "Rwy " & RwyName & ", " & Format(m_StationIls(StationIndex).ILS_1 / 100, "#.00")
            End If

            If chbRoundUp.Checked = True Then
                RwyName = fclsMain.GetRwyName(Rwys(1).MagHdg + 5, Rwys(1).LtRt)
            ElseIf chbRoundDown.Checked = True Then
                RwyName = fclsMain.GetRwyName(Rwys(1).MagHdg - 5, Rwys(1).LtRt)
            Else
                RwyName = fclsMain.GetRwyName(Rwys(1).MagHdg, Rwys(1).LtRt)
            End If
            If m_StationIls(StationIndex).ILS_2 = 0 Then
                RwyILS = "Rwy " & RwyName
            Else
                RwyILS = "Rwy " & RwyName & ", " & Format(m_StationIls(StationIndex).ILS_2 / 100, "#.00")
            End If
            If blnDep = True Then
                If chbRoundUp.Checked = True Then
                    RwyName = fclsMain.GetRwyName(Rwys(2).MagHdg + 5, Rwys(2).LtRt)
                ElseIf chbRoundDown.Checked = True Then
                    RwyName = fclsMain.GetRwyName(Rwys(2).MagHdg - 5, Rwys(2).LtRt)
                Else
                    RwyName = fclsMain.GetRwyName(Rwys(2).MagHdg, Rwys(2).LtRt)
                End If
                If m_StationIls(StationIndex).ILS_3 = 0 Then
                    RwyILS = "Rwy " & RwyName
                Else
                    RwyILS = "Rwy " & RwyName & ", " & Format(m_StationIls(StationIndex).ILS_3 / 100, "#.00")
                End If
                If chbRoundUp.Checked = True Then
                    RwyName = fclsMain.GetRwyName(Rwys(3).MagHdg + 5, Rwys(3).LtRt)
                ElseIf chbRoundDown.Checked = True Then
                    RwyName = fclsMain.GetRwyName(Rwys(3).MagHdg - 5, Rwys(3).LtRt)
                Else
                    RwyName = fclsMain.GetRwyName(Rwys(3).MagHdg, Rwys(3).LtRt)
                End If
                If m_StationIls(StationIndex).ILS_4 = 0 Then
                    RwyILS = "Rwy " & RwyName
                Else
                    RwyILS = "Rwy " & RwyName & ", " & Format(m_StationIls(StationIndex).ILS_4 / 100, "#.00")
                End If
            End If


            ' Each line sits 74 px (42 + 32) below the previous one, starting at y 54. The frame
            ' closes one step below the last line: y 276 for three lines, 350 for four.
            pp.X = xLu
            pp.Y = yOb
            gr.FillRectangle(New SolidBrush(grFillColor), xLu, pp.Y + 2, xRO - xLu - 2, drawfont.Size + 28)

            gr.DrawString(TextFirst, drawfont, Brushes.Green, pp.X, pp.Y)

            pp.Y = pp.Y + (drawfont.Size + 32)
            gr.FillRectangle(New SolidBrush(grFillColor), xLu, pp.Y + 2, xRO - xLu - 2, drawfont.Size + 28)

            gr.DrawString(TextSecond, drawfont, Brushes.Green, pp.X, pp.Y)
            pp.Y = pp.Y + (drawfont.Size + 32)
            gr.FillRectangle(New SolidBrush(grFillColor), xLu, pp.Y + 2, xRO - xLu - 2, drawfont.Size + 28)

            gr.DrawString(TextThird, drawfont, Brushes.Green, pp.X, pp.Y)

            If blnThird = True Then

                pp.Y = pp.Y + (drawfont.Size + 32)
                gr.FillRectangle(New SolidBrush(grFillColor), xLu, pp.Y + 2, xRO - xLu - 2, drawfont.Size + 28)

                gr.DrawString(Frequency, drawfont, Brushes.Green, pp.X, pp.Y)
            End If


            pp.Y = pp.Y + (drawfont.Size + 32)
            gr.DrawLine(grPen, xLu, yOb, xRO, yOb)
            gr.DrawLine(grPen, xLu, yOb, xLu, pp.Y)
            gr.DrawLine(grPen, xLu, pp.Y, xRO, pp.Y)
            gr.DrawLine(grPen, xRO, yOb, xRO, pp.Y)
        End If
        gr.Dispose()
    End Sub
    ''' <summary>
    ''' Writes magnetic variation and aerodrome elevation, starting 300 px above the page bottom. On
    ''' parking charts the block starts at x 1110, past the 960 px spot table.
    ''' </summary>
    Private Sub AddMagVarChart(ByRef NewBit As Bitmap)
        Dim gr As Graphics
        gr = Graphics.FromImage(NewBit)

        Dim pp As Point
        Dim fam As System.Drawing.FontFamily
        fam = FontFamily.GenericSansSerif
        Dim drawfont As New Font(fam, 42, FontStyle.Regular)
        Dim drawfontmid As New Font(fam, 60, FontStyle.Regular)
        Dim MagPen As New Pen(Color.Black, 4)
        Dim grFillColor As Color = Color.White

        Dim xMa, xRU, xRO, yEl As Integer
        Dim MagLine, ElevLine As String
        xMa = 150
        If m_GroundChart = False Then
            xMa = xMa + 960
        End If
        xRU = xMa + 9 * drawfont.Size
        xRO = NewBit.Width - 52

        yEl = NewBit.Height - 300

        ' Negative variation is printed as west and zero or positive as east, to one decimal.
        ' Example: −3.46 prints VAR 3.5° W.
        If Rwys(0).Var < 0 Then
            MagLine = "VAR " & Format(Math.Abs(Math.Round(Rwys(0).Var, 1)), "#0.0") & "° W"
        Else
            MagLine = "VAR " & Format(Math.Abs(Math.Round(Rwys(0).Var, 1)), "#0.0") & "° E"
        End If
        pp.X = xMa
        pp.Y = yEl
        Dim ptX As Single
        Dim ptY As Single
        ' The variation line appears only when fclsMain.blnGotMagVar is set; the elevation line is
        ' always printed, one row lower.
        If fclsMain.blnGotMagVar Then
            gr.FillRectangle(New SolidBrush(grFillColor), xMa, pp.Y + 2, xRU - xMa - 2, drawfont.Size + 28)
            gr.DrawString(MagLine, drawfont, Brushes.Black, pp.X, pp.Y)
        End If
        If fclsMain.MinorPart >= 35 And fclsMain.Build >= 20434 And fclsMain.intFileVer >= 103 Then
            ptX = ObjectiveTable(m_ObjNr).simPostion.x
            ptY = ObjectiveTable(m_ObjNr).simPostion.y
        Else
            ptX = (m_ObjectiveTable(m_ObjNr).x + 0.5) * P.KM_TO_FT
            ptY = (m_ObjectiveTable(m_ObjNr).y + 0.5) * P.KM_TO_FT
        End If
        ' Elevation comes from fclsMain.ReadNewTerrainElvLoc when new terrain is loaded, otherwise
        ' from GetTerrainHeight rounded to whole units. Both calls take Y before X.
        If fclsMain.NewTerrainElvLoaded Then
            ElevLine = "AD Elev " & CStr(fclsMain.ReadNewTerrainElvLoc(ptY, ptX)) & "'"
        Else
            ElevLine = "AD Elev " & CStr(Math.Round(fclsMain.GetTerrainHeight(ptY, ptX), 0)) & "'"
        End If

        pp.Y = pp.Y + (drawfont.Size + 32)
        gr.FillRectangle(New SolidBrush(grFillColor), xMa, pp.Y + 2, xRU - xMa - 2, drawfont.Size + 28)

        gr.DrawString(ElevLine, drawfont, Brushes.Black, pp.X, pp.Y)
        gr.Dispose()
    End Sub
    Private Sub AddCenterChart(ByRef NewBit As Bitmap, Center As PointF, FeetPerPix As Single)
        Dim gr As Graphics
        gr = Graphics.FromImage(NewBit)

        Dim pp As Point
        Dim pf As Point
        Dim rwyPen As New Pen(Color.Red, 4)
        Dim rwyFillColor As Color = Color.White
        Dim x1, y1 As Single
        If fclsMain.MinorPart >= 35 And fclsMain.Build >= 20434 And fclsMain.intFileVer >= 103 Then
            x1 = ObjectiveTable(m_ObjNr).simPostion.x
            y1 = ObjectiveTable(m_ObjNr).simPostion.y
        Else
            x1 = (m_ObjectiveTable(m_ObjNr).x + 0.5) * P.KM_TO_FT
            y1 = (m_ObjectiveTable(m_ObjNr).y + 0.5) * P.KM_TO_FT
        End If

        Dim centerline As Integer = 40

        pf.X = x1 - Center.X
        pf.Y = y1 - Center.Y


        pp = GetChartPx(pf, FeetPerPix, NewBit.Width, NewBit.Height)


        gr.FillRectangle(New SolidBrush(rwyFillColor), pp.X - centerline, pp.Y - centerline, centerline * 2, centerline * 2)
        gr.DrawLine(rwyPen, pp.X - centerline, pp.Y - centerline, pp.X + centerline, pp.Y - centerline)
        gr.DrawLine(rwyPen, pp.X - centerline, pp.Y - centerline, pp.X - centerline, pp.Y + centerline)
        gr.DrawLine(rwyPen, pp.X + centerline, pp.Y - centerline, pp.X + centerline, pp.Y + centerline)
        gr.DrawLine(rwyPen, pp.X - centerline, pp.Y + centerline, pp.X + centerline, pp.Y + centerline)
        gr.DrawLine(rwyPen, pp.X - centerline, pp.Y - centerline, pp.X + centerline, pp.Y + centerline)
        gr.DrawLine(rwyPen, pp.X - centerline, pp.Y + centerline, pp.X + centerline, pp.Y - centerline)

        gr.Dispose()
    End Sub
    ''' <summary>
    ''' Paints one object's feature footprints as filled black boxes. Each feature entry gives a
    ''' class index, an offset from the object in feet and a facing. The class's visType(0) selects
    ''' the size box in fclsMain.HDRTable that CreateHitbox uses.
    ''' </summary>
    Private Sub AddFeatures(ByRef NewBit As Bitmap, ThisObj As Integer, ShiftFromCenter As PointF, FeetPerPx As Single, pSizeW As Single, pSizeH As Single)
        Dim LastFeature As Integer
        Dim i As Integer
        Dim n As Integer
        Dim gr As Graphics
        gr = Graphics.FromImage(NewBit)
        Dim fill As System.Drawing.Color
        fill = Color.White
        ' CreateHitbox divides by ScaleFact, so ScaleFact must hold this call's feet-per-pixel
        ' before any box is built.
        ScaleFact = FeetPerPx

        Dim o As Integer
        Dim Idx As Integer
        Dim Typ As Integer
        Dim DType As Integer
        Dim Spot As Point

        Dim fcts As Single
        Dim pFeat As PointF

        ' The object's features are a contiguous run of Features entries starting at FirstFeature
        ' in the feature entry table.
        LastFeature = Me.m_ObjectDataEntries(ThisObj).Features - 1
        For i = 0 To LastFeature


            n = Me.m_ObjectDataEntries(ThisObj).FirstFeature + i


            o = Me.m_FeatureEntryDataTable(n).Index
            ' The class index gives dataType, used for the feature flags, and classInfo_(2), the
            ' type DrawThisFeature filters on.
            If o >= 0 And o <= Me.m_classTableEntries.Length Then
                DType = Me.m_classTableEntries(o).dataType

                L.FixName(New String(fclsMain.FeatureDataEntries(DType).Name))
                Dim ftFlags As Integer
                ftFlags = fclsMain.FeatureDataEntries(DType).Flags

                Typ = Me.m_classTableEntries(o).vuClassData.classInfo_(2)
                Idx = Me.m_classTableEntries(o).visType(0)
                If DrawThisFeature(Typ, ftFlags) Then

                    pFeat.X = ShiftFromCenter.X + Me.m_FeatureEntryDataTable(n).Offset.x
                    pFeat.Y = ShiftFromCenter.Y + Me.m_FeatureEntryDataTable(n).Offset.y

                    Spot = GetChartPx(pFeat, FeetPerPx, pSizeW, pSizeH)


                    fcts = Me.m_FeatureEntryDataTable(n).Facing


                    ' FromArgb with three arguments gives an opaque colour, so the footprints are
                    ' solid black.
                    fill = Color.FromArgb(0, 0, 0)
                    Dim SolidBrush As New SolidBrush(fill)
                    ' The box is built around 0,0. Translate is prepended to the appended
                    ' RotateAt, so the matrix first moves the box to Spot and then rotates it by
                    ' Facing about Spot.
                    Dim hitboxColor As GraphicsPath = Me.CreateHitbox(Spot, Idx)
                    Dim matrix As New Matrix()
                    matrix.RotateAt(fcts, Spot, MatrixOrder.Append)
                    matrix.Translate(Spot.X, Spot.Y)
                    hitboxColor.Transform(matrix)
                    gr.FillPath(SolidBrush, hitboxColor)
                    matrix.Dispose()
                    hitboxColor.Dispose()
                End If
            End If
        Next
        gr.Dispose()
    End Sub
    ''' <summary>
    ''' Same as AddFeatures, but only for the charted objective and only for features whose
    ''' classInfo_(2) is 11. No DrawThisFeature filter is applied.
    ''' </summary>
    Private Sub AddCoverRunways(ByRef NewBit As Bitmap, ShiftFromCenter As PointF, FeetPerPx As Single, pSizeW As Single, pSizeH As Single)
        Dim LastFeature As Integer
        Dim i As Integer
        Dim n As Integer
        Dim gr As Graphics
        gr = Graphics.FromImage(NewBit)
        Dim fill As System.Drawing.Color
        fill = Color.White
        ScaleFact = FeetPerPx

        Dim o As Integer
        Dim Idx As Integer
        Dim Typ As Integer
        Dim DType As Integer
        Dim Spot As Point

        Dim fcts As Single
        Dim pFeat As PointF

        ' Uses m_Obj, set by CreateParkingList, so Rwys must have been built for this objective
        ' first.
        LastFeature = Me.m_ObjectDataEntries(m_Obj).Features - 1

        For i = 0 To LastFeature


            n = Me.m_ObjectDataEntries(m_Obj).FirstFeature + i


            o = Me.m_FeatureEntryDataTable(n).Index
            If o >= 0 And o <= Me.m_classTableEntries.Length Then
                DType = Me.m_classTableEntries(o).dataType

                L.FixName(New String(fclsMain.FeatureDataEntries(DType).Name))
                Dim ftFlags As Integer
                ftFlags = fclsMain.FeatureDataEntries(DType).Flags

                Typ = Me.m_classTableEntries(o).vuClassData.classInfo_(2)
                Idx = Me.m_classTableEntries(o).visType(0)
                If Typ = 11 Then

                    pFeat.X = ShiftFromCenter.X + Me.m_FeatureEntryDataTable(n).Offset.x
                    pFeat.Y = ShiftFromCenter.Y + Me.m_FeatureEntryDataTable(n).Offset.y

                    Spot = GetChartPx(pFeat, FeetPerPx, pSizeW, pSizeH)


                    fcts = Me.m_FeatureEntryDataTable(n).Facing

                    fill = Color.FromArgb(0, 0, 0)
                    Dim SolidBrush As New SolidBrush(fill)
                    Dim hitboxColor As GraphicsPath = Me.CreateHitbox(Spot, Idx)
                    Dim matrix As New Matrix()
                    matrix.RotateAt(fcts, Spot, MatrixOrder.Append)
                    matrix.Translate(Spot.X, Spot.Y)
                    hitboxColor.Transform(matrix)
                    gr.FillPath(SolidBrush, hitboxColor)
                    matrix.Dispose()
                    hitboxColor.Dispose()
                End If
            End If
        Next
        gr.Dispose()
    End Sub
    ''' <summary>
    ''' Draws icons for one object's features: a small line glyph for type 64 in group 30, a circled
    ''' T for type 2, and a circled ASR for type 28. It also draws a channel label and a dot with
    ''' three bar pairs for the first type 25 feature with flag 64 whose station has a nonzero
    ''' TCN_Range.
    ''' </summary>
    Private Sub AddIcons(ByRef NewBit As Bitmap, ThisObj As Integer, Objective As Integer, ShiftFromCenter As PointF, FeetPerPx As Single, pSizeW As Single, pSizeH As Single)
        Dim gr As Graphics
        gr = Graphics.FromImage(NewBit)

        Dim rwyFillColor As Color = Color.White
        Dim rwyPen As New Pen(Color.Black, 4)
        Dim pRwyPen As New Pen(Color.Red, 4)
        Dim fam As System.Drawing.FontFamily
        fam = FontFamily.GenericSansSerif
        ' Font sizes are 72, 56 and 32 ft in pixels and are not clamped. At 1.85 ft/px they are
        ' 39, 30 and 17.
        Dim rpmMid As Integer = 72 / FeetPerPx
        Dim rpmSmall As Integer = 56 / FeetPerPx
        Dim rpmWind As Integer = 32 / FeetPerPx
        Dim drawfont As New Font(fam, rpmMid, FontStyle.Bold)
        Dim drawfontSmall As New Font(fam, rpmSmall, FontStyle.Regular)
        Dim drawfontMiniSmall As New Font(fam, rpmWind, FontStyle.Regular)

        Dim n As Integer
        Dim i As Integer
        Dim o As Integer
        Dim Typ As Integer
        Dim Idx As Integer
        Dim Spot As Point
        Dim D1 As Integer
        Dim D1Type As Integer
        Dim D1Group As Integer
        Dim pFeat As PointF
        Dim f As String
        Dim ptext As Point
        Dim DF As Point
        Dim xo1 As Point
        Dim xo2 As Point
        Dim xo3 As Point
        Dim xo4 As Point
        Dim xo5 As Point
        Dim xo6 As Point
        Dim xo7 As Point
        Dim xo8 As Point
        Dim xo9 As Point
        Dim xo10 As Point
        Dim xo11 As Point
        Dim xo12 As Point
        Dim SpotLast As Point
        Dim blnILS As Boolean = False

        ' n is the last feature offset, so an object with zero features skips the loop.
        n = Me.m_ObjectDataEntries(ThisObj).Features - 1

        For i = 0 To n
            D1 = Me.m_ObjectDataEntries(ThisObj).FirstFeature + i
            o = Me.m_FeatureEntryDataTable(D1).Index
            If o >= 0 And o <= Me.m_classTableEntries.Length Then
                D1Type = Me.m_classTableEntries(o).dataType
                L.FixName(New String(fclsMain.FeatureDataEntries(D1Type).Name))
                Typ = Me.m_classTableEntries(o).vuClassData.classInfo_(2)
                D1Group = Me.m_classTableEntries(o).vuClassData.classInfo_(3)
                Idx = Me.m_classTableEntries(o).visType(0)
                pFeat.X = ShiftFromCenter.X + Me.m_FeatureEntryDataTable(D1).Offset.x
                pFeat.Y = ShiftFromCenter.Y + Me.m_FeatureEntryDataTable(D1).Offset.y

                Spot = GetChartPx(pFeat, FeetPerPx, pSizeW, pSizeH)

                ' This glyph uses fixed pixel sizes, placed 70 px below the feature, and does not
                ' scale with the map.
                If Typ = 64 And D1Group = 30 Then
                    Spot.Y = Spot.Y + 70
                    DF.X = Spot.X
                    DF.Y = Spot.Y - 50
                    xo1.X = Spot.X
                    xo1.Y = DF.Y - 20
                    xo2.X = DF.X - 10
                    xo2.Y = DF.Y - 4
                    xo3.X = xo2.X
                    xo3.Y = xo1.Y + 4
                    xo4.X = xo2.X - 20
                    xo4.Y = xo2.Y - 3
                    xo5.X = xo4.X
                    xo5.Y = xo3.Y + 3
                    gr.DrawLine(rwyPen, Spot, DF)
                    gr.DrawLine(rwyPen, DF, xo1)
                    gr.DrawLine(rwyPen, DF, xo2)
                    gr.DrawLine(rwyPen, xo1, xo3)
                    gr.DrawLine(rwyPen, xo2, xo3)
                    gr.DrawLine(rwyPen, xo2, xo4)
                    gr.DrawLine(rwyPen, xo4, xo5)
                    gr.DrawLine(rwyPen, xo5, xo3)

                End If
                Dim rdSpot As Single
                Dim rdSpotr As Single
                ' The circle is 120 ft across, about 65 px at 1.85 ft/px, with the label placed
                ' using font-size offsets.
                If Typ = 2 Then
                    rdSpot = 120 / FeetPerPx
                    rdSpotr = rdSpot / 2
                    f = "T"
                    ptext.Y = drawfontSmall.Size * 0.7
                    If f.Length > 2 Then
                        ptext.X = drawfontSmall.Size * 1.35
                    Else
                        ptext.X = drawfontSmall.Size * 0.6
                    End If


                    gr.DrawEllipse(rwyPen, Spot.X - rdSpotr, Spot.Y - rdSpotr, rdSpot, rdSpot)
                    gr.FillEllipse(New SolidBrush(Color.White), Spot.X - rdSpotr, Spot.Y - rdSpotr, rdSpot, rdSpot)

                    gr.DrawString(f, drawfontSmall, Brushes.Black, Spot.X - ptext.X, Spot.Y - ptext.Y)

                End If

                If Typ = 28 Then
                    rdSpot = 120 / FeetPerPx
                    rdSpotr = rdSpot / 2
                    f = "ASR"
                    ptext.Y = drawfontMiniSmall.Size * 0.85
                    If f.Length > 2 Then
                        ptext.X = drawfontMiniSmall.Size * 1.5
                    Else
                        ptext.X = drawfontMiniSmall.Size
                    End If


                    gr.DrawEllipse(rwyPen, Spot.X - rdSpotr, Spot.Y - rdSpotr, rdSpot, rdSpot)
                    gr.FillEllipse(New SolidBrush(Color.White), Spot.X - rdSpotr, Spot.Y - rdSpotr, rdSpot, rdSpot)

                    gr.DrawString(f, drawfontMiniSmall, Brushes.Black, Spot.X - ptext.X, Spot.Y - ptext.Y)

                End If

                'tacan
                If Not blnILS Then
                    If Typ = 25 Then
                        ' Flag 64 marks the type 25 features that DrawThisFeature leaves out; here
                        ' they get the channel icon instead. blnILS stops after the first one
                        ' drawn, so an object with several gets one label.
                        If (Me.m_FeatureDataEntries(D1Type).Flags And 64) <> 0 Then
                            Dim StationIndex As Integer
                            StationIndex = -1
                            Dim station As Integer
                            station = m_ObjectiveTable(Objective).campId
                            For j = 0 To m_StationIls.Length - 1
                                If m_StationIls(j).CampId = station Then
                                    StationIndex = j
                                End If
                            Next
                            If StationIndex <> -1 Then
                                If Not m_StationIls(StationIndex).TCN_Range = 0 Then
                                    blnILS = True
                                    Dim rdSpot2 As Integer = 60
                                    Dim rwLen As Integer = 180
                                    Dim rwWid As Integer = 300
                                    ' Dividing by FeetPerPx / 1.5 makes the gaps 30 and 90 ft in
                                    ' pixels. At 1.85 ft/px that is 16 and 49 px, and the half is
                                    ' 24 after Integer rounding.
                                    Dim RunwayIcsGap As Integer = 20 / (FeetPerPx / 1.5)
                                    Dim RunwayIcsGapMid As Integer = 60 / (FeetPerPx / 1.5)
                                    Dim RunwayIcsGapHalf As Integer = RunwayIcsGapMid / 2
                                    rdSpot = 20 / FeetPerPx
                                    rdSpotr = rdSpot / 2
                                    f = "CH " & CStr(m_StationIls(StationIndex).TCN_Channel) & m_StationIls(StationIndex).TCN_Band
                                    ' The negative Y offset puts the channel text 1.5 font sizes
                                    ' below the dot. It is shifted left by half its length in font
                                    ' sizes so it sits roughly centred.
                                    ptext.Y = drawfont.Size * -1.5
                                    If f.Length > 2 Then
                                        ptext.X = drawfont.Size * f.Length / 2
                                    Else
                                        ptext.X = drawfont.Size
                                    End If
                                    gr.DrawString(f, drawfont, Brushes.Black, Spot.X - ptext.X, (Spot.Y - ptext.Y))


                                    gr.DrawEllipse(rwyPen, Spot.X - rdSpotr, Spot.Y - rdSpotr, rdSpot, rdSpot)
                                    gr.FillEllipse(New SolidBrush(Color.Black), Spot.X - rdSpotr, Spot.Y - rdSpotr, rdSpot, rdSpot)
                                    ' There are three arms, at bearings 60°, 180° and 300°
                                    ' clockwise from up. Each arm gets a bar across it
                                    ' RunwayIcsGapMid out and another RunwayIcsGapHalf out, joined
                                    ' at their ends. The inner bars of neighbouring arms are then
                                    ' linked to close the outline.
                                    SpotLast.X = Spot.X + Math.Sin(L.DTR * rdSpot2) * RunwayIcsGapMid
                                    SpotLast.Y = Spot.Y - Math.Cos(L.DTR * rdSpot2) * RunwayIcsGapMid
                                    xo1.X = SpotLast.X + Math.Cos(L.DTR * (0 - rdSpot2)) * RunwayIcsGap
                                    xo1.Y = SpotLast.Y - Math.Sin(L.DTR * (0 - rdSpot2)) * RunwayIcsGap
                                    xo2.X = SpotLast.X + Math.Cos(L.DTR * (rdSpot2 + rdSpot2)) * RunwayIcsGap
                                    xo2.Y = SpotLast.Y - Math.Sin(L.DTR * (rdSpot2 + rdSpot2)) * RunwayIcsGap
                                    gr.DrawLine(rwyPen, xo1, xo2)
                                    SpotLast.X = Spot.X + Math.Sin(L.DTR * rdSpot2) * RunwayIcsGapHalf
                                    SpotLast.Y = Spot.Y - Math.Cos(L.DTR * rdSpot2) * RunwayIcsGapHalf
                                    xo3.X = SpotLast.X + Math.Cos(L.DTR * (0 - rdSpot2)) * RunwayIcsGap
                                    xo3.Y = SpotLast.Y - Math.Sin(L.DTR * (0 - rdSpot2)) * RunwayIcsGap
                                    xo4.X = SpotLast.X + Math.Cos(L.DTR * (rdSpot2 + rdSpot2)) * RunwayIcsGap
                                    xo4.Y = SpotLast.Y - Math.Sin(L.DTR * (rdSpot2 + rdSpot2)) * RunwayIcsGap

                                    gr.DrawLine(rwyPen, xo3, xo1)
                                    gr.DrawLine(rwyPen, xo4, xo2)


                                    SpotLast.X = Spot.X + Math.Sin(L.DTR * rwLen) * RunwayIcsGapMid
                                    SpotLast.Y = Spot.Y - Math.Cos(L.DTR * rwLen) * RunwayIcsGapMid
                                    xo5.X = SpotLast.X + Math.Cos(L.DTR * (0 - rwLen)) * RunwayIcsGap
                                    xo5.Y = SpotLast.Y - Math.Sin(L.DTR * (0 - rwLen)) * RunwayIcsGap
                                    xo6.X = SpotLast.X + Math.Cos(L.DTR * (rwLen + rwLen)) * RunwayIcsGap
                                    xo6.Y = SpotLast.Y - Math.Sin(L.DTR * (rwLen + rwLen)) * RunwayIcsGap
                                    gr.DrawLine(rwyPen, xo5, xo6)
                                    SpotLast.X = Spot.X + Math.Sin(L.DTR * rwLen) * RunwayIcsGapHalf
                                    SpotLast.Y = Spot.Y - Math.Cos(L.DTR * rwLen) * RunwayIcsGapHalf
                                    xo7.X = SpotLast.X + Math.Cos(L.DTR * (0 - rwLen)) * RunwayIcsGap
                                    xo7.Y = SpotLast.Y - Math.Sin(L.DTR * (0 - rwLen)) * RunwayIcsGap
                                    xo8.X = SpotLast.X + Math.Cos(L.DTR * (rwLen + rwLen)) * RunwayIcsGap
                                    xo8.Y = SpotLast.Y - Math.Sin(L.DTR * (rwLen + rwLen)) * RunwayIcsGap

                                    gr.DrawLine(rwyPen, xo7, xo5)
                                    gr.DrawLine(rwyPen, xo8, xo6)

                                    SpotLast.X = Spot.X + Math.Sin(L.DTR * rwWid) * RunwayIcsGapMid
                                    SpotLast.Y = Spot.Y - Math.Cos(L.DTR * rwWid) * RunwayIcsGapMid
                                    xo9.X = SpotLast.X + Math.Cos(L.DTR * (0 - rwWid)) * RunwayIcsGap
                                    xo9.Y = SpotLast.Y - Math.Sin(L.DTR * (0 - rwWid)) * RunwayIcsGap
                                    xo10.X = SpotLast.X + Math.Cos(L.DTR * (rwWid + rwWid)) * RunwayIcsGap
                                    xo10.Y = SpotLast.Y - Math.Sin(L.DTR * (rwWid + rwWid)) * RunwayIcsGap
                                    gr.DrawLine(rwyPen, xo9, xo10)
                                    SpotLast.X = Spot.X + Math.Sin(L.DTR * rwWid) * RunwayIcsGapHalf
                                    SpotLast.Y = Spot.Y - Math.Cos(L.DTR * rwWid) * RunwayIcsGapHalf
                                    xo11.X = SpotLast.X + Math.Cos(L.DTR * (0 - rwWid)) * RunwayIcsGap
                                    xo11.Y = SpotLast.Y - Math.Sin(L.DTR * (0 - rwWid)) * RunwayIcsGap
                                    xo12.X = SpotLast.X + Math.Cos(L.DTR * (rwWid + rwWid)) * RunwayIcsGap
                                    xo12.Y = SpotLast.Y - Math.Sin(L.DTR * (rwWid + rwWid)) * RunwayIcsGap

                                    gr.DrawLine(rwyPen, xo11, xo9)
                                    gr.DrawLine(rwyPen, xo12, xo10)
                                    gr.DrawLine(rwyPen, xo3, xo8)
                                    gr.DrawLine(rwyPen, xo7, xo12)
                                    gr.DrawLine(rwyPen, xo11, xo4)

                                End If
                            End If

                        End If
                    End If
                End If
            End If

        Next
        gr.Dispose()
    End Sub

    ''' <summary>
    ''' Draws arrestor gear from SupportPt entries taken in pairs. Each pair gets a cross at its
    ''' pixel midpoint and a line between its two ends, each end pushed 1.3 half-lengths along
    ''' objC.Track from the midpoint. A cable one half-length long leaves each end at Track − 90,
    ''' ending in two strokes 0.4 half-lengths long at ±25° from Track + 90.
    ''' </summary>
    Private Sub AddArrestor(ByRef NewBit As Bitmap, ShiftFromCenter As PointF, FeetPerPix As Single)
        Dim gr As Graphics
        gr = Graphics.FromImage(NewBit)

        Dim pf As PointF
        Dim pp1 As PointF
        Dim pp2 As PointF
        Dim pc As PointF
        Dim pCable As Point
        Dim pTop1 As Point
        Dim pTop2 As Point
        Dim pLine1 As Point
        Dim pLine2 As Point
        Dim pLine3 As Point
        Dim hed As Single
        Dim CordLenM As Integer
        Dim rwyPen As New Pen(Color.Black, 4)
        Dim arrAngle As Integer = 25

        For i = 0 To Rwys.Length - 1
            ' Floor(Length / 2) gives the number of pairs, so five support points give two pairs
            ' and the odd last point is ignored.
            For j = 0 To CInt(Math.Floor(Rwys(i).SupportPt.Length / 2)) - 1
                Dim spLast As Single

                spLast = j * 2
                pf.X = ShiftFromCenter.X + Rwys(i).SupportPt(spLast).xOffset
                pf.Y = ShiftFromCenter.Y + Rwys(i).SupportPt(spLast).yOffset
                pp1 = GetChartPx(pf, FeetPerPix, NewBit.Width, NewBit.Height)

                pf.X = ShiftFromCenter.X + Rwys(i).SupportPt(spLast + 1).xOffset
                pf.Y = ShiftFromCenter.Y + Rwys(i).SupportPt(spLast + 1).yOffset
                pp2 = GetChartPx(pf, FeetPerPix, NewBit.Width, NewBit.Height)
                pc.X = (pp1.X + pp2.X) / 2
                pc.Y = (pp1.Y + pp2.Y) / 2
                gr.DrawLine(rwyPen, pc.X - 16, pc.Y - 16, pc.X + 16, pc.Y + 16)
                gr.DrawLine(rwyPen, pc.X + 16, pc.Y - 16, pc.X - 16, pc.Y + 16)

                Dim aLine As Single
                Dim pLen As Single
                aLine = objC.Track(pc, pp1)
                Dim AgaiLen As Single
                pLen = objC.Distance(pc, pp1)
                AgaiLen = pLen * 1.3
                Dim xs As Integer
                xs = pLen * 0.4
                pp1.X = pp1.X + Math.Cos(L.DTR * aLine) * AgaiLen
                pp1.Y = pp1.Y + Math.Sin(L.DTR * aLine) * AgaiLen
                pCable.X = pp1.X + Math.Cos(L.DTR * (aLine - 90)) * pLen
                pCable.Y = pp1.Y + Math.Sin(L.DTR * (aLine - 90)) * pLen

                pTop1.X = pCable.X + Math.Cos(L.DTR * (aLine + 90 - arrAngle)) * xs
                pTop1.Y = pCable.Y + Math.Sin(L.DTR * (aLine + 90 - arrAngle)) * xs

                pTop2.X = pCable.X + Math.Cos(L.DTR * (aLine + 90 + arrAngle)) * xs
                pTop2.Y = pCable.Y + Math.Sin(L.DTR * (aLine + 90 + arrAngle)) * xs

                aLine = objC.Track(pc, pp2)
                pp2.X = pp2.X + Math.Cos(L.DTR * aLine) * AgaiLen
                pp2.Y = pp2.Y + Math.Sin(L.DTR * aLine) * AgaiLen
                pLine1.X = pp2.X + Math.Cos(L.DTR * (aLine - 90)) * pLen
                pLine1.Y = pp2.Y + Math.Sin(L.DTR * (aLine - 90)) * pLen
                pLine2.X = pLine1.X + Math.Cos(L.DTR * (aLine + 90 - arrAngle)) * xs
                pLine2.Y = pLine1.Y + Math.Sin(L.DTR * (aLine + 90 - arrAngle)) * xs
                pLine3.X = pLine1.X + Math.Cos(L.DTR * (aLine + 90 + arrAngle)) * xs
                pLine3.Y = pLine1.Y + Math.Sin(L.DTR * (aLine + 90 + arrAngle)) * xs


                gr.DrawLine(rwyPen, pp1.X, pp1.Y, pp2.X, pp2.Y)
                'Cable1
                gr.DrawLine(rwyPen, pp1.X, pp1.Y, pCable.X, pCable.Y)
                'Cable2
                gr.DrawLine(rwyPen, pp2.X, pp2.Y, pLine1.X, pLine1.Y)
                'Arrestor1 Top
                gr.DrawLine(rwyPen, pCable.X, pCable.Y, pTop1.X, pTop1.Y)

                gr.DrawLine(rwyPen, pCable.X, pCable.Y, pTop2.X, pTop2.Y)
                'Arrestor1 bottom
                gr.DrawLine(rwyPen, pLine1.X, pLine1.Y, pLine2.X, pLine2.Y)

                gr.DrawLine(rwyPen, pLine1.X, pLine1.Y, pLine3.X, pLine3.Y)
            Next
        Next

        gr.Dispose()
    End Sub

    ''' <summary>
    ''' Returns a closed rectangle in pixels around 0,0, built from the parent's min/max box in
    ''' HDRTable. It returns an empty path when there is no table or ParentNr is past its length.
    ''' The X range, negated, becomes the path's Y, and the Y range becomes the path's X.
    ''' </summary>
    Private Function CreateHitbox(Center As Point, ParentNr As Integer) As GraphicsPath
        Dim hitbox As New GraphicsPath()
        Dim TopRight As Single
        Dim RightLeft As Single
        Dim BottomRight As Single
        Dim BottomLeft As Single
        Dim TopOne As PointF
        Dim TopTwo As PointF
        Dim BottomOne As PointF
        Dim BottomTwo As PointF

        If fclsMain.HDRTable.Parents Is Nothing Then
            Return hitbox
        ElseIf ParentNr > fclsMain.HDRTable.Parents.Length Then
            Return hitbox
        End If

        ' Min and max are ordered first, so a box stored with swapped limits gives the same
        ' rectangle.
        If fclsMain.HDRTable.Parents(ParentNr).maxX >= fclsMain.HDRTable.Parents(ParentNr).minX Then
            TopRight = fclsMain.HDRTable.Parents(ParentNr).maxX / ScaleFact
            RightLeft = fclsMain.HDRTable.Parents(ParentNr).minX / ScaleFact
        Else
            TopRight = fclsMain.HDRTable.Parents(ParentNr).minX / ScaleFact
            RightLeft = fclsMain.HDRTable.Parents(ParentNr).maxX / ScaleFact
        End If

        If fclsMain.HDRTable.Parents(ParentNr).maxY >= fclsMain.HDRTable.Parents(ParentNr).minY Then
            BottomRight = fclsMain.HDRTable.Parents(ParentNr).maxY / ScaleFact
            BottomLeft = fclsMain.HDRTable.Parents(ParentNr).minY / ScaleFact
        Else
            BottomRight = fclsMain.HDRTable.Parents(ParentNr).minY / ScaleFact
            BottomLeft = fclsMain.HDRTable.Parents(ParentNr).maxY / ScaleFact
        End If

        ' Example: minX −10, maxX 30, minY −5, maxY 5 at 2 ft/px give corners (2.5, 5), (2.5,
        ' −15), (−2.5, −15) and (−2.5, 5).
        TopRight *= -1
        RightLeft *= -1

        TopOne.Y = RightLeft
        TopOne.X = BottomRight

        TopTwo.Y = TopRight
        TopTwo.X = BottomRight

        BottomOne.Y = TopRight
        BottomOne.X = BottomLeft

        BottomTwo.Y = RightLeft
        BottomTwo.X = BottomLeft

        hitbox.AddLine(TopOne, TopTwo)
        hitbox.AddLine(TopTwo, BottomOne)
        hitbox.AddLine(BottomOne, BottomTwo)
        hitbox.AddLine(BottomTwo, TopOne)

        Return hitbox

    End Function

    ''' <summary>
    ''' Decides whether AddFeatures paints a feature. Only listed type codes pass; type 25 with flag
    ''' bit 64 is held back for AddIcons' channel icon; and type 49 is always refused, even though
    ''' it appears in the list.
    ''' </summary>
    Private Function DrawThisFeature(ByVal fType As Integer, ByVal FeatFlags As Integer) As Boolean
        Dim blnDraw As Boolean = True

        If fType <> 21 And fType <> 39 And fType <> 3 And fType <> 35 And fType <> 52 And fType <> 4 And fType <> 9 And
                fType <> 54 And fType <> 2 And fType <> 7 And fType <> 8 And fType <> 53 And fType <> 10 And fType <> 9 And
                fType <> 6 And fType <> 14 And fType <> 55 And fType <> 49 And fType <> 45 And fType <> 22 And fType <> 44 And
                fType <> 62 And fType <> 25 And fType <> 59 And fType <> 11 And fType <> 21 And fType <> 29 And fType <> 31 And
                fType <> 19 And fType <> 34 And fType <> 51 And fType <> 63 And fType <> 43 And fType <> 48 And fType <> 56 And
                fType <> 61 And fType <> 12 And fType <> 37 Then
            blnDraw = False
        End If
        If fType = 25 Then
            If (FeatFlags And 64) <> 0 Then
                Return False
            End If
        End If
        If fType = 49 Then
            Return False
        Else
            Return blnDraw
        End If

    End Function

    ''' <summary>
    ''' Must run before CreateParkingList or CreateParkingListTemp, whose FeetToCoordsBoth calls use
    ''' these objC settings.
    ''' </summary>
    Public Sub SetData()
        objC.FALCON_ORIGIN_LAT = m_FALCON_ORIGIN_LAT
        objC.FALCON_ORIGIN_LONG = m_FALCON_ORIGIN_LONG
        objC.CampW = m_CampW
        objC.CampH = m_CampH
        objC.EnableNewTerrain = fclsMain.g_bEnableNewTerrain
        objC.TransverseMercatorMeta = fclsMain.TransverseMercatorMeta
    End Sub
    ''' <summary>
    ''' Ground mode hides the runway picker and most option boxes and forces every drawing option on
    ''' except colour spots. It also hides the grid and moves the remaining controls into one row
    ''' above the viewer.
    ''' </summary>
    Public Sub SetChartType()
        If m_GroundChart = True Then
            Me.numRwy.Visible = False
            Me.lblRunway.Visible = False
            Me.lblRwyName.Visible = False
            Me.lblHdg.Visible = False
            Me.lblHeading.Visible = False
            chbAllTaxiways.Checked = True
            chbColorSpots.Checked = False
            chbDrawFeatures.Checked = True
            chbFullRwyInView.Checked = True
            chbHeliSpots.Checked = True
            chbParkingSpots.Checked = True
            chbTaxiLetter.Checked = True
            chbAllTaxiways.Visible = False
            chbColorSpots.Visible = False
            chbDrawFeatures.Visible = False
            chbFullRwyInView.Visible = False
            chbHeliSpots.Visible = False
            chbParkingSpots.Visible = False
            chbTaxiLetter.Visible = True
            dgvParking.Visible = False
            cntParking.Location = New Point(12, 77)
            chbTaxiLetter.Location = New Point(cntParking.Location.X + 20, 20)
            chbRoundUp.Location = New Point(chbTaxiLetter.Location.X + chbTaxiLetter.Width + 15, 14)
            chbRoundDown.Location = New Point(chbRoundUp.Location.X, 39)
            numScalling.Location = New Point(chbRoundUp.Location.X + chbRoundUp.Width + 20, 16)
            lblScalling.Location = New Point(numScalling.Location.X + numScalling.Width + 5, 21)
            chbAtcBox.Location = New Point(lblScalling.Location.X + lblScalling.Width + 20, 20)
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds Rwys for the charted objective from its point-data headers. Up to eleven headers
    ''' from PtDataIndex are read, stopping after one whose nextHeader is 0. The first pass makes
    ''' one runway per type 1 header, with spots (types 11, 12) and taxi points (3, 15), and
    ''' collects helipads (16) from type 14 headers. The second pass adds type 8 points as RwyPt and
    ''' type 9 points as SupportPt.
    ''' </summary>
    Public Sub CreateParkingList()
        Dim TypePos As Integer
        Dim [Class] As Integer
        Dim Rwy As Integer
        Dim i As Integer
        Dim fo As Integer
        Dim fp As Integer
        Dim fsp As Integer
        Dim fc As Integer
        Dim fv As Integer
        Dim ObjFeetX As Single
        Dim ObjFeetY As Single
        Dim SpotX As Single
        Dim SpotY As Single
        Dim North As String
        Dim newPosn As PointF
        Dim Shdg As Single
        Dim HeliPt() As F4Structs.HeliSpots = New F4Structs.HeliSpots() {}
        ' Rwys is emptied first, so an objective that is not class 1 or 2 ends up with no runways.
        ReDim Rwys(-1)

        TypePos = m_ObjectiveTable(m_ObjNr).entityType - 100

        If TypePos > 0 And TypePos < Me.m_classTableEntries.Length Then
            [Class] = m_classTableEntries(TypePos).vuClassData.classInfo_(2)
            If [Class] = 1 Or [Class] = 2 Then


                If fclsMain.MinorPart >= 35 And fclsMain.Build >= 20434 And fclsMain.intFileVer >= 103 Then
                    ObjFeetX = ObjectiveTable(m_ObjNr).simPostion.x
                    ObjFeetY = ObjectiveTable(m_ObjNr).simPostion.y

                Else
                    ObjFeetX = (m_ObjectiveTable(m_ObjNr).x + 0.5) * P.KM_TO_FT
                    ObjFeetY = (m_ObjectiveTable(m_ObjNr).y + 0.5) * P.KM_TO_FT
                End If

                ' Variation is 0 without fclsMain.blnGotMagVar. MagHdg is Heading minus variation,
                ' rounded, so heading 95 with variation −4 gives 99.
                If fclsMain.blnGotMagVar Then
                    newPosn.X = ObjFeetX
                    newPosn.Y = ObjFeetY
                    Shdg = fclsMain.GetMagVar(newPosn)

                Else
                    Shdg = 0
                End If

                ' m_Obj is kept for the charted objective's feature, cover and icon layers.
                m_Obj = m_classTableEntries(TypePos).dataType
                L.FixName(New String(m_ObjectDataEntries(m_Obj).Name))

                fp = m_ObjectDataEntries(m_Obj).PtDataIndex

                Dim nxtStart As Integer
                nxtStart = -1
                For i = fp To fp + 10
                    nxtStart = m_PtHeaderDataEntries(i).nextHeader
                    If m_PtHeaderDataEntries(i).type = 1 Then
                        ReDim Preserve Rwys(Rwys.Length)
                        Rwy = Rwys.Length - 1
                        ReDim Rwys(Rwy).Spots(-1)
                        ReDim Rwys(Rwy).TaxiPt(-1)
                        ReDim Rwys(Rwy).RwyPt(-1)
                        ReDim Rwys(Rwy).SupportPt(-1)
                        fo = m_PtHeaderDataEntries(i).first
                        fc = m_PtHeaderDataEntries(i).count
                        ' Prio links this runway to its corner and support points in the second
                        ' pass.
                        Rwys(Rwy).Prio = m_PtHeaderDataEntries(i).runwayNum
                        Rwys(Rwy).Heading = m_PtHeaderDataEntries(i).data
                        Rwys(Rwy).LtRt = m_PtHeaderDataEntries(i).ltrt
                        Rwys(Rwy).Var = Shdg
                        Rwys(Rwy).MagHdg = Math.Round(Rwys(Rwy).Heading - Shdg, 0)

                        For j = fo To fo + fc - 1
                            ' The whole range is checked once, so a header whose last index is
                            ' past the table contributes no spots or taxi points.
                            If ((fo + fc - 1) < Me.m_PtDataEntriesExtended.Length) Then
                                If (Me.PtDataEntriesExtendeds(j).type = 11) Or (Me.PtDataEntriesExtendeds(j).type = 12) Then
                                    ReDim Preserve Rwys(Rwy).Spots(Rwys(Rwy).Spots.Length)
                                    fsp = Rwys(Rwy).Spots.Length - 1
                                    ' Nr is the point's position inside the header range, the key
                                    ' that GetTaxiNr matches against.
                                    Rwys(Rwy).Spots(fsp).Nr = j - fo
                                    Rwys(Rwy).Spots(fsp).Type = Me.PtDataEntriesExtendeds(j).type
                                    Rwys(Rwy).Spots(fsp).xOffset = Me.PtDataEntriesExtendeds(j).xOffset
                                    Rwys(Rwy).Spots(fsp).yOffset = Me.PtDataEntriesExtendeds(j).yOffset
                                    Rwys(Rwy).Spots(fsp).FeetX = ObjFeetX + Me.PtDataEntriesExtendeds(j).xOffset
                                    Rwys(Rwy).Spots(fsp).FeetY = ObjFeetY + Me.PtDataEntriesExtendeds(j).yOffset
                                    Rwys(Rwy).Spots(fsp).Group = Me.PtDataEntriesExtendeds(j).parkingPointGroup
                                    SpotX = ObjFeetX + Me.PtDataEntriesExtendeds(j).xOffset
                                    SpotY = ObjFeetY + Me.PtDataEntriesExtendeds(j).yOffset
                                    North = ""
                                    North = objC.FeetToCoordsBoth(SpotY, SpotX)
                                    Rwys(Rwy).Spots(fsp).North = "N" & objC.GetNorthDeg(North)
                                    Rwys(Rwy).Spots(fsp).East = "E" & objC.GetEastDeg(North)

                                ElseIf (Me.PtDataEntriesExtendeds(j).type = 3) Or (Me.PtDataEntriesExtendeds(j).type = 15) Then
                                    ReDim Preserve Rwys(Rwy).TaxiPt(Rwys(Rwy).TaxiPt.Length)
                                    fv = Rwys(Rwy).TaxiPt.Length - 1
                                    Rwys(Rwy).TaxiPt(fv).Nr = j - fo
                                    ' rootIdx becomes Idx, the Nr of the taxi point this one
                                    ' connects to. AddTaxiChart treats 0 as connecting to the
                                    ' previous entry.
                                    Rwys(Rwy).TaxiPt(fv).Idx = Me.PtDataEntriesExtendeds(j).rootIdx
                                    Rwys(Rwy).TaxiPt(fv).Type = Me.PtDataEntriesExtendeds(j).type
                                    Rwys(Rwy).TaxiPt(fv).taxiwayLetter = Me.PtDataEntriesExtendeds(j).taxiwayLetter
                                    Rwys(Rwy).TaxiPt(fv).xOffset = Me.PtDataEntriesExtendeds(j).xOffset
                                    Rwys(Rwy).TaxiPt(fv).yOffset = Me.PtDataEntriesExtendeds(j).yOffset
                                    Rwys(Rwy).TaxiPt(fv).FeetX = ObjFeetX + Me.PtDataEntriesExtendeds(j).xOffset
                                    Rwys(Rwy).TaxiPt(fv).FeetY = ObjFeetY + Me.PtDataEntriesExtendeds(j).yOffset

                                End If
                            End If
                        Next
                    ElseIf m_PtHeaderDataEntries(i).type = 14 Then
                        fo = m_PtHeaderDataEntries(i).first
                        fc = m_PtHeaderDataEntries(i).count
                        For j = fo To fo + fc - 1

                            ' Heli points are checked one index at a time, so a range running past
                            ' the table still keeps the points that fit.
                            If j < Me.m_PtDataEntriesExtended.Length Then
                                If Me.PtDataEntriesExtendeds(j).type = 16 Then
                                    ReDim Preserve HeliPt(HeliPt.Length)
                                    fsp = HeliPt.Length - 1
                                    HeliPt(fsp).Nr = j - fo
                                    HeliPt(fsp).xOffset = Me.PtDataEntriesExtendeds(j).xOffset
                                    HeliPt(fsp).yOffset = Me.PtDataEntriesExtendeds(j).yOffset
                                    HeliPt(fsp).FeetX = ObjFeetX + Me.PtDataEntriesExtendeds(j).xOffset
                                    HeliPt(fsp).FeetY = ObjFeetY + Me.PtDataEntriesExtendeds(j).yOffset
                                    SpotX = ObjFeetX + Me.PtDataEntriesExtendeds(j).xOffset
                                    SpotY = ObjFeetY + Me.PtDataEntriesExtendeds(j).yOffset
                                    North = ""
                                    North = objC.FeetToCoordsBoth(SpotY, SpotX)
                                    HeliPt(fsp).North = "N" & objC.GetNorthDeg(North)
                                    HeliPt(fsp).East = "E" & objC.GetEastDeg(North)

                                End If
                            End If
                        Next
                    End If
                    ' Reading stops after the header whose nextHeader is 0, or after eleven
                    ' headers.
                    If nxtStart = 0 Then Exit For

                Next
                ' Second walk over the same headers. It has to run after the first, because it
                ' attaches points to runways by matching Prio.
                For i = fp To fp + 10
                    nxtStart = m_PtHeaderDataEntries(i).nextHeader
                    If m_PtHeaderDataEntries(i).type = 8 Then
                        fo = m_PtHeaderDataEntries(i).first
                        fc = m_PtHeaderDataEntries(i).count
                        Dim RunProdId As Integer
                        RunProdId = m_PtHeaderDataEntries(i).runwayNum
                        For j = fo To fo + fc - 1
                            If m_PtDataEntriesExtended(j).type = 8 Then
                                ' Every runway whose Prio equals runwayNum receives the points, so
                                ' runways sharing a number share corners and support points.
                                For k = 0 To Rwys.Length - 1
                                    If Rwys(k).Prio = RunProdId Then
                                        ReDim Preserve Rwys(k).RwyPt(Rwys(k).RwyPt.Length)
                                        fsp = Rwys(k).RwyPt.Length - 1
                                        Rwys(k).RwyPt(fsp).xOffset = m_PtDataEntriesExtended(j).xOffset
                                        Rwys(k).RwyPt(fsp).yOffset = m_PtDataEntriesExtended(j).yOffset
                                        Rwys(k).RwyPt(fsp).FeetX = ObjFeetX + m_PtDataEntriesExtended(j).xOffset
                                        Rwys(k).RwyPt(fsp).FeetY = ObjFeetY + m_PtDataEntriesExtended(j).yOffset
                                    End If
                                Next

                            End If

                            If m_PtDataEntriesExtended(j).type = 9 Then
                                For k = 0 To Rwys.Length - 1
                                    If Rwys(k).Prio = RunProdId Then
                                        ReDim Preserve Rwys(k).SupportPt(Rwys(k).SupportPt.Length)
                                        fsp = Rwys(k).SupportPt.Length - 1
                                        Rwys(k).SupportPt(fsp).xOffset = m_PtDataEntriesExtended(j).xOffset
                                        Rwys(k).SupportPt(fsp).yOffset = m_PtDataEntriesExtended(j).yOffset
                                        Rwys(k).SupportPt(fsp).FeetX = ObjFeetX + m_PtDataEntriesExtended(j).xOffset
                                        Rwys(k).SupportPt(fsp).FeetY = ObjFeetY + m_PtDataEntriesExtended(j).yOffset
                                    End If
                                Next

                            End If

                        Next
                    End If

                    If nxtStart = 0 Then Exit For

                Next


            End If
        End If
        ' Every runway gets its own copy of the heli list, so drawing and the grid can read it
        ' from whichever runway is selected.
        For i = 0 To Rwys.Length - 1

            ReDim Rwys(i).HeliPt(-1)
            For j = 0 To HeliPt.Length - 1
                ReDim Preserve Rwys(i).HeliPt(Rwys(i).HeliPt.Length)
                Rwys(i).HeliPt(j).Nr = HeliPt(j).Nr
                Rwys(i).HeliPt(j).xOffset = HeliPt(j).xOffset
                Rwys(i).HeliPt(j).yOffset = HeliPt(j).yOffset
                Rwys(i).HeliPt(j).FeetX = HeliPt(j).FeetX
                Rwys(i).HeliPt(j).FeetY = HeliPt(j).FeetY
                Rwys(i).HeliPt(j).North = HeliPt(j).North
                Rwys(i).HeliPt(j).East = HeliPt(j).East
            Next
        Next
        ' Rwy is the last runway index, so Maximum equals the number of runways found. With none,
        ' Rwy stays 0 and Maximum is 1.
        numRwy.Maximum = Rwy + 1

    End Sub
    ''' <summary>
    ''' Same header walk as CreateParkingList, but for any objective index. It writes RwysTemp and
    ''' leaves m_Obj and numRwy untouched, and is called once per neighbour by AddOtherObj.
    ''' </summary>
    Public Sub CreateParkingListTemp(ThisObjNr As Integer)
        Dim TypePos As Integer
        Dim [Class] As Integer
        Dim Rwy As Integer
        Dim i As Integer
        Dim fo As Integer
        Dim fp As Integer
        Dim fsp As Integer
        Dim fc As Integer
        Dim fv As Integer
        Dim ObjFeetX As Single
        Dim ObjFeetY As Single
        Dim SpotX As Single
        Dim SpotY As Single
        Dim North As String
        Dim newPosn As PointF
        Dim Shdg As Single
        Dim HeliPt() As F4Structs.HeliSpots = New F4Structs.HeliSpots() {}
        ReDim RwysTemp(-1)

        TypePos = m_ObjectiveTable(ThisObjNr).entityType - 100

        If TypePos > 0 And TypePos < Me.m_classTableEntries.Length Then
            [Class] = m_classTableEntries(TypePos).vuClassData.classInfo_(2)
            If [Class] = 1 Or [Class] = 2 Then

                If fclsMain.MinorPart >= 35 And fclsMain.Build >= 20434 And fclsMain.intFileVer >= 103 Then
                    ObjFeetX = m_ObjectiveTable(ThisObjNr).simPostion.x
                    ObjFeetY = m_ObjectiveTable(ThisObjNr).simPostion.y

                Else
                    ObjFeetX = (m_ObjectiveTable(ThisObjNr).x + 0.5) * P.KM_TO_FT
                    ObjFeetY = (m_ObjectiveTable(ThisObjNr).y + 0.5) * P.KM_TO_FT
                End If

                If fclsMain.blnGotMagVar Then
                    newPosn.X = ObjFeetX
                    newPosn.Y = ObjFeetY
                    Shdg = fclsMain.GetMagVar(newPosn)

                Else
                    Shdg = 0
                End If

                Dim g As Integer
                g = m_classTableEntries(TypePos).dataType
                L.FixName(New String(m_ObjectDataEntries(g).Name))

                fp = m_ObjectDataEntries(g).PtDataIndex

                Dim nxtStart As Integer
                nxtStart = -1
                For i = fp To fp + 10
                    nxtStart = m_PtHeaderDataEntries(i).nextHeader
                    If m_PtHeaderDataEntries(i).type = 1 Then
                        ReDim Preserve RwysTemp(RwysTemp.Length)
                        Rwy = RwysTemp.Length - 1
                        ReDim RwysTemp(Rwy).Spots(-1)
                        ReDim RwysTemp(Rwy).TaxiPt(-1)
                        ReDim RwysTemp(Rwy).RwyPt(-1)
                        ReDim RwysTemp(Rwy).SupportPt(-1)
                        fo = m_PtHeaderDataEntries(i).first
                        fc = m_PtHeaderDataEntries(i).count
                        RwysTemp(Rwy).Prio = m_PtHeaderDataEntries(i).runwayNum
                        RwysTemp(Rwy).Heading = m_PtHeaderDataEntries(i).data
                        RwysTemp(Rwy).LtRt = m_PtHeaderDataEntries(i).ltrt
                        RwysTemp(Rwy).Var = Shdg
                        RwysTemp(Rwy).MagHdg = Math.Round(RwysTemp(Rwy).Heading - Shdg, 0)

                        For j = fo To fo + fc - 1
                            If ((fo + fc - 1) < Me.m_PtDataEntriesExtended.Length) Then
                                If (Me.PtDataEntriesExtendeds(j).type = 11) Or (Me.PtDataEntriesExtendeds(j).type = 12) Then
                                    ReDim Preserve RwysTemp(Rwy).Spots(RwysTemp(Rwy).Spots.Length)
                                    fsp = RwysTemp(Rwy).Spots.Length - 1
                                    RwysTemp(Rwy).Spots(fsp).Nr = j - fo
                                    RwysTemp(Rwy).Spots(fsp).Type = Me.PtDataEntriesExtendeds(j).type
                                    RwysTemp(Rwy).Spots(fsp).xOffset = Me.PtDataEntriesExtendeds(j).xOffset
                                    RwysTemp(Rwy).Spots(fsp).yOffset = Me.PtDataEntriesExtendeds(j).yOffset
                                    RwysTemp(Rwy).Spots(fsp).FeetX = ObjFeetX + Me.PtDataEntriesExtendeds(j).xOffset
                                    RwysTemp(Rwy).Spots(fsp).FeetY = ObjFeetY + Me.PtDataEntriesExtendeds(j).yOffset
                                    RwysTemp(Rwy).Spots(fsp).Group = Me.PtDataEntriesExtendeds(j).parkingPointGroup
                                    SpotX = ObjFeetX + Me.PtDataEntriesExtendeds(j).xOffset
                                    SpotY = ObjFeetY + Me.PtDataEntriesExtendeds(j).yOffset
                                    North = ""
                                    North = objC.FeetToCoordsBoth(SpotY, SpotX)
                                    RwysTemp(Rwy).Spots(fsp).North = "N" & objC.GetNorthDeg(North)
                                    RwysTemp(Rwy).Spots(fsp).East = "E" & objC.GetEastDeg(North)

                                ElseIf (Me.PtDataEntriesExtendeds(j).type = 3) Or (Me.PtDataEntriesExtendeds(j).type = 15) Then
                                    ReDim Preserve RwysTemp(Rwy).TaxiPt(RwysTemp(Rwy).TaxiPt.Length)
                                    fv = RwysTemp(Rwy).TaxiPt.Length - 1
                                    RwysTemp(Rwy).TaxiPt(fv).Nr = j - fo
                                    RwysTemp(Rwy).TaxiPt(fv).Idx = Me.PtDataEntriesExtendeds(j).rootIdx
                                    RwysTemp(Rwy).TaxiPt(fv).Type = Me.PtDataEntriesExtendeds(j).type
                                    RwysTemp(Rwy).TaxiPt(fv).taxiwayLetter = Me.PtDataEntriesExtendeds(j).taxiwayLetter
                                    RwysTemp(Rwy).TaxiPt(fv).xOffset = Me.PtDataEntriesExtendeds(j).xOffset
                                    RwysTemp(Rwy).TaxiPt(fv).yOffset = Me.PtDataEntriesExtendeds(j).yOffset
                                    RwysTemp(Rwy).TaxiPt(fv).FeetX = ObjFeetX + Me.PtDataEntriesExtendeds(j).xOffset
                                    RwysTemp(Rwy).TaxiPt(fv).FeetY = ObjFeetY + Me.PtDataEntriesExtendeds(j).yOffset

                                End If
                            End If
                        Next
                    ElseIf m_PtHeaderDataEntries(i).type = 14 Then
                        fo = m_PtHeaderDataEntries(i).first
                        fc = m_PtHeaderDataEntries(i).count
                        For j = fo To fo + fc - 1

                            If j < Me.m_PtDataEntriesExtended.Length Then
                                If Me.PtDataEntriesExtendeds(j).type = 16 Then
                                    ReDim Preserve HeliPt(HeliPt.Length)
                                    fsp = HeliPt.Length - 1
                                    HeliPt(fsp).Nr = j - fo
                                    HeliPt(fsp).xOffset = Me.PtDataEntriesExtendeds(j).xOffset
                                    HeliPt(fsp).yOffset = Me.PtDataEntriesExtendeds(j).yOffset
                                    HeliPt(fsp).FeetX = ObjFeetX + Me.PtDataEntriesExtendeds(j).xOffset
                                    HeliPt(fsp).FeetY = ObjFeetY + Me.PtDataEntriesExtendeds(j).yOffset
                                    SpotX = ObjFeetX + Me.PtDataEntriesExtendeds(j).xOffset
                                    SpotY = ObjFeetY + Me.PtDataEntriesExtendeds(j).yOffset
                                    North = ""
                                    North = objC.FeetToCoordsBoth(SpotY, SpotX)
                                    HeliPt(fsp).North = "N" & objC.GetNorthDeg(North)
                                    HeliPt(fsp).East = "E" & objC.GetEastDeg(North)

                                End If
                            End If
                        Next
                    End If
                    If nxtStart = 0 Then Exit For

                Next
                For i = fp To fp + 10
                    nxtStart = m_PtHeaderDataEntries(i).nextHeader
                    If m_PtHeaderDataEntries(i).type = 8 Then
                        fo = m_PtHeaderDataEntries(i).first
                        fc = m_PtHeaderDataEntries(i).count
                        Dim RunProdId As Integer
                        RunProdId = m_PtHeaderDataEntries(i).runwayNum
                        For j = fo To fo + fc - 1
                            If m_PtDataEntriesExtended(j).type = 8 Then
                                For k = 0 To RwysTemp.Length - 1
                                    If RwysTemp(k).Prio = RunProdId Then
                                        ReDim Preserve RwysTemp(k).RwyPt(RwysTemp(k).RwyPt.Length)
                                        fsp = RwysTemp(k).RwyPt.Length - 1
                                        RwysTemp(k).RwyPt(fsp).xOffset = m_PtDataEntriesExtended(j).xOffset
                                        RwysTemp(k).RwyPt(fsp).yOffset = m_PtDataEntriesExtended(j).yOffset
                                        RwysTemp(k).RwyPt(fsp).FeetX = ObjFeetX + m_PtDataEntriesExtended(j).xOffset
                                        RwysTemp(k).RwyPt(fsp).FeetY = ObjFeetY + m_PtDataEntriesExtended(j).yOffset
                                    End If
                                Next

                            End If

                            If m_PtDataEntriesExtended(j).type = 9 Then
                                For k = 0 To RwysTemp.Length - 1
                                    If RwysTemp(k).Prio = RunProdId Then
                                        ReDim Preserve RwysTemp(k).SupportPt(RwysTemp(k).SupportPt.Length)
                                        fsp = RwysTemp(k).SupportPt.Length - 1
                                        RwysTemp(k).SupportPt(fsp).xOffset = m_PtDataEntriesExtended(j).xOffset
                                        RwysTemp(k).SupportPt(fsp).yOffset = m_PtDataEntriesExtended(j).yOffset
                                        RwysTemp(k).SupportPt(fsp).FeetX = ObjFeetX + m_PtDataEntriesExtended(j).xOffset
                                        RwysTemp(k).SupportPt(fsp).FeetY = ObjFeetY + m_PtDataEntriesExtended(j).yOffset
                                    End If
                                Next

                            End If

                        Next
                    End If

                    If nxtStart = 0 Then Exit For

                Next


            End If
        End If
        For i = 0 To RwysTemp.Length - 1

            ReDim RwysTemp(i).HeliPt(-1)
            For j = 0 To HeliPt.Length - 1
                ReDim Preserve RwysTemp(i).HeliPt(RwysTemp(i).HeliPt.Length)
                RwysTemp(i).HeliPt(j).Nr = HeliPt(j).Nr
                RwysTemp(i).HeliPt(j).xOffset = HeliPt(j).xOffset
                RwysTemp(i).HeliPt(j).yOffset = HeliPt(j).yOffset
                RwysTemp(i).HeliPt(j).FeetX = HeliPt(j).FeetX
                RwysTemp(i).HeliPt(j).FeetY = HeliPt(j).FeetY
                RwysTemp(i).HeliPt(j).North = HeliPt(j).North
                RwysTemp(i).HeliPt(j).East = HeliPt(j).East
            Next
        Next

    End Sub
    ''' <summary>
    ''' Sets the parking chart bounds. The box starts at the selected runway's first spot, or at the
    ''' objective with Full Apt in View applied when that runway has no spots. With Full
    ''' Apt in View it grows over every runway's corners, taxi points and helipads. Without it, it
    ''' grows over the selected runway's spots padded by 200 ft on each side.
    ''' </summary>
    Private Function GetParkingCenter(ByRef Center As PointF) As PointF
        Dim pf As PointF
        Dim x1, y1 As Single

        ' With SelRwy past the runway list the bounds are left unchanged, Center is not written,
        ' and the returned offset is 0,0.
        If m_SelRwy >= Rwys.Length Then
            Return pf
        End If
        If fclsMain.MinorPart >= 35 And fclsMain.Build >= 20434 And fclsMain.intFileVer >= 103 Then
            x1 = m_ObjectiveTable(m_ObjNr).simPostion.x
            y1 = m_ObjectiveTable(m_ObjNr).simPostion.y
        Else
            x1 = (m_ObjectiveTable(m_ObjNr).x + 0.5) * P.KM_TO_FT
            y1 = (m_ObjectiveTable(m_ObjNr).y + 0.5) * P.KM_TO_FT
        End If

        If Rwys(m_SelRwy).Spots.Length = 0 Then
            m_Left = x1
            m_Right = x1
            m_Top = y1
            m_Bottom = y1
        Else
            m_Left = Rwys(m_SelRwy).Spots(0).FeetX
            m_Right = Rwys(m_SelRwy).Spots(0).FeetX
            m_Top = Rwys(m_SelRwy).Spots(0).FeetY
            m_Bottom = Rwys(m_SelRwy).Spots(0).FeetY
        End If

        If chbFullRwyInView.Checked = True Or Rwys(m_SelRwy).Spots.Length = 0 Then
            For i = 0 To Rwys.Length - 1
                For j = 0 To Rwys(i).RwyPt.Length - 1
                    m_Left = Math.Min(m_Left, Rwys(i).RwyPt(j).FeetX)
                    m_Right = Math.Max(m_Right, Rwys(i).RwyPt(j).FeetX)
                    m_Top = Math.Max(m_Top, Rwys(i).RwyPt(j).FeetY)
                    m_Bottom = Math.Min(m_Bottom, Rwys(i).RwyPt(j).FeetY)
                Next
                For j = 0 To Rwys(i).TaxiPt.Length - 1
                    m_Left = Math.Min(m_Left, Rwys(i).TaxiPt(j).FeetX)
                    m_Right = Math.Max(m_Right, Rwys(i).TaxiPt(j).FeetX)
                    m_Top = Math.Max(m_Top, Rwys(i).TaxiPt(j).FeetY)
                    m_Bottom = Math.Min(m_Bottom, Rwys(i).TaxiPt(j).FeetY)
                Next
                If Rwys(i).HeliPt IsNot Nothing Then
                    For j = 0 To Rwys(i).HeliPt.Length - 1

                        m_Left = Math.Min(m_Left, Rwys(i).HeliPt(j).FeetX)
                        m_Right = Math.Max(m_Right, Rwys(i).HeliPt(j).FeetX)
                        m_Top = Math.Max(m_Top, Rwys(i).HeliPt(j).FeetY)
                        m_Bottom = Math.Min(m_Bottom, Rwys(i).HeliPt(j).FeetY)
                    Next
                End If
            Next
        Else
            For j = 0 To Rwys(m_SelRwy).Spots.Length - 1
                m_Left = Math.Min(m_Left, Rwys(m_SelRwy).Spots(j).FeetX - 200)
                m_Right = Math.Max(m_Right, Rwys(m_SelRwy).Spots(j).FeetX + 200)
                m_Top = Math.Max(m_Top, Rwys(m_SelRwy).Spots(j).FeetY + 200)
                m_Bottom = Math.Min(m_Bottom, Rwys(m_SelRwy).Spots(j).FeetY - 200)
            Next
        End If

        ' Returns the objective's position minus the box centre. Example: objective at X 1000 ft
        ' and box 400..1200 give centre 800 and offset 200. A spot with xOffset −300 then lands
        ' 100 ft left of the image centre.
        Center.X = ((m_Right - m_Left) / 2) + m_Left
        Center.Y = ((m_Top - m_Bottom) / 2) + m_Bottom
        Dim CenterOffsetFeet As PointF
        CenterOffsetFeet.X = x1 - Center.X
        CenterOffsetFeet.Y = y1 - Center.Y

        Return CenterOffsetFeet

    End Function
    ''' <summary>
    ''' Ground-chart bounds start at runway 0's first corner, so at least one runway with corners is
    ''' required. Runway corners are padded by 200 ft; taxi and heli points are not.
    ''' </summary>
    Private Function GetCenterOffset(ByRef Center As PointF) As PointF
        Dim x1, y1 As Single

        Dim adjust As Integer = 200
        If fclsMain.MinorPart >= 35 And fclsMain.Build >= 20434 And fclsMain.intFileVer >= 103 Then
            x1 = m_ObjectiveTable(m_ObjNr).simPostion.x
            y1 = m_ObjectiveTable(m_ObjNr).simPostion.y
        Else
            x1 = (m_ObjectiveTable(m_ObjNr).x + 0.5) * P.KM_TO_FT
            y1 = (m_ObjectiveTable(m_ObjNr).y + 0.5) * P.KM_TO_FT
        End If

        m_Left = Rwys(0).RwyPt(0).FeetX
        m_Right = Rwys(0).RwyPt(0).FeetX
        m_Top = Rwys(0).RwyPt(0).FeetY
        m_Bottom = Rwys(0).RwyPt(0).FeetY

        For i = 0 To Rwys.Length - 1
            For j = 0 To Rwys(i).RwyPt.Length - 1
                m_Left = Math.Min(m_Left, Rwys(i).RwyPt(j).FeetX - adjust)
                m_Right = Math.Max(m_Right, Rwys(i).RwyPt(j).FeetX + adjust)
                m_Top = Math.Max(m_Top, Rwys(i).RwyPt(j).FeetY + adjust)
                m_Bottom = Math.Min(m_Bottom, Rwys(i).RwyPt(j).FeetY - adjust)
            Next
            For j = 0 To Rwys(i).TaxiPt.Length - 1
                m_Left = Math.Min(m_Left, Rwys(i).TaxiPt(j).FeetX)
                m_Right = Math.Max(m_Right, Rwys(i).TaxiPt(j).FeetX)
                m_Top = Math.Max(m_Top, Rwys(i).TaxiPt(j).FeetY)
                m_Bottom = Math.Min(m_Bottom, Rwys(i).TaxiPt(j).FeetY)

            Next
            If Rwys(i).HeliPt IsNot Nothing Then
                For j = 0 To Rwys(i).HeliPt.Length - 1

                    m_Left = Math.Min(m_Left, Rwys(i).HeliPt(j).FeetX)
                    m_Right = Math.Max(m_Right, Rwys(i).HeliPt(j).FeetX)
                    m_Top = Math.Max(m_Top, Rwys(i).HeliPt(j).FeetY)
                    m_Bottom = Math.Min(m_Bottom, Rwys(i).HeliPt(j).FeetY)
                Next
            End If
        Next

        Center.X = ((m_Right - m_Left) / 2) + m_Left
        Center.Y = ((m_Top - m_Bottom) / 2) + m_Bottom
        Dim CenterOffsetFeet As PointF
        CenterOffsetFeet.X = x1 - Center.X
        CenterOffsetFeet.Y = y1 - Center.Y

        Return CenterOffsetFeet

    End Function
    ''' <summary>
    ''' Updates the heading and runway-name labels, builds the output file name and refills the
    ''' grid, then returns that name. While loading it returns fileName unchanged; when SelRwy is
    ''' past the runway list it returns an empty string.
    ''' </summary>
    Public Function SetRunway() As String
        If blnLoading = True Then Return fileName
        If m_SelRwy >= Rwys.Length Then
            Return ""
        End If


        ' The viewer's images are released before the new chart is built. The wait cursor set here
        ' is reset at the end of CreateParkingChart.
        cntParking.Image = Nothing

        cntParking.BackgroundImage = Nothing

        Me.Cursor = Cursors.WaitCursor
        Dim RwyName As String

        ' With variation data the labels use MagHdg; without it they use the true Heading. Round
        ' up and round down shift either value by 5 before naming.
        If fclsMain.blnGotMagVar = True Then
            lblHdg.Text = Format(Rwys(m_SelRwy).MagHdg, "000") & "°"
            If chbRoundUp.Checked = True Then
                RwyName = fclsMain.GetRwyName(Rwys(m_SelRwy).MagHdg + 5, Rwys(m_SelRwy).LtRt)
            ElseIf chbRoundDown.Checked = True Then
                RwyName = fclsMain.GetRwyName(Rwys(m_SelRwy).MagHdg - 5, Rwys(m_SelRwy).LtRt)
            Else
                RwyName = fclsMain.GetRwyName(Rwys(m_SelRwy).MagHdg, Rwys(m_SelRwy).LtRt)
            End If
        Else
            lblHdg.Text = Rwys(m_SelRwy).Heading
            If chbRoundUp.Checked = True Then
                RwyName = fclsMain.GetRwyName(Rwys(m_SelRwy).Heading + 5, Rwys(m_SelRwy).LtRt)
            ElseIf chbRoundDown.Checked = True Then
                RwyName = fclsMain.GetRwyName(Rwys(m_SelRwy).Heading - 5, Rwys(m_SelRwy).LtRt)
            Else
                RwyName = fclsMain.GetRwyName(Rwys(m_SelRwy).Heading, Rwys(m_SelRwy).LtRt)
            End If

        End If
        lblRwyName.Text = RwyName

        Dim pName As String
        Dim bName As String

        pName = fclsMain.RemoveBase(m_fName)
        bName = fclsMain.RemoveBase(m_ObjName)

        ' Ground charts save as <base>_ACG.png, the name fclsChart and the data card look for. Parking charts add _APC_RWY and the runway name,
        ' so each runway gets its own file.
        If m_GroundChart = True Then
            fileName = pName & bName & "_ACG.png"

            oName = bName & " Ground Chart"
        Else
            fileName = pName & bName & "_APC_RWY" & RwyName & ".png"
            oName = bName & " Parking Chart_RWY" & RwyName
        End If
        If SavingAll = False Then
            FillDataGrid()
        End If


        Return fileName

    End Function
    ''' <summary>
    ''' Renders the chart and copies it into BmpTile, then sizes the viewer by orientation: 878 ×
    ''' 675 for landscape, 519 × 675 for portrait.
    ''' </summary>
    Private Sub SetPanel()
        Dim Chart As Bitmap = CreateParkingChart()
        Dim BmpTile As New Bitmap(Chart)
        Chart.Dispose()
        Dim origin As Point
        origin.X = 0
        origin.Y = 0


        If HorizontalPic = True Then
            cntParking.Width = 878
            cntParking.Height = 675

        Else
            cntParking.Width = 519

            cntParking.Height = 675
        End If
        ' Any failure while handing the image to the viewer is swallowed.
        Try


            ' ZoomLimit fits the whole page: the smaller viewer side over the smaller image side.
            ' That is 675/4096 ≈ 0.165 for landscape and 519/4096 ≈ 0.127 for portrait.
            Dim minPan As Integer = Math.Min(cntParking.Width, cntParking.Height)
            Dim minPic As Integer
            If IsNothing(BmpTile) = True Then
                minPic = 4096
            Else
                minPic = Math.Min(BmpTile.Width, BmpTile.Height)
            End If
            fclsMain.ZoomLimit = minPan / minPic

            ' MapZoom is raised to at least 1.
            If fclsMain.MapZoom < 1 Then
                fclsMain.MapZoom = 1
            End If

            cntParking.BackgroundImage = BmpTile
            cntParking.ZoomFactor = fclsMain.ZoomLimit
            cntParking.DrawingBoard1.Origin = origin
        Catch ex As Exception

        End Try

        BmpTile.Dispose()
        GC.Collect()

    End Sub

    ''' <summary>
    ''' Maps image-centred feet to pixels: divide by feet-per-pixel, add half the page, and flip Y
    ''' so larger feet values go up. Example: (100, 200) at 2 ft/px on a 5324 × 4096 page gives X
    ''' 2662 + 50 = 2712 and Y 4096 − (2048 + 100) = 1948.
    ''' </summary>
    Private Function GetChartPx(Loc As PointF, FeetPerPx As Single, SizeW As Integer, SizeH As Integer) As Point


        Dim xPt As Single
        Dim yPt As Single
        Dim Pix As Point

        ' A zero or negative scale is treated as 1 ft/px.
        If FeetPerPx <= 0 Then
            FeetPerPx = 1
        End If
        xPt = Loc.X / FeetPerPx
        yPt = Loc.Y / FeetPerPx

        Pix.X = (SizeW / 2 + xPt)
        Pix.Y = (SizeH / 2 + yPt)
        Pix.Y = (SizeH - Pix.Y)

        Return Pix

    End Function
    ''' <summary>
    ''' Linear search for the taxi point whose Nr equals Idx. Returns its array index, or −1 when
    ''' none matches.
    ''' </summary>
    Private Function GetTaxiNr(Rwy As Short, Idx As Short) As Short
        For i = 0 To Rwys(Rwy).TaxiPt.Length - 1
            If Rwys(Rwy).TaxiPt(i).Nr = Idx Then
                Return i

            End If
        Next
        Return -1

    End Function
    Private Function GetTaxiNrTemp(Rwy As Short, Idx As Short) As Short
        For i = 0 To RwysTemp(Rwy).TaxiPt.Length - 1
            If RwysTemp(Rwy).TaxiPt(i).Nr = Idx Then
                Return i

            End If
        Next
        Return -1

    End Function
    ''' <summary>
    ''' Codes 1 to 26 map to A to Z; any other code returns an empty string, which callers skip.
    ''' </summary>
    Private Function GetTaxiLetter(Value As Short) As String
        Dim r As String = ""
        If Value = 1 Then
            r = "A"
        ElseIf Value = 2 Then
            r = "B"
        ElseIf Value = 3 Then
            r = "C"
        ElseIf Value = 4 Then
            r = "D"
        ElseIf Value = 5 Then
            r = "E"
        ElseIf Value = 6 Then
            r = "F"
        ElseIf Value = 7 Then
            r = "G"
        ElseIf Value = 8 Then
            r = "H"
        ElseIf Value = 9 Then
            r = "I"
        ElseIf Value = 10 Then
            r = "J"
        ElseIf Value = 11 Then
            r = "K"
        ElseIf Value = 12 Then
            r = "L"
        ElseIf Value = 13 Then
            r = "M"
        ElseIf Value = 14 Then
            r = "N"
        ElseIf Value = 15 Then
            r = "O"
        ElseIf Value = 16 Then
            r = "P"
        ElseIf Value = 17 Then
            r = "Q"
        ElseIf Value = 18 Then
            r = "R"
        ElseIf Value = 19 Then
            r = "S"
        ElseIf Value = 20 Then
            r = "T"
        ElseIf Value = 21 Then
            r = "U"
        ElseIf Value = 22 Then
            r = "V"
        ElseIf Value = 23 Then
            r = "W"
        ElseIf Value = 24 Then
            r = "X"
        ElseIf Value = 25 Then
            r = "Y"
        ElseIf Value = 26 Then
            r = "Z"
        End If
        Return r

    End Function
    ''' <summary>
    ''' Moves StartPoint Dist units along a bearing, with Sin feeding X and Cos feeding Y, so
    ''' bearing 0 moves straight along +Y. Each coordinate is rounded to a whole unit by CInt.
    ''' </summary>
    Private Function GetPoint(StartPoint As Point, Brg As Integer, Dist As Single) As Point
        Dim Pr As New Point
        Dim y As Double
        Dim x As Double

        y = 0
        x = 0


        Dim tangle As Double

        tangle = Brg * P.DTR

        y = Math.Cos(tangle) * Dist
        x = Math.Sin(tangle) * Dist

        Pr.X = CInt(StartPoint.X + x)
        Pr.Y = CInt(StartPoint.Y + y)

        Return Pr

    End Function
    ''' <summary>
    ''' Parking groups 1 to 13 get light colours and group −1 gets red; any other group stays white.
    ''' </summary>
    Private Function GetFillColor(Group As Integer) As Color
        Dim Col As Color
        Col = Color.White
        If Group = -1 Then
            Col = Color.Red
        ElseIf Group = 1 Then
            Col = Color.LightBlue
        ElseIf Group = 2 Then
            Col = Color.LightYellow
        ElseIf Group = 3 Then
            Col = Color.LightGreen
        ElseIf Group = 4 Then
            Col = Color.LightPink
        ElseIf Group = 5 Then
            Col = Color.LightSteelBlue
        ElseIf Group = 6 Then
            Col = Color.LightCyan
        ElseIf Group = 7 Then
            Col = Color.LightGoldenrodYellow
        ElseIf Group = 8 Then
            Col = Color.LightSalmon
        ElseIf Group = 9 Then
            Col = Color.LightSeaGreen
        ElseIf Group = 10 Then
            Col = Color.LightSkyBlue
        ElseIf Group = 11 Then
            Col = Color.LightSlateGray
        ElseIf Group = 12 Then
            Col = Color.LightGray
        ElseIf Group = 13 Then
            Col = Color.LightCoral
        End If
        Return Col
    End Function

    ''' <summary>
    ''' Offers the name built by SetRunway in its folder, creating the folder first so the dialog
    ''' can open there. On OK it writes a PNG.
    ''' </summary>
    Private Sub SaveChart()
        Dim dlgSave As New SaveFileDialog
        Dim dirName As String
        dirName = Path.GetDirectoryName(fileName)
        CheckForChartDir(dirName)

        dlgSave.InitialDirectory = dirName

        dlgSave.FileName = fileName
        dlgSave.Filter = "png|*.png"
        If dlgSave.ShowDialog = Windows.Forms.DialogResult.OK Then
            fileName = dlgSave.FileName
            cntParking.Image.Save(fileName, ImageFormat.Png)

        End If
    End Sub
    ''' <summary>
    ''' Creates the folder when it is missing. Directory.CreateDirectory also creates any missing
    ''' parent folders.
    ''' </summary>
    Private Sub CheckForChartDir(ChartsPath As String)
        If Directory.Exists(ChartsPath) = False Then
            Directory.CreateDirectory(ChartsPath)
        End If

    End Sub


End Class
