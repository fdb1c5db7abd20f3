' Builds a departure schedule for the airfield the selected flight starts from, and lets the user
' save it as a JPEG data card. On load, CreateAptSchedule reads the shared flight, objective,
' unit, package and squadron tables on fclsMain. It collects the flights whose first waypoint is
' at that field, orders them by departure time, and draws a table onto a bitmap that becomes the
' panel background. The save handler depends on that run: it uses the stripped airfield name in
' Airport for the file name and saves a copy of the panel's image, so nothing is written if
' loading drew nothing.
Imports DCS = BMSUtils
Public Class fclsAptSchedule

    ''' <summary>
    ''' Airfield name without its type word, set by CreateAptSchedule; if that method exits early it
    ''' stays Nothing and the default file name becomes just "Schedule.jpg".
    ''' </summary>
    Private Airport As String
    Private m_DcPath As String
    Private m_MissionName As String
    Private m_Package As String
    Private m_Callsign As String


    ''' <summary>
    ''' Root folder for data cards. The mission name is appended with no separator, so the path
    ''' should end in a backslash; a path that does not exist is replaced on save by the DataCards
    ''' folder under the program path.
    ''' </summary>
    Public Property DcPath() As String
        Get
            Return m_DcPath
        End Get
        Set(ByVal value As String)
            m_DcPath = value
        End Set
    End Property

    Public Property MissionName() As String
        Get
            Return m_MissionName
        End Get
        Set(ByVal value As String)
            m_MissionName = value
        End Set
    End Property

    Public Property Package() As String
        Get
            Return m_Package
        End Get
        Set(ByVal value As String)
            m_Package = value
        End Set
    End Property

    ''' <summary>
    ''' A value of "" or a single space puts the default file in the package folder instead of a
    ''' callsign subfolder.
    ''' </summary>
    Public Property Callsign() As String
        Get
            Return m_Callsign
        End Get
        Set(ByVal value As String)
            m_Callsign = value
        End Set
    End Property


    Private Sub fclsAptSchedule_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateAptSchedule()

    End Sub

    ''' <summary>
    ''' Asks for mission and package, makes sure the DcPath\Mission\Package\Callsign folders exist,
    ''' proposes a file name, and writes the panel image as JPEG.
    ''' </summary>
    Private Sub btnSaveJpg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveJpg.Click

        Dim JpgPathName As String
        Dim DcDir As String
        Dim MissionDir As String
        Dim PackageDir As String
        Dim CallsignDir As String
        Dim JpgPathFileName As String

        Dim DialPackage As New fclsPackageNr
        DialPackage.MissionName = m_MissionName
        DialPackage.Package = m_Package
        DialPackage.ShowDialog()
        ' Any result other than Cancel is accepted, and the edited mission and package are kept in
        ' the fields for the next save.
        If Not DialPackage.DialogResult = Windows.Forms.DialogResult.Cancel Then
            m_MissionName = DialPackage.MissionName
            m_Package = DialPackage.Package

            If Not IO.Directory.Exists(m_DcPath) Then
                m_DcPath = fclsMain.ProgramPath & "\DataCards\"
            End If

            DcDir = m_DcPath & m_MissionName
            MissionDir = DcDir & "\" & m_Package
            CallsignDir = MissionDir & "\" & m_Callsign
            ' Each level is created separately and failures are ignored, so the save dialog still
            ' opens and the user can pick another folder.
            If Not IO.Directory.Exists(DcDir) Then
                Try
                    IO.Directory.CreateDirectory(DcDir)
                Catch ex As Exception
                End Try
            End If
            If Not IO.Directory.Exists(MissionDir) Then
                Try
                    IO.Directory.CreateDirectory(MissionDir)
                Catch ex As Exception
                End Try
            End If
            If Not IO.Directory.Exists(CallsignDir) Then
                Try
                    IO.Directory.CreateDirectory(CallsignDir)
                Catch ex As Exception
                End Try
            End If
            ' Example: callsign "Viper1" at airfield "Kunsan" gives
            ' ...\Package\Viper1\KunsanSchedule.jpg; a blank callsign gives
            ' ...\Package\KunsanSchedule.jpg.
            If m_Callsign = "" Then
                JpgPathFileName = MissionDir & "\" & Airport & "Schedule.jpg"
            ElseIf m_Callsign = " " Then
                JpgPathFileName = MissionDir & "\" & Airport & "Schedule.jpg"
            Else
                JpgPathFileName = CallsignDir & "\" & Airport & "Schedule.jpg"
            End If

            Dim Saver As New SaveFileDialog
            With Saver
                .Title = "Save Airport Schedule"
                .DefaultExt = ".jpg"
                .Filter = "Picture (*.jpg)|*.jpg"
                .InitialDirectory = CallsignDir
                .FileName = JpgPathFileName
            End With
            If Saver.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim Buffer As Bitmap = Nothing

                ' The background is Nothing when loading exited early, and then no file is
                ' written; otherwise a new copy is saved and disposed, leaving the panel's own
                ' bitmap in place.
                Buffer = CType(pnlSchedule.BackgroundImage, Drawing.Bitmap)
                If Not IsNothing(Buffer) Then
                    Buffer = New Bitmap(Buffer)
                    Buffer.Save(Saver.FileName, System.Drawing.Imaging.ImageFormat.Jpeg)
                    Buffer.Dispose()
                End If
            End If
        End If
        DialPackage.Dispose()
    End Sub

    ''' <summary>
    ''' Finds the home field of the selected flight, gathers and time-sorts its departures, and
    ''' renders them into a 600 by 1200 bitmap shown in pnlSchedule.
    ''' </summary>
    Private Sub CreateAptSchedule()
        Dim CampLib As F4Utils.CampLib
        Dim FltNr As Integer
        Dim SquadNr As Integer
        Dim ObjSquId As Integer

        Dim ObjNr As Integer
        Dim PlanFlight As Integer
        Dim m As Integer = 0
        Dim n As Integer = 0
        Dim o As Integer = 0
        Dim PackNr As Integer
        Dim CarrierNr As Integer
        Dim CarrObjId As DCS.F4Structs.VU_ID
        Dim FltDepart As UInteger
        Dim TmeDepart As UInteger
        Dim TmeOldDepart As UInteger
        Dim TmeNewDepart As UInteger
        Dim FlightNr As Integer
        Dim FltName As String
        Dim CallSign As String
        Dim PackName As String
        Dim MissionName As String = ""
        Dim SquadName As String
        Dim TmeOut As String
        Dim PlaneOut As String
        Dim CallOut As String
        Dim SquadOut As String
        Dim PackOut As String
        Dim MissionOut As String
        Dim Text As String

        ' With no selected flight or no flight table, nothing is drawn and Airport stays unset.
        If fclsMain.SelFlightNr = -1 Then Exit Sub
        If fclsMain.FlightTable Is Nothing Then Exit Sub

        CampLib = New F4Utils.CampLib

        ' StringArray holds up to 100 rows of (flight index, departure time); FlightArray starts
        ' empty and grows by one for each flight placed in order.
        Dim StringArray(100, 1) As UInt32
        Dim FlightArray(-1) As Integer
        Dim HalfIcon As New Font("Arial", 12, FontStyle.Regular)
        Dim LineHeader As New Font("Arial", 12, FontStyle.Bold)
        Dim Header As New Font("Arial", 16, FontStyle.Bold)
        Dim B As New Bitmap(600, 1200)
        Dim G As Graphics = Graphics.FromImage(B)
        Dim sb As New SolidBrush(Color.Black)

        G.Clear(Color.White)

        ' Falls back to the carrier lookup when the waypoint target does not resolve as an
        ' ordinary objective.
        ObjNr = fclsMain.GetObjNr(CInt(fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(0).TargetID.num_))
        If ObjNr = -1 Then ObjNr = fclsMain.GetCarrierObjNr(fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(0).TargetID)
        FltName = fclsMain.GetAirbaseName(fclsMain.ObjectiveTable(ObjNr).id)
        ' Example: "Osan Airbase" becomes "Osan" after the type words are removed and the result
        ' is trimmed.
        Airport = FltName
        Airport = Airport.Replace("Airbase", "")
        Airport = Airport.Replace("Highwaystrip", "")
        Airport = Airport.Replace("Airstrip", "")
        Airport = Trim(Airport)
        fclsMain.IsCarrierObjective(ObjNr)
        ' For a carrier, entityType minus 100 gives the carrier number; the matching unit's id is
        ' resolved back to the objective that flights are compared against.
        If fclsMain.IsCarrierObjective(ObjNr) Then
            CarrierNr = CType(fclsMain.ObjectiveTable(ObjNr).entityType, Integer) - 100
            ObjSquId = fclsMain.GetCarrierNr(CarrierNr)
            If ObjSquId <> -1 Then
                CarrObjId = CType(fclsMain.UnitTable(ObjSquId).id, DCS.F4Structs.VU_ID)
                ObjNr = fclsMain.GetObjNr(CarrObjId)
            End If
        End If

        FlightNr = 0
        ' Gathers each flight whose first waypoint resolves to the same objective, stopping after
        ' 100 matches.
        For m = 0 To fclsMain.FlightTable.Length - 1
            If fclsMain.GetObjNr(CInt(fclsMain.FlightTable(m).waypoints(0).TargetID.num_)) = ObjNr Then
                StringArray(n, 0) = CType(m, UInt32)
                StringArray(n, 1) = fclsMain.FlightTable(m).waypoints(0).Depart
                n += 1
            End If
            If n = 100 Then Exit For
        Next

        ' A selection sort: each pass finds the smallest nonzero stored time, then appends the
        ' first matching flight and marks its row with INFINITE_TIME so later passes skip it.
        ' Example: times 300, 100, 200 yield flight order 1, 2, 0. Rows with time 0 never become
        ' the minimum, so those flights are not listed.
        For o = 0 To n - 1
            TmeNewDepart = CType(CampLib.INFINITE_TIME, UInteger)
            PlanFlight = 0
            For TblIdx As Integer = 0 To n
                PlanFlight = CInt(StringArray(TblIdx, 0))
                TmeDepart = StringArray(TblIdx, 1)
                If TmeDepart <> 0 Then
                    If TmeDepart < TmeNewDepart Then
                        TmeNewDepart = TmeDepart
                    End If
                End If
            Next
            For TblIdx As Integer = 0 To n - 1
                PlanFlight = CInt(StringArray(TblIdx, 0))
                FltDepart = StringArray(TblIdx, 1)
                TmeOldDepart = fclsMain.FlightTable(PlanFlight).waypoints(0).Depart
                ' Marking the row and exiting after one match makes flights with equal times come
                ' out one per pass, in table order.
                If (TmeNewDepart = TmeOldDepart And CType(FltDepart, Long) <> CampLib.INFINITE_TIME) Then
                    ReDim Preserve FlightArray(FlightArray.Length)
                    FlightArray(FlightArray.Length - 1) = PlanFlight
                    StringArray(TblIdx, 1) = CType(CampLib.INFINITE_TIME, UInteger)
                    Exit For
                End If
            Next
        Next

        ' Columns are placed in multiples of the font size. With Size 12 the x positions are 12,
        ' 108, 264, 372, 432 and 492, and the title goes at x 12, one line height down.
        m = HalfIcon.Height
        n = CInt(1.0F * HalfIcon.Size)
        Text = "Departures from " & Airport
        G.DrawString(Text, Header, sb, n, m)
        m = m + (HalfIcon.Height * 2)

        If FlightArray.Length > 0 Then
            TmeOut = "Dep Time"
            n = CInt(1.0F * HalfIcon.Size)
            G.DrawString(TmeOut, LineHeader, sb, n, m)

            PlaneOut = "Aircraft"
            n = CInt(n + 8.0F * HalfIcon.Size)
            G.DrawString(PlaneOut, LineHeader, sb, n, m)

            CallOut = "Callsign"
            n = CInt(n + 13.0F * HalfIcon.Size)
            G.DrawString(CallOut, LineHeader, sb, n, m)

            SquadOut = "Squad"
            n = CInt(n + 9.0F * HalfIcon.Size)
            G.DrawString(SquadOut, LineHeader, sb, n, m)

            PackOut = "Pack"
            n = CInt(n + 5.0F * HalfIcon.Size)
            G.DrawString(PackOut, LineHeader, sb, n, m)

            MissionOut = "Mission"
            n = CInt(n + 5.0F * HalfIcon.Size)
            G.DrawString(MissionOut, LineHeader, sb, n, m)

            m = m + (HalfIcon.Height * 2)
            For TblIdx As Integer = 0 To FlightArray.Length - 1
                FlightNr = FlightArray(TblIdx)
                ' An index outside the flight table gives a row of empty strings, so the row
                ' layout still advances.
                If FlightNr >= 0 And FlightNr < fclsMain.FlightTable.Length Then
                    TmeOut = CampLib.GetTimeDay(fclsMain.FlightTable(FlightNr).waypoints(0).Depart)
                    PlaneOut = fclsMain.GetFlightVehName(fclsMain.GetFlightNr(CType(fclsMain.FlightTable(FlightNr).id, DCS.F4Structs.VU_ID)))
                    ' Aircraft names are cut to 15 characters to fit before the callsign column.
                    If PlaneOut.Length > 15 Then PlaneOut = Mid(PlaneOut, 1, 15)
                    CallOut = fclsMain.CallsignTable(fclsMain.FlightTable(FlightNr).callsign_id).Name & CType(fclsMain.FlightTable(FlightNr).callsign_num, String)
                    PackNr = fclsMain.GetPackageNr(fclsMain.FlightTable(FlightNr).package)
                    If PackNr >= 0 And PackNr < fclsMain.PackageTable.Length Then
                        PackOut = CType(CInt(fclsMain.PackageTable(PackNr).campId), String)
                    Else
                        PackOut = ""
                    End If
                    MissionName = fclsMain.GetMissionName(fclsMain.FlightTable(FlightNr).mission)
                    SquadNr = fclsMain.GetSquadNr(fclsMain.FlightTable(FlightNr).squadron)
                    If SquadNr <> -1 Then
                        Dim TmpSquadName As Integer = fclsMain.SquadronTable(SquadNr).name_id
                        ' Squadron text is the numeric name id followed by whatever GetNumExt
                        ' returns for that number.
                        SquadName = CType(TmpSquadName, String) & CampLib.GetNumExt(TmpSquadName)
                    Else
                        SquadName = ""
                    End If
                Else
                    TmeOut = ""
                    PlaneOut = ""
                    CallOut = ""
                    SquadName = ""
                    PackOut = ""
                    MissionName = ""
                End If

                n = CInt(1.0F * HalfIcon.Size)
                G.DrawString(TmeOut, HalfIcon, sb, n, m)
                n = CInt(n + 8.0F * HalfIcon.Size)
                G.DrawString(PlaneOut, HalfIcon, sb, n, m)
                n = CInt(n + 13.0F * HalfIcon.Size)
                G.DrawString(CallOut, HalfIcon, sb, n, m)
                n = CInt(n + 9.0F * HalfIcon.Size)
                G.DrawString(SquadName, HalfIcon, sb, n, m)
                n = CInt(n + 5.0F * HalfIcon.Size)
                G.DrawString(PackOut, HalfIcon, sb, n, m)
                n = CInt(n + 5.0F * HalfIcon.Size)
                Text = MissionName
                G.DrawString(Text, HalfIcon, sb, n, m)
                ' The selected flight is underlined one line height below its text, from x 18 to
                ' 582 at Size 12. The extra half line keeps the row spacing at 1.5 heights, the
                ' same as the other rows.
                If FlightNr = fclsMain.SelFlightNr Then
                    m = CInt(m + HalfIcon.Height * 1.0F)
                    n = CInt(1.5F * HalfIcon.Size)
                    G.DrawLine(Pens.Black, n, m, n + B.Width - (n * 2), m)
                    m = CInt(m + HalfIcon.Height * 0.5F)
                Else
                    m = CInt(m + HalfIcon.Height * 1.5F)
                End If
            Next
        Else
            ' n still holds the left margin set before the title, so this message lines up with
            ' the title.
            Text = "Currently no flights planned from " & Airport

            G.DrawString(Text, HalfIcon, sb, n, m)
            m = m + (HalfIcon.Height * 2)
        End If


        ' The panel keeps B for display and for the save handler, so only the graphics, brush and
        ' fonts are disposed here.
        pnlSchedule.BackgroundImage = B
        G.Dispose()
        sb.Dispose()
        HalfIcon.Dispose()
        LineHeader.Dispose()
        Header.Dispose()

    End Sub
End Class
