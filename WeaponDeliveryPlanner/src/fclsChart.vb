''' <summary>
''' Shows an airport's ground layout chart and up to four runway parking charts in one window,
''' rendering missing charts to PNG on first load. Load checks the chart names and paths held on
''' fclsMain, and builds each missing chart by filling a new fclsParking instance with fclsMain's
''' campaign tables and saving the bitmap it returns. Each chart button loads its PNG into cntChart
''' and records it in Active, then calls SetSize, SetZoom and SetButtons in that order: zoom is
''' computed from the control size SetSize picks, and button visibility depends on Active. AptRow
''' must be set before the form loads.
''' </summary>
Public Class fclsChart
    ''' <summary>
    ''' Used only for FixName, which turns airport names and runway numbers into parts of chart file
    ''' names.
    ''' </summary>
    Private L As New F4Utils.CampLib
    ''' <summary>
    ''' Which chart is showing: 0 is the ground layout, 1 to 4 are parking chart slots. It changes
    ''' only when the matching file exists, so a failed load leaves the previous value.
    ''' </summary>
    Private Active As Integer
    ''' <summary>
    ''' Row index into fclsMain.AirportTable, read by Load and passed to both chart builders; it
    ''' must be set before the form is shown.
    ''' </summary>
    Public AptRow As Integer

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        ' Double buffering with all painting in WM_PAINT keeps the large chart image from
        ' flickering on redraw.
        SetStyle(ControlStyles.DoubleBuffer, True)
    End Sub

    Private Sub fclsChart_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' An existing layout PNG is shown as is; only a missing file triggers rendering.
        If System.IO.File.Exists(fclsMain.strLayoutLoc) Then
            ' The file is read into memory first, so the image is decoded from a MemoryStream
            ' instead of being opened straight from the file path.
            cntChart.BackgroundImage = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(fclsMain.strLayoutLoc)))
            Active = 0
        Else
            If fclsMain.strAPTLayout = "" Then
                ' A chart name is made only when none is set; an existing name is kept, so a later
                ' render reuses it.
                fclsMain.strAPTLayout = L.FixName(fclsMain.AirportTable(AptRow).name) + "_ACG"
            End If
            '### Create Ground Chart ###
            CreateGroundChart(AptRow)
            ' CreateGroundChart's return value is ignored; the chart is reached only through the
            ' file it saved. So cntDTC.LayoutLoc() is called before strLayoutLoc is checked again,
            ' and the image shows only if the saved file is now at that path.
            fclsMain.cntDTC.LayoutLoc()
            If System.IO.File.Exists(fclsMain.strLayoutLoc) Then
                cntChart.BackgroundImage = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(fclsMain.strLayoutLoc)))
                ' If rendering failed or saved elsewhere, no image is set here and Active keeps
                ' its starting value of 0.
                Active = 0
            End If
        End If
        ' The four slots are handled the same way: slot N (1 to 4) uses runway index N-1 of the
        ' airport row for its name and its SelRwy. A slot is rendered only while its chart name is
        ' empty.
        If fclsMain.strParkingChart1 = "" Then
            ' Example: airport "X" with runway number "27" gives FixName("X") + "_APC_RWY" +
            ' FixName("27") as the base name; CreateParkingChart adds the chart directory and
            ' ".png".
            fclsMain.strParkingChart1 = L.FixName(fclsMain.AirportTable(AptRow).name) + "_APC_RWY" + L.FixName(fclsMain.AirportTable(AptRow).runway(0).nr)
            CreateParkingChart(AptRow, 0)
            fclsMain.cntDTC.ParkingLoc1()
        End If
        If fclsMain.strParkingChart2 = "" Then
            fclsMain.strParkingChart2 = L.FixName(fclsMain.AirportTable(AptRow).name) + "_APC_RWY" + L.FixName(fclsMain.AirportTable(AptRow).runway(1).nr)
            CreateParkingChart(AptRow, 1)
            fclsMain.cntDTC.ParkingLoc2()
        End If
        If fclsMain.strParkingChart3 = "" Then
            fclsMain.strParkingChart3 = L.FixName(fclsMain.AirportTable(AptRow).name) + "_APC_RWY" + L.FixName(fclsMain.AirportTable(AptRow).runway(2).nr)
            CreateParkingChart(AptRow, 2)
            fclsMain.cntDTC.ParkingLoc3()
        End If
        If fclsMain.strParkingChart4 = "" Then
            fclsMain.strParkingChart4 = L.FixName(fclsMain.AirportTable(AptRow).name) + "_APC_RWY" + L.FixName(fclsMain.AirportTable(AptRow).runway(3).nr)
            CreateParkingChart(AptRow, 3)
            fclsMain.cntDTC.ParkingLoc4()
        End If
        ' SetButtons comes before SetSize here because SetSize only moves the buttons; visibility
        ' is set by SetButtons.
        SetButtons()
        SetSize()
        SetZoom()
        SetToolTip()
        ' Places the chart window 50 px right of and 1 px below the main form's top-left corner.
        Me.Location = New Point(fclsMain.Location.X + 50, fclsMain.Location.Y + 1)
    End Sub

    Private Sub fclsChart_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        ' Space and Enter both close the window.
        If e.KeyCode = Keys.Space Then
            Me.Close()
        End If
        If e.KeyCode = Keys.Enter Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Sizes cntChart from the aspect ratio of the current image, then resizes the form and lines
    ''' the buttons and file label up below the chart.
    ''' </summary>
    Private Sub SetSize()
        Dim myWidth As Integer
        Dim myHeight As Integer
        ' Reading cntChart.Image can throw when no image is set; the catch then falls back to
        ' portrait size, so the window still gets a layout.
        Try
            myWidth = cntChart.Image.Width
            myHeight = cntChart.Image.Height
        Catch ex As Exception
            myWidth = 690
            myHeight = 898
        End Try
        ' Only three sizes are used, all 898 px high: square 898x898, landscape 1168x898, portrait
        ' 690x898. For example, a 1200x800 image counts as landscape and gets 1168x898.
        If myWidth = myHeight Then
            cntChart.Width = 898
            cntChart.Height = 898
        ElseIf myWidth > myHeight Then
            cntChart.Width = 1168
            cntChart.Height = 898
        Else
            cntChart.Width = 690
            cntChart.Height = 898
        End If
        ' The 20 px and 30 px margins leave room for the border and the button row below the
        ' chart.
        Me.Width = cntChart.Width + cntChart.Location.X + 20
        Me.Height = cntChart.Height + btnClose.Height + 30
        '### btnClose
        Dim pt As Point
        ' btnClose is right-aligned with the chart's right edge and sits 7 px below its bottom.
        pt.X = cntChart.Location.X + cntChart.Width - btnClose.Width
        pt.Y = cntChart.Location.Y + cntChart.Height + 7
        btnClose.Location = pt
        '### Buttons
        Dim pt2, pt3, pt4, pt5, pt6 As Point
        ' The chart buttons keep their designer X positions and only take btnClose's Y, so they
        ' stay in one row.
        pt2.X = btnAgc.Location.X
        pt2.Y = pt.Y
        pt3.X = btnApc1.Location.X
        pt3.Y = pt.Y
        pt4.X = btnApc2.Location.X
        pt4.Y = pt.Y
        pt5.X = btnApc3.Location.X
        pt5.Y = pt.Y
        pt6.X = btnApc4.Location.X
        pt6.Y = pt.Y
        btnAgc.Location = pt2
        btnApc1.Location = pt3
        btnApc2.Location = pt4
        btnApc3.Location = pt5
        btnApc4.Location = pt6
        pt.X = cntChart.Location.X
        ' lblFile is left-aligned with the chart and 10 px lower than the buttons.
        pt.Y = btnClose.Location.Y + 10
        lblFile.Location = pt
    End Sub

    Private Sub SetToolTip()
        Dim myText As String
        ' The tooltip always shows the ground layout path, whichever chart is displayed.
        myText = fclsMain.strLayoutLoc.ToString
        ttpChart.SetToolTip(Me.lblFile, myText)
    End Sub

    Private Sub btnAgc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgc.Click
        If System.IO.File.Exists(fclsMain.strLayoutLoc) Then
            ' Clearing the old image first means a missing file also leaves nothing to compare
            ' against; if the file is absent, the old image, and Active, stay as they were.
            cntChart.BackgroundImage = Nothing
            cntChart.BackgroundImage = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(fclsMain.strLayoutLoc)))
            Active = 0
        End If
        ' Resizing runs even when no file was loaded, so the layout matches whatever image is now
        ' current.
        SetSize()
        SetZoom()
        SetButtons()
    End Sub

    Private Sub btnApc1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApc1.Click
        If System.IO.File.Exists(fclsMain.strParkingLoc1) Then
            cntChart.BackgroundImage = Nothing
            cntChart.BackgroundImage = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(fclsMain.strParkingLoc1)))
            Active = 1
        End If
        SetSize()
        SetZoom()
        SetButtons()
    End Sub

    Private Sub btnApc2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApc2.Click
        If System.IO.File.Exists(fclsMain.strParkingLoc2) Then
            cntChart.BackgroundImage = Nothing
            cntChart.BackgroundImage = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(fclsMain.strParkingLoc2)))
            Active = 2
        End If
        SetSize()
        SetZoom()
        SetButtons()
    End Sub

    Private Sub btnApc3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApc3.Click
        If System.IO.File.Exists(fclsMain.strParkingLoc3) Then
            cntChart.BackgroundImage = Nothing
            cntChart.BackgroundImage = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(fclsMain.strParkingLoc3)))
            Active = 3
        End If
        SetSize()
        SetZoom()
        SetButtons()
    End Sub

    Private Sub btnApc4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApc4.Click
        If System.IO.File.Exists(fclsMain.strParkingLoc4) Then
            cntChart.BackgroundImage = Nothing
            cntChart.BackgroundImage = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(fclsMain.strParkingLoc4)))
            Active = 4
        End If
        SetSize()
        SetZoom()
        SetButtons()
    End Sub

    ''' <summary>
    ''' Opens Explorer on the folder of the ground layout file, taken from strLayoutLoc whatever
    ''' chart is showing.
    ''' </summary>
    Private Sub lblFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblFile.Click
        Dim myPath As String
        Dim findex As Integer

        myPath = fclsMain.strLayoutLoc
        '### Reversed possible left slaches
        myPath = Replace(myPath, "/", "\")
        findex = myPath.LastIndexOf("\")
        ' Only a separator beyond index 10 trims the path. "C:\Program\Charts\A.png" has its last
        ' "\" at 17, so Mid keeps the first 17 characters, "C:\Program\Charts". In
        ' "C:\Charts\X.png" it is at 9, so the full file path goes to Explorer.
        If findex > 10 Then
            myPath = Mid(myPath, 1, findex)
        End If
        Process.Start("Explorer.exe", myPath)
    End Sub

    ''' <summary>
    ''' Hides the button of the chart now showing and shows every other chart button whose PNG
    ''' exists. The file checks run on each call, so files deleted or created meanwhile are
    ''' reflected.
    ''' </summary>
    Private Sub SetButtons()
        ' With Active 0 btnAgc's visibility is not set here and keeps its designer or earlier
        ' state; branches 1 to 4 each show btnAgc only if the layout file exists.
        If Active = 0 Then
            '### Set Parking
            If System.IO.File.Exists(fclsMain.strParkingLoc1) Then
                btnApc1.Visible = True
            Else
                btnApc1.Visible = False
            End If
            If System.IO.File.Exists(fclsMain.strParkingLoc2) Then
                btnApc2.Visible = True
            Else
                btnApc2.Visible = False
            End If
            If System.IO.File.Exists(fclsMain.strParkingLoc3) Then
                btnApc3.Visible = True
            Else
                btnApc3.Visible = False
            End If
            If System.IO.File.Exists(fclsMain.strParkingLoc4) Then
                btnApc4.Visible = True
            Else
                btnApc4.Visible = False
            End If
        ElseIf Active = 1 Then
            '### Set Parking
            btnApc1.Visible = False
            If System.IO.File.Exists(fclsMain.strLayoutLoc) Then
                btnAgc.Visible = True
            Else
                btnAgc.Visible = False
            End If
            If System.IO.File.Exists(fclsMain.strParkingLoc2) Then
                btnApc2.Visible = True
            Else
                btnApc2.Visible = False
            End If
            If System.IO.File.Exists(fclsMain.strParkingLoc3) Then
                btnApc3.Visible = True
            Else
                btnApc3.Visible = False
            End If
            If System.IO.File.Exists(fclsMain.strParkingLoc4) Then
                btnApc4.Visible = True
            Else
                btnApc4.Visible = False
            End If
        ElseIf Active = 2 Then
            '### Set Parking
            btnApc2.Visible = False
            If System.IO.File.Exists(fclsMain.strLayoutLoc) Then
                btnAgc.Visible = True
            Else
                btnAgc.Visible = False
            End If
            If System.IO.File.Exists(fclsMain.strParkingLoc1) Then
                btnApc1.Visible = True
            Else
                btnApc1.Visible = False
            End If
            If System.IO.File.Exists(fclsMain.strParkingLoc3) Then
                btnApc3.Visible = True
            Else
                btnApc3.Visible = False
            End If
            If System.IO.File.Exists(fclsMain.strParkingLoc4) Then
                btnApc4.Visible = True
            Else
                btnApc4.Visible = False
            End If
        ElseIf Active = 3 Then
            '### Set Parking
            btnApc3.Visible = False
            If System.IO.File.Exists(fclsMain.strLayoutLoc) Then
                btnAgc.Visible = True
            Else
                btnAgc.Visible = False
            End If
            If System.IO.File.Exists(fclsMain.strParkingLoc1) Then
                btnApc1.Visible = True
            Else
                btnApc1.Visible = False
            End If
            If System.IO.File.Exists(fclsMain.strParkingLoc2) Then
                btnApc2.Visible = True
            Else
                btnApc2.Visible = False
            End If
            If System.IO.File.Exists(fclsMain.strParkingLoc4) Then
                btnApc4.Visible = True
            Else
                btnApc4.Visible = False
            End If
        ElseIf Active = 4 Then
            '### Set Parking
            btnApc4.Visible = False
            If System.IO.File.Exists(fclsMain.strLayoutLoc) Then
                btnAgc.Visible = True
            Else
                btnAgc.Visible = False
            End If
            If System.IO.File.Exists(fclsMain.strParkingLoc1) Then
                btnApc1.Visible = True
            Else
                btnApc1.Visible = False
            End If
            If System.IO.File.Exists(fclsMain.strParkingLoc2) Then
                btnApc2.Visible = True
            Else
                btnApc2.Visible = False
            End If
            If System.IO.File.Exists(fclsMain.strParkingLoc3) Then
                btnApc3.Visible = True
            Else
                btnApc3.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fits the chart into the control: ZoomLimit is min(control width, height) divided by
    ''' min(image width, height), and MapZoom is that ratio but never below 1.
    ''' </summary>
    Private Sub SetZoom()
        Dim origin As Point
        origin.X = 0
        origin.Y = 0
        Try
            Dim height As Integer
            Dim width As Integer
            ' Example: a 690x898 control showing a 600x800 image gives 690 / 600 = 1.15, so zoom
            ' is 1.15. A 4096x4096 image in an 898x898 control gives about 0.22, which is raised
            ' to 1.
            width = Math.Min(cntChart.Width, cntChart.Height)
            If IsNothing(cntChart.Image.Width) Then
                height = 4096
            Else
                height = Math.Min(cntChart.Image.Width, cntChart.Image.Height)
            End If
            fclsMain.ZoomLimit = CDbl(width) / CDbl(height)
            fclsMain.MapZoom = fclsMain.ZoomLimit
            If fclsMain.MapZoom < 1 Then
                fclsMain.MapZoom = 1
            End If
            ' The view is reset to the top-left corner each time a chart is chosen.
            cntChart.DrawingBoard1.Origin = origin
            cntChart.ZoomFactor = fclsMain.MapZoom
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Renders the ground layout chart for an airport row and saves it as strAPTLayout + ".png" in
    ''' the chart directory. Returns Nothing when the airport's camp id has no objective or
    ''' rendering fails.
    ''' </summary>
    Private Function CreateGroundChart(ByVal AptRow As Integer) As System.Drawing.Bitmap
        Dim mybmp As System.Drawing.Bitmap = Nothing
        Dim fclsParking As New fclsParking
        Dim myCampId As Integer
        Dim FileName As String
        Dim Path As String
        '### Find Camp Data
        myCampId = fclsMain.GetObjNrFromCampId(fclsMain.AirportTable(AptRow).campId)
        ' GetObjNrFromCampId returns -1 when no objective matches; in that case nothing is
        ' rendered or saved.
        If myCampId = -1 Then
            Return mybmp
        End If
        fclsParking.ObjNr = myCampId
        fclsParking.GroundChart = True
        ' The renderer gets fclsMain's campaign origin, size and data tables, so those must be
        ' loaded before a chart is built.
        fclsParking.FALCON_ORIGIN_LAT = fclsMain.FALCON_ORIGIN_LAT
        fclsParking.FALCON_ORIGIN_LONG = fclsMain.FALCON_ORIGIN_LONG
        fclsParking.CampW = fclsMain.CampW
        fclsParking.CampH = fclsMain.CampH
        fclsParking.classTableEntries = fclsMain.classTableEntries
        fclsParking.ObjectDataEntries = fclsMain.ObjectDataEntries
        fclsParking.FeatureDataEntries = fclsMain.FeatureDataEntries
        fclsParking.FeatureEntryDataTable = fclsMain.FeatureEntryDataTable
        fclsParking.PtDataEntriesExtendeds = fclsMain.PtDataEntriesExtended
        fclsParking.PtHeaderDataEntries = fclsMain.PtHeaderDataEntries
        fclsParking.ObjectiveTable = fclsMain.ObjectiveTable
        fclsParking.StatlionsIls = fclsMain.arrStatIls
        fclsParking.ObjName = fclsMain.GetObjName(fclsMain.ObjectiveTable(myCampId).id)

        FileName = fclsMain.ProgramPath + fclsMain.strChartDir + fclsMain.strAPTLayout + ".png"
        fclsParking.fName = FileName
        ' A ground chart always uses runway index 0. SetChartType is called after GroundChart is
        ' set, and scaling is 10 here, against 0 for parking charts.
        fclsParking.SelRwy = 0
        fclsParking.SetChartType()
        fclsParking.numScalling.Value = 10

        Try
            ' The four calls must run in this order: data, parking list, runway, then the bitmap.
            ' Any exception leaves mybmp Nothing, so no file is written.
            fclsParking.SetData()
            fclsParking.CreateParkingList()
            fclsParking.SetRunway()
            mybmp = fclsParking.CreateParkingChart
        Catch ex As Exception
        End Try

        If mybmp IsNot Nothing Then
            ' The chart directory is created on first save.
            Path = IO.Path.GetDirectoryName(FileName)
            If Not IO.Directory.Exists(Path) Then
                IO.Directory.CreateDirectory(Path)
            End If
            ' Save overwrites an existing file. GDI+ takes the path as it is (Mono maps no "\" there).
            mybmp.Save(FileName.Replace("\"c, IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Png)
        End If

        Return mybmp
    End Function

    ''' <summary>
    ''' Renders the parking chart for one runway of an airport row and saves it under the slot name
    ''' matching SelRwy. Setup is the same as CreateGroundChart except GroundChart is False, colour
    ''' spots are off and scaling is 0.
    ''' </summary>
    Private Function CreateParkingChart(ByVal AptRow As Integer, ByVal SelRwy As Integer) As System.Drawing.Bitmap
        Dim mybmp As System.Drawing.Bitmap = Nothing
        Dim fclsParking As New fclsParking
        Dim myCampId As Integer
        Dim FileName As String
        Dim Path As String
        '### Find Camp Data
        myCampId = fclsMain.GetObjNrFromCampId(fclsMain.AirportTable(AptRow).campId)
        If myCampId = -1 Then
            Return mybmp
        End If
        fclsParking.ObjNr = myCampId
        fclsParking.GroundChart = False
        fclsParking.FALCON_ORIGIN_LAT = fclsMain.FALCON_ORIGIN_LAT
        fclsParking.FALCON_ORIGIN_LONG = fclsMain.FALCON_ORIGIN_LONG
        fclsParking.CampW = fclsMain.CampW
        fclsParking.CampH = fclsMain.CampH
        fclsParking.classTableEntries = fclsMain.classTableEntries
        fclsParking.ObjectDataEntries = fclsMain.ObjectDataEntries
        fclsParking.FeatureDataEntries = fclsMain.FeatureDataEntries
        fclsParking.FeatureEntryDataTable = fclsMain.FeatureEntryDataTable
        fclsParking.PtDataEntriesExtendeds = fclsMain.PtDataEntriesExtended
        fclsParking.PtHeaderDataEntries = fclsMain.PtHeaderDataEntries
        fclsParking.ObjectiveTable = fclsMain.ObjectiveTable
        fclsParking.StatlionsIls = fclsMain.arrStatIls
        fclsParking.ObjName = fclsMain.GetObjName(fclsMain.ObjectiveTable(myCampId).id)

        ' Only SelRwy 0 to 3 pick a file name; these map to strParkingChart1 to strParkingChart4,
        ' which Load fills before calling here.
        If SelRwy = 0 Then
            FileName = fclsMain.ProgramPath + fclsMain.strChartDir + fclsMain.strParkingChart1 + ".png"
        ElseIf SelRwy = 1 Then
            FileName = fclsMain.ProgramPath + fclsMain.strChartDir + fclsMain.strParkingChart2 + ".png"
        ElseIf SelRwy = 2 Then
            FileName = fclsMain.ProgramPath + fclsMain.strChartDir + fclsMain.strParkingChart3 + ".png"
        ElseIf SelRwy = 3 Then
            FileName = fclsMain.ProgramPath + fclsMain.strChartDir + fclsMain.strParkingChart4 + ".png"
        End If
        fclsParking.fName = FileName
        ' SelRwy is passed on, so the renderer draws the matching runway of the airport.
        fclsParking.SelRwy = SelRwy
        fclsParking.chbColorSpots.Checked = False
        fclsParking.numScalling.Value = 0

        ' As for the ground chart, a failure anywhere in the sequence is swallowed and leaves
        ' mybmp Nothing, so no file is written.
        Try
            fclsParking.SetData()
            fclsParking.CreateParkingList()
            fclsParking.SetRunway()
            mybmp = fclsParking.CreateParkingChart
        Catch ex As Exception
        End Try

        If mybmp IsNot Nothing Then
            Path = IO.Path.GetDirectoryName(FileName)
            If Not IO.Directory.Exists(Path) Then
                IO.Directory.CreateDirectory(Path)
            End If
            ' Backslashes in the built path become the platform separator before GDI+ writes the
            ' PNG.
            mybmp.Save(FileName.Replace("\"c, IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Png)
        End If

        ' Load ignores this bitmap and relies on the saved file, which the cntDTC ParkingLoc calls
        ' and SetButtons then look for.
        Return mybmp
    End Function

End Class
