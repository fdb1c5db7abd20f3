' Derives runway geometry for the airport shown on this control and refreshes the airport panel's
' labels and buttons. GetRwyDimPts finds up to four point offsets of type 8 in the airport
' objective's point data. GetRwyCenter and GetThreshold average those points in pairs to get the
' two runway ends, then add the objective's base position in feet. They store the result back into
' fclsMain.AirportTable and return it as a coordinate string from objC.FeetToCoordsBoth. CreatePpt
' appends and saves a PPT entry built from the label texts, and CheckAptLabel greys or whitens
' captions and enables buttons based on whether each value label has text.
Imports System.Math

Partial Public Class cntDTC
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Returns the runway course stored in the point header data for the objective's class. ObjNr
    ''' -1 returns Coarse unchanged. Otherwise it scans the 11 headers from IndexNr to IndexNr + 10
    ''' for type 1 entries with a matching runwayNum. It returns the first one whose data lies
    ''' within 10 of Coarse. Example: with Coarse 95 and matching headers holding 274 then 94, 274
    ''' is passed over (difference 179) and 94 is returned. If none is within 10, the last matching
    ''' header's data is returned, or -1 when nothing matched.
    ''' </summary>
    Private Function GetRwyCrs(ObjNr As Integer, RwyNr As Integer, Coarse As Single) As Single

        Dim ObjType As Integer = -1
        Dim DataType As Integer = -1

        Dim IndexNr As Integer

        Dim Crs As Single = -1

        If ObjNr = -1 Then
            GetRwyCrs = Coarse
            Exit Function
        End If

        ' The entity type minus 100 indexes classTableEntries; an index out of range leaves
        ' DataType at -1, so the header scan is skipped and -1 is returned.
        ObjType = fclsMain.ObjectiveTable(ObjNr).entityType - 100

        If ObjType >= 0 And ObjType < fclsMain.classTableEntries.Length Then DataType = fclsMain.classTableEntries(ObjType).dataType

        If DataType >= 0 And DataType < fclsMain.ObjectDataEntries.Length Then

            IndexNr = fclsMain.ObjectDataEntries(DataType).PtDataIndex

            Dim i As Integer
            For i = IndexNr To IndexNr + 10
                If fclsMain.PtHeaderDataEntries(i).type = 1 Then
                    If fclsMain.PtHeaderDataEntries(i).runwayNum = RwyNr Then
                        Crs = fclsMain.PtHeaderDataEntries(i).data
                        If Abs(Crs - Coarse) < 10 Then
                            Return Crs
                        End If
                    End If
                End If
            Next i
        End If

        ' Reached when no header was within 10 degrees, so Crs holds either the last matching
        ' course or the initial -1.
        Return Crs

    End Function

    ''' <summary>
    ''' Row indexes AirportTable, and RwyNr picks the table entry to update. RwyNr 0 or 1 reads
    ''' point set 0, and any other value reads set 1. The result is the midpoint of the midpoints of
    ''' points 0–1 and 2–3, which is the mean of all four points. Example: (0,0), (100,0), (0,4000),
    ''' (100,4000) give end midpoints (50,0) and (50,4000), so the center is (50,2000). Returns "0"
    ''' when the objective cannot be resolved or no points were found.
    ''' </summary>
    Private Function GetRwyCenter(Row As Integer, AptId As Integer, RwyNr As Integer) As String

        Dim Coordinates As String = "0"

        Dim PicCenter As PointF = New PointF
        Dim PicMainSwitches As PointF = New PointF
        Dim RwyDims(3) As PointF
        Dim RwyDimsX As Single
        Dim RwyDimsY As Single
        Dim XMainSwitches As Single
        Dim YMainSwitches As Single

        Dim XDiff As Single
        Dim YDiff As Single
        Dim RunwayCenter As PointF = New PointF
        Dim playerBaseX As Single
        Dim playerBaseY As Single
        Dim RwyNumb As Integer

        'Sets Runway Number
        If RwyNr = 0 Or RwyNr = 1 Then RwyNumb = 0 Else RwyNumb = 1

        ' The airport row only stores a campaign id, so the objective index needed for base
        ' position and point data is looked up from it.
        Dim CampId As Integer = fclsMain.AirportTable(Row).campId
        Dim ObjNr As Integer = fclsMain.GetObjNrFromCampId(CampId)
        'System error, id incorrect/not found
        If ObjNr > fclsMain.ObjectiveTable.Length Or ObjNr < 0 Then
            Return Coordinates
        End If

        RwyDims = GetRwyDimPts(Row, AptId, RwyNumb)

        ' GetRwyDimPts leaves unfound slots at (0,0), so all four X values being zero is treated
        ' as no runway data.
        If RwyDims(0).X = 0 And RwyDims(1).X = 0 And RwyDims(2).X = 0 And RwyDims(3).X = 0 Then Return Coordinates

        'Sets center of runway
        If RwyDims(0).X > RwyDims(1).X Then
            ' Both branches compute (a + b) / 2; the comparison only chooses which coordinate the
            ' half-difference is added to, and the same pattern repeats for every axis below.
            RwyDimsX = RwyDims(0).X - RwyDims(1).X
            PicCenter.X = (RwyDimsX / 2) + RwyDims(1).X
        Else
            RwyDimsX = RwyDims(1).X - RwyDims(0).X
            PicCenter.X = (RwyDimsX / 2) + RwyDims(0).X
        End If
        If RwyDims(0).Y > RwyDims(1).Y Then
            RwyDimsY = RwyDims(0).Y - RwyDims(1).Y
            PicCenter.Y = (RwyDimsY / 2) + RwyDims(1).Y
        Else
            RwyDimsY = RwyDims(1).Y - RwyDims(0).Y
            PicCenter.Y = (RwyDimsY / 2) + RwyDims(0).Y
        End If

        ' Points 2 and 3 are averaged the same way to give the opposite runway end.
        If RwyDims(2).X > RwyDims(3).X Then
            XMainSwitches = RwyDims(2).X - RwyDims(3).X
            PicMainSwitches.X = (XMainSwitches / 2) + RwyDims(3).X
        Else
            XMainSwitches = RwyDims(3).X - RwyDims(2).X
            PicMainSwitches.X = (XMainSwitches / 2) + RwyDims(2).X
        End If
        If RwyDims(2).Y > RwyDims(3).Y Then
            YMainSwitches = RwyDims(2).Y - RwyDims(3).Y
            PicMainSwitches.Y = (YMainSwitches / 2) + RwyDims(3).Y
        Else
            YMainSwitches = RwyDims(3).Y - RwyDims(2).Y
            PicMainSwitches.Y = (YMainSwitches / 2) + RwyDims(2).Y
        End If

        'Sets the midpoint between both runway ends
        If PicCenter.X > PicMainSwitches.X Then
            XDiff = PicCenter.X - PicMainSwitches.X
            RunwayCenter.X = (XDiff / 2) + PicMainSwitches.X
        Else
            XDiff = PicMainSwitches.X - PicCenter.X
            RunwayCenter.X = (XDiff / 2) + PicCenter.X
        End If
        If PicCenter.Y > PicMainSwitches.Y Then
            YDiff = PicCenter.Y - PicMainSwitches.Y
            RunwayCenter.Y = (YDiff / 2) + PicMainSwitches.Y
        Else
            YDiff = PicMainSwitches.Y - PicCenter.Y
            RunwayCenter.Y = (YDiff / 2) + PicCenter.Y
        End If

        'Sets the center of the runway relative to the baseloc
        If fclsMain.MinorPart >= 35 And fclsMain.Build >= 20434 And fclsMain.intObjFileVer >= 103 Then
            ' When all three version fields meet their thresholds, the objective's stored sim
            ' position is used directly. Otherwise its grid x and y are moved to the cell middle
            ' by adding 0.5 and then scaled by P.KM_TO_FT. For example, grid x 10 becomes 10.5 *
            ' P.KM_TO_FT.
            playerBaseX = fclsMain.ObjectiveTable(ObjNr).simPostion.x
            playerBaseY = fclsMain.ObjectiveTable(ObjNr).simPostion.y
        Else
            playerBaseX = ((fclsMain.ObjectiveTable(ObjNr).x + 0.5F) * P.KM_TO_FT)
            playerBaseY = ((fclsMain.ObjectiveTable(ObjNr).y + 0.5F) * P.KM_TO_FT)
        End If
        ' The point offsets are relative to the objective, so adding the base position turns the
        ' center into absolute feet.
        RunwayCenter.X = playerBaseX + RunwayCenter.X
        RunwayCenter.Y = playerBaseY + RunwayCenter.Y

        ' The same center is written to entries RwyNr and RwyNr + 1, so both entries of the pair
        ' share one center.
        fclsMain.AirportTable(Row).runway(RwyNr).centerX = RunwayCenter.X
        fclsMain.AirportTable(Row).runway(RwyNr).centerY = RunwayCenter.Y
        fclsMain.AirportTable(Row).runway(RwyNr + 1).centerX = RunwayCenter.X
        fclsMain.AirportTable(Row).runway(RwyNr + 1).centerY = RunwayCenter.Y

        ' Only the RwyNr entry's CenterInDb flag is set False; the RwyNr + 1 entry's flag is left
        ' as it was.
        fclsMain.AirportTable(Row).runway(RwyNr).CenterInDb = False

        ' The arguments are passed Y first, then X.
        Coordinates = objC.FeetToCoordsBoth(RunwayCenter.Y, RunwayCenter.X)

        Return Coordinates

    End Function

    ''' <summary>
    ''' Returns the runway end the aircraft starts from when it travels along the runway's heading.
    ''' It builds both ends as in GetRwyCenter, then takes the track in each direction between them.
    ''' The end whose outbound track is closer to the stored heading is chosen. It stores that end
    ''' in the RwyNr entry's threshold fields and returns it as a coordinate string, or "0" on
    ''' lookup failure or missing points.
    ''' </summary>
    Private Function GetThreshold(Row As Integer, AptId As Integer, RwyNr As Integer) As String

        Dim Coordinates As String = "0"

        Dim RwyDims(3) As PointF

        Dim RunwayHdg As Single
        Dim TrackFromDefPPt As Single
        Dim DiffA As Single
        Dim DiffB As Single
        Dim TrackToDefPPt As Single
        Dim RwyNumb As Integer
        Dim RwyDimsX As Single
        Dim RwyDimsY As Single
        Dim XMainSwitches As Single
        Dim YMainSwitches As Single
        Dim AptBaseRwyXCoord As Single
        Dim AptBaseRwyYCoord As Single
        Dim AptBaseRwyeXCoord As Single
        Dim AptBaseRwyeYCoord As Single
        Dim PicCenter As PointF = New PointF
        Dim PicMainSwitches As PointF = New PointF
        Dim PptMatrix As PointF = New PointF
        Dim fromMatrix As PointF = New PointF
        Dim toMatrix As PointF = New PointF

        'Sets Runway Number
        If RwyNr = 0 Or RwyNr = 1 Then RwyNumb = 0 Else RwyNumb = 1

        ' The heading comes from the table entry RwyNr, while the geometry comes from point set 0
        ' or 1, chosen as in GetRwyCenter.
        RunwayHdg = fclsMain.AirportTable(Row).runway(RwyNr).coarse

        Dim CampId As Integer = fclsMain.AirportTable(Row).campId
        Dim ObjNr As Integer = fclsMain.GetObjNrFromCampId(CampId)
        'System error, id incorrect/not found
        If ObjNr > fclsMain.ObjectiveTable.Length Or ObjNr < 0 Then
            Return Coordinates
        End If

        RwyDims = GetRwyDimPts(Row, AptId, RwyNumb)

        If RwyDims(0).X = 0 And RwyDims(1).X = 0 And RwyDims(2).X = 0 And RwyDims(3).X = 0 Then Return Coordinates

        Dim playerBaseX As Single
        Dim playerBaseY As Single

        ' Uses the same base-position choice as GetRwyCenter: sim position when the version fields
        ' allow it, otherwise the grid cell middle scaled from km to feet.
        If fclsMain.MinorPart >= 35 And fclsMain.Build >= 20434 And fclsMain.intObjFileVer >= 103 Then
            playerBaseX = fclsMain.ObjectiveTable(ObjNr).simPostion.x
            playerBaseY = fclsMain.ObjectiveTable(ObjNr).simPostion.y
        Else
            playerBaseX = ((fclsMain.ObjectiveTable(ObjNr).x + 0.5F) * P.KM_TO_FT)
            playerBaseY = ((fclsMain.ObjectiveTable(ObjNr).y + 0.5F) * P.KM_TO_FT)
        End If

        'Sets center of runway
        If RwyDims(0).X > RwyDims(1).X Then
            RwyDimsX = RwyDims(0).X - RwyDims(1).X
            PicCenter.X = (RwyDimsX / 2) + RwyDims(1).X
        Else
            RwyDimsX = RwyDims(1).X - RwyDims(0).X
            PicCenter.X = (RwyDimsX / 2) + RwyDims(0).X
        End If
        If RwyDims(0).Y > RwyDims(1).Y Then
            RwyDimsY = RwyDims(0).Y - RwyDims(1).Y
            PicCenter.Y = (RwyDimsY / 2) + RwyDims(1).Y
        Else
            RwyDimsY = RwyDims(1).Y - RwyDims(0).Y
            PicCenter.Y = (RwyDimsY / 2) + RwyDims(0).Y
        End If

        If RwyDims(2).X > RwyDims(3).X Then
            XMainSwitches = RwyDims(2).X - RwyDims(3).X
            PicMainSwitches.X = (XMainSwitches / 2) + RwyDims(3).X
        Else
            XMainSwitches = RwyDims(3).X - RwyDims(2).X
            PicMainSwitches.X = (XMainSwitches / 2) + RwyDims(2).X
        End If
        If RwyDims(2).Y > RwyDims(3).Y Then
            YMainSwitches = RwyDims(2).Y - RwyDims(3).Y
            PicMainSwitches.Y = (YMainSwitches / 2) + RwyDims(3).Y
        Else
            YMainSwitches = RwyDims(3).Y - RwyDims(2).Y
            PicMainSwitches.Y = (YMainSwitches / 2) + RwyDims(2).Y
        End If

        'Sets Runway Switches relative to the player base and calculates track from DefPpt to the runway ends.
        AptBaseRwyXCoord = playerBaseX + PicCenter.X
        AptBaseRwyYCoord = playerBaseY + PicCenter.Y
        AptBaseRwyeXCoord = playerBaseX + PicMainSwitches.X
        AptBaseRwyeYCoord = playerBaseY + PicMainSwitches.Y
        ' Y goes into the X component and X into the Y component, matching the (Y, X) argument
        ' order that FeetToCoordsBoth also receives.
        fromMatrix.X = AptBaseRwyYCoord
        fromMatrix.Y = AptBaseRwyXCoord
        toMatrix.X = AptBaseRwyeYCoord
        toMatrix.Y = AptBaseRwyeXCoord
        ' TrackFromDefPPt is the track from the first-pair end toward the second-pair end;
        ' TrackToDefPPt is the reverse direction.
        TrackFromDefPPt = Convert.ToSingle(objC.Track(fromMatrix, toMatrix))
        TrackToDefPPt = Convert.ToSingle(objC.Track(toMatrix, fromMatrix))

        'Calculates correct bearing to runway ends.
        If RunwayHdg < 90 And TrackFromDefPPt > 270 Then DiffA = Abs(RunwayHdg + (360 - TrackFromDefPPt)) _
            Else If RunwayHdg > 270 And TrackFromDefPPt < 90 Then DiffA = Abs(360 - RunwayHdg + TrackFromDefPPt) _
            Else DiffA = Abs(RunwayHdg - TrackFromDefPPt)

        ' When the heading and the track sit on opposite sides of north, the difference is taken
        ' across 360. Example: heading 10 and track 350 give 10 + (360 − 350) = 20. Heading 350
        ' and track 5 give 360 − 350 + 5 = 15.
        If RunwayHdg < 90 And TrackToDefPPt > 270 Then DiffB = Abs(RunwayHdg + (360 - TrackToDefPPt)) _
            Else If RunwayHdg > 270 And TrackToDefPPt < 90 Then DiffB = Abs(360 - RunwayHdg + TrackToDefPPt) _
            Else DiffB = Abs(RunwayHdg - TrackToDefPPt)

        ' Example: heading 90, with the first-pair end to the west and the other end to the east.
        ' The track west to east is 90, so DiffA is 0 and DiffB is 180, and the west end becomes
        ' the threshold. Ties go to the second-pair end.
        If DiffA < DiffB Then
            PptMatrix.X = AptBaseRwyXCoord
            PptMatrix.Y = AptBaseRwyYCoord
        Else
            PptMatrix.X = AptBaseRwyeXCoord
            PptMatrix.Y = AptBaseRwyeYCoord
        End If

        'Sets the runway threshold coords
        fclsMain.AirportTable(Row).runway(RwyNr).thresholdX = PptMatrix.X
        fclsMain.AirportTable(Row).runway(RwyNr).thresholdY = PptMatrix.Y
        ' Only the RwyNr entry gets a threshold; the paired entry is not written here.
        fclsMain.AirportTable(Row).runway(RwyNr).ThresholdInDb = False

        ' Uses the same Y-then-X argument order as the center conversion.
        Coordinates = objC.FeetToCoordsBoth(PptMatrix.Y, PptMatrix.X)

        Return Coordinates

    End Function

    ''' <summary>
    ''' Collects the first four points of type 8 for point set RwyNr of the airport's objective
    ''' class, filled into slots 0 to 3 in the order they are met. It follows the objective's entity
    ''' type to its class, then its data type, then the first point header. It scans up to 21
    ''' headers, from IndexNr to IndexNr + 20. For each header with a matching runwayNum, it walks
    ''' entries first through first + count − 1. Slots that are never filled stay at (0,0).
    ''' </summary>
    Private Function GetRwyDimPts(Row As Integer, AptId As Integer, RwyNr As Integer) As PointF()

        Dim CampId As Integer = fclsMain.AirportTable(Row).campId
        Dim ObjNr As Integer = fclsMain.GetObjNrFromCampId(CampId)
        Dim ObjType As Integer = -1
        Dim DataType As Integer
        If ObjNr >= 0 And ObjNr < fclsMain.ObjectiveTable.Length Then

            ObjType = fclsMain.ObjectiveTable(ObjNr).entityType - 100
            If ObjType >= 0 And ObjType < fclsMain.classTableEntries.Length Then DataType = fclsMain.classTableEntries(ObjType).dataType

        End If

        Dim RwyDims(3) As PointF

        Dim IndexNr As Integer
        Dim PtTypNr As Integer

        Dim XDimCoord1 As Boolean
        Dim XDimCoord2 As Boolean
        Dim YDimCoord1 As Boolean
        Dim YDimCoord2 As Boolean

        If DataType >= 0 And DataType < fclsMain.ObjectDataEntries.Length Then

            IndexNr = fclsMain.ObjectDataEntries(DataType).PtDataIndex

            ' Only the starting header index is range checked; the loop then reads the headers
            ' that follow it.
            If IndexNr >= 0 And IndexNr < fclsMain.PtHeaderDataEntries.Length Then
                Dim i As Integer
                For i = IndexNr To IndexNr + 20
                    If fclsMain.PtHeaderDataEntries(i).runwayNum = RwyNr Then
                        For Index As Integer = 0 To fclsMain.PtHeaderDataEntries(i).count - 1
                            PtTypNr = fclsMain.PtHeaderDataEntries(i).first + Index
                            ' Point indices outside PtDataEntriesExtended are skipped rather than
                            ' read.
                            If PtTypNr >= 0 And PtTypNr < fclsMain.PtDataEntriesExtended.Length Then
                                If fclsMain.PtDataEntriesExtended(PtTypNr).type = 8 Then
                                    ' The four flags work as a fill cursor: each type 8 point goes
                                    ' into the lowest empty slot, and any point after the fourth
                                    ' is ignored.
                                    If XDimCoord1 = False Then
                                        RwyDims(0).X = fclsMain.PtDataEntriesExtended(PtTypNr).xOffset
                                        RwyDims(0).Y = fclsMain.PtDataEntriesExtended(PtTypNr).yOffset
                                        XDimCoord1 = True
                                    ElseIf XDimCoord2 = False Then
                                        RwyDims(1).X = fclsMain.PtDataEntriesExtended(PtTypNr).xOffset
                                        RwyDims(1).Y = fclsMain.PtDataEntriesExtended(PtTypNr).yOffset
                                        XDimCoord2 = True
                                    ElseIf YDimCoord1 = False Then
                                        RwyDims(2).X = fclsMain.PtDataEntriesExtended(PtTypNr).xOffset
                                        RwyDims(2).Y = fclsMain.PtDataEntriesExtended(PtTypNr).yOffset
                                        YDimCoord1 = True
                                    ElseIf YDimCoord2 = False Then
                                        RwyDims(3).X = fclsMain.PtDataEntriesExtended(PtTypNr).xOffset
                                        RwyDims(3).Y = fclsMain.PtDataEntriesExtended(PtTypNr).yOffset
                                        YDimCoord2 = True
                                    End If
                                End If
                            End If
                        Next
                    End If
                    ' Checked after every header, whether or not it matched. The scan therefore
                    ' ends as soon as four points are found or a header reports nextHeader 0.
                    If XDimCoord1 And XDimCoord2 And YDimCoord1 And YDimCoord2 OrElse fclsMain.PtHeaderDataEntries(i).nextHeader = 0 Then Exit For
                Next

            End If

        End If

        ' Callers read the four slots as two pairs: 0 and 1 form one runway end, 2 and 3 the
        ' other.
        Return RwyDims

    End Function

    ''' <summary>
    ''' After a Yes/No confirmation that shows the airport name and code labels, grows fclsMain.PPT
    ''' by one. The new entry takes Name from lblAPT_VAL, Code from lblIata_Val and Range 0.1. It
    ''' then runs FillPPTdata, writes ppt.ini and disables btnCreatePPT. Answering No changes
    ''' nothing.
    ''' </summary>
    Private Sub CreatePpt()

        If MessageBox.Show("Are you sure you want to create a new PPT with: " & ControlChars.NewLine _
                           & "Name: " & lblAPT_VAL.Text & ControlChars.NewLine _
                           & "Code: " & lblIata_Val.Text, "Question", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then


            ' Array.Resize adds one default element at the end, and the following lines fill that
            ' last element.
            Array.Resize(fclsMain.PPT, fclsMain.PPT.Length + 1)
            fclsMain.PPT(fclsMain.PPT.Length - 1).Name = lblAPT_VAL.Text
            fclsMain.PPT(fclsMain.PPT.Length - 1).Range = 0.1
            fclsMain.PPT(fclsMain.PPT.Length - 1).Code = lblIata_Val.Text

            FillPPTdata()

            ' The file name is appended with no separator added, so campaigndir must already end
            ' with one.
            Dim ppt As String = fclsMain.campaigndir & "ppt.ini"
            SavePPT(ppt)

            btnCreatePPT.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Greys each caption whose value label is empty and whitens it otherwise. The UHF, VHF, TACAN
    ''' and per-runway ILS values also enable or disable their buttons. It runs LayoutLoc at the
    ''' end.
    ''' </summary>
    Private Sub CheckAptLabel()
        'check apt values
        If lblAPT_VAL.Text = "" Then lblAPT.ForeColor = Color.Gray Else lblAPT.ForeColor = Color.White
        If lblIcao_Val.Text = "" Then lblIcao.ForeColor = Color.Gray Else lblIcao.ForeColor = Color.White
        If lblIata_Val.Text = "" Then lblIata.ForeColor = Color.Gray Else lblIata.ForeColor = Color.White
        If lblLAT_Val.Text = "" Then lblLAT.ForeColor = Color.Gray Else lblLAT.ForeColor = Color.White
        If lblLON_Val.Text = "" Then lblLON.ForeColor = Color.Gray Else lblLON.ForeColor = Color.White
        If lblELV_Val.Text = "" Then lblELV.ForeColor = Color.Gray Else lblELV.ForeColor = Color.White
        If lblTrl_Val.Text = "" Then lblTrl.ForeColor = Color.Gray Else lblTrl.ForeColor = Color.White

        If lblAPT_UHF_Val.Text = "" Then
            lblAPT_UHF.ForeColor = Color.Gray
            btnSet_UHF.Enabled = False
        Else
            lblAPT_UHF.ForeColor = Color.White
            btnSet_UHF.Enabled = True
        End If

        If lblAPT_VHF_Val.Text = "" Then
            lblAPT_VHF.ForeColor = Color.Gray
            btnSet_VHF.Enabled = False
        Else
            lblAPT_VHF.ForeColor = Color.White
            btnSet_VHF.Enabled = True
        End If

        If lblAPT_AtisVHF_Val.Text = "" Then
            lblAtisVhf.ForeColor = Color.Gray
        Else
            lblAtisVhf.ForeColor = Color.White
        End If

        If lblAPT_GndUHF_Val.Text = "" Then
            lblGndUhf.ForeColor = Color.Gray
        Else
            lblGndUhf.ForeColor = Color.White
        End If

        If lblAPT_AppUHF_Val.Text = "" Then
            lblAppUhf.ForeColor = Color.Gray
        Else
            lblAppUhf.ForeColor = Color.White
        End If

        If lblAPT_LsoUHF_Val.Text = "" Then
            lblLsoUhf.ForeColor = Color.Gray
        Else
            lblLsoUhf.ForeColor = Color.White
        End If

        If lblAPT_OpsUHF_Val.Text = "" Then
            lblOpsUhf.ForeColor = Color.Gray
        Else
            lblOpsUhf.ForeColor = Color.White
        End If

        If lblMagVar.Text = "" Then
            lblVar.ForeColor = Color.Gray
            lblMagVar.ForeColor = Color.Gray
        Else
            lblVar.ForeColor = Color.White
            lblMagVar.ForeColor = Color.White
        End If

        If lblTCN_Val.Text = "" Then
            lblTCN.ForeColor = Color.Gray
            lblTCN_RNG.ForeColor = Color.Gray
            btnTCN.Enabled = False
        Else
            lblTCN.ForeColor = Color.White
            lblTCN_RNG.ForeColor = Color.White
            btnTCN.Enabled = True
            ' A TACAN range of "0" clears both TACAN value texts, greys them and disables btnTCN.
            ' This applies even though the channel text was present, and the captions above were
            ' already set white.
            If lblTCN_RNG_Val.Text = "0" Then
                lblTCN_Val.Text = ""
                lblTCN_RNG_Val.Text = ""
                lblTCN_Val.ForeColor = Color.Gray
                lblTCN_RNG_Val.ForeColor = Color.Gray
                btnTCN.Enabled = False
            Else
                lblTCN_Val.ForeColor = Color.White
                lblTCN_RNG_Val.ForeColor = Color.White
                btnTCN.Enabled = True
            End If
        End If

        If lblRWY_Val_1.Text = "" Then lblRWY_1.ForeColor = Color.Gray Else lblRWY_1.ForeColor = Color.White
        If lblILS_Val_1.Text = "" Then
            lblAPT_ILS_1.ForeColor = Color.Gray
            btnRWY_1.Enabled = False
        Else
            lblAPT_ILS_1.ForeColor = Color.White
            btnRWY_1.Enabled = True
        End If
        If lblCRS_Val_1.Text = "" Then lblAPT_CRS_1.ForeColor = Color.Gray Else lblAPT_CRS_1.ForeColor = Color.White
        ' The runway coordinate labels are only greyed when empty; nothing in this method sets
        ' them back to white.
        If lblN_CoordsRwy1.Text = "" Then
            lblN_CoordsRwy1.ForeColor = Color.Gray : lblE_CoordsRwy1.ForeColor = Color.Gray
        End If
        ' The TODA label holds just its caption "TODA:" when no distance was appended; that case
        ' greys the TODA, LDA and width labels together.
        If lblTodaRwy1.Text = "TODA:" Then
            lblTodaRwy1.ForeColor = Color.Gray
            lblLdaRwy1.ForeColor = Color.Gray
            lblWidthRwy1.ForeColor = Color.Gray
        Else
            lblTodaRwy1.ForeColor = Color.White
            lblLdaRwy1.ForeColor = Color.White
            lblWidthRwy1.ForeColor = Color.White
        End If
        If lblCntNorthRwy1.Text = "" Then
            lblCntNorthRwy1.ForeColor = Color.Gray : lblCntEastRwy1.ForeColor = Color.Gray
        End If


        If lblRWY_Val_2.Text = "" Then lblRWY_2.ForeColor = Color.Gray Else lblRWY_2.ForeColor = Color.White
        If lblILS_Val_2.Text = "" Then
            lblAPT_ILS_2.ForeColor = Color.Gray
            btnRWY_2.Enabled = False
        Else
            lblAPT_ILS_2.ForeColor = Color.White
            btnRWY_2.Enabled = True
        End If
        If lblCRS_Val_2.Text = "" Then lblAPT_CRS_2.ForeColor = Color.Gray Else lblAPT_CRS_2.ForeColor = Color.White
        If lblN_CoordsRwy2.Text = "" Then
            lblN_CoordsRwy2.ForeColor = Color.Gray : lblE_CoordsRwy2.ForeColor = Color.Gray
        End If
        If lblTodaRwy2.Text = "TODA:" Then
            lblTodaRwy2.ForeColor = Color.Gray
            lblLdaRwy2.ForeColor = Color.Gray
            lblWidthRwy2.ForeColor = Color.Gray
        Else
            lblTodaRwy2.ForeColor = Color.White
            lblLdaRwy2.ForeColor = Color.White
            lblWidthRwy2.ForeColor = Color.White
        End If
        If lblCntNorthRwy2.Text = "" Then
            lblCntNorthRwy2.ForeColor = Color.Gray : lblCntEastRwy2.ForeColor = Color.Gray
        End If

        ' Runways 3 and 4 get the same checks as runways 1 and 2, except for the center-coordinate
        ' labels.
        If lblRWY_Val_3.Text = "" Then lblRWY_3.ForeColor = Color.Gray Else lblRWY_3.ForeColor = Color.White
        If lblILS_Val_3.Text = "" Then
            lblAPT_ILS_3.ForeColor = Color.Gray
            btnRWY_3.Enabled = False
        Else
            lblAPT_ILS_3.ForeColor = Color.White
            btnRWY_3.Enabled = True
        End If
        If lblCRS_Val_3.Text = "" Then lblAPT_CRS_3.ForeColor = Color.Gray Else lblAPT_CRS_3.ForeColor = Color.White
        If lblN_CoordsRwy3.Text = "" Then
            lblN_CoordsRwy3.ForeColor = Color.Gray : lblE_CoordsRwy3.ForeColor = Color.Gray
        End If
        If lblTodaRwy3.Text = "TODA:" Then
            lblTodaRwy3.ForeColor = Color.Gray
            lblLdaRwy3.ForeColor = Color.Gray
            lblWidthRwy3.ForeColor = Color.Gray
        Else
            lblTodaRwy3.ForeColor = Color.White
            lblLdaRwy3.ForeColor = Color.White
            lblWidthRwy3.ForeColor = Color.White
        End If
        If lblRWY_Val_4.Text = "" Then lblRWY_4.ForeColor = Color.Gray Else lblRWY_4.ForeColor = Color.White
        If lblILS_Val_4.Text = "" Then
            lblAPT_ILS_4.ForeColor = Color.Gray
            btnRWY_4.Enabled = False
        Else
            lblAPT_ILS_4.ForeColor = Color.White
            btnRWY_4.Enabled = True
        End If
        If lblCRS_Val_4.Text = "" Then lblAPT_CRS_4.ForeColor = Color.Gray Else lblAPT_CRS_4.ForeColor = Color.White
        If lblN_CoordsRwy4.Text = "" Then
            lblN_CoordsRwy4.ForeColor = Color.Gray : lblE_CoordsRwy4.ForeColor = Color.Gray
        End If

        If lblTodaRwy4.Text = "TODA:" Then
            lblTodaRwy4.ForeColor = Color.Gray
            lblLdaRwy4.ForeColor = Color.Gray
            lblWidthRwy4.ForeColor = Color.Gray
        Else
            lblTodaRwy4.ForeColor = Color.White
            lblLdaRwy4.ForeColor = Color.White
            lblWidthRwy4.ForeColor = Color.White
        End If

        ' Called last, after every label's text, colour and button state has been set.
        LayoutLoc()

    End Sub

End Class
